<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Si_Frm_Ingreso_Modifica_Ciu
    Inherits PrilaTor.FrmClaseBuscar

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
        Me.Label7 = New System.Windows.Forms.Label
        Me.ChkRucOCed = New System.Windows.Forms.CheckBox
        Me.ChkNoValidar = New System.Windows.Forms.CheckBox
        Me.TxtEmail1 = New System.Windows.Forms.TextBox
        Me.TxtTelefon1 = New System.Windows.Forms.TextBox
        Me.TxtDirecci = New System.Windows.Forms.TextBox
        Me.TxtNombreCIU = New System.Windows.Forms.TextBox
        Me.TxtCedRuc = New System.Windows.Forms.TextBox
        Me.CmbGrupos = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.BtnLimpiar = New System.Windows.Forms.Button
        Me.ChkExisteCiu = New System.Windows.Forms.CheckBox
        Me.chkvalidaTerDis = New System.Windows.Forms.CheckBox
        Me.chkPorcenExonera = New System.Windows.Forms.CheckBox
        Me.PnlIngresosFechaNac = New System.Windows.Forms.Panel
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtPorcenCapacEspecial = New System.Windows.Forms.TextBox
        Me.ChkCapacidadEspecial = New System.Windows.Forms.CheckBox
        Me.DttfechaNac = New System.Windows.Forms.DateTimePicker
        Me.Label6 = New System.Windows.Forms.Label
        Me.PnlIngresoMensual = New System.Windows.Forms.Panel
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtIngMensuales = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtPorcenExonera = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Pnlhiscli = New System.Windows.Forms.Panel
        Me.BtnHisCli = New System.Windows.Forms.Button
        Me.LblHisCli = New System.Windows.Forms.Label
        Me.TxtHisCli = New System.Windows.Forms.TextBox
        Me.ChkHisCli = New System.Windows.Forms.CheckBox
        Me.CntBuscaPor.SuspendLayout()
        Me.PnlIngresosFechaNac.SuspendLayout()
        Me.PnlIngresoMensual.SuspendLayout()
        Me.Pnlhiscli.SuspendLayout()
        Me.SuspendLayout()
        '
        'TxtSeEjecutaV1
        '
        Me.TxtSeEjecutaV1.Location = New System.Drawing.Point(801, 26)
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(616, 326)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(701, 23)
        Me.LblTitulo.Text = "CREAR / MODIFICAR CIU"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Visible = False
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(539, 326)
        '
        'LblNroRegistros
        '
        Me.LblNroRegistros.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(37, 170)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(116, 13)
        Me.Label7.TabIndex = 36
        Me.Label7.Text = "Correo Electrónico:"
        '
        'ChkRucOCed
        '
        Me.ChkRucOCed.AutoSize = True
        Me.ChkRucOCed.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkRucOCed.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkRucOCed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkRucOCed.Location = New System.Drawing.Point(83, 62)
        Me.ChkRucOCed.Name = "ChkRucOCed"
        Me.ChkRucOCed.Size = New System.Drawing.Size(90, 17)
        Me.ChkRucOCed.TabIndex = 35
        Me.ChkRucOCed.Text = "Es Cédula?"
        Me.ChkRucOCed.UseVisualStyleBackColor = True
        '
        'ChkNoValidar
        '
        Me.ChkNoValidar.AutoSize = True
        Me.ChkNoValidar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkNoValidar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkNoValidar.Location = New System.Drawing.Point(262, 82)
        Me.ChkNoValidar.Name = "ChkNoValidar"
        Me.ChkNoValidar.Size = New System.Drawing.Size(115, 17)
        Me.ChkNoValidar.TabIndex = 34
        Me.ChkNoValidar.Text = "NO Validar Nro."
        Me.ChkNoValidar.UseVisualStyleBackColor = True
        '
        'TxtEmail1
        '
        Me.TxtEmail1.Location = New System.Drawing.Point(156, 167)
        Me.TxtEmail1.Name = "TxtEmail1"
        Me.TxtEmail1.Size = New System.Drawing.Size(532, 20)
        Me.TxtEmail1.TabIndex = 33
        '
        'TxtTelefon1
        '
        Me.TxtTelefon1.Location = New System.Drawing.Point(156, 145)
        Me.TxtTelefon1.Name = "TxtTelefon1"
        Me.TxtTelefon1.Size = New System.Drawing.Size(100, 20)
        Me.TxtTelefon1.TabIndex = 32
        '
        'TxtDirecci
        '
        Me.TxtDirecci.Location = New System.Drawing.Point(156, 123)
        Me.TxtDirecci.Name = "TxtDirecci"
        Me.TxtDirecci.Size = New System.Drawing.Size(532, 20)
        Me.TxtDirecci.TabIndex = 31
        '
        'TxtNombreCIU
        '
        Me.TxtNombreCIU.Location = New System.Drawing.Point(156, 101)
        Me.TxtNombreCIU.Name = "TxtNombreCIU"
        Me.TxtNombreCIU.Size = New System.Drawing.Size(532, 20)
        Me.TxtNombreCIU.TabIndex = 30
        '
        'TxtCedRuc
        '
        Me.TxtCedRuc.Location = New System.Drawing.Point(156, 79)
        Me.TxtCedRuc.Name = "TxtCedRuc"
        Me.TxtCedRuc.Size = New System.Drawing.Size(100, 20)
        Me.TxtCedRuc.TabIndex = 29
        '
        'CmbGrupos
        '
        Me.CmbGrupos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmbGrupos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbGrupos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbGrupos.FormattingEnabled = True
        Me.CmbGrupos.Location = New System.Drawing.Point(156, 38)
        Me.CmbGrupos.Name = "CmbGrupos"
        Me.CmbGrupos.Size = New System.Drawing.Size(333, 21)
        Me.CmbGrupos.TabIndex = 28
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(92, 149)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 13)
        Me.Label5.TabIndex = 40
        Me.Label5.Text = "Teléfono:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(88, 127)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 13)
        Me.Label4.TabIndex = 39
        Me.Label4.Text = "Dirección:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(30, 106)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(123, 13)
        Me.Label3.TabIndex = 38
        Me.Label3.Text = "Apellidos - Nombres:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(63, 83)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 13)
        Me.Label2.TabIndex = 37
        Me.Label2.Text = "Cédula / RUC:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(108, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 41
        Me.Label1.Text = "Grupo:"
        '
        'BtnLimpiar
        '
        Me.BtnLimpiar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnLimpiar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnLimpiar.Image = My.Resources.Resources.btn_eliminar1
        Me.BtnLimpiar.Location = New System.Drawing.Point(6, 326)
        Me.BtnLimpiar.Name = "BtnLimpiar"
        Me.BtnLimpiar.Size = New System.Drawing.Size(71, 55)
        Me.BtnLimpiar.TabIndex = 42
        Me.BtnLimpiar.Text = "Limpiar"
        Me.BtnLimpiar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnLimpiar.UseVisualStyleBackColor = True
        '
        'ChkExisteCiu
        '
        Me.ChkExisteCiu.AutoSize = True
        Me.ChkExisteCiu.Location = New System.Drawing.Point(606, 81)
        Me.ChkExisteCiu.Name = "ChkExisteCiu"
        Me.ChkExisteCiu.Size = New System.Drawing.Size(81, 17)
        Me.ChkExisteCiu.TabIndex = 43
        Me.ChkExisteCiu.Text = "CheckBox1"
        Me.ChkExisteCiu.UseVisualStyleBackColor = True
        Me.ChkExisteCiu.Visible = False
        '
        'chkvalidaTerDis
        '
        Me.chkvalidaTerDis.AutoSize = True
        Me.chkvalidaTerDis.Location = New System.Drawing.Point(129, 336)
        Me.chkvalidaTerDis.Name = "chkvalidaTerDis"
        Me.chkvalidaTerDis.Size = New System.Drawing.Size(81, 17)
        Me.chkvalidaTerDis.TabIndex = 44
        Me.chkvalidaTerDis.Text = "CheckBox1"
        Me.chkvalidaTerDis.UseVisualStyleBackColor = True
        Me.chkvalidaTerDis.Visible = False
        '
        'chkPorcenExonera
        '
        Me.chkPorcenExonera.AutoSize = True
        Me.chkPorcenExonera.Location = New System.Drawing.Point(129, 359)
        Me.chkPorcenExonera.Name = "chkPorcenExonera"
        Me.chkPorcenExonera.Size = New System.Drawing.Size(81, 17)
        Me.chkPorcenExonera.TabIndex = 45
        Me.chkPorcenExonera.Text = "CheckBox1"
        Me.chkPorcenExonera.UseVisualStyleBackColor = True
        Me.chkPorcenExonera.Visible = False
        '
        'PnlIngresosFechaNac
        '
        Me.PnlIngresosFechaNac.Controls.Add(Me.Label8)
        Me.PnlIngresosFechaNac.Controls.Add(Me.TxtPorcenCapacEspecial)
        Me.PnlIngresosFechaNac.Controls.Add(Me.ChkCapacidadEspecial)
        Me.PnlIngresosFechaNac.Controls.Add(Me.DttfechaNac)
        Me.PnlIngresosFechaNac.Controls.Add(Me.Label6)
        Me.PnlIngresosFechaNac.Location = New System.Drawing.Point(6, 188)
        Me.PnlIngresosFechaNac.Name = "PnlIngresosFechaNac"
        Me.PnlIngresosFechaNac.Size = New System.Drawing.Size(257, 49)
        Me.PnlIngresosFechaNac.TabIndex = 46
        Me.PnlIngresosFechaNac.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(230, 28)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(16, 13)
        Me.Label8.TabIndex = 46
        Me.Label8.Text = "%"
        '
        'TxtPorcenCapacEspecial
        '
        Me.TxtPorcenCapacEspecial.Location = New System.Drawing.Point(150, 24)
        Me.TxtPorcenCapacEspecial.Name = "TxtPorcenCapacEspecial"
        Me.TxtPorcenCapacEspecial.Size = New System.Drawing.Size(76, 20)
        Me.TxtPorcenCapacEspecial.TabIndex = 45
        Me.TxtPorcenCapacEspecial.Text = "0"
        Me.TxtPorcenCapacEspecial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ChkCapacidadEspecial
        '
        Me.ChkCapacidadEspecial.AutoSize = True
        Me.ChkCapacidadEspecial.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkCapacidadEspecial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkCapacidadEspecial.Location = New System.Drawing.Point(6, 26)
        Me.ChkCapacidadEspecial.Name = "ChkCapacidadEspecial"
        Me.ChkCapacidadEspecial.Size = New System.Drawing.Size(141, 17)
        Me.ChkCapacidadEspecial.TabIndex = 44
        Me.ChkCapacidadEspecial.Text = "Capacid. Especiales"
        Me.ChkCapacidadEspecial.UseVisualStyleBackColor = True
        '
        'DttfechaNac
        '
        Me.DttfechaNac.CustomFormat = "yyyy-MM-dd"
        Me.DttfechaNac.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DttfechaNac.Location = New System.Drawing.Point(150, 2)
        Me.DttfechaNac.Name = "DttfechaNac"
        Me.DttfechaNac.Size = New System.Drawing.Size(93, 20)
        Me.DttfechaNac.TabIndex = 38
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(16, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(131, 13)
        Me.Label6.TabIndex = 37
        Me.Label6.Text = "Fecha de Nacimiento:"
        '
        'PnlIngresoMensual
        '
        Me.PnlIngresoMensual.Controls.Add(Me.Label11)
        Me.PnlIngresoMensual.Controls.Add(Me.TxtIngMensuales)
        Me.PnlIngresoMensual.Controls.Add(Me.Label9)
        Me.PnlIngresoMensual.Controls.Add(Me.TxtPorcenExonera)
        Me.PnlIngresoMensual.Controls.Add(Me.Label10)
        Me.PnlIngresoMensual.Location = New System.Drawing.Point(10, 237)
        Me.PnlIngresoMensual.Name = "PnlIngresoMensual"
        Me.PnlIngresoMensual.Size = New System.Drawing.Size(253, 48)
        Me.PnlIngresoMensual.TabIndex = 47
        Me.PnlIngresoMensual.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(8, 27)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(133, 13)
        Me.Label11.TabIndex = 48
        Me.Label11.Text = "Porcen, Exoneración: "
        '
        'TxtIngMensuales
        '
        Me.TxtIngMensuales.Location = New System.Drawing.Point(144, 3)
        Me.TxtIngMensuales.Name = "TxtIngMensuales"
        Me.TxtIngMensuales.Size = New System.Drawing.Size(78, 20)
        Me.TxtIngMensuales.TabIndex = 47
        Me.TxtIngMensuales.Text = "0"
        Me.TxtIngMensuales.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(225, 28)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(16, 13)
        Me.Label9.TabIndex = 46
        Me.Label9.Text = "%"
        '
        'TxtPorcenExonera
        '
        Me.TxtPorcenExonera.Location = New System.Drawing.Point(144, 24)
        Me.TxtPorcenExonera.Name = "TxtPorcenExonera"
        Me.TxtPorcenExonera.ReadOnly = True
        Me.TxtPorcenExonera.Size = New System.Drawing.Size(78, 20)
        Me.TxtPorcenExonera.TabIndex = 45
        Me.TxtPorcenExonera.Text = "0"
        Me.TxtPorcenExonera.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(18, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(123, 13)
        Me.Label10.TabIndex = 37
        Me.Label10.Text = "Ingresos Mensuales:"
        '
        'Pnlhiscli
        '
        Me.Pnlhiscli.Controls.Add(Me.BtnHisCli)
        Me.Pnlhiscli.Controls.Add(Me.LblHisCli)
        Me.Pnlhiscli.Controls.Add(Me.TxtHisCli)
        Me.Pnlhiscli.Location = New System.Drawing.Point(18, 286)
        Me.Pnlhiscli.Name = "Pnlhiscli"
        Me.Pnlhiscli.Size = New System.Drawing.Size(372, 27)
        Me.Pnlhiscli.TabIndex = 48
        Me.Pnlhiscli.Visible = False
        '
        'BtnHisCli
        '
        Me.BtnHisCli.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnHisCli.Enabled = False
        Me.BtnHisCli.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnHisCli.Location = New System.Drawing.Point(217, 1)
        Me.BtnHisCli.Name = "BtnHisCli"
        Me.BtnHisCli.Size = New System.Drawing.Size(152, 23)
        Me.BtnHisCli.TabIndex = 38
        Me.BtnHisCli.Text = "Generar Historia Clínica"
        Me.BtnHisCli.UseVisualStyleBackColor = True
        '
        'LblHisCli
        '
        Me.LblHisCli.AutoSize = True
        Me.LblHisCli.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblHisCli.Location = New System.Drawing.Point(5, 6)
        Me.LblHisCli.Name = "LblHisCli"
        Me.LblHisCli.Size = New System.Drawing.Size(126, 13)
        Me.LblHisCli.TabIndex = 37
        Me.LblHisCli.Text = "Nro. Historia Clínica:"
        '
        'TxtHisCli
        '
        Me.TxtHisCli.Location = New System.Drawing.Point(134, 3)
        Me.TxtHisCli.Name = "TxtHisCli"
        Me.TxtHisCli.ReadOnly = True
        Me.TxtHisCli.Size = New System.Drawing.Size(81, 20)
        Me.TxtHisCli.TabIndex = 36
        '
        'ChkHisCli
        '
        Me.ChkHisCli.AutoSize = True
        Me.ChkHisCli.Location = New System.Drawing.Point(463, 239)
        Me.ChkHisCli.Name = "ChkHisCli"
        Me.ChkHisCli.Size = New System.Drawing.Size(81, 17)
        Me.ChkHisCli.TabIndex = 49
        Me.ChkHisCli.Text = "CheckBox1"
        Me.ChkHisCli.UseVisualStyleBackColor = True
        Me.ChkHisCli.Visible = False
        '
        'Si_Frm_Ingreso_Modifica_Ciu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(702, 398)
        Me.Controls.Add(Me.ChkHisCli)
        Me.Controls.Add(Me.Pnlhiscli)
        Me.Controls.Add(Me.PnlIngresoMensual)
        Me.Controls.Add(Me.PnlIngresosFechaNac)
        Me.Controls.Add(Me.chkPorcenExonera)
        Me.Controls.Add(Me.chkvalidaTerDis)
        Me.Controls.Add(Me.ChkExisteCiu)
        Me.Controls.Add(Me.BtnLimpiar)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ChkRucOCed)
        Me.Controls.Add(Me.ChkNoValidar)
        Me.Controls.Add(Me.TxtEmail1)
        Me.Controls.Add(Me.TxtTelefon1)
        Me.Controls.Add(Me.TxtDirecci)
        Me.Controls.Add(Me.TxtNombreCIU)
        Me.Controls.Add(Me.TxtCedRuc)
        Me.Controls.Add(Me.CmbGrupos)
        Me.Name = "Si_Frm_Ingreso_Modifica_Ciu"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.CmbGrupos, 0)
        Me.Controls.SetChildIndex(Me.TxtCedRuc, 0)
        Me.Controls.SetChildIndex(Me.TxtNombreCIU, 0)
        Me.Controls.SetChildIndex(Me.TxtDirecci, 0)
        Me.Controls.SetChildIndex(Me.TxtTelefon1, 0)
        Me.Controls.SetChildIndex(Me.TxtEmail1, 0)
        Me.Controls.SetChildIndex(Me.ChkNoValidar, 0)
        Me.Controls.SetChildIndex(Me.ChkRucOCed, 0)
        Me.Controls.SetChildIndex(Me.Label7, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.BtnLimpiar, 0)
        Me.Controls.SetChildIndex(Me.ChkExisteCiu, 0)
        Me.Controls.SetChildIndex(Me.chkvalidaTerDis, 0)
        Me.Controls.SetChildIndex(Me.chkPorcenExonera, 0)
        Me.Controls.SetChildIndex(Me.PnlIngresosFechaNac, 0)
        Me.Controls.SetChildIndex(Me.PnlIngresoMensual, 0)
        Me.Controls.SetChildIndex(Me.Pnlhiscli, 0)
        Me.Controls.SetChildIndex(Me.CmdImprimir01, 0)
        Me.Controls.SetChildIndex(Me.LblNroRegistros, 0)
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.TxtSeEjecutaV1, 0)
        Me.Controls.SetChildIndex(Me.ChkHisCli, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        Me.PnlIngresosFechaNac.ResumeLayout(False)
        Me.PnlIngresosFechaNac.PerformLayout()
        Me.PnlIngresoMensual.ResumeLayout(False)
        Me.PnlIngresoMensual.PerformLayout()
        Me.Pnlhiscli.ResumeLayout(False)
        Me.Pnlhiscli.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ChkRucOCed As System.Windows.Forms.CheckBox
    Friend WithEvents ChkNoValidar As System.Windows.Forms.CheckBox
    Friend WithEvents TxtEmail1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtTelefon1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtDirecci As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreCIU As System.Windows.Forms.TextBox
    Friend WithEvents TxtCedRuc As System.Windows.Forms.TextBox
    Friend WithEvents CmbGrupos As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnLimpiar As System.Windows.Forms.Button
    Friend WithEvents ChkExisteCiu As System.Windows.Forms.CheckBox
    Friend WithEvents chkvalidaTerDis As System.Windows.Forms.CheckBox

    Friend WithEvents chkPorcenExonera As System.Windows.Forms.CheckBox
    Friend WithEvents PnlIngresosFechaNac As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents DttfechaNac As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtPorcenCapacEspecial As System.Windows.Forms.TextBox
    Friend WithEvents ChkCapacidadEspecial As System.Windows.Forms.CheckBox
    Friend WithEvents PnlIngresoMensual As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtPorcenExonera As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtIngMensuales As System.Windows.Forms.TextBox
    Friend WithEvents Pnlhiscli As System.Windows.Forms.Panel
    Friend WithEvents BtnHisCli As System.Windows.Forms.Button
    Friend WithEvents LblHisCli As System.Windows.Forms.Label
    Friend WithEvents TxtHisCli As System.Windows.Forms.TextBox
    Friend WithEvents ChkHisCli As System.Windows.Forms.CheckBox
End Class
