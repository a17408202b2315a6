<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Re_Frm_Ingreso_Vehiculos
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
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Cmbvhc_color02 = New System.Windows.Forms.ComboBox()
        Me.Cmbvhc_color01 = New System.Windows.Forms.ComboBox()
        Me.Cmbvhc_tipo = New System.Windows.Forms.ComboBox()
        Me.Cmbvhc_clase = New System.Windows.Forms.ComboBox()
        Me.Txtvhc_observacion = New System.Windows.Forms.TextBox()
        Me.Txtvhc_nro_chasis = New System.Windows.Forms.TextBox()
        Me.Txtvhc_nro_motor = New System.Windows.Forms.TextBox()
        Me.Txtvhc_marca = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Txtvhc_anio_fabrica = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Txtvhc_placa = New System.Windows.Forms.TextBox()
        Me.Btnvhc_marca = New System.Windows.Forms.Button()
        Me.Txtvhc_marcaNombre = New System.Windows.Forms.TextBox()
        Me.BtnLimpiar = New System.Windows.Forms.Button()
        Me.TxtEditar = New System.Windows.Forms.TextBox()
        Me.txtnroCambios = New System.Windows.Forms.TextBox()
        Me.Cmbvhc_categoria = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Btnvhc_clase = New System.Windows.Forms.Button()
        Me.Btnvhc_tipo = New System.Windows.Forms.Button()
        Me.Btnvhc_color01 = New System.Windows.Forms.Button()
        Me.CntBuscaPor.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(442, 373)
        Me.CmdSalir.TabIndex = 13
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(551, 23)
        Me.LblTitulo.Text = "VEHÍCULOS"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Visible = False
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(368, 372)
        Me.CmdAceptar.TabIndex = 12
        '
        'LblNroRegistros
        '
        Me.LblNroRegistros.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(98, 48)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(43, 13)
        Me.Label10.TabIndex = 57
        Me.Label10.Text = "Placa:"
        '
        'Cmbvhc_color02
        '
        Me.Cmbvhc_color02.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cmbvhc_color02.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmbvhc_color02.Enabled = False
        Me.Cmbvhc_color02.FormattingEnabled = True
        Me.Cmbvhc_color02.Location = New System.Drawing.Point(144, 242)
        Me.Cmbvhc_color02.Name = "Cmbvhc_color02"
        Me.Cmbvhc_color02.Size = New System.Drawing.Size(270, 21)
        Me.Cmbvhc_color02.TabIndex = 10
        '
        'Cmbvhc_color01
        '
        Me.Cmbvhc_color01.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cmbvhc_color01.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmbvhc_color01.Enabled = False
        Me.Cmbvhc_color01.FormattingEnabled = True
        Me.Cmbvhc_color01.Location = New System.Drawing.Point(144, 219)
        Me.Cmbvhc_color01.Name = "Cmbvhc_color01"
        Me.Cmbvhc_color01.Size = New System.Drawing.Size(270, 21)
        Me.Cmbvhc_color01.TabIndex = 9
        '
        'Cmbvhc_tipo
        '
        Me.Cmbvhc_tipo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cmbvhc_tipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmbvhc_tipo.Enabled = False
        Me.Cmbvhc_tipo.FormattingEnabled = True
        Me.Cmbvhc_tipo.Location = New System.Drawing.Point(144, 153)
        Me.Cmbvhc_tipo.Name = "Cmbvhc_tipo"
        Me.Cmbvhc_tipo.Size = New System.Drawing.Size(270, 21)
        Me.Cmbvhc_tipo.TabIndex = 6
        '
        'Cmbvhc_clase
        '
        Me.Cmbvhc_clase.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cmbvhc_clase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmbvhc_clase.Enabled = False
        Me.Cmbvhc_clase.FormattingEnabled = True
        Me.Cmbvhc_clase.Location = New System.Drawing.Point(144, 130)
        Me.Cmbvhc_clase.Name = "Cmbvhc_clase"
        Me.Cmbvhc_clase.Size = New System.Drawing.Size(270, 21)
        Me.Cmbvhc_clase.TabIndex = 5
        '
        'Txtvhc_observacion
        '
        Me.Txtvhc_observacion.Enabled = False
        Me.Txtvhc_observacion.Location = New System.Drawing.Point(144, 265)
        Me.Txtvhc_observacion.Multiline = True
        Me.Txtvhc_observacion.Name = "Txtvhc_observacion"
        Me.Txtvhc_observacion.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Txtvhc_observacion.Size = New System.Drawing.Size(369, 88)
        Me.Txtvhc_observacion.TabIndex = 11
        '
        'Txtvhc_nro_chasis
        '
        Me.Txtvhc_nro_chasis.Enabled = False
        Me.Txtvhc_nro_chasis.Location = New System.Drawing.Point(144, 197)
        Me.Txtvhc_nro_chasis.Name = "Txtvhc_nro_chasis"
        Me.Txtvhc_nro_chasis.Size = New System.Drawing.Size(270, 20)
        Me.Txtvhc_nro_chasis.TabIndex = 8
        '
        'Txtvhc_nro_motor
        '
        Me.Txtvhc_nro_motor.Enabled = False
        Me.Txtvhc_nro_motor.Location = New System.Drawing.Point(144, 175)
        Me.Txtvhc_nro_motor.Name = "Txtvhc_nro_motor"
        Me.Txtvhc_nro_motor.Size = New System.Drawing.Size(270, 20)
        Me.Txtvhc_nro_motor.TabIndex = 7
        '
        'Txtvhc_marca
        '
        Me.Txtvhc_marca.Enabled = False
        Me.Txtvhc_marca.Location = New System.Drawing.Point(446, 87)
        Me.Txtvhc_marca.Name = "Txtvhc_marca"
        Me.Txtvhc_marca.Size = New System.Drawing.Size(69, 20)
        Me.Txtvhc_marca.TabIndex = 49
        Me.Txtvhc_marca.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(95, 90)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(46, 13)
        Me.Label9.TabIndex = 48
        Me.Label9.Text = "Marca:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(59, 268)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(82, 13)
        Me.Label8.TabIndex = 47
        Me.Label8.Text = "Observación:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(83, 222)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 13)
        Me.Label7.TabIndex = 46
        Me.Label7.Text = "Color 01:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(83, 245)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 13)
        Me.Label6.TabIndex = 45
        Me.Label6.Text = "Color 02:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(69, 200)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 13)
        Me.Label5.TabIndex = 44
        Me.Label5.Text = "Nro Chasis:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(70, 179)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 13)
        Me.Label4.TabIndex = 43
        Me.Label4.Text = "Nro. Motor:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(105, 156)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 13)
        Me.Label3.TabIndex = 42
        Me.Label3.Text = "Tipo:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(99, 133)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 13)
        Me.Label2.TabIndex = 41
        Me.Label2.Text = "Clase:"
        '
        'Txtvhc_anio_fabrica
        '
        Me.Txtvhc_anio_fabrica.Enabled = False
        Me.Txtvhc_anio_fabrica.Location = New System.Drawing.Point(144, 66)
        Me.Txtvhc_anio_fabrica.Name = "Txtvhc_anio_fabrica"
        Me.Txtvhc_anio_fabrica.Size = New System.Drawing.Size(119, 20)
        Me.Txtvhc_anio_fabrica.TabIndex = 1
        Me.Txtvhc_anio_fabrica.Text = "2000"
        Me.Txtvhc_anio_fabrica.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(38, 70)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(103, 13)
        Me.Label1.TabIndex = 39
        Me.Label1.Text = "Año Fabricación:"
        '
        'Txtvhc_placa
        '
        Me.Txtvhc_placa.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txtvhc_placa.Location = New System.Drawing.Point(144, 45)
        Me.Txtvhc_placa.Name = "Txtvhc_placa"
        Me.Txtvhc_placa.Size = New System.Drawing.Size(119, 20)
        Me.Txtvhc_placa.TabIndex = 0
        '
        'Btnvhc_marca
        '
        Me.Btnvhc_marca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Btnvhc_marca.Enabled = False
        Me.Btnvhc_marca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btnvhc_marca.Location = New System.Drawing.Point(415, 85)
        Me.Btnvhc_marca.Name = "Btnvhc_marca"
        Me.Btnvhc_marca.Size = New System.Drawing.Size(27, 21)
        Me.Btnvhc_marca.TabIndex = 3
        Me.Btnvhc_marca.Text = "..."
        Me.Btnvhc_marca.UseVisualStyleBackColor = True
        '
        'Txtvhc_marcaNombre
        '
        Me.Txtvhc_marcaNombre.Enabled = False
        Me.Txtvhc_marcaNombre.Location = New System.Drawing.Point(144, 87)
        Me.Txtvhc_marcaNombre.Name = "Txtvhc_marcaNombre"
        Me.Txtvhc_marcaNombre.ReadOnly = True
        Me.Txtvhc_marcaNombre.Size = New System.Drawing.Size(270, 20)
        Me.Txtvhc_marcaNombre.TabIndex = 2
        Me.Txtvhc_marcaNombre.TabStop = False
        '
        'BtnLimpiar
        '
        Me.BtnLimpiar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnLimpiar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnLimpiar.Image = My.Resources.Resources.btn_eliminar1
        Me.BtnLimpiar.Location = New System.Drawing.Point(12, 375)
        Me.BtnLimpiar.Name = "BtnLimpiar"
        Me.BtnLimpiar.Size = New System.Drawing.Size(71, 55)
        Me.BtnLimpiar.TabIndex = 60
        Me.BtnLimpiar.Text = "Limpiar"
        Me.BtnLimpiar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnLimpiar.UseVisualStyleBackColor = True
        '
        'TxtEditar
        '
        Me.TxtEditar.Enabled = False
        Me.TxtEditar.Location = New System.Drawing.Point(446, 41)
        Me.TxtEditar.Name = "TxtEditar"
        Me.TxtEditar.Size = New System.Drawing.Size(69, 20)
        Me.TxtEditar.TabIndex = 61
        Me.TxtEditar.Text = "0"
        Me.TxtEditar.Visible = False
        '
        'txtnroCambios
        '
        Me.txtnroCambios.Enabled = False
        Me.txtnroCambios.Location = New System.Drawing.Point(144, 372)
        Me.txtnroCambios.Name = "txtnroCambios"
        Me.txtnroCambios.Size = New System.Drawing.Size(69, 20)
        Me.txtnroCambios.TabIndex = 62
        Me.txtnroCambios.Text = "0"
        Me.txtnroCambios.Visible = False
        '
        'Cmbvhc_categoria
        '
        Me.Cmbvhc_categoria.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cmbvhc_categoria.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmbvhc_categoria.Enabled = False
        Me.Cmbvhc_categoria.FormattingEnabled = True
        Me.Cmbvhc_categoria.Location = New System.Drawing.Point(144, 108)
        Me.Cmbvhc_categoria.Name = "Cmbvhc_categoria"
        Me.Cmbvhc_categoria.Size = New System.Drawing.Size(270, 21)
        Me.Cmbvhc_categoria.TabIndex = 4
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(74, 112)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(67, 13)
        Me.Label11.TabIndex = 64
        Me.Label11.Text = "Categoría:"
        '
        'Btnvhc_clase
        '
        Me.Btnvhc_clase.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Btnvhc_clase.Enabled = False
        Me.Btnvhc_clase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btnvhc_clase.Location = New System.Drawing.Point(415, 130)
        Me.Btnvhc_clase.Name = "Btnvhc_clase"
        Me.Btnvhc_clase.Size = New System.Drawing.Size(27, 21)
        Me.Btnvhc_clase.TabIndex = 65
        Me.Btnvhc_clase.Text = "..."
        Me.Btnvhc_clase.UseVisualStyleBackColor = True
        '
        'Btnvhc_tipo
        '
        Me.Btnvhc_tipo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Btnvhc_tipo.Enabled = False
        Me.Btnvhc_tipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btnvhc_tipo.Location = New System.Drawing.Point(415, 153)
        Me.Btnvhc_tipo.Name = "Btnvhc_tipo"
        Me.Btnvhc_tipo.Size = New System.Drawing.Size(27, 21)
        Me.Btnvhc_tipo.TabIndex = 66
        Me.Btnvhc_tipo.Text = "..."
        Me.Btnvhc_tipo.UseVisualStyleBackColor = True
        '
        'Btnvhc_color01
        '
        Me.Btnvhc_color01.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Btnvhc_color01.Enabled = False
        Me.Btnvhc_color01.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btnvhc_color01.Location = New System.Drawing.Point(415, 219)
        Me.Btnvhc_color01.Name = "Btnvhc_color01"
        Me.Btnvhc_color01.Size = New System.Drawing.Size(27, 21)
        Me.Btnvhc_color01.TabIndex = 67
        Me.Btnvhc_color01.Text = "..."
        Me.Btnvhc_color01.UseVisualStyleBackColor = True
        '
        'Re_Frm_Ingreso_Vehiculos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(550, 439)
        Me.Controls.Add(Me.Btnvhc_color01)
        Me.Controls.Add(Me.Btnvhc_tipo)
        Me.Controls.Add(Me.Btnvhc_clase)
        Me.Controls.Add(Me.Cmbvhc_categoria)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtnroCambios)
        Me.Controls.Add(Me.TxtEditar)
        Me.Controls.Add(Me.BtnLimpiar)
        Me.Controls.Add(Me.Txtvhc_marcaNombre)
        Me.Controls.Add(Me.Btnvhc_marca)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Cmbvhc_color02)
        Me.Controls.Add(Me.Cmbvhc_color01)
        Me.Controls.Add(Me.Cmbvhc_tipo)
        Me.Controls.Add(Me.Cmbvhc_clase)
        Me.Controls.Add(Me.Txtvhc_observacion)
        Me.Controls.Add(Me.Txtvhc_nro_chasis)
        Me.Controls.Add(Me.Txtvhc_nro_motor)
        Me.Controls.Add(Me.Txtvhc_marca)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Txtvhc_anio_fabrica)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Txtvhc_placa)
        Me.Name = "Re_Frm_Ingreso_Vehiculos"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.LblNroRegistros, 0)
        Me.Controls.SetChildIndex(Me.Txtvhc_placa, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Txtvhc_anio_fabrica, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Controls.SetChildIndex(Me.Label6, 0)
        Me.Controls.SetChildIndex(Me.Label7, 0)
        Me.Controls.SetChildIndex(Me.Label8, 0)
        Me.Controls.SetChildIndex(Me.Label9, 0)
        Me.Controls.SetChildIndex(Me.Txtvhc_marca, 0)
        Me.Controls.SetChildIndex(Me.Txtvhc_nro_motor, 0)
        Me.Controls.SetChildIndex(Me.Txtvhc_nro_chasis, 0)
        Me.Controls.SetChildIndex(Me.Txtvhc_observacion, 0)
        Me.Controls.SetChildIndex(Me.Cmbvhc_clase, 0)
        Me.Controls.SetChildIndex(Me.Cmbvhc_tipo, 0)
        Me.Controls.SetChildIndex(Me.Cmbvhc_color01, 0)
        Me.Controls.SetChildIndex(Me.Cmbvhc_color02, 0)
        Me.Controls.SetChildIndex(Me.Label10, 0)
        Me.Controls.SetChildIndex(Me.Btnvhc_marca, 0)
        Me.Controls.SetChildIndex(Me.Txtvhc_marcaNombre, 0)
        Me.Controls.SetChildIndex(Me.BtnLimpiar, 0)
        Me.Controls.SetChildIndex(Me.TxtEditar, 0)
        Me.Controls.SetChildIndex(Me.txtnroCambios, 0)
        Me.Controls.SetChildIndex(Me.Label11, 0)
        Me.Controls.SetChildIndex(Me.Cmbvhc_categoria, 0)
        Me.Controls.SetChildIndex(Me.Btnvhc_clase, 0)
        Me.Controls.SetChildIndex(Me.Btnvhc_tipo, 0)
        Me.Controls.SetChildIndex(Me.Btnvhc_color01, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Cmbvhc_color02 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmbvhc_color01 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmbvhc_tipo As System.Windows.Forms.ComboBox
    Friend WithEvents Cmbvhc_clase As System.Windows.Forms.ComboBox
    Friend WithEvents Txtvhc_observacion As System.Windows.Forms.TextBox
    Friend WithEvents Txtvhc_nro_chasis As System.Windows.Forms.TextBox
    Friend WithEvents Txtvhc_nro_motor As System.Windows.Forms.TextBox
    Friend WithEvents Txtvhc_marca As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Txtvhc_anio_fabrica As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Txtvhc_placa As System.Windows.Forms.TextBox
    Friend WithEvents Btnvhc_marca As System.Windows.Forms.Button
    Friend WithEvents Txtvhc_marcaNombre As System.Windows.Forms.TextBox
    Friend WithEvents BtnLimpiar As System.Windows.Forms.Button
    Friend WithEvents TxtEditar As System.Windows.Forms.TextBox
    Friend WithEvents txtnroCambios As System.Windows.Forms.TextBox
    Friend WithEvents Cmbvhc_categoria As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Btnvhc_clase As System.Windows.Forms.Button
    Friend WithEvents Btnvhc_tipo As System.Windows.Forms.Button
    Friend WithEvents Btnvhc_color01 As System.Windows.Forms.Button
End Class
