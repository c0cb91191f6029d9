Partial Class MainMenu
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainMenu))
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.TaskItem22 = New XPExplorerBar.TaskItem()
        Me.menu1 = New XPExplorerBar.Expando()
        Me.d1 = New XPExplorerBar.TaskItem()
        Me.TaskItem15 = New XPExplorerBar.TaskItem()
        Me.TaskItem25 = New XPExplorerBar.TaskItem()
        Me.d2 = New XPExplorerBar.TaskItem()
        Me.TaskItem1 = New XPExplorerBar.TaskItem()
        Me.TaskItem13 = New XPExplorerBar.TaskItem()
        Me.TaskItem21 = New XPExplorerBar.TaskItem()
        Me.TaskItem34 = New XPExplorerBar.TaskItem()
        Me.TaskItem46 = New XPExplorerBar.TaskItem()
        Me.menu2 = New XPExplorerBar.Expando()
        Me.d3 = New XPExplorerBar.TaskItem()
        Me.d333 = New XPExplorerBar.TaskItem()
        Me.d334 = New XPExplorerBar.TaskItem()
        Me.d338 = New XPExplorerBar.TaskItem()
        Me.d336 = New XPExplorerBar.TaskItem()
        Me.d337 = New XPExplorerBar.TaskItem()
        Me.TaskItem18 = New XPExplorerBar.TaskItem()
        Me.d339 = New XPExplorerBar.TaskItem()
        Me.d331 = New XPExplorerBar.TaskItem()
        Me.TaskItem33 = New XPExplorerBar.TaskItem()
        Me.TaskItem40 = New XPExplorerBar.TaskItem()
        Me.d335 = New XPExplorerBar.TaskItem()
        Me.TaskItem43 = New XPExplorerBar.TaskItem()
        Me.menu3 = New XPExplorerBar.Expando()
        Me.m6 = New XPExplorerBar.TaskItem()
        Me.m31 = New XPExplorerBar.TaskItem()
        Me.m32 = New XPExplorerBar.TaskItem()
        Me.TaskItem12 = New XPExplorerBar.TaskItem()
        Me.menu5 = New XPExplorerBar.Expando()
        Me.d8 = New XPExplorerBar.TaskItem()
        Me.TaskItem29 = New XPExplorerBar.TaskItem()
        Me.TaskItem2 = New XPExplorerBar.TaskItem()
        Me.TaskItem4 = New XPExplorerBar.TaskItem()
        Me.TaskItem3 = New XPExplorerBar.TaskItem()
        Me.TaskItem16 = New XPExplorerBar.TaskItem()
        Me.menu4 = New XPExplorerBar.Expando()
        Me.TaskItem5 = New XPExplorerBar.TaskItem()
        Me.d7 = New XPExplorerBar.TaskItem()
        Me.TaskItem30 = New XPExplorerBar.TaskItem()
        Me.TaskItem41 = New XPExplorerBar.TaskItem()
        Me.TaskItem42 = New XPExplorerBar.TaskItem()
        Me.TaskItem7 = New XPExplorerBar.TaskItem()
        Me.TaskItem8 = New XPExplorerBar.TaskItem()
        Me.TaskItem44 = New XPExplorerBar.TaskItem()
        Me.TaskItem19 = New XPExplorerBar.TaskItem()
        Me.TaskItem11 = New XPExplorerBar.TaskItem()
        Me.TaskItem9 = New XPExplorerBar.TaskItem()
        Me.TaskItem10 = New XPExplorerBar.TaskItem()
        Me.TaskItem6 = New XPExplorerBar.TaskItem()
        Me.TaskItem14 = New XPExplorerBar.TaskItem()
        Me.TaskItem17 = New XPExplorerBar.TaskItem()
        Me.TaskItem20 = New XPExplorerBar.TaskItem()
        Me.menu6 = New XPExplorerBar.Expando()
        Me.TaskItem35 = New XPExplorerBar.TaskItem()
        Me.d12 = New XPExplorerBar.TaskItem()
        Me.menu7 = New XPExplorerBar.Expando()
        Me.TaskItem23 = New XPExplorerBar.TaskItem()
        Me.TaskItem24 = New XPExplorerBar.TaskItem()
        Me.TaskItem26 = New XPExplorerBar.TaskItem()
        Me.TaskItem27 = New XPExplorerBar.TaskItem()
        Me.TaskItem28 = New XPExplorerBar.TaskItem()
        Me.menu8 = New XPExplorerBar.Expando()
        Me.TaskItem31 = New XPExplorerBar.TaskItem()
        Me.TaskItem32 = New XPExplorerBar.TaskItem()
        Me.menu9 = New XPExplorerBar.Expando()
        Me.TaskItem36 = New XPExplorerBar.TaskItem()
        Me.TaskItem37 = New XPExplorerBar.TaskItem()
        Me.TaskItem38 = New XPExplorerBar.TaskItem()
        Me.TaskItem39 = New XPExplorerBar.TaskItem()
        Me.systemTaskPane = New XPExplorerBar.TaskPane()
        Me.Expando1 = New XPExplorerBar.Expando()
        Me.Expando2 = New XPExplorerBar.Expando()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.OleDbConnection1 = New System.Data.OleDb.OleDbConnection()
        Me.StiReport1 = New Stimulsoft.Report.StiReport()
        Me.StiReportDataSource5 = New Stimulsoft.Report.Design.StiReportDataSource("OleDbConnection1", Me.OleDbConnection1)
        Me.StiReportDataSource1 = New Stimulsoft.Report.Design.StiReportDataSource("OleDbConnection1", Me.OleDbConnection1)
        Me.trayicon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MaximizarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SobreSistemaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.StiReportDataSource2 = New Stimulsoft.Report.Design.StiReportDataSource("OleDbConnection1", Me.OleDbConnection1)
        Me.StiReportDataSource3 = New Stimulsoft.Report.Design.StiReportDataSource("SqlConnection1", Me.SqlConnection1)
        Me.StiReportDataSource4 = New Stimulsoft.Report.Design.StiReportDataSource("SqlConnection1", Me.SqlConnection1)
        Me.StiReport2 = New Stimulsoft.Report.StiReport()
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.LecturasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TerminalesPortatilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MinimizarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CambioDeUsuarioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.IndexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ControlRemotoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.StatusStrip.SuspendLayout()
        CType(Me.menu1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.menu1.SuspendLayout()
        CType(Me.menu2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.menu2.SuspendLayout()
        CType(Me.menu3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.menu3.SuspendLayout()
        CType(Me.menu5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.menu5.SuspendLayout()
        CType(Me.menu4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.menu4.SuspendLayout()
        CType(Me.menu6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.menu6.SuspendLayout()
        CType(Me.menu7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.menu7.SuspendLayout()
        CType(Me.menu8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.menu8.SuspendLayout()
        CType(Me.menu9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.menu9.SuspendLayout()
        CType(Me.systemTaskPane, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.systemTaskPane.SuspendLayout()
        CType(Me.Expando1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Expando2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.MenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip
        '
        Me.StatusStrip.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel, Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel5, Me.ToolStripStatusLabel6, Me.ToolStripStatusLabel7, Me.ToolStripStatusLabel8})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 580)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(943, 22)
        Me.StatusStrip.TabIndex = 7
        Me.StatusStrip.Text = "StatusStrip"
        '
        'ToolStripStatusLabel
        '
        Me.ToolStripStatusLabel.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel.Name = "ToolStripStatusLabel"
        Me.ToolStripStatusLabel.Size = New System.Drawing.Size(54, 17)
        Me.ToolStripStatusLabel.Text = "Usuario:"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel1.ForeColor = System.Drawing.Color.DarkBlue
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(60, 17)
        Me.ToolStripStatusLabel1.Text = "USUARIO"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(12, 17)
        Me.ToolStripStatusLabel2.Text = "/"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(144, 17)
        Me.ToolStripStatusLabel3.Text = "Fecha y Hora de Inicio:"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel4.ForeColor = System.Drawing.Color.DarkBlue
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(128, 17)
        Me.ToolStripStatusLabel4.Text = "ToolStripStatusLabel4"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(12, 17)
        Me.ToolStripStatusLabel5.Text = "/"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(125, 17)
        Me.ToolStripStatusLabel6.Text = "Maquina de Seción:"
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel7.ForeColor = System.Drawing.Color.DarkBlue
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(37, 17)
        Me.ToolStripStatusLabel7.Text = "SERIE"
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(12, 17)
        Me.ToolStripStatusLabel8.Text = "/"
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Silver
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button4.Enabled = False
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(380, 8)
        Me.Button4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(118, 55)
        Me.Button4.TabIndex = 70
        Me.ToolTip.SetToolTip(Me.Button4, "Salir")
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Silver
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.Enabled = False
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(256, 8)
        Me.Button3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(118, 55)
        Me.Button3.TabIndex = 69
        Me.ToolTip.SetToolTip(Me.Button3, "Eliminar")
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Silver
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.Enabled = False
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(132, 7)
        Me.Button2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(118, 55)
        Me.Button2.TabIndex = 68
        Me.ToolTip.SetToolTip(Me.Button2, "Editar")
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Silver
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Enabled = False
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(8, 7)
        Me.Button1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(118, 55)
        Me.Button1.TabIndex = 67
        Me.ToolTip.SetToolTip(Me.Button1, "Nuevo")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Silver
        Me.Button5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button5.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button5.Location = New System.Drawing.Point(593, 8)
        Me.Button5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(125, 55)
        Me.Button5.TabIndex = 71
        Me.Button5.Text = "Salir de Sistema"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip.SetToolTip(Me.Button5, "Cerrar Sistema")
        Me.Button5.UseVisualStyleBackColor = True
        '
        'TaskItem22
        '
        Me.TaskItem22.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaskItem22.BackColor = System.Drawing.Color.Transparent
        Me.TaskItem22.Image = CType(resources.GetObject("TaskItem22.Image"), System.Drawing.Image)
        Me.TaskItem22.Location = New System.Drawing.Point(12, 73)
        Me.TaskItem22.Name = "TaskItem22"
        Me.TaskItem22.Size = New System.Drawing.Size(172, 16)
        Me.TaskItem22.TabIndex = 13
        Me.TaskItem22.Text = "Regiones, Impuestos..."
        Me.TaskItem22.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ToolTip.SetToolTip(Me.TaskItem22, "Edicion de Categorias,Medidas,Impuestos y Regiones")
        Me.TaskItem22.UseVisualStyleBackColor = False
        '
        'menu1
        '
        Me.menu1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.menu1.Animate = True
        Me.menu1.AutoLayout = True
        Me.menu1.Collapsed = True
        Me.menu1.ExpandedHeight = 220
        Me.menu1.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.menu1.Items.AddRange(New System.Windows.Forms.Control() {Me.d1, Me.TaskItem15, Me.TaskItem25, Me.d2, Me.TaskItem1, Me.TaskItem13, Me.TaskItem21, Me.TaskItem34, Me.TaskItem46})
        Me.menu1.Location = New System.Drawing.Point(12, 82)
        Me.menu1.Name = "menu1"
        Me.menu1.Size = New System.Drawing.Size(198, 23)
        Me.menu1.SpecialGroup = True
        Me.menu1.TabIndex = 0
        Me.menu1.Text = "Compañia"
        Me.menu1.TitleImage = CType(resources.GetObject("menu1.TitleImage"), System.Drawing.Image)
        Me.ToolTip.SetToolTip(Me.menu1, "Menu Compañia")
        '
        'd1
        '
        Me.d1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.d1.BackColor = System.Drawing.Color.Transparent
        Me.d1.Image = CType(resources.GetObject("d1.Image"), System.Drawing.Image)
        Me.d1.Location = New System.Drawing.Point(12, 33)
        Me.d1.Name = "d1"
        Me.d1.Size = New System.Drawing.Size(172, 16)
        Me.d1.TabIndex = 0
        Me.d1.Text = "Empresa"
        Me.d1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.d1.UseVisualStyleBackColor = False
        '
        'TaskItem15
        '
        Me.TaskItem15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaskItem15.BackColor = System.Drawing.Color.Transparent
        Me.TaskItem15.Image = CType(resources.GetObject("TaskItem15.Image"), System.Drawing.Image)
        Me.TaskItem15.Location = New System.Drawing.Point(12, 53)
        Me.TaskItem15.Name = "TaskItem15"
        Me.TaskItem15.Size = New System.Drawing.Size(172, 16)
        Me.TaskItem15.TabIndex = 3
        Me.TaskItem15.Text = "Sucursales"
        Me.TaskItem15.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TaskItem15.UseVisualStyleBackColor = False
        '
        'TaskItem25
        '
        Me.TaskItem25.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaskItem25.BackColor = System.Drawing.Color.Transparent
        Me.TaskItem25.Image = CType(resources.GetObject("TaskItem25.Image"), System.Drawing.Image)
        Me.TaskItem25.Location = New System.Drawing.Point(12, 73)
        Me.TaskItem25.Name = "TaskItem25"
        Me.TaskItem25.Size = New System.Drawing.Size(172, 16)
        Me.TaskItem25.TabIndex = 6
        Me.TaskItem25.Text = "Stock Sucursales"
        Me.TaskItem25.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TaskItem25.UseVisualStyleBackColor = False
        '
        'd2
        '
        Me.d2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.d2.BackColor = System.Drawing.Color.Transparent
        Me.d2.Image = CType(resources.GetObject("d2.Image"), System.Drawing.Image)
        Me.d2.Location = New System.Drawing.Point(12, 93)
        Me.d2.Name = "d2"
        Me.d2.Size = New System.Drawing.Size(172, 16)
        Me.d2.TabIndex = 0
        Me.d2.Text = "Usuarios"
        Me.d2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.d2.UseVisualStyleBackColor = False
        '
        'TaskItem1
        '
        Me.TaskItem1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaskItem1.BackColor = System.Drawing.Color.Transparent
        Me.TaskItem1.Image = CType(resources.GetObject("TaskItem1.Image"), System.Drawing.Image)
        Me.TaskItem1.Location = New System.Drawing.Point(12, 113)
        Me.TaskItem1.Name = "TaskItem1"
        Me.TaskItem1.Size = New System.Drawing.Size(172, 16)
        Me.TaskItem1.TabIndex = 2
        Me.TaskItem1.Text = "Chequeras"
        Me.TaskItem1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TaskItem1.UseVisualStyleBackColor = False
        '
        'TaskItem13
        '
        Me.TaskItem13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaskItem13.BackColor = System.Drawing.Color.Transparent
        Me.TaskItem13.Image = CType(resources.GetObject("TaskItem13.Image"), System.Drawing.Image)
        Me.TaskItem13.Location = New System.Drawing.Point(12, 133)
        Me.TaskItem13.Name = "TaskItem13"
        Me.TaskItem13.Size = New System.Drawing.Size(172, 16)
        Me.TaskItem13.TabIndex = 1
        Me.TaskItem13.Text = "Respaldar Base de Datos"
        Me.TaskItem13.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TaskItem13.UseVisualStyleBackColor = False
        '
        'TaskItem21
        '
        Me.TaskItem21.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaskItem21.BackColor = System.Drawing.Color.Transparent
        Me.TaskItem21.Image = CType(resources.GetObject("TaskItem21.Image"), System.Drawing.Image)
        Me.TaskItem21.Location = New System.Drawing.Point(12, 153)
        Me.TaskItem21.Name = "TaskItem21"
        Me.TaskItem21.Size = New System.Drawing.Size(172, 16)
        Me.TaskItem21.TabIndex = 4
        Me.TaskItem21.Text = "Grafica Compras-Ventas"
        Me.TaskItem21.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TaskItem21.UseVisualStyleBackColor = False
        '
        'TaskItem34
        '
        Me.TaskItem34.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaskItem34.BackColor = System.Drawing.Color.Transparent
        Me.TaskItem34.Font = New System.Drawing.Font("Century Gothic", 8.25!)
        Me.TaskItem34.Image = CType(resources.GetObject("TaskItem34.Image"), System.Drawing.Image)
        Me.TaskItem34.Location = New System.Drawing.Point(12, 173)
        Me.TaskItem34.Name = "TaskItem34"
        Me.TaskItem34.Size = New System.Drawing.Size(172, 16)
        Me.TaskItem34.TabIndex = 5
        Me.TaskItem34.Text = "Cortes de Caja X"
        Me.TaskItem34.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TaskItem34.UseVisualStyleBackColor = False
        '
        'TaskItem46
        '
        Me.TaskItem46.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaskItem46.BackColor = System.Drawing.Color.Transparent
        Me.TaskItem46.Font = New System.Drawing.Font("Century Gothic", 8.25!)
        Me.TaskItem46.Image = CType(resources.GetObject("TaskItem46.Image"), System.Drawing.Image)
        Me.TaskItem46.Location = New System.Drawing.Point(12, 193)
        Me.TaskItem46.Name = "TaskItem46"
        Me.TaskItem46.Size = New System.Drawing.Size(172, 16)
        Me.TaskItem46.TabIndex = 7
        Me.TaskItem46.Text = "Comisionistas"
        Me.TaskItem46.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TaskItem46.UseVisualStyleBackColor = False
        '
        'menu2
        '
        Me.menu2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.menu2.Animate = True
        Me.menu2.AutoLayout = True
        Me.menu2.ExpandedHeight = 300
        Me.menu2.Font = New System.Drawing.Font("Century Gothic", 8.25!)
        Me.menu2.Items.AddRange(New System.Windows.Forms.Control() {Me.d3, Me.d333, Me.d334, Me.d338, Me.d336, Me.d337, Me.TaskItem18, Me.d339, Me.d331, Me.TaskItem33, Me.TaskItem40, Me.d335, Me.TaskItem43})
        Me.menu2.Location = New System.Drawing.Point(12, 117)
        Me.menu2.Name = "menu2"
        Me.menu2.Size = New System.Drawing.Size(198, 300)
        Me.menu2.SpecialGroup = True
        Me.menu2.TabIndex = 1
        Me.menu2.Text = "Ventas"
        Me.menu2.TitleImage = CType(resources.GetObject("menu2.TitleImage"), System.Drawing.Image)
        Me.ToolTip.SetToolTip(Me.menu2, "Menu Ventas")
        '
        'd3
        '
        Me.d3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.d3.BackColor = System.Drawing.Color.Transparent
        Me.d3.Image = CType(resources.GetObject("d3.Image"), System.Drawing.Image)
        Me.d3.Location = New System.Drawing.Point(12, 33)
        Me.d3.Name = "d3"
        Me.d3.Size = New System.Drawing.Size(172, 16)
        Me.d3.TabIndex = 0
        Me.d3.Text = "Punto de Venta"
        Me.d3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.d3.UseVisualStyleBackColor = False
        '
        'd333
        '
        Me.d333.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.d333.BackColor = System.Drawing.Color.Transparent
        Me.d333.Image = CType(resources.GetObject("d333.Image"), System.Drawing.Image)
        Me.d333.Location = New System.Drawing.Point(12, 53)
        Me.d333.Name = "d333"
        Me.d333.Size = New System.Drawing.Size(172, 16)
        Me.d333.TabIndex = 3
        Me.d333.Text = "Clientes"
        Me.d333.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.d333.UseVisualStyleBackColor = False
        '
        'd334
        '
        Me.d334.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.d334.BackColor = System.Drawing.Color.Transparent
        Me.d334.Image = CType(resources.GetObject("d334.Image"), System.Drawing.Image)
        Me.d334.Location = New System.Drawing.Point(12, 73)
        Me.d334.Name = "d334"
        Me.d334.Size = New System.Drawing.Size(172, 16)
        Me.d334.TabIndex = 4
        Me.d334.Text = "Monedero"
        Me.d334.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.d334.UseVisualStyleBackColor = False
        '
        'd338
        '
        Me.d338.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.d338.BackColor = System.Drawing.Color.Transparent
        Me.d338.Image = CType(resources.GetObject("d338.Image"), System.Drawing.Image)
        Me.d338.Location = New System.Drawing.Point(12, 93)
        Me.d338.Name = "d338"
        Me.d338.Size = New System.Drawing.Size(172, 16)
        Me.d338.TabIndex = 6
        Me.d338.Text = "Tickets"
        Me.d338.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.d338.UseVisualStyleBackColor = False
        '
        'd336
        '
        Me.d336.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.d336.BackColor = System.Drawing.Color.Transparent
        Me.d336.Image = CType(resources.GetObject("d336.Image"), System.Drawing.Image)
        Me.d336.Location = New System.Drawing.Point(12, 113)
        Me.d336.Name = "d336"
        Me.d336.Size = New System.Drawing.Size(172, 16)
        Me.d336.TabIndex = 7
        Me.d336.Text = "Remisiones"
        Me.d336.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.d336.UseVisualStyleBackColor = False
        '
        'd337
        '
        Me.d337.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.d337.BackColor = System.Drawing.Color.Transparent
        Me.d337.Image = CType(resources.GetObject("d337.Image"), System.Drawing.Image)
        Me.d337.Location = New System.Drawing.Point(12, 133)
        Me.d337.Name = "d337"
        Me.d337.Size = New System.Drawing.Size(172, 16)
        Me.d337.TabIndex = 8
        Me.d337.Text = "Facturas"
        Me.d337.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.d337.UseVisualStyleBackColor = False
        '
        'TaskItem18
        '
        Me.TaskItem18.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaskItem18.BackColor = System.Drawing.Color.Transparent
        Me.TaskItem18.Image = CType(resources.GetObject("TaskItem18.Image"), System.Drawing.Image)
        Me.TaskItem18.Location = New System.Drawing.Point(12, 153)
        Me.TaskItem18.Name = "TaskItem18"
        Me.TaskItem18.Size = New System.Drawing.Size(172, 16)
        Me.TaskItem18.TabIndex = 10
        Me.TaskItem18.Text = "Cotizaciones"
        Me.TaskItem18.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TaskItem18.UseVisualStyleBackColor = False
        '
        'd339
        '
        Me.d339.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.d339.BackColor = System.Drawing.Color.Transparent
        Me.d339.Image = CType(resources.GetObject("d339.Image"), System.Drawing.Image)
        Me.d339.Location = New System.Drawing.Point(12, 173)
        Me.d339.Name = "d339"
        Me.d339.Size = New System.Drawing.Size(172, 16)
        Me.d339.TabIndex = 9
        Me.d339.Text = "Notas de Credito"
        Me.d339.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.d339.UseVisualStyleBackColor = False
        '
        'd331
        '
        Me.d331.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.d331.BackColor = System.Drawing.Color.Transparent
        Me.d331.Image = CType(resources.GetObject("d331.Image"), System.Drawing.Image)
        Me.d331.Location = New System.Drawing.Point(12, 193)
        Me.d331.Name = "d331"
        Me.d331.Size = New System.Drawing.Size(172, 16)
        Me.d331.TabIndex = 1
        Me.d331.Text = "Recibir Pagos Clientes"
        Me.d331.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.d331.UseVisualStyleBackColor = False
        '
        'TaskItem33
        '
        Me.TaskItem33.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaskItem33.BackColor = System.Drawing.Color.Transparent
        Me.TaskItem33.Image = CType(resources.GetObject("TaskItem33.Image"), System.Drawing.Image)
        Me.TaskItem33.Location = New System.Drawing.Point(12, 213)
        Me.TaskItem33.Name = "TaskItem33"
        Me.TaskItem33.Size = New System.Drawing.Size(172, 16)
        Me.TaskItem33.TabIndex = 12
        Me.TaskItem33.Text = "Lista de Recargas"
        Me.TaskItem33.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TaskItem33.UseVisualStyleBackColor = False
        '
        'TaskItem40
        '
        Me.TaskItem40.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaskItem40.BackColor = System.Drawing.Color.Transparent
        Me.TaskItem40.Image = CType(resources.GetObject("TaskItem40.Image"), System.Drawing.Image)
        Me.TaskItem40.Location = New System.Drawing.Point(12, 233)
        Me.TaskItem40.Name = "TaskItem40"
        Me.TaskItem40.Size = New System.Drawing.Size(172, 16)
        Me.TaskItem40.TabIndex = 13
        Me.TaskItem40.Text = "Apartados"
        Me.TaskItem40.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TaskItem40.UseVisualStyleBackColor = False
        '
        'd335
        '
        Me.d335.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.d335.BackColor = System.Drawing.Color.Transparent
        Me.d335.Image = CType(resources.GetObject("d335.Image"), System.Drawing.Image)
        Me.d335.Location = New System.Drawing.Point(12, 253)
        Me.d335.Name = "d335"
        Me.d335.Size = New System.Drawing.Size(172, 16)
        Me.d335.TabIndex = 5
        Me.d335.Text = "Lista de Ventas"
        Me.d335.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.d335.UseVisualStyleBackColor = False
        '
        'TaskItem43
        '
        Me.TaskItem43.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaskItem43.BackColor = System.Drawing.Color.Transparent
        Me.TaskItem43.Font = New System.Drawing.Font("Century Gothic", 8.25!)
        Me.TaskItem43.Image = CType(resources.GetObject("TaskItem43.Image"), System.Drawing.Image)
        Me.TaskItem43.Location = New System.Drawing.Point(12, 273)
        Me.TaskItem43.Name = "TaskItem43"
        Me.TaskItem43.Size = New System.Drawing.Size(172, 16)
        Me.TaskItem43.TabIndex = 14
        Me.TaskItem43.Text = "Facturacion Electronica"
        Me.TaskItem43.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TaskItem43.UseVisualStyleBackColor = False
        '
        'menu3
        '
        Me.menu3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.menu3.Animate = True
        Me.menu3.AutoLayout = True
        Me.menu3.Collapsed = True
        Me.menu3.ExpandedHeight = 120
        Me.menu3.Font = New System.Drawing.Font("Century Gothic", 8.25!)
        Me.menu3.Items.AddRange(New System.Windows.Forms.Control() {Me.m6, Me.m31, Me.m32, Me.TaskItem12})
        Me.menu3.Location = New System.Drawing.Point(12, 429)
        Me.menu3.Name = "menu3"
        Me.menu3.Size = New System.Drawing.Size(198, 23)
        Me.menu3.SpecialGroup = True
        Me.menu3.TabIndex = 2
        Me.menu3.Text = "Proveedores"
        Me.menu3.TitleImage = CType(resources.GetObject("menu3.TitleImage"), System.Drawing.Image)
        Me.ToolTip.SetToolTip(Me.menu3, "Menu Proveedores")
        '
        'm6
        '
        Me.m6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.m6.BackColor = System.Drawing.Color.Transparent
        Me.m6.Image = CType(resources.GetObject("m6.Image"), System.Drawing.Image)
        Me.m6.Location = New System.Drawing.Point(12, 33)
        Me.m6.Name = "m6"
        Me.m6.Size = New System.Drawing.Size(172, 16)
        Me.m6.TabIndex = 0
        Me.m6.Text = "Alta de Proveedores"
        Me.m6.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.m6.UseVisualStyleBackColor = False
        '
        'm31
        '
        Me.m31.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.m31.BackColor = System.Drawing.Color.Transparent
        Me.m31.Image = CType(resources.GetObject("m31.Image"), System.Drawing.Image)
        Me.m31.Location = New System.Drawing.Point(12, 53)
        Me.m31.Name = "m31"
        Me.m31.Size = New System.Drawing.Size(172, 16)
        Me.m31.TabIndex = 1
        Me.m31.Text = "OC. & Gastos"
        Me.m31.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.m31.UseVisualStyleBackColor = False
        '
        'm32
        '
        Me.m32.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.m32.BackColor = System.Drawing.Color.Transparent
        Me.m32.Image = CType(resources.GetObject("m32.Image"), System.Drawing.Image)
        Me.m32.Location = New System.Drawing.Point(12, 73)
        Me.m32.Name = "m32"
        Me.m32.Size = New System.Drawing.Size(172, 16)
        Me.m32.TabIndex = 2
        Me.m32.Text = "Realizar Pagos"
        Me.m32.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.m32.UseVisualStyleBackColor = False
        '
        'TaskItem12
        '
        Me.TaskItem12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaskItem12.BackColor = System.Drawing.Color.Transparent
        Me.TaskItem12.Image = CType(resources.GetObject("TaskItem12.Image"), System.Drawing.Image)
        Me.TaskItem12.Location = New System.Drawing.Point(12, 93)
        Me.TaskItem12.Name = "TaskItem12"
        Me.TaskItem12.Size = New System.Drawing.Size(172, 16)
        Me.TaskItem12.TabIndex = 3
        Me.TaskItem12.Text = "Cheques"
        Me.TaskItem12.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TaskItem12.UseVisualStyleBackColor = False
        '
        'menu5
        '
        Me.menu5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.menu5.Animate = True
        Me.menu5.AutoLayout = True
        Me.menu5.Collapsed = True
        Me.menu5.ExpandedHeight = 160
        Me.menu5.Font = New System.Drawing.Font("Century Gothic", 8.25!)
        Me.menu5.Items.AddRange(New System.Windows.Forms.Control() {Me.d8, Me.TaskItem29, Me.TaskItem2, Me.TaskItem4, Me.TaskItem3, Me.TaskItem16})
        Me.menu5.Location = New System.Drawing.Point(12, 464)
        Me.menu5.Name = "menu5"
        Me.menu5.Size = New System.Drawing.Size(198, 23)
        Me.menu5.SpecialGroup = True
        Me.menu5.TabIndex = 4
        Me.menu5.Text = "Articulos"
        Me.menu5.TitleImage = CType(resources.GetObject("menu5.TitleImage"), System.Drawing.Image)
        Me.ToolTip.SetToolTip(Me.menu5, "Menu Articulos")
        '
        'd8
        '
        Me.d8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.d8.BackColor = System.Drawing.Color.Transparent
        Me.d8.Image = CType(resources.GetObject("d8.Image"), System.Drawing.Image)
        Me.d8.Location = New System.Drawing.Point(12, 33)
        Me.d8.Name = "d8"
        Me.d8.Size = New System.Drawing.Size(172, 16)
        Me.d8.TabIndex = 0
        Me.d8.Text = "Alta de Articulos"
        Me.d8.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.d8.UseVisualStyleBackColor = False
        '
        'TaskItem29
        '
        Me.TaskItem29.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaskItem29.BackColor = System.Drawing.Color.Transparent
        Me.TaskItem29.Image = CType(resources.GetObject("TaskItem29.Image"), System.Drawing.Image)
        Me.TaskItem29.Location = New System.Drawing.Point(12, 53)
        Me.TaskItem29.Name = "TaskItem29"
        Me.TaskItem29.Size = New System.Drawing.Size(172, 16)
        Me.TaskItem29.TabIndex = 15
        Me.TaskItem29.Text = "Categorias"
        Me.TaskItem29.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ToolTip.SetToolTip(Me.TaskItem29, "Edicion de Categorias,Medidas,Impuestos y Regiones")
        Me.TaskItem29.UseVisualStyleBackColor = False
        '
        'TaskItem2
        '
        Me.TaskItem2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaskItem2.BackColor = System.Drawing.Color.Transparent
        Me.TaskItem2.Image = CType(resources.GetObject("TaskItem2.Image"), System.Drawing.Image)
        Me.TaskItem2.Location = New System.Drawing.Point(12, 73)
        Me.TaskItem2.Name = "TaskItem2"
        Me.TaskItem2.Size = New System.Drawing.Size(172, 16)
        Me.TaskItem2.TabIndex = 3
        Me.TaskItem2.Text = "Imprimir etiquetas"
        Me.TaskItem2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TaskItem2.UseVisualStyleBackColor = False
        '
        'TaskItem4
        '
        Me.TaskItem4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaskItem4.BackColor = System.Drawing.Color.Transparent
        Me.TaskItem4.Image = CType(resources.GetObject("TaskItem4.Image"), System.Drawing.Image)
        Me.TaskItem4.Location = New System.Drawing.Point(12, 93)
        Me.TaskItem4.Name = "TaskItem4"
        Me.TaskItem4.Size = New System.Drawing.Size(172, 16)
        Me.TaskItem4.TabIndex = 5
        Me.TaskItem4.Text = "Importar Articulos"
        Me.TaskItem4.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TaskItem4.UseVisualStyleBackColor = False
        '
        'TaskItem3
        '
        Me.TaskItem3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaskItem3.BackColor = System.Drawing.Color.Transparent
        Me.TaskItem3.Image = CType(resources.GetObject("TaskItem3.Image"), System.Drawing.Image)
        Me.TaskItem3.Location = New System.Drawing.Point(12, 113)
        Me.TaskItem3.Name = "TaskItem3"
        Me.TaskItem3.Size = New System.Drawing.Size(172, 16)
        Me.TaskItem3.TabIndex = 4
        Me.TaskItem3.Text = "Inventario Fisico"
        Me.TaskItem3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TaskItem3.UseVisualStyleBackColor = False
        '
        'TaskItem16
        '
        Me.TaskItem16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaskItem16.BackColor = System.Drawing.Color.Transparent
        Me.TaskItem16.Image = CType(resources.GetObject("TaskItem16.Image"), System.Drawing.Image)
        Me.TaskItem16.Location = New System.Drawing.Point(12, 133)
        Me.TaskItem16.Name = "TaskItem16"
        Me.TaskItem16.Size = New System.Drawing.Size(172, 16)
        Me.TaskItem16.TabIndex = 6
        Me.TaskItem16.Text = "Actualizar Inventario"
        Me.TaskItem16.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TaskItem16.UseVisualStyleBackColor = False
        '
        'menu4
        '
        Me.menu4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.menu4.Animate = True
        Me.menu4.AutoLayout = True
        Me.menu4.Collapsed = True
        Me.menu4.ExpandedHeight = 380
        Me.menu4.Font = New System.Drawing.Font("Century Gothic", 8.25!)
        Me.menu4.Items.AddRange(New System.Windows.Forms.Control() {Me.TaskItem5, Me.d7, Me.TaskItem22, Me.TaskItem30, Me.TaskItem41, Me.TaskItem42, Me.TaskItem7, Me.TaskItem8, Me.TaskItem44, Me.TaskItem19, Me.TaskItem11, Me.TaskItem9, Me.TaskItem10, Me.TaskItem6, Me.TaskItem14, Me.TaskItem17, Me.TaskItem20})
        Me.menu4.Location = New System.Drawing.Point(12, 570)
        Me.menu4.Name = "menu4"
        Me.menu4.Size = New System.Drawing.Size(198, 23)
        Me.menu4.SpecialGroup = True
        Me.menu4.TabIndex = 3
        Me.menu4.Text = "Configuracion"
        Me.menu4.TitleImage = CType(resources.GetObject("menu4.TitleImage"), System.Drawing.Image)
        Me.ToolTip.SetToolTip(Me.menu4, "Menu Configuracion")
        '
        'TaskItem5
        '
        Me.TaskItem5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaskItem5.BackColor = System.Drawing.Color.Transparent
        Me.TaskItem5.Image = CType(resources.GetObject("TaskItem5.Image"), System.Drawing.Image)
        Me.TaskItem5.Location = New System.Drawing.Point(12, 33)
        Me.TaskItem5.Name = "TaskItem5"
        Me.TaskItem5.Size = New System.Drawing.Size(172, 16)
        Me.TaskItem5.TabIndex = 1
        Me.TaskItem5.Text = "Impresoras"
        Me.TaskItem5.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TaskItem5.UseVisualStyleBackColor = False
        '
        'd7
        '
        Me.d7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.d7.BackColor = System.Drawing.Color.Transparent
        Me.d7.Image = CType(resources.GetObject("d7.Image"), System.Drawing.Image)
        Me.d7.Location = New System.Drawing.Point(12, 53)
        Me.d7.Name = "d7"
        Me.d7.Size = New System.Drawing.Size(172, 16)
        Me.d7.TabIndex = 0
        Me.d7.Text = "Conexion de RED"
        Me.d7.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.d7.UseVisualStyleBackColor = False
        '
        'TaskItem30
        '
        Me.TaskItem30.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaskItem30.BackColor = System.Drawing.Color.Transparent
        Me.TaskItem30.Image = CType(resources.GetObject("TaskItem30.Image"), System.Drawing.Image)
        Me.TaskItem30.Location = New System.Drawing.Point(12, 93)
        Me.TaskItem30.Name = "TaskItem30"
        Me.TaskItem30.Size = New System.Drawing.Size(172, 16)
        Me.TaskItem30.TabIndex = 15
        Me.TaskItem30.Text = "Formato Tickets"
        Me.TaskItem30.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TaskItem30.UseVisualStyleBackColor = False
        '
        'TaskItem41
        '
        Me.TaskItem41.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaskItem41.BackColor = System.Drawing.Color.Transparent
        Me.TaskItem41.Image = CType(resources.GetObject("TaskItem41.Image"), System.Drawing.Image)
        Me.TaskItem41.Location = New System.Drawing.Point(12, 113)
        Me.TaskItem41.Name = "TaskItem41"
        Me.TaskItem41.Size = New System.Drawing.Size(172, 16)
        Me.TaskItem41.TabIndex = 16
        Me.TaskItem41.Text = "Formato TicketApartado"
        Me.TaskItem41.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TaskItem41.UseVisualStyleBackColor = False
        '
        'TaskItem42
        '
        Me.TaskItem42.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaskItem42.BackColor = System.Drawing.Color.Transparent
        Me.TaskItem42.Image = CType(resources.GetObject("TaskItem42.Image"), System.Drawing.Image)
        Me.TaskItem42.Location = New System.Drawing.Point(12, 133)
        Me.TaskItem42.Name = "TaskItem42"
        Me.TaskItem42.Size = New System.Drawing.Size(172, 16)
        Me.TaskItem42.TabIndex = 17
        Me.TaskItem42.Text = "Formato CorteX"
        Me.TaskItem42.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TaskItem42.UseVisualStyleBackColor = False
        '
        'TaskItem7
        '
        Me.TaskItem7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaskItem7.BackColor = System.Drawing.Color.Transparent
        Me.TaskItem7.Image = CType(resources.GetObject("TaskItem7.Image"), System.Drawing.Image)
        Me.TaskItem7.Location = New System.Drawing.Point(12, 153)
        Me.TaskItem7.Name = "TaskItem7"
        Me.TaskItem7.Size = New System.Drawing.Size(172, 16)
        Me.TaskItem7.TabIndex = 3
        Me.TaskItem7.Text = "Formato Remision"
        Me.TaskItem7.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TaskItem7.UseVisualStyleBackColor = False
        '
        'TaskItem8
        '
        Me.TaskItem8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaskItem8.BackColor = System.Drawing.Color.Transparent
        Me.TaskItem8.Image = CType(resources.GetObject("TaskItem8.Image"), System.Drawing.Image)
        Me.TaskItem8.Location = New System.Drawing.Point(12, 173)
        Me.TaskItem8.Name = "TaskItem8"
        Me.TaskItem8.Size = New System.Drawing.Size(172, 16)
        Me.TaskItem8.TabIndex = 4
        Me.TaskItem8.Text = "Formato Factura"
        Me.TaskItem8.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TaskItem8.UseVisualStyleBackColor = False
        '
        'TaskItem44
        '
        Me.TaskItem44.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaskItem44.BackColor = System.Drawing.Color.Transparent
        Me.TaskItem44.Image = CType(resources.GetObject("TaskItem44.Image"), System.Drawing.Image)
        Me.TaskItem44.Location = New System.Drawing.Point(12, 193)
        Me.TaskItem44.Name = "TaskItem44"
        Me.TaskItem44.Size = New System.Drawing.Size(172, 16)
        Me.TaskItem44.TabIndex = 18
        Me.TaskItem44.Text = "Factura Electronica"
        Me.TaskItem44.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TaskItem44.UseVisualStyleBackColor = False
        '
        'TaskItem19
        '
        Me.TaskItem19.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaskItem19.BackColor = System.Drawing.Color.Transparent
        Me.TaskItem19.Image = CType(resources.GetObject("TaskItem19.Image"), System.Drawing.Image)
        Me.TaskItem19.Location = New System.Drawing.Point(12, 213)
        Me.TaskItem19.Name = "TaskItem19"
        Me.TaskItem19.Size = New System.Drawing.Size(172, 16)
        Me.TaskItem19.TabIndex = 11
        Me.TaskItem19.Text = "Formato Cotizacion"
        Me.TaskItem19.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TaskItem19.UseVisualStyleBackColor = False
        '
        'TaskItem11
        '
        Me.TaskItem11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaskItem11.BackColor = System.Drawing.Color.Transparent
        Me.TaskItem11.Image = CType(resources.GetObject("TaskItem11.Image"), System.Drawing.Image)
        Me.TaskItem11.Location = New System.Drawing.Point(12, 233)
        Me.TaskItem11.Name = "TaskItem11"
        Me.TaskItem11.Size = New System.Drawing.Size(172, 16)
        Me.TaskItem11.TabIndex = 7
        Me.TaskItem11.Text = "Formato de O.C."
        Me.TaskItem11.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TaskItem11.UseVisualStyleBackColor = False
        '
        'TaskItem9
        '
        Me.TaskItem9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaskItem9.BackColor = System.Drawing.Color.Transparent
        Me.TaskItem9.Image = CType(resources.GetObject("TaskItem9.Image"), System.Drawing.Image)
        Me.TaskItem9.Location = New System.Drawing.Point(12, 253)
        Me.TaskItem9.Name = "TaskItem9"
        Me.TaskItem9.Size = New System.Drawing.Size(172, 16)
        Me.TaskItem9.TabIndex = 5
        Me.TaskItem9.Text = "Formato Etiqueta"
        Me.TaskItem9.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TaskItem9.UseVisualStyleBackColor = False
        '
        'TaskItem10
        '
        Me.TaskItem10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaskItem10.BackColor = System.Drawing.Color.Transparent
        Me.TaskItem10.Image = CType(resources.GetObject("TaskItem10.Image"), System.Drawing.Image)
        Me.TaskItem10.Location = New System.Drawing.Point(12, 273)
        Me.TaskItem10.Name = "TaskItem10"
        Me.TaskItem10.Size = New System.Drawing.Size(172, 16)
        Me.TaskItem10.TabIndex = 6
        Me.TaskItem10.Text = "Formato de Monedero"
        Me.TaskItem10.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TaskItem10.UseVisualStyleBackColor = False
        '
        'TaskItem6
        '
        Me.TaskItem6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaskItem6.BackColor = System.Drawing.Color.Transparent
        Me.TaskItem6.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.TaskItem6.Image = CType(resources.GetObject("TaskItem6.Image"), System.Drawing.Image)
        Me.TaskItem6.Location = New System.Drawing.Point(12, 293)
        Me.TaskItem6.Name = "TaskItem6"
        Me.TaskItem6.Size = New System.Drawing.Size(172, 16)
        Me.TaskItem6.TabIndex = 8
        Me.TaskItem6.Text = "Formato de Poliza OC"
        Me.TaskItem6.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TaskItem6.UseVisualStyleBackColor = False
        '
        'TaskItem14
        '
        Me.TaskItem14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaskItem14.BackColor = System.Drawing.Color.Transparent
        Me.TaskItem14.Image = CType(resources.GetObject("TaskItem14.Image"), System.Drawing.Image)
        Me.TaskItem14.Location = New System.Drawing.Point(12, 313)
        Me.TaskItem14.Name = "TaskItem14"
        Me.TaskItem14.Size = New System.Drawing.Size(172, 16)
        Me.TaskItem14.TabIndex = 9
        Me.TaskItem14.Text = "Poliza Gasto"
        Me.TaskItem14.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TaskItem14.UseVisualStyleBackColor = False
        '
        'TaskItem17
        '
        Me.TaskItem17.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaskItem17.BackColor = System.Drawing.Color.Transparent
        Me.TaskItem17.Image = CType(resources.GetObject("TaskItem17.Image"), System.Drawing.Image)
        Me.TaskItem17.Location = New System.Drawing.Point(12, 333)
        Me.TaskItem17.Name = "TaskItem17"
        Me.TaskItem17.Size = New System.Drawing.Size(172, 16)
        Me.TaskItem17.TabIndex = 10
        Me.TaskItem17.Text = "Formato de Inventario"
        Me.TaskItem17.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TaskItem17.UseVisualStyleBackColor = False
        '
        'TaskItem20
        '
        Me.TaskItem20.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaskItem20.BackColor = System.Drawing.Color.Transparent
        Me.TaskItem20.Image = CType(resources.GetObject("TaskItem20.Image"), System.Drawing.Image)
        Me.TaskItem20.Location = New System.Drawing.Point(12, 353)
        Me.TaskItem20.Name = "TaskItem20"
        Me.TaskItem20.Size = New System.Drawing.Size(172, 16)
        Me.TaskItem20.TabIndex = 12
        Me.TaskItem20.Text = "Formato Grafica"
        Me.TaskItem20.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TaskItem20.UseVisualStyleBackColor = False
        '
        'menu6
        '
        Me.menu6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.menu6.Animate = True
        Me.menu6.AutoLayout = True
        Me.menu6.Collapsed = True
        Me.menu6.ExpandedHeight = 80
        Me.menu6.Font = New System.Drawing.Font("Century Gothic", 8.25!)
        Me.menu6.Items.AddRange(New System.Windows.Forms.Control() {Me.TaskItem35, Me.d12})
        Me.menu6.Location = New System.Drawing.Point(12, 640)
        Me.menu6.Name = "menu6"
        Me.menu6.Size = New System.Drawing.Size(198, 23)
        Me.menu6.SpecialGroup = True
        Me.menu6.TabIndex = 5
        Me.menu6.Text = "Ayuda"
        Me.menu6.TitleImage = CType(resources.GetObject("menu6.TitleImage"), System.Drawing.Image)
        Me.ToolTip.SetToolTip(Me.menu6, "Ayuda")
        '
        'TaskItem35
        '
        Me.TaskItem35.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaskItem35.BackColor = System.Drawing.Color.Transparent
        Me.TaskItem35.Image = CType(resources.GetObject("TaskItem35.Image"), System.Drawing.Image)
        Me.TaskItem35.Location = New System.Drawing.Point(12, 33)
        Me.TaskItem35.Name = "TaskItem35"
        Me.TaskItem35.Size = New System.Drawing.Size(172, 16)
        Me.TaskItem35.TabIndex = 1
        Me.TaskItem35.Text = "Control Remoto"
        Me.TaskItem35.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TaskItem35.UseVisualStyleBackColor = False
        '
        'd12
        '
        Me.d12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.d12.BackColor = System.Drawing.Color.Transparent
        Me.d12.Image = CType(resources.GetObject("d12.Image"), System.Drawing.Image)
        Me.d12.Location = New System.Drawing.Point(12, 53)
        Me.d12.Name = "d12"
        Me.d12.Size = New System.Drawing.Size(172, 16)
        Me.d12.TabIndex = 0
        Me.d12.Text = "Ayuda"
        Me.d12.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.d12.UseVisualStyleBackColor = False
        '
        'menu7
        '
        Me.menu7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.menu7.Animate = True
        Me.menu7.AutoLayout = True
        Me.menu7.Collapsed = True
        Me.menu7.ExpandedHeight = 140
        Me.menu7.Font = New System.Drawing.Font("Century Gothic", 8.25!)
        Me.menu7.Items.AddRange(New System.Windows.Forms.Control() {Me.TaskItem23, Me.TaskItem24, Me.TaskItem26, Me.TaskItem27, Me.TaskItem28})
        Me.menu7.Location = New System.Drawing.Point(12, 535)
        Me.menu7.Name = "menu7"
        Me.menu7.Size = New System.Drawing.Size(198, 23)
        Me.menu7.SpecialGroup = True
        Me.menu7.TabIndex = 8
        Me.menu7.Text = "Reportes"
        Me.menu7.TitleImage = CType(resources.GetObject("menu7.TitleImage"), System.Drawing.Image)
        Me.ToolTip.SetToolTip(Me.menu7, "Menu Reportes")
        '
        'TaskItem23
        '
        Me.TaskItem23.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaskItem23.BackColor = System.Drawing.Color.Transparent
        Me.TaskItem23.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TaskItem23.Image = CType(resources.GetObject("TaskItem23.Image"), System.Drawing.Image)
        Me.TaskItem23.Location = New System.Drawing.Point(12, 33)
        Me.TaskItem23.Name = "TaskItem23"
        Me.TaskItem23.Size = New System.Drawing.Size(172, 16)
        Me.TaskItem23.TabIndex = 0
        Me.TaskItem23.Text = "Articulos"
        Me.TaskItem23.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TaskItem23.UseVisualStyleBackColor = False
        '
        'TaskItem24
        '
        Me.TaskItem24.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaskItem24.BackColor = System.Drawing.Color.Transparent
        Me.TaskItem24.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TaskItem24.Image = CType(resources.GetObject("TaskItem24.Image"), System.Drawing.Image)
        Me.TaskItem24.Location = New System.Drawing.Point(12, 53)
        Me.TaskItem24.Name = "TaskItem24"
        Me.TaskItem24.Size = New System.Drawing.Size(172, 16)
        Me.TaskItem24.TabIndex = 1
        Me.TaskItem24.Text = "Clientes y Proveedores"
        Me.TaskItem24.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TaskItem24.UseVisualStyleBackColor = False
        '
        'TaskItem26
        '
        Me.TaskItem26.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaskItem26.BackColor = System.Drawing.Color.Transparent
        Me.TaskItem26.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TaskItem26.Image = CType(resources.GetObject("TaskItem26.Image"), System.Drawing.Image)
        Me.TaskItem26.Location = New System.Drawing.Point(12, 73)
        Me.TaskItem26.Name = "TaskItem26"
        Me.TaskItem26.Size = New System.Drawing.Size(172, 16)
        Me.TaskItem26.TabIndex = 3
        Me.TaskItem26.Text = "Ventas"
        Me.TaskItem26.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TaskItem26.UseVisualStyleBackColor = False
        '
        'TaskItem27
        '
        Me.TaskItem27.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaskItem27.BackColor = System.Drawing.Color.Transparent
        Me.TaskItem27.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TaskItem27.Image = CType(resources.GetObject("TaskItem27.Image"), System.Drawing.Image)
        Me.TaskItem27.Location = New System.Drawing.Point(12, 93)
        Me.TaskItem27.Name = "TaskItem27"
        Me.TaskItem27.Size = New System.Drawing.Size(172, 16)
        Me.TaskItem27.TabIndex = 4
        Me.TaskItem27.Text = "Compras"
        Me.TaskItem27.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TaskItem27.UseVisualStyleBackColor = False
        '
        'TaskItem28
        '
        Me.TaskItem28.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaskItem28.BackColor = System.Drawing.Color.Transparent
        Me.TaskItem28.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TaskItem28.Image = CType(resources.GetObject("TaskItem28.Image"), System.Drawing.Image)
        Me.TaskItem28.Location = New System.Drawing.Point(12, 113)
        Me.TaskItem28.Name = "TaskItem28"
        Me.TaskItem28.Size = New System.Drawing.Size(172, 16)
        Me.TaskItem28.TabIndex = 5
        Me.TaskItem28.Text = "Comisionistas"
        Me.TaskItem28.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TaskItem28.UseVisualStyleBackColor = False
        '
        'menu8
        '
        Me.menu8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.menu8.Animate = True
        Me.menu8.AutoLayout = True
        Me.menu8.Collapsed = True
        Me.menu8.ExpandedHeight = 80
        Me.menu8.Font = New System.Drawing.Font("Century Gothic", 8.25!)
        Me.menu8.Items.AddRange(New System.Windows.Forms.Control() {Me.TaskItem31, Me.TaskItem32})
        Me.menu8.Location = New System.Drawing.Point(12, 605)
        Me.menu8.Name = "menu8"
        Me.menu8.Size = New System.Drawing.Size(198, 23)
        Me.menu8.SpecialGroup = True
        Me.menu8.TabIndex = 9
        Me.menu8.Text = "Web"
        Me.menu8.TitleImage = CType(resources.GetObject("menu8.TitleImage"), System.Drawing.Image)
        Me.ToolTip.SetToolTip(Me.menu8, "Configuracion Web")
        '
        'TaskItem31
        '
        Me.TaskItem31.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaskItem31.BackColor = System.Drawing.Color.Transparent
        Me.TaskItem31.Image = CType(resources.GetObject("TaskItem31.Image"), System.Drawing.Image)
        Me.TaskItem31.Location = New System.Drawing.Point(12, 33)
        Me.TaskItem31.Name = "TaskItem31"
        Me.TaskItem31.Size = New System.Drawing.Size(172, 16)
        Me.TaskItem31.TabIndex = 3
        Me.TaskItem31.Text = "OC Web"
        Me.TaskItem31.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TaskItem31.UseVisualStyleBackColor = False
        '
        'TaskItem32
        '
        Me.TaskItem32.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaskItem32.BackColor = System.Drawing.Color.Transparent
        Me.TaskItem32.Image = CType(resources.GetObject("TaskItem32.Image"), System.Drawing.Image)
        Me.TaskItem32.Location = New System.Drawing.Point(12, 53)
        Me.TaskItem32.Name = "TaskItem32"
        Me.TaskItem32.Size = New System.Drawing.Size(172, 16)
        Me.TaskItem32.TabIndex = 4
        Me.TaskItem32.Text = "Usuarios Web"
        Me.TaskItem32.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TaskItem32.UseVisualStyleBackColor = False
        '
        'menu9
        '
        Me.menu9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.menu9.Animate = True
        Me.menu9.AutoLayout = True
        Me.menu9.Collapsed = True
        Me.menu9.ExpandedHeight = 121
        Me.menu9.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.menu9.Items.AddRange(New System.Windows.Forms.Control() {Me.TaskItem36, Me.TaskItem37, Me.TaskItem38, Me.TaskItem39})
        Me.menu9.Location = New System.Drawing.Point(12, 499)
        Me.menu9.Name = "menu9"
        Me.menu9.Size = New System.Drawing.Size(198, 24)
        Me.menu9.SpecialGroup = True
        Me.menu9.TabIndex = 10
        Me.menu9.Text = "Venta en Ruta"
        Me.menu9.TitleImage = CType(resources.GetObject("menu9.TitleImage"), System.Drawing.Image)
        Me.ToolTip.SetToolTip(Me.menu9, "Salida de Camionetas a Ruta")
        '
        'TaskItem36
        '
        Me.TaskItem36.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaskItem36.BackColor = System.Drawing.Color.Transparent
        Me.TaskItem36.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TaskItem36.Image = CType(resources.GetObject("TaskItem36.Image"), System.Drawing.Image)
        Me.TaskItem36.Location = New System.Drawing.Point(12, 34)
        Me.TaskItem36.Name = "TaskItem36"
        Me.TaskItem36.Size = New System.Drawing.Size(172, 16)
        Me.TaskItem36.TabIndex = 0
        Me.TaskItem36.Text = "Camionetas"
        Me.TaskItem36.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TaskItem36.UseVisualStyleBackColor = False
        '
        'TaskItem37
        '
        Me.TaskItem37.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaskItem37.BackColor = System.Drawing.Color.Transparent
        Me.TaskItem37.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TaskItem37.Image = CType(resources.GetObject("TaskItem37.Image"), System.Drawing.Image)
        Me.TaskItem37.Location = New System.Drawing.Point(12, 54)
        Me.TaskItem37.Name = "TaskItem37"
        Me.TaskItem37.Size = New System.Drawing.Size(172, 16)
        Me.TaskItem37.TabIndex = 1
        Me.TaskItem37.Text = "Embarques Camionetas"
        Me.TaskItem37.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TaskItem37.UseVisualStyleBackColor = False
        '
        'TaskItem38
        '
        Me.TaskItem38.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaskItem38.BackColor = System.Drawing.Color.Transparent
        Me.TaskItem38.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TaskItem38.Image = CType(resources.GetObject("TaskItem38.Image"), System.Drawing.Image)
        Me.TaskItem38.Location = New System.Drawing.Point(12, 74)
        Me.TaskItem38.Name = "TaskItem38"
        Me.TaskItem38.Size = New System.Drawing.Size(172, 16)
        Me.TaskItem38.TabIndex = 2
        Me.TaskItem38.Text = "Recepcion Camionetas "
        Me.TaskItem38.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TaskItem38.UseVisualStyleBackColor = False
        '
        'TaskItem39
        '
        Me.TaskItem39.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TaskItem39.BackColor = System.Drawing.Color.Transparent
        Me.TaskItem39.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TaskItem39.Image = CType(resources.GetObject("TaskItem39.Image"), System.Drawing.Image)
        Me.TaskItem39.Location = New System.Drawing.Point(12, 94)
        Me.TaskItem39.Name = "TaskItem39"
        Me.TaskItem39.Size = New System.Drawing.Size(172, 16)
        Me.TaskItem39.TabIndex = 3
        Me.TaskItem39.Text = "Registros"
        Me.TaskItem39.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TaskItem39.UseVisualStyleBackColor = False
        '
        'systemTaskPane
        '
        Me.systemTaskPane.AutoScrollMargin = New System.Drawing.Size(12, 12)
        Me.systemTaskPane.Dock = System.Windows.Forms.DockStyle.Left
        Me.systemTaskPane.Expandos.AddRange(New XPExplorerBar.Expando() {Me.Expando1, Me.Expando2, Me.menu1, Me.menu2, Me.menu3, Me.menu5, Me.menu9, Me.menu7, Me.menu4, Me.menu8, Me.menu6})
        Me.systemTaskPane.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.systemTaskPane.Location = New System.Drawing.Point(0, 31)
        Me.systemTaskPane.Name = "systemTaskPane"
        Me.systemTaskPane.Size = New System.Drawing.Size(222, 549)
        Me.systemTaskPane.TabIndex = 64
        Me.systemTaskPane.Text = "TaskPane1"
        '
        'Expando1
        '
        Me.Expando1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Expando1.Collapsed = True
        Me.Expando1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Expando1.Location = New System.Drawing.Point(12, 12)
        Me.Expando1.Name = "Expando1"
        Me.Expando1.Size = New System.Drawing.Size(198, 23)
        Me.Expando1.TabIndex = 6
        Me.Expando1.Text = "Image"
        '
        'Expando2
        '
        Me.Expando2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Expando2.Collapsed = True
        Me.Expando2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Expando2.Location = New System.Drawing.Point(12, 47)
        Me.Expando2.Name = "Expando2"
        Me.Expando2.Size = New System.Drawing.Size(198, 23)
        Me.Expando2.TabIndex = 7
        Me.Expando2.Text = "Expando2"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Button5)
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Controls.Add(Me.Button4)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(222, 31)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(721, 70)
        Me.Panel1.TabIndex = 66
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(500, 0)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 20)
        Me.TextBox1.TabIndex = 67
        Me.TextBox1.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 31)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(222, 75)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 68
        Me.PictureBox1.TabStop = False
        '
        'StiReport1
        '
        Me.StiReport1.EngineVersion = Stimulsoft.Report.Engine.StiEngineVersion.EngineV2
        Me.StiReport1.ReferencedAssemblies = New String() {"System.Dll", "System.Drawing.Dll", "System.Windows.Forms.Dll", "System.Data.Dll", "System.Xml.Dll", "Stimulsoft.Controls.Dll", "Stimulsoft.Base.Dll", "Stimulsoft.Report.Dll"}
        Me.StiReport1.ReportAlias = "Report"
        Me.StiReport1.ReportDataSources.Add(Me.StiReportDataSource5)
        Me.StiReport1.ReportGuid = "a9be7d44e6294c25bc76b8445dbee7ab"
        Me.StiReport1.ReportName = "Report"
        Me.StiReport1.ReportSource = resources.GetString("StiReport1.ReportSource")
        Me.StiReport1.ReportUnit = Stimulsoft.Report.StiReportUnitType.Centimeters
        Me.StiReport1.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
        '
        'StiReportDataSource5
        '
        Me.StiReportDataSource5.Item = Me.OleDbConnection1
        Me.StiReportDataSource5.Name = "OleDbConnection1"
        '
        'StiReportDataSource1
        '
        Me.StiReportDataSource1.Item = Me.OleDbConnection1
        Me.StiReportDataSource1.Name = "OleDbConnection1"
        '
        'trayicon
        '
        Me.trayicon.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.trayicon.BalloonTipText = "FentaTecV2 se encuentra en ejecucion. Doble click para maximizar."
        Me.trayicon.BalloonTipTitle = "FentaTecV2"
        Me.trayicon.ContextMenuStrip = Me.ContextMenuStrip1
        Me.trayicon.Icon = CType(resources.GetObject("trayicon.Icon"), System.Drawing.Icon)
        Me.trayicon.Text = "Doble click para maximizar"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.BackColor = System.Drawing.Color.LightBlue
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MaximizarToolStripMenuItem, Me.SobreSistemaToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(180, 48)
        '
        'MaximizarToolStripMenuItem
        '
        Me.MaximizarToolStripMenuItem.Image = CType(resources.GetObject("MaximizarToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MaximizarToolStripMenuItem.Name = "MaximizarToolStripMenuItem"
        Me.MaximizarToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.MaximizarToolStripMenuItem.Text = "Maximizar"
        '
        'SobreSistemaToolStripMenuItem
        '
        Me.SobreSistemaToolStripMenuItem.Image = CType(resources.GetObject("SobreSistemaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SobreSistemaToolStripMenuItem.Name = "SobreSistemaToolStripMenuItem"
        Me.SobreSistemaToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.SobreSistemaToolStripMenuItem.Text = "Sobre Sistema"
        '
        'SqlConnection1
        '
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'StiReportDataSource2
        '
        Me.StiReportDataSource2.Item = Me.OleDbConnection1
        Me.StiReportDataSource2.Name = "OleDbConnection1"
        '
        'StiReportDataSource3
        '
        Me.StiReportDataSource3.Item = Me.SqlConnection1
        Me.StiReportDataSource3.Name = "SqlConnection1"
        '
        'StiReportDataSource4
        '
        Me.StiReportDataSource4.Item = Me.SqlConnection1
        Me.StiReportDataSource4.Name = "SqlConnection1"
        '
        'StiReport2
        '
        Me.StiReport2.EngineVersion = Stimulsoft.Report.Engine.StiEngineVersion.EngineV2
        Me.StiReport2.ReferencedAssemblies = New String() {"System.Dll", "System.Drawing.Dll", "System.Windows.Forms.Dll", "System.Data.Dll", "System.Xml.Dll", "Stimulsoft.Controls.Dll", "Stimulsoft.Base.Dll", "Stimulsoft.Report.Dll"}
        Me.StiReport2.ReportAlias = "Report"
        Me.StiReport2.ReportGuid = "44588c667877447590e6f3131c6dac9d"
        Me.StiReport2.ReportName = "Report"
        Me.StiReport2.ReportSource = resources.GetString("StiReport2.ReportSource")
        Me.StiReport2.ReportUnit = Stimulsoft.Report.StiReportUnitType.Centimeters
        Me.StiReport2.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LecturasToolStripMenuItem, Me.TerminalesPortatilesToolStripMenuItem, Me.MinimizarToolStripMenuItem, Me.ExitToolStripMenuItem, Me.CambioDeUsuarioToolStripMenuItem})
        Me.FileMenu.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FileMenu.Image = CType(resources.GetObject("FileMenu.Image"), System.Drawing.Image)
        Me.FileMenu.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Size = New System.Drawing.Size(109, 27)
        Me.FileMenu.Text = "&Archivo"
        '
        'LecturasToolStripMenuItem
        '
        Me.LecturasToolStripMenuItem.Image = CType(resources.GetObject("LecturasToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LecturasToolStripMenuItem.Name = "LecturasToolStripMenuItem"
        Me.LecturasToolStripMenuItem.Size = New System.Drawing.Size(267, 28)
        Me.LecturasToolStripMenuItem.Text = "Punto de Venta"
        Me.LecturasToolStripMenuItem.ToolTipText = "Inicia el Punto de Venta"
        '
        'TerminalesPortatilesToolStripMenuItem
        '
        Me.TerminalesPortatilesToolStripMenuItem.Image = CType(resources.GetObject("TerminalesPortatilesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TerminalesPortatilesToolStripMenuItem.Name = "TerminalesPortatilesToolStripMenuItem"
        Me.TerminalesPortatilesToolStripMenuItem.Size = New System.Drawing.Size(267, 28)
        Me.TerminalesPortatilesToolStripMenuItem.Text = "Terminales Portatiles"
        '
        'MinimizarToolStripMenuItem
        '
        Me.MinimizarToolStripMenuItem.Image = CType(resources.GetObject("MinimizarToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MinimizarToolStripMenuItem.Name = "MinimizarToolStripMenuItem"
        Me.MinimizarToolStripMenuItem.Size = New System.Drawing.Size(267, 28)
        Me.MinimizarToolStripMenuItem.Text = "&Minimizar"
        Me.MinimizarToolStripMenuItem.ToolTipText = "Minimiza el sistema a la Barra de Tareas."
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = CType(resources.GetObject("ExitToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(267, 28)
        Me.ExitToolStripMenuItem.Text = "&Salir"
        Me.ExitToolStripMenuItem.ToolTipText = "Cierra el Sistema"
        '
        'CambioDeUsuarioToolStripMenuItem
        '
        Me.CambioDeUsuarioToolStripMenuItem.Image = CType(resources.GetObject("CambioDeUsuarioToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CambioDeUsuarioToolStripMenuItem.Name = "CambioDeUsuarioToolStripMenuItem"
        Me.CambioDeUsuarioToolStripMenuItem.Size = New System.Drawing.Size(267, 28)
        Me.CambioDeUsuarioToolStripMenuItem.Text = "Cambio de Usuario"
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IndexToolStripMenuItem, Me.ControlRemotoToolStripMenuItem, Me.ToolStripSeparator8, Me.AboutToolStripMenuItem})
        Me.HelpMenu.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpMenu.Image = CType(resources.GetObject("HelpMenu.Image"), System.Drawing.Image)
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Size = New System.Drawing.Size(161, 27)
        Me.HelpMenu.Text = "Herramientas"
        '
        'IndexToolStripMenuItem
        '
        Me.IndexToolStripMenuItem.Image = CType(resources.GetObject("IndexToolStripMenuItem.Image"), System.Drawing.Image)
        Me.IndexToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.IndexToolStripMenuItem.Name = "IndexToolStripMenuItem"
        Me.IndexToolStripMenuItem.Size = New System.Drawing.Size(312, 28)
        Me.IndexToolStripMenuItem.Text = "Configuracion de usuario"
        '
        'ControlRemotoToolStripMenuItem
        '
        Me.ControlRemotoToolStripMenuItem.Image = CType(resources.GetObject("ControlRemotoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ControlRemotoToolStripMenuItem.Name = "ControlRemotoToolStripMenuItem"
        Me.ControlRemotoToolStripMenuItem.Size = New System.Drawing.Size(312, 28)
        Me.ControlRemotoToolStripMenuItem.Text = "Control Remoto"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(309, 6)
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Image = CType(resources.GetObject("AboutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(312, 28)
        Me.AboutToolStripMenuItem.Text = "Sobre Sistema"
        '
        'MenuStrip
        '
        Me.MenuStrip.BackColor = System.Drawing.Color.LightSteelBlue
        Me.MenuStrip.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.HelpMenu})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(943, 31)
        Me.MenuStrip.TabIndex = 5
        Me.MenuStrip.Text = "MenuStrip"
        '
        'MainMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(943, 602)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.systemTaskPane)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.StatusStrip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "MainMenu"
        Me.Text = "Menu Principal FentaTec v. BETA"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        CType(Me.menu1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.menu1.ResumeLayout(False)
        CType(Me.menu2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.menu2.ResumeLayout(False)
        CType(Me.menu3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.menu3.ResumeLayout(False)
        CType(Me.menu5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.menu5.ResumeLayout(False)
        CType(Me.menu4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.menu4.ResumeLayout(False)
        CType(Me.menu6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.menu6.ResumeLayout(False)
        CType(Me.menu7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.menu7.ResumeLayout(False)
        CType(Me.menu8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.menu8.ResumeLayout(False)
        CType(Me.menu9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.menu9.ResumeLayout(False)
        CType(Me.systemTaskPane, System.ComponentModel.ISupportInitialize).EndInit()
        Me.systemTaskPane.ResumeLayout(False)
        CType(Me.Expando1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Expando2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
