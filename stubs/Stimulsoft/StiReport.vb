' Stand-in for Stimulsoft Reports' StiReport (a commercial report engine, not served; no report
' renderer is rebuilt here). Only the members 001 calls. Load records which template is wanted
' (no .mrt is read or written); RegData, the variables and Compile keep what they are given; Show
' and Design open a plain window that lists, under the template's name, the variables and each
' registered table with its columns and rows; Print prints that text through PrintDocument on
' PrinterSettings.PrinterName with PrinterSettings.Copies; ExportDocument(Pdf, path) writes that
' text as a PDF.

Imports System.Collections.Specialized
Imports System.Drawing.Printing

Namespace Report

    Public Enum StiExportFormat
        Pdf
    End Enum

    Public Enum StiReportUnitType
        Centimeters
    End Enum

    Public Enum StiReportLanguageType
        VB
    End Enum

    ''' <summary>The printer settings the code sets before Print.</summary>
    Public Class StiPrinterSettings
        Public Property PrinterName As String = ""
        Public Property Copies As Integer = 1
        Public Property Collate As Boolean = True
        Public Property PrintDialogResult As DialogResult = DialogResult.OK
        Public Property ShowDialog As Boolean = True
    End Class

    Public Class StiReport
        Inherits Component

        Private _template As String = ""
        Private ReadOnly _data As New List(Of DataSet)
        Private ReadOnly _variables As New OrderedDictionary
        Private ReadOnly _dictionary As New Global.Stimulsoft.Report.Dictionary.StiDictionary

        ' Set by MainMenu's designer and kept as given.
        Public Property EngineVersion As Engine.StiEngineVersion
        Public Property ReferencedAssemblies As String()
        Public Property ReportAlias As String
        Public Property ReportGuid As String
        Public Property ReportName As String
        Public Property ReportSource As String
        Public Property ReportUnit As StiReportUnitType
        Public Property ScriptLanguage As StiReportLanguageType
        Public ReadOnly Property ReportDataSources As New List(Of Design.StiReportDataSource)

        Public ReadOnly Property PrinterSettings As New StiPrinterSettings
        Public Property Collate As Integer

        Public ReadOnly Property Dictionary As Global.Stimulsoft.Report.Dictionary.StiDictionary
            Get
                Return _dictionary
            End Get
        End Property

        ''' <summary>A report variable; the value is kept as given.</summary>
        Default Public Property Item(ByVal name As String) As Object
            Get
                Return _variables(name)
            End Get
            Set(ByVal value As Object)
                _variables(name) = value
            End Set
        End Property

        ''' <summary>Starts a new report from the named template: data and variables registered
        ''' for the previous one are dropped.</summary>
        Public Sub Load(ByVal path As String)
            _template = path
            _data.Clear()
            _variables.Clear()
        End Sub

        ''' <summary>Registers a data set under a name; the same name registered again replaces it.</summary>
        Public Sub RegData(ByVal name As String, ByVal data As DataSet)
            _data.RemoveAll(Function(d) d.DataSetName = name)
            If data.DataSetName <> name Then data.DataSetName = name
            _data.Add(data)
        End Sub

        ''' <summary>The template has no code to compile: what was given is kept as it is.</summary>
        Public Sub Compile()
        End Sub

        ''' <summary>The text is made when it is shown, printed or exported.</summary>
        Public Sub Render()
        End Sub

        Public Sub Show()
            OpenWindow("Vista previa")
        End Sub

        Public Sub Design()
            OpenWindow("Diseño")
        End Sub

        ''' <summary>Prints the report's text on PrinterSettings.PrinterName (the default printer
        ''' when it is empty), PrinterSettings.Copies times.</summary>
        Public Sub Print()
            Dim lines As String() = ToText().Split(ControlChars.Lf)
            Dim nextLine As Integer = 0
            Using doc As New PrintDocument
                doc.DocumentName = TemplateName()
                doc.PrintController = New StandardPrintController
                If PrinterSettings.PrinterName <> "" Then doc.PrinterSettings.PrinterName = PrinterSettings.PrinterName
                doc.PrinterSettings.Copies = CShort(Math.Max(1, PrinterSettings.Copies))
                doc.PrinterSettings.Collate = PrinterSettings.Collate
                AddHandler doc.BeginPrint, Sub() nextLine = 0
                AddHandler doc.PrintPage,
                    Sub(sender As Object, e As PrintPageEventArgs)
                        Using f As New Font(FontFamily.GenericMonospace, 8)
                            Dim y As Single = e.MarginBounds.Top
                            Dim h As Single = f.GetHeight(e.Graphics)
                            While nextLine < lines.Length AndAlso y + h <= e.MarginBounds.Bottom
                                e.Graphics.DrawString(lines(nextLine), f, Brushes.Black, e.MarginBounds.Left, y)
                                y += h
                                nextLine += 1
                            End While
                        End Using
                        e.HasMorePages = nextLine < lines.Length
                    End Sub
                doc.Print()
            End Using
        End Sub

        ''' <summary>Writes the report's text to path as a PDF.</summary>
        Public Sub ExportDocument(ByVal format As StiExportFormat, ByVal path As String)
            PdfText.Write(ToText(), path)
        End Sub

        ''' <summary>The template's file name, whichever separator its path uses.</summary>
        Private Function TemplateName() As String
            Dim name As String = _template.Replace("\", "/")
            Return name.Substring(name.LastIndexOf("/"c) + 1)
        End Function

        Private Sub OpenWindow(ByVal what As String)
            Dim frm As New Form
            frm.Name = "StiReportWindow"
            frm.Text = what & " - " & TemplateName()
            frm.Size = New Size(900, 600)
            Dim box As New TextBox
            box.Multiline = True
            box.ReadOnly = True
            box.ScrollBars = ScrollBars.Both
            box.WordWrap = False
            box.Font = New Font(FontFamily.GenericMonospace, 9)
            box.Dock = DockStyle.Fill
            box.Text = ToText().Replace(vbLf, vbCrLf)
            frm.Controls.Add(box)
            AddHandler frm.Shown, Sub() box.Select(0, 0)
            frm.Show()
        End Sub

        ''' <summary>The plain text of the report: the template's name, the variables, then each
        ''' registered table that has rows, with its columns and rows.</summary>
        Friend Function ToText() As String
            Dim sb As New Text.StringBuilder
            sb.Append("Reporte: ").Append(TemplateName()).Append(vbLf)
            sb.Append("Plantilla: ").Append(_template).Append(vbLf)
            If _variables.Count > 0 Then
                sb.Append(vbLf).Append("Variables").Append(vbLf)
                For Each k As Object In _variables.Keys
                    sb.Append("  ").Append(k).Append(" = ").Append(Convert.ToString(_variables(k))).Append(vbLf)
                Next
            End If
            For Each ds As DataSet In _data
                sb.Append(vbLf).Append("Datos: ").Append(ds.DataSetName).Append(vbLf)
                Dim empty As Integer = 0
                For Each t As DataTable In ds.Tables
                    If t.Rows.Count = 0 Then
                        empty += 1
                    Else
                        AppendTable(sb, t)
                    End If
                Next
                If empty > 0 Then sb.Append(vbLf).Append("  (").Append(empty).Append(" tablas sin filas)").Append(vbLf)
            Next
            Return sb.ToString()
        End Function

        Private Shared Sub AppendTable(ByVal sb As Text.StringBuilder, ByVal t As DataTable)
            Const MaxWidth As Integer = 40
            sb.Append(vbLf).Append("  Tabla ").Append(t.TableName).Append(" (").Append(t.Rows.Count).Append(" filas)").Append(vbLf)
            Dim cells As New List(Of String())
            cells.Add(t.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).ToArray())
            For Each r As DataRow In t.Rows
                cells.Add(t.Columns.Cast(Of DataColumn).Select(Function(c) CellText(r(c))).ToArray())
            Next
            Dim widths(t.Columns.Count - 1) As Integer
            For Each line As String() In cells
                For i As Integer = 0 To line.Length - 1
                    If line(i).Length > MaxWidth Then line(i) = line(i).Substring(0, MaxWidth - 1) & "…"
                    widths(i) = Math.Max(widths(i), line(i).Length)
                Next
            Next
            For Each line As String() In cells
                sb.Append("    ").Append(String.Join(" | ", line.Select(Function(s, i) s.PadRight(widths(i)))).TrimEnd()).Append(vbLf)
            Next
        End Sub

        Private Shared Function CellText(ByVal value As Object) As String
            If TypeOf value Is Byte() Then Return "(" & CType(value, Byte()).Length & " bytes)"
            Return Convert.ToString(value).Replace(vbCr, " ").Replace(vbLf, " ")
        End Function

    End Class

End Namespace
