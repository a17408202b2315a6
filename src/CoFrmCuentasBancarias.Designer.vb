<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CoFrmCuentasBancarias
    Inherits PrilaTor.FrmClaseDialogo

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.LblInformativo = New System.Windows.Forms.Label()
        Me.CntBuscaPor.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblTitulo
        '
        Me.LblTitulo.Text = "CUENTAS BANCARIAS"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Location = New System.Drawing.Point(27, 461)
        Me.CntBuscaPor.Visible = False
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Visible = False
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(10, 35)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid1.Size = New System.Drawing.Size(1007, 388)
        Me.Grid1.TabIndex = 9
        '
        'LblInformativo
        '
        Me.LblInformativo.AutoSize = True
        Me.LblInformativo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInformativo.Location = New System.Drawing.Point(12, 439)
        Me.LblInformativo.Name = "LblInformativo"
        Me.LblInformativo.Size = New System.Drawing.Size(470, 15)
        Me.LblInformativo.TabIndex = 10
        Me.LblInformativo.Text = "Doble clic sobre la cuenta para definir como cuenta de Pago por Default"
        '
        'CoFrmCuentasBancarias
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1024, 509)
        Me.Controls.Add(Me.LblInformativo)
        Me.Controls.Add(Me.Grid1)
        Me.Name = "CoFrmCuentasBancarias"
        Me.Text = "Cuentas Bancarias"
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.LblInformativo, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents LblInformativo As System.Windows.Forms.Label
End Class
