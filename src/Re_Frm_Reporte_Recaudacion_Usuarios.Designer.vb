<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Re_Frm_Reporte_Recaudacion_Usuarios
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
        Me.Cmbusuarios = New System.Windows.Forms.ComboBox()
        Me.ChkVerUsuarios = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DttHasta = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CmdEjecutar = New System.Windows.Forms.Button()
        Me.DttDesde = New System.Windows.Forms.DateTimePicker()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtTotal = New System.Windows.Forms.TextBox()
        Me.BtnImprimirRIDE = New System.Windows.Forms.Button()
        Me.CntBuscaPor.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(942, 460)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(1024, 23)
        Me.LblTitulo.Text = "REPORTE DE RECAUDACIÓN POR USUARIO"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Location = New System.Drawing.Point(12, 489)
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Image = My.Resources.Resources.btn_imprimir
        Me.CmdAceptar.Location = New System.Drawing.Point(868, 459)
        Me.CmdAceptar.Text = "Imprimir"
        '
        'LblNroRegistros
        '
        Me.LblNroRegistros.Location = New System.Drawing.Point(17, 473)
        '
        'Cmbusuarios
        '
        Me.Cmbusuarios.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cmbusuarios.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmbusuarios.Enabled = False
        Me.Cmbusuarios.FormattingEnabled = True
        Me.Cmbusuarios.Location = New System.Drawing.Point(435, 35)
        Me.Cmbusuarios.Name = "Cmbusuarios"
        Me.Cmbusuarios.Size = New System.Drawing.Size(460, 21)
        Me.Cmbusuarios.TabIndex = 48
        '
        'ChkVerUsuarios
        '
        Me.ChkVerUsuarios.AutoSize = True
        Me.ChkVerUsuarios.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkVerUsuarios.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkVerUsuarios.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkVerUsuarios.Location = New System.Drawing.Point(306, 38)
        Me.ChkVerUsuarios.Name = "ChkVerUsuarios"
        Me.ChkVerUsuarios.Size = New System.Drawing.Size(123, 17)
        Me.ChkVerUsuarios.TabIndex = 47
        Me.ChkVerUsuarios.Text = "Filtar por Usuario"
        Me.ChkVerUsuarios.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(160, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 13)
        Me.Label2.TabIndex = 46
        Me.Label2.Text = "HASTA:"
        '
        'DttHasta
        '
        Me.DttHasta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DttHasta.CustomFormat = "yyyy-MM-dd"
        Me.DttHasta.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DttHasta.Location = New System.Drawing.Point(216, 35)
        Me.DttHasta.Name = "DttHasta"
        Me.DttHasta.Size = New System.Drawing.Size(79, 20)
        Me.DttHasta.TabIndex = 45
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(18, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 13)
        Me.Label3.TabIndex = 44
        Me.Label3.Text = "DESDE:"
        '
        'CmdEjecutar
        '
        Me.CmdEjecutar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdEjecutar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdEjecutar.Image = My.Resources.Resources.CmdEjecutar
        Me.CmdEjecutar.Location = New System.Drawing.Point(936, 7)
        Me.CmdEjecutar.Name = "CmdEjecutar"
        Me.CmdEjecutar.Size = New System.Drawing.Size(75, 51)
        Me.CmdEjecutar.TabIndex = 43
        Me.CmdEjecutar.Text = "Ejecutar"
        Me.CmdEjecutar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdEjecutar.UseVisualStyleBackColor = True
        '
        'DttDesde
        '
        Me.DttDesde.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DttDesde.CustomFormat = "yyyy-MM-dd"
        Me.DttDesde.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DttDesde.Location = New System.Drawing.Point(74, 36)
        Me.DttDesde.Name = "DttDesde"
        Me.DttDesde.Size = New System.Drawing.Size(79, 20)
        Me.DttDesde.TabIndex = 42
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(12, 60)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.Size = New System.Drawing.Size(1001, 367)
        Me.Grid1.TabIndex = 41
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(828, 436)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 50
        Me.Label1.Text = "TOTALES:"
        '
        'TxtTotal
        '
        Me.TxtTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotal.Location = New System.Drawing.Point(898, 433)
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.ReadOnly = True
        Me.TxtTotal.Size = New System.Drawing.Size(100, 20)
        Me.TxtTotal.TabIndex = 49
        Me.TxtTotal.Text = "0.00"
        Me.TxtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BtnImprimirRIDE
        '
        Me.BtnImprimirRIDE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnImprimirRIDE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnImprimirRIDE.Image = My.Resources.Resources.btn_imprimir
        Me.BtnImprimirRIDE.Location = New System.Drawing.Point(794, 460)
        Me.BtnImprimirRIDE.Name = "BtnImprimirRIDE"
        Me.BtnImprimirRIDE.Size = New System.Drawing.Size(68, 57)
        Me.BtnImprimirRIDE.TabIndex = 51
        Me.BtnImprimirRIDE.Text = "RIDE"
        Me.BtnImprimirRIDE.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnImprimirRIDE.UseVisualStyleBackColor = True
        '
        'Re_Frm_Reporte_Recaudacion_Usuarios
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1024, 528)
        Me.Controls.Add(Me.BtnImprimirRIDE)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtTotal)
        Me.Controls.Add(Me.Cmbusuarios)
        Me.Controls.Add(Me.ChkVerUsuarios)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DttHasta)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.CmdEjecutar)
        Me.Controls.Add(Me.DttDesde)
        Me.Controls.Add(Me.Grid1)
        Me.Name = "Re_Frm_Reporte_Recaudacion_Usuarios"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.CmdImprimir01, 0)
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.LblNroRegistros, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.DttDesde, 0)
        Me.Controls.SetChildIndex(Me.CmdEjecutar, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.DttHasta, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.ChkVerUsuarios, 0)
        Me.Controls.SetChildIndex(Me.Cmbusuarios, 0)
        Me.Controls.SetChildIndex(Me.TxtTotal, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.BtnImprimirRIDE, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Cmbusuarios As System.Windows.Forms.ComboBox
    Friend WithEvents ChkVerUsuarios As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DttHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CmdEjecutar As System.Windows.Forms.Button
    Friend WithEvents DttDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtTotal As System.Windows.Forms.TextBox
    Friend WithEvents BtnImprimirRIDE As System.Windows.Forms.Button
End Class
