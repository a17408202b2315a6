<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Si_Frm_Tipos_Comprobantes
    Inherits FrmClase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.TxtSigTip = New System.Windows.Forms.TextBox()
        Me.TxtDes_tip = New System.Windows.Forms.TextBox()
        Me.TxtAcu_Tip = New System.Windows.Forms.TextBox()
        Me.ChkReiniciaSec = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PnlControles.SuspendLayout()
        Me.PnlNavegacion.SuspendLayout()
        Me.PnlNroConsedoc.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(782, 458)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(928, 23)
        Me.LblTitulo.Text = "TIPO DE MOVIMIENTOS"
        '
        'CmdNuevo
        '
        Me.CmdNuevo.Location = New System.Drawing.Point(3, 67)
        '
        'PnlControles
        '
        Me.PnlControles.Location = New System.Drawing.Point(12, 451)
        Me.PnlControles.Size = New System.Drawing.Size(167, 59)
        '
        'LblEstado
        '
        Me.LblEstado.Location = New System.Drawing.Point(864, 0)
        '
        'PnlNavegacion
        '
        Me.PnlNavegacion.Location = New System.Drawing.Point(196, 471)
        Me.PnlNavegacion.Visible = False
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(12, 46)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.Size = New System.Drawing.Size(495, 371)
        Me.Grid1.TabIndex = 5
        '
        'TxtSigTip
        '
        Me.TxtSigTip.Enabled = False
        Me.TxtSigTip.Location = New System.Drawing.Point(612, 43)
        Me.TxtSigTip.Name = "TxtSigTip"
        Me.TxtSigTip.Size = New System.Drawing.Size(100, 20)
        Me.TxtSigTip.TabIndex = 6
        '
        'TxtDes_tip
        '
        Me.TxtDes_tip.Enabled = False
        Me.TxtDes_tip.Location = New System.Drawing.Point(612, 69)
        Me.TxtDes_tip.Name = "TxtDes_tip"
        Me.TxtDes_tip.Size = New System.Drawing.Size(235, 20)
        Me.TxtDes_tip.TabIndex = 7
        '
        'TxtAcu_Tip
        '
        Me.TxtAcu_Tip.Enabled = False
        Me.TxtAcu_Tip.Location = New System.Drawing.Point(612, 95)
        Me.TxtAcu_Tip.Name = "TxtAcu_Tip"
        Me.TxtAcu_Tip.Size = New System.Drawing.Size(100, 20)
        Me.TxtAcu_Tip.TabIndex = 8
        '
        'ChkReiniciaSec
        '
        Me.ChkReiniciaSec.AutoSize = True
        Me.ChkReiniciaSec.BackColor = System.Drawing.Color.Transparent
        Me.ChkReiniciaSec.Enabled = False
        Me.ChkReiniciaSec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkReiniciaSec.Location = New System.Drawing.Point(612, 121)
        Me.ChkReiniciaSec.Name = "ChkReiniciaSec"
        Me.ChkReiniciaSec.Size = New System.Drawing.Size(140, 17)
        Me.ChkReiniciaSec.TabIndex = 9
        Me.ChkReiniciaSec.Text = "Reiniciar Secuencia"
        Me.ChkReiniciaSec.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(567, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "TIPO:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(512, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "DESCRIPCION:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(526, 98)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "SECUENCIA:"
        '
        'Si_Frm_Tipos_Comprobantes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(862, 524)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ChkReiniciaSec)
        Me.Controls.Add(Me.TxtAcu_Tip)
        Me.Controls.Add(Me.TxtDes_tip)
        Me.Controls.Add(Me.TxtSigTip)
        Me.Controls.Add(Me.Grid1)
        Me.Name = "Si_Frm_Tipos_Comprobantes"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.PnlNroConsedoc, 0)
        Me.Controls.SetChildIndex(Me.LblEstado, 0)
        Me.Controls.SetChildIndex(Me.PnlNavegacion, 0)
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.PnlControles, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.TxtSigTip, 0)
        Me.Controls.SetChildIndex(Me.TxtDes_tip, 0)
        Me.Controls.SetChildIndex(Me.TxtAcu_Tip, 0)
        Me.Controls.SetChildIndex(Me.ChkReiniciaSec, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.PnlControles.ResumeLayout(False)
        Me.PnlControles.PerformLayout()
        Me.PnlNavegacion.ResumeLayout(False)
        Me.PnlNroConsedoc.ResumeLayout(False)
        Me.PnlNroConsedoc.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Grid1 As DataGridView
    Friend WithEvents TxtSigTip As TextBox
    Friend WithEvents TxtDes_tip As TextBox
    Friend WithEvents TxtAcu_Tip As TextBox
    Friend WithEvents ChkReiniciaSec As CheckBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
End Class
