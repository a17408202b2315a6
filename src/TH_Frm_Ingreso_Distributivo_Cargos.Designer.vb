<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TH_Frm_Ingreso_Distributivo_Cargos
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
        Me.TxtCodigo_Dist = New System.Windows.Forms.TextBox()
        Me.CntBuscaPor.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'LblTitulo
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(1022, 23)
        Me.LblTitulo.Text = "SELECCIONAR CARGO"
        'CntBuscaPor
        Me.CntBuscaPor.Location = New System.Drawing.Point(17, 456)
        'Grid1
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(12, 27)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.Size = New System.Drawing.Size(1000, 412)
        Me.Grid1.TabIndex = 9
        'TxtCodigo_Dist
        Me.TxtCodigo_Dist.Location = New System.Drawing.Point(444, 463)
        Me.TxtCodigo_Dist.Name = "TxtCodigo_Dist"
        Me.TxtCodigo_Dist.Size = New System.Drawing.Size(100, 20)
        Me.TxtCodigo_Dist.TabIndex = 10
        Me.TxtCodigo_Dist.Text = "0"
        'TH_Frm_Ingreso_Distributivo_Cargos
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1024, 512)
        Me.Controls.Add(Me.TxtCodigo_Dist)
        Me.Controls.Add(Me.Grid1)
        Me.Name = "TH_Frm_Ingreso_Distributivo_Cargos"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.TxtCodigo_Dist, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents TxtCodigo_Dist As System.Windows.Forms.TextBox
End Class
