<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmClaseBuscar
    Inherits FrmClaseDialogo

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TxtSeEjecutaV1 = New System.Windows.Forms.TextBox()
        Me.CntBuscaPor.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(831, 453)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(25, 9)
        Me.LblTitulo.Size = New System.Drawing.Size(873, 23)
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Location = New System.Drawing.Point(12, 453)
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(677, 453)
        '
        'CmdImprimir01
        '
        Me.CmdImprimir01.Location = New System.Drawing.Point(754, 453)
        '
        'TxtSeEjecutaV1
        '
        Me.TxtSeEjecutaV1.Location = New System.Drawing.Point(802, 25)
        Me.TxtSeEjecutaV1.Name = "TxtSeEjecutaV1"
        Me.TxtSeEjecutaV1.Size = New System.Drawing.Size(100, 20)
        Me.TxtSeEjecutaV1.TabIndex = 9
        Me.TxtSeEjecutaV1.Visible = False
        '
        'FrmClaseBuscar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(910, 519)
        Me.Controls.Add(Me.TxtSeEjecutaV1)
        Me.Name = "FrmClaseBuscar"
        Me.Text = "Buscar"
        Me.Controls.SetChildIndex(Me.LblNroRegistros, 0)
        Me.Controls.SetChildIndex(Me.CmdImprimir01, 0)
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.TxtSeEjecutaV1, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents TxtSeEjecutaV1 As TextBox
End Class
