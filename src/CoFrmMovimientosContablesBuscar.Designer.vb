<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CoFrmMovimientosContablesBuscar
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
        Me.TxtSigTip = New System.Windows.Forms.TextBox()
        Me.TxtAcuTip = New System.Windows.Forms.TextBox()
        Me.TxtComprobante = New System.Windows.Forms.TextBox()
        Me.CmbEstado = New System.Windows.Forms.ComboBox()
        Me.DtmIni = New System.Windows.Forms.DateTimePicker()
        Me.DtmFin = New System.Windows.Forms.DateTimePicker()
        Me.TxtDescripcion = New System.Windows.Forms.TextBox()
        Me.TxtNroProceso = New System.Windows.Forms.TextBox()
        Me.CmbSigTip = New System.Windows.Forms.ComboBox()
        Me.ChkHabilitaTipo = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ChkAniosAnteriores = New System.Windows.Forms.CheckBox()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.TxtCedulaBeneficiario = New System.Windows.Forms.TextBox()
        Me.LblRuta = New System.Windows.Forms.Label()
        Me.TxtEstado = New System.Windows.Forms.TextBox()
        Me.ChkVerTodos = New System.Windows.Forms.CheckBox()
        Me.TxtAnioAnterior = New System.Windows.Forms.TextBox()
        Me.ChkBuscaMCRecaudacion = New System.Windows.Forms.CheckBox()
        Me.CntBuscaPor.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(914, 480)
        '
        'LblTitulo
        '
        Me.LblTitulo.Text = "BUSCAR MOVIMIENTO CONTABLE"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Location = New System.Drawing.Point(12, 475)
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(810, 480)
        '
        'ChkLimite50
        '
        Me.ChkLimite50.Size = New System.Drawing.Size(99, 17)
        Me.ChkLimite50.Text = "500 registros"
        '
        'TxtSigTip
        '
        Me.TxtSigTip.Location = New System.Drawing.Point(12, 35)
        Me.TxtSigTip.Name = "TxtSigTip"
        Me.TxtSigTip.Size = New System.Drawing.Size(81, 20)
        Me.TxtSigTip.TabIndex = 9
        '
        'TxtAcuTip
        '
        Me.TxtAcuTip.Location = New System.Drawing.Point(527, 48)
        Me.TxtAcuTip.Name = "TxtAcuTip"
        Me.TxtAcuTip.Size = New System.Drawing.Size(100, 20)
        Me.TxtAcuTip.TabIndex = 10
        '
        'TxtComprobante
        '
        Me.TxtComprobante.Location = New System.Drawing.Point(384, 74)
        Me.TxtComprobante.Name = "TxtComprobante"
        Me.TxtComprobante.Size = New System.Drawing.Size(243, 20)
        Me.TxtComprobante.TabIndex = 11
        '
        'CmbEstado
        '
        Me.CmbEstado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmbEstado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbEstado.FormattingEnabled = True
        Me.CmbEstado.Location = New System.Drawing.Point(383, 100)
        Me.CmbEstado.Name = "CmbEstado"
        Me.CmbEstado.Size = New System.Drawing.Size(244, 21)
        Me.CmbEstado.TabIndex = 12
        '
        'DtmIni
        '
        Me.DtmIni.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DtmIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtmIni.Location = New System.Drawing.Point(383, 127)
        Me.DtmIni.Name = "DtmIni"
        Me.DtmIni.Size = New System.Drawing.Size(94, 20)
        Me.DtmIni.TabIndex = 13
        '
        'DtmFin
        '
        Me.DtmFin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DtmFin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtmFin.Location = New System.Drawing.Point(533, 126)
        Me.DtmFin.Name = "DtmFin"
        Me.DtmFin.Size = New System.Drawing.Size(94, 20)
        Me.DtmFin.TabIndex = 14
        '
        'TxtDescripcion
        '
        Me.TxtDescripcion.Location = New System.Drawing.Point(383, 179)
        Me.TxtDescripcion.Name = "TxtDescripcion"
        Me.TxtDescripcion.Size = New System.Drawing.Size(407, 20)
        Me.TxtDescripcion.TabIndex = 15
        '
        'TxtNroProceso
        '
        Me.TxtNroProceso.Location = New System.Drawing.Point(383, 153)
        Me.TxtNroProceso.Name = "TxtNroProceso"
        Me.TxtNroProceso.Size = New System.Drawing.Size(244, 20)
        Me.TxtNroProceso.TabIndex = 16
        '
        'CmbSigTip
        '
        Me.CmbSigTip.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmbSigTip.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSigTip.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbSigTip.FormattingEnabled = True
        Me.CmbSigTip.Location = New System.Drawing.Point(383, 47)
        Me.CmbSigTip.Name = "CmbSigTip"
        Me.CmbSigTip.Size = New System.Drawing.Size(54, 21)
        Me.CmbSigTip.TabIndex = 17
        '
        'ChkHabilitaTipo
        '
        Me.ChkHabilitaTipo.AutoSize = True
        Me.ChkHabilitaTipo.Location = New System.Drawing.Point(99, 35)
        Me.ChkHabilitaTipo.Name = "ChkHabilitaTipo"
        Me.ChkHabilitaTipo.Size = New System.Drawing.Size(81, 17)
        Me.ChkHabilitaTipo.TabIndex = 18
        Me.ChkHabilitaTipo.Text = "CheckBox1"
        Me.ChkHabilitaTipo.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(344, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(36, 13)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "Tipo:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(473, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "Código:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(295, 76)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 13)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Comprobante:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(330, 103)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 13)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "Estado:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(333, 131)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 13)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "Desde:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(485, 129)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 13)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "Hasta:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(302, 182)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(78, 13)
        Me.Label7.TabIndex = 25
        Me.Label7.Text = "Descripción:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(294, 156)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(85, 13)
        Me.Label8.TabIndex = 26
        Me.Label8.Text = "Nro. Proceso:"
        '
        'ChkAniosAnteriores
        '
        Me.ChkAniosAnteriores.AutoSize = True
        Me.ChkAniosAnteriores.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkAniosAnteriores.Location = New System.Drawing.Point(731, 38)
        Me.ChkAniosAnteriores.Name = "ChkAniosAnteriores"
        Me.ChkAniosAnteriores.Size = New System.Drawing.Size(177, 17)
        Me.ChkAniosAnteriores.TabIndex = 27
        Me.ChkAniosAnteriores.Text = "Ver Datos del Año Anterior"
        Me.ChkAniosAnteriores.UseVisualStyleBackColor = True
        Me.ChkAniosAnteriores.Visible = False
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.Location = New System.Drawing.Point(12, 205)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid1.Size = New System.Drawing.Size(1001, 264)
        Me.Grid1.TabIndex = 28
        '
        'TxtCedulaBeneficiario
        '
        Me.TxtCedulaBeneficiario.Location = New System.Drawing.Point(808, 99)
        Me.TxtCedulaBeneficiario.Name = "TxtCedulaBeneficiario"
        Me.TxtCedulaBeneficiario.Size = New System.Drawing.Size(100, 20)
        Me.TxtCedulaBeneficiario.TabIndex = 29
        '
        'LblRuta
        '
        Me.LblRuta.AutoSize = True
        Me.LblRuta.Location = New System.Drawing.Point(416, 475)
        Me.LblRuta.Name = "LblRuta"
        Me.LblRuta.Size = New System.Drawing.Size(39, 13)
        Me.LblRuta.TabIndex = 30
        Me.LblRuta.Text = "Label9"
        Me.LblRuta.Visible = False
        '
        'TxtEstado
        '
        Me.TxtEstado.Location = New System.Drawing.Point(810, 126)
        Me.TxtEstado.Name = "TxtEstado"
        Me.TxtEstado.Size = New System.Drawing.Size(100, 20)
        Me.TxtEstado.TabIndex = 31
        '
        'ChkVerTodos
        '
        Me.ChkVerTodos.AutoSize = True
        Me.ChkVerTodos.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkVerTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkVerTodos.Location = New System.Drawing.Point(855, 182)
        Me.ChkVerTodos.Name = "ChkVerTodos"
        Me.ChkVerTodos.Size = New System.Drawing.Size(157, 17)
        Me.ChkVerTodos.TabIndex = 32
        Me.ChkVerTodos.Text = "Ver todos los Registros"
        Me.ChkVerTodos.UseVisualStyleBackColor = True
        '
        'TxtAnioAnterior
        '
        Me.TxtAnioAnterior.Location = New System.Drawing.Point(808, 152)
        Me.TxtAnioAnterior.Name = "TxtAnioAnterior"
        Me.TxtAnioAnterior.Size = New System.Drawing.Size(100, 20)
        Me.TxtAnioAnterior.TabIndex = 33
        '
        'ChkBuscaMCRecaudacion
        '
        Me.ChkBuscaMCRecaudacion.AutoSize = True
        Me.ChkBuscaMCRecaudacion.Location = New System.Drawing.Point(632, 499)
        Me.ChkBuscaMCRecaudacion.Name = "ChkBuscaMCRecaudacion"
        Me.ChkBuscaMCRecaudacion.Size = New System.Drawing.Size(81, 17)
        Me.ChkBuscaMCRecaudacion.TabIndex = 34
        Me.ChkBuscaMCRecaudacion.Text = "CheckBox1"
        Me.ChkBuscaMCRecaudacion.UseVisualStyleBackColor = True
        '
        'CoFrmMovimientosContablesBuscar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1024, 531)
        Me.Controls.Add(Me.ChkBuscaMCRecaudacion)
        Me.Controls.Add(Me.TxtAnioAnterior)
        Me.Controls.Add(Me.ChkVerTodos)
        Me.Controls.Add(Me.TxtEstado)
        Me.Controls.Add(Me.LblRuta)
        Me.Controls.Add(Me.TxtCedulaBeneficiario)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.ChkAniosAnteriores)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ChkHabilitaTipo)
        Me.Controls.Add(Me.CmbSigTip)
        Me.Controls.Add(Me.TxtNroProceso)
        Me.Controls.Add(Me.TxtDescripcion)
        Me.Controls.Add(Me.DtmFin)
        Me.Controls.Add(Me.DtmIni)
        Me.Controls.Add(Me.CmbEstado)
        Me.Controls.Add(Me.TxtComprobante)
        Me.Controls.Add(Me.TxtAcuTip)
        Me.Controls.Add(Me.TxtSigTip)
        Me.Name = "CoFrmMovimientosContablesBuscar"
        Me.Text = "Movimientos Contables"
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.TxtSigTip, 0)
        Me.Controls.SetChildIndex(Me.TxtAcuTip, 0)
        Me.Controls.SetChildIndex(Me.TxtComprobante, 0)
        Me.Controls.SetChildIndex(Me.CmbEstado, 0)
        Me.Controls.SetChildIndex(Me.DtmIni, 0)
        Me.Controls.SetChildIndex(Me.DtmFin, 0)
        Me.Controls.SetChildIndex(Me.TxtDescripcion, 0)
        Me.Controls.SetChildIndex(Me.TxtNroProceso, 0)
        Me.Controls.SetChildIndex(Me.CmbSigTip, 0)
        Me.Controls.SetChildIndex(Me.ChkHabilitaTipo, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Controls.SetChildIndex(Me.Label6, 0)
        Me.Controls.SetChildIndex(Me.Label7, 0)
        Me.Controls.SetChildIndex(Me.Label8, 0)
        Me.Controls.SetChildIndex(Me.ChkAniosAnteriores, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.TxtCedulaBeneficiario, 0)
        Me.Controls.SetChildIndex(Me.LblRuta, 0)
        Me.Controls.SetChildIndex(Me.TxtEstado, 0)
        Me.Controls.SetChildIndex(Me.ChkVerTodos, 0)
        Me.Controls.SetChildIndex(Me.TxtAnioAnterior, 0)
        Me.Controls.SetChildIndex(Me.ChkBuscaMCRecaudacion, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TxtSigTip As TextBox
    Friend WithEvents TxtAcuTip As TextBox
    Friend WithEvents TxtComprobante As TextBox
    Friend WithEvents CmbEstado As ComboBox
    Friend WithEvents DtmIni As DateTimePicker
    Friend WithEvents DtmFin As DateTimePicker
    Friend WithEvents TxtDescripcion As TextBox
    Friend WithEvents TxtNroProceso As TextBox
    Friend WithEvents CmbSigTip As ComboBox
    Friend WithEvents ChkHabilitaTipo As CheckBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents ChkAniosAnteriores As CheckBox
    Friend WithEvents Grid1 As DataGridView
    Friend WithEvents TxtCedulaBeneficiario As TextBox
    Friend WithEvents LblRuta As Label
    Friend WithEvents TxtEstado As TextBox
    Friend WithEvents ChkVerTodos As System.Windows.Forms.CheckBox
    Friend WithEvents TxtAnioAnterior As System.Windows.Forms.TextBox
    Friend WithEvents ChkBuscaMCRecaudacion As System.Windows.Forms.CheckBox
End Class
