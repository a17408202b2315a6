<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Re_Frm_Calculo_Avaluo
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
        Me.Txtmonto = New System.Windows.Forms.TextBox()
        Me.txtRcd_tasa = New System.Windows.Forms.TextBox()
        Me.Txttotal = New System.Windows.Forms.TextBox()
        Me.TxtrbrId = New System.Windows.Forms.TextBox()
        Me.chkRubro_TD = New System.Windows.Forms.CheckBox()
        Me.chkSectorPublico = New System.Windows.Forms.CheckBox()
        Me.chkTerceraEdad = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CntBuscaPor.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(351, 137)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(458, 23)
        Me.LblTitulo.Text = "DIGITE AVALUO"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Visible = False
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(274, 137)
        '
        'Txtmonto
        '
        Me.Txtmonto.Location = New System.Drawing.Point(192, 46)
        Me.Txtmonto.Name = "Txtmonto"
        Me.Txtmonto.Size = New System.Drawing.Size(127, 20)
        Me.Txtmonto.TabIndex = 11
        Me.Txtmonto.Text = "0.00"
        Me.Txtmonto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRcd_tasa
        '
        Me.txtRcd_tasa.Location = New System.Drawing.Point(192, 72)
        Me.txtRcd_tasa.Name = "txtRcd_tasa"
        Me.txtRcd_tasa.ReadOnly = True
        Me.txtRcd_tasa.Size = New System.Drawing.Size(127, 20)
        Me.txtRcd_tasa.TabIndex = 12
        Me.txtRcd_tasa.Text = "0.00"
        Me.txtRcd_tasa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txttotal
        '
        Me.Txttotal.Location = New System.Drawing.Point(192, 98)
        Me.Txttotal.Name = "Txttotal"
        Me.Txttotal.Size = New System.Drawing.Size(127, 20)
        Me.Txttotal.TabIndex = 13
        Me.Txttotal.Text = "0.00"
        Me.Txttotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtrbrId
        '
        Me.TxtrbrId.Location = New System.Drawing.Point(472, 26)
        Me.TxtrbrId.Name = "TxtrbrId"
        Me.TxtrbrId.ReadOnly = True
        Me.TxtrbrId.Size = New System.Drawing.Size(59, 20)
        Me.TxtrbrId.TabIndex = 14
        Me.TxtrbrId.Text = "0.00"
        Me.TxtrbrId.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtrbrId.Visible = False
        '
        'chkRubro_TD
        '
        Me.chkRubro_TD.AutoSize = True
        Me.chkRubro_TD.Location = New System.Drawing.Point(21, 154)
        Me.chkRubro_TD.Name = "chkRubro_TD"
        Me.chkRubro_TD.Size = New System.Drawing.Size(81, 17)
        Me.chkRubro_TD.TabIndex = 15
        Me.chkRubro_TD.Text = "CheckBox1"
        Me.chkRubro_TD.UseVisualStyleBackColor = True
        Me.chkRubro_TD.Visible = False
        '
        'chkSectorPublico
        '
        Me.chkSectorPublico.AutoSize = True
        Me.chkSectorPublico.Location = New System.Drawing.Point(21, 177)
        Me.chkSectorPublico.Name = "chkSectorPublico"
        Me.chkSectorPublico.Size = New System.Drawing.Size(81, 17)
        Me.chkSectorPublico.TabIndex = 16
        Me.chkSectorPublico.Text = "CheckBox2"
        Me.chkSectorPublico.UseVisualStyleBackColor = True
        Me.chkSectorPublico.Visible = False
        '
        'chkTerceraEdad
        '
        Me.chkTerceraEdad.AutoSize = True
        Me.chkTerceraEdad.Location = New System.Drawing.Point(450, 53)
        Me.chkTerceraEdad.Name = "chkTerceraEdad"
        Me.chkTerceraEdad.Size = New System.Drawing.Size(81, 17)
        Me.chkTerceraEdad.TabIndex = 17
        Me.chkTerceraEdad.Text = "CheckBox3"
        Me.chkTerceraEdad.UseVisualStyleBackColor = True
        Me.chkTerceraEdad.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(139, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Avaluo:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(150, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 13)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Tasa:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(143, 102)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 13)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "Monto:"
        '
        'Re_Frm_Calculo_Avaluo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(459, 210)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkTerceraEdad)
        Me.Controls.Add(Me.chkSectorPublico)
        Me.Controls.Add(Me.chkRubro_TD)
        Me.Controls.Add(Me.TxtrbrId)
        Me.Controls.Add(Me.Txttotal)
        Me.Controls.Add(Me.txtRcd_tasa)
        Me.Controls.Add(Me.Txtmonto)
        Me.Name = "Re_Frm_Calculo_Avaluo"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.LblNroRegistros, 0)
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.TxtSeEjecutaV1, 0)
        Me.Controls.SetChildIndex(Me.Txtmonto, 0)
        Me.Controls.SetChildIndex(Me.txtRcd_tasa, 0)
        Me.Controls.SetChildIndex(Me.Txttotal, 0)
        Me.Controls.SetChildIndex(Me.TxtrbrId, 0)
        Me.Controls.SetChildIndex(Me.chkRubro_TD, 0)
        Me.Controls.SetChildIndex(Me.chkSectorPublico, 0)
        Me.Controls.SetChildIndex(Me.chkTerceraEdad, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Txtmonto As System.Windows.Forms.TextBox
    Friend WithEvents txtRcd_tasa As System.Windows.Forms.TextBox
    Friend WithEvents Txttotal As System.Windows.Forms.TextBox
    Friend WithEvents TxtrbrId As System.Windows.Forms.TextBox
    Friend WithEvents chkRubro_TD As System.Windows.Forms.CheckBox
    Friend WithEvents chkSectorPublico As System.Windows.Forms.CheckBox
    Friend WithEvents chkTerceraEdad As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
