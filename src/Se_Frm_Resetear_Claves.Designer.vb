<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Se_Frm_Resetear_Claves
    Inherits PrilaTor.FrmClaseDialogo

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.RbtUsuariosEmpleados1 = New System.Windows.Forms.RadioButton()
        Me.RbtUsuariosEmpleados2 = New System.Windows.Forms.RadioButton()
        Me.CntBuscaPor.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(708, 466)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(7, -1)
        Me.LblTitulo.Size = New System.Drawing.Size(756, 23)
        Me.LblTitulo.Text = "RESETEAR CLAVES"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Location = New System.Drawing.Point(12, 477)
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(634, 465)
        Me.CmdAceptar.Text = "Resetear"
        '
        'LblNroRegistros
        '
        Me.LblNroRegistros.Location = New System.Drawing.Point(17, 462)
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(12, 46)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.Size = New System.Drawing.Size(767, 414)
        Me.Grid1.TabIndex = 9
        '
        'RbtUsuariosEmpleados1
        '
        Me.RbtUsuariosEmpleados1.AutoSize = True
        Me.RbtUsuariosEmpleados1.Checked = True
        Me.RbtUsuariosEmpleados1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RbtUsuariosEmpleados1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbtUsuariosEmpleados1.Location = New System.Drawing.Point(155, 25)
        Me.RbtUsuariosEmpleados1.Name = "RbtUsuariosEmpleados1"
        Me.RbtUsuariosEmpleados1.Size = New System.Drawing.Size(216, 17)
        Me.RbtUsuariosEmpleados1.TabIndex = 10
        Me.RbtUsuariosEmpleados1.TabStop = True
        Me.RbtUsuariosEmpleados1.Text = "USUARIOS - (Sistema Financiero)"
        Me.RbtUsuariosEmpleados1.UseVisualStyleBackColor = True
        '
        'RbtUsuariosEmpleados2
        '
        Me.RbtUsuariosEmpleados2.AutoSize = True
        Me.RbtUsuariosEmpleados2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RbtUsuariosEmpleados2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbtUsuariosEmpleados2.Location = New System.Drawing.Point(437, 25)
        Me.RbtUsuariosEmpleados2.Name = "RbtUsuariosEmpleados2"
        Me.RbtUsuariosEmpleados2.Size = New System.Drawing.Size(199, 17)
        Me.RbtUsuariosEmpleados2.TabIndex = 11
        Me.RbtUsuariosEmpleados2.Text = "EMPLEADOS - (Módulos WEB)"
        Me.RbtUsuariosEmpleados2.UseVisualStyleBackColor = True
        '
        'Se_Frm_Resetear_Claves
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(791, 529)
        Me.Controls.Add(Me.RbtUsuariosEmpleados2)
        Me.Controls.Add(Me.RbtUsuariosEmpleados1)
        Me.Controls.Add(Me.Grid1)
        Me.Name = "Se_Frm_Resetear_Claves"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.LblNroRegistros, 0)
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.RbtUsuariosEmpleados1, 0)
        Me.Controls.SetChildIndex(Me.RbtUsuariosEmpleados2, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Grid1 As DataGridView
    Friend WithEvents RbtUsuariosEmpleados1 As RadioButton
    Friend WithEvents RbtUsuariosEmpleados2 As RadioButton
End Class
