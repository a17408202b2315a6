<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IA_Frm_Ingreso_Bodega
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
        Me.PnlCabecera = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtAcuTip = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DttFecAsi = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CmbTipoDoc = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtCodCli02 = New System.Windows.Forms.TextBox()
        Me.BtnBuscarCiu = New System.Windows.Forms.Button()
        Me.TxtProveedor = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtSerie1 = New System.Windows.Forms.TextBox()
        Me.TxtSerie2 = New System.Windows.Forms.TextBox()
        Me.TxtFactura = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtBodRec02 = New System.Windows.Forms.TextBox()
        Me.BtnBuscaBodega = New System.Windows.Forms.Button()
        Me.TxtBodega_nombre = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtObserva = New System.Windows.Forms.TextBox()
        Me.PnlDetalle = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtCuenta = New System.Windows.Forms.TextBox()
        Me.BtnBuscarItem = New System.Windows.Forms.Button()
        Me.TxtNomCue = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtCantidad = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtCosto = New System.Windows.Forms.TextBox()
        Me.BtnAgregar = New System.Windows.Forms.Button()
        Me.BtnQuitar = New System.Windows.Forms.Button()
        Me.TxtSecDet = New System.Windows.Forms.TextBox()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.BtnCaducidad = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtTotal = New System.Windows.Forms.TextBox()
        Me.TxtSigTip = New System.Windows.Forms.TextBox()
        Me.PnlControles.SuspendLayout()
        Me.PnlNavegacion.SuspendLayout()
        Me.PnlCabecera.SuspendLayout()
        Me.PnlDetalle.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(917, 470)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 4)
        Me.LblTitulo.Size = New System.Drawing.Size(1000, 23)
        Me.LblTitulo.Text = "INGRESO A BODEGA"
        '
        'LblEstado
        '
        Me.LblEstado.Location = New System.Drawing.Point(788, 8)
        Me.LblEstado.Size = New System.Drawing.Size(200, 23)
        Me.LblEstado.Text = ""
        Me.LblEstado.Visible = True
        '
        'CmdImprimir
        '
        Me.CmdImprimir.Visible = False
        '
        'CmdEliminar
        '
        Me.CmdEliminar.Visible = False
        '
        'CmdAprobar
        '
        Me.CmdAprobar.Visible = False
        '
        'CmdDesaprobar
        '
        Me.CmdDesaprobar.Visible = False
        '
        'PnlControles
        '
        Me.PnlControles.Location = New System.Drawing.Point(12, 470)
        '
        'PnlNavegacion
        '
        Me.PnlNavegacion.Visible = False
        '
        'PnlCabecera
        '
        Me.PnlCabecera.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PnlCabecera.Controls.Add(Me.TxtObserva)
        Me.PnlCabecera.Controls.Add(Me.Label7)
        Me.PnlCabecera.Controls.Add(Me.TxtBodega_nombre)
        Me.PnlCabecera.Controls.Add(Me.BtnBuscaBodega)
        Me.PnlCabecera.Controls.Add(Me.TxtBodRec02)
        Me.PnlCabecera.Controls.Add(Me.Label6)
        Me.PnlCabecera.Controls.Add(Me.TxtFactura)
        Me.PnlCabecera.Controls.Add(Me.TxtSerie2)
        Me.PnlCabecera.Controls.Add(Me.TxtSerie1)
        Me.PnlCabecera.Controls.Add(Me.Label5)
        Me.PnlCabecera.Controls.Add(Me.TxtProveedor)
        Me.PnlCabecera.Controls.Add(Me.BtnBuscarCiu)
        Me.PnlCabecera.Controls.Add(Me.TxtCodCli02)
        Me.PnlCabecera.Controls.Add(Me.Label4)
        Me.PnlCabecera.Controls.Add(Me.CmbTipoDoc)
        Me.PnlCabecera.Controls.Add(Me.Label3)
        Me.PnlCabecera.Controls.Add(Me.DttFecAsi)
        Me.PnlCabecera.Controls.Add(Me.Label2)
        Me.PnlCabecera.Controls.Add(Me.TxtAcuTip)
        Me.PnlCabecera.Controls.Add(Me.Label1)
        Me.PnlCabecera.Enabled = False
        Me.PnlCabecera.Location = New System.Drawing.Point(12, 34)
        Me.PnlCabecera.Name = "PnlCabecera"
        Me.PnlCabecera.Size = New System.Drawing.Size(976, 150)
        Me.PnlCabecera.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Nro. Ingreso:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtAcuTip
        '
        Me.TxtAcuTip.Location = New System.Drawing.Point(109, 8)
        Me.TxtAcuTip.Name = "TxtAcuTip"
        Me.TxtAcuTip.ReadOnly = True
        Me.TxtAcuTip.Size = New System.Drawing.Size(80, 20)
        Me.TxtAcuTip.TabIndex = 1
        Me.TxtAcuTip.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(195, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Fecha:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DttFecAsi
        '
        Me.DttFecAsi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DttFecAsi.CustomFormat = "yyyy-MM-dd"
        Me.DttFecAsi.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DttFecAsi.Location = New System.Drawing.Point(251, 8)
        Me.DttFecAsi.Name = "DttFecAsi"
        Me.DttFecAsi.Size = New System.Drawing.Size(100, 20)
        Me.DttFecAsi.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(360, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(118, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Tipo Documento:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbTipoDoc
        '
        Me.CmbTipoDoc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmbTipoDoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTipoDoc.FormattingEnabled = True
        Me.CmbTipoDoc.Location = New System.Drawing.Point(484, 7)
        Me.CmbTipoDoc.Name = "CmbTipoDoc"
        Me.CmbTipoDoc.Size = New System.Drawing.Size(300, 21)
        Me.CmbTipoDoc.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 39)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Proveedor:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtCodCli02
        '
        Me.TxtCodCli02.Location = New System.Drawing.Point(109, 36)
        Me.TxtCodCli02.Name = "TxtCodCli02"
        Me.TxtCodCli02.ReadOnly = True
        Me.TxtCodCli02.Size = New System.Drawing.Size(110, 20)
        Me.TxtCodCli02.TabIndex = 7
        '
        'BtnBuscarCiu
        '
        Me.BtnBuscarCiu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnBuscarCiu.Image = Global.PrilaTor.My.Resources.Resources.CmdBuscaCiu
        Me.BtnBuscarCiu.Location = New System.Drawing.Point(223, 35)
        Me.BtnBuscarCiu.Name = "BtnBuscarCiu"
        Me.BtnBuscarCiu.Size = New System.Drawing.Size(25, 23)
        Me.BtnBuscarCiu.TabIndex = 8
        Me.BtnBuscarCiu.UseVisualStyleBackColor = True
        '
        'TxtProveedor
        '
        Me.TxtProveedor.Location = New System.Drawing.Point(252, 36)
        Me.TxtProveedor.Name = "TxtProveedor"
        Me.TxtProveedor.ReadOnly = True
        Me.TxtProveedor.Size = New System.Drawing.Size(532, 20)
        Me.TxtProveedor.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(3, 67)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Factura:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtSerie1
        '
        Me.TxtSerie1.Location = New System.Drawing.Point(109, 64)
        Me.TxtSerie1.MaxLength = 3
        Me.TxtSerie1.Name = "TxtSerie1"
        Me.TxtSerie1.Size = New System.Drawing.Size(40, 20)
        Me.TxtSerie1.TabIndex = 11
        '
        'TxtSerie2
        '
        Me.TxtSerie2.Location = New System.Drawing.Point(153, 64)
        Me.TxtSerie2.MaxLength = 3
        Me.TxtSerie2.Name = "TxtSerie2"
        Me.TxtSerie2.Size = New System.Drawing.Size(40, 20)
        Me.TxtSerie2.TabIndex = 12
        '
        'TxtFactura
        '
        Me.TxtFactura.Location = New System.Drawing.Point(197, 64)
        Me.TxtFactura.MaxLength = 20
        Me.TxtFactura.Name = "TxtFactura"
        Me.TxtFactura.Size = New System.Drawing.Size(120, 20)
        Me.TxtFactura.TabIndex = 13
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(330, 67)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Bodega:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtBodRec02
        '
        Me.TxtBodRec02.Location = New System.Drawing.Point(400, 64)
        Me.TxtBodRec02.Name = "TxtBodRec02"
        Me.TxtBodRec02.ReadOnly = True
        Me.TxtBodRec02.Size = New System.Drawing.Size(50, 20)
        Me.TxtBodRec02.TabIndex = 15
        '
        'BtnBuscaBodega
        '
        Me.BtnBuscaBodega.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnBuscaBodega.Image = Global.PrilaTor.My.Resources.Resources.view
        Me.BtnBuscaBodega.Location = New System.Drawing.Point(454, 63)
        Me.BtnBuscaBodega.Name = "BtnBuscaBodega"
        Me.BtnBuscaBodega.Size = New System.Drawing.Size(25, 23)
        Me.BtnBuscaBodega.TabIndex = 16
        Me.BtnBuscaBodega.UseVisualStyleBackColor = True
        '
        'TxtBodega_nombre
        '
        Me.TxtBodega_nombre.Location = New System.Drawing.Point(484, 64)
        Me.TxtBodega_nombre.Name = "TxtBodega_nombre"
        Me.TxtBodega_nombre.ReadOnly = True
        Me.TxtBodega_nombre.Size = New System.Drawing.Size(300, 20)
        Me.TxtBodega_nombre.TabIndex = 17
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 95)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 13)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "Observación:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtObserva
        '
        Me.TxtObserva.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtObserva.Location = New System.Drawing.Point(109, 92)
        Me.TxtObserva.MaxLength = 500
        Me.TxtObserva.Multiline = True
        Me.TxtObserva.Name = "TxtObserva"
        Me.TxtObserva.Size = New System.Drawing.Size(856, 48)
        Me.TxtObserva.TabIndex = 19
        '
        'PnlDetalle
        '
        Me.PnlDetalle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PnlDetalle.Controls.Add(Me.TxtSecDet)
        Me.PnlDetalle.Controls.Add(Me.BtnQuitar)
        Me.PnlDetalle.Controls.Add(Me.BtnAgregar)
        Me.PnlDetalle.Controls.Add(Me.TxtCosto)
        Me.PnlDetalle.Controls.Add(Me.Label10)
        Me.PnlDetalle.Controls.Add(Me.TxtCantidad)
        Me.PnlDetalle.Controls.Add(Me.Label9)
        Me.PnlDetalle.Controls.Add(Me.TxtNomCue)
        Me.PnlDetalle.Controls.Add(Me.BtnBuscarItem)
        Me.PnlDetalle.Controls.Add(Me.TxtCuenta)
        Me.PnlDetalle.Controls.Add(Me.Label8)
        Me.PnlDetalle.Enabled = False
        Me.PnlDetalle.Location = New System.Drawing.Point(12, 190)
        Me.PnlDetalle.Name = "PnlDetalle"
        Me.PnlDetalle.Size = New System.Drawing.Size(976, 36)
        Me.PnlDetalle.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(3, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Item:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtCuenta
        '
        Me.TxtCuenta.Location = New System.Drawing.Point(47, 7)
        Me.TxtCuenta.Name = "TxtCuenta"
        Me.TxtCuenta.ReadOnly = True
        Me.TxtCuenta.Size = New System.Drawing.Size(150, 20)
        Me.TxtCuenta.TabIndex = 1
        '
        'BtnBuscarItem
        '
        Me.BtnBuscarItem.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnBuscarItem.Image = Global.PrilaTor.My.Resources.Resources.view
        Me.BtnBuscarItem.Location = New System.Drawing.Point(201, 6)
        Me.BtnBuscarItem.Name = "BtnBuscarItem"
        Me.BtnBuscarItem.Size = New System.Drawing.Size(25, 23)
        Me.BtnBuscarItem.TabIndex = 2
        Me.BtnBuscarItem.UseVisualStyleBackColor = True
        '
        'TxtNomCue
        '
        Me.TxtNomCue.Location = New System.Drawing.Point(230, 7)
        Me.TxtNomCue.Name = "TxtNomCue"
        Me.TxtNomCue.ReadOnly = True
        Me.TxtNomCue.Size = New System.Drawing.Size(330, 20)
        Me.TxtNomCue.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(562, 10)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 13)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Cantidad:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtCantidad
        '
        Me.TxtCantidad.Location = New System.Drawing.Point(630, 7)
        Me.TxtCantidad.Name = "TxtCantidad"
        Me.TxtCantidad.Size = New System.Drawing.Size(70, 20)
        Me.TxtCantidad.TabIndex = 5
        Me.TxtCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(702, 10)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(44, 13)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "Costo:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtCosto
        '
        Me.TxtCosto.Location = New System.Drawing.Point(750, 7)
        Me.TxtCosto.Name = "TxtCosto"
        Me.TxtCosto.Size = New System.Drawing.Size(70, 20)
        Me.TxtCosto.TabIndex = 7
        Me.TxtCosto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BtnAgregar
        '
        Me.BtnAgregar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAgregar.Location = New System.Drawing.Point(826, 5)
        Me.BtnAgregar.Name = "BtnAgregar"
        Me.BtnAgregar.Size = New System.Drawing.Size(70, 23)
        Me.BtnAgregar.TabIndex = 8
        Me.BtnAgregar.Text = "Agregar"
        Me.BtnAgregar.UseVisualStyleBackColor = True
        '
        'BtnQuitar
        '
        Me.BtnQuitar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnQuitar.Location = New System.Drawing.Point(898, 5)
        Me.BtnQuitar.Name = "BtnQuitar"
        Me.BtnQuitar.Size = New System.Drawing.Size(70, 23)
        Me.BtnQuitar.TabIndex = 9
        Me.BtnQuitar.Text = "Quitar"
        Me.BtnQuitar.UseVisualStyleBackColor = True
        '
        'TxtSecDet
        '
        Me.TxtSecDet.Location = New System.Drawing.Point(600, 7)
        Me.TxtSecDet.Name = "TxtSecDet"
        Me.TxtSecDet.Size = New System.Drawing.Size(20, 20)
        Me.TxtSecDet.TabIndex = 10
        Me.TxtSecDet.Text = "0"
        Me.TxtSecDet.Visible = False
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Grid1.Location = New System.Drawing.Point(12, 230)
        Me.Grid1.MultiSelect = False
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid1.Size = New System.Drawing.Size(976, 200)
        Me.Grid1.TabIndex = 7
        '
        'BtnCaducidad
        '
        Me.BtnCaducidad.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCaducidad.Enabled = False
        Me.BtnCaducidad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCaducidad.Location = New System.Drawing.Point(12, 436)
        Me.BtnCaducidad.Name = "BtnCaducidad"
        Me.BtnCaducidad.Size = New System.Drawing.Size(130, 23)
        Me.BtnCaducidad.TabIndex = 8
        Me.BtnCaducidad.Text = "Caducidad del Item"
        Me.BtnCaducidad.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(798, 440)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 13)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "TOTAL:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtTotal
        '
        Me.TxtTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotal.Location = New System.Drawing.Point(868, 437)
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.ReadOnly = True
        Me.TxtTotal.Size = New System.Drawing.Size(120, 20)
        Me.TxtTotal.TabIndex = 10
        Me.TxtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtSigTip
        '
        Me.TxtSigTip.Location = New System.Drawing.Point(760, 8)
        Me.TxtSigTip.Name = "TxtSigTip"
        Me.TxtSigTip.Size = New System.Drawing.Size(30, 20)
        Me.TxtSigTip.TabIndex = 11
        Me.TxtSigTip.Text = "IB"
        Me.TxtSigTip.Visible = False
        '
        'IA_Frm_Ingreso_Bodega
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1000, 540)
        Me.Controls.Add(Me.TxtSigTip)
        Me.Controls.Add(Me.TxtTotal)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.BtnCaducidad)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.PnlDetalle)
        Me.Controls.Add(Me.PnlCabecera)
        Me.Name = "IA_Frm_Ingreso_Bodega"
        Me.Text = "Ingreso a Bodega"
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.LblEstado, 0)
        Me.Controls.SetChildIndex(Me.PnlControles, 0)
        Me.Controls.SetChildIndex(Me.PnlNavegacion, 0)
        Me.Controls.SetChildIndex(Me.PnlCabecera, 0)
        Me.Controls.SetChildIndex(Me.PnlDetalle, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.BtnCaducidad, 0)
        Me.Controls.SetChildIndex(Me.Label11, 0)
        Me.Controls.SetChildIndex(Me.TxtTotal, 0)
        Me.Controls.SetChildIndex(Me.TxtSigTip, 0)
        Me.PnlControles.ResumeLayout(False)
        Me.PnlNavegacion.ResumeLayout(False)
        Me.PnlCabecera.ResumeLayout(False)
        Me.PnlCabecera.PerformLayout()
        Me.PnlDetalle.ResumeLayout(False)
        Me.PnlDetalle.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PnlCabecera As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtAcuTip As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DttFecAsi As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CmbTipoDoc As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtCodCli02 As System.Windows.Forms.TextBox
    Friend WithEvents BtnBuscarCiu As System.Windows.Forms.Button
    Friend WithEvents TxtProveedor As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtSerie1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtSerie2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtFactura As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtBodRec02 As System.Windows.Forms.TextBox
    Friend WithEvents BtnBuscaBodega As System.Windows.Forms.Button
    Friend WithEvents TxtBodega_nombre As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtObserva As System.Windows.Forms.TextBox
    Friend WithEvents PnlDetalle As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtCuenta As System.Windows.Forms.TextBox
    Friend WithEvents BtnBuscarItem As System.Windows.Forms.Button
    Friend WithEvents TxtNomCue As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtCantidad As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtCosto As System.Windows.Forms.TextBox
    Friend WithEvents BtnAgregar As System.Windows.Forms.Button
    Friend WithEvents BtnQuitar As System.Windows.Forms.Button
    Friend WithEvents TxtSecDet As System.Windows.Forms.TextBox
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents BtnCaducidad As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtTotal As System.Windows.Forms.TextBox
    Friend WithEvents TxtSigTip As System.Windows.Forms.TextBox
End Class
