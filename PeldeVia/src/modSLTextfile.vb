Imports System.IO

''' <summary>
''' Scans saved by a scanner as a file instead of read from the device. Result codes: 0 read, 1 the
''' file is not there, 2 the file holds no scans, 3 the file could not be read.
''' A text file holds one scan a line: the barcode, then optionally a tab and its symbology.
''' A CSV file holds one scan a line: barcode,symbology[,scan time].
''' </summary>
Module modSLTextfile

    Public Function getBarcodesViaText(ByVal pstrPath As String, ByVal pstrFile As String, ByRef plngError As Long) As clsSLBarCodes
        Return ReadScanFile(pstrPath & "\" & pstrFile, ControlChars.Tab, plngError)
    End Function

    Public Function getBarcodesViaCSV(ByVal pstrPath As String, ByVal pstrFile As String, ByRef plngError As Long) As clsSLBarCodes
        Return ReadScanFile(pstrPath & "\" & pstrFile, ","c, plngError)
    End Function

    Private Function ReadScanFile(ByVal pstrPathFile As String, ByVal pchrSeparator As Char, ByRef plngError As Long) As clsSLBarCodes
        Dim objBarCodes As New clsSLBarCodes
        Try
            If Not File.Exists(pstrPathFile) Then
                plngError = 1
                Return objBarCodes
            End If
            For Each strLine As String In File.ReadAllLines(pstrPathFile)
                If strLine.Trim.Length = 0 Then Continue For
                Dim strFields() As String = strLine.Split(pchrSeparator)
                Dim objCode As New clsSLBarCode
                objCode.barCode = strFields(0).Trim
                objCode.readableSymbology = If(strFields.Length > 1, strFields(1).Trim, "")
                objCode.dateTime = If(strFields.Length > 2, strFields(2).Trim, "")
                objBarCodes.barCodes.Add(objCode)
            Next
            plngError = If(objBarCodes.barCodes.Count = 0, 2, 0)
        Catch ex As Exception
            objBarCodes.strError = ex.Message
            plngError = 3
        End Try
        Return objBarCodes
    End Function

End Module
