<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CoFrmEstructuraCtaContable
    Inherits PrilaTor.FrmClase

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
        Me.ChkExistenDatos = New System.Windows.Forms.CheckBox()
        Me.PnlControles.SuspendLayout()
        Me.PnlNavegacion.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(523, 442)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(9, 4)
        Me.LblTitulo.Size = New System.Drawing.Size(598, 23)
        Me.LblTitulo.Text = "ESTRUCTURA CUENTA CONTABLE "
        '
        'CmdImprimir
        '
        Me.CmdImprimir.Visible = False
        '
        'CmdBuscar
        '
        Me.CmdBuscar.Visible = False
        '
        'PnlControles
        '
        Me.PnlControles.Location = New System.Drawing.Point(14, 435)
        Me.PnlControles.Size = New System.Drawing.Size(167, 64)
        '
        'LblEstado
        '
        Me.LblEstado.Location = New System.Drawing.Point(864, 0)
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Grid1.Location = New System.Drawing.Point(17, 46)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ShowEditingIcon = False
        Me.Grid1.Size = New System.Drawing.Size(571, 374)
        Me.Grid1.TabIndex = 4
        '
        'ChkExistenDatos
        '
        Me.ChkExistenDatos.AutoSize = True
        Me.ChkExistenDatos.Location = New System.Drawing.Point(507, 23)
        Me.ChkExistenDatos.Name = "ChkExistenDatos"
        Me.ChkExistenDatos.Size = New System.Drawing.Size(81, 17)
        Me.ChkExistenDatos.TabIndex = 5
        Me.ChkExistenDatos.Text = "CheckBox1"
        Me.ChkExistenDatos.UseVisualStyleBackColor = True
        Me.ChkExistenDatos.Visible = False
        '
        'CoFrmEstructuraCtaContable
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(617, 504)
        Me.Controls.Add(Me.ChkExistenDatos)
        Me.Controls.Add(Me.Grid1)
        Me.Name = "CoFrmEstructuraCtaContable"
        Me.Text = "Estructura Cuenta Contable"
        Me.Controls.SetChildIndex(Me.LblEstado, 0)
        Me.Controls.SetChildIndex(Me.PnlNavegacion, 0)
        Me.Controls.SetChildIndex(Me.PnlControles, 0)
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.ChkExistenDatos, 0)
        Me.PnlControles.ResumeLayout(False)
        Me.PnlControles.PerformLayout()
        Me.PnlNavegacion.ResumeLayout(False)
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents ChkExistenDatos As System.Windows.Forms.CheckBox
End Class
