<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ro_Frm_Reporte_Empleado_Horas_Extras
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
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.FechaDesde = New System.Windows.Forms.DateTimePicker()
        Me.FechaHasta = New System.Windows.Forms.DateTimePicker()
        Me.Txttotal_ingresos = New System.Windows.Forms.TextBox()
        Me.Txttotal_descuentos = New System.Windows.Forms.TextBox()
        Me.Txttotal_neto = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CmbRegimen = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CntBuscaPor.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(946, 468)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(1040, 23)
        Me.LblTitulo.Text = "PAGO DE HORAS EXTRAS POR EMPLEADOS "
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Location = New System.Drawing.Point(27, 479)
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Image = My.Resources.Resources.btn_imprimir
        Me.CmdAceptar.Location = New System.Drawing.Point(872, 467)
        Me.CmdAceptar.Text = "Imprimir"
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(12, 65)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.Size = New System.Drawing.Size(1000, 372)
        Me.Grid1.TabIndex = 9
        '
        'FechaDesde
        '
        Me.FechaDesde.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FechaDesde.CustomFormat = "yyyy-MM-dd"
        Me.FechaDesde.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.FechaDesde.Location = New System.Drawing.Point(107, 37)
        Me.FechaDesde.Name = "FechaDesde"
        Me.FechaDesde.Size = New System.Drawing.Size(98, 20)
        Me.FechaDesde.TabIndex = 10
        '
        'FechaHasta
        '
        Me.FechaHasta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FechaHasta.CustomFormat = "yyyy-MM-dd"
        Me.FechaHasta.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.FechaHasta.Location = New System.Drawing.Point(269, 39)
        Me.FechaHasta.Name = "FechaHasta"
        Me.FechaHasta.Size = New System.Drawing.Size(98, 20)
        Me.FechaHasta.TabIndex = 11
        '
        'Txttotal_ingresos
        '
        Me.Txttotal_ingresos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txttotal_ingresos.Location = New System.Drawing.Point(636, 440)
        Me.Txttotal_ingresos.Name = "Txttotal_ingresos"
        Me.Txttotal_ingresos.ReadOnly = True
        Me.Txttotal_ingresos.Size = New System.Drawing.Size(101, 20)
        Me.Txttotal_ingresos.TabIndex = 12
        Me.Txttotal_ingresos.Text = "0.00"
        Me.Txttotal_ingresos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txttotal_descuentos
        '
        Me.Txttotal_descuentos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txttotal_descuentos.Location = New System.Drawing.Point(738, 440)
        Me.Txttotal_descuentos.Name = "Txttotal_descuentos"
        Me.Txttotal_descuentos.ReadOnly = True
        Me.Txttotal_descuentos.Size = New System.Drawing.Size(101, 20)
        Me.Txttotal_descuentos.TabIndex = 13
        Me.Txttotal_descuentos.Text = "0.00"
        Me.Txttotal_descuentos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txttotal_neto
        '
        Me.Txttotal_neto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txttotal_neto.Location = New System.Drawing.Point(840, 440)
        Me.Txttotal_neto.Name = "Txttotal_neto"
        Me.Txttotal_neto.ReadOnly = True
        Me.Txttotal_neto.Size = New System.Drawing.Size(101, 20)
        Me.Txttotal_neto.TabIndex = 14
        Me.Txttotal_neto.Text = "0.00"
        Me.Txttotal_neto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(521, 443)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(113, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "TOTAL GENERAL:"
        '
        'CmbRegimen
        '
        Me.CmbRegimen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmbRegimen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbRegimen.FormattingEnabled = True
        Me.CmbRegimen.Location = New System.Drawing.Point(475, 38)
        Me.CmbRegimen.Name = "CmbRegimen"
        Me.CmbRegimen.Size = New System.Drawing.Size(277, 21)
        Me.CmbRegimen.TabIndex = 16
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(97, 13)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "FECHA DESDE:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(211, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 13)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "HASTA:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(371, 43)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(98, 13)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "POR REGIMEN:"
        '
        'Ro_Frm_Reporte_Empleado_Horas_Extras
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1024, 530)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CmbRegimen)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Txttotal_neto)
        Me.Controls.Add(Me.Txttotal_descuentos)
        Me.Controls.Add(Me.Txttotal_ingresos)
        Me.Controls.Add(Me.FechaHasta)
        Me.Controls.Add(Me.FechaDesde)
        Me.Controls.Add(Me.Grid1)
        Me.Name = "Ro_Frm_Reporte_Empleado_Horas_Extras"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.FechaDesde, 0)
        Me.Controls.SetChildIndex(Me.FechaHasta, 0)
        Me.Controls.SetChildIndex(Me.Txttotal_ingresos, 0)
        Me.Controls.SetChildIndex(Me.Txttotal_descuentos, 0)
        Me.Controls.SetChildIndex(Me.Txttotal_neto, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.CmbRegimen, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Grid1 As DataGridView
    Friend WithEvents FechaDesde As DateTimePicker
    Friend WithEvents FechaHasta As DateTimePicker
    Friend WithEvents Txttotal_ingresos As TextBox
    Friend WithEvents Txttotal_descuentos As TextBox
    Friend WithEvents Txttotal_neto As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents CmbRegimen As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
End Class
