<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SiFrmTiposComprobantes
    Inherits PrilaTor.FrmClase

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
		Me.TxtNroFila = New System.Windows.Forms.TextBox()
		Me.PnlControles.SuspendLayout()
		Me.PnlNavegacion.SuspendLayout()
		Me.PnlNroConsedoc.SuspendLayout()
		CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'CmdSalir
		'
		Me.CmdSalir.Location = New System.Drawing.Point(610, 464)
		'
		'LblTitulo
		'
		Me.LblTitulo.Location = New System.Drawing.Point(45, 9)
		Me.LblTitulo.Size = New System.Drawing.Size(599, 23)
		Me.LblTitulo.Text = "TIPOS DE COMPROBANTES"
		'
		'CmdImprimir
		'
		Me.CmdImprimir.Visible = False
		'
		'CmdNuevo
		'
		Me.CmdNuevo.Visible = False
		'
		'CmdBuscar
		'
		Me.CmdBuscar.Visible = False
		'
		'PnlControles
		'
		Me.PnlControles.Location = New System.Drawing.Point(12, 460)
		Me.PnlControles.Size = New System.Drawing.Size(166, 61)
		'
		'LblEstado
		'
		Me.LblEstado.Location = New System.Drawing.Point(864, 0)
		'
		'PnlNavegacion
		'
		Me.PnlNavegacion.Location = New System.Drawing.Point(222, 481)
		Me.PnlNavegacion.Visible = False
		'
		'Grid1
		'
		Me.Grid1.AllowUserToAddRows = False
		Me.Grid1.AllowUserToDeleteRows = False
		Me.Grid1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
		Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.Grid1.Cursor = System.Windows.Forms.Cursors.Hand
		Me.Grid1.Location = New System.Drawing.Point(12, 46)
		Me.Grid1.Name = "Grid1"
		Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
		Me.Grid1.ShowEditingIcon = False
		Me.Grid1.Size = New System.Drawing.Size(663, 364)
		Me.Grid1.TabIndex = 5
		'
		'TxtNroFila
		'
		Me.TxtNroFila.Location = New System.Drawing.Point(288, 416)
		Me.TxtNroFila.Name = "TxtNroFila"
		Me.TxtNroFila.Size = New System.Drawing.Size(100, 20)
		Me.TxtNroFila.TabIndex = 7
		Me.TxtNroFila.Text = "0"
		Me.TxtNroFila.Visible = False
		'
		'SiFrmTiposComprobantes
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.ClientSize = New System.Drawing.Size(689, 524)
		Me.Controls.Add(Me.TxtNroFila)
		Me.Controls.Add(Me.Grid1)
		Me.Name = "SiFrmTiposComprobantes"
		Me.Text = "Tipos de Comprobantes"
		Me.Controls.SetChildIndex(Me.LblEstado, 0)
		Me.Controls.SetChildIndex(Me.PnlNavegacion, 0)
		Me.Controls.SetChildIndex(Me.PnlNroConsedoc, 0)
		Me.Controls.SetChildIndex(Me.PnlControles, 0)
		Me.Controls.SetChildIndex(Me.CmdSalir, 0)
		Me.Controls.SetChildIndex(Me.LblTitulo, 0)
		Me.Controls.SetChildIndex(Me.Grid1, 0)
		Me.Controls.SetChildIndex(Me.TxtNroFila, 0)
		Me.PnlControles.ResumeLayout(False)
		Me.PnlControles.PerformLayout()
		Me.PnlNavegacion.ResumeLayout(False)
		Me.PnlNroConsedoc.ResumeLayout(False)
		Me.PnlNroConsedoc.PerformLayout()
		CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
	Friend WithEvents TxtNroFila As System.Windows.Forms.TextBox
End Class
