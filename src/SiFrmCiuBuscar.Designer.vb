<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SiFrmCiuBuscar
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
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.TxtNroFila = New System.Windows.Forms.TextBox()
        Me.TxtCedula = New System.Windows.Forms.TextBox()
        Me.ChkHisCli = New System.Windows.Forms.CheckBox()
        Me.CntBuscaPor.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(783, 463)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(42, 9)
        Me.LblTitulo.Size = New System.Drawing.Size(796, 23)
        Me.LblTitulo.Text = "BUSCAR CIU"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Location = New System.Drawing.Point(22, 493)
        Me.CntBuscaPor.Size = New System.Drawing.Size(387, 27)
        '
        'TxtBuscaPor
        '
        Me.TxtBuscaPor.Location = New System.Drawing.Point(66, 1)
        '
        'LblBuscaPor
        '
        Me.LblBuscaPor.Location = New System.Drawing.Point(3, 4)
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(706, 463)
        '
        'ChkLimite50
        '
        Me.ChkLimite50.Checked = True
        Me.ChkLimite50.CheckState = System.Windows.Forms.CheckState.Checked
        '
        'LblNroRegistros
        '
        Me.LblNroRegistros.Location = New System.Drawing.Point(19, 463)
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(22, 35)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid1.Size = New System.Drawing.Size(832, 422)
        Me.Grid1.TabIndex = 6
        '
        'TxtNroFila
        '
        Me.TxtNroFila.Location = New System.Drawing.Point(474, 471)
        Me.TxtNroFila.Name = "TxtNroFila"
        Me.TxtNroFila.Size = New System.Drawing.Size(100, 20)
        Me.TxtNroFila.TabIndex = 9
        Me.TxtNroFila.Visible = False
        '
        'TxtCedula
        '
        Me.TxtCedula.Location = New System.Drawing.Point(474, 497)
        Me.TxtCedula.Name = "TxtCedula"
        Me.TxtCedula.Size = New System.Drawing.Size(100, 20)
        Me.TxtCedula.TabIndex = 10
        Me.TxtCedula.Visible = False
        '
        'ChkHisCli
        '
        Me.ChkHisCli.AutoSize = True
        Me.ChkHisCli.Location = New System.Drawing.Point(602, 474)
        Me.ChkHisCli.Name = "ChkHisCli"
        Me.ChkHisCli.Size = New System.Drawing.Size(81, 17)
        Me.ChkHisCli.TabIndex = 13
        Me.ChkHisCli.Text = "CheckBox1"
        Me.ChkHisCli.UseVisualStyleBackColor = True
        Me.ChkHisCli.Visible = False
        '
        'SiFrmCiuBuscar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(881, 524)
        Me.Controls.Add(Me.ChkHisCli)
        Me.Controls.Add(Me.TxtCedula)
        Me.Controls.Add(Me.TxtNroFila)
        Me.Controls.Add(Me.Grid1)
        Me.Name = "SiFrmCiuBuscar"
        Me.Text = "Buscar CIU"
        Me.Controls.SetChildIndex(Me.CmdImprimir01, 0)
        Me.Controls.SetChildIndex(Me.LblNroRegistros, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.TxtNroFila, 0)
        Me.Controls.SetChildIndex(Me.TxtCedula, 0)
        Me.Controls.SetChildIndex(Me.ChkHisCli, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Grid1 As DataGridView
    Friend WithEvents TxtNroFila As TextBox
    Friend WithEvents TxtCedula As TextBox
    Friend WithEvents ChkHisCli As CheckBox
End Class
