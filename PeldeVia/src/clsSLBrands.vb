Imports System.Data.OleDb

''' <summary>
''' Builds the brand list and writes the fixed-width classes export, one line per brand. Each line
''' is 106 characters plus CRLF: 48 + 2 + 18 + 10 + 25 + 1 + 2.
''' </summary>
Public Class clsSLBrands
    '1/31/2011; created

#Region "declarations"
    Private mstrError As String = ""    'holds error message
    Private mstrMessage As String = ""
    ''' <summary>
    ''' Read once when the object is built, so a later change to strLocalImportPath is not seen
    ''' here.
    ''' </summary>
    Private mstrDirectory As String = objSettings.strLocalImportPath
    Private mdtDBBrands As DataTable

    Private mintDBBrandCount As Integer
    Private mstrFile As String = ""
    Private mstrProblemFile As String = ""
    Private mstrProblemContents As String = ""
#End Region

    Public Property strError() As String
        Get
            Return mstrError
        End Get
        Set(ByVal Value As String)
            mstrError = Value
        End Set
    End Property
    Public Property strMessage() As String
        Get
            Return mstrMessage
        End Get
        Set(ByVal Value As String)
            mstrMessage = Value
        End Set
    End Property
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
    ''' Queries the database whenever the table is empty, so CreateClassesFile can run without an
    ''' earlier LoadDBBrands. If loading fails, the table stays empty and the count is 0. An empty
    ''' result is queried again on every read.
    ''' </summary>
    Public ReadOnly Property intDBBrandCount() As Integer
        Get
            If mdtDBBrands Is Nothing Then
                mdtDBBrands = New DataTable()
            End If
            If mdtDBBrands.Rows.Count = 0 Then
                LoadDBBrands()
            End If
            Return mdtDBBrands.Rows.Count
        End Get
    End Property
    Public ReadOnly Property dtDBBrands() As DataTable
        Get
            Return mdtDBBrands
        End Get
    End Property

    ''' <summary>
    ''' Replaces mdtDBBrands with every non-deleted brand, sorted by brand name. Any failure is
    ''' rethrown to the outer handler, which sets strError and returns False.
    ''' </summary>
    Public Function LoadDBBrands() As Boolean
        'purpose; to build a table of all Brands in the Database

        'declarations
        Dim strSQL As String = ""   'SQL statment
        Dim objConn As New SqlClient.SqlConnection
        Dim objComm As New SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader = Nothing 'to hold records
        Dim strImportFile As String = ""

        Try '1

            '1 open cnn
            Try
                'cnnDest
                objConn.ConnectionString = gstrCnn
                objConn.Open()
                If objConn.State <> ConnectionState.Open Then
                    'connection is not available
                    Throw New Exception(objConn.State.ToString())
                End If
            Catch exOleDB As OleDb.OleDbException
                'cnnDest
                Throw New Exception(exOleDB.Message)
            Catch exArg As InvalidExpressionException
                'cnnDest
                Throw New Exception(exArg.Message)
            Catch ex As Exception
                'cnnDest
                Throw New Exception(ex.Message)
            End Try

            '2
            Try
                mstrError = ""

                ' CreateClassesFile reads the aliases OID, Brand and Mnfr by name, so renaming
                ' them changes the export.
                strSQL = " select B.objid as OID, B.Name as Brand, B.ManufacturerOID as MnfrOID, M.code as Mnfr "
                strSQL &= " from seltavo.Brand B "
                strSQL &= " join seltavo.object O on (O.clsid =57 and O.objid=b.objid) "
                ' This is an inner join, so a brand whose ManufacturerOID matches no manufacturer
                ' is left out.
                strSQL &= " join seltavo.Manufacturer M on (M.objid=b.ManufacturerOID) "
                strSQL &= " where O.objDeleted =0 "
                strSQL &= " order by Brand "

                'check for zero-length SQL statement
                If strSQL.Trim.Length = 0 Then
                    'SQL query was not constructed correctly
                    gclsSLSettings.WriteToLogFile(2, "Problem with SQL query: " & Today)
                    Throw New Exception("Problem with SQL query: ")
                End If

                objComm = New SqlClient.SqlCommand(strSQL, objConn)
                dr = objComm.ExecuteReader
            Catch ex As Exception
                'problem in the SQL
                mstrError = ex.Message
                gclsSLSettings.WriteToLogFile(2, "Problem with SQL reader: " & Today & ": " & strError)
                Throw New Exception(mstrError)
            End Try

            '3 load the Brand data into the datatable
            Try
                If Not mdtDBBrands Is Nothing Then
                    mdtDBBrands = Nothing
                End If
                mdtDBBrands = New DataTable
                mdtDBBrands.Load(dr)
                dr.Close()
            Catch ex As Exception
                mstrError = ex.Message
                gclsSLSettings.WriteToLogFile(2, "Problem loading datatable: " & Today & ": " & strError)
                Throw New Exception(mstrError)
            End Try

            '4 close the connection
            Try
                'connection
                objConn.Close()
                objConn.Dispose()
                objConn = Nothing
            Catch ex As Exception
                mstrError = ex.Message
                gclsSLSettings.WriteToLogFile(2, "Problem closing SQL connection: " & Today & ": " & strError)
            End Try

            LoadDBBrands = True
        Catch ex As Exception '1
            mstrError = ex.Message
            gclsSLSettings.WriteToLogFile(2, "*** Error: " & Today & ": " & strError)
            If Not dr Is Nothing Then dr.Close()
            If Not objConn Is Nothing Then objConn.Dispose()
            LoadDBBrands = False
        End Try
    End Function

    ''' <summary>
    ''' Loads the brands when needed, then appends one fixed-width line per brand to strPathFile.
    ''' </summary>
    Public Function CreateClassesFile() As Boolean
        'purpose: create Brands file from table in SL
        'called by:
        '       form

        Try '1
            Dim i As Integer
            Dim strFirstChar As String
            Dim strText As String

            '1 prepare directory
            strText = ""
            'create directory or error
            If Not System.IO.Directory.Exists(mstrDirectory) Then
                System.IO.Directory.CreateDirectory(mstrDirectory)
            End If

            strFirstChar = ""   'use for parent
            strText = ""        'hold each line

            ' This read loads the table when it is empty, and the loop below depends on that.
            Dim intRecCount As Integer = intDBBrandCount

            'loop thru the datatable and add table rows to the text file
            For i = 0 To mdtDBBrands.Rows.Count - 1
                '1 create the new line
                strFirstChar = "junk"   '48 chars spaces
                ' PadLeft pads to a total width, so this field is 44 spaces followed by the text
                ' junk, 48 characters in all.
                strFirstChar = strFirstChar.PadLeft(48)
                strText &= strFirstChar

                'brand
                strFirstChar = "BR"
                strText &= strFirstChar
                'make sure it is 18 chars long
                strFirstChar = "junk"   '18 chars spaces
                ' Same rule here: 14 spaces then junk, 18 characters.
                strFirstChar = strFirstChar.PadLeft(18)
                strText &= strFirstChar

                'brand ID
                Try

                    ' An ID longer than 10 characters keeps its first 10. A null OID fails the
                    ' conversion and is written as ten zeros. Example: 123 is written as
                    ' 0000000123.
                    strFirstChar = mdtDBBrands.Rows(i).Item("OID")
                    If strFirstChar.Length > 10 Then strFirstChar = strFirstChar.Substring(0, 10)
                Catch ex As Exception
                    strFirstChar = "0000000000"
                End Try
                strText &= strFirstChar.PadLeft(10, "0"c)


                'brand name
                Try
                    ' Manufacturer code and brand name are joined by a hyphen, cut to 25
                    ' characters from the right, then padded with spaces. Example: ABC and Lite
                    ' give ABC-Lite followed by 17 spaces.
                    strFirstChar = mdtDBBrands.Rows(i).Item("Mnfr").ToString.Trim & _
                                        "-" & _
                                        mdtDBBrands.Rows(i).Item("Brand").ToString.Trim
                    If strFirstChar.Length > 25 Then strFirstChar = strFirstChar.Substring(0, 25)
                Catch ex As Exception
                    strFirstChar = ""
                End Try
                strText &= strFirstChar.PadRight(25)

                'filler
                strFirstChar = " "
                strText &= strFirstChar

                'update flag
                strFirstChar = "//"
                strText &= strFirstChar

                '8 end the line with a CR and prep for next line
                strText &= vbCrLf
            Next
            'Classes file is built

            '2 write each line in the datatable to the text file
            If strText.Length = 0 Then
                ' Reached only when there are no brand rows, including when loading failed. No
                ' file is written in that case.
                mstrMessage = "file could not be created."
            Else
                ' Appends, so an existing export is kept and extended unless ClearFile emptied it
                ' first.
                System.IO.File.AppendAllText(strPathFile, strText)
                mstrMessage = "file created."
            End If

            CreateClassesFile = True
            Exit Function

        Catch ex As Exception
            mstrError = ex.Message
            mstrMessage = "file could not be created."
            CreateClassesFile = False
        End Try
    End Function

    Public ReadOnly Property strProblems() As String
        Get
            Return mstrProblemContents
        End Get
    End Property

    ''' <summary>
    ''' Empties pstrFile and Problem plus pstrFile in the local import path, for example Classes.txt
    ''' and ProblemClasses.txt.
    ''' </summary>
    Public Function ClearFile(ByVal pstrFile As String) As Boolean
        'purpose: create or overwrite a file blank
        'called by:  form

        Try
            mstrFile = objSettings.strLocalImportPath & "\" & pstrFile
            mstrProblemFile = objSettings.strLocalImportPath & "\Problem" & pstrFile
            Dim strText As String

            ' File.Create fails when the folder is missing, so the folder is created first.
            If Not System.IO.Directory.Exists(mstrDirectory) Then
                System.IO.Directory.CreateDirectory(mstrDirectory)
            End If

            'create file for formatted data if it doesn't exist
            strText = ""
            If System.IO.File.Exists(mstrFile) Then
                'file exists from before, delete it
                Try
                    ' A failed delete is ignored. File.Create below then truncates the file, or
                    ' throws into the outer handler, which sets strError and returns False.
                    System.IO.File.Delete(mstrFile)
                Catch ex As Exception
                    'file is open and in use, oh well...keep going
                End Try
            End If
            ' Closing releases the handle so that later appends can open the file.
            System.IO.File.Create(mstrFile).Close()

            'create file for problems if it doesn't exist
            If System.IO.File.Exists(mstrProblemFile) Then
                'file exists from before, delete it
                Try
                    System.IO.File.Delete(mstrProblemFile)
                Catch ex As Exception
                    'file is open and in use, oh well...keep going
                End Try
            End If
            System.IO.File.Create(mstrProblemFile).Close()

            ClearFile = True
        Catch ex As Exception
            mstrError = ex.Message
            ClearFile = False
        End Try
    End Function


    Public Function WriteToFile( _
        ByVal pstrFile As String, _
        ByVal dg As Windows.Forms.DataGridView) As Boolean
        'purpose: write file from table in SL
        'called by:
        '       form

        Try

            WriteToFile = True
            Exit Function

        Catch ex As Exception
            mstrError = ex.Message
            WriteToFile = False
        End Try
    End Function

End Class
