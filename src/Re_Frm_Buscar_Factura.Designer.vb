<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Re_Frm_Buscar_Factura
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
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.chkVerTodos = New System.Windows.Forms.RadioButton()
        Me.ChkVerAnuladas = New System.Windows.Forms.RadioButton()
        Me.ChkVerCuadadas = New System.Windows.Forms.RadioButton()
        Me.CntBuscaPor.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TxtSeEjecutaV1
        '
        Me.TxtSeEjecutaV1.Location = New System.Drawing.Point(839, 5)
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(827, 453)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(926, 23)
        Me.LblTitulo.Text = "BUSCAR FACTURA"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Location = New System.Drawing.Point(12, 483)
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(750, 453)
        '
        'ChkLimite50
        '
        Me.ChkLimite50.Checked = True
        Me.ChkLimite50.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkLimite50.Size = New System.Drawing.Size(99, 17)
        Me.ChkLimite50.Text = "500 registros"
        Me.ChkLimite50.Visible = True
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(12, 40)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.Size = New System.Drawing.Size(886, 407)
        Me.Grid1.TabIndex = 11
        '
        'chkVerTodos
        '
        Me.chkVerTodos.AutoSize = True
        Me.chkVerTodos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkVerTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVerTodos.Location = New System.Drawing.Point(684, 17)
        Me.chkVerTodos.Name = "chkVerTodos"
        Me.chkVerTodos.Size = New System.Drawing.Size(108, 17)
        Me.chkVerTodos.TabIndex = 13
        Me.chkVerTodos.Text = "Ver Aprobadas"
        Me.chkVerTodos.UseVisualStyleBackColor = True
        '
        'ChkVerAnuladas
        '
        Me.ChkVerAnuladas.AutoSize = True
        Me.ChkVerAnuladas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkVerAnuladas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkVerAnuladas.Location = New System.Drawing.Point(798, 17)
        Me.ChkVerAnuladas.Name = "ChkVerAnuladas"
        Me.ChkVerAnuladas.Size = New System.Drawing.Size(100, 17)
        Me.ChkVerAnuladas.TabIndex = 14
        Me.ChkVerAnuladas.Text = "Ver Anuladas"
        Me.ChkVerAnuladas.UseVisualStyleBackColor = True
        '
        'ChkVerCuadadas
        '
        Me.ChkVerCuadadas.AutoSize = True
        Me.ChkVerCuadadas.Checked = True
        Me.ChkVerCuadadas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkVerCuadadas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkVerCuadadas.Location = New System.Drawing.Point(570, 17)
        Me.ChkVerCuadadas.Name = "ChkVerCuadadas"
        Me.ChkVerCuadadas.Size = New System.Drawing.Size(108, 17)
        Me.ChkVerCuadadas.TabIndex = 15
        Me.ChkVerCuadadas.TabStop = True
        Me.ChkVerCuadadas.Text = "Ver Cuadradas"
        Me.ChkVerCuadadas.UseVisualStyleBackColor = True
        '
        'Re_Frm_Buscar_Factura
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(910, 527)
        Me.Controls.Add(Me.ChkVerCuadadas)
        Me.Controls.Add(Me.ChkVerAnuladas)
        Me.Controls.Add(Me.chkVerTodos)
        Me.Controls.Add(Me.Grid1)
        Me.Name = "Re_Frm_Buscar_Factura"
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

    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView

    Friend WithEvents chkVerTodos As RadioButton
    Friend WithEvents ChkVerAnuladas As RadioButton
    Friend WithEvents ChkVerCuadadas As RadioButton
End Class
