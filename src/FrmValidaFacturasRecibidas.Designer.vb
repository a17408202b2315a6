<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmValidaFacturasRecibidas
    Inherits PrilaTor.FrmClaseBuscar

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
        Me.CmbMes = New System.Windows.Forms.ComboBox()
        Me.BtnBuscarTxt = New System.Windows.Forms.Button()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.TxtAnio = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LblRegCargados = New System.Windows.Forms.Label()
        Me.LblRegEncontrador = New System.Windows.Forms.Label()
        Me.LblRegError = New System.Windows.Forms.Label()
        Me.TxtRegCargados = New System.Windows.Forms.TextBox()
        Me.TxtRegEncontrador = New System.Windows.Forms.TextBox()
        Me.TxtRegError = New System.Windows.Forms.TextBox()
        Me.TxtFiltar = New System.Windows.Forms.TextBox()
        Me.BtnGuardarFactura = New System.Windows.Forms.Button()
        Me.CmbSeries = New System.Windows.Forms.ComboBox()
        Me.CmbConceptoReten = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CntBuscaPor.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtAnio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TxtSeEjecutaV1
        '
        Me.TxtSeEjecutaV1.Location = New System.Drawing.Point(986, 3)
        Me.TxtSeEjecutaV1.Size = New System.Drawing.Size(48, 20)
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(970, 459)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(1053, 23)
        Me.LblTitulo.Text = "VALIDAR FACTURAS RECIBIDAS - ARCHIVO TXT DEL SRI"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Location = New System.Drawing.Point(5, 422)
        Me.CntBuscaPor.Size = New System.Drawing.Size(355, 44)
        '
        'TxtBuscaPor
        '
        Me.TxtBuscaPor.Size = New System.Drawing.Size(282, 20)
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(846, 459)
        Me.CmdAceptar.Size = New System.Drawing.Size(118, 57)
        Me.CmdAceptar.Text = "Verificar Facturas"
        '
        'LblNroRegistros
        '
        Me.LblNroRegistros.Location = New System.Drawing.Point(7, 2)
        '
        'ChkLimite50
        '
        Me.ChkLimite50.Location = New System.Drawing.Point(345, 3)
        '
        'CmbMes
        '
        Me.CmbMes.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmbMes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbMes.FormattingEnabled = True
        Me.CmbMes.Location = New System.Drawing.Point(179, 27)
        Me.CmbMes.Name = "CmbMes"
        Me.CmbMes.Size = New System.Drawing.Size(152, 21)
        Me.CmbMes.TabIndex = 12
        '
        'BtnBuscarTxt
        '
        Me.BtnBuscarTxt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnBuscarTxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBuscarTxt.Location = New System.Drawing.Point(337, 26)
        Me.BtnBuscarTxt.Name = "BtnBuscarTxt"
        Me.BtnBuscarTxt.Size = New System.Drawing.Size(141, 23)
        Me.BtnBuscarTxt.TabIndex = 13
        Me.BtnBuscarTxt.Text = "Buscar Archivo Txt"
        Me.BtnBuscarTxt.UseVisualStyleBackColor = True
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(5, 54)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.Size = New System.Drawing.Size(1029, 362)
        Me.Grid1.TabIndex = 14
        '
        'TxtAnio
        '
        Me.TxtAnio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TxtAnio.Location = New System.Drawing.Point(65, 29)
        Me.TxtAnio.Maximum = New Decimal(New Integer() {2050, 0, 0, 0})
        Me.TxtAnio.Minimum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.TxtAnio.Name = "TxtAnio"
        Me.TxtAnio.Size = New System.Drawing.Size(64, 20)
        Me.TxtAnio.TabIndex = 15
        Me.TxtAnio.Value = New Decimal(New Integer() {2006, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(22, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 13)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "AÑO:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(138, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "MES:"
        '
        'LblRegCargados
        '
        Me.LblRegCargados.AutoSize = True
        Me.LblRegCargados.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblRegCargados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRegCargados.Location = New System.Drawing.Point(381, 421)
        Me.LblRegCargados.Name = "LblRegCargados"
        Me.LblRegCargados.Size = New System.Drawing.Size(121, 13)
        Me.LblRegCargados.TabIndex = 18
        Me.LblRegCargados.Text = "Registros Cargados:"
        '
        'LblRegEncontrador
        '
        Me.LblRegEncontrador.AutoSize = True
        Me.LblRegEncontrador.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblRegEncontrador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRegEncontrador.Location = New System.Drawing.Point(363, 444)
        Me.LblRegEncontrador.Name = "LblRegEncontrador"
        Me.LblRegEncontrador.Size = New System.Drawing.Size(139, 13)
        Me.LblRegEncontrador.TabIndex = 19
        Me.LblRegEncontrador.Text = "Registros Encontrados:"
        '
        'LblRegError
        '
        Me.LblRegError.AutoSize = True
        Me.LblRegError.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblRegError.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRegError.Location = New System.Drawing.Point(382, 467)
        Me.LblRegError.Name = "LblRegError"
        Me.LblRegError.Size = New System.Drawing.Size(120, 13)
        Me.LblRegError.TabIndex = 20
        Me.LblRegError.Text = "Registros con Error:"
        '
        'TxtRegCargados
        '
        Me.TxtRegCargados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRegCargados.Location = New System.Drawing.Point(504, 418)
        Me.TxtRegCargados.Name = "TxtRegCargados"
        Me.TxtRegCargados.ReadOnly = True
        Me.TxtRegCargados.Size = New System.Drawing.Size(68, 20)
        Me.TxtRegCargados.TabIndex = 21
        Me.TxtRegCargados.Text = "0"
        Me.TxtRegCargados.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtRegEncontrador
        '
        Me.TxtRegEncontrador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRegEncontrador.Location = New System.Drawing.Point(504, 441)
        Me.TxtRegEncontrador.Name = "TxtRegEncontrador"
        Me.TxtRegEncontrador.ReadOnly = True
        Me.TxtRegEncontrador.Size = New System.Drawing.Size(68, 20)
        Me.TxtRegEncontrador.TabIndex = 22
        Me.TxtRegEncontrador.Text = "0"
        Me.TxtRegEncontrador.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtRegError
        '
        Me.TxtRegError.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRegError.Location = New System.Drawing.Point(504, 464)
        Me.TxtRegError.Name = "TxtRegError"
        Me.TxtRegError.ReadOnly = True
        Me.TxtRegError.Size = New System.Drawing.Size(68, 20)
        Me.TxtRegError.TabIndex = 23
        Me.TxtRegError.Text = "0"
        Me.TxtRegError.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtFiltar
        '
        Me.TxtFiltar.Location = New System.Drawing.Point(578, 418)
        Me.TxtFiltar.Name = "TxtFiltar"
        Me.TxtFiltar.Size = New System.Drawing.Size(38, 20)
        Me.TxtFiltar.TabIndex = 24
        Me.TxtFiltar.Text = "0"
        Me.TxtFiltar.Visible = False
        '
        'BtnGuardarFactura
        '
        Me.BtnGuardarFactura.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnGuardarFactura.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnGuardarFactura.Image = My.Resources.Resources.CmdVerDetalle
        Me.BtnGuardarFactura.Location = New System.Drawing.Point(722, 460)
        Me.BtnGuardarFactura.Name = "BtnGuardarFactura"
        Me.BtnGuardarFactura.Size = New System.Drawing.Size(118, 56)
        Me.BtnGuardarFactura.TabIndex = 25
        Me.BtnGuardarFactura.Text = "Generar Factura"
        Me.BtnGuardarFactura.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnGuardarFactura.UseVisualStyleBackColor = True
        '
        'CmbSeries
        '
        Me.CmbSeries.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmbSeries.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSeries.FormattingEnabled = True
        Me.CmbSeries.Location = New System.Drawing.Point(77, 495)
        Me.CmbSeries.Name = "CmbSeries"
        Me.CmbSeries.Size = New System.Drawing.Size(79, 21)
        Me.CmbSeries.TabIndex = 26
        '
        'CmbConceptoReten
        '
        Me.CmbConceptoReten.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmbConceptoReten.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbConceptoReten.FormattingEnabled = True
        Me.CmbConceptoReten.Location = New System.Drawing.Point(291, 495)
        Me.CmbConceptoReten.Name = "CmbConceptoReten"
        Me.CmbConceptoReten.Size = New System.Drawing.Size(425, 21)
        Me.CmbConceptoReten.TabIndex = 27
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(33, 499)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "Serie:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(162, 498)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(127, 13)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "Concepto Retención:"
        '
        'FrmValidaFacturasRecibidas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1053, 530)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.CmbConceptoReten)
        Me.Controls.Add(Me.CmbSeries)
        Me.Controls.Add(Me.BtnGuardarFactura)
        Me.Controls.Add(Me.TxtFiltar)
        Me.Controls.Add(Me.TxtRegError)
        Me.Controls.Add(Me.TxtRegEncontrador)
        Me.Controls.Add(Me.TxtRegCargados)
        Me.Controls.Add(Me.LblRegError)
        Me.Controls.Add(Me.LblRegEncontrador)
        Me.Controls.Add(Me.LblRegCargados)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtAnio)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.BtnBuscarTxt)
        Me.Controls.Add(Me.CmbMes)
        Me.Name = "FrmValidaFacturasRecibidas"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.TxtSeEjecutaV1, 0)
        Me.Controls.SetChildIndex(Me.CmbMes, 0)
        Me.Controls.SetChildIndex(Me.BtnBuscarTxt, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.TxtAnio, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.LblRegCargados, 0)
        Me.Controls.SetChildIndex(Me.LblRegEncontrador, 0)
        Me.Controls.SetChildIndex(Me.LblRegError, 0)
        Me.Controls.SetChildIndex(Me.TxtRegCargados, 0)
        Me.Controls.SetChildIndex(Me.TxtRegEncontrador, 0)
        Me.Controls.SetChildIndex(Me.TxtRegError, 0)
        Me.Controls.SetChildIndex(Me.TxtFiltar, 0)
        Me.Controls.SetChildIndex(Me.BtnGuardarFactura, 0)
        Me.Controls.SetChildIndex(Me.CmbSeries, 0)
        Me.Controls.SetChildIndex(Me.CmbConceptoReten, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtAnio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmbMes As System.Windows.Forms.ComboBox
    Friend WithEvents BtnBuscarTxt As System.Windows.Forms.Button
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents TxtAnio As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblRegCargados As System.Windows.Forms.Label
    Friend WithEvents LblRegEncontrador As System.Windows.Forms.Label
    Friend WithEvents LblRegError As System.Windows.Forms.Label
    Friend WithEvents TxtRegCargados As System.Windows.Forms.TextBox
    Friend WithEvents TxtRegEncontrador As System.Windows.Forms.TextBox
    Friend WithEvents TxtRegError As System.Windows.Forms.TextBox
    Friend WithEvents TxtFiltar As System.Windows.Forms.TextBox
    Friend WithEvents BtnGuardarFactura As System.Windows.Forms.Button
    Friend WithEvents CmbSeries As System.Windows.Forms.ComboBox
    Friend WithEvents CmbConceptoReten As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
