<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Re_Frm_Arqueo_Caja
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
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.Grid2 = New System.Windows.Forms.DataGridView()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DttFecha = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtTotalEfectivo = New System.Windows.Forms.TextBox()
        Me.TxtTotalDocumentos = New System.Windows.Forms.TextBox()
        Me.TxtTotal = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtTotalEfectivoDet = New System.Windows.Forms.TextBox()
        Me.TxtTotalDocumentosDet = New System.Windows.Forms.TextBox()
        Me.TxtTotalReciboDet = New System.Windows.Forms.TextBox()
        Me.CmdEjecutar = New System.Windows.Forms.Button()
        Me.TxtTotalnosuma = New System.Windows.Forms.TextBox()
        Me.TxtTotalrecibos = New System.Windows.Forms.TextBox()
        Me.TxtTotalFacAnuladas = New System.Windows.Forms.TextBox()
        Me.TxtTotalRecAnuladas = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtTotalnosumadet = New System.Windows.Forms.TextBox()
        Me.TxtTotalRecaudado = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ChkImprimirDetalle = New System.Windows.Forms.CheckBox()
        Me.CntBuscaPor.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(944, 467)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(1040, 23)
        Me.LblTitulo.Text = "ARQUEO DE CAJA"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Location = New System.Drawing.Point(15, 495)
        Me.CntBuscaPor.Size = New System.Drawing.Size(38, 27)
        Me.CntBuscaPor.Visible = False
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Enabled = False
        Me.CmdAceptar.Image = My.Resources.Resources.btn_imprimir
        Me.CmdAceptar.Location = New System.Drawing.Point(870, 466)
        Me.CmdAceptar.Text = "Imprimir"
        '
        'LblNroRegistros
        '
        Me.LblNroRegistros.Location = New System.Drawing.Point(16, 443)
        '
        'CmdImprimir01
        '
        Me.CmdImprimir01.Location = New System.Drawing.Point(250, 470)
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(12, 57)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.Size = New System.Drawing.Size(1000, 161)
        Me.Grid1.TabIndex = 12
        '
        'Grid2
        '
        Me.Grid2.AllowUserToAddRows = False
        Me.Grid2.AllowUserToDeleteRows = False
        Me.Grid2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid2.Location = New System.Drawing.Point(15, 255)
        Me.Grid2.Name = "Grid2"
        Me.Grid2.ReadOnly = True
        Me.Grid2.Size = New System.Drawing.Size(1000, 182)
        Me.Grid2.TabIndex = 13
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 37)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(144, 13)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "FECHA RECAUDACIÓN:"
        '
        'DttFecha
        '
        Me.DttFecha.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DttFecha.CustomFormat = "yyyy-MM-dd"
        Me.DttFecha.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DttFecha.Location = New System.Drawing.Point(161, 34)
        Me.DttFecha.Name = "DttFecha"
        Me.DttFecha.Size = New System.Drawing.Size(79, 20)
        Me.DttFecha.TabIndex = 31
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(350, 226)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 40
        Me.Label1.Text = "TOTALES:"
        '
        'TxtTotalEfectivo
        '
        Me.TxtTotalEfectivo.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalEfectivo.Location = New System.Drawing.Point(505, 224)
        Me.TxtTotalEfectivo.Name = "TxtTotalEfectivo"
        Me.TxtTotalEfectivo.ReadOnly = True
        Me.TxtTotalEfectivo.Size = New System.Drawing.Size(82, 19)
        Me.TxtTotalEfectivo.TabIndex = 38
        Me.TxtTotalEfectivo.Text = "0.00"
        Me.TxtTotalEfectivo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtTotalDocumentos
        '
        Me.TxtTotalDocumentos.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalDocumentos.Location = New System.Drawing.Point(587, 224)
        Me.TxtTotalDocumentos.Name = "TxtTotalDocumentos"
        Me.TxtTotalDocumentos.ReadOnly = True
        Me.TxtTotalDocumentos.Size = New System.Drawing.Size(82, 19)
        Me.TxtTotalDocumentos.TabIndex = 37
        Me.TxtTotalDocumentos.Text = "0.00"
        Me.TxtTotalDocumentos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtTotal
        '
        Me.TxtTotal.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotal.Location = New System.Drawing.Point(750, 224)
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.ReadOnly = True
        Me.TxtTotal.Size = New System.Drawing.Size(82, 19)
        Me.TxtTotal.TabIndex = 36
        Me.TxtTotal.Text = "0.00"
        Me.TxtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(580, 446)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 13)
        Me.Label2.TabIndex = 44
        Me.Label2.Text = "TOTALES:"
        '
        'TxtTotalEfectivoDet
        '
        Me.TxtTotalEfectivoDet.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalEfectivoDet.Location = New System.Drawing.Point(736, 443)
        Me.TxtTotalEfectivoDet.Name = "TxtTotalEfectivoDet"
        Me.TxtTotalEfectivoDet.ReadOnly = True
        Me.TxtTotalEfectivoDet.Size = New System.Drawing.Size(83, 20)
        Me.TxtTotalEfectivoDet.TabIndex = 43
        Me.TxtTotalEfectivoDet.Text = "0.00"
        Me.TxtTotalEfectivoDet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtTotalDocumentosDet
        '
        Me.TxtTotalDocumentosDet.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalDocumentosDet.Location = New System.Drawing.Point(819, 443)
        Me.TxtTotalDocumentosDet.Name = "TxtTotalDocumentosDet"
        Me.TxtTotalDocumentosDet.ReadOnly = True
        Me.TxtTotalDocumentosDet.Size = New System.Drawing.Size(83, 20)
        Me.TxtTotalDocumentosDet.TabIndex = 42
        Me.TxtTotalDocumentosDet.Text = "0.00"
        Me.TxtTotalDocumentosDet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtTotalReciboDet
        '
        Me.TxtTotalReciboDet.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalReciboDet.Location = New System.Drawing.Point(901, 443)
        Me.TxtTotalReciboDet.Name = "TxtTotalReciboDet"
        Me.TxtTotalReciboDet.ReadOnly = True
        Me.TxtTotalReciboDet.Size = New System.Drawing.Size(83, 20)
        Me.TxtTotalReciboDet.TabIndex = 41
        Me.TxtTotalReciboDet.Text = "0.00"
        Me.TxtTotalReciboDet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CmdEjecutar
        '
        Me.CmdEjecutar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdEjecutar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdEjecutar.Image = My.Resources.Resources.CmdEjecutar
        Me.CmdEjecutar.Location = New System.Drawing.Point(937, 6)
        Me.CmdEjecutar.Name = "CmdEjecutar"
        Me.CmdEjecutar.Size = New System.Drawing.Size(75, 50)
        Me.CmdEjecutar.TabIndex = 45
        Me.CmdEjecutar.Text = "Ejecutar"
        Me.CmdEjecutar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdEjecutar.UseVisualStyleBackColor = True
        '
        'TxtTotalnosuma
        '
        Me.TxtTotalnosuma.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalnosuma.Location = New System.Drawing.Point(423, 224)
        Me.TxtTotalnosuma.Name = "TxtTotalnosuma"
        Me.TxtTotalnosuma.ReadOnly = True
        Me.TxtTotalnosuma.Size = New System.Drawing.Size(82, 19)
        Me.TxtTotalnosuma.TabIndex = 46
        Me.TxtTotalnosuma.Text = "0.00"
        Me.TxtTotalnosuma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtTotalrecibos
        '
        Me.TxtTotalrecibos.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalrecibos.Location = New System.Drawing.Point(669, 224)
        Me.TxtTotalrecibos.Name = "TxtTotalrecibos"
        Me.TxtTotalrecibos.ReadOnly = True
        Me.TxtTotalrecibos.Size = New System.Drawing.Size(82, 19)
        Me.TxtTotalrecibos.TabIndex = 47
        Me.TxtTotalrecibos.Text = "0.00"
        Me.TxtTotalrecibos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtTotalFacAnuladas
        '
        Me.TxtTotalFacAnuladas.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalFacAnuladas.Location = New System.Drawing.Point(832, 224)
        Me.TxtTotalFacAnuladas.Name = "TxtTotalFacAnuladas"
        Me.TxtTotalFacAnuladas.ReadOnly = True
        Me.TxtTotalFacAnuladas.Size = New System.Drawing.Size(82, 19)
        Me.TxtTotalFacAnuladas.TabIndex = 48
        Me.TxtTotalFacAnuladas.Text = "0.00"
        Me.TxtTotalFacAnuladas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtTotalRecAnuladas
        '
        Me.TxtTotalRecAnuladas.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalRecAnuladas.Location = New System.Drawing.Point(914, 224)
        Me.TxtTotalRecAnuladas.Name = "TxtTotalRecAnuladas"
        Me.TxtTotalRecAnuladas.ReadOnly = True
        Me.TxtTotalRecAnuladas.Size = New System.Drawing.Size(82, 19)
        Me.TxtTotalRecAnuladas.TabIndex = 49
        Me.TxtTotalRecAnuladas.Text = "0.00"
        Me.TxtTotalRecAnuladas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 239)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 13)
        Me.Label4.TabIndex = 50
        Me.Label4.Text = "DETALLE"
        '
        'TxtTotalnosumadet
        '
        Me.TxtTotalnosumadet.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalnosumadet.Location = New System.Drawing.Point(653, 443)
        Me.TxtTotalnosumadet.Name = "TxtTotalnosumadet"
        Me.TxtTotalnosumadet.ReadOnly = True
        Me.TxtTotalnosumadet.Size = New System.Drawing.Size(83, 20)
        Me.TxtTotalnosumadet.TabIndex = 51
        Me.TxtTotalnosumadet.Text = "0.00"
        Me.TxtTotalnosumadet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtTotalRecaudado
        '
        Me.TxtTotalRecaudado.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalRecaudado.Location = New System.Drawing.Point(570, 467)
        Me.TxtTotalRecaudado.Name = "TxtTotalRecaudado"
        Me.TxtTotalRecaudado.ReadOnly = True
        Me.TxtTotalRecaudado.Size = New System.Drawing.Size(166, 23)
        Me.TxtTotalRecaudado.TabIndex = 53
        Me.TxtTotalRecaudado.Text = "0.00"
        Me.TxtTotalRecaudado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(399, 470)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(165, 17)
        Me.Label5.TabIndex = 52
        Me.Label5.Text = "TOTAL RECAUDADO:"
        '
        'ChkImprimirDetalle
        '
        Me.ChkImprimirDetalle.AutoSize = True
        Me.ChkImprimirDetalle.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkImprimirDetalle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkImprimirDetalle.Location = New System.Drawing.Point(757, 502)
        Me.ChkImprimirDetalle.Name = "ChkImprimirDetalle"
        Me.ChkImprimirDetalle.Size = New System.Drawing.Size(111, 17)
        Me.ChkImprimirDetalle.TabIndex = 54
        Me.ChkImprimirDetalle.Text = "Imprimir detalle"
        Me.ChkImprimirDetalle.UseVisualStyleBackColor = True
        '
        'Re_Frm_Arqueo_Caja
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1024, 531)
        Me.Controls.Add(Me.ChkImprimirDetalle)
        Me.Controls.Add(Me.TxtTotalRecaudado)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtTotalnosumadet)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtTotalRecAnuladas)
        Me.Controls.Add(Me.TxtTotalFacAnuladas)
        Me.Controls.Add(Me.TxtTotalrecibos)
        Me.Controls.Add(Me.TxtTotalnosuma)
        Me.Controls.Add(Me.CmdEjecutar)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtTotalEfectivoDet)
        Me.Controls.Add(Me.TxtTotalDocumentosDet)
        Me.Controls.Add(Me.TxtTotalReciboDet)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtTotalEfectivo)
        Me.Controls.Add(Me.TxtTotalDocumentos)
        Me.Controls.Add(Me.TxtTotal)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.DttFecha)
        Me.Controls.Add(Me.Grid2)
        Me.Controls.Add(Me.Grid1)
        Me.Name = "Re_Frm_Arqueo_Caja"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.CmdImprimir01, 0)
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.LblNroRegistros, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.Grid2, 0)
        Me.Controls.SetChildIndex(Me.DttFecha, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.TxtTotal, 0)
        Me.Controls.SetChildIndex(Me.TxtTotalDocumentos, 0)
        Me.Controls.SetChildIndex(Me.TxtTotalEfectivo, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.TxtTotalReciboDet, 0)
        Me.Controls.SetChildIndex(Me.TxtTotalDocumentosDet, 0)
        Me.Controls.SetChildIndex(Me.TxtTotalEfectivoDet, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.CmdEjecutar, 0)
        Me.Controls.SetChildIndex(Me.TxtTotalnosuma, 0)
        Me.Controls.SetChildIndex(Me.TxtTotalrecibos, 0)
        Me.Controls.SetChildIndex(Me.TxtTotalFacAnuladas, 0)
        Me.Controls.SetChildIndex(Me.TxtTotalRecAnuladas, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.TxtTotalnosumadet, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Controls.SetChildIndex(Me.TxtTotalRecaudado, 0)
        Me.Controls.SetChildIndex(Me.ChkImprimirDetalle, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid2 As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DttFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalEfectivo As System.Windows.Forms.TextBox
    Friend WithEvents TxtTotalDocumentos As System.Windows.Forms.TextBox
    Friend WithEvents TxtTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalEfectivoDet As System.Windows.Forms.TextBox
    Friend WithEvents TxtTotalDocumentosDet As System.Windows.Forms.TextBox
    Friend WithEvents TxtTotalReciboDet As System.Windows.Forms.TextBox
    Friend WithEvents CmdEjecutar As System.Windows.Forms.Button
    Friend WithEvents TxtTotalnosuma As System.Windows.Forms.TextBox
    Friend WithEvents TxtTotalrecibos As System.Windows.Forms.TextBox
    Friend WithEvents TxtTotalFacAnuladas As System.Windows.Forms.TextBox
    Friend WithEvents TxtTotalRecAnuladas As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalnosumadet As System.Windows.Forms.TextBox
    Friend WithEvents TxtTotalRecaudado As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ChkImprimirDetalle As System.Windows.Forms.CheckBox
End Class
