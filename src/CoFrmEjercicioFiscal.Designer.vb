<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CoFrmEjercicioFiscal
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
        Me.Grid2 = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ChkAbrirCerrar = New System.Windows.Forms.CheckBox()
        Me.PnlNuevo = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtAnio = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtNivAso = New System.Windows.Forms.TextBox()
        Me.TxtIdPer = New System.Windows.Forms.TextBox()
        Me.PnlControles.SuspendLayout()
        Me.PnlNavegacion.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlNuevo.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(604, 436)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 4)
        Me.LblTitulo.Size = New System.Drawing.Size(684, 23)
        Me.LblTitulo.Text = "EJERCICIO FISCAL"
        '
        'CmdEditar
        '
        Me.CmdEditar.Visible = False
        '
        'CmdGrabar
        '
        Me.CmdGrabar.Location = New System.Drawing.Point(62, 2)
        '
        'CmdCancelar
        '
        Me.CmdCancelar.Location = New System.Drawing.Point(122, 2)
        '
        'CmdBuscar
        '
        Me.CmdBuscar.Visible = False
        '
        'CmdImprimir
        '
        Me.CmdImprimir.Visible = False
        '
        'CmdEliminar
        '
        Me.CmdEliminar.Visible = False
        '
        'PnlControles
        '
        Me.PnlControles.Location = New System.Drawing.Point(12, 436)
        Me.PnlControles.Size = New System.Drawing.Size(184, 61)
        '
        'PnlNavegacion
        '
        Me.PnlNavegacion.Visible = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(200, 16)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "EJERCICIOS FISCALES"
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Grid1.Location = New System.Drawing.Point(12, 55)
        Me.Grid1.MultiSelect = False
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid1.Size = New System.Drawing.Size(210, 300)
        Me.Grid1.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(236, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(200, 16)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "PERÍODOS CONTABLES"
        '
        'Grid2
        '
        Me.Grid2.AllowUserToAddRows = False
        Me.Grid2.AllowUserToDeleteRows = False
        Me.Grid2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Grid2.Location = New System.Drawing.Point(236, 55)
        Me.Grid2.MultiSelect = False
        Me.Grid2.Name = "Grid2"
        Me.Grid2.ReadOnly = True
        Me.Grid2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid2.Size = New System.Drawing.Size(436, 300)
        Me.Grid2.TabIndex = 8
        '
        'ChkAbrirCerrar
        '
        Me.ChkAbrirCerrar.AutoSize = True
        Me.ChkAbrirCerrar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkAbrirCerrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkAbrirCerrar.Location = New System.Drawing.Point(236, 362)
        Me.ChkAbrirCerrar.Name = "ChkAbrirCerrar"
        Me.ChkAbrirCerrar.Size = New System.Drawing.Size(221, 17)
        Me.ChkAbrirCerrar.TabIndex = 9
        Me.ChkAbrirCerrar.Text = "Período seleccionado ABIERTO"
        Me.ChkAbrirCerrar.UseVisualStyleBackColor = True
        '
        'PnlNuevo
        '
        Me.PnlNuevo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PnlNuevo.Controls.Add(Me.TxtNivAso)
        Me.PnlNuevo.Controls.Add(Me.Label4)
        Me.PnlNuevo.Controls.Add(Me.TxtAnio)
        Me.PnlNuevo.Controls.Add(Me.Label3)
        Me.PnlNuevo.Enabled = False
        Me.PnlNuevo.Location = New System.Drawing.Point(12, 362)
        Me.PnlNuevo.Name = "PnlNuevo"
        Me.PnlNuevo.Size = New System.Drawing.Size(210, 62)
        Me.PnlNuevo.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Año:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtAnio
        '
        Me.TxtAnio.Location = New System.Drawing.Point(129, 5)
        Me.TxtAnio.MaxLength = 4
        Me.TxtAnio.Name = "TxtAnio"
        Me.TxtAnio.Size = New System.Drawing.Size(70, 20)
        Me.TxtAnio.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 34)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Nivel Asociación:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtNivAso
        '
        Me.TxtNivAso.Location = New System.Drawing.Point(129, 31)
        Me.TxtNivAso.MaxLength = 2
        Me.TxtNivAso.Name = "TxtNivAso"
        Me.TxtNivAso.Size = New System.Drawing.Size(70, 20)
        Me.TxtNivAso.TabIndex = 3
        '
        'TxtIdPer
        '
        Me.TxtIdPer.Location = New System.Drawing.Point(572, 33)
        Me.TxtIdPer.Name = "TxtIdPer"
        Me.TxtIdPer.Size = New System.Drawing.Size(40, 20)
        Me.TxtIdPer.TabIndex = 11
        Me.TxtIdPer.Text = "0"
        Me.TxtIdPer.Visible = False
        '
        'CoFrmEjercicioFiscal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(684, 505)
        Me.Controls.Add(Me.TxtIdPer)
        Me.Controls.Add(Me.PnlNuevo)
        Me.Controls.Add(Me.ChkAbrirCerrar)
        Me.Controls.Add(Me.Grid2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.Label1)
        Me.Name = "CoFrmEjercicioFiscal"
        Me.Text = "Ejercicio Fiscal"
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.PnlControles, 0)
        Me.Controls.SetChildIndex(Me.PnlNavegacion, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Grid2, 0)
        Me.Controls.SetChildIndex(Me.ChkAbrirCerrar, 0)
        Me.Controls.SetChildIndex(Me.PnlNuevo, 0)
        Me.Controls.SetChildIndex(Me.TxtIdPer, 0)
        Me.PnlControles.ResumeLayout(False)
        Me.PnlNavegacion.ResumeLayout(False)
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlNuevo.ResumeLayout(False)
        Me.PnlNuevo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid2 As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ChkAbrirCerrar As System.Windows.Forms.CheckBox
    Friend WithEvents PnlNuevo As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtAnio As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtNivAso As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdPer As System.Windows.Forms.TextBox
End Class
