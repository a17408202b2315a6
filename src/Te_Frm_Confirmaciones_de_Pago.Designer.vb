<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Te_Frm_Confirmaciones_de_Pago
    Inherits PrilaTor.FrmClaseBuscar

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.CmbCuentas = New System.Windows.Forms.ComboBox()
        Me.ChkCuentas = New System.Windows.Forms.CheckBox()
        Me.CntBuscaPor.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(887, 473)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(975, 23)
        Me.LblTitulo.Text = "CONFIRMACIONES DE PAGO"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Location = New System.Drawing.Point(12, 486)
        Me.CntBuscaPor.Size = New System.Drawing.Size(398, 47)
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(803, 473)
        Me.CmdAceptar.Size = New System.Drawing.Size(80, 57)
        Me.CmdAceptar.Text = "Ver Detalle"
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(21, 53)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.Size = New System.Drawing.Size(937, 414)
        Me.Grid1.TabIndex = 9
        '
        'CmbCuentas
        '
        Me.CmbCuentas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmbCuentas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCuentas.Enabled = False
        Me.CmbCuentas.FormattingEnabled = True
        Me.CmbCuentas.Location = New System.Drawing.Point(148, 28)
        Me.CmbCuentas.Name = "CmbCuentas"
        Me.CmbCuentas.Size = New System.Drawing.Size(809, 21)
        Me.CmbCuentas.TabIndex = 10
        '
        'ChkCuentas
        '
        Me.ChkCuentas.AutoSize = True
        Me.ChkCuentas.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkCuentas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkCuentas.Location = New System.Drawing.Point(21, 30)
        Me.ChkCuentas.Name = "ChkCuentas"
        Me.ChkCuentas.Size = New System.Drawing.Size(124, 17)
        Me.ChkCuentas.TabIndex = 11
        Me.ChkCuentas.Text = "Filtrar por Cuenta"
        Me.ChkCuentas.UseVisualStyleBackColor = True
        '
        'Te_Frm_Confirmaciones_de_Pago
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(980, 535)
        Me.Controls.Add(Me.ChkCuentas)
        Me.Controls.Add(Me.CmbCuentas)
        Me.Controls.Add(Me.Grid1)
        Me.Name = "Te_Frm_Confirmaciones_de_Pago"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.CmbCuentas, 0)
        Me.Controls.SetChildIndex(Me.ChkCuentas, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Grid1 As DataGridView
    Friend WithEvents CmbCuentas As ComboBox
    Friend WithEvents ChkCuentas As CheckBox
End Class
