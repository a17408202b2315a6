<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SiFrmConsedoc
    Inherits PrilaTor.FrmClaseDialogo

    'Control reemplaza a Dispose para limpiar la lista de componentes.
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
        Me.TxtSigTip = New System.Windows.Forms.TextBox()
        Me.TxtAcuTip = New System.Windows.Forms.TextBox()
        Me.OptIntExt00 = New System.Windows.Forms.RadioButton()
        Me.OptIntExt01 = New System.Windows.Forms.RadioButton()
        Me.TxtCns_numero = New System.Windows.Forms.TextBox()
        Me.TxtCns_IntExt = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CntBuscaPor.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(413, 89)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(-1, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(496, 23)
        Me.LblTitulo.Text = "CONSEDOC"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Visible = False
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Image = My.Resources.Resources.btn_grabar
        Me.CmdAceptar.Location = New System.Drawing.Point(339, 88)
        Me.CmdAceptar.Text = "Grabar"
        '
        'TxtSigTip
        '
        Me.TxtSigTip.Location = New System.Drawing.Point(218, 107)
        Me.TxtSigTip.Name = "TxtSigTip"
        Me.TxtSigTip.Size = New System.Drawing.Size(100, 20)
        Me.TxtSigTip.TabIndex = 9
        Me.TxtSigTip.Visible = False
        '
        'TxtAcuTip
        '
        Me.TxtAcuTip.Location = New System.Drawing.Point(218, 133)
        Me.TxtAcuTip.Name = "TxtAcuTip"
        Me.TxtAcuTip.Size = New System.Drawing.Size(100, 20)
        Me.TxtAcuTip.TabIndex = 10
        Me.TxtAcuTip.Visible = False
        '
        'OptIntExt00
        '
        Me.OptIntExt00.Appearance = System.Windows.Forms.Appearance.Button
        Me.OptIntExt00.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OptIntExt00.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptIntExt00.Location = New System.Drawing.Point(124, 33)
        Me.OptIntExt00.Name = "OptIntExt00"
        Me.OptIntExt00.Size = New System.Drawing.Size(121, 24)
        Me.OptIntExt00.TabIndex = 11
        Me.OptIntExt00.TabStop = True
        Me.OptIntExt00.Text = "INTERNOS"
        Me.OptIntExt00.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.OptIntExt00.UseVisualStyleBackColor = True
        '
        'OptIntExt01
        '
        Me.OptIntExt01.Appearance = System.Windows.Forms.Appearance.Button
        Me.OptIntExt01.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OptIntExt01.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptIntExt01.Location = New System.Drawing.Point(251, 33)
        Me.OptIntExt01.Name = "OptIntExt01"
        Me.OptIntExt01.Size = New System.Drawing.Size(121, 24)
        Me.OptIntExt01.TabIndex = 12
        Me.OptIntExt01.TabStop = True
        Me.OptIntExt01.Text = "EXTERNOS"
        Me.OptIntExt01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.OptIntExt01.UseVisualStyleBackColor = True
        '
        'TxtCns_numero
        '
        Me.TxtCns_numero.Location = New System.Drawing.Point(83, 63)
        Me.TxtCns_numero.Name = "TxtCns_numero"
        Me.TxtCns_numero.Size = New System.Drawing.Size(401, 20)
        Me.TxtCns_numero.TabIndex = 13
        '
        'TxtCns_IntExt
        '
        Me.TxtCns_IntExt.Location = New System.Drawing.Point(49, 107)
        Me.TxtCns_IntExt.Name = "TxtCns_IntExt"
        Me.TxtCns_IntExt.Size = New System.Drawing.Size(88, 20)
        Me.TxtCns_IntExt.TabIndex = 14
        Me.TxtCns_IntExt.Text = "1"
        Me.TxtCns_IntExt.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 66)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "NUMERO:"
        '
        'SiFrmConsedoc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(497, 157)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtCns_IntExt)
        Me.Controls.Add(Me.TxtCns_numero)
        Me.Controls.Add(Me.OptIntExt01)
        Me.Controls.Add(Me.OptIntExt00)
        Me.Controls.Add(Me.TxtAcuTip)
        Me.Controls.Add(Me.TxtSigTip)
        Me.Name = "SiFrmConsedoc"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.TxtSigTip, 0)
        Me.Controls.SetChildIndex(Me.TxtAcuTip, 0)
        Me.Controls.SetChildIndex(Me.OptIntExt00, 0)
        Me.Controls.SetChildIndex(Me.OptIntExt01, 0)
        Me.Controls.SetChildIndex(Me.TxtCns_numero, 0)
        Me.Controls.SetChildIndex(Me.TxtCns_IntExt, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtSigTip As System.Windows.Forms.TextBox
    Friend WithEvents TxtAcuTip As System.Windows.Forms.TextBox
    Friend WithEvents OptIntExt00 As System.Windows.Forms.RadioButton
    Friend WithEvents OptIntExt01 As System.Windows.Forms.RadioButton
    Friend WithEvents TxtCns_numero As System.Windows.Forms.TextBox
    Friend WithEvents TxtCns_IntExt As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
