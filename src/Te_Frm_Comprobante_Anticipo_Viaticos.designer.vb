<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Te_Frm_Comprobante_Anticipo_Viaticos
    Inherits PrilaTor.FrmClaseBuscar

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.Grid2 = New System.Windows.Forms.DataGridView()
        Me.cuenta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.debe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.haber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ctacorriente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TxtDebe = New System.Windows.Forms.TextBox()
        Me.TxtHaber = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtDescripcion = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ChkRemplazar = New System.Windows.Forms.CheckBox()
        Me.TxtRemplazar = New System.Windows.Forms.TextBox()
        Me.LblRemplazar = New System.Windows.Forms.Label()
        Me.ChkVerGenerados = New System.Windows.Forms.CheckBox()
        Me.CntBuscaPor.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(902, 463)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(7, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(976, 23)
        Me.LblTitulo.Text = "COMPROBANTE DE PAGO - ANTICIPO DE VIÁTICOS "
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Location = New System.Drawing.Point(12, 291)
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Enabled = False
        Me.CmdAceptar.Location = New System.Drawing.Point(825, 463)
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(20, 43)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.Size = New System.Drawing.Size(961, 249)
        Me.Grid1.TabIndex = 9
        '
        'Grid2
        '
        Me.Grid2.AllowUserToAddRows = False
        Me.Grid2.AllowUserToDeleteRows = False
        Me.Grid2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cuenta, Me.nombre, Me.debe, Me.haber, Me.ctacorriente})
        Me.Grid2.Location = New System.Drawing.Point(12, 341)
        Me.Grid2.Name = "Grid2"
        Me.Grid2.ReadOnly = True
        Me.Grid2.Size = New System.Drawing.Size(961, 95)
        Me.Grid2.TabIndex = 10
        '
        'cuenta
        '
        Me.cuenta.HeaderText = "CUENTA"
        Me.cuenta.Name = "cuenta"
        Me.cuenta.ReadOnly = True
        Me.cuenta.Width = 250
        '
        'nombre
        '
        Me.nombre.HeaderText = "NOMBRE"
        Me.nombre.Name = "nombre"
        Me.nombre.ReadOnly = True
        Me.nombre.Width = 350
        '
        'debe
        '
        Me.debe.HeaderText = "DEBE"
        Me.debe.Name = "debe"
        Me.debe.ReadOnly = True
        '
        'haber
        '
        Me.haber.HeaderText = "HABER"
        Me.haber.Name = "haber"
        Me.haber.ReadOnly = True
        '
        'ctacorriente
        '
        Me.ctacorriente.HeaderText = "CTA. CTE."
        Me.ctacorriente.Name = "ctacorriente"
        Me.ctacorriente.ReadOnly = True
        Me.ctacorriente.Width = 90
        '
        'TxtDebe
        '
        Me.TxtDebe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDebe.Location = New System.Drawing.Point(644, 437)
        Me.TxtDebe.Name = "TxtDebe"
        Me.TxtDebe.ReadOnly = True
        Me.TxtDebe.Size = New System.Drawing.Size(95, 20)
        Me.TxtDebe.TabIndex = 11
        Me.TxtDebe.Text = "0.00"
        Me.TxtDebe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtHaber
        '
        Me.TxtHaber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtHaber.Location = New System.Drawing.Point(745, 437)
        Me.TxtHaber.Name = "TxtHaber"
        Me.TxtHaber.ReadOnly = True
        Me.TxtHaber.Size = New System.Drawing.Size(95, 20)
        Me.TxtHaber.TabIndex = 12
        Me.TxtHaber.Text = "0.00"
        Me.TxtHaber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(572, 440)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "TOTALES:"
        '
        'TxtDescripcion
        '
        Me.TxtDescripcion.Location = New System.Drawing.Point(104, 442)
        Me.TxtDescripcion.Multiline = True
        Me.TxtDescripcion.Name = "TxtDescripcion"
        Me.TxtDescripcion.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtDescripcion.Size = New System.Drawing.Size(462, 78)
        Me.TxtDescripcion.TabIndex = 14
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 444)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 34)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "DESCRIPCION PARA CPBTE:"
        '
        'ChkRemplazar
        '
        Me.ChkRemplazar.AutoSize = True
        Me.ChkRemplazar.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkRemplazar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkRemplazar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkRemplazar.Location = New System.Drawing.Point(595, 503)
        Me.ChkRemplazar.Name = "ChkRemplazar"
        Me.ChkRemplazar.Size = New System.Drawing.Size(129, 17)
        Me.ChkRemplazar.TabIndex = 16
        Me.ChkRemplazar.Text = "Reemplazar Cpbte"
        Me.ChkRemplazar.UseVisualStyleBackColor = True
        '
        'TxtRemplazar
        '
        Me.TxtRemplazar.Enabled = False
        Me.TxtRemplazar.Location = New System.Drawing.Point(754, 500)
        Me.TxtRemplazar.Name = "TxtRemplazar"
        Me.TxtRemplazar.Size = New System.Drawing.Size(60, 20)
        Me.TxtRemplazar.TabIndex = 17
        Me.TxtRemplazar.Text = "0"
        '
        'LblRemplazar
        '
        Me.LblRemplazar.AutoSize = True
        Me.LblRemplazar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRemplazar.Location = New System.Drawing.Point(725, 503)
        Me.LblRemplazar.Name = "LblRemplazar"
        Me.LblRemplazar.Size = New System.Drawing.Size(27, 13)
        Me.LblRemplazar.TabIndex = 18
        Me.LblRemplazar.Text = "CP-"
        '
        'ChkVerGenerados
        '
        Me.ChkVerGenerados.AutoSize = True
        Me.ChkVerGenerados.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkVerGenerados.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkVerGenerados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkVerGenerados.Location = New System.Drawing.Point(863, 13)
        Me.ChkVerGenerados.Name = "ChkVerGenerados"
        Me.ChkVerGenerados.Size = New System.Drawing.Size(110, 17)
        Me.ChkVerGenerados.TabIndex = 19
        Me.ChkVerGenerados.Text = "Ver Generados"
        Me.ChkVerGenerados.UseVisualStyleBackColor = True
        '
        'Te_Frm_Comprobante_Anticipo_Viaticos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(985, 532)
        Me.Controls.Add(Me.ChkVerGenerados)
        Me.Controls.Add(Me.LblRemplazar)
        Me.Controls.Add(Me.TxtRemplazar)
        Me.Controls.Add(Me.ChkRemplazar)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtDescripcion)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtHaber)
        Me.Controls.Add(Me.TxtDebe)
        Me.Controls.Add(Me.Grid2)
        Me.Controls.Add(Me.Grid1)
        Me.Name = "Te_Frm_Comprobante_Anticipo_Viaticos"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.Grid2, 0)
        Me.Controls.SetChildIndex(Me.TxtDebe, 0)
        Me.Controls.SetChildIndex(Me.TxtHaber, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.TxtDescripcion, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.ChkRemplazar, 0)
        Me.Controls.SetChildIndex(Me.TxtRemplazar, 0)
        Me.Controls.SetChildIndex(Me.LblRemplazar, 0)
        Me.Controls.SetChildIndex(Me.ChkVerGenerados, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Grid1 As DataGridView
    Friend WithEvents Grid2 As DataGridView
    Friend WithEvents cuenta As DataGridViewTextBoxColumn
    Friend WithEvents nombre As DataGridViewTextBoxColumn
    Friend WithEvents debe As DataGridViewTextBoxColumn
    Friend WithEvents haber As DataGridViewTextBoxColumn
    Friend WithEvents ctacorriente As DataGridViewTextBoxColumn
    Friend WithEvents TxtDebe As TextBox
    Friend WithEvents TxtHaber As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents TxtDescripcion As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents ChkRemplazar As CheckBox
    Friend WithEvents TxtRemplazar As TextBox
    Friend WithEvents LblRemplazar As Label
    Friend WithEvents ChkVerGenerados As CheckBox
End Class
