Partial Class TH_Frm_Ingreso_Distributivo
    Inherits FrmClase

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Txtcodigo_dist = New System.Windows.Forms.TextBox()
        Me.Txtanio = New System.Windows.Forms.TextBox()
        Me.Dttfecha = New System.Windows.Forms.DateTimePicker()
        Me.TxtObservacion = New System.Windows.Forms.TextBox()
        Me.BtnProcesar = New System.Windows.Forms.Button()
        Me.GridView1 = New System.Windows.Forms.DataGridView()
        Me.ChkFiltraUG = New System.Windows.Forms.CheckBox()
        Me.ChkFiltraRegimen = New System.Windows.Forms.CheckBox()
        Me.CmbFiltraUG = New System.Windows.Forms.ComboBox()
        Me.CmbFiltraRegimen = New System.Windows.Forms.ComboBox()
        Me.ChkInmoviliza = New System.Windows.Forms.CheckBox()
        Me.BtnCerrarDistributivo = New System.Windows.Forms.Button()
        Me.CntBuscaPor = New System.Windows.Forms.Panel()
        Me.ChkLimite50 = New System.Windows.Forms.CheckBox()
        Me.ChkBuscaPor = New System.Windows.Forms.CheckBox()
        Me.LblNroRegistros = New System.Windows.Forms.Label()
        Me.LblBuscaPor = New System.Windows.Forms.Label()
        Me.TxtBuscaPor = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtSBU = New System.Windows.Forms.TextBox()
        Me.BtnCambiarCargo = New System.Windows.Forms.Button()
        Me.ChkCerradoTTHH = New System.Windows.Forms.CheckBox()
        Me.ChkCerradoPresu = New System.Windows.Forms.CheckBox()
        Me.TxtParametro = New System.Windows.Forms.TextBox()
        Me.BtnBuscarPresu = New System.Windows.Forms.Button()
        Me.BtnBuscarPartida = New System.Windows.Forms.Button()
        Me.BtnDevolverTTHH = New System.Windows.Forms.Button()
        Me.BtnDevolverPresu = New System.Windows.Forms.Button()
        Me.BtnAprobar = New System.Windows.Forms.Button()
        Me.BtnVerDetallePrt = New System.Windows.Forms.Button()
        Me.BtnIngresarCargo = New System.Windows.Forms.Button()
        Me.BtnCambiaUnidad = New System.Windows.Forms.Button()
        Me.Txtnro_reforma = New System.Windows.Forms.TextBox()
        Me.ChkReforma = New System.Windows.Forms.CheckBox()
        Me.TxtAprobado_ref = New System.Windows.Forms.TextBox()
        Me.LblActualizaReforma = New System.Windows.Forms.Label()
        Me.Pb01 = New System.Windows.Forms.ProgressBar()
        Me.PnlControles.SuspendLayout()
        Me.PnlNavegacion.SuspendLayout()
        Me.PnlNroConsedoc.SuspendLayout()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CntBuscaPor.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(988, 511)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(1061, 23)
        Me.LblTitulo.Text = "DISTRIBUTIVO"
        '
        'PnlControles
        '
        Me.PnlControles.Location = New System.Drawing.Point(10, 506)
        Me.PnlControles.Size = New System.Drawing.Size(331, 61)
        '
        'LblEstado
        '
        Me.LblEstado.Location = New System.Drawing.Point(864, 0)
        '
        'PnlNavegacion
        '
        Me.PnlNavegacion.Location = New System.Drawing.Point(267, 454)
        '
        'Txtcodigo_dist
        '
        Me.Txtcodigo_dist.Enabled = False
        Me.Txtcodigo_dist.Location = New System.Drawing.Point(154, 35)
        Me.Txtcodigo_dist.Name = "Txtcodigo_dist"
        Me.Txtcodigo_dist.Size = New System.Drawing.Size(100, 20)
        Me.Txtcodigo_dist.TabIndex = 7
        '
        'Txtanio
        '
        Me.Txtanio.Location = New System.Drawing.Point(840, 61)
        Me.Txtanio.Name = "Txtanio"
        Me.Txtanio.Size = New System.Drawing.Size(87, 20)
        Me.Txtanio.TabIndex = 8
        Me.Txtanio.Visible = False
        '
        'Dttfecha
        '
        Me.Dttfecha.CustomFormat = "yyyy-MM-dd"
        Me.Dttfecha.Enabled = False
        Me.Dttfecha.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dttfecha.Location = New System.Drawing.Point(312, 35)
        Me.Dttfecha.Name = "Dttfecha"
        Me.Dttfecha.Size = New System.Drawing.Size(91, 20)
        Me.Dttfecha.TabIndex = 9
        '
        'TxtObservacion
        '
        Me.TxtObservacion.Enabled = False
        Me.TxtObservacion.Location = New System.Drawing.Point(155, 57)
        Me.TxtObservacion.Name = "TxtObservacion"
        Me.TxtObservacion.Size = New System.Drawing.Size(420, 20)
        Me.TxtObservacion.TabIndex = 10
        '
        'BtnProcesar
        '
        Me.BtnProcesar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnProcesar.Enabled = False
        Me.BtnProcesar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnProcesar.Location = New System.Drawing.Point(965, 42)
        Me.BtnProcesar.Name = "BtnProcesar"
        Me.BtnProcesar.Size = New System.Drawing.Size(73, 55)
        Me.BtnProcesar.TabIndex = 11
        Me.BtnProcesar.Text = "Procesar"
        Me.BtnProcesar.UseVisualStyleBackColor = True
        '
        'GridView1
        '
        Me.GridView1.AllowUserToAddRows = False
        Me.GridView1.AllowUserToDeleteRows = False
        Me.GridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridView1.Location = New System.Drawing.Point(10, 125)
        Me.GridView1.Name = "GridView1"
        Me.GridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.GridView1.Size = New System.Drawing.Size(1043, 312)
        Me.GridView1.TabIndex = 12
        '
        'ChkFiltraUG
        '
        Me.ChkFiltraUG.AutoSize = True
        Me.ChkFiltraUG.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkFiltraUG.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkFiltraUG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkFiltraUG.Location = New System.Drawing.Point(16, 83)
        Me.ChkFiltraUG.Name = "ChkFiltraUG"
        Me.ChkFiltraUG.Size = New System.Drawing.Size(135, 17)
        Me.ChkFiltraUG.TabIndex = 13
        Me.ChkFiltraUG.Text = "Unidad de Gestión:"
        Me.ChkFiltraUG.UseVisualStyleBackColor = True
        '
        'ChkFiltraRegimen
        '
        Me.ChkFiltraRegimen.AutoSize = True
        Me.ChkFiltraRegimen.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkFiltraRegimen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkFiltraRegimen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkFiltraRegimen.Location = New System.Drawing.Point(76, 106)
        Me.ChkFiltraRegimen.Name = "ChkFiltraRegimen"
        Me.ChkFiltraRegimen.Size = New System.Drawing.Size(75, 17)
        Me.ChkFiltraRegimen.TabIndex = 14
        Me.ChkFiltraRegimen.Text = "Regimen"
        Me.ChkFiltraRegimen.UseVisualStyleBackColor = True
        '
        'CmbFiltraUG
        '
        Me.CmbFiltraUG.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmbFiltraUG.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbFiltraUG.Enabled = False
        Me.CmbFiltraUG.FormattingEnabled = True
        Me.CmbFiltraUG.Location = New System.Drawing.Point(154, 79)
        Me.CmbFiltraUG.Name = "CmbFiltraUG"
        Me.CmbFiltraUG.Size = New System.Drawing.Size(555, 21)
        Me.CmbFiltraUG.TabIndex = 15
        '
        'CmbFiltraRegimen
        '
        Me.CmbFiltraRegimen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmbFiltraRegimen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbFiltraRegimen.Enabled = False
        Me.CmbFiltraRegimen.FormattingEnabled = True
        Me.CmbFiltraRegimen.Location = New System.Drawing.Point(154, 102)
        Me.CmbFiltraRegimen.Name = "CmbFiltraRegimen"
        Me.CmbFiltraRegimen.Size = New System.Drawing.Size(555, 21)
        Me.CmbFiltraRegimen.TabIndex = 16
        '
        'ChkInmoviliza
        '
        Me.ChkInmoviliza.AutoSize = True
        Me.ChkInmoviliza.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkInmoviliza.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkInmoviliza.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkInmoviliza.Location = New System.Drawing.Point(715, 102)
        Me.ChkInmoviliza.Name = "ChkInmoviliza"
        Me.ChkInmoviliza.Size = New System.Drawing.Size(144, 17)
        Me.ChkInmoviliza.TabIndex = 17
        Me.ChkInmoviliza.Text = "Inmovilizar Columnas"
        Me.ChkInmoviliza.UseVisualStyleBackColor = True
        '
        'BtnCerrarDistributivo
        '
        Me.BtnCerrarDistributivo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCerrarDistributivo.Enabled = False
        Me.BtnCerrarDistributivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCerrarDistributivo.Image = Global.PrilaTor.My.Resources.Resources.login
        Me.BtnCerrarDistributivo.Location = New System.Drawing.Point(879, 508)
        Me.BtnCerrarDistributivo.Name = "BtnCerrarDistributivo"
        Me.BtnCerrarDistributivo.Size = New System.Drawing.Size(101, 60)
        Me.BtnCerrarDistributivo.TabIndex = 19
        Me.BtnCerrarDistributivo.Text = "Cerrar Distributivo"
        Me.BtnCerrarDistributivo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnCerrarDistributivo.UseVisualStyleBackColor = True
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CntBuscaPor.Controls.Add(Me.ChkLimite50)
        Me.CntBuscaPor.Controls.Add(Me.ChkBuscaPor)
        Me.CntBuscaPor.Controls.Add(Me.LblNroRegistros)
        Me.CntBuscaPor.Controls.Add(Me.LblBuscaPor)
        Me.CntBuscaPor.Controls.Add(Me.TxtBuscaPor)
        Me.CntBuscaPor.Location = New System.Drawing.Point(10, 448)
        Me.CntBuscaPor.Name = "CntBuscaPor"
        Me.CntBuscaPor.Size = New System.Drawing.Size(253, 44)
        Me.CntBuscaPor.TabIndex = 20
        '
        'ChkLimite50
        '
        Me.ChkLimite50.AutoSize = True
        Me.ChkLimite50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkLimite50.Location = New System.Drawing.Point(249, 22)
        Me.ChkLimite50.Name = "ChkLimite50"
        Me.ChkLimite50.Size = New System.Drawing.Size(92, 17)
        Me.ChkLimite50.TabIndex = 5
        Me.ChkLimite50.Text = "50 registros"
        Me.ChkLimite50.UseVisualStyleBackColor = True
        Me.ChkLimite50.Visible = False
        '
        'ChkBuscaPor
        '
        Me.ChkBuscaPor.Location = New System.Drawing.Point(6, 40)
        Me.ChkBuscaPor.Name = "ChkBuscaPor"
        Me.ChkBuscaPor.Size = New System.Drawing.Size(21, 18)
        Me.ChkBuscaPor.TabIndex = 4
        Me.ChkBuscaPor.Text = "CheckBox1"
        Me.ChkBuscaPor.UseVisualStyleBackColor = True
        Me.ChkBuscaPor.Visible = False
        '
        'LblNroRegistros
        '
        Me.LblNroRegistros.AutoSize = True
        Me.LblNroRegistros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNroRegistros.Location = New System.Drawing.Point(4, 2)
        Me.LblNroRegistros.Name = "LblNroRegistros"
        Me.LblNroRegistros.Size = New System.Drawing.Size(71, 13)
        Me.LblNroRegistros.TabIndex = 3
        Me.LblNroRegistros.Text = "0 Registros"
        '
        'LblBuscaPor
        '
        Me.LblBuscaPor.AutoSize = True
        Me.LblBuscaPor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBuscaPor.Location = New System.Drawing.Point(3, 23)
        Me.LblBuscaPor.Name = "LblBuscaPor"
        Me.LblBuscaPor.Size = New System.Drawing.Size(61, 13)
        Me.LblBuscaPor.TabIndex = 2
        Me.LblBuscaPor.Text = "BUSCAR:"
        '
        'TxtBuscaPor
        '
        Me.TxtBuscaPor.Location = New System.Drawing.Point(66, 20)
        Me.TxtBuscaPor.Name = "TxtBuscaPor"
        Me.TxtBuscaPor.Size = New System.Drawing.Size(174, 20)
        Me.TxtBuscaPor.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(36, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(115, 13)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Código:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(260, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 13)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Fecha:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(69, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 13)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "Observación:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(415, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 13)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "S.B.U.:"
        '
        'TxtSBU
        '
        Me.TxtSBU.Enabled = False
        Me.TxtSBU.Location = New System.Drawing.Point(475, 35)
        Me.TxtSBU.Name = "TxtSBU"
        Me.TxtSBU.Size = New System.Drawing.Size(100, 20)
        Me.TxtSBU.TabIndex = 24
        Me.TxtSBU.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BtnCambiarCargo
        '
        Me.BtnCambiarCargo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCambiarCargo.Enabled = False
        Me.BtnCambiarCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCambiarCargo.Image = Global.PrilaTor.My.Resources.Resources.CmdRenovar
        Me.BtnCambiarCargo.Location = New System.Drawing.Point(771, 443)
        Me.BtnCambiarCargo.Name = "BtnCambiarCargo"
        Me.BtnCambiarCargo.Size = New System.Drawing.Size(101, 60)
        Me.BtnCambiarCargo.TabIndex = 26
        Me.BtnCambiarCargo.Text = "Cambiar Cargo"
        Me.BtnCambiarCargo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnCambiarCargo.UseVisualStyleBackColor = True
        '
        'ChkCerradoTTHH
        '
        Me.ChkCerradoTTHH.AutoSize = True
        Me.ChkCerradoTTHH.Location = New System.Drawing.Point(735, 58)
        Me.ChkCerradoTTHH.Name = "ChkCerradoTTHH"
        Me.ChkCerradoTTHH.Size = New System.Drawing.Size(81, 17)
        Me.ChkCerradoTTHH.TabIndex = 27
        Me.ChkCerradoTTHH.Text = "CheckBox1"
        Me.ChkCerradoTTHH.UseVisualStyleBackColor = True
        Me.ChkCerradoTTHH.Visible = False
        '
        'ChkCerradoPresu
        '
        Me.ChkCerradoPresu.AutoSize = True
        Me.ChkCerradoPresu.Location = New System.Drawing.Point(735, 80)
        Me.ChkCerradoPresu.Name = "ChkCerradoPresu"
        Me.ChkCerradoPresu.Size = New System.Drawing.Size(81, 17)
        Me.ChkCerradoPresu.TabIndex = 28
        Me.ChkCerradoPresu.Text = "CheckBox2"
        Me.ChkCerradoPresu.UseVisualStyleBackColor = True
        Me.ChkCerradoPresu.Visible = False
        '
        'TxtParametro
        '
        Me.TxtParametro.Location = New System.Drawing.Point(997, 16)
        Me.TxtParametro.Name = "TxtParametro"
        Me.TxtParametro.Size = New System.Drawing.Size(41, 20)
        Me.TxtParametro.TabIndex = 29
        Me.TxtParametro.Text = "0"
        Me.TxtParametro.Visible = False
        '
        'BtnBuscarPresu
        '
        Me.BtnBuscarPresu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnBuscarPresu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBuscarPresu.Image = Global.PrilaTor.My.Resources.Resources.btn_buscar
        Me.BtnBuscarPresu.Location = New System.Drawing.Point(343, 508)
        Me.BtnBuscarPresu.Name = "BtnBuscarPresu"
        Me.BtnBuscarPresu.Size = New System.Drawing.Size(101, 60)
        Me.BtnBuscarPresu.TabIndex = 30
        Me.BtnBuscarPresu.Text = "Buscar"
        Me.BtnBuscarPresu.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnBuscarPresu.UseVisualStyleBackColor = True
        Me.BtnBuscarPresu.Visible = False
        '
        'BtnBuscarPartida
        '
        Me.BtnBuscarPartida.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnBuscarPartida.Enabled = False
        Me.BtnBuscarPartida.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBuscarPartida.Image = Global.PrilaTor.My.Resources.Resources.btn_buscar
        Me.BtnBuscarPartida.Location = New System.Drawing.Point(558, 509)
        Me.BtnBuscarPartida.Name = "BtnBuscarPartida"
        Me.BtnBuscarPartida.Size = New System.Drawing.Size(101, 60)
        Me.BtnBuscarPartida.TabIndex = 32
        Me.BtnBuscarPartida.Text = "Buscar Partida"
        Me.BtnBuscarPartida.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnBuscarPartida.UseVisualStyleBackColor = True
        Me.BtnBuscarPartida.Visible = False
        '
        'BtnDevolverTTHH
        '
        Me.BtnDevolverTTHH.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnDevolverTTHH.Enabled = False
        Me.BtnDevolverTTHH.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDevolverTTHH.Image = Global.PrilaTor.My.Resources.Resources.btn_cancelar
        Me.BtnDevolverTTHH.Location = New System.Drawing.Point(446, 508)
        Me.BtnDevolverTTHH.Name = "BtnDevolverTTHH"
        Me.BtnDevolverTTHH.Size = New System.Drawing.Size(101, 60)
        Me.BtnDevolverTTHH.TabIndex = 33
        Me.BtnDevolverTTHH.Text = "Devolver TTHH"
        Me.BtnDevolverTTHH.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnDevolverTTHH.UseVisualStyleBackColor = True
        Me.BtnDevolverTTHH.Visible = False
        '
        'BtnDevolverPresu
        '
        Me.BtnDevolverPresu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnDevolverPresu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDevolverPresu.Image = Global.PrilaTor.My.Resources.Resources.btn_cancelar
        Me.BtnDevolverPresu.Location = New System.Drawing.Point(665, 509)
        Me.BtnDevolverPresu.Name = "BtnDevolverPresu"
        Me.BtnDevolverPresu.Size = New System.Drawing.Size(101, 60)
        Me.BtnDevolverPresu.TabIndex = 34
        Me.BtnDevolverPresu.Text = "Devolver Presu."
        Me.BtnDevolverPresu.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnDevolverPresu.UseVisualStyleBackColor = True
        Me.BtnDevolverPresu.Visible = False
        '
        'BtnAprobar
        '
        Me.BtnAprobar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAprobar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAprobar.Image = Global.PrilaTor.My.Resources.Resources.btn_aprobar
        Me.BtnAprobar.Location = New System.Drawing.Point(772, 508)
        Me.BtnAprobar.Name = "BtnAprobar"
        Me.BtnAprobar.Size = New System.Drawing.Size(101, 60)
        Me.BtnAprobar.TabIndex = 35
        Me.BtnAprobar.Text = "Aprobar"
        Me.BtnAprobar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnAprobar.UseVisualStyleBackColor = True
        Me.BtnAprobar.Visible = False
        '
        'BtnVerDetallePrt
        '
        Me.BtnVerDetallePrt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnVerDetallePrt.Enabled = False
        Me.BtnVerDetallePrt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnVerDetallePrt.Image = Global.PrilaTor.My.Resources.Resources.CmdVerDetalle
        Me.BtnVerDetallePrt.Location = New System.Drawing.Point(446, 443)
        Me.BtnVerDetallePrt.Name = "BtnVerDetallePrt"
        Me.BtnVerDetallePrt.Size = New System.Drawing.Size(101, 60)
        Me.BtnVerDetallePrt.TabIndex = 36
        Me.BtnVerDetallePrt.Text = "Ver Detalle Prt."
        Me.BtnVerDetallePrt.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnVerDetallePrt.UseVisualStyleBackColor = True
        Me.BtnVerDetallePrt.Visible = False
        '
        'BtnIngresarCargo
        '
        Me.BtnIngresarCargo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnIngresarCargo.Enabled = False
        Me.BtnIngresarCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnIngresarCargo.Image = Global.PrilaTor.My.Resources.Resources.btn_buscar
        Me.BtnIngresarCargo.Location = New System.Drawing.Point(878, 443)
        Me.BtnIngresarCargo.Name = "BtnIngresarCargo"
        Me.BtnIngresarCargo.Size = New System.Drawing.Size(101, 60)
        Me.BtnIngresarCargo.TabIndex = 37
        Me.BtnIngresarCargo.Text = "Ingresar Cargo"
        Me.BtnIngresarCargo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnIngresarCargo.UseVisualStyleBackColor = True
        '
        'BtnCambiaUnidad
        '
        Me.BtnCambiaUnidad.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCambiaUnidad.Enabled = False
        Me.BtnCambiaUnidad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCambiaUnidad.Image = Global.PrilaTor.My.Resources.Resources.CmdRenovar
        Me.BtnCambiaUnidad.Location = New System.Drawing.Point(664, 443)
        Me.BtnCambiaUnidad.Name = "BtnCambiaUnidad"
        Me.BtnCambiaUnidad.Size = New System.Drawing.Size(101, 60)
        Me.BtnCambiaUnidad.TabIndex = 38
        Me.BtnCambiaUnidad.Text = "Cambiar U. Gestión"
        Me.BtnCambiaUnidad.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnCambiaUnidad.UseVisualStyleBackColor = True
        '
        'Txtnro_reforma
        '
        Me.Txtnro_reforma.Enabled = False
        Me.Txtnro_reforma.Location = New System.Drawing.Point(154, 35)
        Me.Txtnro_reforma.Name = "Txtnro_reforma"
        Me.Txtnro_reforma.Size = New System.Drawing.Size(100, 20)
        Me.Txtnro_reforma.TabIndex = 39
        Me.Txtnro_reforma.Visible = False
        '
        'ChkReforma
        '
        Me.ChkReforma.AutoSize = True
        Me.ChkReforma.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkReforma.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkReforma.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkReforma.Location = New System.Drawing.Point(263, 12)
        Me.ChkReforma.Name = "ChkReforma"
        Me.ChkReforma.Size = New System.Drawing.Size(73, 17)
        Me.ChkReforma.TabIndex = 40
        Me.ChkReforma.Text = "Reforma"
        Me.ChkReforma.UseVisualStyleBackColor = True
        Me.ChkReforma.Visible = False
        '
        'TxtAprobado_ref
        '
        Me.TxtAprobado_ref.Enabled = False
        Me.TxtAprobado_ref.Location = New System.Drawing.Point(342, 9)
        Me.TxtAprobado_ref.Name = "TxtAprobado_ref"
        Me.TxtAprobado_ref.Size = New System.Drawing.Size(100, 20)
        Me.TxtAprobado_ref.TabIndex = 42
        Me.TxtAprobado_ref.Visible = False
        '
        'LblActualizaReforma
        '
        Me.LblActualizaReforma.AutoSize = True
        Me.LblActualizaReforma.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblActualizaReforma.Location = New System.Drawing.Point(955, 107)
        Me.LblActualizaReforma.Name = "LblActualizaReforma"
        Me.LblActualizaReforma.Size = New System.Drawing.Size(27, 13)
        Me.LblActualizaReforma.TabIndex = 43
        Me.LblActualizaReforma.Text = "0/0"
        Me.LblActualizaReforma.Visible = False
        '
        'Pb01
        '
        Me.Pb01.Location = New System.Drawing.Point(553, 476)
        Me.Pb01.Name = "Pb01"
        Me.Pb01.Size = New System.Drawing.Size(106, 27)
        Me.Pb01.TabIndex = 44
        Me.Pb01.Visible = False
        '
        'TH_Frm_Ingreso_Distributivo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1065, 572)
        Me.Controls.Add(Me.Pb01)
        Me.Controls.Add(Me.LblActualizaReforma)
        Me.Controls.Add(Me.TxtAprobado_ref)
        Me.Controls.Add(Me.ChkReforma)
        Me.Controls.Add(Me.BtnCambiaUnidad)
        Me.Controls.Add(Me.BtnIngresarCargo)
        Me.Controls.Add(Me.BtnVerDetallePrt)
        Me.Controls.Add(Me.BtnAprobar)
        Me.Controls.Add(Me.BtnDevolverPresu)
        Me.Controls.Add(Me.BtnDevolverTTHH)
        Me.Controls.Add(Me.BtnBuscarPartida)
        Me.Controls.Add(Me.BtnBuscarPresu)
        Me.Controls.Add(Me.TxtParametro)
        Me.Controls.Add(Me.ChkCerradoPresu)
        Me.Controls.Add(Me.ChkCerradoTTHH)
        Me.Controls.Add(Me.BtnCambiarCargo)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtSBU)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CntBuscaPor)
        Me.Controls.Add(Me.BtnCerrarDistributivo)
        Me.Controls.Add(Me.ChkInmoviliza)
        Me.Controls.Add(Me.CmbFiltraRegimen)
        Me.Controls.Add(Me.CmbFiltraUG)
        Me.Controls.Add(Me.ChkFiltraRegimen)
        Me.Controls.Add(Me.ChkFiltraUG)
        Me.Controls.Add(Me.GridView1)
        Me.Controls.Add(Me.BtnProcesar)
        Me.Controls.Add(Me.TxtObservacion)
        Me.Controls.Add(Me.Dttfecha)
        Me.Controls.Add(Me.Txtanio)
        Me.Controls.Add(Me.Txtcodigo_dist)
        Me.Controls.Add(Me.Txtnro_reforma)
        Me.Name = "TH_Frm_Ingreso_Distributivo"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.PnlNroConsedoc, 0)
        Me.Controls.SetChildIndex(Me.Txtnro_reforma, 0)
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.PnlControles, 0)
        Me.Controls.SetChildIndex(Me.LblEstado, 0)
        Me.Controls.SetChildIndex(Me.PnlNavegacion, 0)
        Me.Controls.SetChildIndex(Me.Txtcodigo_dist, 0)
        Me.Controls.SetChildIndex(Me.Txtanio, 0)
        Me.Controls.SetChildIndex(Me.Dttfecha, 0)
        Me.Controls.SetChildIndex(Me.TxtObservacion, 0)
        Me.Controls.SetChildIndex(Me.BtnProcesar, 0)
        Me.Controls.SetChildIndex(Me.GridView1, 0)
        Me.Controls.SetChildIndex(Me.ChkFiltraUG, 0)
        Me.Controls.SetChildIndex(Me.ChkFiltraRegimen, 0)
        Me.Controls.SetChildIndex(Me.CmbFiltraUG, 0)
        Me.Controls.SetChildIndex(Me.CmbFiltraRegimen, 0)
        Me.Controls.SetChildIndex(Me.ChkInmoviliza, 0)
        Me.Controls.SetChildIndex(Me.BtnCerrarDistributivo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.TxtSBU, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.BtnCambiarCargo, 0)
        Me.Controls.SetChildIndex(Me.ChkCerradoTTHH, 0)
        Me.Controls.SetChildIndex(Me.ChkCerradoPresu, 0)
        Me.Controls.SetChildIndex(Me.TxtParametro, 0)
        Me.Controls.SetChildIndex(Me.BtnBuscarPresu, 0)
        Me.Controls.SetChildIndex(Me.BtnBuscarPartida, 0)
        Me.Controls.SetChildIndex(Me.BtnDevolverTTHH, 0)
        Me.Controls.SetChildIndex(Me.BtnDevolverPresu, 0)
        Me.Controls.SetChildIndex(Me.BtnAprobar, 0)
        Me.Controls.SetChildIndex(Me.BtnVerDetallePrt, 0)
        Me.Controls.SetChildIndex(Me.BtnIngresarCargo, 0)
        Me.Controls.SetChildIndex(Me.BtnCambiaUnidad, 0)
        Me.Controls.SetChildIndex(Me.ChkReforma, 0)
        Me.Controls.SetChildIndex(Me.TxtAprobado_ref, 0)
        Me.Controls.SetChildIndex(Me.LblActualizaReforma, 0)
        Me.Controls.SetChildIndex(Me.Pb01, 0)
        Me.PnlControles.ResumeLayout(False)
        Me.PnlControles.PerformLayout()
        Me.PnlNavegacion.ResumeLayout(False)
        Me.PnlNroConsedoc.ResumeLayout(False)
        Me.PnlNroConsedoc.PerformLayout()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
