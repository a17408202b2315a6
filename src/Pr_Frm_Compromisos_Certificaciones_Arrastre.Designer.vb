<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pr_Frm_Compromisos_Certificaciones_Arrastre
    Inherits PrilaTor.FrmClaseDialogo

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
        Me.RdbTipo01 = New System.Windows.Forms.RadioButton()
        Me.RdbTipo02 = New System.Windows.Forms.RadioButton()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.TxtComCer = New System.Windows.Forms.TextBox()
        Me.ChkFiltarPorFecha = New System.Windows.Forms.CheckBox()
        Me.PnlFiltrarFechas = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DttHasta = New System.Windows.Forms.DateTimePicker()
        Me.DttDesde = New System.Windows.Forms.DateTimePicker()
        Me.ChkBuscaDepartamento = New System.Windows.Forms.CheckBox()
        Me.PnlDepartam = New System.Windows.Forms.Panel()
        Me.BtnBuscaDepartam = New System.Windows.Forms.Button()
        Me.TxtDepartam_nombre = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TxtDepartam = New System.Windows.Forms.TextBox()
        Me.ChkProcesoMarcar = New System.Windows.Forms.CheckBox()
        Me.BtnMarcarArrastre = New System.Windows.Forms.Button()
        Me.ChkInmoviliza = New System.Windows.Forms.CheckBox()
        Me.BtnMarcar = New System.Windows.Forms.Button()
        Me.Grid2 = New System.Windows.Forms.DataGridView()
        Me.TxtTotalDevengado = New System.Windows.Forms.TextBox()
        Me.TxtTotalSaldo = New System.Windows.Forms.TextBox()
        Me.TxtTotalComprometido = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ChkImprimirDetalle = New System.Windows.Forms.CheckBox()
        Me.BtnIngresarObservacion = New System.Windows.Forms.Button()
        Me.ChkPermiteCopiar = New System.Windows.Forms.CheckBox()
        Me.BtnCopíar = New System.Windows.Forms.Button()
        Me.CmbFiltroDepartamento = New System.Windows.Forms.ComboBox()
        Me.ChkVerObservacion = New System.Windows.Forms.CheckBox()
        Me.CntBuscaPor.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlFiltrarFechas.SuspendLayout()
        Me.PnlDepartam.SuspendLayout()
        CType(Me.Grid2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(1001, 522)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(1040, 23)
        Me.LblTitulo.Text = "COMPROMISOS DE ARRASTRE"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Location = New System.Drawing.Point(16, 296)
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Image = My.Resources.Resources.btn_imprimir
        Me.CmdAceptar.Location = New System.Drawing.Point(927, 521)
        Me.CmdAceptar.Text = "Imprimir"
        '
        'RdbTipo01
        '
        Me.RdbTipo01.Appearance = System.Windows.Forms.Appearance.Button
        Me.RdbTipo01.Checked = True
        Me.RdbTipo01.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RdbTipo01.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RdbTipo01.Location = New System.Drawing.Point(389, 26)
        Me.RdbTipo01.Name = "RdbTipo01"
        Me.RdbTipo01.Size = New System.Drawing.Size(148, 41)
        Me.RdbTipo01.TabIndex = 9
        Me.RdbTipo01.TabStop = True
        Me.RdbTipo01.Text = "COMPROMISOS"
        Me.RdbTipo01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RdbTipo01.UseVisualStyleBackColor = True
        '
        'RdbTipo02
        '
        Me.RdbTipo02.Appearance = System.Windows.Forms.Appearance.Button
        Me.RdbTipo02.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RdbTipo02.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RdbTipo02.Location = New System.Drawing.Point(543, 26)
        Me.RdbTipo02.Name = "RdbTipo02"
        Me.RdbTipo02.Size = New System.Drawing.Size(148, 41)
        Me.RdbTipo02.TabIndex = 10
        Me.RdbTipo02.Text = "CERTIFICACIONES"
        Me.RdbTipo02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RdbTipo02.UseVisualStyleBackColor = True
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(16, 94)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.Size = New System.Drawing.Size(1056, 202)
        Me.Grid1.TabIndex = 11
        '
        'TxtComCer
        '
        Me.TxtComCer.Location = New System.Drawing.Point(697, 37)
        Me.TxtComCer.Name = "TxtComCer"
        Me.TxtComCer.Size = New System.Drawing.Size(100, 20)
        Me.TxtComCer.TabIndex = 12
        Me.TxtComCer.Visible = False
        '
        'ChkFiltarPorFecha
        '
        Me.ChkFiltarPorFecha.AutoSize = True
        Me.ChkFiltarPorFecha.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkFiltarPorFecha.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkFiltarPorFecha.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkFiltarPorFecha.Location = New System.Drawing.Point(242, 72)
        Me.ChkFiltarPorFecha.Name = "ChkFiltarPorFecha"
        Me.ChkFiltarPorFecha.Size = New System.Drawing.Size(58, 17)
        Me.ChkFiltarPorFecha.TabIndex = 13
        Me.ChkFiltarPorFecha.Text = "Filtrar"
        Me.ChkFiltarPorFecha.UseVisualStyleBackColor = True
        '
        'PnlFiltrarFechas
        '
        Me.PnlFiltrarFechas.Controls.Add(Me.Label2)
        Me.PnlFiltrarFechas.Controls.Add(Me.Label1)
        Me.PnlFiltrarFechas.Controls.Add(Me.DttHasta)
        Me.PnlFiltrarFechas.Controls.Add(Me.DttDesde)
        Me.PnlFiltrarFechas.Enabled = False
        Me.PnlFiltrarFechas.Location = New System.Drawing.Point(306, 67)
        Me.PnlFiltrarFechas.Name = "PnlFiltrarFechas"
        Me.PnlFiltrarFechas.Size = New System.Drawing.Size(307, 24)
        Me.PnlFiltrarFechas.TabIndex = 20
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
        'ChkBuscaDepartamento
        '
        Me.ChkBuscaDepartamento.AutoSize = True
        Me.ChkBuscaDepartamento.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkBuscaDepartamento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkBuscaDepartamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBuscaDepartamento.Location = New System.Drawing.Point(619, 71)
        Me.ChkBuscaDepartamento.Name = "ChkBuscaDepartamento"
        Me.ChkBuscaDepartamento.Size = New System.Drawing.Size(105, 17)
        Me.ChkBuscaDepartamento.TabIndex = 21
        Me.ChkBuscaDepartamento.Text = "Departamento"
        Me.ChkBuscaDepartamento.UseVisualStyleBackColor = True
        Me.ChkBuscaDepartamento.Visible = False
        '
        'PnlDepartam
        '
        Me.PnlDepartam.Controls.Add(Me.BtnBuscaDepartam)
        Me.PnlDepartam.Controls.Add(Me.TxtDepartam_nombre)
        Me.PnlDepartam.Controls.Add(Me.Label13)
        Me.PnlDepartam.Controls.Add(Me.TxtDepartam)
        Me.PnlDepartam.Enabled = False
        Me.PnlDepartam.Location = New System.Drawing.Point(730, 67)
        Me.PnlDepartam.Name = "PnlDepartam"
        Me.PnlDepartam.Size = New System.Drawing.Size(342, 24)
        Me.PnlDepartam.TabIndex = 91
        Me.PnlDepartam.Visible = False
        '
        'BtnBuscaDepartam
        '
        Me.BtnBuscaDepartam.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnBuscaDepartam.Location = New System.Drawing.Point(306, 1)
        Me.BtnBuscaDepartam.Name = "BtnBuscaDepartam"
        Me.BtnBuscaDepartam.Size = New System.Drawing.Size(29, 23)
        Me.BtnBuscaDepartam.TabIndex = 38
        Me.BtnBuscaDepartam.Text = "..."
        Me.BtnBuscaDepartam.UseVisualStyleBackColor = True
        '
        'TxtDepartam_nombre
        '
        Me.TxtDepartam_nombre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDepartam_nombre.Location = New System.Drawing.Point(4, 2)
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
        Me.Label13.Visible = False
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
        'ChkProcesoMarcar
        '
        Me.ChkProcesoMarcar.AutoSize = True
        Me.ChkProcesoMarcar.Location = New System.Drawing.Point(228, 37)
        Me.ChkProcesoMarcar.Name = "ChkProcesoMarcar"
        Me.ChkProcesoMarcar.Size = New System.Drawing.Size(81, 17)
        Me.ChkProcesoMarcar.TabIndex = 92
        Me.ChkProcesoMarcar.Text = "CheckBox1"
        Me.ChkProcesoMarcar.UseVisualStyleBackColor = True
        Me.ChkProcesoMarcar.Visible = False
        '
        'BtnMarcarArrastre
        '
        Me.BtnMarcarArrastre.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnMarcarArrastre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMarcarArrastre.Location = New System.Drawing.Point(16, 65)
        Me.BtnMarcarArrastre.Name = "BtnMarcarArrastre"
        Me.BtnMarcarArrastre.Size = New System.Drawing.Size(200, 25)
        Me.BtnMarcarArrastre.TabIndex = 93
        Me.BtnMarcarArrastre.Text = "Marcar Documentos de Arrastre"
        Me.BtnMarcarArrastre.UseVisualStyleBackColor = True
        '
        'ChkInmoviliza
        '
        Me.ChkInmoviliza.AutoSize = True
        Me.ChkInmoviliza.Checked = True
        Me.ChkInmoviliza.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkInmoviliza.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkInmoviliza.Location = New System.Drawing.Point(16, 42)
        Me.ChkInmoviliza.Name = "ChkInmoviliza"
        Me.ChkInmoviliza.Size = New System.Drawing.Size(165, 17)
        Me.ChkInmoviliza.TabIndex = 94
        Me.ChkInmoviliza.Text = "Inmoviliza Departamento"
        Me.ChkInmoviliza.UseVisualStyleBackColor = True
        '
        'BtnMarcar
        '
        Me.BtnMarcar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnMarcar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMarcar.Location = New System.Drawing.Point(910, 296)
        Me.BtnMarcar.Name = "BtnMarcar"
        Me.BtnMarcar.Size = New System.Drawing.Size(163, 25)
        Me.BtnMarcar.TabIndex = 95
        Me.BtnMarcar.Text = "Marcar Doc. de Arrastre"
        Me.BtnMarcar.UseVisualStyleBackColor = True
        Me.BtnMarcar.Visible = False
        '
        'Grid2
        '
        Me.Grid2.AllowUserToAddRows = False
        Me.Grid2.AllowUserToDeleteRows = False
        Me.Grid2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid2.Location = New System.Drawing.Point(17, 354)
        Me.Grid2.Name = "Grid2"
        Me.Grid2.ReadOnly = True
        Me.Grid2.Size = New System.Drawing.Size(1056, 132)
        Me.Grid2.TabIndex = 96
        '
        'TxtTotalDevengado
        '
        Me.TxtTotalDevengado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalDevengado.Location = New System.Drawing.Point(854, 494)
        Me.TxtTotalDevengado.Name = "TxtTotalDevengado"
        Me.TxtTotalDevengado.ReadOnly = True
        Me.TxtTotalDevengado.Size = New System.Drawing.Size(80, 20)
        Me.TxtTotalDevengado.TabIndex = 97
        Me.TxtTotalDevengado.Text = "0.00"
        Me.TxtTotalDevengado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtTotalSaldo
        '
        Me.TxtTotalSaldo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalSaldo.Location = New System.Drawing.Point(940, 494)
        Me.TxtTotalSaldo.Name = "TxtTotalSaldo"
        Me.TxtTotalSaldo.ReadOnly = True
        Me.TxtTotalSaldo.Size = New System.Drawing.Size(80, 20)
        Me.TxtTotalSaldo.TabIndex = 98
        Me.TxtTotalSaldo.Text = "0.00"
        Me.TxtTotalSaldo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtTotalComprometido
        '
        Me.TxtTotalComprometido.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalComprometido.Location = New System.Drawing.Point(768, 494)
        Me.TxtTotalComprometido.Name = "TxtTotalComprometido"
        Me.TxtTotalComprometido.ReadOnly = True
        Me.TxtTotalComprometido.Size = New System.Drawing.Size(80, 20)
        Me.TxtTotalComprometido.TabIndex = 99
        Me.TxtTotalComprometido.Text = "0.00"
        Me.TxtTotalComprometido.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(713, 497)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 13)
        Me.Label3.TabIndex = 100
        Me.Label3.Text = "TOTAL:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(502, 334)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 17)
        Me.Label4.TabIndex = 101
        Me.Label4.Text = "DETALLE"
        '
        'ChkImprimirDetalle
        '
        Me.ChkImprimirDetalle.AutoSize = True
        Me.ChkImprimirDetalle.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkImprimirDetalle.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkImprimirDetalle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkImprimirDetalle.Location = New System.Drawing.Point(814, 556)
        Me.ChkImprimirDetalle.Name = "ChkImprimirDetalle"
        Me.ChkImprimirDetalle.Size = New System.Drawing.Size(111, 17)
        Me.ChkImprimirDetalle.TabIndex = 102
        Me.ChkImprimirDetalle.Text = "Imprimir detalle"
        Me.ChkImprimirDetalle.UseVisualStyleBackColor = True
        '
        'BtnIngresarObservacion
        '
        Me.BtnIngresarObservacion.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnIngresarObservacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnIngresarObservacion.Location = New System.Drawing.Point(768, 297)
        Me.BtnIngresarObservacion.Name = "BtnIngresarObservacion"
        Me.BtnIngresarObservacion.Size = New System.Drawing.Size(137, 25)
        Me.BtnIngresarObservacion.TabIndex = 103
        Me.BtnIngresarObservacion.Text = "Ingresar Observación"
        Me.BtnIngresarObservacion.UseVisualStyleBackColor = True
        Me.BtnIngresarObservacion.Visible = False
        '
        'ChkPermiteCopiar
        '
        Me.ChkPermiteCopiar.AutoSize = True
        Me.ChkPermiteCopiar.Checked = True
        Me.ChkPermiteCopiar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkPermiteCopiar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkPermiteCopiar.Location = New System.Drawing.Point(420, 299)
        Me.ChkPermiteCopiar.Name = "ChkPermiteCopiar"
        Me.ChkPermiteCopiar.Size = New System.Drawing.Size(107, 17)
        Me.ChkPermiteCopiar.TabIndex = 104
        Me.ChkPermiteCopiar.Text = "Permitir copiar"
        Me.ChkPermiteCopiar.UseVisualStyleBackColor = True
        Me.ChkPermiteCopiar.Visible = False
        '
        'BtnCopíar
        '
        Me.BtnCopíar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCopíar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCopíar.Location = New System.Drawing.Point(420, 296)
        Me.BtnCopíar.Name = "BtnCopíar"
        Me.BtnCopíar.Size = New System.Drawing.Size(107, 30)
        Me.BtnCopíar.TabIndex = 105
        Me.BtnCopíar.Text = "Copiar"
        Me.BtnCopíar.UseVisualStyleBackColor = True
        '
        'CmbFiltroDepartamento
        '
        Me.CmbFiltroDepartamento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbFiltroDepartamento.Enabled = False
        Me.CmbFiltroDepartamento.FormattingEnabled = True
        Me.CmbFiltroDepartamento.Location = New System.Drawing.Point(306, 67)
        Me.CmbFiltroDepartamento.Name = "CmbFiltroDepartamento"
        Me.CmbFiltroDepartamento.Size = New System.Drawing.Size(516, 21)
        Me.CmbFiltroDepartamento.TabIndex = 106
        '
        'ChkVerObservacion
        '
        Me.ChkVerObservacion.AutoSize = True
        Me.ChkVerObservacion.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkVerObservacion.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkVerObservacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkVerObservacion.Location = New System.Drawing.Point(644, 305)
        Me.ChkVerObservacion.Name = "ChkVerObservacion"
        Me.ChkVerObservacion.Size = New System.Drawing.Size(120, 17)
        Me.ChkVerObservacion.TabIndex = 107
        Me.ChkVerObservacion.Text = "Ver Observación"
        Me.ChkVerObservacion.UseVisualStyleBackColor = True
        '
        'Pr_Frm_Compromisos_Certificaciones_Arrastre
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1080, 584)
        Me.Controls.Add(Me.ChkVerObservacion)
        Me.Controls.Add(Me.CmbFiltroDepartamento)
        Me.Controls.Add(Me.BtnCopíar)
        Me.Controls.Add(Me.ChkPermiteCopiar)
        Me.Controls.Add(Me.BtnIngresarObservacion)
        Me.Controls.Add(Me.ChkImprimirDetalle)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtTotalComprometido)
        Me.Controls.Add(Me.TxtTotalSaldo)
        Me.Controls.Add(Me.TxtTotalDevengado)
        Me.Controls.Add(Me.Grid2)
        Me.Controls.Add(Me.BtnMarcar)
        Me.Controls.Add(Me.ChkInmoviliza)
        Me.Controls.Add(Me.BtnMarcarArrastre)
        Me.Controls.Add(Me.ChkProcesoMarcar)
        Me.Controls.Add(Me.PnlDepartam)
        Me.Controls.Add(Me.ChkBuscaDepartamento)
        Me.Controls.Add(Me.PnlFiltrarFechas)
        Me.Controls.Add(Me.ChkFiltarPorFecha)
        Me.Controls.Add(Me.TxtComCer)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.RdbTipo02)
        Me.Controls.Add(Me.RdbTipo01)
        Me.Name = "Pr_Frm_Compromisos_Certificaciones_Arrastre"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.RdbTipo01, 0)
        Me.Controls.SetChildIndex(Me.RdbTipo02, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.TxtComCer, 0)
        Me.Controls.SetChildIndex(Me.ChkFiltarPorFecha, 0)
        Me.Controls.SetChildIndex(Me.PnlFiltrarFechas, 0)
        Me.Controls.SetChildIndex(Me.ChkBuscaDepartamento, 0)
        Me.Controls.SetChildIndex(Me.PnlDepartam, 0)
        Me.Controls.SetChildIndex(Me.ChkProcesoMarcar, 0)
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.BtnMarcarArrastre, 0)
        Me.Controls.SetChildIndex(Me.ChkInmoviliza, 0)
        Me.Controls.SetChildIndex(Me.BtnMarcar, 0)
        Me.Controls.SetChildIndex(Me.Grid2, 0)
        Me.Controls.SetChildIndex(Me.TxtTotalDevengado, 0)
        Me.Controls.SetChildIndex(Me.TxtTotalSaldo, 0)
        Me.Controls.SetChildIndex(Me.TxtTotalComprometido, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.ChkImprimirDetalle, 0)
        Me.Controls.SetChildIndex(Me.BtnIngresarObservacion, 0)
        Me.Controls.SetChildIndex(Me.ChkPermiteCopiar, 0)
        Me.Controls.SetChildIndex(Me.BtnCopíar, 0)
        Me.Controls.SetChildIndex(Me.CmbFiltroDepartamento, 0)
        Me.Controls.SetChildIndex(Me.ChkVerObservacion, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlFiltrarFechas.ResumeLayout(False)
        Me.PnlFiltrarFechas.PerformLayout()
        Me.PnlDepartam.ResumeLayout(False)
        Me.PnlDepartam.PerformLayout()
        CType(Me.Grid2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RdbTipo01 As System.Windows.Forms.RadioButton
    Friend WithEvents RdbTipo02 As System.Windows.Forms.RadioButton
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents TxtComCer As System.Windows.Forms.TextBox
    Friend WithEvents ChkFiltarPorFecha As System.Windows.Forms.CheckBox
    Friend WithEvents PnlFiltrarFechas As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DttHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents DttDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents ChkBuscaDepartamento As System.Windows.Forms.CheckBox
    Friend WithEvents PnlDepartam As System.Windows.Forms.Panel
    Friend WithEvents BtnBuscaDepartam As System.Windows.Forms.Button
    Friend WithEvents TxtDepartam_nombre As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TxtDepartam As System.Windows.Forms.TextBox
    Friend WithEvents ChkProcesoMarcar As System.Windows.Forms.CheckBox
    Friend WithEvents BtnMarcarArrastre As System.Windows.Forms.Button
    Friend WithEvents ChkInmoviliza As System.Windows.Forms.CheckBox
    Friend WithEvents BtnMarcar As System.Windows.Forms.Button
    Friend WithEvents Grid2 As System.Windows.Forms.DataGridView
    Friend WithEvents TxtTotalDevengado As System.Windows.Forms.TextBox
    Friend WithEvents TxtTotalSaldo As System.Windows.Forms.TextBox
    Friend WithEvents TxtTotalComprometido As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ChkImprimirDetalle As System.Windows.Forms.CheckBox
    Friend WithEvents BtnIngresarObservacion As System.Windows.Forms.Button
    Friend WithEvents ChkPermiteCopiar As System.Windows.Forms.CheckBox
    Friend WithEvents BtnCopíar As System.Windows.Forms.Button
    Friend WithEvents CmbFiltroDepartamento As System.Windows.Forms.ComboBox
    Friend WithEvents ChkVerObservacion As System.Windows.Forms.CheckBox
End Class
