''' <summary>
''' Holds one selected item's number, unit, description, quantity and price as strings, filled
''' either from a DataRow read by column position or from a clsSLItem. The positions come from
''' enumDTColumns: item 1, unit 2, description 3, quantity 4 and price 5. The width properties use
''' the same indices to pick entries from mstrDTColumnLengths. Fill marks the item as not new, while
''' FillNew and Copy mark it new and set fewer fields, leaving the others as they were.
''' </summary>
Public Class clsSLSelItem
    Public mstrError As String = "" ' To use if error results from UCD functions only.
    Private mstrDTColumns As String = "Line,ItemNum,Unit,ItemDesc,Qty,Price" ' columns separated by commas.
    Private mstrDTColumn() As String = mstrDTColumns.Split(",")
    Private mstrDTColumnLengths As String = "3,6,1,35,3,5,6"
    ''' <summary>
    ''' Entries are strings chosen by enum index and converted to Integer by the width properties,
    ''' so intItemDescLen gives 35 and intItemNumLen gives 6. The list has a seventh entry, at the
    ''' index of inteColCount.
    ''' </summary>
    Private mstrDTColumnLength() As String = mstrDTColumnLengths.Split(",")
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
    ''' Fields start as modSLGlobal.gstrnull, so on a fresh instance those that FillNew or Copy do
    ''' not set keep that value.
    ''' </summary>
    Private mstrItemNumber As String = modSLGlobal.gstrnull
    Private mstrItemDesc As String = modSLGlobal.gstrnull
    Private mstrUnit As String = modSLGlobal.gstrnull
    Private mstrQty As String = modSLGlobal.gstrnull
    Private mstrPrice As String = modSLGlobal.gstrnull
    Private mblnNewItem As Boolean = False ' Not from iSeries table.
    Private mclsSLItem As clsSLItem

    Public Property strItemNum As String ' 6 Characters.
        Get
            Return mstrItemNumber
        End Get
        Set(ByVal pstrValue As String)
            mstrItemNumber = pstrValue
        End Set
    End Property
    Public Property strUnit As String
        Get
            Return mstrUnit
        End Get
        Set(ByVal pstrValue As String)
            mstrUnit = pstrValue
        End Set
    End Property
    Public Property strQty As String
        Get
            Return mstrQty
        End Get
        Set(ByVal pstrValue As String)
            mstrQty = pstrValue
        End Set
    End Property
    Public Property strItemDesc As String
        Get
            Return mstrItemDesc
        End Get
        Set(ByVal pstrValue As String)
            mstrItemDesc = pstrValue
        End Set
    End Property
    Public Property strPrice As String
        Get
            Return mstrPrice
        End Get
        Set(ByVal Pstrvalue As String)
            mstrPrice = Pstrvalue
        End Set
    End Property
    Public Property blnNewItem As Boolean
        Get
            Return mblnNewItem
        End Get
        Set(ByVal pblnValue As Boolean)
            mblnNewItem = pblnValue
        End Set
    End Property
    ''' <summary>
    ''' Created on first read; later reads return the same instance.
    ''' </summary>
    Public ReadOnly Property objDEItem As clsSLItem
        Get
            If mclsSLItem Is Nothing Then
                mclsSLItem = New clsSLItem
            End If
            Return mclsSLItem
        End Get
    End Property

    Public ReadOnly Property intItemNumLen As Integer
        Get
            Return mstrDTColumnLength(enumDTColumns.inteColItem)
        End Get
    End Property
    Public ReadOnly Property intItemDescLen As Integer
        Get
            Return mstrDTColumnLength(enumDTColumns.inteColItemDesc)
        End Get
    End Property
    Public ReadOnly Property intUnitLen As Integer
        Get
            Return mstrDTColumnLength(enumDTColumns.inteColUnit)
        End Get
    End Property
    Public ReadOnly Property intQtyLen As Integer
        Get
            Return mstrDTColumnLength(enumDTColumns.inteColQty)
        End Get
    End Property
    Public ReadOnly Property intPriceLen As Integer
        Get
            Return mstrDTColumnLength(enumDTColumns.inteColPrice)
        End Get
    End Property

    ' This is used in SL Selitem part.
    Public Function Fill(ByVal pdr As DataRow) As Boolean
        ' Reads by position, not by name, so pdr's columns must follow enumDTColumns; column 0
        ' (Line) is not read. Quantity and price fall back to "000" and "00000" when they are
        ' missing or cannot be converted to String, such as a null. A failure on number,
        ' description or unit returns False, with earlier fields already overwritten.
        Try
            mstrItemNumber = pdr(enumDTColumns.inteColItem)
            strItemDesc = pdr(enumDTColumns.inteColItemDesc)
            mstrUnit = pdr(enumDTColumns.inteColUnit)
            Try
                mstrQty = pdr(enumDTColumns.inteColQty)
            Catch ex As Exception
                mstrQty = "000"
            End Try
            Try
                mstrPrice = pdr(enumDTColumns.inteColPrice)
            Catch ex As Exception
                mstrPrice = "00000"
            End Try
            mblnNewItem = False
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ' Used to add new item from and existing one.
    ' Touch screen mode only.
    ' Does not require scan overrides file handling: sparse datatable only created by main form at this time.
    Public Function FillNew(ByVal pdr As DataRow) As Boolean
        ' Sets only number and description; unit, quantity and price keep whatever an earlier Fill
        ' or Copy left.
        Try
            mstrItemNumber = pdr(enumDTColumns.inteColItem)
            mstrItemDesc = pdr(enumDTColumns.inteColItemDesc)
            mblnNewItem = True
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ' This is new method - touch screen mode (new item).
    Public Function Copy(ByVal pobjSrcItem As clsSLItem) As Boolean
        ' intNum is converted to text for the number and unit becomes the text "0"; quantity and
        ' price are left unchanged.
        Try
            mstrItemNumber = pobjSrcItem.intNum
            mstrUnit = 0
            mstrItemDesc = pobjSrcItem.strName ' Get only the description, not the number as in touch mode.
            mblnNewItem = True
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

End Class
