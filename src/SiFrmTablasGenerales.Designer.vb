<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SiFrmTablasGenerales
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
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.CmdVerDetalle = New System.Windows.Forms.Button()
        Me.CntBuscaPor.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(590, 458)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(12, 9)
        Me.LblTitulo.Size = New System.Drawing.Size(651, 23)
        Me.LblTitulo.Text = "TABLAS GENERALES DEL SISTEMA"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Location = New System.Drawing.Point(20, 457)
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(20, 35)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid1.Size = New System.Drawing.Size(676, 395)
        Me.Grid1.TabIndex = 4
        '
        'CmdVerDetalle
        '
        Me.CmdVerDetalle.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdVerDetalle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdVerDetalle.Image = My.Resources.Resources.CmdVerDetalle
        Me.CmdVerDetalle.Location = New System.Drawing.Point(461, 457)
        Me.CmdVerDetalle.Name = "CmdVerDetalle"
        Me.CmdVerDetalle.Size = New System.Drawing.Size(123, 58)
        Me.CmdVerDetalle.TabIndex = 5
        Me.CmdVerDetalle.Text = "Ver Detalle"
        Me.CmdVerDetalle.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdVerDetalle.UseVisualStyleBackColor = True
        '
        'SiFrmTablasGenerales
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(726, 521)
        Me.Controls.Add(Me.CmdVerDetalle)
        Me.Controls.Add(Me.Grid1)
        Me.Name = "SiFrmTablasGenerales"
        Me.Text = "Tablas Generales"
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.CmdVerDetalle, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents CmdVerDetalle As System.Windows.Forms.Button
End Class
