<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmClase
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
        Me.TxtSeEjecutaV1 = New System.Windows.Forms.TextBox()
        Me.TxtPk = New System.Windows.Forms.TextBox()
        Me.TxtEstado = New System.Windows.Forms.TextBox()
        Me.LblEstado = New System.Windows.Forms.Label()
        Me.LblNroRegistrosABC = New System.Windows.Forms.Label()
        Me.PnlControles = New System.Windows.Forms.Panel()
        Me.CmdNuevo = New System.Windows.Forms.Button()
        Me.CmdEditar = New System.Windows.Forms.Button()
        Me.CmdGrabar = New System.Windows.Forms.Button()
        Me.CmdCancelar = New System.Windows.Forms.Button()
        Me.CmdBuscar = New System.Windows.Forms.Button()
        Me.CmdImprimir = New System.Windows.Forms.Button()
        Me.CmdEliminar = New System.Windows.Forms.Button()
        Me.CmdAprobar = New System.Windows.Forms.Button()
        Me.CmdDesaprobar = New System.Windows.Forms.Button()
        Me.ChkNoHabilitar = New System.Windows.Forms.CheckBox()
        Me.ChkNuevoEditar = New System.Windows.Forms.CheckBox()
        Me.PnlNavegacion = New System.Windows.Forms.Panel()
        Me.CmdInicio = New System.Windows.Forms.Button()
        Me.CmdIzquierda = New System.Windows.Forms.Button()
        Me.CmdDerecha = New System.Windows.Forms.Button()
        Me.CmdFinal = New System.Windows.Forms.Button()
        Me.PnlNroConsedoc = New System.Windows.Forms.Panel()
        Me.TxtNroConsedoc = New System.Windows.Forms.TextBox()
        Me.BtnNroConsedoc = New System.Windows.Forms.Button()
        Me.CntBuscarPorAbc = New System.Windows.Forms.Panel()
        Me.LblBuscarPorAbc = New System.Windows.Forms.Label()
        Me.TxtBuscarPorAbc = New System.Windows.Forms.TextBox()
        Me.ChkBuscarPorAbc = New System.Windows.Forms.CheckBox()
        Me.PnlControles.SuspendLayout()
        Me.PnlNavegacion.SuspendLayout()
        Me.PnlNroConsedoc.SuspendLayout()
        Me.CntBuscarPorAbc.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdSalir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSalir.Image = Global.PrilaTor.My.Resources.Resources._exit
        Me.CmdSalir.Location = New System.Drawing.Point(946, 445)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(71, 57)
        Me.CmdSalir.TabIndex = 2
        Me.CmdSalir.Text = "Salir"
        Me.CmdSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdSalir.UseVisualStyleBackColor = True
        Me.CmdSalir.DialogResult = System.Windows.Forms.DialogResult.Cancel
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
        'TxtSeEjecutaV1
        '
        Me.TxtSeEjecutaV1.Location = New System.Drawing.Point(912, 14)
        Me.TxtSeEjecutaV1.Name = "TxtSeEjecutaV1"
        Me.TxtSeEjecutaV1.Size = New System.Drawing.Size(100, 20)
        Me.TxtSeEjecutaV1.TabIndex = 10
        Me.TxtSeEjecutaV1.Visible = False
        '
        'TxtPk
        '
        Me.TxtPk.Location = New System.Drawing.Point(13, 4)
        Me.TxtPk.Name = "TxtPk"
        Me.TxtPk.Size = New System.Drawing.Size(55, 20)
        Me.TxtPk.TabIndex = 11
        Me.TxtPk.Visible = False
        '
        'TxtEstado
        '
        Me.TxtEstado.Location = New System.Drawing.Point(810, 4)
        Me.TxtEstado.Name = "TxtEstado"
        Me.TxtEstado.Size = New System.Drawing.Size(30, 20)
        Me.TxtEstado.TabIndex = 12
        Me.TxtEstado.Text = "0"
        Me.TxtEstado.Visible = False
        '
        'LblEstado
        '
        Me.LblEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblEstado.ForeColor = System.Drawing.Color.DarkRed
        Me.LblEstado.Location = New System.Drawing.Point(864, 0)
        Me.LblEstado.Name = "LblEstado"
        Me.LblEstado.Size = New System.Drawing.Size(150, 23)
        Me.LblEstado.TabIndex = 13
        Me.LblEstado.Text = "ESTADO"
        Me.LblEstado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblEstado.Visible = False
        '
        'LblNroRegistrosABC
        '
        Me.LblNroRegistrosABC.AutoSize = True
        Me.LblNroRegistrosABC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNroRegistrosABC.Location = New System.Drawing.Point(17, 417)
        Me.LblNroRegistrosABC.Name = "LblNroRegistrosABC"
        Me.LblNroRegistrosABC.Size = New System.Drawing.Size(71, 13)
        Me.LblNroRegistrosABC.TabIndex = 14
        Me.LblNroRegistrosABC.Text = "0 Registros"
        Me.LblNroRegistrosABC.Visible = False
        '
        'PnlControles
        '
        Me.PnlControles.Controls.Add(Me.CmdNuevo)
        Me.PnlControles.Controls.Add(Me.CmdEditar)
        Me.PnlControles.Controls.Add(Me.CmdGrabar)
        Me.PnlControles.Controls.Add(Me.CmdCancelar)
        Me.PnlControles.Controls.Add(Me.CmdBuscar)
        Me.PnlControles.Controls.Add(Me.CmdImprimir)
        Me.PnlControles.Controls.Add(Me.CmdEliminar)
        Me.PnlControles.Controls.Add(Me.CmdAprobar)
        Me.PnlControles.Controls.Add(Me.CmdDesaprobar)
        Me.PnlControles.Controls.Add(Me.ChkNoHabilitar)
        Me.PnlControles.Controls.Add(Me.ChkNuevoEditar)
        Me.PnlControles.Location = New System.Drawing.Point(12, 445)
        Me.PnlControles.Name = "PnlControles"
        Me.PnlControles.Size = New System.Drawing.Size(542, 61)
        Me.PnlControles.TabIndex = 1
        '
        'CmdNuevo
        '
        Me.CmdNuevo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdNuevo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdNuevo.Image = Global.PrilaTor.My.Resources.Resources.btn_nuevo
        Me.CmdNuevo.Location = New System.Drawing.Point(2, 2)
        Me.CmdNuevo.Name = "CmdNuevo"
        Me.CmdNuevo.Size = New System.Drawing.Size(60, 57)
        Me.CmdNuevo.TabIndex = 0
        Me.CmdNuevo.Text = "Nuevo"
        Me.CmdNuevo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdNuevo.UseVisualStyleBackColor = True
        '
        'CmdEditar
        '
        Me.CmdEditar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdEditar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdEditar.Image = Global.PrilaTor.My.Resources.Resources.btn_editar
        Me.CmdEditar.Location = New System.Drawing.Point(62, 2)
        Me.CmdEditar.Name = "CmdEditar"
        Me.CmdEditar.Size = New System.Drawing.Size(60, 57)
        Me.CmdEditar.TabIndex = 1
        Me.CmdEditar.Text = "Editar"
        Me.CmdEditar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdEditar.UseVisualStyleBackColor = True
        '
        'CmdGrabar
        '
        Me.CmdGrabar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdGrabar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGrabar.Image = Global.PrilaTor.My.Resources.Resources.btn_grabar
        Me.CmdGrabar.Location = New System.Drawing.Point(122, 2)
        Me.CmdGrabar.Name = "CmdGrabar"
        Me.CmdGrabar.Size = New System.Drawing.Size(60, 57)
        Me.CmdGrabar.TabIndex = 2
        Me.CmdGrabar.Text = "Grabar"
        Me.CmdGrabar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdGrabar.UseVisualStyleBackColor = True
        '
        'CmdCancelar
        '
        Me.CmdCancelar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdCancelar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdCancelar.Image = Global.PrilaTor.My.Resources.Resources.btn_cancelar
        Me.CmdCancelar.Location = New System.Drawing.Point(182, 2)
        Me.CmdCancelar.Name = "CmdCancelar"
        Me.CmdCancelar.Size = New System.Drawing.Size(60, 57)
        Me.CmdCancelar.TabIndex = 3
        Me.CmdCancelar.Text = "Cancelar"
        Me.CmdCancelar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdCancelar.UseVisualStyleBackColor = True
        '
        'CmdBuscar
        '
        Me.CmdBuscar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdBuscar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdBuscar.Image = Global.PrilaTor.My.Resources.Resources.btn_buscar
        Me.CmdBuscar.Location = New System.Drawing.Point(242, 2)
        Me.CmdBuscar.Name = "CmdBuscar"
        Me.CmdBuscar.Size = New System.Drawing.Size(60, 57)
        Me.CmdBuscar.TabIndex = 4
        Me.CmdBuscar.Text = "Buscar"
        Me.CmdBuscar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdBuscar.UseVisualStyleBackColor = True
        '
        'CmdImprimir
        '
        Me.CmdImprimir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdImprimir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdImprimir.Image = Global.PrilaTor.My.Resources.Resources.btn_imprimir
        Me.CmdImprimir.Location = New System.Drawing.Point(302, 2)
        Me.CmdImprimir.Name = "CmdImprimir"
        Me.CmdImprimir.Size = New System.Drawing.Size(60, 57)
        Me.CmdImprimir.TabIndex = 5
        Me.CmdImprimir.Text = "Imprimir"
        Me.CmdImprimir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdImprimir.UseVisualStyleBackColor = True
        '
        'CmdEliminar
        '
        Me.CmdEliminar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdEliminar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdEliminar.Image = Global.PrilaTor.My.Resources.Resources.btn_eliminar
        Me.CmdEliminar.Location = New System.Drawing.Point(362, 2)
        Me.CmdEliminar.Name = "CmdEliminar"
        Me.CmdEliminar.Size = New System.Drawing.Size(60, 57)
        Me.CmdEliminar.TabIndex = 6
        Me.CmdEliminar.Text = "Eliminar"
        Me.CmdEliminar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdEliminar.UseVisualStyleBackColor = True
        '
        'CmdAprobar
        '
        Me.CmdAprobar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdAprobar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAprobar.Image = Global.PrilaTor.My.Resources.Resources.btn_aprobar
        Me.CmdAprobar.Location = New System.Drawing.Point(422, 2)
        Me.CmdAprobar.Name = "CmdAprobar"
        Me.CmdAprobar.Size = New System.Drawing.Size(60, 57)
        Me.CmdAprobar.TabIndex = 7
        Me.CmdAprobar.Text = "Aprobar"
        Me.CmdAprobar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdAprobar.UseVisualStyleBackColor = True
        Me.CmdAprobar.Visible = False
        '
        'CmdDesaprobar
        '
        Me.CmdDesaprobar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdDesaprobar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdDesaprobar.Image = Global.PrilaTor.My.Resources.Resources.btn_desaprobar
        Me.CmdDesaprobar.Location = New System.Drawing.Point(482, 2)
        Me.CmdDesaprobar.Name = "CmdDesaprobar"
        Me.CmdDesaprobar.Size = New System.Drawing.Size(60, 57)
        Me.CmdDesaprobar.TabIndex = 8
        Me.CmdDesaprobar.Text = "Desaprobar"
        Me.CmdDesaprobar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdDesaprobar.UseVisualStyleBackColor = True
        Me.CmdDesaprobar.Visible = False
        '
        'ChkNoHabilitar
        '
        Me.ChkNoHabilitar.Location = New System.Drawing.Point(2, 44)
        Me.ChkNoHabilitar.Name = "ChkNoHabilitar"
        Me.ChkNoHabilitar.Size = New System.Drawing.Size(15, 14)
        Me.ChkNoHabilitar.TabIndex = 20
        Me.ChkNoHabilitar.UseVisualStyleBackColor = True
        Me.ChkNoHabilitar.Visible = False
        '
        'ChkNuevoEditar
        '
        Me.ChkNuevoEditar.Location = New System.Drawing.Point(20, 44)
        Me.ChkNuevoEditar.Name = "ChkNuevoEditar"
        Me.ChkNuevoEditar.Size = New System.Drawing.Size(15, 14)
        Me.ChkNuevoEditar.TabIndex = 21
        Me.ChkNuevoEditar.UseVisualStyleBackColor = True
        Me.ChkNuevoEditar.Visible = False
        '
        'PnlNavegacion
        '
        Me.PnlNavegacion.Controls.Add(Me.CmdInicio)
        Me.PnlNavegacion.Controls.Add(Me.CmdIzquierda)
        Me.PnlNavegacion.Controls.Add(Me.CmdDerecha)
        Me.PnlNavegacion.Controls.Add(Me.CmdFinal)
        Me.PnlNavegacion.Location = New System.Drawing.Point(560, 462)
        Me.PnlNavegacion.Name = "PnlNavegacion"
        Me.PnlNavegacion.Size = New System.Drawing.Size(154, 40)
        Me.PnlNavegacion.TabIndex = 4
        '
        'CmdInicio
        '
        Me.CmdInicio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdInicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdInicio.Image = Global.PrilaTor.My.Resources.Resources.Btn_01_inicio
        Me.CmdInicio.Location = New System.Drawing.Point(2, 2)
        Me.CmdInicio.Name = "CmdInicio"
        Me.CmdInicio.Size = New System.Drawing.Size(36, 34)
        Me.CmdInicio.TabIndex = 0
        Me.CmdInicio.UseVisualStyleBackColor = True
        '
        'CmdIzquierda
        '
        Me.CmdIzquierda.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdIzquierda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdIzquierda.Image = Global.PrilaTor.My.Resources.Resources.Btn_02_izquierda
        Me.CmdIzquierda.Location = New System.Drawing.Point(40, 2)
        Me.CmdIzquierda.Name = "CmdIzquierda"
        Me.CmdIzquierda.Size = New System.Drawing.Size(36, 34)
        Me.CmdIzquierda.TabIndex = 1
        Me.CmdIzquierda.UseVisualStyleBackColor = True
        '
        'CmdDerecha
        '
        Me.CmdDerecha.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdDerecha.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdDerecha.Image = Global.PrilaTor.My.Resources.Resources.Btn_03_Derecha
        Me.CmdDerecha.Location = New System.Drawing.Point(78, 2)
        Me.CmdDerecha.Name = "CmdDerecha"
        Me.CmdDerecha.Size = New System.Drawing.Size(36, 34)
        Me.CmdDerecha.TabIndex = 2
        Me.CmdDerecha.UseVisualStyleBackColor = True
        '
        'CmdFinal
        '
        Me.CmdFinal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdFinal.Image = Global.PrilaTor.My.Resources.Resources.Btn_04_final
        Me.CmdFinal.Location = New System.Drawing.Point(116, 2)
        Me.CmdFinal.Name = "CmdFinal"
        Me.CmdFinal.Size = New System.Drawing.Size(36, 34)
        Me.CmdFinal.TabIndex = 3
        Me.CmdFinal.UseVisualStyleBackColor = True
        '
        'PnlNroConsedoc
        '
        Me.PnlNroConsedoc.Controls.Add(Me.TxtNroConsedoc)
        Me.PnlNroConsedoc.Controls.Add(Me.BtnNroConsedoc)
        Me.PnlNroConsedoc.Location = New System.Drawing.Point(12, 32)
        Me.PnlNroConsedoc.Name = "PnlNroConsedoc"
        Me.PnlNroConsedoc.Size = New System.Drawing.Size(160, 26)
        Me.PnlNroConsedoc.TabIndex = 5
        Me.PnlNroConsedoc.Visible = False
        '
        'TxtNroConsedoc
        '
        Me.TxtNroConsedoc.Location = New System.Drawing.Point(2, 3)
        Me.TxtNroConsedoc.Name = "TxtNroConsedoc"
        Me.TxtNroConsedoc.Size = New System.Drawing.Size(120, 20)
        Me.TxtNroConsedoc.TabIndex = 0
        '
        'BtnNroConsedoc
        '
        Me.BtnNroConsedoc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnNroConsedoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNroConsedoc.Image = Global.PrilaTor.My.Resources.Resources.Btn_Buscar16
        Me.BtnNroConsedoc.Location = New System.Drawing.Point(126, 1)
        Me.BtnNroConsedoc.Name = "BtnNroConsedoc"
        Me.BtnNroConsedoc.Size = New System.Drawing.Size(30, 23)
        Me.BtnNroConsedoc.TabIndex = 1
        Me.BtnNroConsedoc.UseVisualStyleBackColor = True
        '
        'CntBuscarPorAbc
        '
        Me.CntBuscarPorAbc.Controls.Add(Me.ChkBuscarPorAbc)
        Me.CntBuscarPorAbc.Controls.Add(Me.LblBuscarPorAbc)
        Me.CntBuscarPorAbc.Controls.Add(Me.TxtBuscarPorAbc)
        Me.CntBuscarPorAbc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CntBuscarPorAbc.Location = New System.Drawing.Point(12, 418)
        Me.CntBuscarPorAbc.Name = "CntBuscarPorAbc"
        Me.CntBuscarPorAbc.Size = New System.Drawing.Size(398, 27)
        Me.CntBuscarPorAbc.TabIndex = 6
        Me.CntBuscarPorAbc.Visible = False
        '
        'LblBuscarPorAbc
        '
        Me.LblBuscarPorAbc.AutoSize = True
        Me.LblBuscarPorAbc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBuscarPorAbc.Location = New System.Drawing.Point(3, 5)
        Me.LblBuscarPorAbc.Name = "LblBuscarPorAbc"
        Me.LblBuscarPorAbc.Size = New System.Drawing.Size(61, 13)
        Me.LblBuscarPorAbc.TabIndex = 2
        Me.LblBuscarPorAbc.Text = "BUSCAR:"
        '
        'TxtBuscarPorAbc
        '
        Me.TxtBuscarPorAbc.Location = New System.Drawing.Point(66, 2)
        Me.TxtBuscarPorAbc.Name = "TxtBuscarPorAbc"
        Me.TxtBuscarPorAbc.Size = New System.Drawing.Size(212, 20)
        Me.TxtBuscarPorAbc.TabIndex = 1
        '
        'ChkBuscarPorAbc
        '
        Me.ChkBuscarPorAbc.AutoSize = True
        Me.ChkBuscarPorAbc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChkBuscarPorAbc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBuscarPorAbc.Location = New System.Drawing.Point(284, 2)
        Me.ChkBuscarPorAbc.Name = "ChkBuscarPorAbc"
        Me.ChkBuscarPorAbc.Size = New System.Drawing.Size(92, 17)
        Me.ChkBuscarPorAbc.TabIndex = 3
        Me.ChkBuscarPorAbc.Text = "50 registros"
        Me.ChkBuscarPorAbc.UseVisualStyleBackColor = True
        '
        'FrmClase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDark
        Me.ClientSize = New System.Drawing.Size(1024, 512)
        Me.Controls.Add(Me.CntBuscarPorAbc)
        Me.Controls.Add(Me.PnlNroConsedoc)
        Me.Controls.Add(Me.PnlNavegacion)
        Me.Controls.Add(Me.PnlControles)
        Me.Controls.Add(Me.LblNroRegistrosABC)
        Me.Controls.Add(Me.LblEstado)
        Me.Controls.Add(Me.TxtEstado)
        Me.Controls.Add(Me.TxtPk)
        Me.Controls.Add(Me.TxtSeEjecutaV1)
        Me.Controls.Add(Me.LblTitulo)
        Me.Controls.Add(Me.CmdSalir)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmClase"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Clase"
        Me.PnlControles.ResumeLayout(False)
        Me.PnlNavegacion.ResumeLayout(False)
        Me.PnlNroConsedoc.ResumeLayout(False)
        Me.PnlNroConsedoc.PerformLayout()
        Me.CntBuscarPorAbc.ResumeLayout(False)
        Me.CntBuscarPorAbc.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents CmdSalir As System.Windows.Forms.Button
    Public WithEvents LblTitulo As System.Windows.Forms.Label
    Public WithEvents TxtSeEjecutaV1 As System.Windows.Forms.TextBox
    Public WithEvents TxtPk As System.Windows.Forms.TextBox
    Public WithEvents TxtEstado As System.Windows.Forms.TextBox
    Public WithEvents LblEstado As System.Windows.Forms.Label
    Public WithEvents LblNroRegistrosABC As System.Windows.Forms.Label
    Public WithEvents PnlControles As System.Windows.Forms.Panel
    Public WithEvents CmdNuevo As System.Windows.Forms.Button
    Public WithEvents CmdEditar As System.Windows.Forms.Button
    Public WithEvents CmdGrabar As System.Windows.Forms.Button
    Public WithEvents CmdCancelar As System.Windows.Forms.Button
    Public WithEvents CmdBuscar As System.Windows.Forms.Button
    Public WithEvents CmdImprimir As System.Windows.Forms.Button
    Public WithEvents CmdEliminar As System.Windows.Forms.Button
    Public WithEvents CmdAprobar As System.Windows.Forms.Button
    Public WithEvents CmdDesaprobar As System.Windows.Forms.Button
    Public WithEvents ChkNoHabilitar As System.Windows.Forms.CheckBox
    Public WithEvents ChkNuevoEditar As System.Windows.Forms.CheckBox
    Public WithEvents PnlNavegacion As System.Windows.Forms.Panel
    Public WithEvents CmdInicio As System.Windows.Forms.Button
    Public WithEvents CmdIzquierda As System.Windows.Forms.Button
    Public WithEvents CmdDerecha As System.Windows.Forms.Button
    Public WithEvents CmdFinal As System.Windows.Forms.Button
    Public WithEvents PnlNroConsedoc As System.Windows.Forms.Panel
    Public WithEvents TxtNroConsedoc As System.Windows.Forms.TextBox
    Public WithEvents BtnNroConsedoc As System.Windows.Forms.Button
    Public WithEvents CntBuscarPorAbc As System.Windows.Forms.Panel
    Public WithEvents LblBuscarPorAbc As System.Windows.Forms.Label
    Public WithEvents TxtBuscarPorAbc As System.Windows.Forms.TextBox
    Public WithEvents ChkBuscarPorAbc As System.Windows.Forms.CheckBox
End Class
