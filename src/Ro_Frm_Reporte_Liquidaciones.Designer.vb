<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ro_Frm_Reporte_Liquidaciones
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
        Me.PnlFiltrarFechas = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DttHasta = New System.Windows.Forms.DateTimePicker()
        Me.DttDesde = New System.Windows.Forms.DateTimePicker()
        Me.BtnImprimir = New System.Windows.Forms.Button()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.BtnProcesar = New System.Windows.Forms.Button()
        Me.ChkPorFechas = New System.Windows.Forms.CheckBox()
        Me.Grid2 = New System.Windows.Forms.DataGridView()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtTotalLiquidacion = New System.Windows.Forms.TextBox()
        Me.TxtTotalDetalle = New System.Windows.Forms.TextBox()
        Me.ChkImpTodosRubros = New System.Windows.Forms.CheckBox()
        Me.ChkImpDetalle = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CntBuscaPor.SuspendLayout()
        Me.PnlFiltrarFechas.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(758, 504)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(5, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(839, 23)
        Me.LblTitulo.Text = "VALORES DE LIQUIDACIONES"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Location = New System.Drawing.Point(10, 516)
        Me.CntBuscaPor.Size = New System.Drawing.Size(37, 33)
        Me.CntBuscaPor.Visible = False
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(82, 504)
        Me.CmdAceptar.Visible = False
        '
        'PnlFiltrarFechas
        '
        Me.PnlFiltrarFechas.Controls.Add(Me.Label2)
        Me.PnlFiltrarFechas.Controls.Add(Me.Label1)
        Me.PnlFiltrarFechas.Controls.Add(Me.DttHasta)
        Me.PnlFiltrarFechas.Controls.Add(Me.DttDesde)
        Me.PnlFiltrarFechas.Location = New System.Drawing.Point(103, 46)
        Me.PnlFiltrarFechas.Name = "PnlFiltrarFechas"
        Me.PnlFiltrarFechas.Size = New System.Drawing.Size(307, 24)
        Me.PnlFiltrarFechas.TabIndex = 20
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(158, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Hasta:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Desde:"
        '
        'DttHasta
        '
        Me.DttHasta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DttHasta.CustomFormat = "yyyy-MM-dd"
        Me.DttHasta.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DttHasta.Location = New System.Drawing.Point(206, 2)
        Me.DttHasta.Name = "DttHasta"
        Me.DttHasta.Size = New System.Drawing.Size(95, 20)
        Me.DttHasta.TabIndex = 19
        '
        'DttDesde
        '
        Me.DttDesde.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DttDesde.CustomFormat = "yyyy-MM-dd"
        Me.DttDesde.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DttDesde.Location = New System.Drawing.Point(56, 1)
        Me.DttDesde.Name = "DttDesde"
        Me.DttDesde.Size = New System.Drawing.Size(95, 20)
        Me.DttDesde.TabIndex = 18
        '
        'BtnImprimir
        '
        Me.BtnImprimir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnImprimir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnImprimir.Image = My.Resources.Resources.btn_imprimir
        Me.BtnImprimir.Location = New System.Drawing.Point(670, 504)
        Me.BtnImprimir.Name = "BtnImprimir"
        Me.BtnImprimir.Size = New System.Drawing.Size(82, 57)
        Me.BtnImprimir.TabIndex = 32
        Me.BtnImprimir.Text = "Imprimir"
        Me.BtnImprimir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnImprimir.UseVisualStyleBackColor = True
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(12, 73)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.Size = New System.Drawing.Size(817, 173)
        Me.Grid1.TabIndex = 33
        '
        'BtnProcesar
        '
        Me.BtnProcesar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnProcesar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnProcesar.Image = My.Resources.Resources.btn_imprimir
        Me.BtnProcesar.Location = New System.Drawing.Point(747, 13)
        Me.BtnProcesar.Name = "BtnProcesar"
        Me.BtnProcesar.Size = New System.Drawing.Size(82, 57)
        Me.BtnProcesar.TabIndex = 34
        Me.BtnProcesar.Text = "Procesar"
        Me.BtnProcesar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnProcesar.UseVisualStyleBackColor = True
        '
        'ChkPorFechas
        '
        Me.ChkPorFechas.AutoSize = True
        Me.ChkPorFechas.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkPorFechas.Checked = True
        Me.ChkPorFechas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkPorFechas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkPorFechas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkPorFechas.Location = New System.Drawing.Point(12, 51)
        Me.ChkPorFechas.Name = "ChkPorFechas"
        Me.ChkPorFechas.Size = New System.Drawing.Size(90, 17)
        Me.ChkPorFechas.TabIndex = 35
        Me.ChkPorFechas.Text = "Por Fechas"
        Me.ChkPorFechas.UseVisualStyleBackColor = True
        '
        'Grid2
        '
        Me.Grid2.AllowUserToAddRows = False
        Me.Grid2.AllowUserToDeleteRows = False
        Me.Grid2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid2.Location = New System.Drawing.Point(12, 266)
        Me.Grid2.Name = "Grid2"
        Me.Grid2.ReadOnly = True
        Me.Grid2.Size = New System.Drawing.Size(817, 212)
        Me.Grid2.TabIndex = 36
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(391, 249)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 13)
        Me.Label3.TabIndex = 37
        Me.Label3.Text = "DETALLE"
        '
        'TxtTotalLiquidacion
        '
        Me.TxtTotalLiquidacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalLiquidacion.Location = New System.Drawing.Point(643, 246)
        Me.TxtTotalLiquidacion.Name = "TxtTotalLiquidacion"
        Me.TxtTotalLiquidacion.ReadOnly = True
        Me.TxtTotalLiquidacion.Size = New System.Drawing.Size(100, 20)
        Me.TxtTotalLiquidacion.TabIndex = 38
        Me.TxtTotalLiquidacion.Text = "0.00"
        Me.TxtTotalLiquidacion.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtTotalDetalle
        '
        Me.TxtTotalDetalle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalDetalle.Location = New System.Drawing.Point(639, 480)
        Me.TxtTotalDetalle.Name = "TxtTotalDetalle"
        Me.TxtTotalDetalle.ReadOnly = True
        Me.TxtTotalDetalle.Size = New System.Drawing.Size(100, 20)
        Me.TxtTotalDetalle.TabIndex = 39
        Me.TxtTotalDetalle.Text = "0.00"
        Me.TxtTotalDetalle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ChkImpTodosRubros
        '
        Me.ChkImpTodosRubros.AutoSize = True
        Me.ChkImpTodosRubros.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkImpTodosRubros.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkImpTodosRubros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkImpTodosRubros.Location = New System.Drawing.Point(507, 516)
        Me.ChkImpTodosRubros.Name = "ChkImpTodosRubros"
        Me.ChkImpTodosRubros.Size = New System.Drawing.Size(157, 17)
        Me.ChkImpTodosRubros.TabIndex = 40
        Me.ChkImpTodosRubros.Text = "Imprimir todos lo rubros"
        Me.ChkImpTodosRubros.UseVisualStyleBackColor = True
        '
        'ChkImpDetalle
        '
        Me.ChkImpDetalle.AutoSize = True
        Me.ChkImpDetalle.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkImpDetalle.Checked = True
        Me.ChkImpDetalle.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkImpDetalle.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkImpDetalle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkImpDetalle.Location = New System.Drawing.Point(551, 537)
        Me.ChkImpDetalle.Name = "ChkImpDetalle"
        Me.ChkImpDetalle.Size = New System.Drawing.Size(113, 17)
        Me.ChkImpDetalle.TabIndex = 41
        Me.ChkImpDetalle.Text = "Imprimir Detalle"
        Me.ChkImpDetalle.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(582, 483)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 13)
        Me.Label4.TabIndex = 42
        Me.Label4.Text = "TOTAL:"
        '
        'Ro_Frm_Reporte_Liquidaciones
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(844, 567)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ChkImpDetalle)
        Me.Controls.Add(Me.ChkImpTodosRubros)
        Me.Controls.Add(Me.TxtTotalDetalle)
        Me.Controls.Add(Me.TxtTotalLiquidacion)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Grid2)
        Me.Controls.Add(Me.ChkPorFechas)
        Me.Controls.Add(Me.BtnProcesar)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.BtnImprimir)
        Me.Controls.Add(Me.PnlFiltrarFechas)
        Me.Name = "Ro_Frm_Reporte_Liquidaciones"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.PnlFiltrarFechas, 0)
        Me.Controls.SetChildIndex(Me.BtnImprimir, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.BtnProcesar, 0)
        Me.Controls.SetChildIndex(Me.ChkPorFechas, 0)
        Me.Controls.SetChildIndex(Me.Grid2, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.TxtTotalLiquidacion, 0)
        Me.Controls.SetChildIndex(Me.TxtTotalDetalle, 0)
        Me.Controls.SetChildIndex(Me.ChkImpTodosRubros, 0)
        Me.Controls.SetChildIndex(Me.ChkImpDetalle, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        Me.PnlFiltrarFechas.ResumeLayout(False)
        Me.PnlFiltrarFechas.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PnlFiltrarFechas As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents DttHasta As DateTimePicker
    Friend WithEvents DttDesde As DateTimePicker
    Friend WithEvents BtnImprimir As Button
    Friend WithEvents Grid1 As DataGridView
    Friend WithEvents BtnProcesar As Button
    Friend WithEvents ChkPorFechas As CheckBox
    Friend WithEvents Grid2 As DataGridView
    Friend WithEvents Label3 As Label
    Friend WithEvents TxtTotalLiquidacion As TextBox
    Friend WithEvents TxtTotalDetalle As TextBox
    Friend WithEvents ChkImpTodosRubros As CheckBox
    Friend WithEvents ChkImpDetalle As CheckBox
    Friend WithEvents Label4 As Label
End Class
