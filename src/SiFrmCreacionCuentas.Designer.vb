<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SiFrmCreacionCuentas
    Inherits FrmClaseDialogo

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SiFrmCreacionCuentas))
        Me.TxtCuentaBase = New System.Windows.Forms.TextBox()
        Me.ChkActivate = New System.Windows.Forms.CheckBox()
        Me.CmdBuscaCiu = New System.Windows.Forms.Button()
        Me.TxtUltimoNivel = New System.Windows.Forms.TextBox()
        Me.TxtTipoDato = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CmdBuscarPartida = New System.Windows.Forms.Button()
        Me.Txtnivel = New System.Windows.Forms.TextBox()
        Me.CntBuscaPor.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(1040, 23)
        Me.LblTitulo.Text = "CREACION DE CUENTAS"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Location = New System.Drawing.Point(4, 453)
        Me.CntBuscaPor.Size = New System.Drawing.Size(17, 44)
        Me.CntBuscaPor.Visible = False
        '
        'TxtCuentaBase
        '
        Me.TxtCuentaBase.Location = New System.Drawing.Point(890, 27)
        Me.TxtCuentaBase.Name = "TxtCuentaBase"
        Me.TxtCuentaBase.Size = New System.Drawing.Size(100, 20)
        Me.TxtCuentaBase.TabIndex = 9
        Me.TxtCuentaBase.Visible = False
        '
        'ChkActivate
        '
        Me.ChkActivate.AutoSize = True
        Me.ChkActivate.Location = New System.Drawing.Point(909, 53)
        Me.ChkActivate.Name = "ChkActivate"
        Me.ChkActivate.Size = New System.Drawing.Size(81, 17)
        Me.ChkActivate.TabIndex = 11
        Me.ChkActivate.Text = "CheckBox1"
        Me.ChkActivate.UseVisualStyleBackColor = True
        Me.ChkActivate.Visible = False
        '
        'CmdBuscaCiu
        '
        Me.CmdBuscaCiu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdBuscaCiu.Image = CType(resources.GetObject("CmdBuscaCiu.Image"), System.Drawing.Image)
        Me.CmdBuscaCiu.Location = New System.Drawing.Point(357, 53)
        Me.CmdBuscaCiu.Name = "CmdBuscaCiu"
        Me.CmdBuscaCiu.Size = New System.Drawing.Size(25, 23)
        Me.CmdBuscaCiu.TabIndex = 64
        Me.CmdBuscaCiu.UseVisualStyleBackColor = True
        '
        'TxtUltimoNivel
        '
        Me.TxtUltimoNivel.Location = New System.Drawing.Point(892, 76)
        Me.TxtUltimoNivel.Name = "TxtUltimoNivel"
        Me.TxtUltimoNivel.Size = New System.Drawing.Size(100, 20)
        Me.TxtUltimoNivel.TabIndex = 65
        Me.TxtUltimoNivel.Visible = False
        '
        'TxtTipoDato
        '
        Me.TxtTipoDato.Location = New System.Drawing.Point(890, 102)
        Me.TxtTipoDato.Name = "TxtTipoDato"
        Me.TxtTipoDato.Size = New System.Drawing.Size(102, 20)
        Me.TxtTipoDato.TabIndex = 66
        Me.TxtTipoDato.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.CmdBuscarPartida)
        Me.Panel1.Location = New System.Drawing.Point(57, 378)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(374, 131)
        Me.Panel1.TabIndex = 67
        Me.Panel1.Visible = False
        '
        'CmdBuscarPartida
        '
        Me.CmdBuscarPartida.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdBuscarPartida.Image = My.Resources.Resources.view
        Me.CmdBuscarPartida.Location = New System.Drawing.Point(330, 3)
        Me.CmdBuscarPartida.Name = "CmdBuscarPartida"
        Me.CmdBuscarPartida.Size = New System.Drawing.Size(25, 23)
        Me.CmdBuscarPartida.TabIndex = 65
        Me.CmdBuscarPartida.UseVisualStyleBackColor = True
        '
        'Txtnivel
        '
        Me.Txtnivel.Location = New System.Drawing.Point(890, 128)
        Me.Txtnivel.Name = "Txtnivel"
        Me.Txtnivel.Size = New System.Drawing.Size(100, 20)
        Me.Txtnivel.TabIndex = 68
        Me.Txtnivel.Visible = False
        '
        'SiFrmCreacionCuentas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1024, 532)
        Me.Controls.Add(Me.Txtnivel)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TxtTipoDato)
        Me.Controls.Add(Me.TxtUltimoNivel)
        Me.Controls.Add(Me.CmdBuscaCiu)
        Me.Controls.Add(Me.ChkActivate)
        Me.Controls.Add(Me.TxtCuentaBase)
        Me.Name = "SiFrmCreacionCuentas"
        Me.Text = "Creación de Cuentas"
        Me.Controls.SetChildIndex(Me.LblNroRegistros, 0)
        Me.Controls.SetChildIndex(Me.CmdImprimir01, 0)
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.TxtCuentaBase, 0)
        Me.Controls.SetChildIndex(Me.ChkActivate, 0)
        Me.Controls.SetChildIndex(Me.CmdBuscaCiu, 0)
        Me.Controls.SetChildIndex(Me.TxtUltimoNivel, 0)
        Me.Controls.SetChildIndex(Me.TxtTipoDato, 0)
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.Controls.SetChildIndex(Me.Txtnivel, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtCuentaBase As System.Windows.Forms.TextBox
    Friend WithEvents ChkActivate As System.Windows.Forms.CheckBox
    Friend WithEvents CmdBuscaCiu As System.Windows.Forms.Button
    Friend WithEvents TxtUltimoNivel As System.Windows.Forms.TextBox
    Friend WithEvents TxtTipoDato As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CmdBuscarPartida As System.Windows.Forms.Button
    Friend WithEvents Txtnivel As TextBox
End Class
