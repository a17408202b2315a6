<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Co_Frm_Estado_Cambios_Patrimonio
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
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DttFechaFin = New System.Windows.Forms.DateTimePicker()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.BtnEjecutar = New System.Windows.Forms.Button()
        Me.DttFechaIni = New System.Windows.Forms.DateTimePicker()
        Me.CntBuscaPor.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(933, 455)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(1026, 23)
        Me.LblTitulo.Text = "ESTADO DE CAMBIOS DEL PATRIMINIO"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Location = New System.Drawing.Point(7, 483)
        Me.CntBuscaPor.Size = New System.Drawing.Size(34, 27)
        Me.CntBuscaPor.Visible = False
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(722, 455)
        Me.CmdAceptar.Visible = False
        '
        'LblNroRegistros
        '
        Me.LblNroRegistros.Location = New System.Drawing.Point(12, 435)
        '
        'CmdImprimir01
        '
        Me.CmdImprimir01.Location = New System.Drawing.Point(856, 455)
        Me.CmdImprimir01.Visible = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(484, 38)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(77, 13)
        Me.Label6.TabIndex = 34
        Me.Label6.Text = "Fecha Final:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(305, 37)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 13)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "Fecha Final:"
        '
        'DttFechaFin
        '
        Me.DttFechaFin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DttFechaFin.CustomFormat = "yyyy-MM-dd"
        Me.DttFechaFin.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DttFechaFin.Location = New System.Drawing.Point(564, 35)
        Me.DttFechaFin.Name = "DttFechaFin"
        Me.DttFechaFin.Size = New System.Drawing.Size(94, 20)
        Me.DttFechaFin.TabIndex = 32
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(12, 74)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.Size = New System.Drawing.Size(992, 358)
        Me.Grid1.TabIndex = 31
        '
        'BtnEjecutar
        '
        Me.BtnEjecutar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnEjecutar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnEjecutar.Image = My.Resources.Resources.CmdEjecutar
        Me.BtnEjecutar.Location = New System.Drawing.Point(933, 12)
        Me.BtnEjecutar.Name = "BtnEjecutar"
        Me.BtnEjecutar.Size = New System.Drawing.Size(71, 56)
        Me.BtnEjecutar.TabIndex = 30
        Me.BtnEjecutar.Text = "Ejecutar"
        Me.BtnEjecutar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnEjecutar.UseVisualStyleBackColor = True
        '
        'DttFechaIni
        '
        Me.DttFechaIni.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DttFechaIni.CustomFormat = "yyyy-MM-dd"
        Me.DttFechaIni.Enabled = False
        Me.DttFechaIni.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DttFechaIni.Location = New System.Drawing.Point(384, 34)
        Me.DttFechaIni.Name = "DttFechaIni"
        Me.DttFechaIni.Size = New System.Drawing.Size(94, 20)
        Me.DttFechaIni.TabIndex = 29
        '
        'Co_Frm_Estado_Cambios_Patrimonio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1024, 524)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.DttFechaFin)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.BtnEjecutar)
        Me.Controls.Add(Me.DttFechaIni)
        Me.Name = "Co_Frm_Estado_Cambios_Patrimonio"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.LblNroRegistros, 0)
        Me.Controls.SetChildIndex(Me.CmdImprimir01, 0)
        Me.Controls.SetChildIndex(Me.DttFechaIni, 0)
        Me.Controls.SetChildIndex(Me.BtnEjecutar, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.DttFechaFin, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Label6, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label6 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents DttFechaFin As DateTimePicker
    Friend WithEvents Grid1 As DataGridView
    Friend WithEvents BtnEjecutar As Button
    Friend WithEvents DttFechaIni As DateTimePicker
End Class
