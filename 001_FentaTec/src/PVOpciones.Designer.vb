<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PVOpciones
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button65 = New System.Windows.Forms.Button()
        Me.Button66 = New System.Windows.Forms.Button()
        Me.Button67 = New System.Windows.Forms.Button()
        Me.Button68 = New System.Windows.Forms.Button()
        Me.Button70 = New System.Windows.Forms.Button()
        Me.Button71 = New System.Windows.Forms.Button()
        Me.Button72 = New System.Windows.Forms.Button()
        Me.Button73 = New System.Windows.Forms.Button()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.PDesprod = New System.Windows.Forms.Panel()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button63 = New System.Windows.Forms.Button()
        Me.Button62 = New System.Windows.Forms.Button()
        Me.Button61 = New System.Windows.Forms.Button()
        Me.Button60 = New System.Windows.Forms.Button()
        Me.Button59 = New System.Windows.Forms.Button()
        Me.Button58 = New System.Windows.Forms.Button()
        Me.Button57 = New System.Windows.Forms.Button()
        Me.Button56 = New System.Windows.Forms.Button()
        Me.Button55 = New System.Windows.Forms.Button()
        Me.Button54 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button69 = New System.Windows.Forms.Button()
        Me.Button64 = New System.Windows.Forms.Button()
        Me.PDesglobal2 = New System.Windows.Forms.Panel()
        Me.PDesprod.SuspendLayout()
        Me.PDesglobal2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Century Gothic", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(180, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(250, 32)
        Me.Label1.TabIndex = 58
        Me.Label1.Text = "Descuento Global"
        '
        'Button65
        '
        Me.Button65.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button65.Location = New System.Drawing.Point(384, 256)
        Me.Button65.Name = "Button65"
        Me.Button65.Size = New System.Drawing.Size(75, 71)
        Me.Button65.TabIndex = 56
        Me.Button65.Text = "20 %"
        Me.Button65.UseVisualStyleBackColor = True
        '
        'Button66
        '
        Me.Button66.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button66.Location = New System.Drawing.Point(270, 256)
        Me.Button66.Name = "Button66"
        Me.Button66.Size = New System.Drawing.Size(75, 71)
        Me.Button66.TabIndex = 55
        Me.Button66.Text = "15 %"
        Me.Button66.UseVisualStyleBackColor = True
        '
        'Button67
        '
        Me.Button67.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button67.Location = New System.Drawing.Point(148, 256)
        Me.Button67.Name = "Button67"
        Me.Button67.Size = New System.Drawing.Size(75, 71)
        Me.Button67.TabIndex = 54
        Me.Button67.Text = "10 %"
        Me.Button67.UseVisualStyleBackColor = True
        '
        'Button68
        '
        Me.Button68.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button68.Location = New System.Drawing.Point(30, 256)
        Me.Button68.Name = "Button68"
        Me.Button68.Size = New System.Drawing.Size(75, 71)
        Me.Button68.TabIndex = 53
        Me.Button68.Text = "5 %"
        Me.Button68.UseVisualStyleBackColor = True
        '
        'Button70
        '
        Me.Button70.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button70.Location = New System.Drawing.Point(384, 154)
        Me.Button70.Name = "Button70"
        Me.Button70.Size = New System.Drawing.Size(75, 71)
        Me.Button70.TabIndex = 51
        Me.Button70.Text = "3 %"
        Me.Button70.UseVisualStyleBackColor = True
        '
        'Button71
        '
        Me.Button71.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button71.Location = New System.Drawing.Point(270, 154)
        Me.Button71.Name = "Button71"
        Me.Button71.Size = New System.Drawing.Size(75, 71)
        Me.Button71.TabIndex = 50
        Me.Button71.Text = "2 %"
        Me.Button71.UseVisualStyleBackColor = True
        '
        'Button72
        '
        Me.Button72.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button72.Location = New System.Drawing.Point(148, 154)
        Me.Button72.Name = "Button72"
        Me.Button72.Size = New System.Drawing.Size(75, 71)
        Me.Button72.TabIndex = 49
        Me.Button72.Text = "1 %"
        Me.Button72.UseVisualStyleBackColor = True
        '
        'Button73
        '
        Me.Button73.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button73.Location = New System.Drawing.Point(30, 154)
        Me.Button73.Name = "Button73"
        Me.Button73.Size = New System.Drawing.Size(75, 71)
        Me.Button73.TabIndex = 48
        Me.Button73.Text = "0 %"
        Me.Button73.UseVisualStyleBackColor = True
        '
        'ComboBox2
        '
        Me.ComboBox2.Font = New System.Drawing.Font("Century Gothic", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"0", "1", "2", "3", "5", "10", "15", "20", "25", "30", "35", "40", "45", "50", "60"})
        Me.ComboBox2.Location = New System.Drawing.Point(129, 75)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(352, 44)
        Me.ComboBox2.TabIndex = 45
        '
        'PDesprod
        '
        Me.PDesprod.BackColor = System.Drawing.Color.LightBlue
        Me.PDesprod.Controls.Add(Me.TextBox3)
        Me.PDesprod.Controls.Add(Me.TextBox4)
        Me.PDesprod.Controls.Add(Me.Label29)
        Me.PDesprod.Controls.Add(Me.Label30)
        Me.PDesprod.Controls.Add(Me.Label2)
        Me.PDesprod.Controls.Add(Me.Button63)
        Me.PDesprod.Controls.Add(Me.Button62)
        Me.PDesprod.Controls.Add(Me.Button61)
        Me.PDesprod.Controls.Add(Me.Button60)
        Me.PDesprod.Controls.Add(Me.Button59)
        Me.PDesprod.Controls.Add(Me.Button58)
        Me.PDesprod.Controls.Add(Me.Button57)
        Me.PDesprod.Controls.Add(Me.Button56)
        Me.PDesprod.Controls.Add(Me.Button55)
        Me.PDesprod.Controls.Add(Me.Button54)
        Me.PDesprod.Controls.Add(Me.Button18)
        Me.PDesprod.Controls.Add(Me.Button19)
        Me.PDesprod.Controls.Add(Me.ComboBox3)
        Me.PDesprod.Location = New System.Drawing.Point(0, -1)
        Me.PDesprod.Name = "PDesprod"
        Me.PDesprod.Size = New System.Drawing.Size(604, 454)
        Me.PDesprod.TabIndex = 1
        Me.PDesprod.Visible = False
        '
        'TextBox3
        '
        Me.TextBox3.Enabled = False
        Me.TextBox3.Location = New System.Drawing.Point(81, 398)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(160, 20)
        Me.TextBox3.TabIndex = 49
        '
        'TextBox4
        '
        Me.TextBox4.Enabled = False
        Me.TextBox4.Location = New System.Drawing.Point(81, 421)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(277, 20)
        Me.TextBox4.TabIndex = 50
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(9, 404)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(43, 13)
        Me.Label29.TabIndex = 51
        Me.Label29.Text = "Codigo:"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(9, 424)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(66, 13)
        Me.Label30.TabIndex = 52
        Me.Label30.Text = "Descripcion:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Century Gothic", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(135, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(331, 32)
        Me.Label2.TabIndex = 48
        Me.Label2.Text = "Descuento por Producto"
        '
        'Button63
        '
        Me.Button63.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button63.Location = New System.Drawing.Point(495, 256)
        Me.Button63.Name = "Button63"
        Me.Button63.Size = New System.Drawing.Size(75, 71)
        Me.Button63.TabIndex = 47
        Me.Button63.Text = "25 %"
        Me.Button63.UseVisualStyleBackColor = True
        '
        'Button62
        '
        Me.Button62.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button62.Location = New System.Drawing.Point(378, 256)
        Me.Button62.Name = "Button62"
        Me.Button62.Size = New System.Drawing.Size(75, 71)
        Me.Button62.TabIndex = 46
        Me.Button62.Text = "20 %"
        Me.Button62.UseVisualStyleBackColor = True
        '
        'Button61
        '
        Me.Button61.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button61.Location = New System.Drawing.Point(270, 256)
        Me.Button61.Name = "Button61"
        Me.Button61.Size = New System.Drawing.Size(75, 71)
        Me.Button61.TabIndex = 45
        Me.Button61.Text = "15 %"
        Me.Button61.UseVisualStyleBackColor = True
        '
        'Button60
        '
        Me.Button60.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button60.Location = New System.Drawing.Point(154, 256)
        Me.Button60.Name = "Button60"
        Me.Button60.Size = New System.Drawing.Size(75, 71)
        Me.Button60.TabIndex = 44
        Me.Button60.Text = "10 %"
        Me.Button60.UseVisualStyleBackColor = True
        '
        'Button59
        '
        Me.Button59.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button59.Location = New System.Drawing.Point(36, 256)
        Me.Button59.Name = "Button59"
        Me.Button59.Size = New System.Drawing.Size(75, 71)
        Me.Button59.TabIndex = 43
        Me.Button59.Text = "5 %"
        Me.Button59.UseVisualStyleBackColor = True
        '
        'Button58
        '
        Me.Button58.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button58.Location = New System.Drawing.Point(495, 127)
        Me.Button58.Name = "Button58"
        Me.Button58.Size = New System.Drawing.Size(75, 71)
        Me.Button58.TabIndex = 42
        Me.Button58.Text = "4 %"
        Me.Button58.UseVisualStyleBackColor = True
        '
        'Button57
        '
        Me.Button57.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button57.Location = New System.Drawing.Point(378, 127)
        Me.Button57.Name = "Button57"
        Me.Button57.Size = New System.Drawing.Size(75, 71)
        Me.Button57.TabIndex = 41
        Me.Button57.Text = "3 %"
        Me.Button57.UseVisualStyleBackColor = True
        '
        'Button56
        '
        Me.Button56.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button56.Location = New System.Drawing.Point(270, 127)
        Me.Button56.Name = "Button56"
        Me.Button56.Size = New System.Drawing.Size(75, 71)
        Me.Button56.TabIndex = 40
        Me.Button56.Text = "2 %"
        Me.Button56.UseVisualStyleBackColor = True
        '
        'Button55
        '
        Me.Button55.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button55.Location = New System.Drawing.Point(154, 127)
        Me.Button55.Name = "Button55"
        Me.Button55.Size = New System.Drawing.Size(75, 71)
        Me.Button55.TabIndex = 39
        Me.Button55.Text = "1 %"
        Me.Button55.UseVisualStyleBackColor = True
        '
        'Button54
        '
        Me.Button54.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button54.Location = New System.Drawing.Point(36, 127)
        Me.Button54.Name = "Button54"
        Me.Button54.Size = New System.Drawing.Size(75, 71)
        Me.Button54.TabIndex = 38
        Me.Button54.Text = "0 %"
        Me.Button54.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button18.Location = New System.Drawing.Point(522, 370)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(75, 71)
        Me.Button18.TabIndex = 37
        Me.Button18.Text = "Cancelar"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button19.Location = New System.Drawing.Point(441, 370)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(75, 71)
        Me.Button19.TabIndex = 36
        Me.Button19.Text = "Aceptar"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'ComboBox3
        '
        Me.ComboBox3.Font = New System.Drawing.Font("Century Gothic", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {"0", "1", "2", "3", "5", "10", "15", "20", "25", "30", "35", "40", "45", "50", "60"})
        Me.ComboBox3.Location = New System.Drawing.Point(104, 75)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(400, 41)
        Me.ComboBox3.TabIndex = 35
        '
        'Button16
        '
        Me.Button16.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.Location = New System.Drawing.Point(419, 371)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(75, 71)
        Me.Button16.TabIndex = 46
        Me.Button16.Text = "Aceptar"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.Location = New System.Drawing.Point(522, 371)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(75, 71)
        Me.Button17.TabIndex = 47
        Me.Button17.Text = "Cancelar"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button69
        '
        Me.Button69.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button69.Location = New System.Drawing.Point(506, 154)
        Me.Button69.Name = "Button69"
        Me.Button69.Size = New System.Drawing.Size(75, 71)
        Me.Button69.TabIndex = 52
        Me.Button69.Text = "4 %"
        Me.Button69.UseVisualStyleBackColor = True
        '
        'Button64
        '
        Me.Button64.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button64.Location = New System.Drawing.Point(506, 256)
        Me.Button64.Name = "Button64"
        Me.Button64.Size = New System.Drawing.Size(75, 71)
        Me.Button64.TabIndex = 57
        Me.Button64.Text = "25 %"
        Me.Button64.UseVisualStyleBackColor = True
        '
        'PDesglobal2
        '
        Me.PDesglobal2.BackColor = System.Drawing.Color.LightBlue
        Me.PDesglobal2.Controls.Add(Me.Button71)
        Me.PDesglobal2.Controls.Add(Me.Label1)
        Me.PDesglobal2.Controls.Add(Me.Button64)
        Me.PDesglobal2.Controls.Add(Me.Button65)
        Me.PDesglobal2.Controls.Add(Me.Button66)
        Me.PDesglobal2.Controls.Add(Me.Button67)
        Me.PDesglobal2.Controls.Add(Me.Button68)
        Me.PDesglobal2.Controls.Add(Me.Button69)
        Me.PDesglobal2.Controls.Add(Me.Button70)
        Me.PDesglobal2.Controls.Add(Me.Button72)
        Me.PDesglobal2.Controls.Add(Me.Button73)
        Me.PDesglobal2.Controls.Add(Me.Button17)
        Me.PDesglobal2.Controls.Add(Me.Button16)
        Me.PDesglobal2.Controls.Add(Me.ComboBox2)
        Me.PDesglobal2.Location = New System.Drawing.Point(0, 0)
        Me.PDesglobal2.Name = "PDesglobal2"
        Me.PDesglobal2.Size = New System.Drawing.Size(604, 453)
        Me.PDesglobal2.TabIndex = 0
        '
        'PVOpciones
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(606, 454)
        Me.ControlBox = False
        Me.Controls.Add(Me.PDesglobal2)
        Me.Controls.Add(Me.PDesprod)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "PVOpciones"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Opciones"
        Me.PDesprod.ResumeLayout(False)
        Me.PDesprod.PerformLayout()
        Me.PDesglobal2.ResumeLayout(False)
        Me.PDesglobal2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button65 As System.Windows.Forms.Button
    Friend WithEvents Button66 As System.Windows.Forms.Button
    Friend WithEvents Button67 As System.Windows.Forms.Button
    Friend WithEvents Button68 As System.Windows.Forms.Button
    Friend WithEvents Button70 As System.Windows.Forms.Button
    Friend WithEvents Button71 As System.Windows.Forms.Button
    Friend WithEvents Button72 As System.Windows.Forms.Button
    Friend WithEvents Button73 As System.Windows.Forms.Button
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PDesprod As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button63 As System.Windows.Forms.Button
    Friend WithEvents Button62 As System.Windows.Forms.Button
    Friend WithEvents Button61 As System.Windows.Forms.Button
    Friend WithEvents Button60 As System.Windows.Forms.Button
    Friend WithEvents Button59 As System.Windows.Forms.Button
    Friend WithEvents Button58 As System.Windows.Forms.Button
    Friend WithEvents Button57 As System.Windows.Forms.Button
    Friend WithEvents Button56 As System.Windows.Forms.Button
    Friend WithEvents Button55 As System.Windows.Forms.Button
    Friend WithEvents Button54 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button69 As System.Windows.Forms.Button
    Friend WithEvents Button64 As System.Windows.Forms.Button
    Friend WithEvents PDesglobal2 As System.Windows.Forms.Panel
End Class
