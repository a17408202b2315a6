<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Re_Frm_Buscar_Rubro
    Inherits PrilaTor.FrmClaseBuscar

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
        Me.TxtRcdId = New System.Windows.Forms.TextBox()
        Me.Txtid_rubtasa = New System.Windows.Forms.TextBox()
        Me.CntBuscaPor.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(559, 443)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(630, 23)
        Me.LblTitulo.Text = "BUSCAR RUBRO"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Location = New System.Drawing.Point(12, 468)
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(482, 443)
        '
        'LblNroRegistros
        '
        Me.LblNroRegistros.Location = New System.Drawing.Point(12, 443)
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(12, 26)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid1.Size = New System.Drawing.Size(616, 411)
        Me.Grid1.TabIndex = 15
        '
        'TxtRcdId
        '
        Me.TxtRcdId.Location = New System.Drawing.Point(429, 456)
        Me.TxtRcdId.Name = "TxtRcdId"
        Me.TxtRcdId.Size = New System.Drawing.Size(47, 20)
        Me.TxtRcdId.TabIndex = 16
        Me.TxtRcdId.Text = "0"
        Me.TxtRcdId.Visible = False
        '
        'Txtid_rubtasa
        '
        Me.Txtid_rubtasa.Location = New System.Drawing.Point(429, 475)
        Me.Txtid_rubtasa.Name = "Txtid_rubtasa"
        Me.Txtid_rubtasa.Size = New System.Drawing.Size(47, 20)
        Me.Txtid_rubtasa.TabIndex = 17
        Me.Txtid_rubtasa.Visible = False
        '
        'Re_Frm_Buscar_Rubro
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(640, 510)
        Me.Controls.Add(Me.Txtid_rubtasa)
        Me.Controls.Add(Me.TxtRcdId)
        Me.Controls.Add(Me.Grid1)
        Me.Name = "Re_Frm_Buscar_Rubro"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.LblNroRegistros, 0)
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.TxtSeEjecutaV1, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.TxtRcdId, 0)
        Me.Controls.SetChildIndex(Me.Txtid_rubtasa, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents TxtRcdId As System.Windows.Forms.TextBox
    Friend WithEvents Txtid_rubtasa As System.Windows.Forms.TextBox
End Class
