<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class In_Frm_Buscar_Item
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
        Me.GridView1 = New System.Windows.Forms.DataGridView()
        Me.TxtCodBodega = New System.Windows.Forms.TextBox()
        Me.ChkVerTodosInPlacta = New System.Windows.Forms.CheckBox()
        Me.TxtIngGas = New System.Windows.Forms.TextBox()
        Me.CntBuscaPor.SuspendLayout()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(889, 23)
        Me.LblTitulo.Text = "BUSCAR ITEM"
        '
        'GridView1
        '
        Me.GridView1.AllowUserToAddRows = False
        Me.GridView1.AllowUserToDeleteRows = False
        Me.GridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridView1.Location = New System.Drawing.Point(15, 38)
        Me.GridView1.Name = "GridView1"
        Me.GridView1.ReadOnly = True
        Me.GridView1.Size = New System.Drawing.Size(860, 406)
        Me.GridView1.TabIndex = 9
        '
        'TxtCodBodega
        '
        Me.TxtCodBodega.Location = New System.Drawing.Point(528, 474)
        Me.TxtCodBodega.Name = "TxtCodBodega"
        Me.TxtCodBodega.Size = New System.Drawing.Size(100, 20)
        Me.TxtCodBodega.TabIndex = 10
        Me.TxtCodBodega.Visible = False
        '
        'ChkVerTodosInPlacta
        '
        Me.ChkVerTodosInPlacta.AutoSize = True
        Me.ChkVerTodosInPlacta.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkVerTodosInPlacta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkVerTodosInPlacta.Location = New System.Drawing.Point(789, 18)
        Me.ChkVerTodosInPlacta.Name = "ChkVerTodosInPlacta"
        Me.ChkVerTodosInPlacta.Size = New System.Drawing.Size(84, 17)
        Me.ChkVerTodosInPlacta.TabIndex = 11
        Me.ChkVerTodosInPlacta.Text = "Ver Todos"
        Me.ChkVerTodosInPlacta.UseVisualStyleBackColor = True
        '
        'TxtIngGas
        '
        Me.TxtIngGas.Location = New System.Drawing.Point(422, 474)
        Me.TxtIngGas.Name = "TxtIngGas"
        Me.TxtIngGas.Size = New System.Drawing.Size(100, 20)
        Me.TxtIngGas.TabIndex = 12
        Me.TxtIngGas.Visible = False
        '
        'In_Frm_Buscar_Item
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(890, 519)
        Me.Controls.Add(Me.TxtIngGas)
        Me.Controls.Add(Me.ChkVerTodosInPlacta)
        Me.Controls.Add(Me.TxtCodBodega)
        Me.Controls.Add(Me.GridView1)
        Me.Name = "In_Frm_Buscar_Item"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.GridView1, 0)
        Me.Controls.SetChildIndex(Me.TxtCodBodega, 0)
        Me.Controls.SetChildIndex(Me.ChkVerTodosInPlacta, 0)
        Me.Controls.SetChildIndex(Me.TxtIngGas, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TxtCodBodega As System.Windows.Forms.TextBox
    Friend WithEvents ChkVerTodosInPlacta As System.Windows.Forms.CheckBox
    Friend WithEvents TxtIngGas As System.Windows.Forms.TextBox
End Class
