<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pr_Frm_Reporte_CxC_CxP_Por_FF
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
        Me.RdbCuenta01 = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RdbCuenta02 = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TxtNombreCuenta = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.RdbTipo03 = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.RdbTipo02 = New System.Windows.Forms.RadioButton()
        Me.RdbTipo01 = New System.Windows.Forms.RadioButton()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.PnlFiltrarFechas = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DttHasta = New System.Windows.Forms.DateTimePicker()
        Me.DttDesde = New System.Windows.Forms.DateTimePicker()
        Me.ChkFiltarPorFecha = New System.Windows.Forms.CheckBox()
        Me.BtnEjecutar = New System.Windows.Forms.Button()
        Me.TxtInicio = New System.Windows.Forms.TextBox()
        Me.TxtLongitud = New System.Windows.Forms.TextBox()
        Me.TxtLongitudIng = New System.Windows.Forms.TextBox()
        Me.TxtInicioIng = New System.Windows.Forms.TextBox()
        Me.TxtQueReporte = New System.Windows.Forms.TextBox()
        Me.TxtCuenta = New System.Windows.Forms.TextBox()
        Me.CntBuscaPor.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlFiltrarFechas.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(950, 463)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(1040, 23)
        Me.LblTitulo.Text = "CxC / CxP POR FUENTE DE FINANCIAMIENTO"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Location = New System.Drawing.Point(31, 474)
        Me.CntBuscaPor.Visible = False
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Image = My.Resources.Resources.btn_imprimir
        Me.CmdAceptar.Location = New System.Drawing.Point(876, 462)
        Me.CmdAceptar.Text = "Imprimir"
        '
        'RdbCuenta01
        '
        Me.RdbCuenta01.AutoSize = True
        Me.RdbCuenta01.Checked = True
        Me.RdbCuenta01.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RdbCuenta01.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RdbCuenta01.Location = New System.Drawing.Point(71, 5)
        Me.RdbCuenta01.Name = "RdbCuenta01"
        Me.RdbCuenta01.Size = New System.Drawing.Size(72, 17)
        Me.RdbCuenta01.TabIndex = 9
        Me.RdbCuenta01.TabStop = True
        Me.RdbCuenta01.Text = "1.1.2.03"
        Me.RdbCuenta01.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "CUENTA:"
        '
        'RdbCuenta02
        '
        Me.RdbCuenta02.AutoSize = True
        Me.RdbCuenta02.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RdbCuenta02.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RdbCuenta02.Location = New System.Drawing.Point(171, 5)
        Me.RdbCuenta02.Name = "RdbCuenta02"
        Me.RdbCuenta02.Size = New System.Drawing.Size(72, 17)
        Me.RdbCuenta02.TabIndex = 11
        Me.RdbCuenta02.Text = "1.1.2.05"
        Me.RdbCuenta02.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.TxtNombreCuenta)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.RdbCuenta02)
        Me.Panel1.Controls.Add(Me.RdbCuenta01)
        Me.Panel1.Location = New System.Drawing.Point(12, 60)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1000, 29)
        Me.Panel1.TabIndex = 12
        '
        'TxtNombreCuenta
        '
        Me.TxtNombreCuenta.Location = New System.Drawing.Point(339, 4)
        Me.TxtNombreCuenta.Name = "TxtNombreCuenta"
        Me.TxtNombreCuenta.ReadOnly = True
        Me.TxtNombreCuenta.Size = New System.Drawing.Size(658, 20)
        Me.TxtNombreCuenta.TabIndex = 14
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.RdbTipo03)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.RdbTipo02)
        Me.Panel2.Controls.Add(Me.RdbTipo01)
        Me.Panel2.Location = New System.Drawing.Point(12, 26)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(397, 32)
        Me.Panel2.TabIndex = 13
        '
        'RdbTipo03
        '
        Me.RdbTipo03.AutoSize = True
        Me.RdbTipo03.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RdbTipo03.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RdbTipo03.Location = New System.Drawing.Point(339, 8)
        Me.RdbTipo03.Name = "RdbTipo03"
        Me.RdbTipo03.Size = New System.Drawing.Size(47, 17)
        Me.RdbTipo03.TabIndex = 12
        Me.RdbTipo03.Text = "CxP"
        Me.RdbTipo03.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(25, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "TIPO:"
        '
        'RdbTipo02
        '
        Me.RdbTipo02.AutoSize = True
        Me.RdbTipo02.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RdbTipo02.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RdbTipo02.Location = New System.Drawing.Point(172, 8)
        Me.RdbTipo02.Name = "RdbTipo02"
        Me.RdbTipo02.Size = New System.Drawing.Size(148, 17)
        Me.RdbTipo02.TabIndex = 11
        Me.RdbTipo02.Text = "CxC (Años Anteriores)"
        Me.RdbTipo02.UseVisualStyleBackColor = True
        '
        'RdbTipo01
        '
        Me.RdbTipo01.AutoSize = True
        Me.RdbTipo01.Checked = True
        Me.RdbTipo01.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RdbTipo01.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RdbTipo01.Location = New System.Drawing.Point(72, 8)
        Me.RdbTipo01.Name = "RdbTipo01"
        Me.RdbTipo01.Size = New System.Drawing.Size(47, 17)
        Me.RdbTipo01.TabIndex = 9
        Me.RdbTipo01.TabStop = True
        Me.RdbTipo01.Text = "CxC"
        Me.RdbTipo01.UseVisualStyleBackColor = True
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(15, 95)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.Size = New System.Drawing.Size(997, 361)
        Me.Grid1.TabIndex = 14
        '
        'PnlFiltrarFechas
        '
        Me.PnlFiltrarFechas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlFiltrarFechas.Controls.Add(Me.Label3)
        Me.PnlFiltrarFechas.Controls.Add(Me.Label4)
        Me.PnlFiltrarFechas.Controls.Add(Me.DttHasta)
        Me.PnlFiltrarFechas.Controls.Add(Me.DttDesde)
        Me.PnlFiltrarFechas.Enabled = False
        Me.PnlFiltrarFechas.Location = New System.Drawing.Point(478, 30)
        Me.PnlFiltrarFechas.Name = "PnlFiltrarFechas"
        Me.PnlFiltrarFechas.Size = New System.Drawing.Size(307, 24)
        Me.PnlFiltrarFechas.TabIndex = 22
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(158, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Hasta:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(5, 4)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 13)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "Desde:"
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
        'ChkFiltarPorFecha
        '
        Me.ChkFiltarPorFecha.AutoSize = True
        Me.ChkFiltarPorFecha.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkFiltarPorFecha.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkFiltarPorFecha.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkFiltarPorFecha.Location = New System.Drawing.Point(414, 35)
        Me.ChkFiltarPorFecha.Name = "ChkFiltarPorFecha"
        Me.ChkFiltarPorFecha.Size = New System.Drawing.Size(58, 17)
        Me.ChkFiltarPorFecha.TabIndex = 21
        Me.ChkFiltarPorFecha.Text = "Filtrar"
        Me.ChkFiltarPorFecha.UseVisualStyleBackColor = True
        '
        'BtnEjecutar
        '
        Me.BtnEjecutar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnEjecutar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnEjecutar.Location = New System.Drawing.Point(896, 29)
        Me.BtnEjecutar.Name = "BtnEjecutar"
        Me.BtnEjecutar.Size = New System.Drawing.Size(114, 23)
        Me.BtnEjecutar.TabIndex = 23
        Me.BtnEjecutar.Text = "Ejecutar"
        Me.BtnEjecutar.UseVisualStyleBackColor = True
        '
        'TxtInicio
        '
        Me.TxtInicio.Location = New System.Drawing.Point(575, 469)
        Me.TxtInicio.Name = "TxtInicio"
        Me.TxtInicio.Size = New System.Drawing.Size(100, 20)
        Me.TxtInicio.TabIndex = 24
        Me.TxtInicio.Visible = False
        '
        'TxtLongitud
        '
        Me.TxtLongitud.Location = New System.Drawing.Point(581, 494)
        Me.TxtLongitud.Name = "TxtLongitud"
        Me.TxtLongitud.Size = New System.Drawing.Size(100, 20)
        Me.TxtLongitud.TabIndex = 25
        Me.TxtLongitud.Visible = False
        '
        'TxtLongitudIng
        '
        Me.TxtLongitudIng.Location = New System.Drawing.Point(706, 492)
        Me.TxtLongitudIng.Name = "TxtLongitudIng"
        Me.TxtLongitudIng.Size = New System.Drawing.Size(100, 20)
        Me.TxtLongitudIng.TabIndex = 27
        Me.TxtLongitudIng.Visible = False
        '
        'TxtInicioIng
        '
        Me.TxtInicioIng.Location = New System.Drawing.Point(706, 469)
        Me.TxtInicioIng.Name = "TxtInicioIng"
        Me.TxtInicioIng.Size = New System.Drawing.Size(100, 20)
        Me.TxtInicioIng.TabIndex = 26
        Me.TxtInicioIng.Visible = False
        '
        'TxtQueReporte
        '
        Me.TxtQueReporte.Location = New System.Drawing.Point(462, 479)
        Me.TxtQueReporte.Name = "TxtQueReporte"
        Me.TxtQueReporte.Size = New System.Drawing.Size(68, 20)
        Me.TxtQueReporte.TabIndex = 28
        Me.TxtQueReporte.Visible = False
        '
        'TxtCuenta
        '
        Me.TxtCuenta.Location = New System.Drawing.Point(809, 12)
        Me.TxtCuenta.Name = "TxtCuenta"
        Me.TxtCuenta.Size = New System.Drawing.Size(55, 20)
        Me.TxtCuenta.TabIndex = 29
        Me.TxtCuenta.Visible = False
        '
        'Pr_Frm_Reporte_CxC_CxP_Por_FF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1024, 532)
        Me.Controls.Add(Me.TxtCuenta)
        Me.Controls.Add(Me.TxtQueReporte)
        Me.Controls.Add(Me.TxtLongitudIng)
        Me.Controls.Add(Me.TxtInicioIng)
        Me.Controls.Add(Me.TxtLongitud)
        Me.Controls.Add(Me.TxtInicio)
        Me.Controls.Add(Me.BtnEjecutar)
        Me.Controls.Add(Me.PnlFiltrarFechas)
        Me.Controls.Add(Me.ChkFiltarPorFecha)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Pr_Frm_Reporte_CxC_CxP_Por_FF"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.Controls.SetChildIndex(Me.Panel2, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.ChkFiltarPorFecha, 0)
        Me.Controls.SetChildIndex(Me.PnlFiltrarFechas, 0)
        Me.Controls.SetChildIndex(Me.BtnEjecutar, 0)
        Me.Controls.SetChildIndex(Me.TxtInicio, 0)
        Me.Controls.SetChildIndex(Me.TxtLongitud, 0)
        Me.Controls.SetChildIndex(Me.TxtInicioIng, 0)
        Me.Controls.SetChildIndex(Me.TxtLongitudIng, 0)
        Me.Controls.SetChildIndex(Me.TxtQueReporte, 0)
        Me.Controls.SetChildIndex(Me.TxtCuenta, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlFiltrarFechas.ResumeLayout(False)
        Me.PnlFiltrarFechas.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents RdbCuenta01 As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RdbCuenta02 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents RdbTipo02 As System.Windows.Forms.RadioButton
    Friend WithEvents RdbTipo01 As System.Windows.Forms.RadioButton
    Friend WithEvents RdbTipo03 As System.Windows.Forms.RadioButton
    Friend WithEvents TxtNombreCuenta As System.Windows.Forms.TextBox
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents PnlFiltrarFechas As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DttHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents DttDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents ChkFiltarPorFecha As System.Windows.Forms.CheckBox
    Friend WithEvents BtnEjecutar As System.Windows.Forms.Button
    Friend WithEvents TxtInicio As System.Windows.Forms.TextBox
    Friend WithEvents TxtLongitud As System.Windows.Forms.TextBox
    Friend WithEvents TxtLongitudIng As System.Windows.Forms.TextBox
    Friend WithEvents TxtInicioIng As System.Windows.Forms.TextBox
    Friend WithEvents TxtQueReporte As System.Windows.Forms.TextBox
    Friend WithEvents TxtCuenta As System.Windows.Forms.TextBox
End Class
