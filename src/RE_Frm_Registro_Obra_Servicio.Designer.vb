<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Re_Frm_Registro_Obra_Servicio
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
        Me.TxtRcd_id = New System.Windows.Forms.TextBox()
        Me.Txtdireccion = New System.Windows.Forms.TextBox()
        Me.Txtsector = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CntBuscaPor.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(462, 118)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(7, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(539, 23)
        Me.LblTitulo.Text = "REGISTRO OBRAS / SERVICIO"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Visible = False
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(388, 117)
        '
        'TxtRcd_id
        '
        Me.TxtRcd_id.Location = New System.Drawing.Point(12, 118)
        Me.TxtRcd_id.Name = "TxtRcd_id"
        Me.TxtRcd_id.Size = New System.Drawing.Size(94, 20)
        Me.TxtRcd_id.TabIndex = 17
        Me.TxtRcd_id.Text = "0"
        Me.TxtRcd_id.Visible = False
        '
        'Txtdireccion
        '
        Me.Txtdireccion.Location = New System.Drawing.Point(114, 38)
        Me.Txtdireccion.Name = "Txtdireccion"
        Me.Txtdireccion.Size = New System.Drawing.Size(419, 20)
        Me.Txtdireccion.TabIndex = 18
        '
        'Txtsector
        '
        Me.Txtsector.Location = New System.Drawing.Point(114, 60)
        Me.Txtsector.Name = "Txtsector"
        Me.Txtsector.Size = New System.Drawing.Size(101, 20)
        Me.Txtsector.TabIndex = 19
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 13)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Obra / Servicio:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(48, 63)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 13)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Nro. CP : "
        '
        'Re_Frm_Registro_Obra_Servicio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(547, 187)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Txtsector)
        Me.Controls.Add(Me.Txtdireccion)
        Me.Controls.Add(Me.TxtRcd_id)
        Me.Name = "Re_Frm_Registro_Obra_Servicio"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.TxtRcd_id, 0)
        Me.Controls.SetChildIndex(Me.Txtdireccion, 0)
        Me.Controls.SetChildIndex(Me.Txtsector, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TxtRcd_id As TextBox
    Friend WithEvents Txtdireccion As System.Windows.Forms.TextBox
    Friend WithEvents Txtsector As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
End Class
