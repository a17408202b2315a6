<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Gr_Frm_Ingreso_Garantias_Buscar
    Inherits PrilaTor.FrmClaseBuscar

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
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.chkVerDevueltas = New System.Windows.Forms.CheckBox()
        Me.ChkVerRenovadas = New System.Windows.Forms.CheckBox()
        Me.ChkPorFechas = New System.Windows.Forms.CheckBox()
        Me.ChkVerAdministrador = New System.Windows.Forms.CheckBox()
        Me.PnlFiltrarFechas = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DttHasta = New System.Windows.Forms.DateTimePicker()
        Me.DttDesde = New System.Windows.Forms.DateTimePicker()
        Me.RdbFechas02 = New System.Windows.Forms.RadioButton()
        Me.RdbFechas01 = New System.Windows.Forms.RadioButton()
        Me.CntBuscaPor.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlFiltrarFechas.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(1001, 448)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(25, 2)
        Me.LblTitulo.Size = New System.Drawing.Size(901, 23)
        Me.LblTitulo.Text = "BUSCAR GARANTÍAS"
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(924, 447)
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(12, 80)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.Size = New System.Drawing.Size(1060, 354)
        Me.Grid1.TabIndex = 6
        '
        'chkVerDevueltas
        '
        Me.chkVerDevueltas.AutoSize = True
        Me.chkVerDevueltas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVerDevueltas.Location = New System.Drawing.Point(965, 59)
        Me.chkVerDevueltas.Name = "chkVerDevueltas"
        Me.chkVerDevueltas.Size = New System.Drawing.Size(106, 17)
        Me.chkVerDevueltas.TabIndex = 7
        Me.chkVerDevueltas.Text = "Ver Devueltas"
        Me.chkVerDevueltas.UseVisualStyleBackColor = True
        '
        'ChkVerRenovadas
        '
        Me.ChkVerRenovadas.AutoSize = True
        Me.ChkVerRenovadas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkVerRenovadas.Location = New System.Drawing.Point(846, 58)
        Me.ChkVerRenovadas.Name = "ChkVerRenovadas"
        Me.ChkVerRenovadas.Size = New System.Drawing.Size(113, 17)
        Me.ChkVerRenovadas.TabIndex = 8
        Me.ChkVerRenovadas.Text = "Ver Renovadas"
        Me.ChkVerRenovadas.UseVisualStyleBackColor = True
        '
        'ChkPorFechas
        '
        Me.ChkPorFechas.AutoSize = True
        Me.ChkPorFechas.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkPorFechas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkPorFechas.Location = New System.Drawing.Point(17, 36)
        Me.ChkPorFechas.Name = "ChkPorFechas"
        Me.ChkPorFechas.Size = New System.Drawing.Size(121, 17)
        Me.ChkPorFechas.TabIndex = 9
        Me.ChkPorFechas.Text = "Filtar por Fechas"
        Me.ChkPorFechas.UseVisualStyleBackColor = True
        '
        'ChkVerAdministrador
        '
        Me.ChkVerAdministrador.AutoSize = True
        Me.ChkVerAdministrador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkVerAdministrador.Location = New System.Drawing.Point(15, 59)
        Me.ChkVerAdministrador.Name = "ChkVerAdministrador"
        Me.ChkVerAdministrador.Size = New System.Drawing.Size(125, 17)
        Me.ChkVerAdministrador.TabIndex = 16
        Me.ChkVerAdministrador.Text = "Ver Administrador"
        Me.ChkVerAdministrador.UseVisualStyleBackColor = True
        '
        'PnlFiltrarFechas
        '
        Me.PnlFiltrarFechas.Controls.Add(Me.Label2)
        Me.PnlFiltrarFechas.Controls.Add(Me.Label1)
        Me.PnlFiltrarFechas.Controls.Add(Me.DttHasta)
        Me.PnlFiltrarFechas.Controls.Add(Me.DttDesde)
        Me.PnlFiltrarFechas.Controls.Add(Me.RdbFechas02)
        Me.PnlFiltrarFechas.Controls.Add(Me.RdbFechas01)
        Me.PnlFiltrarFechas.Location = New System.Drawing.Point(144, 28)
        Me.PnlFiltrarFechas.Name = "PnlFiltrarFechas"
        Me.PnlFiltrarFechas.Size = New System.Drawing.Size(410, 42)
        Me.PnlFiltrarFechas.TabIndex = 17
        Me.PnlFiltrarFechas.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(261, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Hasta:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(108, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Desde:"
        '
        'DttHasta
        '
        Me.DttHasta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DttHasta.CustomFormat = "yyyy-MM-dd"
        Me.DttHasta.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DttHasta.Location = New System.Drawing.Point(309, 12)
        Me.DttHasta.Name = "DttHasta"
        Me.DttHasta.Size = New System.Drawing.Size(95, 20)
        Me.DttHasta.TabIndex = 19
        '
        'DttDesde
        '
        Me.DttDesde.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DttDesde.CustomFormat = "yyyy-MM-dd"
        Me.DttDesde.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DttDesde.Location = New System.Drawing.Point(159, 11)
        Me.DttDesde.Name = "DttDesde"
        Me.DttDesde.Size = New System.Drawing.Size(95, 20)
        Me.DttDesde.TabIndex = 18
        '
        'RdbFechas02
        '
        Me.RdbFechas02.AutoSize = True
        Me.RdbFechas02.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RdbFechas02.Location = New System.Drawing.Point(3, 23)
        Me.RdbFechas02.Name = "RdbFechas02"
        Me.RdbFechas02.Size = New System.Drawing.Size(94, 17)
        Me.RdbFechas02.TabIndex = 17
        Me.RdbFechas02.Text = "Vencimiento"
        Me.RdbFechas02.UseVisualStyleBackColor = True
        '
        'RdbFechas01
        '
        Me.RdbFechas01.AutoSize = True
        Me.RdbFechas01.Checked = True
        Me.RdbFechas01.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RdbFechas01.Location = New System.Drawing.Point(3, 3)
        Me.RdbFechas01.Name = "RdbFechas01"
        Me.RdbFechas01.Size = New System.Drawing.Size(68, 17)
        Me.RdbFechas01.TabIndex = 16
        Me.RdbFechas01.TabStop = True
        Me.RdbFechas01.Text = "Emisión"
        Me.RdbFechas01.UseVisualStyleBackColor = True
        '
        'Gr_Frm_Ingreso_Garantias_Buscar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1097, 510)
        Me.Controls.Add(Me.PnlFiltrarFechas)
        Me.Controls.Add(Me.ChkVerAdministrador)
        Me.Controls.Add(Me.ChkPorFechas)
        Me.Controls.Add(Me.ChkVerRenovadas)
        Me.Controls.Add(Me.chkVerDevueltas)
        Me.Controls.Add(Me.Grid1)
        Me.Name = "Gr_Frm_Ingreso_Garantias_Buscar"
        Me.Text = "Buscar - [FrmClaseBuscar]"
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.chkVerDevueltas, 0)
        Me.Controls.SetChildIndex(Me.ChkVerRenovadas, 0)
        Me.Controls.SetChildIndex(Me.ChkPorFechas, 0)
        Me.Controls.SetChildIndex(Me.ChkVerAdministrador, 0)
        Me.Controls.SetChildIndex(Me.PnlFiltrarFechas, 0)
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlFiltrarFechas.ResumeLayout(False)
        Me.PnlFiltrarFechas.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents chkVerDevueltas As System.Windows.Forms.CheckBox
    Friend WithEvents ChkVerRenovadas As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPorFechas As System.Windows.Forms.CheckBox
    Friend WithEvents ChkVerAdministrador As System.Windows.Forms.CheckBox
    Friend WithEvents PnlFiltrarFechas As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DttHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents DttDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents RdbFechas02 As System.Windows.Forms.RadioButton
    Friend WithEvents RdbFechas01 As System.Windows.Forms.RadioButton
End Class
