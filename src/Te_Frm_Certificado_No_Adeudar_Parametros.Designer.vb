<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Te_Frm_Certificado_No_Adeudar_Parametros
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
        Me.Txtprm_anio = New System.Windows.Forms.TextBox()
        Me.Txtprm_secuen = New System.Windows.Forms.TextBox()
        Me.Txtprm_nro_dias = New System.Windows.Forms.TextBox()
        Me.Txtprm_costo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PnlControles.SuspendLayout()
        Me.PnlNavegacion.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(488, 196)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(-2, 4)
        Me.LblTitulo.Size = New System.Drawing.Size(584, 23)
        Me.LblTitulo.Text = "PARAMETROS DE CERTIFICADO DE NO ADEUDAR"
        '
        'CmdImprimir
        '
        Me.CmdImprimir.Visible = False
        '
        'CmdNuevo
        '
        Me.CmdNuevo.Location = New System.Drawing.Point(245, 1)
        Me.CmdNuevo.Visible = False
        '
        'CmdEliminar
        '
        Me.CmdEliminar.Visible = False
        '
        'CmdBuscar
        '
        Me.CmdBuscar.Visible = False
        '
        'PnlControles
        '
        Me.PnlControles.Location = New System.Drawing.Point(32, 189)
        Me.PnlControles.Size = New System.Drawing.Size(168, 64)
        '
        'LblEstado
        '
        Me.LblEstado.Location = New System.Drawing.Point(864, 0)
        '
        'PnlNavegacion
        '
        Me.PnlNavegacion.Location = New System.Drawing.Point(542, 412)
        '
        'Txtprm_anio
        '
        Me.Txtprm_anio.Location = New System.Drawing.Point(246, 54)
        Me.Txtprm_anio.Name = "Txtprm_anio"
        Me.Txtprm_anio.ReadOnly = True
        Me.Txtprm_anio.Size = New System.Drawing.Size(100, 20)
        Me.Txtprm_anio.TabIndex = 7
        '
        'Txtprm_secuen
        '
        Me.Txtprm_secuen.Enabled = False
        Me.Txtprm_secuen.Location = New System.Drawing.Point(246, 77)
        Me.Txtprm_secuen.Name = "Txtprm_secuen"
        Me.Txtprm_secuen.Size = New System.Drawing.Size(100, 20)
        Me.Txtprm_secuen.TabIndex = 8
        '
        'Txtprm_nro_dias
        '
        Me.Txtprm_nro_dias.Enabled = False
        Me.Txtprm_nro_dias.Location = New System.Drawing.Point(246, 100)
        Me.Txtprm_nro_dias.Name = "Txtprm_nro_dias"
        Me.Txtprm_nro_dias.Size = New System.Drawing.Size(100, 20)
        Me.Txtprm_nro_dias.TabIndex = 9
        '
        'Txtprm_costo
        '
        Me.Txtprm_costo.Enabled = False
        Me.Txtprm_costo.Location = New System.Drawing.Point(246, 123)
        Me.Txtprm_costo.Name = "Txtprm_costo"
        Me.Txtprm_costo.Size = New System.Drawing.Size(100, 20)
        Me.Txtprm_costo.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(205, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "AÑO:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(161, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 13)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "SECUENCIA:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(133, 106)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(109, 13)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "DIAS DURACIÓN:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(189, 127)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "COSTO:"
        '
        'Te_Frm_Certificado_No_Adeudar_Parametros
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(580, 263)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Txtprm_costo)
        Me.Controls.Add(Me.Txtprm_nro_dias)
        Me.Controls.Add(Me.Txtprm_secuen)
        Me.Controls.Add(Me.Txtprm_anio)
        Me.Name = "Te_Frm_Certificado_No_Adeudar_Parametros"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.PnlControles, 0)
        Me.Controls.SetChildIndex(Me.LblEstado, 0)
        Me.Controls.SetChildIndex(Me.PnlNavegacion, 0)
        Me.Controls.SetChildIndex(Me.Txtprm_anio, 0)
        Me.Controls.SetChildIndex(Me.Txtprm_secuen, 0)
        Me.Controls.SetChildIndex(Me.Txtprm_nro_dias, 0)
        Me.Controls.SetChildIndex(Me.Txtprm_costo, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.PnlControles.ResumeLayout(False)
        Me.PnlControles.PerformLayout()
        Me.PnlNavegacion.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Txtprm_anio As TextBox
    Friend WithEvents Txtprm_secuen As TextBox
    Friend WithEvents Txtprm_nro_dias As TextBox
    Friend WithEvents Txtprm_costo As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
End Class
