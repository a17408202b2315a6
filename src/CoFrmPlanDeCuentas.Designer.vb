<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CoFrmPlanDeCuentas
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CoFrmPlanDeCuentas))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TxtNroNiveles = New System.Windows.Forms.TextBox()
        Me.CmdBuscaCiu = New System.Windows.Forms.Button()
        Me.ChkRepresentaDatos = New System.Windows.Forms.CheckBox()
        Me.TxtPaginaSelec = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.CmdGastos = New System.Windows.Forms.Button()
        Me.CmdIngresos = New System.Windows.Forms.Button()
        Me.Grid2 = New System.Windows.Forms.DataGridView()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxtFin_cre = New System.Windows.Forms.TextBox()
        Me.TxtFin_deb = New System.Windows.Forms.TextBox()
        Me.TxtSum_cre = New System.Windows.Forms.TextBox()
        Me.TxtSum_deb = New System.Windows.Forms.TextBox()
        Me.TxtFlu_cre = New System.Windows.Forms.TextBox()
        Me.TxtFlu_deb = New System.Windows.Forms.TextBox()
        Me.TxtIniCre = New System.Windows.Forms.TextBox()
        Me.TxtIniDeb = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LblRuc = New System.Windows.Forms.Label()
        Me.TxtRuc = New System.Windows.Forms.TextBox()
        Me.ChkReposicionLubricantes = New System.Windows.Forms.CheckBox()
        Me.ChkPasaTesoreria = New System.Windows.Forms.CheckBox()
        Me.ChkEvolucion = New System.Windows.Forms.CheckBox()
        Me.ChkCtaPago = New System.Windows.Forms.CheckBox()
        Me.ChkCtaLargoPlazo = New System.Windows.Forms.CheckBox()
        Me.ChkGrupoTransfer = New System.Windows.Forms.CheckBox()
        Me.ChkCtaPeaje = New System.Windows.Forms.CheckBox()
        Me.CmbTipoCtaIESS = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ChkRenta = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtPorcenIVA = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtPorcenReten = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtCtaCorriente = New System.Windows.Forms.TextBox()
        Me.ChkNivelMayor = New System.Windows.Forms.CheckBox()
        Me.ChkCtaBancaria = New System.Windows.Forms.CheckBox()
        Me.ChkAuxiliar = New System.Windows.Forms.CheckBox()
        Me.LblNiv_cue = New System.Windows.Forms.Label()
        Me.TxtNiv_cue = New System.Windows.Forms.TextBox()
        Me.ChkUltCue = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtNom_cue = New System.Windows.Forms.TextBox()
        Me.LblNom_cue = New System.Windows.Forms.Label()
        Me.TxtCuenta = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtCuenta_p = New System.Windows.Forms.TextBox()
        Me.CmdAnterior = New System.Windows.Forms.Button()
        Me.TxtCtaPadre = New System.Windows.Forms.TextBox()
        Me.LblCtaPadre = New System.Windows.Forms.Label()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.masCta = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.CntBuscaPor = New System.Windows.Forms.Panel()
        Me.ChkLimite50 = New System.Windows.Forms.CheckBox()
        Me.ChkBuscaPor = New System.Windows.Forms.CheckBox()
        Me.LblNroRegistros = New System.Windows.Forms.Label()
        Me.LblBuscaPor = New System.Windows.Forms.Label()
        Me.TxtBuscaPor = New System.Windows.Forms.TextBox()
        Me.CmdInicio01 = New System.Windows.Forms.Button()
        Me.CmdNuevoLocal = New System.Windows.Forms.Button()
        Me.PnlControles.SuspendLayout()
        Me.PnlNavegacion.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.Grid2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CntBuscaPor.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(1013, 523)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(1078, 23)
        Me.LblTitulo.Text = "PLAN DE CUENTAS CONTABLES"
        '
        'CmdNuevo
        '
        Me.CmdNuevo.Location = New System.Drawing.Point(3, 61)
        '
        'PnlControles
        '
        Me.PnlControles.Controls.Add(Me.CmdNuevoLocal)
        Me.PnlControles.Location = New System.Drawing.Point(2, 519)
        Me.PnlControles.Size = New System.Drawing.Size(416, 64)
        Me.PnlControles.Controls.SetChildIndex(Me.CmdDesaprobar, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.CmdAprobar, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.CmdGrabar, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.CmdCancelar, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.ChkNoHabilitar, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.ChkNuevoEditar, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.CmdImprimir, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.CmdNuevo, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.CmdEditar, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.CmdBuscar, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.CmdEliminar, 0)
        Me.PnlControles.Controls.SetChildIndex(Me.CmdNuevoLocal, 0)
        '
        'LblEstado
        '
        Me.LblEstado.Location = New System.Drawing.Point(864, 0)
        '
        'CmdInicio
        '
        Me.CmdInicio.Size = New System.Drawing.Size(38, 25)
        '
        'PnlNavegacion
        '
        Me.PnlNavegacion.AutoSize = False
        Me.PnlNavegacion.Location = New System.Drawing.Point(765, 547)
        Me.PnlNavegacion.Size = New System.Drawing.Size(23, 34)
        Me.PnlNavegacion.Visible = False
        '
        'TxtNroNiveles
        '
        Me.TxtNroNiveles.Location = New System.Drawing.Point(865, 545)
        Me.TxtNroNiveles.Name = "TxtNroNiveles"
        Me.TxtNroNiveles.Size = New System.Drawing.Size(76, 20)
        Me.TxtNroNiveles.TabIndex = 104
        Me.TxtNroNiveles.Visible = False
        '
        'CmdBuscaCiu
        '
        Me.CmdBuscaCiu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdBuscaCiu.Enabled = False
        Me.CmdBuscaCiu.Image = CType(resources.GetObject("CmdBuscaCiu.Image"), System.Drawing.Image)
        Me.CmdBuscaCiu.Location = New System.Drawing.Point(1050, 34)
        Me.CmdBuscaCiu.Name = "CmdBuscaCiu"
        Me.CmdBuscaCiu.Size = New System.Drawing.Size(25, 23)
        Me.CmdBuscaCiu.TabIndex = 103
        Me.CmdBuscaCiu.UseVisualStyleBackColor = True
        Me.CmdBuscaCiu.Visible = False
        '
        'ChkRepresentaDatos
        '
        Me.ChkRepresentaDatos.AutoSize = True
        Me.ChkRepresentaDatos.Location = New System.Drawing.Point(861, 529)
        Me.ChkRepresentaDatos.Name = "ChkRepresentaDatos"
        Me.ChkRepresentaDatos.Size = New System.Drawing.Size(81, 17)
        Me.ChkRepresentaDatos.TabIndex = 102
        Me.ChkRepresentaDatos.Text = "CheckBox1"
        Me.ChkRepresentaDatos.UseVisualStyleBackColor = True
        Me.ChkRepresentaDatos.Visible = False
        '
        'TxtPaginaSelec
        '
        Me.TxtPaginaSelec.Enabled = False
        Me.TxtPaginaSelec.Location = New System.Drawing.Point(642, 290)
        Me.TxtPaginaSelec.Name = "TxtPaginaSelec"
        Me.TxtPaginaSelec.Size = New System.Drawing.Size(70, 20)
        Me.TxtPaginaSelec.TabIndex = 101
        Me.TxtPaginaSelec.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtPaginaSelec.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(604, 316)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(474, 197)
        Me.TabControl1.TabIndex = 100
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.CmdGastos)
        Me.TabPage1.Controls.Add(Me.CmdIngresos)
        Me.TabPage1.Controls.Add(Me.Grid2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(466, 171)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Asociación Presupuestaria"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'CmdGastos
        '
        Me.CmdGastos.Location = New System.Drawing.Point(236, 147)
        Me.CmdGastos.Name = "CmdGastos"
        Me.CmdGastos.Size = New System.Drawing.Size(83, 21)
        Me.CmdGastos.TabIndex = 9
        Me.CmdGastos.Text = "Gastos"
        Me.CmdGastos.UseVisualStyleBackColor = True
        Me.CmdGastos.Visible = False
        '
        'CmdIngresos
        '
        Me.CmdIngresos.Location = New System.Drawing.Point(147, 147)
        Me.CmdIngresos.Name = "CmdIngresos"
        Me.CmdIngresos.Size = New System.Drawing.Size(83, 21)
        Me.CmdIngresos.TabIndex = 8
        Me.CmdIngresos.Text = "Ingresos"
        Me.CmdIngresos.UseVisualStyleBackColor = True
        Me.CmdIngresos.Visible = False
        '
        'Grid2
        '
        Me.Grid2.AllowUserToAddRows = False
        Me.Grid2.AllowUserToDeleteRows = False
        Me.Grid2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid2.Location = New System.Drawing.Point(6, 6)
        Me.Grid2.Name = "Grid2"
        Me.Grid2.ReadOnly = True
        Me.Grid2.Size = New System.Drawing.Size(454, 137)
        Me.Grid2.TabIndex = 7
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.TxtFin_cre)
        Me.TabPage2.Controls.Add(Me.TxtFin_deb)
        Me.TabPage2.Controls.Add(Me.TxtSum_cre)
        Me.TabPage2.Controls.Add(Me.TxtSum_deb)
        Me.TabPage2.Controls.Add(Me.TxtFlu_cre)
        Me.TabPage2.Controls.Add(Me.TxtFlu_deb)
        Me.TabPage2.Controls.Add(Me.TxtIniCre)
        Me.TabPage2.Controls.Add(Me.TxtIniDeb)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(466, 171)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Saldo a la Fecha"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(314, 33)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(70, 13)
        Me.Label13.TabIndex = 84
        Me.Label13.Text = "CRÉDITOS"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(200, 33)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(61, 13)
        Me.Label12.TabIndex = 83
        Me.Label12.Text = "DÉBITOS"
        '
        'TxtFin_cre
        '
        Me.TxtFin_cre.Location = New System.Drawing.Point(299, 118)
        Me.TxtFin_cre.Name = "TxtFin_cre"
        Me.TxtFin_cre.ReadOnly = True
        Me.TxtFin_cre.Size = New System.Drawing.Size(113, 20)
        Me.TxtFin_cre.TabIndex = 82
        Me.TxtFin_cre.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtFin_deb
        '
        Me.TxtFin_deb.Location = New System.Drawing.Point(171, 118)
        Me.TxtFin_deb.Name = "TxtFin_deb"
        Me.TxtFin_deb.ReadOnly = True
        Me.TxtFin_deb.Size = New System.Drawing.Size(113, 20)
        Me.TxtFin_deb.TabIndex = 81
        Me.TxtFin_deb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtSum_cre
        '
        Me.TxtSum_cre.Location = New System.Drawing.Point(299, 94)
        Me.TxtSum_cre.Name = "TxtSum_cre"
        Me.TxtSum_cre.ReadOnly = True
        Me.TxtSum_cre.Size = New System.Drawing.Size(113, 20)
        Me.TxtSum_cre.TabIndex = 80
        Me.TxtSum_cre.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtSum_deb
        '
        Me.TxtSum_deb.Location = New System.Drawing.Point(171, 94)
        Me.TxtSum_deb.Name = "TxtSum_deb"
        Me.TxtSum_deb.ReadOnly = True
        Me.TxtSum_deb.Size = New System.Drawing.Size(113, 20)
        Me.TxtSum_deb.TabIndex = 79
        Me.TxtSum_deb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtFlu_cre
        '
        Me.TxtFlu_cre.Location = New System.Drawing.Point(299, 71)
        Me.TxtFlu_cre.Name = "TxtFlu_cre"
        Me.TxtFlu_cre.ReadOnly = True
        Me.TxtFlu_cre.Size = New System.Drawing.Size(113, 20)
        Me.TxtFlu_cre.TabIndex = 78
        Me.TxtFlu_cre.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtFlu_deb
        '
        Me.TxtFlu_deb.Location = New System.Drawing.Point(171, 71)
        Me.TxtFlu_deb.Name = "TxtFlu_deb"
        Me.TxtFlu_deb.ReadOnly = True
        Me.TxtFlu_deb.Size = New System.Drawing.Size(113, 20)
        Me.TxtFlu_deb.TabIndex = 77
        Me.TxtFlu_deb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtIniCre
        '
        Me.TxtIniCre.Location = New System.Drawing.Point(299, 49)
        Me.TxtIniCre.Name = "TxtIniCre"
        Me.TxtIniCre.ReadOnly = True
        Me.TxtIniCre.Size = New System.Drawing.Size(113, 20)
        Me.TxtIniCre.TabIndex = 76
        Me.TxtIniCre.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtIniDeb
        '
        Me.TxtIniDeb.Location = New System.Drawing.Point(171, 49)
        Me.TxtIniDeb.Name = "TxtIniDeb"
        Me.TxtIniDeb.ReadOnly = True
        Me.TxtIniDeb.Size = New System.Drawing.Size(113, 20)
        Me.TxtIniDeb.TabIndex = 75
        Me.TxtIniDeb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(75, 121)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 13)
        Me.Label11.TabIndex = 74
        Me.Label11.Text = "SALDO FINAL"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(112, 98)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(50, 13)
        Me.Label10.TabIndex = 73
        Me.Label10.Text = "SUMAS"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(109, 76)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(53, 13)
        Me.Label9.TabIndex = 72
        Me.Label9.Text = "FLUJOS"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(66, 52)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(96, 13)
        Me.Label8.TabIndex = 71
        Me.Label8.Text = "SALDO INICIAL"
        '
        'LblRuc
        '
        Me.LblRuc.AutoSize = True
        Me.LblRuc.BackColor = System.Drawing.Color.Transparent
        Me.LblRuc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRuc.Location = New System.Drawing.Point(657, 209)
        Me.LblRuc.Name = "LblRuc"
        Me.LblRuc.Size = New System.Drawing.Size(37, 13)
        Me.LblRuc.TabIndex = 99
        Me.LblRuc.Text = "RUC:"
        Me.LblRuc.Visible = False
        '
        'TxtRuc
        '
        Me.TxtRuc.Enabled = False
        Me.TxtRuc.Location = New System.Drawing.Point(697, 207)
        Me.TxtRuc.Name = "TxtRuc"
        Me.TxtRuc.Size = New System.Drawing.Size(162, 20)
        Me.TxtRuc.TabIndex = 75
        Me.TxtRuc.Visible = False
        '
        'ChkReposicionLubricantes
        '
        Me.ChkReposicionLubricantes.AutoSize = True
        Me.ChkReposicionLubricantes.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkReposicionLubricantes.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkReposicionLubricantes.Enabled = False
        Me.ChkReposicionLubricantes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkReposicionLubricantes.Location = New System.Drawing.Point(857, 292)
        Me.ChkReposicionLubricantes.Name = "ChkReposicionLubricantes"
        Me.ChkReposicionLubricantes.Size = New System.Drawing.Size(221, 17)
        Me.ChkReposicionLubricantes.TabIndex = 89
        Me.ChkReposicionLubricantes.Text = "Cta. para Reposición/Lubricantes:"
        Me.ChkReposicionLubricantes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ChkReposicionLubricantes.UseVisualStyleBackColor = True
        '
        'ChkPasaTesoreria
        '
        Me.ChkPasaTesoreria.AutoSize = True
        Me.ChkPasaTesoreria.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkPasaTesoreria.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkPasaTesoreria.Enabled = False
        Me.ChkPasaTesoreria.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkPasaTesoreria.Location = New System.Drawing.Point(937, 276)
        Me.ChkPasaTesoreria.Name = "ChkPasaTesoreria"
        Me.ChkPasaTesoreria.Size = New System.Drawing.Size(141, 17)
        Me.ChkPasaTesoreria.TabIndex = 88
        Me.ChkPasaTesoreria.Text = "Cta. pasa Tesoreria:"
        Me.ChkPasaTesoreria.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ChkPasaTesoreria.UseVisualStyleBackColor = True
        '
        'ChkEvolucion
        '
        Me.ChkEvolucion.AutoSize = True
        Me.ChkEvolucion.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkEvolucion.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkEvolucion.Enabled = False
        Me.ChkEvolucion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkEvolucion.Location = New System.Drawing.Point(902, 259)
        Me.ChkEvolucion.Name = "ChkEvolucion"
        Me.ChkEvolucion.Size = New System.Drawing.Size(176, 17)
        Me.ChkEvolucion.TabIndex = 87
        Me.ChkEvolucion.Text = "Cta. Evolución Patrimonio:"
        Me.ChkEvolucion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ChkEvolucion.UseVisualStyleBackColor = True
        '
        'ChkCtaPago
        '
        Me.ChkCtaPago.AutoSize = True
        Me.ChkCtaPago.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkCtaPago.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkCtaPago.Enabled = False
        Me.ChkCtaPago.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkCtaPago.Location = New System.Drawing.Point(956, 225)
        Me.ChkCtaPago.Name = "ChkCtaPago"
        Me.ChkCtaPago.Size = New System.Drawing.Size(122, 17)
        Me.ChkCtaPago.TabIndex = 85
        Me.ChkCtaPago.Text = "Es Cta. de Pago:"
        Me.ChkCtaPago.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ChkCtaPago.UseVisualStyleBackColor = True
        '
        'ChkCtaLargoPlazo
        '
        Me.ChkCtaLargoPlazo.AutoSize = True
        Me.ChkCtaLargoPlazo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkCtaLargoPlazo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkCtaLargoPlazo.Enabled = False
        Me.ChkCtaLargoPlazo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkCtaLargoPlazo.Location = New System.Drawing.Point(879, 242)
        Me.ChkCtaLargoPlazo.Name = "ChkCtaLargoPlazo"
        Me.ChkCtaLargoPlazo.Size = New System.Drawing.Size(199, 17)
        Me.ChkCtaLargoPlazo.TabIndex = 86
        Me.ChkCtaLargoPlazo.Text = "Cta. 122-123-124 Largo Plazo:"
        Me.ChkCtaLargoPlazo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ChkCtaLargoPlazo.UseVisualStyleBackColor = True
        '
        'ChkGrupoTransfer
        '
        Me.ChkGrupoTransfer.AutoSize = True
        Me.ChkGrupoTransfer.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkGrupoTransfer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkGrupoTransfer.Enabled = False
        Me.ChkGrupoTransfer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkGrupoTransfer.Location = New System.Drawing.Point(959, 208)
        Me.ChkGrupoTransfer.Name = "ChkGrupoTransfer"
        Me.ChkGrupoTransfer.Size = New System.Drawing.Size(119, 17)
        Me.ChkGrupoTransfer.TabIndex = 84
        Me.ChkGrupoTransfer.Text = "Grupo Transfer.:"
        Me.ChkGrupoTransfer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ChkGrupoTransfer.UseVisualStyleBackColor = True
        '
        'ChkCtaPeaje
        '
        Me.ChkCtaPeaje.AutoSize = True
        Me.ChkCtaPeaje.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkCtaPeaje.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkCtaPeaje.Enabled = False
        Me.ChkCtaPeaje.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkCtaPeaje.Location = New System.Drawing.Point(989, 192)
        Me.ChkCtaPeaje.Name = "ChkCtaPeaje"
        Me.ChkCtaPeaje.Size = New System.Drawing.Size(89, 17)
        Me.ChkCtaPeaje.TabIndex = 83
        Me.ChkCtaPeaje.Text = "Cta. Peaje:"
        Me.ChkCtaPeaje.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ChkCtaPeaje.UseVisualStyleBackColor = True
        '
        'CmbTipoCtaIESS
        '
        Me.CmbTipoCtaIESS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmbTipoCtaIESS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTipoCtaIESS.Enabled = False
        Me.CmbTipoCtaIESS.FormattingEnabled = True
        Me.CmbTipoCtaIESS.Location = New System.Drawing.Point(697, 229)
        Me.CmbTipoCtaIESS.Name = "CmbTipoCtaIESS"
        Me.CmbTipoCtaIESS.Size = New System.Drawing.Size(162, 21)
        Me.CmbTipoCtaIESS.TabIndex = 77
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(599, 232)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(95, 13)
        Me.Label6.TabIndex = 98
        Me.Label6.Text = "Tipo Cta. IESS:"
        '
        'ChkRenta
        '
        Me.ChkRenta.AutoSize = True
        Me.ChkRenta.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkRenta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkRenta.Enabled = False
        Me.ChkRenta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkRenta.Location = New System.Drawing.Point(750, 169)
        Me.ChkRenta.Name = "ChkRenta"
        Me.ChkRenta.Size = New System.Drawing.Size(60, 17)
        Me.ChkRenta.TabIndex = 72
        Me.ChkRenta.Text = "Renta"
        Me.ChkRenta.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ChkRenta.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(638, 188)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 13)
        Me.Label5.TabIndex = 97
        Me.Label5.Text = "% I.V.A.:"
        '
        'TxtPorcenIVA
        '
        Me.TxtPorcenIVA.Enabled = False
        Me.TxtPorcenIVA.Location = New System.Drawing.Point(697, 186)
        Me.TxtPorcenIVA.Name = "TxtPorcenIVA"
        Me.TxtPorcenIVA.Size = New System.Drawing.Size(52, 20)
        Me.TxtPorcenIVA.TabIndex = 73
        Me.TxtPorcenIVA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(613, 168)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(81, 13)
        Me.Label4.TabIndex = 96
        Me.Label4.Text = "% Retensión:"
        '
        'TxtPorcenReten
        '
        Me.TxtPorcenReten.Enabled = False
        Me.TxtPorcenReten.Location = New System.Drawing.Point(697, 165)
        Me.TxtPorcenReten.Name = "TxtPorcenReten"
        Me.TxtPorcenReten.Size = New System.Drawing.Size(52, 20)
        Me.TxtPorcenReten.TabIndex = 70
        Me.TxtPorcenReten.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(605, 147)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(89, 13)
        Me.Label3.TabIndex = 95
        Me.Label3.Text = "Cta. Corriente:"
        '
        'TxtCtaCorriente
        '
        Me.TxtCtaCorriente.Enabled = False
        Me.TxtCtaCorriente.Location = New System.Drawing.Point(697, 144)
        Me.TxtCtaCorriente.Name = "TxtCtaCorriente"
        Me.TxtCtaCorriente.Size = New System.Drawing.Size(162, 20)
        Me.TxtCtaCorriente.TabIndex = 68
        '
        'ChkNivelMayor
        '
        Me.ChkNivelMayor.AutoSize = True
        Me.ChkNivelMayor.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkNivelMayor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkNivelMayor.Enabled = False
        Me.ChkNivelMayor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkNivelMayor.Location = New System.Drawing.Point(981, 176)
        Me.ChkNivelMayor.Name = "ChkNivelMayor"
        Me.ChkNivelMayor.Size = New System.Drawing.Size(97, 17)
        Me.ChkNivelMayor.TabIndex = 82
        Me.ChkNivelMayor.Text = "Nivel Mayor:"
        Me.ChkNivelMayor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ChkNivelMayor.UseVisualStyleBackColor = True
        '
        'ChkCtaBancaria
        '
        Me.ChkCtaBancaria.AutoSize = True
        Me.ChkCtaBancaria.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkCtaBancaria.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkCtaBancaria.Enabled = False
        Me.ChkCtaBancaria.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkCtaBancaria.Location = New System.Drawing.Point(971, 159)
        Me.ChkCtaBancaria.Name = "ChkCtaBancaria"
        Me.ChkCtaBancaria.Size = New System.Drawing.Size(107, 17)
        Me.ChkCtaBancaria.TabIndex = 81
        Me.ChkCtaBancaria.Text = "Cta. Bancaria:"
        Me.ChkCtaBancaria.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ChkCtaBancaria.UseVisualStyleBackColor = True
        '
        'ChkAuxiliar
        '
        Me.ChkAuxiliar.AutoSize = True
        Me.ChkAuxiliar.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkAuxiliar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkAuxiliar.Enabled = False
        Me.ChkAuxiliar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkAuxiliar.Location = New System.Drawing.Point(1007, 142)
        Me.ChkAuxiliar.Name = "ChkAuxiliar"
        Me.ChkAuxiliar.Size = New System.Drawing.Size(71, 17)
        Me.ChkAuxiliar.TabIndex = 80
        Me.ChkAuxiliar.Text = "Auxiliar:"
        Me.ChkAuxiliar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ChkAuxiliar.UseVisualStyleBackColor = True
        '
        'LblNiv_cue
        '
        Me.LblNiv_cue.AutoSize = True
        Me.LblNiv_cue.BackColor = System.Drawing.Color.Transparent
        Me.LblNiv_cue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNiv_cue.Location = New System.Drawing.Point(654, 129)
        Me.LblNiv_cue.Name = "LblNiv_cue"
        Me.LblNiv_cue.Size = New System.Drawing.Size(40, 13)
        Me.LblNiv_cue.TabIndex = 94
        Me.LblNiv_cue.Text = "Nivel:"
        '
        'TxtNiv_cue
        '
        Me.TxtNiv_cue.Enabled = False
        Me.TxtNiv_cue.Location = New System.Drawing.Point(697, 123)
        Me.TxtNiv_cue.Name = "TxtNiv_cue"
        Me.TxtNiv_cue.Size = New System.Drawing.Size(70, 20)
        Me.TxtNiv_cue.TabIndex = 67
        Me.TxtNiv_cue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ChkUltCue
        '
        Me.ChkUltCue.AutoSize = True
        Me.ChkUltCue.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkUltCue.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkUltCue.Enabled = False
        Me.ChkUltCue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkUltCue.Location = New System.Drawing.Point(980, 125)
        Me.ChkUltCue.Name = "ChkUltCue"
        Me.ChkUltCue.Size = New System.Drawing.Size(98, 17)
        Me.ChkUltCue.TabIndex = 78
        Me.ChkUltCue.Text = "Último Nivel:"
        Me.ChkUltCue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ChkUltCue.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(640, 59)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 13)
        Me.Label1.TabIndex = 93
        Me.Label1.Text = "Nombre:"
        '
        'TxtNom_cue
        '
        Me.TxtNom_cue.Enabled = False
        Me.TxtNom_cue.Location = New System.Drawing.Point(697, 57)
        Me.TxtNom_cue.Multiline = True
        Me.TxtNom_cue.Name = "TxtNom_cue"
        Me.TxtNom_cue.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtNom_cue.Size = New System.Drawing.Size(379, 65)
        Me.TxtNom_cue.TabIndex = 66
        '
        'LblNom_cue
        '
        Me.LblNom_cue.AutoSize = True
        Me.LblNom_cue.BackColor = System.Drawing.Color.Transparent
        Me.LblNom_cue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNom_cue.Location = New System.Drawing.Point(643, 37)
        Me.LblNom_cue.Name = "LblNom_cue"
        Me.LblNom_cue.Size = New System.Drawing.Size(51, 13)
        Me.LblNom_cue.TabIndex = 92
        Me.LblNom_cue.Text = "Cuenta:"
        '
        'TxtCuenta
        '
        Me.TxtCuenta.Enabled = False
        Me.TxtCuenta.Location = New System.Drawing.Point(697, 35)
        Me.TxtCuenta.Name = "TxtCuenta"
        Me.TxtCuenta.Size = New System.Drawing.Size(355, 20)
        Me.TxtCuenta.TabIndex = 65
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(882, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 13)
        Me.Label2.TabIndex = 91
        Me.Label2.Text = "Cuenta Padre:"
        Me.Label2.Visible = False
        '
        'TxtCuenta_p
        '
        Me.TxtCuenta_p.Enabled = False
        Me.TxtCuenta_p.Location = New System.Drawing.Point(978, 15)
        Me.TxtCuenta_p.Name = "TxtCuenta_p"
        Me.TxtCuenta_p.Size = New System.Drawing.Size(98, 20)
        Me.TxtCuenta_p.TabIndex = 90
        Me.TxtCuenta_p.Visible = False
        '
        'CmdAnterior
        '
        Me.CmdAnterior.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdAnterior.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAnterior.Location = New System.Drawing.Point(38, 30)
        Me.CmdAnterior.Name = "CmdAnterior"
        Me.CmdAnterior.Size = New System.Drawing.Size(31, 25)
        Me.CmdAnterior.TabIndex = 79
        Me.CmdAnterior.Text = "<"
        Me.CmdAnterior.UseVisualStyleBackColor = True
        '
        'TxtCtaPadre
        '
        Me.TxtCtaPadre.Location = New System.Drawing.Point(149, 35)
        Me.TxtCtaPadre.Name = "TxtCtaPadre"
        Me.TxtCtaPadre.Size = New System.Drawing.Size(100, 20)
        Me.TxtCtaPadre.TabIndex = 76
        Me.TxtCtaPadre.Visible = False
        '
        'LblCtaPadre
        '
        Me.LblCtaPadre.AutoSize = True
        Me.LblCtaPadre.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCtaPadre.Location = New System.Drawing.Point(80, 33)
        Me.LblCtaPadre.Name = "LblCtaPadre"
        Me.LblCtaPadre.Size = New System.Drawing.Size(19, 15)
        Me.LblCtaPadre.TabIndex = 74
        Me.LblCtaPadre.Text = "..."
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.masCta})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid1.DefaultCellStyle = DataGridViewCellStyle2
        Me.Grid1.Location = New System.Drawing.Point(7, 56)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.Size = New System.Drawing.Size(587, 450)
        Me.Grid1.TabIndex = 71
        '
        'masCta
        '
        Me.masCta.HeaderText = "..."
        Me.masCta.Name = "masCta"
        Me.masCta.ReadOnly = True
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CntBuscaPor.Controls.Add(Me.ChkLimite50)
        Me.CntBuscaPor.Controls.Add(Me.ChkBuscaPor)
        Me.CntBuscaPor.Controls.Add(Me.LblNroRegistros)
        Me.CntBuscaPor.Controls.Add(Me.LblBuscaPor)
        Me.CntBuscaPor.Controls.Add(Me.TxtBuscaPor)
        Me.CntBuscaPor.Location = New System.Drawing.Point(817, 539)
        Me.CntBuscaPor.Name = "CntBuscaPor"
        Me.CntBuscaPor.Size = New System.Drawing.Size(42, 34)
        Me.CntBuscaPor.TabIndex = 69
        Me.CntBuscaPor.Visible = False
        '
        'ChkLimite50
        '
        Me.ChkLimite50.AutoSize = True
        Me.ChkLimite50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkLimite50.Location = New System.Drawing.Point(284, 20)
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
        Me.TxtBuscaPor.Size = New System.Drawing.Size(212, 20)
        Me.TxtBuscaPor.TabIndex = 1
        '
        'CmdInicio01
        '
        Me.CmdInicio01.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdInicio01.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdInicio01.Location = New System.Drawing.Point(5, 30)
        Me.CmdInicio01.Name = "CmdInicio01"
        Me.CmdInicio01.Size = New System.Drawing.Size(31, 25)
        Me.CmdInicio01.TabIndex = 105
        Me.CmdInicio01.Text = "<<"
        Me.CmdInicio01.UseVisualStyleBackColor = True
        '
        'CmdNuevoLocal
        '
        Me.CmdNuevoLocal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdNuevoLocal.Image = My.Resources.Resources.btn_nuevo
        Me.CmdNuevoLocal.Location = New System.Drawing.Point(5, 3)
        Me.CmdNuevoLocal.Name = "CmdNuevoLocal"
        Me.CmdNuevoLocal.Size = New System.Drawing.Size(75, 58)
        Me.CmdNuevoLocal.TabIndex = 106
        Me.CmdNuevoLocal.Text = "Nuevo"
        Me.CmdNuevoLocal.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdNuevoLocal.UseVisualStyleBackColor = True
        '
        'CoFrmPlanDeCuentas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1085, 583)
        Me.Controls.Add(Me.CmdInicio01)
        Me.Controls.Add(Me.TxtNroNiveles)
        Me.Controls.Add(Me.CmdBuscaCiu)
        Me.Controls.Add(Me.ChkRepresentaDatos)
        Me.Controls.Add(Me.TxtPaginaSelec)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.LblRuc)
        Me.Controls.Add(Me.TxtRuc)
        Me.Controls.Add(Me.ChkReposicionLubricantes)
        Me.Controls.Add(Me.ChkPasaTesoreria)
        Me.Controls.Add(Me.ChkEvolucion)
        Me.Controls.Add(Me.ChkCtaPago)
        Me.Controls.Add(Me.ChkCtaLargoPlazo)
        Me.Controls.Add(Me.ChkGrupoTransfer)
        Me.Controls.Add(Me.ChkCtaPeaje)
        Me.Controls.Add(Me.CmbTipoCtaIESS)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ChkRenta)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtPorcenIVA)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtPorcenReten)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtCtaCorriente)
        Me.Controls.Add(Me.ChkNivelMayor)
        Me.Controls.Add(Me.ChkCtaBancaria)
        Me.Controls.Add(Me.ChkAuxiliar)
        Me.Controls.Add(Me.LblNiv_cue)
        Me.Controls.Add(Me.TxtNiv_cue)
        Me.Controls.Add(Me.ChkUltCue)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtNom_cue)
        Me.Controls.Add(Me.LblNom_cue)
        Me.Controls.Add(Me.TxtCuenta)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtCuenta_p)
        Me.Controls.Add(Me.CmdAnterior)
        Me.Controls.Add(Me.TxtCtaPadre)
        Me.Controls.Add(Me.LblCtaPadre)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.CntBuscaPor)
        Me.Name = "CoFrmPlanDeCuentas"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.PnlControles, 0)
        Me.Controls.SetChildIndex(Me.LblEstado, 0)
        Me.Controls.SetChildIndex(Me.PnlNavegacion, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.LblCtaPadre, 0)
        Me.Controls.SetChildIndex(Me.TxtCtaPadre, 0)
        Me.Controls.SetChildIndex(Me.CmdAnterior, 0)
        Me.Controls.SetChildIndex(Me.TxtCuenta_p, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.TxtCuenta, 0)
        Me.Controls.SetChildIndex(Me.LblNom_cue, 0)
        Me.Controls.SetChildIndex(Me.TxtNom_cue, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.ChkUltCue, 0)
        Me.Controls.SetChildIndex(Me.TxtNiv_cue, 0)
        Me.Controls.SetChildIndex(Me.LblNiv_cue, 0)
        Me.Controls.SetChildIndex(Me.ChkAuxiliar, 0)
        Me.Controls.SetChildIndex(Me.ChkCtaBancaria, 0)
        Me.Controls.SetChildIndex(Me.ChkNivelMayor, 0)
        Me.Controls.SetChildIndex(Me.TxtCtaCorriente, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.TxtPorcenReten, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.TxtPorcenIVA, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Controls.SetChildIndex(Me.ChkRenta, 0)
        Me.Controls.SetChildIndex(Me.Label6, 0)
        Me.Controls.SetChildIndex(Me.CmbTipoCtaIESS, 0)
        Me.Controls.SetChildIndex(Me.ChkCtaPeaje, 0)
        Me.Controls.SetChildIndex(Me.ChkGrupoTransfer, 0)
        Me.Controls.SetChildIndex(Me.ChkCtaLargoPlazo, 0)
        Me.Controls.SetChildIndex(Me.ChkCtaPago, 0)
        Me.Controls.SetChildIndex(Me.ChkEvolucion, 0)
        Me.Controls.SetChildIndex(Me.ChkPasaTesoreria, 0)
        Me.Controls.SetChildIndex(Me.ChkReposicionLubricantes, 0)
        Me.Controls.SetChildIndex(Me.TxtRuc, 0)
        Me.Controls.SetChildIndex(Me.LblRuc, 0)
        Me.Controls.SetChildIndex(Me.TabControl1, 0)
        Me.Controls.SetChildIndex(Me.TxtPaginaSelec, 0)
        Me.Controls.SetChildIndex(Me.ChkRepresentaDatos, 0)
        Me.Controls.SetChildIndex(Me.CmdBuscaCiu, 0)
        Me.Controls.SetChildIndex(Me.TxtNroNiveles, 0)
        Me.Controls.SetChildIndex(Me.CmdInicio01, 0)
        Me.PnlControles.ResumeLayout(False)
        Me.PnlControles.PerformLayout()
        Me.PnlNavegacion.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.Grid2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtNroNiveles As System.Windows.Forms.TextBox
    Friend WithEvents CmdBuscaCiu As System.Windows.Forms.Button
    Friend WithEvents ChkRepresentaDatos As System.Windows.Forms.CheckBox
    Friend WithEvents TxtPaginaSelec As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents CmdGastos As System.Windows.Forms.Button
    Friend WithEvents CmdIngresos As System.Windows.Forms.Button
    Friend WithEvents Grid2 As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TxtFin_cre As System.Windows.Forms.TextBox
    Friend WithEvents TxtFin_deb As System.Windows.Forms.TextBox
    Friend WithEvents TxtSum_cre As System.Windows.Forms.TextBox
    Friend WithEvents TxtSum_deb As System.Windows.Forms.TextBox
    Friend WithEvents TxtFlu_cre As System.Windows.Forms.TextBox
    Friend WithEvents TxtFlu_deb As System.Windows.Forms.TextBox
    Friend WithEvents TxtIniCre As System.Windows.Forms.TextBox
    Friend WithEvents TxtIniDeb As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents LblRuc As System.Windows.Forms.Label
    Friend WithEvents TxtRuc As System.Windows.Forms.TextBox
    Friend WithEvents ChkReposicionLubricantes As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPasaTesoreria As System.Windows.Forms.CheckBox
    Friend WithEvents ChkEvolucion As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCtaPago As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCtaLargoPlazo As System.Windows.Forms.CheckBox
    Friend WithEvents ChkGrupoTransfer As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCtaPeaje As System.Windows.Forms.CheckBox
    Friend WithEvents CmbTipoCtaIESS As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ChkRenta As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtPorcenIVA As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtPorcenReten As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtCtaCorriente As System.Windows.Forms.TextBox
    Friend WithEvents ChkNivelMayor As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCtaBancaria As System.Windows.Forms.CheckBox
    Friend WithEvents ChkAuxiliar As System.Windows.Forms.CheckBox
    Friend WithEvents LblNiv_cue As System.Windows.Forms.Label
    Friend WithEvents TxtNiv_cue As System.Windows.Forms.TextBox
    Friend WithEvents ChkUltCue As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtNom_cue As System.Windows.Forms.TextBox
    Friend WithEvents LblNom_cue As System.Windows.Forms.Label
    Friend WithEvents TxtCuenta As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtCuenta_p As System.Windows.Forms.TextBox
    Friend WithEvents CmdAnterior As System.Windows.Forms.Button
    Friend WithEvents TxtCtaPadre As System.Windows.Forms.TextBox
    Friend WithEvents LblCtaPadre As System.Windows.Forms.Label
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents masCta As System.Windows.Forms.DataGridViewButtonColumn
    Public WithEvents CntBuscaPor As System.Windows.Forms.Panel
    Public WithEvents ChkLimite50 As System.Windows.Forms.CheckBox
    Public WithEvents ChkBuscaPor As System.Windows.Forms.CheckBox
    Public WithEvents LblNroRegistros As System.Windows.Forms.Label
    Public WithEvents LblBuscaPor As System.Windows.Forms.Label
    Public WithEvents TxtBuscaPor As System.Windows.Forms.TextBox
    Friend WithEvents CmdInicio01 As System.Windows.Forms.Button
    Friend WithEvents CmdNuevoLocal As System.Windows.Forms.Button
End Class
