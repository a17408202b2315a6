<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Gr_Frm_Ingreso_Detalle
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
        Me.TxtDetalle = New System.Windows.Forms.TextBox()
        Me.TxtGrnId = New System.Windows.Forms.TextBox()
        Me.CntBuscaPor.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(445, 255)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(12, 9)
        Me.LblTitulo.Size = New System.Drawing.Size(504, 23)
        Me.LblTitulo.Text = "DETALLE DE GARANTIA PARA DEVOLUCION"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Visible = False
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(368, 255)
        '
        'TxtDetalle
        '
        Me.TxtDetalle.Location = New System.Drawing.Point(12, 35)
        Me.TxtDetalle.Multiline = True
        Me.TxtDetalle.Name = "TxtDetalle"
        Me.TxtDetalle.Size = New System.Drawing.Size(502, 214)
        Me.TxtDetalle.TabIndex = 6
        '
        'TxtGrnId
        '
        Me.TxtGrnId.Location = New System.Drawing.Point(21, 255)
        Me.TxtGrnId.Name = "TxtGrnId"
        Me.TxtGrnId.Size = New System.Drawing.Size(100, 20)
        Me.TxtGrnId.TabIndex = 7
        Me.TxtGrnId.Visible = False
        '
        'Gr_Frm_Ingreso_Detalle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(526, 321)
        Me.Controls.Add(Me.TxtGrnId)
        Me.Controls.Add(Me.TxtDetalle)
        Me.Name = "Gr_Frm_Ingreso_Detalle"
        Me.Text = "Dialogo - [FrmClaseDialogo]"
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.TxtDetalle, 0)
        Me.Controls.SetChildIndex(Me.TxtGrnId, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtDetalle As TextBox
    Friend WithEvents TxtGrnId As TextBox
End Class
