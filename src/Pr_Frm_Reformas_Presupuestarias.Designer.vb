<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pr_Frm_Reformas_Presupuestarias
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
        Me.LblDiferencia = New System.Windows.Forms.Label()
        Me.TxtDiferencia = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Txttot_cre = New System.Windows.Forms.TextBox()
        Me.Txttot_deb = New System.Windows.Forms.TextBox()
        Me.PnlIngresos = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxtValorDisminucion = New System.Windows.Forms.TextBox()
        Me.BtnQuitarPartida = New System.Windows.Forms.Button()
        Me.TxtTipoPresu = New System.Windows.Forms.TextBox()
        Me.TxtSecDet = New System.Windows.Forms.TextBox()
        Me.BtnBuscarPartidagas = New System.Windows.Forms.Button()
        Me.BtnBuscarPartidaIng = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.BtnAgregar = New System.Windows.Forms.Button()
        Me.TxtValorAumento = New System.Windows.Forms.TextBox()
        Me.TxtPartida = New System.Windows.Forms.TextBox()
        Me.TxtNomCue = New System.Windows.Forms.TextBox()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.Dttfec_apr = New System.Windows.Forms.DateTimePicker()
        Me.Dttfec_asi = New System.Windows.Forms.DateTimePicker()
        Me.Txtdes_cab = New System.Windows.Forms.TextBox()
        Me.Txtnum_com = New System.Windows.Forms.TextBox()
        Me.Txtacu_tip = New System.Windows.Forms.TextBox()
        Me.TxtSigTip = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Cmbincremen = New System.Windows.Forms.ComboBox()
        Me.PnlDepartam = New System.Windows.Forms.Panel()
        Me.BtnBuscaDepartam = New System.Windows.Forms.Button()
        Me.TxtDepartam_nombre = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TxtDepartam = New System.Windows.Forms.TextBox()
        Me.Pnlsolicita = New System.Windows.Forms.Panel()
        Me.BtnBuscaSolicita = New System.Windows.Forms.Button()
        Me.Txtsolicita_nombre = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Txtsolicita = New System.Windows.Forms.TextBox()
        Me.BtnVerSaldo = New System.Windows.Forms.Button()
        Me.PnlControles.SuspendLayout()
        Me.PnlNavegacion.SuspendLayout()
        Me.PnlNroConsedoc.SuspendLayout()
        Me.CntBuscarPorAbc.SuspendLayout()
        Me.PnlIngresos.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlDepartam.SuspendLayout()
        Me.Pnlsolicita.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(907, 478)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(989, 23)
        Me.LblTitulo.Text = "REFORMAS PRESUPUESTARIAS"
        '
        'CmdEliminar
        '
        Me.CmdEliminar.Location = New System.Drawing.Point(467, 3)
        '
        'PnlControles
        '
        Me.PnlControles.Location = New System.Drawing.Point(12, 471)
        Me.PnlControles.Size = New System.Drawing.Size(435, 64)
        '
        'CmdDesaprobar
        '
        Me.CmdDesaprobar.Location = New System.Drawing.Point(349, 1)
        '
        'CmdAprobar
        '
        Me.CmdAprobar.Location = New System.Drawing.Point(349, 1)
        '
        'LblEstado
        '
        Me.LblEstado.Location = New System.Drawing.Point(864, 0)
        Me.LblEstado.Visible = True
        '
        'PnlNavegacion
        '
        Me.PnlNavegacion.Location = New System.Drawing.Point(458, 495)
        Me.PnlNavegacion.Visible = True
        '
        'PnlNroConsedoc
        '
        Me.PnlNroConsedoc.Location = New System.Drawing.Point(15, 7)
        '
        'LblNroRegistrosABC
        '
        Me.LblNroRegistrosABC.Location = New System.Drawing.Point(9, 422)
        Me.LblNroRegistrosABC.Visible = True
        '
        'CntBuscarPorAbc
        '
        Me.CntBuscarPorAbc.Location = New System.Drawing.Point(12, 437)
        Me.CntBuscarPorAbc.Visible = True
        '
        'TxtBuscarPorAbc
        '
        Me.TxtBuscarPorAbc.Location = New System.Drawing.Point(67, 2)
        '
        'TxtSeEjecutaV1
        '
        Me.TxtSeEjecutaV1.Location = New System.Drawing.Point(711, 513)
        Me.TxtSeEjecutaV1.Text = "0"
        '
        'LblDiferencia
        '
        Me.LblDiferencia.AutoSize = True
        Me.LblDiferencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDiferencia.Location = New System.Drawing.Point(670, 446)
        Me.LblDiferencia.Name = "LblDiferencia"
        Me.LblDiferencia.Size = New System.Drawing.Size(85, 13)
        Me.LblDiferencia.TabIndex = 40
        Me.LblDiferencia.Text = "DIFERENCIA:"
        Me.LblDiferencia.Visible = False
        '
        'TxtDiferencia
        '
        Me.TxtDiferencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDiferencia.Location = New System.Drawing.Point(758, 443)
        Me.TxtDiferencia.Name = "TxtDiferencia"
        Me.TxtDiferencia.ReadOnly = True
        Me.TxtDiferencia.Size = New System.Drawing.Size(92, 20)
        Me.TxtDiferencia.TabIndex = 39
        Me.TxtDiferencia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtDiferencia.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(688, 425)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(67, 13)
        Me.Label10.TabIndex = 38
        Me.Label10.Text = "TOTALES:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(263, 51)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 13)
        Me.Label5.TabIndex = 37
        Me.Label5.Text = "Descripción:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(539, 29)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 13)
        Me.Label4.TabIndex = 36
        Me.Label4.Text = "Comprobante:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(7, 71)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(114, 13)
        Me.Label3.TabIndex = 35
        Me.Label3.Text = "Fecha Aprobación:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(43, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 13)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "Fecha Mov.:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(53, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 33
        Me.Label1.Text = "Nro. Mov.:"
        '
        'Txttot_cre
        '
        Me.Txttot_cre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txttot_cre.Location = New System.Drawing.Point(851, 422)
        Me.Txttot_cre.Name = "Txttot_cre"
        Me.Txttot_cre.ReadOnly = True
        Me.Txttot_cre.Size = New System.Drawing.Size(92, 20)
        Me.Txttot_cre.TabIndex = 32
        Me.Txttot_cre.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txttot_deb
        '
        Me.Txttot_deb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txttot_deb.Location = New System.Drawing.Point(758, 422)
        Me.Txttot_deb.Name = "Txttot_deb"
        Me.Txttot_deb.ReadOnly = True
        Me.Txttot_deb.Size = New System.Drawing.Size(92, 20)
        Me.Txttot_deb.TabIndex = 31
        Me.Txttot_deb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PnlIngresos
        '
        Me.PnlIngresos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PnlIngresos.Controls.Add(Me.Label12)
        Me.PnlIngresos.Controls.Add(Me.TxtValorDisminucion)
        Me.PnlIngresos.Controls.Add(Me.BtnQuitarPartida)
        Me.PnlIngresos.Controls.Add(Me.TxtTipoPresu)
        Me.PnlIngresos.Controls.Add(Me.TxtSecDet)
        Me.PnlIngresos.Controls.Add(Me.BtnBuscarPartidagas)
        Me.PnlIngresos.Controls.Add(Me.BtnBuscarPartidaIng)
        Me.PnlIngresos.Controls.Add(Me.Label9)
        Me.PnlIngresos.Controls.Add(Me.Label8)
        Me.PnlIngresos.Controls.Add(Me.Label7)
        Me.PnlIngresos.Controls.Add(Me.BtnAgregar)
        Me.PnlIngresos.Controls.Add(Me.TxtValorAumento)
        Me.PnlIngresos.Controls.Add(Me.TxtPartida)
        Me.PnlIngresos.Controls.Add(Me.TxtNomCue)
        Me.PnlIngresos.Enabled = False
        Me.PnlIngresos.Location = New System.Drawing.Point(6, 140)
        Me.PnlIngresos.Name = "PnlIngresos"
        Me.PnlIngresos.Size = New System.Drawing.Size(964, 75)
        Me.PnlIngresos.TabIndex = 30
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(277, 54)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(79, 13)
        Me.Label12.TabIndex = 26
        Me.Label12.Text = "Disminución:"
        '
        'TxtValorDisminucion
        '
        Me.TxtValorDisminucion.Location = New System.Drawing.Point(362, 51)
        Me.TxtValorDisminucion.Name = "TxtValorDisminucion"
        Me.TxtValorDisminucion.Size = New System.Drawing.Size(118, 20)
        Me.TxtValorDisminucion.TabIndex = 25
        Me.TxtValorDisminucion.Text = "0.00"
        Me.TxtValorDisminucion.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BtnQuitarPartida
        '
        Me.BtnQuitarPartida.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnQuitarPartida.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnQuitarPartida.Location = New System.Drawing.Point(825, 47)
        Me.BtnQuitarPartida.Name = "BtnQuitarPartida"
        Me.BtnQuitarPartida.Size = New System.Drawing.Size(65, 24)
        Me.BtnQuitarPartida.TabIndex = 24
        Me.BtnQuitarPartida.Text = "Quitar"
        Me.BtnQuitarPartida.UseVisualStyleBackColor = True
        '
        'TxtTipoPresu
        '
        Me.TxtTipoPresu.Location = New System.Drawing.Point(554, 51)
        Me.TxtTipoPresu.Name = "TxtTipoPresu"
        Me.TxtTipoPresu.Size = New System.Drawing.Size(64, 20)
        Me.TxtTipoPresu.TabIndex = 23
        Me.TxtTipoPresu.Text = "0"
        Me.TxtTipoPresu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtTipoPresu.Visible = False
        '
        'TxtSecDet
        '
        Me.TxtSecDet.Location = New System.Drawing.Point(654, 51)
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
        Me.BtnBuscarPartidagas.Location = New System.Drawing.Point(629, 0)
        Me.BtnBuscarPartidagas.Name = "BtnBuscarPartidagas"
        Me.BtnBuscarPartidagas.Size = New System.Drawing.Size(66, 23)
        Me.BtnBuscarPartidagas.TabIndex = 21
        Me.BtnBuscarPartidagas.Text = "Gastos"
        Me.BtnBuscarPartidagas.UseVisualStyleBackColor = True
        '
        'BtnBuscarPartidaIng
        '
        Me.BtnBuscarPartidaIng.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnBuscarPartidaIng.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBuscarPartidaIng.Location = New System.Drawing.Point(563, 0)
        Me.BtnBuscarPartidaIng.Name = "BtnBuscarPartidaIng"
        Me.BtnBuscarPartidaIng.Size = New System.Drawing.Size(66, 23)
        Me.BtnBuscarPartidaIng.TabIndex = 20
        Me.BtnBuscarPartidaIng.Text = "Ingresos"
        Me.BtnBuscarPartidaIng.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(86, 54)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 13)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Aumento:"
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
        Me.BtnAgregar.Location = New System.Drawing.Point(892, 15)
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
        Me.TxtNomCue.Size = New System.Drawing.Size(673, 27)
        Me.TxtNomCue.TabIndex = 9
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(10, 219)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.Size = New System.Drawing.Size(964, 200)
        Me.Grid1.TabIndex = 29
        '
        'Dttfec_apr
        '
        Me.Dttfec_apr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Dttfec_apr.CustomFormat = "yyyy-MM-dd"
        Me.Dttfec_apr.Enabled = False
        Me.Dttfec_apr.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dttfec_apr.Location = New System.Drawing.Point(124, 70)
        Me.Dttfec_apr.Name = "Dttfec_apr"
        Me.Dttfec_apr.Size = New System.Drawing.Size(100, 20)
        Me.Dttfec_apr.TabIndex = 28
        '
        'Dttfec_asi
        '
        Me.Dttfec_asi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Dttfec_asi.CustomFormat = "yyyy-MM-dd"
        Me.Dttfec_asi.Enabled = False
        Me.Dttfec_asi.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dttfec_asi.Location = New System.Drawing.Point(124, 48)
        Me.Dttfec_asi.Name = "Dttfec_asi"
        Me.Dttfec_asi.Size = New System.Drawing.Size(100, 20)
        Me.Dttfec_asi.TabIndex = 27
        '
        'Txtdes_cab
        '
        Me.Txtdes_cab.Location = New System.Drawing.Point(343, 51)
        Me.Txtdes_cab.Multiline = True
        Me.Txtdes_cab.Name = "Txtdes_cab"
        Me.Txtdes_cab.ReadOnly = True
        Me.Txtdes_cab.Size = New System.Drawing.Size(591, 39)
        Me.Txtdes_cab.TabIndex = 26
        '
        'Txtnum_com
        '
        Me.Txtnum_com.Enabled = False
        Me.Txtnum_com.Location = New System.Drawing.Point(630, 27)
        Me.Txtnum_com.Name = "Txtnum_com"
        Me.Txtnum_com.Size = New System.Drawing.Size(175, 20)
        Me.Txtnum_com.TabIndex = 25
        '
        'Txtacu_tip
        '
        Me.Txtacu_tip.Enabled = False
        Me.Txtacu_tip.Location = New System.Drawing.Point(158, 26)
        Me.Txtacu_tip.Name = "Txtacu_tip"
        Me.Txtacu_tip.Size = New System.Drawing.Size(66, 20)
        Me.Txtacu_tip.TabIndex = 24
        '
        'TxtSigTip
        '
        Me.TxtSigTip.Enabled = False
        Me.TxtSigTip.Location = New System.Drawing.Point(124, 26)
        Me.TxtSigTip.Name = "TxtSigTip"
        Me.TxtSigTip.Size = New System.Drawing.Size(28, 20)
        Me.TxtSigTip.TabIndex = 23
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(236, 30)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(105, 13)
        Me.Label11.TabIndex = 41
        Me.Label11.Text = "Tipo de Reforma:"
        '
        'Cmbincremen
        '
        Me.Cmbincremen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cmbincremen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmbincremen.Enabled = False
        Me.Cmbincremen.FormattingEnabled = True
        Me.Cmbincremen.Location = New System.Drawing.Point(343, 26)
        Me.Cmbincremen.Name = "Cmbincremen"
        Me.Cmbincremen.Size = New System.Drawing.Size(190, 21)
        Me.Cmbincremen.TabIndex = 42
        '
        'PnlDepartam
        '
        Me.PnlDepartam.Controls.Add(Me.BtnBuscaDepartam)
        Me.PnlDepartam.Controls.Add(Me.TxtDepartam_nombre)
        Me.PnlDepartam.Controls.Add(Me.Label13)
        Me.PnlDepartam.Controls.Add(Me.TxtDepartam)
        Me.PnlDepartam.Location = New System.Drawing.Point(29, 91)
        Me.PnlDepartam.Name = "PnlDepartam"
        Me.PnlDepartam.Size = New System.Drawing.Size(492, 24)
        Me.PnlDepartam.TabIndex = 43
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
        'Pnlsolicita
        '
        Me.Pnlsolicita.Controls.Add(Me.BtnBuscaSolicita)
        Me.Pnlsolicita.Controls.Add(Me.Txtsolicita_nombre)
        Me.Pnlsolicita.Controls.Add(Me.Label14)
        Me.Pnlsolicita.Controls.Add(Me.Txtsolicita)
        Me.Pnlsolicita.Location = New System.Drawing.Point(29, 114)
        Me.Pnlsolicita.Name = "Pnlsolicita"
        Me.Pnlsolicita.Size = New System.Drawing.Size(492, 24)
        Me.Pnlsolicita.TabIndex = 44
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
        'BtnVerSaldo
        '
        Me.BtnVerSaldo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnVerSaldo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnVerSaldo.Image = My.Resources.Resources.CmdVerDetalle
        Me.BtnVerSaldo.Location = New System.Drawing.Point(817, 480)
        Me.BtnVerSaldo.Name = "BtnVerSaldo"
        Me.BtnVerSaldo.Size = New System.Drawing.Size(84, 55)
        Me.BtnVerSaldo.TabIndex = 81
        Me.BtnVerSaldo.Text = "Ver Saldo"
        Me.BtnVerSaldo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnVerSaldo.UseVisualStyleBackColor = True
        '
        'Pr_Frm_Reformas_Presupuestarias
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(984, 540)
        Me.Controls.Add(Me.BtnVerSaldo)
        Me.Controls.Add(Me.Pnlsolicita)
        Me.Controls.Add(Me.PnlDepartam)
        Me.Controls.Add(Me.Cmbincremen)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.LblDiferencia)
        Me.Controls.Add(Me.TxtDiferencia)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Txttot_cre)
        Me.Controls.Add(Me.Txttot_deb)
        Me.Controls.Add(Me.PnlIngresos)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.Dttfec_apr)
        Me.Controls.Add(Me.Dttfec_asi)
        Me.Controls.Add(Me.Txtdes_cab)
        Me.Controls.Add(Me.Txtnum_com)
        Me.Controls.Add(Me.Txtacu_tip)
        Me.Controls.Add(Me.TxtSigTip)
        Me.Name = "Pr_Frm_Reformas_Presupuestarias"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.TxtPk, 0)
        Me.Controls.SetChildIndex(Me.PnlNroConsedoc, 0)
        Me.Controls.SetChildIndex(Me.TxtSeEjecutaV1, 0)
        Me.Controls.SetChildIndex(Me.LblNroRegistrosABC, 0)
        Me.Controls.SetChildIndex(Me.CntBuscarPorAbc, 0)
        Me.Controls.SetChildIndex(Me.PnlNavegacion, 0)
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.PnlControles, 0)
        Me.Controls.SetChildIndex(Me.LblEstado, 0)
        Me.Controls.SetChildIndex(Me.TxtSigTip, 0)
        Me.Controls.SetChildIndex(Me.Txtacu_tip, 0)
        Me.Controls.SetChildIndex(Me.Txtnum_com, 0)
        Me.Controls.SetChildIndex(Me.Txtdes_cab, 0)
        Me.Controls.SetChildIndex(Me.Dttfec_asi, 0)
        Me.Controls.SetChildIndex(Me.Dttfec_apr, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.PnlIngresos, 0)
        Me.Controls.SetChildIndex(Me.Txttot_deb, 0)
        Me.Controls.SetChildIndex(Me.Txttot_cre, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Controls.SetChildIndex(Me.Label10, 0)
        Me.Controls.SetChildIndex(Me.TxtDiferencia, 0)
        Me.Controls.SetChildIndex(Me.LblDiferencia, 0)
        Me.Controls.SetChildIndex(Me.Label11, 0)
        Me.Controls.SetChildIndex(Me.Cmbincremen, 0)
        Me.Controls.SetChildIndex(Me.PnlDepartam, 0)
        Me.Controls.SetChildIndex(Me.Pnlsolicita, 0)
        Me.Controls.SetChildIndex(Me.BtnVerSaldo, 0)
        Me.PnlControles.ResumeLayout(False)
        Me.PnlControles.PerformLayout()
        Me.PnlNavegacion.ResumeLayout(False)
        Me.PnlNroConsedoc.ResumeLayout(False)
        Me.PnlNroConsedoc.PerformLayout()
        Me.CntBuscarPorAbc.ResumeLayout(False)
        Me.CntBuscarPorAbc.PerformLayout()
        Me.PnlIngresos.ResumeLayout(False)
        Me.PnlIngresos.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlDepartam.ResumeLayout(False)
        Me.PnlDepartam.PerformLayout()
        Me.Pnlsolicita.ResumeLayout(False)
        Me.Pnlsolicita.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblDiferencia As System.Windows.Forms.Label
    Friend WithEvents TxtDiferencia As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Txttot_cre As System.Windows.Forms.TextBox
    Friend WithEvents Txttot_deb As System.Windows.Forms.TextBox
    Friend WithEvents PnlIngresos As System.Windows.Forms.Panel
    Friend WithEvents BtnQuitarPartida As System.Windows.Forms.Button
    Friend WithEvents TxtTipoPresu As System.Windows.Forms.TextBox
    Friend WithEvents TxtSecDet As System.Windows.Forms.TextBox
    Friend WithEvents BtnBuscarPartidagas As System.Windows.Forms.Button
    Friend WithEvents BtnBuscarPartidaIng As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents BtnAgregar As System.Windows.Forms.Button
    Friend WithEvents TxtValorAumento As System.Windows.Forms.TextBox
    Friend WithEvents TxtPartida As System.Windows.Forms.TextBox
    Friend WithEvents TxtNomCue As System.Windows.Forms.TextBox
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents Dttfec_apr As System.Windows.Forms.DateTimePicker
    Friend WithEvents Dttfec_asi As System.Windows.Forms.DateTimePicker
    Friend WithEvents Txtdes_cab As System.Windows.Forms.TextBox
    Friend WithEvents Txtnum_com As System.Windows.Forms.TextBox
    Friend WithEvents Txtacu_tip As System.Windows.Forms.TextBox
    Friend WithEvents TxtSigTip As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Cmbincremen As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TxtValorDisminucion As System.Windows.Forms.TextBox
    Friend WithEvents PnlDepartam As System.Windows.Forms.Panel
    Friend WithEvents TxtDepartam_nombre As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents BtnBuscaDepartam As System.Windows.Forms.Button
    Friend WithEvents TxtDepartam As System.Windows.Forms.TextBox
    Friend WithEvents Pnlsolicita As System.Windows.Forms.Panel
    Friend WithEvents BtnBuscaSolicita As System.Windows.Forms.Button
    Friend WithEvents Txtsolicita_nombre As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Txtsolicita As System.Windows.Forms.TextBox
    Friend WithEvents BtnVerSaldo As System.Windows.Forms.Button
End Class
