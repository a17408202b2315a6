<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Se_Frm_Buscar_Usuarios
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
        Me.ChkVerInactivos = New System.Windows.Forms.CheckBox()
        Me.CntBuscaPor.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(689, 464)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(1, 9)
        Me.LblTitulo.Size = New System.Drawing.Size(768, 23)
        Me.LblTitulo.Text = "BUSCAR USUARIOS"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Location = New System.Drawing.Point(21, 476)
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(615, 463)
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(21, 58)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.Size = New System.Drawing.Size(739, 395)
        Me.Grid1.TabIndex = 9
        '
        'ChkVerInactivos
        '
        Me.ChkVerInactivos.AutoSize = True
        Me.ChkVerInactivos.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkVerInactivos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkVerInactivos.Location = New System.Drawing.Point(659, 35)
        Me.ChkVerInactivos.Name = "ChkVerInactivos"
        Me.ChkVerInactivos.Size = New System.Drawing.Size(101, 17)
        Me.ChkVerInactivos.TabIndex = 10
        Me.ChkVerInactivos.Text = "Ver Inactivos"
        Me.ChkVerInactivos.UseVisualStyleBackColor = True
        '
        'Se_Frm_Buscar_Usuarios
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(781, 529)
        Me.Controls.Add(Me.ChkVerInactivos)
        Me.Controls.Add(Me.Grid1)
        Me.Name = "Se_Frm_Buscar_Usuarios"
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.ChkVerInactivos, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents ChkVerInactivos As System.Windows.Forms.CheckBox
End Class
