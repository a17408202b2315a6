Partial Class Re_Frm_Facturar
    Inherits PrilaTor.FrmClase

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Dttrcd_fecha = New System.Windows.Forms.DateTimePicker()
        Me.Txtrcd_establecimiento = New System.Windows.Forms.TextBox()
        Me.Txtrcd_puntoemision = New System.Windows.Forms.TextBox()
        Me.Txtrcd_nro_factura = New System.Windows.Forms.TextBox()
        Me.Txtcedruc = New System.Windows.Forms.TextBox()
        Me.Txtcedruc_nombre = New System.Windows.Forms.TextBox()
        Me.Btncedruc = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.BtnBuscaItem = New System.Windows.Forms.Button()
        Me.txtrucEmp = New System.Windows.Forms.TextBox()
        Me.chkTerceraEdad = New System.Windows.Forms.CheckBox()
        Me.TxtPorcen_descuento = New System.Windows.Forms.TextBox()
        Me.BtnQuitarItem = New System.Windows.Forms.Button()
        Me.BtnFormaPago = New System.Windows.Forms.Button()
        Me.Txtclaveacceso = New System.Windows.Forms.TextBox()
        Me.Txtfecha_autoriza = New System.Windows.Forms.TextBox()
        Me.TxtRcd_valor_def = New System.Windows.Forms.TextBox()
        Me.Txtrcd_valor_coniva = New System.Windows.Forms.TextBox()
        Me.Txtrcd_valor_siniva = New System.Windows.Forms.TextBox()
        Me.Txtrcd_valor_noobjiva = New System.Windows.Forms.TextBox()
        Me.Txtrcd_valor_exentoiva = New System.Windows.Forms.TextBox()
        Me.Txtrcd_Descuento = New System.Windows.Forms.TextBox()
        Me.Txtrcd_valor_iva = New System.Windows.Forms.TextBox()
        Me.Txtrcd_valor = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LblPorcentajeIVA = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtPorcentajeIVA = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxtDireccionFact = New System.Windows.Forms.TextBox()
        Me.TxtObraServicio = New System.Windows.Forms.TextBox()
        Me.PnlEfecDocum = New System.Windows.Forms.Panel()
        Me.TxtTotalDocum = New System.Windows.Forms.TextBox()
        Me.TxtTotalEfect = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Txtrcd_detalle1 = New System.Windows.Forms.TextBox()
        Me.BtnRegisDireccion = New System.Windows.Forms.Button()
        Me.BtnRegisObraServi = New System.Windows.Forms.Button()
        Me.BtnGenerarXML = New System.Windows.Forms.Button()
        Me.Txtrcd_id = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.chkvalidaTerDis = New System.Windows.Forms.CheckBox()
        Me.Pnlrcb_obser_anula = New System.Windows.Forms.Panel()
        Me.Txtrcd_obser_anula = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.BtnEditarDatos = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Txtporcen_exonera = New System.Windows.Forms.TextBox()
        Me.Txtemail1 = New System.Windows.Forms.TextBox()
        Me.Txttelefon1 = New System.Windows.Forms.TextBox()
        Me.Txtdirecci = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TxtPlaca = New System.Windows.Forms.TextBox()
        Me.PnlControles.SuspendLayout()
        Me.PnlNavegacion.SuspendLayout()
        Me.PnlNroConsedoc.SuspendLayout()
        Me.CntBuscarPorAbc.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlEfecDocum.SuspendLayout()
        Me.Pnlrcb_obser_anula.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(933, 525)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(1007, 23)
        Me.LblTitulo.Text = "FACTURAR"
        '
        'CmdImprimir
        '
        Me.CmdImprimir.Text = "RIDE"
        '
        'PnlControles
        '
        Me.PnlControles.Location = New System.Drawing.Point(2, 522)
        Me.PnlControles.Size = New System.Drawing.Size(497, 60)
        '
        'CmdDesaprobar
        '
        Me.CmdDesaprobar.Location = New System.Drawing.Point(413, 1)
        Me.CmdDesaprobar.Text = "Anular"
        '
        'CmdAprobar
        '
        Me.CmdAprobar.Location = New System.Drawing.Point(412, 1)
        '
        'LblEstado
        '
        Me.LblEstado.Location = New System.Drawing.Point(864, 0)
        '
        'CmdFinal
        '
        Me.CmdFinal.Location = New System.Drawing.Point(113, 1)
        '
        'CmdDerecha
        '
        Me.CmdDerecha.Location = New System.Drawing.Point(76, 1)
        '
        'CmdIzquierda
        '
        Me.CmdIzquierda.Location = New System.Drawing.Point(39, 1)
        '
        'PnlNavegacion
        '
        Me.PnlNavegacion.Location = New System.Drawing.Point(694, 511)
        Me.PnlNavegacion.Size = New System.Drawing.Size(154, 40)
        '
        'PnlNroConsedoc
        '
        Me.PnlNroConsedoc.Location = New System.Drawing.Point(638, 9)
        Me.PnlNroConsedoc.Size = New System.Drawing.Size(28, 22)
        '
        'LblNroRegistrosABC
        '
        Me.LblNroRegistrosABC.Location = New System.Drawing.Point(24, 326)
        '
        'CntBuscarPorAbc
        '
        Me.CntBuscarPorAbc.Location = New System.Drawing.Point(681, 553)
        Me.CntBuscarPorAbc.Size = New System.Drawing.Size(76, 29)
        '
        'TxtSeEjecutaV1
        '
        Me.TxtSeEjecutaV1.Location = New System.Drawing.Point(605, 5)
        Me.TxtSeEjecutaV1.Size = New System.Drawing.Size(16, 20)
        Me.TxtSeEjecutaV1.Text = "0"
        '
        'Dttrcd_fecha
        '
        Me.Dttrcd_fecha.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Dttrcd_fecha.CustomFormat = "yyyy-MM-dd"
        Me.Dttrcd_fecha.Enabled = False
        Me.Dttrcd_fecha.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dttrcd_fecha.Location = New System.Drawing.Point(73, 28)
        Me.Dttrcd_fecha.Name = "Dttrcd_fecha"
        Me.Dttrcd_fecha.Size = New System.Drawing.Size(128, 20)
        Me.Dttrcd_fecha.TabIndex = 16
        '
        'Txtrcd_establecimiento
        '
        Me.Txtrcd_establecimiento.Location = New System.Drawing.Point(73, 49)
        Me.Txtrcd_establecimiento.Name = "Txtrcd_establecimiento"
        Me.Txtrcd_establecimiento.ReadOnly = True
        Me.Txtrcd_establecimiento.Size = New System.Drawing.Size(28, 20)
        Me.Txtrcd_establecimiento.TabIndex = 17
        '
        'Txtrcd_puntoemision
        '
        Me.Txtrcd_puntoemision.Location = New System.Drawing.Point(103, 49)
        Me.Txtrcd_puntoemision.Name = "Txtrcd_puntoemision"
        Me.Txtrcd_puntoemision.ReadOnly = True
        Me.Txtrcd_puntoemision.Size = New System.Drawing.Size(28, 20)
        Me.Txtrcd_puntoemision.TabIndex = 18
        '
        'Txtrcd_nro_factura
        '
        Me.Txtrcd_nro_factura.Location = New System.Drawing.Point(133, 49)
        Me.Txtrcd_nro_factura.Name = "Txtrcd_nro_factura"
        Me.Txtrcd_nro_factura.ReadOnly = True
        Me.Txtrcd_nro_factura.Size = New System.Drawing.Size(68, 20)
        Me.Txtrcd_nro_factura.TabIndex = 19
        Me.Txtrcd_nro_factura.Text = "000000000"
        '
        'Txtcedruc
        '
        Me.Txtcedruc.Location = New System.Drawing.Point(73, 70)
        Me.Txtcedruc.Name = "Txtcedruc"
        Me.Txtcedruc.ReadOnly = True
        Me.Txtcedruc.Size = New System.Drawing.Size(128, 20)
        Me.Txtcedruc.TabIndex = 20
        '
        'Txtcedruc_nombre
        '
        Me.Txtcedruc_nombre.Location = New System.Drawing.Point(73, 91)
        Me.Txtcedruc_nombre.Name = "Txtcedruc_nombre"
        Me.Txtcedruc_nombre.ReadOnly = True
        Me.Txtcedruc_nombre.Size = New System.Drawing.Size(326, 20)
        Me.Txtcedruc_nombre.TabIndex = 21
        '
        'Btncedruc
        '
        Me.Btncedruc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Btncedruc.Enabled = False
        Me.Btncedruc.Image = My.Resources.Resources.Btn_Buscar16
        Me.Btncedruc.Location = New System.Drawing.Point(201, 68)
        Me.Btncedruc.Name = "Btncedruc"
        Me.Btncedruc.Size = New System.Drawing.Size(28, 23)
        Me.Btncedruc.TabIndex = 22
        Me.Btncedruc.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(23, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "Fecha:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(15, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 13)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "Factura:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(19, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 13)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "Cliente:"
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(26, 114)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.Size = New System.Drawing.Size(948, 210)
        Me.Grid1.TabIndex = 26
        '
        'BtnBuscaItem
        '
        Me.BtnBuscaItem.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnBuscaItem.Enabled = False
        Me.BtnBuscaItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBuscaItem.Image = My.Resources.Resources.Btn_Buscar16
        Me.BtnBuscaItem.Location = New System.Drawing.Point(856, 87)
        Me.BtnBuscaItem.Name = "BtnBuscaItem"
        Me.BtnBuscaItem.Size = New System.Drawing.Size(118, 23)
        Me.BtnBuscaItem.TabIndex = 27
        Me.BtnBuscaItem.Text = "Buscar Item"
        Me.BtnBuscaItem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnBuscaItem.UseVisualStyleBackColor = True
        '
        'txtrucEmp
        '
        Me.txtrucEmp.Location = New System.Drawing.Point(727, 91)
        Me.txtrucEmp.Name = "txtrucEmp"
        Me.txtrucEmp.Size = New System.Drawing.Size(22, 20)
        Me.txtrucEmp.TabIndex = 28
        Me.txtrucEmp.Visible = False
        '
        'chkTerceraEdad
        '
        Me.chkTerceraEdad.AutoSize = True
        Me.chkTerceraEdad.Location = New System.Drawing.Point(729, 52)
        Me.chkTerceraEdad.Name = "chkTerceraEdad"
        Me.chkTerceraEdad.Size = New System.Drawing.Size(81, 17)
        Me.chkTerceraEdad.TabIndex = 46
        Me.chkTerceraEdad.Text = "CheckBox1"
        Me.chkTerceraEdad.UseVisualStyleBackColor = True
        Me.chkTerceraEdad.Visible = False
        '
        'TxtPorcen_descuento
        '
        Me.TxtPorcen_descuento.Location = New System.Drawing.Point(467, 47)
        Me.TxtPorcen_descuento.Name = "TxtPorcen_descuento"
        Me.TxtPorcen_descuento.Size = New System.Drawing.Size(22, 20)
        Me.TxtPorcen_descuento.TabIndex = 47
        Me.TxtPorcen_descuento.Visible = False
        '
        'BtnQuitarItem
        '
        Me.BtnQuitarItem.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnQuitarItem.Enabled = False
        Me.BtnQuitarItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnQuitarItem.Image = My.Resources.Resources.edit_remove
        Me.BtnQuitarItem.Location = New System.Drawing.Point(977, 116)
        Me.BtnQuitarItem.Name = "BtnQuitarItem"
        Me.BtnQuitarItem.Size = New System.Drawing.Size(21, 23)
        Me.BtnQuitarItem.TabIndex = 48
        Me.BtnQuitarItem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnQuitarItem.UseVisualStyleBackColor = True
        '
        'BtnFormaPago
        '
        Me.BtnFormaPago.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnFormaPago.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnFormaPago.Image = My.Resources.Resources.Btn_Abrir16
        Me.BtnFormaPago.Location = New System.Drawing.Point(546, 526)
        Me.BtnFormaPago.Name = "BtnFormaPago"
        Me.BtnFormaPago.Size = New System.Drawing.Size(125, 55)
        Me.BtnFormaPago.TabIndex = 49
        Me.BtnFormaPago.Text = "Formas de Pago"
        Me.BtnFormaPago.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnFormaPago.UseVisualStyleBackColor = True
        '
        'Txtclaveacceso
        '
        Me.Txtclaveacceso.Location = New System.Drawing.Point(133, 344)
        Me.Txtclaveacceso.Name = "Txtclaveacceso"
        Me.Txtclaveacceso.ReadOnly = True
        Me.Txtclaveacceso.Size = New System.Drawing.Size(369, 20)
        Me.Txtclaveacceso.TabIndex = 50
        '
        'Txtfecha_autoriza
        '
        Me.Txtfecha_autoriza.Location = New System.Drawing.Point(133, 365)
        Me.Txtfecha_autoriza.Name = "Txtfecha_autoriza"
        Me.Txtfecha_autoriza.ReadOnly = True
        Me.Txtfecha_autoriza.Size = New System.Drawing.Size(177, 20)
        Me.Txtfecha_autoriza.TabIndex = 51
        '
        'TxtRcd_valor_def
        '
        Me.TxtRcd_valor_def.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRcd_valor_def.Location = New System.Drawing.Point(799, 327)
        Me.TxtRcd_valor_def.Name = "TxtRcd_valor_def"
        Me.TxtRcd_valor_def.ReadOnly = True
        Me.TxtRcd_valor_def.Size = New System.Drawing.Size(128, 20)
        Me.TxtRcd_valor_def.TabIndex = 29
        Me.TxtRcd_valor_def.Text = "0.00"
        Me.TxtRcd_valor_def.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txtrcd_valor_coniva
        '
        Me.Txtrcd_valor_coniva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtrcd_valor_coniva.Location = New System.Drawing.Point(799, 348)
        Me.Txtrcd_valor_coniva.Name = "Txtrcd_valor_coniva"
        Me.Txtrcd_valor_coniva.ReadOnly = True
        Me.Txtrcd_valor_coniva.Size = New System.Drawing.Size(128, 20)
        Me.Txtrcd_valor_coniva.TabIndex = 30
        Me.Txtrcd_valor_coniva.Text = "0.00"
        Me.Txtrcd_valor_coniva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txtrcd_valor_siniva
        '
        Me.Txtrcd_valor_siniva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtrcd_valor_siniva.Location = New System.Drawing.Point(799, 369)
        Me.Txtrcd_valor_siniva.Name = "Txtrcd_valor_siniva"
        Me.Txtrcd_valor_siniva.ReadOnly = True
        Me.Txtrcd_valor_siniva.Size = New System.Drawing.Size(128, 20)
        Me.Txtrcd_valor_siniva.TabIndex = 31
        Me.Txtrcd_valor_siniva.Text = "0.00"
        Me.Txtrcd_valor_siniva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txtrcd_valor_noobjiva
        '
        Me.Txtrcd_valor_noobjiva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtrcd_valor_noobjiva.Location = New System.Drawing.Point(799, 390)
        Me.Txtrcd_valor_noobjiva.Name = "Txtrcd_valor_noobjiva"
        Me.Txtrcd_valor_noobjiva.ReadOnly = True
        Me.Txtrcd_valor_noobjiva.Size = New System.Drawing.Size(128, 20)
        Me.Txtrcd_valor_noobjiva.TabIndex = 32
        Me.Txtrcd_valor_noobjiva.Text = "0.00"
        Me.Txtrcd_valor_noobjiva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txtrcd_valor_exentoiva
        '
        Me.Txtrcd_valor_exentoiva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtrcd_valor_exentoiva.Location = New System.Drawing.Point(799, 411)
        Me.Txtrcd_valor_exentoiva.Name = "Txtrcd_valor_exentoiva"
        Me.Txtrcd_valor_exentoiva.ReadOnly = True
        Me.Txtrcd_valor_exentoiva.Size = New System.Drawing.Size(128, 20)
        Me.Txtrcd_valor_exentoiva.TabIndex = 33
        Me.Txtrcd_valor_exentoiva.Text = "0.00"
        Me.Txtrcd_valor_exentoiva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txtrcd_Descuento
        '
        Me.Txtrcd_Descuento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtrcd_Descuento.Location = New System.Drawing.Point(799, 432)
        Me.Txtrcd_Descuento.Name = "Txtrcd_Descuento"
        Me.Txtrcd_Descuento.ReadOnly = True
        Me.Txtrcd_Descuento.Size = New System.Drawing.Size(128, 20)
        Me.Txtrcd_Descuento.TabIndex = 34
        Me.Txtrcd_Descuento.Text = "0.00"
        Me.Txtrcd_Descuento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txtrcd_valor_iva
        '
        Me.Txtrcd_valor_iva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtrcd_valor_iva.Location = New System.Drawing.Point(799, 453)
        Me.Txtrcd_valor_iva.Name = "Txtrcd_valor_iva"
        Me.Txtrcd_valor_iva.ReadOnly = True
        Me.Txtrcd_valor_iva.Size = New System.Drawing.Size(128, 20)
        Me.Txtrcd_valor_iva.TabIndex = 35
        Me.Txtrcd_valor_iva.Text = "0.00"
        Me.Txtrcd_valor_iva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txtrcd_valor
        '
        Me.Txtrcd_valor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtrcd_valor.Location = New System.Drawing.Point(799, 474)
        Me.Txtrcd_valor.Name = "Txtrcd_valor"
        Me.Txtrcd_valor.ReadOnly = True
        Me.Txtrcd_valor.Size = New System.Drawing.Size(128, 20)
        Me.Txtrcd_valor.TabIndex = 36
        Me.Txtrcd_valor.Text = "0.00"
        Me.Txtrcd_valor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(738, 331)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 13)
        Me.Label4.TabIndex = 37
        Me.Label4.Text = "Subtotal:"
        '
        'LblPorcentajeIVA
        '
        Me.LblPorcentajeIVA.AutoSize = True
        Me.LblPorcentajeIVA.BackColor = System.Drawing.Color.Transparent
        Me.LblPorcentajeIVA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPorcentajeIVA.Location = New System.Drawing.Point(711, 351)
        Me.LblPorcentajeIVA.Name = "LblPorcentajeIVA"
        Me.LblPorcentajeIVA.Size = New System.Drawing.Size(85, 13)
        Me.LblPorcentajeIVA.TabIndex = 38
        Me.LblPorcentajeIVA.Text = "Subtotal 15%:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(718, 373)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(78, 13)
        Me.Label6.TabIndex = 39
        Me.Label6.Text = "Subtotal 0%:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(635, 393)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(161, 13)
        Me.Label7.TabIndex = 40
        Me.Label7.Text = "Subtotal No Objeto de IVA:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(653, 415)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(143, 13)
        Me.Label8.TabIndex = 41
        Me.Label8.Text = "Subtotal Exento de IVA:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(691, 436)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(105, 13)
        Me.Label9.TabIndex = 42
        Me.Label9.Text = "Total Descuento:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(726, 458)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(31, 13)
        Me.Label10.TabIndex = 43
        Me.Label10.Text = "IVA "
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(686, 478)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(110, 13)
        Me.Label11.TabIndex = 44
        Me.Label11.Text = "VALOR A PAGAR:"
        '
        'TxtPorcentajeIVA
        '
        Me.TxtPorcentajeIVA.Location = New System.Drawing.Point(762, 455)
        Me.TxtPorcentajeIVA.Name = "TxtPorcentajeIVA"
        Me.TxtPorcentajeIVA.ReadOnly = True
        Me.TxtPorcentajeIVA.Size = New System.Drawing.Size(28, 20)
        Me.TxtPorcentajeIVA.TabIndex = 45
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(23, 347)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(107, 13)
        Me.Label5.TabIndex = 52
        Me.Label5.Text = "Clave de Acceso:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(10, 368)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(120, 13)
        Me.Label12.TabIndex = 53
        Me.Label12.Text = "Fecha Autorización:"
        '
        'TxtDireccionFact
        '
        Me.TxtDireccionFact.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDireccionFact.Location = New System.Drawing.Point(133, 422)
        Me.TxtDireccionFact.Multiline = True
        Me.TxtDireccionFact.Name = "TxtDireccionFact"
        Me.TxtDireccionFact.ReadOnly = True
        Me.TxtDireccionFact.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtDireccionFact.Size = New System.Drawing.Size(368, 66)
        Me.TxtDireccionFact.TabIndex = 54
        '
        'TxtObraServicio
        '
        Me.TxtObraServicio.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtObraServicio.Location = New System.Drawing.Point(133, 490)
        Me.TxtObraServicio.Multiline = True
        Me.TxtObraServicio.Name = "TxtObraServicio"
        Me.TxtObraServicio.ReadOnly = True
        Me.TxtObraServicio.Size = New System.Drawing.Size(368, 30)
        Me.TxtObraServicio.TabIndex = 55
        '
        'PnlEfecDocum
        '
        Me.PnlEfecDocum.Controls.Add(Me.TxtTotalDocum)
        Me.PnlEfecDocum.Controls.Add(Me.TxtTotalEfect)
        Me.PnlEfecDocum.Controls.Add(Me.Label14)
        Me.PnlEfecDocum.Controls.Add(Me.Label13)
        Me.PnlEfecDocum.Location = New System.Drawing.Point(547, 479)
        Me.PnlEfecDocum.Name = "PnlEfecDocum"
        Me.PnlEfecDocum.Size = New System.Drawing.Size(124, 45)
        Me.PnlEfecDocum.TabIndex = 56
        Me.PnlEfecDocum.Visible = False
        '
        'TxtTotalDocum
        '
        Me.TxtTotalDocum.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalDocum.Location = New System.Drawing.Point(58, 23)
        Me.TxtTotalDocum.Name = "TxtTotalDocum"
        Me.TxtTotalDocum.ReadOnly = True
        Me.TxtTotalDocum.Size = New System.Drawing.Size(65, 20)
        Me.TxtTotalDocum.TabIndex = 56
        Me.TxtTotalDocum.Text = "0.00"
        Me.TxtTotalDocum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtTotalEfect
        '
        Me.TxtTotalEfect.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalEfect.Location = New System.Drawing.Point(58, 2)
        Me.TxtTotalEfect.Name = "TxtTotalEfect"
        Me.TxtTotalEfect.ReadOnly = True
        Me.TxtTotalEfect.Size = New System.Drawing.Size(65, 20)
        Me.TxtTotalEfect.TabIndex = 55
        Me.TxtTotalEfect.Text = "0.00"
        Me.TxtTotalEfect.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(4, 26)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(54, 13)
        Me.Label14.TabIndex = 54
        Me.Label14.Text = "Docum.:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(13, 5)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(45, 13)
        Me.Label13.TabIndex = 53
        Me.Label13.Text = "Efect.:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(79, 389)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(51, 13)
        Me.Label15.TabIndex = 58
        Me.Label15.Text = "Detalle:"
        '
        'Txtrcd_detalle1
        '
        Me.Txtrcd_detalle1.Location = New System.Drawing.Point(133, 386)
        Me.Txtrcd_detalle1.Name = "Txtrcd_detalle1"
        Me.Txtrcd_detalle1.ReadOnly = True
        Me.Txtrcd_detalle1.Size = New System.Drawing.Size(369, 20)
        Me.Txtrcd_detalle1.TabIndex = 57
        '
        'BtnRegisDireccion
        '
        Me.BtnRegisDireccion.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnRegisDireccion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnRegisDireccion.Image = My.Resources.Resources.Btn_Abrir16
        Me.BtnRegisDireccion.Location = New System.Drawing.Point(13, 422)
        Me.BtnRegisDireccion.Name = "BtnRegisDireccion"
        Me.BtnRegisDireccion.Size = New System.Drawing.Size(118, 23)
        Me.BtnRegisDireccion.TabIndex = 59
        Me.BtnRegisDireccion.Text = "Dirección"
        Me.BtnRegisDireccion.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnRegisDireccion.UseVisualStyleBackColor = True
        '
        'BtnRegisObraServi
        '
        Me.BtnRegisObraServi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnRegisObraServi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnRegisObraServi.Image = My.Resources.Resources.Btn_Abrir16
        Me.BtnRegisObraServi.Location = New System.Drawing.Point(13, 490)
        Me.BtnRegisObraServi.Name = "BtnRegisObraServi"
        Me.BtnRegisObraServi.Size = New System.Drawing.Size(118, 23)
        Me.BtnRegisObraServi.TabIndex = 60
        Me.BtnRegisObraServi.Text = "Obra/Servicio"
        Me.BtnRegisObraServi.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnRegisObraServi.UseVisualStyleBackColor = True
        '
        'BtnGenerarXML
        '
        Me.BtnGenerarXML.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnGenerarXML.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnGenerarXML.Location = New System.Drawing.Point(503, 343)
        Me.BtnGenerarXML.Name = "BtnGenerarXML"
        Me.BtnGenerarXML.Size = New System.Drawing.Size(96, 23)
        Me.BtnGenerarXML.TabIndex = 62
        Me.BtnGenerarXML.Text = "Genera XML"
        Me.BtnGenerarXML.UseVisualStyleBackColor = True
        Me.BtnGenerarXML.Visible = False
        '
        'Txtrcd_id
        '
        Me.Txtrcd_id.Location = New System.Drawing.Point(74, 6)
        Me.Txtrcd_id.Name = "Txtrcd_id"
        Me.Txtrcd_id.ReadOnly = True
        Me.Txtrcd_id.Size = New System.Drawing.Size(128, 20)
        Me.Txtrcd_id.TabIndex = 63
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(21, 10)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(50, 13)
        Me.Label16.TabIndex = 64
        Me.Label16.Text = "Código:"
        '
        'chkvalidaTerDis
        '
        Me.chkvalidaTerDis.AutoSize = True
        Me.chkvalidaTerDis.Location = New System.Drawing.Point(823, 28)
        Me.chkvalidaTerDis.Name = "chkvalidaTerDis"
        Me.chkvalidaTerDis.Size = New System.Drawing.Size(103, 17)
        Me.chkvalidaTerDis.TabIndex = 65
        Me.chkvalidaTerDis.Text = "chkvalidaTerDis"
        Me.chkvalidaTerDis.UseVisualStyleBackColor = True
        Me.chkvalidaTerDis.Visible = False
        '
        'Pnlrcb_obser_anula
        '
        Me.Pnlrcb_obser_anula.Controls.Add(Me.Txtrcd_obser_anula)
        Me.Pnlrcb_obser_anula.Controls.Add(Me.Label17)
        Me.Pnlrcb_obser_anula.Location = New System.Drawing.Point(739, 13)
        Me.Pnlrcb_obser_anula.Name = "Pnlrcb_obser_anula"
        Me.Pnlrcb_obser_anula.Size = New System.Drawing.Size(233, 85)
        Me.Pnlrcb_obser_anula.TabIndex = 93
        Me.Pnlrcb_obser_anula.Visible = False
        '
        'Txtrcd_obser_anula
        '
        Me.Txtrcd_obser_anula.Location = New System.Drawing.Point(4, 18)
        Me.Txtrcd_obser_anula.Multiline = True
        Me.Txtrcd_obser_anula.Name = "Txtrcd_obser_anula"
        Me.Txtrcd_obser_anula.ReadOnly = True
        Me.Txtrcd_obser_anula.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Txtrcd_obser_anula.Size = New System.Drawing.Size(225, 63)
        Me.Txtrcd_obser_anula.TabIndex = 1
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(21, 2)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(191, 13)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "OBSERVACIÓN DE ANULACIÓN"
        '
        'BtnEditarDatos
        '
        Me.BtnEditarDatos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnEditarDatos.Enabled = False
        Me.BtnEditarDatos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnEditarDatos.Location = New System.Drawing.Point(401, 89)
        Me.BtnEditarDatos.Name = "BtnEditarDatos"
        Me.BtnEditarDatos.Size = New System.Drawing.Size(94, 23)
        Me.BtnEditarDatos.TabIndex = 94
        Me.BtnEditarDatos.Text = "Act. Datos"
        Me.BtnEditarDatos.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Txtporcen_exonera)
        Me.Panel1.Controls.Add(Me.Txtemail1)
        Me.Panel1.Controls.Add(Me.Txttelefon1)
        Me.Panel1.Controls.Add(Me.Txtdirecci)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Location = New System.Drawing.Point(495, 26)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(238, 86)
        Me.Panel1.TabIndex = 95
        '
        'Txtporcen_exonera
        '
        Me.Txtporcen_exonera.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtporcen_exonera.Location = New System.Drawing.Point(11, 21)
        Me.Txtporcen_exonera.Name = "Txtporcen_exonera"
        Me.Txtporcen_exonera.ReadOnly = True
        Me.Txtporcen_exonera.Size = New System.Drawing.Size(52, 18)
        Me.Txtporcen_exonera.TabIndex = 7
        Me.Txtporcen_exonera.Visible = False
        '
        'Txtemail1
        '
        Me.Txtemail1.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtemail1.Location = New System.Drawing.Point(69, 64)
        Me.Txtemail1.Name = "Txtemail1"
        Me.Txtemail1.ReadOnly = True
        Me.Txtemail1.Size = New System.Drawing.Size(163, 18)
        Me.Txtemail1.TabIndex = 6
        '
        'Txttelefon1
        '
        Me.Txttelefon1.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txttelefon1.Location = New System.Drawing.Point(69, 45)
        Me.Txttelefon1.Name = "Txttelefon1"
        Me.Txttelefon1.ReadOnly = True
        Me.Txttelefon1.Size = New System.Drawing.Size(163, 18)
        Me.Txttelefon1.TabIndex = 5
        '
        'Txtdirecci
        '
        Me.Txtdirecci.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtdirecci.Location = New System.Drawing.Point(69, 2)
        Me.Txtdirecci.Multiline = True
        Me.Txtdirecci.Name = "Txtdirecci"
        Me.Txtdirecci.ReadOnly = True
        Me.Txtdirecci.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Txtdirecci.Size = New System.Drawing.Size(163, 42)
        Me.Txtdirecci.TabIndex = 4
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(14, 66)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(52, 12)
        Me.Label20.TabIndex = 3
        Me.Label20.Text = "CORREO:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(4, 47)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(62, 12)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "TELÉFONO:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(2, 4)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(64, 12)
        Me.Label18.TabIndex = 1
        Me.Label18.Text = "DIRECCIÓN:"
        '
        'TxtPlaca
        '
        Me.TxtPlaca.Location = New System.Drawing.Point(546, 393)
        Me.TxtPlaca.Name = "TxtPlaca"
        Me.TxtPlaca.Size = New System.Drawing.Size(53, 20)
        Me.TxtPlaca.TabIndex = 96
        Me.TxtPlaca.Visible = False
        '
        'Re_Frm_Facturar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1001, 584)
        Me.Controls.Add(Me.TxtPlaca)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.BtnEditarDatos)
        Me.Controls.Add(Me.Pnlrcb_obser_anula)
        Me.Controls.Add(Me.chkvalidaTerDis)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Txtrcd_id)
        Me.Controls.Add(Me.BtnGenerarXML)
        Me.Controls.Add(Me.BtnRegisObraServi)
        Me.Controls.Add(Me.BtnRegisDireccion)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Txtrcd_detalle1)
        Me.Controls.Add(Me.PnlEfecDocum)
        Me.Controls.Add(Me.TxtObraServicio)
        Me.Controls.Add(Me.TxtDireccionFact)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Txtfecha_autoriza)
        Me.Controls.Add(Me.Txtclaveacceso)
        Me.Controls.Add(Me.BtnFormaPago)
        Me.Controls.Add(Me.BtnQuitarItem)
        Me.Controls.Add(Me.TxtPorcen_descuento)
        Me.Controls.Add(Me.chkTerceraEdad)
        Me.Controls.Add(Me.TxtPorcentajeIVA)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.LblPorcentajeIVA)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Txtrcd_valor)
        Me.Controls.Add(Me.Txtrcd_valor_iva)
        Me.Controls.Add(Me.Txtrcd_Descuento)
        Me.Controls.Add(Me.Txtrcd_valor_exentoiva)
        Me.Controls.Add(Me.Txtrcd_valor_noobjiva)
        Me.Controls.Add(Me.Txtrcd_valor_siniva)
        Me.Controls.Add(Me.Txtrcd_valor_coniva)
        Me.Controls.Add(Me.TxtRcd_valor_def)
        Me.Controls.Add(Me.txtrucEmp)
        Me.Controls.Add(Me.BtnBuscaItem)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Btncedruc)
        Me.Controls.Add(Me.Txtcedruc_nombre)
        Me.Controls.Add(Me.Txtcedruc)
        Me.Controls.Add(Me.Txtrcd_nro_factura)
        Me.Controls.Add(Me.Txtrcd_puntoemision)
        Me.Controls.Add(Me.Txtrcd_establecimiento)
        Me.Controls.Add(Me.Dttrcd_fecha)
        Me.Name = "Re_Frm_Facturar"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.TxtPk, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.Dttrcd_fecha, 0)
        Me.Controls.SetChildIndex(Me.Txtrcd_establecimiento, 0)
        Me.Controls.SetChildIndex(Me.Txtrcd_puntoemision, 0)
        Me.Controls.SetChildIndex(Me.Txtrcd_nro_factura, 0)
        Me.Controls.SetChildIndex(Me.Txtcedruc, 0)
        Me.Controls.SetChildIndex(Me.Txtcedruc_nombre, 0)
        Me.Controls.SetChildIndex(Me.Btncedruc, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.BtnBuscaItem, 0)
        Me.Controls.SetChildIndex(Me.txtrucEmp, 0)
        Me.Controls.SetChildIndex(Me.TxtRcd_valor_def, 0)
        Me.Controls.SetChildIndex(Me.Txtrcd_valor_coniva, 0)
        Me.Controls.SetChildIndex(Me.Txtrcd_valor_siniva, 0)
        Me.Controls.SetChildIndex(Me.Txtrcd_valor_noobjiva, 0)
        Me.Controls.SetChildIndex(Me.Txtrcd_valor_exentoiva, 0)
        Me.Controls.SetChildIndex(Me.Txtrcd_Descuento, 0)
        Me.Controls.SetChildIndex(Me.Txtrcd_valor_iva, 0)
        Me.Controls.SetChildIndex(Me.Txtrcd_valor, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.LblPorcentajeIVA, 0)
        Me.Controls.SetChildIndex(Me.Label6, 0)
        Me.Controls.SetChildIndex(Me.Label7, 0)
        Me.Controls.SetChildIndex(Me.Label8, 0)
        Me.Controls.SetChildIndex(Me.Label9, 0)
        Me.Controls.SetChildIndex(Me.Label10, 0)
        Me.Controls.SetChildIndex(Me.Label11, 0)
        Me.Controls.SetChildIndex(Me.TxtPorcentajeIVA, 0)
        Me.Controls.SetChildIndex(Me.chkTerceraEdad, 0)
        Me.Controls.SetChildIndex(Me.TxtPorcen_descuento, 0)
        Me.Controls.SetChildIndex(Me.BtnQuitarItem, 0)
        Me.Controls.SetChildIndex(Me.BtnFormaPago, 0)
        Me.Controls.SetChildIndex(Me.Txtclaveacceso, 0)
        Me.Controls.SetChildIndex(Me.Txtfecha_autoriza, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Controls.SetChildIndex(Me.Label12, 0)
        Me.Controls.SetChildIndex(Me.TxtDireccionFact, 0)
        Me.Controls.SetChildIndex(Me.TxtObraServicio, 0)
        Me.Controls.SetChildIndex(Me.PnlEfecDocum, 0)
        Me.Controls.SetChildIndex(Me.Txtrcd_detalle1, 0)
        Me.Controls.SetChildIndex(Me.Label15, 0)
        Me.Controls.SetChildIndex(Me.BtnRegisDireccion, 0)
        Me.Controls.SetChildIndex(Me.BtnRegisObraServi, 0)
        Me.Controls.SetChildIndex(Me.BtnGenerarXML, 0)
        Me.Controls.SetChildIndex(Me.Txtrcd_id, 0)
        Me.Controls.SetChildIndex(Me.TxtSeEjecutaV1, 0)
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.PnlControles, 0)
        Me.Controls.SetChildIndex(Me.LblEstado, 0)
        Me.Controls.SetChildIndex(Me.PnlNavegacion, 0)
        Me.Controls.SetChildIndex(Me.PnlNroConsedoc, 0)
        Me.Controls.SetChildIndex(Me.LblNroRegistrosABC, 0)
        Me.Controls.SetChildIndex(Me.CntBuscarPorAbc, 0)
        Me.Controls.SetChildIndex(Me.Label16, 0)
        Me.Controls.SetChildIndex(Me.chkvalidaTerDis, 0)
        Me.Controls.SetChildIndex(Me.Pnlrcb_obser_anula, 0)
        Me.Controls.SetChildIndex(Me.BtnEditarDatos, 0)
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.Controls.SetChildIndex(Me.TxtPlaca, 0)
        Me.PnlControles.ResumeLayout(False)
        Me.PnlControles.PerformLayout()
        Me.PnlNavegacion.ResumeLayout(False)
        Me.PnlNroConsedoc.ResumeLayout(False)
        Me.PnlNroConsedoc.PerformLayout()
        Me.CntBuscarPorAbc.ResumeLayout(False)
        Me.CntBuscarPorAbc.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlEfecDocum.ResumeLayout(False)
        Me.PnlEfecDocum.PerformLayout()
        Me.Pnlrcb_obser_anula.ResumeLayout(False)
        Me.Pnlrcb_obser_anula.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
