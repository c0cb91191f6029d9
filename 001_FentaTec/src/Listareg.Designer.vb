<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Listareg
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
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListView1
        '
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HideSelection = False
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ListView1.Location = New System.Drawing.Point(0, 0)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(1000, 350)
        Me.ListView1.TabIndex = 0
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label60)
        Me.GroupBox3.Controls.Add(Me.ComboBox1)
        Me.GroupBox3.Controls.Add(Me.TextBox1)
        Me.GroupBox3.Controls.Add(Me.Label61)
        Me.GroupBox3.Controls.Add(Me.TextBox2)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Label62)
        Me.GroupBox3.Controls.Add(Me.DateTimePicker1)
        Me.GroupBox3.Controls.Add(Me.Label63)
        Me.GroupBox3.Controls.Add(Me.DateTimePicker2)
        Me.GroupBox3.Controls.Add(Me.Button1)
        Me.GroupBox3.Controls.Add(Me.Button2)
        Me.GroupBox3.Controls.Add(Me.Label64)
        Me.GroupBox3.Controls.Add(Me.Label65)
        Me.GroupBox3.Controls.Add(Me.Label66)
        Me.GroupBox3.Controls.Add(Me.Label67)
        Me.GroupBox3.Controls.Add(Me.Label68)
        Me.GroupBox3.Controls.Add(Me.TextBox3)
        Me.GroupBox3.Controls.Add(Me.TextBox14)
        Me.GroupBox3.Controls.Add(Me.Label69)
        Me.GroupBox3.Controls.Add(Me.TextBox4)
        Me.GroupBox3.Controls.Add(Me.TextBox15)
        Me.GroupBox3.Controls.Add(Me.Label70)
        Me.GroupBox3.Controls.Add(Me.TextBox7)
        Me.GroupBox3.Controls.Add(Me.TextBox18)
        Me.GroupBox3.Controls.Add(Me.Label71)
        Me.GroupBox3.Controls.Add(Me.TextBox5)
        Me.GroupBox3.Controls.Add(Me.TextBox16)
        Me.GroupBox3.Controls.Add(Me.Label72)
        Me.GroupBox3.Controls.Add(Me.TextBox6)
        Me.GroupBox3.Controls.Add(Me.TextBox17)
        Me.GroupBox3.Controls.Add(Me.Label73)
        Me.GroupBox3.Controls.Add(Me.TextBox8)
        Me.GroupBox3.Controls.Add(Me.TextBox19)
        Me.GroupBox3.Controls.Add(Me.Label74)
        Me.GroupBox3.Controls.Add(Me.TextBox25)
        Me.GroupBox3.Controls.Add(Me.TextBox26)
        Me.GroupBox3.Controls.Add(Me.Label75)
        Me.GroupBox3.Controls.Add(Me.TextBox9)
        Me.GroupBox3.Controls.Add(Me.TextBox20)
        Me.GroupBox3.Controls.Add(Me.Label76)
        Me.GroupBox3.Controls.Add(Me.TextBox10)
        Me.GroupBox3.Controls.Add(Me.TextBox21)
        Me.GroupBox3.Controls.Add(Me.Label77)
        Me.GroupBox3.Controls.Add(Me.TextBox11)
        Me.GroupBox3.Controls.Add(Me.TextBox22)
        Me.GroupBox3.Controls.Add(Me.Label78)
        Me.GroupBox3.Controls.Add(Me.TextBox12)
        Me.GroupBox3.Controls.Add(Me.TextBox23)
        Me.GroupBox3.Controls.Add(Me.Label79)
        Me.GroupBox3.Controls.Add(Me.TextBox13)
        Me.GroupBox3.Controls.Add(Me.TextBox24)
        Me.GroupBox3.Controls.Add(Me.Label80)
        Me.GroupBox3.Controls.Add(Me.TextBox27)
        Me.GroupBox3.Controls.Add(Me.Label81)
        Me.GroupBox3.Controls.Add(Me.Label82)
        Me.GroupBox3.Controls.Add(Me.Label83)
        Me.GroupBox3.Controls.Add(Me.Button5)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox3.Location = New System.Drawing.Point(0, 370)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(1000, 270)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.BackColor = System.Drawing.Color.Transparent
        Me.Label60.Location = New System.Drawing.Point(8, 20)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(36, 16)
        Me.Label60.TabIndex = 0
        Me.Label60.Text = "Caja:"
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(45, 16)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(150, 24)
        Me.ComboBox1.TabIndex = 1
        '
        'TextBox1
        '
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Location = New System.Drawing.Point(200, 16)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 21)
        Me.TextBox1.TabIndex = 2
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.BackColor = System.Drawing.Color.Transparent
        Me.Label61.Location = New System.Drawing.Point(310, 20)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(62, 16)
        Me.Label61.TabIndex = 3
        Me.Label61.Text = "Sucursal:"
        '
        'TextBox2
        '
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Location = New System.Drawing.Point(370, 16)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(130, 21)
        Me.TextBox2.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Visible = False
        Me.Label4.Location = New System.Drawing.Point(505, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(14, 16)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = ""
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.BackColor = System.Drawing.Color.Transparent
        Me.Label62.Location = New System.Drawing.Point(525, 20)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(23, 16)
        Me.Label62.TabIndex = 6
        Me.Label62.Text = "De:"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "yyyy/MM/dd"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(550, 16)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(105, 21)
        Me.DateTimePicker1.TabIndex = 7
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.BackColor = System.Drawing.Color.Transparent
        Me.Label63.Location = New System.Drawing.Point(665, 20)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(20, 16)
        Me.Label63.TabIndex = 8
        Me.Label63.Text = "A:"
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.CustomFormat = "yyyy/MM/dd"
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker2.Location = New System.Drawing.Point(685, 16)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(105, 21)
        Me.DateTimePicker2.TabIndex = 9
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(800, 10)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(90, 34)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "Buscar"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(900, 10)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(90, 34)
        Me.Button2.TabIndex = 11
        Me.Button2.Text = "Salir"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.BackColor = System.Drawing.Color.Transparent
        Me.Label64.Location = New System.Drawing.Point(130, 52)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(36, 16)
        Me.Label64.TabIndex = 12
        Me.Label64.Text = "Pesos"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.BackColor = System.Drawing.Color.Transparent
        Me.Label65.Location = New System.Drawing.Point(230, 52)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(49, 16)
        Me.Label65.TabIndex = 13
        Me.Label65.Text = "Dolares"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.BackColor = System.Drawing.Color.Transparent
        Me.Label66.Location = New System.Drawing.Point(480, 52)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(36, 16)
        Me.Label66.TabIndex = 14
        Me.Label66.Text = "Pesos"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.BackColor = System.Drawing.Color.Transparent
        Me.Label67.Location = New System.Drawing.Point(580, 52)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(49, 16)
        Me.Label67.TabIndex = 15
        Me.Label67.Text = "Dolares"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.BackColor = System.Drawing.Color.Transparent
        Me.Label68.Location = New System.Drawing.Point(8, 74)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(62, 16)
        Me.Label68.TabIndex = 16
        Me.Label68.Text = "Subtotal:"
        '
        'TextBox3
        '
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox3.Location = New System.Drawing.Point(113, 70)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(95, 21)
        Me.TextBox3.TabIndex = 17
        '
        'TextBox14
        '
        Me.TextBox14.ReadOnly = True
        Me.TextBox14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox14.Location = New System.Drawing.Point(213, 70)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(95, 21)
        Me.TextBox14.TabIndex = 18
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.BackColor = System.Drawing.Color.Transparent
        Me.Label69.Location = New System.Drawing.Point(8, 101)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(69, 16)
        Me.Label69.TabIndex = 19
        Me.Label69.Text = "Impuestos:"
        '
        'TextBox4
        '
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox4.Location = New System.Drawing.Point(113, 97)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(95, 21)
        Me.TextBox4.TabIndex = 20
        '
        'TextBox15
        '
        Me.TextBox15.ReadOnly = True
        Me.TextBox15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox15.Location = New System.Drawing.Point(213, 97)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(95, 21)
        Me.TextBox15.TabIndex = 21
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.BackColor = System.Drawing.Color.Transparent
        Me.Label70.Location = New System.Drawing.Point(8, 128)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(43, 16)
        Me.Label70.TabIndex = 22
        Me.Label70.Text = "Total:"
        '
        'TextBox7
        '
        Me.TextBox7.ReadOnly = True
        Me.TextBox7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox7.Location = New System.Drawing.Point(113, 124)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(95, 21)
        Me.TextBox7.TabIndex = 23
        '
        'TextBox18
        '
        Me.TextBox18.ReadOnly = True
        Me.TextBox18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox18.Location = New System.Drawing.Point(213, 124)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(95, 21)
        Me.TextBox18.TabIndex = 24
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.BackColor = System.Drawing.Color.Transparent
        Me.Label71.Location = New System.Drawing.Point(8, 155)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(56, 16)
        Me.Label71.TabIndex = 25
        Me.Label71.Text = "Pagadas:"
        '
        'TextBox5
        '
        Me.TextBox5.ReadOnly = True
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox5.Location = New System.Drawing.Point(113, 151)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(95, 21)
        Me.TextBox5.TabIndex = 26
        '
        'TextBox16
        '
        Me.TextBox16.ReadOnly = True
        Me.TextBox16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox16.Location = New System.Drawing.Point(213, 151)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(95, 21)
        Me.TextBox16.TabIndex = 27
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.BackColor = System.Drawing.Color.Transparent
        Me.Label72.Location = New System.Drawing.Point(8, 182)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(75, 16)
        Me.Label72.TabIndex = 28
        Me.Label72.Text = "Por cobrar:"
        '
        'TextBox6
        '
        Me.TextBox6.ReadOnly = True
        Me.TextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox6.Location = New System.Drawing.Point(113, 178)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(95, 21)
        Me.TextBox6.TabIndex = 29
        '
        'TextBox17
        '
        Me.TextBox17.ReadOnly = True
        Me.TextBox17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox17.Location = New System.Drawing.Point(213, 178)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(95, 21)
        Me.TextBox17.TabIndex = 30
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.BackColor = System.Drawing.Color.Transparent
        Me.Label73.Location = New System.Drawing.Point(8, 209)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(75, 16)
        Me.Label73.TabIndex = 31
        Me.Label73.Text = "Canceladas:"
        '
        'TextBox8
        '
        Me.TextBox8.ReadOnly = True
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox8.Location = New System.Drawing.Point(113, 205)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(95, 21)
        Me.TextBox8.TabIndex = 32
        '
        'TextBox19
        '
        Me.TextBox19.ReadOnly = True
        Me.TextBox19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox19.Location = New System.Drawing.Point(213, 205)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(95, 21)
        Me.TextBox19.TabIndex = 33
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.BackColor = System.Drawing.Color.Transparent
        Me.Label74.Location = New System.Drawing.Point(8, 236)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(75, 16)
        Me.Label74.TabIndex = 34
        Me.Label74.Text = "Facturadas:"
        '
        'TextBox25
        '
        Me.TextBox25.ReadOnly = True
        Me.TextBox25.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox25.Location = New System.Drawing.Point(113, 232)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(95, 21)
        Me.TextBox25.TabIndex = 35
        '
        'TextBox26
        '
        Me.TextBox26.ReadOnly = True
        Me.TextBox26.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox26.Location = New System.Drawing.Point(213, 232)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(95, 21)
        Me.TextBox26.TabIndex = 36
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.BackColor = System.Drawing.Color.Transparent
        Me.Label75.Location = New System.Drawing.Point(358, 74)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(62, 16)
        Me.Label75.TabIndex = 37
        Me.Label75.Text = "Efectivo:"
        '
        'TextBox9
        '
        Me.TextBox9.ReadOnly = True
        Me.TextBox9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox9.Location = New System.Drawing.Point(463, 70)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(95, 21)
        Me.TextBox9.TabIndex = 38
        '
        'TextBox20
        '
        Me.TextBox20.ReadOnly = True
        Me.TextBox20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox20.Location = New System.Drawing.Point(563, 70)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(95, 21)
        Me.TextBox20.TabIndex = 39
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.BackColor = System.Drawing.Color.Transparent
        Me.Label76.Location = New System.Drawing.Point(358, 101)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(75, 16)
        Me.Label76.TabIndex = 40
        Me.Label76.Text = "T. Credito:"
        '
        'TextBox10
        '
        Me.TextBox10.ReadOnly = True
        Me.TextBox10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox10.Location = New System.Drawing.Point(463, 97)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(95, 21)
        Me.TextBox10.TabIndex = 41
        '
        'TextBox21
        '
        Me.TextBox21.ReadOnly = True
        Me.TextBox21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox21.Location = New System.Drawing.Point(563, 97)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(95, 21)
        Me.TextBox21.TabIndex = 42
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.BackColor = System.Drawing.Color.Transparent
        Me.Label77.Location = New System.Drawing.Point(358, 128)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(108, 16)
        Me.Label77.TabIndex = 43
        Me.Label77.Text = "Credito Cliente:"
        '
        'TextBox11
        '
        Me.TextBox11.ReadOnly = True
        Me.TextBox11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox11.Location = New System.Drawing.Point(463, 124)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(95, 21)
        Me.TextBox11.TabIndex = 44
        '
        'TextBox22
        '
        Me.TextBox22.ReadOnly = True
        Me.TextBox22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox22.Location = New System.Drawing.Point(563, 124)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(95, 21)
        Me.TextBox22.TabIndex = 45
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.BackColor = System.Drawing.Color.Transparent
        Me.Label78.Location = New System.Drawing.Point(358, 155)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(49, 16)
        Me.Label78.TabIndex = 46
        Me.Label78.Text = "Cheque:"
        '
        'TextBox12
        '
        Me.TextBox12.ReadOnly = True
        Me.TextBox12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox12.Location = New System.Drawing.Point(463, 151)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(95, 21)
        Me.TextBox12.TabIndex = 47
        '
        'TextBox23
        '
        Me.TextBox23.ReadOnly = True
        Me.TextBox23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox23.Location = New System.Drawing.Point(563, 151)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(95, 21)
        Me.TextBox23.TabIndex = 48
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.BackColor = System.Drawing.Color.Transparent
        Me.Label79.Location = New System.Drawing.Point(358, 182)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(62, 16)
        Me.Label79.TabIndex = 49
        Me.Label79.Text = "Monedero:"
        '
        'TextBox13
        '
        Me.TextBox13.ReadOnly = True
        Me.TextBox13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox13.Location = New System.Drawing.Point(463, 178)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(95, 21)
        Me.TextBox13.TabIndex = 50
        '
        'TextBox24
        '
        Me.TextBox24.ReadOnly = True
        Me.TextBox24.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox24.Location = New System.Drawing.Point(563, 178)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(95, 21)
        Me.TextBox24.TabIndex = 51
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.BackColor = System.Drawing.Color.Transparent
        Me.Label80.Location = New System.Drawing.Point(358, 209)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(108, 16)
        Me.Label80.TabIndex = 52
        Me.Label80.Text = "Comisiones T.C.:"
        '
        'TextBox27
        '
        Me.TextBox27.ReadOnly = True
        Me.TextBox27.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox27.Location = New System.Drawing.Point(463, 205)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(95, 21)
        Me.TextBox27.TabIndex = 53
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.BackColor = System.Drawing.Color.Transparent
        Me.Label81.Location = New System.Drawing.Point(720, 74)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(134, 16)
        Me.Label81.TabIndex = 54
        Me.Label81.Text = "Amarillo: por cobrar"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.BackColor = System.Drawing.Color.Transparent
        Me.Label82.Location = New System.Drawing.Point(720, 98)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(82, 16)
        Me.Label82.TabIndex = 55
        Me.Label82.Text = "Azul: pagada"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.BackColor = System.Drawing.Color.Transparent
        Me.Label83.Location = New System.Drawing.Point(720, 122)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(108, 16)
        Me.Label83.TabIndex = 56
        Me.Label83.Text = "Coral: cancelada"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(880, 210)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(110, 50)
        Me.Button5.TabIndex = 57
        Me.Button5.Text = "Imprimir"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Listareg
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1000, 640)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.GroupBox3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "Listareg"
        Me.Text = "Lista de Ventas"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
End Class
