<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Re_Frm_Secuencias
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
        Me.CntTextos = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtTelefon1 = New System.Windows.Forms.TextBox()
        Me.TxtDescrip = New System.Windows.Forms.TextBox()
        Me.TxtCodigo = New System.Windows.Forms.TextBox()
        Me.PnlControles.SuspendLayout()
        Me.PnlNavegacion.SuspendLayout()
        Me.PnlNroConsedoc.SuspendLayout()
        Me.CntBuscarPorAbc.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CntTextos.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(557, 189)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(635, 23)
        Me.LblTitulo.Text = "SECUENCIA DE FACTURAS DE RECAUDACIÓN"
        '
        'CmdImprimir
        '
        Me.CmdImprimir.Location = New System.Drawing.Point(331, 1)
        Me.CmdImprimir.Visible = False
        '
        'CmdNuevo
        '
        Me.CmdNuevo.Location = New System.Drawing.Point(176, 1)
        Me.CmdNuevo.TabStop = False
        Me.CmdNuevo.Visible = False
        '
        'CmdEliminar
        '
        Me.CmdEliminar.Visible = False
        '
        'CmdBuscar
        '
        Me.CmdBuscar.Location = New System.Drawing.Point(277, 1)
        Me.CmdBuscar.Visible = False
        '
        'PnlControles
        '
        Me.PnlControles.Location = New System.Drawing.Point(8, 182)
        Me.PnlControles.Size = New System.Drawing.Size(168, 64)
        '
        'LblEstado
        '
        Me.LblEstado.Location = New System.Drawing.Point(864, 0)
        '
        'PnlNroConsedoc
        '
        Me.PnlNroConsedoc.Location = New System.Drawing.Point(8, 346)
        '
        'TxtSeEjecutaV1
        '
        Me.TxtSeEjecutaV1.Text = "0"
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(15, 26)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.Size = New System.Drawing.Size(607, 150)
        Me.Grid1.TabIndex = 16
        '
        'CntTextos
        '
        Me.CntTextos.Controls.Add(Me.Label3)
        Me.CntTextos.Controls.Add(Me.Label2)
        Me.CntTextos.Controls.Add(Me.Label1)
        Me.CntTextos.Controls.Add(Me.TxtTelefon1)
        Me.CntTextos.Controls.Add(Me.TxtDescrip)
        Me.CntTextos.Controls.Add(Me.TxtCodigo)
        Me.CntTextos.Location = New System.Drawing.Point(152, 54)
        Me.CntTextos.Name = "CntTextos"
        Me.CntTextos.Size = New System.Drawing.Size(334, 93)
        Me.CntTextos.TabIndex = 17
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
        Me.Label2.Location = New System.Drawing.Point(1, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(202, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Establecimiento-Punto de Emisión:"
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
        'Re_Frm_Secuencias
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(631, 250)
        Me.Controls.Add(Me.CntTextos)
        Me.Controls.Add(Me.Grid1)
        Me.Name = "Re_Frm_Secuencias"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.TxtPk, 0)
        Me.Controls.SetChildIndex(Me.TxtSeEjecutaV1, 0)
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.PnlControles, 0)
        Me.Controls.SetChildIndex(Me.LblEstado, 0)
        Me.Controls.SetChildIndex(Me.PnlNavegacion, 0)
        Me.Controls.SetChildIndex(Me.PnlNroConsedoc, 0)
        Me.Controls.SetChildIndex(Me.LblNroRegistrosABC, 0)
        Me.Controls.SetChildIndex(Me.CntBuscarPorAbc, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.CntTextos, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.PnlControles.ResumeLayout(False)
        Me.PnlControles.PerformLayout()
        Me.PnlNavegacion.ResumeLayout(False)
        Me.PnlNroConsedoc.ResumeLayout(False)
        Me.PnlNroConsedoc.PerformLayout()
        Me.CntBuscarPorAbc.ResumeLayout(False)
        Me.CntBuscarPorAbc.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CntTextos.ResumeLayout(False)
        Me.CntTextos.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Grid1 As DataGridView
    Friend WithEvents CntTextos As Panel
    Friend WithEvents TxtTelefon1 As TextBox
    Friend WithEvents TxtDescrip As TextBox
    Friend WithEvents TxtCodigo As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
End Class
