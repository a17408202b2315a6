<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ob_Frm_Consulta_Obras
    Inherits PrilaTor.FrmClaseBuscar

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
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.PnlFiltrarFechas = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DttHasta = New System.Windows.Forms.DateTimePicker()
        Me.DttDesde = New System.Windows.Forms.DateTimePicker()
        Me.CmbFiltrarTipo = New System.Windows.Forms.ComboBox()
        Me.ChkFiltrarTipo = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtTotalAnticipo = New System.Windows.Forms.TextBox()
        Me.TxtTotalValor = New System.Windows.Forms.TextBox()
        Me.ChkFiltrarNroContrato = New System.Windows.Forms.CheckBox()
        Me.BtnImprimir = New System.Windows.Forms.Button()
        Me.CntBuscaPor.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlFiltrarFechas.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(889, 473)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(926, 23)
        Me.LblTitulo.Text = "CONSULTA GENERAL DE OBRAS"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Controls.Add(Me.ChkFiltrarNroContrato)
        Me.CntBuscaPor.Location = New System.Drawing.Point(12, 478)
        Me.CntBuscaPor.Controls.SetChildIndex(Me.TxtBuscaPor, 0)
        Me.CntBuscaPor.Controls.SetChildIndex(Me.LblBuscaPor, 0)
        Me.CntBuscaPor.Controls.SetChildIndex(Me.ChkBuscaPor, 0)
        Me.CntBuscaPor.Controls.SetChildIndex(Me.ChkLimite50, 0)
        Me.CntBuscaPor.Controls.SetChildIndex(Me.ChkFiltrarNroContrato, 0)
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(795, 473)
        Me.CmdAceptar.Size = New System.Drawing.Size(88, 57)
        Me.CmdAceptar.Text = "Ver Planillas"
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(12, 60)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.Size = New System.Drawing.Size(948, 388)
        Me.Grid1.TabIndex = 9
        '
        'PnlFiltrarFechas
        '
        Me.PnlFiltrarFechas.Controls.Add(Me.Label2)
        Me.PnlFiltrarFechas.Controls.Add(Me.Label1)
        Me.PnlFiltrarFechas.Controls.Add(Me.DttHasta)
        Me.PnlFiltrarFechas.Controls.Add(Me.DttDesde)
        Me.PnlFiltrarFechas.Location = New System.Drawing.Point(653, 32)
        Me.PnlFiltrarFechas.Name = "PnlFiltrarFechas"
        Me.PnlFiltrarFechas.Size = New System.Drawing.Size(307, 24)
        Me.PnlFiltrarFechas.TabIndex = 19
        Me.PnlFiltrarFechas.Visible = False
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
        'CmbFiltrarTipo
        '
        Me.CmbFiltrarTipo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmbFiltrarTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbFiltrarTipo.Enabled = False
        Me.CmbFiltrarTipo.FormattingEnabled = True
        Me.CmbFiltrarTipo.Location = New System.Drawing.Point(357, 35)
        Me.CmbFiltrarTipo.Name = "CmbFiltrarTipo"
        Me.CmbFiltrarTipo.Size = New System.Drawing.Size(290, 21)
        Me.CmbFiltrarTipo.TabIndex = 27
        Me.CmbFiltrarTipo.Visible = False
        '
        'ChkFiltrarTipo
        '
        Me.ChkFiltrarTipo.AutoSize = True
        Me.ChkFiltrarTipo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkFiltrarTipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkFiltrarTipo.Location = New System.Drawing.Point(302, 37)
        Me.ChkFiltrarTipo.Name = "ChkFiltrarTipo"
        Me.ChkFiltrarTipo.Size = New System.Drawing.Size(51, 17)
        Me.ChkFiltrarTipo.TabIndex = 26
        Me.ChkFiltrarTipo.Text = "Tipo"
        Me.ChkFiltrarTipo.UseVisualStyleBackColor = True
        Me.ChkFiltrarTipo.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(713, 452)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 13)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = "TOTAL:"
        '
        'TxtTotalAnticipo
        '
        Me.TxtTotalAnticipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalAnticipo.Location = New System.Drawing.Point(845, 449)
        Me.TxtTotalAnticipo.Name = "TxtTotalAnticipo"
        Me.TxtTotalAnticipo.ReadOnly = True
        Me.TxtTotalAnticipo.Size = New System.Drawing.Size(75, 18)
        Me.TxtTotalAnticipo.TabIndex = 29
        Me.TxtTotalAnticipo.Text = "0.00"
        Me.TxtTotalAnticipo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtTotalValor
        '
        Me.TxtTotalValor.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalValor.Location = New System.Drawing.Point(767, 449)
        Me.TxtTotalValor.Name = "TxtTotalValor"
        Me.TxtTotalValor.ReadOnly = True
        Me.TxtTotalValor.Size = New System.Drawing.Size(75, 18)
        Me.TxtTotalValor.TabIndex = 28
        Me.TxtTotalValor.Text = "0.00"
        Me.TxtTotalValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ChkFiltrarNroContrato
        '
        Me.ChkFiltrarNroContrato.AutoSize = True
        Me.ChkFiltrarNroContrato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkFiltrarNroContrato.Location = New System.Drawing.Point(284, 3)
        Me.ChkFiltrarNroContrato.Name = "ChkFiltrarNroContrato"
        Me.ChkFiltrarNroContrato.Size = New System.Drawing.Size(65, 17)
        Me.ChkFiltrarNroContrato.TabIndex = 31
        Me.ChkFiltrarNroContrato.Text = "# Obra"
        Me.ChkFiltrarNroContrato.UseVisualStyleBackColor = True
        '
        'BtnImprimir
        '
        Me.BtnImprimir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnImprimir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnImprimir.Image = My.Resources.Resources.btn_imprimir
        Me.BtnImprimir.Location = New System.Drawing.Point(707, 473)
        Me.BtnImprimir.Name = "BtnImprimir"
        Me.BtnImprimir.Size = New System.Drawing.Size(82, 57)
        Me.BtnImprimir.TabIndex = 31
        Me.BtnImprimir.Text = "Imprimir"
        Me.BtnImprimir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnImprimir.UseVisualStyleBackColor = True
        '
        'Ob_Frm_Consulta_Obras
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(984, 535)
        Me.Controls.Add(Me.BtnImprimir)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtTotalAnticipo)
        Me.Controls.Add(Me.TxtTotalValor)
        Me.Controls.Add(Me.CmbFiltrarTipo)
        Me.Controls.Add(Me.ChkFiltrarTipo)
        Me.Controls.Add(Me.PnlFiltrarFechas)
        Me.Controls.Add(Me.Grid1)
        Me.Name = "Ob_Frm_Consulta_Obras"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.PnlFiltrarFechas, 0)
        Me.Controls.SetChildIndex(Me.ChkFiltrarTipo, 0)
        Me.Controls.SetChildIndex(Me.CmbFiltrarTipo, 0)
        Me.Controls.SetChildIndex(Me.TxtTotalValor, 0)
        Me.Controls.SetChildIndex(Me.TxtTotalAnticipo, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.BtnImprimir, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlFiltrarFechas.ResumeLayout(False)
        Me.PnlFiltrarFechas.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Grid1 As DataGridView
    Friend WithEvents PnlFiltrarFechas As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents DttHasta As DateTimePicker
    Friend WithEvents DttDesde As DateTimePicker
    Friend WithEvents CmbFiltrarTipo As ComboBox
    Friend WithEvents ChkFiltrarTipo As CheckBox
    Friend WithEvents Label3 As Label
    Friend WithEvents TxtTotalAnticipo As TextBox
    Friend WithEvents TxtTotalValor As TextBox
    Friend WithEvents ChkFiltrarNroContrato As CheckBox
    Friend WithEvents BtnImprimir As Button
End Class
