<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SiFrmCiu
    Inherits PrilaTor.FrmClase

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
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.BtnHisCli = New System.Windows.Forms.Button
        Me.LblHisCli = New System.Windows.Forms.Label
        Me.TxtHisCli = New System.Windows.Forms.TextBox
        Me.TxtContEsp_NroRes = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ChkObligadoConta = New System.Windows.Forms.CheckBox
        Me.ChkContribEspe = New System.Windows.Forms.CheckBox
        Me.ChkRucOCed = New System.Windows.Forms.CheckBox
        Me.ChkNoValidar = New System.Windows.Forms.CheckBox
        Me.TxtPorcenDisca = New System.Windows.Forms.TextBox
        Me.ChkDiscapacidad = New System.Windows.Forms.CheckBox
        Me.DtmFechaNac = New System.Windows.Forms.DateTimePicker
        Me.CmbTitulo = New System.Windows.Forms.ComboBox
        Me.TxtContacto = New System.Windows.Forms.TextBox
        Me.CmbCiudad = New System.Windows.Forms.ComboBox
        Me.TxtEmail1 = New System.Windows.Forms.TextBox
        Me.TxtFax1 = New System.Windows.Forms.TextBox
        Me.TxtTelefon1 = New System.Windows.Forms.TextBox
        Me.TxtDirecci = New System.Windows.Forms.TextBox
        Me.TxtDescrip = New System.Windows.Forms.TextBox
        Me.TxtCedRuc = New System.Windows.Forms.TextBox
        Me.CmbGrupos = New System.Windows.Forms.ComboBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.CmdBuscaCatalogo = New System.Windows.Forms.Button
        Me.ChkPagaCedula = New System.Windows.Forms.CheckBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.TxtNombre_Iden = New System.Windows.Forms.TextBox
        Me.TxtNumero_Iden = New System.Windows.Forms.TextBox
        Me.CmbTipoCta = New System.Windows.Forms.ComboBox
        Me.TxtNroCta = New System.Windows.Forms.TextBox
        Me.TxtNombreBanco = New System.Windows.Forms.TextBox
        Me.TxtBanco = New System.Windows.Forms.TextBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.ChkPlaca3 = New System.Windows.Forms.CheckBox
        Me.TxtEmail2 = New System.Windows.Forms.TextBox
        Me.TxtFax2 = New System.Windows.Forms.TextBox
        Me.TxtTelefon2 = New System.Windows.Forms.TextBox
        Me.DttValidez = New System.Windows.Forms.DateTimePicker
        Me.DttEmision = New System.Windows.Forms.DateTimePicker
        Me.TxtNombreCIU = New System.Windows.Forms.TextBox
        Me.ChkHisCli = New System.Windows.Forms.CheckBox
        Me.PnlControles.SuspendLayout()
        Me.PnlNavegacion.SuspendLayout()
        Me.PnlNroConsedoc.SuspendLayout()
        Me.CntBuscarPorAbc.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(914, 490)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(992, 23)
        Me.LblTitulo.Text = "CÓDIGO DE IDENTIFICACIÓN ÚNICA - CIU"
        '
        'CmdEditar
        '
        Me.CmdEditar.Location = New System.Drawing.Point(86, 1)
        '
        'CmdCancelar
        '
        Me.CmdCancelar.Location = New System.Drawing.Point(86, 1)
        '
        'CmdEliminar
        '
        Me.CmdEliminar.Location = New System.Drawing.Point(469, 12)
        Me.CmdEliminar.Visible = False
        '
        'CmdBuscar
        '
        Me.CmdBuscar.Location = New System.Drawing.Point(168, 1)
        '
        'ChkNoHabilitar
        '
        Me.ChkNoHabilitar.Location = New System.Drawing.Point(107, 56)
        '
        'PnlControles
        '
        Me.PnlControles.Location = New System.Drawing.Point(12, 485)
        Me.PnlControles.Size = New System.Drawing.Size(330, 62)
        '
        'LblEstado
        '
        Me.LblEstado.Location = New System.Drawing.Point(864, 0)
        '
        'PnlNavegacion
        '
        Me.PnlNavegacion.Location = New System.Drawing.Point(348, 502)
        '
        'PnlNroConsedoc
        '
        Me.PnlNroConsedoc.Location = New System.Drawing.Point(562, 502)
        Me.PnlNroConsedoc.Size = New System.Drawing.Size(40, 22)
        '
        'TxtSeEjecutaV1
        '
        Me.TxtSeEjecutaV1.Location = New System.Drawing.Point(937, 12)
        Me.TxtSeEjecutaV1.Size = New System.Drawing.Size(38, 20)
        Me.TxtSeEjecutaV1.Text = "0"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(12, 64)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(967, 415)
        Me.TabControl1.TabIndex = 4
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage1.Controls.Add(Me.BtnHisCli)
        Me.TabPage1.Controls.Add(Me.LblHisCli)
        Me.TabPage1.Controls.Add(Me.TxtHisCli)
        Me.TabPage1.Controls.Add(Me.TxtContEsp_NroRes)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.ChkObligadoConta)
        Me.TabPage1.Controls.Add(Me.ChkContribEspe)
        Me.TabPage1.Controls.Add(Me.ChkRucOCed)
        Me.TabPage1.Controls.Add(Me.ChkNoValidar)
        Me.TabPage1.Controls.Add(Me.TxtPorcenDisca)
        Me.TabPage1.Controls.Add(Me.ChkDiscapacidad)
        Me.TabPage1.Controls.Add(Me.DtmFechaNac)
        Me.TabPage1.Controls.Add(Me.CmbTitulo)
        Me.TabPage1.Controls.Add(Me.TxtContacto)
        Me.TabPage1.Controls.Add(Me.CmbCiudad)
        Me.TabPage1.Controls.Add(Me.TxtEmail1)
        Me.TabPage1.Controls.Add(Me.TxtFax1)
        Me.TabPage1.Controls.Add(Me.TxtTelefon1)
        Me.TabPage1.Controls.Add(Me.TxtDirecci)
        Me.TabPage1.Controls.Add(Me.TxtDescrip)
        Me.TabPage1.Controls.Add(Me.TxtCedRuc)
        Me.TabPage1.Controls.Add(Me.CmbGrupos)
        Me.TabPage1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(959, 389)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Datos Generales"
        '
        'BtnHisCli
        '
        Me.BtnHisCli.Enabled = False
        Me.BtnHisCli.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnHisCli.Location = New System.Drawing.Point(408, 309)
        Me.BtnHisCli.Name = "BtnHisCli"
        Me.BtnHisCli.Size = New System.Drawing.Size(152, 23)
        Me.BtnHisCli.TabIndex = 35
        Me.BtnHisCli.Text = "Generar Historia Clínica"
        Me.BtnHisCli.UseVisualStyleBackColor = True
        Me.BtnHisCli.Visible = False
        '
        'LblHisCli
        '
        Me.LblHisCli.AutoSize = True
        Me.LblHisCli.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblHisCli.Location = New System.Drawing.Point(173, 313)
        Me.LblHisCli.Name = "LblHisCli"
        Me.LblHisCli.Size = New System.Drawing.Size(126, 13)
        Me.LblHisCli.TabIndex = 34
        Me.LblHisCli.Text = "Nro. Historia Clínica:"
        Me.LblHisCli.Visible = False
        '
        'TxtHisCli
        '
        Me.TxtHisCli.Location = New System.Drawing.Point(302, 310)
        Me.TxtHisCli.Name = "TxtHisCli"
        Me.TxtHisCli.ReadOnly = True
        Me.TxtHisCli.Size = New System.Drawing.Size(100, 20)
        Me.TxtHisCli.TabIndex = 33
        Me.TxtHisCli.Visible = False
        '
        'TxtContEsp_NroRes
        '
        Me.TxtContEsp_NroRes.Enabled = False
        Me.TxtContEsp_NroRes.Location = New System.Drawing.Point(326, 288)
        Me.TxtContEsp_NroRes.Name = "TxtContEsp_NroRes"
        Me.TxtContEsp_NroRes.Size = New System.Drawing.Size(234, 20)
        Me.TxtContEsp_NroRes.TabIndex = 32
        Me.TxtContEsp_NroRes.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(165, 229)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(131, 13)
        Me.Label11.TabIndex = 31
        Me.Label11.Text = "Fecha de Nacimiento:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(251, 209)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(45, 13)
        Me.Label10.TabIndex = 30
        Me.Label10.Text = "Título:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(234, 187)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(62, 13)
        Me.Label9.TabIndex = 29
        Me.Label9.Text = "Contacto:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(246, 164)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 13)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "Ciudad:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(180, 142)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(116, 13)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = "Correo Electrónico:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(437, 121)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 13)
        Me.Label6.TabIndex = 26
        Me.Label6.Text = "Celular:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(235, 121)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 13)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "Teléfono:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(231, 97)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 13)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "Dirección:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(173, 79)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(123, 13)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "Apellidos - Nombres:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(206, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 13)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Cédula / RUC:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(251, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Grupo:"
        '
        'ChkObligadoConta
        '
        Me.ChkObligadoConta.AutoSize = True
        Me.ChkObligadoConta.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkObligadoConta.Enabled = False
        Me.ChkObligadoConta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkObligadoConta.Location = New System.Drawing.Point(121, 252)
        Me.ChkObligadoConta.Name = "ChkObligadoConta"
        Me.ChkObligadoConta.Size = New System.Drawing.Size(195, 17)
        Me.ChkObligadoConta.TabIndex = 19
        Me.ChkObligadoConta.Text = "Obligado a llevar contabilidad"
        Me.ChkObligadoConta.UseVisualStyleBackColor = True
        '
        'ChkContribEspe
        '
        Me.ChkContribEspe.AutoSize = True
        Me.ChkContribEspe.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkContribEspe.Enabled = False
        Me.ChkContribEspe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkContribEspe.Location = New System.Drawing.Point(160, 291)
        Me.ChkContribEspe.Name = "ChkContribEspe"
        Me.ChkContribEspe.Size = New System.Drawing.Size(156, 17)
        Me.ChkContribEspe.TabIndex = 18
        Me.ChkContribEspe.Text = "Contribuyente Especial"
        Me.ChkContribEspe.UseVisualStyleBackColor = True
        '
        'ChkRucOCed
        '
        Me.ChkRucOCed.AutoSize = True
        Me.ChkRucOCed.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkRucOCed.Enabled = False
        Me.ChkRucOCed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkRucOCed.Location = New System.Drawing.Point(226, 32)
        Me.ChkRucOCed.Name = "ChkRucOCed"
        Me.ChkRucOCed.Size = New System.Drawing.Size(90, 17)
        Me.ChkRucOCed.TabIndex = 17
        Me.ChkRucOCed.Text = "Es Cédula?"
        Me.ChkRucOCed.UseVisualStyleBackColor = True
        '
        'ChkNoValidar
        '
        Me.ChkNoValidar.AutoSize = True
        Me.ChkNoValidar.Enabled = False
        Me.ChkNoValidar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkNoValidar.Location = New System.Drawing.Point(408, 58)
        Me.ChkNoValidar.Name = "ChkNoValidar"
        Me.ChkNoValidar.Size = New System.Drawing.Size(115, 17)
        Me.ChkNoValidar.TabIndex = 16
        Me.ChkNoValidar.Text = "NO Validar Nro."
        Me.ChkNoValidar.UseVisualStyleBackColor = True
        Me.ChkNoValidar.Visible = False
        '
        'TxtPorcenDisca
        '
        Me.TxtPorcenDisca.Enabled = False
        Me.TxtPorcenDisca.Location = New System.Drawing.Point(326, 266)
        Me.TxtPorcenDisca.Name = "TxtPorcenDisca"
        Me.TxtPorcenDisca.Size = New System.Drawing.Size(44, 20)
        Me.TxtPorcenDisca.TabIndex = 15
        Me.TxtPorcenDisca.Visible = False
        '
        'ChkDiscapacidad
        '
        Me.ChkDiscapacidad.AutoSize = True
        Me.ChkDiscapacidad.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkDiscapacidad.Enabled = False
        Me.ChkDiscapacidad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkDiscapacidad.Location = New System.Drawing.Point(152, 269)
        Me.ChkDiscapacidad.Name = "ChkDiscapacidad"
        Me.ChkDiscapacidad.Size = New System.Drawing.Size(164, 17)
        Me.ChkDiscapacidad.TabIndex = 14
        Me.ChkDiscapacidad.Text = "Capacidades Especiales"
        Me.ChkDiscapacidad.UseVisualStyleBackColor = True
        '
        'DtmFechaNac
        '
        Me.DtmFechaNac.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DtmFechaNac.CustomFormat = "yyyy-MM-dd"
        Me.DtmFechaNac.Enabled = False
        Me.DtmFechaNac.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtmFechaNac.Location = New System.Drawing.Point(302, 229)
        Me.DtmFechaNac.Name = "DtmFechaNac"
        Me.DtmFechaNac.Size = New System.Drawing.Size(95, 20)
        Me.DtmFechaNac.TabIndex = 13
        '
        'CmbTitulo
        '
        Me.CmbTitulo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTitulo.Enabled = False
        Me.CmbTitulo.FormattingEnabled = True
        Me.CmbTitulo.Location = New System.Drawing.Point(302, 206)
        Me.CmbTitulo.Name = "CmbTitulo"
        Me.CmbTitulo.Size = New System.Drawing.Size(333, 21)
        Me.CmbTitulo.TabIndex = 9
        '
        'TxtContacto
        '
        Me.TxtContacto.Enabled = False
        Me.TxtContacto.Location = New System.Drawing.Point(302, 184)
        Me.TxtContacto.Name = "TxtContacto"
        Me.TxtContacto.Size = New System.Drawing.Size(532, 20)
        Me.TxtContacto.TabIndex = 8
        '
        'CmbCiudad
        '
        Me.CmbCiudad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCiudad.Enabled = False
        Me.CmbCiudad.FormattingEnabled = True
        Me.CmbCiudad.Location = New System.Drawing.Point(302, 161)
        Me.CmbCiudad.Name = "CmbCiudad"
        Me.CmbCiudad.Size = New System.Drawing.Size(333, 21)
        Me.CmbCiudad.TabIndex = 7
        '
        'TxtEmail1
        '
        Me.TxtEmail1.Enabled = False
        Me.TxtEmail1.Location = New System.Drawing.Point(302, 139)
        Me.TxtEmail1.Name = "TxtEmail1"
        Me.TxtEmail1.Size = New System.Drawing.Size(532, 20)
        Me.TxtEmail1.TabIndex = 6
        '
        'TxtFax1
        '
        Me.TxtFax1.Enabled = False
        Me.TxtFax1.Location = New System.Drawing.Point(493, 118)
        Me.TxtFax1.Name = "TxtFax1"
        Me.TxtFax1.Size = New System.Drawing.Size(100, 20)
        Me.TxtFax1.TabIndex = 5
        '
        'TxtTelefon1
        '
        Me.TxtTelefon1.Enabled = False
        Me.TxtTelefon1.Location = New System.Drawing.Point(302, 118)
        Me.TxtTelefon1.Name = "TxtTelefon1"
        Me.TxtTelefon1.Size = New System.Drawing.Size(100, 20)
        Me.TxtTelefon1.TabIndex = 4
        '
        'TxtDirecci
        '
        Me.TxtDirecci.Enabled = False
        Me.TxtDirecci.Location = New System.Drawing.Point(302, 97)
        Me.TxtDirecci.Name = "TxtDirecci"
        Me.TxtDirecci.Size = New System.Drawing.Size(532, 20)
        Me.TxtDirecci.TabIndex = 3
        '
        'TxtDescrip
        '
        Me.TxtDescrip.Enabled = False
        Me.TxtDescrip.Location = New System.Drawing.Point(302, 76)
        Me.TxtDescrip.Name = "TxtDescrip"
        Me.TxtDescrip.Size = New System.Drawing.Size(532, 20)
        Me.TxtDescrip.TabIndex = 2
        '
        'TxtCedRuc
        '
        Me.TxtCedRuc.Enabled = False
        Me.TxtCedRuc.Location = New System.Drawing.Point(302, 55)
        Me.TxtCedRuc.Name = "TxtCedRuc"
        Me.TxtCedRuc.Size = New System.Drawing.Size(100, 20)
        Me.TxtCedRuc.TabIndex = 1
        '
        'CmbGrupos
        '
        Me.CmbGrupos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbGrupos.Enabled = False
        Me.CmbGrupos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbGrupos.FormattingEnabled = True
        Me.CmbGrupos.Location = New System.Drawing.Point(302, 7)
        Me.CmbGrupos.Name = "CmbGrupos"
        Me.CmbGrupos.Size = New System.Drawing.Size(333, 21)
        Me.CmbGrupos.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Transparent
        Me.TabPage2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage2.Controls.Add(Me.CmdBuscaCatalogo)
        Me.TabPage2.Controls.Add(Me.ChkPagaCedula)
        Me.TabPage2.Controls.Add(Me.Label17)
        Me.TabPage2.Controls.Add(Me.Label16)
        Me.TabPage2.Controls.Add(Me.Label15)
        Me.TabPage2.Controls.Add(Me.Label14)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.TxtNombre_Iden)
        Me.TabPage2.Controls.Add(Me.TxtNumero_Iden)
        Me.TabPage2.Controls.Add(Me.CmbTipoCta)
        Me.TabPage2.Controls.Add(Me.TxtNroCta)
        Me.TabPage2.Controls.Add(Me.TxtNombreBanco)
        Me.TabPage2.Controls.Add(Me.TxtBanco)
        Me.TabPage2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(959, 389)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Datos para Pagos"
        '
        'CmdBuscaCatalogo
        '
        Me.CmdBuscaCatalogo.Enabled = False
        Me.CmdBuscaCatalogo.Image = My.Resources.Resources.view
        Me.CmdBuscaCatalogo.Location = New System.Drawing.Point(483, 80)
        Me.CmdBuscaCatalogo.Name = "CmdBuscaCatalogo"
        Me.CmdBuscaCatalogo.Size = New System.Drawing.Size(28, 22)
        Me.CmdBuscaCatalogo.TabIndex = 29
        Me.CmdBuscaCatalogo.UseVisualStyleBackColor = True
        '
        'ChkPagaCedula
        '
        Me.ChkPagaCedula.AutoSize = True
        Me.ChkPagaCedula.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkPagaCedula.Enabled = False
        Me.ChkPagaCedula.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkPagaCedula.Location = New System.Drawing.Point(207, 202)
        Me.ChkPagaCedula.Name = "ChkPagaCedula"
        Me.ChkPagaCedula.Size = New System.Drawing.Size(187, 17)
        Me.ChkPagaCedula.TabIndex = 28
        Me.ChkPagaCedula.Text = "Se realiza los Pagos por C.I."
        Me.ChkPagaCedula.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(296, 248)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(78, 13)
        Me.Label17.TabIndex = 27
        Me.Label17.Text = "Nombre SPI:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(221, 222)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(153, 13)
        Me.Label16.TabIndex = 26
        Me.Label16.Text = "Ced./Ruc/Pasaporte SPI:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(276, 155)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(98, 13)
        Me.Label15.TabIndex = 25
        Me.Label15.Text = "Tipo de Cuenta:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(295, 128)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(79, 13)
        Me.Label14.TabIndex = 24
        Me.Label14.Text = "Nro. Cuenta:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(327, 106)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(47, 13)
        Me.Label13.TabIndex = 23
        Me.Label13.Text = "Banco:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(267, 84)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(107, 13)
        Me.Label12.TabIndex = 22
        Me.Label12.Text = "Código del Banco"
        '
        'TxtNombre_Iden
        '
        Me.TxtNombre_Iden.Enabled = False
        Me.TxtNombre_Iden.Location = New System.Drawing.Point(380, 245)
        Me.TxtNombre_Iden.Name = "TxtNombre_Iden"
        Me.TxtNombre_Iden.Size = New System.Drawing.Size(370, 20)
        Me.TxtNombre_Iden.TabIndex = 12
        '
        'TxtNumero_Iden
        '
        Me.TxtNumero_Iden.Enabled = False
        Me.TxtNumero_Iden.Location = New System.Drawing.Point(380, 222)
        Me.TxtNumero_Iden.Name = "TxtNumero_Iden"
        Me.TxtNumero_Iden.Size = New System.Drawing.Size(370, 20)
        Me.TxtNumero_Iden.TabIndex = 11
        '
        'CmbTipoCta
        '
        Me.CmbTipoCta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTipoCta.Enabled = False
        Me.CmbTipoCta.FormattingEnabled = True
        Me.CmbTipoCta.Location = New System.Drawing.Point(380, 147)
        Me.CmbTipoCta.Name = "CmbTipoCta"
        Me.CmbTipoCta.Size = New System.Drawing.Size(145, 21)
        Me.CmbTipoCta.TabIndex = 10
        '
        'TxtNroCta
        '
        Me.TxtNroCta.Enabled = False
        Me.TxtNroCta.Location = New System.Drawing.Point(380, 125)
        Me.TxtNroCta.Name = "TxtNroCta"
        Me.TxtNroCta.Size = New System.Drawing.Size(145, 20)
        Me.TxtNroCta.TabIndex = 4
        '
        'TxtNombreBanco
        '
        Me.TxtNombreBanco.Enabled = False
        Me.TxtNombreBanco.Location = New System.Drawing.Point(380, 103)
        Me.TxtNombreBanco.Name = "TxtNombreBanco"
        Me.TxtNombreBanco.Size = New System.Drawing.Size(370, 20)
        Me.TxtNombreBanco.TabIndex = 3
        '
        'TxtBanco
        '
        Me.TxtBanco.Enabled = False
        Me.TxtBanco.Location = New System.Drawing.Point(380, 81)
        Me.TxtBanco.Name = "TxtBanco"
        Me.TxtBanco.Size = New System.Drawing.Size(100, 20)
        Me.TxtBanco.TabIndex = 2
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.Transparent
        Me.TabPage3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage3.Controls.Add(Me.Label23)
        Me.TabPage3.Controls.Add(Me.Label22)
        Me.TabPage3.Controls.Add(Me.Label21)
        Me.TabPage3.Controls.Add(Me.Label20)
        Me.TabPage3.Controls.Add(Me.Label19)
        Me.TabPage3.Controls.Add(Me.Label18)
        Me.TabPage3.Controls.Add(Me.ChkPlaca3)
        Me.TabPage3.Controls.Add(Me.TxtEmail2)
        Me.TabPage3.Controls.Add(Me.TxtFax2)
        Me.TabPage3.Controls.Add(Me.TxtTelefon2)
        Me.TabPage3.Controls.Add(Me.DttValidez)
        Me.TabPage3.Controls.Add(Me.DttEmision)
        Me.TabPage3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(959, 389)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Datos SRI"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(491, 146)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(76, 13)
        Me.Label23.TabIndex = 28
        Me.Label23.Text = "Ej.: 001-001"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(239, 189)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(138, 13)
        Me.Label22.TabIndex = 27
        Me.Label22.Text = "Autorización Imprenta :"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(211, 167)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(166, 13)
        Me.Label21.TabIndex = 26
        Me.Label21.Text = "Auitorización Contribuyente:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(274, 145)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(86, 13)
        Me.Label20.TabIndex = 25
        Me.Label20.Text = "Nro. de Serie:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(274, 115)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(91, 13)
        Me.Label19.TabIndex = 24
        Me.Label19.Text = "Fecha Validez:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(274, 87)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(93, 13)
        Me.Label18.TabIndex = 23
        Me.Label18.Text = "Fecha Emisión:"
        '
        'ChkPlaca3
        '
        Me.ChkPlaca3.AutoSize = True
        Me.ChkPlaca3.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkPlaca3.Enabled = False
        Me.ChkPlaca3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkPlaca3.Location = New System.Drawing.Point(253, 209)
        Me.ChkPlaca3.Name = "ChkPlaca3"
        Me.ChkPlaca3.Size = New System.Drawing.Size(149, 17)
        Me.ChkPlaca3.TabIndex = 19
        Me.ChkPlaca3.Text = "Facturas Electrónicas"
        Me.ChkPlaca3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ChkPlaca3.UseVisualStyleBackColor = True
        '
        'TxtEmail2
        '
        Me.TxtEmail2.Enabled = False
        Me.TxtEmail2.Location = New System.Drawing.Point(387, 186)
        Me.TxtEmail2.Name = "TxtEmail2"
        Me.TxtEmail2.Size = New System.Drawing.Size(356, 20)
        Me.TxtEmail2.TabIndex = 18
        '
        'TxtFax2
        '
        Me.TxtFax2.Enabled = False
        Me.TxtFax2.Location = New System.Drawing.Point(387, 164)
        Me.TxtFax2.Name = "TxtFax2"
        Me.TxtFax2.Size = New System.Drawing.Size(356, 20)
        Me.TxtFax2.TabIndex = 17
        '
        'TxtTelefon2
        '
        Me.TxtTelefon2.Enabled = False
        Me.TxtTelefon2.Location = New System.Drawing.Point(387, 142)
        Me.TxtTelefon2.MaxLength = 7
        Me.TxtTelefon2.Name = "TxtTelefon2"
        Me.TxtTelefon2.Size = New System.Drawing.Size(100, 20)
        Me.TxtTelefon2.TabIndex = 16
        '
        'DttValidez
        '
        Me.DttValidez.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DttValidez.Enabled = False
        Me.DttValidez.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DttValidez.Location = New System.Drawing.Point(387, 109)
        Me.DttValidez.Name = "DttValidez"
        Me.DttValidez.Size = New System.Drawing.Size(94, 20)
        Me.DttValidez.TabIndex = 15
        '
        'DttEmision
        '
        Me.DttEmision.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DttEmision.Enabled = False
        Me.DttEmision.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DttEmision.Location = New System.Drawing.Point(387, 87)
        Me.DttEmision.Name = "DttEmision"
        Me.DttEmision.Size = New System.Drawing.Size(94, 20)
        Me.DttEmision.TabIndex = 14
        '
        'TxtNombreCIU
        '
        Me.TxtNombreCIU.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.TxtNombreCIU.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNombreCIU.Location = New System.Drawing.Point(12, 35)
        Me.TxtNombreCIU.Name = "TxtNombreCIU"
        Me.TxtNombreCIU.ReadOnly = True
        Me.TxtNombreCIU.Size = New System.Drawing.Size(968, 23)
        Me.TxtNombreCIU.TabIndex = 6
        Me.TxtNombreCIU.TabStop = False
        Me.TxtNombreCIU.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ChkHisCli
        '
        Me.ChkHisCli.AutoSize = True
        Me.ChkHisCli.Location = New System.Drawing.Point(744, 497)
        Me.ChkHisCli.Name = "ChkHisCli"
        Me.ChkHisCli.Size = New System.Drawing.Size(81, 17)
        Me.ChkHisCli.TabIndex = 35
        Me.ChkHisCli.Text = "CheckBox1"
        Me.ChkHisCli.UseVisualStyleBackColor = True
        Me.ChkHisCli.Visible = False
        '
        'SiFrmCiu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(992, 554)
        Me.Controls.Add(Me.ChkHisCli)
        Me.Controls.Add(Me.TxtNombreCIU)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "SiFrmCiu"
        Me.Text = "Código de Identificación Única"
        Me.Controls.SetChildIndex(Me.TxtPk, 0)
        Me.Controls.SetChildIndex(Me.TxtSeEjecutaV1, 0)
        Me.Controls.SetChildIndex(Me.CntBuscarPorAbc, 0)
        Me.Controls.SetChildIndex(Me.PnlNroConsedoc, 0)
        Me.Controls.SetChildIndex(Me.LblNroRegistrosABC, 0)
        Me.Controls.SetChildIndex(Me.LblEstado, 0)
        Me.Controls.SetChildIndex(Me.PnlNavegacion, 0)
        Me.Controls.SetChildIndex(Me.PnlControles, 0)
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.TabControl1, 0)
        Me.Controls.SetChildIndex(Me.TxtNombreCIU, 0)
        Me.Controls.SetChildIndex(Me.ChkHisCli, 0)
        Me.PnlControles.ResumeLayout(False)
        Me.PnlControles.PerformLayout()
        Me.PnlNavegacion.ResumeLayout(False)
        Me.PnlNroConsedoc.ResumeLayout(False)
        Me.PnlNroConsedoc.PerformLayout()
        Me.CntBuscarPorAbc.ResumeLayout(False)
        Me.CntBuscarPorAbc.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents CmbGrupos As System.Windows.Forms.ComboBox
    Friend WithEvents CmbTitulo As System.Windows.Forms.ComboBox
    Friend WithEvents TxtContacto As System.Windows.Forms.TextBox
    Friend WithEvents CmbCiudad As System.Windows.Forms.ComboBox
    Friend WithEvents TxtEmail1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtFax1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtTelefon1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtDirecci As System.Windows.Forms.TextBox
    Friend WithEvents TxtDescrip As System.Windows.Forms.TextBox
    Friend WithEvents TxtCedRuc As System.Windows.Forms.TextBox
    Friend WithEvents DtmFechaNac As System.Windows.Forms.DateTimePicker
    Friend WithEvents ChkDiscapacidad As System.Windows.Forms.CheckBox
    Friend WithEvents ChkRucOCed As System.Windows.Forms.CheckBox
    Friend WithEvents ChkNoValidar As System.Windows.Forms.CheckBox
    Friend WithEvents TxtPorcenDisca As System.Windows.Forms.TextBox
    Friend WithEvents ChkObligadoConta As System.Windows.Forms.CheckBox
    Friend WithEvents ChkContribEspe As System.Windows.Forms.CheckBox
    Friend WithEvents CmbTipoCta As System.Windows.Forms.ComboBox
    Friend WithEvents TxtNroCta As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreBanco As System.Windows.Forms.TextBox
    Friend WithEvents TxtBanco As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombre_Iden As System.Windows.Forms.TextBox
    Friend WithEvents TxtNumero_Iden As System.Windows.Forms.TextBox
    Friend WithEvents ChkPlaca3 As System.Windows.Forms.CheckBox
    Friend WithEvents TxtEmail2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtFax2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtTelefon2 As System.Windows.Forms.TextBox
    Friend WithEvents DttValidez As System.Windows.Forms.DateTimePicker
    Friend WithEvents DttEmision As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtContEsp_NroRes As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreCIU As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ChkPagaCedula As System.Windows.Forms.CheckBox
    Friend WithEvents CmdBuscaCatalogo As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents LblHisCli As System.Windows.Forms.Label
    Friend WithEvents TxtHisCli As System.Windows.Forms.TextBox
    Friend WithEvents ChkHisCli As System.Windows.Forms.CheckBox
    Friend WithEvents BtnHisCli As System.Windows.Forms.Button
End Class
