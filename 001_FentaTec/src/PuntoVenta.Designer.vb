<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PuntoVenta
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ListView4 = New System.Windows.Forms.ListView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.T1 = New System.Windows.Forms.Button()
        Me.T2 = New System.Windows.Forms.Button()
        Me.T3 = New System.Windows.Forms.Button()
        Me.T4 = New System.Windows.Forms.Button()
        Me.T5 = New System.Windows.Forms.Button()
        Me.T6 = New System.Windows.Forms.Button()
        Me.T7 = New System.Windows.Forms.Button()
        Me.T8 = New System.Windows.Forms.Button()
        Me.T9 = New System.Windows.Forms.Button()
        Me.T10 = New System.Windows.Forms.Button()
        Me.T11 = New System.Windows.Forms.Button()
        Me.T12 = New System.Windows.Forms.Button()
        Me.T13 = New System.Windows.Forms.Button()
        Me.T14 = New System.Windows.Forms.Button()
        Me.T15 = New System.Windows.Forms.Button()
        Me.T16 = New System.Windows.Forms.Button()
        Me.T17 = New System.Windows.Forms.Button()
        Me.T18 = New System.Windows.Forms.Button()
        Me.T19 = New System.Windows.Forms.Button()
        Me.T20 = New System.Windows.Forms.Button()
        Me.T21 = New System.Windows.Forms.Button()
        Me.T22 = New System.Windows.Forms.Button()
        Me.T23 = New System.Windows.Forms.Button()
        Me.T24 = New System.Windows.Forms.Button()
        Me.TLEFT = New System.Windows.Forms.Button()
        Me.THOME = New System.Windows.Forms.Button()
        Me.TRIGHT = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.b7 = New System.Windows.Forms.Button()
        Me.b8 = New System.Windows.Forms.Button()
        Me.b9 = New System.Windows.Forms.Button()
        Me.b4 = New System.Windows.Forms.Button()
        Me.b5 = New System.Windows.Forms.Button()
        Me.b6 = New System.Windows.Forms.Button()
        Me.b1 = New System.Windows.Forms.Button()
        Me.b2 = New System.Windows.Forms.Button()
        Me.b3 = New System.Windows.Forms.Button()
        Me.bc = New System.Windows.Forms.Button()
        Me.b0 = New System.Windows.Forms.Button()
        Me.bp = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TimerCOD = New System.Windows.Forms.Timer(Me.components)
        Me.PrintCashDrawer = New System.Drawing.Printing.PrintDocument()
        Me.Panel1.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1024, 80)
        Me.Panel1.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox1.Location = New System.Drawing.Point(5, 5)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(70, 70)
        Me.PictureBox1.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(85, 5)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(500, 22)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = ""
        '
        'Label15
        '
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(85, 30)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(500, 16)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = ""
        '
        'Label16
        '
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(85, 47)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(500, 16)
        Me.Label16.TabIndex = 3
        Me.Label16.Text = ""
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(85, 63)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(500, 16)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = ""
        '
        'Label9
        '
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label9.Location = New System.Drawing.Point(800, 5)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(215, 20)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = ""
        '
        'Label10
        '
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label10.Location = New System.Drawing.Point(800, 28)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(215, 20)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = ""
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label11.Location = New System.Drawing.Point(800, 51)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(215, 24)
        Me.Label11.TabIndex = 7
        Me.Label11.Text = ""
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.TextBox1)
        Me.Panel11.Controls.Add(Me.Button22)
        Me.Panel11.Controls.Add(Me.Label31)
        Me.Panel11.Controls.Add(Me.Label20)
        Me.Panel11.Controls.Add(Me.Label21)
        Me.Panel11.Controls.Add(Me.Label46)
        Me.Panel11.Controls.Add(Me.Label47)
        Me.Panel11.Controls.Add(Me.Label28)
        Me.Panel11.Controls.Add(Me.Label27)
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Location = New System.Drawing.Point(5, 85)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(600, 90)
        Me.Panel11.TabIndex = 1
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(5, 5)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(150, 27)
        Me.TextBox1.TabIndex = 0
        '
        'Button22
        '
        Me.Button22.Location = New System.Drawing.Point(160, 3)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(110, 30)
        Me.Button22.TabIndex = 1
        Me.Button22.Text = "Cliente"
        Me.Button22.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(275, 8)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(60, 20)
        Me.Label31.TabIndex = 2
        Me.Label31.Text = "0"
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(5, 38)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(420, 22)
        Me.Label20.TabIndex = 3
        Me.Label20.Text = "**"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(430, 38)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(160, 22)
        Me.Label21.TabIndex = 4
        Me.Label21.Text = "**"
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(5, 63)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(200, 20)
        Me.Label46.TabIndex = 5
        Me.Label46.Text = ""
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(210, 63)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(200, 20)
        Me.Label47.TabIndex = 6
        Me.Label47.Text = ""
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(415, 63)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(110, 20)
        Me.Label28.TabIndex = 7
        Me.Label28.Text = "Desc. Global:"
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(530, 63)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(60, 20)
        Me.Label27.TabIndex = 8
        Me.Label27.Text = "0"
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("Century Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(5, 180)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(420, 33)
        Me.TextBox2.TabIndex = 2
        '
        'TextBox3
        '
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.TabStop = False
        Me.TextBox3.Location = New System.Drawing.Point(430, 184)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(80, 27)
        Me.TextBox3.TabIndex = 3
        '
        'TextBox4
        '
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.TabStop = False
        Me.TextBox4.Location = New System.Drawing.Point(515, 184)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(180, 27)
        Me.TextBox4.TabIndex = 4
        '
        'TextBox6
        '
        Me.TextBox6.Visible = False
        Me.TextBox6.Location = New System.Drawing.Point(700, 184)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(10, 27)
        Me.TextBox6.TabIndex = 5
        Me.TextBox6.Text = "TELEFONO"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(610, 150)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(90, 20)
        Me.Label17.TabIndex = 6
        Me.Label17.Text = "F-4 Touch ON"
        '
        'ListView4
        '
        Me.ListView4.FullRowSelect = True
        Me.ListView4.HideSelection = False
        Me.ListView4.MultiSelect = False
        Me.ListView4.UseCompatibleStateImageBehavior = False
        Me.ListView4.View = System.Windows.Forms.View.Details
        Me.ListView4.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView4.Location = New System.Drawing.Point(5, 220)
        Me.ListView4.Name = "ListView4"
        Me.ListView4.Size = New System.Drawing.Size(690, 330)
        Me.ListView4.TabIndex = 7
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.T1)
        Me.Panel2.Controls.Add(Me.T2)
        Me.Panel2.Controls.Add(Me.T3)
        Me.Panel2.Controls.Add(Me.T4)
        Me.Panel2.Controls.Add(Me.T5)
        Me.Panel2.Controls.Add(Me.T6)
        Me.Panel2.Controls.Add(Me.T7)
        Me.Panel2.Controls.Add(Me.T8)
        Me.Panel2.Controls.Add(Me.T9)
        Me.Panel2.Controls.Add(Me.T10)
        Me.Panel2.Controls.Add(Me.T11)
        Me.Panel2.Controls.Add(Me.T12)
        Me.Panel2.Controls.Add(Me.T13)
        Me.Panel2.Controls.Add(Me.T14)
        Me.Panel2.Controls.Add(Me.T15)
        Me.Panel2.Controls.Add(Me.T16)
        Me.Panel2.Controls.Add(Me.T17)
        Me.Panel2.Controls.Add(Me.T18)
        Me.Panel2.Controls.Add(Me.T19)
        Me.Panel2.Controls.Add(Me.T20)
        Me.Panel2.Controls.Add(Me.T21)
        Me.Panel2.Controls.Add(Me.T22)
        Me.Panel2.Controls.Add(Me.T23)
        Me.Panel2.Controls.Add(Me.T24)
        Me.Panel2.Controls.Add(Me.TLEFT)
        Me.Panel2.Controls.Add(Me.THOME)
        Me.Panel2.Controls.Add(Me.TRIGHT)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Visible = False
        Me.Panel2.Location = New System.Drawing.Point(700, 85)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(320, 465)
        Me.Panel2.TabIndex = 8
        '
        'T1
        '
        Me.T1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.T1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.T1.Location = New System.Drawing.Point(4, 4)
        Me.T1.Name = "T1"
        Me.T1.Size = New System.Drawing.Size(76, 64)
        Me.T1.TabIndex = 0
        Me.T1.Text = ""
        Me.T1.UseVisualStyleBackColor = True
        '
        'T2
        '
        Me.T2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.T2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.T2.Location = New System.Drawing.Point(82, 4)
        Me.T2.Name = "T2"
        Me.T2.Size = New System.Drawing.Size(76, 64)
        Me.T2.TabIndex = 1
        Me.T2.Text = ""
        Me.T2.UseVisualStyleBackColor = True
        '
        'T3
        '
        Me.T3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.T3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.T3.Location = New System.Drawing.Point(160, 4)
        Me.T3.Name = "T3"
        Me.T3.Size = New System.Drawing.Size(76, 64)
        Me.T3.TabIndex = 2
        Me.T3.Text = ""
        Me.T3.UseVisualStyleBackColor = True
        '
        'T4
        '
        Me.T4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.T4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.T4.Location = New System.Drawing.Point(238, 4)
        Me.T4.Name = "T4"
        Me.T4.Size = New System.Drawing.Size(76, 64)
        Me.T4.TabIndex = 3
        Me.T4.Text = ""
        Me.T4.UseVisualStyleBackColor = True
        '
        'T5
        '
        Me.T5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.T5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.T5.Location = New System.Drawing.Point(4, 70)
        Me.T5.Name = "T5"
        Me.T5.Size = New System.Drawing.Size(76, 64)
        Me.T5.TabIndex = 4
        Me.T5.Text = ""
        Me.T5.UseVisualStyleBackColor = True
        '
        'T6
        '
        Me.T6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.T6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.T6.Location = New System.Drawing.Point(82, 70)
        Me.T6.Name = "T6"
        Me.T6.Size = New System.Drawing.Size(76, 64)
        Me.T6.TabIndex = 5
        Me.T6.Text = ""
        Me.T6.UseVisualStyleBackColor = True
        '
        'T7
        '
        Me.T7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.T7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.T7.Location = New System.Drawing.Point(160, 70)
        Me.T7.Name = "T7"
        Me.T7.Size = New System.Drawing.Size(76, 64)
        Me.T7.TabIndex = 6
        Me.T7.Text = ""
        Me.T7.UseVisualStyleBackColor = True
        '
        'T8
        '
        Me.T8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.T8.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.T8.Location = New System.Drawing.Point(238, 70)
        Me.T8.Name = "T8"
        Me.T8.Size = New System.Drawing.Size(76, 64)
        Me.T8.TabIndex = 7
        Me.T8.Text = ""
        Me.T8.UseVisualStyleBackColor = True
        '
        'T9
        '
        Me.T9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.T9.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.T9.Location = New System.Drawing.Point(4, 136)
        Me.T9.Name = "T9"
        Me.T9.Size = New System.Drawing.Size(76, 64)
        Me.T9.TabIndex = 8
        Me.T9.Text = ""
        Me.T9.UseVisualStyleBackColor = True
        '
        'T10
        '
        Me.T10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.T10.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.T10.Location = New System.Drawing.Point(82, 136)
        Me.T10.Name = "T10"
        Me.T10.Size = New System.Drawing.Size(76, 64)
        Me.T10.TabIndex = 9
        Me.T10.Text = ""
        Me.T10.UseVisualStyleBackColor = True
        '
        'T11
        '
        Me.T11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.T11.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.T11.Location = New System.Drawing.Point(160, 136)
        Me.T11.Name = "T11"
        Me.T11.Size = New System.Drawing.Size(76, 64)
        Me.T11.TabIndex = 10
        Me.T11.Text = ""
        Me.T11.UseVisualStyleBackColor = True
        '
        'T12
        '
        Me.T12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.T12.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.T12.Location = New System.Drawing.Point(238, 136)
        Me.T12.Name = "T12"
        Me.T12.Size = New System.Drawing.Size(76, 64)
        Me.T12.TabIndex = 11
        Me.T12.Text = ""
        Me.T12.UseVisualStyleBackColor = True
        '
        'T13
        '
        Me.T13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.T13.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.T13.Location = New System.Drawing.Point(4, 202)
        Me.T13.Name = "T13"
        Me.T13.Size = New System.Drawing.Size(76, 64)
        Me.T13.TabIndex = 12
        Me.T13.Text = ""
        Me.T13.UseVisualStyleBackColor = True
        '
        'T14
        '
        Me.T14.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.T14.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.T14.Location = New System.Drawing.Point(82, 202)
        Me.T14.Name = "T14"
        Me.T14.Size = New System.Drawing.Size(76, 64)
        Me.T14.TabIndex = 13
        Me.T14.Text = ""
        Me.T14.UseVisualStyleBackColor = True
        '
        'T15
        '
        Me.T15.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.T15.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.T15.Location = New System.Drawing.Point(160, 202)
        Me.T15.Name = "T15"
        Me.T15.Size = New System.Drawing.Size(76, 64)
        Me.T15.TabIndex = 14
        Me.T15.Text = ""
        Me.T15.UseVisualStyleBackColor = True
        '
        'T16
        '
        Me.T16.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.T16.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.T16.Location = New System.Drawing.Point(238, 202)
        Me.T16.Name = "T16"
        Me.T16.Size = New System.Drawing.Size(76, 64)
        Me.T16.TabIndex = 15
        Me.T16.Text = ""
        Me.T16.UseVisualStyleBackColor = True
        '
        'T17
        '
        Me.T17.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.T17.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.T17.Location = New System.Drawing.Point(4, 268)
        Me.T17.Name = "T17"
        Me.T17.Size = New System.Drawing.Size(76, 64)
        Me.T17.TabIndex = 16
        Me.T17.Text = ""
        Me.T17.UseVisualStyleBackColor = True
        '
        'T18
        '
        Me.T18.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.T18.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.T18.Location = New System.Drawing.Point(82, 268)
        Me.T18.Name = "T18"
        Me.T18.Size = New System.Drawing.Size(76, 64)
        Me.T18.TabIndex = 17
        Me.T18.Text = ""
        Me.T18.UseVisualStyleBackColor = True
        '
        'T19
        '
        Me.T19.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.T19.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.T19.Location = New System.Drawing.Point(160, 268)
        Me.T19.Name = "T19"
        Me.T19.Size = New System.Drawing.Size(76, 64)
        Me.T19.TabIndex = 18
        Me.T19.Text = ""
        Me.T19.UseVisualStyleBackColor = True
        '
        'T20
        '
        Me.T20.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.T20.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.T20.Location = New System.Drawing.Point(238, 268)
        Me.T20.Name = "T20"
        Me.T20.Size = New System.Drawing.Size(76, 64)
        Me.T20.TabIndex = 19
        Me.T20.Text = ""
        Me.T20.UseVisualStyleBackColor = True
        '
        'T21
        '
        Me.T21.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.T21.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.T21.Location = New System.Drawing.Point(4, 334)
        Me.T21.Name = "T21"
        Me.T21.Size = New System.Drawing.Size(76, 64)
        Me.T21.TabIndex = 20
        Me.T21.Text = ""
        Me.T21.UseVisualStyleBackColor = True
        '
        'T22
        '
        Me.T22.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.T22.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.T22.Location = New System.Drawing.Point(82, 334)
        Me.T22.Name = "T22"
        Me.T22.Size = New System.Drawing.Size(76, 64)
        Me.T22.TabIndex = 21
        Me.T22.Text = ""
        Me.T22.UseVisualStyleBackColor = True
        '
        'T23
        '
        Me.T23.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.T23.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.T23.Location = New System.Drawing.Point(160, 334)
        Me.T23.Name = "T23"
        Me.T23.Size = New System.Drawing.Size(76, 64)
        Me.T23.TabIndex = 22
        Me.T23.Text = ""
        Me.T23.UseVisualStyleBackColor = True
        '
        'T24
        '
        Me.T24.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.T24.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.T24.Location = New System.Drawing.Point(238, 334)
        Me.T24.Name = "T24"
        Me.T24.Size = New System.Drawing.Size(76, 64)
        Me.T24.TabIndex = 23
        Me.T24.Text = ""
        Me.T24.UseVisualStyleBackColor = True
        '
        'TLEFT
        '
        Me.TLEFT.Location = New System.Drawing.Point(4, 404)
        Me.TLEFT.Name = "TLEFT"
        Me.TLEFT.Size = New System.Drawing.Size(100, 52)
        Me.TLEFT.TabIndex = 24
        Me.TLEFT.Text = "<<"
        Me.TLEFT.UseVisualStyleBackColor = True
        '
        'THOME
        '
        Me.THOME.Location = New System.Drawing.Point(108, 404)
        Me.THOME.Name = "THOME"
        Me.THOME.Size = New System.Drawing.Size(100, 52)
        Me.THOME.TabIndex = 25
        Me.THOME.Text = "Inicio"
        Me.THOME.UseVisualStyleBackColor = True
        '
        'TRIGHT
        '
        Me.TRIGHT.Location = New System.Drawing.Point(212, 404)
        Me.TRIGHT.Name = "TRIGHT"
        Me.TRIGHT.Size = New System.Drawing.Size(100, 52)
        Me.TRIGHT.TabIndex = 26
        Me.TRIGHT.Text = ">>"
        Me.TRIGHT.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Visible = False
        Me.Label5.Location = New System.Drawing.Point(300, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(10, 10)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "0"
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.b7)
        Me.Panel9.Controls.Add(Me.b8)
        Me.Panel9.Controls.Add(Me.b9)
        Me.Panel9.Controls.Add(Me.b4)
        Me.Panel9.Controls.Add(Me.b5)
        Me.Panel9.Controls.Add(Me.b6)
        Me.Panel9.Controls.Add(Me.b1)
        Me.Panel9.Controls.Add(Me.b2)
        Me.Panel9.Controls.Add(Me.b3)
        Me.Panel9.Controls.Add(Me.bc)
        Me.Panel9.Controls.Add(Me.b0)
        Me.Panel9.Controls.Add(Me.bp)
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Location = New System.Drawing.Point(5, 555)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(200, 180)
        Me.Panel9.TabIndex = 9
        '
        'b7
        '
        Me.b7.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b7.Location = New System.Drawing.Point(4, 4)
        Me.b7.Name = "b7"
        Me.b7.Size = New System.Drawing.Size(62, 41)
        Me.b7.TabIndex = 0
        Me.b7.Text = "7"
        Me.b7.UseVisualStyleBackColor = True
        '
        'b8
        '
        Me.b8.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b8.Location = New System.Drawing.Point(68, 4)
        Me.b8.Name = "b8"
        Me.b8.Size = New System.Drawing.Size(62, 41)
        Me.b8.TabIndex = 1
        Me.b8.Text = "8"
        Me.b8.UseVisualStyleBackColor = True
        '
        'b9
        '
        Me.b9.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b9.Location = New System.Drawing.Point(132, 4)
        Me.b9.Name = "b9"
        Me.b9.Size = New System.Drawing.Size(62, 41)
        Me.b9.TabIndex = 2
        Me.b9.Text = "9"
        Me.b9.UseVisualStyleBackColor = True
        '
        'b4
        '
        Me.b4.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b4.Location = New System.Drawing.Point(4, 47)
        Me.b4.Name = "b4"
        Me.b4.Size = New System.Drawing.Size(62, 41)
        Me.b4.TabIndex = 3
        Me.b4.Text = "4"
        Me.b4.UseVisualStyleBackColor = True
        '
        'b5
        '
        Me.b5.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b5.Location = New System.Drawing.Point(68, 47)
        Me.b5.Name = "b5"
        Me.b5.Size = New System.Drawing.Size(62, 41)
        Me.b5.TabIndex = 4
        Me.b5.Text = "5"
        Me.b5.UseVisualStyleBackColor = True
        '
        'b6
        '
        Me.b6.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b6.Location = New System.Drawing.Point(132, 47)
        Me.b6.Name = "b6"
        Me.b6.Size = New System.Drawing.Size(62, 41)
        Me.b6.TabIndex = 5
        Me.b6.Text = "6"
        Me.b6.UseVisualStyleBackColor = True
        '
        'b1
        '
        Me.b1.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b1.Location = New System.Drawing.Point(4, 90)
        Me.b1.Name = "b1"
        Me.b1.Size = New System.Drawing.Size(62, 41)
        Me.b1.TabIndex = 6
        Me.b1.Text = "1"
        Me.b1.UseVisualStyleBackColor = True
        '
        'b2
        '
        Me.b2.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b2.Location = New System.Drawing.Point(68, 90)
        Me.b2.Name = "b2"
        Me.b2.Size = New System.Drawing.Size(62, 41)
        Me.b2.TabIndex = 7
        Me.b2.Text = "2"
        Me.b2.UseVisualStyleBackColor = True
        '
        'b3
        '
        Me.b3.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b3.Location = New System.Drawing.Point(132, 90)
        Me.b3.Name = "b3"
        Me.b3.Size = New System.Drawing.Size(62, 41)
        Me.b3.TabIndex = 8
        Me.b3.Text = "3"
        Me.b3.UseVisualStyleBackColor = True
        '
        'bc
        '
        Me.bc.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bc.Location = New System.Drawing.Point(4, 133)
        Me.bc.Name = "bc"
        Me.bc.Size = New System.Drawing.Size(62, 41)
        Me.bc.TabIndex = 9
        Me.bc.Text = "<-"
        Me.bc.UseVisualStyleBackColor = True
        '
        'b0
        '
        Me.b0.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b0.Location = New System.Drawing.Point(68, 133)
        Me.b0.Name = "b0"
        Me.b0.Size = New System.Drawing.Size(62, 41)
        Me.b0.TabIndex = 10
        Me.b0.Text = "0"
        Me.b0.UseVisualStyleBackColor = True
        '
        'bp
        '
        Me.bp.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bp.Location = New System.Drawing.Point(132, 133)
        Me.bp.Name = "bp"
        Me.bp.Size = New System.Drawing.Size(62, 41)
        Me.bp.TabIndex = 11
        Me.bp.Text = "."
        Me.bp.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.TextBox5)
        Me.GroupBox5.Controls.Add(Me.Button21)
        Me.GroupBox5.Controls.Add(Me.Button20)
        Me.GroupBox5.Visible = False
        Me.GroupBox5.Location = New System.Drawing.Point(210, 555)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(225, 120)
        Me.GroupBox5.TabIndex = 10
        Me.GroupBox5.Text = "Cambiar Cantidad"
        '
        'TextBox5
        '
        Me.TextBox5.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(10, 25)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(205, 27)
        Me.TextBox5.TabIndex = 0
        '
        'Button21
        '
        Me.Button21.Location = New System.Drawing.Point(10, 60)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(100, 45)
        Me.Button21.TabIndex = 1
        Me.Button21.Text = "Aceptar"
        Me.Button21.UseVisualStyleBackColor = True
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(115, 60)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(100, 45)
        Me.Button20.TabIndex = 2
        Me.Button20.Text = "Cerrar"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(440, 555)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(112, 42)
        Me.Button17.TabIndex = 11
        Me.Button17.Text = "F3 Buscar"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(556, 555)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(112, 42)
        Me.Button12.TabIndex = 12
        Me.Button12.Text = "F4 Touch"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(672, 555)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(112, 42)
        Me.Button5.TabIndex = 13
        Me.Button5.Text = "F12 Ventas en Espera"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(788, 555)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(112, 42)
        Me.Button6.TabIndex = 14
        Me.Button6.Text = "F11 Cobrar"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(904, 555)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(112, 42)
        Me.Button7.TabIndex = 15
        Me.Button7.Text = "Apartados"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(440, 601)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(112, 42)
        Me.Button15.TabIndex = 16
        Me.Button15.Text = "Arriba"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(556, 601)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(112, 42)
        Me.Button16.TabIndex = 17
        Me.Button16.Text = "Abajo"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(672, 601)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(112, 42)
        Me.Button1.TabIndex = 18
        Me.Button1.Text = "Recarga Monedero"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Visible = False
        Me.Button3.Location = New System.Drawing.Point(788, 601)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(112, 42)
        Me.Button3.TabIndex = 19
        Me.Button3.Text = ""
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(904, 601)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(112, 42)
        Me.Button11.TabIndex = 20
        Me.Button11.Text = "Esc Salir"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(440, 650)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(200, 20)
        Me.Label37.TabIndex = 21
        Me.Label37.Text = "Monedero activo"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Century Gothic", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(650, 680)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 45)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "TOTAL:"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Century Gothic", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label14.Location = New System.Drawing.Point(775, 680)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(240, 45)
        Me.Label14.TabIndex = 23
        Me.Label14.Text = "0"
        '
        'TimerCOD
        '
        Me.TimerCOD.Interval = 50
        '
        'PrintCashDrawer
        '
        Me.PrintCashDrawer.DocumentName = "PrintCashDrawer"
        '
        'PuntoVenta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.ListView4)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label14)
        Me.ClientSize = New System.Drawing.Size(1024, 740)
        Me.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Punto de Venta"
        Me.Name = "PuntoVenta"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents T1 As System.Windows.Forms.Button
    Friend WithEvents T2 As System.Windows.Forms.Button
    Friend WithEvents T3 As System.Windows.Forms.Button
    Friend WithEvents T4 As System.Windows.Forms.Button
    Friend WithEvents T5 As System.Windows.Forms.Button
    Friend WithEvents T6 As System.Windows.Forms.Button
    Friend WithEvents T7 As System.Windows.Forms.Button
    Friend WithEvents T8 As System.Windows.Forms.Button
    Friend WithEvents T9 As System.Windows.Forms.Button
    Friend WithEvents T10 As System.Windows.Forms.Button
    Friend WithEvents T11 As System.Windows.Forms.Button
    Friend WithEvents T12 As System.Windows.Forms.Button
    Friend WithEvents T13 As System.Windows.Forms.Button
    Friend WithEvents T14 As System.Windows.Forms.Button
    Friend WithEvents T15 As System.Windows.Forms.Button
    Friend WithEvents T16 As System.Windows.Forms.Button
    Friend WithEvents T17 As System.Windows.Forms.Button
    Friend WithEvents T18 As System.Windows.Forms.Button
    Friend WithEvents T19 As System.Windows.Forms.Button
    Friend WithEvents T20 As System.Windows.Forms.Button
    Friend WithEvents T21 As System.Windows.Forms.Button
    Friend WithEvents T22 As System.Windows.Forms.Button
    Friend WithEvents T23 As System.Windows.Forms.Button
    Friend WithEvents T24 As System.Windows.Forms.Button
    Friend WithEvents TLEFT As System.Windows.Forms.Button
    Friend WithEvents THOME As System.Windows.Forms.Button
    Friend WithEvents TRIGHT As System.Windows.Forms.Button
    Friend WithEvents b7 As System.Windows.Forms.Button
    Friend WithEvents b8 As System.Windows.Forms.Button
    Friend WithEvents b9 As System.Windows.Forms.Button
    Friend WithEvents b4 As System.Windows.Forms.Button
    Friend WithEvents b5 As System.Windows.Forms.Button
    Friend WithEvents b6 As System.Windows.Forms.Button
    Friend WithEvents b1 As System.Windows.Forms.Button
    Friend WithEvents b2 As System.Windows.Forms.Button
    Friend WithEvents b3 As System.Windows.Forms.Button
    Friend WithEvents bc As System.Windows.Forms.Button
    Friend WithEvents b0 As System.Windows.Forms.Button
    Friend WithEvents bp As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents PrintCashDrawer As System.Drawing.Printing.PrintDocument
End Class
