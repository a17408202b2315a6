<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmValidaFacturasEmitidas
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
        Me.TxtRegError = New System.Windows.Forms.TextBox()
        Me.TxtRegEncontrador = New System.Windows.Forms.TextBox()
        Me.TxtRegCargados = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LblTotalRegistros = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtAnio = New System.Windows.Forms.NumericUpDown()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.BtnBuscarTxt = New System.Windows.Forms.Button()
        Me.CmbMes = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtFiltar = New System.Windows.Forms.TextBox()
        Me.CntBuscaPor.SuspendLayout()
        CType(Me.TxtAnio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TxtSeEjecutaV1
        '
        Me.TxtSeEjecutaV1.Location = New System.Drawing.Point(929, 12)
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(964, 450)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(1056, 23)
        Me.LblTitulo.Text = "VALIDAR FACTURAS EMITIDAS - ARCHIVO TXT DEL SRI"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Size = New System.Drawing.Size(58, 31)
        Me.CntBuscaPor.Visible = False
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(842, 450)
        Me.CmdAceptar.Size = New System.Drawing.Size(116, 57)
        Me.CmdAceptar.Text = "Verificar Facturas"
        '
        'TxtRegError
        '
        Me.TxtRegError.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRegError.Location = New System.Drawing.Point(446, 486)
        Me.TxtRegError.Name = "TxtRegError"
        Me.TxtRegError.ReadOnly = True
        Me.TxtRegError.Size = New System.Drawing.Size(68, 20)
        Me.TxtRegError.TabIndex = 34
        Me.TxtRegError.Text = "0"
        Me.TxtRegError.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtRegEncontrador
        '
        Me.TxtRegEncontrador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRegEncontrador.Location = New System.Drawing.Point(446, 463)
        Me.TxtRegEncontrador.Name = "TxtRegEncontrador"
        Me.TxtRegEncontrador.ReadOnly = True
        Me.TxtRegEncontrador.Size = New System.Drawing.Size(68, 20)
        Me.TxtRegEncontrador.TabIndex = 33
        Me.TxtRegEncontrador.Text = "0"
        Me.TxtRegEncontrador.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtRegCargados
        '
        Me.TxtRegCargados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRegCargados.Location = New System.Drawing.Point(446, 440)
        Me.TxtRegCargados.Name = "TxtRegCargados"
        Me.TxtRegCargados.ReadOnly = True
        Me.TxtRegCargados.Size = New System.Drawing.Size(68, 20)
        Me.TxtRegCargados.TabIndex = 32
        Me.TxtRegCargados.Text = "0"
        Me.TxtRegCargados.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(324, 489)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 13)
        Me.Label4.TabIndex = 31
        Me.Label4.Text = "Registros con Error:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(305, 466)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(139, 13)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = "Registros Encontrados:"
        '
        'LblTotalRegistros
        '
        Me.LblTotalRegistros.AutoSize = True
        Me.LblTotalRegistros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalRegistros.Location = New System.Drawing.Point(323, 443)
        Me.LblTotalRegistros.Name = "LblTotalRegistros"
        Me.LblTotalRegistros.Size = New System.Drawing.Size(121, 13)
        Me.LblTotalRegistros.TabIndex = 29
        Me.LblTotalRegistros.Text = "Registros Cargados:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(26, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 13)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "AÑO:"
        '
        'TxtAnio
        '
        Me.TxtAnio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TxtAnio.Location = New System.Drawing.Point(69, 47)
        Me.TxtAnio.Maximum = New Decimal(New Integer() {2050, 0, 0, 0})
        Me.TxtAnio.Minimum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.TxtAnio.Name = "TxtAnio"
        Me.TxtAnio.Size = New System.Drawing.Size(64, 20)
        Me.TxtAnio.TabIndex = 27
        Me.TxtAnio.Value = New Decimal(New Integer() {2006, 0, 0, 0})
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(20, 74)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.Size = New System.Drawing.Size(1020, 360)
        Me.Grid1.TabIndex = 26
        '
        'BtnBuscarTxt
        '
        Me.BtnBuscarTxt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnBuscarTxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBuscarTxt.Location = New System.Drawing.Point(337, 45)
        Me.BtnBuscarTxt.Name = "BtnBuscarTxt"
        Me.BtnBuscarTxt.Size = New System.Drawing.Size(141, 23)
        Me.BtnBuscarTxt.TabIndex = 25
        Me.BtnBuscarTxt.Text = "Buscar Archivo Txt"
        Me.BtnBuscarTxt.UseVisualStyleBackColor = True
        '
        'CmbMes
        '
        Me.CmbMes.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmbMes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbMes.FormattingEnabled = True
        Me.CmbMes.Location = New System.Drawing.Point(179, 47)
        Me.CmbMes.Name = "CmbMes"
        Me.CmbMes.Size = New System.Drawing.Size(152, 21)
        Me.CmbMes.TabIndex = 24
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(136, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "MES:"
        '
        'TxtFiltar
        '
        Me.TxtFiltar.Location = New System.Drawing.Point(520, 440)
        Me.TxtFiltar.Name = "TxtFiltar"
        Me.TxtFiltar.Size = New System.Drawing.Size(38, 20)
        Me.TxtFiltar.TabIndex = 36
        Me.TxtFiltar.Text = "0"
        Me.TxtFiltar.Visible = False
        '
        'FrmValidaFacturasEmitidas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1058, 510)
        Me.Controls.Add(Me.TxtFiltar)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtRegError)
        Me.Controls.Add(Me.TxtRegEncontrador)
        Me.Controls.Add(Me.TxtRegCargados)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LblTotalRegistros)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtAnio)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.BtnBuscarTxt)
        Me.Controls.Add(Me.CmbMes)
        Me.Name = "FrmValidaFacturasEmitidas"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.TxtSeEjecutaV1, 0)
        Me.Controls.SetChildIndex(Me.CmbMes, 0)
        Me.Controls.SetChildIndex(Me.BtnBuscarTxt, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.TxtAnio, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.LblTotalRegistros, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.TxtRegCargados, 0)
        Me.Controls.SetChildIndex(Me.TxtRegEncontrador, 0)
        Me.Controls.SetChildIndex(Me.TxtRegError, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.TxtFiltar, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        CType(Me.TxtAnio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TxtRegError As System.Windows.Forms.TextBox
    Friend WithEvents TxtRegEncontrador As System.Windows.Forms.TextBox
    Friend WithEvents TxtRegCargados As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LblTotalRegistros As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtAnio As System.Windows.Forms.NumericUpDown
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents BtnBuscarTxt As System.Windows.Forms.Button
    Friend WithEvents CmbMes As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtFiltar As System.Windows.Forms.TextBox
End Class
