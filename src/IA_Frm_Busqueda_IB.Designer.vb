<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IA_Frm_Busqueda_IB
    Inherits PrilaTor.FrmClaseBuscar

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
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.TxtSigTip = New System.Windows.Forms.TextBox()
        Me.TxtAcuTip = New System.Windows.Forms.TextBox()
        Me.TxtSecuencia = New System.Windows.Forms.TextBox()
        Me.TxtRuc = New System.Windows.Forms.TextBox()
        Me.TxtProveedor = New System.Windows.Forms.TextBox()
        Me.TxtObservacion = New System.Windows.Forms.TextBox()
        Me.CmbEstado = New System.Windows.Forms.ComboBox()
        Me.CntBuscaDepartamento = New System.Windows.Forms.Panel()
        Me.BtnBuscaDepartam = New System.Windows.Forms.Button()
        Me.TxtDepartam_nombre = New System.Windows.Forms.TextBox()
        Me.TxtDepartam = New System.Windows.Forms.TextBox()
        Me.TxtCodBodega = New System.Windows.Forms.TextBox()
        Me.Cnt1 = New System.Windows.Forms.Panel()
        Me.OptTipo2 = New System.Windows.Forms.RadioButton()
        Me.OptTipo1 = New System.Windows.Forms.RadioButton()
        Me.OptTipo0 = New System.Windows.Forms.RadioButton()
        Me.ChkSinContabilizar = New System.Windows.Forms.CheckBox()
        Me.ChkImprimirVarios = New System.Windows.Forms.CheckBox()
        Me.ChkQuitarPoner = New System.Windows.Forms.CheckBox()
        Me.ChkVerAnulados = New System.Windows.Forms.CheckBox()
        Me.ChkNoImprime = New System.Windows.Forms.CheckBox()
        Me.CntFechas = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FchHasta = New System.Windows.Forms.DateTimePicker()
        Me.FchDesde = New System.Windows.Forms.DateTimePicker()
        Me.ChkFechas = New System.Windows.Forms.CheckBox()
        Me.ChkBuscaDepartamento = New System.Windows.Forms.CheckBox()
        Me.ChkBuscarAnioAnterior = New System.Windows.Forms.CheckBox()
        Me.TxtTipo = New System.Windows.Forms.TextBox()
        Me.TxtCiudad = New System.Windows.Forms.TextBox()
        Me.CntPorFechas = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.fFechaHasta = New System.Windows.Forms.DateTimePicker()
        Me.fFechaDesde = New System.Windows.Forms.DateTimePicker()
        Me.ChkPorFechas = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CmdImprimir = New System.Windows.Forms.Button()
        Me.Frame3 = New System.Windows.Forms.Panel()
        Me.CntBuscaPor.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CntBuscaDepartamento.SuspendLayout()
        Me.Cnt1.SuspendLayout()
        Me.CntFechas.SuspendLayout()
        Me.CntPorFechas.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(927, 461)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(1008, 23)
        Me.LblTitulo.Text = "BÚSQUEDA DE INGRESO A BODEGA"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Location = New System.Drawing.Point(5, 486)
        Me.CntBuscaPor.Size = New System.Drawing.Size(43, 44)
        Me.CntBuscaPor.Visible = False
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(854, 461)
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(10, 144)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.Size = New System.Drawing.Size(993, 311)
        Me.Grid1.TabIndex = 9
        '
        'TxtSigTip
        '
        Me.TxtSigTip.Enabled = False
        Me.TxtSigTip.Location = New System.Drawing.Point(88, 3)
        Me.TxtSigTip.Name = "TxtSigTip"
        Me.TxtSigTip.Size = New System.Drawing.Size(43, 20)
        Me.TxtSigTip.TabIndex = 10
        '
        'TxtAcuTip
        '
        Me.TxtAcuTip.Location = New System.Drawing.Point(172, 3)
        Me.TxtAcuTip.Name = "TxtAcuTip"
        Me.TxtAcuTip.Size = New System.Drawing.Size(67, 20)
        Me.TxtAcuTip.TabIndex = 11
        '
        'TxtSecuencia
        '
        Me.TxtSecuencia.Location = New System.Drawing.Point(304, 3)
        Me.TxtSecuencia.Name = "TxtSecuencia"
        Me.TxtSecuencia.Size = New System.Drawing.Size(58, 20)
        Me.TxtSecuencia.TabIndex = 12
        Me.TxtSecuencia.Visible = False
        '
        'TxtRuc
        '
        Me.TxtRuc.Location = New System.Drawing.Point(88, 24)
        Me.TxtRuc.Name = "TxtRuc"
        Me.TxtRuc.Size = New System.Drawing.Size(151, 20)
        Me.TxtRuc.TabIndex = 13
        '
        'TxtProveedor
        '
        Me.TxtProveedor.Location = New System.Drawing.Point(88, 45)
        Me.TxtProveedor.Name = "TxtProveedor"
        Me.TxtProveedor.Size = New System.Drawing.Size(274, 20)
        Me.TxtProveedor.TabIndex = 14
        '
        'TxtObservacion
        '
        Me.TxtObservacion.Location = New System.Drawing.Point(88, 67)
        Me.TxtObservacion.Name = "TxtObservacion"
        Me.TxtObservacion.Size = New System.Drawing.Size(274, 20)
        Me.TxtObservacion.TabIndex = 15
        '
        'CmbEstado
        '
        Me.CmbEstado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbEstado.FormattingEnabled = True
        Me.CmbEstado.Location = New System.Drawing.Point(516, 1)
        Me.CmbEstado.Name = "CmbEstado"
        Me.CmbEstado.Size = New System.Drawing.Size(188, 21)
        Me.CmbEstado.TabIndex = 16
        '
        'CntBuscaDepartamento
        '
        Me.CntBuscaDepartamento.Controls.Add(Me.BtnBuscaDepartam)
        Me.CntBuscaDepartamento.Controls.Add(Me.TxtDepartam_nombre)
        Me.CntBuscaDepartamento.Controls.Add(Me.TxtDepartam)
        Me.CntBuscaDepartamento.Controls.Add(Me.TxtCodBodega)
        Me.CntBuscaDepartamento.Enabled = False
        Me.CntBuscaDepartamento.Location = New System.Drawing.Point(463, 47)
        Me.CntBuscaDepartamento.Name = "CntBuscaDepartamento"
        Me.CntBuscaDepartamento.Size = New System.Drawing.Size(385, 24)
        Me.CntBuscaDepartamento.TabIndex = 91
        '
        'BtnBuscaDepartam
        '
        Me.BtnBuscaDepartam.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnBuscaDepartam.Location = New System.Drawing.Point(302, -1)
        Me.BtnBuscaDepartam.Name = "BtnBuscaDepartam"
        Me.BtnBuscaDepartam.Size = New System.Drawing.Size(29, 23)
        Me.BtnBuscaDepartam.TabIndex = 38
        Me.BtnBuscaDepartam.Text = "..."
        Me.BtnBuscaDepartam.UseVisualStyleBackColor = True
        '
        'TxtDepartam_nombre
        '
        Me.TxtDepartam_nombre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDepartam_nombre.Location = New System.Drawing.Point(3, 1)
        Me.TxtDepartam_nombre.Name = "TxtDepartam_nombre"
        Me.TxtDepartam_nombre.ReadOnly = True
        Me.TxtDepartam_nombre.Size = New System.Drawing.Size(296, 20)
        Me.TxtDepartam_nombre.TabIndex = 37
        '
        'TxtDepartam
        '
        Me.TxtDepartam.Enabled = False
        Me.TxtDepartam.Location = New System.Drawing.Point(432, 4)
        Me.TxtDepartam.Name = "TxtDepartam"
        Me.TxtDepartam.Size = New System.Drawing.Size(69, 20)
        Me.TxtDepartam.TabIndex = 39
        Me.TxtDepartam.Visible = False
        '
        'TxtCodBodega
        '
        Me.TxtCodBodega.Location = New System.Drawing.Point(324, 3)
        Me.TxtCodBodega.Name = "TxtCodBodega"
        Me.TxtCodBodega.Size = New System.Drawing.Size(28, 20)
        Me.TxtCodBodega.TabIndex = 40
        Me.TxtCodBodega.Visible = False
        '
        'Cnt1
        '
        Me.Cnt1.Controls.Add(Me.OptTipo2)
        Me.Cnt1.Controls.Add(Me.OptTipo1)
        Me.Cnt1.Controls.Add(Me.OptTipo0)
        Me.Cnt1.Location = New System.Drawing.Point(604, 461)
        Me.Cnt1.Name = "Cnt1"
        Me.Cnt1.Size = New System.Drawing.Size(206, 60)
        Me.Cnt1.TabIndex = 92
        Me.Cnt1.Visible = False
        '
        'OptTipo2
        '
        Me.OptTipo2.AutoSize = True
        Me.OptTipo2.Location = New System.Drawing.Point(8, 41)
        Me.OptTipo2.Name = "OptTipo2"
        Me.OptTipo2.Size = New System.Drawing.Size(90, 17)
        Me.OptTipo2.TabIndex = 2
        Me.OptTipo2.TabStop = True
        Me.OptTipo2.Text = "RadioButton3"
        Me.OptTipo2.UseVisualStyleBackColor = True
        '
        'OptTipo1
        '
        Me.OptTipo1.AutoSize = True
        Me.OptTipo1.Location = New System.Drawing.Point(8, 21)
        Me.OptTipo1.Name = "OptTipo1"
        Me.OptTipo1.Size = New System.Drawing.Size(90, 17)
        Me.OptTipo1.TabIndex = 1
        Me.OptTipo1.TabStop = True
        Me.OptTipo1.Text = "RadioButton2"
        Me.OptTipo1.UseVisualStyleBackColor = True
        '
        'OptTipo0
        '
        Me.OptTipo0.AutoSize = True
        Me.OptTipo0.Location = New System.Drawing.Point(8, 3)
        Me.OptTipo0.Name = "OptTipo0"
        Me.OptTipo0.Size = New System.Drawing.Size(90, 17)
        Me.OptTipo0.TabIndex = 0
        Me.OptTipo0.TabStop = True
        Me.OptTipo0.Text = "RadioButton1"
        Me.OptTipo0.UseVisualStyleBackColor = True
        '
        'ChkSinContabilizar
        '
        Me.ChkSinContabilizar.AutoSize = True
        Me.ChkSinContabilizar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkSinContabilizar.Location = New System.Drawing.Point(5, 461)
        Me.ChkSinContabilizar.Name = "ChkSinContabilizar"
        Me.ChkSinContabilizar.Size = New System.Drawing.Size(147, 17)
        Me.ChkSinContabilizar.TabIndex = 93
        Me.ChkSinContabilizar.Text = "Ver IB Contabilizados"
        Me.ChkSinContabilizar.UseVisualStyleBackColor = True
        Me.ChkSinContabilizar.Visible = False
        '
        'ChkImprimirVarios
        '
        Me.ChkImprimirVarios.AutoSize = True
        Me.ChkImprimirVarios.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkImprimirVarios.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkImprimirVarios.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkImprimirVarios.Location = New System.Drawing.Point(689, 121)
        Me.ChkImprimirVarios.Name = "ChkImprimirVarios"
        Me.ChkImprimirVarios.Size = New System.Drawing.Size(206, 17)
        Me.ChkImprimirVarios.TabIndex = 94
        Me.ChkImprimirVarios.Text = "Seleccionar Varios Documentos"
        Me.ChkImprimirVarios.UseVisualStyleBackColor = True
        Me.ChkImprimirVarios.Visible = False
        '
        'ChkQuitarPoner
        '
        Me.ChkQuitarPoner.AutoSize = True
        Me.ChkQuitarPoner.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkQuitarPoner.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkQuitarPoner.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkQuitarPoner.Location = New System.Drawing.Point(901, 121)
        Me.ChkQuitarPoner.Name = "ChkQuitarPoner"
        Me.ChkQuitarPoner.Size = New System.Drawing.Size(104, 17)
        Me.ChkQuitarPoner.TabIndex = 95
        Me.ChkQuitarPoner.Text = "Marcar Todos"
        Me.ChkQuitarPoner.UseVisualStyleBackColor = True
        Me.ChkQuitarPoner.Visible = False
        '
        'ChkVerAnulados
        '
        Me.ChkVerAnulados.AutoSize = True
        Me.ChkVerAnulados.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkVerAnulados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkVerAnulados.Location = New System.Drawing.Point(874, 4)
        Me.ChkVerAnulados.Name = "ChkVerAnulados"
        Me.ChkVerAnulados.Size = New System.Drawing.Size(117, 17)
        Me.ChkVerAnulados.TabIndex = 96
        Me.ChkVerAnulados.Text = "Ver IB Anulados"
        Me.ChkVerAnulados.UseVisualStyleBackColor = True
        '
        'ChkNoImprime
        '
        Me.ChkNoImprime.AutoSize = True
        Me.ChkNoImprime.Location = New System.Drawing.Point(508, 481)
        Me.ChkNoImprime.Name = "ChkNoImprime"
        Me.ChkNoImprime.Size = New System.Drawing.Size(95, 17)
        Me.ChkNoImprime.TabIndex = 97
        Me.ChkNoImprime.Text = "ChkNoImprime"
        Me.ChkNoImprime.UseVisualStyleBackColor = True
        Me.ChkNoImprime.Visible = False
        '
        'CntFechas
        '
        Me.CntFechas.Controls.Add(Me.Button1)
        Me.CntFechas.Controls.Add(Me.Label2)
        Me.CntFechas.Controls.Add(Me.Label1)
        Me.CntFechas.Controls.Add(Me.FchHasta)
        Me.CntFechas.Controls.Add(Me.FchDesde)
        Me.CntFechas.Enabled = False
        Me.CntFechas.Location = New System.Drawing.Point(463, 24)
        Me.CntFechas.Name = "CntFechas"
        Me.CntFechas.Size = New System.Drawing.Size(385, 22)
        Me.CntFechas.TabIndex = 98
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(303, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(61, 22)
        Me.Button1.TabIndex = 39
        Me.Button1.Text = "Aceptar"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(156, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Hasta:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Desde:"
        '
        'FchHasta
        '
        Me.FchHasta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FchHasta.CustomFormat = "yyyy-MM-dd"
        Me.FchHasta.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.FchHasta.Location = New System.Drawing.Point(204, 2)
        Me.FchHasta.Name = "FchHasta"
        Me.FchHasta.Size = New System.Drawing.Size(95, 20)
        Me.FchHasta.TabIndex = 19
        '
        'FchDesde
        '
        Me.FchDesde.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FchDesde.CustomFormat = "yyyy-MM-dd"
        Me.FchDesde.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.FchDesde.Location = New System.Drawing.Point(54, 1)
        Me.FchDesde.Name = "FchDesde"
        Me.FchDesde.Size = New System.Drawing.Size(95, 20)
        Me.FchDesde.TabIndex = 18
        '
        'ChkFechas
        '
        Me.ChkFechas.AutoSize = True
        Me.ChkFechas.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkFechas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkFechas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkFechas.Location = New System.Drawing.Point(393, 28)
        Me.ChkFechas.Name = "ChkFechas"
        Me.ChkFechas.Size = New System.Drawing.Size(67, 17)
        Me.ChkFechas.TabIndex = 99
        Me.ChkFechas.Text = "Fechas"
        Me.ChkFechas.UseVisualStyleBackColor = True
        '
        'ChkBuscaDepartamento
        '
        Me.ChkBuscaDepartamento.AutoSize = True
        Me.ChkBuscaDepartamento.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkBuscaDepartamento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkBuscaDepartamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBuscaDepartamento.Location = New System.Drawing.Point(365, 51)
        Me.ChkBuscaDepartamento.Name = "ChkBuscaDepartamento"
        Me.ChkBuscaDepartamento.Size = New System.Drawing.Size(95, 17)
        Me.ChkBuscaDepartamento.TabIndex = 100
        Me.ChkBuscaDepartamento.Text = "Bodega Ing."
        Me.ChkBuscaDepartamento.UseVisualStyleBackColor = True
        '
        'ChkBuscarAnioAnterior
        '
        Me.ChkBuscarAnioAnterior.AutoSize = True
        Me.ChkBuscarAnioAnterior.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBuscarAnioAnterior.Location = New System.Drawing.Point(710, 4)
        Me.ChkBuscarAnioAnterior.Name = "ChkBuscarAnioAnterior"
        Me.ChkBuscarAnioAnterior.Size = New System.Drawing.Size(96, 17)
        Me.ChkBuscarAnioAnterior.TabIndex = 101
        Me.ChkBuscarAnioAnterior.Text = "Año Anterior"
        Me.ChkBuscarAnioAnterior.UseVisualStyleBackColor = True
        Me.ChkBuscarAnioAnterior.Visible = False
        '
        'TxtTipo
        '
        Me.TxtTipo.Location = New System.Drawing.Point(487, 483)
        Me.TxtTipo.Name = "TxtTipo"
        Me.TxtTipo.Size = New System.Drawing.Size(21, 20)
        Me.TxtTipo.TabIndex = 102
        Me.TxtTipo.Text = "IN"
        Me.TxtTipo.Visible = False
        '
        'TxtCiudad
        '
        Me.TxtCiudad.Location = New System.Drawing.Point(487, 504)
        Me.TxtCiudad.Name = "TxtCiudad"
        Me.TxtCiudad.Size = New System.Drawing.Size(72, 20)
        Me.TxtCiudad.TabIndex = 103
        Me.TxtCiudad.Visible = False
        '
        'CntPorFechas
        '
        Me.CntPorFechas.Controls.Add(Me.Label3)
        Me.CntPorFechas.Controls.Add(Me.Label4)
        Me.CntPorFechas.Controls.Add(Me.fFechaHasta)
        Me.CntPorFechas.Controls.Add(Me.fFechaDesde)
        Me.CntPorFechas.Location = New System.Drawing.Point(162, 508)
        Me.CntPorFechas.Name = "CntPorFechas"
        Me.CntPorFechas.Size = New System.Drawing.Size(302, 22)
        Me.CntPorFechas.TabIndex = 104
        Me.CntPorFechas.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(156, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Hasta:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 4)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 13)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "Desde:"
        '
        'fFechaHasta
        '
        Me.fFechaHasta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.fFechaHasta.CustomFormat = "yyyy-MM-dd"
        Me.fFechaHasta.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.fFechaHasta.Location = New System.Drawing.Point(204, 2)
        Me.fFechaHasta.Name = "fFechaHasta"
        Me.fFechaHasta.Size = New System.Drawing.Size(95, 20)
        Me.fFechaHasta.TabIndex = 19
        '
        'fFechaDesde
        '
        Me.fFechaDesde.Cursor = System.Windows.Forms.Cursors.Hand
        Me.fFechaDesde.CustomFormat = "yyyy-MM-dd"
        Me.fFechaDesde.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.fFechaDesde.Location = New System.Drawing.Point(54, 1)
        Me.fFechaDesde.Name = "fFechaDesde"
        Me.fFechaDesde.Size = New System.Drawing.Size(95, 20)
        Me.fFechaDesde.TabIndex = 18
        '
        'ChkPorFechas
        '
        Me.ChkPorFechas.AutoSize = True
        Me.ChkPorFechas.Location = New System.Drawing.Point(75, 513)
        Me.ChkPorFechas.Name = "ChkPorFechas"
        Me.ChkPorFechas.Size = New System.Drawing.Size(81, 17)
        Me.ChkPorFechas.TabIndex = 105
        Me.ChkPorFechas.Text = "CheckBox1"
        Me.ChkPorFechas.UseVisualStyleBackColor = True
        Me.ChkPorFechas.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(49, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(36, 13)
        Me.Label5.TabIndex = 106
        Me.Label5.Text = "Tipo:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(48, 29)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(37, 13)
        Me.Label6.TabIndex = 107
        Me.Label6.Text = "RUC:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(16, 51)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(69, 13)
        Me.Label7.TabIndex = 108
        Me.Label7.Text = "Proveedor:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(3, 72)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(82, 13)
        Me.Label8.TabIndex = 109
        Me.Label8.Text = "Observación:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(134, 6)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 13)
        Me.Label9.TabIndex = 110
        Me.Label9.Text = "Nro.:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(245, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(58, 13)
        Me.Label10.TabIndex = 111
        Me.Label10.Text = "Secuen.:"
        Me.Label10.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(460, 4)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(50, 13)
        Me.Label11.TabIndex = 112
        Me.Label11.Text = "Estado:"
        '
        'CmdImprimir
        '
        Me.CmdImprimir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdImprimir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdImprimir.Image = My.Resources.Resources.btn_imprimir
        Me.CmdImprimir.Location = New System.Drawing.Point(854, 462)
        Me.CmdImprimir.Name = "CmdImprimir"
        Me.CmdImprimir.Size = New System.Drawing.Size(71, 57)
        Me.CmdImprimir.TabIndex = 113
        Me.CmdImprimir.Text = "Imprimir"
        Me.CmdImprimir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdImprimir.UseVisualStyleBackColor = True
        Me.CmdImprimir.Visible = False
        '
        'Frame3
        '
        Me.Frame3.Controls.Add(Me.TxtSigTip)
        Me.Frame3.Controls.Add(Me.TxtAcuTip)
        Me.Frame3.Controls.Add(Me.Label11)
        Me.Frame3.Controls.Add(Me.TxtSecuencia)
        Me.Frame3.Controls.Add(Me.Label10)
        Me.Frame3.Controls.Add(Me.TxtRuc)
        Me.Frame3.Controls.Add(Me.Label9)
        Me.Frame3.Controls.Add(Me.TxtProveedor)
        Me.Frame3.Controls.Add(Me.Label8)
        Me.Frame3.Controls.Add(Me.TxtObservacion)
        Me.Frame3.Controls.Add(Me.Label7)
        Me.Frame3.Controls.Add(Me.CmbEstado)
        Me.Frame3.Controls.Add(Me.Label6)
        Me.Frame3.Controls.Add(Me.ChkVerAnulados)
        Me.Frame3.Controls.Add(Me.Label5)
        Me.Frame3.Controls.Add(Me.CntFechas)
        Me.Frame3.Controls.Add(Me.ChkFechas)
        Me.Frame3.Controls.Add(Me.ChkBuscaDepartamento)
        Me.Frame3.Controls.Add(Me.CntBuscaDepartamento)
        Me.Frame3.Controls.Add(Me.ChkBuscarAnioAnterior)
        Me.Frame3.Location = New System.Drawing.Point(12, 25)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(993, 90)
        Me.Frame3.TabIndex = 114
        '
        'IA_Frm_Busqueda_IB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1010, 533)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.ChkPorFechas)
        Me.Controls.Add(Me.CntPorFechas)
        Me.Controls.Add(Me.TxtCiudad)
        Me.Controls.Add(Me.TxtTipo)
        Me.Controls.Add(Me.ChkNoImprime)
        Me.Controls.Add(Me.ChkQuitarPoner)
        Me.Controls.Add(Me.ChkImprimirVarios)
        Me.Controls.Add(Me.ChkSinContabilizar)
        Me.Controls.Add(Me.Cnt1)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.CmdImprimir)
        Me.Name = "IA_Frm_Busqueda_IB"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.CmdImprimir, 0)
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.Cnt1, 0)
        Me.Controls.SetChildIndex(Me.ChkSinContabilizar, 0)
        Me.Controls.SetChildIndex(Me.ChkImprimirVarios, 0)
        Me.Controls.SetChildIndex(Me.ChkQuitarPoner, 0)
        Me.Controls.SetChildIndex(Me.ChkNoImprime, 0)
        Me.Controls.SetChildIndex(Me.TxtTipo, 0)
        Me.Controls.SetChildIndex(Me.TxtCiudad, 0)
        Me.Controls.SetChildIndex(Me.CntPorFechas, 0)
        Me.Controls.SetChildIndex(Me.ChkPorFechas, 0)
        Me.Controls.SetChildIndex(Me.Frame3, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CntBuscaDepartamento.ResumeLayout(False)
        Me.CntBuscaDepartamento.PerformLayout()
        Me.Cnt1.ResumeLayout(False)
        Me.Cnt1.PerformLayout()
        Me.CntFechas.ResumeLayout(False)
        Me.CntFechas.PerformLayout()
        Me.CntPorFechas.ResumeLayout(False)
        Me.CntPorFechas.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents TxtSigTip As System.Windows.Forms.TextBox
    Friend WithEvents TxtAcuTip As System.Windows.Forms.TextBox
    Friend WithEvents TxtSecuencia As System.Windows.Forms.TextBox
    Friend WithEvents TxtRuc As System.Windows.Forms.TextBox
    Friend WithEvents TxtProveedor As System.Windows.Forms.TextBox
    Friend WithEvents TxtObservacion As System.Windows.Forms.TextBox
    Friend WithEvents CmbEstado As System.Windows.Forms.ComboBox
    Friend WithEvents CntBuscaDepartamento As System.Windows.Forms.Panel
    Friend WithEvents BtnBuscaDepartam As System.Windows.Forms.Button
    Friend WithEvents TxtDepartam_nombre As System.Windows.Forms.TextBox
    Friend WithEvents TxtDepartam As System.Windows.Forms.TextBox
    Friend WithEvents Cnt1 As System.Windows.Forms.Panel
    Friend WithEvents OptTipo2 As System.Windows.Forms.RadioButton
    Friend WithEvents OptTipo1 As System.Windows.Forms.RadioButton
    Friend WithEvents OptTipo0 As System.Windows.Forms.RadioButton
    Friend WithEvents ChkSinContabilizar As System.Windows.Forms.CheckBox
    Friend WithEvents ChkImprimirVarios As System.Windows.Forms.CheckBox
    Friend WithEvents ChkQuitarPoner As System.Windows.Forms.CheckBox
    Friend WithEvents ChkVerAnulados As System.Windows.Forms.CheckBox
    Friend WithEvents ChkNoImprime As System.Windows.Forms.CheckBox
    Friend WithEvents CntFechas As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents FchHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents FchDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents ChkFechas As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBuscaDepartamento As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBuscarAnioAnterior As System.Windows.Forms.CheckBox
    Friend WithEvents TxtTipo As System.Windows.Forms.TextBox
    Friend WithEvents TxtCiudad As System.Windows.Forms.TextBox
    Friend WithEvents TxtCodBodega As System.Windows.Forms.TextBox
    Friend WithEvents CntPorFechas As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents fFechaHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents fFechaDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents ChkPorFechas As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents CmdImprimir As System.Windows.Forms.Button
    Friend WithEvents Frame3 As System.Windows.Forms.Panel
End Class
