<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Re_Frm_Registro_Direccion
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
        Me.TxtRcd_id = New System.Windows.Forms.TextBox()
        Me.CmbCanton = New System.Windows.Forms.ComboBox()
        Me.CmbParroquia = New System.Windows.Forms.ComboBox()
        Me.Txtdireccion = New System.Windows.Forms.TextBox()
        Me.Txtsector = New System.Windows.Forms.TextBox()
        Me.Txtlote = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CntBuscaPor.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(462, 164)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(7, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(539, 23)
        Me.LblTitulo.Text = "REGISTRO DE DIRECCION"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Visible = False
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(388, 163)
        '
        'TxtRcd_id
        '
        Me.TxtRcd_id.Location = New System.Drawing.Point(12, 164)
        Me.TxtRcd_id.Name = "TxtRcd_id"
        Me.TxtRcd_id.Size = New System.Drawing.Size(94, 20)
        Me.TxtRcd_id.TabIndex = 17
        Me.TxtRcd_id.Text = "0"
        Me.TxtRcd_id.Visible = False
        '
        'CmbCanton
        '
        Me.CmbCanton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmbCanton.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCanton.FormattingEnabled = True
        Me.CmbCanton.Location = New System.Drawing.Point(114, 38)
        Me.CmbCanton.Name = "CmbCanton"
        Me.CmbCanton.Size = New System.Drawing.Size(250, 21)
        Me.CmbCanton.TabIndex = 18
        '
        'CmbParroquia
        '
        Me.CmbParroquia.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmbParroquia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbParroquia.FormattingEnabled = True
        Me.CmbParroquia.Location = New System.Drawing.Point(114, 62)
        Me.CmbParroquia.Name = "CmbParroquia"
        Me.CmbParroquia.Size = New System.Drawing.Size(250, 21)
        Me.CmbParroquia.TabIndex = 19
        '
        'Txtdireccion
        '
        Me.Txtdireccion.Location = New System.Drawing.Point(114, 86)
        Me.Txtdireccion.MaxLength = 200
        Me.Txtdireccion.Name = "Txtdireccion"
        Me.Txtdireccion.Size = New System.Drawing.Size(419, 20)
        Me.Txtdireccion.TabIndex = 20
        '
        'Txtsector
        '
        Me.Txtsector.Location = New System.Drawing.Point(114, 109)
        Me.Txtsector.MaxLength = 100
        Me.Txtsector.Name = "Txtsector"
        Me.Txtsector.Size = New System.Drawing.Size(250, 20)
        Me.Txtsector.TabIndex = 21
        '
        'Txtlote
        '
        Me.Txtlote.Location = New System.Drawing.Point(114, 132)
        Me.Txtlote.MaxLength = 50
        Me.Txtlote.Name = "Txtlote"
        Me.Txtlote.Size = New System.Drawing.Size(150, 20)
        Me.Txtlote.TabIndex = 22
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(59, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 13)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "Cantón:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(44, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 13)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "Parroquia:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(46, 89)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 13)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "Dirección:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(61, 112)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 13)
        Me.Label4.TabIndex = 26
        Me.Label4.Text = "Sector:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(73, 135)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 13)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "Lote:"
        '
        'Re_Frm_Registro_Direccion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(547, 233)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Txtlote)
        Me.Controls.Add(Me.Txtsector)
        Me.Controls.Add(Me.Txtdireccion)
        Me.Controls.Add(Me.CmbParroquia)
        Me.Controls.Add(Me.CmbCanton)
        Me.Controls.Add(Me.TxtRcd_id)
        Me.Name = "Re_Frm_Registro_Direccion"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.TxtRcd_id, 0)
        Me.Controls.SetChildIndex(Me.CmbCanton, 0)
        Me.Controls.SetChildIndex(Me.CmbParroquia, 0)
        Me.Controls.SetChildIndex(Me.Txtdireccion, 0)
        Me.Controls.SetChildIndex(Me.Txtsector, 0)
        Me.Controls.SetChildIndex(Me.Txtlote, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TxtRcd_id As TextBox
    Friend WithEvents CmbCanton As System.Windows.Forms.ComboBox
    Friend WithEvents CmbParroquia As System.Windows.Forms.ComboBox
    Friend WithEvents Txtdireccion As System.Windows.Forms.TextBox
    Friend WithEvents Txtsector As System.Windows.Forms.TextBox
    Friend WithEvents Txtlote As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
End Class
