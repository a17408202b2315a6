<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Se_Frm_Usuarios
    Inherits PrilaTor.FrmClase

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
        Me.TxtCodUsu = New System.Windows.Forms.TextBox()
        Me.TxtNombUsu = New System.Windows.Forms.TextBox()
        Me.txtDescrip = New System.Windows.Forms.TextBox()
        Me.ChkEstado = New System.Windows.Forms.CheckBox()
        Me.TxtCedRuc = New System.Windows.Forms.TextBox()
        Me.TxtNombreEmpleado = New System.Windows.Forms.TextBox()
        Me.TxtNombreDepart = New System.Windows.Forms.TextBox()
        Me.TxtDepartamento = New System.Windows.Forms.TextBox()
        Me.CmbUsuSerie = New System.Windows.Forms.ComboBox()
        Me.ChkUsuSerie = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.PnlEmpleado = New System.Windows.Forms.Panel()
        Me.BtnBuscarEmpleado = New System.Windows.Forms.Button()
        Me.ChkEmpleado = New System.Windows.Forms.CheckBox()
        Me.ChkSistema = New System.Windows.Forms.CheckBox()
        Me.ChkCtrolBI = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtClave = New System.Windows.Forms.TextBox()
        Me.ChkUsrWeb = New System.Windows.Forms.CheckBox()
        Me.ChkCorreoOrigen = New System.Windows.Forms.CheckBox()
        Me.PnlCorreoOrigen = New System.Windows.Forms.Panel()
        Me.Txtcorreo_origen = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Txtpass_origen = New System.Windows.Forms.TextBox()
        Me.PnlControles.SuspendLayout()
        Me.PnlNavegacion.SuspendLayout()
        Me.PnlEmpleado.SuspendLayout()
        Me.PnlCorreoOrigen.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(766, 457)
        Me.CmdSalir.TabIndex = 9
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(783, 23)
        Me.LblTitulo.Text = "CREACIÓN / MODIFICACION DE USUARIOS"
        '
        'CmdNuevo
        '
        Me.CmdNuevo.TabIndex = 0
        '
        'CmdEditar
        '
        Me.CmdEditar.TabIndex = 1
        '
        'CmdBuscar
        '
        Me.CmdBuscar.TabIndex = 2
        '
        'PnlControles
        '
        Me.PnlControles.Location = New System.Drawing.Point(12, 457)
        Me.PnlControles.Size = New System.Drawing.Size(249, 61)
        Me.PnlControles.TabIndex = 8
        '
        'LblEstado
        '
        Me.LblEstado.Location = New System.Drawing.Point(864, 0)
        '
        'PnlNavegacion
        '
        Me.PnlNavegacion.Location = New System.Drawing.Point(280, 478)
        Me.PnlNavegacion.Visible = False
        '
        'TxtCodUsu
        '
        Me.TxtCodUsu.Enabled = False
        Me.TxtCodUsu.Location = New System.Drawing.Point(219, 64)
        Me.TxtCodUsu.Name = "TxtCodUsu"
        Me.TxtCodUsu.Size = New System.Drawing.Size(100, 20)
        Me.TxtCodUsu.TabIndex = 0
        '
        'TxtNombUsu
        '
        Me.TxtNombUsu.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtNombUsu.Enabled = False
        Me.TxtNombUsu.Location = New System.Drawing.Point(219, 86)
        Me.TxtNombUsu.Name = "TxtNombUsu"
        Me.TxtNombUsu.Size = New System.Drawing.Size(190, 20)
        Me.TxtNombUsu.TabIndex = 1
        '
        'txtDescrip
        '
        Me.txtDescrip.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDescrip.Enabled = False
        Me.txtDescrip.Location = New System.Drawing.Point(219, 109)
        Me.txtDescrip.Name = "txtDescrip"
        Me.txtDescrip.Size = New System.Drawing.Size(360, 20)
        Me.txtDescrip.TabIndex = 2
        '
        'ChkEstado
        '
        Me.ChkEstado.AutoSize = True
        Me.ChkEstado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkEstado.Enabled = False
        Me.ChkEstado.Location = New System.Drawing.Point(775, 35)
        Me.ChkEstado.Name = "ChkEstado"
        Me.ChkEstado.Size = New System.Drawing.Size(56, 17)
        Me.ChkEstado.TabIndex = 9
        Me.ChkEstado.Text = "Activo"
        Me.ChkEstado.UseVisualStyleBackColor = True
        '
        'TxtCedRuc
        '
        Me.TxtCedRuc.Enabled = False
        Me.TxtCedRuc.Location = New System.Drawing.Point(102, 4)
        Me.TxtCedRuc.Name = "TxtCedRuc"
        Me.TxtCedRuc.Size = New System.Drawing.Size(100, 20)
        Me.TxtCedRuc.TabIndex = 0
        '
        'TxtNombreEmpleado
        '
        Me.TxtNombreEmpleado.Enabled = False
        Me.TxtNombreEmpleado.Location = New System.Drawing.Point(102, 26)
        Me.TxtNombreEmpleado.Name = "TxtNombreEmpleado"
        Me.TxtNombreEmpleado.Size = New System.Drawing.Size(370, 20)
        Me.TxtNombreEmpleado.TabIndex = 1
        '
        'TxtNombreDepart
        '
        Me.TxtNombreDepart.Enabled = False
        Me.TxtNombreDepart.Location = New System.Drawing.Point(102, 49)
        Me.TxtNombreDepart.Name = "TxtNombreDepart"
        Me.TxtNombreDepart.Size = New System.Drawing.Size(370, 20)
        Me.TxtNombreDepart.TabIndex = 2
        '
        'TxtDepartamento
        '
        Me.TxtDepartamento.Enabled = False
        Me.TxtDepartamento.Location = New System.Drawing.Point(478, 49)
        Me.TxtDepartamento.Name = "TxtDepartamento"
        Me.TxtDepartamento.Size = New System.Drawing.Size(40, 20)
        Me.TxtDepartamento.TabIndex = 12
        Me.TxtDepartamento.Visible = False
        '
        'CmbUsuSerie
        '
        Me.CmbUsuSerie.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmbUsuSerie.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbUsuSerie.Enabled = False
        Me.CmbUsuSerie.FormattingEnabled = True
        Me.CmbUsuSerie.Location = New System.Drawing.Point(495, 151)
        Me.CmbUsuSerie.Name = "CmbUsuSerie"
        Me.CmbUsuSerie.Size = New System.Drawing.Size(84, 21)
        Me.CmbUsuSerie.TabIndex = 14
        Me.CmbUsuSerie.Visible = False
        '
        'ChkUsuSerie
        '
        Me.ChkUsuSerie.AutoSize = True
        Me.ChkUsuSerie.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkUsuSerie.Enabled = False
        Me.ChkUsuSerie.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkUsuSerie.Location = New System.Drawing.Point(219, 155)
        Me.ChkUsuSerie.Name = "ChkUsuSerie"
        Me.ChkUsuSerie.Size = New System.Drawing.Size(270, 17)
        Me.ChkUsuSerie.TabIndex = 4
        Me.ChkUsuSerie.Text = "Asignar Establecimiento - Punto de emisión"
        Me.ChkUsuSerie.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(160, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Código:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(160, 89)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 13)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Usuario:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(160, 112)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 13)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "Nombre:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(50, 7)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 13)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "Cédula:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(46, 29)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(54, 13)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "Nombre:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(6, 52)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 13)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "Departamento:"
        '
        'PnlEmpleado
        '
        Me.PnlEmpleado.Controls.Add(Me.BtnBuscarEmpleado)
        Me.PnlEmpleado.Controls.Add(Me.TxtCedRuc)
        Me.PnlEmpleado.Controls.Add(Me.TxtNombreEmpleado)
        Me.PnlEmpleado.Controls.Add(Me.Label7)
        Me.PnlEmpleado.Controls.Add(Me.TxtDepartamento)
        Me.PnlEmpleado.Controls.Add(Me.Label6)
        Me.PnlEmpleado.Controls.Add(Me.TxtNombreDepart)
        Me.PnlEmpleado.Controls.Add(Me.Label5)
        Me.PnlEmpleado.Location = New System.Drawing.Point(117, 244)
        Me.PnlEmpleado.Name = "PnlEmpleado"
        Me.PnlEmpleado.Size = New System.Drawing.Size(563, 74)
        Me.PnlEmpleado.TabIndex = 7
        Me.PnlEmpleado.Visible = False
        '
        'BtnBuscarEmpleado
        '
        Me.BtnBuscarEmpleado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnBuscarEmpleado.Enabled = False
        Me.BtnBuscarEmpleado.Location = New System.Drawing.Point(204, 4)
        Me.BtnBuscarEmpleado.Name = "BtnBuscarEmpleado"
        Me.BtnBuscarEmpleado.Size = New System.Drawing.Size(26, 21)
        Me.BtnBuscarEmpleado.TabIndex = 24
        Me.BtnBuscarEmpleado.Text = "..."
        Me.BtnBuscarEmpleado.UseVisualStyleBackColor = True
        '
        'ChkEmpleado
        '
        Me.ChkEmpleado.AutoSize = True
        Me.ChkEmpleado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkEmpleado.Enabled = False
        Me.ChkEmpleado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkEmpleado.Location = New System.Drawing.Point(219, 226)
        Me.ChkEmpleado.Name = "ChkEmpleado"
        Me.ChkEmpleado.Size = New System.Drawing.Size(152, 17)
        Me.ChkEmpleado.TabIndex = 6
        Me.ChkEmpleado.Text = "Asociar con Empleado"
        Me.ChkEmpleado.UseVisualStyleBackColor = True
        '
        'ChkSistema
        '
        Me.ChkSistema.AutoSize = True
        Me.ChkSistema.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkSistema.Enabled = False
        Me.ChkSistema.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkSistema.Location = New System.Drawing.Point(219, 133)
        Me.ChkSistema.Name = "ChkSistema"
        Me.ChkSistema.Size = New System.Drawing.Size(140, 17)
        Me.ChkSistema.TabIndex = 3
        Me.ChkSistema.Text = "Usuario de Consulta"
        Me.ChkSistema.UseVisualStyleBackColor = True
        '
        'ChkCtrolBI
        '
        Me.ChkCtrolBI.AutoSize = True
        Me.ChkCtrolBI.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkCtrolBI.Enabled = False
        Me.ChkCtrolBI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkCtrolBI.Location = New System.Drawing.Point(219, 178)
        Me.ChkCtrolBI.Name = "ChkCtrolBI"
        Me.ChkCtrolBI.Size = New System.Drawing.Size(308, 17)
        Me.ChkCtrolBI.TabIndex = 5
        Me.ChkCtrolBI.Text = "Acceso Módulo de Control de Bienes Informáticos"
        Me.ChkCtrolBI.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(719, 35)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 13)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "Estado:"
        '
        'TxtClave
        '
        Me.TxtClave.Location = New System.Drawing.Point(219, 324)
        Me.TxtClave.Name = "TxtClave"
        Me.TxtClave.Size = New System.Drawing.Size(328, 20)
        Me.TxtClave.TabIndex = 30
        Me.TxtClave.Visible = False
        '
        'ChkUsrWeb
        '
        Me.ChkUsrWeb.AutoSize = True
        Me.ChkUsrWeb.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkUsrWeb.Enabled = False
        Me.ChkUsrWeb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkUsrWeb.Location = New System.Drawing.Point(219, 203)
        Me.ChkUsrWeb.Name = "ChkUsrWeb"
        Me.ChkUsrWeb.Size = New System.Drawing.Size(169, 17)
        Me.ChkUsrWeb.TabIndex = 31
        Me.ChkUsrWeb.Text = "Acceso a consultas WEB"
        Me.ChkUsrWeb.UseVisualStyleBackColor = True
        '
        'ChkCorreoOrigen
        '
        Me.ChkCorreoOrigen.AutoSize = True
        Me.ChkCorreoOrigen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkCorreoOrigen.Enabled = False
        Me.ChkCorreoOrigen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkCorreoOrigen.Location = New System.Drawing.Point(219, 350)
        Me.ChkCorreoOrigen.Name = "ChkCorreoOrigen"
        Me.ChkCorreoOrigen.Size = New System.Drawing.Size(181, 17)
        Me.ChkCorreoOrigen.TabIndex = 32
        Me.ChkCorreoOrigen.Text = "Ingresar Correo Electrónico"
        Me.ChkCorreoOrigen.UseVisualStyleBackColor = True
        '
        'PnlCorreoOrigen
        '
        Me.PnlCorreoOrigen.Controls.Add(Me.Txtcorreo_origen)
        Me.PnlCorreoOrigen.Controls.Add(Me.Label8)
        Me.PnlCorreoOrigen.Controls.Add(Me.Label9)
        Me.PnlCorreoOrigen.Controls.Add(Me.Txtpass_origen)
        Me.PnlCorreoOrigen.Location = New System.Drawing.Point(117, 373)
        Me.PnlCorreoOrigen.Name = "PnlCorreoOrigen"
        Me.PnlCorreoOrigen.Size = New System.Drawing.Size(563, 54)
        Me.PnlCorreoOrigen.TabIndex = 33
        Me.PnlCorreoOrigen.Visible = False
        '
        'Txtcorreo_origen
        '
        Me.Txtcorreo_origen.Enabled = False
        Me.Txtcorreo_origen.Location = New System.Drawing.Point(128, 4)
        Me.Txtcorreo_origen.Name = "Txtcorreo_origen"
        Me.Txtcorreo_origen.Size = New System.Drawing.Size(370, 20)
        Me.Txtcorreo_origen.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(49, 30)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(75, 13)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "Contraseña:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(9, 7)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(116, 13)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "Correo Electrónico:"
        '
        'Txtpass_origen
        '
        Me.Txtpass_origen.Enabled = False
        Me.Txtpass_origen.Location = New System.Drawing.Point(128, 27)
        Me.Txtpass_origen.Name = "Txtpass_origen"
        Me.Txtpass_origen.PasswordChar = Global.Microsoft.VisualBasic.ChrW(64)
        Me.Txtpass_origen.Size = New System.Drawing.Size(370, 20)
        Me.Txtpass_origen.TabIndex = 2
        '
        'Se_Frm_Usuarios
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(843, 519)
        Me.Controls.Add(Me.PnlCorreoOrigen)
        Me.Controls.Add(Me.ChkCorreoOrigen)
        Me.Controls.Add(Me.ChkUsrWeb)
        Me.Controls.Add(Me.TxtClave)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ChkCtrolBI)
        Me.Controls.Add(Me.ChkSistema)
        Me.Controls.Add(Me.ChkEmpleado)
        Me.Controls.Add(Me.PnlEmpleado)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ChkUsuSerie)
        Me.Controls.Add(Me.CmbUsuSerie)
        Me.Controls.Add(Me.ChkEstado)
        Me.Controls.Add(Me.txtDescrip)
        Me.Controls.Add(Me.TxtNombUsu)
        Me.Controls.Add(Me.TxtCodUsu)
        Me.Name = "Se_Frm_Usuarios"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.LblEstado, 0)
        Me.Controls.SetChildIndex(Me.PnlNavegacion, 0)
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.PnlControles, 0)
        Me.Controls.SetChildIndex(Me.TxtCodUsu, 0)
        Me.Controls.SetChildIndex(Me.TxtNombUsu, 0)
        Me.Controls.SetChildIndex(Me.txtDescrip, 0)
        Me.Controls.SetChildIndex(Me.ChkEstado, 0)
        Me.Controls.SetChildIndex(Me.CmbUsuSerie, 0)
        Me.Controls.SetChildIndex(Me.ChkUsuSerie, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.PnlEmpleado, 0)
        Me.Controls.SetChildIndex(Me.ChkEmpleado, 0)
        Me.Controls.SetChildIndex(Me.ChkSistema, 0)
        Me.Controls.SetChildIndex(Me.ChkCtrolBI, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.TxtClave, 0)
        Me.Controls.SetChildIndex(Me.ChkUsrWeb, 0)
        Me.Controls.SetChildIndex(Me.ChkCorreoOrigen, 0)
        Me.Controls.SetChildIndex(Me.PnlCorreoOrigen, 0)
        Me.PnlControles.ResumeLayout(False)
        Me.PnlControles.PerformLayout()
        Me.PnlNavegacion.ResumeLayout(False)
        Me.PnlEmpleado.ResumeLayout(False)
        Me.PnlEmpleado.PerformLayout()
        Me.PnlCorreoOrigen.ResumeLayout(False)
        Me.PnlCorreoOrigen.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TxtCodUsu As TextBox
    Friend WithEvents TxtNombUsu As TextBox
    Friend WithEvents txtDescrip As TextBox
    Friend WithEvents ChkEstado As CheckBox
    Friend WithEvents TxtCedRuc As TextBox
    Friend WithEvents TxtNombreEmpleado As TextBox
    Friend WithEvents TxtNombreDepart As TextBox
    Friend WithEvents TxtDepartamento As TextBox
    Friend WithEvents CmbUsuSerie As ComboBox
    Friend WithEvents ChkUsuSerie As CheckBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents PnlEmpleado As Panel
    Friend WithEvents ChkEmpleado As CheckBox
    Friend WithEvents ChkSistema As CheckBox
    Friend WithEvents BtnBuscarEmpleado As Button
    Friend WithEvents ChkCtrolBI As CheckBox
    Friend WithEvents Label4 As Label
    Friend WithEvents TxtClave As TextBox
    Friend WithEvents ChkUsrWeb As CheckBox
    Friend WithEvents ChkCorreoOrigen As CheckBox
    Friend WithEvents PnlCorreoOrigen As Panel
    Friend WithEvents Txtcorreo_origen As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Txtpass_origen As TextBox
End Class
