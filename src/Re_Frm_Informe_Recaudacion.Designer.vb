<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Re_Frm_Informe_Recaudacion
    Inherits FrmClaseBuscar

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
        Me.DttFecha = New System.Windows.Forms.DateTimePicker()
        Me.chkyaContabilidada = New System.Windows.Forms.CheckBox()
        Me.TxtcajaCerrada = New System.Windows.Forms.TextBox()
        Me.lblCajaCerrada = New System.Windows.Forms.Label()
        Me.CmdEjecutar = New System.Windows.Forms.Button()
        Me.TxtTotal = New System.Windows.Forms.TextBox()
        Me.TxtTotalDocumentos = New System.Windows.Forms.TextBox()
        Me.TxtTotalEfectivo = New System.Windows.Forms.TextBox()
        Me.TxtTotalNoSuma = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtTotalReportado = New System.Windows.Forms.TextBox()
        Me.TxtDiferencia = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LblDiferencia = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.RdbDigitadas = New System.Windows.Forms.RadioButton()
        Me.RdbAnuladas = New System.Windows.Forms.RadioButton()
        Me.RdbAprobadas = New System.Windows.Forms.RadioButton()
        Me.BtnReportarCaja = New System.Windows.Forms.Button()
        Me.CntBuscaPor.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TxtSeEjecutaV1
        '
        Me.TxtSeEjecutaV1.Location = New System.Drawing.Point(915, 5)
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(945, 493)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(1027, 23)
        Me.LblTitulo.Text = "INFORME DE RECAUDACIÓN"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Location = New System.Drawing.Point(114, 507)
        Me.CntBuscaPor.Size = New System.Drawing.Size(66, 32)
        Me.CntBuscaPor.Visible = False
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Image = My.Resources.Resources.btn_imprimir
        Me.CmdAceptar.Location = New System.Drawing.Point(868, 494)
        Me.CmdAceptar.Text = "Imprimir"
        '
        'LblNroRegistros
        '
        Me.LblNroRegistros.Location = New System.Drawing.Point(14, 436)
        '
        'CmdImprimir01
        '
        Me.CmdImprimir01.Location = New System.Drawing.Point(652, 489)
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(14, 60)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.Size = New System.Drawing.Size(1001, 367)
        Me.Grid1.TabIndex = 11
        '
        'DttFecha
        '
        Me.DttFecha.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DttFecha.CustomFormat = "yyyy-MM-dd"
        Me.DttFecha.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DttFecha.Location = New System.Drawing.Point(73, 37)
        Me.DttFecha.Name = "DttFecha"
        Me.DttFecha.Size = New System.Drawing.Size(79, 20)
        Me.DttFecha.TabIndex = 12
        '
        'chkyaContabilidada
        '
        Me.chkyaContabilidada.AutoSize = True
        Me.chkyaContabilidada.Location = New System.Drawing.Point(322, 34)
        Me.chkyaContabilidada.Name = "chkyaContabilidada"
        Me.chkyaContabilidada.Size = New System.Drawing.Size(81, 17)
        Me.chkyaContabilidada.TabIndex = 13
        Me.chkyaContabilidada.Text = "CheckBox1"
        Me.chkyaContabilidada.UseVisualStyleBackColor = True
        Me.chkyaContabilidada.Visible = False
        '
        'TxtcajaCerrada
        '
        Me.TxtcajaCerrada.Location = New System.Drawing.Point(409, 479)
        Me.TxtcajaCerrada.Name = "TxtcajaCerrada"
        Me.TxtcajaCerrada.Size = New System.Drawing.Size(45, 20)
        Me.TxtcajaCerrada.TabIndex = 14
        Me.TxtcajaCerrada.Visible = False
        '
        'lblCajaCerrada
        '
        Me.lblCajaCerrada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCajaCerrada.Location = New System.Drawing.Point(702, 31)
        Me.lblCajaCerrada.Name = "lblCajaCerrada"
        Me.lblCajaCerrada.Size = New System.Drawing.Size(313, 23)
        Me.lblCajaCerrada.TabIndex = 15
        Me.lblCajaCerrada.Text = "..."
        Me.lblCajaCerrada.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmdEjecutar
        '
        Me.CmdEjecutar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdEjecutar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdEjecutar.Location = New System.Drawing.Point(158, 35)
        Me.CmdEjecutar.Name = "CmdEjecutar"
        Me.CmdEjecutar.Size = New System.Drawing.Size(75, 23)
        Me.CmdEjecutar.TabIndex = 16
        Me.CmdEjecutar.Text = "Ejecutar"
        Me.CmdEjecutar.UseVisualStyleBackColor = True
        '
        'TxtTotal
        '
        Me.TxtTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotal.Location = New System.Drawing.Point(896, 429)
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.ReadOnly = True
        Me.TxtTotal.Size = New System.Drawing.Size(100, 20)
        Me.TxtTotal.TabIndex = 17
        Me.TxtTotal.Text = "0.00"
        Me.TxtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtTotalDocumentos
        '
        Me.TxtTotalDocumentos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalDocumentos.Location = New System.Drawing.Point(795, 429)
        Me.TxtTotalDocumentos.Name = "TxtTotalDocumentos"
        Me.TxtTotalDocumentos.ReadOnly = True
        Me.TxtTotalDocumentos.Size = New System.Drawing.Size(100, 20)
        Me.TxtTotalDocumentos.TabIndex = 18
        Me.TxtTotalDocumentos.Text = "0.00"
        Me.TxtTotalDocumentos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtTotalEfectivo
        '
        Me.TxtTotalEfectivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalEfectivo.Location = New System.Drawing.Point(694, 429)
        Me.TxtTotalEfectivo.Name = "TxtTotalEfectivo"
        Me.TxtTotalEfectivo.ReadOnly = True
        Me.TxtTotalEfectivo.Size = New System.Drawing.Size(100, 20)
        Me.TxtTotalEfectivo.TabIndex = 19
        Me.TxtTotalEfectivo.Text = "0.00"
        Me.TxtTotalEfectivo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtTotalNoSuma
        '
        Me.TxtTotalNoSuma.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalNoSuma.Location = New System.Drawing.Point(593, 429)
        Me.TxtTotalNoSuma.Name = "TxtTotalNoSuma"
        Me.TxtTotalNoSuma.ReadOnly = True
        Me.TxtTotalNoSuma.Size = New System.Drawing.Size(100, 20)
        Me.TxtTotalNoSuma.TabIndex = 20
        Me.TxtTotalNoSuma.Text = "0.00"
        Me.TxtTotalNoSuma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(523, 432)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "TOTALES:"
        '
        'TxtTotalReportado
        '
        Me.TxtTotalReportado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalReportado.Location = New System.Drawing.Point(896, 450)
        Me.TxtTotalReportado.Name = "TxtTotalReportado"
        Me.TxtTotalReportado.ReadOnly = True
        Me.TxtTotalReportado.Size = New System.Drawing.Size(100, 20)
        Me.TxtTotalReportado.TabIndex = 22
        Me.TxtTotalReportado.Text = "0.00"
        Me.TxtTotalReportado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtDiferencia
        '
        Me.TxtDiferencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDiferencia.Location = New System.Drawing.Point(896, 471)
        Me.TxtDiferencia.Name = "TxtDiferencia"
        Me.TxtDiferencia.ReadOnly = True
        Me.TxtDiferencia.Size = New System.Drawing.Size(100, 20)
        Me.TxtDiferencia.TabIndex = 23
        Me.TxtDiferencia.Text = "0.00"
        Me.TxtDiferencia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtDiferencia.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(761, 454)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(132, 13)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "TOTAL REPORTADO:"
        '
        'LblDiferencia
        '
        Me.LblDiferencia.AutoSize = True
        Me.LblDiferencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDiferencia.Location = New System.Drawing.Point(804, 474)
        Me.LblDiferencia.Name = "LblDiferencia"
        Me.LblDiferencia.Size = New System.Drawing.Size(89, 13)
        Me.LblDiferencia.TabIndex = 25
        Me.LblDiferencia.Text = "DEFERENCIA:"
        Me.LblDiferencia.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(20, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 13)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "FECHA:"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.RdbDigitadas)
        Me.Panel1.Controls.Add(Me.RdbAnuladas)
        Me.Panel1.Controls.Add(Me.RdbAprobadas)
        Me.Panel1.Location = New System.Drawing.Point(14, 469)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(94, 70)
        Me.Panel1.TabIndex = 27
        '
        'RdbDigitadas
        '
        Me.RdbDigitadas.AutoSize = True
        Me.RdbDigitadas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RdbDigitadas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RdbDigitadas.Location = New System.Drawing.Point(3, 48)
        Me.RdbDigitadas.Name = "RdbDigitadas"
        Me.RdbDigitadas.Size = New System.Drawing.Size(78, 17)
        Me.RdbDigitadas.TabIndex = 30
        Me.RdbDigitadas.TabStop = True
        Me.RdbDigitadas.Text = "Digitadas"
        Me.RdbDigitadas.UseVisualStyleBackColor = True
        '
        'RdbAnuladas
        '
        Me.RdbAnuladas.AutoSize = True
        Me.RdbAnuladas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RdbAnuladas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RdbAnuladas.Location = New System.Drawing.Point(3, 25)
        Me.RdbAnuladas.Name = "RdbAnuladas"
        Me.RdbAnuladas.Size = New System.Drawing.Size(77, 17)
        Me.RdbAnuladas.TabIndex = 29
        Me.RdbAnuladas.Text = "Anuladas"
        Me.RdbAnuladas.UseVisualStyleBackColor = True
        '
        'RdbAprobadas
        '
        Me.RdbAprobadas.AutoSize = True
        Me.RdbAprobadas.Checked = True
        Me.RdbAprobadas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RdbAprobadas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RdbAprobadas.Location = New System.Drawing.Point(3, 3)
        Me.RdbAprobadas.Name = "RdbAprobadas"
        Me.RdbAprobadas.Size = New System.Drawing.Size(85, 17)
        Me.RdbAprobadas.TabIndex = 28
        Me.RdbAprobadas.TabStop = True
        Me.RdbAprobadas.Text = "Aprobadas"
        Me.RdbAprobadas.UseVisualStyleBackColor = True
        '
        'BtnReportarCaja
        '
        Me.BtnReportarCaja.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnReportarCaja.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnReportarCaja.Image = My.Resources.Resources.btn_editar
        Me.BtnReportarCaja.Location = New System.Drawing.Point(764, 494)
        Me.BtnReportarCaja.Name = "BtnReportarCaja"
        Me.BtnReportarCaja.Size = New System.Drawing.Size(98, 56)
        Me.BtnReportarCaja.TabIndex = 28
        Me.BtnReportarCaja.Text = "Reportar Caja"
        Me.BtnReportarCaja.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnReportarCaja.UseVisualStyleBackColor = True
        '
        'Re_Frm_Informe_Recaudacion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1027, 558)
        Me.Controls.Add(Me.BtnReportarCaja)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LblDiferencia)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtDiferencia)
        Me.Controls.Add(Me.TxtTotalReportado)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtTotalNoSuma)
        Me.Controls.Add(Me.TxtTotalEfectivo)
        Me.Controls.Add(Me.TxtTotalDocumentos)
        Me.Controls.Add(Me.TxtTotal)
        Me.Controls.Add(Me.CmdEjecutar)
        Me.Controls.Add(Me.lblCajaCerrada)
        Me.Controls.Add(Me.TxtcajaCerrada)
        Me.Controls.Add(Me.chkyaContabilidada)
        Me.Controls.Add(Me.DttFecha)
        Me.Controls.Add(Me.Grid1)
        Me.Name = "Re_Frm_Informe_Recaudacion"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.CmdImprimir01, 0)
        Me.Controls.SetChildIndex(Me.LblNroRegistros, 0)
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.TxtSeEjecutaV1, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.DttFecha, 0)
        Me.Controls.SetChildIndex(Me.chkyaContabilidada, 0)
        Me.Controls.SetChildIndex(Me.TxtcajaCerrada, 0)
        Me.Controls.SetChildIndex(Me.lblCajaCerrada, 0)
        Me.Controls.SetChildIndex(Me.CmdEjecutar, 0)
        Me.Controls.SetChildIndex(Me.TxtTotal, 0)
        Me.Controls.SetChildIndex(Me.TxtTotalDocumentos, 0)
        Me.Controls.SetChildIndex(Me.TxtTotalEfectivo, 0)
        Me.Controls.SetChildIndex(Me.TxtTotalNoSuma, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.TxtTotalReportado, 0)
        Me.Controls.SetChildIndex(Me.TxtDiferencia, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.LblDiferencia, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.Controls.SetChildIndex(Me.BtnReportarCaja, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents DttFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkyaContabilidada As System.Windows.Forms.CheckBox
    Friend WithEvents TxtcajaCerrada As System.Windows.Forms.TextBox
    Friend WithEvents lblCajaCerrada As System.Windows.Forms.Label
    Friend WithEvents CmdEjecutar As System.Windows.Forms.Button
    Friend WithEvents TxtTotal As System.Windows.Forms.TextBox
    Friend WithEvents TxtTotalDocumentos As System.Windows.Forms.TextBox
    Friend WithEvents TxtTotalEfectivo As System.Windows.Forms.TextBox
    Friend WithEvents TxtTotalNoSuma As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalReportado As System.Windows.Forms.TextBox
    Friend WithEvents TxtDiferencia As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblDiferencia As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents RdbDigitadas As System.Windows.Forms.RadioButton
    Friend WithEvents RdbAnuladas As System.Windows.Forms.RadioButton
    Friend WithEvents RdbAprobadas As System.Windows.Forms.RadioButton
    Friend WithEvents BtnReportarCaja As System.Windows.Forms.Button

End Class
