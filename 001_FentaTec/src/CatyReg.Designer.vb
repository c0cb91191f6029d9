''' <summary>
''' Units of measure, tax rates and regions (MODcatyReg). Selecting a row fills its ID and name boxes.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CatyReg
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
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.LabelT1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.ListView2 = New System.Windows.Forms.ListView()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.LabelT2 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.ListView3 = New System.Windows.Forms.ListView()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.LabelT3 = New System.Windows.Forms.Label()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.ListView4 = New System.Windows.Forms.ListView()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.LabelT1)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Controls.Add(Me.TextBox2)
        Me.Panel2.Controls.Add(Me.TextBox3)
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Location = New System.Drawing.Point(10, 10)
        Me.Panel2.Size = New System.Drawing.Size(250, 115)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.TabIndex = 0
        '
        'LabelT1
        '
        Me.LabelT1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelT1.AutoSize = True
        Me.LabelT1.Location = New System.Drawing.Point(5, 5)
        Me.LabelT1.Name = "LabelT1"
        Me.LabelT1.TabIndex = 0
        Me.LabelT1.Text = "Medidas"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(5, 28)
        Me.Button1.Size = New System.Drawing.Size(76, 28)
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Name = "Button1"
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Agregar"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(85, 28)
        Me.Button2.Size = New System.Drawing.Size(76, 28)
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Name = "Button2"
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Editar"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(165, 28)
        Me.Button3.Size = New System.Drawing.Size(76, 28)
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Name = "Button3"
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "Eliminar"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(5, 62)
        Me.TextBox2.Size = New System.Drawing.Size(45, 20)
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.TabIndex = 4
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(55, 62)
        Me.TextBox3.Size = New System.Drawing.Size(186, 20)
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.TabIndex = 5
        '
        'ListView2
        '
        Me.ListView2.FullRowSelect = True
        Me.ListView2.HideSelection = False
        Me.ListView2.MultiSelect = False
        Me.ListView2.UseCompatibleStateImageBehavior = False
        Me.ListView2.View = System.Windows.Forms.View.Details
        Me.ListView2.Location = New System.Drawing.Point(10, 130)
        Me.ListView2.Size = New System.Drawing.Size(250, 400)
        Me.ListView2.Name = "ListView2"
        Me.ListView2.TabIndex = 1
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.LabelT2)
        Me.Panel3.Controls.Add(Me.Button4)
        Me.Panel3.Controls.Add(Me.Button5)
        Me.Panel3.Controls.Add(Me.Button6)
        Me.Panel3.Controls.Add(Me.TextBox4)
        Me.Panel3.Controls.Add(Me.TextBox5)
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Location = New System.Drawing.Point(270, 10)
        Me.Panel3.Size = New System.Drawing.Size(250, 115)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.TabIndex = 2
        '
        'LabelT2
        '
        Me.LabelT2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelT2.AutoSize = True
        Me.LabelT2.Location = New System.Drawing.Point(5, 5)
        Me.LabelT2.Name = "LabelT2"
        Me.LabelT2.TabIndex = 0
        Me.LabelT2.Text = "Impuestos"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(5, 28)
        Me.Button4.Size = New System.Drawing.Size(76, 28)
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.Name = "Button4"
        Me.Button4.TabIndex = 1
        Me.Button4.Text = "Agregar"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(85, 28)
        Me.Button5.Size = New System.Drawing.Size(76, 28)
        Me.Button5.UseVisualStyleBackColor = True
        Me.Button5.Name = "Button5"
        Me.Button5.TabIndex = 2
        Me.Button5.Text = "Editar"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(165, 28)
        Me.Button6.Size = New System.Drawing.Size(76, 28)
        Me.Button6.UseVisualStyleBackColor = True
        Me.Button6.Name = "Button6"
        Me.Button6.TabIndex = 3
        Me.Button6.Text = "Eliminar"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(5, 62)
        Me.TextBox4.Size = New System.Drawing.Size(45, 20)
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.TabIndex = 4
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(55, 62)
        Me.TextBox5.Size = New System.Drawing.Size(186, 20)
        Me.TextBox5.ReadOnly = True
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.TabIndex = 5
        '
        'ListView3
        '
        Me.ListView3.FullRowSelect = True
        Me.ListView3.HideSelection = False
        Me.ListView3.MultiSelect = False
        Me.ListView3.UseCompatibleStateImageBehavior = False
        Me.ListView3.View = System.Windows.Forms.View.Details
        Me.ListView3.Location = New System.Drawing.Point(270, 130)
        Me.ListView3.Size = New System.Drawing.Size(250, 400)
        Me.ListView3.Name = "ListView3"
        Me.ListView3.TabIndex = 3
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.LabelT3)
        Me.Panel4.Controls.Add(Me.Button7)
        Me.Panel4.Controls.Add(Me.Button8)
        Me.Panel4.Controls.Add(Me.Button9)
        Me.Panel4.Controls.Add(Me.TextBox6)
        Me.Panel4.Controls.Add(Me.TextBox7)
        Me.Panel4.Controls.Add(Me.RadioButton1)
        Me.Panel4.Controls.Add(Me.RadioButton2)
        Me.Panel4.Controls.Add(Me.RadioButton3)
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Location = New System.Drawing.Point(530, 10)
        Me.Panel4.Size = New System.Drawing.Size(250, 115)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.TabIndex = 4
        '
        'LabelT3
        '
        Me.LabelT3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelT3.AutoSize = True
        Me.LabelT3.Location = New System.Drawing.Point(5, 5)
        Me.LabelT3.Name = "LabelT3"
        Me.LabelT3.TabIndex = 0
        Me.LabelT3.Text = "Regiones"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(5, 28)
        Me.Button7.Size = New System.Drawing.Size(76, 28)
        Me.Button7.UseVisualStyleBackColor = True
        Me.Button7.Name = "Button7"
        Me.Button7.TabIndex = 1
        Me.Button7.Text = "Agregar"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(85, 28)
        Me.Button8.Size = New System.Drawing.Size(76, 28)
        Me.Button8.UseVisualStyleBackColor = True
        Me.Button8.Name = "Button8"
        Me.Button8.TabIndex = 2
        Me.Button8.Text = "Editar"
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(165, 28)
        Me.Button9.Size = New System.Drawing.Size(76, 28)
        Me.Button9.UseVisualStyleBackColor = True
        Me.Button9.Name = "Button9"
        Me.Button9.TabIndex = 3
        Me.Button9.Text = "Eliminar"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(5, 62)
        Me.TextBox6.Size = New System.Drawing.Size(45, 20)
        Me.TextBox6.ReadOnly = True
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.TabIndex = 4
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(55, 62)
        Me.TextBox7.Size = New System.Drawing.Size(186, 20)
        Me.TextBox7.ReadOnly = True
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.TabIndex = 5
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(5, 88)
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Size = New System.Drawing.Size(85, 17)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.TabIndex = 6
        Me.RadioButton1.Text = "Ciudades"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(95, 88)
        Me.RadioButton2.Size = New System.Drawing.Size(75, 17)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.TabIndex = 7
        Me.RadioButton2.Text = "Estados"
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(175, 88)
        Me.RadioButton3.Size = New System.Drawing.Size(70, 17)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.TabIndex = 8
        Me.RadioButton3.Text = "Países"
        '
        'ListView4
        '
        Me.ListView4.FullRowSelect = True
        Me.ListView4.HideSelection = False
        Me.ListView4.MultiSelect = False
        Me.ListView4.UseCompatibleStateImageBehavior = False
        Me.ListView4.View = System.Windows.Forms.View.Details
        Me.ListView4.Location = New System.Drawing.Point(530, 130)
        Me.ListView4.Size = New System.Drawing.Size(250, 400)
        Me.ListView4.Name = "ListView4"
        Me.ListView4.TabIndex = 5
        '
        'CatyReg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(790, 540)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.ListView2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.ListView3)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.ListView4)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Name = "CatyReg"
        Me.Text = "Medidas, Impuestos y Regiones"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents LabelT1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents LabelT2 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents ListView3 As System.Windows.Forms.ListView
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents LabelT3 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents ListView4 As System.Windows.Forms.ListView
End Class
