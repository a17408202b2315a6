<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Se_Frm_Cambiar_Contrasena
    Inherits FrmClaseBuscar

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
        Me.TxtClaveActual = New System.Windows.Forms.TextBox()
        Me.TxtClaveNueva = New System.Windows.Forms.TextBox()
        Me.TxtClaveConfirma = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CntBuscaPor.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(395, 141)
        Me.CmdSalir.TabIndex = 4
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(480, 23)
        Me.LblTitulo.Text = "CAMBIAR CONTRASEÑA"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Visible = False
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Enabled = False
        Me.CmdAceptar.Location = New System.Drawing.Point(318, 141)
        Me.CmdAceptar.TabIndex = 3
        '
        'TxtClaveActual
        '
        Me.TxtClaveActual.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtClaveActual.Location = New System.Drawing.Point(152, 43)
        Me.TxtClaveActual.Name = "TxtClaveActual"
        Me.TxtClaveActual.PasswordChar = Global.Microsoft.VisualBasic.ChrW(38)
        Me.TxtClaveActual.Size = New System.Drawing.Size(314, 23)
        Me.TxtClaveActual.TabIndex = 0
        '
        'TxtClaveNueva
        '
        Me.TxtClaveNueva.Enabled = False
        Me.TxtClaveNueva.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtClaveNueva.Location = New System.Drawing.Point(152, 69)
        Me.TxtClaveNueva.Name = "TxtClaveNueva"
        Me.TxtClaveNueva.PasswordChar = Global.Microsoft.VisualBasic.ChrW(38)
        Me.TxtClaveNueva.Size = New System.Drawing.Size(314, 23)
        Me.TxtClaveNueva.TabIndex = 1
        '
        'TxtClaveConfirma
        '
        Me.TxtClaveConfirma.Enabled = False
        Me.TxtClaveConfirma.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtClaveConfirma.Location = New System.Drawing.Point(152, 95)
        Me.TxtClaveConfirma.Name = "TxtClaveConfirma"
        Me.TxtClaveConfirma.PasswordChar = Global.Microsoft.VisualBasic.ChrW(38)
        Me.TxtClaveConfirma.Size = New System.Drawing.Size(314, 23)
        Me.TxtClaveConfirma.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(33, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(115, 13)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Contraseña Actual:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(32, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(116, 13)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Contraseña Nueva:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 99)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(132, 13)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Confirmar Contraseña:"
        '
        'Se_Frm_Cambiar_Contrasena
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(482, 210)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtClaveConfirma)
        Me.Controls.Add(Me.TxtClaveNueva)
        Me.Controls.Add(Me.TxtClaveActual)
        Me.Name = "Se_Frm_Cambiar_Contrasena"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.TxtClaveActual, 0)
        Me.Controls.SetChildIndex(Me.TxtClaveNueva, 0)
        Me.Controls.SetChildIndex(Me.TxtClaveConfirma, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtClaveActual As System.Windows.Forms.TextBox
    Friend WithEvents TxtClaveNueva As System.Windows.Forms.TextBox
    Friend WithEvents TxtClaveConfirma As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
