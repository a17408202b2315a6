<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Te_Frm_Confirmaciones_de_Pago_Detalle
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
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.TxtTotalDet = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtCpbte = New System.Windows.Forms.TextBox()
        Me.TxtNroSPI = New System.Windows.Forms.TextBox()
        Me.TxtFecha = New System.Windows.Forms.TextBox()
        Me.TxtValor = New System.Windows.Forms.TextBox()
        Me.TxtCuenta = New System.Windows.Forms.TextBox()
        Me.TxtDescripcion = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtAcuTip = New System.Windows.Forms.TextBox()
        Me.CntBuscaPor.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(910, 467)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(926, 23)
        Me.LblTitulo.Text = "CONFIRMACIONES DE PAGO - DETALLE"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Location = New System.Drawing.Point(12, 474)
        Me.CntBuscaPor.Size = New System.Drawing.Size(398, 47)
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Image = My.Resources.Resources.Btn_EnviarMail
        Me.CmdAceptar.Location = New System.Drawing.Point(814, 467)
        Me.CmdAceptar.Size = New System.Drawing.Size(93, 57)
        Me.CmdAceptar.Text = "Enviar Correo"
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(12, 146)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid1.Size = New System.Drawing.Size(969, 299)
        Me.Grid1.TabIndex = 10
        '
        'TxtTotalDet
        '
        Me.TxtTotalDet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalDet.Location = New System.Drawing.Point(757, 447)
        Me.TxtTotalDet.Name = "TxtTotalDet"
        Me.TxtTotalDet.ReadOnly = True
        Me.TxtTotalDet.Size = New System.Drawing.Size(111, 20)
        Me.TxtTotalDet.TabIndex = 11
        Me.TxtTotalDet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(700, 450)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "TOTAL:"
        '
        'TxtCpbte
        '
        Me.TxtCpbte.Location = New System.Drawing.Point(80, 27)
        Me.TxtCpbte.Name = "TxtCpbte"
        Me.TxtCpbte.ReadOnly = True
        Me.TxtCpbte.Size = New System.Drawing.Size(100, 20)
        Me.TxtCpbte.TabIndex = 13
        '
        'TxtNroSPI
        '
        Me.TxtNroSPI.Location = New System.Drawing.Point(80, 49)
        Me.TxtNroSPI.Name = "TxtNroSPI"
        Me.TxtNroSPI.ReadOnly = True
        Me.TxtNroSPI.Size = New System.Drawing.Size(100, 20)
        Me.TxtNroSPI.TabIndex = 14
        Me.TxtNroSPI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtFecha
        '
        Me.TxtFecha.Location = New System.Drawing.Point(80, 71)
        Me.TxtFecha.Name = "TxtFecha"
        Me.TxtFecha.ReadOnly = True
        Me.TxtFecha.Size = New System.Drawing.Size(100, 20)
        Me.TxtFecha.TabIndex = 15
        '
        'TxtValor
        '
        Me.TxtValor.Location = New System.Drawing.Point(80, 93)
        Me.TxtValor.Name = "TxtValor"
        Me.TxtValor.ReadOnly = True
        Me.TxtValor.Size = New System.Drawing.Size(100, 20)
        Me.TxtValor.TabIndex = 16
        Me.TxtValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtCuenta
        '
        Me.TxtCuenta.Location = New System.Drawing.Point(270, 27)
        Me.TxtCuenta.Multiline = True
        Me.TxtCuenta.Name = "TxtCuenta"
        Me.TxtCuenta.ReadOnly = True
        Me.TxtCuenta.Size = New System.Drawing.Size(699, 57)
        Me.TxtCuenta.TabIndex = 17
        '
        'TxtDescripcion
        '
        Me.TxtDescripcion.Location = New System.Drawing.Point(270, 86)
        Me.TxtDescripcion.Multiline = True
        Me.TxtDescripcion.Name = "TxtDescripcion"
        Me.TxtDescripcion.ReadOnly = True
        Me.TxtDescripcion.Size = New System.Drawing.Size(699, 56)
        Me.TxtDescripcion.TabIndex = 18
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(34, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Cpbte:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(32, 71)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 13)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "Fecha:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(32, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 13)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Monto:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(16, 49)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 13)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "Nro. SPI:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(216, 30)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(51, 13)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "Cuenta:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(188, 90)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(78, 13)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "Descripción:"
        '
        'TxtAcuTip
        '
        Me.TxtAcuTip.Location = New System.Drawing.Point(80, 120)
        Me.TxtAcuTip.Name = "TxtAcuTip"
        Me.TxtAcuTip.ReadOnly = True
        Me.TxtAcuTip.Size = New System.Drawing.Size(100, 20)
        Me.TxtAcuTip.TabIndex = 25
        Me.TxtAcuTip.Visible = False
        '
        'Te_Frm_Confirmaciones_de_Pago_Detalle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(993, 529)
        Me.Controls.Add(Me.TxtAcuTip)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtDescripcion)
        Me.Controls.Add(Me.TxtCuenta)
        Me.Controls.Add(Me.TxtValor)
        Me.Controls.Add(Me.TxtFecha)
        Me.Controls.Add(Me.TxtNroSPI)
        Me.Controls.Add(Me.TxtCpbte)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtTotalDet)
        Me.Controls.Add(Me.Grid1)
        Me.Name = "Te_Frm_Confirmaciones_de_Pago_Detalle"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.TxtTotalDet, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.TxtCpbte, 0)
        Me.Controls.SetChildIndex(Me.TxtNroSPI, 0)
        Me.Controls.SetChildIndex(Me.TxtFecha, 0)
        Me.Controls.SetChildIndex(Me.TxtValor, 0)
        Me.Controls.SetChildIndex(Me.TxtCuenta, 0)
        Me.Controls.SetChildIndex(Me.TxtDescripcion, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Controls.SetChildIndex(Me.Label6, 0)
        Me.Controls.SetChildIndex(Me.Label7, 0)
        Me.Controls.SetChildIndex(Me.TxtAcuTip, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Grid1 As DataGridView
    Friend WithEvents TxtTotalDet As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents TxtCpbte As TextBox
    Friend WithEvents TxtNroSPI As TextBox
    Friend WithEvents TxtFecha As TextBox
    Friend WithEvents TxtValor As TextBox
    Friend WithEvents TxtCuenta As TextBox
    Friend WithEvents TxtDescripcion As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents TxtAcuTip As TextBox
End Class
