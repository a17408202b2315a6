<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrFrmAsociaCuentasPartidas
    Inherits FrmClaseDialogo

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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtCuentaContable = New System.Windows.Forms.TextBox()
        Me.TxtNroFila = New System.Windows.Forms.TextBox()
        Me.TxtClasificador = New System.Windows.Forms.TextBox()
        Me.ChkTipoPresupuesto = New System.Windows.Forms.CheckBox()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.TxtRepresentaCuenta = New System.Windows.Forms.TextBox()
        Me.CmdVerDetalle = New System.Windows.Forms.Button()
        Me.CmdRegresar = New System.Windows.Forms.Button()
        Me.CntBuscaPor.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(931, 488)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(90, 9)
        Me.LblTitulo.Text = "ASOCIACION CUENTA CONTABLE - PARTIDAS PRESUPESTARIAS"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Location = New System.Drawing.Point(27, 483)
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(573, 487)
        Me.CmdAceptar.Visible = False
        '
        'ChkLimite50
        '
        Me.ChkLimite50.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(162, 17)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "CUENTA CONTABLE:"
        '
        'TxtCuentaContable
        '
        Me.TxtCuentaContable.Location = New System.Drawing.Point(431, 508)
        Me.TxtCuentaContable.Name = "TxtCuentaContable"
        Me.TxtCuentaContable.Size = New System.Drawing.Size(100, 20)
        Me.TxtCuentaContable.TabIndex = 20
        Me.TxtCuentaContable.Visible = False
        '
        'TxtNroFila
        '
        Me.TxtNroFila.Location = New System.Drawing.Point(431, 485)
        Me.TxtNroFila.Name = "TxtNroFila"
        Me.TxtNroFila.Size = New System.Drawing.Size(100, 20)
        Me.TxtNroFila.TabIndex = 19
        Me.TxtNroFila.Visible = False
        '
        'TxtClasificador
        '
        Me.TxtClasificador.Location = New System.Drawing.Point(431, 473)
        Me.TxtClasificador.Name = "TxtClasificador"
        Me.TxtClasificador.Size = New System.Drawing.Size(100, 20)
        Me.TxtClasificador.TabIndex = 18
        Me.TxtClasificador.Visible = False
        '
        'ChkTipoPresupuesto
        '
        Me.ChkTipoPresupuesto.AutoSize = True
        Me.ChkTipoPresupuesto.Location = New System.Drawing.Point(931, 4)
        Me.ChkTipoPresupuesto.Name = "ChkTipoPresupuesto"
        Me.ChkTipoPresupuesto.Size = New System.Drawing.Size(81, 17)
        Me.ChkTipoPresupuesto.TabIndex = 17
        Me.ChkTipoPresupuesto.Text = "CheckBox1"
        Me.ChkTipoPresupuesto.UseVisualStyleBackColor = True
        Me.ChkTipoPresupuesto.Visible = False
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(15, 91)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid1.Size = New System.Drawing.Size(1017, 376)
        Me.Grid1.TabIndex = 16
        '
        'TxtRepresentaCuenta
        '
        Me.TxtRepresentaCuenta.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRepresentaCuenta.Location = New System.Drawing.Point(176, 34)
        Me.TxtRepresentaCuenta.Multiline = True
        Me.TxtRepresentaCuenta.Name = "TxtRepresentaCuenta"
        Me.TxtRepresentaCuenta.ReadOnly = True
        Me.TxtRepresentaCuenta.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtRepresentaCuenta.Size = New System.Drawing.Size(853, 51)
        Me.TxtRepresentaCuenta.TabIndex = 23
        '
        'CmdVerDetalle
        '
        Me.CmdVerDetalle.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdVerDetalle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdVerDetalle.Image = My.Resources.Resources.CmdVerDetalle
        Me.CmdVerDetalle.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdVerDetalle.Location = New System.Drawing.Point(690, 483)
        Me.CmdVerDetalle.Name = "CmdVerDetalle"
        Me.CmdVerDetalle.Size = New System.Drawing.Size(118, 39)
        Me.CmdVerDetalle.TabIndex = 24
        Me.CmdVerDetalle.Text = "Ver Detalle"
        Me.CmdVerDetalle.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CmdVerDetalle.UseVisualStyleBackColor = True
        '
        'CmdRegresar
        '
        Me.CmdRegresar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdRegresar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdRegresar.Image = My.Resources.Resources.btn_cancelar
        Me.CmdRegresar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdRegresar.Location = New System.Drawing.Point(805, 488)
        Me.CmdRegresar.Name = "CmdRegresar"
        Me.CmdRegresar.Size = New System.Drawing.Size(118, 39)
        Me.CmdRegresar.TabIndex = 25
        Me.CmdRegresar.Text = "Regresar"
        Me.CmdRegresar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CmdRegresar.UseVisualStyleBackColor = True
        Me.CmdRegresar.Visible = False
        '
        'PrFrmAsociaCuentasPartidas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1041, 532)
        Me.Controls.Add(Me.CmdVerDetalle)
        Me.Controls.Add(Me.TxtRepresentaCuenta)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtCuentaContable)
        Me.Controls.Add(Me.TxtNroFila)
        Me.Controls.Add(Me.TxtClasificador)
        Me.Controls.Add(Me.ChkTipoPresupuesto)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.CmdRegresar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "PrFrmAsociaCuentasPartidas"
        Me.Text = "Asociación Cuenta - Partidas "
        Me.Controls.SetChildIndex(Me.CmdRegresar, 0)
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
        Me.Controls.SetChildIndex(Me.TxtRepresentaCuenta, 0)
        Me.Controls.SetChildIndex(Me.CmdVerDetalle, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents TxtCuentaContable As TextBox
    Friend WithEvents TxtNroFila As TextBox
    Friend WithEvents TxtClasificador As TextBox
    Friend WithEvents ChkTipoPresupuesto As CheckBox
    Friend WithEvents Grid1 As DataGridView
    Friend WithEvents TxtRepresentaCuenta As TextBox
    Friend WithEvents CmdVerDetalle As Button
    Friend WithEvents CmdRegresar As Button
End Class
