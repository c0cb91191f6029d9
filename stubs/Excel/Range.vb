' Stand-in for Office's Excel interop (see Application.vb): a block of cells, over NPOI.

Imports NPOI.SS.UserModel

Public Enum XlVAlign
    xlVAlignCenter = -4108
End Enum

Public Class Range

    Private ReadOnly sheet As ISheet
    Private ReadOnly row1, col1, row2, col2 As Integer

    Friend Sub New(ByVal sheet As ISheet, ByVal row1 As Integer, ByVal col1 As Integer, ByVal row2 As Integer, ByVal col2 As Integer)
        Me.sheet = sheet
        Me.row1 = row1 : Me.col1 = col1 : Me.row2 = row2 : Me.col2 = col2
    End Sub

    ''' <summary>Read: the first cell's value, as Excel gives it (Nothing when empty, Double for a
    ''' number, Date for a date, String for text, Boolean). Write: a two-dimensional array fills the
    ''' range from its top-left corner as far as both reach; any other value goes into every cell.</summary>
    Public Property Value As Object
        Get
            Dim r As IRow = sheet.GetRow(row1)
            Dim c As ICell = If(r Is Nothing, Nothing, r.GetCell(col1))
            If c Is Nothing Then Return Nothing
            Dim kind As CellType = If(c.CellType = CellType.Formula, c.CachedFormulaResultType, c.CellType)
            Select Case kind
                Case CellType.Numeric
                    If DateUtil.IsCellDateFormatted(c) Then Return c.DateCellValue
                    Return c.NumericCellValue
                Case CellType.String
                    Return c.StringCellValue
                Case CellType.Boolean
                    Return c.BooleanCellValue
                Case Else
                    Return Nothing
            End Select
        End Get
        Set(ByVal value As Object)
            Dim arr As Array = TryCast(value, Array)
            For i As Integer = row1 To row2
                For j As Integer = col1 To col2
                    If arr IsNot Nothing AndAlso arr.Rank = 2 Then
                        Dim ai As Integer = arr.GetLowerBound(0) + i - row1, aj As Integer = arr.GetLowerBound(1) + j - col1
                        If ai <= arr.GetUpperBound(0) AndAlso aj <= arr.GetUpperBound(1) Then SetCell(i, j, arr.GetValue(ai, aj))
                    Else
                        SetCell(i, j, value)
                    End If
                Next
            Next
        End Set
    End Property

    Private Sub SetCell(ByVal i As Integer, ByVal j As Integer, ByVal v As Object)
        Dim c As ICell = GetCell(i, j)
        If v Is Nothing OrElse TypeOf v Is DBNull Then
            c.SetBlank()
        ElseIf TypeOf v Is String Then
            c.SetCellValue(CStr(v))
        ElseIf TypeOf v Is Boolean Then
            c.SetCellValue(CBool(v))
        ElseIf TypeOf v Is Date Then
            c.SetCellValue(CDate(v))
        ElseIf IsNumeric(v) Then
            c.SetCellValue(CDbl(v))
        Else
            c.SetCellValue(v.ToString())
        End If
    End Sub

    Private Function GetCell(ByVal i As Integer, ByVal j As Integer) As ICell
        Dim r As IRow = If(sheet.GetRow(i), sheet.CreateRow(i))
        Return If(r.GetCell(j), r.CreateCell(j))
    End Function

    Friend ReadOnly Property Workbook As IWorkbook
        Get
            Return sheet.Workbook
        End Get
    End Property

    ''' <summary>Gives every cell of the range a copy of its style changed by change.</summary>
    Friend Sub Restyle(ByVal change As Action(Of ICellStyle))
        Dim made As New Dictionary(Of Short, ICellStyle)
        For i As Integer = row1 To row2
            For j As Integer = col1 To col2
                Dim c As ICell = GetCell(i, j)
                Dim style As ICellStyle = Nothing
                If Not made.TryGetValue(c.CellStyle.Index, style) Then
                    style = sheet.Workbook.CreateCellStyle()
                    style.CloneStyleFrom(c.CellStyle)
                    change(style)
                    made(c.CellStyle.Index) = style
                End If
                c.CellStyle = style
            Next
        Next
    End Sub

    Public ReadOnly Property Font As Font
        Get
            Return New Font(Me)
        End Get
    End Property

    ''' <summary>Centres the cells vertically (xlVAlignCenter, the one value the code sets).</summary>
    Public WriteOnly Property VerticalAlignment As Object
        Set(ByVal value As Object)
            Restyle(Sub(s) s.VerticalAlignment = NPOI.SS.UserModel.VerticalAlignment.Center)
        End Set
    End Property

    ''' <summary>The whole columns of the range.</summary>
    Public ReadOnly Property EntireColumn As Range
        Get
            Return New Range(sheet, 0, col1, Math.Max(sheet.LastRowNum, 0), col2)
        End Get
    End Property

    ''' <summary>Widens each column of the range to fit its contents.</summary>
    Public Sub AutoFit()
        For j As Integer = col1 To col2
            sheet.AutoSizeColumn(j)
        Next
    End Sub

End Class

''' <summary>The font of a range's cells; Bold restyles them.</summary>
Public Class Font

    Private ReadOnly range As Range

    Friend Sub New(ByVal range As Range)
        Me.range = range
    End Sub

    Public WriteOnly Property Bold As Object
        Set(ByVal value As Object)
            range.Restyle(
                Sub(s)
                    Dim wb As IWorkbook = range.Workbook
                    Dim old As IFont = wb.GetFontAt(s.FontIndex)
                    Dim f As IFont = wb.CreateFont()
                    f.FontName = old.FontName
                    f.FontHeight = old.FontHeight
                    f.IsBold = CBool(value)
                    s.SetFont(f)
                End Sub)
        End Set
    End Property

End Class
