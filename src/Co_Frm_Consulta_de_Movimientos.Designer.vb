<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Co_Frm_Consulta_de_Movimientos
    Inherits FrmClaseDialogo

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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
        Me.CmbTipoMov = New System.Windows.Forms.ComboBox()
        Me.CmbEstados = New System.Windows.Forms.ComboBox()
        Me.DttFechaIni = New System.Windows.Forms.DateTimePicker()
        Me.Txtdes_cab = New System.Windows.Forms.TextBox()
        Me.ChkVerMasColumnas = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.PnlCP = New System.Windows.Forms.Panel()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.BtnImpCps = New System.Windows.Forms.Button()
        Me.DttFechaFin = New System.Windows.Forms.DateTimePicker()
        Me.TxtTotal = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CntBuscaPor.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlCP.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(946, 480)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(1040, 23)
        Me.LblTitulo.Text = "MOVIMIENTOS CONTABLES"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Location = New System.Drawing.Point(224, 472)
        Me.CntBuscaPor.Size = New System.Drawing.Size(40, 27)
        Me.CntBuscaPor.Visible = False
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Image = My.Resources.Resources.btn_imprimir
        Me.CmdAceptar.Location = New System.Drawing.Point(872, 479)
        Me.CmdAceptar.Text = "Imprimir"
        '
        'LblNroRegistros
        '
        Me.LblNroRegistros.Location = New System.Drawing.Point(17, 472)
        '
        'CmbTipoMov
        '
        Me.CmbTipoMov.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmbTipoMov.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTipoMov.FormattingEnabled = True
        Me.CmbTipoMov.Location = New System.Drawing.Point(278, 35)
        Me.CmbTipoMov.Name = "CmbTipoMov"
        Me.CmbTipoMov.Size = New System.Drawing.Size(342, 21)
        Me.CmbTipoMov.TabIndex = 12
        '
        'CmbEstados
        '
        Me.CmbEstados.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmbEstados.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbEstados.FormattingEnabled = True
        Me.CmbEstados.Location = New System.Drawing.Point(676, 35)
        Me.CmbEstados.Name = "CmbEstados"
        Me.CmbEstados.Size = New System.Drawing.Size(194, 21)
        Me.CmbEstados.TabIndex = 13
        '
        'DttFechaIni
        '
        Me.DttFechaIni.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DttFechaIni.CustomFormat = "yyyy-MM-dd"
        Me.DttFechaIni.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DttFechaIni.Location = New System.Drawing.Point(278, 56)
        Me.DttFechaIni.Name = "DttFechaIni"
        Me.DttFechaIni.Size = New System.Drawing.Size(94, 20)
        Me.DttFechaIni.TabIndex = 14
        '
        'Txtdes_cab
        '
        Me.Txtdes_cab.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txtdes_cab.Location = New System.Drawing.Point(278, 79)
        Me.Txtdes_cab.Name = "Txtdes_cab"
        Me.Txtdes_cab.Size = New System.Drawing.Size(342, 20)
        Me.Txtdes_cab.TabIndex = 15
        '
        'ChkVerMasColumnas
        '
        Me.ChkVerMasColumnas.AutoSize = True
        Me.ChkVerMasColumnas.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkVerMasColumnas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkVerMasColumnas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkVerMasColumnas.Location = New System.Drawing.Point(806, 88)
        Me.ChkVerMasColumnas.Name = "ChkVerMasColumnas"
        Me.ChkVerMasColumnas.Size = New System.Drawing.Size(129, 17)
        Me.ChkVerMasColumnas.TabIndex = 16
        Me.ChkVerMasColumnas.Text = "Ver más Columnas"
        Me.ChkVerMasColumnas.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = My.Resources.Resources.CmdEjecutar
        Me.Button1.Location = New System.Drawing.Point(941, 49)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(71, 56)
        Me.Button1.TabIndex = 17
        Me.Button1.Text = "Ejecutar"
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(20, 108)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.Size = New System.Drawing.Size(992, 358)
        Me.Grid1.TabIndex = 18
        '
        'PnlCP
        '
        Me.PnlCP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PnlCP.Controls.Add(Me.RadioButton3)
        Me.PnlCP.Controls.Add(Me.RadioButton2)
        Me.PnlCP.Controls.Add(Me.RadioButton1)
        Me.PnlCP.Location = New System.Drawing.Point(472, 473)
        Me.PnlCP.Name = "PnlCP"
        Me.PnlCP.Size = New System.Drawing.Size(124, 64)
        Me.PnlCP.TabIndex = 19
        Me.PnlCP.Visible = False
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RadioButton3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton3.Location = New System.Drawing.Point(3, 40)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(113, 17)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.Text = "Con Asociación"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RadioButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton2.Location = New System.Drawing.Point(3, 21)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(109, 17)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "Sin Asociación"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RadioButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(60, 17)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Todos"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'BtnImpCps
        '
        Me.BtnImpCps.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnImpCps.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnImpCps.Image = My.Resources.Resources.btn_imprimir
        Me.BtnImpCps.Location = New System.Drawing.Point(795, 480)
        Me.BtnImpCps.Name = "BtnImpCps"
        Me.BtnImpCps.Size = New System.Drawing.Size(71, 58)
        Me.BtnImpCps.TabIndex = 20
        Me.BtnImpCps.Text = "Imp. CPs"
        Me.BtnImpCps.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnImpCps.UseVisualStyleBackColor = True
        '
        'DttFechaFin
        '
        Me.DttFechaFin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DttFechaFin.CustomFormat = "yyyy-MM-dd"
        Me.DttFechaFin.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DttFechaFin.Location = New System.Drawing.Point(458, 57)
        Me.DttFechaFin.Name = "DttFechaFin"
        Me.DttFechaFin.Size = New System.Drawing.Size(94, 20)
        Me.DttFechaFin.TabIndex = 21
        '
        'TxtTotal
        '
        Me.TxtTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotal.Location = New System.Drawing.Point(656, 473)
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.ReadOnly = True
        Me.TxtTotal.Size = New System.Drawing.Size(101, 20)
        Me.TxtTotal.TabIndex = 22
        Me.TxtTotal.Text = "0.00"
        Me.TxtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(599, 476)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 13)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "TOTAL:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(154, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(122, 13)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "Tipo de Movimiento:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(199, 59)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 13)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "Fecha Final:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(198, 82)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 13)
        Me.Label4.TabIndex = 26
        Me.Label4.Text = "Descripción:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(623, 38)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 13)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "Estado:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(378, 60)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(77, 13)
        Me.Label6.TabIndex = 28
        Me.Label6.Text = "Fecha Final:"
        '
        'Co_Frm_Consulta_de_Movimientos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1024, 543)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtTotal)
        Me.Controls.Add(Me.DttFechaFin)
        Me.Controls.Add(Me.BtnImpCps)
        Me.Controls.Add(Me.PnlCP)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ChkVerMasColumnas)
        Me.Controls.Add(Me.Txtdes_cab)
        Me.Controls.Add(Me.DttFechaIni)
        Me.Controls.Add(Me.CmbEstados)
        Me.Controls.Add(Me.CmbTipoMov)
        Me.Name = "Co_Frm_Consulta_de_Movimientos"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.LblNroRegistros, 0)
        Me.Controls.SetChildIndex(Me.CmbTipoMov, 0)
        Me.Controls.SetChildIndex(Me.CmbEstados, 0)
        Me.Controls.SetChildIndex(Me.DttFechaIni, 0)
        Me.Controls.SetChildIndex(Me.Txtdes_cab, 0)
        Me.Controls.SetChildIndex(Me.ChkVerMasColumnas, 0)
        Me.Controls.SetChildIndex(Me.Button1, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.PnlCP, 0)
        Me.Controls.SetChildIndex(Me.BtnImpCps, 0)
        Me.Controls.SetChildIndex(Me.DttFechaFin, 0)
        Me.Controls.SetChildIndex(Me.TxtTotal, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Controls.SetChildIndex(Me.Label6, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlCP.ResumeLayout(False)
        Me.PnlCP.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmbTipoMov As System.Windows.Forms.ComboBox
    Friend WithEvents CmbEstados As System.Windows.Forms.ComboBox
    Friend WithEvents DttFechaIni As System.Windows.Forms.DateTimePicker
    Friend WithEvents Txtdes_cab As System.Windows.Forms.TextBox
    Friend WithEvents ChkVerMasColumnas As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents PnlCP As System.Windows.Forms.Panel
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents BtnImpCps As System.Windows.Forms.Button
    Friend WithEvents DttFechaFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label

End Class
