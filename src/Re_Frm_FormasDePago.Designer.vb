<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Re_Frm_FormasDePago
    Inherits FrmClase

    'Descartar invalidaciones de formulario generadas por el Diseñador de Windows Forms
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Cmbfpg_tipo = New System.Windows.Forms.ComboBox()
        Me.Txtfpg_insti = New System.Windows.Forms.TextBox()
        Me.TxtNombreBanco = New System.Windows.Forms.TextBox()
        Me.BtnTxtfpg_insti = New System.Windows.Forms.Button()
        Me.Dttfpg_fecha = New System.Windows.Forms.DateTimePicker()
        Me.Txtfpg_cuenta = New System.Windows.Forms.TextBox()
        Me.Txtfpg_numero = New System.Windows.Forms.TextBox()
        Me.Txtfpg_valor = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtTotalAPagar = New System.Windows.Forms.TextBox()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.TxtRcdId = New System.Windows.Forms.TextBox()
        Me.TxtTotalDocum = New System.Windows.Forms.TextBox()
        Me.TxttotalEfectivo = New System.Windows.Forms.TextBox()
        Me.Txttotal = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Txtfpg_nro_oficina = New System.Windows.Forms.TextBox()
        Me.Txtfpg_secu = New System.Windows.Forms.TextBox()
        Me.PnlControles.SuspendLayout()
        Me.PnlNavegacion.SuspendLayout()
        Me.PnlNroConsedoc.SuspendLayout()
        Me.CntBuscarPorAbc.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(914, 352)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(1007, 23)
        Me.LblTitulo.Text = "FORMA DE PAGO"
        '
        'CmdImprimir
        '
        Me.CmdImprimir.Location = New System.Drawing.Point(436, 1)
        Me.CmdImprimir.Visible = False
        '
        'CmdEliminar
        '
        Me.CmdEliminar.Location = New System.Drawing.Point(166, 1)
        '
        'CmdBuscar
        '
        Me.CmdBuscar.Location = New System.Drawing.Point(354, 1)
        Me.CmdBuscar.Visible = False
        '
        'PnlControles
        '
        Me.PnlControles.Location = New System.Drawing.Point(14, 345)
        Me.PnlControles.Size = New System.Drawing.Size(250, 64)
        '
        'LblEstado
        '
        Me.LblEstado.Location = New System.Drawing.Point(864, 0)
        '
        'PnlNavegacion
        '
        Me.PnlNavegacion.Location = New System.Drawing.Point(357, 351)
        '
        'LblNroRegistrosABC
        '
        Me.LblNroRegistrosABC.Location = New System.Drawing.Point(360, 338)
        '
        'CntBuscarPorAbc
        '
        Me.CntBuscarPorAbc.Location = New System.Drawing.Point(361, 311)
        '
        'TxtSeEjecutaV1
        '
        Me.TxtSeEjecutaV1.Location = New System.Drawing.Point(529, 371)
        Me.TxtSeEjecutaV1.Text = "0"
        '
        'Cmbfpg_tipo
        '
        Me.Cmbfpg_tipo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cmbfpg_tipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmbfpg_tipo.Enabled = False
        Me.Cmbfpg_tipo.FormattingEnabled = True
        Me.Cmbfpg_tipo.Location = New System.Drawing.Point(58, 40)
        Me.Cmbfpg_tipo.Name = "Cmbfpg_tipo"
        Me.Cmbfpg_tipo.Size = New System.Drawing.Size(422, 21)
        Me.Cmbfpg_tipo.TabIndex = 16
        '
        'Txtfpg_insti
        '
        Me.Txtfpg_insti.Location = New System.Drawing.Point(448, 62)
        Me.Txtfpg_insti.Name = "Txtfpg_insti"
        Me.Txtfpg_insti.Size = New System.Drawing.Size(32, 20)
        Me.Txtfpg_insti.TabIndex = 17
        Me.Txtfpg_insti.Visible = False
        '
        'TxtNombreBanco
        '
        Me.TxtNombreBanco.Location = New System.Drawing.Point(58, 63)
        Me.TxtNombreBanco.Name = "TxtNombreBanco"
        Me.TxtNombreBanco.ReadOnly = True
        Me.TxtNombreBanco.Size = New System.Drawing.Size(422, 20)
        Me.TxtNombreBanco.TabIndex = 18
        '
        'BtnTxtfpg_insti
        '
        Me.BtnTxtfpg_insti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnTxtfpg_insti.Enabled = False
        Me.BtnTxtfpg_insti.Image = My.Resources.Resources.Btn_Buscar16
        Me.BtnTxtfpg_insti.Location = New System.Drawing.Point(481, 62)
        Me.BtnTxtfpg_insti.Name = "BtnTxtfpg_insti"
        Me.BtnTxtfpg_insti.Size = New System.Drawing.Size(29, 23)
        Me.BtnTxtfpg_insti.TabIndex = 19
        Me.BtnTxtfpg_insti.UseVisualStyleBackColor = True
        '
        'Dttfpg_fecha
        '
        Me.Dttfpg_fecha.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Dttfpg_fecha.CustomFormat = "yyyy-MM-dd"
        Me.Dttfpg_fecha.Enabled = False
        Me.Dttfpg_fecha.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dttfpg_fecha.Location = New System.Drawing.Point(514, 63)
        Me.Dttfpg_fecha.Name = "Dttfpg_fecha"
        Me.Dttfpg_fecha.Size = New System.Drawing.Size(95, 20)
        Me.Dttfpg_fecha.TabIndex = 20
        '
        'Txtfpg_cuenta
        '
        Me.Txtfpg_cuenta.Enabled = False
        Me.Txtfpg_cuenta.Location = New System.Drawing.Point(615, 62)
        Me.Txtfpg_cuenta.Name = "Txtfpg_cuenta"
        Me.Txtfpg_cuenta.Size = New System.Drawing.Size(132, 20)
        Me.Txtfpg_cuenta.TabIndex = 21
        '
        'Txtfpg_numero
        '
        Me.Txtfpg_numero.Enabled = False
        Me.Txtfpg_numero.Location = New System.Drawing.Point(751, 62)
        Me.Txtfpg_numero.Name = "Txtfpg_numero"
        Me.Txtfpg_numero.Size = New System.Drawing.Size(142, 20)
        Me.Txtfpg_numero.TabIndex = 22
        '
        'Txtfpg_valor
        '
        Me.Txtfpg_valor.Enabled = False
        Me.Txtfpg_valor.Location = New System.Drawing.Point(898, 62)
        Me.Txtfpg_valor.Name = "Txtfpg_valor"
        Me.Txtfpg_valor.Size = New System.Drawing.Size(75, 20)
        Me.Txtfpg_valor.TabIndex = 23
        Me.Txtfpg_valor.Text = "0.00"
        Me.Txtfpg_valor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(36, 13)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "Tipo:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 13)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "Banco:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(516, 46)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 13)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "Fecha"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(612, 46)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 13)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = "Cuenta"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(754, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 13)
        Me.Label5.TabIndex = 28
        Me.Label5.Text = "Número"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(931, 46)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(36, 13)
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "Valor"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(750, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(112, 17)
        Me.Label7.TabIndex = 31
        Me.Label7.Text = "Total a Pagar:"
        '
        'TxtTotalAPagar
        '
        Me.TxtTotalAPagar.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalAPagar.Location = New System.Drawing.Point(866, 15)
        Me.TxtTotalAPagar.Name = "TxtTotalAPagar"
        Me.TxtTotalAPagar.ReadOnly = True
        Me.TxtTotalAPagar.Size = New System.Drawing.Size(107, 23)
        Me.TxtTotalAPagar.TabIndex = 30
        Me.TxtTotalAPagar.Text = "0.00"
        Me.TxtTotalAPagar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(14, 89)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.Size = New System.Drawing.Size(959, 194)
        Me.Grid1.TabIndex = 32
        '
        'TxtRcdId
        '
        Me.TxtRcdId.Enabled = False
        Me.TxtRcdId.Location = New System.Drawing.Point(800, 371)
        Me.TxtRcdId.Name = "TxtRcdId"
        Me.TxtRcdId.Size = New System.Drawing.Size(72, 20)
        Me.TxtRcdId.TabIndex = 33
        Me.TxtRcdId.Visible = False
        '
        'TxtTotalDocum
        '
        Me.TxtTotalDocum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalDocum.Location = New System.Drawing.Point(850, 286)
        Me.TxtTotalDocum.Name = "TxtTotalDocum"
        Me.TxtTotalDocum.ReadOnly = True
        Me.TxtTotalDocum.Size = New System.Drawing.Size(101, 20)
        Me.TxtTotalDocum.TabIndex = 34
        Me.TxtTotalDocum.Text = "0.00"
        Me.TxtTotalDocum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxttotalEfectivo
        '
        Me.TxttotalEfectivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxttotalEfectivo.Location = New System.Drawing.Point(850, 307)
        Me.TxttotalEfectivo.Name = "TxttotalEfectivo"
        Me.TxttotalEfectivo.ReadOnly = True
        Me.TxttotalEfectivo.Size = New System.Drawing.Size(101, 20)
        Me.TxttotalEfectivo.TabIndex = 35
        Me.TxttotalEfectivo.Text = "0.00"
        Me.TxttotalEfectivo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txttotal
        '
        Me.Txttotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txttotal.Location = New System.Drawing.Point(850, 328)
        Me.Txttotal.Name = "Txttotal"
        Me.Txttotal.ReadOnly = True
        Me.Txttotal.Size = New System.Drawing.Size(101, 20)
        Me.Txttotal.TabIndex = 36
        Me.Txttotal.Text = "0.00"
        Me.Txttotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(733, 290)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(114, 13)
        Me.Label8.TabIndex = 37
        Me.Label8.Text = "Total Documentos:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(756, 311)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(91, 13)
        Me.Label9.TabIndex = 38
        Me.Label9.Text = "Total Efectivo:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(807, 331)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 13)
        Me.Label10.TabIndex = 39
        Me.Label10.Text = "Total:"
        '
        'Txtfpg_nro_oficina
        '
        Me.Txtfpg_nro_oficina.Enabled = False
        Me.Txtfpg_nro_oficina.Location = New System.Drawing.Point(713, 371)
        Me.Txtfpg_nro_oficina.Name = "Txtfpg_nro_oficina"
        Me.Txtfpg_nro_oficina.Size = New System.Drawing.Size(81, 20)
        Me.Txtfpg_nro_oficina.TabIndex = 40
        Me.Txtfpg_nro_oficina.Text = "0"
        Me.Txtfpg_nro_oficina.Visible = False
        '
        'Txtfpg_secu
        '
        Me.Txtfpg_secu.Enabled = False
        Me.Txtfpg_secu.Location = New System.Drawing.Point(635, 371)
        Me.Txtfpg_secu.Name = "Txtfpg_secu"
        Me.Txtfpg_secu.Size = New System.Drawing.Size(72, 20)
        Me.Txtfpg_secu.TabIndex = 41
        Me.Txtfpg_secu.Text = "0"
        Me.Txtfpg_secu.Visible = False
        '
        'Re_Frm_FormasDePago
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(991, 412)
        Me.Controls.Add(Me.Txtfpg_secu)
        Me.Controls.Add(Me.Txtfpg_nro_oficina)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Txttotal)
        Me.Controls.Add(Me.TxttotalEfectivo)
        Me.Controls.Add(Me.TxtTotalDocum)
        Me.Controls.Add(Me.TxtRcdId)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TxtTotalAPagar)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Txtfpg_valor)
        Me.Controls.Add(Me.Txtfpg_numero)
        Me.Controls.Add(Me.Txtfpg_cuenta)
        Me.Controls.Add(Me.Dttfpg_fecha)
        Me.Controls.Add(Me.BtnTxtfpg_insti)
        Me.Controls.Add(Me.Txtfpg_insti)
        Me.Controls.Add(Me.Cmbfpg_tipo)
        Me.Controls.Add(Me.TxtNombreBanco)
        Me.Name = "Re_Frm_FormasDePago"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.LblEstado, 0)
        Me.Controls.SetChildIndex(Me.TxtNombreBanco, 0)
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.PnlControles, 0)
        Me.Controls.SetChildIndex(Me.PnlNavegacion, 0)
        Me.Controls.SetChildIndex(Me.PnlNroConsedoc, 0)
        Me.Controls.SetChildIndex(Me.TxtSeEjecutaV1, 0)
        Me.Controls.SetChildIndex(Me.LblNroRegistrosABC, 0)
        Me.Controls.SetChildIndex(Me.CntBuscarPorAbc, 0)
        Me.Controls.SetChildIndex(Me.Cmbfpg_tipo, 0)
        Me.Controls.SetChildIndex(Me.Txtfpg_insti, 0)
        Me.Controls.SetChildIndex(Me.BtnTxtfpg_insti, 0)
        Me.Controls.SetChildIndex(Me.Dttfpg_fecha, 0)
        Me.Controls.SetChildIndex(Me.Txtfpg_cuenta, 0)
        Me.Controls.SetChildIndex(Me.Txtfpg_numero, 0)
        Me.Controls.SetChildIndex(Me.Txtfpg_valor, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Controls.SetChildIndex(Me.Label6, 0)
        Me.Controls.SetChildIndex(Me.TxtTotalAPagar, 0)
        Me.Controls.SetChildIndex(Me.Label7, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.TxtRcdId, 0)
        Me.Controls.SetChildIndex(Me.TxtTotalDocum, 0)
        Me.Controls.SetChildIndex(Me.TxttotalEfectivo, 0)
        Me.Controls.SetChildIndex(Me.Txttotal, 0)
        Me.Controls.SetChildIndex(Me.Label8, 0)
        Me.Controls.SetChildIndex(Me.Label9, 0)
        Me.Controls.SetChildIndex(Me.Label10, 0)
        Me.Controls.SetChildIndex(Me.Txtfpg_nro_oficina, 0)
        Me.Controls.SetChildIndex(Me.Txtfpg_secu, 0)
        Me.PnlControles.ResumeLayout(False)
        Me.PnlControles.PerformLayout()
        Me.PnlNavegacion.ResumeLayout(False)
        Me.PnlNroConsedoc.ResumeLayout(False)
        Me.PnlNroConsedoc.PerformLayout()
        Me.CntBuscarPorAbc.ResumeLayout(False)
        Me.CntBuscarPorAbc.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Cmbfpg_tipo As Windows.Forms.ComboBox
    Friend WithEvents Txtfpg_insti As Windows.Forms.TextBox
    Friend WithEvents TxtNombreBanco As Windows.Forms.TextBox
    Friend WithEvents BtnTxtfpg_insti As Windows.Forms.Button
    Friend WithEvents Dttfpg_fecha As Windows.Forms.DateTimePicker
    Friend WithEvents Txtfpg_cuenta As Windows.Forms.TextBox
    Friend WithEvents Txtfpg_numero As Windows.Forms.TextBox
    Friend WithEvents Txtfpg_valor As Windows.Forms.TextBox
    Friend WithEvents Label1 As Windows.Forms.Label
    Friend WithEvents Label2 As Windows.Forms.Label
    Friend WithEvents Label3 As Windows.Forms.Label
    Friend WithEvents Label4 As Windows.Forms.Label
    Friend WithEvents Label5 As Windows.Forms.Label
    Friend WithEvents Label6 As Windows.Forms.Label
    Friend WithEvents Label7 As Windows.Forms.Label
    Friend WithEvents TxtTotalAPagar As Windows.Forms.TextBox
    Friend WithEvents Grid1 As Windows.Forms.DataGridView
    Friend WithEvents TxtRcdId As Windows.Forms.TextBox
    Friend WithEvents TxtTotalDocum As Windows.Forms.TextBox
    Friend WithEvents TxttotalEfectivo As Windows.Forms.TextBox
    Friend WithEvents Txttotal As Windows.Forms.TextBox
    Friend WithEvents Label8 As Windows.Forms.Label
    Friend WithEvents Label9 As Windows.Forms.Label
    Friend WithEvents Label10 As Windows.Forms.Label
    Friend WithEvents Txtfpg_nro_oficina As Windows.Forms.TextBox
    Friend WithEvents Txtfpg_secu As Windows.Forms.TextBox
End Class
