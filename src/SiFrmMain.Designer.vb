<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SiFrmMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SiFrmMain))
        Me.BarraEstado = New System.Windows.Forms.StatusStrip()
        Me.BrrModulo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.brrUsuario = New System.Windows.Forms.ToolStripStatusLabel()
        Me.brrVersion = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PnlTitulos = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CmbSistemas = New System.Windows.Forms.ComboBox()
        Me.CmbAnio = New System.Windows.Forms.ComboBox()
        Me.LblModulo = New System.Windows.Forms.Label()
        Me.LblEjercicioFiscal = New System.Windows.Forms.Label()
        Me.LblTitulo = New System.Windows.Forms.Label()
        Me.PnlPorVencer = New System.Windows.Forms.Panel()
        Me.LblPorVencer = New System.Windows.Forms.Label()
        Me.PicPorVencer = New System.Windows.Forms.PictureBox()
        Me.PnlVencen = New System.Windows.Forms.Panel()
        Me.LblVencen = New System.Windows.Forms.Label()
        Me.PicVencen = New System.Windows.Forms.PictureBox()
        Me.PnlVencidas = New System.Windows.Forms.Panel()
        Me.LblVencidas = New System.Windows.Forms.Label()
        Me.PicVencidas = New System.Windows.Forms.PictureBox()
        Me.LblMensajeGarantias = New System.Windows.Forms.Label()
        Me.ImgLogotipo = New System.Windows.Forms.PictureBox()
        Me.PctFondoPrincipal = New System.Windows.Forms.PictureBox()
        Me.TxtvgSeEjecutaDesdeV1 = New System.Windows.Forms.TextBox()
        Me.BarraEstado.SuspendLayout()
        Me.PnlTitulos.SuspendLayout()
        Me.PnlPorVencer.SuspendLayout()
        CType(Me.PicPorVencer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlVencen.SuspendLayout()
        CType(Me.PicVencen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlVencidas.SuspendLayout()
        CType(Me.PicVencidas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgLogotipo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PctFondoPrincipal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BarraEstado
        '
        Me.BarraEstado.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BrrModulo, Me.brrUsuario, Me.brrVersion})
        Me.BarraEstado.Location = New System.Drawing.Point(0, 586)
        Me.BarraEstado.Name = "BarraEstado"
        Me.BarraEstado.Size = New System.Drawing.Size(1137, 22)
        Me.BarraEstado.TabIndex = 6
        Me.BarraEstado.Text = "StatusStrip1"
        '
        'BrrModulo
        '
        Me.BrrModulo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BrrModulo.Name = "BrrModulo"
        Me.BrrModulo.Size = New System.Drawing.Size(63, 17)
        Me.BrrModulo.Text = "MODULO:"
        '
        'brrUsuario
        '
        Me.brrUsuario.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.brrUsuario.Name = "brrUsuario"
        Me.brrUsuario.Size = New System.Drawing.Size(64, 17)
        Me.brrUsuario.Text = "USUARIO:"
        '
        'brrVersion
        '
        Me.brrVersion.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.brrVersion.Name = "brrVersion"
        Me.brrVersion.Size = New System.Drawing.Size(61, 17)
        Me.brrVersion.Text = "VERSIÓN:"
        '
        'PnlTitulos
        '
        Me.PnlTitulos.Controls.Add(Me.Label1)
        Me.PnlTitulos.Controls.Add(Me.CmbSistemas)
        Me.PnlTitulos.Controls.Add(Me.CmbAnio)
        Me.PnlTitulos.Controls.Add(Me.LblModulo)
        Me.PnlTitulos.Controls.Add(Me.LblEjercicioFiscal)
        Me.PnlTitulos.Controls.Add(Me.LblTitulo)
        Me.PnlTitulos.Location = New System.Drawing.Point(8, 0)
        Me.PnlTitulos.Name = "PnlTitulos"
        Me.PnlTitulos.Size = New System.Drawing.Size(1093, 122)
        Me.PnlTitulos.TabIndex = 34
        Me.PnlTitulos.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 61)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(231, 25)
        Me.Label1.TabIndex = 41
        Me.Label1.Text = "SELECCIONE MÓDULO"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmbSistemas
        '
        Me.CmbSistemas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmbSistemas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSistemas.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbSistemas.FormattingEnabled = True
        Me.CmbSistemas.Location = New System.Drawing.Point(4, 87)
        Me.CmbSistemas.Name = "CmbSistemas"
        Me.CmbSistemas.Size = New System.Drawing.Size(231, 26)
        Me.CmbSistemas.TabIndex = 40
        '
        'CmbAnio
        '
        Me.CmbAnio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmbAnio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbAnio.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbAnio.FormattingEnabled = True
        Me.CmbAnio.Location = New System.Drawing.Point(667, 86)
        Me.CmbAnio.Name = "CmbAnio"
        Me.CmbAnio.Size = New System.Drawing.Size(107, 28)
        Me.CmbAnio.TabIndex = 35
        '
        'LblModulo
        '
        Me.LblModulo.BackColor = System.Drawing.Color.Transparent
        Me.LblModulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblModulo.Location = New System.Drawing.Point(16, 51)
        Me.LblModulo.Name = "LblModulo"
        Me.LblModulo.Size = New System.Drawing.Size(1098, 33)
        Me.LblModulo.TabIndex = 32
        Me.LblModulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblEjercicioFiscal
        '
        Me.LblEjercicioFiscal.AutoSize = True
        Me.LblEjercicioFiscal.BackColor = System.Drawing.Color.Transparent
        Me.LblEjercicioFiscal.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblEjercicioFiscal.Location = New System.Drawing.Point(461, 88)
        Me.LblEjercicioFiscal.Name = "LblEjercicioFiscal"
        Me.LblEjercicioFiscal.Size = New System.Drawing.Size(200, 25)
        Me.LblEjercicioFiscal.TabIndex = 34
        Me.LblEjercicioFiscal.Text = "EJERCICIO FISCAL:"
        Me.LblEjercicioFiscal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblTitulo
        '
        Me.LblTitulo.BackColor = System.Drawing.Color.Transparent
        Me.LblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 25.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTitulo.Location = New System.Drawing.Point(7, 6)
        Me.LblTitulo.Name = "LblTitulo"
        Me.LblTitulo.Size = New System.Drawing.Size(1100, 44)
        Me.LblTitulo.TabIndex = 33
        Me.LblTitulo.Text = "empresa"
        Me.LblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PnlPorVencer
        '
        Me.PnlPorVencer.BackColor = System.Drawing.Color.Transparent
        Me.PnlPorVencer.Controls.Add(Me.LblPorVencer)
        Me.PnlPorVencer.Controls.Add(Me.PicPorVencer)
        Me.PnlPorVencer.Location = New System.Drawing.Point(8, 328)
        Me.PnlPorVencer.Name = "PnlPorVencer"
        Me.PnlPorVencer.Size = New System.Drawing.Size(682, 72)
        Me.PnlPorVencer.TabIndex = 41
        Me.PnlPorVencer.Visible = False
        '
        'LblPorVencer
        '
        Me.LblPorVencer.AutoSize = True
        Me.LblPorVencer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblPorVencer.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPorVencer.ForeColor = System.Drawing.Color.Blue
        Me.LblPorVencer.Location = New System.Drawing.Point(80, 26)
        Me.LblPorVencer.Name = "LblPorVencer"
        Me.LblPorVencer.Size = New System.Drawing.Size(98, 20)
        Me.LblPorVencer.TabIndex = 1
        Me.LblPorVencer.Text = "Por Vencer"
        '
        'PicPorVencer
        '
        Me.PicPorVencer.Image = My.Resources.Resources.INDIGO
        Me.PicPorVencer.Location = New System.Drawing.Point(12, 3)
        Me.PicPorVencer.Name = "PicPorVencer"
        Me.PicPorVencer.Size = New System.Drawing.Size(68, 66)
        Me.PicPorVencer.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicPorVencer.TabIndex = 0
        Me.PicPorVencer.TabStop = False
        '
        'PnlVencen
        '
        Me.PnlVencen.BackColor = System.Drawing.Color.Transparent
        Me.PnlVencen.Controls.Add(Me.LblVencen)
        Me.PnlVencen.Controls.Add(Me.PicVencen)
        Me.PnlVencen.Location = New System.Drawing.Point(8, 250)
        Me.PnlVencen.Name = "PnlVencen"
        Me.PnlVencen.Size = New System.Drawing.Size(682, 72)
        Me.PnlVencen.TabIndex = 40
        Me.PnlVencen.Visible = False
        '
        'LblVencen
        '
        Me.LblVencen.AutoSize = True
        Me.LblVencen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblVencen.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblVencen.ForeColor = System.Drawing.Color.Green
        Me.LblVencen.Location = New System.Drawing.Point(80, 26)
        Me.LblVencen.Name = "LblVencen"
        Me.LblVencen.Size = New System.Drawing.Size(70, 20)
        Me.LblVencen.TabIndex = 1
        Me.LblVencen.Text = "Vencen"
        '
        'PicVencen
        '
        Me.PicVencen.Image = My.Resources.Resources.GREEN
        Me.PicVencen.Location = New System.Drawing.Point(12, 3)
        Me.PicVencen.Name = "PicVencen"
        Me.PicVencen.Size = New System.Drawing.Size(68, 66)
        Me.PicVencen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicVencen.TabIndex = 0
        Me.PicVencen.TabStop = False
        '
        'PnlVencidas
        '
        Me.PnlVencidas.BackColor = System.Drawing.Color.Transparent
        Me.PnlVencidas.Controls.Add(Me.LblVencidas)
        Me.PnlVencidas.Controls.Add(Me.PicVencidas)
        Me.PnlVencidas.Location = New System.Drawing.Point(8, 172)
        Me.PnlVencidas.Name = "PnlVencidas"
        Me.PnlVencidas.Size = New System.Drawing.Size(682, 72)
        Me.PnlVencidas.TabIndex = 39
        Me.PnlVencidas.Visible = False
        '
        'LblVencidas
        '
        Me.LblVencidas.AutoSize = True
        Me.LblVencidas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblVencidas.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblVencidas.ForeColor = System.Drawing.Color.Firebrick
        Me.LblVencidas.Location = New System.Drawing.Point(80, 26)
        Me.LblVencidas.Name = "LblVencidas"
        Me.LblVencidas.Size = New System.Drawing.Size(83, 20)
        Me.LblVencidas.TabIndex = 1
        Me.LblVencidas.Text = "Vencidas"
        '
        'PicVencidas
        '
        Me.PicVencidas.Image = My.Resources.Resources.RED
        Me.PicVencidas.Location = New System.Drawing.Point(12, 3)
        Me.PicVencidas.Name = "PicVencidas"
        Me.PicVencidas.Size = New System.Drawing.Size(68, 66)
        Me.PicVencidas.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicVencidas.TabIndex = 0
        Me.PicVencidas.TabStop = False
        '
        'LblMensajeGarantias
        '
        Me.LblMensajeGarantias.BackColor = System.Drawing.Color.Transparent
        Me.LblMensajeGarantias.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMensajeGarantias.ForeColor = System.Drawing.Color.Maroon
        Me.LblMensajeGarantias.Location = New System.Drawing.Point(9, 144)
        Me.LblMensajeGarantias.Name = "LblMensajeGarantias"
        Me.LblMensajeGarantias.Size = New System.Drawing.Size(234, 34)
        Me.LblMensajeGarantias.TabIndex = 43
        Me.LblMensajeGarantias.Text = "Advertencias en el Módulo de Garantías"
        Me.LblMensajeGarantias.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblMensajeGarantias.Visible = False
        '
        'ImgLogotipo
        '
        Me.ImgLogotipo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ImgLogotipo.Location = New System.Drawing.Point(163, 132)
        Me.ImgLogotipo.Name = "ImgLogotipo"
        Me.ImgLogotipo.Size = New System.Drawing.Size(730, 402)
        Me.ImgLogotipo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImgLogotipo.TabIndex = 29
        Me.ImgLogotipo.TabStop = False
        Me.ImgLogotipo.Visible = False
        '
        'PctFondoPrincipal
        '
        Me.PctFondoPrincipal.BackColor = System.Drawing.Color.Transparent
        Me.PctFondoPrincipal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PctFondoPrincipal.Image = My.Resources.Resources.fondo_PrilaTorV2
        Me.PctFondoPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.PctFondoPrincipal.Name = "PctFondoPrincipal"
        Me.PctFondoPrincipal.Size = New System.Drawing.Size(1137, 608)
        Me.PctFondoPrincipal.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PctFondoPrincipal.TabIndex = 45
        Me.PctFondoPrincipal.TabStop = False
        '
        'TxtvgSeEjecutaDesdeV1
        '
        Me.TxtvgSeEjecutaDesdeV1.Location = New System.Drawing.Point(918, 184)
        Me.TxtvgSeEjecutaDesdeV1.Name = "TxtvgSeEjecutaDesdeV1"
        Me.TxtvgSeEjecutaDesdeV1.Size = New System.Drawing.Size(49, 20)
        Me.TxtvgSeEjecutaDesdeV1.TabIndex = 47
        Me.TxtvgSeEjecutaDesdeV1.Visible = False
        '
        'SiFrmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1137, 608)
        Me.Controls.Add(Me.TxtvgSeEjecutaDesdeV1)
        Me.Controls.Add(Me.LblMensajeGarantias)
        Me.Controls.Add(Me.PnlPorVencer)
        Me.Controls.Add(Me.PnlVencen)
        Me.Controls.Add(Me.PnlVencidas)
        Me.Controls.Add(Me.BarraEstado)
        Me.Controls.Add(Me.ImgLogotipo)
        Me.Controls.Add(Me.PnlTitulos)
        Me.Controls.Add(Me.PctFondoPrincipal)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Name = "SiFrmMain"
        Me.Text = "PrilaTor - Sistema Financiero de Gobiernos Provinciales"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.BarraEstado.ResumeLayout(False)
        Me.BarraEstado.PerformLayout()
        Me.PnlTitulos.ResumeLayout(False)
        Me.PnlTitulos.PerformLayout()
        Me.PnlPorVencer.ResumeLayout(False)
        Me.PnlPorVencer.PerformLayout()
        CType(Me.PicPorVencer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlVencen.ResumeLayout(False)
        Me.PnlVencen.PerformLayout()
        CType(Me.PicVencen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlVencidas.ResumeLayout(False)
        Me.PnlVencidas.PerformLayout()
        CType(Me.PicVencidas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgLogotipo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PctFondoPrincipal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BarraEstado As System.Windows.Forms.StatusStrip
    Friend WithEvents brrUsuario As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents BrrModulo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ImgLogotipo As System.Windows.Forms.PictureBox
    Friend WithEvents PnlTitulos As System.Windows.Forms.Panel
    Friend WithEvents CmbAnio As System.Windows.Forms.ComboBox
    Friend WithEvents LblModulo As System.Windows.Forms.Label
    Friend WithEvents LblEjercicioFiscal As System.Windows.Forms.Label
    Friend WithEvents LblTitulo As System.Windows.Forms.Label
    Friend WithEvents CmbSistemas As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PnlPorVencer As System.Windows.Forms.Panel
    Friend WithEvents LblPorVencer As System.Windows.Forms.Label
    Friend WithEvents PicPorVencer As System.Windows.Forms.PictureBox
    Friend WithEvents PnlVencen As System.Windows.Forms.Panel
    Friend WithEvents LblVencen As System.Windows.Forms.Label
    Friend WithEvents PicVencen As System.Windows.Forms.PictureBox
    Friend WithEvents PnlVencidas As System.Windows.Forms.Panel
    Friend WithEvents LblVencidas As System.Windows.Forms.Label
    Friend WithEvents PicVencidas As System.Windows.Forms.PictureBox
    Friend WithEvents LblMensajeGarantias As System.Windows.Forms.Label
    Friend WithEvents PctFondoPrincipal As System.Windows.Forms.PictureBox
    Friend WithEvents brrVersion As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TxtvgSeEjecutaDesdeV1 As System.Windows.Forms.TextBox
End Class
