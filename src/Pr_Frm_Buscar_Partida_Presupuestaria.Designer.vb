<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pr_Frm_Buscar_Partida_Presupuestaria
    Inherits PrilaTor.FrmClaseBuscar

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
        Me.TxtTipoPresu = New System.Windows.Forms.TextBox()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.ChkVerSaldoCero = New System.Windows.Forms.CheckBox()
        Me.ChkInteractivo = New System.Windows.Forms.CheckBox()
        Me.BtnEjecutar = New System.Windows.Forms.Button()
        Me.LblNombrePartida = New System.Windows.Forms.Label()
        Me.ChkGrupoCSAP = New System.Windows.Forms.CheckBox()
        Me.CntBuscaPor.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(901, 453)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(979, 23)
        Me.LblTitulo.Text = "BUSCAR PARTIDA PRESUPUESTARIA"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Controls.Add(Me.BtnEjecutar)
        Me.CntBuscaPor.Controls.Add(Me.ChkInteractivo)
        Me.CntBuscaPor.Location = New System.Drawing.Point(12, 466)
        Me.CntBuscaPor.Size = New System.Drawing.Size(480, 46)
        Me.CntBuscaPor.Controls.SetChildIndex(Me.ChkInteractivo, 0)
        Me.CntBuscaPor.Controls.SetChildIndex(Me.BtnEjecutar, 0)
        Me.CntBuscaPor.Controls.SetChildIndex(Me.TxtBuscaPor, 0)
        Me.CntBuscaPor.Controls.SetChildIndex(Me.LblBuscaPor, 0)
        Me.CntBuscaPor.Controls.SetChildIndex(Me.ChkBuscaPor, 0)
        Me.CntBuscaPor.Controls.SetChildIndex(Me.ChkLimite50, 0)
        '
        'TxtBuscaPor
        '
        Me.TxtBuscaPor.Location = New System.Drawing.Point(66, 1)
        Me.TxtBuscaPor.Size = New System.Drawing.Size(225, 20)
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Enabled = False
        Me.CmdAceptar.Location = New System.Drawing.Point(824, 453)
        '
        'ChkLimite50
        '
        Me.ChkLimite50.Location = New System.Drawing.Point(383, 3)
        '
        'LblNroRegistros
        '
        Me.LblNroRegistros.Location = New System.Drawing.Point(17, 451)
        '
        'CmdImprimir01
        '
        Me.CmdImprimir01.Location = New System.Drawing.Point(751, 453)
        '
        'TxtTipoPresu
        '
        Me.TxtTipoPresu.Location = New System.Drawing.Point(722, 25)
        Me.TxtTipoPresu.Name = "TxtTipoPresu"
        Me.TxtTipoPresu.Size = New System.Drawing.Size(100, 20)
        Me.TxtTipoPresu.TabIndex = 9
        Me.TxtTipoPresu.Visible = False
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(12, 48)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.Size = New System.Drawing.Size(960, 377)
        Me.Grid1.TabIndex = 10
        '
        'ChkVerSaldoCero
        '
        Me.ChkVerSaldoCero.AutoSize = True
        Me.ChkVerSaldoCero.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkVerSaldoCero.Checked = True
        Me.ChkVerSaldoCero.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkVerSaldoCero.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkVerSaldoCero.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkVerSaldoCero.Location = New System.Drawing.Point(861, 25)
        Me.ChkVerSaldoCero.Name = "ChkVerSaldoCero"
        Me.ChkVerSaldoCero.Size = New System.Drawing.Size(111, 17)
        Me.ChkVerSaldoCero.TabIndex = 11
        Me.ChkVerSaldoCero.Text = "Ver Saldo Cero"
        Me.ChkVerSaldoCero.UseVisualStyleBackColor = True
        '
        'ChkInteractivo
        '
        Me.ChkInteractivo.AutoSize = True
        Me.ChkInteractivo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkInteractivo.Checked = True
        Me.ChkInteractivo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkInteractivo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkInteractivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkInteractivo.Location = New System.Drawing.Point(290, 2)
        Me.ChkInteractivo.Name = "ChkInteractivo"
        Me.ChkInteractivo.Size = New System.Drawing.Size(87, 17)
        Me.ChkInteractivo.TabIndex = 6
        Me.ChkInteractivo.Text = "Interactivo"
        Me.ChkInteractivo.UseVisualStyleBackColor = True
        '
        'BtnEjecutar
        '
        Me.BtnEjecutar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnEjecutar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnEjecutar.Location = New System.Drawing.Point(377, 19)
        Me.BtnEjecutar.Name = "BtnEjecutar"
        Me.BtnEjecutar.Size = New System.Drawing.Size(95, 22)
        Me.BtnEjecutar.TabIndex = 7
        Me.BtnEjecutar.Text = "Ejecutar"
        Me.BtnEjecutar.UseVisualStyleBackColor = True
        Me.BtnEjecutar.Visible = False
        '
        'LblNombrePartida
        '
        Me.LblNombrePartida.AutoSize = True
        Me.LblNombrePartida.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNombrePartida.ForeColor = System.Drawing.Color.DarkRed
        Me.LblNombrePartida.Location = New System.Drawing.Point(17, 428)
        Me.LblNombrePartida.Name = "LblNombrePartida"
        Me.LblNombrePartida.Size = New System.Drawing.Size(23, 17)
        Me.LblNombrePartida.TabIndex = 12
        Me.LblNombrePartida.Text = "..."
        '
        'ChkGrupoCSAP
        '
        Me.ChkGrupoCSAP.AutoSize = True
        Me.ChkGrupoCSAP.Location = New System.Drawing.Point(598, 473)
        Me.ChkGrupoCSAP.Name = "ChkGrupoCSAP"
        Me.ChkGrupoCSAP.Size = New System.Drawing.Size(81, 17)
        Me.ChkGrupoCSAP.TabIndex = 13
        Me.ChkGrupoCSAP.Text = "CheckBox1"
        Me.ChkGrupoCSAP.UseVisualStyleBackColor = True
        Me.ChkGrupoCSAP.Visible = False
        '
        'Pr_Frm_Buscar_Partida_Presupuestaria
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(984, 518)
        Me.Controls.Add(Me.ChkGrupoCSAP)
        Me.Controls.Add(Me.LblNombrePartida)
        Me.Controls.Add(Me.ChkVerSaldoCero)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.TxtTipoPresu)
        Me.Name = "Pr_Frm_Buscar_Partida_Presupuestaria"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.CmdImprimir01, 0)
        Me.Controls.SetChildIndex(Me.TxtTipoPresu, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.ChkVerSaldoCero, 0)
        Me.Controls.SetChildIndex(Me.LblNombrePartida, 0)
        Me.Controls.SetChildIndex(Me.LblNroRegistros, 0)
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.TxtSeEjecutaV1, 0)
        Me.Controls.SetChildIndex(Me.ChkGrupoCSAP, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtTipoPresu As System.Windows.Forms.TextBox
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents ChkVerSaldoCero As System.Windows.Forms.CheckBox
    Friend WithEvents ChkInteractivo As System.Windows.Forms.CheckBox
    Friend WithEvents BtnEjecutar As System.Windows.Forms.Button
    Friend WithEvents LblNombrePartida As System.Windows.Forms.Label
    Friend WithEvents ChkGrupoCSAP As System.Windows.Forms.CheckBox
End Class
