''' <summary>
''' Tests for the security forms and login checks: the access configuration, users, roles and
''' profiles, password reset and change, login validation, and how `FrmClase` shows its edit
''' buttons. Each test starts from `Entorno.Inicia()` and creates its own rows through
''' `NuevoUsuario`. Names get a `HHmmssff` time suffix, so reruns don't collide. Forms are driven
''' through their real controls. `AlAbrir` and `AlBuscar` are always set up before the action that
''' opens the form or search, and `MensajesVistos` is read for the messages shown. Tests that change
''' the config file or the session put it back in `Finally`.
''' </summary>
Public Class SeguridadTests

    ''' <summary>Un usuario nuevo con su clave en md5, como lo deja Se_Frm_Usuarios; devuelve su cod_usu.</summary>
    Private Shared Function NuevoUsuario(sNombre As String, sClave As String, Optional nEstado As Integer = 1, Optional nSistema As Integer = 2) As Decimal
        ' Takes the next code as max + 1. For example, if the largest `cod_usu` is 41, the new
        ' user gets 42, so it is also the table's current maximum.
        Dim nCodUsu As Decimal = Valor("select max(cod_usu) + 1 from usuarios")
        Ejecuta("insert into usuarios (cod_usu, nomb_usu, descrip, clave, estado, sistema) values (@p0, @p1, @p1, md5(@p2), @p3, @p4)", nCodUsu, sNombre, sClave, nEstado, nSistema)
        Return nCodUsu
    End Function

    <Fact>
    Public Sub ConfiguracionAccesoLeeYReescribeConfigConf()
        Entorno.Inicia()
        ' Keeps the file's full text so `Finally` can write it back and reload the connection
        ' variables, even if an assertion fails.
        Dim sArchivo = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "config.conf")
        Dim sAntes = IO.File.ReadAllText(sArchivo)
        Dim sBdd As String = Nothing
        Try
            ' The handler runs when the form opens. It captures the database text shown, changes
            ' only the ODBC field and accepts.
            AlAbrir("Se_Frm_Configuracion_Acceso", Sub(f)
                                                       sBdd = Ctl(Of TextBox)(f, "TxtBDD").Text
                                                       Ctl(Of TextBox)(f, "TxtODBC").Text = "odbc_h10_cambiado"
                                                       Ctl(Of Button)(f, "CmdAceptar").PerformClick()
                                                   End Sub)
            EjecutarFormulario("888.001")
            Assert.Equal(vgConexBDD, sBdd)
            ' The sixth line of the file (index 5) must hold the new ODBC value once decrypted, so
            ' the form writes to that fixed line.
            Assert.Equal("odbc_h10_cambiado", Desencriptar(IO.File.ReadAllLines(sArchivo)(5)))
            Assert.Equal("odbc_h10_cambiado", vgConexODBC)
            Assert.Equal(sBdd, vgConexBDD)
        Finally
            IO.File.WriteAllText(sArchivo, sAntes)
            VariablesDeConexion()
        End Try
    End Sub

    <Fact>
    Public Sub UsuariosCreaConClaveRechazaDuplicadoBuscaYEdita()
        Entorno.Inicia()
        ' The suffix is the time to hundredths of a second. For example, 14:03:07.25 gives
        ' "H10U14030725".
        Dim sNombre = "H10U" & Format(Now, "HHmmssff")
        Dim sCed = "0308884220"
        ' Deletes first, so a rerun with the same ID number doesn't leave duplicates. Each
        ' `codigo` is max + 1 within its `codtab`. The codtab 54 row's sector points at the
        ' department just inserted, and that link is how the form finds "H10 DEPARTAMENTO" below.
        Ejecuta("delete from rodatper where cedruc = @p0; delete from ciu where cedruc = @p0", sCed)
        Ejecuta("insert into rodatper (codemp, cedruc, descrip, estado) values ('0004', @p0, 'H10 EMPLEADO', 1); " &
                "insert into ciu (codemp, codtab, codigo, ucodemp, cedruc, descrip) select '0004', 1, max(codigo) + 1, '0004', @p0, 'H10 EMPLEADO' from ciu where codtab = 1; " &
                "insert into tablas (codemp, codtab, codigo, ucodemp, descrip) select '0004', 19, max(codigo) + 1, '0004', 'H10 DEPARTAMENTO' from tablas where codtab = 19; " &
                "insert into tablas (codemp, codtab, codigo, ucodemp, descrip, direcci, sector) select '0004', 54, max(codigo) + 1, '0004', 'H10 EMPLEADO', @p0, (select max(codigo) from tablas where codtab = 19) from tablas where codtab = 54", sCed)
        Dim frm As New Se_Frm_Usuarios
        frm.Show()
        Try
            frm.CmdNuevo.PerformClick()
            ' Typing an existing login shows the duplicate message and clears the name box.
            Escribe(frm.TxtNombUsu, "administrador")
            Assert.Equal("El usuario ingresado ya existe, verifique por favor", MensajesVistos.Last)
            Assert.Equal("", frm.TxtNombUsu.Text)
            Escribe(frm.TxtNombUsu, sNombre)
            Escribe(frm.txtDescrip, "USUARIO DE H10")
            Assert.True(frm.CmdGrabar.Enabled)
            frm.ChkEmpleado.Checked = True
            ' The employee pick is set up before the click that opens the search.
            AlBuscar("SiFrmBuscarAdministrador", "H10 EMPLEADO")
            frm.BtnBuscarEmpleado.PerformClick()
            Assert.Equal("H10 DEPARTAMENTO", frm.TxtNombreDepart.Text)
            frm.CmdGrabar.PerformClick()
            ' Compares the stored hash with md5 of the upper-cased login, so a new user's first
            ' password is their name in capitals.
            Dim r = Consulta("select cod_usu, estado, trim(cedruc), clave = md5(@p1) from usuarios where nomb_usu = @p0", sNombre, sNombre.ToUpper).Rows(0)
            Assert.Equal({Valor("select max(cod_usu) from usuarios"), 1D, sCed, True}, r.ItemArray)
            ' Saving links the employee's `ciu` row to the new user through `vendedor`.
            Assert.Equal(r(0), Valor("select vendedor from ciu where cedruc = @p0", sCed))

            ' Finding the user reloads the form with its saved description.
            AlBuscar("Se_Frm_Buscar_Usuarios", sNombre)
            frm.CmdBuscar.PerformClick()
            Assert.Equal("USUARIO DE H10", frm.txtDescrip.Text)
            ' Consultar el usuario no le quita al empleado su vínculo de vendedor.
            Assert.Equal(r(0), Valor("select vendedor from ciu where cedruc = @p0", sCed))
            frm.CmdEditar.PerformClick()
            frm.txtDescrip.Text = "USUARIO DE H10 INACTIVO"
            ' Unchecking the status saves `estado` 2, as the last assertion checks.
            frm.ChkEstado.Checked = False
            frm.CmdGrabar.PerformClick()
            Assert.Equal({"USUARIO DE H10 INACTIVO", 2D}, Consulta("select trim(descrip), estado from usuarios where nomb_usu = @p0", sNombre).Rows(0).ItemArray)
        Finally
            frm.Close()
        End Try
    End Sub

    ''' <summary>El nodo del árbol cuyo Tag es sCodigo.</summary>
    Private Shared Function Nodo(nodos As TreeNodeCollection, sCodigo As String) As TreeNode
        ' Searches depth-first, checking each node before its children, and returns the first
        ' match. Callers use the result directly, so an unknown code makes the test fail with a
        ' null reference.
        For Each n As TreeNode In nodos
            If n.Tag IsNot Nothing AndAlso n.Tag.ToString = sCodigo Then Return n
            Dim h = Nodo(n.Nodes, sCodigo)
            If h IsNot Nothing Then Return h
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub RolesAsignaQuitaSoloConsultaCopiaYAprobaciones()
        Entorno.Inicia()
        Dim sSufijo = Format(Now, "HHmmssff")
        Dim nUsu = NuevoUsuario("H10R" & sSufijo, "x"), nUsu2 = NuevoUsuario("H10S" & sSufijo, "x")
        ' Lists the user's roles as `codigo:consulta` pairs, sorted by code. For example,
        ' "01:0,01.001:0" means two full-access roles.
        Dim Roles = Function(n As Decimal) String.Join(",", Consulta("select trim(codigo) || ':' || consulta from si_roles where cod_usu = @p0 order by codigo", n).Rows.Cast(Of DataRow).Select(Function(f) f(0)))
        Dim frm As New Se_Frm_Roles_Perfiles
        frm.Show()
        Try
            Dim Elige = Sub(sNombre As String)
                            AlBuscar("Se_Frm_Buscar_Usuarios", sNombre)
                        End Sub
            Elige("H10R" & sSufijo)
            frm.BtnBuscarUsuario.PerformClick()
            Assert.Equal(nUsu.ToString, frm.TxtCodUsu.Text)
            frm.BtnAceptarLocal.PerformClick()
            Nodo(frm.TreeView01.Nodes, "01.002.002").Checked = True
            Nodo(frm.TreeView01.Nodes, "01.001").Checked = True
            ' Checking two nodes saves the parents 01 and 01.002 as well, plus all seven children
            ' of 01.001.
            Assert.Equal("01:0,01.001:0,01.001.001:0,01.001.002:0,01.001.003:0,01.001.004:0,01.001.005:0,01.001.006:0,01.001.007:0,01.002:0,01.002.002:0", Roles(nUsu))
            Nodo(frm.TreeView01.Nodes, "01.001.004").Checked = False
            Nodo(frm.TreeView01.Nodes, "01.002.002").Checked = False
            frm.TreeView01.SelectedNode = Nodo(frm.TreeView01.Nodes, "01.001.005")
            frm.ChkOpcionConsulta.Checked = True
            ' Unchecking 01.002.002 also drops its now-empty parent 01.002. Marking the selected
            ' 01.001.005 as read-only sets its flag to 1.
            Assert.Equal("01:0,01.001:0,01.001.001:0,01.001.002:0,01.001.003:0,01.001.005:1,01.001.006:0,01.001.007:0", Roles(nUsu))
            frm.BtnAceptarLocal.PerformClick()

            ' La ventana principal está en el módulo de Presupuesto; las aprobaciones que se marcan son las de Contabilidad.
            vgCodSistema = 2
            frm.TabControl1.SelectedIndex = 1
            ' Picks the grid row for document type CD. Column index 2 in the event below is that
            ' row's `aprueba` cell.
            Dim fila = frm.Grid1.Rows.Cast(Of DataGridViewRow).First(Function(f) f.Cells("sig_tip").Value.ToString.Trim = "CD")
            frm.Grid1.CurrentCell = fila.Cells("aprueba")
            Llama(frm.Grid1, "OnCellContentClick", New DataGridViewCellEventArgs(2, fila.Index))
            ' Expects approve 1 and disapprove 0, stored under system 1.
            Assert.Equal({1D, 0D}, Consulta("select aprueba, desaprueba from cotipcom_usu where cod_usu = @p0 and sistema = 1 and sig_tip = 'CD'", nUsu).Rows(0).ItemArray)
            frm.TabControl1.SelectedIndex = 0

            Elige("H10S" & sSufijo)
            frm.BtnBuscarUsuario.PerformClick()
            ' The source user in a copy must differ from the target. Picking the same user shows
            ' the message checked below.
            frm.ChkCopiarRolesPerfiles.Checked = True
            Elige("H10S" & sSufijo)
            frm.BtnBuscarUsuarioOrigen.PerformClick()
            Assert.Equal("Debe seleccionar un usuario diferente", MensajesVistos.Last)
            Elige("H10R" & sSufijo)
            frm.BtnBuscarUsuarioOrigen.PerformClick()
            ' After copying, the target's role list must match the source's exactly, read-only
            ' flags included.
            frm.BtnCopiar.PerformClick()
            Assert.Equal(Roles(nUsu), Roles(nUsu2))
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ResetearClavesDeUsuarioYDeEmpleado()
        Entorno.Inicia()
        Dim sNombre = "H10C" & Format(Now, "HHmmssff")
        Dim nUsu = NuevoUsuario(sNombre, "otra")
        Const sCed = "1710361005"
        ' The employee starts with a plain password, so the later md5 check only passes if the
        ' reset wrote it.
        Ejecuta("delete from rodatper where cedruc = @p0; insert into rodatper (codemp, cedruc, descrip, estado, clave) values ('0004', @p0, 'H10 EMPLEADO CLAVE', 1, 'x')", sCed)
        Dim frm As New Se_Frm_Resetear_Claves
        frm.Show()
        Try
            frm.TxtBuscaPor.Text = sNombre
            ' Typing the filter alone fills the grid, with exactly one matching user.
            Assert.Equal(1, frm.Grid1.Rows.Count)
            frm.CmdAceptar.PerformClick()
            Assert.Equal("La clave se acceso ha sido modificada con el mismo login de acceso", MensajesVistos.Last)
            ' A result of 1 means the login succeeded with the login name as the password.
            Assert.Equal(1, Cnex.ValidaUsuario(sNombre, sNombre, vgConexBDD, 1))

            frm.RbtUsuariosEmpleados2.Checked = True
            frm.TxtBuscaPor.Text = "H10 EMPLEADO CLAVE"
            frm.CmdAceptar.PerformClick()
            ' An employee's password is reset to md5 of their own ID number.
            Assert.Equal(True, Valor("select clave = md5(@p0) from rodatper where cedruc = @p0", sCed))
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CambiarContrasenaPideLaActualYGuardaLaNueva()
        Dim sNombre = "H10K" & Format(Now, "HHmmssff")
        Entorno.Inicia()
        NuevoUsuario(sNombre, "vieja1")
        ' Logs in as the new user, so the form changes that user's password. `Finally` starts the
        ' default session again.
        Entorno.Inicia(sNombre, "vieja1")
        Dim frm As New Se_Frm_Cambiar_Contrasena
        frm.Show()
        Try
            Escribe(frm.TxtClaveActual, "mala")
            Assert.Equal("Usuario o contraseña incorrectos", MensajesVistos.Last)
            ' A wrong current password keeps the new-password box disabled.
            Assert.False(frm.TxtClaveNueva.Enabled)
            Escribe(frm.TxtClaveActual, "vieja1")
            Escribe(frm.TxtClaveNueva, "nueva1")
            Escribe(frm.TxtClaveConfirma, "nueva2")
            ' Accept stays disabled while the confirmation differs from the new password.
            Assert.False(frm.CmdAceptar.Enabled)
            Escribe(frm.TxtClaveConfirma, "nueva1")
            frm.CmdAceptar.PerformClick()
            Assert.Equal("La clave ha sido cabiada correctamente", MensajesVistos.Last)
            Assert.Equal(0, Cnex.ValidaUsuario(sNombre, "vieja1", vgConexBDD, 1))
            Assert.Equal(1, Cnex.ValidaUsuario(sNombre, "nueva1", vgConexBDD, 1))
        Finally
            frm.Close()
            Entorno.Inicia()
        End Try
    End Sub

    <Fact>
    Public Sub ValidaUsuarioRechazaClaveErradaInactivoYVacio()
        Entorno.Inicia()
        Dim sNombre = "H10I" & Format(Now, "HHmmssff")
        ' Status 2 creates the user as inactive.
        NuevoUsuario(sNombre, "clave1", 2)
        Assert.Equal(0, Cnex.ValidaUsuario(sNombre, "clave1", vgConexBDD))
        ' This exact-list check relies on no other message having been recorded since
        ' `Entorno.Inicia()`.
        Assert.Equal({"El Usuario esta inactivo, no puede iniciar sesión"}, MensajesVistos)
        Assert.Equal(0, Cnex.ValidaUsuario("ADMINISTRADOR", "admin124", vgConexBDD))
        Assert.Equal(0, Cnex.ValidaUsuario("", "", vgConexBDD))
        ' A wrong password and an empty login each give the same message, so it appears twice.
        Assert.Equal(2, MensajesVistos.Where(Function(m) m = "Usuario o contraseña incorrectos").Count)
        Assert.Equal(1, Cnex.ValidaUsuario("usuario1", "usuario123", vgConexBDD, 1))
        ' A successful login sets the session globals to the code and name asserted here.
        Assert.Equal({2D, "ADMINISTRADOR"}, {CDec(vgCodUsu), vgNombreUsuario})
    End Sub

    <Fact>
    Public Sub FrmClaseCambiaDeModoYOcultaLaEdicionAlUsuarioDeConsulta()
        Entorno.Inicia()
        Dim frm = CType(AbreMenu("01.002.002"), FrmClase)
        ' Order: new, edit, search, save, cancel, navigation, then the new/edit flag.
        Dim Modo = Function() {frm.CmdNuevo.Enabled, frm.CmdEditar.Enabled, frm.CmdBuscar.Enabled, frm.CmdGrabar.Enabled, frm.CmdCancelar.Enabled, frm.PnlNavegacion.Enabled, frm.ChkNuevoEditar.Checked}
        Try
            Assert.True(frm.CmdNuevo.Visible And frm.CmdGrabar.Visible And frm.PnlNavegacion.Visible)
            Assert.Equal({True, True, True, False, False, True, False}, Modo())
            frm.CmdNuevo.PerformClick()
            Assert.Equal({False, False, False, True, True, False, False}, Modo())
            frm.CmdCancelar.PerformClick()
            Assert.Equal({True, True, True, False, False, True, False}, Modo())
            frm.CmdEditar.PerformClick()
            ' Edit mode checks `ChkNuevoEditar`, and cancelling leaves it checked.
            Assert.Equal({False, False, False, True, True, False, True}, Modo())
            frm.CmdCancelar.PerformClick()
            Assert.Equal({True, True, True, False, False, True, True}, Modo())
        Finally
            frm.Close()
        End Try

        Dim sNombre = "H10Q" & Format(Now, "HHmmssff")
        ' System 3 makes this a read-only user, as `vgEsUsuarioConsulta` confirms below.
        Dim nUsu = NuevoUsuario(sNombre, "x", 1, 3)
        ' These rows give the user access to menu 01.002.002 and both its parents.
        Ejecuta("insert into si_roles (cod_usu, codigo) values (@p0, '01'), (@p0, '01.002'), (@p0, '01.002.002')", nUsu)
        Entorno.Inicia(sNombre, "x")
        Dim usuarios As New Se_Frm_Usuarios
        Try
            Assert.Equal(3, vgEsUsuarioConsulta)
            frm = CType(AbreMenu("01.002.002"), FrmClase)
            ' A read-only user sees only search and navigation.
            Assert.Equal({False, False, False, False, False, False, True, True},
                         {frm.CmdNuevo.Visible, frm.CmdEditar.Visible, frm.CmdGrabar.Visible, frm.CmdCancelar.Visible, frm.CmdEliminar.Visible, frm.CmdAprobar.Visible, frm.CmdBuscar.Visible, frm.PnlNavegacion.Visible})
            frm.Close()
            usuarios.Show()
            ' The users form still shows its edit buttons to this user.
            Assert.True(usuarios.CmdNuevo.Visible And usuarios.CmdEditar.Visible And usuarios.CmdGrabar.Visible)
        Finally
            usuarios.Close()
            Entorno.Inicia()
        End Try
    End Sub

End Class
