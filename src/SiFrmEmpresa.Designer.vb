<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SiFrmEmpresa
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
        Me.PnlDatos = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Txtcodemp = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Txtnom_emp = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Txtruc_emp = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Txtciudad = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Txtprovincia = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Txtdir_emp = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Txttel1_emp = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Txtdir_pagina_web = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Txtautoret = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Txtpathlogo = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Txtpath_docum = New System.Windows.Forms.TextBox()
        Me.PnlControles.SuspendLayout()
        Me.PnlNavegacion.SuspendLayout()
        Me.PnlDatos.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(604, 372)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 4)
        Me.LblTitulo.Size = New System.Drawing.Size(684, 23)
        Me.LblTitulo.Text = "DATOS DE LA EMPRESA"
        '
        'CmdNuevo
        '
        Me.CmdNuevo.Visible = False
        '
        'CmdEditar
        '
        Me.CmdEditar.Location = New System.Drawing.Point(2, 2)
        '
        'CmdGrabar
        '
        Me.CmdGrabar.Location = New System.Drawing.Point(62, 2)
        '
        'CmdCancelar
        '
        Me.CmdCancelar.Location = New System.Drawing.Point(122, 2)
        '
        'CmdBuscar
        '
        Me.CmdBuscar.Visible = False
        '
        'CmdImprimir
        '
        Me.CmdImprimir.Visible = False
        '
        'CmdEliminar
        '
        Me.CmdEliminar.Visible = False
        '
        'PnlControles
        '
        Me.PnlControles.Location = New System.Drawing.Point(12, 372)
        Me.PnlControles.Size = New System.Drawing.Size(184, 61)
        '
        'PnlNavegacion
        '
        Me.PnlNavegacion.Visible = False
        '
        'PnlDatos
        '
        Me.PnlDatos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PnlDatos.Controls.Add(Me.Txtpath_docum)
        Me.PnlDatos.Controls.Add(Me.Label11)
        Me.PnlDatos.Controls.Add(Me.Txtpathlogo)
        Me.PnlDatos.Controls.Add(Me.Label10)
        Me.PnlDatos.Controls.Add(Me.Txtautoret)
        Me.PnlDatos.Controls.Add(Me.Label9)
        Me.PnlDatos.Controls.Add(Me.Txtdir_pagina_web)
        Me.PnlDatos.Controls.Add(Me.Label8)
        Me.PnlDatos.Controls.Add(Me.Txttel1_emp)
        Me.PnlDatos.Controls.Add(Me.Label7)
        Me.PnlDatos.Controls.Add(Me.Txtdir_emp)
        Me.PnlDatos.Controls.Add(Me.Label6)
        Me.PnlDatos.Controls.Add(Me.Txtprovincia)
        Me.PnlDatos.Controls.Add(Me.Label5)
        Me.PnlDatos.Controls.Add(Me.Txtciudad)
        Me.PnlDatos.Controls.Add(Me.Label4)
        Me.PnlDatos.Controls.Add(Me.Txtruc_emp)
        Me.PnlDatos.Controls.Add(Me.Label3)
        Me.PnlDatos.Controls.Add(Me.Txtnom_emp)
        Me.PnlDatos.Controls.Add(Me.Label2)
        Me.PnlDatos.Controls.Add(Me.Txtcodemp)
        Me.PnlDatos.Controls.Add(Me.Label1)
        Me.PnlDatos.Enabled = False
        Me.PnlDatos.Location = New System.Drawing.Point(12, 36)
        Me.PnlDatos.Name = "PnlDatos"
        Me.PnlDatos.Size = New System.Drawing.Size(660, 326)
        Me.PnlDatos.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(160, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Código:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txtcodemp
        '
        Me.Txtcodemp.Location = New System.Drawing.Point(172, 9)
        Me.Txtcodemp.MaxLength = 4
        Me.Txtcodemp.Name = "Txtcodemp"
        Me.Txtcodemp.ReadOnly = True
        Me.Txtcodemp.Size = New System.Drawing.Size(60, 20)
        Me.Txtcodemp.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(160, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Nombre:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txtnom_emp
        '
        Me.Txtnom_emp.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txtnom_emp.Location = New System.Drawing.Point(172, 37)
        Me.Txtnom_emp.MaxLength = 150
        Me.Txtnom_emp.Name = "Txtnom_emp"
        Me.Txtnom_emp.Size = New System.Drawing.Size(470, 20)
        Me.Txtnom_emp.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(160, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "RUC:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txtruc_emp
        '
        Me.Txtruc_emp.Location = New System.Drawing.Point(172, 65)
        Me.Txtruc_emp.MaxLength = 13
        Me.Txtruc_emp.Name = "Txtruc_emp"
        Me.Txtruc_emp.Size = New System.Drawing.Size(120, 20)
        Me.Txtruc_emp.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(160, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Ciudad:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txtciudad
        '
        Me.Txtciudad.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txtciudad.Location = New System.Drawing.Point(172, 93)
        Me.Txtciudad.MaxLength = 60
        Me.Txtciudad.Name = "Txtciudad"
        Me.Txtciudad.Size = New System.Drawing.Size(250, 20)
        Me.Txtciudad.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(428, 96)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(160, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Código Provincia:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txtprovincia
        '
        Me.Txtprovincia.Location = New System.Drawing.Point(594, 93)
        Me.Txtprovincia.MaxLength = 2
        Me.Txtprovincia.Name = "Txtprovincia"
        Me.Txtprovincia.Size = New System.Drawing.Size(48, 20)
        Me.Txtprovincia.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 124)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(160, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Dirección:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txtdir_emp
        '
        Me.Txtdir_emp.Location = New System.Drawing.Point(172, 121)
        Me.Txtdir_emp.MaxLength = 200
        Me.Txtdir_emp.Name = "Txtdir_emp"
        Me.Txtdir_emp.Size = New System.Drawing.Size(470, 20)
        Me.Txtdir_emp.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(6, 152)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(160, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Teléfono:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txttel1_emp
        '
        Me.Txttel1_emp.Location = New System.Drawing.Point(172, 149)
        Me.Txttel1_emp.MaxLength = 30
        Me.Txttel1_emp.Name = "Txttel1_emp"
        Me.Txttel1_emp.Size = New System.Drawing.Size(200, 20)
        Me.Txttel1_emp.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 180)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(160, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Página Web:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txtdir_pagina_web
        '
        Me.Txtdir_pagina_web.Location = New System.Drawing.Point(172, 177)
        Me.Txtdir_pagina_web.MaxLength = 150
        Me.Txtdir_pagina_web.Name = "Txtdir_pagina_web"
        Me.Txtdir_pagina_web.Size = New System.Drawing.Size(470, 20)
        Me.Txtdir_pagina_web.TabIndex = 15
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 208)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(160, 13)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Nro. Autorización SRI:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txtautoret
        '
        Me.Txtautoret.Location = New System.Drawing.Point(172, 205)
        Me.Txtautoret.MaxLength = 50
        Me.Txtautoret.Name = "Txtautoret"
        Me.Txtautoret.Size = New System.Drawing.Size(250, 20)
        Me.Txtautoret.TabIndex = 17
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(6, 236)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(160, 13)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Archivo del Logotipo:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txtpathlogo
        '
        Me.Txtpathlogo.Location = New System.Drawing.Point(172, 233)
        Me.Txtpathlogo.MaxLength = 100
        Me.Txtpathlogo.Name = "Txtpathlogo"
        Me.Txtpathlogo.Size = New System.Drawing.Size(250, 20)
        Me.Txtpathlogo.TabIndex = 19
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(6, 264)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(160, 13)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "Directorio de Documentos:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txtpath_docum
        '
        Me.Txtpath_docum.Location = New System.Drawing.Point(172, 261)
        Me.Txtpath_docum.MaxLength = 200
        Me.Txtpath_docum.Name = "Txtpath_docum"
        Me.Txtpath_docum.Size = New System.Drawing.Size(470, 20)
        Me.Txtpath_docum.TabIndex = 21
        '
        'SiFrmEmpresa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(684, 441)
        Me.Controls.Add(Me.PnlDatos)
        Me.Name = "SiFrmEmpresa"
        Me.Text = "Datos de la Empresa"
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.PnlControles, 0)
        Me.Controls.SetChildIndex(Me.PnlNavegacion, 0)
        Me.Controls.SetChildIndex(Me.PnlDatos, 0)
        Me.PnlControles.ResumeLayout(False)
        Me.PnlNavegacion.ResumeLayout(False)
        Me.PnlDatos.ResumeLayout(False)
        Me.PnlDatos.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PnlDatos As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Txtcodemp As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Txtnom_emp As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Txtruc_emp As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Txtciudad As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Txtprovincia As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Txtdir_emp As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Txttel1_emp As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Txtdir_pagina_web As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Txtautoret As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Txtpathlogo As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Txtpath_docum As System.Windows.Forms.TextBox
End Class
