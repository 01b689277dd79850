' Builds a fixed-width item-class file from the categories in the database that are not deleted,
' then publishes it to the host server. CreateAndPublish drives the work. When the published file
' is missing, was last written before today, or a rebuild is forced, it first calls
' LoadDBCategories to fill the shared mdtDBCategories table. It then calls CreateCategoryFile to
' write one record per category, asks the class, manufacturer and brand helpers to write their own
' files, and finally publishes. CreateCategoryFile reads only what LoadDBCategories left in
' mdtDBCategories, so the load must run first. Failures are reported through strError and outcomes
' through strMessage rather than thrown to callers.
Imports System.Data.SqlClient

Public Class clsSLCategories
    Private mstrError As String = ""
    Private mstrMessage As String = ""
    ''' <summary>
    ''' Read once when the object is built, while ClearFile reads the same setting again at call
    ''' time, so the two agree unless the setting changes in between.
    ''' </summary>
    Private mstrDirectory As String = objSettings.strLocalImportPath
    Private mdtDBCategories As DataTable
    Private mintDBCatCount As Integer
    ''' <summary>
    ''' The three helper objects are created on the first rebuild and reused by later calls to
    ''' CreateAndPublish.
    ''' </summary>
    Private mobjClasses As clsSLClasses
    Private mobjBrands As clsSLBrands
    Private mobjMnfrs As clsSLMnfrs
    Private mstrFile As String = ""
    Private mstrProblemFile As String = ""
    Private mstrProblemContents As String = ""

    Public Property strError() As String
        Get
            Return mstrError
        End Get
        Set(ByVal value As String)
            mstrError = value
        End Set
    End Property
    Public Property strMessage() As String
        Get
            Return mstrMessage
        End Get
        Set(ByVal value As String)
            mstrMessage = value
        End Set
    End Property
    ''' <summary>
    ''' Both the name and the full path come from the settings' classes entries. CreateCategoryFile
    ''' writes to strPathFile, isFileExpired checks its write time, and CreateAndPublish publishes
    ''' that same path under strFilename.
    ''' </summary>
    Public ReadOnly Property strFilename() As String
        Get
            Return objSettings.strClassesFilename
        End Get
    End Property
    Public ReadOnly Property strPathFile() As String
        Get
            Return objSettings.strClassesPathFile
        End Get
    End Property
    ''' <summary>
    ''' Creates an empty table when nothing has been loaded, so the count is 0 instead of a null
    ''' reference. Assigning to the property name inside Get sets the value it returns.
    ''' </summary>
    Public ReadOnly Property intDBCatCount() As Integer
        Get
            If mdtDBCategories Is Nothing Then
                mdtDBCategories = New DataTable
            End If
            intDBCatCount = mdtDBCategories.Rows.Count()
        End Get
    End Property
    Public ReadOnly Property dtDBCategories() As DataTable
        Get
            Return mdtDBCategories
        End Get
    End Property
    ''' <summary>
    ''' Replaces mdtDBCategories with OID, CatNo and Category columns for every category whose
    ''' object row has class id 3 and is not deleted, sorted by category name. Each inner block
    ''' rethrows with only the message, so the outer Catch logs once, releases the reader and
    ''' connection, and returns False.
    ''' </summary>
    Public Function LoadDBCategories() As Boolean
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader = Nothing
        Dim strSQL As String = ""
        Dim cnnSLSQL As SqlConnection = New SqlConnection()
        cmd = New SqlCommand()
        Dim strWhere As String = ""

        Try
            Try
                cnnSLSQL.ConnectionString = gstrCnn
                cnnSLSQL.Open()
                If cnnSLSQL.State <> ConnectionState.Open Then
                    Throw New Exception(cnnSLSQL.State.ToString)
                End If
            Catch oexc As System.Data.OleDb.OleDbException
                Throw New Exception(oexc.Message)
            Catch iexc As System.Data.InvalidExpressionException
                Throw New Exception(iexc.Message)
            Catch exc As Exception
                Throw New Exception(exc.Message)
            End Try

            Try
                mstrError = ""
                strSQL = " select T.objid as OID, T.Num as CatNo, T.Name as Category "
                strSQL += " from seltavo.category T "
                strSQL += " join seltavo.object O on (O.clsid =3 and O.objid=T.objid) "
                strSQL += " where O.objDeleted =0 "
                strSQL += " order by Category "

                If strSQL.Trim.Length = 0 Then
                    gclsSLSettings.WriteToLogFile(2, "Problem with SQL query: " & Today)
                    Throw New Exception("Problem with SQL query: ")
                End If

                cmd = New SqlCommand(strSQL, cnnSLSQL)
                dr = cmd.ExecuteReader
            Catch exc As Exception
                mstrError = exc.Message
                gclsSLSettings.WriteToLogFile(2, "Problem with SQL reader: " & Today & ": " & Me.strError)
                Throw New Exception(mstrError)
            End Try

            Try
                ' Reached only after the reader was obtained, so a failed connection or query
                ' leaves the previously loaded table in place.
                If Not mdtDBCategories Is Nothing Then mdtDBCategories = Nothing
                mdtDBCategories = New DataTable
                mdtDBCategories.Load(dr)
                dr.Close()
            Catch exc As Exception
                mstrError = exc.Message
                gclsSLSettings.WriteToLogFile(2, "Problem loading datatable: " & Today & ": " & Me.strError)
                Throw New Exception(mstrError)
            End Try

            Try
                ' A failure here is only logged; the data is already loaded, so the method still
                ' returns True.
                cnnSLSQL.Close()
                cnnSLSQL.Dispose()
                cnnSLSQL = Nothing
            Catch exc As Exception
                mstrError = exc.Message
                gclsSLSettings.WriteToLogFile(2, "Problem closing SQL connection: " & Today & ": " & Me.strError)
            End Try

            Return True

        Catch exc As Exception
            mstrError = exc.Message
            gclsSLSettings.WriteToLogFile(2, "*** Error: " & Today & ": " & Me.strError)
            If dr IsNot Nothing Then dr.Close()
            If cnnSLSQL IsNot Nothing Then cnnSLSQL.Dispose()
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Requires LoadDBCategories to have run; with mdtDBCategories still Nothing the loop throws
    ''' and the result is False. Each record is 107 characters plus a line break: a 48-character
    ''' filler ending in junk, a two-character type code, an 18-character filler, a two-character
    ''' class code, a 35-character description and a closing pair of slashes. An empty table
    ''' produces no text, so nothing is written, the old file stays, strMessage reports failure, and
    ''' the result is still True.
    ''' </summary>
    Public Function CreateCategoryFile() As Boolean
        Dim strInputLine As String 'line to be written to the file
        Dim strElement As String 'element to be added to the file line
        Try
            Dim strRecord As String = ""
            If Not System.IO.Directory.Exists(mstrDirectory) Then
                System.IO.Directory.CreateDirectory(mstrDirectory)
            End If
            strElement = ""
            strInputLine = ""

            For intRow As Integer = 0 To mdtDBCategories.Rows.Count - 1
                strElement = "junk"
                strElement = strElement.PadLeft(48)
                strInputLine += strElement

                strElement = "IC" 'IP - ItemPackage or IC - for Item Classes
                strInputLine += strElement

                strElement = "junk"
                strElement = strElement.PadLeft(18)
                strInputLine += strElement

                'class code
                Try
                    ' The class code is the first two characters of the OID text, zero-padded on
                    ' the left: OID 7 gives 07 and OID 1234 gives 12. A value that can't be
                    ' converted to text, such as a database null, falls back to 00.
                    strElement = mdtDBCategories.Rows(intRow)("OID")
                    If strElement.Length > 2 Then strElement = strElement.Substring(0, 2)
                Catch exc As Exception
                    strElement = "00"
                End Try
                strInputLine += strElement.PadLeft(2, "0")

                'class description
                Try
                    ' Example: CatNo 12 and Category Hand Tools give 12-Hand Tools, padded with 22
                    ' spaces to reach 35. Longer text is cut at 35 characters, and a conversion
                    ' failure leaves 35 blanks.
                    strElement = mdtDBCategories.Rows(intRow)("CatNo").ToString.Trim() & "-" & mdtDBCategories.Rows(intRow)("Category").ToString.Trim()
                    If strElement.Length > 35 Then strElement = strElement.Substring(0, 35)
                Catch exc As Exception
                    strElement = ""
                End Try
                strInputLine += strElement.PadRight(35)


                strElement = "//"
                strInputLine += strElement

                strInputLine += vbNewLine

            Next

            If strInputLine.Length = 0 Then
                mstrMessage = "file could not be created."
            Else
                System.IO.File.WriteAllText(strPathFile, strInputLine)
                mstrMessage = "file created."
            End If

            Return True

        Catch exc As Exception
            ' No error text is recorded here; CreateAndPublish adds its own message when this
            ' returns False.
            Return False
        End Try
    End Function
    Public ReadOnly Property strProblems() As String
        Get
            Return mstrProblemContents
        End Get
    End Property
    ''' <summary>
    ''' Resets a working file and its Problem-prefixed companion in the local import folder to empty
    ''' files, creating the folder if needed. For example, items.txt gives items.txt and
    ''' Problemitems.txt. A failed delete is ignored; if a file then can't be recreated, Create
    ''' throws, the message goes to strError, and the result is False.
    ''' </summary>
    Public Function ClearFile(ByVal pstrFile As String) As Boolean
        Try
            mstrFile = objSettings.strLocalImportPath & "\" & pstrFile
            mstrProblemFile = objSettings.strLocalImportPath & "\Problem" & pstrFile
            If Not System.IO.Directory.Exists(mstrDirectory) Then
                System.IO.Directory.CreateDirectory(mstrDirectory)
            End If

            Dim strRecord As String = ""
            If System.IO.File.Exists(mstrFile) Then
                Try
                    System.IO.File.Delete(mstrFile)
                Catch exc As Exception
                End Try
            End If
            System.IO.File.Create(mstrFile).Close()

            If System.IO.File.Exists(mstrProblemFile) Then
                Try
                    System.IO.File.Delete(mstrProblemFile)
                Catch exc As Exception
                End Try
            End If
            System.IO.File.Create(mstrProblemFile).Close()

            Return True

        Catch exc As Exception
            mstrError = exc.Message
            Return False
        End Try
    End Function
    Public Function WriteToFile(ByVal pstrFile As String, ByVal dg As DataGridView) As Boolean
        Try

            Return True

        Catch exc As Exception
            mstrError = exc.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Rebuilds only when isFileExpired reports the file missing or dated before today, or when
    ''' forced; otherwise it republishes the existing file. The rebuild steps run in order and the
    ''' first failure throws, so later files aren't written and nothing is published. The caught
    ''' message, including any appended text, ends up in strError and the result is False.
    ''' </summary>
    Public Function CreateAndPublish(Optional ByVal pblnForceCreate As Boolean = False) As Boolean
        Try
            Dim blnCreate As Boolean = isFileExpired()
            If pblnForceCreate Then blnCreate = True
            Dim blnPrintLabels As Boolean = False

            If blnCreate Then
                ' Cleared only on the rebuild path, so the republish branch appends to whatever an
                ' earlier call left in strError.
                mstrError = ""

                If Not LoadDBCategories() Then
                    mstrError += "Could not load DB. " & vbCrLf
                    Throw New Exception(mstrError)
                End If

                If Not CreateCategoryFile() Then
                    mstrError += "Could not create file. " & vbCrLf
                    Throw New Exception(mstrError)
                End If

                ' The expiry check looks only at the category file, so these helpers' files are
                ' rebuilt only when the category file is.
                If mobjClasses Is Nothing Then
                    mobjClasses = New clsSLClasses
                End If
                If Not mobjClasses.CreateClassesFile Then
                    Throw New Exception(mobjClasses.strError)
                End If

                If mobjMnfrs Is Nothing Then
                    mobjMnfrs = New clsSLMnfrs
                End If
                If Not mobjMnfrs.CreateClassesFile Then
                    Throw New Exception(mobjMnfrs.strError)
                End If

                If mobjBrands Is Nothing Then
                    mobjBrands = New clsSLBrands
                End If
                If Not mobjBrands.CreateClassesFile Then
                    Throw New Exception(mobjBrands.strError)
                End If

                If Not objSettings.objHostServer.PublishFileInOUT(strPathFile, strFilename) Then
                    mstrError += "Could not publish file. " & vbCrLf
                    Throw New Exception(mstrError)
                End If
            Else
                ' Set before publishing, so this message remains even when the publish fails and
                ' False is returned.
                mstrMessage = "Already published file today."
                If Not objSettings.objHostServer.PublishFileInOUT(strPathFile, strFilename) Then
                    mstrError += "Could not publish file. " & vbCrLf
                    Throw New Exception(mstrError)
                End If
            End If

            Return True
        Catch exc As Exception
            mstrError = exc.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns True when the file is missing, when reading its time fails, or when it was last
    ''' written on an earlier calendar day. Subtracting the write date at midnight makes a file from
    ''' 23:50 yesterday expire at 00:10 today (24 h 20 min, Days = 1), while a file from 08:00 today
    ''' does not.
    ''' </summary>
    Public Function isFileExpired() As Boolean
        Try
            If System.IO.File.Exists(Me.strPathFile) Then
                Dim dtNow As DateTime = DateTime.Now
                Dim dtCreate As DateTime = System.IO.File.GetLastWriteTime(Me.strPathFile)

                Dim tsTimeDiff As TimeSpan = dtNow.Subtract(dtCreate.Date)
                If tsTimeDiff.Days > 0 Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return True
            End If

        Catch exc As Exception
            Return True
        End Try
    End Function
End Class
