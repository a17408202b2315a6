<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pr_Frm_Cedula_Presupuestaria
    Inherits FrmClaseDialogo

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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.DttFecha = New System.Windows.Forms.DateTimePicker()
        Me.Txttot_asig_ini = New System.Windows.Forms.TextBox()
        Me.Txttot_reformas = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Txttot_certificado = New System.Windows.Forms.TextBox()
        Me.Txttot_codificado = New System.Windows.Forms.TextBox()
        Me.CmbNiveles = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Txttot_por_devengar = New System.Windows.Forms.TextBox()
        Me.Txttot_por_comprometer_real = New System.Windows.Forms.TextBox()
        Me.Txttot_devengado = New System.Windows.Forms.TextBox()
        Me.Txttot_comprometido = New System.Windows.Forms.TextBox()
        Me.Txttot_pagado = New System.Windows.Forms.TextBox()
        Me.ChkSoloNivel = New System.Windows.Forms.CheckBox()
        Me.CmbFiltro = New System.Windows.Forms.ComboBox()
        Me.ChkFiltro = New System.Windows.Forms.CheckBox()
        Me.ChkActivaForm = New System.Windows.Forms.CheckBox()
        Me.Txttot_anticipo = New System.Windows.Forms.TextBox()
        Me.ChkVerAnticipos = New System.Windows.Forms.CheckBox()
        Me.BtnVerSaldo = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Cmbniv_ug = New System.Windows.Forms.ComboBox()
        Me.CntBuscaPor.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(1025, 496)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 2)
        Me.LblTitulo.Size = New System.Drawing.Size(1102, 23)
        Me.LblTitulo.Text = "CÉDULA PRESUPUESTARIA"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Location = New System.Drawing.Point(12, 526)
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Image = My.Resources.Resources.CmdEjecutar
        Me.CmdAceptar.Location = New System.Drawing.Point(1025, 64)
        Me.CmdAceptar.Text = "Ejecutar"
        '
        'ChkLimite50
        '
        Me.ChkLimite50.Checked = True
        Me.ChkLimite50.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkLimite50.Location = New System.Drawing.Point(284, 3)
        Me.ChkLimite50.Size = New System.Drawing.Size(87, 17)
        Me.ChkLimite50.Text = "Interactivo"
        Me.ChkLimite50.Visible = True
        '
        'LblNroRegistros
        '
        Me.LblNroRegistros.Location = New System.Drawing.Point(12, 477)
        '
        'CmdImprimir01
        '
        Me.CmdImprimir01.Enabled = False
        Me.CmdImprimir01.Location = New System.Drawing.Point(948, 496)
        Me.CmdImprimir01.Visible = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.RadioButton2)
        Me.Panel1.Controls.Add(Me.RadioButton1)
        Me.Panel1.Location = New System.Drawing.Point(414, 27)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(280, 30)
        Me.Panel1.TabIndex = 12
        Me.Panel1.Tag = "1"
        '
        'RadioButton2
        '
        Me.RadioButton2.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton2.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RadioButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton2.Location = New System.Drawing.Point(143, 3)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(129, 24)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "INGRESOS"
        Me.RadioButton2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton1.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RadioButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1.Location = New System.Drawing.Point(8, 3)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(129, 24)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "GASTOS"
        Me.RadioButton1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(12, 127)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.Size = New System.Drawing.Size(1084, 342)
        Me.Grid1.TabIndex = 13
        '
        'DttFecha
        '
        Me.DttFecha.CustomFormat = "yyyy-MM-dd"
        Me.DttFecha.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DttFecha.Location = New System.Drawing.Point(67, 38)
        Me.DttFecha.Name = "DttFecha"
        Me.DttFecha.Size = New System.Drawing.Size(95, 20)
        Me.DttFecha.TabIndex = 14
        '
        'Txttot_asig_ini
        '
        Me.Txttot_asig_ini.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txttot_asig_ini.Location = New System.Drawing.Point(275, 472)
        Me.Txttot_asig_ini.Name = "Txttot_asig_ini"
        Me.Txttot_asig_ini.ReadOnly = True
        Me.Txttot_asig_ini.Size = New System.Drawing.Size(81, 20)
        Me.Txttot_asig_ini.TabIndex = 15
        Me.Txttot_asig_ini.Text = "0.00"
        Me.Txttot_asig_ini.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txttot_reformas
        '
        Me.Txttot_reformas.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txttot_reformas.Location = New System.Drawing.Point(356, 472)
        Me.Txttot_reformas.Name = "Txttot_reformas"
        Me.Txttot_reformas.ReadOnly = True
        Me.Txttot_reformas.Size = New System.Drawing.Size(81, 20)
        Me.Txttot_reformas.TabIndex = 16
        Me.Txttot_reformas.Text = "0.00"
        Me.Txttot_reformas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(17, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Fecha:"
        '
        'Txttot_certificado
        '
        Me.Txttot_certificado.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txttot_certificado.Location = New System.Drawing.Point(516, 472)
        Me.Txttot_certificado.Name = "Txttot_certificado"
        Me.Txttot_certificado.ReadOnly = True
        Me.Txttot_certificado.Size = New System.Drawing.Size(81, 20)
        Me.Txttot_certificado.TabIndex = 19
        Me.Txttot_certificado.Text = "0.00"
        Me.Txttot_certificado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txttot_codificado
        '
        Me.Txttot_codificado.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txttot_codificado.Location = New System.Drawing.Point(436, 472)
        Me.Txttot_codificado.Name = "Txttot_codificado"
        Me.Txttot_codificado.ReadOnly = True
        Me.Txttot_codificado.Size = New System.Drawing.Size(81, 20)
        Me.Txttot_codificado.TabIndex = 18
        Me.Txttot_codificado.Text = "0.00"
        Me.Txttot_codificado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CmbNiveles
        '
        Me.CmbNiveles.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmbNiveles.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbNiveles.FormattingEnabled = True
        Me.CmbNiveles.Location = New System.Drawing.Point(67, 59)
        Me.CmbNiveles.Name = "CmbNiveles"
        Me.CmbNiveles.Size = New System.Drawing.Size(343, 21)
        Me.CmbNiveles.TabIndex = 49
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(24, 63)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 13)
        Me.Label2.TabIndex = 50
        Me.Label2.Text = "Nivel:"
        '
        'Txttot_por_devengar
        '
        Me.Txttot_por_devengar.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txttot_por_devengar.Location = New System.Drawing.Point(917, 472)
        Me.Txttot_por_devengar.Name = "Txttot_por_devengar"
        Me.Txttot_por_devengar.ReadOnly = True
        Me.Txttot_por_devengar.Size = New System.Drawing.Size(81, 20)
        Me.Txttot_por_devengar.TabIndex = 54
        Me.Txttot_por_devengar.Text = "0.00"
        Me.Txttot_por_devengar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txttot_por_comprometer_real
        '
        Me.Txttot_por_comprometer_real.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txttot_por_comprometer_real.Location = New System.Drawing.Point(837, 472)
        Me.Txttot_por_comprometer_real.Name = "Txttot_por_comprometer_real"
        Me.Txttot_por_comprometer_real.ReadOnly = True
        Me.Txttot_por_comprometer_real.Size = New System.Drawing.Size(81, 20)
        Me.Txttot_por_comprometer_real.TabIndex = 53
        Me.Txttot_por_comprometer_real.Text = "0.00"
        Me.Txttot_por_comprometer_real.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txttot_devengado
        '
        Me.Txttot_devengado.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txttot_devengado.Location = New System.Drawing.Point(757, 472)
        Me.Txttot_devengado.Name = "Txttot_devengado"
        Me.Txttot_devengado.ReadOnly = True
        Me.Txttot_devengado.Size = New System.Drawing.Size(81, 20)
        Me.Txttot_devengado.TabIndex = 52
        Me.Txttot_devengado.Text = "0.00"
        Me.Txttot_devengado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txttot_comprometido
        '
        Me.Txttot_comprometido.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txttot_comprometido.Location = New System.Drawing.Point(677, 472)
        Me.Txttot_comprometido.Name = "Txttot_comprometido"
        Me.Txttot_comprometido.ReadOnly = True
        Me.Txttot_comprometido.Size = New System.Drawing.Size(81, 20)
        Me.Txttot_comprometido.TabIndex = 51
        Me.Txttot_comprometido.Text = "0.00"
        Me.Txttot_comprometido.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txttot_pagado
        '
        Me.Txttot_pagado.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txttot_pagado.Location = New System.Drawing.Point(997, 472)
        Me.Txttot_pagado.Name = "Txttot_pagado"
        Me.Txttot_pagado.ReadOnly = True
        Me.Txttot_pagado.Size = New System.Drawing.Size(81, 20)
        Me.Txttot_pagado.TabIndex = 55
        Me.Txttot_pagado.Text = "0.00"
        Me.Txttot_pagado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ChkSoloNivel
        '
        Me.ChkSoloNivel.AutoSize = True
        Me.ChkSoloNivel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkSoloNivel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkSoloNivel.Location = New System.Drawing.Point(67, 82)
        Me.ChkSoloNivel.Name = "ChkSoloNivel"
        Me.ChkSoloNivel.Size = New System.Drawing.Size(90, 17)
        Me.ChkSoloNivel.TabIndex = 56
        Me.ChkSoloNivel.Text = "CheckBox1"
        Me.ChkSoloNivel.UseVisualStyleBackColor = True
        '
        'CmbFiltro
        '
        Me.CmbFiltro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmbFiltro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbFiltro.Enabled = False
        Me.CmbFiltro.FormattingEnabled = True
        Me.CmbFiltro.Location = New System.Drawing.Point(598, 68)
        Me.CmbFiltro.Name = "CmbFiltro"
        Me.CmbFiltro.Size = New System.Drawing.Size(94, 21)
        Me.CmbFiltro.TabIndex = 57
        '
        'ChkFiltro
        '
        Me.ChkFiltro.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkFiltro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkFiltro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkFiltro.Location = New System.Drawing.Point(416, 57)
        Me.ChkFiltro.Name = "ChkFiltro"
        Me.ChkFiltro.Size = New System.Drawing.Size(178, 42)
        Me.ChkFiltro.TabIndex = 58
        Me.ChkFiltro.Text = "Filtar por "
        Me.ChkFiltro.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ChkFiltro.UseVisualStyleBackColor = True
        '
        'ChkActivaForm
        '
        Me.ChkActivaForm.AutoSize = True
        Me.ChkActivaForm.Location = New System.Drawing.Point(20, 17)
        Me.ChkActivaForm.Name = "ChkActivaForm"
        Me.ChkActivaForm.Size = New System.Drawing.Size(81, 17)
        Me.ChkActivaForm.TabIndex = 59
        Me.ChkActivaForm.Text = "CheckBox1"
        Me.ChkActivaForm.UseVisualStyleBackColor = True
        Me.ChkActivaForm.Visible = False
        '
        'Txttot_anticipo
        '
        Me.Txttot_anticipo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txttot_anticipo.Location = New System.Drawing.Point(597, 472)
        Me.Txttot_anticipo.Name = "Txttot_anticipo"
        Me.Txttot_anticipo.ReadOnly = True
        Me.Txttot_anticipo.Size = New System.Drawing.Size(81, 20)
        Me.Txttot_anticipo.TabIndex = 60
        Me.Txttot_anticipo.Text = "0.00"
        Me.Txttot_anticipo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ChkVerAnticipos
        '
        Me.ChkVerAnticipos.AutoSize = True
        Me.ChkVerAnticipos.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkVerAnticipos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkVerAnticipos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkVerAnticipos.Location = New System.Drawing.Point(866, 104)
        Me.ChkVerAnticipos.Name = "ChkVerAnticipos"
        Me.ChkVerAnticipos.Size = New System.Drawing.Size(153, 17)
        Me.ChkVerAnticipos.TabIndex = 61
        Me.ChkVerAnticipos.Text = "Ver Columna Anticipos"
        Me.ChkVerAnticipos.UseVisualStyleBackColor = True
        Me.ChkVerAnticipos.Visible = False
        '
        'BtnVerSaldo
        '
        Me.BtnVerSaldo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnVerSaldo.Enabled = False
        Me.BtnVerSaldo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnVerSaldo.Image = My.Resources.Resources.CmdVerDetalle
        Me.BtnVerSaldo.Location = New System.Drawing.Point(858, 498)
        Me.BtnVerSaldo.Name = "BtnVerSaldo"
        Me.BtnVerSaldo.Size = New System.Drawing.Size(84, 55)
        Me.BtnVerSaldo.TabIndex = 80
        Me.BtnVerSaldo.Text = "Ver Saldo"
        Me.BtnVerSaldo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnVerSaldo.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(1, 103)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 13)
        Me.Label3.TabIndex = 82
        Me.Label3.Text = "Uni. Gest."
        '
        'Cmbniv_ug
        '
        Me.Cmbniv_ug.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cmbniv_ug.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmbniv_ug.FormattingEnabled = True
        Me.Cmbniv_ug.Location = New System.Drawing.Point(67, 100)
        Me.Cmbniv_ug.Name = "Cmbniv_ug"
        Me.Cmbniv_ug.Size = New System.Drawing.Size(343, 21)
        Me.Cmbniv_ug.TabIndex = 81
        '
        'Pr_Frm_Cedula_Presupuestaria
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1108, 559)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Cmbniv_ug)
        Me.Controls.Add(Me.BtnVerSaldo)
        Me.Controls.Add(Me.ChkVerAnticipos)
        Me.Controls.Add(Me.Txttot_anticipo)
        Me.Controls.Add(Me.ChkActivaForm)
        Me.Controls.Add(Me.ChkFiltro)
        Me.Controls.Add(Me.CmbFiltro)
        Me.Controls.Add(Me.ChkSoloNivel)
        Me.Controls.Add(Me.Txttot_pagado)
        Me.Controls.Add(Me.Txttot_por_devengar)
        Me.Controls.Add(Me.Txttot_por_comprometer_real)
        Me.Controls.Add(Me.Txttot_devengado)
        Me.Controls.Add(Me.Txttot_comprometido)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CmbNiveles)
        Me.Controls.Add(Me.Txttot_certificado)
        Me.Controls.Add(Me.Txttot_codificado)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Txttot_reformas)
        Me.Controls.Add(Me.Txttot_asig_ini)
        Me.Controls.Add(Me.DttFecha)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Pr_Frm_Cedula_Presupuestaria"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.CmdImprimir01, 0)
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.LblNroRegistros, 0)
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.DttFecha, 0)
        Me.Controls.SetChildIndex(Me.Txttot_asig_ini, 0)
        Me.Controls.SetChildIndex(Me.Txttot_reformas, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Txttot_codificado, 0)
        Me.Controls.SetChildIndex(Me.Txttot_certificado, 0)
        Me.Controls.SetChildIndex(Me.CmbNiveles, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Txttot_comprometido, 0)
        Me.Controls.SetChildIndex(Me.Txttot_devengado, 0)
        Me.Controls.SetChildIndex(Me.Txttot_por_comprometer_real, 0)
        Me.Controls.SetChildIndex(Me.Txttot_por_devengar, 0)
        Me.Controls.SetChildIndex(Me.Txttot_pagado, 0)
        Me.Controls.SetChildIndex(Me.ChkSoloNivel, 0)
        Me.Controls.SetChildIndex(Me.CmbFiltro, 0)
        Me.Controls.SetChildIndex(Me.ChkFiltro, 0)
        Me.Controls.SetChildIndex(Me.ChkActivaForm, 0)
        Me.Controls.SetChildIndex(Me.Txttot_anticipo, 0)
        Me.Controls.SetChildIndex(Me.ChkVerAnticipos, 0)
        Me.Controls.SetChildIndex(Me.BtnVerSaldo, 0)
        Me.Controls.SetChildIndex(Me.Cmbniv_ug, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents DttFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents Txttot_asig_ini As System.Windows.Forms.TextBox
    Friend WithEvents Txttot_reformas As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Txttot_certificado As System.Windows.Forms.TextBox
    Friend WithEvents Txttot_codificado As System.Windows.Forms.TextBox
    Friend WithEvents CmbNiveles As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Txttot_por_devengar As System.Windows.Forms.TextBox
    Friend WithEvents Txttot_por_comprometer_real As System.Windows.Forms.TextBox
    Friend WithEvents Txttot_devengado As System.Windows.Forms.TextBox
    Friend WithEvents Txttot_comprometido As System.Windows.Forms.TextBox
    Friend WithEvents Txttot_pagado As System.Windows.Forms.TextBox
    Friend WithEvents ChkSoloNivel As System.Windows.Forms.CheckBox
    Friend WithEvents CmbFiltro As System.Windows.Forms.ComboBox
    Friend WithEvents ChkFiltro As System.Windows.Forms.CheckBox
    Friend WithEvents ChkActivaForm As System.Windows.Forms.CheckBox
    Friend WithEvents Txttot_anticipo As System.Windows.Forms.TextBox
    Friend WithEvents ChkVerAnticipos As System.Windows.Forms.CheckBox
    Friend WithEvents BtnVerSaldo As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Cmbniv_ug As System.Windows.Forms.ComboBox
End Class
