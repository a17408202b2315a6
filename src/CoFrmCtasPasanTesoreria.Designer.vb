<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CoFrmCtasPasanTesoreria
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
        Me.CntBuscaPor.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(941, 444)
        '
        'LblTitulo
        '
        Me.LblTitulo.Text = "CUENTAS QUE PASAN A TESORERÍA"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Location = New System.Drawing.Point(15, 457)
        Me.CntBuscaPor.Size = New System.Drawing.Size(287, 44)
        Me.TxtBuscaPor.Text = "2.1.3."
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(864, 444)
        Me.CmdAceptar.Visible = False
        '
        'ChkBuscaPor
        '
        Me.ChkBuscaPor.Checked = True
        Me.ChkBuscaPor.CheckState = System.Windows.Forms.CheckState.Checked
        '
        'ChkLimite50
        '
        Me.ChkLimite50.Visible = False
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(15, 54)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.Size = New System.Drawing.Size(997, 384)
        Me.Grid1.TabIndex = 10
        '
        'CoFrmCtasPasanTesoreria
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1024, 509)
        Me.Controls.Add(Me.Grid1)
        Me.Name = "CoFrmCtasPasanTesoreria"
        Me.Text = "Dialogo - [FrmClaseDialogo]"
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
End Class
