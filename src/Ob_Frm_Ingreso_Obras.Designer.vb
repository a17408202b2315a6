<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ob_Frm_Ingreso_Obras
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
        Me.BtnBuscarCiu = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CmbPorcentajes = New System.Windows.Forms.ComboBox()
        Me.DttFechaContrato = New System.Windows.Forms.DateTimePicker()
        Me.DttFechaAnticipo = New System.Windows.Forms.DateTimePicker()
        Me.TxtObrPlazo = New System.Windows.Forms.TextBox()
        Me.TxtObrAnticipo = New System.Windows.Forms.TextBox()
        Me.TxtObrValor = New System.Windows.Forms.TextBox()
        Me.TxtObrDetalle = New System.Windows.Forms.TextBox()
        Me.TxtCiuNombre = New System.Windows.Forms.TextBox()
        Me.TxtCedRuc = New System.Windows.Forms.TextBox()
        Me.TxtObrNumero = New System.Windows.Forms.TextBox()
        Me.TxtObrId = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtCodigoProceso = New System.Windows.Forms.TextBox()
        Me.CmdBuscarAdministrador = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtNombreAdministrador = New System.Windows.Forms.TextBox()
        Me.TxtCedRucAdministrador = New System.Windows.Forms.TextBox()
        Me.CmdBuscarFiscalizador = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxtNombreFiscalizador = New System.Windows.Forms.TextBox()
        Me.TxtCedRucFiscalizador = New System.Windows.Forms.TextBox()
        Me.DttFechaActaIni = New System.Windows.Forms.DateTimePicker()
        Me.DttFechaIniObra = New System.Windows.Forms.DateTimePicker()
        Me.DttFechaTerminoContrato = New System.Windows.Forms.DateTimePicker()
        Me.ChkFechaAnticipo = New System.Windows.Forms.CheckBox()
        Me.ChkFechaActaIni = New System.Windows.Forms.CheckBox()
        Me.ChkTipoFiscalizador = New System.Windows.Forms.CheckBox()
        Me.LblGrnId = New System.Windows.Forms.Label()
        Me.BtnVerPlanillas = New System.Windows.Forms.Button()
        Me.LblFechaIniObra = New System.Windows.Forms.Label()
        Me.LblFechaTerminoContrato = New System.Windows.Forms.Label()
        Me.ChkFechaNotificacion = New System.Windows.Forms.CheckBox()
        Me.DttFechaNotificacion = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.PnlControles.SuspendLayout()
        Me.PnlNavegacion.SuspendLayout()
        Me.PnlNroConsedoc.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(907, 438)
        Me.CmdSalir.TabIndex = 21
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(12, 1)
        Me.LblTitulo.Size = New System.Drawing.Size(960, 23)
        Me.LblTitulo.Text = "INGRESO DE OBRAS"
        '
        'CmdNuevo
        '
        Me.CmdNuevo.TabIndex = 0
        '
        'CmdEditar
        '
        Me.CmdEditar.TabIndex = 1
        '
        'PnlControles
        '
        Me.PnlControles.Location = New System.Drawing.Point(3, 427)
        Me.PnlControles.Size = New System.Drawing.Size(332, 68)
        Me.PnlControles.TabIndex = 19
        '
        'LblEstado
        '
        Me.LblEstado.Location = New System.Drawing.Point(864, 0)
        '
        'PnlNavegacion
        '
        Me.PnlNavegacion.Location = New System.Drawing.Point(358, 447)
        '
        'PnlNroConsedoc
        '
        Me.PnlNroConsedoc.Location = New System.Drawing.Point(49, 32)
        Me.PnlNroConsedoc.Visible = True
        '
        'BtnBuscarCiu
        '
        Me.BtnBuscarCiu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnBuscarCiu.Enabled = False
        Me.BtnBuscarCiu.Location = New System.Drawing.Point(277, 133)
        Me.BtnBuscarCiu.Name = "BtnBuscarCiu"
        Me.BtnBuscarCiu.Size = New System.Drawing.Size(25, 23)
        Me.BtnBuscarCiu.TabIndex = 3
        Me.BtnBuscarCiu.Text = "..."
        Me.BtnBuscarCiu.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label10.Location = New System.Drawing.Point(43, 296)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(111, 15)
        Me.Label10.TabIndex = 49
        Me.Label10.Text = "Fecha de Contrato:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label9.Location = New System.Drawing.Point(81, 272)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(73, 15)
        Me.Label9.TabIndex = 48
        Me.Label9.Text = "Plazo (Días):"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.Point(98, 248)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(56, 15)
        Me.Label7.TabIndex = 46
        Me.Label7.Text = "Anticipo:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.Point(107, 226)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(47, 15)
        Me.Label6.TabIndex = 45
        Me.Label6.Text = "Monto:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(79, 162)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(75, 15)
        Me.Label5.TabIndex = 44
        Me.Label5.Text = "Descripción:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(83, 137)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 15)
        Me.Label3.TabIndex = 43
        Me.Label3.Text = "Contratista:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(68, 84)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 15)
        Me.Label2.TabIndex = 42
        Me.Label2.Text = "Nro. Contrato:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(59, 59)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 15)
        Me.Label1.TabIndex = 41
        Me.Label1.Text = "Código de Obra:"
        '
        'CmbPorcentajes
        '
        Me.CmbPorcentajes.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmbPorcentajes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPorcentajes.Enabled = False
        Me.CmbPorcentajes.FormattingEnabled = True
        Me.CmbPorcentajes.Location = New System.Drawing.Point(281, 246)
        Me.CmbPorcentajes.Name = "CmbPorcentajes"
        Me.CmbPorcentajes.Size = New System.Drawing.Size(54, 21)
        Me.CmbPorcentajes.TabIndex = 6
        '
        'DttFechaContrato
        '
        Me.DttFechaContrato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DttFechaContrato.CustomFormat = "yyyy-MM-dd"
        Me.DttFechaContrato.Enabled = False
        Me.DttFechaContrato.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DttFechaContrato.Location = New System.Drawing.Point(157, 294)
        Me.DttFechaContrato.Name = "DttFechaContrato"
        Me.DttFechaContrato.Size = New System.Drawing.Size(118, 20)
        Me.DttFechaContrato.TabIndex = 8
        '
        'DttFechaAnticipo
        '
        Me.DttFechaAnticipo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DttFechaAnticipo.CustomFormat = "yyyy-MM-dd"
        Me.DttFechaAnticipo.Enabled = False
        Me.DttFechaAnticipo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DttFechaAnticipo.Location = New System.Drawing.Point(841, 80)
        Me.DttFechaAnticipo.Name = "DttFechaAnticipo"
        Me.DttFechaAnticipo.Size = New System.Drawing.Size(91, 20)
        Me.DttFechaAnticipo.TabIndex = 14
        Me.DttFechaAnticipo.Visible = False
        '
        'TxtObrPlazo
        '
        Me.TxtObrPlazo.Enabled = False
        Me.TxtObrPlazo.Location = New System.Drawing.Point(157, 270)
        Me.TxtObrPlazo.Name = "TxtObrPlazo"
        Me.TxtObrPlazo.Size = New System.Drawing.Size(118, 20)
        Me.TxtObrPlazo.TabIndex = 7
        Me.TxtObrPlazo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtObrAnticipo
        '
        Me.TxtObrAnticipo.Enabled = False
        Me.TxtObrAnticipo.Location = New System.Drawing.Point(157, 247)
        Me.TxtObrAnticipo.Name = "TxtObrAnticipo"
        Me.TxtObrAnticipo.ReadOnly = True
        Me.TxtObrAnticipo.Size = New System.Drawing.Size(118, 20)
        Me.TxtObrAnticipo.TabIndex = 34
        Me.TxtObrAnticipo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtObrValor
        '
        Me.TxtObrValor.Enabled = False
        Me.TxtObrValor.Location = New System.Drawing.Point(157, 224)
        Me.TxtObrValor.Name = "TxtObrValor"
        Me.TxtObrValor.Size = New System.Drawing.Size(118, 20)
        Me.TxtObrValor.TabIndex = 5
        Me.TxtObrValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtObrDetalle
        '
        Me.TxtObrDetalle.Location = New System.Drawing.Point(157, 159)
        Me.TxtObrDetalle.Multiline = True
        Me.TxtObrDetalle.Name = "TxtObrDetalle"
        Me.TxtObrDetalle.ReadOnly = True
        Me.TxtObrDetalle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtObrDetalle.Size = New System.Drawing.Size(538, 59)
        Me.TxtObrDetalle.TabIndex = 4
        '
        'TxtCiuNombre
        '
        Me.TxtCiuNombre.Location = New System.Drawing.Point(307, 135)
        Me.TxtCiuNombre.Name = "TxtCiuNombre"
        Me.TxtCiuNombre.ReadOnly = True
        Me.TxtCiuNombre.Size = New System.Drawing.Size(388, 20)
        Me.TxtCiuNombre.TabIndex = 40
        '
        'TxtCedRuc
        '
        Me.TxtCedRuc.Location = New System.Drawing.Point(157, 135)
        Me.TxtCedRuc.Name = "TxtCedRuc"
        Me.TxtCedRuc.ReadOnly = True
        Me.TxtCedRuc.Size = New System.Drawing.Size(118, 20)
        Me.TxtCedRuc.TabIndex = 39
        Me.TxtCedRuc.TabStop = False
        '
        'TxtObrNumero
        '
        Me.TxtObrNumero.Enabled = False
        Me.TxtObrNumero.Location = New System.Drawing.Point(157, 82)
        Me.TxtObrNumero.Name = "TxtObrNumero"
        Me.TxtObrNumero.Size = New System.Drawing.Size(231, 20)
        Me.TxtObrNumero.TabIndex = 1
        '
        'TxtObrId
        '
        Me.TxtObrId.Enabled = False
        Me.TxtObrId.Location = New System.Drawing.Point(157, 57)
        Me.TxtObrId.Name = "TxtObrId"
        Me.TxtObrId.ReadOnly = True
        Me.TxtObrId.Size = New System.Drawing.Size(118, 20)
        Me.TxtObrId.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(42, 110)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 15)
        Me.Label4.TabIndex = 51
        Me.Label4.Text = "Código de Proceso:"
        '
        'TxtCodigoProceso
        '
        Me.TxtCodigoProceso.Enabled = False
        Me.TxtCodigoProceso.Location = New System.Drawing.Point(157, 108)
        Me.TxtCodigoProceso.Name = "TxtCodigoProceso"
        Me.TxtCodigoProceso.Size = New System.Drawing.Size(231, 20)
        Me.TxtCodigoProceso.TabIndex = 2
        '
        'CmdBuscarAdministrador
        '
        Me.CmdBuscarAdministrador.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdBuscarAdministrador.Enabled = False
        Me.CmdBuscarAdministrador.Location = New System.Drawing.Point(277, 316)
        Me.CmdBuscarAdministrador.Name = "CmdBuscarAdministrador"
        Me.CmdBuscarAdministrador.Size = New System.Drawing.Size(25, 23)
        Me.CmdBuscarAdministrador.TabIndex = 9
        Me.CmdBuscarAdministrador.Text = "..."
        Me.CmdBuscarAdministrador.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label11.Location = New System.Drawing.Point(65, 320)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(89, 15)
        Me.Label11.TabIndex = 55
        Me.Label11.Text = "Administrador:"
        '
        'TxtNombreAdministrador
        '
        Me.TxtNombreAdministrador.Location = New System.Drawing.Point(307, 318)
        Me.TxtNombreAdministrador.Name = "TxtNombreAdministrador"
        Me.TxtNombreAdministrador.ReadOnly = True
        Me.TxtNombreAdministrador.Size = New System.Drawing.Size(388, 20)
        Me.TxtNombreAdministrador.TabIndex = 54
        '
        'TxtCedRucAdministrador
        '
        Me.TxtCedRucAdministrador.Location = New System.Drawing.Point(157, 318)
        Me.TxtCedRucAdministrador.Name = "TxtCedRucAdministrador"
        Me.TxtCedRucAdministrador.ReadOnly = True
        Me.TxtCedRucAdministrador.Size = New System.Drawing.Size(118, 20)
        Me.TxtCedRucAdministrador.TabIndex = 53
        '
        'CmdBuscarFiscalizador
        '
        Me.CmdBuscarFiscalizador.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdBuscarFiscalizador.Enabled = False
        Me.CmdBuscarFiscalizador.Location = New System.Drawing.Point(277, 342)
        Me.CmdBuscarFiscalizador.Name = "CmdBuscarFiscalizador"
        Me.CmdBuscarFiscalizador.Size = New System.Drawing.Size(25, 23)
        Me.CmdBuscarFiscalizador.TabIndex = 10
        Me.CmdBuscarFiscalizador.Text = "..."
        Me.CmdBuscarFiscalizador.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label12.Location = New System.Drawing.Point(81, 346)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(73, 15)
        Me.Label12.TabIndex = 59
        Me.Label12.Text = "Fiscalizador:"
        '
        'TxtNombreFiscalizador
        '
        Me.TxtNombreFiscalizador.Location = New System.Drawing.Point(307, 344)
        Me.TxtNombreFiscalizador.Name = "TxtNombreFiscalizador"
        Me.TxtNombreFiscalizador.ReadOnly = True
        Me.TxtNombreFiscalizador.Size = New System.Drawing.Size(388, 20)
        Me.TxtNombreFiscalizador.TabIndex = 58
        '
        'TxtCedRucFiscalizador
        '
        Me.TxtCedRucFiscalizador.Location = New System.Drawing.Point(157, 344)
        Me.TxtCedRucFiscalizador.Name = "TxtCedRucFiscalizador"
        Me.TxtCedRucFiscalizador.ReadOnly = True
        Me.TxtCedRucFiscalizador.Size = New System.Drawing.Size(118, 20)
        Me.TxtCedRucFiscalizador.TabIndex = 57
        '
        'DttFechaActaIni
        '
        Me.DttFechaActaIni.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DttFechaActaIni.CustomFormat = "yyyy-MM-dd"
        Me.DttFechaActaIni.Enabled = False
        Me.DttFechaActaIni.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DttFechaActaIni.Location = New System.Drawing.Point(841, 101)
        Me.DttFechaActaIni.Name = "DttFechaActaIni"
        Me.DttFechaActaIni.Size = New System.Drawing.Size(91, 20)
        Me.DttFechaActaIni.TabIndex = 16
        Me.DttFechaActaIni.Visible = False
        '
        'DttFechaIniObra
        '
        Me.DttFechaIniObra.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DttFechaIniObra.CustomFormat = "yyyy-MM-dd"
        Me.DttFechaIniObra.Enabled = False
        Me.DttFechaIniObra.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DttFechaIniObra.Location = New System.Drawing.Point(841, 123)
        Me.DttFechaIniObra.Name = "DttFechaIniObra"
        Me.DttFechaIniObra.Size = New System.Drawing.Size(91, 20)
        Me.DttFechaIniObra.TabIndex = 17
        Me.DttFechaIniObra.Visible = False
        '
        'DttFechaTerminoContrato
        '
        Me.DttFechaTerminoContrato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DttFechaTerminoContrato.CustomFormat = "yyyy-MM-dd"
        Me.DttFechaTerminoContrato.Enabled = False
        Me.DttFechaTerminoContrato.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DttFechaTerminoContrato.Location = New System.Drawing.Point(841, 146)
        Me.DttFechaTerminoContrato.Name = "DttFechaTerminoContrato"
        Me.DttFechaTerminoContrato.Size = New System.Drawing.Size(91, 20)
        Me.DttFechaTerminoContrato.TabIndex = 18
        Me.DttFechaTerminoContrato.Visible = False
        '
        'ChkFechaAnticipo
        '
        Me.ChkFechaAnticipo.AutoSize = True
        Me.ChkFechaAnticipo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkFechaAnticipo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkFechaAnticipo.Enabled = False
        Me.ChkFechaAnticipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkFechaAnticipo.Location = New System.Drawing.Point(671, 83)
        Me.ChkFechaAnticipo.Name = "ChkFechaAnticipo"
        Me.ChkFechaAnticipo.Size = New System.Drawing.Size(167, 17)
        Me.ChkFechaAnticipo.TabIndex = 13
        Me.ChkFechaAnticipo.Text = "Acreditación del anticipo"
        Me.ChkFechaAnticipo.UseVisualStyleBackColor = True
        '
        'ChkFechaActaIni
        '
        Me.ChkFechaActaIni.AutoSize = True
        Me.ChkFechaActaIni.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkFechaActaIni.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkFechaActaIni.Enabled = False
        Me.ChkFechaActaIni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkFechaActaIni.Location = New System.Drawing.Point(733, 104)
        Me.ChkFechaActaIni.Name = "ChkFechaActaIni"
        Me.ChkFechaActaIni.Size = New System.Drawing.Size(105, 17)
        Me.ChkFechaActaIni.TabIndex = 15
        Me.ChkFechaActaIni.Text = "Acta de Inicio"
        Me.ChkFechaActaIni.UseVisualStyleBackColor = True
        '
        'ChkTipoFiscalizador
        '
        Me.ChkTipoFiscalizador.AutoSize = True
        Me.ChkTipoFiscalizador.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkTipoFiscalizador.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkTipoFiscalizador.Enabled = False
        Me.ChkTipoFiscalizador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkTipoFiscalizador.Location = New System.Drawing.Point(701, 348)
        Me.ChkTipoFiscalizador.Name = "ChkTipoFiscalizador"
        Me.ChkTipoFiscalizador.Size = New System.Drawing.Size(69, 17)
        Me.ChkTipoFiscalizador.TabIndex = 11
        Me.ChkTipoFiscalizador.Text = "Externo"
        Me.ChkTipoFiscalizador.UseVisualStyleBackColor = True
        '
        'LblGrnId
        '
        Me.LblGrnId.AutoSize = True
        Me.LblGrnId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblGrnId.ForeColor = System.Drawing.Color.DarkRed
        Me.LblGrnId.Location = New System.Drawing.Point(154, 380)
        Me.LblGrnId.Name = "LblGrnId"
        Me.LblGrnId.Size = New System.Drawing.Size(165, 13)
        Me.LblGrnId.TabIndex = 60
        Me.LblGrnId.Text = "GARANTIA ASOCIADA: 000"
        Me.LblGrnId.Visible = False
        '
        'BtnVerPlanillas
        '
        Me.BtnVerPlanillas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnVerPlanillas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnVerPlanillas.Location = New System.Drawing.Point(576, 380)
        Me.BtnVerPlanillas.Name = "BtnVerPlanillas"
        Me.BtnVerPlanillas.Size = New System.Drawing.Size(119, 23)
        Me.BtnVerPlanillas.TabIndex = 61
        Me.BtnVerPlanillas.Text = "Ver Planillas"
        Me.BtnVerPlanillas.UseVisualStyleBackColor = True
        '
        'LblFechaIniObra
        '
        Me.LblFechaIniObra.AutoSize = True
        Me.LblFechaIniObra.BackColor = System.Drawing.Color.Transparent
        Me.LblFechaIniObra.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LblFechaIniObra.Location = New System.Drawing.Point(751, 126)
        Me.LblFechaIniObra.Name = "LblFechaIniObra"
        Me.LblFechaIniObra.Size = New System.Drawing.Size(87, 15)
        Me.LblFechaIniObra.TabIndex = 62
        Me.LblFechaIniObra.Text = "Inicio de Obra:"
        Me.LblFechaIniObra.Visible = False
        '
        'LblFechaTerminoContrato
        '
        Me.LblFechaTerminoContrato.AutoSize = True
        Me.LblFechaTerminoContrato.BackColor = System.Drawing.Color.Transparent
        Me.LblFechaTerminoContrato.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LblFechaTerminoContrato.Location = New System.Drawing.Point(715, 149)
        Me.LblFechaTerminoContrato.Name = "LblFechaTerminoContrato"
        Me.LblFechaTerminoContrato.Size = New System.Drawing.Size(123, 15)
        Me.LblFechaTerminoContrato.TabIndex = 63
        Me.LblFechaTerminoContrato.Text = "Término Contractual:"
        Me.LblFechaTerminoContrato.Visible = False
        '
        'ChkFechaNotificacion
        '
        Me.ChkFechaNotificacion.AutoSize = True
        Me.ChkFechaNotificacion.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkFechaNotificacion.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkFechaNotificacion.Enabled = False
        Me.ChkFechaNotificacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkFechaNotificacion.Location = New System.Drawing.Point(674, 62)
        Me.ChkFechaNotificacion.Name = "ChkFechaNotificacion"
        Me.ChkFechaNotificacion.Size = New System.Drawing.Size(164, 17)
        Me.ChkFechaNotificacion.TabIndex = 11
        Me.ChkFechaNotificacion.Text = "Notificación del anticipo"
        Me.ChkFechaNotificacion.UseVisualStyleBackColor = True
        '
        'DttFechaNotificacion
        '
        Me.DttFechaNotificacion.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DttFechaNotificacion.CustomFormat = "yyyy-MM-dd"
        Me.DttFechaNotificacion.Enabled = False
        Me.DttFechaNotificacion.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DttFechaNotificacion.Location = New System.Drawing.Point(841, 59)
        Me.DttFechaNotificacion.Name = "DttFechaNotificacion"
        Me.DttFechaNotificacion.Size = New System.Drawing.Size(91, 20)
        Me.DttFechaNotificacion.TabIndex = 12
        Me.DttFechaNotificacion.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label8.Location = New System.Drawing.Point(338, 249)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(17, 15)
        Me.Label8.TabIndex = 64
        Me.Label8.Text = "%"
        '
        'Ob_Frm_Ingreso_Obras
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(984, 507)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.ChkFechaNotificacion)
        Me.Controls.Add(Me.DttFechaNotificacion)
        Me.Controls.Add(Me.LblFechaTerminoContrato)
        Me.Controls.Add(Me.LblFechaIniObra)
        Me.Controls.Add(Me.BtnVerPlanillas)
        Me.Controls.Add(Me.LblGrnId)
        Me.Controls.Add(Me.ChkTipoFiscalizador)
        Me.Controls.Add(Me.ChkFechaActaIni)
        Me.Controls.Add(Me.ChkFechaAnticipo)
        Me.Controls.Add(Me.DttFechaTerminoContrato)
        Me.Controls.Add(Me.DttFechaIniObra)
        Me.Controls.Add(Me.DttFechaActaIni)
        Me.Controls.Add(Me.CmdBuscarFiscalizador)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TxtNombreFiscalizador)
        Me.Controls.Add(Me.TxtCedRucFiscalizador)
        Me.Controls.Add(Me.CmdBuscarAdministrador)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TxtNombreAdministrador)
        Me.Controls.Add(Me.TxtCedRucAdministrador)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtCodigoProceso)
        Me.Controls.Add(Me.BtnBuscarCiu)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CmbPorcentajes)
        Me.Controls.Add(Me.DttFechaContrato)
        Me.Controls.Add(Me.DttFechaAnticipo)
        Me.Controls.Add(Me.TxtObrPlazo)
        Me.Controls.Add(Me.TxtObrAnticipo)
        Me.Controls.Add(Me.TxtObrValor)
        Me.Controls.Add(Me.TxtObrDetalle)
        Me.Controls.Add(Me.TxtCiuNombre)
        Me.Controls.Add(Me.TxtCedRuc)
        Me.Controls.Add(Me.TxtObrNumero)
        Me.Controls.Add(Me.TxtObrId)
        Me.Name = "Ob_Frm_Ingreso_Obras"
        Me.Text = "FrmClase - [FrmClase]"
        Me.Controls.SetChildIndex(Me.PnlNavegacion, 0)
        Me.Controls.SetChildIndex(Me.LblEstado, 0)
        Me.Controls.SetChildIndex(Me.PnlControles, 0)
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.TxtObrId, 0)
        Me.Controls.SetChildIndex(Me.TxtObrNumero, 0)
        Me.Controls.SetChildIndex(Me.TxtCedRuc, 0)
        Me.Controls.SetChildIndex(Me.TxtCiuNombre, 0)
        Me.Controls.SetChildIndex(Me.TxtObrDetalle, 0)
        Me.Controls.SetChildIndex(Me.TxtObrValor, 0)
        Me.Controls.SetChildIndex(Me.TxtObrAnticipo, 0)
        Me.Controls.SetChildIndex(Me.TxtObrPlazo, 0)
        Me.Controls.SetChildIndex(Me.DttFechaAnticipo, 0)
        Me.Controls.SetChildIndex(Me.DttFechaContrato, 0)
        Me.Controls.SetChildIndex(Me.CmbPorcentajes, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Controls.SetChildIndex(Me.Label6, 0)
        Me.Controls.SetChildIndex(Me.Label7, 0)
        Me.Controls.SetChildIndex(Me.Label9, 0)
        Me.Controls.SetChildIndex(Me.Label10, 0)
        Me.Controls.SetChildIndex(Me.BtnBuscarCiu, 0)
        Me.Controls.SetChildIndex(Me.TxtCodigoProceso, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.TxtCedRucAdministrador, 0)
        Me.Controls.SetChildIndex(Me.TxtNombreAdministrador, 0)
        Me.Controls.SetChildIndex(Me.Label11, 0)
        Me.Controls.SetChildIndex(Me.CmdBuscarAdministrador, 0)
        Me.Controls.SetChildIndex(Me.TxtCedRucFiscalizador, 0)
        Me.Controls.SetChildIndex(Me.TxtNombreFiscalizador, 0)
        Me.Controls.SetChildIndex(Me.Label12, 0)
        Me.Controls.SetChildIndex(Me.CmdBuscarFiscalizador, 0)
        Me.Controls.SetChildIndex(Me.DttFechaActaIni, 0)
        Me.Controls.SetChildIndex(Me.DttFechaIniObra, 0)
        Me.Controls.SetChildIndex(Me.DttFechaTerminoContrato, 0)
        Me.Controls.SetChildIndex(Me.ChkFechaAnticipo, 0)
        Me.Controls.SetChildIndex(Me.ChkFechaActaIni, 0)
        Me.Controls.SetChildIndex(Me.ChkTipoFiscalizador, 0)
        Me.Controls.SetChildIndex(Me.LblGrnId, 0)
        Me.Controls.SetChildIndex(Me.BtnVerPlanillas, 0)
        Me.Controls.SetChildIndex(Me.LblFechaIniObra, 0)
        Me.Controls.SetChildIndex(Me.LblFechaTerminoContrato, 0)
        Me.Controls.SetChildIndex(Me.PnlNroConsedoc, 0)
        Me.Controls.SetChildIndex(Me.DttFechaNotificacion, 0)
        Me.Controls.SetChildIndex(Me.ChkFechaNotificacion, 0)
        Me.Controls.SetChildIndex(Me.Label8, 0)
        Me.PnlControles.ResumeLayout(False)
        Me.PnlControles.PerformLayout()
        Me.PnlNavegacion.ResumeLayout(False)
        Me.PnlNroConsedoc.ResumeLayout(False)
        Me.PnlNroConsedoc.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnBuscarCiu As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmbPorcentajes As System.Windows.Forms.ComboBox
    Friend WithEvents DttFechaContrato As System.Windows.Forms.DateTimePicker
    Friend WithEvents DttFechaAnticipo As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtObrPlazo As System.Windows.Forms.TextBox
    Friend WithEvents TxtObrAnticipo As System.Windows.Forms.TextBox
    Friend WithEvents TxtObrValor As System.Windows.Forms.TextBox
    Friend WithEvents TxtObrDetalle As System.Windows.Forms.TextBox
    Friend WithEvents TxtCiuNombre As System.Windows.Forms.TextBox
    Friend WithEvents TxtCedRuc As System.Windows.Forms.TextBox
    Friend WithEvents TxtObrNumero As System.Windows.Forms.TextBox
    Friend WithEvents TxtObrId As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtCodigoProceso As System.Windows.Forms.TextBox
    Friend WithEvents CmdBuscarAdministrador As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreAdministrador As System.Windows.Forms.TextBox
    Friend WithEvents TxtCedRucAdministrador As System.Windows.Forms.TextBox
    Friend WithEvents CmdBuscarFiscalizador As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreFiscalizador As System.Windows.Forms.TextBox
    Friend WithEvents TxtCedRucFiscalizador As System.Windows.Forms.TextBox
    Friend WithEvents DttFechaActaIni As System.Windows.Forms.DateTimePicker
    Friend WithEvents DttFechaIniObra As System.Windows.Forms.DateTimePicker
    Friend WithEvents DttFechaTerminoContrato As System.Windows.Forms.DateTimePicker
    Friend WithEvents ChkFechaAnticipo As System.Windows.Forms.CheckBox
    Friend WithEvents ChkFechaActaIni As System.Windows.Forms.CheckBox
    Friend WithEvents ChkTipoFiscalizador As System.Windows.Forms.CheckBox
    Friend WithEvents LblGrnId As System.Windows.Forms.Label
    Friend WithEvents BtnVerPlanillas As System.Windows.Forms.Button
    Friend WithEvents LblFechaIniObra As Label
    Friend WithEvents LblFechaTerminoContrato As Label
    Friend WithEvents ChkFechaNotificacion As CheckBox
    Friend WithEvents DttFechaNotificacion As DateTimePicker
    Friend WithEvents Label8 As Label
End Class
