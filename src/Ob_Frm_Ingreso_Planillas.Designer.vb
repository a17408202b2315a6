<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ob_Frm_Ingreso_Planillas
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
        Me.LblObra = New System.Windows.Forms.Label()
        Me.TxtObrId = New System.Windows.Forms.TextBox()
        Me.TxtObrNumero = New System.Windows.Forms.TextBox()
        Me.TxtContratista = New System.Windows.Forms.TextBox()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.PnlDatos = New System.Windows.Forms.Panel()
        Me.TxtPln_secuencia = New System.Windows.Forms.TextBox()
        Me.Txtpln_consedoc = New System.Windows.Forms.TextBox()
        Me.Txtpln_tipo_planilla = New System.Windows.Forms.TextBox()
        Me.Txtpln_descripcion = New System.Windows.Forms.TextBox()
        Me.Txtpln_establecimientos = New System.Windows.Forms.TextBox()
        Me.Txtpln_punto_emision = New System.Windows.Forms.TextBox()
        Me.Txtpln_factura = New System.Windows.Forms.TextBox()
        Me.Dttpln_periodo_desde = New System.Windows.Forms.DateTimePicker()
        Me.Dttpln_periodo_hasta = New System.Windows.Forms.DateTimePicker()
        Me.Txtpln_nro_dias = New System.Windows.Forms.TextBox()
        Me.Txtpln_orden_pago = New System.Windows.Forms.TextBox()
        Me.Dttpln_fec_orden_pago = New System.Windows.Forms.DateTimePicker()
        Me.Txtpln_valor_planilla = New System.Windows.Forms.TextBox()
        Me.Txtpln_porcentaje_iva = New System.Windows.Forms.TextBox()
        Me.Txtpln_valor_iva = New System.Windows.Forms.TextBox()
        Me.Txtpln_valor_total_planilla = New System.Windows.Forms.TextBox()
        Me.Txtpln_anticipo_devengado = New System.Windows.Forms.TextBox()
        Me.Txtpln_multas = New System.Windows.Forms.TextBox()
        Me.Txtpln_total_planilla = New System.Windows.Forms.TextBox()
        Me.Txtpln_reajuste_anti = New System.Windows.Forms.TextBox()
        Me.Txtpln_reajuste_planilla = New System.Windows.Forms.TextBox()
        Me.Txtpln_valor_pagar = New System.Windows.Forms.TextBox()
        Me.Txtpln_iva_retenido = New System.Windows.Forms.TextBox()
        Me.Txtpln_iva_pagado = New System.Windows.Forms.TextBox()
        Me.Txtpln_amortizacion = New System.Windows.Forms.TextBox()
        Me.Txtpln_porcentaje_ir = New System.Windows.Forms.TextBox()
        Me.Txtpln_imp_renta = New System.Windows.Forms.TextBox()
        Me.Txtpln_tasa_servicios = New System.Windows.Forms.TextBox()
        Me.Txtpln_descuentos = New System.Windows.Forms.TextBox()
        Me.Txtpln_valor_por_devengar = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.PnlControles.SuspendLayout()
        Me.PnlNavegacion.SuspendLayout()
        Me.PnlNroConsedoc.SuspendLayout()
        Me.CntBuscarPorAbc.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlDatos.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(917, 504)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(1000, 23)
        Me.LblTitulo.Text = "INGRESO DE PLANILLAS"
        '
        'CmdImprimir
        '
        Me.CmdImprimir.Visible = False
        '
        'CmdEliminar
        '
        Me.CmdEliminar.Location = New System.Drawing.Point(302, 2)
        '
        'PnlControles
        '
        Me.PnlControles.Location = New System.Drawing.Point(12, 500)
        '
        'LblEstado
        '
        Me.LblEstado.Location = New System.Drawing.Point(838, 0)
        '
        'PnlNavegacion
        '
        Me.PnlNavegacion.Location = New System.Drawing.Point(600, 512)
        Me.PnlNavegacion.Visible = False
        '
        'LblNroRegistrosABC
        '
        Me.LblNroRegistrosABC.Location = New System.Drawing.Point(12, 231)
        Me.LblNroRegistrosABC.Visible = True
        '
        'LblObra
        '
        Me.LblObra.AutoSize = True
        Me.LblObra.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblObra.Location = New System.Drawing.Point(12, 35)
        Me.LblObra.Name = "LblObra"
        Me.LblObra.Size = New System.Drawing.Size(40, 13)
        Me.LblObra.TabIndex = 40
        Me.LblObra.Text = "Obra:"
        '
        'TxtObrId
        '
        Me.TxtObrId.Location = New System.Drawing.Point(60, 32)
        Me.TxtObrId.Name = "TxtObrId"
        Me.TxtObrId.ReadOnly = True
        Me.TxtObrId.Size = New System.Drawing.Size(60, 20)
        Me.TxtObrId.TabIndex = 41
        Me.TxtObrId.TabStop = False
        '
        'TxtObrNumero
        '
        Me.TxtObrNumero.Location = New System.Drawing.Point(124, 32)
        Me.TxtObrNumero.Name = "TxtObrNumero"
        Me.TxtObrNumero.ReadOnly = True
        Me.TxtObrNumero.Size = New System.Drawing.Size(200, 20)
        Me.TxtObrNumero.TabIndex = 42
        Me.TxtObrNumero.TabStop = False
        '
        'TxtContratista
        '
        Me.TxtContratista.Location = New System.Drawing.Point(328, 32)
        Me.TxtContratista.Name = "TxtContratista"
        Me.TxtContratista.ReadOnly = True
        Me.TxtContratista.Size = New System.Drawing.Size(400, 20)
        Me.TxtContratista.TabIndex = 43
        Me.TxtContratista.TabStop = False
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(12, 58)
        Me.Grid1.MultiSelect = False
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid1.Size = New System.Drawing.Size(976, 170)
        Me.Grid1.TabIndex = 44
        '
        'PnlDatos
        '
        Me.PnlDatos.Controls.Add(Me.TxtPln_secuencia)
        Me.PnlDatos.Controls.Add(Me.Txtpln_consedoc)
        Me.PnlDatos.Controls.Add(Me.Txtpln_tipo_planilla)
        Me.PnlDatos.Controls.Add(Me.Txtpln_descripcion)
        Me.PnlDatos.Controls.Add(Me.Txtpln_establecimientos)
        Me.PnlDatos.Controls.Add(Me.Txtpln_punto_emision)
        Me.PnlDatos.Controls.Add(Me.Txtpln_factura)
        Me.PnlDatos.Controls.Add(Me.Dttpln_periodo_desde)
        Me.PnlDatos.Controls.Add(Me.Dttpln_periodo_hasta)
        Me.PnlDatos.Controls.Add(Me.Txtpln_nro_dias)
        Me.PnlDatos.Controls.Add(Me.Txtpln_orden_pago)
        Me.PnlDatos.Controls.Add(Me.Dttpln_fec_orden_pago)
        Me.PnlDatos.Controls.Add(Me.Txtpln_valor_planilla)
        Me.PnlDatos.Controls.Add(Me.Txtpln_porcentaje_iva)
        Me.PnlDatos.Controls.Add(Me.Txtpln_valor_iva)
        Me.PnlDatos.Controls.Add(Me.Txtpln_valor_total_planilla)
        Me.PnlDatos.Controls.Add(Me.Txtpln_anticipo_devengado)
        Me.PnlDatos.Controls.Add(Me.Txtpln_multas)
        Me.PnlDatos.Controls.Add(Me.Txtpln_total_planilla)
        Me.PnlDatos.Controls.Add(Me.Txtpln_reajuste_anti)
        Me.PnlDatos.Controls.Add(Me.Txtpln_reajuste_planilla)
        Me.PnlDatos.Controls.Add(Me.Txtpln_valor_pagar)
        Me.PnlDatos.Controls.Add(Me.Txtpln_iva_retenido)
        Me.PnlDatos.Controls.Add(Me.Txtpln_iva_pagado)
        Me.PnlDatos.Controls.Add(Me.Txtpln_amortizacion)
        Me.PnlDatos.Controls.Add(Me.Txtpln_porcentaje_ir)
        Me.PnlDatos.Controls.Add(Me.Txtpln_imp_renta)
        Me.PnlDatos.Controls.Add(Me.Txtpln_tasa_servicios)
        Me.PnlDatos.Controls.Add(Me.Txtpln_descuentos)
        Me.PnlDatos.Controls.Add(Me.Txtpln_valor_por_devengar)
        Me.PnlDatos.Controls.Add(Me.Label1)
        Me.PnlDatos.Controls.Add(Me.Label2)
        Me.PnlDatos.Controls.Add(Me.Label3)
        Me.PnlDatos.Controls.Add(Me.Label4)
        Me.PnlDatos.Controls.Add(Me.Label5)
        Me.PnlDatos.Controls.Add(Me.Label6)
        Me.PnlDatos.Controls.Add(Me.Label7)
        Me.PnlDatos.Controls.Add(Me.Label8)
        Me.PnlDatos.Controls.Add(Me.Label9)
        Me.PnlDatos.Controls.Add(Me.Label10)
        Me.PnlDatos.Controls.Add(Me.Label11)
        Me.PnlDatos.Controls.Add(Me.Label12)
        Me.PnlDatos.Controls.Add(Me.Label13)
        Me.PnlDatos.Controls.Add(Me.Label14)
        Me.PnlDatos.Controls.Add(Me.Label15)
        Me.PnlDatos.Controls.Add(Me.Label16)
        Me.PnlDatos.Controls.Add(Me.Label17)
        Me.PnlDatos.Controls.Add(Me.Label18)
        Me.PnlDatos.Controls.Add(Me.Label19)
        Me.PnlDatos.Controls.Add(Me.Label20)
        Me.PnlDatos.Controls.Add(Me.Label21)
        Me.PnlDatos.Controls.Add(Me.Label22)
        Me.PnlDatos.Controls.Add(Me.Label23)
        Me.PnlDatos.Controls.Add(Me.Label24)
        Me.PnlDatos.Controls.Add(Me.Label25)
        Me.PnlDatos.Controls.Add(Me.Label26)
        Me.PnlDatos.Controls.Add(Me.Label27)
        Me.PnlDatos.Controls.Add(Me.Label28)
        Me.PnlDatos.Enabled = False
        Me.PnlDatos.Location = New System.Drawing.Point(12, 250)
        Me.PnlDatos.Name = "PnlDatos"
        Me.PnlDatos.Size = New System.Drawing.Size(976, 240)
        Me.PnlDatos.TabIndex = 45
        '
        'TxtPln_secuencia
        '
        Me.TxtPln_secuencia.Location = New System.Drawing.Point(130, 6)
        Me.TxtPln_secuencia.Name = "TxtPln_secuencia"
        Me.TxtPln_secuencia.ReadOnly = True
        Me.TxtPln_secuencia.Size = New System.Drawing.Size(60, 20)
        Me.TxtPln_secuencia.TabIndex = 0
        Me.TxtPln_secuencia.TabStop = False
        '
        'Txtpln_consedoc
        '
        Me.Txtpln_consedoc.Location = New System.Drawing.Point(130, 29)
        Me.Txtpln_consedoc.MaxLength = 80
        Me.Txtpln_consedoc.Name = "Txtpln_consedoc"
        Me.Txtpln_consedoc.Size = New System.Drawing.Size(190, 20)
        Me.Txtpln_consedoc.TabIndex = 1
        '
        'Txtpln_tipo_planilla
        '
        Me.Txtpln_tipo_planilla.Location = New System.Drawing.Point(130, 52)
        Me.Txtpln_tipo_planilla.Name = "Txtpln_tipo_planilla"
        Me.Txtpln_tipo_planilla.Size = New System.Drawing.Size(60, 20)
        Me.Txtpln_tipo_planilla.TabIndex = 2
        Me.Txtpln_tipo_planilla.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txtpln_descripcion
        '
        Me.Txtpln_descripcion.Location = New System.Drawing.Point(130, 75)
        Me.Txtpln_descripcion.MaxLength = 25
        Me.Txtpln_descripcion.Name = "Txtpln_descripcion"
        Me.Txtpln_descripcion.Size = New System.Drawing.Size(190, 20)
        Me.Txtpln_descripcion.TabIndex = 3
        '
        'Txtpln_establecimientos
        '
        Me.Txtpln_establecimientos.Location = New System.Drawing.Point(130, 98)
        Me.Txtpln_establecimientos.MaxLength = 3
        Me.Txtpln_establecimientos.Name = "Txtpln_establecimientos"
        Me.Txtpln_establecimientos.Size = New System.Drawing.Size(35, 20)
        Me.Txtpln_establecimientos.TabIndex = 4
        '
        'Txtpln_punto_emision
        '
        Me.Txtpln_punto_emision.Location = New System.Drawing.Point(168, 98)
        Me.Txtpln_punto_emision.MaxLength = 3
        Me.Txtpln_punto_emision.Name = "Txtpln_punto_emision"
        Me.Txtpln_punto_emision.Size = New System.Drawing.Size(35, 20)
        Me.Txtpln_punto_emision.TabIndex = 5
        '
        'Txtpln_factura
        '
        Me.Txtpln_factura.Location = New System.Drawing.Point(206, 98)
        Me.Txtpln_factura.Name = "Txtpln_factura"
        Me.Txtpln_factura.Size = New System.Drawing.Size(114, 20)
        Me.Txtpln_factura.TabIndex = 6
        Me.Txtpln_factura.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Dttpln_periodo_desde
        '
        Me.Dttpln_periodo_desde.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Dttpln_periodo_desde.CustomFormat = "yyyy-MM-dd"
        Me.Dttpln_periodo_desde.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dttpln_periodo_desde.Location = New System.Drawing.Point(130, 121)
        Me.Dttpln_periodo_desde.Name = "Dttpln_periodo_desde"
        Me.Dttpln_periodo_desde.Size = New System.Drawing.Size(100, 20)
        Me.Dttpln_periodo_desde.TabIndex = 7
        '
        'Dttpln_periodo_hasta
        '
        Me.Dttpln_periodo_hasta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Dttpln_periodo_hasta.CustomFormat = "yyyy-MM-dd"
        Me.Dttpln_periodo_hasta.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dttpln_periodo_hasta.Location = New System.Drawing.Point(130, 144)
        Me.Dttpln_periodo_hasta.Name = "Dttpln_periodo_hasta"
        Me.Dttpln_periodo_hasta.Size = New System.Drawing.Size(100, 20)
        Me.Dttpln_periodo_hasta.TabIndex = 8
        '
        'Txtpln_nro_dias
        '
        Me.Txtpln_nro_dias.Location = New System.Drawing.Point(130, 167)
        Me.Txtpln_nro_dias.Name = "Txtpln_nro_dias"
        Me.Txtpln_nro_dias.Size = New System.Drawing.Size(60, 20)
        Me.Txtpln_nro_dias.TabIndex = 9
        Me.Txtpln_nro_dias.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txtpln_orden_pago
        '
        Me.Txtpln_orden_pago.Location = New System.Drawing.Point(130, 190)
        Me.Txtpln_orden_pago.MaxLength = 80
        Me.Txtpln_orden_pago.Name = "Txtpln_orden_pago"
        Me.Txtpln_orden_pago.Size = New System.Drawing.Size(190, 20)
        Me.Txtpln_orden_pago.TabIndex = 10
        '
        'Dttpln_fec_orden_pago
        '
        Me.Dttpln_fec_orden_pago.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Dttpln_fec_orden_pago.CustomFormat = "yyyy-MM-dd"
        Me.Dttpln_fec_orden_pago.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dttpln_fec_orden_pago.Location = New System.Drawing.Point(130, 213)
        Me.Dttpln_fec_orden_pago.Name = "Dttpln_fec_orden_pago"
        Me.Dttpln_fec_orden_pago.ShowCheckBox = True
        Me.Dttpln_fec_orden_pago.Size = New System.Drawing.Size(120, 20)
        Me.Dttpln_fec_orden_pago.TabIndex = 11
        '
        'Txtpln_valor_planilla
        '
        Me.Txtpln_valor_planilla.Location = New System.Drawing.Point(475, 6)
        Me.Txtpln_valor_planilla.Name = "Txtpln_valor_planilla"
        Me.Txtpln_valor_planilla.Size = New System.Drawing.Size(110, 20)
        Me.Txtpln_valor_planilla.TabIndex = 12
        Me.Txtpln_valor_planilla.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txtpln_porcentaje_iva
        '
        Me.Txtpln_porcentaje_iva.Location = New System.Drawing.Point(475, 29)
        Me.Txtpln_porcentaje_iva.Name = "Txtpln_porcentaje_iva"
        Me.Txtpln_porcentaje_iva.Size = New System.Drawing.Size(110, 20)
        Me.Txtpln_porcentaje_iva.TabIndex = 13
        Me.Txtpln_porcentaje_iva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txtpln_valor_iva
        '
        Me.Txtpln_valor_iva.Location = New System.Drawing.Point(475, 52)
        Me.Txtpln_valor_iva.Name = "Txtpln_valor_iva"
        Me.Txtpln_valor_iva.Size = New System.Drawing.Size(110, 20)
        Me.Txtpln_valor_iva.TabIndex = 14
        Me.Txtpln_valor_iva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txtpln_valor_total_planilla
        '
        Me.Txtpln_valor_total_planilla.Location = New System.Drawing.Point(475, 75)
        Me.Txtpln_valor_total_planilla.Name = "Txtpln_valor_total_planilla"
        Me.Txtpln_valor_total_planilla.Size = New System.Drawing.Size(110, 20)
        Me.Txtpln_valor_total_planilla.TabIndex = 15
        Me.Txtpln_valor_total_planilla.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txtpln_anticipo_devengado
        '
        Me.Txtpln_anticipo_devengado.Location = New System.Drawing.Point(475, 98)
        Me.Txtpln_anticipo_devengado.Name = "Txtpln_anticipo_devengado"
        Me.Txtpln_anticipo_devengado.Size = New System.Drawing.Size(110, 20)
        Me.Txtpln_anticipo_devengado.TabIndex = 16
        Me.Txtpln_anticipo_devengado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txtpln_multas
        '
        Me.Txtpln_multas.Location = New System.Drawing.Point(475, 121)
        Me.Txtpln_multas.Name = "Txtpln_multas"
        Me.Txtpln_multas.Size = New System.Drawing.Size(110, 20)
        Me.Txtpln_multas.TabIndex = 17
        Me.Txtpln_multas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txtpln_total_planilla
        '
        Me.Txtpln_total_planilla.Location = New System.Drawing.Point(475, 144)
        Me.Txtpln_total_planilla.Name = "Txtpln_total_planilla"
        Me.Txtpln_total_planilla.Size = New System.Drawing.Size(110, 20)
        Me.Txtpln_total_planilla.TabIndex = 18
        Me.Txtpln_total_planilla.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txtpln_reajuste_anti
        '
        Me.Txtpln_reajuste_anti.Location = New System.Drawing.Point(475, 167)
        Me.Txtpln_reajuste_anti.Name = "Txtpln_reajuste_anti"
        Me.Txtpln_reajuste_anti.Size = New System.Drawing.Size(110, 20)
        Me.Txtpln_reajuste_anti.TabIndex = 19
        Me.Txtpln_reajuste_anti.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txtpln_reajuste_planilla
        '
        Me.Txtpln_reajuste_planilla.Location = New System.Drawing.Point(475, 190)
        Me.Txtpln_reajuste_planilla.Name = "Txtpln_reajuste_planilla"
        Me.Txtpln_reajuste_planilla.Size = New System.Drawing.Size(110, 20)
        Me.Txtpln_reajuste_planilla.TabIndex = 20
        Me.Txtpln_reajuste_planilla.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txtpln_valor_pagar
        '
        Me.Txtpln_valor_pagar.Location = New System.Drawing.Point(475, 213)
        Me.Txtpln_valor_pagar.Name = "Txtpln_valor_pagar"
        Me.Txtpln_valor_pagar.Size = New System.Drawing.Size(110, 20)
        Me.Txtpln_valor_pagar.TabIndex = 21
        Me.Txtpln_valor_pagar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txtpln_iva_retenido
        '
        Me.Txtpln_iva_retenido.Location = New System.Drawing.Point(745, 6)
        Me.Txtpln_iva_retenido.Name = "Txtpln_iva_retenido"
        Me.Txtpln_iva_retenido.Size = New System.Drawing.Size(110, 20)
        Me.Txtpln_iva_retenido.TabIndex = 22
        Me.Txtpln_iva_retenido.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txtpln_iva_pagado
        '
        Me.Txtpln_iva_pagado.Location = New System.Drawing.Point(745, 29)
        Me.Txtpln_iva_pagado.Name = "Txtpln_iva_pagado"
        Me.Txtpln_iva_pagado.Size = New System.Drawing.Size(110, 20)
        Me.Txtpln_iva_pagado.TabIndex = 23
        Me.Txtpln_iva_pagado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txtpln_amortizacion
        '
        Me.Txtpln_amortizacion.Location = New System.Drawing.Point(745, 52)
        Me.Txtpln_amortizacion.Name = "Txtpln_amortizacion"
        Me.Txtpln_amortizacion.Size = New System.Drawing.Size(110, 20)
        Me.Txtpln_amortizacion.TabIndex = 24
        Me.Txtpln_amortizacion.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txtpln_porcentaje_ir
        '
        Me.Txtpln_porcentaje_ir.Location = New System.Drawing.Point(745, 75)
        Me.Txtpln_porcentaje_ir.Name = "Txtpln_porcentaje_ir"
        Me.Txtpln_porcentaje_ir.Size = New System.Drawing.Size(110, 20)
        Me.Txtpln_porcentaje_ir.TabIndex = 25
        Me.Txtpln_porcentaje_ir.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txtpln_imp_renta
        '
        Me.Txtpln_imp_renta.Location = New System.Drawing.Point(745, 98)
        Me.Txtpln_imp_renta.Name = "Txtpln_imp_renta"
        Me.Txtpln_imp_renta.Size = New System.Drawing.Size(110, 20)
        Me.Txtpln_imp_renta.TabIndex = 26
        Me.Txtpln_imp_renta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txtpln_tasa_servicios
        '
        Me.Txtpln_tasa_servicios.Location = New System.Drawing.Point(745, 121)
        Me.Txtpln_tasa_servicios.Name = "Txtpln_tasa_servicios"
        Me.Txtpln_tasa_servicios.Size = New System.Drawing.Size(110, 20)
        Me.Txtpln_tasa_servicios.TabIndex = 27
        Me.Txtpln_tasa_servicios.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txtpln_descuentos
        '
        Me.Txtpln_descuentos.Location = New System.Drawing.Point(745, 144)
        Me.Txtpln_descuentos.Name = "Txtpln_descuentos"
        Me.Txtpln_descuentos.Size = New System.Drawing.Size(110, 20)
        Me.Txtpln_descuentos.TabIndex = 28
        Me.Txtpln_descuentos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txtpln_valor_por_devengar
        '
        Me.Txtpln_valor_por_devengar.Location = New System.Drawing.Point(745, 167)
        Me.Txtpln_valor_por_devengar.Name = "Txtpln_valor_por_devengar"
        Me.Txtpln_valor_por_devengar.Size = New System.Drawing.Size(110, 20)
        Me.Txtpln_valor_por_devengar.TabIndex = 29
        Me.Txtpln_valor_por_devengar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(125, 13)
        Me.Label1.TabIndex = 100
        Me.Label1.Text = "Secuencia:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(0, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(125, 13)
        Me.Label2.TabIndex = 101
        Me.Label2.Text = "Nro. Documento:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(0, 55)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(125, 13)
        Me.Label3.TabIndex = 102
        Me.Label3.Text = "Tipo de Planilla:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(0, 78)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(125, 13)
        Me.Label4.TabIndex = 103
        Me.Label4.Text = "Descripción:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(0, 101)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(125, 13)
        Me.Label5.TabIndex = 104
        Me.Label5.Text = "Factura:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(0, 124)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(125, 13)
        Me.Label6.TabIndex = 105
        Me.Label6.Text = "Período Desde:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(0, 147)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(125, 13)
        Me.Label7.TabIndex = 106
        Me.Label7.Text = "Período Hasta:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(0, 170)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(125, 13)
        Me.Label8.TabIndex = 107
        Me.Label8.Text = "Nro. Días:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(0, 193)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(125, 13)
        Me.Label9.TabIndex = 108
        Me.Label9.Text = "Orden de Pago:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(0, 216)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(125, 13)
        Me.Label10.TabIndex = 109
        Me.Label10.Text = "Fecha Orden de Pago:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(330, 9)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(140, 13)
        Me.Label11.TabIndex = 110
        Me.Label11.Text = "Valor Planilla:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(330, 32)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(140, 13)
        Me.Label12.TabIndex = 111
        Me.Label12.Text = "% IVA:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(330, 55)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(140, 13)
        Me.Label13.TabIndex = 112
        Me.Label13.Text = "Valor IVA:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(330, 78)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(140, 13)
        Me.Label14.TabIndex = 113
        Me.Label14.Text = "Total con IVA:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(330, 101)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(140, 13)
        Me.Label15.TabIndex = 114
        Me.Label15.Text = "Anticipo Devengado:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(330, 124)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(140, 13)
        Me.Label16.TabIndex = 115
        Me.Label16.Text = "Multas:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(330, 147)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(140, 13)
        Me.Label17.TabIndex = 116
        Me.Label17.Text = "Total Planilla:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(330, 170)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(140, 13)
        Me.Label18.TabIndex = 117
        Me.Label18.Text = "Reajuste Anticipo:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(330, 193)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(140, 13)
        Me.Label19.TabIndex = 118
        Me.Label19.Text = "Reajuste Planilla:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(330, 216)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(140, 13)
        Me.Label20.TabIndex = 119
        Me.Label20.Text = "Valor a Pagar:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(600, 9)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(140, 13)
        Me.Label21.TabIndex = 120
        Me.Label21.Text = "IVA Retenido:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(600, 32)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(140, 13)
        Me.Label22.TabIndex = 121
        Me.Label22.Text = "IVA Pagado:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(600, 55)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(140, 13)
        Me.Label23.TabIndex = 122
        Me.Label23.Text = "Amortización:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(600, 78)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(140, 13)
        Me.Label24.TabIndex = 123
        Me.Label24.Text = "% Imp. Renta:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(600, 101)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(140, 13)
        Me.Label25.TabIndex = 124
        Me.Label25.Text = "Imp. Renta:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(600, 124)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(140, 13)
        Me.Label26.TabIndex = 125
        Me.Label26.Text = "Tasa por Servicios:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(600, 147)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(140, 13)
        Me.Label27.TabIndex = 126
        Me.Label27.Text = "Descuentos:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(600, 170)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(140, 13)
        Me.Label28.TabIndex = 127
        Me.Label28.Text = "Valor por Devengar:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Ob_Frm_Ingreso_Planillas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1000, 570)
        Me.Controls.Add(Me.PnlDatos)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.TxtContratista)
        Me.Controls.Add(Me.TxtObrNumero)
        Me.Controls.Add(Me.TxtObrId)
        Me.Controls.Add(Me.LblObra)
        Me.Name = "Ob_Frm_Ingreso_Planillas"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.PnlNavegacion, 0)
        Me.Controls.SetChildIndex(Me.LblEstado, 0)
        Me.Controls.SetChildIndex(Me.PnlControles, 0)
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.LblNroRegistrosABC, 0)
        Me.Controls.SetChildIndex(Me.LblObra, 0)
        Me.Controls.SetChildIndex(Me.TxtObrId, 0)
        Me.Controls.SetChildIndex(Me.TxtObrNumero, 0)
        Me.Controls.SetChildIndex(Me.TxtContratista, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.PnlDatos, 0)
        Me.PnlControles.ResumeLayout(False)
        Me.PnlNavegacion.ResumeLayout(False)
        Me.PnlNroConsedoc.ResumeLayout(False)
        Me.PnlNroConsedoc.PerformLayout()
        Me.CntBuscarPorAbc.ResumeLayout(False)
        Me.CntBuscarPorAbc.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlDatos.ResumeLayout(False)
        Me.PnlDatos.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblObra As System.Windows.Forms.Label
    Friend WithEvents TxtObrId As System.Windows.Forms.TextBox
    Friend WithEvents TxtObrNumero As System.Windows.Forms.TextBox
    Friend WithEvents TxtContratista As System.Windows.Forms.TextBox
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents PnlDatos As System.Windows.Forms.Panel
    Friend WithEvents TxtPln_secuencia As System.Windows.Forms.TextBox
    Friend WithEvents Txtpln_consedoc As System.Windows.Forms.TextBox
    Friend WithEvents Txtpln_tipo_planilla As System.Windows.Forms.TextBox
    Friend WithEvents Txtpln_descripcion As System.Windows.Forms.TextBox
    Friend WithEvents Txtpln_establecimientos As System.Windows.Forms.TextBox
    Friend WithEvents Txtpln_punto_emision As System.Windows.Forms.TextBox
    Friend WithEvents Txtpln_factura As System.Windows.Forms.TextBox
    Friend WithEvents Dttpln_periodo_desde As System.Windows.Forms.DateTimePicker
    Friend WithEvents Dttpln_periodo_hasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents Txtpln_nro_dias As System.Windows.Forms.TextBox
    Friend WithEvents Txtpln_orden_pago As System.Windows.Forms.TextBox
    Friend WithEvents Dttpln_fec_orden_pago As System.Windows.Forms.DateTimePicker
    Friend WithEvents Txtpln_valor_planilla As System.Windows.Forms.TextBox
    Friend WithEvents Txtpln_porcentaje_iva As System.Windows.Forms.TextBox
    Friend WithEvents Txtpln_valor_iva As System.Windows.Forms.TextBox
    Friend WithEvents Txtpln_valor_total_planilla As System.Windows.Forms.TextBox
    Friend WithEvents Txtpln_anticipo_devengado As System.Windows.Forms.TextBox
    Friend WithEvents Txtpln_multas As System.Windows.Forms.TextBox
    Friend WithEvents Txtpln_total_planilla As System.Windows.Forms.TextBox
    Friend WithEvents Txtpln_reajuste_anti As System.Windows.Forms.TextBox
    Friend WithEvents Txtpln_reajuste_planilla As System.Windows.Forms.TextBox
    Friend WithEvents Txtpln_valor_pagar As System.Windows.Forms.TextBox
    Friend WithEvents Txtpln_iva_retenido As System.Windows.Forms.TextBox
    Friend WithEvents Txtpln_iva_pagado As System.Windows.Forms.TextBox
    Friend WithEvents Txtpln_amortizacion As System.Windows.Forms.TextBox
    Friend WithEvents Txtpln_porcentaje_ir As System.Windows.Forms.TextBox
    Friend WithEvents Txtpln_imp_renta As System.Windows.Forms.TextBox
    Friend WithEvents Txtpln_tasa_servicios As System.Windows.Forms.TextBox
    Friend WithEvents Txtpln_descuentos As System.Windows.Forms.TextBox
    Friend WithEvents Txtpln_valor_por_devengar As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
End Class
