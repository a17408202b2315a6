<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pr_Frm_Compromisos_Certificaciones_Arrastre_Observacion
    Inherits PrilaTor.FrmClaseDialogo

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
        Me.TxtSigTip = New System.Windows.Forms.TextBox()
        Me.TxtAcuTip = New System.Windows.Forms.TextBox()
        Me.TxtObservacion = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtNroDocum = New System.Windows.Forms.TextBox()
        Me.CntBuscaPor.SuspendLayout
        Me.SuspendLayout
        '
        'CmdSalir
        '
        Me.CmdSalir.Image = My.Resources.Resources.btn_cancelar
        Me.CmdSalir.Location = New System.Drawing.Point(596, 253)
        Me.CmdSalir.Text = "Cancelar"
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(681, 23)
        Me.LblTitulo.Text = "OBSERVACION"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Visible = false
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Image = My.Resources.Resources.btn_grabar
        Me.CmdAceptar.Location = New System.Drawing.Point(522, 252)
        Me.CmdAceptar.Text = "Grabar"
        '
        'TxtSigTip
        '
        Me.TxtSigTip.Location = New System.Drawing.Point(264, 271)
        Me.TxtSigTip.Name = "TxtSigTip"
        Me.TxtSigTip.Size = New System.Drawing.Size(100, 20)
        Me.TxtSigTip.TabIndex = 9
        Me.TxtSigTip.Visible = false
        '
        'TxtAcuTip
        '
        Me.TxtAcuTip.Location = New System.Drawing.Point(133, 271)
        Me.TxtAcuTip.Name = "TxtAcuTip"
        Me.TxtAcuTip.Size = New System.Drawing.Size(100, 20)
        Me.TxtAcuTip.TabIndex = 10
        Me.TxtAcuTip.Text = "0"
        Me.TxtAcuTip.Visible = false
        '
        'TxtObservacion
        '
        Me.TxtObservacion.Location = New System.Drawing.Point(12, 51)
        Me.TxtObservacion.Multiline = true
        Me.TxtObservacion.Name = "TxtObservacion"
        Me.TxtObservacion.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtObservacion.Size = New System.Drawing.Size(655, 195)
        Me.TxtObservacion.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(17, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "DOCUMENTO:"
        '
        'TxtNroDocum
        '
        Me.TxtNroDocum.Location = New System.Drawing.Point(113, 26)
        Me.TxtNroDocum.Name = "TxtNroDocum"
        Me.TxtNroDocum.ReadOnly = true
        Me.TxtNroDocum.Size = New System.Drawing.Size(100, 20)
        Me.TxtNroDocum.TabIndex = 13
        '
        'Pr_Frm_Compromisos_Certificaciones_Arrastre_Observacion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.ClientSize = New System.Drawing.Size(674, 318)
        Me.Controls.Add(Me.TxtNroDocum)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtObservacion)
        Me.Controls.Add(Me.TxtAcuTip)
        Me.Controls.Add(Me.TxtSigTip)
        Me.Name = "Pr_Frm_Compromisos_Certificaciones_Arrastre_Observacion"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.TxtSigTip, 0)
        Me.Controls.SetChildIndex(Me.TxtAcuTip, 0)
        Me.Controls.SetChildIndex(Me.TxtObservacion, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.TxtNroDocum, 0)
        Me.CntBuscaPor.ResumeLayout(false)
        Me.CntBuscaPor.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub

    Friend WithEvents TxtSigTip As TextBox
    Friend WithEvents TxtAcuTip As TextBox
    Friend WithEvents TxtObservacion As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents TxtNroDocum As TextBox
End Class
