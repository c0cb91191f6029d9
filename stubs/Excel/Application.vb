' Stand-in for Office's Excel interop (Microsoft.Office.Interop.Excel): Excel is a host program
' and there is no COM here. Only the types and members MODIMPORTAR calls, reading and writing
' real .xls workbooks through NPOI. ApplicationClass carries the ProgId "Excel.Application", so
' VB's CreateObject("Excel.Application") makes it. Where the code hands the user a visible,
' unsaved workbook (Visible or UserControl True) and quits, Quit saves that workbook as
' Excel/LibroN.xls in the program's folder (the first free N), for the user to open.

Imports System.IO
Imports System.Runtime.InteropServices

Public Class Application

    Public Property Visible As Boolean
    Public Property UserControl As Boolean
    Public ReadOnly Property Workbooks As New Workbooks

    Public Sub Quit()
        If Visible OrElse UserControl Then
            Dim folder As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Excel")
            For Each book As Workbook In Workbooks.Books
                If book.FileName Is Nothing Then
                    Directory.CreateDirectory(folder)
                    Dim n As Integer = 1
                    While File.Exists(Path.Combine(folder, "Libro" & n & ".xls"))
                        n += 1
                    End While
                    book.SaveAs(Path.Combine(folder, "Libro" & n & ".xls"))
                End If
            Next
        End If
        Workbooks.Books.Clear()
    End Sub

End Class

<ProgId("Excel.Application")>
Public Class ApplicationClass
    Inherits Application
End Class

Public Class Workbooks

    Friend ReadOnly Books As New List(Of Workbook)

    ''' <summary>Opens an existing workbook (.xls, or .xlsx) from its file.</summary>
    Public Function Open(ByVal Filename As String) As Workbook
        Dim book As Workbook
        Using fs As New FileStream(Filename, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            book = New Workbook(NPOI.SS.UserModel.WorkbookFactory.Create(fs), Filename, Me)
        End Using
        Books.Add(book)
        Return book
    End Function

    ''' <summary>A new .xls workbook with one sheet, Hoja1.</summary>
    Public Function Add() As Workbook
        Dim wb As New NPOI.HSSF.UserModel.HSSFWorkbook
        wb.CreateSheet("Hoja1")
        Dim book As New Workbook(wb, Nothing, Me)
        Books.Add(book)
        Return book
    End Function

End Class
