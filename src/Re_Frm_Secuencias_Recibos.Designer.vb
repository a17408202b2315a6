<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Re_Frm_Secuencias_Recibos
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
        Me.CntTextos = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtTelefon1 = New System.Windows.Forms.TextBox()
        Me.TxtDescrip = New System.Windows.Forms.TextBox()
        Me.TxtCodigo = New System.Windows.Forms.TextBox()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Txtcupocre1 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Txtcupocre2 = New System.Windows.Forms.TextBox()
        Me.PnlControles.SuspendLayout()
        Me.PnlNavegacion.SuspendLayout()
        Me.PnlNroConsedoc.SuspendLayout()
        Me.CntBuscarPorAbc.SuspendLayout()
        Me.CntTextos.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(554, 210)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(632, 23)
        Me.LblTitulo.Text = "SECUENCIA DE RECIBOS"
        '
        'CmdImprimir
        '
        Me.CmdImprimir.Visible = False
        '
        'CmdNuevo
        '
        Me.CmdNuevo.Location = New System.Drawing.Point(171, 3)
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
        Me.PnlControles.Location = New System.Drawing.Point(5, 209)
        Me.PnlControles.Size = New System.Drawing.Size(167, 61)
        '
        'LblEstado
        '
        Me.LblEstado.Location = New System.Drawing.Point(864, 0)
        Me.LblEstado.Visible = False
        '
        'TxtSeEjecutaV1
        '
        Me.TxtSeEjecutaV1.Text = "0"
        '
        'CntTextos
        '
        Me.CntTextos.Controls.Add(Me.Label5)
        Me.CntTextos.Controls.Add(Me.Txtcupocre2)
        Me.CntTextos.Controls.Add(Me.Label4)
        Me.CntTextos.Controls.Add(Me.Txtcupocre1)
        Me.CntTextos.Controls.Add(Me.Label3)
        Me.CntTextos.Controls.Add(Me.Label2)
        Me.CntTextos.Controls.Add(Me.Label1)
        Me.CntTextos.Controls.Add(Me.TxtTelefon1)
        Me.CntTextos.Controls.Add(Me.TxtDescrip)
        Me.CntTextos.Controls.Add(Me.TxtCodigo)
        Me.CntTextos.Location = New System.Drawing.Point(150, 51)
        Me.CntTextos.Name = "CntTextos"
        Me.CntTextos.Size = New System.Drawing.Size(334, 139)
        Me.CntTextos.TabIndex = 19
        Me.CntTextos.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(132, 65)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Secuencia:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(125, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Descripción:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(153, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Código:"
        '
        'TxtTelefon1
        '
        Me.TxtTelefon1.Location = New System.Drawing.Point(206, 62)
        Me.TxtTelefon1.Name = "TxtTelefon1"
        Me.TxtTelefon1.Size = New System.Drawing.Size(100, 20)
        Me.TxtTelefon1.TabIndex = 2
        Me.TxtTelefon1.Text = "0.00"
        Me.TxtTelefon1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtDescrip
        '
        Me.TxtDescrip.Location = New System.Drawing.Point(206, 36)
        Me.TxtDescrip.Name = "TxtDescrip"
        Me.TxtDescrip.ReadOnly = True
        Me.TxtDescrip.Size = New System.Drawing.Size(100, 20)
        Me.TxtDescrip.TabIndex = 1
        '
        'TxtCodigo
        '
        Me.TxtCodigo.Location = New System.Drawing.Point(206, 11)
        Me.TxtCodigo.Name = "TxtCodigo"
        Me.TxtCodigo.ReadOnly = True
        Me.TxtCodigo.Size = New System.Drawing.Size(100, 20)
        Me.TxtCodigo.TabIndex = 0
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(12, 40)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.Size = New System.Drawing.Size(607, 163)
        Me.Grid1.TabIndex = 18
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(72, 92)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(131, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Precio Boleto Adulto :"
        '
        'Txtcupocre1
        '
        Me.Txtcupocre1.Location = New System.Drawing.Point(206, 88)
        Me.Txtcupocre1.Name = "Txtcupocre1"
        Me.Txtcupocre1.Size = New System.Drawing.Size(100, 20)
        Me.Txtcupocre1.TabIndex = 6
        Me.Txtcupocre1.Text = "0.00"
        Me.Txtcupocre1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(80, 116)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(123, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Precio Boleto Niños:"
        '
        'Txtcupocre2
        '
        Me.Txtcupocre2.Location = New System.Drawing.Point(206, 113)
        Me.Txtcupocre2.Name = "Txtcupocre2"
        Me.Txtcupocre2.Size = New System.Drawing.Size(100, 20)
        Me.Txtcupocre2.TabIndex = 8
        Me.Txtcupocre2.Text = "0.00"
        Me.Txtcupocre2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Re_Frm_Secuencias_Recibos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(632, 280)
        Me.Controls.Add(Me.CntTextos)
        Me.Controls.Add(Me.Grid1)
        Me.Name = "Re_Frm_Secuencias_Recibos"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.TxtPk, 0)
        Me.Controls.SetChildIndex(Me.PnlControles, 0)
        Me.Controls.SetChildIndex(Me.LblEstado, 0)
        Me.Controls.SetChildIndex(Me.PnlNavegacion, 0)
        Me.Controls.SetChildIndex(Me.PnlNroConsedoc, 0)
        Me.Controls.SetChildIndex(Me.TxtSeEjecutaV1, 0)
        Me.Controls.SetChildIndex(Me.LblNroRegistrosABC, 0)
        Me.Controls.SetChildIndex(Me.CntBuscarPorAbc, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.CntTextos, 0)
        Me.PnlControles.ResumeLayout(False)
        Me.PnlControles.PerformLayout()
        Me.PnlNavegacion.ResumeLayout(False)
        Me.PnlNroConsedoc.ResumeLayout(False)
        Me.PnlNroConsedoc.PerformLayout()
        Me.CntBuscarPorAbc.ResumeLayout(False)
        Me.CntBuscarPorAbc.PerformLayout()
        Me.CntTextos.ResumeLayout(False)
        Me.CntTextos.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents CntTextos As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtTelefon1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtDescrip As System.Windows.Forms.TextBox
    Friend WithEvents TxtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Txtcupocre2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Txtcupocre1 As System.Windows.Forms.TextBox

End Class
