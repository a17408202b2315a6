<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ro_Frm_Activar_Desativar_Asistencia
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
        Me.ChkActiva = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ActivaPorEmpleado = New System.Windows.Forms.RadioButton()
        Me.ActivaTodos = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.FechaDesde = New System.Windows.Forms.DateTimePicker()
        Me.FechaHasta = New System.Windows.Forms.DateTimePicker()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.ChkActualiza = New System.Windows.Forms.CheckBox()
        Me.CntBuscaPor.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(734, 473)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(-3, -2)
        Me.LblTitulo.Size = New System.Drawing.Size(646, 23)
        Me.LblTitulo.Text = "ACTIVAR / DESACTIVAR REGISTRO DE ASISTENCIA (WEB)"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Location = New System.Drawing.Point(12, 473)
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(660, 472)
        Me.CmdAceptar.Visible = False
        '
        'ChkActiva
        '
        Me.ChkActiva.AutoSize = True
        Me.ChkActiva.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkActiva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkActiva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkActiva.Location = New System.Drawing.Point(12, 58)
        Me.ChkActiva.Name = "ChkActiva"
        Me.ChkActiva.Size = New System.Drawing.Size(197, 17)
        Me.ChkActiva.TabIndex = 9
        Me.ChkActiva.Text = "Activar Registro de Asistencia"
        Me.ChkActiva.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.ActivaPorEmpleado)
        Me.Panel1.Controls.Add(Me.ActivaTodos)
        Me.Panel1.Enabled = False
        Me.Panel1.Location = New System.Drawing.Point(342, 43)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(197, 48)
        Me.Panel1.TabIndex = 10
        '
        'ActivaPorEmpleado
        '
        Me.ActivaPorEmpleado.AutoSize = True
        Me.ActivaPorEmpleado.Checked = True
        Me.ActivaPorEmpleado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ActivaPorEmpleado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActivaPorEmpleado.Location = New System.Drawing.Point(3, 26)
        Me.ActivaPorEmpleado.Name = "ActivaPorEmpleado"
        Me.ActivaPorEmpleado.Size = New System.Drawing.Size(103, 17)
        Me.ActivaPorEmpleado.TabIndex = 1
        Me.ActivaPorEmpleado.TabStop = True
        Me.ActivaPorEmpleado.Text = "Por Empleado"
        Me.ActivaPorEmpleado.UseVisualStyleBackColor = True
        '
        'ActivaTodos
        '
        Me.ActivaTodos.AutoSize = True
        Me.ActivaTodos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ActivaTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActivaTodos.Location = New System.Drawing.Point(3, 3)
        Me.ActivaTodos.Name = "ActivaTodos"
        Me.ActivaTodos.Size = New System.Drawing.Size(60, 17)
        Me.ActivaTodos.TabIndex = 0
        Me.ActivaTodos.Text = "Todos"
        Me.ActivaTodos.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(224, 59)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(114, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Tipo de Activación"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(554, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 13)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Desde:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(557, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Hasta:"
        '
        'FechaDesde
        '
        Me.FechaDesde.Enabled = False
        Me.FechaDesde.Location = New System.Drawing.Point(605, 43)
        Me.FechaDesde.Name = "FechaDesde"
        Me.FechaDesde.Size = New System.Drawing.Size(199, 20)
        Me.FechaDesde.TabIndex = 14
        '
        'FechaHasta
        '
        Me.FechaHasta.Enabled = False
        Me.FechaHasta.Location = New System.Drawing.Point(605, 69)
        Me.FechaHasta.Name = "FechaHasta"
        Me.FechaHasta.Size = New System.Drawing.Size(199, 20)
        Me.FechaHasta.TabIndex = 15
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(12, 101)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.Size = New System.Drawing.Size(793, 366)
        Me.Grid1.TabIndex = 16
        '
        'ChkActualiza
        '
        Me.ChkActualiza.AutoSize = True
        Me.ChkActualiza.Location = New System.Drawing.Point(23, 81)
        Me.ChkActualiza.Name = "ChkActualiza"
        Me.ChkActualiza.Size = New System.Drawing.Size(81, 17)
        Me.ChkActualiza.TabIndex = 17
        Me.ChkActualiza.Text = "CheckBox1"
        Me.ChkActualiza.UseVisualStyleBackColor = True
        Me.ChkActualiza.Visible = False
        '
        'Ro_Frm_Activar_Desativar_Asistencia
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(821, 534)
        Me.Controls.Add(Me.ChkActualiza)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.FechaHasta)
        Me.Controls.Add(Me.FechaDesde)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ChkActiva)
        Me.Name = "Ro_Frm_Activar_Desativar_Asistencia"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.ChkActiva, 0)
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.FechaDesde, 0)
        Me.Controls.SetChildIndex(Me.FechaHasta, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.ChkActualiza, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ChkActiva As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ActivaPorEmpleado As System.Windows.Forms.RadioButton
    Friend WithEvents ActivaTodos As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents FechaDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents FechaHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents ChkActualiza As System.Windows.Forms.CheckBox
End Class
