Imports System.Reflection
Imports System.Text.RegularExpressions

Public Class SistemaTests

    ''' <summary>La ventana principal tal como queda tras su Load (login, código de acceso), sin correrlo.</summary>
    Private Class VentanaPrincipal
        Inherits SiFrmMain
        ''' <summary>
        ''' Overriding OnLoad without calling the base method keeps the Load event from being
        ''' raised, so nothing attached to it runs on Show and each test calls the steps it needs
        ''' through Paso.
        ''' </summary>
        Protected Overrides Sub OnLoad(e As EventArgs)
        End Sub
        ''' <summary>
        ''' The lookup is made on SiFrmMain rather than on this subclass, with NonPublic and
        ''' Instance flags, so it reaches the private and protected instance methods declared there.
        ''' The name must match one method exactly: a missing name makes GetMethod return Nothing
        ''' and the Invoke fails, an overloaded name raises AmbiguousMatchException, and any
        ''' exception the step throws arrives wrapped in a TargetInvocationException.
        ''' </summary>
        Public Sub Paso(sMetodo As String, ParamArray args() As Object)
            GetType(SiFrmMain).GetMethod(sMetodo, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Me, args)
        End Sub
        ''' <summary>
        ''' Reads the top-level item texts in their display order, which the tests compare against
        ''' fixed arrays. Single requires exactly one MenuStrip directly in Controls and throws
        ''' otherwise.
        ''' </summary>
        Public Function Menus() As String()
            Return Controls.OfType(Of MenuStrip).Single.Items.Cast(Of ToolStripItem).Select(Function(m) m.Text).ToArray
        End Function
        ''' <summary>
        ''' Depth-first search by the Tag's text: each item is tested before its drop-down children,
        ''' and siblings are tested in order, so the first match in that order wins. Nothing is
        ''' returned when no item at any depth matches.
        ''' </summary>
        Public Function Opcion(sCodigo As String, Optional items As ToolStripItemCollection = Nothing) As ToolStripMenuItem
            ' When items is Nothing, the search begins at the form's menu bar, and the recursive
            ' calls pass each submenu explicitly.
            For Each m As ToolStripMenuItem In If(items, Controls.OfType(Of MenuStrip).Single.Items)
                If m.Tag.ToString = sCodigo Then Return m
                Dim h = Opcion(sCodigo, m.DropDownItems)
                If h IsNot Nothing Then Return h
            Next
            Return Nothing
        End Function
    End Class

    <Fact>
    Public Sub VentanaPrincipalCambiaModuloAnioYMuestraGarantias()
        Entorno.Inicia()
        ' The base id is four above the current maximum, so the ids built below (nId - 3, nId and
        ' nId + 5) are max+1, max+4 and max+9. None of them can collide with an existing row, and
        ' sNum is unique to this run, which lets the cleanup find the rows with a LIKE pattern.
        Dim nId As Decimal = Valor("select coalesce(max(grn_id), 0) + 4 from grgaran")
        Dim sNum As String = "H10-" & nId
        ' Three guarantees are seeded: one that expired three days ago, one that expires today and
        ' one that expires in five days. @p2 fills grn_fecha_ven and @p3 fills grn_fecha_emi, with
        ' the emission date set to January 1 of the working year.
        For Each nDias In {-3, 0, 5}
            Ejecuta("insert into grgaran (grn_codemp, grn_id, grn_numero, cedruc, grn_fecha_emi, grn_fecha_ven) values ('0004', @p0, @p1, '0340999044001', @p3, @p2)",
                    nId + nDias, sNum & "/" & nDias, Format(Today.AddDays(nDias), "yyyy-MM-dd"), vgAnio & "-01-01")
        Next
        ' The earlier row for this contractor is deleted before inserting, so reruns leave one
        ' row. The new codigo is max + 1 within the same codtab.
        Ejecuta("delete from ciu where cedruc = '0340999044001'; insert into ciu (codemp, codtab, codigo, ucodemp, cedruc, descrip) select '0004', 118, max(codigo) + 1, '0004', '0340999044001', 'H10 CONTRATISTA' from ciu where codtab = 118")
        ' The 2019 fiscal-year row is what the later selection of 2019 in CmbAnio depends on. The
        ' Finally block removes it.
        Ejecuta("insert into coejefis (codemp, anio) values ('0004', 2019)")
        Dim frm As New VentanaPrincipal
        Try
            frm.Show()
            frm.Paso("DatosInstitucionGenerales")
            ' La institución sembrada no tiene logotipo: el título es su nombre.
            Assert.Equal("INSTITUCION PUBLICA DE PRUEBA", frm.LblTitulo.Text)
            frm.Paso("CrearAccesoModulos")
            ' The seeded guarantees are expected to raise the guarantee warning while module
            ' access is built, and the warning must be recorded among the shown messages.
            Assert.Contains("Existen Advertencias en el Módulo de Garantías", MensajesVistos)
            Assert.True(frm.LblMensajeGarantias.Visible)
            Assert.Equal({"Parametrización", "Catálogos", "Movimientos", "Reportes", "SRI", "Seguridad", "Sistema"}, frm.Menus)
            Assert.False(frm.PnlVencidas.Visible)

            ' Changing the selected module must update the global vgCodSistema, swap the menu bar
            ' and show the three expiry panels.
            frm.CmbSistemas.SelectedValue = "09"
            Assert.Equal(9, vgCodSistema)
            Assert.Equal({"Catálogos", "Movimientos", "Reportes", "Procesos", "Seguridad", "Sistema"}, frm.Menus)
            Assert.True(frm.PnlVencidas.Visible And frm.PnlVencen.Visible And frm.PnlPorVencer.Visible)
            ' The expected count is read from grestado_v rather than fixed, so rows other tests
            ' leave behind do not break the comparison.
            Assert.Equal(Valor("select nro from grestado_v where tipo = 3") & " GARANTIAS POR VENCER EN MENOS DE 15 DIAS", frm.LblPorVencer.Text)

            Dim sFiltro As String = Nothing, numeros As New List(Of String)
            ' The callback has to be registered before the click. It captures the listing's filter
            ' and the numbers bound to its grid, then closes the form, so the click returns
            ' without user interaction.
            AlAbrir("Gr_Frm_Listado_Garantias", Sub(f)
                                                    sFiltro = CType(f, Gr_Frm_Listado_Garantias).TxtFiltro.Text
                                                    For Each r As DataGridViewRow In Ctl(Of DataGridView)(f, "Grid1").Rows
                                                        numeros.Add(r.DataBoundItem("grn_numero").ToString.Trim)
                                                    Next
                                                    f.Close()
                                                End Sub)
            ' OnClick is protected, so it is invoked through Llama. The result must use filter "2"
            ' and, among this run's rows, show only the guarantee due today ("/0"). The ones due
            ' in -3 and +5 days are excluded.
            Llama(frm.LblVencen, "OnClick", EventArgs.Empty)
            Assert.Equal("2", sFiltro)
            ' StartsWith(sNum) restricts the check to this run's rows, ignoring any other
            ' guarantees the listing returns.
            Assert.Equal({sNum & "/0"}, numeros.Where(Function(x) x.StartsWith(sNum)))

            ' The values are passed as Decimal, and afterwards the current year is selected again,
            ' so vgAnio is back to today's year for the rest of the test.
            frm.CmbAnio.SelectedValue = 2019D
            Assert.Equal(2019, vgAnio)
            frm.CmbAnio.SelectedValue = CDec(Year(Now))
            Assert.Equal(Year(Now), vgAnio)
            ' The first window is closed here because frm is reassigned. The Finally block closes
            ' whichever window frm holds at the end.
            frm.Close()

            ' Logging in as USUARIO1 rebuilds access for that user, who is expected to get only
            ' the Sistema menu.
            Entorno.Inicia("USUARIO1", "usuario123")
            frm = New VentanaPrincipal
            frm.Show()
            frm.Paso("CrearAccesoModulos")
            Assert.Equal({"Sistema"}, frm.Menus)
        Finally
            frm.Close()
            ' The Finally block removes only this run's guarantees (by prefix) and the 2019 year,
            ' then restores the default login so later tests see the same environment. The
            ' contractor row is cleared at the start of the next run instead.
            Ejecuta("delete from grgaran where grn_numero like @p0", sNum & "/%")
            Ejecuta("delete from coejefis where anio = 2019")
            Entorno.Inicia()
        End Try
    End Sub

    <Fact>
    Public Sub ActualizaMenusCreaLasTablasSiembraYConcedeUnaSolaVez()
        Entorno.Inicia()
        ' The current menus and roles are copied to h10_ tables and the originals dropped, so
        ' ActualizaMenus has to create both tables from nothing.
        Ejecuta("create table h10_menus as select * from si_menus; create table h10_roles as select * from si_roles; drop table si_menus; drop table si_roles")
        Try
            ActualizaMenus()
            Dim nMenus = Valor("select count(*) from si_menus")
            Assert.True(nMenus > 90)
            ' The administrator (cod_usu 2) must receive one role per menu option.
            Assert.Equal(nMenus, Valor("select count(*) from si_roles where cod_usu = 2"))
            Assert.Equal("SiFrmEmpresa", Valor("select trim(forma) from si_menus where codigo = '01.001.001'"))
            Assert.Equal(94D, Valor("select parametro from si_menus where codigo = '02.001.005'"))
            ' A second run must be a no-op. si_menus keeps its count, and si_roles as a whole
            ' still equals nMenus, which also proves that no user other than cod_usu 2 was granted
            ' anything.
            ActualizaMenus()
            Assert.Equal(nMenus, Valor("select count(*) from si_menus"))
            Assert.Equal(nMenus, Valor("select count(*) from si_roles"))
        Finally
            ' The rows are restored into the tables as ActualizaMenus recreated them, which relies
            ' on the copies having the same column layout for insert ... select *. The copies are
            ' dropped last.
            Ejecuta("delete from si_menus; insert into si_menus select * from h10_menus; delete from si_roles; insert into si_roles select * from h10_roles; drop table h10_menus; drop table h10_roles")
        End Try
    End Sub

    <Fact>
    Public Sub VerificaCambiosBaseDatosAgregaLoQueFaltaYNoCambiaLoDemas()
        Entorno.Inicia()
        ' The query produces one sorted "table.column:type" string for five tables, so a single
        ' string comparison detects any column that is missing, extra or of a different type.
        Const sColumnas = "select string_agg(table_name || '.' || column_name || ':' || data_type, ',' order by table_name, column_name) from information_schema.columns where table_schema = 'public' and table_name in ('ob_planillas', 'obobras', 'grgaran', 'grparametros', 'ro_distributivo_cab')"
        Dim sAntes As String = Valor(sColumnas)
        ' A whole table and a set of columns are dropped in one batch, so the repair has to handle
        ' both a missing table and missing columns.
        Ejecuta("drop table ob_planillas; " &
                "alter table obobras drop column obr_fec_noti_anti, drop column obr_porcen_anti, drop column obr_fecha_contrato, drop column obr_cod_proceso, drop column obr_administrador, drop column obr_tipo_fiscaliza, drop column obr_fiscalizador, drop column obr_acta_ini, drop column obr_ini_obra, drop column obr_termino_contractual; " &
                "alter table grgaran drop column grn_nro_contrato, drop column grn_nro_ajuste_cont, drop column grn_fecha_ajuste, drop column grn_poliza, drop column grn_ajuste_cont_fin, drop column grn_fecha_ajuste_fin, drop column grn_archivo_dev; " &
                "alter table grparametros drop column gpr_correo_origen, drop column gpr_password_origen; " &
                "alter table ro_distributivo_cab drop column reforma, drop column nro_reforma, drop column aprobado_ref")
        ' The first call must rebuild the exact original layout. The second must change nothing,
        ' and neither may show a message.
        VerificaCambiosBaseDatos()
        Assert.Equal(sAntes, Valor(sColumnas))
        VerificaCambiosBaseDatos()
        Assert.Equal(sAntes, Valor(sColumnas))
        Assert.Empty(MensajesVistos)
    End Sub

    <Fact>
    Public Sub GetEmpFiltraEmpresaAnioAliasYPrefijo()
        Entorno.Inicia()
        ' Whitespace runs are collapsed because only the words and their order of GetEmp's result
        ' are asserted, not its spacing.
        Dim Norm = Function(s As String) Regex.Replace(s, "\s+", " ").Trim
        ' The traced cases are these. Without arguments, both company and current year are
        ' filtered. A second argument of 1 drops the year. A third argument overrides the year, as
        ' with 2025. A comma list of aliases, with or without spaces, repeats the conditions per
        ' alias, and a fourth argument prefixes the column names, as "grn_".
        Assert.Equal("codemp = '0004' and anio = " & vgAnio, Norm(GetEmp()))
        Assert.Equal("codemp = '0004'", Norm(GetEmp("", 1)))
        Assert.Equal("a.codemp = '0004' and a.anio = 2025", Norm(GetEmp("a", 0, 2025)))
        Assert.Equal("a.codemp = '0004' and a.anio = " & vgAnio & " and b.codemp = '0004' and b.anio = " & vgAnio, Norm(GetEmp("a, b")))
        Assert.Equal("a.codemp = '0004' and b.codemp = '0004'", Norm(GetEmp("a,b", 1)))
        Assert.Equal("grn_codemp = '0004'", Norm(GetEmp("", 1, 0, "grn_")))
    End Sub

    <Fact>
    Public Sub CiuValidaIngresaBuscaYModificaConHistorico()
        Entorno.Inicia()
        Const sCed1 = "2243816663001", sCed2 = "0793134940001"
        ' Both ids are removed from ciu, ciu_adi and the history table ciub, so reruns start from
        ' the same state and the duplicate check later fires only for this run's insert.
        Ejecuta("delete from ciu where cedruc in (@p0, @p1); delete from ciu_adi where cedruc in (@p0, @p1); delete from ciub where cedruc in (@p0, @p1)", sCed1, sCed2)
        ' A bank row named "BANCO H10" is added with codigo = max + 1, so the catalog search below
        ' has a known entry to pick.
        Ejecuta("insert into tablas (codemp, codtab, codigo, ucodemp, descrip, cedruc) select '0004', 80, max(codigo) + 1, '0004', 'BANCO H10', '17' from tablas where codtab = 80")
        Dim frm = CType(AbreMenu("01.002.002"), SiFrmCiu)
        Try
            frm.CmdNuevo.PerformClick()
            ' A rejected number leaves a message and clears the box. The accepted ten-digit number
            ' is expanded with "001" to the thirteen-digit sCed1.
            Escribe(frm.TxtCedRuc, "2243816664")
            Assert.Equal("El número ingresado es incorrecto, por favor verifique", MensajesVistos.Last)
            Assert.Equal("", frm.TxtCedRuc.Text)
            Escribe(frm.TxtCedRuc, "2243816663")
            Assert.Equal(sCed1, frm.TxtCedRuc.Text)
            frm.CmbGrupos.Text = "CLIENTES"
            frm.TxtDescrip.Text = "H10 CLIENTE UNO"
            ' The search answer must be set up before CmdBuscaCatalogo is clicked. The bank fields
            ' live on TabPage2, so that tab is shown for the search and TabPage1 is restored
            ' afterwards.
            AlBuscar("SiFrmBuscarCatalogo", "BANCO H10")
            frm.TabControl1.SelectedTab = frm.TabPage2
            frm.CmdBuscaCatalogo.PerformClick()
            Dim sBanco As String = frm.TxtBanco.Text
            frm.TabControl1.SelectedTab = frm.TabPage1
            Assert.NotEqual("", sBanco)
            frm.TxtNumero_Iden.Text = "1712345678"
            frm.TxtNombre_Iden.Text = "representante h10"
            frm.DtmFechaNac.Value = New Date(1980, 5, 17)
            frm.CmdGrabar.PerformClick()
            Assert.Equal({"H10 CLIENTE UNO", sBanco}, Consulta("select trim(descrip), trim(banco) from ciu where cedruc = @p0 and codtab = 1", sCed1).Rows(0).ItemArray)
            ' Sus datos adicionales llegan enteros a ciu_adi, con la clave inicial.
            Assert.Equal({"1712345678", "REPRESENTANTE H10", "1980-05-17", True},
                         Consulta("select trim(numero_iden), trim(nombre_iden), trim(fechanac), clave = md5(cedruc) from ciu_adi where cedruc = @p0", sCed1).Rows.Cast(Of DataRow).Single.ItemArray)

            frm.CmdNuevo.PerformClick()
            Escribe(frm.TxtCedRuc, "2243816663")
            ' Typing an id that is already stored must be refused with the duplicate message.
            Assert.Equal("El número ingresado ya existe, por favor verifique", MensajesVistos.Last)
            Escribe(frm.TxtCedRuc, sCed2)
            frm.CmbGrupos.Text = "CLIENTES"
            frm.TxtDescrip.Text = "H10 EMPRESA DOS"
            frm.CmdGrabar.PerformClick()
            ' The two records saved in this test must receive consecutive codigo values, for
            ' example 57 and 58.
            Assert.Equal(1D, Valor("select b.codigo - a.codigo from ciu a, ciu b where a.cedruc = @p0 and b.cedruc = @p1", sCed1, sCed2))

            ' The search form is preset to "H10 CLIENTE", so it must load the first record.
            ' Editing and saving then stores the new description in ciu and keeps the old one in
            ' ciub.
            AlBuscar("SiFrmCiuBuscar", "H10 CLIENTE")
            frm.CmdBuscar.PerformClick()
            Assert.Equal("H10 CLIENTE UNO", frm.TxtDescrip.Text)
            frm.CmdEditar.PerformClick()
            frm.TxtDescrip.Text = "H10 CLIENTE UNO MODIFICADO"
            frm.CmdGrabar.PerformClick()
            Assert.Equal("H10 CLIENTE UNO MODIFICADO", Valor("select trim(descrip) from ciu where cedruc = @p0", sCed1))
            Assert.Equal("H10 CLIENTE UNO", Valor("select trim(descrip) from ciub where cedruc = @p0", sCed1))
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CiuRechazaCedulaORucMalFormadoSalvoNoValidar()
        Entorno.Inicia()
        Dim frm = CType(AbreMenu("01.002.002"), SiFrmCiu)
        Try
            frm.CmdNuevo.PerformClick()
            ' Each entry has the form "typed=expected". Accepted numbers keep or gain their
            ' thirteen-digit form. Rejected ones, such as those with a letter or a "002" ending,
            ' must leave the box empty.
            For Each c In {"0616318853=0616318853001", "2297760524001=2297760524001", "0369374080001=0369374080001",
                           "0616318854=", "2297760525001=", "0369374090001=", "0616318853002=", "06163188A3=", "2697760524001="}
                Dim p = c.Split("="c)
                Escribe(frm.TxtCedRuc, p(0))
                Assert.Equal(p(1), frm.TxtCedRuc.Text)
            Next
            ' With ChkNoValidar checked, a number rejected above is accepted, and the "001" ending
            ' is still appended.
            frm.ChkNoValidar.Checked = True
            Escribe(frm.TxtCedRuc, "0616318854")
            Assert.Equal("0616318854001", frm.TxtCedRuc.Text)
        Finally
            frm.Close()
        End Try
        ' Sin grupos el combo de grupos queda vacío, y Nuevo limpia la forma igual.
        Ejecuta("update ciu set codigo = -1 where codigo = 0")
        Try
            frm = CType(AbreMenu("01.002.002"), SiFrmCiu)
            frm.CmdNuevo.PerformClick()
            Assert.Equal(0, frm.CmbGrupos.Items.Count)
            Assert.True(frm.TxtCedRuc.Enabled)
        Finally
            Ejecuta("update ciu set codigo = 0 where codigo = -1")
            frm.Close()
        End Try
    End Sub

    ''' <summary>La fila de la grilla cuyo campo sCampo es sValor pasa a ser la seleccionada.</summary>
    Private Shared Sub Selecciona(grid As DataGridView, sCampo As String, sValor As String)
        ' First throws when no row matches. DataBoundItem is indexed late-bound by field name, and
        ' values are trimmed because the database pads them.
        Dim fila = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) r.DataBoundItem(sCampo).ToString.Trim = sValor)
        ' Setting CurrentCell is what makes the row current. Column 1 is used, so the grid needs
        ' at least two columns, and that cell has to be visible or the assignment throws.
        grid.CurrentCell = fila.Cells(1)
    End Sub

    <Fact>
    Public Sub TablasGeneralesAbreElCatalogoYAgregaEditaYDesactiva()
        Entorno.Inicia()
        ' The time-based suffix makes the names unique per run. The rows are only deactivated,
        ' never deleted, so a rerun with fixed names would trip the duplicate-name check.
        Dim sSufijo = Format(Now, "HHmmssfff")
        Dim lista = CType(AbreMenu("01.001.005"), SiFrmTablasGenerales)
        Dim nCodTab As String = ""
        Try
            For Each sCatalogo In {"CLASES DE GARANTIA", "TIPOS DE GARANTIA"}
                lista.TxtBuscaPor.Text = sCatalogo
                ' The callback reads the detail form's key and subtitle, appends "key name;" and
                ' closes the form, so the two passes build "124 CLASES DE GARANTIA;123 TIPOS DE
                ' GARANTIA;".
                AlAbrir("SiFrmTablasGeneralesDetalle", Sub(f)
                                                           nCodTab &= Ctl(Of TextBox)(f, "TxtPk").Text & " " & Ctl(Of Label)(f, "LblSubTitulo").Text & ";"
                                                           f.Close()
                                                       End Sub)
                lista.CmdVerDetalle.PerformClick()
            Next
            Assert.Equal("124 CLASES DE GARANTIA;123 TIPOS DE GARANTIA;", nCodTab)
        Finally
            lista.Close()
        End Try

        ' This option is expected to open the detail form already bound to catalog 123.
        Dim frm = CType(AbreMenu("09.002.001"), SiFrmTablasGeneralesDetalle)
        Try
            Assert.Equal("123", frm.TxtPk.Text)
            For Each sNombre In {"H10 TIPO A " & sSufijo, "H10 TIPO B " & sSufijo}
                frm.CmdNuevo.PerformClick()
                Escribe(frm.TxtDescrip, sNombre)
                frm.CmdGrabar.PerformClick()
            Next
            ' Two consecutive saves must get consecutive codigo values within codtab 123.
            Assert.Equal(1D, Valor("select b.codigo - a.codigo from tablas a, tablas b where a.codtab = 123 and b.codtab = 123 and a.descrip = @p0 and b.descrip = @p1", "H10 TIPO A " & sSufijo, "H10 TIPO B " & sSufijo))

            frm.CmdNuevo.PerformClick()
            ' The same name typed in lower case must still count as a duplicate, and saving stays
            ' disabled until Cancelar resets the form.
            Escribe(frm.TxtDescrip, "h10 tipo a " & sSufijo)
            Assert.Equal("El nombre ingresado ya existe, verifique", MensajesVistos.Last)
            Assert.False(frm.CmdGrabar.Enabled)
            frm.CmdCancelar.PerformClick()

            Selecciona(frm.Grid1, "descrip", "H10 TIPO B " & sSufijo)
            frm.CmdEditar.PerformClick()
            Escribe(frm.TxtDescrip, "H10 TIPO C " & sSufijo)
            frm.TxtDirecci.Text = "DATO DOS"
            ' Editing renames B to C and sets direcci. The count of this run's rows staying at 2
            ' shows that the edit updated the row and did not insert a new one.
            frm.CmdGrabar.PerformClick()
            Assert.Equal("DATO DOS", Valor("select trim(direcci) from tablas where codtab = 123 and descrip = @p0", "H10 TIPO C " & sSufijo))
            Assert.Equal(2L, Valor("select count(*) from tablas where codtab = 123 and trim(descrip) like @p0", "%" & sSufijo))

            Selecciona(frm.Grid1, "descrip", "H10 TIPO C " & sSufijo)
            ' The first Eliminar sets estado to 1. ChkVerInactivos is checked before the row is
            ' selected again, and the second Eliminar sets estado to 0.
            frm.CmdEliminar.PerformClick()
            Assert.Equal(1D, Valor("select estado from tablas where codtab = 123 and descrip = @p0", "H10 TIPO C " & sSufijo))
            frm.ChkVerInactivos.Checked = True
            Selecciona(frm.Grid1, "descrip", "H10 TIPO C " & sSufijo)
            frm.CmdEliminar.PerformClick()
            Assert.Equal(0D, Valor("select estado from tablas where codtab = 123 and descrip = @p0", "H10 TIPO C " & sSufijo))
        Finally
            frm.Close()
        End Try

        ' Otro usuario con la misma clave guardada que el administrador (aquí vacías) no ve los catálogos reservados.
        Dim Claves = Consulta("select cod_usu, password from usuarios where cod_usu in (2, 3)")
        ' Users 2 and 3 get identical (empty) passwords and user 3 gets the catalog option. The
        ' passwords saved in Claves are written back per user in the Finally block.
        Ejecuta("update usuarios set password = '' where cod_usu in (2, 3); insert into si_roles (cod_usu, codigo) values (3, '01.001.005')")
        Try
            Entorno.Inicia("USUARIO1", "usuario123")
            lista = CType(AbreMenu("01.001.005"), SiFrmTablasGenerales)
            lista.TxtBuscaPor.Text = "PARAMETROS DEL SISTEMA"
            ' The placeholder new row has no DataBoundItem and is skipped. No remaining row may
            ' have codtab 15.
            Assert.DoesNotContain(lista.Grid1.Rows.Cast(Of DataGridViewRow), Function(r) r.DataBoundItem IsNot Nothing AndAlso CDec(r.DataBoundItem("codtab")) = 15D)
            lista.Close()
        Finally
            For Each c As DataRow In Claves.Rows
                Ejecuta("update usuarios set password = @p0 where cod_usu = @p1", c("password"), c("cod_usu"))
            Next
            Ejecuta("delete from si_roles where cod_usu = 3 and codigo = '01.001.005'")
            Entorno.Inicia()
        End Try
    End Sub

    <Fact>
    Public Sub TiposDeComprobantesCambiaLaSecuenciaConHistorico()
        Entorno.Inicia()
        ' The year is passed as Decimal to match the column. Cleanup deletes by sig_tip only, in
        ' both cotipcom and cotipcom_c.
        Ejecuta("insert into cotipcom (codemp, anio, sistema, sig_tip, des_tip, acu_tip) values ('0004', @p0, 1, 'H1', 'H10 PRUEBA', 5)", CDec(vgAnio))
        ' 01.001.004 es el de Contabilidad (Si_Frm_Tipos_Comprobantes); el cambio de secuencia con histórico tiene su propia opción.
        CType(AbreMenu("01.001.004"), Si_Frm_Tipos_Comprobantes).Close()
        Assert.Equal("Cambio de Secuencia de Comprobantes", Valor("select trim(opcion) from si_menus where codigo = '01.001.007'"))
        Dim frm = CType(AbreMenu("01.001.007"), SiFrmTiposComprobantes)
        Try
            Assert.True(frm.Grid1.Rows.Count > 2)
            Selecciona(frm.Grid1, "sig_tip", "H1")
            frm.CmdEditar.PerformClick()
            ' The new sequence is written straight into the grid cell while editing. Saving must
            ' store 40 and keep the old 5 in cotipcom_c.
            frm.Grid1.CurrentRow.Cells("acu_tip").Value = 40
            frm.CmdGrabar.PerformClick()
            Assert.Equal(40D, Valor("select acu_tip from cotipcom where sistema = 1 and sig_tip = 'H1'"))
            Assert.Equal(5D, Valor("select acu_tip from cotipcom_c where sistema = 1 and sig_tip = 'H1'"))
        Finally
            frm.Close()
            Ejecuta("delete from cotipcom where sig_tip = 'H1'; delete from cotipcom_c where sig_tip = 'H1'")
        End Try
    End Sub

    <Fact>
    Public Sub TiposDeMovimientosDePresupuestoCambiaSecuenciaYReinicio()
        Entorno.Inicia()
        Ejecuta("insert into cotipcom (codemp, anio, sistema, sig_tip, des_tip, acu_tip) values ('0004', @p0, 2, 'H2', 'H10 PRUEBA', 5)", CDec(vgAnio))
        Dim frm = CType(AbreMenu("02.001.003"), Si_Frm_Tipos_Comprobantes)
        Try
            Assert.True(frm.Grid1.Rows.Count > 2)
            Selecciona(frm.Grid1, "sig_tip", "H2")
            Assert.Equal("5", frm.TxtAcu_Tip.Text)
            frm.CmdEditar.PerformClick()
            frm.TxtAcu_Tip.Text = "12"
            ' Here the sequence is edited in a text box, and the restart flag must be saved as 1
            ' next to the new value. The old 5 must go to the history table.
            frm.ChkReiniciaSec.Checked = True
            frm.CmdGrabar.PerformClick()
            Assert.Equal({12D, 1D}, Consulta("select acu_tip, reiniciasec from cotipcom where sistema = 2 and sig_tip = 'H2'").Rows(0).ItemArray)
            Assert.Equal(5D, Valor("select acu_tip from cotipcom_c where sistema = 2 and sig_tip = 'H2'"))
        Finally
            frm.Close()
            Ejecuta("delete from cotipcom where sig_tip = 'H2'; delete from cotipcom_c where sig_tip = 'H2'")
        End Try
    End Sub

    <Fact>
    Public Sub ParametrosDePresupuestoActivaYDesactivaUnParametro()
        Entorno.Inicia()
        ' The seeded parameter starts with telefon1 '0'. Option 02.001.005 carries parametro 94,
        ' which matches this codtab.
        Ejecuta("insert into tablas (codemp, codtab, codigo, ucodemp, descrip, telefon1) values ('0004', 94, 90, '0004', 'H10 PARAMETRO', '0')")
        Dim frm = CType(AbreMenu("02.001.005"), Si_Frm_Parametros_Generales)
        Try
            Assert.Equal("PRESUPUESTO", frm.LblnombreSistema.Text)
            Assert.Equal(2, frm.Grid1.Rows.Count)
            Selecciona(frm.Grid1, "codigo", "90")
            ' Clicking the content of column 2 of the current row toggles telefon1 in the
            ' database. The first click gives '1' and the second gives '0'.
            Llama(frm.Grid1, "OnCellContentClick", New DataGridViewCellEventArgs(2, frm.Grid1.CurrentRow.Index))
            Assert.Equal("1", Valor("select trim(telefon1) from tablas where codtab = 94 and codigo = 90"))
            Llama(frm.Grid1, "OnCellContentClick", New DataGridViewCellEventArgs(2, frm.Grid1.CurrentRow.Index))
            Assert.Equal("0", Valor("select trim(telefon1) from tablas where codtab = 94 and codigo = 90"))
        Finally
            frm.Close()
            Ejecuta("delete from tablas where codtab = 94 and codigo = 90")
        End Try
    End Sub

    <Fact>
    Public Sub IngresarModificarCiuPideGrupoIngresaYActualizaConHistorico()
        Entorno.Inicia()
        Const sCed = "0942679580001"
        Ejecuta("delete from ciu where cedruc = @p0; delete from ciub where cedruc = @p0", sCed)
        Dim frm = CType(AbreMenu("07.002.003"), Si_Frm_Ingreso_Modifica_Ciu)
        Try
            ' Limpiar runs first so the form starts empty. A valid new id must switch the button
            ' text to "Ingresar".
            frm.BtnLimpiar.PerformClick()
            Escribe(frm.TxtCedRuc, "0942679581")
            Assert.Equal("El número ingresado es incorrecto, por favor verifique", MensajesVistos.Last)
            Escribe(frm.TxtCedRuc, "0942679580")
            Assert.Equal("Ingresar", frm.CmdAceptar.Text)
            frm.TxtNombreCIU.Text = "H10 PERSONA NUEVA"
            ' Saving without a group must be refused. With PROVEEDORES chosen, the confirmation is
            ' shown, and the row is expected with codtab 118.
            frm.CmdAceptar.PerformClick()
            Assert.Equal("Debe seleccionar un grupo", MensajesVistos.Last)
            frm.CmbGrupos.Text = "PROVEEDORES"
            frm.CmdAceptar.PerformClick()
            Assert.Equal("Se registrarán los datos ingresados, desea continuar?", MensajesVistos.Last)
            Assert.Equal({118D, "H10 PERSONA NUEVA"}, Consulta("select codtab, trim(descrip) from ciu where cedruc = @p0", sCed).Rows(0).ItemArray)
            ' Once the record is stored, the same button switches to "Actualizar". Saving again
            ' updates ciu and copies the previous description to ciub.
            Assert.Equal("Actualizar", frm.CmdAceptar.Text)

            frm.TxtNombreCIU.Text = "H10 PERSONA CAMBIADA"
            frm.CmdAceptar.PerformClick()
            Assert.Equal("H10 PERSONA CAMBIADA", Valor("select trim(descrip) from ciu where cedruc = @p0", sCed))
            Assert.Equal("H10 PERSONA NUEVA", Valor("select trim(descrip) from ciub where cedruc = @p0", sCed))
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub DatosDeLaEmpresaSeEditanYGraban()
        Entorno.Inicia()
        ' Phone and address are kept so the Finally block can put them back. The RUC is only
        ' checked to be unchanged.
        Dim antes = Consulta("select tel1_emp, dir_emp from coempre where codemp = '0004'").Rows(0)
        Dim frm = CType(AbreMenu("01.001.001"), SiFrmEmpresa)
        Try
            Assert.Equal("INSTITUCION PUBLICA DE PRUEBA", frm.Txtnom_emp.Text)
            ' The data panel is locked until Editar, and saving must lock it again.
            Assert.False(frm.PnlDatos.Enabled)
            frm.CmdEditar.PerformClick()
            Assert.True(frm.PnlDatos.Enabled)
            frm.Txttel1_emp.Text = "072999999"
            frm.Txtdir_emp.Text = "CALLE H10"
            frm.CmdGrabar.PerformClick()
            Assert.Equal({"072999999", "CALLE H10", "9900000000001"}, Consulta("select trim(tel1_emp), trim(dir_emp), trim(ruc_emp) from coempre where codemp = '0004'").Rows(0).ItemArray)
            Assert.False(frm.PnlDatos.Enabled)
        Finally
            frm.Close()
            Ejecuta("update coempre set tel1_emp = @p0, dir_emp = @p1 where codemp = '0004'", antes(0), antes(1))
        End Try
    End Sub

    <Fact>
    Public Sub EjercicioFiscalCreaElAnioConSusPeriodosYCierraUnPeriodo()
        Entorno.Inicia()
        Dim frm = CType(AbreMenu("01.001.002"), CoFrmEjercicioFiscal)
        Try
            frm.CmdNuevo.PerformClick()
            ' Nuevo must propose the year after the working year.
            Assert.Equal((vgAnio + 1).ToString, frm.TxtAnio.Text)
            ' A two-digit year is refused as missing. An existing year is refused, and saving
            ' stays enabled so the user can correct the value.
            frm.TxtAnio.Text = "26"
            frm.CmdGrabar.PerformClick()
            Assert.Equal("Ingrese el año del Ejercicio Fiscal", MensajesVistos.Last)
            frm.TxtAnio.Text = vgAnio.ToString
            frm.CmdGrabar.PerformClick()
            Assert.Equal("El Ejercicio Fiscal " & vgAnio & " ya existe", MensajesVistos.Last)
            Assert.True(frm.CmdGrabar.Enabled)
            frm.TxtAnio.Text = "2041"
            frm.CmdGrabar.PerformClick()
            ' Creating 2041 must add twelve periods with estado 1. 2041 is not a leap year (2041
            ' mod 4 = 1), so period 2 ends on February 28.
            Assert.Equal(12L, Valor("select count(*) from copercon where anio = 2041 and estado = 1"))
            Assert.Equal("2041-02-28", Valor("select fec_fin from copercon where anio = 2041 and id_per = 2"))
            Assert.Equal(2, frm.Grid1.Rows.Count)

            Selecciona(frm.Grid1, "anio", "2041")
            ' Rows(2) is the third period, id_per 3. Its check box starts checked, and the click
            ' must change its estado from 1 to 2.
            frm.Grid2.CurrentCell = frm.Grid2.Rows(2).Cells(1)
            Assert.True(frm.ChkAbrirCerrar.Checked)
            Llama(frm.ChkAbrirCerrar, "OnClick", EventArgs.Empty)
            Assert.Equal(2D, Valor("select estado from copercon where anio = 2041 and id_per = 3"))
        Finally
            frm.Close()
            Ejecuta("delete from copercon where anio = 2041; delete from coejefis where anio = 2041")
        End Try
    End Sub

    <Fact>
    Public Sub MenuAbreLasOpcionesFijasYNadaSinForma()
        ' Las opciones de si_menus se abren con AbreMenu: bajo el ejecutor de pruebas GetEntryAssembly
        ' no es el programa, y EjecutarFormulario no encontraría su tipo.
        Entorno.Inicia()
        Dim frm As New VentanaPrincipal
        Try
            frm.Show()
            frm.Paso("DatosInstitucionGenerales")
            frm.Paso("CrearAccesoModulos")
            frm.CmbSistemas.SelectedValue = "02"
            ' A menu group of module 02 must open without showing any message.
            frm.Opcion("02.001").PerformClick()
            Assert.Empty(MensajesVistos)

            Dim sAbierta As String = Nothing
            ' Option 999.001 must open the password change form, found through its Tag by Opcion.
            AlAbrir("Se_Frm_Cambiar_Contrasena", Sub(f)
                                                     sAbierta = f.Name
                                                     f.Close()
                                                 End Sub)
            frm.Opcion("999.001").PerformClick()
            Assert.Equal("Se_Frm_Cambiar_Contrasena", sAbierta)
            AlAbrir("Si_frm_Acerca_de", Sub(f)
                                            sAbierta = Ctl(Of Label)(f, "LblVersion").Text
                                            f.Close()
                                        End Sub)
            ' 999.002 goes through EjecutarFormulario directly and must open the about box. Its
            ' version label has to start with "VERSIÓN: ".
            EjecutarFormulario("999.002")
            Assert.StartsWith("VERSIÓN: ", sAbierta)
            Assert.Empty(MensajesVistos)
        Finally
            frm.Close()
        End Try
    End Sub

End Class
