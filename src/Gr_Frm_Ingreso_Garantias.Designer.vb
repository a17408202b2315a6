<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Gr_Frm_Ingreso_Garantias
    Inherits FrmClase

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

    'Requerido por el Diseñador de Windows Forms. No se puede modificar con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.BtnBuscarCiu = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CmbPorcentajes = New System.Windows.Forms.ComboBox()
        Me.TxtGrdrAnticipo = New System.Windows.Forms.TextBox()
        Me.TxtGrdValor = New System.Windows.Forms.TextBox()
        Me.TxtGrnDetalle = New System.Windows.Forms.TextBox()
        Me.TxtCiuNombre = New System.Windows.Forms.TextBox()
        Me.TxtCedRuc = New System.Windows.Forms.TextBox()
        Me.TxtGrnNumero = New System.Windows.Forms.TextBox()
        Me.TxtGrnId = New System.Windows.Forms.TextBox()
        Me.CmbTipo = New System.Windows.Forms.ComboBox()
        Me.CmbClase = New System.Windows.Forms.ComboBox()
        Me.TxtNomEmisor = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.BtnNomEmisor = New System.Windows.Forms.Button()
        Me.BtnNomAdminsitrador = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TxtNomAdministrador = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtNomDepartamento = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TxtObrId = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.DttFechaEmision = New System.Windows.Forms.DateTimePicker()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.DttFechaVencimiento = New System.Windows.Forms.DateTimePicker()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.CmbProvincia = New System.Windows.Forms.ComboBox()
        Me.PnlOficioDevolucion = New System.Windows.Forms.Panel()
        Me.DttFechaDevolucion = New System.Windows.Forms.DateTimePicker()
        Me.TxtFechaDevolucion = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TxtNroOficioDevolucion = New System.Windows.Forms.TextBox()
        Me.PnlOficioRenovacion = New System.Windows.Forms.Panel()
        Me.DttFechaRenovacion = New System.Windows.Forms.DateTimePicker()
        Me.DttFechaConcesion = New System.Windows.Forms.DateTimePicker()
        Me.TxtFechaRenovacion = New System.Windows.Forms.TextBox()
        Me.TxtFechaConcesion = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TxtNroOficioRenovacion = New System.Windows.Forms.TextBox()
        Me.TxtGrnEmisor = New System.Windows.Forms.TextBox()
        Me.TxtGrnAdministrador = New System.Windows.Forms.TextBox()
        Me.TxtGrnDepartamento = New System.Windows.Forms.TextBox()
        Me.TxtFechaRegistro = New System.Windows.Forms.TextBox()
        Me.LblObrAsociada = New System.Windows.Forms.Label()
        Me.lblmensajeRenp = New System.Windows.Forms.Label()
        Me.lblmensajeRena = New System.Windows.Forms.Label()
        Me.CmdRenovar = New System.Windows.Forms.Button()
        Me.CmdDevolver = New System.Windows.Forms.Button()
        Me.LblSigAcuTip = New System.Windows.Forms.Label()
        Me.BtnGeneraCpbte = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtGrn_Contrato = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtGrnAjuste_cont = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.DttGrd_ajuste_fecha = New System.Windows.Forms.DateTimePicker()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.CmbGrn_poliza = New System.Windows.Forms.ComboBox()
        Me.PnlAjusteFin = New System.Windows.Forms.Panel()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Txtgrn_archivo_dev = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Dttgrn_fecha_ajuste_fin = New System.Windows.Forms.DateTimePicker()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Txtgrn_ajuste_cont_fin = New System.Windows.Forms.TextBox()
        Me.BtnAbrir = New System.Windows.Forms.Button()
        Me.BtnSubirArchivo = New System.Windows.Forms.Button()
        Me.ChkImprimeDetalle = New System.Windows.Forms.CheckBox()
        Me.PnlControles.SuspendLayout()
        Me.PnlNavegacion.SuspendLayout()
        Me.PnlNroConsedoc.SuspendLayout()
        Me.CntBuscarPorAbc.SuspendLayout()
        Me.PnlOficioDevolucion.SuspendLayout()
        Me.PnlOficioRenovacion.SuspendLayout()
        Me.PnlAjusteFin.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(953, 476)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(5, 5)
        Me.LblTitulo.Size = New System.Drawing.Size(1022, 23)
        Me.LblTitulo.Text = "INGRESO DE GARANTIAS"
        '
        'CmdNuevo
        '
        Me.CmdNuevo.Location = New System.Drawing.Point(2, 3)
        '
        'CmdEliminar
        '
        Me.CmdEliminar.Location = New System.Drawing.Point(472, 67)
        '
        'PnlControles
        '
        Me.PnlControles.Controls.Add(Me.ChkImprimeDetalle)
        Me.PnlControles.Controls.Add(Me.BtnGeneraCpbte)
        Me.PnlControles.Location = New System.Drawing.Point(2, 470)
        Me.PnlControles.Size = New System.Drawing.Size(541, 61)
        Me.PnlControles.Controls.SetChildIndex(Me.CmdDesaprobar, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.CmdAprobar, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.CmdGrabar, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.CmdCancelar, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.ChkNoHabilitar, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.ChkNuevoEditar, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.CmdImprimir, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.CmdNuevo, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.CmdEditar, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.CmdBuscar, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.CmdEliminar, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.BtnGeneraCpbte, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.ChkImprimeDetalle, 0)
        '
        'CmdDesaprobar
        '
        Me.CmdDesaprobar.Location = New System.Drawing.Point(485, 197)
        '
        'CmdAprobar
        '
        Me.CmdAprobar.Location = New System.Drawing.Point(485, 132)
        '
        'LblEstado
        '
        Me.LblEstado.Location = New System.Drawing.Point(864, 0)
        '
        'PnlNavegacion
        '
        Me.PnlNavegacion.Location = New System.Drawing.Point(549, 490)
        '
        'TxtSeEjecutaV1
        '
        Me.TxtSeEjecutaV1.Text = "0"
        '
        'BtnBuscarCiu
        '
        Me.BtnBuscarCiu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnBuscarCiu.Enabled = False
        Me.BtnBuscarCiu.Location = New System.Drawing.Point(276, 111)
        Me.BtnBuscarCiu.Name = "BtnBuscarCiu"
        Me.BtnBuscarCiu.Size = New System.Drawing.Size(25, 23)
        Me.BtnBuscarCiu.TabIndex = 3
        Me.BtnBuscarCiu.Text = "..."
        Me.BtnBuscarCiu.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.Point(97, 276)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(56, 15)
        Me.Label7.TabIndex = 67
        Me.Label7.Text = "Anticipo:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.Point(106, 253)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(47, 15)
        Me.Label6.TabIndex = 66
        Me.Label6.Text = "Monto:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(78, 140)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(75, 15)
        Me.Label5.TabIndex = 65
        Me.Label5.Text = "Descripción:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(82, 115)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 15)
        Me.Label3.TabIndex = 64
        Me.Label3.Text = "Contratista:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(69, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 15)
        Me.Label2.TabIndex = 63
        Me.Label2.Text = "Nro. Garantía:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(38, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(115, 15)
        Me.Label1.TabIndex = 62
        Me.Label1.Text = "Código de Garantía:"
        '
        'CmbPorcentajes
        '
        Me.CmbPorcentajes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPorcentajes.Enabled = False
        Me.CmbPorcentajes.FormattingEnabled = True
        Me.CmbPorcentajes.Location = New System.Drawing.Point(246, 274)
        Me.CmbPorcentajes.Name = "CmbPorcentajes"
        Me.CmbPorcentajes.Size = New System.Drawing.Size(54, 21)
        Me.CmbPorcentajes.TabIndex = 10
        '
        'TxtGrdrAnticipo
        '
        Me.TxtGrdrAnticipo.Enabled = False
        Me.TxtGrdrAnticipo.Location = New System.Drawing.Point(156, 274)
        Me.TxtGrdrAnticipo.Name = "TxtGrdrAnticipo"
        Me.TxtGrdrAnticipo.ReadOnly = True
        Me.TxtGrdrAnticipo.Size = New System.Drawing.Size(86, 20)
        Me.TxtGrdrAnticipo.TabIndex = 9
        Me.TxtGrdrAnticipo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtGrdValor
        '
        Me.TxtGrdValor.Enabled = False
        Me.TxtGrdValor.Location = New System.Drawing.Point(156, 251)
        Me.TxtGrdValor.Name = "TxtGrdValor"
        Me.TxtGrdValor.Size = New System.Drawing.Size(86, 20)
        Me.TxtGrdValor.TabIndex = 8
        Me.TxtGrdValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtGrnDetalle
        '
        Me.TxtGrnDetalle.Location = New System.Drawing.Point(156, 137)
        Me.TxtGrnDetalle.Multiline = True
        Me.TxtGrnDetalle.Name = "TxtGrnDetalle"
        Me.TxtGrnDetalle.ReadOnly = True
        Me.TxtGrnDetalle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtGrnDetalle.Size = New System.Drawing.Size(475, 43)
        Me.TxtGrnDetalle.TabIndex = 4
        '
        'TxtCiuNombre
        '
        Me.TxtCiuNombre.Enabled = False
        Me.TxtCiuNombre.Location = New System.Drawing.Point(306, 113)
        Me.TxtCiuNombre.Name = "TxtCiuNombre"
        Me.TxtCiuNombre.Size = New System.Drawing.Size(325, 20)
        Me.TxtCiuNombre.TabIndex = 61
        '
        'TxtCedRuc
        '
        Me.TxtCedRuc.Location = New System.Drawing.Point(156, 113)
        Me.TxtCedRuc.Name = "TxtCedRuc"
        Me.TxtCedRuc.ReadOnly = True
        Me.TxtCedRuc.Size = New System.Drawing.Size(118, 20)
        Me.TxtCedRuc.TabIndex = 60
        '
        'TxtGrnNumero
        '
        Me.TxtGrnNumero.Enabled = False
        Me.TxtGrnNumero.Location = New System.Drawing.Point(156, 62)
        Me.TxtGrnNumero.Name = "TxtGrnNumero"
        Me.TxtGrnNumero.Size = New System.Drawing.Size(231, 20)
        Me.TxtGrnNumero.TabIndex = 1
        '
        'TxtGrnId
        '
        Me.TxtGrnId.Enabled = False
        Me.TxtGrnId.Location = New System.Drawing.Point(156, 37)
        Me.TxtGrnId.Name = "TxtGrnId"
        Me.TxtGrnId.ReadOnly = True
        Me.TxtGrnId.Size = New System.Drawing.Size(118, 20)
        Me.TxtGrnId.TabIndex = 0
        '
        'CmbTipo
        '
        Me.CmbTipo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmbTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTipo.Enabled = False
        Me.CmbTipo.FormattingEnabled = True
        Me.CmbTipo.Location = New System.Drawing.Point(156, 182)
        Me.CmbTipo.Name = "CmbTipo"
        Me.CmbTipo.Size = New System.Drawing.Size(256, 21)
        Me.CmbTipo.TabIndex = 5
        '
        'CmbClase
        '
        Me.CmbClase.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmbClase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbClase.Enabled = False
        Me.CmbClase.FormattingEnabled = True
        Me.CmbClase.Location = New System.Drawing.Point(156, 206)
        Me.CmbClase.Name = "CmbClase"
        Me.CmbClase.Size = New System.Drawing.Size(256, 21)
        Me.CmbClase.TabIndex = 6
        '
        'TxtNomEmisor
        '
        Me.TxtNomEmisor.Enabled = False
        Me.TxtNomEmisor.Location = New System.Drawing.Point(156, 229)
        Me.TxtNomEmisor.Name = "TxtNomEmisor"
        Me.TxtNomEmisor.ReadOnly = True
        Me.TxtNomEmisor.Size = New System.Drawing.Size(256, 20)
        Me.TxtNomEmisor.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(119, 186)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 15)
        Me.Label4.TabIndex = 74
        Me.Label4.Text = "Tipo:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label11.Location = New System.Drawing.Point(115, 210)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(38, 15)
        Me.Label11.TabIndex = 75
        Me.Label11.Text = "Clase:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label12.Location = New System.Drawing.Point(106, 233)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(47, 15)
        Me.Label12.TabIndex = 76
        Me.Label12.Text = "Emisor:"
        '
        'BtnNomEmisor
        '
        Me.BtnNomEmisor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnNomEmisor.Enabled = False
        Me.BtnNomEmisor.Location = New System.Drawing.Point(418, 227)
        Me.BtnNomEmisor.Name = "BtnNomEmisor"
        Me.BtnNomEmisor.Size = New System.Drawing.Size(25, 23)
        Me.BtnNomEmisor.TabIndex = 77
        Me.BtnNomEmisor.Text = "..."
        Me.BtnNomEmisor.UseVisualStyleBackColor = True
        '
        'BtnNomAdminsitrador
        '
        Me.BtnNomAdminsitrador.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnNomAdminsitrador.Enabled = False
        Me.BtnNomAdminsitrador.Location = New System.Drawing.Point(418, 295)
        Me.BtnNomAdminsitrador.Name = "BtnNomAdminsitrador"
        Me.BtnNomAdminsitrador.Size = New System.Drawing.Size(25, 23)
        Me.BtnNomAdminsitrador.TabIndex = 11
        Me.BtnNomAdminsitrador.Text = "..."
        Me.BtnNomAdminsitrador.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label13.Location = New System.Drawing.Point(64, 300)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(89, 15)
        Me.Label13.TabIndex = 79
        Me.Label13.Text = "Administrador:"
        '
        'TxtNomAdministrador
        '
        Me.TxtNomAdministrador.Enabled = False
        Me.TxtNomAdministrador.Location = New System.Drawing.Point(156, 297)
        Me.TxtNomAdministrador.Name = "TxtNomAdministrador"
        Me.TxtNomAdministrador.ReadOnly = True
        Me.TxtNomAdministrador.Size = New System.Drawing.Size(256, 20)
        Me.TxtNomAdministrador.TabIndex = 78
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label14.Location = New System.Drawing.Point(62, 321)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(92, 15)
        Me.Label14.TabIndex = 82
        Me.Label14.Text = "Departamento:"
        '
        'TxtNomDepartamento
        '
        Me.TxtNomDepartamento.Enabled = False
        Me.TxtNomDepartamento.Location = New System.Drawing.Point(156, 319)
        Me.TxtNomDepartamento.Name = "TxtNomDepartamento"
        Me.TxtNomDepartamento.ReadOnly = True
        Me.TxtNomDepartamento.Size = New System.Drawing.Size(256, 20)
        Me.TxtNomDepartamento.TabIndex = 81
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label15.Location = New System.Drawing.Point(650, 66)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(109, 15)
        Me.Label15.TabIndex = 85
        Me.Label15.Text = "Fecha de Registro:"
        '
        'TxtObrId
        '
        Me.TxtObrId.Enabled = False
        Me.TxtObrId.Location = New System.Drawing.Point(5, 430)
        Me.TxtObrId.Name = "TxtObrId"
        Me.TxtObrId.ReadOnly = True
        Me.TxtObrId.Size = New System.Drawing.Size(48, 20)
        Me.TxtObrId.TabIndex = 84
        Me.TxtObrId.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label16.Location = New System.Drawing.Point(672, 90)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(87, 15)
        Me.Label16.TabIndex = 87
        Me.Label16.Text = "Fecha Emisión:"
        '
        'DttFechaEmision
        '
        Me.DttFechaEmision.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DttFechaEmision.CustomFormat = "yyyy-MM-dd"
        Me.DttFechaEmision.Enabled = False
        Me.DttFechaEmision.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DttFechaEmision.Location = New System.Drawing.Point(762, 88)
        Me.DttFechaEmision.Name = "DttFechaEmision"
        Me.DttFechaEmision.Size = New System.Drawing.Size(91, 20)
        Me.DttFechaEmision.TabIndex = 16
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label17.Location = New System.Drawing.Point(644, 113)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(115, 15)
        Me.Label17.TabIndex = 89
        Me.Label17.Text = "Fecha Vencimiento:"
        '
        'DttFechaVencimiento
        '
        Me.DttFechaVencimiento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DttFechaVencimiento.CustomFormat = "yyyy-MM-dd"
        Me.DttFechaVencimiento.Enabled = False
        Me.DttFechaVencimiento.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DttFechaVencimiento.Location = New System.Drawing.Point(762, 111)
        Me.DttFechaVencimiento.Name = "DttFechaVencimiento"
        Me.DttFechaVencimiento.Size = New System.Drawing.Size(91, 20)
        Me.DttFechaVencimiento.TabIndex = 17
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label18.Location = New System.Drawing.Point(658, 136)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(101, 15)
        Me.Label18.TabIndex = 91
        Me.Label18.Text = "Provincia Emisor:"
        '
        'CmbProvincia
        '
        Me.CmbProvincia.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmbProvincia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbProvincia.Enabled = False
        Me.CmbProvincia.FormattingEnabled = True
        Me.CmbProvincia.Location = New System.Drawing.Point(762, 132)
        Me.CmbProvincia.Name = "CmbProvincia"
        Me.CmbProvincia.Size = New System.Drawing.Size(256, 21)
        Me.CmbProvincia.TabIndex = 18
        '
        'PnlOficioDevolucion
        '
        Me.PnlOficioDevolucion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlOficioDevolucion.Controls.Add(Me.DttFechaDevolucion)
        Me.PnlOficioDevolucion.Controls.Add(Me.TxtFechaDevolucion)
        Me.PnlOficioDevolucion.Controls.Add(Me.Label20)
        Me.PnlOficioDevolucion.Controls.Add(Me.Label19)
        Me.PnlOficioDevolucion.Controls.Add(Me.TxtNroOficioDevolucion)
        Me.PnlOficioDevolucion.Location = New System.Drawing.Point(709, 300)
        Me.PnlOficioDevolucion.Name = "PnlOficioDevolucion"
        Me.PnlOficioDevolucion.Size = New System.Drawing.Size(309, 103)
        Me.PnlOficioDevolucion.TabIndex = 20
        Me.PnlOficioDevolucion.Visible = False
        '
        'DttFechaDevolucion
        '
        Me.DttFechaDevolucion.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DttFechaDevolucion.CustomFormat = "yyyy-MM-dd"
        Me.DttFechaDevolucion.Enabled = False
        Me.DttFechaDevolucion.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DttFechaDevolucion.Location = New System.Drawing.Point(165, 40)
        Me.DttFechaDevolucion.Name = "DttFechaDevolucion"
        Me.DttFechaDevolucion.Size = New System.Drawing.Size(94, 20)
        Me.DttFechaDevolucion.TabIndex = 1
        Me.DttFechaDevolucion.Visible = False
        '
        'TxtFechaDevolucion
        '
        Me.TxtFechaDevolucion.Enabled = False
        Me.TxtFechaDevolucion.Location = New System.Drawing.Point(165, 40)
        Me.TxtFechaDevolucion.Name = "TxtFechaDevolucion"
        Me.TxtFechaDevolucion.Size = New System.Drawing.Size(131, 20)
        Me.TxtFechaDevolucion.TabIndex = 74
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label20.Location = New System.Drawing.Point(55, 42)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(108, 15)
        Me.Label20.TabIndex = 67
        Me.Label20.Text = "Fecha Devolución:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label19.Location = New System.Drawing.Point(3, 1)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(133, 15)
        Me.Label19.TabIndex = 65
        Me.Label19.Text = "Nro. Oficio Devolución"
        '
        'TxtNroOficioDevolucion
        '
        Me.TxtNroOficioDevolucion.Enabled = False
        Me.TxtNroOficioDevolucion.Location = New System.Drawing.Point(6, 19)
        Me.TxtNroOficioDevolucion.Name = "TxtNroOficioDevolucion"
        Me.TxtNroOficioDevolucion.Size = New System.Drawing.Size(290, 20)
        Me.TxtNroOficioDevolucion.TabIndex = 0
        '
        'PnlOficioRenovacion
        '
        Me.PnlOficioRenovacion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlOficioRenovacion.Controls.Add(Me.DttFechaRenovacion)
        Me.PnlOficioRenovacion.Controls.Add(Me.DttFechaConcesion)
        Me.PnlOficioRenovacion.Controls.Add(Me.TxtFechaRenovacion)
        Me.PnlOficioRenovacion.Controls.Add(Me.TxtFechaConcesion)
        Me.PnlOficioRenovacion.Controls.Add(Me.Label23)
        Me.PnlOficioRenovacion.Controls.Add(Me.Label21)
        Me.PnlOficioRenovacion.Controls.Add(Me.Label22)
        Me.PnlOficioRenovacion.Controls.Add(Me.TxtNroOficioRenovacion)
        Me.PnlOficioRenovacion.Location = New System.Drawing.Point(709, 165)
        Me.PnlOficioRenovacion.Name = "PnlOficioRenovacion"
        Me.PnlOficioRenovacion.Size = New System.Drawing.Size(309, 129)
        Me.PnlOficioRenovacion.TabIndex = 19
        Me.PnlOficioRenovacion.Visible = False
        '
        'DttFechaRenovacion
        '
        Me.DttFechaRenovacion.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DttFechaRenovacion.CustomFormat = "yyyy-MM-dd"
        Me.DttFechaRenovacion.Enabled = False
        Me.DttFechaRenovacion.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DttFechaRenovacion.Location = New System.Drawing.Point(136, 67)
        Me.DttFechaRenovacion.Name = "DttFechaRenovacion"
        Me.DttFechaRenovacion.Size = New System.Drawing.Size(96, 20)
        Me.DttFechaRenovacion.TabIndex = 2
        Me.DttFechaRenovacion.Visible = False
        '
        'DttFechaConcesion
        '
        Me.DttFechaConcesion.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DttFechaConcesion.CustomFormat = "yyyy-MM-dd"
        Me.DttFechaConcesion.Enabled = False
        Me.DttFechaConcesion.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DttFechaConcesion.Location = New System.Drawing.Point(136, 44)
        Me.DttFechaConcesion.Name = "DttFechaConcesion"
        Me.DttFechaConcesion.Size = New System.Drawing.Size(96, 20)
        Me.DttFechaConcesion.TabIndex = 1
        Me.DttFechaConcesion.Visible = False
        '
        'TxtFechaRenovacion
        '
        Me.TxtFechaRenovacion.Enabled = False
        Me.TxtFechaRenovacion.Location = New System.Drawing.Point(136, 67)
        Me.TxtFechaRenovacion.Name = "TxtFechaRenovacion"
        Me.TxtFechaRenovacion.Size = New System.Drawing.Size(162, 20)
        Me.TxtFechaRenovacion.TabIndex = 73
        '
        'TxtFechaConcesion
        '
        Me.TxtFechaConcesion.Enabled = False
        Me.TxtFechaConcesion.Location = New System.Drawing.Point(136, 43)
        Me.TxtFechaConcesion.Name = "TxtFechaConcesion"
        Me.TxtFechaConcesion.Size = New System.Drawing.Size(162, 20)
        Me.TxtFechaConcesion.TabIndex = 72
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label23.Location = New System.Drawing.Point(12, 69)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(124, 15)
        Me.Label23.TabIndex = 71
        Me.Label23.Text = "Fecha de Renovación"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label21.Location = New System.Drawing.Point(16, 46)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(118, 15)
        Me.Label21.TabIndex = 67
        Me.Label21.Text = "Fecha de Concesión:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label22.Location = New System.Drawing.Point(3, 1)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(135, 15)
        Me.Label22.TabIndex = 65
        Me.Label22.Text = "Nro. Oficio Renovación"
        '
        'TxtNroOficioRenovacion
        '
        Me.TxtNroOficioRenovacion.Enabled = False
        Me.TxtNroOficioRenovacion.Location = New System.Drawing.Point(6, 19)
        Me.TxtNroOficioRenovacion.Name = "TxtNroOficioRenovacion"
        Me.TxtNroOficioRenovacion.Size = New System.Drawing.Size(292, 20)
        Me.TxtNroOficioRenovacion.TabIndex = 0
        '
        'TxtGrnEmisor
        '
        Me.TxtGrnEmisor.Location = New System.Drawing.Point(449, 228)
        Me.TxtGrnEmisor.Name = "TxtGrnEmisor"
        Me.TxtGrnEmisor.Size = New System.Drawing.Size(100, 20)
        Me.TxtGrnEmisor.TabIndex = 94
        Me.TxtGrnEmisor.Visible = False
        '
        'TxtGrnAdministrador
        '
        Me.TxtGrnAdministrador.Location = New System.Drawing.Point(449, 297)
        Me.TxtGrnAdministrador.Name = "TxtGrnAdministrador"
        Me.TxtGrnAdministrador.Size = New System.Drawing.Size(100, 20)
        Me.TxtGrnAdministrador.TabIndex = 95
        Me.TxtGrnAdministrador.Visible = False
        '
        'TxtGrnDepartamento
        '
        Me.TxtGrnDepartamento.Location = New System.Drawing.Point(449, 323)
        Me.TxtGrnDepartamento.Name = "TxtGrnDepartamento"
        Me.TxtGrnDepartamento.Size = New System.Drawing.Size(100, 20)
        Me.TxtGrnDepartamento.TabIndex = 96
        Me.TxtGrnDepartamento.Visible = False
        '
        'TxtFechaRegistro
        '
        Me.TxtFechaRegistro.Location = New System.Drawing.Point(762, 64)
        Me.TxtFechaRegistro.Name = "TxtFechaRegistro"
        Me.TxtFechaRegistro.ReadOnly = True
        Me.TxtFechaRegistro.Size = New System.Drawing.Size(137, 20)
        Me.TxtFechaRegistro.TabIndex = 15
        '
        'LblObrAsociada
        '
        Me.LblObrAsociada.AutoSize = True
        Me.LblObrAsociada.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblObrAsociada.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblObrAsociada.ForeColor = System.Drawing.Color.Maroon
        Me.LblObrAsociada.Location = New System.Drawing.Point(151, 451)
        Me.LblObrAsociada.Name = "LblObrAsociada"
        Me.LblObrAsociada.Size = New System.Drawing.Size(19, 15)
        Me.LblObrAsociada.TabIndex = 98
        Me.LblObrAsociada.Text = "..."
        Me.LblObrAsociada.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblmensajeRenp
        '
        Me.lblmensajeRenp.AutoSize = True
        Me.lblmensajeRenp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblmensajeRenp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblmensajeRenp.ForeColor = System.Drawing.Color.Maroon
        Me.lblmensajeRenp.Location = New System.Drawing.Point(151, 424)
        Me.lblmensajeRenp.Name = "lblmensajeRenp"
        Me.lblmensajeRenp.Size = New System.Drawing.Size(19, 15)
        Me.lblmensajeRenp.TabIndex = 99
        Me.lblmensajeRenp.Text = "..."
        Me.lblmensajeRenp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblmensajeRena
        '
        Me.lblmensajeRena.AutoSize = True
        Me.lblmensajeRena.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblmensajeRena.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblmensajeRena.ForeColor = System.Drawing.Color.Maroon
        Me.lblmensajeRena.Location = New System.Drawing.Point(151, 399)
        Me.lblmensajeRena.Name = "lblmensajeRena"
        Me.lblmensajeRena.Size = New System.Drawing.Size(19, 15)
        Me.lblmensajeRena.TabIndex = 100
        Me.lblmensajeRena.Text = "..."
        Me.lblmensajeRena.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmdRenovar
        '
        Me.CmdRenovar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdRenovar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdRenovar.Image = My.Resources.Resources.CmdRenovar
        Me.CmdRenovar.Location = New System.Drawing.Point(870, 474)
        Me.CmdRenovar.Name = "CmdRenovar"
        Me.CmdRenovar.Size = New System.Drawing.Size(77, 56)
        Me.CmdRenovar.TabIndex = 101
        Me.CmdRenovar.Text = "Renovar"
        Me.CmdRenovar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdRenovar.UseVisualStyleBackColor = True
        Me.CmdRenovar.Visible = False
        '
        'CmdDevolver
        '
        Me.CmdDevolver.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdDevolver.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdDevolver.Image = My.Resources.Resources.CmdDevolver
        Me.CmdDevolver.Location = New System.Drawing.Point(787, 474)
        Me.CmdDevolver.Name = "CmdDevolver"
        Me.CmdDevolver.Size = New System.Drawing.Size(77, 56)
        Me.CmdDevolver.TabIndex = 102
        Me.CmdDevolver.Text = "Devolver"
        Me.CmdDevolver.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdDevolver.UseVisualStyleBackColor = True
        Me.CmdDevolver.Visible = False
        '
        'LblSigAcuTip
        '
        Me.LblSigAcuTip.AutoSize = True
        Me.LblSigAcuTip.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblSigAcuTip.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSigAcuTip.ForeColor = System.Drawing.Color.Blue
        Me.LblSigAcuTip.Location = New System.Drawing.Point(950, 5)
        Me.LblSigAcuTip.Name = "LblSigAcuTip"
        Me.LblSigAcuTip.Size = New System.Drawing.Size(19, 15)
        Me.LblSigAcuTip.TabIndex = 103
        Me.LblSigAcuTip.Text = "..."
        Me.LblSigAcuTip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnGeneraCpbte
        '
        Me.BtnGeneraCpbte.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnGeneraCpbte.Enabled = False
        Me.BtnGeneraCpbte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnGeneraCpbte.Location = New System.Drawing.Point(396, 2)
        Me.BtnGeneraCpbte.Name = "BtnGeneraCpbte"
        Me.BtnGeneraCpbte.Size = New System.Drawing.Size(144, 59)
        Me.BtnGeneraCpbte.TabIndex = 104
        Me.BtnGeneraCpbte.Text = "Genera Cpbte. Ancitipo"
        Me.BtnGeneraCpbte.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label8.Location = New System.Drawing.Point(67, 90)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(86, 15)
        Me.Label8.TabIndex = 105
        Me.Label8.Text = "Nro. Contrato:"
        '
        'TxtGrn_Contrato
        '
        Me.TxtGrn_Contrato.Enabled = False
        Me.TxtGrn_Contrato.Location = New System.Drawing.Point(156, 88)
        Me.TxtGrn_Contrato.Name = "TxtGrn_Contrato"
        Me.TxtGrn_Contrato.Size = New System.Drawing.Size(231, 20)
        Me.TxtGrn_Contrato.TabIndex = 2
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label9.Location = New System.Drawing.Point(35, 347)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(117, 15)
        Me.Label9.TabIndex = 107
        Me.Label9.Text = "Ajuste Ini. Contable:"
        '
        'TxtGrnAjuste_cont
        '
        Me.TxtGrnAjuste_cont.Enabled = False
        Me.TxtGrnAjuste_cont.Location = New System.Drawing.Point(156, 344)
        Me.TxtGrnAjuste_cont.Name = "TxtGrnAjuste_cont"
        Me.TxtGrnAjuste_cont.Size = New System.Drawing.Size(86, 20)
        Me.TxtGrnAjuste_cont.TabIndex = 12
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label10.Location = New System.Drawing.Point(241, 344)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(42, 15)
        Me.Label10.TabIndex = 109
        Me.Label10.Text = "Fecha:"
        '
        'DttGrd_ajuste_fecha
        '
        Me.DttGrd_ajuste_fecha.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DttGrd_ajuste_fecha.CustomFormat = "yyyy-MM-dd"
        Me.DttGrd_ajuste_fecha.Enabled = False
        Me.DttGrd_ajuste_fecha.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DttGrd_ajuste_fecha.Location = New System.Drawing.Point(289, 344)
        Me.DttGrd_ajuste_fecha.Name = "DttGrd_ajuste_fecha"
        Me.DttGrd_ajuste_fecha.Size = New System.Drawing.Size(91, 20)
        Me.DttGrd_ajuste_fecha.TabIndex = 13
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label24.Location = New System.Drawing.Point(717, 43)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(42, 15)
        Me.Label24.TabIndex = 111
        Me.Label24.Text = "Póliza:"
        '
        'CmbGrn_poliza
        '
        Me.CmbGrn_poliza.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmbGrn_poliza.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbGrn_poliza.Enabled = False
        Me.CmbGrn_poliza.FormattingEnabled = True
        Me.CmbGrn_poliza.Location = New System.Drawing.Point(762, 39)
        Me.CmbGrn_poliza.Name = "CmbGrn_poliza"
        Me.CmbGrn_poliza.Size = New System.Drawing.Size(137, 21)
        Me.CmbGrn_poliza.TabIndex = 14
        '
        'PnlAjusteFin
        '
        Me.PnlAjusteFin.Controls.Add(Me.Label27)
        Me.PnlAjusteFin.Controls.Add(Me.Txtgrn_archivo_dev)
        Me.PnlAjusteFin.Controls.Add(Me.Label25)
        Me.PnlAjusteFin.Controls.Add(Me.Dttgrn_fecha_ajuste_fin)
        Me.PnlAjusteFin.Controls.Add(Me.Label26)
        Me.PnlAjusteFin.Controls.Add(Me.Txtgrn_ajuste_cont_fin)
        Me.PnlAjusteFin.Controls.Add(Me.BtnAbrir)
        Me.PnlAjusteFin.Controls.Add(Me.BtnSubirArchivo)
        Me.PnlAjusteFin.Location = New System.Drawing.Point(32, 367)
        Me.PnlAjusteFin.Name = "PnlAjusteFin"
        Me.PnlAjusteFin.Size = New System.Drawing.Size(671, 27)
        Me.PnlAjusteFin.TabIndex = 112
        Me.PnlAjusteFin.Visible = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label27.Location = New System.Drawing.Point(376, 5)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(100, 15)
        Me.Label27.TabIndex = 114
        Me.Label27.Text = "Archivo Adjunto:"
        '
        'Txtgrn_archivo_dev
        '
        Me.Txtgrn_archivo_dev.Location = New System.Drawing.Point(479, 4)
        Me.Txtgrn_archivo_dev.Name = "Txtgrn_archivo_dev"
        Me.Txtgrn_archivo_dev.ReadOnly = True
        Me.Txtgrn_archivo_dev.Size = New System.Drawing.Size(163, 20)
        Me.Txtgrn_archivo_dev.TabIndex = 113
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label25.Location = New System.Drawing.Point(210, 2)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(42, 15)
        Me.Label25.TabIndex = 113
        Me.Label25.Text = "Fecha:"
        '
        'Dttgrn_fecha_ajuste_fin
        '
        Me.Dttgrn_fecha_ajuste_fin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Dttgrn_fecha_ajuste_fin.CustomFormat = "yyyy-MM-dd"
        Me.Dttgrn_fecha_ajuste_fin.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dttgrn_fecha_ajuste_fin.Location = New System.Drawing.Point(258, 2)
        Me.Dttgrn_fecha_ajuste_fin.Name = "Dttgrn_fecha_ajuste_fin"
        Me.Dttgrn_fecha_ajuste_fin.Size = New System.Drawing.Size(93, 20)
        Me.Dttgrn_fecha_ajuste_fin.TabIndex = 111
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label26.Location = New System.Drawing.Point(4, 4)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(119, 15)
        Me.Label26.TabIndex = 112
        Me.Label26.Text = "Ajuste Fin. Contable:"
        '
        'Txtgrn_ajuste_cont_fin
        '
        Me.Txtgrn_ajuste_cont_fin.Location = New System.Drawing.Point(125, 2)
        Me.Txtgrn_ajuste_cont_fin.Name = "Txtgrn_ajuste_cont_fin"
        Me.Txtgrn_ajuste_cont_fin.Size = New System.Drawing.Size(86, 20)
        Me.Txtgrn_ajuste_cont_fin.TabIndex = 110
        '
        'BtnAbrir
        '
        Me.BtnAbrir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAbrir.Image = My.Resources.Resources.Btn_Abrir16
        Me.BtnAbrir.Location = New System.Drawing.Point(641, 1)
        Me.BtnAbrir.Name = "BtnAbrir"
        Me.BtnAbrir.Size = New System.Drawing.Size(27, 26)
        Me.BtnAbrir.TabIndex = 116
        Me.BtnAbrir.UseVisualStyleBackColor = True
        Me.BtnAbrir.Visible = False
        '
        'BtnSubirArchivo
        '
        Me.BtnSubirArchivo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSubirArchivo.Image = My.Resources.Resources.mail_attachment
        Me.BtnSubirArchivo.Location = New System.Drawing.Point(641, 0)
        Me.BtnSubirArchivo.Name = "BtnSubirArchivo"
        Me.BtnSubirArchivo.Size = New System.Drawing.Size(27, 26)
        Me.BtnSubirArchivo.TabIndex = 115
        Me.BtnSubirArchivo.UseVisualStyleBackColor = True
        '
        'ChkImprimeDetalle
        '
        Me.ChkImprimeDetalle.AutoSize = True
        Me.ChkImprimeDetalle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkImprimeDetalle.Location = New System.Drawing.Point(329, 6)
        Me.ChkImprimeDetalle.Name = "ChkImprimeDetalle"
        Me.ChkImprimeDetalle.Size = New System.Drawing.Size(66, 17)
        Me.ChkImprimeDetalle.TabIndex = 113
        Me.ChkImprimeDetalle.Text = "Detalle"
        Me.ChkImprimeDetalle.UseVisualStyleBackColor = True
        Me.ChkImprimeDetalle.Visible = False
        '
        'Gr_Frm_Ingreso_Garantias
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1030, 536)
        Me.Controls.Add(Me.PnlAjusteFin)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.CmbGrn_poliza)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.DttGrd_ajuste_fecha)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TxtGrnAjuste_cont)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TxtGrn_Contrato)
        Me.Controls.Add(Me.LblSigAcuTip)
        Me.Controls.Add(Me.CmdDevolver)
        Me.Controls.Add(Me.CmdRenovar)
        Me.Controls.Add(Me.lblmensajeRena)
        Me.Controls.Add(Me.lblmensajeRenp)
        Me.Controls.Add(Me.LblObrAsociada)
        Me.Controls.Add(Me.TxtFechaRegistro)
        Me.Controls.Add(Me.TxtGrnDepartamento)
        Me.Controls.Add(Me.TxtGrnAdministrador)
        Me.Controls.Add(Me.TxtGrnEmisor)
        Me.Controls.Add(Me.PnlOficioRenovacion)
        Me.Controls.Add(Me.PnlOficioDevolucion)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.CmbProvincia)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.DttFechaVencimiento)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.DttFechaEmision)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.TxtObrId)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TxtNomDepartamento)
        Me.Controls.Add(Me.BtnNomAdminsitrador)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.TxtNomAdministrador)
        Me.Controls.Add(Me.BtnNomEmisor)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtNomEmisor)
        Me.Controls.Add(Me.CmbClase)
        Me.Controls.Add(Me.CmbTipo)
        Me.Controls.Add(Me.BtnBuscarCiu)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CmbPorcentajes)
        Me.Controls.Add(Me.TxtGrdrAnticipo)
        Me.Controls.Add(Me.TxtGrdValor)
        Me.Controls.Add(Me.TxtGrnDetalle)
        Me.Controls.Add(Me.TxtCiuNombre)
        Me.Controls.Add(Me.TxtCedRuc)
        Me.Controls.Add(Me.TxtGrnNumero)
        Me.Controls.Add(Me.TxtGrnId)
        Me.Name = "Gr_Frm_Ingreso_Garantias"
        Me.Text = "FrmClase - [FrmClase]"
        Me.Controls.SetChildIndex(Me.TxtPk, 0)
        Me.Controls.SetChildIndex(Me.PnlNroConsedoc, 0)
        Me.Controls.SetChildIndex(Me.TxtSeEjecutaV1, 0)
        Me.Controls.SetChildIndex(Me.LblNroRegistrosABC, 0)
        Me.Controls.SetChildIndex(Me.CntBuscarPorAbc, 0)
        Me.Controls.SetChildIndex(Me.LblEstado, 0)
        Me.Controls.SetChildIndex(Me.PnlNavegacion, 0)
        Me.Controls.SetChildIndex(Me.TxtGrnId, 0)
        Me.Controls.SetChildIndex(Me.TxtGrnNumero, 0)
        Me.Controls.SetChildIndex(Me.TxtCedRuc, 0)
        Me.Controls.SetChildIndex(Me.TxtCiuNombre, 0)
        Me.Controls.SetChildIndex(Me.TxtGrnDetalle, 0)
        Me.Controls.SetChildIndex(Me.TxtGrdValor, 0)
        Me.Controls.SetChildIndex(Me.TxtGrdrAnticipo, 0)
        Me.Controls.SetChildIndex(Me.CmbPorcentajes, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Controls.SetChildIndex(Me.Label6, 0)
        Me.Controls.SetChildIndex(Me.Label7, 0)
        Me.Controls.SetChildIndex(Me.BtnBuscarCiu, 0)
        Me.Controls.SetChildIndex(Me.PnlControles, 0)
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CmbTipo, 0)
        Me.Controls.SetChildIndex(Me.CmbClase, 0)
        Me.Controls.SetChildIndex(Me.TxtNomEmisor, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.Label11, 0)
        Me.Controls.SetChildIndex(Me.Label12, 0)
        Me.Controls.SetChildIndex(Me.BtnNomEmisor, 0)
        Me.Controls.SetChildIndex(Me.TxtNomAdministrador, 0)
        Me.Controls.SetChildIndex(Me.Label13, 0)
        Me.Controls.SetChildIndex(Me.BtnNomAdminsitrador, 0)
        Me.Controls.SetChildIndex(Me.TxtNomDepartamento, 0)
        Me.Controls.SetChildIndex(Me.Label14, 0)
        Me.Controls.SetChildIndex(Me.TxtObrId, 0)
        Me.Controls.SetChildIndex(Me.Label15, 0)
        Me.Controls.SetChildIndex(Me.DttFechaEmision, 0)
        Me.Controls.SetChildIndex(Me.Label16, 0)
        Me.Controls.SetChildIndex(Me.DttFechaVencimiento, 0)
        Me.Controls.SetChildIndex(Me.Label17, 0)
        Me.Controls.SetChildIndex(Me.CmbProvincia, 0)
        Me.Controls.SetChildIndex(Me.Label18, 0)
        Me.Controls.SetChildIndex(Me.PnlOficioDevolucion, 0)
        Me.Controls.SetChildIndex(Me.PnlOficioRenovacion, 0)
        Me.Controls.SetChildIndex(Me.TxtGrnEmisor, 0)
        Me.Controls.SetChildIndex(Me.TxtGrnAdministrador, 0)
        Me.Controls.SetChildIndex(Me.TxtGrnDepartamento, 0)
        Me.Controls.SetChildIndex(Me.TxtFechaRegistro, 0)
        Me.Controls.SetChildIndex(Me.LblObrAsociada, 0)
        Me.Controls.SetChildIndex(Me.lblmensajeRenp, 0)
        Me.Controls.SetChildIndex(Me.lblmensajeRena, 0)
        Me.Controls.SetChildIndex(Me.CmdRenovar, 0)
        Me.Controls.SetChildIndex(Me.CmdDevolver, 0)
        Me.Controls.SetChildIndex(Me.LblSigAcuTip, 0)
        Me.Controls.SetChildIndex(Me.TxtGrn_Contrato, 0)
        Me.Controls.SetChildIndex(Me.Label8, 0)
        Me.Controls.SetChildIndex(Me.TxtGrnAjuste_cont, 0)
        Me.Controls.SetChildIndex(Me.Label9, 0)
        Me.Controls.SetChildIndex(Me.DttGrd_ajuste_fecha, 0)
        Me.Controls.SetChildIndex(Me.Label10, 0)
        Me.Controls.SetChildIndex(Me.CmbGrn_poliza, 0)
        Me.Controls.SetChildIndex(Me.Label24, 0)
        Me.Controls.SetChildIndex(Me.PnlAjusteFin, 0)
        Me.PnlControles.ResumeLayout(False)
        Me.PnlControles.PerformLayout()
        Me.PnlNavegacion.ResumeLayout(False)
        Me.PnlNroConsedoc.ResumeLayout(False)
        Me.PnlNroConsedoc.PerformLayout()
        Me.CntBuscarPorAbc.ResumeLayout(False)
        Me.CntBuscarPorAbc.PerformLayout()
        Me.PnlOficioDevolucion.ResumeLayout(False)
        Me.PnlOficioDevolucion.PerformLayout()
        Me.PnlOficioRenovacion.ResumeLayout(False)
        Me.PnlOficioRenovacion.PerformLayout()
        Me.PnlAjusteFin.ResumeLayout(False)
        Me.PnlAjusteFin.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnBuscarCiu As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmbPorcentajes As System.Windows.Forms.ComboBox
    Friend WithEvents TxtGrdrAnticipo As System.Windows.Forms.TextBox
    Friend WithEvents TxtGrdValor As System.Windows.Forms.TextBox
    Friend WithEvents TxtGrnDetalle As System.Windows.Forms.TextBox
    Friend WithEvents TxtCiuNombre As System.Windows.Forms.TextBox
    Friend WithEvents TxtCedRuc As System.Windows.Forms.TextBox
    Friend WithEvents TxtGrnNumero As System.Windows.Forms.TextBox
    Friend WithEvents TxtGrnId As System.Windows.Forms.TextBox
    Friend WithEvents CmbTipo As System.Windows.Forms.ComboBox
    Friend WithEvents CmbClase As System.Windows.Forms.ComboBox
    Friend WithEvents TxtNomEmisor As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents BtnNomEmisor As System.Windows.Forms.Button
    Friend WithEvents BtnNomAdminsitrador As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TxtNomAdministrador As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxtNomDepartamento As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TxtObrId As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents DttFechaEmision As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents DttFechaVencimiento As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents CmbProvincia As System.Windows.Forms.ComboBox
    Friend WithEvents PnlOficioDevolucion As System.Windows.Forms.Panel
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TxtNroOficioDevolucion As System.Windows.Forms.TextBox
    Friend WithEvents PnlOficioRenovacion As System.Windows.Forms.Panel
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TxtNroOficioRenovacion As System.Windows.Forms.TextBox
    Friend WithEvents TxtGrnEmisor As System.Windows.Forms.TextBox
    Friend WithEvents TxtGrnAdministrador As System.Windows.Forms.TextBox
    Friend WithEvents TxtGrnDepartamento As System.Windows.Forms.TextBox
    Friend WithEvents TxtFechaRegistro As System.Windows.Forms.TextBox
    Friend WithEvents LblObrAsociada As System.Windows.Forms.Label
    Friend WithEvents lblmensajeRenp As System.Windows.Forms.Label
    Friend WithEvents lblmensajeRena As System.Windows.Forms.Label
    Friend WithEvents CmdRenovar As System.Windows.Forms.Button
    Friend WithEvents CmdDevolver As System.Windows.Forms.Button
    Friend WithEvents TxtFechaRenovacion As System.Windows.Forms.TextBox
    Friend WithEvents TxtFechaConcesion As System.Windows.Forms.TextBox
    Friend WithEvents TxtFechaDevolucion As System.Windows.Forms.TextBox
    Friend WithEvents LblSigAcuTip As System.Windows.Forms.Label
    Friend WithEvents BtnGeneraCpbte As System.Windows.Forms.Button
    Friend WithEvents DttFechaDevolucion As System.Windows.Forms.DateTimePicker
    Friend WithEvents DttFechaRenovacion As System.Windows.Forms.DateTimePicker
    Friend WithEvents DttFechaConcesion As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtGrn_Contrato As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtGrnAjuste_cont As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents DttGrd_ajuste_fecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents CmbGrn_poliza As System.Windows.Forms.ComboBox
    Friend WithEvents PnlAjusteFin As System.Windows.Forms.Panel
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Dttgrn_fecha_ajuste_fin As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Txtgrn_ajuste_cont_fin As System.Windows.Forms.TextBox
    Friend WithEvents BtnSubirArchivo As System.Windows.Forms.Button
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Txtgrn_archivo_dev As System.Windows.Forms.TextBox
    Friend WithEvents BtnAbrir As System.Windows.Forms.Button
    Friend WithEvents ChkImprimeDetalle As System.Windows.Forms.CheckBox
End Class
