<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pr_Frm_Proforma_Presupuestaria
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
        Me.TxtSigTip = New System.Windows.Forms.TextBox()
        Me.Txtacu_tip = New System.Windows.Forms.TextBox()
        Me.Txtnum_com = New System.Windows.Forms.TextBox()
        Me.Txtdes_cab = New System.Windows.Forms.TextBox()
        Me.Dttfec_asi = New System.Windows.Forms.DateTimePicker()
        Me.Dttfec_apr = New System.Windows.Forms.DateTimePicker()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.PnlIngresos = New System.Windows.Forms.Panel()
        Me.BtnQuitarPartida = New System.Windows.Forms.Button()
        Me.TxtTipoPresu = New System.Windows.Forms.TextBox()
        Me.TxtSecDet = New System.Windows.Forms.TextBox()
        Me.BtnBuscarPartidagas = New System.Windows.Forms.Button()
        Me.BtnBuscarPartidaIng = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.BtnAgregar = New System.Windows.Forms.Button()
        Me.TxtValorIni = New System.Windows.Forms.TextBox()
        Me.TxtPartida = New System.Windows.Forms.TextBox()
        Me.TxtNomCue = New System.Windows.Forms.TextBox()
        Me.Txttot_deb = New System.Windows.Forms.TextBox()
        Me.Txttot_cre = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtDiferencia = New System.Windows.Forms.TextBox()
        Me.LblDiferencia = New System.Windows.Forms.Label()
        Me.PnlControles.SuspendLayout()
        Me.PnlNavegacion.SuspendLayout()
        Me.PnlNroConsedoc.SuspendLayout()
        Me.CntBuscarPorAbc.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlIngresos.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(914, 478)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(-5, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(1007, 23)
        Me.LblTitulo.Text = "PROFORMA PRESUPUESTARIA"
        '
        'CmdEliminar
        '
        Me.CmdEliminar.Location = New System.Drawing.Point(526, 2)
        '
        'PnlControles
        '
        Me.PnlControles.Location = New System.Drawing.Point(17, 471)
        Me.PnlControles.Size = New System.Drawing.Size(419, 64)
        '
        'CmdDesaprobar
        '
        Me.CmdDesaprobar.Location = New System.Drawing.Point(335, 1)
        '
        'CmdAprobar
        '
        Me.CmdAprobar.Location = New System.Drawing.Point(335, 1)
        '
        'LblEstado
        '
        Me.LblEstado.Location = New System.Drawing.Point(878, 2)
        Me.LblEstado.Visible = True
        '
        'PnlNavegacion
        '
        Me.PnlNavegacion.Location = New System.Drawing.Point(458, 492)
        '
        'PnlNroConsedoc
        '
        Me.PnlNroConsedoc.Location = New System.Drawing.Point(9, 1)
        '
        'LblNroRegistrosABC
        '
        Me.LblNroRegistrosABC.Location = New System.Drawing.Point(17, 422)
        Me.LblNroRegistrosABC.Visible = True
        '
        'CntBuscarPorAbc
        '
        Me.CntBuscarPorAbc.Location = New System.Drawing.Point(15, 438)
        Me.CntBuscarPorAbc.Visible = True
        '
        'TxtBuscarPorAbc
        '
        Me.TxtBuscarPorAbc.Location = New System.Drawing.Point(67, 2)
        Me.TxtBuscarPorAbc.Size = New System.Drawing.Size(209, 20)
        '
        'TxtSeEjecutaV1
        '
        Me.TxtSeEjecutaV1.Location = New System.Drawing.Point(947, 5)
        Me.TxtSeEjecutaV1.Size = New System.Drawing.Size(38, 20)
        Me.TxtSeEjecutaV1.Text = "0"
        '
        'TxtSigTip
        '
        Me.TxtSigTip.Enabled = False
        Me.TxtSigTip.Location = New System.Drawing.Point(131, 28)
        Me.TxtSigTip.Name = "TxtSigTip"
        Me.TxtSigTip.Size = New System.Drawing.Size(28, 20)
        Me.TxtSigTip.TabIndex = 5
        '
        'Txtacu_tip
        '
        Me.Txtacu_tip.Enabled = False
        Me.Txtacu_tip.Location = New System.Drawing.Point(165, 28)
        Me.Txtacu_tip.Name = "Txtacu_tip"
        Me.Txtacu_tip.Size = New System.Drawing.Size(66, 20)
        Me.Txtacu_tip.TabIndex = 6
        '
        'Txtnum_com
        '
        Me.Txtnum_com.Enabled = False
        Me.Txtnum_com.Location = New System.Drawing.Point(338, 27)
        Me.Txtnum_com.Name = "Txtnum_com"
        Me.Txtnum_com.Size = New System.Drawing.Size(255, 20)
        Me.Txtnum_com.TabIndex = 7
        '
        'Txtdes_cab
        '
        Me.Txtdes_cab.Location = New System.Drawing.Point(338, 48)
        Me.Txtdes_cab.Multiline = True
        Me.Txtdes_cab.Name = "Txtdes_cab"
        Me.Txtdes_cab.ReadOnly = True
        Me.Txtdes_cab.Size = New System.Drawing.Size(641, 42)
        Me.Txtdes_cab.TabIndex = 8
        '
        'Dttfec_asi
        '
        Me.Dttfec_asi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Dttfec_asi.CustomFormat = "yyyy-MM-dd"
        Me.Dttfec_asi.Enabled = False
        Me.Dttfec_asi.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dttfec_asi.Location = New System.Drawing.Point(131, 49)
        Me.Dttfec_asi.Name = "Dttfec_asi"
        Me.Dttfec_asi.Size = New System.Drawing.Size(100, 20)
        Me.Dttfec_asi.TabIndex = 9
        '
        'Dttfec_apr
        '
        Me.Dttfec_apr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Dttfec_apr.CustomFormat = "yyyy-MM-dd"
        Me.Dttfec_apr.Enabled = False
        Me.Dttfec_apr.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dttfec_apr.Location = New System.Drawing.Point(131, 70)
        Me.Dttfec_apr.Name = "Dttfec_apr"
        Me.Dttfec_apr.Size = New System.Drawing.Size(100, 20)
        Me.Dttfec_apr.TabIndex = 10
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(13, 197)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.Size = New System.Drawing.Size(964, 221)
        Me.Grid1.TabIndex = 11
        '
        'PnlIngresos
        '
        Me.PnlIngresos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PnlIngresos.Controls.Add(Me.BtnQuitarPartida)
        Me.PnlIngresos.Controls.Add(Me.TxtTipoPresu)
        Me.PnlIngresos.Controls.Add(Me.TxtSecDet)
        Me.PnlIngresos.Controls.Add(Me.BtnBuscarPartidagas)
        Me.PnlIngresos.Controls.Add(Me.BtnBuscarPartidaIng)
        Me.PnlIngresos.Controls.Add(Me.Label9)
        Me.PnlIngresos.Controls.Add(Me.Label8)
        Me.PnlIngresos.Controls.Add(Me.Label7)
        Me.PnlIngresos.Controls.Add(Me.Label6)
        Me.PnlIngresos.Controls.Add(Me.BtnAgregar)
        Me.PnlIngresos.Controls.Add(Me.TxtValorIni)
        Me.PnlIngresos.Controls.Add(Me.TxtPartida)
        Me.PnlIngresos.Controls.Add(Me.TxtNomCue)
        Me.PnlIngresos.Enabled = False
        Me.PnlIngresos.Location = New System.Drawing.Point(49, 92)
        Me.PnlIngresos.Name = "PnlIngresos"
        Me.PnlIngresos.Size = New System.Drawing.Size(892, 102)
        Me.PnlIngresos.TabIndex = 12
        '
        'BtnQuitarPartida
        '
        Me.BtnQuitarPartida.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnQuitarPartida.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnQuitarPartida.Location = New System.Drawing.Point(738, 77)
        Me.BtnQuitarPartida.Name = "BtnQuitarPartida"
        Me.BtnQuitarPartida.Size = New System.Drawing.Size(65, 21)
        Me.BtnQuitarPartida.TabIndex = 24
        Me.BtnQuitarPartida.Text = "Quitar"
        Me.BtnQuitarPartida.UseVisualStyleBackColor = True
        '
        'TxtTipoPresu
        '
        Me.TxtTipoPresu.Location = New System.Drawing.Point(453, 3)
        Me.TxtTipoPresu.Name = "TxtTipoPresu"
        Me.TxtTipoPresu.Size = New System.Drawing.Size(64, 20)
        Me.TxtTipoPresu.TabIndex = 23
        Me.TxtTipoPresu.Text = "0"
        Me.TxtTipoPresu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtTipoPresu.Visible = False
        '
        'TxtSecDet
        '
        Me.TxtSecDet.Location = New System.Drawing.Point(523, 3)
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
        Me.BtnBuscarPartidagas.Location = New System.Drawing.Point(280, 0)
        Me.BtnBuscarPartidagas.Name = "BtnBuscarPartidagas"
        Me.BtnBuscarPartidagas.Size = New System.Drawing.Size(118, 25)
        Me.BtnBuscarPartidagas.TabIndex = 21
        Me.BtnBuscarPartidagas.Text = "Gastos"
        Me.BtnBuscarPartidagas.UseVisualStyleBackColor = True
        '
        'BtnBuscarPartidaIng
        '
        Me.BtnBuscarPartidaIng.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnBuscarPartidaIng.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBuscarPartidaIng.Location = New System.Drawing.Point(156, 0)
        Me.BtnBuscarPartidaIng.Name = "BtnBuscarPartidaIng"
        Me.BtnBuscarPartidaIng.Size = New System.Drawing.Size(118, 25)
        Me.BtnBuscarPartidaIng.TabIndex = 20
        Me.BtnBuscarPartidaIng.Text = "Ingresos"
        Me.BtnBuscarPartidaIng.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(42, 80)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(111, 13)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Asignación Inicial:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(72, 46)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(78, 13)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Descripción:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(14, 28)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(139, 13)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Partida Presupuestaria:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(11, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(128, 13)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Tipo de Presupuestp:"
        '
        'BtnAgregar
        '
        Me.BtnAgregar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAgregar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAgregar.Location = New System.Drawing.Point(809, 42)
        Me.BtnAgregar.Name = "BtnAgregar"
        Me.BtnAgregar.Size = New System.Drawing.Size(65, 56)
        Me.BtnAgregar.TabIndex = 12
        Me.BtnAgregar.Text = "Agregar"
        Me.BtnAgregar.UseVisualStyleBackColor = True
        '
        'TxtValorIni
        '
        Me.TxtValorIni.Location = New System.Drawing.Point(156, 77)
        Me.TxtValorIni.Name = "TxtValorIni"
        Me.TxtValorIni.Size = New System.Drawing.Size(118, 20)
        Me.TxtValorIni.TabIndex = 11
        Me.TxtValorIni.Text = "0.00"
        Me.TxtValorIni.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtPartida
        '
        Me.TxtPartida.Location = New System.Drawing.Point(156, 25)
        Me.TxtPartida.Name = "TxtPartida"
        Me.TxtPartida.ReadOnly = True
        Me.TxtPartida.Size = New System.Drawing.Size(388, 20)
        Me.TxtPartida.TabIndex = 10
        '
        'TxtNomCue
        '
        Me.TxtNomCue.Location = New System.Drawing.Point(156, 46)
        Me.TxtNomCue.Multiline = True
        Me.TxtNomCue.Name = "TxtNomCue"
        Me.TxtNomCue.ReadOnly = True
        Me.TxtNomCue.Size = New System.Drawing.Size(557, 30)
        Me.TxtNomCue.TabIndex = 9
        '
        'Txttot_deb
        '
        Me.Txttot_deb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txttot_deb.Location = New System.Drawing.Point(765, 422)
        Me.Txttot_deb.Name = "Txttot_deb"
        Me.Txttot_deb.ReadOnly = True
        Me.Txttot_deb.Size = New System.Drawing.Size(92, 20)
        Me.Txttot_deb.TabIndex = 13
        Me.Txttot_deb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txttot_cre
        '
        Me.Txttot_cre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txttot_cre.Location = New System.Drawing.Point(858, 422)
        Me.Txttot_cre.Name = "Txttot_cre"
        Me.Txttot_cre.ReadOnly = True
        Me.Txttot_cre.Size = New System.Drawing.Size(92, 20)
        Me.Txttot_cre.TabIndex = 14
        Me.Txttot_cre.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(60, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Nro. Mov.:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(50, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Fecha Mov.:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(14, 71)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(114, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Fecha Aprobación:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(247, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 13)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "Comprobante:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(254, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 13)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "Descripción:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(695, 425)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(67, 13)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "TOTALES:"
        '
        'TxtDiferencia
        '
        Me.TxtDiferencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDiferencia.Location = New System.Drawing.Point(765, 444)
        Me.TxtDiferencia.Name = "TxtDiferencia"
        Me.TxtDiferencia.ReadOnly = True
        Me.TxtDiferencia.Size = New System.Drawing.Size(92, 20)
        Me.TxtDiferencia.TabIndex = 21
        Me.TxtDiferencia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtDiferencia.Visible = False
        '
        'LblDiferencia
        '
        Me.LblDiferencia.AutoSize = True
        Me.LblDiferencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDiferencia.Location = New System.Drawing.Point(677, 447)
        Me.LblDiferencia.Name = "LblDiferencia"
        Me.LblDiferencia.Size = New System.Drawing.Size(85, 13)
        Me.LblDiferencia.TabIndex = 22
        Me.LblDiferencia.Text = "DIFERENCIA:"
        Me.LblDiferencia.Visible = False
        '
        'Pr_Frm_Proforma_Presupuestaria
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(991, 538)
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
        Me.Name = "Pr_Frm_Proforma_Presupuestaria"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.TxtPk, 0)
        Me.Controls.SetChildIndex(Me.PnlNroConsedoc, 0)
        Me.Controls.SetChildIndex(Me.TxtSeEjecutaV1, 0)
        Me.Controls.SetChildIndex(Me.LblNroRegistrosABC, 0)
        Me.Controls.SetChildIndex(Me.CntBuscarPorAbc, 0)
        Me.Controls.SetChildIndex(Me.PnlNavegacion, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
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
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.PnlControles, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Controls.SetChildIndex(Me.Label10, 0)
        Me.Controls.SetChildIndex(Me.TxtDiferencia, 0)
        Me.Controls.SetChildIndex(Me.LblDiferencia, 0)
        Me.Controls.SetChildIndex(Me.LblEstado, 0)
        Me.PnlControles.ResumeLayout(False)
        Me.PnlControles.PerformLayout()
        Me.PnlNavegacion.ResumeLayout(False)
        Me.PnlNroConsedoc.ResumeLayout(False)
        Me.PnlNroConsedoc.PerformLayout()
        Me.CntBuscarPorAbc.ResumeLayout(False)
        Me.CntBuscarPorAbc.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlIngresos.ResumeLayout(False)
        Me.PnlIngresos.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TxtSigTip As TextBox
    Friend WithEvents Txtacu_tip As TextBox
    Friend WithEvents Txtnum_com As TextBox
    Friend WithEvents Txtdes_cab As TextBox
    Friend WithEvents Dttfec_asi As DateTimePicker
    Friend WithEvents Dttfec_apr As DateTimePicker
    Friend WithEvents Grid1 As DataGridView
    Friend WithEvents PnlIngresos As Panel
    Friend WithEvents TxtValorIni As TextBox
    Friend WithEvents TxtPartida As TextBox
    Friend WithEvents TxtNomCue As TextBox
    Friend WithEvents BtnAgregar As Button
    Friend WithEvents Txttot_deb As TextBox
    Friend WithEvents Txttot_cre As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents BtnBuscarPartidagas As Button
    Friend WithEvents BtnBuscarPartidaIng As Button
    Friend WithEvents TxtSecDet As TextBox
    Friend WithEvents TxtTipoPresu As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents BtnQuitarPartida As Button
    Friend WithEvents TxtDiferencia As TextBox
    Friend WithEvents LblDiferencia As Label
End Class
