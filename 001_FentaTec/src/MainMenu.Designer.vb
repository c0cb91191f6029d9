<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents systemTaskPane As XPExplorerBar.TaskPane
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents m31 As XPExplorerBar.TaskItem
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Expando1 As XPExplorerBar.Expando
    Friend WithEvents m32 As XPExplorerBar.TaskItem
    Friend WithEvents d331 As XPExplorerBar.TaskItem
    Friend WithEvents d333 As XPExplorerBar.TaskItem
    Friend WithEvents d334 As XPExplorerBar.TaskItem
    Friend WithEvents d335 As XPExplorerBar.TaskItem
    Friend WithEvents TaskItem2 As XPExplorerBar.TaskItem
    Friend WithEvents TaskItem3 As XPExplorerBar.TaskItem
    Friend WithEvents TaskItem4 As XPExplorerBar.TaskItem
    Friend WithEvents TaskItem5 As XPExplorerBar.TaskItem
    Friend WithEvents d336 As XPExplorerBar.TaskItem
    Friend WithEvents d337 As XPExplorerBar.TaskItem
    Friend WithEvents d338 As XPExplorerBar.TaskItem
    Friend WithEvents d339 As XPExplorerBar.TaskItem
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents StiReport1 As Stimulsoft.Report.StiReport
    Friend WithEvents TaskItem7 As XPExplorerBar.TaskItem
    Friend WithEvents StiReportDataSource1 As Stimulsoft.Report.Design.StiReportDataSource
    Friend WithEvents TaskItem8 As XPExplorerBar.TaskItem
    Friend WithEvents TaskItem9 As XPExplorerBar.TaskItem
    Friend WithEvents TaskItem10 As XPExplorerBar.TaskItem
    Friend WithEvents TaskItem11 As XPExplorerBar.TaskItem
    Friend WithEvents TaskItem12 As XPExplorerBar.TaskItem
    Friend WithEvents TaskItem1 As XPExplorerBar.TaskItem
    Friend WithEvents TaskItem6 As XPExplorerBar.TaskItem
    Friend WithEvents TaskItem14 As XPExplorerBar.TaskItem
    Friend WithEvents TaskItem15 As XPExplorerBar.TaskItem
    Friend WithEvents TaskItem16 As XPExplorerBar.TaskItem
    Friend WithEvents TaskItem17 As XPExplorerBar.TaskItem
    Friend WithEvents TaskItem18 As XPExplorerBar.TaskItem
    Friend WithEvents TaskItem19 As XPExplorerBar.TaskItem
    Friend WithEvents TaskItem20 As XPExplorerBar.TaskItem
    Friend WithEvents TaskItem21 As XPExplorerBar.TaskItem
    Friend WithEvents Expando2 As XPExplorerBar.Expando
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel7 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel8 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents trayicon As System.Windows.Forms.NotifyIcon
    Friend WithEvents TaskItem23 As XPExplorerBar.TaskItem
    Friend WithEvents TaskItem24 As XPExplorerBar.TaskItem
    Friend WithEvents TaskItem26 As XPExplorerBar.TaskItem
    Friend WithEvents TaskItem27 As XPExplorerBar.TaskItem
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents StiReportDataSource2 As Stimulsoft.Report.Design.StiReportDataSource
    Friend WithEvents StiReportDataSource3 As Stimulsoft.Report.Design.StiReportDataSource
    Friend WithEvents StiReportDataSource4 As Stimulsoft.Report.Design.StiReportDataSource
    Friend WithEvents StiReportDataSource5 As Stimulsoft.Report.Design.StiReportDataSource
    Friend WithEvents StiReport2 As Stimulsoft.Report.StiReport
    Friend WithEvents TaskItem28 As XPExplorerBar.TaskItem
    Friend WithEvents TaskItem30 As XPExplorerBar.TaskItem
    Friend WithEvents TaskItem31 As XPExplorerBar.TaskItem
    Friend WithEvents TaskItem32 As XPExplorerBar.TaskItem
    Friend WithEvents FileMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LecturasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TerminalesPortatilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MinimizarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IndexToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents TaskItem33 As XPExplorerBar.TaskItem
    Friend WithEvents CambioDeUsuarioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TaskItem34 As XPExplorerBar.TaskItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MaximizarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SobreSistemaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ControlRemotoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TaskItem25 As XPExplorerBar.TaskItem
    Friend WithEvents TaskItem36 As XPExplorerBar.TaskItem
    Friend WithEvents TaskItem37 As XPExplorerBar.TaskItem
    Friend WithEvents TaskItem38 As XPExplorerBar.TaskItem
    Friend WithEvents TaskItem39 As XPExplorerBar.TaskItem
    Friend WithEvents TaskItem40 As XPExplorerBar.TaskItem
    Friend WithEvents TaskItem41 As XPExplorerBar.TaskItem
    Friend WithEvents TaskItem42 As XPExplorerBar.TaskItem
    Friend WithEvents TaskItem43 As XPExplorerBar.TaskItem
    Friend WithEvents TaskItem44 As XPExplorerBar.TaskItem
    Friend WithEvents TaskItem46 As XPExplorerBar.TaskItem

    Private m_ChildFormNumber As Integer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
