<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Re_Frm_Buscar_Recibo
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
        Me.ChkVerCuadadas = New System.Windows.Forms.RadioButton()
        Me.ChkVerAnuladas = New System.Windows.Forms.RadioButton()
        Me.chkVerTodos = New System.Windows.Forms.RadioButton()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.CntBuscaPor.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TxtSeEjecutaV1
        '
        Me.TxtSeEjecutaV1.Location = New System.Drawing.Point(802, 5)
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(827, 456)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(908, 23)
        Me.LblTitulo.Text = " BUSCAR RECIBOS"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Location = New System.Drawing.Point(15, 486)
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(750, 456)
        '
        'LblNroRegistros
        '
        Me.LblNroRegistros.Location = New System.Drawing.Point(12, 456)
        '
        'ChkVerCuadadas
        '
        Me.ChkVerCuadadas.AutoSize = True
        Me.ChkVerCuadadas.Checked = True
        Me.ChkVerCuadadas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkVerCuadadas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkVerCuadadas.Location = New System.Drawing.Point(570, 40)
        Me.ChkVerCuadadas.Name = "ChkVerCuadadas"
        Me.ChkVerCuadadas.Size = New System.Drawing.Size(108, 17)
        Me.ChkVerCuadadas.TabIndex = 19
        Me.ChkVerCuadadas.TabStop = True
        Me.ChkVerCuadadas.Text = "Ver Cuadradas"
        Me.ChkVerCuadadas.UseVisualStyleBackColor = True
        '
        'ChkVerAnuladas
        '
        Me.ChkVerAnuladas.AutoSize = True
        Me.ChkVerAnuladas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkVerAnuladas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkVerAnuladas.Location = New System.Drawing.Point(798, 40)
        Me.ChkVerAnuladas.Name = "ChkVerAnuladas"
        Me.ChkVerAnuladas.Size = New System.Drawing.Size(100, 17)
        Me.ChkVerAnuladas.TabIndex = 18
        Me.ChkVerAnuladas.Text = "Ver Anuladas"
        Me.ChkVerAnuladas.UseVisualStyleBackColor = True
        '
        'chkVerTodos
        '
        Me.chkVerTodos.AutoSize = True
        Me.chkVerTodos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkVerTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVerTodos.Location = New System.Drawing.Point(684, 40)
        Me.chkVerTodos.Name = "chkVerTodos"
        Me.chkVerTodos.Size = New System.Drawing.Size(108, 17)
        Me.chkVerTodos.TabIndex = 17
        Me.chkVerTodos.Text = "Ver Aprobadas"
        Me.chkVerTodos.UseVisualStyleBackColor = True
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(12, 63)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.Size = New System.Drawing.Size(886, 384)
        Me.Grid1.TabIndex = 16
        '
        'Re_Frm_Buscar_Recibo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(910, 525)
        Me.Controls.Add(Me.ChkVerCuadadas)
        Me.Controls.Add(Me.ChkVerAnuladas)
        Me.Controls.Add(Me.chkVerTodos)
        Me.Controls.Add(Me.Grid1)
        Me.Name = "Re_Frm_Buscar_Recibo"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.LblNroRegistros, 0)
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.TxtSeEjecutaV1, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.chkVerTodos, 0)
        Me.Controls.SetChildIndex(Me.ChkVerAnuladas, 0)
        Me.Controls.SetChildIndex(Me.ChkVerCuadadas, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ChkVerCuadadas As System.Windows.Forms.RadioButton
    Friend WithEvents ChkVerAnuladas As System.Windows.Forms.RadioButton
    Friend WithEvents chkVerTodos As System.Windows.Forms.RadioButton
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
End Class
