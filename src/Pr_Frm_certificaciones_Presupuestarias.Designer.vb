<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pr_Frm_Certificaciones_Presupuestarias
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
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtTotSaldo = New System.Windows.Forms.TextBox()
        Me.TxtTotUtilizado = New System.Windows.Forms.TextBox()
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
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.Dttfec_apr = New System.Windows.Forms.DateTimePicker()
        Me.Dttfec_asi = New System.Windows.Forms.DateTimePicker()
        Me.Txtdes_cab = New System.Windows.Forms.TextBox()
        Me.Txtnum_com = New System.Windows.Forms.TextBox()
        Me.Txtacu_tip = New System.Windows.Forms.TextBox()
        Me.TxtSigTip = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LblModificadoPor = New System.Windows.Forms.Label()
        Me.LblCreadoPor = New System.Windows.Forms.Label()
        Me.Txtpagosre = New System.Windows.Forms.TextBox()
        Me.Txtcod_proceso = New System.Windows.Forms.TextBox()
        Me.Txtliquida = New System.Windows.Forms.TextBox()
        Me.txtTotCertificado = New System.Windows.Forms.TextBox()
        Me.CntAnulaLiquida = New System.Windows.Forms.Panel()
        Me.CmdDocScaner = New System.Windows.Forms.Button()
        Me.Txtacu_tip1 = New System.Windows.Forms.TextBox()
        Me.Txtsig_tip1 = New System.Windows.Forms.TextBox()
        Me.LblAnulaLiquida = New System.Windows.Forms.Label()
        Me.BtnAnular = New System.Windows.Forms.Button()
        Me.BtnLiquidar = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.LblEnProceso = New System.Windows.Forms.Label()
        Me.BtnDuplicar = New System.Windows.Forms.Button()
        Me.BtnVerSaldo = New System.Windows.Forms.Button()
        Me.BtnVerCompromisos = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.CmbTipoContratacion = New System.Windows.Forms.ComboBox()
        Me.PnlCodAdmin = New System.Windows.Forms.Panel()
        Me.BtnCodAdminQuitar = New System.Windows.Forms.Button()
        Me.BtnCodAdmin = New System.Windows.Forms.Button()
        Me.TxtCodAdminNombre = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TxtCodAdmin = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TxtValorContrato = New System.Windows.Forms.TextBox()
        Me.PnlControles.SuspendLayout()
        Me.PnlNavegacion.SuspendLayout()
        Me.PnlNroConsedoc.SuspendLayout()
        Me.CntBuscarPorAbc.SuspendLayout()
        Me.Pnlsolicita.SuspendLayout()
        Me.PnlDepartam.SuspendLayout()
        Me.PnlIngresos.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.CntAnulaLiquida.SuspendLayout()
        Me.PnlCodAdmin.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(965, 494)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(1046, 23)
        Me.LblTitulo.Text = "CERTIFICACIONES PRESUPUESTARIAS"
        '
        'CmdImprimir
        '
        Me.CmdImprimir.Location = New System.Drawing.Point(249, 2)
        Me.CmdImprimir.Size = New System.Drawing.Size(80, 57)
        '
        'CmdNuevo
        '
        Me.CmdNuevo.Location = New System.Drawing.Point(3, 2)
        Me.CmdNuevo.Size = New System.Drawing.Size(80, 57)
        '
        'CmdGrabar
        '
        Me.CmdGrabar.Location = New System.Drawing.Point(3, 2)
        Me.CmdGrabar.Size = New System.Drawing.Size(80, 57)
        '
        'CmdEditar
        '
        Me.CmdEditar.Location = New System.Drawing.Point(85, 2)
        Me.CmdEditar.Size = New System.Drawing.Size(80, 57)
        '
        'CmdCancelar
        '
        Me.CmdCancelar.Location = New System.Drawing.Point(85, 2)
        Me.CmdCancelar.Size = New System.Drawing.Size(80, 57)
        '
        'CmdEliminar
        '
        Me.CmdEliminar.Location = New System.Drawing.Point(296, 56)
        Me.CmdEliminar.Visible = False
        '
        'CmdBuscar
        '
        Me.CmdBuscar.Location = New System.Drawing.Point(167, 2)
        Me.CmdBuscar.Size = New System.Drawing.Size(80, 57)
        '
        'PnlControles
        '
        Me.PnlControles.Controls.Add(Me.BtnLiquidar)
        Me.PnlControles.Controls.Add(Me.BtnAnular)
        Me.PnlControles.Controls.Add(Me.BtnVerCompromisos)
        Me.PnlControles.Controls.Add(Me.BtnVerSaldo)
        Me.PnlControles.Controls.Add(Me.BtnDuplicar)
        Me.PnlControles.Location = New System.Drawing.Point(5, 491)
        Me.PnlControles.Size = New System.Drawing.Size(762, 61)
        Me.PnlControles.Controls.SetChildIndex(Me.BtnDuplicar, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.CmdGrabar, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.CmdCancelar, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.ChkNoHabilitar, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.ChkNuevoEditar, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.CmdImprimir, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.CmdNuevo, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.CmdEditar, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.CmdBuscar, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.CmdEliminar, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.BtnVerSaldo, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.BtnVerCompromisos, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.CmdDesaprobar, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.CmdAprobar, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.BtnAnular, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.BtnLiquidar, 0)
        '
        'CmdDesaprobar
        '
        Me.CmdDesaprobar.Location = New System.Drawing.Point(333, 2)
        Me.CmdDesaprobar.Size = New System.Drawing.Size(80, 57)
        '
        'CmdAprobar
        '
        Me.CmdAprobar.Location = New System.Drawing.Point(333, 2)
        Me.CmdAprobar.Size = New System.Drawing.Size(80, 57)
        '
        'LblEstado
        '
        Me.LblEstado.Location = New System.Drawing.Point(864, 0)
        Me.LblEstado.Visible = True
        '
        'PnlNavegacion
        '
        Me.PnlNavegacion.Location = New System.Drawing.Point(770, 512)
        Me.PnlNavegacion.Visible = True
        '
        'PnlNroConsedoc
        '
        Me.PnlNroConsedoc.Location = New System.Drawing.Point(5, 7)
        '
        'LblNroRegistrosABC
        '
        Me.LblNroRegistrosABC.Location = New System.Drawing.Point(6, 443)
        Me.LblNroRegistrosABC.Visible = True
        '
        'CntBuscarPorAbc
        '
        Me.CntBuscarPorAbc.Location = New System.Drawing.Point(5, 459)
        Me.CntBuscarPorAbc.Visible = True
        '
        'TxtBuscarPorAbc
        '
        Me.TxtBuscarPorAbc.Location = New System.Drawing.Point(69, 2)
        '
        'TxtSeEjecutaV1
        '
        Me.TxtSeEjecutaV1.Location = New System.Drawing.Point(629, 463)
        Me.TxtSeEjecutaV1.Size = New System.Drawing.Size(37, 20)
        Me.TxtSeEjecutaV1.Text = "0"
        '
        'Pnlsolicita
        '
        Me.Pnlsolicita.Controls.Add(Me.BtnBuscaSolicita)
        Me.Pnlsolicita.Controls.Add(Me.Txtsolicita_nombre)
        Me.Pnlsolicita.Controls.Add(Me.Label14)
        Me.Pnlsolicita.Controls.Add(Me.Txtsolicita)
        Me.Pnlsolicita.Location = New System.Drawing.Point(33, 114)
        Me.Pnlsolicita.Name = "Pnlsolicita"
        Me.Pnlsolicita.Size = New System.Drawing.Size(492, 24)
        Me.Pnlsolicita.TabIndex = 66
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
        Me.PnlDepartam.Location = New System.Drawing.Point(33, 91)
        Me.PnlDepartam.Name = "PnlDepartam"
        Me.PnlDepartam.Size = New System.Drawing.Size(492, 24)
        Me.PnlDepartam.TabIndex = 65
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
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(639, 445)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(67, 13)
        Me.Label10.TabIndex = 60
        Me.Label10.Text = "TOTALES:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(251, 53)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 13)
        Me.Label5.TabIndex = 59
        Me.Label5.Text = "Descripción:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(239, 34)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 13)
        Me.Label4.TabIndex = 58
        Me.Label4.Text = "Comprobante:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(11, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(114, 13)
        Me.Label3.TabIndex = 57
        Me.Label3.Text = "Fecha Aprobación:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(47, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 13)
        Me.Label2.TabIndex = 56
        Me.Label2.Text = "Fecha Mov.:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(57, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 55
        Me.Label1.Text = "Nro. Mov.:"
        '
        'TxtTotSaldo
        '
        Me.TxtTotSaldo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotSaldo.Location = New System.Drawing.Point(894, 442)
        Me.TxtTotSaldo.Name = "TxtTotSaldo"
        Me.TxtTotSaldo.ReadOnly = True
        Me.TxtTotSaldo.Size = New System.Drawing.Size(92, 20)
        Me.TxtTotSaldo.TabIndex = 54
        Me.TxtTotSaldo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtTotUtilizado
        '
        Me.TxtTotUtilizado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotUtilizado.Location = New System.Drawing.Point(802, 442)
        Me.TxtTotUtilizado.Name = "TxtTotUtilizado"
        Me.TxtTotUtilizado.ReadOnly = True
        Me.TxtTotUtilizado.Size = New System.Drawing.Size(92, 20)
        Me.TxtTotUtilizado.TabIndex = 53
        Me.TxtTotUtilizado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me.PnlIngresos.Enabled = False
        Me.PnlIngresos.Location = New System.Drawing.Point(35, 186)
        Me.PnlIngresos.Name = "PnlIngresos"
        Me.PnlIngresos.Size = New System.Drawing.Size(973, 75)
        Me.PnlIngresos.TabIndex = 52
        '
        'BtnQuitarPartida
        '
        Me.BtnQuitarPartida.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnQuitarPartida.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnQuitarPartida.Location = New System.Drawing.Point(830, 43)
        Me.BtnQuitarPartida.Name = "BtnQuitarPartida"
        Me.BtnQuitarPartida.Size = New System.Drawing.Size(65, 24)
        Me.BtnQuitarPartida.TabIndex = 24
        Me.BtnQuitarPartida.Text = "Quitar"
        Me.BtnQuitarPartida.UseVisualStyleBackColor = True
        '
        'TxtTipoPresu
        '
        Me.TxtTipoPresu.Location = New System.Drawing.Point(478, 51)
        Me.TxtTipoPresu.Name = "TxtTipoPresu"
        Me.TxtTipoPresu.Size = New System.Drawing.Size(64, 20)
        Me.TxtTipoPresu.TabIndex = 23
        Me.TxtTipoPresu.Text = "0"
        Me.TxtTipoPresu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtTipoPresu.Visible = False
        '
        'TxtSecDet
        '
        Me.TxtSecDet.Location = New System.Drawing.Point(547, 51)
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
        Me.BtnBuscarPartidagas.Location = New System.Drawing.Point(563, 0)
        Me.BtnBuscarPartidagas.Name = "BtnBuscarPartidagas"
        Me.BtnBuscarPartidagas.Size = New System.Drawing.Size(66, 23)
        Me.BtnBuscarPartidagas.TabIndex = 21
        Me.BtnBuscarPartidagas.Text = "Gastos"
        Me.BtnBuscarPartidagas.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(94, 54)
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
        Me.BtnAgregar.Location = New System.Drawing.Point(901, 11)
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
        Me.TxtNomCue.Size = New System.Drawing.Size(681, 27)
        Me.TxtNomCue.TabIndex = 9
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(10, 265)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.Size = New System.Drawing.Size(1023, 175)
        Me.Grid1.TabIndex = 51
        '
        'Dttfec_apr
        '
        Me.Dttfec_apr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Dttfec_apr.CustomFormat = "yyyy-MM-dd"
        Me.Dttfec_apr.Enabled = False
        Me.Dttfec_apr.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dttfec_apr.Location = New System.Drawing.Point(128, 71)
        Me.Dttfec_apr.Name = "Dttfec_apr"
        Me.Dttfec_apr.Size = New System.Drawing.Size(100, 20)
        Me.Dttfec_apr.TabIndex = 50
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
        Me.Dttfec_asi.TabIndex = 49
        '
        'Txtdes_cab
        '
        Me.Txtdes_cab.Location = New System.Drawing.Point(331, 53)
        Me.Txtdes_cab.Multiline = True
        Me.Txtdes_cab.Name = "Txtdes_cab"
        Me.Txtdes_cab.ReadOnly = True
        Me.Txtdes_cab.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Txtdes_cab.Size = New System.Drawing.Size(406, 39)
        Me.Txtdes_cab.TabIndex = 48
        '
        'Txtnum_com
        '
        Me.Txtnum_com.Enabled = False
        Me.Txtnum_com.Location = New System.Drawing.Point(330, 32)
        Me.Txtnum_com.Name = "Txtnum_com"
        Me.Txtnum_com.Size = New System.Drawing.Size(407, 20)
        Me.Txtnum_com.TabIndex = 47
        '
        'Txtacu_tip
        '
        Me.Txtacu_tip.Enabled = False
        Me.Txtacu_tip.Location = New System.Drawing.Point(162, 29)
        Me.Txtacu_tip.Name = "Txtacu_tip"
        Me.Txtacu_tip.Size = New System.Drawing.Size(66, 20)
        Me.Txtacu_tip.TabIndex = 46
        '
        'TxtSigTip
        '
        Me.TxtSigTip.Enabled = False
        Me.TxtSigTip.Location = New System.Drawing.Point(128, 29)
        Me.TxtSigTip.Name = "TxtSigTip"
        Me.TxtSigTip.Size = New System.Drawing.Size(28, 20)
        Me.TxtSigTip.TabIndex = 45
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.LblModificadoPor)
        Me.Panel1.Controls.Add(Me.LblCreadoPor)
        Me.Panel1.Location = New System.Drawing.Point(9, 554)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(391, 18)
        Me.Panel1.TabIndex = 67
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
        'Txtpagosre
        '
        Me.Txtpagosre.Location = New System.Drawing.Point(743, 111)
        Me.Txtpagosre.Name = "Txtpagosre"
        Me.Txtpagosre.Size = New System.Drawing.Size(45, 20)
        Me.Txtpagosre.TabIndex = 68
        Me.Txtpagosre.Visible = False
        '
        'Txtcod_proceso
        '
        Me.Txtcod_proceso.Enabled = False
        Me.Txtcod_proceso.Location = New System.Drawing.Point(531, 111)
        Me.Txtcod_proceso.Name = "Txtcod_proceso"
        Me.Txtcod_proceso.Size = New System.Drawing.Size(206, 20)
        Me.Txtcod_proceso.TabIndex = 71
        '
        'Txtliquida
        '
        Me.Txtliquida.Location = New System.Drawing.Point(558, 458)
        Me.Txtliquida.Name = "Txtliquida"
        Me.Txtliquida.Size = New System.Drawing.Size(30, 20)
        Me.Txtliquida.TabIndex = 72
        Me.Txtliquida.Visible = False
        '
        'txtTotCertificado
        '
        Me.txtTotCertificado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotCertificado.Location = New System.Drawing.Point(710, 442)
        Me.txtTotCertificado.Name = "txtTotCertificado"
        Me.txtTotCertificado.ReadOnly = True
        Me.txtTotCertificado.Size = New System.Drawing.Size(92, 20)
        Me.txtTotCertificado.TabIndex = 73
        Me.txtTotCertificado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CntAnulaLiquida
        '
        Me.CntAnulaLiquida.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CntAnulaLiquida.Controls.Add(Me.CmdDocScaner)
        Me.CntAnulaLiquida.Controls.Add(Me.Txtacu_tip1)
        Me.CntAnulaLiquida.Controls.Add(Me.Txtsig_tip1)
        Me.CntAnulaLiquida.Controls.Add(Me.LblAnulaLiquida)
        Me.CntAnulaLiquida.Location = New System.Drawing.Point(861, 29)
        Me.CntAnulaLiquida.Name = "CntAnulaLiquida"
        Me.CntAnulaLiquida.Size = New System.Drawing.Size(169, 27)
        Me.CntAnulaLiquida.TabIndex = 74
        Me.CntAnulaLiquida.Visible = False
        '
        'CmdDocScaner
        '
        Me.CmdDocScaner.Enabled = False
        Me.CmdDocScaner.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdDocScaner.Location = New System.Drawing.Point(130, -1)
        Me.CmdDocScaner.Name = "CmdDocScaner"
        Me.CmdDocScaner.Size = New System.Drawing.Size(32, 24)
        Me.CmdDocScaner.TabIndex = 73
        Me.CmdDocScaner.Text = "X"
        Me.CmdDocScaner.UseVisualStyleBackColor = True
        Me.CmdDocScaner.Visible = False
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
        'BtnAnular
        '
        Me.BtnAnular.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAnular.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAnular.Image = My.Resources.Resources.btn_anular
        Me.BtnAnular.Location = New System.Drawing.Point(415, 2)
        Me.BtnAnular.Name = "BtnAnular"
        Me.BtnAnular.Size = New System.Drawing.Size(85, 57)
        Me.BtnAnular.TabIndex = 75
        Me.BtnAnular.Text = "Anular"
        Me.BtnAnular.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnAnular.UseVisualStyleBackColor = True
        Me.BtnAnular.Visible = False
        '
        'BtnLiquidar
        '
        Me.BtnLiquidar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnLiquidar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnLiquidar.Image = My.Resources.Resources.btn_liquidar
        Me.BtnLiquidar.Location = New System.Drawing.Point(415, 2)
        Me.BtnLiquidar.Name = "BtnLiquidar"
        Me.BtnLiquidar.Size = New System.Drawing.Size(85, 57)
        Me.BtnLiquidar.TabIndex = 76
        Me.BtnLiquidar.Text = "Liquidar"
        Me.BtnLiquidar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnLiquidar.UseVisualStyleBackColor = True
        Me.BtnLiquidar.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(531, 95)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(202, 13)
        Me.Label12.TabIndex = 75
        Me.Label12.Text = "Cod. Proceso / Nro. Tipo Contrato"
        '
        'LblEnProceso
        '
        Me.LblEnProceso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblEnProceso.Location = New System.Drawing.Point(858, 61)
        Me.LblEnProceso.Name = "LblEnProceso"
        Me.LblEnProceso.Size = New System.Drawing.Size(172, 35)
        Me.LblEnProceso.TabIndex = 76
        Me.LblEnProceso.Text = "EN PROCESO"
        Me.LblEnProceso.Visible = False
        '
        'BtnDuplicar
        '
        Me.BtnDuplicar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnDuplicar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDuplicar.Image = My.Resources.Resources.btn_copiar
        Me.BtnDuplicar.Location = New System.Drawing.Point(502, 2)
        Me.BtnDuplicar.Name = "BtnDuplicar"
        Me.BtnDuplicar.Size = New System.Drawing.Size(85, 57)
        Me.BtnDuplicar.TabIndex = 77
        Me.BtnDuplicar.Text = "Duplicar"
        Me.BtnDuplicar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnDuplicar.UseVisualStyleBackColor = True
        '
        'BtnVerSaldo
        '
        Me.BtnVerSaldo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnVerSaldo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnVerSaldo.Image = My.Resources.Resources.CmdVerDetalle
        Me.BtnVerSaldo.Location = New System.Drawing.Point(675, 4)
        Me.BtnVerSaldo.Name = "BtnVerSaldo"
        Me.BtnVerSaldo.Size = New System.Drawing.Size(84, 57)
        Me.BtnVerSaldo.TabIndex = 78
        Me.BtnVerSaldo.Text = "Ver Saldo"
        Me.BtnVerSaldo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnVerSaldo.UseVisualStyleBackColor = True
        '
        'BtnVerCompromisos
        '
        Me.BtnVerCompromisos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnVerCompromisos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnVerCompromisos.Image = My.Resources.Resources.CmdDevolver
        Me.BtnVerCompromisos.Location = New System.Drawing.Point(588, 3)
        Me.BtnVerCompromisos.Name = "BtnVerCompromisos"
        Me.BtnVerCompromisos.Size = New System.Drawing.Size(84, 57)
        Me.BtnVerCompromisos.TabIndex = 79
        Me.BtnVerCompromisos.Text = "Ver Compro."
        Me.BtnVerCompromisos.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnVerCompromisos.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(534, 145)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(88, 13)
        Me.Label15.TabIndex = 77
        Me.Label15.Text = "Tipo Contrato:"
        '
        'CmbTipoContratacion
        '
        Me.CmbTipoContratacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTipoContratacion.Enabled = False
        Me.CmbTipoContratacion.FormattingEnabled = True
        Me.CmbTipoContratacion.Location = New System.Drawing.Point(531, 161)
        Me.CmbTipoContratacion.Name = "CmbTipoContratacion"
        Me.CmbTipoContratacion.Size = New System.Drawing.Size(206, 21)
        Me.CmbTipoContratacion.TabIndex = 78
        '
        'PnlCodAdmin
        '
        Me.PnlCodAdmin.Controls.Add(Me.BtnCodAdminQuitar)
        Me.PnlCodAdmin.Controls.Add(Me.BtnCodAdmin)
        Me.PnlCodAdmin.Controls.Add(Me.TxtCodAdminNombre)
        Me.PnlCodAdmin.Controls.Add(Me.Label16)
        Me.PnlCodAdmin.Controls.Add(Me.TxtCodAdmin)
        Me.PnlCodAdmin.Location = New System.Drawing.Point(33, 137)
        Me.PnlCodAdmin.Name = "PnlCodAdmin"
        Me.PnlCodAdmin.Size = New System.Drawing.Size(492, 24)
        Me.PnlCodAdmin.TabIndex = 79
        '
        'BtnCodAdminQuitar
        '
        Me.BtnCodAdminQuitar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCodAdminQuitar.Enabled = False
        Me.BtnCodAdminQuitar.Location = New System.Drawing.Point(428, 1)
        Me.BtnCodAdminQuitar.Name = "BtnCodAdminQuitar"
        Me.BtnCodAdminQuitar.Size = New System.Drawing.Size(29, 23)
        Me.BtnCodAdminQuitar.TabIndex = 40
        Me.BtnCodAdminQuitar.Text = "-"
        Me.BtnCodAdminQuitar.UseVisualStyleBackColor = True
        '
        'BtnCodAdmin
        '
        Me.BtnCodAdmin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCodAdmin.Enabled = False
        Me.BtnCodAdmin.Location = New System.Drawing.Point(459, 1)
        Me.BtnCodAdmin.Name = "BtnCodAdmin"
        Me.BtnCodAdmin.Size = New System.Drawing.Size(29, 23)
        Me.BtnCodAdmin.TabIndex = 38
        Me.BtnCodAdmin.Text = "+"
        Me.BtnCodAdmin.UseVisualStyleBackColor = True
        '
        'TxtCodAdminNombre
        '
        Me.TxtCodAdminNombre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCodAdminNombre.Location = New System.Drawing.Point(95, 2)
        Me.TxtCodAdminNombre.Name = "TxtCodAdminNombre"
        Me.TxtCodAdminNombre.ReadOnly = True
        Me.TxtCodAdminNombre.Size = New System.Drawing.Size(333, 20)
        Me.TxtCodAdminNombre.TabIndex = 37
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(2, 4)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(90, 13)
        Me.Label16.TabIndex = 36
        Me.Label16.Text = "Admin. Contra:"
        '
        'TxtCodAdmin
        '
        Me.TxtCodAdmin.Enabled = False
        Me.TxtCodAdmin.Location = New System.Drawing.Point(15, 8)
        Me.TxtCodAdmin.Name = "TxtCodAdmin"
        Me.TxtCodAdmin.Size = New System.Drawing.Size(69, 20)
        Me.TxtCodAdmin.TabIndex = 39
        Me.TxtCodAdmin.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(33, 167)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(92, 13)
        Me.Label17.TabIndex = 81
        Me.Label17.Text = "Valor Contrato:"
        '
        'TxtValorContrato
        '
        Me.TxtValorContrato.Enabled = False
        Me.TxtValorContrato.Location = New System.Drawing.Point(128, 164)
        Me.TxtValorContrato.Name = "TxtValorContrato"
        Me.TxtValorContrato.Size = New System.Drawing.Size(100, 20)
        Me.TxtValorContrato.TabIndex = 80
        Me.TxtValorContrato.Text = "0.00"
        Me.TxtValorContrato.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Pr_Frm_Certificaciones_Presupuestarias
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1042, 572)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.TxtValorContrato)
        Me.Controls.Add(Me.PnlCodAdmin)
        Me.Controls.Add(Me.CmbTipoContratacion)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.LblEnProceso)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.CntAnulaLiquida)
        Me.Controls.Add(Me.txtTotCertificado)
        Me.Controls.Add(Me.Txtliquida)
        Me.Controls.Add(Me.Txtcod_proceso)
        Me.Controls.Add(Me.Txtpagosre)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Pnlsolicita)
        Me.Controls.Add(Me.PnlDepartam)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtTotSaldo)
        Me.Controls.Add(Me.TxtTotUtilizado)
        Me.Controls.Add(Me.PnlIngresos)
        Me.Controls.Add(Me.Dttfec_apr)
        Me.Controls.Add(Me.Dttfec_asi)
        Me.Controls.Add(Me.Txtdes_cab)
        Me.Controls.Add(Me.Txtnum_com)
        Me.Controls.Add(Me.Txtacu_tip)
        Me.Controls.Add(Me.TxtSigTip)
        Me.Name = "Pr_Frm_Certificaciones_Presupuestarias"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.TxtPk, 0)
        Me.Controls.SetChildIndex(Me.TxtSeEjecutaV1, 0)
        Me.Controls.SetChildIndex(Me.LblNroRegistrosABC, 0)
        Me.Controls.SetChildIndex(Me.CntBuscarPorAbc, 0)
        Me.Controls.SetChildIndex(Me.PnlNroConsedoc, 0)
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
        Me.Controls.SetChildIndex(Me.PnlIngresos, 0)
        Me.Controls.SetChildIndex(Me.TxtTotUtilizado, 0)
        Me.Controls.SetChildIndex(Me.TxtTotSaldo, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.Label10, 0)
        Me.Controls.SetChildIndex(Me.PnlDepartam, 0)
        Me.Controls.SetChildIndex(Me.Pnlsolicita, 0)
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.Controls.SetChildIndex(Me.Txtpagosre, 0)
        Me.Controls.SetChildIndex(Me.Txtcod_proceso, 0)
        Me.Controls.SetChildIndex(Me.Txtliquida, 0)
        Me.Controls.SetChildIndex(Me.txtTotCertificado, 0)
        Me.Controls.SetChildIndex(Me.CntAnulaLiquida, 0)
        Me.Controls.SetChildIndex(Me.Label12, 0)
        Me.Controls.SetChildIndex(Me.LblEnProceso, 0)
        Me.Controls.SetChildIndex(Me.Label15, 0)
        Me.Controls.SetChildIndex(Me.CmbTipoContratacion, 0)
        Me.Controls.SetChildIndex(Me.PnlCodAdmin, 0)
        Me.Controls.SetChildIndex(Me.TxtValorContrato, 0)
        Me.Controls.SetChildIndex(Me.Label17, 0)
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
        Me.CntAnulaLiquida.ResumeLayout(False)
        Me.CntAnulaLiquida.PerformLayout()
        Me.PnlCodAdmin.ResumeLayout(False)
        Me.PnlCodAdmin.PerformLayout()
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
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtTotSaldo As System.Windows.Forms.TextBox
    Friend WithEvents TxtTotUtilizado As System.Windows.Forms.TextBox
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
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents Dttfec_apr As System.Windows.Forms.DateTimePicker
    Friend WithEvents Dttfec_asi As System.Windows.Forms.DateTimePicker
    Friend WithEvents Txtdes_cab As System.Windows.Forms.TextBox
    Friend WithEvents Txtnum_com As System.Windows.Forms.TextBox
    Friend WithEvents Txtacu_tip As System.Windows.Forms.TextBox
    Friend WithEvents TxtSigTip As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LblModificadoPor As System.Windows.Forms.Label
    Friend WithEvents LblCreadoPor As System.Windows.Forms.Label
    Friend WithEvents Txtpagosre As System.Windows.Forms.TextBox
    Friend WithEvents Txtcod_proceso As System.Windows.Forms.TextBox
    Friend WithEvents Txtliquida As System.Windows.Forms.TextBox
    Friend WithEvents txtTotCertificado As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CntAnulaLiquida As System.Windows.Forms.Panel
    Friend WithEvents LblAnulaLiquida As System.Windows.Forms.Label
    Friend WithEvents Txtacu_tip1 As System.Windows.Forms.TextBox
    Friend WithEvents Txtsig_tip1 As System.Windows.Forms.TextBox
    Friend WithEvents CmdDocScaner As System.Windows.Forms.Button
    Friend WithEvents BtnAnular As System.Windows.Forms.Button
    Friend WithEvents BtnLiquidar As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents LblEnProceso As System.Windows.Forms.Label
    Friend WithEvents BtnDuplicar As System.Windows.Forms.Button
    Friend WithEvents BtnVerSaldo As System.Windows.Forms.Button
    Friend WithEvents BtnVerCompromisos As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents CmbTipoContratacion As System.Windows.Forms.ComboBox
    Friend WithEvents PnlCodAdmin As System.Windows.Forms.Panel
    Friend WithEvents BtnCodAdmin As System.Windows.Forms.Button
    Friend WithEvents TxtCodAdminNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TxtCodAdmin As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TxtValorContrato As System.Windows.Forms.TextBox
    Friend WithEvents BtnCodAdminQuitar As System.Windows.Forms.Button
End Class
