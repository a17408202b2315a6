<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Pr_Frm_Certificacion_Sin_Afectacion
    Inherits FrmClase
    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.txtTotCertificado = New System.Windows.Forms.TextBox()
        Me.Pnlsolicita = New System.Windows.Forms.Panel()
        Me.BtnBuscaSolicita = New System.Windows.Forms.Button()
        Me.Txtsolicita_nombre = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Txtsolicita = New System.Windows.Forms.TextBox()
        Me.PnlDepartam = New System.Windows.Forms.Panel()
        Me.BtnBuscaDepartam = New System.Windows.Forms.Button()
        Me.TxtDepartam_nombre = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TxtDepartam = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PnlIngresos = New System.Windows.Forms.Panel()
        Me.BtnQuitarPartida = New System.Windows.Forms.Button()
        Me.TxtTipoPresu = New System.Windows.Forms.TextBox()
        Me.TxtSecDet = New System.Windows.Forms.TextBox()
        Me.BtnBuscarPartidagas = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.BtnAgregar = New System.Windows.Forms.Button()
        Me.TxtValorAumento = New System.Windows.Forms.TextBox()
        Me.TxtPartida = New System.Windows.Forms.TextBox()
        Me.TxtNomCue = New System.Windows.Forms.TextBox()
        Me.Dttfec_apr = New System.Windows.Forms.DateTimePicker()
        Me.Dttfec_asi = New System.Windows.Forms.DateTimePicker()
        Me.Txtacu_tip = New System.Windows.Forms.TextBox()
        Me.TxtSigTip = New System.Windows.Forms.TextBox()
        Me.Txtdes_cab = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.RbtDisponibilidadFondos = New System.Windows.Forms.RadioButton()
        Me.RbtCertificaciones = New System.Windows.Forms.RadioButton()
        Me.Txttipo_doc = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LblModificadoPor = New System.Windows.Forms.Label()
        Me.LblCreadoPor = New System.Windows.Forms.Label()
        Me.BtnVerSaldo = New System.Windows.Forms.Button()
        Me.BtnAnular = New System.Windows.Forms.Button()
        Me.ChkValidaSaldo = New System.Windows.Forms.CheckBox()
        Me.PnlControles.SuspendLayout()
        Me.PnlNavegacion.SuspendLayout()
        Me.PnlNroConsedoc.SuspendLayout()
        Me.CntBuscarPorAbc.SuspendLayout()
        Me.Pnlsolicita.SuspendLayout()
        Me.PnlDepartam.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlIngresos.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(952, 499)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(1024, 23)
        Me.LblTitulo.Text = "CERTIFICACIÓN SIN AFECTACIÓN PRESUPUESTARIA"
        '
        'CmdEliminar
        '
        Me.CmdEliminar.Location = New System.Drawing.Point(600, 3)
        Me.CmdEliminar.TabStop = False
        Me.CmdEliminar.Visible = False
        '
        'PnlControles
        '
        Me.PnlControles.Controls.Add(Me.BtnAnular)
        Me.PnlControles.Location = New System.Drawing.Point(2, 488)
        Me.PnlControles.Size = New System.Drawing.Size(501, 61)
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
        Me.PnlControles.Controls.SetChildIndex(Me.BtnAnular, 0)
        '
        'CmdDesaprobar
        '
        Me.CmdDesaprobar.Location = New System.Drawing.Point(330, 1)
        '
        'CmdAprobar
        '
        Me.CmdAprobar.Location = New System.Drawing.Point(330, 1)
        '
        'LblEstado
        '
        Me.LblEstado.Location = New System.Drawing.Point(864, 0)
        Me.LblEstado.Visible = True
        '
        'PnlNavegacion
        '
        Me.PnlNavegacion.Location = New System.Drawing.Point(602, 508)
        Me.PnlNavegacion.Visible = True
        '
        'LblNroRegistrosABC
        '
        Me.LblNroRegistrosABC.Location = New System.Drawing.Point(2, 470)
        Me.LblNroRegistrosABC.Visible = True
        '
        'CntBuscarPorAbc
        '
        Me.CntBuscarPorAbc.Location = New System.Drawing.Point(784, 517)
        Me.CntBuscarPorAbc.Size = New System.Drawing.Size(44, 29)
        '
        'TxtSeEjecutaV1
        '
        Me.TxtSeEjecutaV1.Location = New System.Drawing.Point(867, 491)
        Me.TxtSeEjecutaV1.Text = "0"
        '
        'txtTotCertificado
        '
        Me.txtTotCertificado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotCertificado.Location = New System.Drawing.Point(867, 470)
        Me.txtTotCertificado.Name = "txtTotCertificado"
        Me.txtTotCertificado.ReadOnly = True
        Me.txtTotCertificado.Size = New System.Drawing.Size(92, 20)
        Me.txtTotCertificado.TabIndex = 102
        Me.txtTotCertificado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Pnlsolicita
        '
        Me.Pnlsolicita.Controls.Add(Me.BtnBuscaSolicita)
        Me.Pnlsolicita.Controls.Add(Me.Txtsolicita_nombre)
        Me.Pnlsolicita.Controls.Add(Me.Label14)
        Me.Pnlsolicita.Controls.Add(Me.Txtsolicita)
        Me.Pnlsolicita.Location = New System.Drawing.Point(532, 93)
        Me.Pnlsolicita.Name = "Pnlsolicita"
        Me.Pnlsolicita.Size = New System.Drawing.Size(492, 24)
        Me.Pnlsolicita.TabIndex = 99
        '
        'BtnBuscaSolicita
        '
        Me.BtnBuscaSolicita.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnBuscaSolicita.Enabled = False
        Me.BtnBuscaSolicita.Location = New System.Drawing.Point(459, 1)
        Me.BtnBuscaSolicita.Name = "BtnBuscaSolicita"
        Me.BtnBuscaSolicita.Size = New System.Drawing.Size(29, 23)
        Me.BtnBuscaSolicita.TabIndex = 38
        Me.BtnBuscaSolicita.Text = "..."
        Me.BtnBuscaSolicita.UseVisualStyleBackColor = True
        '
        'Txtsolicita_nombre
        '
        Me.Txtsolicita_nombre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtsolicita_nombre.Location = New System.Drawing.Point(95, 2)
        Me.Txtsolicita_nombre.Name = "Txtsolicita_nombre"
        Me.Txtsolicita_nombre.ReadOnly = True
        Me.Txtsolicita_nombre.Size = New System.Drawing.Size(362, 20)
        Me.Txtsolicita_nombre.TabIndex = 37
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(8, 4)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(84, 13)
        Me.Label14.TabIndex = 36
        Me.Label14.Text = "Responsable:"
        '
        'Txtsolicita
        '
        Me.Txtsolicita.Enabled = False
        Me.Txtsolicita.Location = New System.Drawing.Point(15, 8)
        Me.Txtsolicita.Name = "Txtsolicita"
        Me.Txtsolicita.Size = New System.Drawing.Size(69, 20)
        Me.Txtsolicita.TabIndex = 39
        Me.Txtsolicita.Visible = False
        '
        'PnlDepartam
        '
        Me.PnlDepartam.Controls.Add(Me.BtnBuscaDepartam)
        Me.PnlDepartam.Controls.Add(Me.TxtDepartam_nombre)
        Me.PnlDepartam.Controls.Add(Me.Label13)
        Me.PnlDepartam.Controls.Add(Me.TxtDepartam)
        Me.PnlDepartam.Location = New System.Drawing.Point(532, 70)
        Me.PnlDepartam.Name = "PnlDepartam"
        Me.PnlDepartam.Size = New System.Drawing.Size(492, 24)
        Me.PnlDepartam.TabIndex = 98
        '
        'BtnBuscaDepartam
        '
        Me.BtnBuscaDepartam.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnBuscaDepartam.Enabled = False
        Me.BtnBuscaDepartam.Location = New System.Drawing.Point(459, 1)
        Me.BtnBuscaDepartam.Name = "BtnBuscaDepartam"
        Me.BtnBuscaDepartam.Size = New System.Drawing.Size(29, 23)
        Me.BtnBuscaDepartam.TabIndex = 38
        Me.BtnBuscaDepartam.Text = "..."
        Me.BtnBuscaDepartam.UseVisualStyleBackColor = True
        '
        'TxtDepartam_nombre
        '
        Me.TxtDepartam_nombre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDepartam_nombre.Location = New System.Drawing.Point(95, 2)
        Me.TxtDepartam_nombre.Name = "TxtDepartam_nombre"
        Me.TxtDepartam_nombre.ReadOnly = True
        Me.TxtDepartam_nombre.Size = New System.Drawing.Size(362, 20)
        Me.TxtDepartam_nombre.TabIndex = 37
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(2, 5)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(90, 13)
        Me.Label13.TabIndex = 36
        Me.Label13.Text = "Departamento:"
        '
        'TxtDepartam
        '
        Me.TxtDepartam.Enabled = False
        Me.TxtDepartam.Location = New System.Drawing.Point(15, 7)
        Me.TxtDepartam.Name = "TxtDepartam"
        Me.TxtDepartam.Size = New System.Drawing.Size(69, 20)
        Me.TxtDepartam.TabIndex = 39
        Me.TxtDepartam.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(796, 473)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(67, 13)
        Me.Label10.TabIndex = 97
        Me.Label10.Text = "TOTALES:"
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(1, 263)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.Size = New System.Drawing.Size(1023, 201)
        Me.Grid1.TabIndex = 88
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(2, 113)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(114, 13)
        Me.Label3.TabIndex = 94
        Me.Label3.Text = "Fecha Aprobación:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(38, 91)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 13)
        Me.Label2.TabIndex = 93
        Me.Label2.Text = "Fecha Mov.:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(48, 73)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 92
        Me.Label1.Text = "Nro. Mov.:"
        '
        'PnlIngresos
        '
        Me.PnlIngresos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PnlIngresos.Controls.Add(Me.BtnQuitarPartida)
        Me.PnlIngresos.Controls.Add(Me.TxtTipoPresu)
        Me.PnlIngresos.Controls.Add(Me.TxtSecDet)
        Me.PnlIngresos.Controls.Add(Me.BtnBuscarPartidagas)
        Me.PnlIngresos.Controls.Add(Me.Label9)
        Me.PnlIngresos.Controls.Add(Me.Label8)
        Me.PnlIngresos.Controls.Add(Me.Label7)
        Me.PnlIngresos.Controls.Add(Me.BtnAgregar)
        Me.PnlIngresos.Controls.Add(Me.TxtValorAumento)
        Me.PnlIngresos.Controls.Add(Me.TxtPartida)
        Me.PnlIngresos.Controls.Add(Me.TxtNomCue)
        Me.PnlIngresos.Enabled = False
        Me.PnlIngresos.Location = New System.Drawing.Point(26, 184)
        Me.PnlIngresos.Name = "PnlIngresos"
        Me.PnlIngresos.Size = New System.Drawing.Size(973, 75)
        Me.PnlIngresos.TabIndex = 89
        '
        'BtnQuitarPartida
        '
        Me.BtnQuitarPartida.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnQuitarPartida.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnQuitarPartida.Location = New System.Drawing.Point(830, 43)
        Me.BtnQuitarPartida.Name = "BtnQuitarPartida"
        Me.BtnQuitarPartida.Size = New System.Drawing.Size(65, 24)
        Me.BtnQuitarPartida.TabIndex = 24
        Me.BtnQuitarPartida.Text = "Quitar"
        Me.BtnQuitarPartida.UseVisualStyleBackColor = True
        '
        'TxtTipoPresu
        '
        Me.TxtTipoPresu.Location = New System.Drawing.Point(478, 51)
        Me.TxtTipoPresu.Name = "TxtTipoPresu"
        Me.TxtTipoPresu.Size = New System.Drawing.Size(64, 20)
        Me.TxtTipoPresu.TabIndex = 23
        Me.TxtTipoPresu.Text = "0"
        Me.TxtTipoPresu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtTipoPresu.Visible = False
        '
        'TxtSecDet
        '
        Me.TxtSecDet.Location = New System.Drawing.Point(547, 51)
        Me.TxtSecDet.Name = "TxtSecDet"
        Me.TxtSecDet.Size = New System.Drawing.Size(118, 20)
        Me.TxtSecDet.TabIndex = 22
        Me.TxtSecDet.Text = "0"
        Me.TxtSecDet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtSecDet.Visible = False
        '
        'BtnBuscarPartidagas
        '
        Me.BtnBuscarPartidagas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnBuscarPartidagas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBuscarPartidagas.Location = New System.Drawing.Point(563, 0)
        Me.BtnBuscarPartidagas.Name = "BtnBuscarPartidagas"
        Me.BtnBuscarPartidagas.Size = New System.Drawing.Size(66, 23)
        Me.BtnBuscarPartidagas.TabIndex = 21
        Me.BtnBuscarPartidagas.Text = "Gastos"
        Me.BtnBuscarPartidagas.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(94, 54)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(46, 13)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Monto:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(64, 26)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(78, 13)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Descripción:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 5)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(139, 13)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Partida Presupuestaria:"
        '
        'BtnAgregar
        '
        Me.BtnAgregar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAgregar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAgregar.Location = New System.Drawing.Point(901, 11)
        Me.BtnAgregar.Name = "BtnAgregar"
        Me.BtnAgregar.Size = New System.Drawing.Size(65, 56)
        Me.BtnAgregar.TabIndex = 12
        Me.BtnAgregar.Text = "Agregar"
        Me.BtnAgregar.UseVisualStyleBackColor = True
        '
        'TxtValorAumento
        '
        Me.TxtValorAumento.Location = New System.Drawing.Point(146, 51)
        Me.TxtValorAumento.Name = "TxtValorAumento"
        Me.TxtValorAumento.Size = New System.Drawing.Size(118, 20)
        Me.TxtValorAumento.TabIndex = 11
        Me.TxtValorAumento.Text = "0.00"
        Me.TxtValorAumento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtPartida
        '
        Me.TxtPartida.Location = New System.Drawing.Point(146, 2)
        Me.TxtPartida.Name = "TxtPartida"
        Me.TxtPartida.ReadOnly = True
        Me.TxtPartida.Size = New System.Drawing.Size(417, 20)
        Me.TxtPartida.TabIndex = 10
        '
        'TxtNomCue
        '
        Me.TxtNomCue.Location = New System.Drawing.Point(146, 23)
        Me.TxtNomCue.Multiline = True
        Me.TxtNomCue.Name = "TxtNomCue"
        Me.TxtNomCue.ReadOnly = True
        Me.TxtNomCue.Size = New System.Drawing.Size(681, 27)
        Me.TxtNomCue.TabIndex = 9
        '
        'Dttfec_apr
        '
        Me.Dttfec_apr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Dttfec_apr.CustomFormat = "yyyy-MM-dd"
        Me.Dttfec_apr.Enabled = False
        Me.Dttfec_apr.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dttfec_apr.Location = New System.Drawing.Point(119, 112)
        Me.Dttfec_apr.Name = "Dttfec_apr"
        Me.Dttfec_apr.Size = New System.Drawing.Size(100, 20)
        Me.Dttfec_apr.TabIndex = 87
        '
        'Dttfec_asi
        '
        Me.Dttfec_asi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Dttfec_asi.CustomFormat = "yyyy-MM-dd"
        Me.Dttfec_asi.Enabled = False
        Me.Dttfec_asi.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dttfec_asi.Location = New System.Drawing.Point(119, 91)
        Me.Dttfec_asi.Name = "Dttfec_asi"
        Me.Dttfec_asi.Size = New System.Drawing.Size(100, 20)
        Me.Dttfec_asi.TabIndex = 86
        '
        'Txtacu_tip
        '
        Me.Txtacu_tip.Enabled = False
        Me.Txtacu_tip.Location = New System.Drawing.Point(153, 70)
        Me.Txtacu_tip.Name = "Txtacu_tip"
        Me.Txtacu_tip.Size = New System.Drawing.Size(66, 20)
        Me.Txtacu_tip.TabIndex = 83
        '
        'TxtSigTip
        '
        Me.TxtSigTip.Enabled = False
        Me.TxtSigTip.Location = New System.Drawing.Point(119, 70)
        Me.TxtSigTip.Name = "TxtSigTip"
        Me.TxtSigTip.Size = New System.Drawing.Size(28, 20)
        Me.TxtSigTip.TabIndex = 82
        Me.TxtSigTip.Text = "CT"
        '
        'Txtdes_cab
        '
        Me.Txtdes_cab.Location = New System.Drawing.Point(119, 133)
        Me.Txtdes_cab.Multiline = True
        Me.Txtdes_cab.Name = "Txtdes_cab"
        Me.Txtdes_cab.ReadOnly = True
        Me.Txtdes_cab.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Txtdes_cab.Size = New System.Drawing.Size(414, 53)
        Me.Txtdes_cab.TabIndex = 85
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(35, 132)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 13)
        Me.Label5.TabIndex = 96
        Me.Label5.Text = "Descripción:"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.RbtDisponibilidadFondos)
        Me.Panel1.Controls.Add(Me.RbtCertificaciones)
        Me.Panel1.Enabled = False
        Me.Panel1.Location = New System.Drawing.Point(336, 29)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(356, 39)
        Me.Panel1.TabIndex = 103
        '
        'RbtDisponibilidadFondos
        '
        Me.RbtDisponibilidadFondos.Appearance = System.Windows.Forms.Appearance.Button
        Me.RbtDisponibilidadFondos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RbtDisponibilidadFondos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbtDisponibilidadFondos.Location = New System.Drawing.Point(183, 5)
        Me.RbtDisponibilidadFondos.Name = "RbtDisponibilidadFondos"
        Me.RbtDisponibilidadFondos.Size = New System.Drawing.Size(170, 31)
        Me.RbtDisponibilidadFondos.TabIndex = 1
        Me.RbtDisponibilidadFondos.TabStop = True
        Me.RbtDisponibilidadFondos.Text = "Disponibilidad de Fondos"
        Me.RbtDisponibilidadFondos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RbtDisponibilidadFondos.UseVisualStyleBackColor = True
        '
        'RbtCertificaciones
        '
        Me.RbtCertificaciones.Appearance = System.Windows.Forms.Appearance.Button
        Me.RbtCertificaciones.Checked = True
        Me.RbtCertificaciones.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RbtCertificaciones.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbtCertificaciones.Location = New System.Drawing.Point(4, 4)
        Me.RbtCertificaciones.Name = "RbtCertificaciones"
        Me.RbtCertificaciones.Size = New System.Drawing.Size(173, 32)
        Me.RbtCertificaciones.TabIndex = 0
        Me.RbtCertificaciones.TabStop = True
        Me.RbtCertificaciones.Text = "Certificaciones"
        Me.RbtCertificaciones.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RbtCertificaciones.UseVisualStyleBackColor = True
        '
        'Txttipo_doc
        '
        Me.Txttipo_doc.Enabled = False
        Me.Txttipo_doc.Location = New System.Drawing.Point(736, 48)
        Me.Txttipo_doc.Name = "Txttipo_doc"
        Me.Txttipo_doc.Size = New System.Drawing.Size(66, 20)
        Me.Txttipo_doc.TabIndex = 104
        Me.Txttipo_doc.Visible = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.LblModificadoPor)
        Me.Panel2.Controls.Add(Me.LblCreadoPor)
        Me.Panel2.Location = New System.Drawing.Point(1, 555)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(391, 18)
        Me.Panel2.TabIndex = 105
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(201, 2)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(67, 12)
        Me.Label11.TabIndex = 59
        Me.Label11.Text = "Modific. Por:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(4, 2)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(66, 12)
        Me.Label6.TabIndex = 58
        Me.Label6.Text = "Creado Por::"
        '
        'LblModificadoPor
        '
        Me.LblModificadoPor.AutoSize = True
        Me.LblModificadoPor.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblModificadoPor.Location = New System.Drawing.Point(271, 2)
        Me.LblModificadoPor.Name = "LblModificadoPor"
        Me.LblModificadoPor.Size = New System.Drawing.Size(14, 12)
        Me.LblModificadoPor.TabIndex = 57
        Me.LblModificadoPor.Text = "..."
        '
        'LblCreadoPor
        '
        Me.LblCreadoPor.AutoSize = True
        Me.LblCreadoPor.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCreadoPor.Location = New System.Drawing.Point(75, 2)
        Me.LblCreadoPor.Name = "LblCreadoPor"
        Me.LblCreadoPor.Size = New System.Drawing.Size(14, 12)
        Me.LblCreadoPor.TabIndex = 56
        Me.LblCreadoPor.Text = "..."
        '
        'BtnVerSaldo
        '
        Me.BtnVerSaldo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnVerSaldo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnVerSaldo.Image = My.Resources.Resources.CmdVerDetalle
        Me.BtnVerSaldo.Location = New System.Drawing.Point(509, 491)
        Me.BtnVerSaldo.Name = "BtnVerSaldo"
        Me.BtnVerSaldo.Size = New System.Drawing.Size(84, 57)
        Me.BtnVerSaldo.TabIndex = 106
        Me.BtnVerSaldo.Text = "Ver Saldo"
        Me.BtnVerSaldo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnVerSaldo.UseVisualStyleBackColor = True
        Me.BtnVerSaldo.Visible = False
        '
        'BtnAnular
        '
        Me.BtnAnular.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAnular.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAnular.Image = My.Resources.Resources.btn_anular
        Me.BtnAnular.Location = New System.Drawing.Point(413, 1)
        Me.BtnAnular.Name = "BtnAnular"
        Me.BtnAnular.Size = New System.Drawing.Size(84, 57)
        Me.BtnAnular.TabIndex = 107
        Me.BtnAnular.Text = "Anular"
        Me.BtnAnular.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnAnular.UseVisualStyleBackColor = True
        '
        'ChkValidaSaldo
        '
        Me.ChkValidaSaldo.AutoSize = True
        Me.ChkValidaSaldo.Location = New System.Drawing.Point(913, 161)
        Me.ChkValidaSaldo.Name = "ChkValidaSaldo"
        Me.ChkValidaSaldo.Size = New System.Drawing.Size(81, 17)
        Me.ChkValidaSaldo.TabIndex = 107
        Me.ChkValidaSaldo.Text = "CheckBox1"
        Me.ChkValidaSaldo.UseVisualStyleBackColor = True
        Me.ChkValidaSaldo.Visible = False
        '
        'Pr_Frm_Certificacion_Sin_Afectacion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1029, 576)
        Me.Controls.Add(Me.ChkValidaSaldo)
        Me.Controls.Add(Me.BtnVerSaldo)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Txttipo_doc)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtTotCertificado)
        Me.Controls.Add(Me.Pnlsolicita)
        Me.Controls.Add(Me.PnlDepartam)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PnlIngresos)
        Me.Controls.Add(Me.Dttfec_apr)
        Me.Controls.Add(Me.Dttfec_asi)
        Me.Controls.Add(Me.Txtdes_cab)
        Me.Controls.Add(Me.Txtacu_tip)
        Me.Controls.Add(Me.TxtSigTip)
        Me.Name = "Pr_Frm_Certificacion_Sin_Afectacion"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.TxtSigTip, 0)
        Me.Controls.SetChildIndex(Me.Txtacu_tip, 0)
        Me.Controls.SetChildIndex(Me.Txtdes_cab, 0)
        Me.Controls.SetChildIndex(Me.Dttfec_asi, 0)
        Me.Controls.SetChildIndex(Me.Dttfec_apr, 0)
        Me.Controls.SetChildIndex(Me.PnlIngresos, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.Label10, 0)
        Me.Controls.SetChildIndex(Me.PnlDepartam, 0)
        Me.Controls.SetChildIndex(Me.Pnlsolicita, 0)
        Me.Controls.SetChildIndex(Me.txtTotCertificado, 0)
        Me.Controls.SetChildIndex(Me.TxtPk, 0)
        Me.Controls.SetChildIndex(Me.PnlNroConsedoc, 0)
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.PnlControles, 0)
        Me.Controls.SetChildIndex(Me.LblEstado, 0)
        Me.Controls.SetChildIndex(Me.PnlNavegacion, 0)
        Me.Controls.SetChildIndex(Me.TxtSeEjecutaV1, 0)
        Me.Controls.SetChildIndex(Me.LblNroRegistrosABC, 0)
        Me.Controls.SetChildIndex(Me.CntBuscarPorAbc, 0)
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.Controls.SetChildIndex(Me.Txttipo_doc, 0)
        Me.Controls.SetChildIndex(Me.Panel2, 0)
        Me.Controls.SetChildIndex(Me.BtnVerSaldo, 0)
        Me.Controls.SetChildIndex(Me.ChkValidaSaldo, 0)
        Me.PnlControles.ResumeLayout(False)
        Me.PnlControles.PerformLayout()
        Me.PnlNavegacion.ResumeLayout(False)
        Me.PnlNroConsedoc.ResumeLayout(False)
        Me.PnlNroConsedoc.PerformLayout()
        Me.CntBuscarPorAbc.ResumeLayout(False)
        Me.CntBuscarPorAbc.PerformLayout()
        Me.Pnlsolicita.ResumeLayout(False)
        Me.Pnlsolicita.PerformLayout()
        Me.PnlDepartam.ResumeLayout(False)
        Me.PnlDepartam.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlIngresos.ResumeLayout(False)
        Me.PnlIngresos.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtTotCertificado As TextBox
    Friend WithEvents Pnlsolicita As Panel
    Friend WithEvents BtnBuscaSolicita As Button
    Friend WithEvents Txtsolicita_nombre As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents Txtsolicita As TextBox
    Friend WithEvents PnlDepartam As Panel
    Friend WithEvents BtnBuscaDepartam As Button
    Friend WithEvents TxtDepartam_nombre As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents TxtDepartam As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Grid1 As DataGridView
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents PnlIngresos As Panel
    Friend WithEvents BtnQuitarPartida As Button
    Friend WithEvents TxtTipoPresu As TextBox
    Friend WithEvents TxtSecDet As TextBox
    Friend WithEvents BtnBuscarPartidagas As Button
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents BtnAgregar As Button
    Friend WithEvents TxtValorAumento As TextBox
    Friend WithEvents TxtPartida As TextBox
    Friend WithEvents TxtNomCue As TextBox
    Friend WithEvents Dttfec_apr As DateTimePicker
    Friend WithEvents Dttfec_asi As DateTimePicker
    Friend WithEvents Txtacu_tip As TextBox
    Friend WithEvents TxtSigTip As TextBox
    Friend WithEvents Txtdes_cab As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents RbtCertificaciones As RadioButton
    Friend WithEvents RbtDisponibilidadFondos As RadioButton
    Friend WithEvents Txttipo_doc As TextBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label11 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents LblModificadoPor As Label
    Friend WithEvents LblCreadoPor As Label
    Friend WithEvents BtnVerSaldo As Button
    Friend WithEvents BtnAnular As Button
    Friend WithEvents ChkValidaSaldo As CheckBox
End Class
