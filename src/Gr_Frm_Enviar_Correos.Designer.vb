<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Gr_Frm_Enviar_Correos
    Inherits FrmClaseDialogo

    'Descartar reemplazos de formulario para limpiar la lista de componentes.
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
        Me.ChkMarcarTodos = New System.Windows.Forms.CheckBox()
        Me.TxtAsunto = New System.Windows.Forms.TextBox()
        Me.TxtMensaje = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ChkVerEnviados = New System.Windows.Forms.CheckBox()
        Me.LblMensaje = New System.Windows.Forms.Label()
        Me.CntBuscaPor.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(5, 5)
        Me.LblTitulo.Size = New System.Drawing.Size(1015, 23)
        Me.LblTitulo.Text = "ENVIAR CORREO ELECTRÓNICO DE NOTIFICACIONES"
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Image = My.Resources.Resources.Btn_EnviarMail
        Me.CmdAceptar.Text = "Enviar"
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(12, 59)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.Size = New System.Drawing.Size(1000, 365)
        Me.Grid1.TabIndex = 9
        '
        'ChkMarcarTodos
        '
        Me.ChkMarcarTodos.AutoSize = True
        Me.ChkMarcarTodos.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkMarcarTodos.Checked = True
        Me.ChkMarcarTodos.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkMarcarTodos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkMarcarTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkMarcarTodos.Location = New System.Drawing.Point(822, 36)
        Me.ChkMarcarTodos.Name = "ChkMarcarTodos"
        Me.ChkMarcarTodos.Size = New System.Drawing.Size(178, 17)
        Me.ChkMarcarTodos.TabIndex = 10
        Me.ChkMarcarTodos.Text = "Marcar / Desmarcar Todos"
        Me.ChkMarcarTodos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ChkMarcarTodos.UseVisualStyleBackColor = True
        '
        'TxtAsunto
        '
        Me.TxtAsunto.Location = New System.Drawing.Point(562, 452)
        Me.TxtAsunto.Name = "TxtAsunto"
        Me.TxtAsunto.Size = New System.Drawing.Size(304, 20)
        Me.TxtAsunto.TabIndex = 11
        '
        'TxtMensaje
        '
        Me.TxtMensaje.Location = New System.Drawing.Point(562, 478)
        Me.TxtMensaje.Name = "TxtMensaje"
        Me.TxtMensaje.Size = New System.Drawing.Size(304, 20)
        Me.TxtMensaje.TabIndex = 12
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(506, 455)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Asunto:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(498, 482)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 13)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Mensaje:"
        '
        'ChkVerEnviados
        '
        Me.ChkVerEnviados.AutoSize = True
        Me.ChkVerEnviados.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkVerEnviados.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkVerEnviados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkVerEnviados.Location = New System.Drawing.Point(715, 36)
        Me.ChkVerEnviados.Name = "ChkVerEnviados"
        Me.ChkVerEnviados.Size = New System.Drawing.Size(101, 17)
        Me.ChkVerEnviados.TabIndex = 15
        Me.ChkVerEnviados.Text = "Ver Enviados"
        Me.ChkVerEnviados.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ChkVerEnviados.UseVisualStyleBackColor = True
        '
        'LblMensaje
        '
        Me.LblMensaje.AutoSize = True
        Me.LblMensaje.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMensaje.ForeColor = System.Drawing.Color.Maroon
        Me.LblMensaje.Location = New System.Drawing.Point(657, 429)
        Me.LblMensaje.Name = "LblMensaje"
        Me.LblMensaje.Size = New System.Drawing.Size(355, 13)
        Me.LblMensaje.TabIndex = 16
        Me.LblMensaje.Text = "EL USUARIO NO TIENE DEFINIDO UN CORREO DE SALIDA"
        Me.LblMensaje.Visible = False
        '
        'Gr_Frm_Enviar_Correos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1024, 509)
        Me.Controls.Add(Me.LblMensaje)
        Me.Controls.Add(Me.ChkVerEnviados)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtMensaje)
        Me.Controls.Add(Me.TxtAsunto)
        Me.Controls.Add(Me.ChkMarcarTodos)
        Me.Controls.Add(Me.Grid1)
        Me.Name = "Gr_Frm_Enviar_Correos"
        Me.Text = "Dialogo - [FrmClaseDialogo]"
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.ChkMarcarTodos, 0)
        Me.Controls.SetChildIndex(Me.TxtAsunto, 0)
        Me.Controls.SetChildIndex(Me.TxtMensaje, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.ChkVerEnviados, 0)
        Me.Controls.SetChildIndex(Me.LblMensaje, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents ChkMarcarTodos As System.Windows.Forms.CheckBox
    Friend WithEvents TxtAsunto As System.Windows.Forms.TextBox
    Friend WithEvents TxtMensaje As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ChkVerEnviados As System.Windows.Forms.CheckBox
    Friend WithEvents LblMensaje As System.Windows.Forms.Label
End Class
