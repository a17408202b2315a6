<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TH_Frm_Lista_Historico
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
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.ChkVerInactivos = New System.Windows.Forms.CheckBox()
        Me.CntBuscaPor.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(905, 457)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(976, 23)
        Me.LblTitulo.Text = "REPORTE DATOS HISTORICOS"
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(817, 457)
        Me.CmdAceptar.Size = New System.Drawing.Size(82, 57)
        Me.CmdAceptar.Text = "Ver Detalle"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(12, 45)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Size = New System.Drawing.Size(964, 402)
        Me.DataGridView1.TabIndex = 9
        '
        'ChkVerInactivos
        '
        Me.ChkVerInactivos.AutoSize = True
        Me.ChkVerInactivos.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkVerInactivos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkVerInactivos.Location = New System.Drawing.Point(875, 22)
        Me.ChkVerInactivos.Name = "ChkVerInactivos"
        Me.ChkVerInactivos.Size = New System.Drawing.Size(101, 17)
        Me.ChkVerInactivos.TabIndex = 10
        Me.ChkVerInactivos.Text = "Ver Inactivos"
        Me.ChkVerInactivos.UseVisualStyleBackColor = True
        '
        'TH_Frm_Lista_Historico
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(988, 522)
        Me.Controls.Add(Me.ChkVerInactivos)
        Me.Controls.Add(Me.DataGridView1)
        Me.Name = "TH_Frm_Lista_Historico"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.DataGridView1, 0)
        Me.Controls.SetChildIndex(Me.ChkVerInactivos, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ChkVerInactivos As System.Windows.Forms.CheckBox
End Class
