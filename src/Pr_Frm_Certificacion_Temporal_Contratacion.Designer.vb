<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pr_Frm_Certificacion_Temporal_Contratacion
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
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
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
        Me.Txtdes_cab = New System.Windows.Forms.TextBox()
        Me.Txtacu_tip = New System.Windows.Forms.TextBox()
        Me.TxtSigTip = New System.Windows.Forms.TextBox()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.txtTotCertificado = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LblModificadoPor = New System.Windows.Forms.Label()
        Me.LblCreadoPor = New System.Windows.Forms.Label()
        Me.BtnGenerarCE = New System.Windows.Forms.Button()
        Me.PnlAcuTipCE = New System.Windows.Forms.Panel()
        Me.TxtAcuTipCE = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PnlControles.SuspendLayout()
        Me.PnlNavegacion.SuspendLayout()
        Me.PnlNroConsedoc.SuspendLayout()
        Me.CntBuscarPorAbc.SuspendLayout()
        Me.Pnlsolicita.SuspendLayout()
        Me.PnlDepartam.SuspendLayout()
        Me.PnlIngresos.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.PnlAcuTipCE.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(914, 501)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(1007, 23)
        Me.LblTitulo.Text = "CERTIFICACIONES PARA CONTRATACIÓN DE PERSONAL"
        '
        'CmdEliminar
        '
        Me.CmdEliminar.Location = New System.Drawing.Point(507, 47)
        Me.CmdEliminar.Visible = False
        '
        'PnlControles
        '
        Me.PnlControles.Location = New System.Drawing.Point(2, 494)
        Me.PnlControles.Size = New System.Drawing.Size(415, 64)
        '
        'CmdDesaprobar
        '
        Me.CmdDesaprobar.Location = New System.Drawing.Point(331, 1)
        '
        'CmdAprobar
        '
        Me.CmdAprobar.Location = New System.Drawing.Point(331, 1)
        '
        'LblEstado
        '
        Me.LblEstado.Location = New System.Drawing.Point(901, 5)
        Me.LblEstado.Visible = True
        '
        'PnlNavegacion
        '
        Me.PnlNavegacion.Location = New System.Drawing.Point(419, 518)
        '
        'TxtSeEjecutaV1
        '
        Me.TxtSeEjecutaV1.Text = "0"
        '
        'Pnlsolicita
        '
        Me.Pnlsolicita.Controls.Add(Me.BtnBuscaSolicita)
        Me.Pnlsolicita.Controls.Add(Me.Txtsolicita_nombre)
        Me.Pnlsolicita.Controls.Add(Me.Label14)
        Me.Pnlsolicita.Controls.Add(Me.Txtsolicita)
        Me.Pnlsolicita.Location = New System.Drawing.Point(485, 83)
        Me.Pnlsolicita.Name = "Pnlsolicita"
        Me.Pnlsolicita.Size = New System.Drawing.Size(492, 24)
        Me.Pnlsolicita.TabIndex = 89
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
        Me.PnlDepartam.Location = New System.Drawing.Point(485, 60)
        Me.PnlDepartam.Name = "PnlDepartam"
        Me.PnlDepartam.Size = New System.Drawing.Size(492, 24)
        Me.PnlDepartam.TabIndex = 88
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
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(49, 83)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 13)
        Me.Label5.TabIndex = 87
        Me.Label5.Text = "Descripción:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(14, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(114, 13)
        Me.Label3.TabIndex = 85
        Me.Label3.Text = "Fecha Aprobación:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(60, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 83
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
        Me.PnlIngresos.Location = New System.Drawing.Point(13, 145)
        Me.PnlIngresos.Name = "PnlIngresos"
        Me.PnlIngresos.Size = New System.Drawing.Size(964, 84)
        Me.PnlIngresos.TabIndex = 82
        '
        'BtnQuitarPartida
        '
        Me.BtnQuitarPartida.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnQuitarPartida.Enabled = False
        Me.BtnQuitarPartida.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnQuitarPartida.Location = New System.Drawing.Point(829, 55)
        Me.BtnQuitarPartida.Name = "BtnQuitarPartida"
        Me.BtnQuitarPartida.Size = New System.Drawing.Size(65, 24)
        Me.BtnQuitarPartida.TabIndex = 24
        Me.BtnQuitarPartida.Text = "Quitar"
        Me.BtnQuitarPartida.UseVisualStyleBackColor = True
        '
        'TxtTipoPresu
        '
        Me.TxtTipoPresu.Location = New System.Drawing.Point(554, 59)
        Me.TxtTipoPresu.Name = "TxtTipoPresu"
        Me.TxtTipoPresu.Size = New System.Drawing.Size(64, 20)
        Me.TxtTipoPresu.TabIndex = 23
        Me.TxtTipoPresu.Text = "0"
        Me.TxtTipoPresu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtTipoPresu.Visible = False
        '
        'TxtSecDet
        '
        Me.TxtSecDet.Location = New System.Drawing.Point(654, 59)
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
        Me.BtnBuscarPartidagas.Enabled = False
        Me.BtnBuscarPartidagas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBuscarPartidagas.Location = New System.Drawing.Point(566, 3)
        Me.BtnBuscarPartidagas.Name = "BtnBuscarPartidagas"
        Me.BtnBuscarPartidagas.Size = New System.Drawing.Size(66, 25)
        Me.BtnBuscarPartidagas.TabIndex = 21
        Me.BtnBuscarPartidagas.Text = "Gastos"
        Me.BtnBuscarPartidagas.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(94, 62)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(46, 13)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Monto:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(64, 32)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(78, 13)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Descripción:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(139, 13)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Partida Presupuestaria:"
        '
        'BtnAgregar
        '
        Me.BtnAgregar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAgregar.Enabled = False
        Me.BtnAgregar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAgregar.Location = New System.Drawing.Point(896, 23)
        Me.BtnAgregar.Name = "BtnAgregar"
        Me.BtnAgregar.Size = New System.Drawing.Size(65, 56)
        Me.BtnAgregar.TabIndex = 12
        Me.BtnAgregar.Text = "Agregar"
        Me.BtnAgregar.UseVisualStyleBackColor = True
        '
        'TxtValorAumento
        '
        Me.TxtValorAumento.Enabled = False
        Me.TxtValorAumento.Location = New System.Drawing.Point(146, 59)
        Me.TxtValorAumento.Name = "TxtValorAumento"
        Me.TxtValorAumento.Size = New System.Drawing.Size(118, 20)
        Me.TxtValorAumento.TabIndex = 11
        Me.TxtValorAumento.Text = "0.00"
        Me.TxtValorAumento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtPartida
        '
        Me.TxtPartida.Location = New System.Drawing.Point(146, 6)
        Me.TxtPartida.Name = "TxtPartida"
        Me.TxtPartida.ReadOnly = True
        Me.TxtPartida.Size = New System.Drawing.Size(417, 20)
        Me.TxtPartida.TabIndex = 10
        '
        'TxtNomCue
        '
        Me.TxtNomCue.Location = New System.Drawing.Point(146, 29)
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
        Me.Dttfec_apr.Location = New System.Drawing.Point(131, 62)
        Me.Dttfec_apr.Name = "Dttfec_apr"
        Me.Dttfec_apr.Size = New System.Drawing.Size(100, 20)
        Me.Dttfec_apr.TabIndex = 81
        '
        'Dttfec_asi
        '
        Me.Dttfec_asi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Dttfec_asi.CustomFormat = "yyyy-MM-dd"
        Me.Dttfec_asi.Enabled = False
        Me.Dttfec_asi.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dttfec_asi.Location = New System.Drawing.Point(275, 61)
        Me.Dttfec_asi.Name = "Dttfec_asi"
        Me.Dttfec_asi.Size = New System.Drawing.Size(100, 20)
        Me.Dttfec_asi.TabIndex = 80
        Me.Dttfec_asi.Visible = False
        '
        'Txtdes_cab
        '
        Me.Txtdes_cab.Location = New System.Drawing.Point(131, 85)
        Me.Txtdes_cab.Multiline = True
        Me.Txtdes_cab.Name = "Txtdes_cab"
        Me.Txtdes_cab.ReadOnly = True
        Me.Txtdes_cab.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Txtdes_cab.Size = New System.Drawing.Size(348, 55)
        Me.Txtdes_cab.TabIndex = 79
        '
        'Txtacu_tip
        '
        Me.Txtacu_tip.Enabled = False
        Me.Txtacu_tip.Location = New System.Drawing.Point(165, 37)
        Me.Txtacu_tip.Name = "Txtacu_tip"
        Me.Txtacu_tip.Size = New System.Drawing.Size(66, 20)
        Me.Txtacu_tip.TabIndex = 77
        '
        'TxtSigTip
        '
        Me.TxtSigTip.Enabled = False
        Me.TxtSigTip.Location = New System.Drawing.Point(131, 37)
        Me.TxtSigTip.Name = "TxtSigTip"
        Me.TxtSigTip.Size = New System.Drawing.Size(28, 20)
        Me.TxtSigTip.TabIndex = 76
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(13, 237)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.Size = New System.Drawing.Size(964, 213)
        Me.Grid1.TabIndex = 92
        '
        'txtTotCertificado
        '
        Me.txtTotCertificado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotCertificado.Location = New System.Drawing.Point(868, 454)
        Me.txtTotCertificado.Name = "txtTotCertificado"
        Me.txtTotCertificado.ReadOnly = True
        Me.txtTotCertificado.Size = New System.Drawing.Size(92, 20)
        Me.txtTotCertificado.TabIndex = 96
        Me.txtTotCertificado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(795, 457)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(67, 13)
        Me.Label10.TabIndex = 95
        Me.Label10.Text = "TOTALES:"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.LblModificadoPor)
        Me.Panel1.Controls.Add(Me.LblCreadoPor)
        Me.Panel1.Location = New System.Drawing.Point(2, 564)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(391, 18)
        Me.Panel1.TabIndex = 97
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
        Me.Label6.Size = New System.Drawing.Size(63, 12)
        Me.Label6.TabIndex = 58
        Me.Label6.Text = "Creado Por:"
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
        'BtnGenerarCE
        '
        Me.BtnGenerarCE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnGenerarCE.Enabled = False
        Me.BtnGenerarCE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnGenerarCE.Image = My.Resources.Resources.btn_copiar
        Me.BtnGenerarCE.Location = New System.Drawing.Point(588, 498)
        Me.BtnGenerarCE.Name = "BtnGenerarCE"
        Me.BtnGenerarCE.Size = New System.Drawing.Size(81, 56)
        Me.BtnGenerarCE.TabIndex = 98
        Me.BtnGenerarCE.Text = "Generar CE"
        Me.BtnGenerarCE.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnGenerarCE.UseVisualStyleBackColor = True
        '
        'PnlAcuTipCE
        '
        Me.PnlAcuTipCE.Controls.Add(Me.TxtAcuTipCE)
        Me.PnlAcuTipCE.Controls.Add(Me.Label2)
        Me.PnlAcuTipCE.Location = New System.Drawing.Point(752, 33)
        Me.PnlAcuTipCE.Name = "PnlAcuTipCE"
        Me.PnlAcuTipCE.Size = New System.Drawing.Size(195, 24)
        Me.PnlAcuTipCE.TabIndex = 99
        Me.PnlAcuTipCE.Visible = False
        '
        'TxtAcuTipCE
        '
        Me.TxtAcuTipCE.BackColor = System.Drawing.SystemColors.ControlDark
        Me.TxtAcuTipCE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAcuTipCE.ForeColor = System.Drawing.Color.Maroon
        Me.TxtAcuTipCE.Location = New System.Drawing.Point(78, 2)
        Me.TxtAcuTipCE.Name = "TxtAcuTipCE"
        Me.TxtAcuTipCE.ReadOnly = True
        Me.TxtAcuTipCE.Size = New System.Drawing.Size(112, 20)
        Me.TxtAcuTipCE.TabIndex = 37
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(2, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 13)
        Me.Label2.TabIndex = 36
        Me.Label2.Text = "Asociación:"
        '
        'Pr_Frm_Certificacion_Temporal_Contratacion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1006, 583)
        Me.Controls.Add(Me.PnlAcuTipCE)
        Me.Controls.Add(Me.BtnGenerarCE)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtTotCertificado)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.Pnlsolicita)
        Me.Controls.Add(Me.PnlDepartam)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PnlIngresos)
        Me.Controls.Add(Me.Dttfec_apr)
        Me.Controls.Add(Me.Dttfec_asi)
        Me.Controls.Add(Me.Txtdes_cab)
        Me.Controls.Add(Me.Txtacu_tip)
        Me.Controls.Add(Me.TxtSigTip)
        Me.Name = "Pr_Frm_Certificacion_Temporal_Contratacion"
        Me.Text = "AA"
        Me.Controls.SetChildIndex(Me.TxtPk, 0)
        Me.Controls.SetChildIndex(Me.TxtSeEjecutaV1, 0)
        Me.Controls.SetChildIndex(Me.LblNroRegistrosABC, 0)
        Me.Controls.SetChildIndex(Me.CntBuscarPorAbc, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.TxtSigTip, 0)
        Me.Controls.SetChildIndex(Me.Txtacu_tip, 0)
        Me.Controls.SetChildIndex(Me.Txtdes_cab, 0)
        Me.Controls.SetChildIndex(Me.Dttfec_asi, 0)
        Me.Controls.SetChildIndex(Me.Dttfec_apr, 0)
        Me.Controls.SetChildIndex(Me.PnlIngresos, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Controls.SetChildIndex(Me.PnlDepartam, 0)
        Me.Controls.SetChildIndex(Me.Pnlsolicita, 0)
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.PnlControles, 0)
        Me.Controls.SetChildIndex(Me.LblEstado, 0)
        Me.Controls.SetChildIndex(Me.PnlNavegacion, 0)
        Me.Controls.SetChildIndex(Me.PnlNroConsedoc, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.Label10, 0)
        Me.Controls.SetChildIndex(Me.txtTotCertificado, 0)
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.Controls.SetChildIndex(Me.BtnGenerarCE, 0)
        Me.Controls.SetChildIndex(Me.PnlAcuTipCE, 0)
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
        Me.PnlIngresos.ResumeLayout(False)
        Me.PnlIngresos.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PnlAcuTipCE.ResumeLayout(False)
        Me.PnlAcuTipCE.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Pnlsolicita As System.Windows.Forms.Panel
    Friend WithEvents BtnBuscaSolicita As System.Windows.Forms.Button
    Friend WithEvents Txtsolicita_nombre As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Txtsolicita As System.Windows.Forms.TextBox
    Friend WithEvents PnlDepartam As System.Windows.Forms.Panel
    Friend WithEvents BtnBuscaDepartam As System.Windows.Forms.Button
    Friend WithEvents TxtDepartam_nombre As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TxtDepartam As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PnlIngresos As System.Windows.Forms.Panel
    Friend WithEvents BtnQuitarPartida As System.Windows.Forms.Button
    Friend WithEvents TxtTipoPresu As System.Windows.Forms.TextBox
    Friend WithEvents TxtSecDet As System.Windows.Forms.TextBox
    Friend WithEvents BtnBuscarPartidagas As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents BtnAgregar As System.Windows.Forms.Button
    Friend WithEvents TxtValorAumento As System.Windows.Forms.TextBox
    Friend WithEvents TxtPartida As System.Windows.Forms.TextBox
    Friend WithEvents TxtNomCue As System.Windows.Forms.TextBox
    Friend WithEvents Dttfec_apr As System.Windows.Forms.DateTimePicker
    Friend WithEvents Dttfec_asi As System.Windows.Forms.DateTimePicker
    Friend WithEvents Txtdes_cab As System.Windows.Forms.TextBox
    Friend WithEvents Txtacu_tip As System.Windows.Forms.TextBox
    Friend WithEvents TxtSigTip As System.Windows.Forms.TextBox
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents txtTotCertificado As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LblModificadoPor As System.Windows.Forms.Label
    Friend WithEvents LblCreadoPor As System.Windows.Forms.Label
    Friend WithEvents BtnGenerarCE As System.Windows.Forms.Button
    Friend WithEvents PnlAcuTipCE As System.Windows.Forms.Panel
    Friend WithEvents TxtAcuTipCE As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
