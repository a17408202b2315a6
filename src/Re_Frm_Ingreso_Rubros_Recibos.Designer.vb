<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Re_Frm_Ingreso_Rubros_Recibos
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
    Me.TreeView01 = New System.Windows.Forms.TreeView()
    Me.Label7 = New System.Windows.Forms.Label()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.BtnCtaQui2 = New System.Windows.Forms.Button()
    Me.BtnCtaIng2 = New System.Windows.Forms.Button()
    Me.BtnCtaQui1 = New System.Windows.Forms.Button()
    Me.BtnCtaIng1 = New System.Windows.Forms.Button()
    Me.Txtrrb_contra_cta = New System.Windows.Forms.TextBox()
    Me.Txtrrb_cuenta = New System.Windows.Forms.TextBox()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.TxtRrb_Nombre = New System.Windows.Forms.TextBox()
    Me.Txtrrb_nivel = New System.Windows.Forms.TextBox()
    Me.Txtrrb_id = New System.Windows.Forms.TextBox()
    Me.Txtrrb_idp = New System.Windows.Forms.TextBox()
    Me.cntTextos = New System.Windows.Forms.Panel()
    Me.Txtrrb_contra_cta_nombre = New System.Windows.Forms.TextBox()
    Me.Txtrrb_cuenta_nombre = New System.Windows.Forms.TextBox()
    Me.CmdAceptar = New System.Windows.Forms.Button()
    Me.PnlControles.SuspendLayout()
    Me.PnlNavegacion.SuspendLayout()
    Me.PnlNroConsedoc.SuspendLayout()
    Me.CntBuscarPorAbc.SuspendLayout()
    Me.cntTextos.SuspendLayout()
    Me.SuspendLayout()
    '
    'CmdSalir
    '
    Me.CmdSalir.Location = New System.Drawing.Point(914, 445)
    '
    'LblTitulo
    '
    Me.LblTitulo.Location = New System.Drawing.Point(0, -4)
    Me.LblTitulo.Size = New System.Drawing.Size(993, 23)
    Me.LblTitulo.Text = "RUBROS PARA RECIBOS"
    '
    'CmdImprimir
    '
    Me.CmdImprimir.Visible = False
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
    Me.PnlControles.Location = New System.Drawing.Point(5, 441)
    Me.PnlControles.Size = New System.Drawing.Size(166, 61)
    '
    'LblEstado
    '
    Me.LblEstado.Location = New System.Drawing.Point(864, 0)
    '
    'PnlNavegacion
    '
    Me.PnlNavegacion.Location = New System.Drawing.Point(202, 465)
    '
    'PnlNroConsedoc
    '
    Me.PnlNroConsedoc.Location = New System.Drawing.Point(8, 0)
    '
    'LblNroRegistrosABC
    '
    Me.LblNroRegistrosABC.Location = New System.Drawing.Point(203, 450)
    '
    'CntBuscarPorAbc
    '
    Me.CntBuscarPorAbc.Location = New System.Drawing.Point(206, 418)
    '
    'TxtSeEjecutaV1
    '
    Me.TxtSeEjecutaV1.Location = New System.Drawing.Point(371, 482)
    Me.TxtSeEjecutaV1.Text = "0"
    '
    'TxtPk
    '
    Me.TxtPk.Location = New System.Drawing.Point(15, 4)
    '
    'TreeView01
    '
    Me.TreeView01.Cursor = System.Windows.Forms.Cursors.Hand
    Me.TreeView01.Location = New System.Drawing.Point(12, 32)
    Me.TreeView01.Name = "TreeView01"
    Me.TreeView01.Size = New System.Drawing.Size(538, 362)
    Me.TreeView01.TabIndex = 46
    '
    'Label7
    '
    Me.Label7.AutoSize = True
    Me.Label7.BackColor = System.Drawing.Color.Transparent
    Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label7.Location = New System.Drawing.Point(4, 96)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(71, 13)
    Me.Label7.TabIndex = 58
    Me.Label7.Text = "Contra Cta."
    '
    'Label6
    '
    Me.Label6.AutoSize = True
    Me.Label6.BackColor = System.Drawing.Color.Transparent
    Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label6.Location = New System.Drawing.Point(24, 6)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(51, 13)
    Me.Label6.TabIndex = 57
    Me.Label6.Text = "Cuenta:"
    '
    'BtnCtaQui2
    '
    Me.BtnCtaQui2.Cursor = System.Windows.Forms.Cursors.Hand
    Me.BtnCtaQui2.Enabled = False
    Me.BtnCtaQui2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.BtnCtaQui2.Location = New System.Drawing.Point(411, 92)
    Me.BtnCtaQui2.Name = "BtnCtaQui2"
    Me.BtnCtaQui2.Size = New System.Drawing.Size(24, 23)
    Me.BtnCtaQui2.TabIndex = 56
    Me.BtnCtaQui2.Text = "-"
    Me.BtnCtaQui2.UseVisualStyleBackColor = True
    '
    'BtnCtaIng2
    '
    Me.BtnCtaIng2.Cursor = System.Windows.Forms.Cursors.Hand
    Me.BtnCtaIng2.Enabled = False
    Me.BtnCtaIng2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.BtnCtaIng2.Location = New System.Drawing.Point(387, 92)
    Me.BtnCtaIng2.Name = "BtnCtaIng2"
    Me.BtnCtaIng2.Size = New System.Drawing.Size(24, 23)
    Me.BtnCtaIng2.TabIndex = 55
    Me.BtnCtaIng2.Text = "+"
    Me.BtnCtaIng2.UseVisualStyleBackColor = True
    '
    'BtnCtaQui1
    '
    Me.BtnCtaQui1.Cursor = System.Windows.Forms.Cursors.Hand
    Me.BtnCtaQui1.Enabled = False
    Me.BtnCtaQui1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.BtnCtaQui1.Location = New System.Drawing.Point(411, 1)
    Me.BtnCtaQui1.Name = "BtnCtaQui1"
    Me.BtnCtaQui1.Size = New System.Drawing.Size(24, 23)
    Me.BtnCtaQui1.TabIndex = 54
    Me.BtnCtaQui1.Text = "-"
    Me.BtnCtaQui1.UseVisualStyleBackColor = True
    '
    'BtnCtaIng1
    '
    Me.BtnCtaIng1.Cursor = System.Windows.Forms.Cursors.Hand
    Me.BtnCtaIng1.Enabled = False
    Me.BtnCtaIng1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.BtnCtaIng1.Location = New System.Drawing.Point(387, 1)
    Me.BtnCtaIng1.Name = "BtnCtaIng1"
    Me.BtnCtaIng1.Size = New System.Drawing.Size(24, 23)
    Me.BtnCtaIng1.TabIndex = 53
    Me.BtnCtaIng1.Text = "+"
    Me.BtnCtaIng1.UseVisualStyleBackColor = True
    '
    'Txtrrb_contra_cta
    '
    Me.Txtrrb_contra_cta.Location = New System.Drawing.Point(78, 93)
    Me.Txtrrb_contra_cta.Name = "Txtrrb_contra_cta"
    Me.Txtrrb_contra_cta.ReadOnly = True
    Me.Txtrrb_contra_cta.Size = New System.Drawing.Size(310, 20)
    Me.Txtrrb_contra_cta.TabIndex = 52
    '
    'Txtrrb_cuenta
    '
    Me.Txtrrb_cuenta.Location = New System.Drawing.Point(78, 3)
    Me.Txtrrb_cuenta.Name = "Txtrrb_cuenta"
    Me.Txtrrb_cuenta.ReadOnly = True
    Me.Txtrrb_cuenta.Size = New System.Drawing.Size(310, 20)
    Me.Txtrrb_cuenta.TabIndex = 51
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.BackColor = System.Drawing.Color.Transparent
    Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.Location = New System.Drawing.Point(561, 58)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(65, 13)
    Me.Label2.TabIndex = 60
    Me.Label2.Text = "Concepto:"
    '
    'TxtRrb_Nombre
    '
    Me.TxtRrb_Nombre.Enabled = False
    Me.TxtRrb_Nombre.Location = New System.Drawing.Point(629, 55)
    Me.TxtRrb_Nombre.Name = "TxtRrb_Nombre"
    Me.TxtRrb_Nombre.Size = New System.Drawing.Size(354, 20)
    Me.TxtRrb_Nombre.TabIndex = 59
    '
    'Txtrrb_nivel
    '
    Me.Txtrrb_nivel.Location = New System.Drawing.Point(574, 344)
    Me.Txtrrb_nivel.Name = "Txtrrb_nivel"
    Me.Txtrrb_nivel.ReadOnly = True
    Me.Txtrrb_nivel.Size = New System.Drawing.Size(69, 20)
    Me.Txtrrb_nivel.TabIndex = 61
    Me.Txtrrb_nivel.Visible = False
    '
    'Txtrrb_id
    '
    Me.Txtrrb_id.Location = New System.Drawing.Point(574, 318)
    Me.Txtrrb_id.Name = "Txtrrb_id"
    Me.Txtrrb_id.ReadOnly = True
    Me.Txtrrb_id.Size = New System.Drawing.Size(69, 20)
    Me.Txtrrb_id.TabIndex = 62
    Me.Txtrrb_id.Visible = False
    '
    'Txtrrb_idp
    '
    Me.Txtrrb_idp.Location = New System.Drawing.Point(574, 370)
    Me.Txtrrb_idp.Name = "Txtrrb_idp"
    Me.Txtrrb_idp.ReadOnly = True
    Me.Txtrrb_idp.Size = New System.Drawing.Size(69, 20)
    Me.Txtrrb_idp.TabIndex = 63
    Me.Txtrrb_idp.Visible = False
    '
    'cntTextos
    '
    Me.cntTextos.Controls.Add(Me.Txtrrb_contra_cta_nombre)
    Me.cntTextos.Controls.Add(Me.Txtrrb_cuenta_nombre)
    Me.cntTextos.Controls.Add(Me.Label6)
    Me.cntTextos.Controls.Add(Me.Txtrrb_cuenta)
    Me.cntTextos.Controls.Add(Me.Txtrrb_contra_cta)
    Me.cntTextos.Controls.Add(Me.BtnCtaIng1)
    Me.cntTextos.Controls.Add(Me.BtnCtaQui1)
    Me.cntTextos.Controls.Add(Me.BtnCtaIng2)
    Me.cntTextos.Controls.Add(Me.BtnCtaQui2)
    Me.cntTextos.Controls.Add(Me.Label7)
    Me.cntTextos.Location = New System.Drawing.Point(551, 76)
    Me.cntTextos.Name = "cntTextos"
    Me.cntTextos.Size = New System.Drawing.Size(442, 182)
    Me.cntTextos.TabIndex = 64
    Me.cntTextos.Visible = False
    '
    'Txtrrb_contra_cta_nombre
    '
    Me.Txtrrb_contra_cta_nombre.Location = New System.Drawing.Point(78, 115)
    Me.Txtrrb_contra_cta_nombre.Multiline = True
    Me.Txtrrb_contra_cta_nombre.Name = "Txtrrb_contra_cta_nombre"
    Me.Txtrrb_contra_cta_nombre.ReadOnly = True
    Me.Txtrrb_contra_cta_nombre.Size = New System.Drawing.Size(310, 57)
    Me.Txtrrb_contra_cta_nombre.TabIndex = 60
    '
    'Txtrrb_cuenta_nombre
    '
    Me.Txtrrb_cuenta_nombre.Location = New System.Drawing.Point(78, 25)
    Me.Txtrrb_cuenta_nombre.Multiline = True
    Me.Txtrrb_cuenta_nombre.Name = "Txtrrb_cuenta_nombre"
    Me.Txtrrb_cuenta_nombre.ReadOnly = True
    Me.Txtrrb_cuenta_nombre.Size = New System.Drawing.Size(310, 57)
    Me.Txtrrb_cuenta_nombre.TabIndex = 59
    '
    'CmdAceptar
    '
    Me.CmdAceptar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CmdAceptar.Image = My.Resources.Resources.Aceptar
    Me.CmdAceptar.Location = New System.Drawing.Point(843, 446)
    Me.CmdAceptar.Name = "CmdAceptar"
    Me.CmdAceptar.Size = New System.Drawing.Size(65, 56)
    Me.CmdAceptar.TabIndex = 65
    Me.CmdAceptar.Text = "Aceptar"
    Me.CmdAceptar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
    Me.CmdAceptar.UseVisualStyleBackColor = True
    Me.CmdAceptar.Visible = False
    '
    'Re_Frm_Ingreso_Rubros_Recibos
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.ClientSize = New System.Drawing.Size(991, 508)
    Me.Controls.Add(Me.CmdAceptar)
    Me.Controls.Add(Me.cntTextos)
    Me.Controls.Add(Me.Txtrrb_idp)
    Me.Controls.Add(Me.Txtrrb_id)
    Me.Controls.Add(Me.Txtrrb_nivel)
    Me.Controls.Add(Me.Label2)
    Me.Controls.Add(Me.TxtRrb_Nombre)
    Me.Controls.Add(Me.TreeView01)
    Me.Name = "Re_Frm_Ingreso_Rubros_Recibos"
    Me.Text = "TITULO"
    Me.Controls.SetChildIndex(Me.TxtPk, 0)
    Me.Controls.SetChildIndex(Me.TreeView01, 0)
    Me.Controls.SetChildIndex(Me.TxtRrb_Nombre, 0)
    Me.Controls.SetChildIndex(Me.Label2, 0)
    Me.Controls.SetChildIndex(Me.Txtrrb_nivel, 0)
    Me.Controls.SetChildIndex(Me.Txtrrb_id, 0)
    Me.Controls.SetChildIndex(Me.Txtrrb_idp, 0)
    Me.Controls.SetChildIndex(Me.cntTextos, 0)
    Me.Controls.SetChildIndex(Me.CmdSalir, 0)
    Me.Controls.SetChildIndex(Me.LblTitulo, 0)
    Me.Controls.SetChildIndex(Me.PnlControles, 0)
    Me.Controls.SetChildIndex(Me.LblEstado, 0)
    Me.Controls.SetChildIndex(Me.PnlNavegacion, 0)
    Me.Controls.SetChildIndex(Me.PnlNroConsedoc, 0)
    Me.Controls.SetChildIndex(Me.TxtSeEjecutaV1, 0)
    Me.Controls.SetChildIndex(Me.LblNroRegistrosABC, 0)
    Me.Controls.SetChildIndex(Me.CntBuscarPorAbc, 0)
    Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
    Me.PnlControles.ResumeLayout(False)
    Me.PnlControles.PerformLayout()
    Me.PnlNavegacion.ResumeLayout(False)
    Me.PnlNroConsedoc.ResumeLayout(False)
    Me.PnlNroConsedoc.PerformLayout()
    Me.CntBuscarPorAbc.ResumeLayout(False)
    Me.CntBuscarPorAbc.PerformLayout()
    Me.cntTextos.ResumeLayout(False)
    Me.cntTextos.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

End Sub
    Friend WithEvents TreeView01 As System.Windows.Forms.TreeView
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents BtnCtaQui2 As System.Windows.Forms.Button
    Friend WithEvents BtnCtaIng2 As System.Windows.Forms.Button
    Friend WithEvents BtnCtaQui1 As System.Windows.Forms.Button
    Friend WithEvents BtnCtaIng1 As System.Windows.Forms.Button
    Friend WithEvents Txtrrb_contra_cta As System.Windows.Forms.TextBox
    Friend WithEvents Txtrrb_cuenta As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtRrb_Nombre As System.Windows.Forms.TextBox
    Friend WithEvents Txtrrb_nivel As System.Windows.Forms.TextBox
    Friend WithEvents Txtrrb_id As System.Windows.Forms.TextBox
    Friend WithEvents Txtrrb_idp As System.Windows.Forms.TextBox
    Friend WithEvents cntTextos As System.Windows.Forms.Panel
    Friend WithEvents Txtrrb_contra_cta_nombre As System.Windows.Forms.TextBox
    Friend WithEvents Txtrrb_cuenta_nombre As System.Windows.Forms.TextBox
    Friend WithEvents CmdAceptar As System.Windows.Forms.Button

End Class
