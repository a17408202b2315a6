<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pr_Frm_Plan_Presupuestario
    Inherits FrmClase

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
        Me.ChkTipoPresupuesto = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtCuenta_p = New System.Windows.Forms.TextBox()
        Me.TxtCuenta = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Txtnom_cue = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Txtniv_cue = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Txtult_cue = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Lblniv_ug = New System.Windows.Forms.Label()
        Me.Cmbniv_ug = New System.Windows.Forms.ComboBox()
        Me.CmbNiveles = New System.Windows.Forms.ComboBox()
        Me.ChkNiveles = New System.Windows.Forms.CheckBox()
        Me.ChkPrt_tthh = New System.Windows.Forms.CheckBox()
        Me.ChkFiltroTTHH = New System.Windows.Forms.CheckBox()
        Me.BtnVerSaldo = New System.Windows.Forms.Button()
        Me.ChkVerSinUG = New System.Windows.Forms.CheckBox()
        Me.Txtniv_est = New System.Windows.Forms.TextBox()
        Me.Txtniv_ug_nombre = New System.Windows.Forms.TextBox()
        Me.Txtniv_ug = New System.Windows.Forms.TextBox()
        Me.PnlControles.SuspendLayout()
        Me.PnlNavegacion.SuspendLayout()
        Me.PnlNroConsedoc.SuspendLayout()
        Me.CntBuscarPorAbc.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(1007, 465)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(1007, 23)
        Me.LblTitulo.Text = "PLAN PRESUPUESTARIO"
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
        Me.PnlControles.Location = New System.Drawing.Point(12, 463)
        Me.PnlControles.Size = New System.Drawing.Size(168, 64)
        '
        'LblEstado
        '
        Me.LblEstado.Location = New System.Drawing.Point(864, 0)
        '
        'PnlNavegacion
        '
        Me.PnlNavegacion.Location = New System.Drawing.Point(542, 483)
        '
        'PnlNroConsedoc
        '
        Me.PnlNroConsedoc.Location = New System.Drawing.Point(4, 3)
        '
        'LblNroRegistrosABC
        '
        Me.LblNroRegistrosABC.Location = New System.Drawing.Point(15, 412)
        Me.LblNroRegistrosABC.Size = New System.Drawing.Size(92, 13)
        Me.LblNroRegistrosABC.Text = "Nro. Registros:"
        Me.LblNroRegistrosABC.Visible = True
        '
        'CntBuscarPorAbc
        '
        Me.CntBuscarPorAbc.Location = New System.Drawing.Point(18, 428)
        Me.CntBuscarPorAbc.Size = New System.Drawing.Size(388, 29)
        Me.CntBuscarPorAbc.Visible = True
        '
        'ChkBuscarPorAbc
        '
        Me.ChkBuscarPorAbc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBuscarPorAbc.Location = New System.Drawing.Point(288, 3)
        Me.ChkBuscarPorAbc.Size = New System.Drawing.Size(93, 18)
        Me.ChkBuscarPorAbc.Text = "50 registros"
        '
        'TxtBuscarPorAbc
        '
        Me.TxtBuscarPorAbc.Location = New System.Drawing.Point(68, 2)
        '
        'TxtSeEjecutaV1
        '
        Me.TxtSeEjecutaV1.Text = "0"
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(18, 50)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid1.Size = New System.Drawing.Size(693, 359)
        Me.Grid1.TabIndex = 12
        '
        'ChkTipoPresupuesto
        '
        Me.ChkTipoPresupuesto.AutoSize = True
        Me.ChkTipoPresupuesto.Location = New System.Drawing.Point(843, 15)
        Me.ChkTipoPresupuesto.Name = "ChkTipoPresupuesto"
        Me.ChkTipoPresupuesto.Size = New System.Drawing.Size(81, 17)
        Me.ChkTipoPresupuesto.TabIndex = 14
        Me.ChkTipoPresupuesto.Text = "CheckBox1"
        Me.ChkTipoPresupuesto.UseVisualStyleBackColor = True
        Me.ChkTipoPresupuesto.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(714, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Código padre"
        '
        'TxtCuenta_p
        '
        Me.TxtCuenta_p.Enabled = False
        Me.TxtCuenta_p.Location = New System.Drawing.Point(717, 66)
        Me.TxtCuenta_p.Name = "TxtCuenta_p"
        Me.TxtCuenta_p.Size = New System.Drawing.Size(368, 20)
        Me.TxtCuenta_p.TabIndex = 16
        '
        'TxtCuenta
        '
        Me.TxtCuenta.Location = New System.Drawing.Point(717, 105)
        Me.TxtCuenta.Name = "TxtCuenta"
        Me.TxtCuenta.ReadOnly = True
        Me.TxtCuenta.Size = New System.Drawing.Size(368, 20)
        Me.TxtCuenta.TabIndex = 18
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(714, 89)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 13)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Partida"
        '
        'Txtnom_cue
        '
        Me.Txtnom_cue.Location = New System.Drawing.Point(717, 144)
        Me.Txtnom_cue.Multiline = True
        Me.Txtnom_cue.Name = "Txtnom_cue"
        Me.Txtnom_cue.ReadOnly = True
        Me.Txtnom_cue.Size = New System.Drawing.Size(368, 89)
        Me.Txtnom_cue.TabIndex = 20
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(714, 128)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 13)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "Nombre"
        '
        'Txtniv_cue
        '
        Me.Txtniv_cue.Location = New System.Drawing.Point(757, 235)
        Me.Txtniv_cue.Name = "Txtniv_cue"
        Me.Txtniv_cue.ReadOnly = True
        Me.Txtniv_cue.Size = New System.Drawing.Size(28, 20)
        Me.Txtniv_cue.TabIndex = 22
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(791, 239)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(79, 13)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Último Nivel:"
        '
        'Txtult_cue
        '
        Me.Txtult_cue.Location = New System.Drawing.Point(873, 235)
        Me.Txtult_cue.Name = "Txtult_cue"
        Me.Txtult_cue.ReadOnly = True
        Me.Txtult_cue.Size = New System.Drawing.Size(28, 20)
        Me.Txtult_cue.TabIndex = 24
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(714, 238)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 13)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "Nivel:"
        '
        'Lblniv_ug
        '
        Me.Lblniv_ug.AutoSize = True
        Me.Lblniv_ug.BackColor = System.Drawing.Color.Transparent
        Me.Lblniv_ug.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblniv_ug.Location = New System.Drawing.Point(714, 267)
        Me.Lblniv_ug.Name = "Lblniv_ug"
        Me.Lblniv_ug.Size = New System.Drawing.Size(112, 13)
        Me.Lblniv_ug.TabIndex = 47
        Me.Lblniv_ug.Text = "Unidad de Gestión"
        '
        'Cmbniv_ug
        '
        Me.Cmbniv_ug.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cmbniv_ug.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmbniv_ug.Enabled = False
        Me.Cmbniv_ug.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmbniv_ug.FormattingEnabled = True
        Me.Cmbniv_ug.Location = New System.Drawing.Point(717, 283)
        Me.Cmbniv_ug.Name = "Cmbniv_ug"
        Me.Cmbniv_ug.Size = New System.Drawing.Size(368, 21)
        Me.Cmbniv_ug.TabIndex = 46
        '
        'CmbNiveles
        '
        Me.CmbNiveles.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmbNiveles.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbNiveles.Enabled = False
        Me.CmbNiveles.FormattingEnabled = True
        Me.CmbNiveles.Location = New System.Drawing.Point(133, 27)
        Me.CmbNiveles.Name = "CmbNiveles"
        Me.CmbNiveles.Size = New System.Drawing.Size(343, 21)
        Me.CmbNiveles.TabIndex = 48
        '
        'ChkNiveles
        '
        Me.ChkNiveles.AutoSize = True
        Me.ChkNiveles.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkNiveles.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkNiveles.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkNiveles.Location = New System.Drawing.Point(18, 31)
        Me.ChkNiveles.Name = "ChkNiveles"
        Me.ChkNiveles.Size = New System.Drawing.Size(109, 17)
        Me.ChkNiveles.TabIndex = 49
        Me.ChkNiveles.Text = "Filtar por Nivel"
        Me.ChkNiveles.UseVisualStyleBackColor = True
        '
        'ChkPrt_tthh
        '
        Me.ChkPrt_tthh.AutoSize = True
        Me.ChkPrt_tthh.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkPrt_tthh.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkPrt_tthh.Enabled = False
        Me.ChkPrt_tthh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkPrt_tthh.Location = New System.Drawing.Point(717, 310)
        Me.ChkPrt_tthh.Name = "ChkPrt_tthh"
        Me.ChkPrt_tthh.Size = New System.Drawing.Size(166, 17)
        Me.ChkPrt_tthh.TabIndex = 50
        Me.ChkPrt_tthh.Text = "Grupo/Partida de TTHH."
        Me.ChkPrt_tthh.UseVisualStyleBackColor = True
        Me.ChkPrt_tthh.Visible = False
        '
        'ChkFiltroTTHH
        '
        Me.ChkFiltroTTHH.AutoSize = True
        Me.ChkFiltroTTHH.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkFiltroTTHH.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkFiltroTTHH.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkFiltroTTHH.Location = New System.Drawing.Point(479, 29)
        Me.ChkFiltroTTHH.Name = "ChkFiltroTTHH"
        Me.ChkFiltroTTHH.Size = New System.Drawing.Size(92, 17)
        Me.ChkFiltroTTHH.TabIndex = 51
        Me.ChkFiltroTTHH.Text = "Filtar TTHH"
        Me.ChkFiltroTTHH.UseVisualStyleBackColor = True
        Me.ChkFiltroTTHH.Visible = False
        '
        'BtnVerSaldo
        '
        Me.BtnVerSaldo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnVerSaldo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnVerSaldo.Image = My.Resources.Resources.CmdVerDetalle
        Me.BtnVerSaldo.Location = New System.Drawing.Point(717, 352)
        Me.BtnVerSaldo.Name = "BtnVerSaldo"
        Me.BtnVerSaldo.Size = New System.Drawing.Size(84, 57)
        Me.BtnVerSaldo.TabIndex = 79
        Me.BtnVerSaldo.Text = "Ver Saldo"
        Me.BtnVerSaldo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnVerSaldo.UseVisualStyleBackColor = True
        '
        'ChkVerSinUG
        '
        Me.ChkVerSinUG.AutoSize = True
        Me.ChkVerSinUG.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkVerSinUG.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkVerSinUG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkVerSinUG.Location = New System.Drawing.Point(577, 29)
        Me.ChkVerSinUG.Name = "ChkVerSinUG"
        Me.ChkVerSinUG.Size = New System.Drawing.Size(131, 17)
        Me.ChkVerSinUG.TabIndex = 80
        Me.ChkVerSinUG.Text = "Ver sin Asoc. U.G."
        Me.ChkVerSinUG.UseVisualStyleBackColor = True
        Me.ChkVerSinUG.Visible = False
        '
        'Txtniv_est
        '
        Me.Txtniv_est.Location = New System.Drawing.Point(990, 319)
        Me.Txtniv_est.Name = "Txtniv_est"
        Me.Txtniv_est.Size = New System.Drawing.Size(100, 20)
        Me.Txtniv_est.TabIndex = 81
        Me.Txtniv_est.Visible = False
        '
        'Txtniv_ug_nombre
        '
        Me.Txtniv_ug_nombre.Location = New System.Drawing.Point(717, 283)
        Me.Txtniv_ug_nombre.Name = "Txtniv_ug_nombre"
        Me.Txtniv_ug_nombre.ReadOnly = True
        Me.Txtniv_ug_nombre.Size = New System.Drawing.Size(368, 20)
        Me.Txtniv_ug_nombre.TabIndex = 82
        '
        'Txtniv_ug
        '
        Me.Txtniv_ug.Location = New System.Drawing.Point(985, 260)
        Me.Txtniv_ug.Name = "Txtniv_ug"
        Me.Txtniv_ug.Size = New System.Drawing.Size(100, 20)
        Me.Txtniv_ug.TabIndex = 83
        Me.Txtniv_ug.Visible = False
        '
        'Pr_Frm_Plan_Presupuestario
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1096, 533)
        Me.Controls.Add(Me.Txtniv_ug)
        Me.Controls.Add(Me.Txtniv_ug_nombre)
        Me.Controls.Add(Me.Txtniv_est)
        Me.Controls.Add(Me.ChkVerSinUG)
        Me.Controls.Add(Me.BtnVerSaldo)
        Me.Controls.Add(Me.ChkFiltroTTHH)
        Me.Controls.Add(Me.ChkPrt_tthh)
        Me.Controls.Add(Me.ChkNiveles)
        Me.Controls.Add(Me.CmbNiveles)
        Me.Controls.Add(Me.Lblniv_ug)
        Me.Controls.Add(Me.Cmbniv_ug)
        Me.Controls.Add(Me.Txtult_cue)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Txtniv_cue)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Txtnom_cue)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtCuenta)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtCuenta_p)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ChkTipoPresupuesto)
        Me.Controls.Add(Me.Grid1)
        Me.Name = "Pr_Frm_Plan_Presupuestario"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.TxtPk, 0)
        Me.Controls.SetChildIndex(Me.TxtSeEjecutaV1, 0)
        Me.Controls.SetChildIndex(Me.CntBuscarPorAbc, 0)
        Me.Controls.SetChildIndex(Me.LblNroRegistrosABC, 0)
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.PnlControles, 0)
        Me.Controls.SetChildIndex(Me.LblEstado, 0)
        Me.Controls.SetChildIndex(Me.PnlNavegacion, 0)
        Me.Controls.SetChildIndex(Me.PnlNroConsedoc, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.ChkTipoPresupuesto, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.TxtCuenta_p, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.TxtCuenta, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Txtnom_cue, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.Txtniv_cue, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Controls.SetChildIndex(Me.Txtult_cue, 0)
        Me.Controls.SetChildIndex(Me.Cmbniv_ug, 0)
        Me.Controls.SetChildIndex(Me.Lblniv_ug, 0)
        Me.Controls.SetChildIndex(Me.CmbNiveles, 0)
        Me.Controls.SetChildIndex(Me.ChkNiveles, 0)
        Me.Controls.SetChildIndex(Me.ChkPrt_tthh, 0)
        Me.Controls.SetChildIndex(Me.ChkFiltroTTHH, 0)
        Me.Controls.SetChildIndex(Me.BtnVerSaldo, 0)
        Me.Controls.SetChildIndex(Me.ChkVerSinUG, 0)
        Me.Controls.SetChildIndex(Me.Txtniv_est, 0)
        Me.Controls.SetChildIndex(Me.Txtniv_ug_nombre, 0)
        Me.Controls.SetChildIndex(Me.Txtniv_ug, 0)
        Me.PnlControles.ResumeLayout(False)
        Me.PnlControles.PerformLayout()
        Me.PnlNavegacion.ResumeLayout(False)
        Me.PnlNroConsedoc.ResumeLayout(False)
        Me.PnlNroConsedoc.PerformLayout()
        Me.CntBuscarPorAbc.ResumeLayout(False)
        Me.CntBuscarPorAbc.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents ChkTipoPresupuesto As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtCuenta_p As System.Windows.Forms.TextBox
    Friend WithEvents TxtCuenta As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Txtnom_cue As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Txtniv_cue As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Txtult_cue As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Lblniv_ug As System.Windows.Forms.Label
    Friend WithEvents Cmbniv_ug As System.Windows.Forms.ComboBox
    Friend WithEvents CmbNiveles As System.Windows.Forms.ComboBox
    Friend WithEvents ChkNiveles As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPrt_tthh As System.Windows.Forms.CheckBox
    Friend WithEvents ChkFiltroTTHH As System.Windows.Forms.CheckBox
    Friend WithEvents BtnVerSaldo As Button
    Friend WithEvents ChkVerSinUG As CheckBox
    Friend WithEvents Txtniv_est As TextBox
    Friend WithEvents Txtniv_ug_nombre As TextBox
    Friend WithEvents Txtniv_ug As TextBox
End Class
