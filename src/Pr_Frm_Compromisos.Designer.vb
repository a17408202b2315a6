<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pr_Frm_Compromisos
    Inherits FrmClase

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
        Me.LblEnProceso = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.CntAnulaLiquida = New System.Windows.Forms.Panel()
        Me.Txtacu_tip1 = New System.Windows.Forms.TextBox()
        Me.Txtsig_tip1 = New System.Windows.Forms.TextBox()
        Me.LblAnulaLiquida = New System.Windows.Forms.Label()
        Me.Txtcod_proceso = New System.Windows.Forms.TextBox()
        Me.Txtpagosre = New System.Windows.Forms.TextBox()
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
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PnlIngresos = New System.Windows.Forms.Panel()
        Me.TxtCe = New System.Windows.Forms.TextBox()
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
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.Dttfec_apr = New System.Windows.Forms.DateTimePicker()
        Me.Dttfec_asi = New System.Windows.Forms.DateTimePicker()
        Me.Txtdes_cab = New System.Windows.Forms.TextBox()
        Me.Txtnum_com = New System.Windows.Forms.TextBox()
        Me.Txtacu_tip = New System.Windows.Forms.TextBox()
        Me.TxtSigTip = New System.Windows.Forms.TextBox()
        Me.txtTotCertificado = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtTotSaldo = New System.Windows.Forms.TextBox()
        Me.TxtTotUtilizado = New System.Windows.Forms.TextBox()
        Me.BtnLiquidar = New System.Windows.Forms.Button()
        Me.BtnAnular = New System.Windows.Forms.Button()
        Me.BtnVerSaldo = New System.Windows.Forms.Button()
        Me.BtnDuplicar = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LblModificadoPor = New System.Windows.Forms.Label()
        Me.LblCreadoPor = New System.Windows.Forms.Label()
        Me.Txtliquida = New System.Windows.Forms.TextBox()
        Me.LblTipoContrato = New System.Windows.Forms.Label()
        Me.CmbTipoContrato = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.BtnBuscaAdminQuitar = New System.Windows.Forms.Button()
        Me.BtnBuscaAdmin = New System.Windows.Forms.Button()
        Me.TxtAdmin_contrato_nombre = New System.Windows.Forms.TextBox()
        Me.TxtAdmin_contrato = New System.Windows.Forms.TextBox()
        Me.PnlCEAsociado = New System.Windows.Forms.Panel()
        Me.TxtNroCe = New System.Windows.Forms.TextBox()
        Me.LstAsociacion = New System.Windows.Forms.ListBox()
        Me.TxtAcu_tipCE = New System.Windows.Forms.TextBox()
        Me.TxtSig_tipCE = New System.Windows.Forms.TextBox()
        Me.LblCEAsociado = New System.Windows.Forms.Label()
        Me.BtnBuscaCertificacion = New System.Windows.Forms.Button()
        Me.ChkDesagrupar = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TxtValorContrato = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.PnlControles.SuspendLayout()
        Me.PnlNavegacion.SuspendLayout()
        Me.PnlNroConsedoc.SuspendLayout()
        Me.CntBuscarPorAbc.SuspendLayout()
        Me.CntAnulaLiquida.SuspendLayout()
        Me.Pnlsolicita.SuspendLayout()
        Me.PnlDepartam.SuspendLayout()
        Me.PnlIngresos.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.PnlCEAsociado.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(937, 483)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(1002, 23)
        Me.LblTitulo.Text = "COMPROMISOS PRESUPUESTARIOS"
        '
        'CmdEliminar
        '
        Me.CmdEliminar.Location = New System.Drawing.Point(331, 60)
        Me.CmdEliminar.Visible = False
        '
        'PnlControles
        '
        Me.PnlControles.Controls.Add(Me.BtnVerSaldo)
        Me.PnlControles.Controls.Add(Me.BtnDuplicar)
        Me.PnlControles.Controls.Add(Me.BtnAnular)
        Me.PnlControles.Controls.Add(Me.BtnLiquidar)
        Me.PnlControles.Location = New System.Drawing.Point(5, 487)
        Me.PnlControles.Size = New System.Drawing.Size(684, 60)
        Me.PnlControles.Controls.SetChildIndex(Me.CmdAprobar, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.CmdDesaprobar, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.BtnLiquidar, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.BtnAnular, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.CmdGrabar, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.CmdCancelar, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.CmdNuevo, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.CmdEditar, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.ChkNoHabilitar, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.ChkNuevoEditar, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.CmdImprimir, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.CmdBuscar, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.CmdEliminar, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.BtnDuplicar, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.BtnVerSaldo, 0)
        '
        'CmdDesaprobar
        '
        Me.CmdDesaprobar.Location = New System.Drawing.Point(332, 1)
        '
        'CmdAprobar
        '
        Me.CmdAprobar.Location = New System.Drawing.Point(332, 1)
        '
        'LblEstado
        '
        Me.LblEstado.Location = New System.Drawing.Point(860, 3)
        Me.LblEstado.Visible = True
        '
        'PnlNavegacion
        '
        Me.PnlNavegacion.Location = New System.Drawing.Point(695, 507)
        Me.PnlNavegacion.Visible = True
        '
        'PnlNroConsedoc
        '
        Me.PnlNroConsedoc.Location = New System.Drawing.Point(5, 1)
        '
        'LblNroRegistrosABC
        '
        Me.LblNroRegistrosABC.Location = New System.Drawing.Point(5, 439)
        Me.LblNroRegistrosABC.Visible = True
        '
        'CntBuscarPorAbc
        '
        Me.CntBuscarPorAbc.Location = New System.Drawing.Point(5, 455)
        Me.CntBuscarPorAbc.Visible = True
        '
        'TxtBuscarPorAbc
        '
        Me.TxtBuscarPorAbc.Location = New System.Drawing.Point(68, 2)
        '
        'TxtSeEjecutaV1
        '
        Me.TxtSeEjecutaV1.Text = "0"
        '
        'LblEnProceso
        '
        Me.LblEnProceso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblEnProceso.Location = New System.Drawing.Point(443, 25)
        Me.LblEnProceso.Name = "LblEnProceso"
        Me.LblEnProceso.Size = New System.Drawing.Size(367, 20)
        Me.LblEnProceso.TabIndex = 96
        Me.LblEnProceso.Text = "EN PROCESO"
        Me.LblEnProceso.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(450, 144)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(202, 13)
        Me.Label12.TabIndex = 95
        Me.Label12.Text = "Cod. Proceso / Nro. Tipo Contrato"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CntAnulaLiquida
        '
        Me.CntAnulaLiquida.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CntAnulaLiquida.Controls.Add(Me.Txtacu_tip1)
        Me.CntAnulaLiquida.Controls.Add(Me.Txtsig_tip1)
        Me.CntAnulaLiquida.Controls.Add(Me.LblAnulaLiquida)
        Me.CntAnulaLiquida.Location = New System.Drawing.Point(812, 22)
        Me.CntAnulaLiquida.Name = "CntAnulaLiquida"
        Me.CntAnulaLiquida.Size = New System.Drawing.Size(169, 27)
        Me.CntAnulaLiquida.TabIndex = 94
        Me.CntAnulaLiquida.Visible = False
        '
        'Txtacu_tip1
        '
        Me.Txtacu_tip1.Location = New System.Drawing.Point(47, 21)
        Me.Txtacu_tip1.Name = "Txtacu_tip1"
        Me.Txtacu_tip1.Size = New System.Drawing.Size(56, 20)
        Me.Txtacu_tip1.TabIndex = 72
        Me.Txtacu_tip1.Visible = False
        '
        'Txtsig_tip1
        '
        Me.Txtsig_tip1.Location = New System.Drawing.Point(8, 21)
        Me.Txtsig_tip1.Name = "Txtsig_tip1"
        Me.Txtsig_tip1.Size = New System.Drawing.Size(33, 20)
        Me.Txtsig_tip1.TabIndex = 71
        Me.Txtsig_tip1.Visible = False
        '
        'LblAnulaLiquida
        '
        Me.LblAnulaLiquida.AutoSize = True
        Me.LblAnulaLiquida.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAnulaLiquida.Location = New System.Drawing.Point(4, 5)
        Me.LblAnulaLiquida.Name = "LblAnulaLiquida"
        Me.LblAnulaLiquida.Size = New System.Drawing.Size(54, 13)
        Me.LblAnulaLiquida.TabIndex = 57
        Me.LblAnulaLiquida.Text = "Anula a:"
        '
        'Txtcod_proceso
        '
        Me.Txtcod_proceso.Enabled = False
        Me.Txtcod_proceso.Location = New System.Drawing.Point(446, 159)
        Me.Txtcod_proceso.Name = "Txtcod_proceso"
        Me.Txtcod_proceso.Size = New System.Drawing.Size(206, 20)
        Me.Txtcod_proceso.TabIndex = 93
        '
        'Txtpagosre
        '
        Me.Txtpagosre.Location = New System.Drawing.Point(754, 29)
        Me.Txtpagosre.Name = "Txtpagosre"
        Me.Txtpagosre.Size = New System.Drawing.Size(45, 20)
        Me.Txtpagosre.TabIndex = 92
        Me.Txtpagosre.Visible = False
        '
        'Pnlsolicita
        '
        Me.Pnlsolicita.Controls.Add(Me.BtnBuscaSolicita)
        Me.Pnlsolicita.Controls.Add(Me.Txtsolicita_nombre)
        Me.Pnlsolicita.Controls.Add(Me.Label14)
        Me.Pnlsolicita.Controls.Add(Me.Txtsolicita)
        Me.Pnlsolicita.Location = New System.Drawing.Point(446, 73)
        Me.Pnlsolicita.Name = "Pnlsolicita"
        Me.Pnlsolicita.Size = New System.Drawing.Size(429, 24)
        Me.Pnlsolicita.TabIndex = 91
        '
        'BtnBuscaSolicita
        '
        Me.BtnBuscaSolicita.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnBuscaSolicita.Enabled = False
        Me.BtnBuscaSolicita.Location = New System.Drawing.Point(397, 1)
        Me.BtnBuscaSolicita.Name = "BtnBuscaSolicita"
        Me.BtnBuscaSolicita.Size = New System.Drawing.Size(29, 23)
        Me.BtnBuscaSolicita.TabIndex = 38
        Me.BtnBuscaSolicita.Text = "..."
        Me.BtnBuscaSolicita.UseVisualStyleBackColor = True
        '
        'Txtsolicita_nombre
        '
        Me.Txtsolicita_nombre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtsolicita_nombre.Location = New System.Drawing.Point(96, 2)
        Me.Txtsolicita_nombre.Name = "Txtsolicita_nombre"
        Me.Txtsolicita_nombre.ReadOnly = True
        Me.Txtsolicita_nombre.Size = New System.Drawing.Size(301, 20)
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
        Me.Txtsolicita.Location = New System.Drawing.Point(431, 3)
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
        Me.PnlDepartam.Location = New System.Drawing.Point(446, 50)
        Me.PnlDepartam.Name = "PnlDepartam"
        Me.PnlDepartam.Size = New System.Drawing.Size(429, 24)
        Me.PnlDepartam.TabIndex = 90
        '
        'BtnBuscaDepartam
        '
        Me.BtnBuscaDepartam.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnBuscaDepartam.Enabled = False
        Me.BtnBuscaDepartam.Location = New System.Drawing.Point(397, 1)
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
        Me.TxtDepartam_nombre.Size = New System.Drawing.Size(301, 20)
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
        Me.TxtDepartam.Location = New System.Drawing.Point(432, 4)
        Me.TxtDepartam.Name = "TxtDepartam"
        Me.TxtDepartam.Size = New System.Drawing.Size(69, 20)
        Me.TxtDepartam.TabIndex = 39
        Me.TxtDepartam.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(48, 92)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 13)
        Me.Label5.TabIndex = 89
        Me.Label5.Text = "Descripción:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(36, 73)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 13)
        Me.Label4.TabIndex = 88
        Me.Label4.Text = "Comprobante:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(227, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(114, 13)
        Me.Label3.TabIndex = 87
        Me.Label3.Text = "Fecha Aprobación:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(47, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 13)
        Me.Label2.TabIndex = 86
        Me.Label2.Text = "Fecha Mov.:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(57, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 85
        Me.Label1.Text = "Nro. Mov.:"
        '
        'PnlIngresos
        '
        Me.PnlIngresos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlIngresos.Controls.Add(Me.TxtCe)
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
        Me.PnlIngresos.Location = New System.Drawing.Point(11, 181)
        Me.PnlIngresos.Name = "PnlIngresos"
        Me.PnlIngresos.Size = New System.Drawing.Size(991, 76)
        Me.PnlIngresos.TabIndex = 84
        '
        'TxtCe
        '
        Me.TxtCe.Location = New System.Drawing.Point(581, 53)
        Me.TxtCe.Name = "TxtCe"
        Me.TxtCe.Size = New System.Drawing.Size(68, 20)
        Me.TxtCe.TabIndex = 25
        Me.TxtCe.Text = "0"
        Me.TxtCe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtCe.Visible = False
        '
        'BtnQuitarPartida
        '
        Me.BtnQuitarPartida.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnQuitarPartida.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnQuitarPartida.Location = New System.Drawing.Point(849, 45)
        Me.BtnQuitarPartida.Name = "BtnQuitarPartida"
        Me.BtnQuitarPartida.Size = New System.Drawing.Size(65, 24)
        Me.BtnQuitarPartida.TabIndex = 24
        Me.BtnQuitarPartida.Text = "Quitar"
        Me.BtnQuitarPartida.UseVisualStyleBackColor = True
        '
        'TxtTipoPresu
        '
        Me.TxtTipoPresu.Location = New System.Drawing.Point(442, 53)
        Me.TxtTipoPresu.Name = "TxtTipoPresu"
        Me.TxtTipoPresu.Size = New System.Drawing.Size(64, 20)
        Me.TxtTipoPresu.TabIndex = 23
        Me.TxtTipoPresu.Text = "0"
        Me.TxtTipoPresu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtTipoPresu.Visible = False
        '
        'TxtSecDet
        '
        Me.TxtSecDet.Location = New System.Drawing.Point(512, 53)
        Me.TxtSecDet.Name = "TxtSecDet"
        Me.TxtSecDet.Size = New System.Drawing.Size(51, 20)
        Me.TxtSecDet.TabIndex = 22
        Me.TxtSecDet.Text = "0"
        Me.TxtSecDet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtSecDet.Visible = False
        '
        'BtnBuscarPartidagas
        '
        Me.BtnBuscarPartidagas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnBuscarPartidagas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBuscarPartidagas.Location = New System.Drawing.Point(517, 2)
        Me.BtnBuscarPartidagas.Name = "BtnBuscarPartidagas"
        Me.BtnBuscarPartidagas.Size = New System.Drawing.Size(66, 20)
        Me.BtnBuscarPartidagas.TabIndex = 21
        Me.BtnBuscarPartidagas.Text = "Gastos"
        Me.BtnBuscarPartidagas.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(94, 56)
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
        Me.BtnAgregar.Location = New System.Drawing.Point(917, 13)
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
        Me.TxtPartida.Size = New System.Drawing.Size(368, 20)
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
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(10, 259)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.Size = New System.Drawing.Size(992, 175)
        Me.Grid1.TabIndex = 83
        '
        'Dttfec_apr
        '
        Me.Dttfec_apr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Dttfec_apr.CustomFormat = "yyyy-MM-dd"
        Me.Dttfec_apr.Enabled = False
        Me.Dttfec_apr.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dttfec_apr.Location = New System.Drawing.Point(344, 51)
        Me.Dttfec_apr.Name = "Dttfec_apr"
        Me.Dttfec_apr.Size = New System.Drawing.Size(100, 20)
        Me.Dttfec_apr.TabIndex = 82
        '
        'Dttfec_asi
        '
        Me.Dttfec_asi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Dttfec_asi.CustomFormat = "yyyy-MM-dd"
        Me.Dttfec_asi.Enabled = False
        Me.Dttfec_asi.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dttfec_asi.Location = New System.Drawing.Point(128, 50)
        Me.Dttfec_asi.Name = "Dttfec_asi"
        Me.Dttfec_asi.Size = New System.Drawing.Size(100, 20)
        Me.Dttfec_asi.TabIndex = 81
        '
        'Txtdes_cab
        '
        Me.Txtdes_cab.Location = New System.Drawing.Point(128, 92)
        Me.Txtdes_cab.Multiline = True
        Me.Txtdes_cab.Name = "Txtdes_cab"
        Me.Txtdes_cab.ReadOnly = True
        Me.Txtdes_cab.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Txtdes_cab.Size = New System.Drawing.Size(316, 87)
        Me.Txtdes_cab.TabIndex = 80
        '
        'Txtnum_com
        '
        Me.Txtnum_com.Enabled = False
        Me.Txtnum_com.Location = New System.Drawing.Point(127, 71)
        Me.Txtnum_com.Name = "Txtnum_com"
        Me.Txtnum_com.Size = New System.Drawing.Size(317, 20)
        Me.Txtnum_com.TabIndex = 79
        '
        'Txtacu_tip
        '
        Me.Txtacu_tip.Enabled = False
        Me.Txtacu_tip.Location = New System.Drawing.Point(162, 29)
        Me.Txtacu_tip.Name = "Txtacu_tip"
        Me.Txtacu_tip.Size = New System.Drawing.Size(66, 20)
        Me.Txtacu_tip.TabIndex = 78
        '
        'TxtSigTip
        '
        Me.TxtSigTip.Enabled = False
        Me.TxtSigTip.Location = New System.Drawing.Point(128, 29)
        Me.TxtSigTip.Name = "TxtSigTip"
        Me.TxtSigTip.Size = New System.Drawing.Size(28, 20)
        Me.TxtSigTip.TabIndex = 77
        '
        'txtTotCertificado
        '
        Me.txtTotCertificado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotCertificado.Location = New System.Drawing.Point(693, 445)
        Me.txtTotCertificado.Name = "txtTotCertificado"
        Me.txtTotCertificado.ReadOnly = True
        Me.txtTotCertificado.Size = New System.Drawing.Size(92, 20)
        Me.txtTotCertificado.TabIndex = 100
        Me.txtTotCertificado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(622, 448)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(67, 13)
        Me.Label10.TabIndex = 99
        Me.Label10.Text = "TOTALES:"
        '
        'TxtTotSaldo
        '
        Me.TxtTotSaldo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotSaldo.Location = New System.Drawing.Point(880, 445)
        Me.TxtTotSaldo.Name = "TxtTotSaldo"
        Me.TxtTotSaldo.ReadOnly = True
        Me.TxtTotSaldo.Size = New System.Drawing.Size(92, 20)
        Me.TxtTotSaldo.TabIndex = 98
        Me.TxtTotSaldo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtTotUtilizado
        '
        Me.TxtTotUtilizado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotUtilizado.Location = New System.Drawing.Point(787, 445)
        Me.TxtTotUtilizado.Name = "TxtTotUtilizado"
        Me.TxtTotUtilizado.ReadOnly = True
        Me.TxtTotUtilizado.Size = New System.Drawing.Size(92, 20)
        Me.TxtTotUtilizado.TabIndex = 97
        Me.TxtTotUtilizado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BtnLiquidar
        '
        Me.BtnLiquidar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnLiquidar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnLiquidar.Image = My.Resources.Resources.btn_liquidar
        Me.BtnLiquidar.Location = New System.Drawing.Point(415, 1)
        Me.BtnLiquidar.Name = "BtnLiquidar"
        Me.BtnLiquidar.Size = New System.Drawing.Size(85, 57)
        Me.BtnLiquidar.TabIndex = 81
        Me.BtnLiquidar.Text = "Liquidar"
        Me.BtnLiquidar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnLiquidar.UseVisualStyleBackColor = True
        Me.BtnLiquidar.Visible = False
        '
        'BtnAnular
        '
        Me.BtnAnular.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAnular.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAnular.Image = My.Resources.Resources.btn_anular
        Me.BtnAnular.Location = New System.Drawing.Point(415, 1)
        Me.BtnAnular.Name = "BtnAnular"
        Me.BtnAnular.Size = New System.Drawing.Size(85, 57)
        Me.BtnAnular.TabIndex = 80
        Me.BtnAnular.Text = "Anular"
        Me.BtnAnular.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnAnular.UseVisualStyleBackColor = True
        Me.BtnAnular.Visible = False
        '
        'BtnVerSaldo
        '
        Me.BtnVerSaldo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnVerSaldo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnVerSaldo.Image = My.Resources.Resources.CmdVerDetalle
        Me.BtnVerSaldo.Location = New System.Drawing.Point(597, 3)
        Me.BtnVerSaldo.Name = "BtnVerSaldo"
        Me.BtnVerSaldo.Size = New System.Drawing.Size(84, 57)
        Me.BtnVerSaldo.TabIndex = 83
        Me.BtnVerSaldo.Text = "Ver Saldo"
        Me.BtnVerSaldo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnVerSaldo.UseVisualStyleBackColor = True
        '
        'BtnDuplicar
        '
        Me.BtnDuplicar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnDuplicar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDuplicar.Image = My.Resources.Resources.btn_copiar
        Me.BtnDuplicar.Location = New System.Drawing.Point(506, 1)
        Me.BtnDuplicar.Name = "BtnDuplicar"
        Me.BtnDuplicar.Size = New System.Drawing.Size(85, 57)
        Me.BtnDuplicar.TabIndex = 82
        Me.BtnDuplicar.Text = "Duplicar"
        Me.BtnDuplicar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnDuplicar.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.LblModificadoPor)
        Me.Panel1.Controls.Add(Me.LblCreadoPor)
        Me.Panel1.Location = New System.Drawing.Point(5, 549)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(391, 18)
        Me.Panel1.TabIndex = 101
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
        'Txtliquida
        '
        Me.Txtliquida.Location = New System.Drawing.Point(972, 138)
        Me.Txtliquida.Name = "Txtliquida"
        Me.Txtliquida.Size = New System.Drawing.Size(30, 20)
        Me.Txtliquida.TabIndex = 102
        Me.Txtliquida.Visible = False
        '
        'LblTipoContrato
        '
        Me.LblTipoContrato.AutoSize = True
        Me.LblTipoContrato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTipoContrato.Location = New System.Drawing.Point(665, 142)
        Me.LblTipoContrato.Name = "LblTipoContrato"
        Me.LblTipoContrato.Size = New System.Drawing.Size(88, 13)
        Me.LblTipoContrato.TabIndex = 103
        Me.LblTipoContrato.Text = "Tipo Contrato:"
        '
        'CmbTipoContrato
        '
        Me.CmbTipoContrato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmbTipoContrato.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTipoContrato.Enabled = False
        Me.CmbTipoContrato.FormattingEnabled = True
        Me.CmbTipoContrato.Location = New System.Drawing.Point(668, 158)
        Me.CmbTipoContrato.Name = "CmbTipoContrato"
        Me.CmbTipoContrato.Size = New System.Drawing.Size(206, 21)
        Me.CmbTipoContrato.TabIndex = 104
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(4, 4)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(88, 13)
        Me.Label15.TabIndex = 105
        Me.Label15.Text = "Adm. Contrat.:"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.BtnBuscaAdminQuitar)
        Me.Panel2.Controls.Add(Me.BtnBuscaAdmin)
        Me.Panel2.Controls.Add(Me.TxtAdmin_contrato_nombre)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.TxtAdmin_contrato)
        Me.Panel2.Location = New System.Drawing.Point(446, 96)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(429, 24)
        Me.Panel2.TabIndex = 106
        '
        'BtnBuscaAdminQuitar
        '
        Me.BtnBuscaAdminQuitar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnBuscaAdminQuitar.Enabled = False
        Me.BtnBuscaAdminQuitar.Location = New System.Drawing.Point(367, 1)
        Me.BtnBuscaAdminQuitar.Name = "BtnBuscaAdminQuitar"
        Me.BtnBuscaAdminQuitar.Size = New System.Drawing.Size(29, 23)
        Me.BtnBuscaAdminQuitar.TabIndex = 106
        Me.BtnBuscaAdminQuitar.Text = "-"
        Me.BtnBuscaAdminQuitar.UseVisualStyleBackColor = True
        '
        'BtnBuscaAdmin
        '
        Me.BtnBuscaAdmin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnBuscaAdmin.Enabled = False
        Me.BtnBuscaAdmin.Location = New System.Drawing.Point(397, 1)
        Me.BtnBuscaAdmin.Name = "BtnBuscaAdmin"
        Me.BtnBuscaAdmin.Size = New System.Drawing.Size(29, 23)
        Me.BtnBuscaAdmin.TabIndex = 38
        Me.BtnBuscaAdmin.Text = "+"
        Me.BtnBuscaAdmin.UseVisualStyleBackColor = True
        '
        'TxtAdmin_contrato_nombre
        '
        Me.TxtAdmin_contrato_nombre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAdmin_contrato_nombre.Location = New System.Drawing.Point(95, 2)
        Me.TxtAdmin_contrato_nombre.Name = "TxtAdmin_contrato_nombre"
        Me.TxtAdmin_contrato_nombre.ReadOnly = True
        Me.TxtAdmin_contrato_nombre.Size = New System.Drawing.Size(271, 20)
        Me.TxtAdmin_contrato_nombre.TabIndex = 37
        '
        'TxtAdmin_contrato
        '
        Me.TxtAdmin_contrato.Enabled = False
        Me.TxtAdmin_contrato.Location = New System.Drawing.Point(431, 3)
        Me.TxtAdmin_contrato.Name = "TxtAdmin_contrato"
        Me.TxtAdmin_contrato.Size = New System.Drawing.Size(69, 20)
        Me.TxtAdmin_contrato.TabIndex = 39
        Me.TxtAdmin_contrato.Visible = False
        '
        'PnlCEAsociado
        '
        Me.PnlCEAsociado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PnlCEAsociado.Controls.Add(Me.TxtNroCe)
        Me.PnlCEAsociado.Controls.Add(Me.LstAsociacion)
        Me.PnlCEAsociado.Controls.Add(Me.TxtAcu_tipCE)
        Me.PnlCEAsociado.Controls.Add(Me.TxtSig_tipCE)
        Me.PnlCEAsociado.Controls.Add(Me.LblCEAsociado)
        Me.PnlCEAsociado.Location = New System.Drawing.Point(889, 54)
        Me.PnlCEAsociado.Name = "PnlCEAsociado"
        Me.PnlCEAsociado.Size = New System.Drawing.Size(113, 79)
        Me.PnlCEAsociado.TabIndex = 107
        Me.PnlCEAsociado.Visible = False
        '
        'TxtNroCe
        '
        Me.TxtNroCe.Location = New System.Drawing.Point(81, 14)
        Me.TxtNroCe.Name = "TxtNroCe"
        Me.TxtNroCe.Size = New System.Drawing.Size(25, 20)
        Me.TxtNroCe.TabIndex = 74
        Me.TxtNroCe.Visible = False
        '
        'LstAsociacion
        '
        Me.LstAsociacion.FormattingEnabled = True
        Me.LstAsociacion.Location = New System.Drawing.Point(3, 19)
        Me.LstAsociacion.Name = "LstAsociacion"
        Me.LstAsociacion.Size = New System.Drawing.Size(80, 56)
        Me.LstAsociacion.TabIndex = 73
        '
        'TxtAcu_tipCE
        '
        Me.TxtAcu_tipCE.Location = New System.Drawing.Point(82, 52)
        Me.TxtAcu_tipCE.Name = "TxtAcu_tipCE"
        Me.TxtAcu_tipCE.Size = New System.Drawing.Size(21, 20)
        Me.TxtAcu_tipCE.TabIndex = 72
        Me.TxtAcu_tipCE.Visible = False
        '
        'TxtSig_tipCE
        '
        Me.TxtSig_tipCE.Location = New System.Drawing.Point(81, 34)
        Me.TxtSig_tipCE.Name = "TxtSig_tipCE"
        Me.TxtSig_tipCE.Size = New System.Drawing.Size(25, 20)
        Me.TxtSig_tipCE.TabIndex = 71
        Me.TxtSig_tipCE.Visible = False
        '
        'LblCEAsociado
        '
        Me.LblCEAsociado.AutoSize = True
        Me.LblCEAsociado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCEAsociado.Location = New System.Drawing.Point(3, 3)
        Me.LblCEAsociado.Name = "LblCEAsociado"
        Me.LblCEAsociado.Size = New System.Drawing.Size(70, 13)
        Me.LblCEAsociado.TabIndex = 57
        Me.LblCEAsociado.Text = "ASOCIADO"
        '
        'BtnBuscaCertificacion
        '
        Me.BtnBuscaCertificacion.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnBuscaCertificacion.Enabled = False
        Me.BtnBuscaCertificacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBuscaCertificacion.Location = New System.Drawing.Point(893, 135)
        Me.BtnBuscaCertificacion.Name = "BtnBuscaCertificacion"
        Me.BtnBuscaCertificacion.Size = New System.Drawing.Size(81, 23)
        Me.BtnBuscaCertificacion.TabIndex = 108
        Me.BtnBuscaCertificacion.Text = "Asociar CE"
        Me.BtnBuscaCertificacion.UseVisualStyleBackColor = True
        '
        'ChkDesagrupar
        '
        Me.ChkDesagrupar.AutoSize = True
        Me.ChkDesagrupar.Location = New System.Drawing.Point(642, 31)
        Me.ChkDesagrupar.Name = "ChkDesagrupar"
        Me.ChkDesagrupar.Size = New System.Drawing.Size(81, 17)
        Me.ChkDesagrupar.TabIndex = 109
        Me.ChkDesagrupar.Text = "CheckBox1"
        Me.ChkDesagrupar.UseVisualStyleBackColor = True
        Me.ChkDesagrupar.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(448, 123)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(88, 13)
        Me.Label16.TabIndex = 111
        Me.Label16.Text = "Valor Contrato"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtValorContrato
        '
        Me.TxtValorContrato.Enabled = False
        Me.TxtValorContrato.Location = New System.Drawing.Point(541, 121)
        Me.TxtValorContrato.Name = "TxtValorContrato"
        Me.TxtValorContrato.Size = New System.Drawing.Size(110, 20)
        Me.TxtValorContrato.TabIndex = 110
        Me.TxtValorContrato.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(863, 484)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(31, 24)
        Me.Button1.TabIndex = 112
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'Pr_Frm_Compromisos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1006, 569)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.TxtValorContrato)
        Me.Controls.Add(Me.ChkDesagrupar)
        Me.Controls.Add(Me.BtnBuscaCertificacion)
        Me.Controls.Add(Me.PnlCEAsociado)
        Me.Controls.Add(Me.CntAnulaLiquida)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.CmbTipoContrato)
        Me.Controls.Add(Me.LblTipoContrato)
        Me.Controls.Add(Me.Txtliquida)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtTotCertificado)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TxtTotSaldo)
        Me.Controls.Add(Me.TxtTotUtilizado)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Txtcod_proceso)
        Me.Controls.Add(Me.Txtpagosre)
        Me.Controls.Add(Me.Pnlsolicita)
        Me.Controls.Add(Me.PnlDepartam)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PnlIngresos)
        Me.Controls.Add(Me.Dttfec_apr)
        Me.Controls.Add(Me.Dttfec_asi)
        Me.Controls.Add(Me.Txtdes_cab)
        Me.Controls.Add(Me.Txtnum_com)
        Me.Controls.Add(Me.Txtacu_tip)
        Me.Controls.Add(Me.TxtSigTip)
        Me.Controls.Add(Me.LblEnProceso)
        Me.Controls.Add(Me.Grid1)
        Me.Name = "Pr_Frm_Compromisos"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.TxtPk, 0)
        Me.Controls.SetChildIndex(Me.PnlNroConsedoc, 0)
        Me.Controls.SetChildIndex(Me.TxtSeEjecutaV1, 0)
        Me.Controls.SetChildIndex(Me.LblNroRegistrosABC, 0)
        Me.Controls.SetChildIndex(Me.CntBuscarPorAbc, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.LblEnProceso, 0)
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.PnlControles, 0)
        Me.Controls.SetChildIndex(Me.PnlNavegacion, 0)
        Me.Controls.SetChildIndex(Me.TxtSigTip, 0)
        Me.Controls.SetChildIndex(Me.Txtacu_tip, 0)
        Me.Controls.SetChildIndex(Me.Txtnum_com, 0)
        Me.Controls.SetChildIndex(Me.Txtdes_cab, 0)
        Me.Controls.SetChildIndex(Me.Dttfec_asi, 0)
        Me.Controls.SetChildIndex(Me.Dttfec_apr, 0)
        Me.Controls.SetChildIndex(Me.PnlIngresos, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Controls.SetChildIndex(Me.PnlDepartam, 0)
        Me.Controls.SetChildIndex(Me.Pnlsolicita, 0)
        Me.Controls.SetChildIndex(Me.Txtpagosre, 0)
        Me.Controls.SetChildIndex(Me.Txtcod_proceso, 0)
        Me.Controls.SetChildIndex(Me.Label12, 0)
        Me.Controls.SetChildIndex(Me.TxtTotUtilizado, 0)
        Me.Controls.SetChildIndex(Me.TxtTotSaldo, 0)
        Me.Controls.SetChildIndex(Me.Label10, 0)
        Me.Controls.SetChildIndex(Me.txtTotCertificado, 0)
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.Controls.SetChildIndex(Me.Txtliquida, 0)
        Me.Controls.SetChildIndex(Me.LblTipoContrato, 0)
        Me.Controls.SetChildIndex(Me.CmbTipoContrato, 0)
        Me.Controls.SetChildIndex(Me.Panel2, 0)
        Me.Controls.SetChildIndex(Me.CntAnulaLiquida, 0)
        Me.Controls.SetChildIndex(Me.PnlCEAsociado, 0)
        Me.Controls.SetChildIndex(Me.BtnBuscaCertificacion, 0)
        Me.Controls.SetChildIndex(Me.ChkDesagrupar, 0)
        Me.Controls.SetChildIndex(Me.TxtValorContrato, 0)
        Me.Controls.SetChildIndex(Me.Label16, 0)
        Me.Controls.SetChildIndex(Me.Button1, 0)
        Me.Controls.SetChildIndex(Me.LblEstado, 0)
        Me.PnlControles.ResumeLayout(False)
        Me.PnlControles.PerformLayout()
        Me.PnlNavegacion.ResumeLayout(False)
        Me.PnlNroConsedoc.ResumeLayout(False)
        Me.PnlNroConsedoc.PerformLayout()
        Me.CntBuscarPorAbc.ResumeLayout(False)
        Me.CntBuscarPorAbc.PerformLayout()
        Me.CntAnulaLiquida.ResumeLayout(False)
        Me.CntAnulaLiquida.PerformLayout()
        Me.Pnlsolicita.ResumeLayout(False)
        Me.Pnlsolicita.PerformLayout()
        Me.PnlDepartam.ResumeLayout(False)
        Me.PnlDepartam.PerformLayout()
        Me.PnlIngresos.ResumeLayout(False)
        Me.PnlIngresos.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.PnlCEAsociado.ResumeLayout(False)
        Me.PnlCEAsociado.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblEnProceso As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents CntAnulaLiquida As Panel
    Friend WithEvents Txtacu_tip1 As TextBox
    Friend WithEvents Txtsig_tip1 As TextBox
    Friend WithEvents LblAnulaLiquida As Label
    Friend WithEvents Txtcod_proceso As TextBox
    Friend WithEvents Txtpagosre As TextBox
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
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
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
    Friend WithEvents Grid1 As DataGridView
    Friend WithEvents Dttfec_apr As DateTimePicker
    Friend WithEvents Dttfec_asi As DateTimePicker
    Friend WithEvents Txtdes_cab As TextBox
    Friend WithEvents Txtnum_com As TextBox
    Friend WithEvents Txtacu_tip As TextBox
    Friend WithEvents TxtSigTip As TextBox
    Friend WithEvents txtTotCertificado As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents TxtTotSaldo As TextBox
    Friend WithEvents TxtTotUtilizado As TextBox
    Friend WithEvents BtnLiquidar As Button
    Friend WithEvents BtnAnular As Button
    Friend WithEvents BtnVerSaldo As Button
    Friend WithEvents BtnDuplicar As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label11 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents LblModificadoPor As Label
    Friend WithEvents LblCreadoPor As Label
    Friend WithEvents Txtliquida As TextBox
    Friend WithEvents LblTipoContrato As Label
    Friend WithEvents CmbTipoContrato As ComboBox
    Friend WithEvents Label15 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents BtnBuscaAdmin As Button
    Friend WithEvents TxtAdmin_contrato_nombre As TextBox
    Friend WithEvents TxtAdmin_contrato As TextBox
    Friend WithEvents PnlCEAsociado As Panel
    Friend WithEvents TxtAcu_tipCE As TextBox
    Friend WithEvents TxtSig_tipCE As TextBox
    Friend WithEvents LblCEAsociado As Label
    Friend WithEvents BtnBuscaCertificacion As Button
    Friend WithEvents LstAsociacion As ListBox
    Friend WithEvents TxtNroCe As TextBox
    Friend WithEvents ChkDesagrupar As CheckBox
    Friend WithEvents TxtCe As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents TxtValorContrato As TextBox
    Friend WithEvents BtnBuscaAdminQuitar As Button
    Friend WithEvents Button1 As Button
End Class
