<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmClaseDialogo
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.LblTitulo = New System.Windows.Forms.Label()
        Me.CntBuscaPor = New System.Windows.Forms.Panel()
        Me.ChkLimite50 = New System.Windows.Forms.CheckBox()
        Me.ChkBuscaPor = New System.Windows.Forms.CheckBox()
        Me.LblBuscaPor = New System.Windows.Forms.Label()
        Me.TxtBuscaPor = New System.Windows.Forms.TextBox()
        Me.CmdAceptar = New System.Windows.Forms.Button()
        Me.TxtSeEjecutaV1 = New System.Windows.Forms.TextBox()
        Me.LblNroRegistros = New System.Windows.Forms.Label()
        Me.CmdImprimir01 = New System.Windows.Forms.Button()
        Me.CntBuscaPor.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdSalir.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdSalir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSalir.Image = Global.PrilaTor.My.Resources.Resources._exit
        Me.CmdSalir.Location = New System.Drawing.Point(946, 445)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(71, 57)
        Me.CmdSalir.TabIndex = 2
        Me.CmdSalir.Text = "Salir"
        Me.CmdSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdSalir.UseVisualStyleBackColor = True
        '
        'LblTitulo
        '
        Me.LblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTitulo.Location = New System.Drawing.Point(74, 9)
        Me.LblTitulo.Name = "LblTitulo"
        Me.LblTitulo.Size = New System.Drawing.Size(861, 23)
        Me.LblTitulo.TabIndex = 3
        Me.LblTitulo.Text = "TITULO"
        Me.LblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CntBuscaPor.Controls.Add(Me.ChkLimite50)
        Me.CntBuscaPor.Controls.Add(Me.ChkBuscaPor)
        Me.CntBuscaPor.Controls.Add(Me.LblBuscaPor)
        Me.CntBuscaPor.Controls.Add(Me.TxtBuscaPor)
        Me.CntBuscaPor.Location = New System.Drawing.Point(12, 473)
        Me.CntBuscaPor.Name = "CntBuscaPor"
        Me.CntBuscaPor.Size = New System.Drawing.Size(398, 27)
        Me.CntBuscaPor.TabIndex = 4
        '
        'ChkLimite50
        '
        Me.ChkLimite50.AutoSize = True
        Me.ChkLimite50.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkLimite50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkLimite50.Location = New System.Drawing.Point(284, 2)
        Me.ChkLimite50.Name = "ChkLimite50"
        Me.ChkLimite50.Size = New System.Drawing.Size(92, 17)
        Me.ChkLimite50.TabIndex = 5
        Me.ChkLimite50.Text = "50 registros"
        Me.ChkLimite50.UseVisualStyleBackColor = True
        Me.ChkLimite50.Visible = False
        '
        'ChkBuscaPor
        '
        Me.ChkBuscaPor.Location = New System.Drawing.Point(6, 40)
        Me.ChkBuscaPor.Name = "ChkBuscaPor"
        Me.ChkBuscaPor.Size = New System.Drawing.Size(21, 18)
        Me.ChkBuscaPor.TabIndex = 4
        Me.ChkBuscaPor.Text = "CheckBox1"
        Me.ChkBuscaPor.UseVisualStyleBackColor = True
        Me.ChkBuscaPor.Visible = False
        '
        'LblBuscaPor
        '
        Me.LblBuscaPor.AutoSize = True
        Me.LblBuscaPor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBuscaPor.Location = New System.Drawing.Point(3, 5)
        Me.LblBuscaPor.Name = "LblBuscaPor"
        Me.LblBuscaPor.Size = New System.Drawing.Size(61, 13)
        Me.LblBuscaPor.TabIndex = 2
        Me.LblBuscaPor.Text = "BUSCAR:"
        '
        'TxtBuscaPor
        '
        Me.TxtBuscaPor.Location = New System.Drawing.Point(66, 2)
        Me.TxtBuscaPor.Name = "TxtBuscaPor"
        Me.TxtBuscaPor.Size = New System.Drawing.Size(212, 20)
        Me.TxtBuscaPor.TabIndex = 1
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdAceptar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAceptar.Image = Global.PrilaTor.My.Resources.Resources.Aceptar
        Me.CmdAceptar.Location = New System.Drawing.Point(872, 444)
        Me.CmdAceptar.Name = "CmdAceptar"
        Me.CmdAceptar.Size = New System.Drawing.Size(71, 57)
        Me.CmdAceptar.TabIndex = 8
        Me.CmdAceptar.Text = "Aceptar"
        Me.CmdAceptar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdAceptar.UseVisualStyleBackColor = True
        '
        'TxtSeEjecutaV1
        '
        Me.TxtSeEjecutaV1.Location = New System.Drawing.Point(912, 14)
        Me.TxtSeEjecutaV1.Name = "TxtSeEjecutaV1"
        Me.TxtSeEjecutaV1.Size = New System.Drawing.Size(100, 20)
        Me.TxtSeEjecutaV1.TabIndex = 10
        Me.TxtSeEjecutaV1.Visible = False
        '
        'LblNroRegistros
        '
        Me.LblNroRegistros.AutoSize = True
        Me.LblNroRegistros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNroRegistros.Location = New System.Drawing.Point(17, 457)
        Me.LblNroRegistros.Name = "LblNroRegistros"
        Me.LblNroRegistros.Size = New System.Drawing.Size(71, 13)
        Me.LblNroRegistros.TabIndex = 11
        Me.LblNroRegistros.Text = "0 Registros"
        '
        'CmdImprimir01
        '
        Me.CmdImprimir01.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdImprimir01.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdImprimir01.Image = Global.PrilaTor.My.Resources.Resources.btn_imprimir
        Me.CmdImprimir01.Location = New System.Drawing.Point(795, 445)
        Me.CmdImprimir01.Name = "CmdImprimir01"
        Me.CmdImprimir01.Size = New System.Drawing.Size(71, 57)
        Me.CmdImprimir01.TabIndex = 12
        Me.CmdImprimir01.Text = "Imprimir"
        Me.CmdImprimir01.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdImprimir01.UseVisualStyleBackColor = True
        Me.CmdImprimir01.Visible = False
        '
        'FrmClaseDialogo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDark
        Me.ClientSize = New System.Drawing.Size(1024, 512)
        Me.Controls.Add(Me.CmdImprimir01)
        Me.Controls.Add(Me.LblNroRegistros)
        Me.Controls.Add(Me.TxtSeEjecutaV1)
        Me.Controls.Add(Me.CmdAceptar)
        Me.Controls.Add(Me.CntBuscaPor)
        Me.Controls.Add(Me.LblTitulo)
        Me.Controls.Add(Me.CmdSalir)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmClaseDialogo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Dialogo"
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents CmdSalir As System.Windows.Forms.Button
    Public WithEvents LblTitulo As System.Windows.Forms.Label
    Public WithEvents CntBuscaPor As System.Windows.Forms.Panel
    Public WithEvents TxtBuscaPor As System.Windows.Forms.TextBox
    Public WithEvents LblBuscaPor As System.Windows.Forms.Label
    Public WithEvents CmdAceptar As System.Windows.Forms.Button
    Public WithEvents ChkBuscaPor As System.Windows.Forms.CheckBox
    Public WithEvents ChkLimite50 As System.Windows.Forms.CheckBox
    Friend WithEvents TxtSeEjecutaV1 As TextBox
    Public WithEvents LblNroRegistros As Label
    Public WithEvents CmdImprimir01 As Button
End Class
