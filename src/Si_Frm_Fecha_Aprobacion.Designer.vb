<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Si_Frm_Fecha_Aprobacion
    Inherits PrilaTor.FrmClaseDialogo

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
        Me.ClnFechaAprobacion = New System.Windows.Forms.MonthCalendar()
        Me.CntBuscaPor.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(200, 206)
        Me.CmdSalir.Text = "Cancelar"
        '
        'LblTitulo
        '
        Me.LblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTitulo.Location = New System.Drawing.Point(2, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(292, 23)
        Me.LblTitulo.Text = "FECHA DE APROBACION"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Location = New System.Drawing.Point(311, 63)
        Me.CntBuscaPor.Size = New System.Drawing.Size(79, 28)
        Me.CntBuscaPor.Visible = False
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(126, 205)
        '
        'ClnFechaAprobacion
        '
        Me.ClnFechaAprobacion.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ClnFechaAprobacion.Location = New System.Drawing.Point(23, 32)
        Me.ClnFechaAprobacion.Name = "ClnFechaAprobacion"
        Me.ClnFechaAprobacion.TabIndex = 10
        '
        'Si_Frm_Fecha_Aprobacion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(295, 266)
        Me.Controls.Add(Me.ClnFechaAprobacion)
        Me.Name = "Si_Frm_Fecha_Aprobacion"
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.ClnFechaAprobacion, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ClnFechaAprobacion As System.Windows.Forms.MonthCalendar
End Class
