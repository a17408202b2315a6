<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pr_Frm_ClasificadorPresupuestario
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
        Me.ChkGrupoCSAP = New System.Windows.Forms.CheckBox()
        Me.ChkNiveles = New System.Windows.Forms.CheckBox()
        Me.CmbNiveles = New System.Windows.Forms.ComboBox()
        Me.Txtnom_cue = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtCuenta = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtCuenta_p = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Txtniv_cue = New System.Windows.Forms.TextBox()
        Me.PnlControles.SuspendLayout()
        Me.PnlNavegacion.SuspendLayout()
        Me.PnlNroConsedoc.SuspendLayout()
        Me.CntBuscarPorAbc.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(1012, 469)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(1077, 23)
        Me.LblTitulo.Text = "CLASIFICADOR PRESUPUESTARIO"
        '
        'CmdImprimir
        '
        Me.CmdImprimir.Visible = False
        '
        'CmdNuevo
        '
        Me.CmdNuevo.Location = New System.Drawing.Point(3, 67)
        Me.CmdNuevo.TabStop = False
        Me.CmdNuevo.Visible = False
        '
        'CmdEliminar
        '
        Me.CmdEliminar.Visible = False
        '
        'CmdBuscar
        '
        Me.CmdBuscar.Visible = False
        '
        'PnlControles
        '
        Me.PnlControles.Location = New System.Drawing.Point(2, 469)
        Me.PnlControles.Size = New System.Drawing.Size(169, 61)
        '
        'LblEstado
        '
        Me.LblEstado.Location = New System.Drawing.Point(864, 0)
        '
        'PnlNavegacion
        '
        Me.PnlNavegacion.Location = New System.Drawing.Point(532, 489)
        '
        'PnlNroConsedoc
        '
        Me.PnlNroConsedoc.Location = New System.Drawing.Point(5, 7)
        '
        'LblNroRegistrosABC
        '
        Me.LblNroRegistrosABC.Location = New System.Drawing.Point(8, 417)
        Me.LblNroRegistrosABC.Visible = True
        '
        'CntBuscarPorAbc
        '
        Me.CntBuscarPorAbc.Location = New System.Drawing.Point(5, 435)
        Me.CntBuscarPorAbc.Size = New System.Drawing.Size(281, 29)
        Me.CntBuscarPorAbc.Visible = True
        '
        'TxtBuscarPorAbc
        '
        Me.TxtBuscarPorAbc.Location = New System.Drawing.Point(66, 2)
        Me.TxtBuscarPorAbc.Size = New System.Drawing.Size(208, 20)
        '
        'TxtSeEjecutaV1
        '
        Me.TxtSeEjecutaV1.Location = New System.Drawing.Point(701, 506)
        Me.TxtSeEjecutaV1.Text = "0"
        '
        'ChkGrupoCSAP
        '
        Me.ChkGrupoCSAP.AutoSize = True
        Me.ChkGrupoCSAP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkGrupoCSAP.Enabled = False
        Me.ChkGrupoCSAP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkGrupoCSAP.Location = New System.Drawing.Point(709, 274)
        Me.ChkGrupoCSAP.Name = "ChkGrupoCSAP"
        Me.ChkGrupoCSAP.Size = New System.Drawing.Size(352, 17)
        Me.ChkGrupoCSAP.TabIndex = 60
        Me.ChkGrupoCSAP.Text = "Grupo para Certificaciones Sin Afectación Presupuestaria"
        Me.ChkGrupoCSAP.UseVisualStyleBackColor = True
        '
        'ChkNiveles
        '
        Me.ChkNiveles.AutoSize = True
        Me.ChkNiveles.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkNiveles.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkNiveles.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkNiveles.Location = New System.Drawing.Point(10, 43)
        Me.ChkNiveles.Name = "ChkNiveles"
        Me.ChkNiveles.Size = New System.Drawing.Size(109, 17)
        Me.ChkNiveles.TabIndex = 59
        Me.ChkNiveles.Text = "Filtar por Nivel"
        Me.ChkNiveles.UseVisualStyleBackColor = True
        '
        'CmbNiveles
        '
        Me.CmbNiveles.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmbNiveles.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbNiveles.Enabled = False
        Me.CmbNiveles.FormattingEnabled = True
        Me.CmbNiveles.Items.AddRange(New Object() {"1. TIPO", "2. GRUPO", "3. SUBGRUPO", "4. ITEM"})
        Me.CmbNiveles.Location = New System.Drawing.Point(125, 39)
        Me.CmbNiveles.Name = "CmbNiveles"
        Me.CmbNiveles.Size = New System.Drawing.Size(343, 21)
        Me.CmbNiveles.TabIndex = 58
        '
        'Txtnom_cue
        '
        Me.Txtnom_cue.Location = New System.Drawing.Point(709, 156)
        Me.Txtnom_cue.Multiline = True
        Me.Txtnom_cue.Name = "Txtnom_cue"
        Me.Txtnom_cue.ReadOnly = True
        Me.Txtnom_cue.Size = New System.Drawing.Size(368, 89)
        Me.Txtnom_cue.TabIndex = 57
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(706, 140)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 13)
        Me.Label3.TabIndex = 56
        Me.Label3.Text = "Nombre"
        '
        'TxtCuenta
        '
        Me.TxtCuenta.Location = New System.Drawing.Point(709, 117)
        Me.TxtCuenta.Name = "TxtCuenta"
        Me.TxtCuenta.ReadOnly = True
        Me.TxtCuenta.Size = New System.Drawing.Size(368, 20)
        Me.TxtCuenta.TabIndex = 55
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(706, 101)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 13)
        Me.Label2.TabIndex = 54
        Me.Label2.Text = "Partida"
        '
        'TxtCuenta_p
        '
        Me.TxtCuenta_p.Enabled = False
        Me.TxtCuenta_p.Location = New System.Drawing.Point(709, 78)
        Me.TxtCuenta_p.Name = "TxtCuenta_p"
        Me.TxtCuenta_p.Size = New System.Drawing.Size(368, 20)
        Me.TxtCuenta_p.TabIndex = 53
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(706, 62)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 13)
        Me.Label1.TabIndex = 52
        Me.Label1.Text = "Código padre"
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(10, 62)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid1.Size = New System.Drawing.Size(693, 352)
        Me.Grid1.TabIndex = 51
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(713, 251)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 13)
        Me.Label5.TabIndex = 62
        Me.Label5.Text = "Nivel:"
        '
        'Txtniv_cue
        '
        Me.Txtniv_cue.Location = New System.Drawing.Point(756, 248)
        Me.Txtniv_cue.Name = "Txtniv_cue"
        Me.Txtniv_cue.ReadOnly = True
        Me.Txtniv_cue.Size = New System.Drawing.Size(28, 20)
        Me.Txtniv_cue.TabIndex = 61
        '
        'Pr_Frm_ClasificadorPresupuestario
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1084, 532)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Txtniv_cue)
        Me.Controls.Add(Me.ChkGrupoCSAP)
        Me.Controls.Add(Me.ChkNiveles)
        Me.Controls.Add(Me.CmbNiveles)
        Me.Controls.Add(Me.Txtnom_cue)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtCuenta)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtCuenta_p)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Grid1)
        Me.Name = "Pr_Frm_ClasificadorPresupuestario"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.TxtPk, 0)
        Me.Controls.SetChildIndex(Me.PnlControles, 0)
        Me.Controls.SetChildIndex(Me.LblEstado, 0)
        Me.Controls.SetChildIndex(Me.PnlNavegacion, 0)
        Me.Controls.SetChildIndex(Me.PnlNroConsedoc, 0)
        Me.Controls.SetChildIndex(Me.TxtSeEjecutaV1, 0)
        Me.Controls.SetChildIndex(Me.LblNroRegistrosABC, 0)
        Me.Controls.SetChildIndex(Me.CntBuscarPorAbc, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.TxtCuenta_p, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.TxtCuenta, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Txtnom_cue, 0)
        Me.Controls.SetChildIndex(Me.CmbNiveles, 0)
        Me.Controls.SetChildIndex(Me.ChkNiveles, 0)
        Me.Controls.SetChildIndex(Me.ChkGrupoCSAP, 0)
        Me.Controls.SetChildIndex(Me.Txtniv_cue, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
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
    Friend WithEvents ChkGrupoCSAP As System.Windows.Forms.CheckBox
    Friend WithEvents ChkNiveles As System.Windows.Forms.CheckBox
    Friend WithEvents CmbNiveles As System.Windows.Forms.ComboBox
    Friend WithEvents Txtnom_cue As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtCuenta As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtCuenta_p As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Txtniv_cue As System.Windows.Forms.TextBox
End Class
