<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Te_Frm_Confirmaciones_de_Pago_Enviar_Mail
    Inherits PrilaTor.FrmClaseDialogo

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TxtPara = New System.Windows.Forms.TextBox
        Me.TxtCC = New System.Windows.Forms.TextBox
        Me.TxtAsunto = New System.Windows.Forms.TextBox
        Me.TxtMensaje = New System.Windows.Forms.TextBox
        Me.DttFecha = New System.Windows.Forms.DateTimePicker
        Me.BtnBuscarEmpleado01 = New System.Windows.Forms.Button
        Me.BtnBuscarEmpleado02 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Grid1 = New System.Windows.Forms.DataGridView
        Me.filename = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.pathfilename = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TxtAcuTipSPI = New System.Windows.Forms.TextBox
        Me.TxtSecMovSPI = New System.Windows.Forms.TextBox
        Me.TxtNroRegis = New System.Windows.Forms.TextBox
        Me.TxtCedRucCC = New System.Windows.Forms.TextBox
        Me.TxtCedRucPara = New System.Windows.Forms.TextBox
        Me.TxtCedRucDe = New System.Windows.Forms.TextBox
        Me.TxtCorreoDe = New System.Windows.Forms.TextBox
        Me.BtnAdjuntos = New System.Windows.Forms.Button
        Me.CntBuscaPor.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(690, 442)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(841, 23)
        Me.LblTitulo.Text = "ENVIAR CONFIRMACIÓN DE PAGO"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Location = New System.Drawing.Point(5, 274)
        Me.CntBuscaPor.Size = New System.Drawing.Size(61, 44)
        Me.CntBuscaPor.Visible = False
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(616, 441)
        Me.CmdAceptar.Text = "Enviar"
        '
        'TxtPara
        '
        Me.TxtPara.Location = New System.Drawing.Point(127, 32)
        Me.TxtPara.Name = "TxtPara"
        Me.TxtPara.ReadOnly = True
        Me.TxtPara.Size = New System.Drawing.Size(634, 20)
        Me.TxtPara.TabIndex = 9
        '
        'TxtCC
        '
        Me.TxtCC.Location = New System.Drawing.Point(127, 58)
        Me.TxtCC.Multiline = True
        Me.TxtCC.Name = "TxtCC"
        Me.TxtCC.ReadOnly = True
        Me.TxtCC.Size = New System.Drawing.Size(634, 57)
        Me.TxtCC.TabIndex = 10
        '
        'TxtAsunto
        '
        Me.TxtAsunto.Location = New System.Drawing.Point(127, 117)
        Me.TxtAsunto.Name = "TxtAsunto"
        Me.TxtAsunto.Size = New System.Drawing.Size(634, 20)
        Me.TxtAsunto.TabIndex = 11
        '
        'TxtMensaje
        '
        Me.TxtMensaje.Location = New System.Drawing.Point(127, 166)
        Me.TxtMensaje.Multiline = True
        Me.TxtMensaje.Name = "TxtMensaje"
        Me.TxtMensaje.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtMensaje.Size = New System.Drawing.Size(634, 152)
        Me.TxtMensaje.TabIndex = 12
        '
        'DttFecha
        '
        Me.DttFecha.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DttFecha.CustomFormat = "yyyy-MM-dd"
        Me.DttFecha.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DttFecha.Location = New System.Drawing.Point(127, 140)
        Me.DttFecha.Name = "DttFecha"
        Me.DttFecha.Size = New System.Drawing.Size(96, 20)
        Me.DttFecha.TabIndex = 13
        '
        'BtnBuscarEmpleado01
        '
        Me.BtnBuscarEmpleado01.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnBuscarEmpleado01.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBuscarEmpleado01.Image = My.Resources.Resources.Btn_Buscar16
        Me.BtnBuscarEmpleado01.Location = New System.Drawing.Point(769, 30)
        Me.BtnBuscarEmpleado01.Name = "BtnBuscarEmpleado01"
        Me.BtnBuscarEmpleado01.Size = New System.Drawing.Size(27, 23)
        Me.BtnBuscarEmpleado01.TabIndex = 14
        Me.BtnBuscarEmpleado01.UseVisualStyleBackColor = True
        '
        'BtnBuscarEmpleado02
        '
        Me.BtnBuscarEmpleado02.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnBuscarEmpleado02.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBuscarEmpleado02.Image = My.Resources.Resources.Btn_Buscar16
        Me.BtnBuscarEmpleado02.Location = New System.Drawing.Point(769, 59)
        Me.BtnBuscarEmpleado02.Name = "BtnBuscarEmpleado02"
        Me.BtnBuscarEmpleado02.Size = New System.Drawing.Size(27, 23)
        Me.BtnBuscarEmpleado02.TabIndex = 15
        Me.BtnBuscarEmpleado02.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(79, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "PARA:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(88, 61)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "C.C.:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(61, 120)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 13)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "ASUNTO:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(13, 144)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(111, 13)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "FECHA INFORMA:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(56, 169)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 13)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "MENSAJE:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(47, 323)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(77, 13)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "ADJUNTOS:"
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.filename, Me.pathfilename})
        Me.Grid1.Location = New System.Drawing.Point(130, 323)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.Size = New System.Drawing.Size(631, 104)
        Me.Grid1.TabIndex = 22
        '
        'filename
        '
        Me.filename.HeaderText = "ARCHIVO"
        Me.filename.Name = "filename"
        Me.filename.ReadOnly = True
        Me.filename.Width = 500
        '
        'pathfilename
        '
        Me.pathfilename.HeaderText = "PATH"
        Me.pathfilename.Name = "pathfilename"
        Me.pathfilename.ReadOnly = True
        Me.pathfilename.Width = 200
        '
        'TxtAcuTipSPI
        '
        Me.TxtAcuTipSPI.Location = New System.Drawing.Point(22, 407)
        Me.TxtAcuTipSPI.Name = "TxtAcuTipSPI"
        Me.TxtAcuTipSPI.Size = New System.Drawing.Size(60, 20)
        Me.TxtAcuTipSPI.TabIndex = 23
        Me.TxtAcuTipSPI.Visible = False
        '
        'TxtSecMovSPI
        '
        Me.TxtSecMovSPI.Location = New System.Drawing.Point(22, 433)
        Me.TxtSecMovSPI.Name = "TxtSecMovSPI"
        Me.TxtSecMovSPI.Size = New System.Drawing.Size(60, 20)
        Me.TxtSecMovSPI.TabIndex = 24
        Me.TxtSecMovSPI.Visible = False
        '
        'TxtNroRegis
        '
        Me.TxtNroRegis.Location = New System.Drawing.Point(22, 459)
        Me.TxtNroRegis.Name = "TxtNroRegis"
        Me.TxtNroRegis.Size = New System.Drawing.Size(60, 20)
        Me.TxtNroRegis.TabIndex = 25
        Me.TxtNroRegis.Visible = False
        '
        'TxtCedRucCC
        '
        Me.TxtCedRucCC.Location = New System.Drawing.Point(5, 57)
        Me.TxtCedRucCC.Multiline = True
        Me.TxtCedRucCC.Name = "TxtCedRucCC"
        Me.TxtCedRucCC.Size = New System.Drawing.Size(66, 58)
        Me.TxtCedRucCC.TabIndex = 26
        Me.TxtCedRucCC.Visible = False
        '
        'TxtCedRucPara
        '
        Me.TxtCedRucPara.Location = New System.Drawing.Point(5, 32)
        Me.TxtCedRucPara.Multiline = True
        Me.TxtCedRucPara.Name = "TxtCedRucPara"
        Me.TxtCedRucPara.Size = New System.Drawing.Size(66, 19)
        Me.TxtCedRucPara.TabIndex = 27
        Me.TxtCedRucPara.Visible = False
        '
        'TxtCedRucDe
        '
        Me.TxtCedRucDe.Location = New System.Drawing.Point(5, 220)
        Me.TxtCedRucDe.Multiline = True
        Me.TxtCedRucDe.Name = "TxtCedRucDe"
        Me.TxtCedRucDe.Size = New System.Drawing.Size(61, 19)
        Me.TxtCedRucDe.TabIndex = 28
        Me.TxtCedRucDe.Visible = False
        '
        'TxtCorreoDe
        '
        Me.TxtCorreoDe.Location = New System.Drawing.Point(5, 245)
        Me.TxtCorreoDe.Multiline = True
        Me.TxtCorreoDe.Name = "TxtCorreoDe"
        Me.TxtCorreoDe.Size = New System.Drawing.Size(61, 19)
        Me.TxtCorreoDe.TabIndex = 29
        Me.TxtCorreoDe.Visible = False
        '
        'BtnAdjuntos
        '
        Me.BtnAdjuntos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAdjuntos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAdjuntos.Image = My.Resources.Resources.mail_attachment
        Me.BtnAdjuntos.Location = New System.Drawing.Point(767, 322)
        Me.BtnAdjuntos.Name = "BtnAdjuntos"
        Me.BtnAdjuntos.Size = New System.Drawing.Size(29, 29)
        Me.BtnAdjuntos.TabIndex = 30
        Me.BtnAdjuntos.UseVisualStyleBackColor = True
        '
        'Te_Frm_Confirmaciones_de_Pago_Enviar_Mail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(842, 505)
        Me.Controls.Add(Me.BtnAdjuntos)
        Me.Controls.Add(Me.TxtCorreoDe)
        Me.Controls.Add(Me.TxtCedRucDe)
        Me.Controls.Add(Me.TxtCedRucPara)
        Me.Controls.Add(Me.TxtCedRucCC)
        Me.Controls.Add(Me.TxtNroRegis)
        Me.Controls.Add(Me.TxtSecMovSPI)
        Me.Controls.Add(Me.TxtAcuTipSPI)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BtnBuscarEmpleado02)
        Me.Controls.Add(Me.BtnBuscarEmpleado01)
        Me.Controls.Add(Me.DttFecha)
        Me.Controls.Add(Me.TxtMensaje)
        Me.Controls.Add(Me.TxtAsunto)
        Me.Controls.Add(Me.TxtCC)
        Me.Controls.Add(Me.TxtPara)
        Me.Name = "Te_Frm_Confirmaciones_de_Pago_Enviar_Mail"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.TxtPara, 0)
        Me.Controls.SetChildIndex(Me.TxtCC, 0)
        Me.Controls.SetChildIndex(Me.TxtAsunto, 0)
        Me.Controls.SetChildIndex(Me.TxtMensaje, 0)
        Me.Controls.SetChildIndex(Me.DttFecha, 0)
        Me.Controls.SetChildIndex(Me.BtnBuscarEmpleado01, 0)
        Me.Controls.SetChildIndex(Me.BtnBuscarEmpleado02, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Controls.SetChildIndex(Me.Label6, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.TxtAcuTipSPI, 0)
        Me.Controls.SetChildIndex(Me.TxtSecMovSPI, 0)
        Me.Controls.SetChildIndex(Me.TxtNroRegis, 0)
        Me.Controls.SetChildIndex(Me.TxtCedRucCC, 0)
        Me.Controls.SetChildIndex(Me.TxtCedRucPara, 0)
        Me.Controls.SetChildIndex(Me.TxtCedRucDe, 0)
        Me.Controls.SetChildIndex(Me.TxtCorreoDe, 0)
        Me.Controls.SetChildIndex(Me.BtnAdjuntos, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtPara As System.Windows.Forms.TextBox
    Friend WithEvents TxtCC As System.Windows.Forms.TextBox
    Friend WithEvents TxtAsunto As System.Windows.Forms.TextBox
    Friend WithEvents TxtMensaje As System.Windows.Forms.TextBox
    Friend WithEvents DttFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents BtnBuscarEmpleado01 As System.Windows.Forms.Button
    Friend WithEvents BtnBuscarEmpleado02 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents TxtAcuTipSPI As System.Windows.Forms.TextBox
    Friend WithEvents TxtSecMovSPI As System.Windows.Forms.TextBox
    Friend WithEvents TxtNroRegis As System.Windows.Forms.TextBox
    Friend WithEvents TxtCedRucCC As System.Windows.Forms.TextBox
    Friend WithEvents TxtCedRucPara As System.Windows.Forms.TextBox
    Friend WithEvents TxtCedRucDe As System.Windows.Forms.TextBox
    Friend WithEvents TxtCorreoDe As System.Windows.Forms.TextBox
    Friend WithEvents BtnAdjuntos As System.Windows.Forms.Button
    Friend WithEvents filename As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pathfilename As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
