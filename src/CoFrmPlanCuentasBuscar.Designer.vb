<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CoFrmPlanCuentasBuscar
    Inherits PrilaTor.FrmClaseDialogo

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
        Me.TxtNroFila = New System.Windows.Forms.TextBox()
        Me.TxtBuscarPartida = New System.Windows.Forms.TextBox()
        Me.TxtFiltro = New System.Windows.Forms.TextBox()
        Me.ChkSoloUltimoNivel = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CntBuscaPor.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(983, 433)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(7, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(1058, 23)
        Me.LblTitulo.Text = "BUSCAR CUENTA CONTABLE"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Location = New System.Drawing.Point(12, 433)
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(906, 433)
        '
        'ChkLimite50
        '
        Me.ChkLimite50.Checked = True
        Me.ChkLimite50.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkLimite50.Location = New System.Drawing.Point(284, 21)
        Me.ChkLimite50.Size = New System.Drawing.Size(99, 17)
        Me.ChkLimite50.Text = "200 registros"
        '
        'LblNroRegistros
        '
        Me.LblNroRegistros.Location = New System.Drawing.Point(17, 417)
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(12, 35)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid1.Size = New System.Drawing.Size(1042, 367)
        Me.Grid1.TabIndex = 9
        '
        'TxtNroFila
        '
        Me.TxtNroFila.Location = New System.Drawing.Point(36, 491)
        Me.TxtNroFila.Name = "TxtNroFila"
        Me.TxtNroFila.Size = New System.Drawing.Size(100, 20)
        Me.TxtNroFila.TabIndex = 10
        Me.TxtNroFila.Visible = False
        '
        'TxtBuscarPartida
        '
        Me.TxtBuscarPartida.Location = New System.Drawing.Point(554, 20)
        Me.TxtBuscarPartida.Name = "TxtBuscarPartida"
        Me.TxtBuscarPartida.Size = New System.Drawing.Size(255, 20)
        Me.TxtBuscarPartida.TabIndex = 6
        '
        'TxtFiltro
        '
        Me.TxtFiltro.Location = New System.Drawing.Point(450, 440)
        Me.TxtFiltro.Name = "TxtFiltro"
        Me.TxtFiltro.Size = New System.Drawing.Size(100, 20)
        Me.TxtFiltro.TabIndex = 11
        Me.TxtFiltro.Visible = False
        '
        'ChkSoloUltimoNivel
        '
        Me.ChkSoloUltimoNivel.AutoSize = True
        Me.ChkSoloUltimoNivel.Location = New System.Drawing.Point(450, 466)
        Me.ChkSoloUltimoNivel.Name = "ChkSoloUltimoNivel"
        Me.ChkSoloUltimoNivel.Size = New System.Drawing.Size(81, 17)
        Me.ChkSoloUltimoNivel.TabIndex = 12
        Me.ChkSoloUltimoNivel.Text = "CheckBox1"
        Me.ChkSoloUltimoNivel.UseVisualStyleBackColor = True
        Me.ChkSoloUltimoNivel.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(409, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(139, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Partida Presupuestaria:"
        '
        'CoFrmPlanCuentasBuscar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1066, 499)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ChkSoloUltimoNivel)
        Me.Controls.Add(Me.TxtFiltro)
        Me.Controls.Add(Me.TxtBuscarPartida)
        Me.Controls.Add(Me.TxtNroFila)
        Me.Controls.Add(Me.Grid1)
        Me.Name = "CoFrmPlanCuentasBuscar"
        Me.Text = "Busca Cuenta Contable"
        Me.Controls.SetChildIndex(Me.LblNroRegistros, 0)
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.TxtNroFila, 0)
        Me.Controls.SetChildIndex(Me.TxtFiltro, 0)
        Me.Controls.SetChildIndex(Me.ChkSoloUltimoNivel, 0)
        Me.Controls.SetChildIndex(Me.TxtBuscarPartida, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents TxtNroFila As System.Windows.Forms.TextBox
    Friend WithEvents TxtBuscarPartida As System.Windows.Forms.TextBox
    Friend WithEvents TxtFiltro As System.Windows.Forms.TextBox
    Friend WithEvents ChkSoloUltimoNivel As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
