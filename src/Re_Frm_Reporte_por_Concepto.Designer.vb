<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Re_Frm_Reporte_por_Concepto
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DttHasta = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DttDesde = New System.Windows.Forms.DateTimePicker()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtTotalNoSuma = New System.Windows.Forms.TextBox()
        Me.TxtTotalEfectivo = New System.Windows.Forms.TextBox()
        Me.CmdEjecutar = New System.Windows.Forms.Button()
        Me.Cmbusuarios = New System.Windows.Forms.ComboBox()
        Me.ChkVerUsuarios = New System.Windows.Forms.CheckBox()
        Me.CntBuscaPor.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 1)
        Me.LblTitulo.Size = New System.Drawing.Size(1026, 23)
        Me.LblTitulo.Text = "REPORTE POR CONCEPTO"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Location = New System.Drawing.Point(5, 475)
        Me.CntBuscaPor.Size = New System.Drawing.Size(285, 27)
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(792, 445)
        Me.CmdAceptar.Visible = False
        '
        'LblNroRegistros
        '
        Me.LblNroRegistros.Location = New System.Drawing.Point(8, 423)
        '
        'CmdImprimir01
        '
        Me.CmdImprimir01.Location = New System.Drawing.Point(869, 445)
        Me.CmdImprimir01.Visible = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(159, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 13)
        Me.Label2.TabIndex = 43
        Me.Label2.Text = "HASTA:"
        '
        'DttHasta
        '
        Me.DttHasta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DttHasta.CustomFormat = "yyyy-MM-dd"
        Me.DttHasta.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DttHasta.Location = New System.Drawing.Point(215, 34)
        Me.DttHasta.Name = "DttHasta"
        Me.DttHasta.Size = New System.Drawing.Size(79, 20)
        Me.DttHasta.TabIndex = 42
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(17, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 13)
        Me.Label3.TabIndex = 41
        Me.Label3.Text = "DESDE:"
        '
        'DttDesde
        '
        Me.DttDesde.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DttDesde.CustomFormat = "yyyy-MM-dd"
        Me.DttDesde.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DttDesde.Location = New System.Drawing.Point(73, 35)
        Me.DttDesde.Name = "DttDesde"
        Me.DttDesde.Size = New System.Drawing.Size(79, 20)
        Me.DttDesde.TabIndex = 40
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(11, 59)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.Size = New System.Drawing.Size(1001, 358)
        Me.Grid1.TabIndex = 39
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(765, 423)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 45
        Me.Label1.Text = "TOTALES:"
        '
        'TxtTotalNoSuma
        '
        Me.TxtTotalNoSuma.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalNoSuma.Location = New System.Drawing.Point(836, 419)
        Me.TxtTotalNoSuma.Name = "TxtTotalNoSuma"
        Me.TxtTotalNoSuma.ReadOnly = True
        Me.TxtTotalNoSuma.Size = New System.Drawing.Size(66, 20)
        Me.TxtTotalNoSuma.TabIndex = 44
        Me.TxtTotalNoSuma.Text = "0"
        Me.TxtTotalNoSuma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtTotalEfectivo
        '
        Me.TxtTotalEfectivo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalEfectivo.Location = New System.Drawing.Point(903, 419)
        Me.TxtTotalEfectivo.Name = "TxtTotalEfectivo"
        Me.TxtTotalEfectivo.ReadOnly = True
        Me.TxtTotalEfectivo.Size = New System.Drawing.Size(94, 20)
        Me.TxtTotalEfectivo.TabIndex = 46
        Me.TxtTotalEfectivo.Text = "0.00"
        Me.TxtTotalEfectivo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CmdEjecutar
        '
        Me.CmdEjecutar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdEjecutar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdEjecutar.Image = My.Resources.Resources.CmdEjecutar
        Me.CmdEjecutar.Location = New System.Drawing.Point(936, 8)
        Me.CmdEjecutar.Name = "CmdEjecutar"
        Me.CmdEjecutar.Size = New System.Drawing.Size(75, 50)
        Me.CmdEjecutar.TabIndex = 47
        Me.CmdEjecutar.Text = "Ejecutar"
        Me.CmdEjecutar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdEjecutar.UseVisualStyleBackColor = True
        '
        'Cmbusuarios
        '
        Me.Cmbusuarios.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cmbusuarios.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmbusuarios.Enabled = False
        Me.Cmbusuarios.FormattingEnabled = True
        Me.Cmbusuarios.Location = New System.Drawing.Point(430, 34)
        Me.Cmbusuarios.Name = "Cmbusuarios"
        Me.Cmbusuarios.Size = New System.Drawing.Size(455, 21)
        Me.Cmbusuarios.TabIndex = 50
        '
        'ChkVerUsuarios
        '
        Me.ChkVerUsuarios.AutoSize = True
        Me.ChkVerUsuarios.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkVerUsuarios.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkVerUsuarios.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkVerUsuarios.Location = New System.Drawing.Point(301, 37)
        Me.ChkVerUsuarios.Name = "ChkVerUsuarios"
        Me.ChkVerUsuarios.Size = New System.Drawing.Size(123, 17)
        Me.ChkVerUsuarios.TabIndex = 49
        Me.ChkVerUsuarios.Text = "Filtar por Usuario"
        Me.ChkVerUsuarios.UseVisualStyleBackColor = True
        '
        'Re_Frm_Reporte_por_Concepto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1024, 512)
        Me.Controls.Add(Me.Cmbusuarios)
        Me.Controls.Add(Me.ChkVerUsuarios)
        Me.Controls.Add(Me.CmdEjecutar)
        Me.Controls.Add(Me.TxtTotalEfectivo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtTotalNoSuma)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DttHasta)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.DttDesde)
        Me.Controls.Add(Me.Grid1)
        Me.Name = "Re_Frm_Reporte_por_Concepto"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.LblNroRegistros, 0)
        Me.Controls.SetChildIndex(Me.CmdImprimir01, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.DttDesde, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.DttHasta, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.TxtTotalNoSuma, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.TxtTotalEfectivo, 0)
        Me.Controls.SetChildIndex(Me.CmdEjecutar, 0)
        Me.Controls.SetChildIndex(Me.ChkVerUsuarios, 0)
        Me.Controls.SetChildIndex(Me.Cmbusuarios, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DttHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DttDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalNoSuma As System.Windows.Forms.TextBox
    Friend WithEvents TxtTotalEfectivo As System.Windows.Forms.TextBox
    Friend WithEvents CmdEjecutar As System.Windows.Forms.Button
    Friend WithEvents Cmbusuarios As ComboBox
    Friend WithEvents ChkVerUsuarios As CheckBox
End Class
