<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Co_Frm_Estado_Cambios_Patrimonio_Trimestral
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
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.BtnEjecutar = New System.Windows.Forms.Button()
        Me.RbtTrimestre1 = New System.Windows.Forms.RadioButton()
        Me.RbtTrimestre2 = New System.Windows.Forms.RadioButton()
        Me.RbtTrimestre3 = New System.Windows.Forms.RadioButton()
        Me.RbtTrimestre4 = New System.Windows.Forms.RadioButton()
        Me.TxtTrimestre = New System.Windows.Forms.TextBox()
        Me.CntBuscaPor.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(1027, 23)
        Me.LblTitulo.Text = "ESTADO DE CAMBIOS EN EL PATRIMONIO"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Location = New System.Drawing.Point(20, 496)
        Me.CntBuscaPor.Size = New System.Drawing.Size(33, 27)
        Me.CntBuscaPor.Visible = False
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(241, 445)
        Me.CmdAceptar.Visible = False
        '
        'LblNroRegistros
        '
        Me.LblNroRegistros.Location = New System.Drawing.Point(17, 445)
        '
        'CmdImprimir01
        '
        Me.CmdImprimir01.Location = New System.Drawing.Point(869, 445)
        Me.CmdImprimir01.Visible = True
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(20, 74)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.Size = New System.Drawing.Size(992, 365)
        Me.Grid1.TabIndex = 33
        '
        'BtnEjecutar
        '
        Me.BtnEjecutar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnEjecutar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnEjecutar.Image = My.Resources.Resources.CmdEjecutar
        Me.BtnEjecutar.Location = New System.Drawing.Point(941, 12)
        Me.BtnEjecutar.Name = "BtnEjecutar"
        Me.BtnEjecutar.Size = New System.Drawing.Size(71, 56)
        Me.BtnEjecutar.TabIndex = 32
        Me.BtnEjecutar.Text = "Ejecutar"
        Me.BtnEjecutar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnEjecutar.UseVisualStyleBackColor = True
        '
        'RbtTrimestre1
        '
        Me.RbtTrimestre1.Appearance = System.Windows.Forms.Appearance.Button
        Me.RbtTrimestre1.Checked = True
        Me.RbtTrimestre1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RbtTrimestre1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbtTrimestre1.Location = New System.Drawing.Point(223, 37)
        Me.RbtTrimestre1.Name = "RbtTrimestre1"
        Me.RbtTrimestre1.Size = New System.Drawing.Size(140, 24)
        Me.RbtTrimestre1.TabIndex = 34
        Me.RbtTrimestre1.TabStop = True
        Me.RbtTrimestre1.Text = "1er. TRIMESTRE"
        Me.RbtTrimestre1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RbtTrimestre1.UseVisualStyleBackColor = True
        '
        'RbtTrimestre2
        '
        Me.RbtTrimestre2.Appearance = System.Windows.Forms.Appearance.Button
        Me.RbtTrimestre2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RbtTrimestre2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbtTrimestre2.Location = New System.Drawing.Point(369, 37)
        Me.RbtTrimestre2.Name = "RbtTrimestre2"
        Me.RbtTrimestre2.Size = New System.Drawing.Size(140, 24)
        Me.RbtTrimestre2.TabIndex = 35
        Me.RbtTrimestre2.TabStop = True
        Me.RbtTrimestre2.Text = "2do. TRIMESTRE"
        Me.RbtTrimestre2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RbtTrimestre2.UseVisualStyleBackColor = True
        '
        'RbtTrimestre3
        '
        Me.RbtTrimestre3.Appearance = System.Windows.Forms.Appearance.Button
        Me.RbtTrimestre3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RbtTrimestre3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbtTrimestre3.Location = New System.Drawing.Point(515, 37)
        Me.RbtTrimestre3.Name = "RbtTrimestre3"
        Me.RbtTrimestre3.Size = New System.Drawing.Size(140, 24)
        Me.RbtTrimestre3.TabIndex = 36
        Me.RbtTrimestre3.TabStop = True
        Me.RbtTrimestre3.Text = "3er. TRIMESTRE"
        Me.RbtTrimestre3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RbtTrimestre3.UseVisualStyleBackColor = True
        '
        'RbtTrimestre4
        '
        Me.RbtTrimestre4.Appearance = System.Windows.Forms.Appearance.Button
        Me.RbtTrimestre4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RbtTrimestre4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbtTrimestre4.Location = New System.Drawing.Point(661, 37)
        Me.RbtTrimestre4.Name = "RbtTrimestre4"
        Me.RbtTrimestre4.Size = New System.Drawing.Size(140, 24)
        Me.RbtTrimestre4.TabIndex = 37
        Me.RbtTrimestre4.TabStop = True
        Me.RbtTrimestre4.Text = "4to. TRIMESTRE"
        Me.RbtTrimestre4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RbtTrimestre4.UseVisualStyleBackColor = True
        '
        'TxtTrimestre
        '
        Me.TxtTrimestre.Location = New System.Drawing.Point(824, 35)
        Me.TxtTrimestre.Name = "TxtTrimestre"
        Me.TxtTrimestre.Size = New System.Drawing.Size(68, 20)
        Me.TxtTrimestre.TabIndex = 38
        Me.TxtTrimestre.Visible = False
        '
        'Co_Frm_Estado_Cambios_Patrimonio_Trimestral
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1024, 507)
        Me.Controls.Add(Me.TxtTrimestre)
        Me.Controls.Add(Me.RbtTrimestre4)
        Me.Controls.Add(Me.RbtTrimestre3)
        Me.Controls.Add(Me.RbtTrimestre2)
        Me.Controls.Add(Me.RbtTrimestre1)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.BtnEjecutar)
        Me.Name = "Co_Frm_Estado_Cambios_Patrimonio_Trimestral"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.LblNroRegistros, 0)
        Me.Controls.SetChildIndex(Me.CmdImprimir01, 0)
        Me.Controls.SetChildIndex(Me.BtnEjecutar, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.RbtTrimestre1, 0)
        Me.Controls.SetChildIndex(Me.RbtTrimestre2, 0)
        Me.Controls.SetChildIndex(Me.RbtTrimestre3, 0)
        Me.Controls.SetChildIndex(Me.RbtTrimestre4, 0)
        Me.Controls.SetChildIndex(Me.TxtTrimestre, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents BtnEjecutar As System.Windows.Forms.Button
    Friend WithEvents RbtTrimestre1 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtTrimestre2 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtTrimestre3 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtTrimestre4 As System.Windows.Forms.RadioButton
    Friend WithEvents TxtTrimestre As System.Windows.Forms.TextBox

End Class
