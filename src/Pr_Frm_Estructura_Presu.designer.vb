<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pr_Frm_Estructura_Presu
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Pr_Frm_Estructura_Presu))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.CmdEditar = New System.Windows.Forms.Button()
        Me.CmdNuevo = New System.Windows.Forms.Button()
        Me.CmdCancelar = New System.Windows.Forms.Button()
        Me.CmdGrabar = New System.Windows.Forms.Button()
        Me.PnlUG = New System.Windows.Forms.Panel()
        Me.PnlComp = New System.Windows.Forms.Panel()
        Me.PnlProy = New System.Windows.Forms.Panel()
        Me.TxtNiveles = New System.Windows.Forms.TextBox()
        Me.TxtTieneMov = New System.Windows.Forms.TextBox()
        Me.CntBuscaPor.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(827, 481)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(926, 23)
        Me.LblTitulo.Text = "ESTRUCTURA PARTIDA PRESUPUESTARIA DE GASTOS"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Location = New System.Drawing.Point(551, 488)
        Me.CntBuscaPor.Size = New System.Drawing.Size(67, 44)
        Me.CntBuscaPor.Visible = False
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(750, 483)
        Me.CmdAceptar.Size = New System.Drawing.Size(71, 53)
        Me.CmdAceptar.Visible = False
        '
        'LblNroRegistros
        '
        Me.LblNroRegistros.Location = New System.Drawing.Point(155, 519)
        Me.LblNroRegistros.Visible = False
        '
        'CmdImprimir01
        '
        Me.CmdImprimir01.Location = New System.Drawing.Point(646, 483)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(22, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = " NIVEL"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(78, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "DESCRIPCION"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(268, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "LONG."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(325, 43)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "ASOC."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(414, 43)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(39, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "FOCE"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(514, 43)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(104, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "ORIENT. GASTO"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(620, 43)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(74, 13)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "UNI. GEST."
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(706, 43)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(87, 13)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "COMPETENC."
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(799, 43)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(74, 13)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "NIV. PROY."
        '
        'CmdEditar
        '
        Me.CmdEditar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdEditar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdEditar.Image = My.Resources.Resources.btn_editar
        Me.CmdEditar.Location = New System.Drawing.Point(81, 481)
        Me.CmdEditar.Name = "CmdEditar"
        Me.CmdEditar.Size = New System.Drawing.Size(68, 59)
        Me.CmdEditar.TabIndex = 21
        Me.CmdEditar.Text = "Editar"
        Me.CmdEditar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdEditar.UseVisualStyleBackColor = True
        '
        'CmdNuevo
        '
        Me.CmdNuevo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdNuevo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdNuevo.Image = CType(resources.GetObject("CmdNuevo.Image"), System.Drawing.Image)
        Me.CmdNuevo.Location = New System.Drawing.Point(7, 481)
        Me.CmdNuevo.Name = "CmdNuevo"
        Me.CmdNuevo.Size = New System.Drawing.Size(68, 59)
        Me.CmdNuevo.TabIndex = 19
        Me.CmdNuevo.Text = "Nuevo"
        Me.CmdNuevo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdNuevo.UseVisualStyleBackColor = True
        '
        'CmdCancelar
        '
        Me.CmdCancelar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdCancelar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdCancelar.Image = My.Resources.Resources.btn_cancelar
        Me.CmdCancelar.Location = New System.Drawing.Point(81, 481)
        Me.CmdCancelar.Name = "CmdCancelar"
        Me.CmdCancelar.Size = New System.Drawing.Size(68, 59)
        Me.CmdCancelar.TabIndex = 22
        Me.CmdCancelar.Text = "Cancelar"
        Me.CmdCancelar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdCancelar.UseVisualStyleBackColor = True
        Me.CmdCancelar.Visible = False
        '
        'CmdGrabar
        '
        Me.CmdGrabar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdGrabar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGrabar.Image = My.Resources.Resources.btn_grabar
        Me.CmdGrabar.Location = New System.Drawing.Point(7, 481)
        Me.CmdGrabar.Name = "CmdGrabar"
        Me.CmdGrabar.Size = New System.Drawing.Size(68, 59)
        Me.CmdGrabar.TabIndex = 20
        Me.CmdGrabar.Text = "Grabar"
        Me.CmdGrabar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdGrabar.UseVisualStyleBackColor = True
        Me.CmdGrabar.Visible = False
        '
        'PnlUG
        '
        Me.PnlUG.Location = New System.Drawing.Point(627, 59)
        Me.PnlUG.Name = "PnlUG"
        Me.PnlUG.Size = New System.Drawing.Size(67, 414)
        Me.PnlUG.TabIndex = 23
        '
        'PnlComp
        '
        Me.PnlComp.Location = New System.Drawing.Point(717, 59)
        Me.PnlComp.Name = "PnlComp"
        Me.PnlComp.Size = New System.Drawing.Size(67, 414)
        Me.PnlComp.TabIndex = 24
        '
        'PnlProy
        '
        Me.PnlProy.Location = New System.Drawing.Point(802, 59)
        Me.PnlProy.Name = "PnlProy"
        Me.PnlProy.Size = New System.Drawing.Size(67, 414)
        Me.PnlProy.TabIndex = 24
        '
        'TxtNiveles
        '
        Me.TxtNiveles.Location = New System.Drawing.Point(380, 500)
        Me.TxtNiveles.Name = "TxtNiveles"
        Me.TxtNiveles.Size = New System.Drawing.Size(73, 20)
        Me.TxtNiveles.TabIndex = 25
        Me.TxtNiveles.Text = "0"
        Me.TxtNiveles.Visible = False
        '
        'TxtTieneMov
        '
        Me.TxtTieneMov.Location = New System.Drawing.Point(240, 500)
        Me.TxtTieneMov.Name = "TxtTieneMov"
        Me.TxtTieneMov.Size = New System.Drawing.Size(73, 20)
        Me.TxtTieneMov.TabIndex = 26
        Me.TxtTieneMov.Text = "0"
        Me.TxtTieneMov.Visible = False
        '
        'Pr_Frm_Estructura_Presu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(910, 544)
        Me.Controls.Add(Me.TxtTieneMov)
        Me.Controls.Add(Me.TxtNiveles)
        Me.Controls.Add(Me.PnlProy)
        Me.Controls.Add(Me.PnlComp)
        Me.Controls.Add(Me.PnlUG)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CmdEditar)
        Me.Controls.Add(Me.CmdCancelar)
        Me.Controls.Add(Me.CmdNuevo)
        Me.Controls.Add(Me.CmdGrabar)
        Me.Name = "Pr_Frm_Estructura_Presu"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.LblNroRegistros, 0)
        Me.Controls.SetChildIndex(Me.CmdImprimir01, 0)
        Me.Controls.SetChildIndex(Me.TxtSeEjecutaV1, 0)
        Me.Controls.SetChildIndex(Me.CmdGrabar, 0)
        Me.Controls.SetChildIndex(Me.CmdNuevo, 0)
        Me.Controls.SetChildIndex(Me.CmdCancelar, 0)
        Me.Controls.SetChildIndex(Me.CmdEditar, 0)
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Controls.SetChildIndex(Me.Label6, 0)
        Me.Controls.SetChildIndex(Me.Label7, 0)
        Me.Controls.SetChildIndex(Me.Label8, 0)
        Me.Controls.SetChildIndex(Me.Label9, 0)
        Me.Controls.SetChildIndex(Me.PnlUG, 0)
        Me.Controls.SetChildIndex(Me.PnlComp, 0)
        Me.Controls.SetChildIndex(Me.PnlProy, 0)
        Me.Controls.SetChildIndex(Me.TxtNiveles, 0)
        Me.Controls.SetChildIndex(Me.TxtTieneMov, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Public WithEvents CmdEditar As Button
    Public WithEvents CmdNuevo As Button
    Public WithEvents CmdCancelar As Button
    Public WithEvents CmdGrabar As Button
    Friend WithEvents PnlUG As Panel
    Friend WithEvents PnlComp As Panel
    Friend WithEvents PnlProy As Panel
    Friend WithEvents TxtNiveles As TextBox
    Friend WithEvents TxtTieneMov As TextBox
End Class
