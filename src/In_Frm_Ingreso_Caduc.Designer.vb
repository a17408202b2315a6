<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class In_Frm_Ingreso_Caduc
    Inherits PrilaTor.FrmClaseBuscar

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.txtCantTotal = New System.Windows.Forms.TextBox()
        Me.TxtIB = New System.Windows.Forms.TextBox()
        Me.txtItem = New System.Windows.Forms.TextBox()
        Me.lblItem = New System.Windows.Forms.TextBox()
        Me.ChkIngresaActualiza = New System.Windows.Forms.CheckBox()
        Me.FchElabora = New System.Windows.Forms.DateTimePicker()
        Me.TxtLoteComercial = New System.Windows.Forms.TextBox()
        Me.txtCant = New System.Windows.Forms.TextBox()
        Me.dtFecha = New System.Windows.Forms.DateTimePicker()
        Me.gridCaduc = New System.Windows.Forms.DataGridView()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.txtsig_tip = New System.Windows.Forms.TextBox()
        Me.TxtNomDepartamento = New System.Windows.Forms.TextBox()
        Me.TxtCodDepartamento = New System.Windows.Forms.TextBox()
        Me.CmdAgregar = New System.Windows.Forms.Button()
        Me.cmdQuitar = New System.Windows.Forms.Button()
        Me.lblActual = New System.Windows.Forms.Label()
        Me.CmdBuscaDepartamento = New System.Windows.Forms.Button()
        Me.txtItemGrid = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CntBuscaPor.SuspendLayout()
        CType(Me.gridCaduc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(425, 457)
        Me.CmdSalir.Visible = False
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(702, 23)
        Me.LblTitulo.Text = "INGRESO CADUCIDAD - INVENTARIOS"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Visible = False
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(586, 457)
        '
        'txtCantTotal
        '
        Me.txtCantTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCantTotal.Location = New System.Drawing.Point(146, 376)
        Me.txtCantTotal.Name = "txtCantTotal"
        Me.txtCantTotal.ReadOnly = True
        Me.txtCantTotal.Size = New System.Drawing.Size(100, 26)
        Me.txtCantTotal.TabIndex = 11
        '
        'TxtIB
        '
        Me.TxtIB.Location = New System.Drawing.Point(425, 395)
        Me.TxtIB.Name = "TxtIB"
        Me.TxtIB.Size = New System.Drawing.Size(100, 20)
        Me.TxtIB.TabIndex = 12
        Me.TxtIB.Visible = False
        '
        'txtItem
        '
        Me.txtItem.Location = New System.Drawing.Point(442, 121)
        Me.txtItem.Name = "txtItem"
        Me.txtItem.Size = New System.Drawing.Size(31, 20)
        Me.txtItem.TabIndex = 13
        Me.txtItem.Visible = False
        '
        'lblItem
        '
        Me.lblItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItem.Location = New System.Drawing.Point(5, 26)
        Me.lblItem.Name = "lblItem"
        Me.lblItem.ReadOnly = True
        Me.lblItem.Size = New System.Drawing.Size(684, 24)
        Me.lblItem.TabIndex = 14
        '
        'ChkIngresaActualiza
        '
        Me.ChkIngresaActualiza.AutoSize = True
        Me.ChkIngresaActualiza.Location = New System.Drawing.Point(576, 54)
        Me.ChkIngresaActualiza.Name = "ChkIngresaActualiza"
        Me.ChkIngresaActualiza.Size = New System.Drawing.Size(81, 17)
        Me.ChkIngresaActualiza.TabIndex = 15
        Me.ChkIngresaActualiza.Text = "CheckBox1"
        Me.ChkIngresaActualiza.UseVisualStyleBackColor = True
        Me.ChkIngresaActualiza.Visible = False
        '
        'FchElabora
        '
        Me.FchElabora.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FchElabora.CustomFormat = "yyyy-MM-dd"
        Me.FchElabora.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.FchElabora.Location = New System.Drawing.Point(148, 99)
        Me.FchElabora.Name = "FchElabora"
        Me.FchElabora.Size = New System.Drawing.Size(100, 20)
        Me.FchElabora.TabIndex = 16
        '
        'TxtLoteComercial
        '
        Me.TxtLoteComercial.Location = New System.Drawing.Point(148, 121)
        Me.TxtLoteComercial.Name = "TxtLoteComercial"
        Me.TxtLoteComercial.Size = New System.Drawing.Size(288, 20)
        Me.TxtLoteComercial.TabIndex = 17
        '
        'txtCant
        '
        Me.txtCant.Location = New System.Drawing.Point(148, 143)
        Me.txtCant.Name = "txtCant"
        Me.txtCant.Size = New System.Drawing.Size(100, 20)
        Me.txtCant.TabIndex = 18
        '
        'dtFecha
        '
        Me.dtFecha.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dtFecha.CustomFormat = "yyyy-MM-dd"
        Me.dtFecha.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtFecha.Location = New System.Drawing.Point(148, 165)
        Me.dtFecha.Name = "dtFecha"
        Me.dtFecha.Size = New System.Drawing.Size(100, 20)
        Me.dtFecha.TabIndex = 19
        '
        'gridCaduc
        '
        Me.gridCaduc.AllowUserToAddRows = False
        Me.gridCaduc.AllowUserToDeleteRows = False
        Me.gridCaduc.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridCaduc.Location = New System.Drawing.Point(44, 191)
        Me.gridCaduc.Name = "gridCaduc"
        Me.gridCaduc.ReadOnly = True
        Me.gridCaduc.Size = New System.Drawing.Size(613, 179)
        Me.gridCaduc.TabIndex = 20
        '
        'txtTotal
        '
        Me.txtTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal.Location = New System.Drawing.Point(146, 404)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Size = New System.Drawing.Size(100, 26)
        Me.txtTotal.TabIndex = 21
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(319, 395)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(100, 20)
        Me.TextBox4.TabIndex = 22
        Me.TextBox4.Visible = False
        '
        'txtsig_tip
        '
        Me.txtsig_tip.Location = New System.Drawing.Point(425, 373)
        Me.txtsig_tip.Name = "txtsig_tip"
        Me.txtsig_tip.Size = New System.Drawing.Size(100, 20)
        Me.txtsig_tip.TabIndex = 23
        Me.txtsig_tip.Text = "IB"
        Me.txtsig_tip.Visible = False
        '
        'TxtNomDepartamento
        '
        Me.TxtNomDepartamento.Location = New System.Drawing.Point(148, 77)
        Me.TxtNomDepartamento.Name = "TxtNomDepartamento"
        Me.TxtNomDepartamento.ReadOnly = True
        Me.TxtNomDepartamento.Size = New System.Drawing.Size(387, 20)
        Me.TxtNomDepartamento.TabIndex = 24
        '
        'TxtCodDepartamento
        '
        Me.TxtCodDepartamento.Location = New System.Drawing.Point(578, 77)
        Me.TxtCodDepartamento.Name = "TxtCodDepartamento"
        Me.TxtCodDepartamento.Size = New System.Drawing.Size(100, 20)
        Me.TxtCodDepartamento.TabIndex = 25
        Me.TxtCodDepartamento.Visible = False
        '
        'CmdAgregar
        '
        Me.CmdAgregar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdAgregar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAgregar.Location = New System.Drawing.Point(495, 145)
        Me.CmdAgregar.Name = "CmdAgregar"
        Me.CmdAgregar.Size = New System.Drawing.Size(75, 40)
        Me.CmdAgregar.TabIndex = 26
        Me.CmdAgregar.Text = "Agregar"
        Me.CmdAgregar.UseVisualStyleBackColor = True
        '
        'cmdQuitar
        '
        Me.cmdQuitar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdQuitar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdQuitar.Location = New System.Drawing.Point(576, 145)
        Me.cmdQuitar.Name = "cmdQuitar"
        Me.cmdQuitar.Size = New System.Drawing.Size(81, 40)
        Me.cmdQuitar.TabIndex = 27
        Me.cmdQuitar.Text = "Quitar"
        Me.cmdQuitar.UseVisualStyleBackColor = True
        Me.cmdQuitar.Visible = False
        '
        'lblActual
        '
        Me.lblActual.AutoSize = True
        Me.lblActual.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblActual.Location = New System.Drawing.Point(9, 381)
        Me.lblActual.Name = "lblActual"
        Me.lblActual.Size = New System.Drawing.Size(135, 13)
        Me.lblActual.TabIndex = 28
        Me.lblActual.Text = "TOTAL INGRESO (IB):"
        '
        'CmdBuscaDepartamento
        '
        Me.CmdBuscaDepartamento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdBuscaDepartamento.Enabled = False
        Me.CmdBuscaDepartamento.Location = New System.Drawing.Point(536, 75)
        Me.CmdBuscaDepartamento.Name = "CmdBuscaDepartamento"
        Me.CmdBuscaDepartamento.Size = New System.Drawing.Size(29, 23)
        Me.CmdBuscaDepartamento.TabIndex = 60
        Me.CmdBuscaDepartamento.Text = "+"
        Me.CmdBuscaDepartamento.UseVisualStyleBackColor = True
        '
        'txtItemGrid
        '
        Me.txtItemGrid.Location = New System.Drawing.Point(319, 421)
        Me.txtItemGrid.Name = "txtItemGrid"
        Me.txtItemGrid.Size = New System.Drawing.Size(100, 20)
        Me.txtItemGrid.TabIndex = 61
        Me.txtItemGrid.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(91, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 13)
        Me.Label1.TabIndex = 62
        Me.Label1.Text = "Bodega:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(40, 409)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(103, 13)
        Me.Label2.TabIndex = 63
        Me.Label2.Text = "TOTAL ACTUAL:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(10, 102)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(135, 13)
        Me.Label3.TabIndex = 64
        Me.Label3.Text = "Fecha de Elaboración:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(50, 124)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(95, 13)
        Me.Label4.TabIndex = 65
        Me.Label4.Text = "Lote Comercial:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(84, 147)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 13)
        Me.Label5.TabIndex = 66
        Me.Label5.Text = "Cantidad:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(17, 169)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(128, 13)
        Me.Label6.TabIndex = 67
        Me.Label6.Text = "Fecha de Caducidad:"
        '
        'In_Frm_Ingreso_Caduc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(701, 523)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtItemGrid)
        Me.Controls.Add(Me.CmdBuscaDepartamento)
        Me.Controls.Add(Me.lblActual)
        Me.Controls.Add(Me.cmdQuitar)
        Me.Controls.Add(Me.CmdAgregar)
        Me.Controls.Add(Me.TxtCodDepartamento)
        Me.Controls.Add(Me.TxtNomDepartamento)
        Me.Controls.Add(Me.txtsig_tip)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.txtTotal)
        Me.Controls.Add(Me.gridCaduc)
        Me.Controls.Add(Me.dtFecha)
        Me.Controls.Add(Me.txtCant)
        Me.Controls.Add(Me.TxtLoteComercial)
        Me.Controls.Add(Me.FchElabora)
        Me.Controls.Add(Me.lblItem)
        Me.Controls.Add(Me.ChkIngresaActualiza)
        Me.Controls.Add(Me.txtItem)
        Me.Controls.Add(Me.TxtIB)
        Me.Controls.Add(Me.txtCantTotal)
        Me.Name = "In_Frm_Ingreso_Caduc"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.txtCantTotal, 0)
        Me.Controls.SetChildIndex(Me.TxtIB, 0)
        Me.Controls.SetChildIndex(Me.txtItem, 0)
        Me.Controls.SetChildIndex(Me.ChkIngresaActualiza, 0)
        Me.Controls.SetChildIndex(Me.lblItem, 0)
        Me.Controls.SetChildIndex(Me.FchElabora, 0)
        Me.Controls.SetChildIndex(Me.TxtLoteComercial, 0)
        Me.Controls.SetChildIndex(Me.txtCant, 0)
        Me.Controls.SetChildIndex(Me.dtFecha, 0)
        Me.Controls.SetChildIndex(Me.gridCaduc, 0)
        Me.Controls.SetChildIndex(Me.txtTotal, 0)
        Me.Controls.SetChildIndex(Me.TextBox4, 0)
        Me.Controls.SetChildIndex(Me.txtsig_tip, 0)
        Me.Controls.SetChildIndex(Me.TxtNomDepartamento, 0)
        Me.Controls.SetChildIndex(Me.TxtCodDepartamento, 0)
        Me.Controls.SetChildIndex(Me.CmdAgregar, 0)
        Me.Controls.SetChildIndex(Me.cmdQuitar, 0)
        Me.Controls.SetChildIndex(Me.lblActual, 0)
        Me.Controls.SetChildIndex(Me.CmdBuscaDepartamento, 0)
        Me.Controls.SetChildIndex(Me.txtItemGrid, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Controls.SetChildIndex(Me.Label6, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        CType(Me.gridCaduc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtCantTotal As TextBox
    Friend WithEvents TxtIB As TextBox
    Friend WithEvents txtItem As TextBox
    Friend WithEvents lblItem As TextBox
    Friend WithEvents ChkIngresaActualiza As CheckBox
    Friend WithEvents FchElabora As DateTimePicker
    Friend WithEvents TxtLoteComercial As TextBox
    Friend WithEvents txtCant As TextBox
    Friend WithEvents dtFecha As DateTimePicker
    Friend WithEvents gridCaduc As DataGridView
    Friend WithEvents txtTotal As TextBox
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents txtsig_tip As TextBox
    Friend WithEvents TxtNomDepartamento As TextBox
    Friend WithEvents TxtCodDepartamento As TextBox
    Friend WithEvents CmdAgregar As Button
    Friend WithEvents cmdQuitar As Button
    Friend WithEvents lblActual As Label
    Friend WithEvents CmdBuscaDepartamento As Button
    Friend WithEvents txtItemGrid As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
End Class
