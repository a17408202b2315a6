<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrFrmBuscaPartida
    Inherits PrilaTor.FrmClaseDialogo

    'Descartar invalidaciones de formularios cuando se usa el diseñador de Windows Forms.
    'Limpiar los recursos que se estén usando.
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
        Me.ChkTipoPresupuesto = New System.Windows.Forms.CheckBox()
        Me.TxtClasificador = New System.Windows.Forms.TextBox()
        Me.TxtNroFila = New System.Windows.Forms.TextBox()
        Me.TxtCuentaContable = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LblRepresentaCuenta = New System.Windows.Forms.Label()
        Me.CntBuscaPor.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(1040, 23)
        Me.LblTitulo.Text = "BUSCAR PARTIDA PRESUPUESTARIA"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Location = New System.Drawing.Point(27, 446)
        '
        'LblNroRegistros
        '
        Me.LblNroRegistros.Location = New System.Drawing.Point(17, 446)
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(12, 98)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid1.Size = New System.Drawing.Size(1000, 340)
        Me.Grid1.TabIndex = 10
        '
        'ChkTipoPresupuesto
        '
        Me.ChkTipoPresupuesto.AutoSize = True
        Me.ChkTipoPresupuesto.Location = New System.Drawing.Point(931, 22)
        Me.ChkTipoPresupuesto.Name = "ChkTipoPresupuesto"
        Me.ChkTipoPresupuesto.Size = New System.Drawing.Size(81, 17)
        Me.ChkTipoPresupuesto.TabIndex = 11
        Me.ChkTipoPresupuesto.Text = "CheckBox1"
        Me.ChkTipoPresupuesto.UseVisualStyleBackColor = True
        '
        'TxtClasificador
        '
        Me.TxtClasificador.Location = New System.Drawing.Point(545, 477)
        Me.TxtClasificador.Name = "TxtClasificador"
        Me.TxtClasificador.Size = New System.Drawing.Size(100, 20)
        Me.TxtClasificador.TabIndex = 12
        '
        'TxtNroFila
        '
        Me.TxtNroFila.Location = New System.Drawing.Point(545, 451)
        Me.TxtNroFila.Name = "TxtNroFila"
        Me.TxtNroFila.Size = New System.Drawing.Size(100, 20)
        Me.TxtNroFila.TabIndex = 13
        '
        'TxtCuentaContable
        '
        Me.TxtCuentaContable.Location = New System.Drawing.Point(545, 503)
        Me.TxtCuentaContable.Name = "TxtCuentaContable"
        Me.TxtCuentaContable.Size = New System.Drawing.Size(100, 20)
        Me.TxtCuentaContable.TabIndex = 14
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(162, 17)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "CUENTA CONTABLE:"
        '
        'LblRepresentaCuenta
        '
        Me.LblRepresentaCuenta.AutoSize = True
        Me.LblRepresentaCuenta.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRepresentaCuenta.Location = New System.Drawing.Point(180, 43)
        Me.LblRepresentaCuenta.Name = "LblRepresentaCuenta"
        Me.LblRepresentaCuenta.Size = New System.Drawing.Size(23, 17)
        Me.LblRepresentaCuenta.TabIndex = 16
        Me.LblRepresentaCuenta.Text = "..."
        '
        'PrFrmBuscaPartida
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1024, 523)
        Me.Controls.Add(Me.LblRepresentaCuenta)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtCuentaContable)
        Me.Controls.Add(Me.TxtNroFila)
        Me.Controls.Add(Me.TxtClasificador)
        Me.Controls.Add(Me.ChkTipoPresupuesto)
        Me.Controls.Add(Me.Grid1)
        Me.Name = "PrFrmBuscaPartida"
        Me.Text = "Buscar Partida Presupuestaria"
        Me.Controls.SetChildIndex(Me.LblNroRegistros, 0)
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.ChkTipoPresupuesto, 0)
        Me.Controls.SetChildIndex(Me.TxtClasificador, 0)
        Me.Controls.SetChildIndex(Me.TxtNroFila, 0)
        Me.Controls.SetChildIndex(Me.TxtCuentaContable, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.LblRepresentaCuenta, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Grid1 As DataGridView
    Friend WithEvents ChkTipoPresupuesto As CheckBox
    Friend WithEvents TxtClasificador As TextBox
    Friend WithEvents TxtNroFila As TextBox
    Friend WithEvents TxtCuentaContable As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents LblRepresentaCuenta As Label
End Class
