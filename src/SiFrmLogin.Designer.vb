<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SiFrmLogin
    Inherits System.Windows.Forms.Form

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
        Me.ImgLogotipo = New System.Windows.Forms.PictureBox()
        Me.LblTitulo = New System.Windows.Forms.Label()
        Me.ImgUsuario = New System.Windows.Forms.PictureBox()
        Me.LblUsuario = New System.Windows.Forms.Label()
        Me.TxtUsuario = New System.Windows.Forms.TextBox()
        Me.ImgClave = New System.Windows.Forms.PictureBox()
        Me.LblClave = New System.Windows.Forms.Label()
        Me.TxtClave = New System.Windows.Forms.TextBox()
        Me.LblBaseDatos = New System.Windows.Forms.Label()
        Me.CmdAceptar = New System.Windows.Forms.Button()
        Me.CmdCancelar = New System.Windows.Forms.Button()
        CType(Me.ImgLogotipo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgUsuario, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgClave, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImgLogotipo
        '
        Me.ImgLogotipo.Image = Global.PrilaTor.My.Resources.Resources.logotipo
        Me.ImgLogotipo.Location = New System.Drawing.Point(12, 38)
        Me.ImgLogotipo.Name = "ImgLogotipo"
        Me.ImgLogotipo.Size = New System.Drawing.Size(120, 120)
        Me.ImgLogotipo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImgLogotipo.TabStop = False
        '
        'LblTitulo
        '
        Me.LblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTitulo.Location = New System.Drawing.Point(0, 5)
        Me.LblTitulo.Name = "LblTitulo"
        Me.LblTitulo.Size = New System.Drawing.Size(420, 25)
        Me.LblTitulo.Text = "INICIO DE SESIÓN"
        Me.LblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ImgUsuario
        '
        Me.ImgUsuario.Image = Global.PrilaTor.My.Resources.Resources.user1
        Me.ImgUsuario.Location = New System.Drawing.Point(145, 50)
        Me.ImgUsuario.Name = "ImgUsuario"
        Me.ImgUsuario.Size = New System.Drawing.Size(24, 24)
        Me.ImgUsuario.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImgUsuario.TabStop = False
        '
        'LblUsuario
        '
        Me.LblUsuario.AutoSize = True
        Me.LblUsuario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUsuario.Location = New System.Drawing.Point(172, 55)
        Me.LblUsuario.Name = "LblUsuario"
        Me.LblUsuario.Text = "Usuario:"
        '
        'TxtUsuario
        '
        Me.TxtUsuario.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtUsuario.Location = New System.Drawing.Point(250, 52)
        Me.TxtUsuario.Name = "TxtUsuario"
        Me.TxtUsuario.Size = New System.Drawing.Size(155, 20)
        Me.TxtUsuario.TabIndex = 0
        '
        'ImgClave
        '
        Me.ImgClave.Image = Global.PrilaTor.My.Resources.Resources.key
        Me.ImgClave.Location = New System.Drawing.Point(145, 82)
        Me.ImgClave.Name = "ImgClave"
        Me.ImgClave.Size = New System.Drawing.Size(24, 24)
        Me.ImgClave.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImgClave.TabStop = False
        '
        'LblClave
        '
        Me.LblClave.AutoSize = True
        Me.LblClave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblClave.Location = New System.Drawing.Point(172, 87)
        Me.LblClave.Name = "LblClave"
        Me.LblClave.Text = "Contraseña:"
        '
        'TxtClave
        '
        Me.TxtClave.Location = New System.Drawing.Point(250, 84)
        Me.TxtClave.Name = "TxtClave"
        Me.TxtClave.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtClave.Size = New System.Drawing.Size(155, 20)
        Me.TxtClave.TabIndex = 1
        '
        'LblBaseDatos
        '
        Me.LblBaseDatos.AutoSize = True
        Me.LblBaseDatos.Location = New System.Drawing.Point(145, 115)
        Me.LblBaseDatos.Name = "LblBaseDatos"
        Me.LblBaseDatos.Text = "BASE DE DATOS:"
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdAceptar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAceptar.Image = Global.PrilaTor.My.Resources.Resources.login
        Me.CmdAceptar.Location = New System.Drawing.Point(257, 140)
        Me.CmdAceptar.Name = "CmdAceptar"
        Me.CmdAceptar.Size = New System.Drawing.Size(71, 57)
        Me.CmdAceptar.TabIndex = 2
        Me.CmdAceptar.Text = "Aceptar"
        Me.CmdAceptar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdAceptar.UseVisualStyleBackColor = True
        '
        'CmdCancelar
        '
        Me.CmdCancelar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdCancelar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdCancelar.Image = Global.PrilaTor.My.Resources.Resources.Cancelar
        Me.CmdCancelar.Location = New System.Drawing.Point(334, 140)
        Me.CmdCancelar.Name = "CmdCancelar"
        Me.CmdCancelar.Size = New System.Drawing.Size(71, 57)
        Me.CmdCancelar.TabIndex = 3
        Me.CmdCancelar.Text = "Cancelar"
        Me.CmdCancelar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdCancelar.UseVisualStyleBackColor = True
        '
        'SiFrmLogin
        '
        Me.AcceptButton = Me.CmdAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDark
        Me.CancelButton = Me.CmdCancelar
        Me.ClientSize = New System.Drawing.Size(420, 210)
        Me.Controls.Add(Me.CmdCancelar)
        Me.Controls.Add(Me.CmdAceptar)
        Me.Controls.Add(Me.LblBaseDatos)
        Me.Controls.Add(Me.TxtClave)
        Me.Controls.Add(Me.LblClave)
        Me.Controls.Add(Me.ImgClave)
        Me.Controls.Add(Me.TxtUsuario)
        Me.Controls.Add(Me.LblUsuario)
        Me.Controls.Add(Me.ImgUsuario)
        Me.Controls.Add(Me.LblTitulo)
        Me.Controls.Add(Me.ImgLogotipo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SiFrmLogin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PrilaTor - Inicio de sesión"
        CType(Me.ImgLogotipo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgUsuario, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgClave, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ImgLogotipo As System.Windows.Forms.PictureBox
    Friend WithEvents LblTitulo As System.Windows.Forms.Label
    Friend WithEvents ImgUsuario As System.Windows.Forms.PictureBox
    Friend WithEvents LblUsuario As System.Windows.Forms.Label
    Friend WithEvents TxtUsuario As System.Windows.Forms.TextBox
    Friend WithEvents ImgClave As System.Windows.Forms.PictureBox
    Friend WithEvents LblClave As System.Windows.Forms.Label
    Friend WithEvents TxtClave As System.Windows.Forms.TextBox
    Friend WithEvents LblBaseDatos As System.Windows.Forms.Label
    Friend WithEvents CmdAceptar As System.Windows.Forms.Button
    Friend WithEvents CmdCancelar As System.Windows.Forms.Button
End Class
