<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Re_Frm_Ingreso_Cuadre_Caja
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Txttotalc = New System.Windows.Forms.TextBox
        Me.TxtValor100c = New System.Windows.Forms.TextBox
        Me.TxtValor50c = New System.Windows.Forms.TextBox
        Me.TxtValor25c = New System.Windows.Forms.TextBox
        Me.TxtValor10c = New System.Windows.Forms.TextBox
        Me.TxtValor5c = New System.Windows.Forms.TextBox
        Me.TxtValor1c = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.TxtValor100b = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Txttotalb = New System.Windows.Forms.TextBox
        Me.TxtValor50b = New System.Windows.Forms.TextBox
        Me.TxtValor20b = New System.Windows.Forms.TextBox
        Me.TxtValor10b = New System.Windows.Forms.TextBox
        Me.TxtValor5b = New System.Windows.Forms.TextBox
        Me.TxtValor2b = New System.Windows.Forms.TextBox
        Me.TxtValor1b = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.TxtTotalEfectivo = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.TxtTotalDocumentos = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.TxtTotalRecaudado = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.TxtNombreUsuario = New System.Windows.Forms.TextBox
        Me.TxtFecha = New System.Windows.Forms.TextBox
        Me.PnlControles.SuspendLayout()
        Me.PnlNavegacion.SuspendLayout()
        Me.PnlNroConsedoc.SuspendLayout()
        Me.CntBuscarPorAbc.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(532, 435)
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Size = New System.Drawing.Size(609, 23)
        Me.LblTitulo.Text = "CUADRE DE CAJA"
        '
        'CmdImprimir
        '
        Me.CmdImprimir.Location = New System.Drawing.Point(166, 1)
        '
        'CmdNuevo
        '
        Me.CmdNuevo.Location = New System.Drawing.Point(527, 1)
        Me.CmdNuevo.TabStop = False
        Me.CmdNuevo.Visible = False
        '
        'CmdEliminar
        '
        Me.CmdEliminar.Location = New System.Drawing.Point(331, 70)
        Me.CmdEliminar.Visible = False
        '
        'CmdBuscar
        '
        Me.CmdBuscar.Location = New System.Drawing.Point(167, 70)
        Me.CmdBuscar.Visible = False
        '
        'PnlControles
        '
        Me.PnlControles.Size = New System.Drawing.Size(332, 64)
        '
        'CmdAprobar
        '
        Me.CmdAprobar.Location = New System.Drawing.Point(248, 1)
        Me.CmdAprobar.Text = "Cerrar Caja"
        Me.CmdAprobar.Visible = True
        '
        'LblEstado
        '
        Me.LblEstado.Location = New System.Drawing.Point(500, 4)
        Me.LblEstado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PnlNavegacion
        '
        Me.PnlNavegacion.Location = New System.Drawing.Point(639, 303)
        '
        'LblNroRegistrosABC
        '
        Me.LblNroRegistrosABC.Location = New System.Drawing.Point(640, 288)
        '
        'CntBuscarPorAbc
        '
        Me.CntBuscarPorAbc.Location = New System.Drawing.Point(643, 245)
        '
        'TxtSeEjecutaV1
        '
        Me.TxtSeEjecutaV1.Location = New System.Drawing.Point(643, 349)
        Me.TxtSeEjecutaV1.Text = "0"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.Txttotalc)
        Me.Panel1.Controls.Add(Me.TxtValor100c)
        Me.Panel1.Controls.Add(Me.TxtValor50c)
        Me.Panel1.Controls.Add(Me.TxtValor25c)
        Me.Panel1.Controls.Add(Me.TxtValor10c)
        Me.Panel1.Controls.Add(Me.TxtValor5c)
        Me.Panel1.Controls.Add(Me.TxtValor1c)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(53, 80)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(229, 219)
        Me.Panel1.TabIndex = 16
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Location = New System.Drawing.Point(8, 187)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(213, 2)
        Me.Panel2.TabIndex = 19
        '
        'Txttotalc
        '
        Me.Txttotalc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txttotalc.Location = New System.Drawing.Point(119, 191)
        Me.Txttotalc.Name = "Txttotalc"
        Me.Txttotalc.ReadOnly = True
        Me.Txttotalc.Size = New System.Drawing.Size(100, 20)
        Me.Txttotalc.TabIndex = 14
        Me.Txttotalc.TabStop = False
        Me.Txttotalc.Text = "0.00"
        Me.Txttotalc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtValor100c
        '
        Me.TxtValor100c.Enabled = False
        Me.TxtValor100c.Location = New System.Drawing.Point(119, 163)
        Me.TxtValor100c.Name = "TxtValor100c"
        Me.TxtValor100c.Size = New System.Drawing.Size(100, 20)
        Me.TxtValor100c.TabIndex = 13
        Me.TxtValor100c.Text = "0"
        Me.TxtValor100c.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtValor50c
        '
        Me.TxtValor50c.Enabled = False
        Me.TxtValor50c.Location = New System.Drawing.Point(119, 137)
        Me.TxtValor50c.Name = "TxtValor50c"
        Me.TxtValor50c.Size = New System.Drawing.Size(100, 20)
        Me.TxtValor50c.TabIndex = 12
        Me.TxtValor50c.Text = "0"
        Me.TxtValor50c.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtValor25c
        '
        Me.TxtValor25c.Enabled = False
        Me.TxtValor25c.Location = New System.Drawing.Point(119, 111)
        Me.TxtValor25c.Name = "TxtValor25c"
        Me.TxtValor25c.Size = New System.Drawing.Size(100, 20)
        Me.TxtValor25c.TabIndex = 11
        Me.TxtValor25c.Text = "0"
        Me.TxtValor25c.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtValor10c
        '
        Me.TxtValor10c.Enabled = False
        Me.TxtValor10c.Location = New System.Drawing.Point(119, 85)
        Me.TxtValor10c.Name = "TxtValor10c"
        Me.TxtValor10c.Size = New System.Drawing.Size(100, 20)
        Me.TxtValor10c.TabIndex = 10
        Me.TxtValor10c.Text = "0"
        Me.TxtValor10c.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtValor5c
        '
        Me.TxtValor5c.Enabled = False
        Me.TxtValor5c.Location = New System.Drawing.Point(119, 59)
        Me.TxtValor5c.Name = "TxtValor5c"
        Me.TxtValor5c.Size = New System.Drawing.Size(100, 20)
        Me.TxtValor5c.TabIndex = 9
        Me.TxtValor5c.Text = "0"
        Me.TxtValor5c.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtValor1c
        '
        Me.TxtValor1c.Enabled = False
        Me.TxtValor1c.Location = New System.Drawing.Point(119, 33)
        Me.TxtValor1c.Name = "TxtValor1c"
        Me.TxtValor1c.Size = New System.Drawing.Size(100, 20)
        Me.TxtValor1c.TabIndex = 8
        Me.TxtValor1c.Text = "0"
        Me.TxtValor1c.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(4, 194)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(112, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "TOTAL MONEDAS"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(77, 166)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(39, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "100 ¢"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(84, 140)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "50 ¢"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(84, 114)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "25 ¢"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(84, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "10 ¢"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(91, 62)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(25, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "5 ¢"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(91, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(25, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "1 ¢"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(72, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "MONEDAS"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(12, 32)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(67, 13)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "USUARIO:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(28, 55)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(51, 13)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "FECHA:"
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.TxtValor100b)
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.Txttotalb)
        Me.Panel3.Controls.Add(Me.TxtValor50b)
        Me.Panel3.Controls.Add(Me.TxtValor20b)
        Me.Panel3.Controls.Add(Me.TxtValor10b)
        Me.Panel3.Controls.Add(Me.TxtValor5b)
        Me.Panel3.Controls.Add(Me.TxtValor2b)
        Me.Panel3.Controls.Add(Me.TxtValor1b)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.Label16)
        Me.Panel3.Controls.Add(Me.Label17)
        Me.Panel3.Controls.Add(Me.Label18)
        Me.Panel3.Location = New System.Drawing.Point(327, 80)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(229, 219)
        Me.Panel3.TabIndex = 19
        '
        'TxtValor100b
        '
        Me.TxtValor100b.Enabled = False
        Me.TxtValor100b.Location = New System.Drawing.Point(119, 162)
        Me.TxtValor100b.Name = "TxtValor100b"
        Me.TxtValor100b.Size = New System.Drawing.Size(100, 20)
        Me.TxtValor100b.TabIndex = 14
        Me.TxtValor100b.Text = "0"
        Me.TxtValor100b.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(77, 165)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(39, 13)
        Me.Label19.TabIndex = 20
        Me.Label19.Text = "100 $"
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Location = New System.Drawing.Point(8, 184)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(213, 2)
        Me.Panel4.TabIndex = 19
        '
        'Txttotalb
        '
        Me.Txttotalb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txttotalb.Location = New System.Drawing.Point(119, 188)
        Me.Txttotalb.Name = "Txttotalb"
        Me.Txttotalb.ReadOnly = True
        Me.Txttotalb.Size = New System.Drawing.Size(100, 20)
        Me.Txttotalb.TabIndex = 14
        Me.Txttotalb.TabStop = False
        Me.Txttotalb.Text = "0.00"
        Me.Txttotalb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtValor50b
        '
        Me.TxtValor50b.Enabled = False
        Me.TxtValor50b.Location = New System.Drawing.Point(119, 137)
        Me.TxtValor50b.Name = "TxtValor50b"
        Me.TxtValor50b.Size = New System.Drawing.Size(100, 20)
        Me.TxtValor50b.TabIndex = 13
        Me.TxtValor50b.Text = "0"
        Me.TxtValor50b.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtValor20b
        '
        Me.TxtValor20b.Enabled = False
        Me.TxtValor20b.Location = New System.Drawing.Point(119, 111)
        Me.TxtValor20b.Name = "TxtValor20b"
        Me.TxtValor20b.Size = New System.Drawing.Size(100, 20)
        Me.TxtValor20b.TabIndex = 12
        Me.TxtValor20b.Text = "0"
        Me.TxtValor20b.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtValor10b
        '
        Me.TxtValor10b.Enabled = False
        Me.TxtValor10b.Location = New System.Drawing.Point(119, 85)
        Me.TxtValor10b.Name = "TxtValor10b"
        Me.TxtValor10b.Size = New System.Drawing.Size(100, 20)
        Me.TxtValor10b.TabIndex = 11
        Me.TxtValor10b.Text = "0"
        Me.TxtValor10b.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtValor5b
        '
        Me.TxtValor5b.Enabled = False
        Me.TxtValor5b.Location = New System.Drawing.Point(119, 59)
        Me.TxtValor5b.Name = "TxtValor5b"
        Me.TxtValor5b.Size = New System.Drawing.Size(100, 20)
        Me.TxtValor5b.TabIndex = 10
        Me.TxtValor5b.Text = "0"
        Me.TxtValor5b.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtValor2b
        '
        Me.TxtValor2b.Enabled = False
        Me.TxtValor2b.Location = New System.Drawing.Point(31, 59)
        Me.TxtValor2b.Name = "TxtValor2b"
        Me.TxtValor2b.Size = New System.Drawing.Size(24, 20)
        Me.TxtValor2b.TabIndex = 9
        Me.TxtValor2b.Text = "0"
        Me.TxtValor2b.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtValor2b.Visible = False
        '
        'TxtValor1b
        '
        Me.TxtValor1b.Enabled = False
        Me.TxtValor1b.Location = New System.Drawing.Point(119, 33)
        Me.TxtValor1b.Name = "TxtValor1b"
        Me.TxtValor1b.Size = New System.Drawing.Size(100, 20)
        Me.TxtValor1b.TabIndex = 8
        Me.TxtValor1b.Text = "0"
        Me.TxtValor1b.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(4, 191)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(112, 13)
        Me.Label11.TabIndex = 7
        Me.Label11.Text = "TOTAL MONEDAS"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(84, 140)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(32, 13)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "50 $"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(84, 116)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(32, 13)
        Me.Label13.TabIndex = 5
        Me.Label13.Text = "20 $"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(84, 88)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(32, 13)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "10 $"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(91, 62)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(25, 13)
        Me.Label15.TabIndex = 3
        Me.Label15.Text = "5 $"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(3, 66)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(25, 13)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "2 $"
        Me.Label16.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(91, 36)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(25, 13)
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "1 $"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(72, 5)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(80, 17)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "BILLETES"
        '
        'TxtTotalEfectivo
        '
        Me.TxtTotalEfectivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalEfectivo.Location = New System.Drawing.Point(448, 324)
        Me.TxtTotalEfectivo.Name = "TxtTotalEfectivo"
        Me.TxtTotalEfectivo.ReadOnly = True
        Me.TxtTotalEfectivo.Size = New System.Drawing.Size(100, 20)
        Me.TxtTotalEfectivo.TabIndex = 21
        Me.TxtTotalEfectivo.TabStop = False
        Me.TxtTotalEfectivo.Text = "0.00"
        Me.TxtTotalEfectivo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(330, 327)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(115, 13)
        Me.Label20.TabIndex = 20
        Me.Label20.Text = "TOTAL EFECTIVO:"
        '
        'TxtTotalDocumentos
        '
        Me.TxtTotalDocumentos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalDocumentos.Location = New System.Drawing.Point(448, 350)
        Me.TxtTotalDocumentos.Name = "TxtTotalDocumentos"
        Me.TxtTotalDocumentos.ReadOnly = True
        Me.TxtTotalDocumentos.Size = New System.Drawing.Size(100, 20)
        Me.TxtTotalDocumentos.TabIndex = 23
        Me.TxtTotalDocumentos.TabStop = False
        Me.TxtTotalDocumentos.Text = "0.00"
        Me.TxtTotalDocumentos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(303, 353)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(142, 13)
        Me.Label21.TabIndex = 22
        Me.Label21.Text = "TOTAL DOCUMENTOS:"
        '
        'TxtTotalRecaudado
        '
        Me.TxtTotalRecaudado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalRecaudado.Location = New System.Drawing.Point(448, 376)
        Me.TxtTotalRecaudado.Name = "TxtTotalRecaudado"
        Me.TxtTotalRecaudado.ReadOnly = True
        Me.TxtTotalRecaudado.Size = New System.Drawing.Size(100, 20)
        Me.TxtTotalRecaudado.TabIndex = 25
        Me.TxtTotalRecaudado.TabStop = False
        Me.TxtTotalRecaudado.Text = "0.00"
        Me.TxtTotalRecaudado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(313, 379)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(132, 13)
        Me.Label22.TabIndex = 24
        Me.Label22.Text = "TOTAL RECAUDADO:"
        '
        'TxtNombreUsuario
        '
        Me.TxtNombreUsuario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNombreUsuario.Location = New System.Drawing.Point(83, 29)
        Me.TxtNombreUsuario.Name = "TxtNombreUsuario"
        Me.TxtNombreUsuario.ReadOnly = True
        Me.TxtNombreUsuario.Size = New System.Drawing.Size(197, 20)
        Me.TxtNombreUsuario.TabIndex = 26
        Me.TxtNombreUsuario.TabStop = False
        '
        'TxtFecha
        '
        Me.TxtFecha.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFecha.Location = New System.Drawing.Point(83, 52)
        Me.TxtFecha.Name = "TxtFecha"
        Me.TxtFecha.ReadOnly = True
        Me.TxtFecha.Size = New System.Drawing.Size(88, 20)
        Me.TxtFecha.TabIndex = 27
        Me.TxtFecha.TabStop = False
        '
        'Re_Frm_Ingreso_Cuadre_Caja
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(598, 500)
        Me.Controls.Add(Me.TxtFecha)
        Me.Controls.Add(Me.TxtNombreUsuario)
        Me.Controls.Add(Me.TxtTotalRecaudado)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.TxtTotalDocumentos)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.TxtTotalEfectivo)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Re_Frm_Ingreso_Cuadre_Caja"
        Me.Text = "TITULO"
        Me.Controls.SetChildIndex(Me.LblTitulo, 0)
        Me.Controls.SetChildIndex(Me.CmdSalir, 0)
        Me.Controls.SetChildIndex(Me.PnlControles, 0)
        Me.Controls.SetChildIndex(Me.LblEstado, 0)
        Me.Controls.SetChildIndex(Me.PnlNavegacion, 0)
        Me.Controls.SetChildIndex(Me.PnlNroConsedoc, 0)
        Me.Controls.SetChildIndex(Me.TxtSeEjecutaV1, 0)
        Me.Controls.SetChildIndex(Me.LblNroRegistrosABC, 0)
        Me.Controls.SetChildIndex(Me.CntBuscarPorAbc, 0)
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.Controls.SetChildIndex(Me.Label9, 0)
        Me.Controls.SetChildIndex(Me.Label10, 0)
        Me.Controls.SetChildIndex(Me.Panel3, 0)
        Me.Controls.SetChildIndex(Me.Label20, 0)
        Me.Controls.SetChildIndex(Me.TxtTotalEfectivo, 0)
        Me.Controls.SetChildIndex(Me.Label21, 0)
        Me.Controls.SetChildIndex(Me.TxtTotalDocumentos, 0)
        Me.Controls.SetChildIndex(Me.Label22, 0)
        Me.Controls.SetChildIndex(Me.TxtTotalRecaudado, 0)
        Me.Controls.SetChildIndex(Me.TxtNombreUsuario, 0)
        Me.Controls.SetChildIndex(Me.TxtFecha, 0)
        Me.PnlControles.ResumeLayout(False)
        Me.PnlControles.PerformLayout()
        Me.PnlNavegacion.ResumeLayout(False)
        Me.PnlNroConsedoc.ResumeLayout(False)
        Me.PnlNroConsedoc.PerformLayout()
        Me.CntBuscarPorAbc.ResumeLayout(False)
        Me.CntBuscarPorAbc.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtValor50c As System.Windows.Forms.TextBox
    Friend WithEvents TxtValor25c As System.Windows.Forms.TextBox
    Friend WithEvents TxtValor10c As System.Windows.Forms.TextBox
    Friend WithEvents TxtValor5c As System.Windows.Forms.TextBox
    Friend WithEvents TxtValor1c As System.Windows.Forms.TextBox
    Friend WithEvents Txttotalc As System.Windows.Forms.TextBox
    Friend WithEvents TxtValor100c As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Txttotalb As System.Windows.Forms.TextBox
    Friend WithEvents TxtValor50b As System.Windows.Forms.TextBox
    Friend WithEvents TxtValor20b As System.Windows.Forms.TextBox
    Friend WithEvents TxtValor10b As System.Windows.Forms.TextBox
    Friend WithEvents TxtValor5b As System.Windows.Forms.TextBox
    Friend WithEvents TxtValor2b As System.Windows.Forms.TextBox
    Friend WithEvents TxtValor1b As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TxtValor100b As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalEfectivo As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalDocumentos As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalRecaudado As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreUsuario As System.Windows.Forms.TextBox
    Friend WithEvents TxtFecha As System.Windows.Forms.TextBox
End Class
