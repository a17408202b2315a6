<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Re_Frm_Ingreso_Rubros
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
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.TxtRbr_id = New System.Windows.Forms.TextBox()
        Me.TxtRbr_Nombre = New System.Windows.Forms.TextBox()
        Me.Txtrbr_valor = New System.Windows.Forms.TextBox()
        Me.Txtrbr_tasa = New System.Windows.Forms.TextBox()
        Me.Txtrbr_contra_cta_tasa = New System.Windows.Forms.TextBox()
        Me.Txtrbr_cuenta_tasa = New System.Windows.Forms.TextBox()
        Me.Txtrbr_contra_cta = New System.Windows.Forms.TextBox()
        Me.Txtrbr_cuenta = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Lblrbr_nombre_tasa = New System.Windows.Forms.Label()
        Me.Txtrbr_nombre_tasa = New System.Windows.Forms.TextBox()
        Me.Chkrbr_inf_adi = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Rdbrbr_exentoiva = New System.Windows.Forms.RadioButton()
        Me.Rdbrbr_noobjiva = New System.Windows.Forms.RadioButton()
        Me.Rdbrbr_iva = New System.Windows.Forms.RadioButton()
        Me.Chkrbr_valida_td = New System.Windows.Forms.CheckBox()
        Me.Chkrbr_valida_sp = New System.Windows.Forms.CheckBox()
        Me.Chkrbr_nosuma = New System.Windows.Forms.CheckBox()
        Me.Chkrbr_cambia_val = New System.Windows.Forms.CheckBox()
        Me.Chkrbr_noanexo = New System.Windows.Forms.CheckBox()
        Me.Chkrbr_imp_certifica = New System.Windows.Forms.CheckBox()
        Me.Chkexonera_valor = New System.Windows.Forms.CheckBox()
        Me.Chkrbr_ing_observa = New System.Windows.Forms.CheckBox()
        Me.BtnSisga = New System.Windows.Forms.Button()
        Me.BtnCtaIng1 = New System.Windows.Forms.Button()
        Me.BtnCtaQui1 = New System.Windows.Forms.Button()
        Me.BtnCtaQui2 = New System.Windows.Forms.Button()
        Me.BtnCtaIng2 = New System.Windows.Forms.Button()
        Me.BtnCtaQui4 = New System.Windows.Forms.Button()
        Me.BtnCtaIng4 = New System.Windows.Forms.Button()
        Me.BtnCtaQui3 = New System.Windows.Forms.Button()
        Me.BtnCtaIng3 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Lblrbr_cuenta_tasa = New System.Windows.Forms.Label()
        Me.Lblrbr_contra_cta_tasa = New System.Windows.Forms.Label()
        Me.Btnid_rubtasa = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Txtid_rubtasa = New System.Windows.Forms.TextBox()
        Me.Txtid_rubprin = New System.Windows.Forms.TextBox()
        Me.Btnid_rubtasa_quita = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Chkrbr_activo = New System.Windows.Forms.CheckBox()
        Me.Chkrbr_pide_placa = New System.Windows.Forms.CheckBox()
        Me.PnlControles.SuspendLayout()
        Me.PnlNavegacion.SuspendLayout()
        Me.PnlNroConsedoc.SuspendLayout()
        Me.CntBuscarPorAbc.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(921, 466)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(989, 23)
        Me.LblTitulo.Text = "INGRESO DE RUBROS DE RECAUDACIÓN"
        '
        'CmdImprimir
        '
        Me.CmdImprimir.Visible = False
        '
        'CmdEliminar
        '
        Me.CmdEliminar.Visible = False
        '
        'CmdBuscar
        '
        Me.CmdBuscar.Visible = False
        '
        'PnlControles
        '
        Me.PnlControles.Location = New System.Drawing.Point(2, 464)
        Me.PnlControles.Size = New System.Drawing.Size(170, 60)
        '
        'LblEstado
        '
        Me.LblEstado.Location = New System.Drawing.Point(864, 0)
        Me.LblEstado.Visible = False
        '
        'PnlNavegacion
        '
        Me.PnlNavegacion.Location = New System.Drawing.Point(255, 479)
        '
        'LblNroRegistrosABC
        '
        Me.LblNroRegistrosABC.Location = New System.Drawing.Point(2, 419)
        Me.LblNroRegistrosABC.Visible = True
        '
        'CntBuscarPorAbc
        '
        Me.CntBuscarPorAbc.Location = New System.Drawing.Point(5, 435)
        Me.CntBuscarPorAbc.Size = New System.Drawing.Size(281, 27)
        Me.CntBuscarPorAbc.Visible = True
        '
        'ChkBuscarPorAbc
        '
        Me.ChkBuscarPorAbc.Size = New System.Drawing.Size(41, 18)
        '
        'TxtBuscarPorAbc
        '
        Me.TxtBuscarPorAbc.Location = New System.Drawing.Point(67, 2)
        Me.TxtBuscarPorAbc.Size = New System.Drawing.Size(208, 20)
        '
        'TxtSeEjecutaV1
        '
        Me.TxtSeEjecutaV1.Text = "0"
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(4, 30)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid1.Size = New System.Drawing.Size(519, 386)
        Me.Grid1.TabIndex = 14
        '
        'TxtRbr_id
        '
        Me.TxtRbr_id.Enabled = False
        Me.TxtRbr_id.Location = New System.Drawing.Point(633, 35)
        Me.TxtRbr_id.Name = "TxtRbr_id"
        Me.TxtRbr_id.Size = New System.Drawing.Size(100, 20)
        Me.TxtRbr_id.TabIndex = 15
        '
        'TxtRbr_Nombre
        '
        Me.TxtRbr_Nombre.Enabled = False
        Me.TxtRbr_Nombre.Location = New System.Drawing.Point(633, 57)
        Me.TxtRbr_Nombre.Name = "TxtRbr_Nombre"
        Me.TxtRbr_Nombre.Size = New System.Drawing.Size(354, 20)
        Me.TxtRbr_Nombre.TabIndex = 16
        '
        'Txtrbr_valor
        '
        Me.Txtrbr_valor.Enabled = False
        Me.Txtrbr_valor.Location = New System.Drawing.Point(633, 79)
        Me.Txtrbr_valor.Name = "Txtrbr_valor"
        Me.Txtrbr_valor.Size = New System.Drawing.Size(100, 20)
        Me.Txtrbr_valor.TabIndex = 17
        Me.Txtrbr_valor.Text = "0.00"
        Me.Txtrbr_valor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txtrbr_tasa
        '
        Me.Txtrbr_tasa.Enabled = False
        Me.Txtrbr_tasa.Location = New System.Drawing.Point(633, 102)
        Me.Txtrbr_tasa.Name = "Txtrbr_tasa"
        Me.Txtrbr_tasa.Size = New System.Drawing.Size(100, 20)
        Me.Txtrbr_tasa.TabIndex = 18
        Me.Txtrbr_tasa.Text = "0.00"
        Me.Txtrbr_tasa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txtrbr_contra_cta_tasa
        '
        Me.Txtrbr_contra_cta_tasa.Location = New System.Drawing.Point(632, 389)
        Me.Txtrbr_contra_cta_tasa.Name = "Txtrbr_contra_cta_tasa"
        Me.Txtrbr_contra_cta_tasa.ReadOnly = True
        Me.Txtrbr_contra_cta_tasa.Size = New System.Drawing.Size(310, 20)
        Me.Txtrbr_contra_cta_tasa.TabIndex = 22
        '
        'Txtrbr_cuenta_tasa
        '
        Me.Txtrbr_cuenta_tasa.Location = New System.Drawing.Point(632, 367)
        Me.Txtrbr_cuenta_tasa.Name = "Txtrbr_cuenta_tasa"
        Me.Txtrbr_cuenta_tasa.ReadOnly = True
        Me.Txtrbr_cuenta_tasa.Size = New System.Drawing.Size(310, 20)
        Me.Txtrbr_cuenta_tasa.TabIndex = 21
        '
        'Txtrbr_contra_cta
        '
        Me.Txtrbr_contra_cta.Location = New System.Drawing.Point(632, 345)
        Me.Txtrbr_contra_cta.Name = "Txtrbr_contra_cta"
        Me.Txtrbr_contra_cta.ReadOnly = True
        Me.Txtrbr_contra_cta.Size = New System.Drawing.Size(310, 20)
        Me.Txtrbr_contra_cta.TabIndex = 20
        '
        'Txtrbr_cuenta
        '
        Me.Txtrbr_cuenta.Location = New System.Drawing.Point(632, 323)
        Me.Txtrbr_cuenta.Name = "Txtrbr_cuenta"
        Me.Txtrbr_cuenta.ReadOnly = True
        Me.Txtrbr_cuenta.Size = New System.Drawing.Size(310, 20)
        Me.Txtrbr_cuenta.TabIndex = 19
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(580, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "Código:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(565, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 13)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "Concepto:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(590, 82)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "Valor:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(591, 105)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 26
        Me.Label4.Text = "Tasa:"
        '
        'Lblrbr_nombre_tasa
        '
        Me.Lblrbr_nombre_tasa.AutoSize = True
        Me.Lblrbr_nombre_tasa.BackColor = System.Drawing.Color.Transparent
        Me.Lblrbr_nombre_tasa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblrbr_nombre_tasa.Location = New System.Drawing.Point(27, 41)
        Me.Lblrbr_nombre_tasa.Name = "Lblrbr_nombre_tasa"
        Me.Lblrbr_nombre_tasa.Size = New System.Drawing.Size(72, 13)
        Me.Lblrbr_nombre_tasa.TabIndex = 28
        Me.Lblrbr_nombre_tasa.Text = "Nom. Tasa:"
        Me.Lblrbr_nombre_tasa.Visible = False
        '
        'Txtrbr_nombre_tasa
        '
        Me.Txtrbr_nombre_tasa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtrbr_nombre_tasa.Location = New System.Drawing.Point(102, 38)
        Me.Txtrbr_nombre_tasa.Name = "Txtrbr_nombre_tasa"
        Me.Txtrbr_nombre_tasa.ReadOnly = True
        Me.Txtrbr_nombre_tasa.Size = New System.Drawing.Size(354, 20)
        Me.Txtrbr_nombre_tasa.TabIndex = 27
        '
        'Chkrbr_inf_adi
        '
        Me.Chkrbr_inf_adi.AutoSize = True
        Me.Chkrbr_inf_adi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Chkrbr_inf_adi.Enabled = False
        Me.Chkrbr_inf_adi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chkrbr_inf_adi.Location = New System.Drawing.Point(465, 464)
        Me.Chkrbr_inf_adi.Name = "Chkrbr_inf_adi"
        Me.Chkrbr_inf_adi.Size = New System.Drawing.Size(130, 17)
        Me.Chkrbr_inf_adi.TabIndex = 29
        Me.Chkrbr_inf_adi.Text = "Pide Inf. Adicional"
        Me.Chkrbr_inf_adi.UseVisualStyleBackColor = True
        Me.Chkrbr_inf_adi.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.RadioButton1)
        Me.Panel1.Controls.Add(Me.Rdbrbr_exentoiva)
        Me.Panel1.Controls.Add(Me.Rdbrbr_noobjiva)
        Me.Panel1.Controls.Add(Me.Rdbrbr_iva)
        Me.Panel1.Enabled = False
        Me.Panel1.Location = New System.Drawing.Point(635, 125)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(351, 28)
        Me.Panel1.TabIndex = 30
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RadioButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1.Location = New System.Drawing.Point(264, 4)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(83, 17)
        Me.RadioButton1.TabIndex = 3
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "NINGUNO"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Rdbrbr_exentoiva
        '
        Me.Rdbrbr_exentoiva.AutoSize = True
        Me.Rdbrbr_exentoiva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Rdbrbr_exentoiva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rdbrbr_exentoiva.Location = New System.Drawing.Point(168, 4)
        Me.Rdbrbr_exentoiva.Name = "Rdbrbr_exentoiva"
        Me.Rdbrbr_exentoiva.Size = New System.Drawing.Size(88, 17)
        Me.Rdbrbr_exentoiva.TabIndex = 2
        Me.Rdbrbr_exentoiva.Text = "Exento IVA"
        Me.Rdbrbr_exentoiva.UseVisualStyleBackColor = True
        '
        'Rdbrbr_noobjiva
        '
        Me.Rdbrbr_noobjiva.AutoSize = True
        Me.Rdbrbr_noobjiva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Rdbrbr_noobjiva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rdbrbr_noobjiva.Location = New System.Drawing.Point(67, 4)
        Me.Rdbrbr_noobjiva.Name = "Rdbrbr_noobjiva"
        Me.Rdbrbr_noobjiva.Size = New System.Drawing.Size(92, 17)
        Me.Rdbrbr_noobjiva.TabIndex = 1
        Me.Rdbrbr_noobjiva.Text = "No Obj. IVA"
        Me.Rdbrbr_noobjiva.UseVisualStyleBackColor = True
        '
        'Rdbrbr_iva
        '
        Me.Rdbrbr_iva.AutoSize = True
        Me.Rdbrbr_iva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Rdbrbr_iva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rdbrbr_iva.Location = New System.Drawing.Point(4, 4)
        Me.Rdbrbr_iva.Name = "Rdbrbr_iva"
        Me.Rdbrbr_iva.Size = New System.Drawing.Size(45, 17)
        Me.Rdbrbr_iva.TabIndex = 0
        Me.Rdbrbr_iva.Text = "IVA"
        Me.Rdbrbr_iva.UseVisualStyleBackColor = True
        '
        'Chkrbr_valida_td
        '
        Me.Chkrbr_valida_td.AutoSize = True
        Me.Chkrbr_valida_td.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Chkrbr_valida_td.Enabled = False
        Me.Chkrbr_valida_td.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chkrbr_valida_td.Location = New System.Drawing.Point(637, 158)
        Me.Chkrbr_valida_td.Name = "Chkrbr_valida_td"
        Me.Chkrbr_valida_td.Size = New System.Drawing.Size(233, 17)
        Me.Chkrbr_valida_td.TabIndex = 31
        Me.Chkrbr_valida_td.Text = "Valida Tercera Edad / Discapacidad"
        Me.Chkrbr_valida_td.UseVisualStyleBackColor = True
        '
        'Chkrbr_valida_sp
        '
        Me.Chkrbr_valida_sp.AutoSize = True
        Me.Chkrbr_valida_sp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Chkrbr_valida_sp.Enabled = False
        Me.Chkrbr_valida_sp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chkrbr_valida_sp.Location = New System.Drawing.Point(637, 175)
        Me.Chkrbr_valida_sp.Name = "Chkrbr_valida_sp"
        Me.Chkrbr_valida_sp.Size = New System.Drawing.Size(148, 17)
        Me.Chkrbr_valida_sp.TabIndex = 32
        Me.Chkrbr_valida_sp.Text = "Valida Sector Público"
        Me.Chkrbr_valida_sp.UseVisualStyleBackColor = True
        '
        'Chkrbr_nosuma
        '
        Me.Chkrbr_nosuma.AutoSize = True
        Me.Chkrbr_nosuma.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Chkrbr_nosuma.Enabled = False
        Me.Chkrbr_nosuma.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chkrbr_nosuma.Location = New System.Drawing.Point(637, 192)
        Me.Chkrbr_nosuma.Name = "Chkrbr_nosuma"
        Me.Chkrbr_nosuma.Size = New System.Drawing.Size(174, 17)
        Me.Chkrbr_nosuma.TabIndex = 34
        Me.Chkrbr_nosuma.Text = "No Suma en Recaudación"
        Me.Chkrbr_nosuma.UseVisualStyleBackColor = True
        '
        'Chkrbr_cambia_val
        '
        Me.Chkrbr_cambia_val.AutoSize = True
        Me.Chkrbr_cambia_val.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Chkrbr_cambia_val.Enabled = False
        Me.Chkrbr_cambia_val.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chkrbr_cambia_val.Location = New System.Drawing.Point(637, 209)
        Me.Chkrbr_cambia_val.Name = "Chkrbr_cambia_val"
        Me.Chkrbr_cambia_val.Size = New System.Drawing.Size(150, 17)
        Me.Chkrbr_cambia_val.TabIndex = 35
        Me.Chkrbr_cambia_val.Text = "Permite Cambiar Valor"
        Me.Chkrbr_cambia_val.UseVisualStyleBackColor = True
        '
        'Chkrbr_noanexo
        '
        Me.Chkrbr_noanexo.AutoSize = True
        Me.Chkrbr_noanexo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Chkrbr_noanexo.Enabled = False
        Me.Chkrbr_noanexo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chkrbr_noanexo.Location = New System.Drawing.Point(465, 496)
        Me.Chkrbr_noanexo.Name = "Chkrbr_noanexo"
        Me.Chkrbr_noanexo.Size = New System.Drawing.Size(208, 17)
        Me.Chkrbr_noanexo.TabIndex = 36
        Me.Chkrbr_noanexo.Text = "No genera Anexo Transaccional"
        Me.Chkrbr_noanexo.UseVisualStyleBackColor = True
        Me.Chkrbr_noanexo.Visible = False
        '
        'Chkrbr_imp_certifica
        '
        Me.Chkrbr_imp_certifica.AutoSize = True
        Me.Chkrbr_imp_certifica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Chkrbr_imp_certifica.Enabled = False
        Me.Chkrbr_imp_certifica.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chkrbr_imp_certifica.Location = New System.Drawing.Point(465, 481)
        Me.Chkrbr_imp_certifica.Name = "Chkrbr_imp_certifica"
        Me.Chkrbr_imp_certifica.Size = New System.Drawing.Size(134, 17)
        Me.Chkrbr_imp_certifica.TabIndex = 37
        Me.Chkrbr_imp_certifica.Text = "Imprime Certificado"
        Me.Chkrbr_imp_certifica.UseVisualStyleBackColor = True
        Me.Chkrbr_imp_certifica.Visible = False
        '
        'Chkexonera_valor
        '
        Me.Chkexonera_valor.AutoSize = True
        Me.Chkexonera_valor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Chkexonera_valor.Enabled = False
        Me.Chkexonera_valor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chkexonera_valor.Location = New System.Drawing.Point(465, 445)
        Me.Chkexonera_valor.Name = "Chkexonera_valor"
        Me.Chkexonera_valor.Size = New System.Drawing.Size(139, 17)
        Me.Chkexonera_valor.TabIndex = 38
        Me.Chkexonera_valor.Text = "Exonera % del Valor"
        Me.Chkexonera_valor.UseVisualStyleBackColor = True
        Me.Chkexonera_valor.Visible = False
        '
        'Chkrbr_ing_observa
        '
        Me.Chkrbr_ing_observa.AutoSize = True
        Me.Chkrbr_ing_observa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Chkrbr_ing_observa.Enabled = False
        Me.Chkrbr_ing_observa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chkrbr_ing_observa.Location = New System.Drawing.Point(465, 507)
        Me.Chkrbr_ing_observa.Name = "Chkrbr_ing_observa"
        Me.Chkrbr_ing_observa.Size = New System.Drawing.Size(283, 17)
        Me.Chkrbr_ing_observa.TabIndex = 39
        Me.Chkrbr_ing_observa.Text = "Permite Ingresar una Observación en Factura"
        Me.Chkrbr_ing_observa.UseVisualStyleBackColor = True
        Me.Chkrbr_ing_observa.Visible = False
        '
        'BtnSisga
        '
        Me.BtnSisga.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSisga.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSisga.Location = New System.Drawing.Point(632, 448)
        Me.BtnSisga.Name = "BtnSisga"
        Me.BtnSisga.Size = New System.Drawing.Size(179, 23)
        Me.BtnSisga.TabIndex = 40
        Me.BtnSisga.Text = "Parametrizar Rubros - SisGa"
        Me.BtnSisga.UseVisualStyleBackColor = True
        Me.BtnSisga.Visible = False
        '
        'BtnCtaIng1
        '
        Me.BtnCtaIng1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCtaIng1.Enabled = False
        Me.BtnCtaIng1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCtaIng1.Location = New System.Drawing.Point(941, 321)
        Me.BtnCtaIng1.Name = "BtnCtaIng1"
        Me.BtnCtaIng1.Size = New System.Drawing.Size(24, 23)
        Me.BtnCtaIng1.TabIndex = 41
        Me.BtnCtaIng1.Text = "+"
        Me.BtnCtaIng1.UseVisualStyleBackColor = True
        '
        'BtnCtaQui1
        '
        Me.BtnCtaQui1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCtaQui1.Enabled = False
        Me.BtnCtaQui1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCtaQui1.Location = New System.Drawing.Point(965, 321)
        Me.BtnCtaQui1.Name = "BtnCtaQui1"
        Me.BtnCtaQui1.Size = New System.Drawing.Size(24, 23)
        Me.BtnCtaQui1.TabIndex = 42
        Me.BtnCtaQui1.Text = "-"
        Me.BtnCtaQui1.UseVisualStyleBackColor = True
        '
        'BtnCtaQui2
        '
        Me.BtnCtaQui2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCtaQui2.Enabled = False
        Me.BtnCtaQui2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCtaQui2.Location = New System.Drawing.Point(965, 344)
        Me.BtnCtaQui2.Name = "BtnCtaQui2"
        Me.BtnCtaQui2.Size = New System.Drawing.Size(24, 23)
        Me.BtnCtaQui2.TabIndex = 44
        Me.BtnCtaQui2.Text = "-"
        Me.BtnCtaQui2.UseVisualStyleBackColor = True
        '
        'BtnCtaIng2
        '
        Me.BtnCtaIng2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCtaIng2.Enabled = False
        Me.BtnCtaIng2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCtaIng2.Location = New System.Drawing.Point(941, 344)
        Me.BtnCtaIng2.Name = "BtnCtaIng2"
        Me.BtnCtaIng2.Size = New System.Drawing.Size(24, 23)
        Me.BtnCtaIng2.TabIndex = 43
        Me.BtnCtaIng2.Text = "+"
        Me.BtnCtaIng2.UseVisualStyleBackColor = True
        '
        'BtnCtaQui4
        '
        Me.BtnCtaQui4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCtaQui4.Enabled = False
        Me.BtnCtaQui4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCtaQui4.Location = New System.Drawing.Point(965, 388)
        Me.BtnCtaQui4.Name = "BtnCtaQui4"
        Me.BtnCtaQui4.Size = New System.Drawing.Size(24, 23)
        Me.BtnCtaQui4.TabIndex = 48
        Me.BtnCtaQui4.Text = "-"
        Me.BtnCtaQui4.UseVisualStyleBackColor = True
        '
        'BtnCtaIng4
        '
        Me.BtnCtaIng4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCtaIng4.Enabled = False
        Me.BtnCtaIng4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCtaIng4.Location = New System.Drawing.Point(941, 388)
        Me.BtnCtaIng4.Name = "BtnCtaIng4"
        Me.BtnCtaIng4.Size = New System.Drawing.Size(24, 23)
        Me.BtnCtaIng4.TabIndex = 47
        Me.BtnCtaIng4.Text = "+"
        Me.BtnCtaIng4.UseVisualStyleBackColor = True
        '
        'BtnCtaQui3
        '
        Me.BtnCtaQui3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCtaQui3.Enabled = False
        Me.BtnCtaQui3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCtaQui3.Location = New System.Drawing.Point(965, 366)
        Me.BtnCtaQui3.Name = "BtnCtaQui3"
        Me.BtnCtaQui3.Size = New System.Drawing.Size(24, 23)
        Me.BtnCtaQui3.TabIndex = 46
        Me.BtnCtaQui3.Text = "-"
        Me.BtnCtaQui3.UseVisualStyleBackColor = True
        '
        'BtnCtaIng3
        '
        Me.BtnCtaIng3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCtaIng3.Enabled = False
        Me.BtnCtaIng3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCtaIng3.Location = New System.Drawing.Point(941, 366)
        Me.BtnCtaIng3.Name = "BtnCtaIng3"
        Me.BtnCtaIng3.Size = New System.Drawing.Size(24, 23)
        Me.BtnCtaIng3.TabIndex = 45
        Me.BtnCtaIng3.Text = "+"
        Me.BtnCtaIng3.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(579, 326)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(51, 13)
        Me.Label6.TabIndex = 49
        Me.Label6.Text = "Cuenta:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(559, 349)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(71, 13)
        Me.Label7.TabIndex = 50
        Me.Label7.Text = "Contra Cta."
        '
        'Lblrbr_cuenta_tasa
        '
        Me.Lblrbr_cuenta_tasa.AutoSize = True
        Me.Lblrbr_cuenta_tasa.BackColor = System.Drawing.Color.Transparent
        Me.Lblrbr_cuenta_tasa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblrbr_cuenta_tasa.Location = New System.Drawing.Point(547, 371)
        Me.Lblrbr_cuenta_tasa.Name = "Lblrbr_cuenta_tasa"
        Me.Lblrbr_cuenta_tasa.Size = New System.Drawing.Size(83, 13)
        Me.Lblrbr_cuenta_tasa.TabIndex = 51
        Me.Lblrbr_cuenta_tasa.Text = "Cuenta Tasa:"
        '
        'Lblrbr_contra_cta_tasa
        '
        Me.Lblrbr_contra_cta_tasa.AutoSize = True
        Me.Lblrbr_contra_cta_tasa.BackColor = System.Drawing.Color.Transparent
        Me.Lblrbr_contra_cta_tasa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblrbr_contra_cta_tasa.Location = New System.Drawing.Point(527, 393)
        Me.Lblrbr_contra_cta_tasa.Name = "Lblrbr_contra_cta_tasa"
        Me.Lblrbr_contra_cta_tasa.Size = New System.Drawing.Size(103, 13)
        Me.Lblrbr_contra_cta_tasa.TabIndex = 52
        Me.Lblrbr_contra_cta_tasa.Text = "Contra Cta Tasa:"
        '
        'Btnid_rubtasa
        '
        Me.Btnid_rubtasa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Btnid_rubtasa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btnid_rubtasa.Location = New System.Drawing.Point(203, 15)
        Me.Btnid_rubtasa.Name = "Btnid_rubtasa"
        Me.Btnid_rubtasa.Size = New System.Drawing.Size(31, 21)
        Me.Btnid_rubtasa.TabIndex = 53
        Me.Btnid_rubtasa.Text = "+"
        Me.Btnid_rubtasa.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(-3, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(101, 13)
        Me.Label5.TabIndex = 55
        Me.Label5.Text = "Rubro Asociado:"
        '
        'Txtid_rubtasa
        '
        Me.Txtid_rubtasa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtid_rubtasa.Location = New System.Drawing.Point(101, 16)
        Me.Txtid_rubtasa.Name = "Txtid_rubtasa"
        Me.Txtid_rubtasa.ReadOnly = True
        Me.Txtid_rubtasa.Size = New System.Drawing.Size(100, 20)
        Me.Txtid_rubtasa.TabIndex = 54
        Me.Txtid_rubtasa.Text = "0.00"
        Me.Txtid_rubtasa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txtid_rubprin
        '
        Me.Txtid_rubprin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtid_rubprin.Location = New System.Drawing.Point(101, 16)
        Me.Txtid_rubprin.Name = "Txtid_rubprin"
        Me.Txtid_rubprin.ReadOnly = True
        Me.Txtid_rubprin.Size = New System.Drawing.Size(100, 20)
        Me.Txtid_rubprin.TabIndex = 56
        Me.Txtid_rubprin.Text = "0.00"
        Me.Txtid_rubprin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Btnid_rubtasa_quita
        '
        Me.Btnid_rubtasa_quita.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Btnid_rubtasa_quita.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btnid_rubtasa_quita.Location = New System.Drawing.Point(234, 15)
        Me.Btnid_rubtasa_quita.Name = "Btnid_rubtasa_quita"
        Me.Btnid_rubtasa_quita.Size = New System.Drawing.Size(31, 21)
        Me.Btnid_rubtasa_quita.TabIndex = 57
        Me.Btnid_rubtasa_quita.Text = "-"
        Me.Btnid_rubtasa_quita.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Btnid_rubtasa_quita)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Txtid_rubprin)
        Me.Panel2.Controls.Add(Me.Txtid_rubtasa)
        Me.Panel2.Controls.Add(Me.Btnid_rubtasa)
        Me.Panel2.Controls.Add(Me.Lblrbr_nombre_tasa)
        Me.Panel2.Controls.Add(Me.Txtrbr_nombre_tasa)
        Me.Panel2.Location = New System.Drawing.Point(533, 246)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(460, 73)
        Me.Panel2.TabIndex = 58
        '
        'Chkrbr_activo
        '
        Me.Chkrbr_activo.AutoSize = True
        Me.Chkrbr_activo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Chkrbr_activo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Chkrbr_activo.Enabled = False
        Me.Chkrbr_activo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chkrbr_activo.Location = New System.Drawing.Point(886, 35)
        Me.Chkrbr_activo.Name = "Chkrbr_activo"
        Me.Chkrbr_activo.Size = New System.Drawing.Size(100, 17)
        Me.Chkrbr_activo.TabIndex = 59
        Me.Chkrbr_activo.Text = "Rubro Activo"
        Me.Chkrbr_activo.UseVisualStyleBackColor = True
        '
        'Chkrbr_pide_placa
        '
        Me.Chkrbr_pide_placa.AutoSize = True
        Me.Chkrbr_pide_placa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Chkrbr_pide_placa.Enabled = False
        Me.Chkrbr_pide_placa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chkrbr_pide_placa.Location = New System.Drawing.Point(637, 225)
        Me.Chkrbr_pide_placa.Name = "Chkrbr_pide_placa"
        Me.Chkrbr_pide_placa.Size = New System.Drawing.Size(144, 17)
        Me.Chkrbr_pide_placa.TabIndex = 60
        Me.Chkrbr_pide_placa.Text = "Pide Placa Vehicular"
        Me.Chkrbr_pide_placa.UseVisualStyleBackColor = True
        '
        'Re_Frm_Ingreso_Rubros
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(991, 526)
        Me.Controls.Add(Me.Chkrbr_pide_placa)
        Me.Controls.Add(Me.Chkrbr_activo)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Lblrbr_contra_cta_tasa)
        Me.Controls.Add(Me.Lblrbr_cuenta_tasa)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.BtnCtaQui4)
        Me.Controls.Add(Me.BtnCtaIng4)
        Me.Controls.Add(Me.BtnCtaQui3)
        Me.Controls.Add(Me.BtnCtaIng3)
        Me.Controls.Add(Me.BtnCtaQui2)
        Me.Controls.Add(Me.BtnCtaIng2)
        Me.Controls.Add(Me.BtnCtaQui1)
        Me.Controls.Add(Me.BtnCtaIng1)
        Me.Controls.Add(Me.BtnSisga)
        Me.Controls.Add(Me.Chkrbr_ing_observa)
        Me.Controls.Add(Me.Chkexonera_valor)
        Me.Controls.Add(Me.Chkrbr_imp_certifica)
        Me.Controls.Add(Me.Chkrbr_noanexo)
        Me.Controls.Add(Me.Chkrbr_cambia_val)
        Me.Controls.Add(Me.Chkrbr_nosuma)
        Me.Controls.Add(Me.Chkrbr_valida_sp)
        Me.Controls.Add(Me.Chkrbr_valida_td)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Chkrbr_inf_adi)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Txtrbr_contra_cta_tasa)
        Me.Controls.Add(Me.Txtrbr_cuenta_tasa)
        Me.Controls.Add(Me.Txtrbr_contra_cta)
        Me.Controls.Add(Me.Txtrbr_cuenta)
        Me.Controls.Add(Me.Txtrbr_tasa)
        Me.Controls.Add(Me.Txtrbr_valor)
        Me.Controls.Add(Me.TxtRbr_Nombre)
        Me.Controls.Add(Me.TxtRbr_id)
        Me.Controls.Add(Me.Grid1)
        Me.Name = "Re_Frm_Ingreso_Rubros"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.TxtPk, 0)
        Me.Controls.SetChildIndex(Me.TxtSeEjecutaV1, 0)
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.PnlControles, 0)
        Me.Controls.SetChildIndex(Me.LblEstado, 0)
        Me.Controls.SetChildIndex(Me.PnlNavegacion, 0)
        Me.Controls.SetChildIndex(Me.PnlNroConsedoc, 0)
        Me.Controls.SetChildIndex(Me.LblNroRegistrosABC, 0)
        Me.Controls.SetChildIndex(Me.CntBuscarPorAbc, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.TxtRbr_id, 0)
        Me.Controls.SetChildIndex(Me.TxtRbr_Nombre, 0)
        Me.Controls.SetChildIndex(Me.Txtrbr_valor, 0)
        Me.Controls.SetChildIndex(Me.Txtrbr_tasa, 0)
        Me.Controls.SetChildIndex(Me.Txtrbr_cuenta, 0)
        Me.Controls.SetChildIndex(Me.Txtrbr_contra_cta, 0)
        Me.Controls.SetChildIndex(Me.Txtrbr_cuenta_tasa, 0)
        Me.Controls.SetChildIndex(Me.Txtrbr_contra_cta_tasa, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.Chkrbr_inf_adi, 0)
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.Controls.SetChildIndex(Me.Chkrbr_valida_td, 0)
        Me.Controls.SetChildIndex(Me.Chkrbr_valida_sp, 0)
        Me.Controls.SetChildIndex(Me.Chkrbr_nosuma, 0)
        Me.Controls.SetChildIndex(Me.Chkrbr_cambia_val, 0)
        Me.Controls.SetChildIndex(Me.Chkrbr_noanexo, 0)
        Me.Controls.SetChildIndex(Me.Chkrbr_imp_certifica, 0)
        Me.Controls.SetChildIndex(Me.Chkexonera_valor, 0)
        Me.Controls.SetChildIndex(Me.Chkrbr_ing_observa, 0)
        Me.Controls.SetChildIndex(Me.BtnSisga, 0)
        Me.Controls.SetChildIndex(Me.BtnCtaIng1, 0)
        Me.Controls.SetChildIndex(Me.BtnCtaQui1, 0)
        Me.Controls.SetChildIndex(Me.BtnCtaIng2, 0)
        Me.Controls.SetChildIndex(Me.BtnCtaQui2, 0)
        Me.Controls.SetChildIndex(Me.BtnCtaIng3, 0)
        Me.Controls.SetChildIndex(Me.BtnCtaQui3, 0)
        Me.Controls.SetChildIndex(Me.BtnCtaIng4, 0)
        Me.Controls.SetChildIndex(Me.BtnCtaQui4, 0)
        Me.Controls.SetChildIndex(Me.Label6, 0)
        Me.Controls.SetChildIndex(Me.Label7, 0)
        Me.Controls.SetChildIndex(Me.Lblrbr_cuenta_tasa, 0)
        Me.Controls.SetChildIndex(Me.Lblrbr_contra_cta_tasa, 0)
        Me.Controls.SetChildIndex(Me.Panel2, 0)
        Me.Controls.SetChildIndex(Me.Chkrbr_activo, 0)
        Me.Controls.SetChildIndex(Me.Chkrbr_pide_placa, 0)
        Me.PnlControles.ResumeLayout(False)
        Me.PnlControles.PerformLayout()
        Me.PnlNavegacion.ResumeLayout(False)
        Me.PnlNroConsedoc.ResumeLayout(False)
        Me.PnlNroConsedoc.PerformLayout()
        Me.CntBuscarPorAbc.ResumeLayout(False)
        Me.CntBuscarPorAbc.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents TxtRbr_id As System.Windows.Forms.TextBox
    Friend WithEvents TxtRbr_Nombre As System.Windows.Forms.TextBox
    Friend WithEvents Txtrbr_valor As System.Windows.Forms.TextBox
    Friend WithEvents Txtrbr_tasa As System.Windows.Forms.TextBox
    Friend WithEvents Txtrbr_contra_cta_tasa As System.Windows.Forms.TextBox
    Friend WithEvents Txtrbr_cuenta_tasa As System.Windows.Forms.TextBox
    Friend WithEvents Txtrbr_contra_cta As System.Windows.Forms.TextBox
    Friend WithEvents Txtrbr_cuenta As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Lblrbr_nombre_tasa As System.Windows.Forms.Label
    Friend WithEvents Txtrbr_nombre_tasa As System.Windows.Forms.TextBox
    Friend WithEvents Chkrbr_inf_adi As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Rdbrbr_exentoiva As System.Windows.Forms.RadioButton
    Friend WithEvents Rdbrbr_noobjiva As System.Windows.Forms.RadioButton
    Friend WithEvents Rdbrbr_iva As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Chkrbr_valida_td As System.Windows.Forms.CheckBox
    Friend WithEvents Chkrbr_valida_sp As System.Windows.Forms.CheckBox
    Friend WithEvents Chkrbr_nosuma As System.Windows.Forms.CheckBox
    Friend WithEvents Chkrbr_cambia_val As System.Windows.Forms.CheckBox
    Friend WithEvents Chkrbr_noanexo As System.Windows.Forms.CheckBox
    Friend WithEvents Chkrbr_imp_certifica As System.Windows.Forms.CheckBox
    Friend WithEvents Chkexonera_valor As System.Windows.Forms.CheckBox
    Friend WithEvents Chkrbr_ing_observa As System.Windows.Forms.CheckBox
    Friend WithEvents BtnSisga As System.Windows.Forms.Button
    Friend WithEvents BtnCtaIng1 As System.Windows.Forms.Button
    Friend WithEvents BtnCtaQui1 As System.Windows.Forms.Button
    Friend WithEvents BtnCtaQui2 As System.Windows.Forms.Button
    Friend WithEvents BtnCtaIng2 As System.Windows.Forms.Button
    Friend WithEvents BtnCtaQui4 As System.Windows.Forms.Button
    Friend WithEvents BtnCtaIng4 As System.Windows.Forms.Button
    Friend WithEvents BtnCtaQui3 As System.Windows.Forms.Button
    Friend WithEvents BtnCtaIng3 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Lblrbr_cuenta_tasa As System.Windows.Forms.Label
    Friend WithEvents Lblrbr_contra_cta_tasa As System.Windows.Forms.Label
    Friend WithEvents Btnid_rubtasa As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Txtid_rubtasa As System.Windows.Forms.TextBox
    Friend WithEvents Txtid_rubprin As System.Windows.Forms.TextBox
    Friend WithEvents Btnid_rubtasa_quita As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Chkrbr_activo As System.Windows.Forms.CheckBox
    Friend WithEvents Chkrbr_pide_placa As System.Windows.Forms.CheckBox
End Class
