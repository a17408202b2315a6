<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Re_Frm_Genera_Cpbte_Ajuste
    Inherits FrmClaseDialogo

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
        Me.TxtCodigo = New System.Windows.Forms.TextBox()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.Grid2 = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ChkRemplazarCpbte = New System.Windows.Forms.CheckBox()
        Me.TxtRemplazarCpbte = New System.Windows.Forms.TextBox()
        Me.TxtSigTip = New System.Windows.Forms.TextBox()
        Me.TxtCodigoProy = New System.Windows.Forms.TextBox()
        Me.BtnQuitarAsocia = New System.Windows.Forms.Button()
        Me.TxtTotalDebe = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtTotalHaber = New System.Windows.Forms.TextBox()
        Me.CntBuscaPor.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(917, 479)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(1040, 23)
        Me.LblTitulo.Text = "GENERAR COMPROBANTE DE AJUSTE"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Location = New System.Drawing.Point(12, 484)
        Me.CntBuscaPor.Visible = False
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(843, 478)
        '
        'TxtCodigo
        '
        Me.TxtCodigo.Location = New System.Drawing.Point(912, 26)
        Me.TxtCodigo.Name = "TxtCodigo"
        Me.TxtCodigo.Size = New System.Drawing.Size(100, 20)
        Me.TxtCodigo.TabIndex = 9
        Me.TxtCodigo.Visible = False
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(15, 42)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.Size = New System.Drawing.Size(517, 159)
        Me.Grid1.TabIndex = 10
        '
        'Grid2
        '
        Me.Grid2.AllowUserToAddRows = False
        Me.Grid2.AllowUserToDeleteRows = False
        Me.Grid2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid2.Location = New System.Drawing.Point(12, 222)
        Me.Grid2.Name = "Grid2"
        Me.Grid2.ReadOnly = True
        Me.Grid2.Size = New System.Drawing.Size(976, 234)
        Me.Grid2.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(17, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "PROYECTO"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 206)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(155, 13)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "MOVIMIENTO CONTABLE"
        '
        'ChkRemplazarCpbte
        '
        Me.ChkRemplazarCpbte.AutoSize = True
        Me.ChkRemplazarCpbte.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkRemplazarCpbte.Checked = True
        Me.ChkRemplazarCpbte.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkRemplazarCpbte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkRemplazarCpbte.Location = New System.Drawing.Point(708, 479)
        Me.ChkRemplazarCpbte.Name = "ChkRemplazarCpbte"
        Me.ChkRemplazarCpbte.Size = New System.Drawing.Size(129, 17)
        Me.ChkRemplazarCpbte.TabIndex = 14
        Me.ChkRemplazarCpbte.Text = "Reemplazar Cpbte"
        Me.ChkRemplazarCpbte.UseVisualStyleBackColor = True
        '
        'TxtRemplazarCpbte
        '
        Me.TxtRemplazarCpbte.Location = New System.Drawing.Point(756, 497)
        Me.TxtRemplazarCpbte.Name = "TxtRemplazarCpbte"
        Me.TxtRemplazarCpbte.Size = New System.Drawing.Size(81, 20)
        Me.TxtRemplazarCpbte.TabIndex = 15
        '
        'TxtSigTip
        '
        Me.TxtSigTip.Location = New System.Drawing.Point(708, 498)
        Me.TxtSigTip.Name = "TxtSigTip"
        Me.TxtSigTip.ReadOnly = True
        Me.TxtSigTip.Size = New System.Drawing.Size(42, 20)
        Me.TxtSigTip.TabIndex = 16
        '
        'TxtCodigoProy
        '
        Me.TxtCodigoProy.Location = New System.Drawing.Point(538, 181)
        Me.TxtCodigoProy.Name = "TxtCodigoProy"
        Me.TxtCodigoProy.Size = New System.Drawing.Size(30, 20)
        Me.TxtCodigoProy.TabIndex = 17
        Me.TxtCodigoProy.Visible = False
        '
        'BtnQuitarAsocia
        '
        Me.BtnQuitarAsocia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnQuitarAsocia.Location = New System.Drawing.Point(538, 42)
        Me.BtnQuitarAsocia.Name = "BtnQuitarAsocia"
        Me.BtnQuitarAsocia.Size = New System.Drawing.Size(130, 23)
        Me.BtnQuitarAsocia.TabIndex = 18
        Me.BtnQuitarAsocia.Text = "Quitar Asociación"
        Me.BtnQuitarAsocia.UseVisualStyleBackColor = True
        '
        'TxtTotalDebe
        '
        Me.TxtTotalDebe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalDebe.Location = New System.Drawing.Point(597, 459)
        Me.TxtTotalDebe.Name = "TxtTotalDebe"
        Me.TxtTotalDebe.ReadOnly = True
        Me.TxtTotalDebe.Size = New System.Drawing.Size(98, 20)
        Me.TxtTotalDebe.TabIndex = 19
        Me.TxtTotalDebe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(542, 462)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 13)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "TOTAL:"
        '
        'TxtTotalHaber
        '
        Me.TxtTotalHaber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalHaber.Location = New System.Drawing.Point(701, 459)
        Me.TxtTotalHaber.Name = "TxtTotalHaber"
        Me.TxtTotalHaber.ReadOnly = True
        Me.TxtTotalHaber.Size = New System.Drawing.Size(98, 20)
        Me.TxtTotalHaber.TabIndex = 21
        Me.TxtTotalHaber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Re_Frm_Genera_Cpbte_Ajuste
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1024, 541)
        Me.Controls.Add(Me.TxtTotalHaber)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtTotalDebe)
        Me.Controls.Add(Me.BtnQuitarAsocia)
        Me.Controls.Add(Me.TxtCodigoProy)
        Me.Controls.Add(Me.TxtSigTip)
        Me.Controls.Add(Me.TxtRemplazarCpbte)
        Me.Controls.Add(Me.ChkRemplazarCpbte)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Grid2)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.TxtCodigo)
        Me.Name = "Re_Frm_Genera_Cpbte_Ajuste"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.TxtCodigo, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.Grid2, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.ChkRemplazarCpbte, 0)
        Me.Controls.SetChildIndex(Me.TxtRemplazarCpbte, 0)
        Me.Controls.SetChildIndex(Me.TxtSigTip, 0)
        Me.Controls.SetChildIndex(Me.TxtCodigoProy, 0)
        Me.Controls.SetChildIndex(Me.BtnQuitarAsocia, 0)
        Me.Controls.SetChildIndex(Me.TxtTotalDebe, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.TxtTotalHaber, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtCodigo As TextBox
    Friend WithEvents Grid1 As DataGridView
    Friend WithEvents Grid2 As DataGridView
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents ChkRemplazarCpbte As CheckBox
    Friend WithEvents TxtRemplazarCpbte As TextBox
    Friend WithEvents TxtSigTip As TextBox
    Friend WithEvents TxtCodigoProy As TextBox
    Friend WithEvents BtnQuitarAsocia As Button
    Friend WithEvents TxtTotalDebe As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents TxtTotalHaber As TextBox
End Class
