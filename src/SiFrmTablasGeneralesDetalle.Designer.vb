<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SiFrmTablasGeneralesDetalle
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
        Me.components = New System.ComponentModel.Container()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.LblSubTitulo = New System.Windows.Forms.Label()
        Me.ChkVerInactivos = New System.Windows.Forms.CheckBox()
        Me.ErrValidarDatos = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.CntTextos = New System.Windows.Forms.Panel()
        Me.TxtFax1 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtTelefon2 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtDirecci = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtTelefon1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtDescrip = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtCodigo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PnlControles.SuspendLayout()
        Me.PnlNavegacion.SuspendLayout()
        Me.PnlNroConsedoc.SuspendLayout()
        Me.CntBuscarPorAbc.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrValidarDatos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CntTextos.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(913, 478)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(9, 6)
        Me.LblTitulo.Size = New System.Drawing.Size(972, 23)
        '
        'CmdImprimir
        '
        Me.CmdImprimir.Location = New System.Drawing.Point(438, 11)
        '
        'CmdEliminar
        '
        Me.CmdEliminar.Image = My.Resources.Resources.btn_eliminar1
        Me.CmdEliminar.Location = New System.Drawing.Point(170, 3)
        Me.CmdEliminar.Size = New System.Drawing.Size(87, 55)
        Me.CmdEliminar.Text = "Desactivar"
        '
        'CmdBuscar
        '
        Me.CmdBuscar.Location = New System.Drawing.Point(335, 11)
        '
        'PnlControles
        '
        Me.PnlControles.Location = New System.Drawing.Point(12, 471)
        Me.PnlControles.Size = New System.Drawing.Size(259, 64)
        '
        'LblEstado
        '
        Me.LblEstado.Location = New System.Drawing.Point(864, 0)
        '
        'PnlNavegacion
        '
        Me.PnlNavegacion.Location = New System.Drawing.Point(280, 489)
        '
        'LblNroRegistrosABC
        '
        Me.LblNroRegistrosABC.Location = New System.Drawing.Point(12, 422)
        Me.LblNroRegistrosABC.Visible = True
        '
        'CntBuscarPorAbc
        '
        Me.CntBuscarPorAbc.Location = New System.Drawing.Point(12, 440)
        Me.CntBuscarPorAbc.Visible = True
        '
        'TxtBuscarPorAbc
        '
        Me.TxtBuscarPorAbc.Location = New System.Drawing.Point(67, 2)
        '
        'TxtSeEjecutaV1
        '
        Me.TxtSeEjecutaV1.Location = New System.Drawing.Point(701, 487)
        Me.TxtSeEjecutaV1.Text = "0"
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.Location = New System.Drawing.Point(12, 57)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.Size = New System.Drawing.Size(967, 362)
        Me.Grid1.TabIndex = 5
        '
        'LblSubTitulo
        '
        Me.LblSubTitulo.AutoSize = True
        Me.LblSubTitulo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblSubTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSubTitulo.ForeColor = System.Drawing.Color.Blue
        Me.LblSubTitulo.Location = New System.Drawing.Point(15, 32)
        Me.LblSubTitulo.Name = "LblSubTitulo"
        Me.LblSubTitulo.Size = New System.Drawing.Size(26, 22)
        Me.LblSubTitulo.TabIndex = 6
        Me.LblSubTitulo.Text = "..."
        '
        'ChkVerInactivos
        '
        Me.ChkVerInactivos.AutoSize = True
        Me.ChkVerInactivos.Location = New System.Drawing.Point(890, 35)
        Me.ChkVerInactivos.Name = "ChkVerInactivos"
        Me.ChkVerInactivos.Size = New System.Drawing.Size(88, 17)
        Me.ChkVerInactivos.TabIndex = 20
        Me.ChkVerInactivos.Text = "Ver Inactivos"
        Me.ChkVerInactivos.UseVisualStyleBackColor = True
        '
        'ErrValidarDatos
        '
        Me.ErrValidarDatos.ContainerControl = Me
        '
        'CntTextos
        '
        Me.CntTextos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CntTextos.Controls.Add(Me.TxtFax1)
        Me.CntTextos.Controls.Add(Me.Label6)
        Me.CntTextos.Controls.Add(Me.TxtTelefon2)
        Me.CntTextos.Controls.Add(Me.Label5)
        Me.CntTextos.Controls.Add(Me.TxtDirecci)
        Me.CntTextos.Controls.Add(Me.Label4)
        Me.CntTextos.Controls.Add(Me.TxtTelefon1)
        Me.CntTextos.Controls.Add(Me.Label3)
        Me.CntTextos.Controls.Add(Me.TxtDescrip)
        Me.CntTextos.Controls.Add(Me.Label2)
        Me.CntTextos.Controls.Add(Me.TxtCodigo)
        Me.CntTextos.Controls.Add(Me.Label1)
        Me.CntTextos.Location = New System.Drawing.Point(221, 99)
        Me.CntTextos.Name = "CntTextos"
        Me.CntTextos.Size = New System.Drawing.Size(560, 220)
        Me.CntTextos.TabIndex = 21
        Me.CntTextos.Visible = False
        '
        'TxtFax1
        '
        Me.TxtFax1.Location = New System.Drawing.Point(176, 163)
        Me.TxtFax1.Name = "TxtFax1"
        Me.TxtFax1.Size = New System.Drawing.Size(292, 20)
        Me.TxtFax1.TabIndex = 31
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(111, 166)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 13)
        Me.Label6.TabIndex = 30
        Me.Label6.Text = "Dato 04:"
        '
        'TxtTelefon2
        '
        Me.TxtTelefon2.Location = New System.Drawing.Point(176, 137)
        Me.TxtTelefon2.Name = "TxtTelefon2"
        Me.TxtTelefon2.Size = New System.Drawing.Size(292, 20)
        Me.TxtTelefon2.TabIndex = 29
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(111, 140)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 13)
        Me.Label5.TabIndex = 28
        Me.Label5.Text = "Dato 03:"
        '
        'TxtDirecci
        '
        Me.TxtDirecci.Location = New System.Drawing.Point(176, 111)
        Me.TxtDirecci.Name = "TxtDirecci"
        Me.TxtDirecci.Size = New System.Drawing.Size(292, 20)
        Me.TxtDirecci.TabIndex = 27
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(115, 114)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 13)
        Me.Label4.TabIndex = 26
        Me.Label4.Text = "Dato02:"
        '
        'TxtTelefon1
        '
        Me.TxtTelefon1.Location = New System.Drawing.Point(176, 85)
        Me.TxtTelefon1.Name = "TxtTelefon1"
        Me.TxtTelefon1.Size = New System.Drawing.Size(292, 20)
        Me.TxtTelefon1.TabIndex = 25
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(111, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 13)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "Dato 01:"
        '
        'TxtDescrip
        '
        Me.TxtDescrip.Location = New System.Drawing.Point(176, 59)
        Me.TxtDescrip.Name = "TxtDescrip"
        Me.TxtDescrip.Size = New System.Drawing.Size(292, 20)
        Me.TxtDescrip.TabIndex = 23
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(89, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 13)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Descripción:"
        '
        'TxtCodigo
        '
        Me.TxtCodigo.Enabled = False
        Me.TxtCodigo.Location = New System.Drawing.Point(176, 33)
        Me.TxtCodigo.Name = "TxtCodigo"
        Me.TxtCodigo.Size = New System.Drawing.Size(100, 20)
        Me.TxtCodigo.TabIndex = 21
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(117, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Código:"
        '
        'SiFrmTablasGeneralesDetalle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(991, 540)
        Me.Controls.Add(Me.CntTextos)
        Me.Controls.Add(Me.ChkVerInactivos)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.LblSubTitulo)
        Me.Name = "SiFrmTablasGeneralesDetalle"
        Me.Text = "FrmClase - [FrmClase]"
        Me.Controls.SetChildIndex(Me.TxtPk, 0)
        Me.Controls.SetChildIndex(Me.PnlNroConsedoc, 0)
        Me.Controls.SetChildIndex(Me.TxtSeEjecutaV1, 0)
        Me.Controls.SetChildIndex(Me.LblNroRegistrosABC, 0)
        Me.Controls.SetChildIndex(Me.CntBuscarPorAbc, 0)
        Me.Controls.SetChildIndex(Me.LblEstado, 0)
        Me.Controls.SetChildIndex(Me.PnlNavegacion, 0)
        Me.Controls.SetChildIndex(Me.PnlControles, 0)
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.LblSubTitulo, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.ChkVerInactivos, 0)
        Me.Controls.SetChildIndex(Me.CntTextos, 0)
        Me.PnlControles.ResumeLayout(False)
        Me.PnlControles.PerformLayout()
        Me.PnlNavegacion.ResumeLayout(False)
        Me.PnlNroConsedoc.ResumeLayout(False)
        Me.PnlNroConsedoc.PerformLayout()
        Me.CntBuscarPorAbc.ResumeLayout(False)
        Me.CntBuscarPorAbc.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrValidarDatos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CntTextos.ResumeLayout(False)
        Me.CntTextos.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents LblSubTitulo As System.Windows.Forms.Label
    Friend WithEvents ChkVerInactivos As System.Windows.Forms.CheckBox
    Friend WithEvents ErrValidarDatos As System.Windows.Forms.ErrorProvider
    Friend WithEvents CntTextos As System.Windows.Forms.Panel
    Friend WithEvents TxtFax1 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtTelefon2 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtDirecci As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtTelefon1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtDescrip As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
