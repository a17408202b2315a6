<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pr_Frm_Consulta_Certificados_Compromisos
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtSigAcuTip = New System.Windows.Forms.TextBox()
        Me.Txtacu_tip = New System.Windows.Forms.TextBox()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtValorCertificado = New System.Windows.Forms.TextBox()
        Me.TxtValorUtilizado = New System.Windows.Forms.TextBox()
        Me.TxtValorPorUtilizar = New System.Windows.Forms.TextBox()
        Me.TxtTotalCertificado = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.BtnBuscar = New System.Windows.Forms.Button()
        Me.CntBuscaPor.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(901, 460)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(983, 23)
        Me.LblTitulo.Text = "CERTIFICADOS  CON COMPROMISOS"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Location = New System.Drawing.Point(418, 468)
        Me.CntBuscaPor.Size = New System.Drawing.Size(50, 46)
        Me.CntBuscaPor.Visible = False
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(827, 459)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(114, 17)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "CERTIFICADO:"
        '
        'TxtSigAcuTip
        '
        Me.TxtSigAcuTip.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSigAcuTip.Location = New System.Drawing.Point(132, 20)
        Me.TxtSigAcuTip.Name = "TxtSigAcuTip"
        Me.TxtSigAcuTip.ReadOnly = True
        Me.TxtSigAcuTip.Size = New System.Drawing.Size(100, 23)
        Me.TxtSigAcuTip.TabIndex = 10
        '
        'Txtacu_tip
        '
        Me.Txtacu_tip.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtacu_tip.Location = New System.Drawing.Point(737, 26)
        Me.Txtacu_tip.Name = "Txtacu_tip"
        Me.Txtacu_tip.ReadOnly = True
        Me.Txtacu_tip.Size = New System.Drawing.Size(100, 23)
        Me.Txtacu_tip.TabIndex = 11
        Me.Txtacu_tip.Visible = False
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(15, 55)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.Size = New System.Drawing.Size(957, 380)
        Me.Grid1.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(34, 446)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(171, 17)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "VALOR CERTIFICADO:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(54, 469)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(151, 17)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "VALOR UTILIZADO:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(28, 497)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(177, 17)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "VALOR POR UTILIZAR:"
        '
        'TxtValorCertificado
        '
        Me.TxtValorCertificado.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtValorCertificado.Location = New System.Drawing.Point(211, 443)
        Me.TxtValorCertificado.Name = "TxtValorCertificado"
        Me.TxtValorCertificado.ReadOnly = True
        Me.TxtValorCertificado.Size = New System.Drawing.Size(126, 23)
        Me.TxtValorCertificado.TabIndex = 16
        Me.TxtValorCertificado.Text = "0.00"
        Me.TxtValorCertificado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtValorUtilizado
        '
        Me.TxtValorUtilizado.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtValorUtilizado.Location = New System.Drawing.Point(211, 468)
        Me.TxtValorUtilizado.Name = "TxtValorUtilizado"
        Me.TxtValorUtilizado.ReadOnly = True
        Me.TxtValorUtilizado.Size = New System.Drawing.Size(126, 23)
        Me.TxtValorUtilizado.TabIndex = 17
        Me.TxtValorUtilizado.Text = "0.00"
        Me.TxtValorUtilizado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtValorPorUtilizar
        '
        Me.TxtValorPorUtilizar.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtValorPorUtilizar.Location = New System.Drawing.Point(211, 494)
        Me.TxtValorPorUtilizar.Name = "TxtValorPorUtilizar"
        Me.TxtValorPorUtilizar.ReadOnly = True
        Me.TxtValorPorUtilizar.Size = New System.Drawing.Size(126, 23)
        Me.TxtValorPorUtilizar.TabIndex = 18
        Me.TxtValorPorUtilizar.Text = "0.00"
        Me.TxtValorPorUtilizar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtTotalCertificado
        '
        Me.TxtTotalCertificado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalCertificado.Location = New System.Drawing.Point(818, 436)
        Me.TxtTotalCertificado.Name = "TxtTotalCertificado"
        Me.TxtTotalCertificado.ReadOnly = True
        Me.TxtTotalCertificado.Size = New System.Drawing.Size(126, 20)
        Me.TxtTotalCertificado.TabIndex = 20
        Me.TxtTotalCertificado.Text = "0.00"
        Me.TxtTotalCertificado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(761, 438)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(51, 13)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "TOTAL:"
        '
        'BtnBuscar
        '
        Me.BtnBuscar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnBuscar.Image = My.Resources.Resources.Btn_Buscar16
        Me.BtnBuscar.Location = New System.Drawing.Point(238, 20)
        Me.BtnBuscar.Name = "BtnBuscar"
        Me.BtnBuscar.Size = New System.Drawing.Size(29, 25)
        Me.BtnBuscar.TabIndex = 21
        Me.BtnBuscar.UseVisualStyleBackColor = True
        '
        'Pr_Frm_Consulta_Certificados_Compromisos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(984, 529)
        Me.Controls.Add(Me.BtnBuscar)
        Me.Controls.Add(Me.TxtTotalCertificado)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtValorPorUtilizar)
        Me.Controls.Add(Me.TxtValorUtilizado)
        Me.Controls.Add(Me.TxtValorCertificado)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.Txtacu_tip)
        Me.Controls.Add(Me.TxtSigAcuTip)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Pr_Frm_Consulta_Certificados_Compromisos"
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.TxtSigAcuTip, 0)
        Me.Controls.SetChildIndex(Me.Txtacu_tip, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.TxtValorCertificado, 0)
        Me.Controls.SetChildIndex(Me.TxtValorUtilizado, 0)
        Me.Controls.SetChildIndex(Me.TxtValorPorUtilizar, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Controls.SetChildIndex(Me.TxtTotalCertificado, 0)
        Me.Controls.SetChildIndex(Me.BtnBuscar, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtSigAcuTip As System.Windows.Forms.TextBox
    Friend WithEvents Txtacu_tip As System.Windows.Forms.TextBox
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtValorCertificado As System.Windows.Forms.TextBox
    Friend WithEvents TxtValorUtilizado As System.Windows.Forms.TextBox
    Friend WithEvents TxtValorPorUtilizar As System.Windows.Forms.TextBox
    Friend WithEvents TxtTotalCertificado As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents BtnBuscar As System.Windows.Forms.Button
End Class
