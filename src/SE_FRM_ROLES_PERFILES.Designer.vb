<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Se_Frm_Roles_Perfiles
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CmbSistemas = New System.Windows.Forms.ComboBox()
        Me.BtnBuscarUsuario = New System.Windows.Forms.Button()
        Me.TxtUsuario = New System.Windows.Forms.TextBox()
        Me.TxtNombreUsuario = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtCodUsu = New System.Windows.Forms.TextBox()
        Me.TxtMnuId = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.BtnAceptarLocal = New System.Windows.Forms.Button()
        Me.BtnExpandir = New System.Windows.Forms.Button()
        Me.ChkOpcionConsulta = New System.Windows.Forms.CheckBox()
        Me.PnlCodUsuOrigen = New System.Windows.Forms.Panel()
        Me.TxtLoginOrigen = New System.Windows.Forms.TextBox()
        Me.BtnCopiar = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BtnBuscarUsuarioOrigen = New System.Windows.Forms.Button()
        Me.TxtCodUsuOrigen = New System.Windows.Forms.TextBox()
        Me.ChkCopiarRolesPerfiles = New System.Windows.Forms.CheckBox()
        Me.TreeView01 = New System.Windows.Forms.TreeView()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CmbAnio = New System.Windows.Forms.ComboBox()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.CntBuscaPor.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.PnlCodUsuOrigen.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(804, 458)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(10, 9)
        Me.LblTitulo.Size = New System.Drawing.Size(866, 23)
        Me.LblTitulo.Text = "ROLES Y PERFILES DE USUARIO"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Location = New System.Drawing.Point(37, 501)
        Me.CntBuscaPor.Size = New System.Drawing.Size(19, 14)
        Me.CntBuscaPor.Visible = False
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(719, 458)
        Me.CmdAceptar.Size = New System.Drawing.Size(79, 57)
        Me.CmdAceptar.Text = "Asignar"
        Me.CmdAceptar.Visible = False
        '
        'LblNroRegistros
        '
        Me.LblNroRegistros.Location = New System.Drawing.Point(13, 463)
        Me.LblNroRegistros.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(141, 13)
        Me.Label1.TabIndex = 43
        Me.Label1.Text = "SELECCIONE MÓDULO"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmbSistemas
        '
        Me.CmbSistemas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmbSistemas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSistemas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbSistemas.FormattingEnabled = True
        Me.CmbSistemas.Location = New System.Drawing.Point(159, 42)
        Me.CmbSistemas.Name = "CmbSistemas"
        Me.CmbSistemas.Size = New System.Drawing.Size(198, 21)
        Me.CmbSistemas.TabIndex = 42
        '
        'BtnBuscarUsuario
        '
        Me.BtnBuscarUsuario.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnBuscarUsuario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBuscarUsuario.Location = New System.Drawing.Point(715, 66)
        Me.BtnBuscarUsuario.Name = "BtnBuscarUsuario"
        Me.BtnBuscarUsuario.Size = New System.Drawing.Size(102, 24)
        Me.BtnBuscarUsuario.TabIndex = 45
        Me.BtnBuscarUsuario.Text = "Buscar Usuario"
        Me.BtnBuscarUsuario.UseVisualStyleBackColor = True
        '
        'TxtUsuario
        '
        Me.TxtUsuario.Location = New System.Drawing.Point(159, 69)
        Me.TxtUsuario.Name = "TxtUsuario"
        Me.TxtUsuario.ReadOnly = True
        Me.TxtUsuario.Size = New System.Drawing.Size(198, 20)
        Me.TxtUsuario.TabIndex = 46
        '
        'TxtNombreUsuario
        '
        Me.TxtNombreUsuario.Location = New System.Drawing.Point(363, 69)
        Me.TxtNombreUsuario.Name = "TxtNombreUsuario"
        Me.TxtNombreUsuario.ReadOnly = True
        Me.TxtNombreUsuario.Size = New System.Drawing.Size(346, 20)
        Me.TxtNombreUsuario.TabIndex = 47
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(87, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 13)
        Me.Label2.TabIndex = 48
        Me.Label2.Text = "USUARIO:"
        '
        'TxtCodUsu
        '
        Me.TxtCodUsu.Location = New System.Drawing.Point(363, 42)
        Me.TxtCodUsu.Name = "TxtCodUsu"
        Me.TxtCodUsu.ReadOnly = True
        Me.TxtCodUsu.Size = New System.Drawing.Size(37, 20)
        Me.TxtCodUsu.TabIndex = 49
        Me.TxtCodUsu.Visible = False
        '
        'TxtMnuId
        '
        Me.TxtMnuId.Location = New System.Drawing.Point(141, 456)
        Me.TxtMnuId.Name = "TxtMnuId"
        Me.TxtMnuId.Size = New System.Drawing.Size(45, 20)
        Me.TxtMnuId.TabIndex = 52
        Me.TxtMnuId.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(102, 18)
        Me.TabControl1.Location = New System.Drawing.Point(12, 95)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(861, 364)
        Me.TabControl1.TabIndex = 55
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.BtnAceptarLocal)
        Me.TabPage1.Controls.Add(Me.BtnExpandir)
        Me.TabPage1.Controls.Add(Me.ChkOpcionConsulta)
        Me.TabPage1.Controls.Add(Me.PnlCodUsuOrigen)
        Me.TabPage1.Controls.Add(Me.ChkCopiarRolesPerfiles)
        Me.TabPage1.Controls.Add(Me.TreeView01)
        Me.TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(853, 338)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Roles Y Perfiles"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'BtnAceptarLocal
        '
        Me.BtnAceptarLocal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAceptarLocal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAceptarLocal.Image = My.Resources.Resources.Aceptar
        Me.BtnAceptarLocal.Location = New System.Drawing.Point(685, 252)
        Me.BtnAceptarLocal.Name = "BtnAceptarLocal"
        Me.BtnAceptarLocal.Size = New System.Drawing.Size(97, 53)
        Me.BtnAceptarLocal.TabIndex = 59
        Me.BtnAceptarLocal.Text = "Asignar"
        Me.BtnAceptarLocal.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnAceptarLocal.UseVisualStyleBackColor = True
        '
        'BtnExpandir
        '
        Me.BtnExpandir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExpandir.Location = New System.Drawing.Point(18, 311)
        Me.BtnExpandir.Name = "BtnExpandir"
        Me.BtnExpandir.Size = New System.Drawing.Size(75, 23)
        Me.BtnExpandir.TabIndex = 58
        Me.BtnExpandir.Text = "Expandir"
        Me.BtnExpandir.UseVisualStyleBackColor = True
        '
        'ChkOpcionConsulta
        '
        Me.ChkOpcionConsulta.AutoSize = True
        Me.ChkOpcionConsulta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkOpcionConsulta.Enabled = False
        Me.ChkOpcionConsulta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkOpcionConsulta.Location = New System.Drawing.Point(685, 215)
        Me.ChkOpcionConsulta.Name = "ChkOpcionConsulta"
        Me.ChkOpcionConsulta.Size = New System.Drawing.Size(137, 17)
        Me.ChkOpcionConsulta.TabIndex = 57
        Me.ChkOpcionConsulta.Text = "Opción de Consulta"
        Me.ChkOpcionConsulta.UseVisualStyleBackColor = True
        Me.ChkOpcionConsulta.Visible = False
        '
        'PnlCodUsuOrigen
        '
        Me.PnlCodUsuOrigen.Controls.Add(Me.TxtLoginOrigen)
        Me.PnlCodUsuOrigen.Controls.Add(Me.BtnCopiar)
        Me.PnlCodUsuOrigen.Controls.Add(Me.Label3)
        Me.PnlCodUsuOrigen.Controls.Add(Me.BtnBuscarUsuarioOrigen)
        Me.PnlCodUsuOrigen.Controls.Add(Me.TxtCodUsuOrigen)
        Me.PnlCodUsuOrigen.Location = New System.Drawing.Point(688, 38)
        Me.PnlCodUsuOrigen.Name = "PnlCodUsuOrigen"
        Me.PnlCodUsuOrigen.Size = New System.Drawing.Size(158, 162)
        Me.PnlCodUsuOrigen.TabIndex = 56
        Me.PnlCodUsuOrigen.Visible = False
        '
        'TxtLoginOrigen
        '
        Me.TxtLoginOrigen.Location = New System.Drawing.Point(6, 29)
        Me.TxtLoginOrigen.Name = "TxtLoginOrigen"
        Me.TxtLoginOrigen.ReadOnly = True
        Me.TxtLoginOrigen.Size = New System.Drawing.Size(145, 20)
        Me.TxtLoginOrigen.TabIndex = 59
        '
        'BtnCopiar
        '
        Me.BtnCopiar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCopiar.Enabled = False
        Me.BtnCopiar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCopiar.Location = New System.Drawing.Point(11, 106)
        Me.BtnCopiar.Name = "BtnCopiar"
        Me.BtnCopiar.Size = New System.Drawing.Size(137, 53)
        Me.BtnCopiar.TabIndex = 58
        Me.BtnCopiar.Text = "Copiar"
        Me.BtnCopiar.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 13)
        Me.Label3.TabIndex = 57
        Me.Label3.Text = "USUARIO:"
        '
        'BtnBuscarUsuarioOrigen
        '
        Me.BtnBuscarUsuarioOrigen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnBuscarUsuarioOrigen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBuscarUsuarioOrigen.Location = New System.Drawing.Point(49, 55)
        Me.BtnBuscarUsuarioOrigen.Name = "BtnBuscarUsuarioOrigen"
        Me.BtnBuscarUsuarioOrigen.Size = New System.Drawing.Size(102, 24)
        Me.BtnBuscarUsuarioOrigen.TabIndex = 55
        Me.BtnBuscarUsuarioOrigen.Text = "Buscar Usuario"
        Me.BtnBuscarUsuarioOrigen.UseVisualStyleBackColor = True
        '
        'TxtCodUsuOrigen
        '
        Me.TxtCodUsuOrigen.Location = New System.Drawing.Point(90, 6)
        Me.TxtCodUsuOrigen.Name = "TxtCodUsuOrigen"
        Me.TxtCodUsuOrigen.ReadOnly = True
        Me.TxtCodUsuOrigen.Size = New System.Drawing.Size(30, 20)
        Me.TxtCodUsuOrigen.TabIndex = 56
        Me.TxtCodUsuOrigen.Visible = False
        '
        'ChkCopiarRolesPerfiles
        '
        Me.ChkCopiarRolesPerfiles.AutoSize = True
        Me.ChkCopiarRolesPerfiles.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkCopiarRolesPerfiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkCopiarRolesPerfiles.Location = New System.Drawing.Point(685, 15)
        Me.ChkCopiarRolesPerfiles.Name = "ChkCopiarRolesPerfiles"
        Me.ChkCopiarRolesPerfiles.Size = New System.Drawing.Size(154, 17)
        Me.ChkCopiarRolesPerfiles.TabIndex = 55
        Me.ChkCopiarRolesPerfiles.Text = "Copiar Roles y Perfiles"
        Me.ChkCopiarRolesPerfiles.UseVisualStyleBackColor = True
        '
        'TreeView01
        '
        Me.TreeView01.CheckBoxes = True
        Me.TreeView01.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TreeView01.Location = New System.Drawing.Point(18, 6)
        Me.TreeView01.Name = "TreeView01"
        Me.TreeView01.Size = New System.Drawing.Size(661, 299)
        Me.TreeView01.TabIndex = 45
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.CmbAnio)
        Me.TabPage2.Controls.Add(Me.Grid1)
        Me.TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(853, 338)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Aprobar / Desaprobar"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(20, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 13)
        Me.Label4.TabIndex = 49
        Me.Label4.Text = "AÑO:"
        '
        'CmbAnio
        '
        Me.CmbAnio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbAnio.FormattingEnabled = True
        Me.CmbAnio.Location = New System.Drawing.Point(63, 6)
        Me.CmbAnio.Name = "CmbAnio"
        Me.CmbAnio.Size = New System.Drawing.Size(121, 21)
        Me.CmbAnio.TabIndex = 11
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(21, 31)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.Size = New System.Drawing.Size(810, 301)
        Me.Grid1.TabIndex = 0
        '
        'Se_Frm_Roles_Perfiles
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(888, 523)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.TxtMnuId)
        Me.Controls.Add(Me.TxtCodUsu)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtNombreUsuario)
        Me.Controls.Add(Me.TxtUsuario)
        Me.Controls.Add(Me.BtnBuscarUsuario)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CmbSistemas)
        Me.Name = "Se_Frm_Roles_Perfiles"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.LblNroRegistros, 0)
        Me.Controls.SetChildIndex(Me.CmbSistemas, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.BtnBuscarUsuario, 0)
        Me.Controls.SetChildIndex(Me.TxtUsuario, 0)
        Me.Controls.SetChildIndex(Me.TxtNombreUsuario, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.TxtCodUsu, 0)
        Me.Controls.SetChildIndex(Me.TxtMnuId, 0)
        Me.Controls.SetChildIndex(Me.TabControl1, 0)
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.PnlCodUsuOrigen.ResumeLayout(False)
        Me.PnlCodUsuOrigen.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmbSistemas As System.Windows.Forms.ComboBox
    Friend WithEvents BtnBuscarUsuario As System.Windows.Forms.Button
    Friend WithEvents TxtUsuario As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreUsuario As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtCodUsu As System.Windows.Forms.TextBox
    Friend WithEvents TxtMnuId As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TreeView01 As System.Windows.Forms.TreeView
    Friend WithEvents PnlCodUsuOrigen As System.Windows.Forms.Panel
    Friend WithEvents TxtLoginOrigen As System.Windows.Forms.TextBox
    Friend WithEvents BtnCopiar As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BtnBuscarUsuarioOrigen As System.Windows.Forms.Button
    Friend WithEvents TxtCodUsuOrigen As System.Windows.Forms.TextBox
    Friend WithEvents ChkCopiarRolesPerfiles As System.Windows.Forms.CheckBox
    Friend WithEvents ChkOpcionConsulta As System.Windows.Forms.CheckBox
    Friend WithEvents BtnExpandir As System.Windows.Forms.Button
    Friend WithEvents Grid1 As DataGridView
    Friend WithEvents CmbAnio As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents BtnAceptarLocal As System.Windows.Forms.Button
End Class
