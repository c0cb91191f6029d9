' Stand-in for Office's Excel interop (see Application.vb): a workbook and its sheets, over NPOI.

Imports System.IO
Imports System.Runtime.InteropServices
Imports NPOI.SS.UserModel
Imports NPOI.SS.Util

Public Class Workbook

    Friend ReadOnly Book As IWorkbook
    Friend FileName As String
    Private ReadOnly owner As Workbooks

    Friend Sub New(ByVal book As IWorkbook, ByVal fileName As String, ByVal owner As Workbooks)
        Me.Book = book
        Me.FileName = fileName
        Me.owner = owner
    End Sub

    ''' <summary>A sheet by name, or by number from 1; like Excel, an unknown one throws.</summary>
    Public ReadOnly Property Sheets(ByVal Index As Object) As Worksheet
        Get
            Dim sheet As ISheet = Nothing
            If TypeOf Index Is String Then
                sheet = Book.GetSheet(CStr(Index))
            ElseIf IsNumeric(Index) AndAlso CInt(Index) >= 1 AndAlso CInt(Index) <= Book.NumberOfSheets Then
                sheet = Book.GetSheetAt(CInt(Index) - 1)
            End If
            If sheet Is Nothing Then Throw New COMException("Índice no válido.", &H8002000B)
            Return New Worksheet(sheet)
        End Get
    End Property

    Public ReadOnly Property ActiveSheet As Worksheet
        Get
            Return New Worksheet(Book.GetSheetAt(Book.ActiveSheetIndex))
        End Get
    End Property

    ''' <summary>Closes without saving.</summary>
    Public Sub Close()
        owner.Books.Remove(Me)
    End Sub

    Friend Sub SaveAs(ByVal path As String)
        Using fs As New FileStream(path, FileMode.Create, FileAccess.Write)
            Book.Write(fs)
        End Using
        FileName = path
    End Sub

End Class

Public Class Worksheet

    Friend ReadOnly Sheet As ISheet

    Friend Sub New(ByVal sheet As ISheet)
        Me.Sheet = sheet
    End Sub

    ''' <summary>The cells from Cell1 to Cell2, each given as "A1" (Cell1 may be "A1:B2").</summary>
    Public ReadOnly Property Range(ByVal Cell1 As Object, Optional ByVal Cell2 As Object = Nothing) As Range
        Get
            Dim parts As String() = CStr(Cell1).Split(":"c)
            Dim a As New CellReference(parts(0))
            Dim b As CellReference = If(Cell2 IsNot Nothing, New CellReference(CStr(Cell2)), New CellReference(parts(parts.Length - 1)))
            Return New Range(Sheet, Math.Min(a.Row, b.Row), Math.Min(a.Col, b.Col), Math.Max(a.Row, b.Row), Math.Max(a.Col, b.Col))
        End Get
    End Property

    ''' <summary>One cell, by row and column numbered from 1.</summary>
    Public ReadOnly Property Cells(ByVal RowIndex As Integer, ByVal ColumnIndex As Integer) As Range
        Get
            Return New Range(Sheet, RowIndex - 1, ColumnIndex - 1, RowIndex - 1, ColumnIndex - 1)
        End Get
    End Property

End Class
