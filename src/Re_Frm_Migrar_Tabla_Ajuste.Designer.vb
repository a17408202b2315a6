<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Re_Frm_Migrar_Tabla_Ajuste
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
        Me.TxtCodigo = New System.Windows.Forms.TextBox()
        Me.DttFechaRegistro = New System.Windows.Forms.DateTimePicker()
        Me.CmbAnio = New System.Windows.Forms.ComboBox()
        Me.CmbMes = New System.Windows.Forms.ComboBox()
        Me.BtnBuscarArchivo = New System.Windows.Forms.Button()
        Me.BtnProcesar = New System.Windows.Forms.Button()
        Me.TxtArchivo = New System.Windows.Forms.TextBox()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.Prb01 = New System.Windows.Forms.ProgressBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.BtnContabilizar = New System.Windows.Forms.Button()
        Me.PnlControles.SuspendLayout()
        Me.PnlNavegacion.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(914, 458)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(986, 23)
        Me.LblTitulo.Text = "MIGRAR DATOS DE AJUSTES"
        '
        'CmdImprimir
        '
        Me.CmdImprimir.Location = New System.Drawing.Point(249, 70)
        '
        'CmdEliminar
        '
        Me.CmdEliminar.Location = New System.Drawing.Point(331, 70)
        '
        'PnlControles
        '
        Me.PnlControles.Location = New System.Drawing.Point(2, 451)
        Me.PnlControles.Size = New System.Drawing.Size(359, 64)
        '
        'CmdDesaprobar
        '
        Me.CmdDesaprobar.Location = New System.Drawing.Point(274, 5)
        '
        'CmdAprobar
        '
        Me.CmdAprobar.Location = New System.Drawing.Point(274, 3)
        '
        'LblEstado
        '
        Me.LblEstado.Location = New System.Drawing.Point(864, 0)
        '
        'PnlNavegacion
        '
        Me.PnlNavegacion.Location = New System.Drawing.Point(367, 471)
        '
        'TxtCodigo
        '
        Me.TxtCodigo.Enabled = False
        Me.TxtCodigo.Location = New System.Drawing.Point(73, 39)
        Me.TxtCodigo.Name = "TxtCodigo"
        Me.TxtCodigo.Size = New System.Drawing.Size(42, 20)
        Me.TxtCodigo.TabIndex = 7
        '
        'DttFechaRegistro
        '
        Me.DttFechaRegistro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DttFechaRegistro.CustomFormat = "yyyy-MM-dd"
        Me.DttFechaRegistro.Enabled = False
        Me.DttFechaRegistro.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DttFechaRegistro.Location = New System.Drawing.Point(229, 41)
        Me.DttFechaRegistro.Name = "DttFechaRegistro"
        Me.DttFechaRegistro.Size = New System.Drawing.Size(102, 20)
        Me.DttFechaRegistro.TabIndex = 8
        '
        'CmbAnio
        '
        Me.CmbAnio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmbAnio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbAnio.Enabled = False
        Me.CmbAnio.FormattingEnabled = True
        Me.CmbAnio.Location = New System.Drawing.Point(389, 39)
        Me.CmbAnio.Name = "CmbAnio"
        Me.CmbAnio.Size = New System.Drawing.Size(74, 21)
        Me.CmbAnio.TabIndex = 9
        '
        'CmbMes
        '
        Me.CmbMes.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmbMes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbMes.Enabled = False
        Me.CmbMes.FormattingEnabled = True
        Me.CmbMes.Location = New System.Drawing.Point(509, 38)
        Me.CmbMes.Name = "CmbMes"
        Me.CmbMes.Size = New System.Drawing.Size(95, 21)
        Me.CmbMes.TabIndex = 10
        '
        'BtnBuscarArchivo
        '
        Me.BtnBuscarArchivo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnBuscarArchivo.Enabled = False
        Me.BtnBuscarArchivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBuscarArchivo.Location = New System.Drawing.Point(772, 59)
        Me.BtnBuscarArchivo.Name = "BtnBuscarArchivo"
        Me.BtnBuscarArchivo.Size = New System.Drawing.Size(101, 23)
        Me.BtnBuscarArchivo.TabIndex = 11
        Me.BtnBuscarArchivo.Text = "Buscar Archivo"
        Me.BtnBuscarArchivo.UseVisualStyleBackColor = True
        '
        'BtnProcesar
        '
        Me.BtnProcesar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnProcesar.Enabled = False
        Me.BtnProcesar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnProcesar.Location = New System.Drawing.Point(879, 59)
        Me.BtnProcesar.Name = "BtnProcesar"
        Me.BtnProcesar.Size = New System.Drawing.Size(94, 23)
        Me.BtnProcesar.TabIndex = 12
        Me.BtnProcesar.Text = "Procesar"
        Me.BtnProcesar.UseVisualStyleBackColor = True
        '
        'TxtArchivo
        '
        Me.TxtArchivo.Location = New System.Drawing.Point(13, 61)
        Me.TxtArchivo.Name = "TxtArchivo"
        Me.TxtArchivo.ReadOnly = True
        Me.TxtArchivo.Size = New System.Drawing.Size(753, 20)
        Me.TxtArchivo.TabIndex = 13
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(13, 112)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.Size = New System.Drawing.Size(967, 322)
        Me.Grid1.TabIndex = 14
        '
        'Prb01
        '
        Me.Prb01.Location = New System.Drawing.Point(13, 83)
        Me.Prb01.Name = "Prb01"
        Me.Prb01.Size = New System.Drawing.Size(966, 23)
        Me.Prb01.TabIndex = 15
        Me.Prb01.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(19, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Código:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(120, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(105, 13)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Fecha Migración:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(387, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(193, 13)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "------------------DATOS------------------"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(472, 43)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 13)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Mes:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(353, 43)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(33, 13)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Año:"
        '
        'BtnContabilizar
        '
        Me.BtnContabilizar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnContabilizar.Enabled = False
        Me.BtnContabilizar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnContabilizar.Location = New System.Drawing.Point(539, 465)
        Me.BtnContabilizar.Name = "BtnContabilizar"
        Me.BtnContabilizar.Size = New System.Drawing.Size(101, 50)
        Me.BtnContabilizar.TabIndex = 21
        Me.BtnContabilizar.Text = "Contabilizar"
        Me.BtnContabilizar.UseVisualStyleBackColor = True
        '
        'Re_Frm_Migrar_Tabla_Ajuste
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(991, 527)
        Me.Controls.Add(Me.BtnContabilizar)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Prb01)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.TxtArchivo)
        Me.Controls.Add(Me.BtnProcesar)
        Me.Controls.Add(Me.BtnBuscarArchivo)
        Me.Controls.Add(Me.CmbMes)
        Me.Controls.Add(Me.CmbAnio)
        Me.Controls.Add(Me.DttFechaRegistro)
        Me.Controls.Add(Me.TxtCodigo)
        Me.Name = "Re_Frm_Migrar_Tabla_Ajuste"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.PnlControles, 0)
        Me.Controls.SetChildIndex(Me.LblEstado, 0)
        Me.Controls.SetChildIndex(Me.PnlNavegacion, 0)
        Me.Controls.SetChildIndex(Me.TxtCodigo, 0)
        Me.Controls.SetChildIndex(Me.DttFechaRegistro, 0)
        Me.Controls.SetChildIndex(Me.CmbAnio, 0)
        Me.Controls.SetChildIndex(Me.CmbMes, 0)
        Me.Controls.SetChildIndex(Me.BtnBuscarArchivo, 0)
        Me.Controls.SetChildIndex(Me.BtnProcesar, 0)
        Me.Controls.SetChildIndex(Me.TxtArchivo, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.Prb01, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Controls.SetChildIndex(Me.BtnContabilizar, 0)
        Me.PnlControles.ResumeLayout(False)
        Me.PnlControles.PerformLayout()
        Me.PnlNavegacion.ResumeLayout(False)
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents DttFechaRegistro As System.Windows.Forms.DateTimePicker
    Friend WithEvents CmbAnio As System.Windows.Forms.ComboBox
    Friend WithEvents CmbMes As System.Windows.Forms.ComboBox
    Friend WithEvents BtnBuscarArchivo As System.Windows.Forms.Button
    Friend WithEvents BtnProcesar As System.Windows.Forms.Button
    Friend WithEvents TxtArchivo As System.Windows.Forms.TextBox
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents Prb01 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents BtnContabilizar As System.Windows.Forms.Button
End Class
