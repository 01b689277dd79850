' Keeps an in-memory list of selected items in a DataTable keyed by item number plus unit, and
' hands rows to callers wrapped in clsSLSelItem objects. The schema is built lazily through
' LoadItems and InternalLoadItems. That happens when the table is first read through dtItems, or
' when a lookup finds the table empty. Line is an Int32 column and the other five columns default
' to text. Lookup and update methods pad the item number with leading zeros to the ItemNum width
' and then call Rows.Find on the two-column primary key. Failures are caught inside each public
' method, and most of them record the message in strError and return False or a blank
' clsSLSelItem.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Public Class clsSLSelItems
    Private mstrError As String = ""
    Private mstrMessage As String = ""
    ''' <summary>
    ''' Each value is a column ordinal that matches the order of names in mstrDTColumns, and rows
    ''' are read and written by these ordinals. inteColCount is the number of columns and serves
    ''' only as the loop bound when the schema is built.
    ''' </summary>
    Private Enum enumDTColumns
        inteColLine = 0
        inteColItem = 1
        inteColUnit = 2
        inteColItemDesc = 3
        inteColQty = 4
        inteColPrice = 5
        inteColCount = 6
    End Enum
    ''' <summary>
    ''' Split into mstrDTColumn on the next line. Reordering these names without reordering
    ''' enumDTColumns would make every ordinal-based read and write hit the wrong column.
    ''' </summary>
    Private mstrDTColumns As String = "Line,ItemNum,Unit,ItemDesc,Qty,Price"
    Private mstrDTColumn() As String = mstrDTColumns.Split(",")
    ''' <summary>
    ''' Only the ItemNum width (6) is read, as the pad width for keys. For example, item "123"
    ''' becomes "000123" before Find.
    ''' </summary>
    Private mstrDTColumnLengths As String = "3,6,1,35,3,5"
    Private mstrDTColumnLength() As String = mstrDTColumnLengths.Split(",")
    ''' <summary>
    ''' Stays Nothing until dtItems, LoadItems or a lookup method creates it.
    ''' </summary>
    Private mdtItems As DataTable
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
    ''' <summary>
    ''' The getter creates the table and its schema on first read. The setter stores the given table
    ''' as is. Find-based methods need a primary key on that table, and LoadItems adds columns and
    ''' key only when the table has no columns.
    ''' </summary>
    Public Property dtItems() As DataTable
        Get
            If mdtItems Is Nothing Then
                mdtItems = New DataTable
                LoadItems()
            End If
            Return mdtItems
        End Get
        Set(ByVal Value As DataTable)
            mdtItems = Value
        End Set
    End Property
    ''' <summary>
    ''' When mdtItems is still Nothing, reading Rows throws. The Catch turns that into a count of 0
    ''' and leaves the message in strError.
    ''' </summary>
    Public ReadOnly Property intCount() As Integer
        Get
            Try
                intCount = mdtItems.Rows.Count
            Catch ex As Exception
                mstrError = ex.Message
                intCount = 0
            End Try
        End Get
    End Property

    ''' <summary>
    ''' The schema is built only while the table has no columns, and no data rows are read here.
    ''' Returns False with strError set if the columns or key cannot be created.
    ''' </summary>
    Public Function LoadItems() As Boolean
        Try
            If mdtItems Is Nothing Then
                mdtItems = New DataTable
            End If
            If mdtItems.Columns.Count = 0 Then
                ' InternalLoadItems has already put its own message in mstrError. Throwing it
                ' sends control to the Catch, which keeps that text and returns False.
                If InternalLoadItems() = False Then
                    Throw New Exception(mstrError)
                End If
            End If
            LoadItems = True
        Catch ex As Exception
            mstrError = ex.Message
            LoadItems = False
        End Try
    End Function

    ''' <summary>
    ''' Wraps the row at the zero-based pintIndex. An index outside 0 to Rows.Count - 1 throws
    ''' inside Rows(), so the caller gets a blank clsSLSelItem and the message in strError.
    ''' </summary>
    Public Function Item(ByVal pintIndex As Integer) As clsSLSelItem
        Try
            Dim objReturn As New clsSLSelItem
            Dim dtrRow As DataRow
            If mdtItems Is Nothing Then
                mdtItems = New DataTable
            End If
            ' LoadItems only builds the schema and adds no rows, so on a table that stays empty
            ' Rows(pintIndex) still throws.
            If mdtItems.Rows.Count = 0 Then
                LoadItems()
            End If
            dtrRow = mdtItems.Rows(pintIndex)
            objReturn.Fill(dtrRow)
            Item = objReturn
        Catch ex As Exception
            mstrError = ex.Message
            Item = New clsSLSelItem
        End Try
    End Function

    Public Function FindItemUnit(ByVal pstrItemNum As String, ByVal pstrUnit As String) As clsSLSelItem
        Try
            Dim objReturn As New clsSLSelItem
            Dim dtrRow As DataRow
            Dim strkey(1) As String
            ' Padding the item number to the stored width lets "45" and "000045" find the same
            ' row.
            strkey(0) = pstrItemNum.PadLeft(Val(mstrDTColumnLength.GetValue(enumDTColumns.inteColItem)), "0")
            strkey(1) = pstrUnit
            If mdtItems Is Nothing Then
                mdtItems = New DataTable
            End If
            If mdtItems.Rows.Count = 0 Then
                LoadItems()
            End If

            ' The key array order, ItemNum then Unit, must match the PrimaryKey column order set
            ' in InternalLoadItems.
            dtrRow = mdtItems.Rows.Find(strkey)
            ' NewRow creates a detached row that is never added, so the table is unchanged. That
            ' row carries only the padded number and a placeholder description; its Unit is left
            ' unset before FillNew.
            If dtrRow Is Nothing Then
                dtrRow = mdtItems.NewRow
                dtrRow.Item(enumDTColumns.inteColItem) = strkey(0)
                dtrRow.Item(enumDTColumns.inteColItemDesc) = "New Item Not in Item File"
                objReturn.FillNew(dtrRow)
            Else
                objReturn.Fill(dtrRow)
            End If

            Return (objReturn)
        Catch ex As Exception
            ' Any failure returns a blank clsSLSelItem and leaves strError untouched.
            Return (New clsSLSelItem)
        End Try
    End Function

    Public Function RemoveItemUnit(ByVal pstrItemNum As String, ByVal pstrUnit As String) As Boolean
        Try
            Dim dtrRow As DataRow
            Dim strkey(1) As String
            strkey(0) = pstrItemNum.PadLeft(Val(mstrDTColumnLength.GetValue(enumDTColumns.inteColItem)), "0")
            strkey(1) = pstrUnit
            If mdtItems Is Nothing Then
                mdtItems = New DataTable
            End If
            If mdtItems.Rows.Count = 0 Then
                LoadItems()
            End If
            dtrRow = mdtItems.Rows.Find(strkey)
            ' The row is taken out of Rows at once, so it no longer counts in Rows.Count.
            mdtItems.Rows.Remove(dtrRow)
            RemoveItemUnit = True
        Catch ex As Exception
            ' Returns False on any exception without writing strError.
            RemoveItemUnit = False
        End Try
    End Function

    Public Function Add(ByVal pobj As clsSLSelItem) As clsSLSelItem
        Try
            Dim objReturn As New clsSLSelItem
            Dim dtrRow As DataRow
            ' Goes through dtItems, so this overload creates the table and schema itself if
            ' needed. The item number is stored exactly as passed, without padding.
            dtrRow = dtItems.NewRow
            dtrRow.Item(enumDTColumns.inteColLine) = intNextLine()
            dtrRow.Item(enumDTColumns.inteColItem) = pobj.strItemNum
            dtrRow.Item(enumDTColumns.inteColUnit) = pobj.strUnit
            ' When strQty equals gstrnull it is set to 1 on the caller's own object as well as in
            ' the row.
            If pobj.strQty = gstrnull Then
                pobj.strQty = 1
            End If
            dtrRow.Item(enumDTColumns.inteColQty) = pobj.strQty ' strQty
            dtrRow.Item(enumDTColumns.inteColItemDesc) = pobj.strItemDesc
            dtrRow.Item(enumDTColumns.inteColPrice) = pobj.strPrice
            ' Rows.Add enforces the ItemNum plus Unit key, so a pair already present throws a
            ' ConstraintException and a blank object is returned.
            mdtItems.Rows.Add(dtrRow)
            objReturn.Fill(dtrRow)
            Add = objReturn
        Catch ex As Exception
            ' The message is appended with a "::Add-" prefix, so errors from several failed adds
            ' build up in strError until a caller clears it.
            mstrError = mstrError & "::Add-" & ex.Message
            Add = New clsSLSelItem
        End Try
    End Function

    ''' <summary>
    ''' Reads mdtItems directly, so the table must already exist and have its schema. The Price
    ''' column is left as DBNull.
    ''' </summary>
    Public Function Add(ByVal pobj As clsSLItem, ByVal pstrUnit As String, ByVal pstrQty As String) As clsSLSelItem
        Try
            Dim objReturn As New clsSLSelItem
            Dim dtrRow As DataRow
            dtrRow = mdtItems.NewRow
            dtrRow.Item(enumDTColumns.inteColLine) = intNextLine()
            ' A numeric item number is padded, so intNum 45 is stored as "000045" and lookups can
            ' find it.
            dtrRow.Item(enumDTColumns.inteColItem) = CStr(pobj.intNum).PadLeft(Val(mstrDTColumnLength.GetValue(enumDTColumns.inteColItem)), "0")
            dtrRow.Item(enumDTColumns.inteColUnit) = pstrUnit
            dtrRow.Item(enumDTColumns.inteColQty) = pstrQty ' strQty
            dtrRow.Item(enumDTColumns.inteColItemDesc) = pobj.strName
            mdtItems.Rows.Add(dtrRow)
            objReturn.Fill(dtrRow)
            Add = objReturn
        Catch ex As Exception
            mstrError = mstrError & "::Add-" & ex.Message
            Add = New clsSLSelItem
        End Try
    End Function

    ''' <summary>
    ''' The item number is stored as passed and the price as an empty string. The description gets
    ''' the same placeholder that FindItemUnit shows for unknown items.
    ''' </summary>
    Public Function AddNew(ByVal pstrItemNo As String, ByVal pstrUnit As String, ByVal pstrQty As String) As clsSLSelItem
        Try
            Dim objReturn As New clsSLSelItem
            Dim dtrRow As DataRow
            dtrRow = mdtItems.NewRow
            dtrRow.Item(enumDTColumns.inteColLine) = intNextLine()
            dtrRow.Item(enumDTColumns.inteColItem) = pstrItemNo
            dtrRow.Item(enumDTColumns.inteColUnit) = pstrUnit
            dtrRow.Item(enumDTColumns.inteColQty) = pstrQty ' strQty
            dtrRow.Item(enumDTColumns.inteColPrice) = ""
            dtrRow.Item(enumDTColumns.inteColItemDesc) = "New Item Not in Item File"
            mdtItems.Rows.Add(dtrRow)
            objReturn.Fill(dtrRow)
            AddNew = objReturn
        Catch ex As Exception
            mstrError = mstrError & "::Add-" & ex.Message
            AddNew = New clsSLSelItem
        End Try
    End Function

    Public Function UpdateQty(ByVal pstrItemNum As String, ByVal pstrUnit As String, ByVal pstrQty As String) As Boolean
        Try
            Dim dtrRow As DataRow
            Dim strkey(1) As String
            strkey(0) = pstrItemNum.PadLeft(Val(mstrDTColumnLength.GetValue(enumDTColumns.inteColItem)), "0")
            strkey(1) = pstrUnit
            If mdtItems Is Nothing Then
                mdtItems = New DataTable
            End If
            If mdtItems.Rows.Count = 0 Then
                LoadItems()
            End If
            dtrRow = mdtItems.Rows.Find(strkey)
            If dtrRow Is Nothing Then
                Throw New Exception("Not found.")
            End If
            ' Both values go through Val and the sum is written back as text. For example, stored
            ' "2" plus pstrQty "3" becomes "5", and a non-numeric pstrQty adds 0.
            dtrRow.Item(enumDTColumns.inteColQty) = Val(dtrRow.Item(enumDTColumns.inteColQty)) + Val(pstrQty)
            ' Commits the edit so the row's state is Unchanged again.
            mdtItems.AcceptChanges()
            UpdateQty = True
        Catch ex As Exception
            mstrError = ex.Message
            UpdateQty = False
        End Try
    End Function

    Public Function RemoveQty(ByVal pstrItemNum As String, ByVal pstrUnit As String, ByVal pstrQty As String) As Boolean
        Try
            Dim dtrRow As DataRow
            Dim strkey(1) As String
            strkey(0) = pstrItemNum.PadLeft(Val(mstrDTColumnLength.GetValue(enumDTColumns.inteColItem)), "0")
            strkey(1) = pstrUnit
            If mdtItems Is Nothing Then
                mdtItems = New DataTable
            End If
            If mdtItems.Rows.Count = 0 Then
                LoadItems()
            End If
            dtrRow = mdtItems.Rows.Find(strkey)
            If dtrRow Is Nothing Then
                Throw New Exception("Not found.")
            End If
            ' Stored "5" minus "2" leaves "3". Stored "2" minus "5" gives -3, so the row is
            ' deleted on the next line.
            dtrRow.Item(enumDTColumns.inteColQty) = Val(dtrRow.Item(enumDTColumns.inteColQty)) - Val(pstrQty)
            If dtrRow.Item(enumDTColumns.inteColQty) <= 0 Then
                ' Delete only marks the row. AcceptChanges then takes it out of Rows, so
                ' Rows.Count no longer includes it.
                dtrRow.Delete()
            End If
            mdtItems.AcceptChanges()
            RemoveQty = True
        Catch ex As Exception
            mstrError = ex.Message
            RemoveQty = False
            Exit Function
        End Try
    End Function

    Public Function ReplaceQty(ByVal pstrItemNum As String, ByVal pstrUnit As String, ByVal pstrQty As String) As Boolean
        Try
            Dim dtrRow As DataRow
            Dim strkey(1) As String
            strkey(0) = pstrItemNum.PadLeft(Val(mstrDTColumnLength.GetValue(enumDTColumns.inteColItem)), "0")
            strkey(1) = pstrUnit
            If mdtItems Is Nothing Then
                mdtItems = New DataTable
            End If
            If mdtItems.Rows.Count = 0 Then
                LoadItems()
            End If
            dtrRow = mdtItems.Rows.Find(strkey)
            If dtrRow Is Nothing Then
                Throw New Exception("Not found.")
            End If
            ' The quantity is overwritten rather than added to. Unlike RemoveQty, a result of zero
            ' or below keeps the row.
            dtrRow.Item(enumDTColumns.inteColQty) = Val(pstrQty)
            mdtItems.AcceptChanges()
            ReplaceQty = True
        Catch ex As Exception
            mstrError = ex.Message
            ReplaceQty = False
        End Try
    End Function

    Public Function ReplaceQtyPrice(ByVal pstrItemNum As String, ByVal pstrUnit As String, ByVal pstrQty As String, ByVal pstrPrice As String) As Boolean
        Try
            Dim dtrRow As DataRow
            Dim strkey(1) As String
            strkey(0) = pstrItemNum.PadLeft(Val(mstrDTColumnLength.GetValue(enumDTColumns.inteColItem)), "0")
            strkey(1) = pstrUnit
            If mdtItems Is Nothing Then
                mdtItems = New DataTable
            End If
            If mdtItems.Rows.Count = 0 Then
                LoadItems()
            End If
            dtrRow = mdtItems.Rows.Find(strkey)
            If dtrRow Is Nothing Then
                Throw New Exception("Not found.")
            End If
            dtrRow.Item(enumDTColumns.inteColQty) = Val(pstrQty)
            ' Val turns the text into a number before it is stored back as text, so "12.50" is
            ' stored as "12.5".
            dtrRow.Item(enumDTColumns.inteColPrice) = Val(pstrPrice)
            mdtItems.AcceptChanges()
            ReplaceQtyPrice = True
        Catch ex As Exception
            mstrError = ex.Message
            ReplaceQtyPrice = False
        End Try
    End Function
    ''' <summary>
    ''' Sets quantity and price for an item and can move it from one unit to another. When the unit
    ''' changes, the new row keeps the old row's line number and description.
    ''' </summary>
    Public Function ReplaceQtyPriceCR(ByVal pstrItemNum As String, ByVal pstrOldUnit As String, ByVal pstrNewUnit As String, ByVal pstrQty As String, ByVal pstrPrice As String, ByVal pstrCR As String) As Boolean
        Try
            Dim dtrRowOld As DataRow
            Dim dtrRowNew As DataRow
            Dim strkey(1) As String
            Dim lngLine As Integer = 0
            Dim strItemDesc As String = ""

            If mdtItems Is Nothing Then
                mdtItems = New DataTable
            End If
            If mdtItems.Rows.Count = 0 Then
                LoadItems()
            End If

            ' With a changed unit, the old row is found, its description and line are kept, and it
            ' is marked deleted. If no row matches the old key, reading from Nothing throws and
            ' False is returned.
            If pstrOldUnit <> pstrNewUnit Then
                strkey(0) = pstrItemNum.PadLeft(Val(mstrDTColumnLength.GetValue(enumDTColumns.inteColItem)), "0")
                strkey(1) = pstrOldUnit
                dtrRowOld = mdtItems.Rows.Find(strkey)
                strItemDesc = dtrRowOld.Item(enumDTColumns.inteColItemDesc)
                lngLine = dtrRowOld.Item(enumDTColumns.inteColLine)
                dtrRowOld.Delete()
            End If

            strkey(0) = pstrItemNum.PadLeft(Val(mstrDTColumnLength.GetValue(enumDTColumns.inteColItem)), "0")
            strkey(1) = pstrNewUnit
            dtrRowNew = mdtItems.Rows.Find(strkey)
            If dtrRowNew Is Nothing Then
                dtrRowNew = mdtItems.NewRow
                If lngLine = 0 Then
                    lngLine = mdtItems.Rows.Count + 1
                End If
                dtrRowNew.Item(enumDTColumns.inteColLine) = lngLine
                dtrRowNew.Item(enumDTColumns.inteColItem) = strkey(0)
                dtrRowNew.Item(enumDTColumns.inteColUnit) = strkey(1)
                dtrRowNew.Item(enumDTColumns.inteColQty) = Val(pstrQty)
                dtrRowNew.Item(enumDTColumns.inteColPrice) = Val(pstrPrice)
                dtrRowNew.Item(enumDTColumns.inteColItemDesc) = strItemDesc
                mdtItems.Rows.Add(dtrRowNew)
            Else
                ' If the new unit already has a row, a moved quantity is merged: an existing "2"
                ' plus a moved 3 gives 5. When the unit is unchanged, the quantity is replaced
                ' instead.
                If pstrOldUnit <> pstrNewUnit Then
                    dtrRowNew.Item(enumDTColumns.inteColQty) = dtrRowNew.Item(enumDTColumns.inteColQty) + Val(pstrQty)
                Else
                    dtrRowNew.Item(enumDTColumns.inteColQty) = Val(pstrQty)
                End If
                dtrRowNew.Item(enumDTColumns.inteColPrice) = Val(pstrPrice)
            End If
            ' One AcceptChanges removes the deleted old row and commits the new or updated row
            ' together.
            mdtItems.AcceptChanges()
            ReplaceQtyPriceCR = True
        Catch ex As Exception
            mstrError = ex.Message
            ReplaceQtyPriceCR = False
        End Try
    End Function

#Region " Private "
    ''' <summary>
    ''' One past the highest line number in use, or 1 for an empty table. With lines 1, 3 and 4 the
    ''' next line is 5.
    ''' </summary>
    Private Function intNextLine() As Integer
        ' Max over the Int32 Line column compares numbers rather than text. With no rows Compute
        ' returns DBNull, which is mapped to 0.
        Dim objMaxLine As Object = mdtItems.Compute("Max(Line)", "")
        Return If(IsDBNull(objMaxLine), 0, CInt(objMaxLine)) + 1
    End Function
    Private Function InternalLoadItems() As Boolean
        Try
            Dim iCol As Integer
            For iCol = 0 To enumDTColumns.inteColCount - 1
                If iCol = 0 Then
                    ' Only Line gets the Int32 type, which the numeric Max in intNextLine relies
                    ' on. The other columns default to String, so Qty and Price hold text and all
                    ' arithmetic on them goes through Val.
                    mdtItems.Columns.Add(mstrDTColumn.GetValue(iCol), Type.GetType("System.Int32"))
                Else
                    mdtItems.Columns.Add(mstrDTColumn.GetValue(iCol))
                End If
            Next
        Catch ex As Exception
            mstrError = "Error: InternalLoadItems - problem with columns. " & ex.Message
            Return False
        End Try
        Try
        Catch ex As Exception
            mstrError = "Error: InternalLoadItems - problem with Item.DAT file. " & ex.Message
            Return False
        End Try
        ' The ItemNum plus Unit key is what Rows.Find searches and what makes Rows.Add reject a
        ' duplicate pair. Its column order must match the strkey arrays.
        Try
            Dim kcKeyColumn(1) As DataColumn
            kcKeyColumn(0) = mdtItems.Columns(enumDTColumns.inteColItem)
            kcKeyColumn(1) = mdtItems.Columns(enumDTColumns.inteColUnit)
            mdtItems.PrimaryKey = kcKeyColumn
        Catch ex As Exception
            mstrError = "Error: InternalLoadItems - problem with items file. " & ex.Message
            Return False
        End Try
        Return True
    End Function
#End Region
End Class
