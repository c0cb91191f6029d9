<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Cancelacion_CFID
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Cancelacion_CFID))
        Me.btn_Abrir_Facturacion = New System.Windows.Forms.Button()
        Me.btn_MandarCancelar = New System.Windows.Forms.Button()
        Me.dgv_facturas = New System.Windows.Forms.DataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btn_filtrar = New System.Windows.Forms.Button()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btn_Salir = New System.Windows.Forms.Button()
        CType(Me.dgv_facturas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_Abrir_Facturacion
        '
        Me.btn_Abrir_Facturacion.Location = New System.Drawing.Point(562, 619)
        Me.btn_Abrir_Facturacion.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.btn_Abrir_Facturacion.Name = "btn_Abrir_Facturacion"
        Me.btn_Abrir_Facturacion.Size = New System.Drawing.Size(187, 73)
        Me.btn_Abrir_Facturacion.TabIndex = 179
        Me.btn_Abrir_Facturacion.Text = "Abrir Consola de Cancelacion"
        Me.btn_Abrir_Facturacion.UseVisualStyleBackColor = True
        '
        'btn_MandarCancelar
        '
        Me.btn_MandarCancelar.Location = New System.Drawing.Point(365, 619)
        Me.btn_MandarCancelar.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.btn_MandarCancelar.Name = "btn_MandarCancelar"
        Me.btn_MandarCancelar.Size = New System.Drawing.Size(187, 73)
        Me.btn_MandarCancelar.TabIndex = 178
        Me.btn_MandarCancelar.Text = "Enviar Facturas seleccionadas a consola para Cancelacion."
        Me.btn_MandarCancelar.UseVisualStyleBackColor = True
        '
        'dgv_facturas
        '
        Me.dgv_facturas.BackgroundColor = System.Drawing.Color.LightBlue
        Me.dgv_facturas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_facturas.Location = New System.Drawing.Point(-1, 130)
        Me.dgv_facturas.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dgv_facturas.Name = "dgv_facturas"
        Me.dgv_facturas.Size = New System.Drawing.Size(1051, 474)
        Me.dgv_facturas.TabIndex = 177
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.btn_filtrar)
        Me.GroupBox1.Controls.Add(Me.DateTimePicker2)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.DateTimePicker1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(551, 16)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.GroupBox1.Size = New System.Drawing.Size(482, 106)
        Me.GroupBox1.TabIndex = 176
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Rango de busqueda"
        '
        'btn_filtrar
        '
        Me.btn_filtrar.Location = New System.Drawing.Point(344, 42)
        Me.btn_filtrar.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.btn_filtrar.Name = "btn_filtrar"
        Me.btn_filtrar.Size = New System.Drawing.Size(92, 44)
        Me.btn_filtrar.TabIndex = 27
        Me.btn_filtrar.Text = "Filtrar"
        Me.btn_filtrar.UseVisualStyleBackColor = True
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.CustomFormat = "yyyy/MM/dd"
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker2.Location = New System.Drawing.Point(50, 68)
        Me.DateTimePicker2.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(271, 21)
        Me.DateTimePicker2.TabIndex = 25
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 78)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(18, 16)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "A:"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "yyyy/MM/dd"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(50, 28)
        Me.DateTimePicker1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(271, 21)
        Me.DateTimePicker1.TabIndex = 23
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 16)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "DE:"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(14, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(504, 106)
        Me.Label3.TabIndex = 180
        Me.Label3.Text = "En la lista se muestran las facturas que se encuentran actualmente timbradas." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Estas pueden mandarse cancelar a l" & _
            "a consola."
        '
        'btn_Salir
        '
        Me.btn_Salir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btn_Salir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Salir.Image = CType(resources.GetObject("btn_Salir.Image"), System.Drawing.Image)
        Me.btn_Salir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Salir.Location = New System.Drawing.Point(755, 619)
        Me.btn_Salir.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btn_Salir.Name = "btn_Salir"
        Me.btn_Salir.Size = New System.Drawing.Size(210, 75)
        Me.btn_Salir.TabIndex = 187
        Me.btn_Salir.Text = "Salir"
        Me.btn_Salir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Salir.UseVisualStyleBackColor = True
        '
        'Cancelacion_CFID
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.PapayaWhip
        Me.ClientSize = New System.Drawing.Size(1014, 706)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_Salir)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btn_Abrir_Facturacion)
        Me.Controls.Add(Me.btn_MandarCancelar)
        Me.Controls.Add(Me.dgv_facturas)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "Cancelacion_CFID"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cancelaciones De Timbrados"
        CType(Me.dgv_facturas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_Abrir_Facturacion As System.Windows.Forms.Button
    Friend WithEvents btn_MandarCancelar As System.Windows.Forms.Button
    Friend WithEvents dgv_facturas As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btn_filtrar As System.Windows.Forms.Button
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btn_Salir As System.Windows.Forms.Button
End Class
