<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pr_Frm_Buscar_Movimiento_Presupuestario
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
        Me.TxtEstado = New System.Windows.Forms.TextBox()
        Me.TxtCedulaBeneficiario = New System.Windows.Forms.TextBox()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtDescripcion = New System.Windows.Forms.TextBox()
        Me.DtmFin = New System.Windows.Forms.DateTimePicker()
        Me.DtmIni = New System.Windows.Forms.DateTimePicker()
        Me.CmbEstado = New System.Windows.Forms.ComboBox()
        Me.TxtComprobante = New System.Windows.Forms.TextBox()
        Me.TxtAcuTip = New System.Windows.Forms.TextBox()
        Me.TxtSig_Tip = New System.Windows.Forms.TextBox()
        Me.ChkBuscaCE = New System.Windows.Forms.CheckBox()
        Me.ChkSeleccionAnulados = New System.Windows.Forms.CheckBox()
        Me.ChkVariasCE = New System.Windows.Forms.CheckBox()
        Me.TxtAcuTipBusca = New System.Windows.Forms.TextBox()
        Me.ChkDesagrupar = New System.Windows.Forms.CheckBox()
        Me.CntBuscaPor.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(933, 468)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(983, 23)
        Me.LblTitulo.Text = "BUSCAR MOVIMIENTO PRESUPUESTARIO"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Location = New System.Drawing.Point(12, 483)
        Me.CntBuscaPor.Size = New System.Drawing.Size(37, 44)
        Me.CntBuscaPor.Visible = False
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(856, 468)
        '
        'TxtEstado
        '
        Me.TxtEstado.Location = New System.Drawing.Point(545, 503)
        Me.TxtEstado.Name = "TxtEstado"
        Me.TxtEstado.Size = New System.Drawing.Size(100, 20)
        Me.TxtEstado.TabIndex = 52
        Me.TxtEstado.Visible = False
        '
        'TxtCedulaBeneficiario
        '
        Me.TxtCedulaBeneficiario.Location = New System.Drawing.Point(543, 476)
        Me.TxtCedulaBeneficiario.Name = "TxtCedulaBeneficiario"
        Me.TxtCedulaBeneficiario.Size = New System.Drawing.Size(100, 20)
        Me.TxtCedulaBeneficiario.TabIndex = 51
        Me.TxtCedulaBeneficiario.Visible = False
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.Location = New System.Drawing.Point(10, 145)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid1.Size = New System.Drawing.Size(994, 303)
        Me.Grid1.TabIndex = 50
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(333, 122)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(78, 13)
        Me.Label7.TabIndex = 48
        Me.Label7.Text = "Descripción:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(516, 98)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 13)
        Me.Label6.TabIndex = 47
        Me.Label6.Text = "Hasta:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(364, 100)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 13)
        Me.Label5.TabIndex = 46
        Me.Label5.Text = "Desde:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(361, 75)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 13)
        Me.Label4.TabIndex = 45
        Me.Label4.Text = "Estado:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(326, 51)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 13)
        Me.Label3.TabIndex = 44
        Me.Label3.Text = "Comprobante:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(504, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 43
        Me.Label2.Text = "Código:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(375, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(36, 13)
        Me.Label1.TabIndex = 42
        Me.Label1.Text = "Tipo:"
        '
        'TxtDescripcion
        '
        Me.TxtDescripcion.Location = New System.Drawing.Point(414, 119)
        Me.TxtDescripcion.Name = "TxtDescripcion"
        Me.TxtDescripcion.Size = New System.Drawing.Size(244, 20)
        Me.TxtDescripcion.TabIndex = 39
        '
        'DtmFin
        '
        Me.DtmFin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DtmFin.CustomFormat = "yyyy-MM-dd"
        Me.DtmFin.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtmFin.Location = New System.Drawing.Point(564, 95)
        Me.DtmFin.Name = "DtmFin"
        Me.DtmFin.Size = New System.Drawing.Size(94, 20)
        Me.DtmFin.TabIndex = 38
        '
        'DtmIni
        '
        Me.DtmIni.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DtmIni.CustomFormat = "yyyy-MM-dd"
        Me.DtmIni.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtmIni.Location = New System.Drawing.Point(414, 96)
        Me.DtmIni.Name = "DtmIni"
        Me.DtmIni.Size = New System.Drawing.Size(94, 20)
        Me.DtmIni.TabIndex = 37
        '
        'CmbEstado
        '
        Me.CmbEstado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmbEstado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbEstado.FormattingEnabled = True
        Me.CmbEstado.Location = New System.Drawing.Point(414, 72)
        Me.CmbEstado.Name = "CmbEstado"
        Me.CmbEstado.Size = New System.Drawing.Size(244, 21)
        Me.CmbEstado.TabIndex = 36
        '
        'TxtComprobante
        '
        Me.TxtComprobante.Location = New System.Drawing.Point(415, 49)
        Me.TxtComprobante.Name = "TxtComprobante"
        Me.TxtComprobante.Size = New System.Drawing.Size(243, 20)
        Me.TxtComprobante.TabIndex = 35
        '
        'TxtAcuTip
        '
        Me.TxtAcuTip.Location = New System.Drawing.Point(558, 27)
        Me.TxtAcuTip.Name = "TxtAcuTip"
        Me.TxtAcuTip.Size = New System.Drawing.Size(100, 20)
        Me.TxtAcuTip.TabIndex = 34
        '
        'TxtSig_Tip
        '
        Me.TxtSig_Tip.Location = New System.Drawing.Point(414, 26)
        Me.TxtSig_Tip.Name = "TxtSig_Tip"
        Me.TxtSig_Tip.ReadOnly = True
        Me.TxtSig_Tip.Size = New System.Drawing.Size(42, 20)
        Me.TxtSig_Tip.TabIndex = 55
        '
        'ChkBuscaCE
        '
        Me.ChkBuscaCE.AutoSize = True
        Me.ChkBuscaCE.Location = New System.Drawing.Point(32, 47)
        Me.ChkBuscaCE.Name = "ChkBuscaCE"
        Me.ChkBuscaCE.Size = New System.Drawing.Size(81, 17)
        Me.ChkBuscaCE.TabIndex = 56
        Me.ChkBuscaCE.Text = "CheckBox1"
        Me.ChkBuscaCE.UseVisualStyleBackColor = True
        Me.ChkBuscaCE.Visible = False
        '
        'ChkSeleccionAnulados
        '
        Me.ChkSeleccionAnulados.AutoSize = True
        Me.ChkSeleccionAnulados.Location = New System.Drawing.Point(32, 74)
        Me.ChkSeleccionAnulados.Name = "ChkSeleccionAnulados"
        Me.ChkSeleccionAnulados.Size = New System.Drawing.Size(81, 17)
        Me.ChkSeleccionAnulados.TabIndex = 57
        Me.ChkSeleccionAnulados.Text = "CheckBox1"
        Me.ChkSeleccionAnulados.UseVisualStyleBackColor = True
        Me.ChkSeleccionAnulados.Visible = False
        '
        'ChkVariasCE
        '
        Me.ChkVariasCE.AutoSize = True
        Me.ChkVariasCE.Location = New System.Drawing.Point(32, 95)
        Me.ChkVariasCE.Name = "ChkVariasCE"
        Me.ChkVariasCE.Size = New System.Drawing.Size(81, 17)
        Me.ChkVariasCE.TabIndex = 58
        Me.ChkVariasCE.Text = "CheckBox1"
        Me.ChkVariasCE.UseVisualStyleBackColor = True
        Me.ChkVariasCE.Visible = False
        '
        'TxtAcuTipBusca
        '
        Me.TxtAcuTipBusca.Location = New System.Drawing.Point(38, 115)
        Me.TxtAcuTipBusca.Name = "TxtAcuTipBusca"
        Me.TxtAcuTipBusca.Size = New System.Drawing.Size(51, 20)
        Me.TxtAcuTipBusca.TabIndex = 59
        Me.TxtAcuTipBusca.Text = "0"
        Me.TxtAcuTipBusca.Visible = False
        '
        'ChkDesagrupar
        '
        Me.ChkDesagrupar.AutoSize = True
        Me.ChkDesagrupar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkDesagrupar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkDesagrupar.Location = New System.Drawing.Point(10, 454)
        Me.ChkDesagrupar.Name = "ChkDesagrupar"
        Me.ChkDesagrupar.Size = New System.Drawing.Size(244, 17)
        Me.ChkDesagrupar.TabIndex = 60
        Me.ChkDesagrupar.Text = "Desagrupar Partidas en el Compromiso"
        Me.ChkDesagrupar.UseVisualStyleBackColor = True
        Me.ChkDesagrupar.Visible = False
        '
        'Pr_Frm_Buscar_Movimiento_Presupuestario
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1016, 533)
        Me.Controls.Add(Me.ChkDesagrupar)
        Me.Controls.Add(Me.TxtAcuTipBusca)
        Me.Controls.Add(Me.ChkVariasCE)
        Me.Controls.Add(Me.ChkSeleccionAnulados)
        Me.Controls.Add(Me.ChkBuscaCE)
        Me.Controls.Add(Me.TxtSig_Tip)
        Me.Controls.Add(Me.TxtEstado)
        Me.Controls.Add(Me.TxtCedulaBeneficiario)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtDescripcion)
        Me.Controls.Add(Me.DtmFin)
        Me.Controls.Add(Me.DtmIni)
        Me.Controls.Add(Me.CmbEstado)
        Me.Controls.Add(Me.TxtComprobante)
        Me.Controls.Add(Me.TxtAcuTip)
        Me.Name = "Pr_Frm_Buscar_Movimiento_Presupuestario"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.LblNroRegistros, 0)
        Me.Controls.SetChildIndex(Me.CmdImprimir01, 0)
        Me.Controls.SetChildIndex(Me.TxtSeEjecutaV1, 0)
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.TxtAcuTip, 0)
        Me.Controls.SetChildIndex(Me.TxtComprobante, 0)
        Me.Controls.SetChildIndex(Me.CmbEstado, 0)
        Me.Controls.SetChildIndex(Me.DtmIni, 0)
        Me.Controls.SetChildIndex(Me.DtmFin, 0)
        Me.Controls.SetChildIndex(Me.TxtDescripcion, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Controls.SetChildIndex(Me.Label6, 0)
        Me.Controls.SetChildIndex(Me.Label7, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.TxtCedulaBeneficiario, 0)
        Me.Controls.SetChildIndex(Me.TxtEstado, 0)
        Me.Controls.SetChildIndex(Me.TxtSig_Tip, 0)
        Me.Controls.SetChildIndex(Me.ChkBuscaCE, 0)
        Me.Controls.SetChildIndex(Me.ChkSeleccionAnulados, 0)
        Me.Controls.SetChildIndex(Me.ChkVariasCE, 0)
        Me.Controls.SetChildIndex(Me.TxtAcuTipBusca, 0)
        Me.Controls.SetChildIndex(Me.ChkDesagrupar, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtEstado As TextBox
    Friend WithEvents TxtCedulaBeneficiario As TextBox
    Friend WithEvents Grid1 As DataGridView
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents TxtDescripcion As TextBox
    Friend WithEvents DtmFin As DateTimePicker
    Friend WithEvents DtmIni As DateTimePicker
    Friend WithEvents CmbEstado As ComboBox
    Friend WithEvents TxtComprobante As TextBox
    Friend WithEvents TxtAcuTip As TextBox
    Friend WithEvents TxtSig_Tip As TextBox
    Friend WithEvents ChkBuscaCE As CheckBox
    Friend WithEvents ChkSeleccionAnulados As CheckBox
    Friend WithEvents ChkVariasCE As CheckBox
    Friend WithEvents TxtAcuTipBusca As TextBox
    Friend WithEvents ChkDesagrupar As CheckBox
End Class
