<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Te_Frm_Certificado_No_Adeudar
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
        Me.Txtcrt_id = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Txtcrt_nro_certificacion = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Txtcedruc = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Dttcrt_fecha = New System.Windows.Forms.DateTimePicker()
        Me.Txtcrt_nro_dias = New System.Windows.Forms.TextBox()
        Me.Txtcedruc_tesorero = New System.Windows.Forms.TextBox()
        Me.Txtcrt_costo = New System.Windows.Forms.TextBox()
        Me.TxtNombreCiu = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Txtcrt_Texto = New System.Windows.Forms.TextBox()
        Me.BtnBuscarCiu = New System.Windows.Forms.Button()
        Me.Txtcrt_anio = New System.Windows.Forms.TextBox()
        Me.Txtcrt_nro_certifica_anio = New System.Windows.Forms.TextBox()
        Me.Txtcrg_id_tesorero = New System.Windows.Forms.TextBox()
        Me.BtnProcesar = New System.Windows.Forms.Button()
        Me.TxtTieneSaldo = New System.Windows.Forms.TextBox()
        Me.BtnParametros = New System.Windows.Forms.Button()
        Me.LblMensaje = New System.Windows.Forms.Label()
        Me.PnlControles.SuspendLayout()
        Me.PnlNavegacion.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(914, 475)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(992, 23)
        Me.LblTitulo.Text = "CERTIFICADO DE NO ADEUDAR "
        '
        'CmdImprimir
        '
        Me.CmdImprimir.Enabled = False
        '
        'CmdEliminar
        '
        Me.CmdEliminar.Location = New System.Drawing.Point(354, 70)
        Me.CmdEliminar.Visible = False
        '
        'PnlControles
        '
        Me.PnlControles.Location = New System.Drawing.Point(2, 468)
        Me.PnlControles.Size = New System.Drawing.Size(428, 64)
        '
        'CmdDesaprobar
        '
        Me.CmdDesaprobar.Location = New System.Drawing.Point(346, 1)
        Me.CmdDesaprobar.Visible = True
        '
        'CmdAprobar
        '
        Me.CmdAprobar.Location = New System.Drawing.Point(344, 1)
        Me.CmdAprobar.Visible = True
        '
        'LblEstado
        '
        Me.LblEstado.Location = New System.Drawing.Point(889, 0)
        '
        'PnlNavegacion
        '
        Me.PnlNavegacion.Location = New System.Drawing.Point(436, 492)
        '
        'Txtcrt_id
        '
        Me.Txtcrt_id.Enabled = False
        Me.Txtcrt_id.Location = New System.Drawing.Point(663, 72)
        Me.Txtcrt_id.Name = "Txtcrt_id"
        Me.Txtcrt_id.Size = New System.Drawing.Size(66, 20)
        Me.Txtcrt_id.TabIndex = 86
        Me.Txtcrt_id.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 13)
        Me.Label2.TabIndex = 89
        Me.Label2.Text = "Nro. Certificación:"
        '
        'Txtcrt_nro_certificacion
        '
        Me.Txtcrt_nro_certificacion.Enabled = False
        Me.Txtcrt_nro_certificacion.Location = New System.Drawing.Point(735, 20)
        Me.Txtcrt_nro_certificacion.Name = "Txtcrt_nro_certificacion"
        Me.Txtcrt_nro_certificacion.Size = New System.Drawing.Size(103, 20)
        Me.Txtcrt_nro_certificacion.TabIndex = 88
        Me.Txtcrt_nro_certificacion.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(-2, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(128, 13)
        Me.Label3.TabIndex = 91
        Me.Label3.Text = "Cédula/RUC Solicita:"
        '
        'Txtcedruc
        '
        Me.Txtcedruc.Enabled = False
        Me.Txtcedruc.Location = New System.Drawing.Point(129, 55)
        Me.Txtcedruc.Name = "Txtcedruc"
        Me.Txtcedruc.Size = New System.Drawing.Size(177, 20)
        Me.Txtcedruc.TabIndex = 90
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(48, 105)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 13)
        Me.Label4.TabIndex = 93
        Me.Label4.Text = "Fecha Mov.:"
        '
        'Dttcrt_fecha
        '
        Me.Dttcrt_fecha.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Dttcrt_fecha.CustomFormat = "yyyy-MM-dd"
        Me.Dttcrt_fecha.Enabled = False
        Me.Dttcrt_fecha.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dttcrt_fecha.Location = New System.Drawing.Point(129, 99)
        Me.Dttcrt_fecha.Name = "Dttcrt_fecha"
        Me.Dttcrt_fecha.Size = New System.Drawing.Size(100, 20)
        Me.Dttcrt_fecha.TabIndex = 92
        '
        'Txtcrt_nro_dias
        '
        Me.Txtcrt_nro_dias.Enabled = False
        Me.Txtcrt_nro_dias.Location = New System.Drawing.Point(735, 46)
        Me.Txtcrt_nro_dias.Name = "Txtcrt_nro_dias"
        Me.Txtcrt_nro_dias.Size = New System.Drawing.Size(66, 20)
        Me.Txtcrt_nro_dias.TabIndex = 94
        Me.Txtcrt_nro_dias.Visible = False
        '
        'Txtcedruc_tesorero
        '
        Me.Txtcedruc_tesorero.Enabled = False
        Me.Txtcedruc_tesorero.Location = New System.Drawing.Point(735, 72)
        Me.Txtcedruc_tesorero.Name = "Txtcedruc_tesorero"
        Me.Txtcedruc_tesorero.Size = New System.Drawing.Size(66, 20)
        Me.Txtcedruc_tesorero.TabIndex = 95
        Me.Txtcedruc_tesorero.Visible = False
        '
        'Txtcrt_costo
        '
        Me.Txtcrt_costo.Enabled = False
        Me.Txtcrt_costo.Location = New System.Drawing.Point(735, 98)
        Me.Txtcrt_costo.Name = "Txtcrt_costo"
        Me.Txtcrt_costo.Size = New System.Drawing.Size(66, 20)
        Me.Txtcrt_costo.TabIndex = 96
        Me.Txtcrt_costo.Visible = False
        '
        'TxtNombreCiu
        '
        Me.TxtNombreCiu.Enabled = False
        Me.TxtNombreCiu.Location = New System.Drawing.Point(129, 78)
        Me.TxtNombreCiu.Name = "TxtNombreCiu"
        Me.TxtNombreCiu.Size = New System.Drawing.Size(359, 20)
        Me.TxtNombreCiu.TabIndex = 97
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(72, 81)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 13)
        Me.Label1.TabIndex = 98
        Me.Label1.Text = "Nombre:"
        '
        'Txtcrt_Texto
        '
        Me.Txtcrt_Texto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtcrt_Texto.Location = New System.Drawing.Point(129, 125)
        Me.Txtcrt_Texto.Multiline = True
        Me.Txtcrt_Texto.Name = "Txtcrt_Texto"
        Me.Txtcrt_Texto.ReadOnly = True
        Me.Txtcrt_Texto.Size = New System.Drawing.Size(757, 307)
        Me.Txtcrt_Texto.TabIndex = 99
        '
        'BtnBuscarCiu
        '
        Me.BtnBuscarCiu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnBuscarCiu.Enabled = False
        Me.BtnBuscarCiu.Image = My.Resources.Resources.Btn_Buscar16
        Me.BtnBuscarCiu.Location = New System.Drawing.Point(309, 53)
        Me.BtnBuscarCiu.Name = "BtnBuscarCiu"
        Me.BtnBuscarCiu.Size = New System.Drawing.Size(25, 23)
        Me.BtnBuscarCiu.TabIndex = 100
        Me.BtnBuscarCiu.UseVisualStyleBackColor = True
        '
        'Txtcrt_anio
        '
        Me.Txtcrt_anio.Enabled = False
        Me.Txtcrt_anio.Location = New System.Drawing.Point(844, 20)
        Me.Txtcrt_anio.Name = "Txtcrt_anio"
        Me.Txtcrt_anio.Size = New System.Drawing.Size(104, 20)
        Me.Txtcrt_anio.TabIndex = 101
        Me.Txtcrt_anio.Visible = False
        '
        'Txtcrt_nro_certifica_anio
        '
        Me.Txtcrt_nro_certifica_anio.Enabled = False
        Me.Txtcrt_nro_certifica_anio.Location = New System.Drawing.Point(129, 32)
        Me.Txtcrt_nro_certifica_anio.Name = "Txtcrt_nro_certifica_anio"
        Me.Txtcrt_nro_certifica_anio.Size = New System.Drawing.Size(177, 20)
        Me.Txtcrt_nro_certifica_anio.TabIndex = 102
        '
        'Txtcrg_id_tesorero
        '
        Me.Txtcrg_id_tesorero.Enabled = False
        Me.Txtcrg_id_tesorero.Location = New System.Drawing.Point(807, 72)
        Me.Txtcrg_id_tesorero.Name = "Txtcrg_id_tesorero"
        Me.Txtcrg_id_tesorero.Size = New System.Drawing.Size(66, 20)
        Me.Txtcrg_id_tesorero.TabIndex = 103
        Me.Txtcrg_id_tesorero.Visible = False
        '
        'BtnProcesar
        '
        Me.BtnProcesar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnProcesar.Enabled = False
        Me.BtnProcesar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnProcesar.Image = My.Resources.Resources.CmdDevolver
        Me.BtnProcesar.Location = New System.Drawing.Point(892, 125)
        Me.BtnProcesar.Name = "BtnProcesar"
        Me.BtnProcesar.Size = New System.Drawing.Size(72, 54)
        Me.BtnProcesar.TabIndex = 104
        Me.BtnProcesar.Text = "Procesar"
        Me.BtnProcesar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnProcesar.UseVisualStyleBackColor = True
        '
        'TxtTieneSaldo
        '
        Me.TxtTieneSaldo.Enabled = False
        Me.TxtTieneSaldo.Location = New System.Drawing.Point(663, 98)
        Me.TxtTieneSaldo.Name = "TxtTieneSaldo"
        Me.TxtTieneSaldo.Size = New System.Drawing.Size(66, 20)
        Me.TxtTieneSaldo.TabIndex = 105
        Me.TxtTieneSaldo.Visible = False
        '
        'BtnParametros
        '
        Me.BtnParametros.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnParametros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnParametros.Image = My.Resources.Resources.btn_anular
        Me.BtnParametros.Location = New System.Drawing.Point(810, 476)
        Me.BtnParametros.Name = "BtnParametros"
        Me.BtnParametros.Size = New System.Drawing.Size(80, 54)
        Me.BtnParametros.TabIndex = 106
        Me.BtnParametros.Text = "Parámetros"
        Me.BtnParametros.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnParametros.UseVisualStyleBackColor = True
        '
        'LblMensaje
        '
        Me.LblMensaje.AutoSize = True
        Me.LblMensaje.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMensaje.ForeColor = System.Drawing.Color.DarkRed
        Me.LblMensaje.Location = New System.Drawing.Point(134, 435)
        Me.LblMensaje.Name = "LblMensaje"
        Me.LblMensaje.Size = New System.Drawing.Size(19, 15)
        Me.LblMensaje.TabIndex = 107
        Me.LblMensaje.Text = "..."
        Me.LblMensaje.Visible = False
        '
        'Te_Frm_Certificado_No_Adeudar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(991, 534)
        Me.Controls.Add(Me.LblMensaje)
        Me.Controls.Add(Me.BtnParametros)
        Me.Controls.Add(Me.TxtTieneSaldo)
        Me.Controls.Add(Me.BtnProcesar)
        Me.Controls.Add(Me.Txtcrg_id_tesorero)
        Me.Controls.Add(Me.Txtcrt_nro_certifica_anio)
        Me.Controls.Add(Me.Txtcrt_anio)
        Me.Controls.Add(Me.BtnBuscarCiu)
        Me.Controls.Add(Me.Txtcrt_Texto)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtNombreCiu)
        Me.Controls.Add(Me.Txtcrt_costo)
        Me.Controls.Add(Me.Txtcedruc_tesorero)
        Me.Controls.Add(Me.Txtcrt_nro_dias)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Dttcrt_fecha)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Txtcedruc)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Txtcrt_nro_certificacion)
        Me.Controls.Add(Me.Txtcrt_id)
        Me.Name = "Te_Frm_Certificado_No_Adeudar"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.PnlControles, 0)
        Me.Controls.SetChildIndex(Me.LblEstado, 0)
        Me.Controls.SetChildIndex(Me.PnlNavegacion, 0)
        Me.Controls.SetChildIndex(Me.Txtcrt_id, 0)
        Me.Controls.SetChildIndex(Me.Txtcrt_nro_certificacion, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Txtcedruc, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Dttcrt_fecha, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.Txtcrt_nro_dias, 0)
        Me.Controls.SetChildIndex(Me.Txtcedruc_tesorero, 0)
        Me.Controls.SetChildIndex(Me.Txtcrt_costo, 0)
        Me.Controls.SetChildIndex(Me.TxtNombreCiu, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Txtcrt_Texto, 0)
        Me.Controls.SetChildIndex(Me.BtnBuscarCiu, 0)
        Me.Controls.SetChildIndex(Me.Txtcrt_anio, 0)
        Me.Controls.SetChildIndex(Me.Txtcrt_nro_certifica_anio, 0)
        Me.Controls.SetChildIndex(Me.Txtcrg_id_tesorero, 0)
        Me.Controls.SetChildIndex(Me.BtnProcesar, 0)
        Me.Controls.SetChildIndex(Me.TxtTieneSaldo, 0)
        Me.Controls.SetChildIndex(Me.BtnParametros, 0)
        Me.Controls.SetChildIndex(Me.LblMensaje, 0)
        Me.PnlControles.ResumeLayout(False)
        Me.PnlControles.PerformLayout()
        Me.PnlNavegacion.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Txtcrt_id As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Txtcrt_nro_certificacion As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Txtcedruc As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Dttcrt_fecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents Txtcrt_nro_dias As System.Windows.Forms.TextBox
    Friend WithEvents Txtcedruc_tesorero As System.Windows.Forms.TextBox
    Friend WithEvents Txtcrt_costo As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreCiu As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Txtcrt_Texto As System.Windows.Forms.TextBox
    Friend WithEvents BtnBuscarCiu As System.Windows.Forms.Button
    Friend WithEvents Txtcrt_anio As System.Windows.Forms.TextBox
    Friend WithEvents Txtcrt_nro_certifica_anio As System.Windows.Forms.TextBox
    Friend WithEvents Txtcrg_id_tesorero As System.Windows.Forms.TextBox
    Friend WithEvents BtnProcesar As System.Windows.Forms.Button
    Friend WithEvents TxtTieneSaldo As System.Windows.Forms.TextBox
    Friend WithEvents BtnParametros As System.Windows.Forms.Button
    Friend WithEvents LblMensaje As System.Windows.Forms.Label
End Class
