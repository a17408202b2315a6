<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Gr_Frm_Consulta_Garantias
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.RbtEstado4 = New System.Windows.Forms.RadioButton()
        Me.RbtEstado3 = New System.Windows.Forms.RadioButton()
        Me.RbtEstado2 = New System.Windows.Forms.RadioButton()
        Me.RbtEstado1 = New System.Windows.Forms.RadioButton()
        Me.BtnCambiaVal = New System.Windows.Forms.Button()
        Me.ChkPorFechas = New System.Windows.Forms.CheckBox()
        Me.PnlPorFechas = New System.Windows.Forms.Panel()
        Me.RbtPorfechas4 = New System.Windows.Forms.RadioButton()
        Me.RbtPorfechas3 = New System.Windows.Forms.RadioButton()
        Me.RbtPorfechas2 = New System.Windows.Forms.RadioButton()
        Me.RbtPorfechas1 = New System.Windows.Forms.RadioButton()
        Me.PnlFiltrarFechas = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DttHasta = New System.Windows.Forms.DateTimePicker()
        Me.DttDesde = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.BtnFiltrarEmisor = New System.Windows.Forms.Button()
        Me.TxtFiltrarNomEmisor = New System.Windows.Forms.TextBox()
        Me.CmbFiltrarClase = New System.Windows.Forms.ComboBox()
        Me.CmbFiltrarTipo = New System.Windows.Forms.ComboBox()
        Me.ChkFiltrarEmisor = New System.Windows.Forms.CheckBox()
        Me.ChkFiltrarClase = New System.Windows.Forms.CheckBox()
        Me.ChkFiltrarTipo = New System.Windows.Forms.CheckBox()
        Me.TxtFiltrarEmisor = New System.Windows.Forms.TextBox()
        Me.BtnImprimir = New System.Windows.Forms.Button()
        Me.TxtTotalValor = New System.Windows.Forms.TextBox()
        Me.TxtTotalAnticipo = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BtnVerDatos = New System.Windows.Forms.Button()
        Me.BtnIngDatos = New System.Windows.Forms.Button()
        Me.BtnCorreoElectronico = New System.Windows.Forms.Button()
        Me.CntBuscaPor.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.PnlPorFechas.SuspendLayout()
        Me.PnlFiltrarFechas.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(1087, 484)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(10, 4)
        Me.LblTitulo.Size = New System.Drawing.Size(1153, 23)
        Me.LblTitulo.Text = "CONSULTA DE GARANTIAS"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Location = New System.Drawing.Point(9, 413)
        Me.CntBuscaPor.Size = New System.Drawing.Size(474, 39)
        '
        'TxtBuscaPor
        '
        Me.TxtBuscaPor.Location = New System.Drawing.Point(70, 14)
        Me.TxtBuscaPor.Size = New System.Drawing.Size(303, 20)
        '
        'LblBuscaPor
        '
        Me.LblBuscaPor.Location = New System.Drawing.Point(4, 20)
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(1153, 485)
        Me.CmdAceptar.Visible = False
        '
        'LblNroRegistros
        '
        Me.LblNroRegistros.Location = New System.Drawing.Point(3, -1)
        '
        'ChkLimite50
        '
        Me.ChkLimite50.Location = New System.Drawing.Point(379, 16)
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(12, 55)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.Size = New System.Drawing.Size(1146, 357)
        Me.Grid1.TabIndex = 6
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.RbtEstado4)
        Me.Panel1.Controls.Add(Me.RbtEstado3)
        Me.Panel1.Controls.Add(Me.RbtEstado2)
        Me.Panel1.Controls.Add(Me.RbtEstado1)
        Me.Panel1.Location = New System.Drawing.Point(439, 462)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(111, 81)
        Me.Panel1.TabIndex = 7
        '
        'RbtEstado4
        '
        Me.RbtEstado4.BackColor = System.Drawing.Color.LightGreen
        Me.RbtEstado4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RbtEstado4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbtEstado4.Location = New System.Drawing.Point(7, 56)
        Me.RbtEstado4.Name = "RbtEstado4"
        Me.RbtEstado4.Size = New System.Drawing.Size(97, 17)
        Me.RbtEstado4.TabIndex = 3
        Me.RbtEstado4.Text = "Renovadas"
        Me.RbtEstado4.UseVisualStyleBackColor = False
        '
        'RbtEstado3
        '
        Me.RbtEstado3.BackColor = System.Drawing.Color.IndianRed
        Me.RbtEstado3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RbtEstado3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbtEstado3.Location = New System.Drawing.Point(7, 39)
        Me.RbtEstado3.Name = "RbtEstado3"
        Me.RbtEstado3.Size = New System.Drawing.Size(97, 17)
        Me.RbtEstado3.TabIndex = 2
        Me.RbtEstado3.Text = "Devueltas"
        Me.RbtEstado3.UseVisualStyleBackColor = False
        '
        'RbtEstado2
        '
        Me.RbtEstado2.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.RbtEstado2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RbtEstado2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbtEstado2.Location = New System.Drawing.Point(7, 21)
        Me.RbtEstado2.Name = "RbtEstado2"
        Me.RbtEstado2.Size = New System.Drawing.Size(97, 17)
        Me.RbtEstado2.TabIndex = 1
        Me.RbtEstado2.Text = "Activas"
        Me.RbtEstado2.UseVisualStyleBackColor = False
        '
        'RbtEstado1
        '
        Me.RbtEstado1.AutoSize = True
        Me.RbtEstado1.Checked = True
        Me.RbtEstado1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RbtEstado1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbtEstado1.Location = New System.Drawing.Point(7, 3)
        Me.RbtEstado1.Name = "RbtEstado1"
        Me.RbtEstado1.Size = New System.Drawing.Size(60, 17)
        Me.RbtEstado1.TabIndex = 0
        Me.RbtEstado1.TabStop = True
        Me.RbtEstado1.Text = "Todas"
        Me.RbtEstado1.UseVisualStyleBackColor = True
        '
        'BtnCambiaVal
        '
        Me.BtnCambiaVal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCambiaVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCambiaVal.Location = New System.Drawing.Point(558, 483)
        Me.BtnCambiaVal.Name = "BtnCambiaVal"
        Me.BtnCambiaVal.Size = New System.Drawing.Size(82, 57)
        Me.BtnCambiaVal.TabIndex = 8
        Me.BtnCambiaVal.Text = "Cambia Val."
        Me.BtnCambiaVal.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnCambiaVal.UseVisualStyleBackColor = True
        Me.BtnCambiaVal.Visible = False
        '
        'ChkPorFechas
        '
        Me.ChkPorFechas.AutoSize = True
        Me.ChkPorFechas.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkPorFechas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkPorFechas.Location = New System.Drawing.Point(17, 34)
        Me.ChkPorFechas.Name = "ChkPorFechas"
        Me.ChkPorFechas.Size = New System.Drawing.Size(121, 17)
        Me.ChkPorFechas.TabIndex = 9
        Me.ChkPorFechas.Text = "Filtar por Fechas"
        Me.ChkPorFechas.UseVisualStyleBackColor = True
        '
        'PnlPorFechas
        '
        Me.PnlPorFechas.Controls.Add(Me.RbtPorfechas4)
        Me.PnlPorFechas.Controls.Add(Me.RbtPorfechas3)
        Me.PnlPorFechas.Controls.Add(Me.RbtPorfechas2)
        Me.PnlPorFechas.Controls.Add(Me.RbtPorfechas1)
        Me.PnlPorFechas.Location = New System.Drawing.Point(144, 29)
        Me.PnlPorFechas.Name = "PnlPorFechas"
        Me.PnlPorFechas.Size = New System.Drawing.Size(437, 24)
        Me.PnlPorFechas.TabIndex = 10
        Me.PnlPorFechas.Visible = False
        '
        'RbtPorfechas4
        '
        Me.RbtPorfechas4.AutoSize = True
        Me.RbtPorfechas4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RbtPorfechas4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbtPorfechas4.Location = New System.Drawing.Point(362, 3)
        Me.RbtPorfechas4.Name = "RbtPorfechas4"
        Me.RbtPorfechas4.Size = New System.Drawing.Size(72, 17)
        Me.RbtPorfechas4.TabIndex = 3
        Me.RbtPorfechas4.Text = "Registro"
        Me.RbtPorfechas4.UseVisualStyleBackColor = True
        '
        'RbtPorfechas3
        '
        Me.RbtPorfechas3.AutoSize = True
        Me.RbtPorfechas3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RbtPorfechas3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbtPorfechas3.Location = New System.Drawing.Point(267, 3)
        Me.RbtPorfechas3.Name = "RbtPorfechas3"
        Me.RbtPorfechas3.Size = New System.Drawing.Size(89, 17)
        Me.RbtPorfechas3.TabIndex = 2
        Me.RbtPorfechas3.Text = "Devolución"
        Me.RbtPorfechas3.UseVisualStyleBackColor = True
        '
        'RbtPorfechas2
        '
        Me.RbtPorfechas2.AutoSize = True
        Me.RbtPorfechas2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RbtPorfechas2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbtPorfechas2.Location = New System.Drawing.Point(172, 3)
        Me.RbtPorfechas2.Name = "RbtPorfechas2"
        Me.RbtPorfechas2.Size = New System.Drawing.Size(94, 17)
        Me.RbtPorfechas2.TabIndex = 1
        Me.RbtPorfechas2.Text = "Vencimiento"
        Me.RbtPorfechas2.UseVisualStyleBackColor = True
        '
        'RbtPorfechas1
        '
        Me.RbtPorfechas1.AutoSize = True
        Me.RbtPorfechas1.Checked = True
        Me.RbtPorfechas1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RbtPorfechas1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbtPorfechas1.Location = New System.Drawing.Point(24, 3)
        Me.RbtPorfechas1.Name = "RbtPorfechas1"
        Me.RbtPorfechas1.Size = New System.Drawing.Size(150, 17)
        Me.RbtPorfechas1.TabIndex = 0
        Me.RbtPorfechas1.TabStop = True
        Me.RbtPorfechas1.Text = "Emisión / Renovación"
        Me.RbtPorfechas1.UseVisualStyleBackColor = True
        '
        'PnlFiltrarFechas
        '
        Me.PnlFiltrarFechas.Controls.Add(Me.Label2)
        Me.PnlFiltrarFechas.Controls.Add(Me.Label1)
        Me.PnlFiltrarFechas.Controls.Add(Me.DttHasta)
        Me.PnlFiltrarFechas.Controls.Add(Me.DttDesde)
        Me.PnlFiltrarFechas.Location = New System.Drawing.Point(587, 29)
        Me.PnlFiltrarFechas.Name = "PnlFiltrarFechas"
        Me.PnlFiltrarFechas.Size = New System.Drawing.Size(307, 24)
        Me.PnlFiltrarFechas.TabIndex = 18
        Me.PnlFiltrarFechas.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(158, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Hasta:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Desde:"
        '
        'DttHasta
        '
        Me.DttHasta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DttHasta.CustomFormat = "yyyy-MM-dd"
        Me.DttHasta.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DttHasta.Location = New System.Drawing.Point(206, 2)
        Me.DttHasta.Name = "DttHasta"
        Me.DttHasta.Size = New System.Drawing.Size(95, 20)
        Me.DttHasta.TabIndex = 19
        '
        'DttDesde
        '
        Me.DttDesde.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DttDesde.CustomFormat = "yyyy-MM-dd"
        Me.DttDesde.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DttDesde.Location = New System.Drawing.Point(56, 1)
        Me.DttDesde.Name = "DttDesde"
        Me.DttDesde.Size = New System.Drawing.Size(95, 20)
        Me.DttDesde.TabIndex = 18
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.BtnFiltrarEmisor)
        Me.GroupBox1.Controls.Add(Me.TxtFiltrarNomEmisor)
        Me.GroupBox1.Controls.Add(Me.CmbFiltrarClase)
        Me.GroupBox1.Controls.Add(Me.CmbFiltrarTipo)
        Me.GroupBox1.Controls.Add(Me.ChkFiltrarEmisor)
        Me.GroupBox1.Controls.Add(Me.ChkFiltrarClase)
        Me.GroupBox1.Controls.Add(Me.ChkFiltrarTipo)
        Me.GroupBox1.Controls.Add(Me.TxtFiltrarEmisor)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(10, 456)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(426, 87)
        Me.GroupBox1.TabIndex = 22
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Filtrar por"
        '
        'BtnFiltrarEmisor
        '
        Me.BtnFiltrarEmisor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnFiltrarEmisor.Enabled = False
        Me.BtnFiltrarEmisor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnFiltrarEmisor.Location = New System.Drawing.Point(366, 59)
        Me.BtnFiltrarEmisor.Name = "BtnFiltrarEmisor"
        Me.BtnFiltrarEmisor.Size = New System.Drawing.Size(28, 21)
        Me.BtnFiltrarEmisor.TabIndex = 28
        Me.BtnFiltrarEmisor.Text = "..."
        Me.BtnFiltrarEmisor.UseVisualStyleBackColor = True
        '
        'TxtFiltrarNomEmisor
        '
        Me.TxtFiltrarNomEmisor.Location = New System.Drawing.Point(72, 61)
        Me.TxtFiltrarNomEmisor.Name = "TxtFiltrarNomEmisor"
        Me.TxtFiltrarNomEmisor.ReadOnly = True
        Me.TxtFiltrarNomEmisor.Size = New System.Drawing.Size(291, 20)
        Me.TxtFiltrarNomEmisor.TabIndex = 27
        '
        'CmbFiltrarClase
        '
        Me.CmbFiltrarClase.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmbFiltrarClase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbFiltrarClase.Enabled = False
        Me.CmbFiltrarClase.FormattingEnabled = True
        Me.CmbFiltrarClase.Location = New System.Drawing.Point(72, 38)
        Me.CmbFiltrarClase.Name = "CmbFiltrarClase"
        Me.CmbFiltrarClase.Size = New System.Drawing.Size(290, 21)
        Me.CmbFiltrarClase.TabIndex = 26
        '
        'CmbFiltrarTipo
        '
        Me.CmbFiltrarTipo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmbFiltrarTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbFiltrarTipo.Enabled = False
        Me.CmbFiltrarTipo.FormattingEnabled = True
        Me.CmbFiltrarTipo.Location = New System.Drawing.Point(72, 16)
        Me.CmbFiltrarTipo.Name = "CmbFiltrarTipo"
        Me.CmbFiltrarTipo.Size = New System.Drawing.Size(290, 21)
        Me.CmbFiltrarTipo.TabIndex = 25
        '
        'ChkFiltrarEmisor
        '
        Me.ChkFiltrarEmisor.AutoSize = True
        Me.ChkFiltrarEmisor.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkFiltrarEmisor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkFiltrarEmisor.Location = New System.Drawing.Point(5, 64)
        Me.ChkFiltrarEmisor.Name = "ChkFiltrarEmisor"
        Me.ChkFiltrarEmisor.Size = New System.Drawing.Size(63, 17)
        Me.ChkFiltrarEmisor.TabIndex = 24
        Me.ChkFiltrarEmisor.Text = "Emisor"
        Me.ChkFiltrarEmisor.UseVisualStyleBackColor = True
        '
        'ChkFiltrarClase
        '
        Me.ChkFiltrarClase.AutoSize = True
        Me.ChkFiltrarClase.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkFiltrarClase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkFiltrarClase.Location = New System.Drawing.Point(11, 41)
        Me.ChkFiltrarClase.Name = "ChkFiltrarClase"
        Me.ChkFiltrarClase.Size = New System.Drawing.Size(57, 17)
        Me.ChkFiltrarClase.TabIndex = 23
        Me.ChkFiltrarClase.Text = "Clase"
        Me.ChkFiltrarClase.UseVisualStyleBackColor = True
        '
        'ChkFiltrarTipo
        '
        Me.ChkFiltrarTipo.AutoSize = True
        Me.ChkFiltrarTipo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkFiltrarTipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkFiltrarTipo.Location = New System.Drawing.Point(17, 18)
        Me.ChkFiltrarTipo.Name = "ChkFiltrarTipo"
        Me.ChkFiltrarTipo.Size = New System.Drawing.Size(51, 17)
        Me.ChkFiltrarTipo.TabIndex = 22
        Me.ChkFiltrarTipo.Text = "Tipo"
        Me.ChkFiltrarTipo.UseVisualStyleBackColor = True
        '
        'TxtFiltrarEmisor
        '
        Me.TxtFiltrarEmisor.Location = New System.Drawing.Point(354, 73)
        Me.TxtFiltrarEmisor.Name = "TxtFiltrarEmisor"
        Me.TxtFiltrarEmisor.ReadOnly = True
        Me.TxtFiltrarEmisor.Size = New System.Drawing.Size(46, 20)
        Me.TxtFiltrarEmisor.TabIndex = 29
        Me.TxtFiltrarEmisor.Visible = False
        '
        'BtnImprimir
        '
        Me.BtnImprimir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnImprimir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnImprimir.Image = My.Resources.Resources.btn_imprimir
        Me.BtnImprimir.Location = New System.Drawing.Point(999, 486)
        Me.BtnImprimir.Name = "BtnImprimir"
        Me.BtnImprimir.Size = New System.Drawing.Size(82, 57)
        Me.BtnImprimir.TabIndex = 23
        Me.BtnImprimir.Text = "Imprimir"
        Me.BtnImprimir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnImprimir.UseVisualStyleBackColor = True
        '
        'TxtTotalValor
        '
        Me.TxtTotalValor.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalValor.Location = New System.Drawing.Point(595, 417)
        Me.TxtTotalValor.Name = "TxtTotalValor"
        Me.TxtTotalValor.ReadOnly = True
        Me.TxtTotalValor.Size = New System.Drawing.Size(125, 18)
        Me.TxtTotalValor.TabIndex = 24
        Me.TxtTotalValor.Text = "0.00"
        Me.TxtTotalValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtTotalAnticipo
        '
        Me.TxtTotalAnticipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalAnticipo.Location = New System.Drawing.Point(662, 435)
        Me.TxtTotalAnticipo.Name = "TxtTotalAnticipo"
        Me.TxtTotalAnticipo.ReadOnly = True
        Me.TxtTotalAnticipo.Size = New System.Drawing.Size(125, 18)
        Me.TxtTotalAnticipo.TabIndex = 25
        Me.TxtTotalAnticipo.Text = "0.00"
        Me.TxtTotalAnticipo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(543, 419)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 13)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "TOTAL:"
        '
        'BtnVerDatos
        '
        Me.BtnVerDatos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnVerDatos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnVerDatos.Location = New System.Drawing.Point(911, 484)
        Me.BtnVerDatos.Name = "BtnVerDatos"
        Me.BtnVerDatos.Size = New System.Drawing.Size(82, 57)
        Me.BtnVerDatos.TabIndex = 27
        Me.BtnVerDatos.Text = "Ver Datos"
        Me.BtnVerDatos.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnVerDatos.UseVisualStyleBackColor = True
        '
        'BtnIngDatos
        '
        Me.BtnIngDatos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnIngDatos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnIngDatos.Location = New System.Drawing.Point(823, 486)
        Me.BtnIngDatos.Name = "BtnIngDatos"
        Me.BtnIngDatos.Size = New System.Drawing.Size(82, 57)
        Me.BtnIngDatos.TabIndex = 28
        Me.BtnIngDatos.Text = "Ing Datos"
        Me.BtnIngDatos.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnIngDatos.UseVisualStyleBackColor = True
        '
        'BtnCorreoElectronico
        '
        Me.BtnCorreoElectronico.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCorreoElectronico.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCorreoElectronico.Location = New System.Drawing.Point(696, 486)
        Me.BtnCorreoElectronico.Name = "BtnCorreoElectronico"
        Me.BtnCorreoElectronico.Size = New System.Drawing.Size(121, 57)
        Me.BtnCorreoElectronico.TabIndex = 29
        Me.BtnCorreoElectronico.Text = "Correo Electrónico"
        Me.BtnCorreoElectronico.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnCorreoElectronico.UseVisualStyleBackColor = True
        '
        'Gr_Frm_Consulta_Garantias
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1170, 550)
        Me.Controls.Add(Me.BtnCorreoElectronico)
        Me.Controls.Add(Me.BtnIngDatos)
        Me.Controls.Add(Me.BtnVerDatos)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtTotalAnticipo)
        Me.Controls.Add(Me.TxtTotalValor)
        Me.Controls.Add(Me.BtnImprimir)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PnlFiltrarFechas)
        Me.Controls.Add(Me.PnlPorFechas)
        Me.Controls.Add(Me.ChkPorFechas)
        Me.Controls.Add(Me.BtnCambiaVal)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Grid1)
        Me.Name = "Gr_Frm_Consulta_Garantias"
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.Controls.SetChildIndex(Me.BtnCambiaVal, 0)
        Me.Controls.SetChildIndex(Me.ChkPorFechas, 0)
        Me.Controls.SetChildIndex(Me.PnlPorFechas, 0)
        Me.Controls.SetChildIndex(Me.PnlFiltrarFechas, 0)
        Me.Controls.SetChildIndex(Me.GroupBox1, 0)
        Me.Controls.SetChildIndex(Me.BtnImprimir, 0)
        Me.Controls.SetChildIndex(Me.TxtTotalValor, 0)
        Me.Controls.SetChildIndex(Me.TxtTotalAnticipo, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.BtnVerDatos, 0)
        Me.Controls.SetChildIndex(Me.BtnIngDatos, 0)
        Me.Controls.SetChildIndex(Me.BtnCorreoElectronico, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PnlPorFechas.ResumeLayout(False)
        Me.PnlPorFechas.PerformLayout()
        Me.PnlFiltrarFechas.ResumeLayout(False)
        Me.PnlFiltrarFechas.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents RbtEstado4 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtEstado3 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtEstado2 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtEstado1 As System.Windows.Forms.RadioButton
    Friend WithEvents BtnCambiaVal As System.Windows.Forms.Button
    Friend WithEvents ChkPorFechas As System.Windows.Forms.CheckBox
    Friend WithEvents PnlPorFechas As System.Windows.Forms.Panel
    Friend WithEvents RbtPorfechas4 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtPorfechas3 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtPorfechas2 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtPorfechas1 As System.Windows.Forms.RadioButton
    Friend WithEvents PnlFiltrarFechas As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DttHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents DttDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkFiltrarEmisor As System.Windows.Forms.CheckBox
    Friend WithEvents ChkFiltrarClase As System.Windows.Forms.CheckBox
    Friend WithEvents ChkFiltrarTipo As System.Windows.Forms.CheckBox
    Friend WithEvents CmbFiltrarTipo As System.Windows.Forms.ComboBox
    Friend WithEvents CmbFiltrarClase As System.Windows.Forms.ComboBox
    Friend WithEvents BtnFiltrarEmisor As System.Windows.Forms.Button
    Friend WithEvents TxtFiltrarNomEmisor As System.Windows.Forms.TextBox
    Friend WithEvents TxtFiltrarEmisor As System.Windows.Forms.TextBox
    Friend WithEvents BtnImprimir As System.Windows.Forms.Button
    Friend WithEvents TxtTotalValor As System.Windows.Forms.TextBox
    Friend WithEvents TxtTotalAnticipo As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BtnVerDatos As System.Windows.Forms.Button
    Friend WithEvents BtnIngDatos As System.Windows.Forms.Button
    Friend WithEvents BtnCorreoElectronico As System.Windows.Forms.Button
End Class
