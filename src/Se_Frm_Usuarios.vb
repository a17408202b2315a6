''' <summary>
''' Edits one row of the usuarios table through this form. A user chosen in the search dialog is
''' loaded into the controls by ConsultarDatos, and Grabar writes the controls back into the same
''' row, column by column. A field added to one of these two methods needs the matching change in
''' the other. Linking a user to an employee also writes to the ciu table: saving stores the user
''' code in vendedor for that cédula, and unchecking the link sets it back to 0. The module-level
''' sql, cad, RsSql and RsTmp are reused by several methods, so each query overwrites the previous
''' result.
''' </summary>
Public Class Se_Frm_Usuarios
    Inherits FrmClase

    Private Sub CmdBuscar_Click(sender As Object, e As EventArgs) Handles CmdBuscar.Click
        Dim nValor As Double
        Se_Frm_Buscar_Usuarios.ShowDialog()
        ' The search dialog returns its choice through Tag. Val turns an empty or non-numeric Tag
        ' into 0, which is treated as nothing chosen.
        nValor = Val(Se_Frm_Buscar_Usuarios.Tag)
        Se_Frm_Buscar_Usuarios.Close()
        If nValor = 0 Then Exit Sub
        ConsultarDatos(nValor)
    End Sub
    ''' <summary>
    ''' Loads the usuarios row for the given code and copies each column into its control. The query
    ''' joins rodatper for the employee name and tablas (codtab 19) for the department name. When no
    ''' row matches, the controls keep whatever they showed before. Exceptions are shown in a
    ''' message box and are not rethrown.
    ''' </summary>
    Private Sub ConsultarDatos(nIdPri As String)
        Try
            sql = "select b.descrip as empleado, c.descrip as nomdeparta, a.* 
            from usuarios a
            left join rodatper b on a.cedruc = b.cedruc
            left join tablas c on c.codtab = 19 and codigo > 0 and a.departamento = c.codigo
            where a.cod_usu = " & nIdPri & " "
            RsSql = RetornaTabla(sql)
            If RsSql.Rows.Count > 0 Then

                TxtPk.Text = RsSql.Rows(0)("cod_usu").ToString.Trim
                TxtCodUsu.Text = RsSql.Rows(0)("cod_usu").ToString.Trim
                TxtNombUsu.Text = RsSql.Rows(0)("nomb_usu").ToString.Trim
                txtDescrip.Text = RsSql.Rows(0)("descrip").ToString.Trim

                ChkSistema.Checked = False
                ' Only a stored value of 3 checks the box; Grabar writes 2 when it is unchecked.
                If RsSql.Rows(0)("sistema") = 3 Then ChkSistema.Checked = True

                ChkUsuSerie.Checked = False
                CmbUsuSerie.Visible = False
                ' The combo text is assigned even when empty, but the combo is shown only when a
                ' series is stored.
                CmbUsuSerie.Text = RsSql.Rows(0)("usu_serie").ToString.Trim
                If RsSql.Rows(0)("usu_serie").ToString.Trim.Length > 0 Then
                    ChkUsuSerie.Checked = True
                    CmbUsuSerie.Visible = True
                End If

                ChkCtrolBI.Checked = RsSql.Rows(0)("ctrol_bi")

                ' TxtCedRuc is emptied before ChkEmpleado is unchecked. Because of this, the
                ' CheckedChanged handler finds no cédula and does not reset vendedor in ciu for
                ' the employee shown previously.
                TxtCedRuc.Text = ""
                ChkEmpleado.Checked = False
                TxtNombreEmpleado.Text = ""
                TxtDepartamento.Text = 0
                TxtNombreDepart.Text = ""

                ' Setting TxtCedRuc and TxtDepartamento fires their TextChanged lookups. The names
                ' read from the query then overwrite the names those lookups filled in.
                TxtCedRuc.Text = RsSql.Rows(0)("cedruc").ToString.Trim
                If TxtCedRuc.Text.Trim.Length > 0 Then
                    ChkEmpleado.Checked = True
                    TxtNombreEmpleado.Text = RsSql.Rows(0)("empleado").ToString.Trim
                    TxtDepartamento.Text = RsSql.Rows(0)("departamento").ToString.Trim
                    TxtNombreDepart.Text = RsSql.Rows(0)("nomdeparta").ToString.Trim
                End If

                ChkEstado.Checked = False
                If Val(RsSql.Rows(0)("estado")) = 1 Then ChkEstado.Checked = True
                TxtClave.Text = RsSql.Rows(0)("clave").ToString.Trim
                ChkUsrWeb.Checked = RsSql.Rows(0)("usr_web")

                Txtcorreo_origen.Text = RsSql.Rows(0)("correo_origen").ToString.Trim
                ' pass_origen is stored encoded, so this decode must stay paired with
                ' EncodeStrToBase64 in Grabar.
                Txtpass_origen.Text = DecodeBase64ToString(RsSql.Rows(0)("pass_origen").ToString.Trim)
                PnlCorreoOrigen.Visible = False
                ChkCorreoOrigen.Checked = False
                If Txtcorreo_origen.Text.Trim.Length > 0 Then
                    PnlCorreoOrigen.Visible = True
                    ChkCorreoOrigen.Checked = True
                End If

            End If
        Catch ex As Exception
            MessageBox.Show(Err.Description)
        End Try
    End Sub
    Private Sub Se_Frm_Usuarios_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Fills the series combo from code 134 before any record is loaded.
        CargarCombos(CmbUsuSerie, 134, 0, "", 0, 0)
    End Sub
    Private Sub ChkEmpleado_CheckedChanged(sender As Object, e As EventArgs) Handles ChkEmpleado.CheckedChanged
        PnlEmpleado.Visible = ChkEmpleado.Checked
        ' Unchecking the link while a cédula is present resets vendedor to 0 in ciu for the
        ' current company. This happens immediately, without waiting for a save, and the employee
        ' fields are then cleared.
        If ChkEmpleado.Checked = False And TxtCedRuc.Text.Trim.Length > 0 Then
            cad = "update ciu set vendedor = 0 where codemp = '" & vgEmpresa & "' and cedruc = '" & TxtCedRuc.Text.Replace("'", "''") & "'"
            EjecutarCadena(cad, 0)
            TxtCedRuc.Text = "" : TxtNombreEmpleado.Text = "" : TxtDepartamento.Text = 0 : TxtNombreDepart.Text = ""
        End If
    End Sub
    Private Sub HabilitarLocal(bValorB As Boolean)
        ' The user name is enabled or disabled only when ChkNuevoEditar is unchecked. Otherwise it
        ' keeps its current state.
        If ChkNuevoEditar.Checked = False Then TxtNombUsu.Enabled = bValorB
        txtDescrip.Enabled = bValorB
        ChkSistema.Enabled = bValorB
        ChkUsuSerie.Enabled = bValorB
        CmbUsuSerie.Enabled = bValorB
        ChkCtrolBI.Enabled = bValorB
        ChkEmpleado.Enabled = bValorB
        BtnBuscarEmpleado.Enabled = bValorB
        ChkEstado.Enabled = bValorB
        ChkUsrWeb.Enabled = bValorB
        ChkCorreoOrigen.Enabled = bValorB
        Txtcorreo_origen.Enabled = bValorB
        Txtpass_origen.Enabled = bValorB
    End Sub
    Private Sub CmdEditar_Click(sender As Object, e As EventArgs) Handles CmdEditar.Click
        HabilitarLocal(True)
    End Sub
    Private Sub CmdNuevo_Click(sender As Object, e As EventArgs) Handles CmdNuevo.Click
        TxtCedRuc.Text = ""
        LimpiaObjetosFormulario(Me)
        HabilitarLocal(True)
        TxtNombUsu.Select()
    End Sub
    Private Sub CmdCancelar_Click(sender As Object, e As EventArgs) Handles CmdCancelar.Click
        HabilitarLocal(False)
    End Sub
    Private Sub CmdGrabar_Click(sender As Object, e As EventArgs) Handles CmdGrabar.Click
        HabilitarLocal(False)
        Grabar()
        HabilitarClass(False)
    End Sub
    Private Sub ChkUsuSerie_CheckedChanged(sender As Object, e As EventArgs) Handles ChkUsuSerie.CheckedChanged
        CmbUsuSerie.Visible = ChkUsuSerie.Checked
    End Sub
    ''' <summary>
    ''' Writes the form to usuarios. When no row has the code in TxtCodUsu, a row containing only
    ''' the code, the name and estado 1 is inserted first. The update below then fills in every
    ''' other column, so a new user takes two writes.
    ''' </summary>
    Private Sub Grabar()
        Dim nKey As Double = Val(TxtCodUsu.Text)
        sql = "select * from usuarios where cod_usu = " & nKey & " "
        RsSql = RetornaTabla(sql)
        If RsSql.Rows.Count = 0 Then
            cad = "select max(cod_usu) as retorna from usuarios"
            ' The new code is the highest existing code plus 1, skipping 999. For example, a
            ' maximum of 998 gives 999, which becomes 1000.
            nKey = RetornaUnValor(cad) + 1
            If nKey = 999 Then nKey = nKey + 1
            RsSql.Rows.Add()
            RsSql.Rows(0)("cod_usu") = nKey
            RsSql.Rows(0)("nomb_usu") = TxtNombUsu.Text.Trim
            RsSql.Rows(0)("estado") = 1
            Insertar(RsSql, "usuarios")
            ChkEstado.Checked = True
            TxtPk.Text = nKey
            TxtCodUsu.Text = nKey
        End If
        ' From here on, the row (either new or loaded) is overwritten from the controls and
        ' written by Actualizar, keyed on nKey.
        RsSql.Rows(0)("descrip") = txtDescrip.Text
        RsSql.Rows(0)("sistema") = 2
        If ChkSistema.Checked Then RsSql.Rows(0)("sistema") = 3
        RsSql.Rows(0)("usu_serie") = ""
        If ChkUsuSerie.Checked Then RsSql.Rows(0)("usu_serie") = CmbUsuSerie.Text
        RsSql.Rows(0)("ctrol_bi") = ChkCtrolBI.Checked

        ' These fields are reset first, so saving with the employee box unchecked clears any
        ' previous link from usuarios.
        RsSql.Rows(0)("cedruc") = ""
        RsSql.Rows(0)("departamento") = 0
        If ChkEmpleado.Checked Then
            RsSql.Rows(0)("cedruc") = TxtCedRuc.Text
            RsSql.Rows(0)("departamento") = TxtDepartamento.Text

            Dim cedula As String = TxtCedRuc.Text
            If cedula.Trim.Length > 0 Then
                ' Links the employee to this user by writing the user code into vendedor in ciu,
                ' limited to the current company vgEmpresa.
                cad = "update ciu set vendedor = " & nKey & " where codemp = '" & vgEmpresa & "' and cedruc = '" & cedula.Replace("'", "''") & "'"
                EjecutarCadena(cad, 0)
            End If

        End If

        ' estado is 1 when checked and 2 when not; ConsultarDatos checks the box only for 1.
        RsSql.Rows(0)("estado") = 1 : If Not ChkEstado.Checked Then RsSql.Rows(0)("estado") = 2
        RsSql.Rows(0)("usr_web") = ChkUsrWeb.Checked
        RsSql.Rows(0)("clave") = TxtClave.Text.Trim
        RsSql.Rows(0)("correo_origen") = Txtcorreo_origen.Text.Trim
        RsSql.Rows(0)("pass_origen") = EncodeStrToBase64(Txtpass_origen.Text.Trim)
        Actualizar(RsSql, "usuarios", " where cod_usu = " & nKey & " ")
    End Sub
    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
    End Sub

    Private Sub BtnBuscarEmpleado_Click(sender As Object, e As EventArgs) Handles BtnBuscarEmpleado.Click
        Dim nValor As Double
        ' The shared search dialog is retitled for employees. As in CmdBuscar, it returns the
        ' chosen code in Tag, and 0 means nothing was chosen.
        SiFrmBuscarAdministrador.LblTitulo.Text = "BUSCAR EMPLEADO"
        SiFrmBuscarAdministrador.ShowDialog()
        nValor = Val(SiFrmBuscarAdministrador.Tag)
        SiFrmBuscarAdministrador.Close()
        If nValor = 0 Then Exit Sub

        ' Rows of tablas with codtab 54 carry the employee's cédula in direcci and the department
        ' in sector. Assigning the two text boxes fires their TextChanged lookups, which fill in
        ' the names.
        cad = "select direcci as cedruc, sector as departam 
        from tablas 
        where codtab = 54
        and codigo = " & nValor & " "
        RsTmp = RetornaTabla(cad)
        If RsTmp.Rows.Count > 0 Then
            TxtCedRuc.Text = RsTmp.Rows(0)("cedruc").ToString.Trim
            TxtDepartamento.Text = Val(RsTmp.Rows(0)("departam"))
        End If
    End Sub

    Private Sub TxtDepartamento_TextChanged(sender As Object, e As EventArgs) Handles TxtDepartamento.TextChanged
        ' With Val followed by CInt, a blank or non-numeric entry looks up code 0 in table 19.
        TxtNombreDepart.Text = RetornaNombreTablas(19, CInt(Val(TxtDepartamento.Text)), "")
    End Sub

    Private Sub TxtCedRuc_TextChanged(sender As Object, e As EventArgs) Handles TxtCedRuc.TextChanged
        TxtNombreEmpleado.Text = RetornaNombreCiu(TxtCedRuc.Text.Trim)
    End Sub

    Private Sub TxtCodUsu_TextChanged(sender As Object, e As EventArgs) Handles TxtCodUsu.TextChanged

    End Sub

    Private Sub TxtCodUsu_Leave(sender As Object, e As EventArgs) Handles TxtCodUsu.Leave

    End Sub

    Private Sub TxtNombUsu_TextChanged(sender As Object, e As EventArgs) Handles TxtNombUsu.TextChanged

    End Sub

    Private Sub TxtNombUsu_Leave(sender As Object, e As EventArgs) Handles TxtNombUsu.Leave
        '/****************************************************
        '                      VALIDACION DEL USUARIO
        '
        '/*********************************************************
        Dim x As String, nExi As Integer = 0
        ' The name is upper-cased before the duplicate check and before the password is derived.
        x = UCase(Trim(TxtNombUsu.Text))

        ' Save is re-evaluated first, so a blank name still disables it before the early exit.
        ValidaInformacion() 'VERIFICAMOS QUE NO EXISTA INFORMACION VACIA                
        If x.Trim.Length = 0 Then Exit Sub

        cad = "Select count(*) as retorna from usuarios where nomb_usu = '" & x.Replace("'", "''") & "'"
        nExi = RetornaUnValor(cad)
        ' An existing name clears both the name and the password and puts focus back on the name
        ' field. A password is therefore generated only for a name that is not yet used.
        If nExi > 0 Then
            TxtClave.Text = ""
            Mensajes("El usuario ingresado ya existe, verifique por favor", 0)
            TxtNombUsu.Text = ""
            TxtNombUsu.Select() : Exit Sub
        End If
        Dim cadenaEnviar As String = x.Trim.ToUpper()
        ' TxtClave is filled from RetornaClaveEncriptada of the upper-case name, and Grabar stores
        ' it as is.
        TxtClave.Text = RetornaClaveEncriptada(cadenaEnviar)
    End Sub
    ''' <summary>
    ''' Save stays disabled until both the user name and the description contain non-blank text. The
    ''' check runs again each time either field loses focus.
    ''' </summary>
    Private Sub ValidaInformacion() 'FUNCION PARA VERIFICAR QUE EXISTA INFORMACION EN OBJETOS CLAVAS
        Dim ibandera As Boolean = True
        If TxtNombUsu.Text.Trim.Length = 0 Then ibandera = False
        If txtDescrip.Text.Trim.Length = 0 Then ibandera = False
        CmdGrabar.Enabled = ibandera
    End Sub

    Private Sub txtDescrip_Leave(sender As Object, e As EventArgs) Handles txtDescrip.Leave
        ValidaInformacion() 'VERIFICAMOS QUE NO EXISTA INFORMACION VACIA
    End Sub

    Private Sub ChkCorreoOrigen_CheckedChanged(sender As Object, e As EventArgs) Handles ChkCorreoOrigen.CheckedChanged
        PnlCorreoOrigen.Visible = ChkCorreoOrigen.Checked
    End Sub


End Class
