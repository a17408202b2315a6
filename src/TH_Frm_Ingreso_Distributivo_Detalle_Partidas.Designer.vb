<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TH_Frm_Ingreso_Distributivo_Detalle_Partidas
    Inherits PrilaTor.FrmClaseBuscar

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
        Me.TxtCodigoDist = New System.Windows.Forms.TextBox()
        Me.TxtCrgId = New System.Windows.Forms.TextBox()
        Me.TxtTotal = New System.Windows.Forms.TextBox()
        Me.CntBuscaPor.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'CmdSalir
        Me.CmdSalir.Location = New System.Drawing.Point(802, 325)
        'LblTitulo
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(910, 23)
        Me.LblTitulo.Text = "DETALLE PARTIDAS PRESUPUESTARIAS "
        'CntBuscaPor
        Me.CntBuscaPor.Location = New System.Drawing.Point(21, 325)
        Me.CntBuscaPor.Visible = False
        'CmdAceptar
        Me.CmdAceptar.Location = New System.Drawing.Point(725, 325)
        Me.CmdAceptar.Visible = False
        'Grid1
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(21, 42)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.Size = New System.Drawing.Size(852, 251)
        Me.Grid1.TabIndex = 9
        'TxtCodigoDist
        Me.TxtCodigoDist.Location = New System.Drawing.Point(425, 328)
        Me.TxtCodigoDist.Name = "TxtCodigoDist"
        Me.TxtCodigoDist.Size = New System.Drawing.Size(100, 20)
        Me.TxtCodigoDist.TabIndex = 10
        Me.TxtCodigoDist.Visible = False
        'TxtCrgId
        Me.TxtCrgId.Location = New System.Drawing.Point(425, 349)
        Me.TxtCrgId.Name = "TxtCrgId"
        Me.TxtCrgId.Size = New System.Drawing.Size(100, 20)
        Me.TxtCrgId.TabIndex = 11
        Me.TxtCrgId.Visible = False
        'TxtTotal
        Me.TxtTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotal.Location = New System.Drawing.Point(713, 299)
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.ReadOnly = True
        Me.TxtTotal.Size = New System.Drawing.Size(122, 20)
        Me.TxtTotal.TabIndex = 12
        Me.TxtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'TH_Frm_Ingreso_Distributivo_Detalle_Partidas
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(910, 396)
        Me.Controls.Add(Me.TxtTotal)
        Me.Controls.Add(Me.TxtCrgId)
        Me.Controls.Add(Me.TxtCodigoDist)
        Me.Controls.Add(Me.Grid1)
        Me.Name = "TH_Frm_Ingreso_Distributivo_Detalle_Partidas"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.TxtCodigoDist, 0)
        Me.Controls.SetChildIndex(Me.TxtCrgId, 0)
        Me.Controls.SetChildIndex(Me.TxtTotal, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents TxtCodigoDist As System.Windows.Forms.TextBox
    Friend WithEvents TxtCrgId As System.Windows.Forms.TextBox
    Friend WithEvents TxtTotal As System.Windows.Forms.TextBox
End Class
