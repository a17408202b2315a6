<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Re_Frm_Ingreso_Recibos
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
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Txtrcb_nro = New System.Windows.Forms.TextBox()
        Me.BtnQuitarItem = New System.Windows.Forms.Button()
        Me.BtnBuscaItem = New System.Windows.Forms.Button()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Btncedruc = New System.Windows.Forms.Button()
        Me.Txtcedruc_nombre = New System.Windows.Forms.TextBox()
        Me.Txtcedruc = New System.Windows.Forms.TextBox()
        Me.Dttrcb_fecha = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Txtrcb_monto = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Txtrcb_id = New System.Windows.Forms.TextBox()
        Me.Txtrcb_direccion = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Txtrcb_descripcion = New System.Windows.Forms.TextBox()
        Me.Pnlrcb_obser_anula = New System.Windows.Forms.Panel()
        Me.Txtrcb_obser_anula = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PnlControles.SuspendLayout()
        Me.PnlNavegacion.SuspendLayout()
        Me.PnlNroConsedoc.SuspendLayout()
        Me.CntBuscarPorAbc.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pnlrcb_obser_anula.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(914, 418)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(987, 23)
        Me.LblTitulo.Text = "RECIBOS DE RECAUDACIONES VARIAS"
        '
        'CmdEliminar
        '
        Me.CmdEliminar.Location = New System.Drawing.Point(331, 61)
        Me.CmdEliminar.Visible = False
        '
        'PnlControles
        '
        Me.PnlControles.Location = New System.Drawing.Point(2, 418)
        Me.PnlControles.Size = New System.Drawing.Size(414, 61)
        '
        'CmdDesaprobar
        '
        Me.CmdDesaprobar.Location = New System.Drawing.Point(333, 1)
        Me.CmdDesaprobar.Text = "Anular"
        '
        'CmdAprobar
        '
        Me.CmdAprobar.Location = New System.Drawing.Point(331, 1)
        '
        'LblEstado
        '
        Me.LblEstado.Location = New System.Drawing.Point(861, 0)
        '
        'PnlNavegacion
        '
        Me.PnlNavegacion.Location = New System.Drawing.Point(433, 439)
        '
        'PnlNroConsedoc
        '
        Me.PnlNroConsedoc.Location = New System.Drawing.Point(756, 7)
        Me.PnlNroConsedoc.Size = New System.Drawing.Size(28, 22)
        '
        'LblNroRegistrosABC
        '
        Me.LblNroRegistrosABC.Location = New System.Drawing.Point(434, 466)
        '
        'CntBuscarPorAbc
        '
        Me.CntBuscarPorAbc.Location = New System.Drawing.Point(451, 450)
        '
        'TxtSeEjecutaV1
        '
        Me.TxtSeEjecutaV1.Location = New System.Drawing.Point(602, 459)
        Me.TxtSeEjecutaV1.Text = "0"
        '
        'TxtPk
        '
        Me.TxtPk.Location = New System.Drawing.Point(13, 4)
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Blue
        Me.Label16.Location = New System.Drawing.Point(722, 38)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(104, 18)
        Me.Label16.TabIndex = 83
        Me.Label16.Text = "Recibo Nro.:"
        '
        'Txtrcb_nro
        '
        Me.Txtrcb_nro.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtrcb_nro.ForeColor = System.Drawing.Color.Blue
        Me.Txtrcb_nro.Location = New System.Drawing.Point(829, 35)
        Me.Txtrcb_nro.Name = "Txtrcb_nro"
        Me.Txtrcb_nro.ReadOnly = True
        Me.Txtrcb_nro.Size = New System.Drawing.Size(128, 24)
        Me.Txtrcb_nro.TabIndex = 82
        Me.Txtrcb_nro.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BtnQuitarItem
        '
        Me.BtnQuitarItem.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnQuitarItem.Enabled = False
        Me.BtnQuitarItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnQuitarItem.Image = My.Resources.Resources.edit_remove
        Me.BtnQuitarItem.Location = New System.Drawing.Point(966, 137)
        Me.BtnQuitarItem.Name = "BtnQuitarItem"
        Me.BtnQuitarItem.Size = New System.Drawing.Size(21, 23)
        Me.BtnQuitarItem.TabIndex = 81
        Me.BtnQuitarItem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnQuitarItem.UseVisualStyleBackColor = True
        '
        'BtnBuscaItem
        '
        Me.BtnBuscaItem.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnBuscaItem.Enabled = False
        Me.BtnBuscaItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBuscaItem.Image = My.Resources.Resources.Btn_Buscar16
        Me.BtnBuscaItem.Location = New System.Drawing.Point(842, 120)
        Me.BtnBuscaItem.Name = "BtnBuscaItem"
        Me.BtnBuscaItem.Size = New System.Drawing.Size(118, 23)
        Me.BtnBuscaItem.TabIndex = 77
        Me.BtnBuscaItem.Text = "Buscar Item"
        Me.BtnBuscaItem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnBuscaItem.UseVisualStyleBackColor = True
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(12, 148)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.Size = New System.Drawing.Size(948, 206)
        Me.Grid1.TabIndex = 76
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(33, 83)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 13)
        Me.Label3.TabIndex = 75
        Me.Label3.Text = "Cliente:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(37, 62)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 73
        Me.Label1.Text = "Fecha:"
        '
        'Btncedruc
        '
        Me.Btncedruc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Btncedruc.Enabled = False
        Me.Btncedruc.Image = My.Resources.Resources.Btn_Buscar16
        Me.Btncedruc.Location = New System.Drawing.Point(214, 78)
        Me.Btncedruc.Name = "Btncedruc"
        Me.Btncedruc.Size = New System.Drawing.Size(28, 23)
        Me.Btncedruc.TabIndex = 72
        Me.Btncedruc.UseVisualStyleBackColor = True
        '
        'Txtcedruc_nombre
        '
        Me.Txtcedruc_nombre.Location = New System.Drawing.Point(86, 101)
        Me.Txtcedruc_nombre.Name = "Txtcedruc_nombre"
        Me.Txtcedruc_nombre.ReadOnly = True
        Me.Txtcedruc_nombre.Size = New System.Drawing.Size(326, 20)
        Me.Txtcedruc_nombre.TabIndex = 71
        '
        'Txtcedruc
        '
        Me.Txtcedruc.Location = New System.Drawing.Point(86, 80)
        Me.Txtcedruc.Name = "Txtcedruc"
        Me.Txtcedruc.ReadOnly = True
        Me.Txtcedruc.Size = New System.Drawing.Size(128, 20)
        Me.Txtcedruc.TabIndex = 70
        '
        'Dttrcb_fecha
        '
        Me.Dttrcb_fecha.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Dttrcb_fecha.CustomFormat = "yyyy-MM-dd"
        Me.Dttrcb_fecha.Enabled = False
        Me.Dttrcb_fecha.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dttrcb_fecha.Location = New System.Drawing.Point(86, 59)
        Me.Dttrcb_fecha.Name = "Dttrcb_fecha"
        Me.Dttrcb_fecha.Size = New System.Drawing.Size(128, 20)
        Me.Dttrcb_fecha.TabIndex = 66
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(722, 362)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 13)
        Me.Label4.TabIndex = 86
        Me.Label4.Text = "Subtotal:"
        '
        'Txtrcb_monto
        '
        Me.Txtrcb_monto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtrcb_monto.Location = New System.Drawing.Point(783, 358)
        Me.Txtrcb_monto.Name = "Txtrcb_monto"
        Me.Txtrcb_monto.ReadOnly = True
        Me.Txtrcb_monto.Size = New System.Drawing.Size(128, 20)
        Me.Txtrcb_monto.TabIndex = 85
        Me.Txtrcb_monto.Text = "0.00"
        Me.Txtrcb_monto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(33, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 88
        Me.Label2.Text = "Código:"
        '
        'Txtrcb_id
        '
        Me.Txtrcb_id.Location = New System.Drawing.Point(86, 37)
        Me.Txtrcb_id.Name = "Txtrcb_id"
        Me.Txtrcb_id.ReadOnly = True
        Me.Txtrcb_id.Size = New System.Drawing.Size(128, 20)
        Me.Txtrcb_id.TabIndex = 87
        '
        'Txtrcb_direccion
        '
        Me.Txtrcb_direccion.Location = New System.Drawing.Point(86, 122)
        Me.Txtrcb_direccion.Name = "Txtrcb_direccion"
        Me.Txtrcb_direccion.ReadOnly = True
        Me.Txtrcb_direccion.Size = New System.Drawing.Size(326, 20)
        Me.Txtrcb_direccion.TabIndex = 89
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(18, 125)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 13)
        Me.Label5.TabIndex = 90
        Me.Label5.Text = "Dirección:"
        '
        'Txtrcb_descripcion
        '
        Me.Txtrcb_descripcion.Location = New System.Drawing.Point(657, 426)
        Me.Txtrcb_descripcion.Multiline = True
        Me.Txtrcb_descripcion.Name = "Txtrcb_descripcion"
        Me.Txtrcb_descripcion.Size = New System.Drawing.Size(118, 53)
        Me.Txtrcb_descripcion.TabIndex = 91
        Me.Txtrcb_descripcion.Visible = False
        '
        'Pnlrcb_obser_anula
        '
        Me.Pnlrcb_obser_anula.Controls.Add(Me.Txtrcb_obser_anula)
        Me.Pnlrcb_obser_anula.Controls.Add(Me.Label6)
        Me.Pnlrcb_obser_anula.Location = New System.Drawing.Point(672, 60)
        Me.Pnlrcb_obser_anula.Name = "Pnlrcb_obser_anula"
        Me.Pnlrcb_obser_anula.Size = New System.Drawing.Size(288, 85)
        Me.Pnlrcb_obser_anula.TabIndex = 92
        Me.Pnlrcb_obser_anula.Visible = False
        '
        'Txtrcb_obser_anula
        '
        Me.Txtrcb_obser_anula.Location = New System.Drawing.Point(7, 16)
        Me.Txtrcb_obser_anula.Multiline = True
        Me.Txtrcb_obser_anula.Name = "Txtrcb_obser_anula"
        Me.Txtrcb_obser_anula.ReadOnly = True
        Me.Txtrcb_obser_anula.Size = New System.Drawing.Size(275, 63)
        Me.Txtrcb_obser_anula.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(53, 2)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(183, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "OBSERVACIÓN DE NULACIÓN"
        '
        'Re_Frm_Ingreso_Recibos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(991, 482)
        Me.Controls.Add(Me.Pnlrcb_obser_anula)
        Me.Controls.Add(Me.Txtrcb_descripcion)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Txtrcb_direccion)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Txtrcb_id)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Txtrcb_monto)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Txtrcb_nro)
        Me.Controls.Add(Me.BtnQuitarItem)
        Me.Controls.Add(Me.BtnBuscaItem)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Btncedruc)
        Me.Controls.Add(Me.Txtcedruc_nombre)
        Me.Controls.Add(Me.Txtcedruc)
        Me.Controls.Add(Me.Dttrcb_fecha)
        Me.Name = "Re_Frm_Ingreso_Recibos"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.TxtPk, 0)
        Me.Controls.SetChildIndex(Me.PnlControles, 0)
        Me.Controls.SetChildIndex(Me.PnlNavegacion, 0)
        Me.Controls.SetChildIndex(Me.PnlNroConsedoc, 0)
        Me.Controls.SetChildIndex(Me.TxtSeEjecutaV1, 0)
        Me.Controls.SetChildIndex(Me.LblNroRegistrosABC, 0)
        Me.Controls.SetChildIndex(Me.CntBuscarPorAbc, 0)
        Me.Controls.SetChildIndex(Me.Dttrcb_fecha, 0)
        Me.Controls.SetChildIndex(Me.Txtcedruc, 0)
        Me.Controls.SetChildIndex(Me.Txtcedruc_nombre, 0)
        Me.Controls.SetChildIndex(Me.Btncedruc, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.BtnBuscaItem, 0)
        Me.Controls.SetChildIndex(Me.BtnQuitarItem, 0)
        Me.Controls.SetChildIndex(Me.Txtrcb_nro, 0)
        Me.Controls.SetChildIndex(Me.Label16, 0)
        Me.Controls.SetChildIndex(Me.Txtrcb_monto, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.Txtrcb_id, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Txtrcb_direccion, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Controls.SetChildIndex(Me.Txtrcb_descripcion, 0)
        Me.Controls.SetChildIndex(Me.LblEstado, 0)
        Me.Controls.SetChildIndex(Me.Pnlrcb_obser_anula, 0)
        Me.PnlControles.ResumeLayout(False)
        Me.PnlControles.PerformLayout()
        Me.PnlNavegacion.ResumeLayout(False)
        Me.PnlNroConsedoc.ResumeLayout(False)
        Me.PnlNroConsedoc.PerformLayout()
        Me.CntBuscarPorAbc.ResumeLayout(False)
        Me.CntBuscarPorAbc.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pnlrcb_obser_anula.ResumeLayout(False)
        Me.Pnlrcb_obser_anula.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label16 As Label
    Friend WithEvents Txtrcb_nro As TextBox
    Friend WithEvents BtnQuitarItem As Button
    Friend WithEvents BtnBuscaItem As Button
    Friend WithEvents Grid1 As DataGridView
    Friend WithEvents Label3 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Btncedruc As Button
    Friend WithEvents Txtcedruc_nombre As TextBox
    Friend WithEvents Txtcedruc As TextBox
    Friend WithEvents Dttrcb_fecha As DateTimePicker
    Friend WithEvents Label4 As Label
    Friend WithEvents Txtrcb_monto As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Txtrcb_id As TextBox
    Friend WithEvents Txtrcb_direccion As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Txtrcb_descripcion As TextBox
    Friend WithEvents Pnlrcb_obser_anula As Panel
    Friend WithEvents Txtrcb_obser_anula As TextBox
    Friend WithEvents Label6 As Label
End Class
