<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FACT_TIMB_Y_CAN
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FACT_TIMB_Y_CAN))
        Me.dgv_facturas = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.VolverAEnviarAConsolaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoverFacturaDeConsolaDeTimbradoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btn_filtrar = New System.Windows.Forms.Button()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rb_Canceladas = New System.Windows.Forms.RadioButton()
        Me.rb_Timbradas = New System.Windows.Forms.RadioButton()
        Me.btn_Salir = New System.Windows.Forms.Button()
        Me.btn_PDF = New System.Windows.Forms.Button()
        Me.btn_XML = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.rb_canceladasError = New System.Windows.Forms.RadioButton()
        Me.rb_TimbradasError = New System.Windows.Forms.RadioButton()
        Me.lbl_Error = New System.Windows.Forms.Label()
        Me.rb_consola = New System.Windows.Forms.RadioButton()
        Me.btn_reporte_facturas = New System.Windows.Forms.Button()
        CType(Me.dgv_facturas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgv_facturas
        '
        Me.dgv_facturas.BackgroundColor = System.Drawing.Color.LightBlue
        Me.dgv_facturas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_facturas.ContextMenuStrip = Me.ContextMenuStrip1
        Me.dgv_facturas.Location = New System.Drawing.Point(-1, 139)
        Me.dgv_facturas.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dgv_facturas.Name = "dgv_facturas"
        Me.dgv_facturas.Size = New System.Drawing.Size(1051, 484)
        Me.dgv_facturas.TabIndex = 181
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VolverAEnviarAConsolaToolStripMenuItem, Me.RemoverFacturaDeConsolaDeTimbradoToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(297, 48)
        '
        'VolverAEnviarAConsolaToolStripMenuItem
        '
        Me.VolverAEnviarAConsolaToolStripMenuItem.Name = "VolverAEnviarAConsolaToolStripMenuItem"
        Me.VolverAEnviarAConsolaToolStripMenuItem.Size = New System.Drawing.Size(296, 22)
        Me.VolverAEnviarAConsolaToolStripMenuItem.Text = "Volver a Enviar a Consola"
        '
        'RemoverFacturaDeConsolaDeTimbradoToolStripMenuItem
        '
        Me.RemoverFacturaDeConsolaDeTimbradoToolStripMenuItem.Name = "RemoverFacturaDeConsolaDeTimbradoToolStripMenuItem"
        Me.RemoverFacturaDeConsolaDeTimbradoToolStripMenuItem.Size = New System.Drawing.Size(296, 22)
        Me.RemoverFacturaDeConsolaDeTimbradoToolStripMenuItem.Text = "Remover Factura de Consola de Timbrado"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.btn_filtrar)
        Me.GroupBox1.Controls.Add(Me.DateTimePicker2)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.DateTimePicker1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(551, 6)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.GroupBox1.Size = New System.Drawing.Size(482, 106)
        Me.GroupBox1.TabIndex = 180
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
        'rb_Canceladas
        '
        Me.rb_Canceladas.AutoSize = True
        Me.rb_Canceladas.Location = New System.Drawing.Point(14, 84)
        Me.rb_Canceladas.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.rb_Canceladas.Name = "rb_Canceladas"
        Me.rb_Canceladas.Size = New System.Drawing.Size(94, 20)
        Me.rb_Canceladas.TabIndex = 183
        Me.rb_Canceladas.Text = "Canceladas"
        Me.rb_Canceladas.UseVisualStyleBackColor = True
        '
        'rb_Timbradas
        '
        Me.rb_Timbradas.AutoSize = True
        Me.rb_Timbradas.Checked = True
        Me.rb_Timbradas.Location = New System.Drawing.Point(14, 56)
        Me.rb_Timbradas.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.rb_Timbradas.Name = "rb_Timbradas"
        Me.rb_Timbradas.Size = New System.Drawing.Size(82, 20)
        Me.rb_Timbradas.TabIndex = 182
        Me.rb_Timbradas.TabStop = True
        Me.rb_Timbradas.Text = "Timbradas"
        Me.rb_Timbradas.UseVisualStyleBackColor = True
        '
        'btn_Salir
        '
        Me.btn_Salir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btn_Salir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Salir.Image = CType(resources.GetObject("btn_Salir.Image"), System.Drawing.Image)
        Me.btn_Salir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Salir.Location = New System.Drawing.Point(782, 631)
        Me.btn_Salir.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btn_Salir.Name = "btn_Salir"
        Me.btn_Salir.Size = New System.Drawing.Size(210, 75)
        Me.btn_Salir.TabIndex = 186
        Me.btn_Salir.Text = "Salir"
        Me.btn_Salir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Salir.UseVisualStyleBackColor = True
        '
        'btn_PDF
        '
        Me.btn_PDF.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btn_PDF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_PDF.Image = CType(resources.GetObject("btn_PDF.Image"), System.Drawing.Image)
        Me.btn_PDF.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_PDF.Location = New System.Drawing.Point(566, 631)
        Me.btn_PDF.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btn_PDF.Name = "btn_PDF"
        Me.btn_PDF.Size = New System.Drawing.Size(210, 75)
        Me.btn_PDF.TabIndex = 185
        Me.btn_PDF.Text = "Impresion de " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Formato"
        Me.btn_PDF.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_PDF.UseVisualStyleBackColor = True
        '
        'btn_XML
        '
        Me.btn_XML.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btn_XML.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_XML.Image = CType(resources.GetObject("btn_XML.Image"), System.Drawing.Image)
        Me.btn_XML.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_XML.Location = New System.Drawing.Point(350, 631)
        Me.btn_XML.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btn_XML.Name = "btn_XML"
        Me.btn_XML.Size = New System.Drawing.Size(210, 75)
        Me.btn_XML.TabIndex = 184
        Me.btn_XML.Text = "Guardar Como " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Archivo XML"
        Me.btn_XML.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_XML.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(14, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(504, 37)
        Me.Label3.TabIndex = 187
        Me.Label3.Text = "En esta Lista se muestran las Facturas Timbradas o Canceladas segun la seleccion," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Nos permite gua" & _
            "rdar el xml o abrir el pdf para su impresion."
        '
        'rb_canceladasError
        '
        Me.rb_canceladasError.AutoSize = True
        Me.rb_canceladasError.Location = New System.Drawing.Point(161, 84)
        Me.rb_canceladasError.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.rb_canceladasError.Name = "rb_canceladasError"
        Me.rb_canceladasError.Size = New System.Drawing.Size(157, 20)
        Me.rb_canceladasError.TabIndex = 189
        Me.rb_canceladasError.Text = "Cancelaciones con Error"
        Me.rb_canceladasError.UseVisualStyleBackColor = True
        '
        'rb_TimbradasError
        '
        Me.rb_TimbradasError.AutoSize = True
        Me.rb_TimbradasError.Location = New System.Drawing.Point(161, 56)
        Me.rb_TimbradasError.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.rb_TimbradasError.Name = "rb_TimbradasError"
        Me.rb_TimbradasError.Size = New System.Drawing.Size(114, 20)
        Me.rb_TimbradasError.TabIndex = 188
        Me.rb_TimbradasError.Text = "Timbres con Error"
        Me.rb_TimbradasError.UseVisualStyleBackColor = True
        '
        'lbl_Error
        '
        Me.lbl_Error.BackColor = System.Drawing.Color.Green
        Me.lbl_Error.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Error.ForeColor = System.Drawing.Color.White
        Me.lbl_Error.Location = New System.Drawing.Point(-1, 116)
        Me.lbl_Error.Name = "lbl_Error"
        Me.lbl_Error.Size = New System.Drawing.Size(1051, 19)
        Me.lbl_Error.TabIndex = 190
        Me.lbl_Error.Text = "CLICK DERECHO EN LOS REGISTROS PARA MAS OPCIONES"
        Me.lbl_Error.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_Error.Visible = False
        '
        'rb_consola
        '
        Me.rb_consola.AutoSize = True
        Me.rb_consola.Location = New System.Drawing.Point(332, 56)
        Me.rb_consola.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.rb_consola.Name = "rb_consola"
        Me.rb_consola.Size = New System.Drawing.Size(136, 20)
        Me.rb_consola.TabIndex = 191
        Me.rb_consola.Text = "Facturas en Consola"
        Me.rb_consola.UseVisualStyleBackColor = True
        '
        'btn_reporte_facturas
        '
        Me.btn_reporte_facturas.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btn_reporte_facturas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_reporte_facturas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_reporte_facturas.Location = New System.Drawing.Point(134, 632)
        Me.btn_reporte_facturas.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btn_reporte_facturas.Name = "btn_reporte_facturas"
        Me.btn_reporte_facturas.Size = New System.Drawing.Size(210, 75)
        Me.btn_reporte_facturas.TabIndex = 193
        Me.btn_reporte_facturas.Text = "Reporte de Facturas Timbradas y Canceladas"
        Me.btn_reporte_facturas.UseVisualStyleBackColor = True
        '
        'FACT_TIMB_Y_CAN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1048, 720)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_reporte_facturas)
        Me.Controls.Add(Me.rb_consola)
        Me.Controls.Add(Me.lbl_Error)
        Me.Controls.Add(Me.rb_canceladasError)
        Me.Controls.Add(Me.rb_TimbradasError)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btn_Salir)
        Me.Controls.Add(Me.btn_PDF)
        Me.Controls.Add(Me.btn_XML)
        Me.Controls.Add(Me.rb_Canceladas)
        Me.Controls.Add(Me.rb_Timbradas)
        Me.Controls.Add(Me.dgv_facturas)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "FACT_TIMB_Y_CAN"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Facturas Timbradas y Canceladas"
        CType(Me.dgv_facturas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgv_facturas As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btn_filtrar As System.Windows.Forms.Button
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rb_Canceladas As System.Windows.Forms.RadioButton
    Friend WithEvents rb_Timbradas As System.Windows.Forms.RadioButton
    Friend WithEvents btn_Salir As System.Windows.Forms.Button
    Friend WithEvents btn_PDF As System.Windows.Forms.Button
    Friend WithEvents btn_XML As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents rb_canceladasError As System.Windows.Forms.RadioButton
    Friend WithEvents rb_TimbradasError As System.Windows.Forms.RadioButton
    Friend WithEvents lbl_Error As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents VolverAEnviarAConsolaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents rb_consola As System.Windows.Forms.RadioButton
    Friend WithEvents RemoverFacturaDeConsolaDeTimbradoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btn_reporte_facturas As System.Windows.Forms.Button
End Class
