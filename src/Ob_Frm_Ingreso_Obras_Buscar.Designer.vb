<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ob_Frm_Ingreso_Obras_Buscar
    Inherits FrmClaseBuscar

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
        Me.GridView1 = New System.Windows.Forms.DataGridView()
        Me.txtTipoBusca = New System.Windows.Forms.TextBox()
        Me.CntBuscaPor.SuspendLayout()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(988, 452)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(5, 5)
        Me.LblTitulo.Size = New System.Drawing.Size(1034, 23)
        Me.LblTitulo.Text = "BUSCAR OBRA"
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(911, 454)
        '
        'GridView1
        '
        Me.GridView1.AllowUserToAddRows = False
        Me.GridView1.AllowUserToDeleteRows = False
        Me.GridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridView1.Location = New System.Drawing.Point(20, 35)
        Me.GridView1.Name = "GridView1"
        Me.GridView1.ReadOnly = True
        Me.GridView1.Size = New System.Drawing.Size(1039, 402)
        Me.GridView1.TabIndex = 9
        '
        'txtTipoBusca
        '
        Me.txtTipoBusca.Location = New System.Drawing.Point(532, 478)
        Me.txtTipoBusca.Name = "txtTipoBusca"
        Me.txtTipoBusca.Size = New System.Drawing.Size(100, 20)
        Me.txtTipoBusca.TabIndex = 10
        Me.txtTipoBusca.Text = "0"
        Me.txtTipoBusca.Visible = False
        '
        'Ob_Frm_Ingreso_Obras_Buscar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1071, 523)
        Me.Controls.Add(Me.txtTipoBusca)
        Me.Controls.Add(Me.GridView1)
        Me.Name = "Ob_Frm_Ingreso_Obras_Buscar"
        Me.Text = "Buscar - [FrmClaseBuscar]"
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.GridView1, 0)
        Me.Controls.SetChildIndex(Me.txtTipoBusca, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GridView1 As DataGridView
    Friend WithEvents txtTipoBusca As TextBox
End Class
