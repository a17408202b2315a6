<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Si_Frm_Parametros_Generales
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
        Me.TxtCodTab = New System.Windows.Forms.TextBox()
        Me.LblnombreSistema = New System.Windows.Forms.Label()
        Me.CntBuscaPor.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(802, 453)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(926, 23)
        Me.LblTitulo.Text = "PARAMETROS GENERALES"
        '
        'CntBuscaPor
        '
        Me.CntBuscaPor.Visible = False
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(648, 453)
        Me.CmdAceptar.Visible = False
        '
        'CmdImprimir01
        '
        Me.CmdImprimir01.Location = New System.Drawing.Point(725, 453)
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(12, 65)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.Size = New System.Drawing.Size(861, 377)
        Me.Grid1.TabIndex = 9
        '
        'TxtCodTab
        '
        Me.TxtCodTab.Location = New System.Drawing.Point(773, 39)
        Me.TxtCodTab.Name = "TxtCodTab"
        Me.TxtCodTab.Size = New System.Drawing.Size(100, 20)
        Me.TxtCodTab.TabIndex = 10
        Me.TxtCodTab.Text = "0"
        Me.TxtCodTab.Visible = False
        '
        'LblnombreSistema
        '
        Me.LblnombreSistema.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblnombreSistema.Location = New System.Drawing.Point(285, 36)
        Me.LblnombreSistema.Name = "LblnombreSistema"
        Me.LblnombreSistema.Size = New System.Drawing.Size(326, 23)
        Me.LblnombreSistema.TabIndex = 11
        Me.LblnombreSistema.Text = "Label1"
        Me.LblnombreSistema.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Si_Frm_Parametros_Generales
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(897, 519)
        Me.Controls.Add(Me.LblnombreSistema)
        Me.Controls.Add(Me.TxtCodTab)
        Me.Controls.Add(Me.Grid1)
        Me.Name = "Si_Frm_Parametros_Generales"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.LblNroRegistros, 0)
        Me.Controls.SetChildIndex(Me.CmdImprimir01, 0)
        Me.Controls.SetChildIndex(Me.TxtSeEjecutaV1, 0)
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CntBuscaPor, 0)
        Me.Controls.SetChildIndex(Me.CmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.Grid1, 0)
        Me.Controls.SetChildIndex(Me.TxtCodTab, 0)
        Me.Controls.SetChildIndex(Me.LblnombreSistema, 0)
        Me.CntBuscaPor.ResumeLayout(False)
        Me.CntBuscaPor.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Grid1 As DataGridView
    Friend WithEvents TxtCodTab As TextBox
    Friend WithEvents LblnombreSistema As Label
End Class
