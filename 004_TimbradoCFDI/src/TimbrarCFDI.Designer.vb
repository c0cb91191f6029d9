<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TimbrarCFDI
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
        Me.dgv_facturas = New System.Windows.Forms.DataGridView()
        Me.btn_Sel_Todas = New System.Windows.Forms.Button()
        Me.lbl_totales = New System.Windows.Forms.Label()
        Me.lbl_fallidos = New System.Windows.Forms.Label()
        Me.lbl_correctos = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gpo_estatus = New System.Windows.Forms.GroupBox()
        Me.chk_guardarQR = New System.Windows.Forms.CheckBox()
        Me.chk_GenerarPDFInvoice = New System.Windows.Forms.CheckBox()
        Me.chk_produccion = New System.Windows.Forms.CheckBox()
        Me.btn_salir = New System.Windows.Forms.Button()
        Me.txt_mensajes = New System.Windows.Forms.TextBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.btn_timbrar = New System.Windows.Forms.Button()
        CType(Me.dgv_facturas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gpo_estatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgv_facturas
        '
        Me.dgv_facturas.BackgroundColor = System.Drawing.Color.LightBlue
        Me.dgv_facturas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_facturas.Dock = System.Windows.Forms.DockStyle.Top
        Me.dgv_facturas.Location = New System.Drawing.Point(0, 0)
        Me.dgv_facturas.Name = "dgv_facturas"
        Me.dgv_facturas.Size = New System.Drawing.Size(958, 361)
        Me.dgv_facturas.TabIndex = 172
        '
        'btn_Sel_Todas
        '
        Me.btn_Sel_Todas.Location = New System.Drawing.Point(0, 373)
        Me.btn_Sel_Todas.Name = "btn_Sel_Todas"
        Me.btn_Sel_Todas.Size = New System.Drawing.Size(154, 25)
        Me.btn_Sel_Todas.TabIndex = 173
        Me.btn_Sel_Todas.Text = "Seleccionar Todas"
        Me.btn_Sel_Todas.UseVisualStyleBackColor = True
        '
        'lbl_totales
        '
        Me.lbl_totales.AutoSize = True
        Me.lbl_totales.Location = New System.Drawing.Point(763, 439)
        Me.lbl_totales.Name = "lbl_totales"
        Me.lbl_totales.Size = New System.Drawing.Size(13, 13)
        Me.lbl_totales.TabIndex = 192
        Me.lbl_totales.Text = "0"
        '
        'lbl_fallidos
        '
        Me.lbl_fallidos.AutoSize = True
        Me.lbl_fallidos.Location = New System.Drawing.Point(763, 422)
        Me.lbl_fallidos.Name = "lbl_fallidos"
        Me.lbl_fallidos.Size = New System.Drawing.Size(13, 13)
        Me.lbl_fallidos.TabIndex = 191
        Me.lbl_fallidos.Text = "0"
        '
        'lbl_correctos
        '
        Me.lbl_correctos.AutoSize = True
        Me.lbl_correctos.Location = New System.Drawing.Point(763, 405)
        Me.lbl_correctos.Name = "lbl_correctos"
        Me.lbl_correctos.Size = New System.Drawing.Size(13, 13)
        Me.lbl_correctos.TabIndex = 190
        Me.lbl_correctos.Text = "0"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(701, 439)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 13)
        Me.Label3.TabIndex = 189
        Me.Label3.Text = "Totales:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(701, 422)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 13)
        Me.Label2.TabIndex = 188
        Me.Label2.Text = "Fallidos:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(691, 405)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 13)
        Me.Label1.TabIndex = 187
        Me.Label1.Text = "Correctos:"
        '
        'gpo_estatus
        '
        Me.gpo_estatus.Controls.Add(Me.chk_guardarQR)
        Me.gpo_estatus.Controls.Add(Me.chk_GenerarPDFInvoice)
        Me.gpo_estatus.Controls.Add(Me.chk_produccion)
        Me.gpo_estatus.Enabled = False
        Me.gpo_estatus.Location = New System.Drawing.Point(688, 455)
        Me.gpo_estatus.Name = "gpo_estatus"
        Me.gpo_estatus.Size = New System.Drawing.Size(154, 87)
        Me.gpo_estatus.TabIndex = 186
        Me.gpo_estatus.TabStop = False
        Me.gpo_estatus.Text = "Estatus General"
        '
        'chk_guardarQR
        '
        Me.chk_guardarQR.AutoSize = True
        Me.chk_guardarQR.Location = New System.Drawing.Point(6, 60)
        Me.chk_guardarQR.Name = "chk_guardarQR"
        Me.chk_guardarQR.Size = New System.Drawing.Size(144, 17)
        Me.chk_guardarQR.TabIndex = 2
        Me.chk_guardarQR.Text = "Guardar QR en directorio"
        Me.chk_guardarQR.UseVisualStyleBackColor = True
        '
        'chk_GenerarPDFInvoice
        '
        Me.chk_GenerarPDFInvoice.AutoSize = True
        Me.chk_GenerarPDFInvoice.Location = New System.Drawing.Point(6, 39)
        Me.chk_GenerarPDFInvoice.Name = "chk_GenerarPDFInvoice"
        Me.chk_GenerarPDFInvoice.Size = New System.Drawing.Size(126, 17)
        Me.chk_GenerarPDFInvoice.TabIndex = 1
        Me.chk_GenerarPDFInvoice.Text = "Generar PDF Invoice"
        Me.chk_GenerarPDFInvoice.UseVisualStyleBackColor = True
        '
        'chk_produccion
        '
        Me.chk_produccion.AutoSize = True
        Me.chk_produccion.Location = New System.Drawing.Point(6, 18)
        Me.chk_produccion.Name = "chk_produccion"
        Me.chk_produccion.Size = New System.Drawing.Size(80, 17)
        Me.chk_produccion.TabIndex = 0
        Me.chk_produccion.Text = "Produccion"
        Me.chk_produccion.UseVisualStyleBackColor = True
        '
        'btn_salir
        '
        Me.btn_salir.BackColor = System.Drawing.Color.LightBlue
        Me.btn_salir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_salir.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_salir.ForeColor = System.Drawing.Color.Black
        Me.btn_salir.Location = New System.Drawing.Point(848, 455)
        Me.btn_salir.Name = "btn_salir"
        Me.btn_salir.Size = New System.Drawing.Size(105, 85)
        Me.btn_salir.TabIndex = 185
        Me.btn_salir.Text = "Salir"
        Me.btn_salir.UseVisualStyleBackColor = False
        '
        'txt_mensajes
        '
        Me.txt_mensajes.Location = New System.Drawing.Point(0, 402)
        Me.txt_mensajes.Multiline = True
        Me.txt_mensajes.Name = "txt_mensajes"
        Me.txt_mensajes.ReadOnly = True
        Me.txt_mensajes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_mensajes.Size = New System.Drawing.Size(683, 138)
        Me.txt_mensajes.TabIndex = 184
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgressBar1.Location = New System.Drawing.Point(0, 544)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(958, 23)
        Me.ProgressBar1.TabIndex = 183
        '
        'btn_timbrar
        '
        Me.btn_timbrar.BackColor = System.Drawing.Color.LightBlue
        Me.btn_timbrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_timbrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_timbrar.ForeColor = System.Drawing.Color.Black
        Me.btn_timbrar.Location = New System.Drawing.Point(848, 365)
        Me.btn_timbrar.Name = "btn_timbrar"
        Me.btn_timbrar.Size = New System.Drawing.Size(105, 85)
        Me.btn_timbrar.TabIndex = 193
        Me.btn_timbrar.Text = "Timbrar"
        Me.btn_timbrar.UseVisualStyleBackColor = False
        '
        'TimbrarCFDI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(958, 567)
        Me.Controls.Add(Me.btn_timbrar)
        Me.Controls.Add(Me.lbl_totales)
        Me.Controls.Add(Me.lbl_fallidos)
        Me.Controls.Add(Me.lbl_correctos)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.gpo_estatus)
        Me.Controls.Add(Me.btn_salir)
        Me.Controls.Add(Me.txt_mensajes)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.btn_Sel_Todas)
        Me.Controls.Add(Me.dgv_facturas)
        Me.Name = "TimbrarCFDI"
        Me.Text = "Seleccion de Facturas a Timbrar"
        CType(Me.dgv_facturas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gpo_estatus.ResumeLayout(False)
        Me.gpo_estatus.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgv_facturas As System.Windows.Forms.DataGridView
    Friend WithEvents btn_Sel_Todas As System.Windows.Forms.Button
    Friend WithEvents lbl_totales As System.Windows.Forms.Label
    Friend WithEvents lbl_fallidos As System.Windows.Forms.Label
    Friend WithEvents lbl_correctos As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents gpo_estatus As System.Windows.Forms.GroupBox
    Friend WithEvents chk_guardarQR As System.Windows.Forms.CheckBox
    Friend WithEvents chk_GenerarPDFInvoice As System.Windows.Forms.CheckBox
    Friend WithEvents chk_produccion As System.Windows.Forms.CheckBox
    Friend WithEvents btn_salir As System.Windows.Forms.Button
    Friend WithEvents txt_mensajes As System.Windows.Forms.TextBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents btn_timbrar As System.Windows.Forms.Button

End Class
