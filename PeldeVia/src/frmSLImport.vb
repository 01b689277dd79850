' Imports fixed-width text files behind two buttons. Each click calls a public loader, which
' replaces the shared table mdtCats and passes a fixed path to a private reader. The reader checks
' that the file exists, opens it and reads it line by line, then branches on a two-character
' record code taken from a fixed position. Any failure makes the loader return False and leaves
' the message in mstrError, which the click handler shows. A line too short for its substrings
' throws inside the per-line Try, so that line is skipped and reading goes on.
Imports System.Data
Imports System.Data.SqlClient
Imports System.IO
Public Class frmSLImport
    ''' <summary>
    ''' Holds the message from the most recent failed load; each failure overwrites it and a success
    ''' does not clear it.
    ''' </summary>
    Private mstrError As String = ""
    ''' <summary>
    ''' Both loaders share this table and replace it with a new empty DataTable before reading.
    ''' </summary>
    Private mdtCats As DataTable

    Private Sub frmSLImport_Load(sender As Object, e As EventArgs) Handles MyBase.Load


    End Sub

    ''' <summary>
    ''' Shows a message only when LoadCategories returns False; any exception here is swallowed.
    ''' </summary>
    Private Sub btnCatLoad_Click(sender As Object, e As EventArgs) Handles btnCatLoad.Click
        Try
            If LoadCategories() = False Then
                MsgBox("couldn't load categories. " & mstrError)
            End If

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The result is passed straight through from LoadCategoriesfromFile.
    ''' </summary>
    Public Function LoadCategories() As Boolean
        Try
            'import the data
            If Not mdtCats Is Nothing Then
                mdtCats = Nothing
            End If
            mdtCats = New DataTable
            Return LoadCategoriesfromFile("c:\SL\FilesToImport\CLASSES.DAT")

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' In this file the record code sits at 0-based index 48–49. An "IC" line also reads index
    ''' 68–70 and 72–104, so it needs at least 105 characters. For example, a 60-character line
    ''' passes Substring(48, 2) but throws at Substring(68, 3) and is skipped.
    ''' </summary>
    Private Function LoadCategoriesfromFile(ByVal pstrPathFile As String) As Boolean
        Try
            Dim spstrDest As StreamReader
            Dim hdr As String = ""
            Dim txtLine As String = ""
            Dim pstrFileCode As String = ""
            Dim pstrTransFile As String = ""
            Dim lstrData As String = ""
            Dim lintCount As Integer = 0
            Dim linsert As Integer

            Dim objOrder As New clsSLRemoteOrder

            lintCount = 0

            ' Checking first turns a missing file into a clear message instead of an open error.
            If Not IO.File.Exists(pstrPathFile) Then
                Throw New Exception("*** File doesn't exist: " & pstrPathFile)
            End If


            Try
                spstrDest = IO.File.OpenText(pstrPathFile)
            Catch ex As Exception
                ' This exception reaches the outer Catch, which stores it in mstrError.
                Throw New Exception("*** Couldn't open: " & ex.Message)
            End Try

            ' Peek returns -1 only at end of stream, so the last line is read even without a
            ' trailing newline.
            While spstrDest.Peek <> -1

                txtLine = spstrDest.ReadLine
                Try
                    pstrTransFile = txtLine.Substring(48, 2)
                    Select Case pstrTransFile
                        Case "IC"
                            pstrTransFile = txtLine.Substring(68, 3) 'level 1
                            lstrData = txtLine.Substring(72, 33) 'description

                            hdr = hdr & "Create New Order..." & txtLine & vbCrLf
                        Case Else
                            hdr = hdr & "...Invalid Line: " & txtLine & vbCrLf

                    End Select

                Catch ex As Exception

                End Try
            End While


            spstrDest.Close()

            ' True means the file was read to the end, even if every line was skipped.
            Return True


        Catch ex As Exception
            mstrError = ex.Message
            Return False
        Finally

        End Try
    End Function
    Private Sub btnLoadCustomers_Click(sender As Object, e As EventArgs) Handles btnLoadCustomers.Click
        Try
            If LoadCustomers() = False Then
                MsgBox("couldn't load Customers. " & mstrError)
            End If

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Resets the same shared table as LoadCategories before reading customers.
    ''' </summary>
    Public Function LoadCustomers() As Boolean
        Try
            If Not mdtCats Is Nothing Then
                mdtCats = Nothing
            End If
            mdtCats = New DataTable
            Return LoadCustomersfromFile("C:\DAC2\FilesToImport\CUSTS.DAT")

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Customer lines carry the record code at index 0–1. A "CU" line then gives the number at
    ''' index 2–7 and the name at 8–42.
    ''' </summary>
    Private Function LoadCustomersfromFile(ByVal pstrPathFile As String) As Boolean
        Try
            Dim spstrDest As StreamReader
            Dim hdr As String = ""
            Dim txtLine As String = ""
            Dim pstrFileCode As String = ""
            Dim pstrTransFile As String = ""
            Dim lstrData As String = ""
            Dim lintCount As Integer = 0
            Dim linsert As Integer

            Dim objOrder As New clsSLCustomer

            lintCount = 0

            If Not IO.File.Exists(pstrPathFile) Then
                Throw New Exception("*** File doesn't exist: " & pstrPathFile)
            End If


            Try
                spstrDest = IO.File.OpenText(pstrPathFile)
            Catch ex As Exception
                Throw New Exception("*** Couldn't open: " & ex.Message)
            End Try

            While spstrDest.Peek <> -1

                txtLine = spstrDest.ReadLine
                Try
                    ' An empty or one-character line throws here and is skipped.
                    pstrTransFile = txtLine.Substring(0, 2)
                    Select Case pstrTransFile
                        Case "CU"
                            hdr = hdr & "Create New customer..." & txtLine & vbCrLf
                            If Not objOrder Is Nothing Then
                                objOrder = Nothing
                            End If
                            ' Each "CU" line gets a new object, so fields from the previous
                            ' customer don't carry over.
                            objOrder = New clsSLCustomer
                            objOrder.strNum = txtLine.Substring(2, 6)
                            objOrder.strName = txtLine.Substring(8, 35)
                            ' Columns 44–73 hold the first address line, so a "CU" line needs at
                            ' least 73 characters.
                            objOrder.strShipToAddressLine1 = txtLine.Substring(43, 30)

                            lintCount = 0


                        Case Else
                            hdr = hdr & "...Invalid Line: " & txtLine & vbCrLf

                    End Select

                Catch ex As Exception

                End Try
            End While


            spstrDest.Close()

            ' As with categories, True only means the file was read to the end.
            Return True


        Catch ex As Exception
            mstrError = ex.Message
            Return False
        Finally

        End Try
    End Function

    Private Sub txtItemNo_TextChanged(sender As Object, e As EventArgs) Handles txtItemNo.TextChanged

    End Sub
End Class
