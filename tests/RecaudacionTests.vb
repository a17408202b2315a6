''' <summary>
''' Drives the collection screens end to end under xUnit. Each test resets the environment with
''' Entorno.Inicia and seeds its own rows directly in the database, using values from Unico. It then
''' opens a screen by its menu code, clicks its buttons and answers the dialogs those clicks open.
''' Finally it checks the grid, the stored rows, the generated XML or the line a print leaves.
''' Dialog answers are callbacks registered with AlAbrir or AlBuscar before the click that opens the
''' dialog, so every helper that answers a dialog must be called before that click. NuevaFactura,
''' NuevoRecibo and FacturaAprobada replay the invoice and receipt screens, Modulo11 recomputes the
''' access key check digit, and Imprime compares the print log line.
''' </summary>
Public Class RecaudacionTests

    ' Valores únicos para los datos que cada prueba crea.
    Private Shared Function Unico() As Long
        ' The 2 ms pause puts two back-to-back calls in different milliseconds, so names, codes
        ' and plates built from them do not repeat within one run.
        Threading.Thread.Sleep(2)
        ' Ticks \ 10000 is a millisecond count, and Mod 100000000 keeps its last eight digits at
        ' most. The value therefore fits NuevoCliente's "00000000" format: a count ending in
        ' ...012345678 yields 12345678, and a value of 4567 is later padded to 00004567.
        Return (DateTime.Now.Ticks \ 10000) Mod 100000000
    End Function

    ''' <summary>
    ''' Adds an account to coplacta for company '0004' and the current year, coded "9." plus a
    ''' unique number and marked 'S' in ult_cue. Tests later pick it by that code through
    ''' EligeCuenta.
    ''' </summary>
    Private Shared Function NuevaCuenta(sNombre As String) As String
        Dim sCuenta = "9." & Unico()
        ' The year goes through CDec so it is sent as a number like the other numeric columns in
        ' these inserts, while the account code and name are sent as text.
        Ejecuta("insert into coplacta (codemp, anio, cuenta, nom_cue, ult_cue) values ('0004', @p0, @p1, @p2, 'S')", CDec(vgAnio), sCuenta, sNombre)
        Return sCuenta
    End Function

    ''' <summary>Una fila de un catálogo de tablas (codtab) con el código siguiente.</summary>
    Private Shared Function NuevoCatalogo(nCodTab As Integer, sDescrip As String, Optional sTelefon1 As String = "") As Integer
        ' Codes are numbered per company and codtab as the current maximum plus one. The coalesce
        ' gives 1 to the first row of an empty catalog, for example the first row of codtab 41.
        Dim nCodigo = CInt(Valor("select coalesce(max(codigo), 0) + 1 from tablas where codemp = '0004' and codtab = @p0", CDec(nCodTab)))
        ' telefon1 carries an extra value that some catalogs need, such as the cost NuevoVehiculo
        ' stores for a category. Callers that leave it out store an empty string.
        Ejecuta("insert into tablas (codemp, codtab, codigo, ucodemp, descrip, telefon1) values ('0004', @p0, @p1, '0004', @p2, @p3)", CDec(nCodTab), CDec(nCodigo), sDescrip, sTelefon1)
        Return nCodigo
    End Function

    ''' <summary>Contesta el InputBox (una Form con una caja de texto y OK) con el texto dado.</summary>
    Private Shared Sub ContestaInputBox(sTexto As String)
        ' The callback fills the first TextBox on the generic form and clicks the first button
        ' captioned OK. First throws if the form has neither, which makes the test fail at that
        ' point. Passing "" is how tests answer an input box with nothing.
        AlAbrir("Form", Sub(f)
                            f.Controls.OfType(Of TextBox).First.Text = sTexto
                            f.Controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
                        End Sub)
    End Sub

    ''' <summary>Elige en CoFrmPlanCuentasBuscar la cuenta por su código.</summary>
    Private Shared Sub EligeCuenta(sCuenta As String)
        ' Controls are found by name through Ctl. ChkBuscaPor is ticked, the code is typed and
        ' Aceptar is clicked. The caller's BtnCtaIng1 click, made after this registration, opens
        ' the search and then shows the chosen account in Txtrbr_cuenta.
        AlAbrir("CoFrmPlanCuentasBuscar", Sub(f)
                                              Ctl(Of CheckBox)(f, "ChkBuscaPor").Checked = True
                                              Ctl(Of TextBox)(f, "TxtBuscaPor").Text = sCuenta
                                              Ctl(Of Button)(f, "CmdAceptar").PerformClick()
                                          End Sub)
    End Sub

    ''' <summary>Un cliente nuevo en ciu (cédula 99 + 8 cifras, fuera de la lista de licencias).</summary>
    Private Shared Function NuevoCliente(sNombre As String) As String
        ' "99" plus eight zero-padded digits gives a ten-character identifier, for example
        ' 9900004567 from the value 4567.
        Dim sCed = "99" & Unico().ToString("00000000")
        ' The new codigo is computed inside the insert as the maximum plus one over codtab 1 of
        ' ciu. The subquery does not filter by company. SiFrmCiuBuscar later finds the client by
        ' the name stored in descrip.
        Ejecuta("insert into ciu (codemp, codtab, codigo, ucodemp, cedruc, descrip, rucoced) values ('0004', 1, (select coalesce(max(codigo), 0) + 1 from ciu where codtab = 1), '0004', @p0, @p1, 0)", sCed, sNombre)
        Return sCed
    End Function

    ''' <summary>Un rubro de recaudación activo (rerubros) con el id siguiente.</summary>
    Private Shared Function NuevoRubro(sNombre As String, nValor As Decimal, nIva As Integer, Optional nPidePlaca As Integer = 0, Optional nTasa As Decimal = 0, Optional nCambiaVal As Integer = 0, Optional nNoObjIva As Integer = 0, Optional nExentoIva As Integer = 0) As Integer
        ' The id is the maximum plus one over the whole rerubros table, not per company. Tests
        ' later select the rubro by this id through EligeRubro.
        Dim nId = CInt(Valor("select coalesce(max(rbr_id), 0) + 1 from rerubros"))
        ' The optional arguments map in order onto rbr_pide_placa, rbr_tasa, rbr_cambia_val,
        ' rbr_noobjiva and rbr_exentoiva, and rbr_activo is always 1. With every option left at 0,
        ' the rubro is a plain item priced at nValor, with IVA when nIva is 1.
        Ejecuta("insert into rerubros (rbr_codemp, rbr_id, rbr_nombre, rbr_valor, rbr_iva, rbr_pide_placa, rbr_tasa, rbr_cambia_val, rbr_noobjiva, rbr_exentoiva, rbr_activo) values ('0004', @p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, 1)",
                CDec(nId), sNombre, nValor, CDec(nIva), CDec(nPidePlaca), nTasa, CDec(nCambiaVal), CDec(nNoObjIva), CDec(nExentoIva))
        Return nId
    End Function

    ''' <summary>
    ''' AlBuscar answers SiFrmCiuBuscar with the client's name. The caller must click Btncedruc
    ''' afterwards to open that search and load the client into the form.
    ''' </summary>
    Private Shared Sub EligeCliente(sNombre As String)
        AlBuscar("SiFrmCiuBuscar", sNombre)
    End Sub

    Private Shared Sub EligeRubro(nRbrId As Integer)
        ' Searches by id: ChkBuscaPor is ticked and the id is typed as text before Aceptar. The
        ' dialog opens on the caller's next BtnBuscaItem click, so this call must come right
        ' before it.
        AlAbrir("Re_Frm_Buscar_Rubro", Sub(f)
                                           Dim x = CType(f, Re_Frm_Buscar_Rubro)
                                           x.ChkBuscaPor.Checked = True
                                           x.TxtBuscaPor.Text = nRbrId.ToString
                                           x.CmdAceptar.PerformClick()
                                       End Sub)
    End Sub

    ''' <summary>Factura como la hace 07.003.001: Nuevo, cliente, ítems (rubros sin diálogos propios) y Grabar.</summary>
    Private Shared Function NuevaFactura(frm As Re_Frm_Facturar, sCliente As String, ParamArray nRubros() As Integer) As Double
        ' Nuevo creates the header first. The client search is registered and then opened by
        ' Btncedruc. Each rubro's search is registered just before the BtnBuscaItem click that
        ' opens it, so lines are added in argument order. Rubros that open their own dialogs, such
        ' as one that asks for a plate, need those dialogs answered by the caller before this
        ' call.
        frm.CmdNuevo.PerformClick()
        EligeCliente(sCliente)
        frm.Btncedruc.PerformClick()
        For Each n In nRubros
            EligeRubro(n)
            frm.BtnBuscaItem.PerformClick()
        Next
        frm.CmdGrabar.PerformClick()
        ' The saved invoice's key is read from TxtPk. Val returns 0 for an empty or non-numeric
        ' box, so a failed save shows up later as id 0.
        Return Val(frm.TxtPk.Text)
    End Function

    ''' <summary>Un vehículo de una categoría nueva cuyo costo (telefon1 de la tabla 41) es nCosto.</summary>
    Private Shared Function NuevoVehiculo(nCosto As Decimal, Optional sPlaca As String = "") As String
        Dim u = Unico()
        ' Each vehicle gets its own new category, so its cost is exactly nCosto. The cost is
        ' written with the invariant culture, so 25 is stored as "25" whatever the regional
        ' decimal separator.
        Dim nCat = NuevoCatalogo(41, "CATEGORIA " & u, nCosto.ToString(Globalization.CultureInfo.InvariantCulture))
        If sPlaca = "" Then sPlaca = "P" & u
        ' vhc_categoria ties the vehicle to the new category, which is where rubros that ask for a
        ' plate take their price. The manufacture year is fixed.
        Ejecuta("insert into revehiculos (vhc_placa, vhc_anio_fabrica, vhc_categoria) values (@p0, 2019, @p1)", sPlaca, CDec(nCat))
        Return sPlaca
    End Function

    Private Shared Sub EligePlaca(sPlaca As String)
        ' Unlike the other searches, this one ticks no checkbox and types the plate straight into
        ' TxtBuscaPor. Callers register it before the BtnBuscaItem click of a rubro that asks for
        ' a plate.
        AlAbrir("Re_Frm_Buscar_Vehiculo", Sub(f)
                                              Dim x = CType(f, Re_Frm_Buscar_Vehiculo)
                                              x.TxtBuscaPor.Text = sPlaca
                                              x.CmdAceptar.PerformClick()
                                          End Sub)
    End Sub

    ''' <summary>Dígito verificador módulo 11 de la clave de acceso del SRI (pesos 2 a 7 desde la derecha; 11 da 0 y 10 da 1).</summary>
    Private Shared Function Modulo11(sCadena As String) As Integer
        ' Weights start at 2 on the rightmost character and cycle 2, 3, 4, 5, 6, 7 and back to 2.
        ' A digit's value is its character code minus 48, so the input is expected to hold only
        ' digits.
        Dim nSuma = 0, nPeso = 2
        For i = sCadena.Length - 1 To 0 Step -1
            nSuma += (AscW(sCadena(i)) - 48) * nPeso
            nPeso = If(nPeso = 7, 2, nPeso + 1)
        Next
        ' Mod binds tighter than subtraction, so d is 11 minus the remainder and falls between 1
        ' and 11. For the string "1": the sum is 1 × 2 = 2, the remainder is 2 and d is 9.
        Dim d = 11 - nSuma Mod 11
        ' A remainder of 0 gives 11, which is written 0, and a remainder of 1 gives 10, which is
        ' written 1, so the result is a single digit.
        Return If(d = 11, 0, If(d = 10, 1, d))
    End Function

    ''' <summary>Hace clic y espera en reportes.log una línea nueva de esta base con esos parámetros.</summary>
    Private Shared Function Imprime(sParametros As String, clic As Action) As Boolean
        ' Builds the expected tail of the log line: a space, then connection, company, year, user
        ' code padded to three digits and parameters, joined by "#". User 2 becomes "002", and
        ' spaces in the parameters become "~", so "R710 5#0" is checked as "R710~5#0".
        Dim sLinea = " " & vgConexODBC & "#" & vgEmpresa & "#" & vgAnio & "#" & vgCodUsu.ToString.PadLeft(3, "0"c) & "#" & sParametros.Replace(" ", "~")
        ' Entorno.Imprime performs the click and returns a line, and only its ending is compared.
        ' A print with other parameters or from another database leaves a line that does not
        ' match.
        Return Entorno.Imprime(clic).EndsWith(sLinea)
    End Function

    ''' <summary>Elige en Re_Frm_Buscar_Factura la factura de ese número (aprobadas con bAprobadas).</summary>
    Private Shared Sub EligeFactura(nId As Double, Optional bAprobadas As Boolean = False)
        ' bAprobadas sets chkVerTodos, which is ticked when the invoice to pick is already
        ' approved.
        AlAbrir("Re_Frm_Buscar_Factura", Sub(f)
                                             Dim x = CType(f, Re_Frm_Buscar_Factura)
                                             x.chkVerTodos.Checked = bAprobadas
                                             ' The search text is the full printed number: trimmed
                                             ' establishment, emission point and the invoice
                                             ' number padded to nine digits. Invoice 42 of series
                                             ' 001-001 is searched as 001-001-000000042.
                                             x.TxtBuscaPor.Text = Valor("select trim(rcd_establecimiento)||'-'||trim(rcd_puntoemision)||'-'||lpad(cast(rcd_nro_factura as text), 9, '0') from rerecauda where rcd_id = @p0", CDec(nId)).ToString
                                             x.CmdAceptar.PerformClick()
                                         End Sub)
    End Sub

    ''' <summary>Un concepto de recibos (nivel 1) con sus subrubros (nivel 2); devuelve el código del concepto.</summary>
    Private Shared Function NuevoConcepto(ParamArray sSubrubros() As String) As String
        ' Only top-level rows (rrb_idp empty) are considered. Their ids are cast to numbers and
        ' the next one is formatted to three digits, so a highest id of 7 gives "008" and an empty
        ' table gives "001". The numeric(3) cast limits ids to three digits.
        Dim sId = (CInt(Val(Valor("select coalesce(max(cast(rrb_id as numeric(3))), 0) from rerubros_recibo where rrb_idp = ''").ToString)) + 1).ToString("000")
        ' The concept is named "CONCEPTO " plus its id. NuevoRecibo finds it in the tree by the id
        ' followed by " - ".
        Ejecuta("insert into rerubros_recibo (rrb_codemp, rrb_id, rrb_idp, rrb_nivel, rrb_nombre) values ('0004', @p0, '', 1, @p1)", sId, "CONCEPTO " & sId)
        For i = 0 To sSubrubros.Length - 1
            ' Children are numbered from 1 under the parent, for example "008.001" and "008.002",
            ' in argument order. That order is also the order of the grid rows NuevoRecibo fills.
            Ejecuta("insert into rerubros_recibo (rrb_codemp, rrb_id, rrb_idp, rrb_nivel, rrb_nombre) values ('0004', @p0, @p1, 2, @p2)", sId & "." & (i + 1).ToString("000"), sId, sSubrubros(i))
        Next
        Return sId
    End Function

    ''' <summary>Recibo como lo hace 07.003.002: Nuevo, cliente, concepto y cantidad/precio de cada línea, Grabar.</summary>
    Private Shared Function NuevoRecibo(frm As Re_Frm_Ingreso_Recibos, sCliente As String, sConcepto As String, ParamArray nValores() As Decimal) As Double
        ' Opens the same way as NuevaFactura: Nuevo creates the header, then the client search is
        ' registered and opened by Btncedruc.
        frm.CmdNuevo.PerformClick()
        EligeCliente(sCliente)
        frm.Btncedruc.PerformClick()
        AlAbrir("Re_Frm_Ingreso_Rubros_Recibos", Sub(f)
                                                     Dim x = CType(f, Re_Frm_Ingreso_Rubros_Recibos)
                                                     ' Among the children of the tree's root, selects the
                                                     ' first node whose text starts with the concept id
                                                     ' and " - ". First throws if the concept is not
                                                     ' listed.
                                                     x.TreeView01.SelectedNode = x.TreeView01.Nodes(0).Nodes.Cast(Of TreeNode).First(Function(n) n.Text.StartsWith(sConcepto & " - "))
                                                     x.CmdAceptar.PerformClick()
                                                 End Sub)
        ' This click opens the tree dialog registered above. Its Aceptar loads the chosen
        ' concept's subrubros as rows of Grid1.
        frm.BtnBuscaItem.PerformClick()
        ' El diálogo (FrmClase) cerrado queda sin liberar; Mono falla al finalizarlo al salir.
        PrilaTor.My.MyProject.Forms.Re_Frm_Ingreso_Rubros_Recibos.Dispose()
        ' Values match grid rows by position. Each value needs a row, so pass no more values than
        ' the concept has subrubros.
        For i = 0 To nValores.Length - 1
            ' Cantidad 1 y el precio, celda por celda como al digitarlas.
            For Each c In {2, 3}
                frm.Grid1.CurrentCell = frm.Grid1.Rows(i).Cells(c)
                frm.Grid1.CurrentCell.Value = If(c = 2, 1D, nValores(i))
                ' Setting a cell's Value in code does not end an edit, so Grid1_CellEndEdit is
                ' invoked by name for each cell, quantity first and then price, as if each had
                ' been typed.
                Llama(frm, "Grid1_CellEndEdit", frm.Grid1, New DataGridViewCellEventArgs(c, i))
            Next
        Next
        ' With values 12.5 and 3 and a quantity of 1 each, the receipt is saved with a total of
        ' 15.5.
        frm.CmdGrabar.PerformClick()
        Return Val(frm.TxtPk.Text)
    End Function

    ''' <summary>Factura aprobada por 07.003.001 con la fecha dada (la placa, si la hay, para el rubro que la pide).</summary>
    Private Shared Function FacturaAprobada(sCliente As String, dFecha As Date, sPlaca As String, ParamArray nRubros() As Integer) As Double
        Dim frm = CType(AbreMenu("07.003.001"), Re_Frm_Facturar)
        ' Registered before NuevaFactura so the plate search is answered when the rubro that asks
        ' for a plate is added. An empty sPlaca registers nothing.
        If sPlaca <> "" Then EligePlaca(sPlaca)
        Dim nId = NuevaFactura(frm, sCliente, nRubros)
        ' The date is changed, through Editar and a second save, only when it differs from today.
        If dFecha <> Now.Date Then
            frm.CmdEditar.PerformClick()
            frm.Dttrcd_fecha.Value = dFecha
            frm.CmdGrabar.PerformClick()
        End If
        ' Approval comes after any date change, because the reports tested below group and close
        ' by date. Estado 3 is the approved state these tests check.
        frm.CmdAprobar.PerformClick()
        frm.Close()
        Assert.Equal(3D, CDec(Valor("select rcd_estado from rerecauda where rcd_id = @p0", CDec(nId))))
        Return nId
    End Function

    ''' <summary>
    ''' Only the user's series 001-001 is listed. Saving 250 in TxtTelefon1 updates telefon2 of
    ''' catalog 134 row 1, row 2 keeps "0", and the grid's third column shows 250 after the save.
    ''' </summary>
    <Fact>
    Public Sub SecuenciasDeFacturasGrabaLaSecuenciaDeLaSerieDelUsuario()
        Entorno.Inicia()
        Dim frm = CType(AbreMenu("07.001.001"), Re_Frm_Secuencias)
        ' Solo la serie del usuario (001-001), no la 001-002 del otro.
        Assert.Equal(1, frm.Grid1.Rows.Count)
        Assert.Equal("001-001", frm.Grid1.Rows(0).Cells(1).Value.ToString.Trim)
        frm.CmdEditar.PerformClick()
        frm.TxtTelefon1.Text = "250"
        frm.CmdGrabar.PerformClick()
        Assert.Equal("250", Valor("select trim(telefon2) from tablas where codemp = '0004' and codtab = 134 and codigo = 1").ToString)
        Assert.Equal("0", Valor("select trim(telefon2) from tablas where codemp = '0004' and codtab = 134 and codigo = 2").ToString)
        Assert.Equal(250D, CDec(frm.Grid1.Rows(0).Cells(2).Value))
        frm.Close()
    End Sub

    ''' <summary>
    ''' The receipt sequence screen edits the same catalog 134 row: TxtTelefon1 goes to vendedor,
    ''' and the two Txtcupocre boxes go to cupocre1 and cupocre2. The typed "1.50" and "0.75" read
    ''' back as 1.5 and 0.75.
    ''' </summary>
    <Fact>
    Public Sub SecuenciasDeRecibosGrabaContadorYPrecios()
        Entorno.Inicia()
        Dim frm = CType(AbreMenu("07.001.002"), Re_Frm_Secuencias_Recibos)
        Assert.Equal(1, frm.Grid1.Rows.Count)
        frm.CmdEditar.PerformClick()
        frm.TxtTelefon1.Text = "40"
        frm.Txtcupocre1.Text = "1.50"
        frm.Txtcupocre2.Text = "0.75"
        frm.CmdGrabar.PerformClick()
        Dim r = Consulta("select vendedor, cupocre1, cupocre2 from tablas where codemp = '0004' and codtab = 134 and codigo = 1").Rows(0)
        Assert.Equal("40", r("vendedor").ToString.Trim)
        Assert.Equal(1.5D, CDec(r("cupocre1")))
        Assert.Equal(0.75D, CDec(r("cupocre2")))
        frm.Close()
    End Sub

    ''' <summary>
    ''' Answering No to the confirmation leaves rerubros unchanged. Two rubros are then created with
    ''' lower-case names and found by their upper-case names, so the screen stores names in upper
    ''' case. Only the first has IVA, and both get the same new account.
    ''' </summary>
    <Fact>
    Public Sub RubrosDeRecaudacionCreaConCuentaYNoCreaSiSeContestaNo()
        Entorno.Inicia()
        Dim sCuenta = NuevaCuenta("INGRESO TASAS " & Unico())
        Dim nAntes = CInt(Valor("select count(*) from rerubros"))
        Dim frm = CType(AbreMenu("07.002.001"), Re_Frm_Ingreso_Rubros)

        ' Contestar No a "Desea crear un nuevo Rubro?" no crea nada.
        Responde(DialogResult.No)
        ' Responde is set before this click, because the click shows the confirmation it answers.
        frm.CmdNuevo.PerformClick()
        Assert.Equal("Desea crear un nuevo Rubro?", MensajesVistos.Last)
        Assert.Equal(nAntes, CInt(Valor("select count(*) from rerubros")))

        Dim sNombres As New List(Of String)
        For i = 1 To 2
            Dim sNombre = "RUBRO PRUEBA " & Unico()
            sNombres.Add(sNombre)
            frm.CmdNuevo.PerformClick()
            frm.TxtRbr_Nombre.Text = sNombre.ToLower
            frm.Txtrbr_valor.Text = "10.50"
            ' Only the first pass ticks the IVA option, so the first saved row has rbr_iva 1 and
            ' the second has 0.
            frm.Rdbrbr_iva.Checked = (i = 1)
            ' The account search is registered before BtnCtaIng1 opens it, and the account box is
            ' checked before saving.
            EligeCuenta(sCuenta)
            frm.BtnCtaIng1.PerformClick()
            Assert.Equal(sCuenta, frm.Txtrbr_cuenta.Text)
            frm.CmdGrabar.PerformClick()
        Next

        ' Ordering by rbr_id returns the rubros in creation order, since each new id is the
        ' maximum plus one.
        Dim t = Consulta("select rbr_nombre, rbr_valor, rbr_iva, rbr_cuenta, rbr_activo from rerubros where rbr_nombre in (@p0, @p1) order by rbr_id", sNombres(0), sNombres(1))
        Assert.Equal(2, t.Rows.Count)
        Assert.Equal(10.5D, CDec(t.Rows(0)("rbr_valor")))
        Assert.Equal(1D, CDec(t.Rows(0)("rbr_iva")))
        Assert.Equal(0D, CDec(t.Rows(1)("rbr_iva")))
        Assert.Equal(sCuenta, t.Rows(1)("rbr_cuenta").ToString.Trim)
        Assert.Equal(1D, CDec(t.Rows(1)("rbr_activo")))
        ' The grid lists every rubro, so it grows by exactly the two created here.
        Assert.Equal(nAntes + 2, frm.Grid1.Rows.Count)
        frm.Close()
    End Sub

    ''' <summary>
    ''' Two level-1 concepts are created from the root and get consecutive three-digit ids. A
    ''' level-2 subrubro with an account is then added under the first concept. Once a level-2 node
    ''' is selected, Nuevo is disabled.
    ''' </summary>
    <Fact>
    Public Sub RubrosDeRecibosCreaConceptosYSubrubrosHastaDosNiveles()
        Entorno.Inicia()
        Dim sCuenta = NuevaCuenta("INGRESOS VARIOS " & Unico())
        Dim frm = CType(AbreMenu("07.002.002"), Re_Frm_Ingreso_Rubros_Recibos)
        Dim raiz = frm.TreeView01.Nodes(0)
        Dim sIds As New List(Of String)
        For i = 1 To 2
            ' Otra fila y luego la raíz, para que la selección cambie.
            frm.TreeView01.SelectedNode = Nothing
            frm.TreeView01.SelectedNode = raiz
            frm.CmdNuevo.PerformClick()
            ' Nuevo proposes the new id before saving. The test keeps it to check the numbering.
            sIds.Add(frm.Txtrrb_id.Text)
            frm.TxtRrb_Nombre.Text = "concepto " & i & " " & Unico()
            frm.CmdGrabar.PerformClick()
        Next
        Assert.Equal(3, sIds(0).Length)
        ' For example "008" and then "009".
        Assert.Equal(Val(sIds(0)) + 1, Val(sIds(1)))

        ' Un subrubro del primer concepto, con su cuenta.
        frm.TreeView01.SelectedNode = raiz.Nodes.Cast(Of TreeNode).First(Function(n) n.Text.StartsWith(sIds(0) & " - "))
        frm.CmdNuevo.PerformClick()
        ' The first child of concept X is proposed as X.001.
        Assert.Equal(sIds(0) & ".001", frm.Txtrrb_id.Text)
        frm.TxtRrb_Nombre.Text = "tasa administrativa"
        EligeCuenta(sCuenta)
        frm.BtnCtaIng1.PerformClick()
        frm.CmdGrabar.PerformClick()

        ' Rows are ordered as text, "008" < "008.001" < "009", so row 1 is the subrubro and row 2
        ' is the second concept.
        Dim t = Consulta("select rrb_id, rrb_idp, rrb_nivel, rrb_nombre, rrb_cuenta from rerubros_recibo where rrb_id in (@p0, @p1, @p2) order by rrb_id", sIds(0), sIds(1), sIds(0) & ".001")
        Assert.Equal(3, t.Rows.Count)
        Assert.Equal(1D, CDec(t.Rows(0)("rrb_nivel")))
        Assert.Equal(2D, CDec(t.Rows(1)("rrb_nivel")))
        Assert.Equal(sIds(0), t.Rows(1)("rrb_idp").ToString.Trim)
        ' Typed as "tasa administrativa" and stored in upper case.
        Assert.Equal("TASA ADMINISTRATIVA", t.Rows(1)("rrb_nombre").ToString.Trim)
        Assert.Equal(sCuenta, t.Rows(1)("rrb_cuenta").ToString.Trim)

        ' Un subrubro (nivel 2) no admite hijos: Nuevo queda deshabilitado.
        frm.TreeView01.SelectedNode = raiz
        ' Selecting the root first makes this assignment a real change of selection. The node is
        ' the first child of the first concept, the level-2 row just saved.
        frm.TreeView01.SelectedNode = frm.TreeView01.Nodes(0).Nodes.Cast(Of TreeNode).First(Function(n) n.Text.StartsWith(sIds(0) & " - ")).Nodes(0)
        Assert.False(frm.CmdNuevo.Enabled)
        frm.Close()
    End Sub

    ''' <summary>
    ''' Seeds one row in each catalog the vehicle form needs: 41 with cost 25, 108, 143, 144 and
    ''' 141. Two vehicles are then entered through the dialog opened by BtnNuevo. The plate locks
    ''' once it is left, Aceptar stays disabled until a marca is chosen, and each save asks for
    ''' confirmation.
    ''' </summary>
    <Fact>
    Public Sub DatosDeVehiculosIngresaDosVehiculosYExigeLosDatosRequeridos()
        Entorno.Inicia()
        Dim u = Unico()
        Dim nCat = NuevoCatalogo(41, "LIVIANO " & u, "25.00")
        Dim sMarca = "MARCA " & u
        Dim nMarca = NuevoCatalogo(108, sMarca)
        Dim nClase = NuevoCatalogo(143, "AUTOMOVIL " & u)
        Dim nTipo = NuevoCatalogo(144, "SEDAN " & u)
        Dim nColor = NuevoCatalogo(141, "ROJO " & u)
        Dim frm = CType(AbreMenu("07.002.004"), Re_Frm_Buscar_Vehiculo)
        ' The plates share "T" plus the unique number and differ in the last letter, so one LIKE
        ' query and one search text find both.
        Dim sPlacas = {"T" & u & "A", "T" & u & "B"}
        ' bAceptarSinMarca starts True and is ANDed on every pass, so it ends False if Aceptar was
        ' disabled without a marca on any pass. bPlacaBloqueada keeps the value seen on the last
        ' pass.
        Dim bAceptarSinMarca As Boolean = True, bPlacaBloqueada As Boolean
        For Each sPlaca In sPlacas
            ' The callback runs inside the dialog opened by the BtnNuevo click at the end of the
            ' same loop pass. Everything here therefore happens before that click returns.
            AlAbrir("Re_Frm_Ingreso_Vehiculos", Sub(f)
                                                    Dim x = CType(f, Re_Frm_Ingreso_Vehiculos)
                                                    x.Txtvhc_placa.Text = sPlaca
                                                    ' Pasa al año, como con Tab: la placa se busca al dejarla.
                                                    x.ActiveControl = x.Txtvhc_anio_fabrica
                                                    bPlacaBloqueada = Not x.Txtvhc_placa.Enabled
                                                    x.Txtvhc_anio_fabrica.Text = "2020"
                                                    ' Combo values are Decimal, so catalog codes go
                                                    ' through CDec to match.
                                                    x.Cmbvhc_categoria.SelectedValue = CDec(nCat)
                                                    x.Cmbvhc_clase.SelectedValue = CDec(nClase)
                                                    x.Cmbvhc_tipo.SelectedValue = CDec(nTipo)
                                                    x.Cmbvhc_color01.SelectedValue = CDec(nColor)
                                                    ' Falta la marca: Aceptar sigue deshabilitado.
                                                    bAceptarSinMarca = bAceptarSinMarca And x.CmdAceptar.Enabled
                                                    ' Nested registration: the catalog search opens on
                                                    ' the Btnvhc_marca click below. LlenaGrid is invoked
                                                    ' by name to fill its grid from the typed marca
                                                    ' before Aceptar.
                                                    AlAbrir("SiFrmBuscarCatalogo", Sub(c)
                                                                                       Ctl(Of TextBox)(c, "TxtBuscaPor").Text = sMarca
                                                                                       Llama(c, "LlenaGrid")
                                                                                       Ctl(Of Button)(c, "CmdAceptar").PerformClick()
                                                                                   End Sub)
                                                    x.Btnvhc_marca.PerformClick()
                                                    x.Txtvhc_observacion.Text = "PARABRISAS TRIZADO"
                                                    x.CmdAceptar.PerformClick()
                                                    x.Close()
                                                End Sub)
            frm.BtnNuevo.PerformClick()
        Next
        Assert.True(bPlacaBloqueada)
        Assert.False(bAceptarSinMarca)
        ' One confirmation per saved vehicle, in order, and no other message in between.
        Assert.Equal("Se guararán los datos, desea continuar?|Se guararán los datos, desea continuar?", String.Join("|", MensajesVistos))
        ' Ordering by the plate puts the "A" plate in row 0.
        Dim t = Consulta("select vhc_placa, vhc_anio_fabrica, vhc_categoria, vhc_marca, vhc_color01, vhc_nro_cambios from revehiculos where vhc_placa like @p0 order by 1", "T" & u & "%")
        Assert.Equal(2, t.Rows.Count)
        Assert.Equal(sPlacas(0), t.Rows(0)("vhc_placa").ToString.Trim)
        Assert.Equal(2020D, CDec(t.Rows(0)("vhc_anio_fabrica")))
        Assert.Equal(CDec(nCat), CDec(t.Rows(0)("vhc_categoria")))
        Assert.Equal(CDec(nMarca), CDec(t.Rows(1)("vhc_marca")))
        Assert.Equal(CDec(nColor), CDec(t.Rows(1)("vhc_color01")))
        ' La observación escrita se guarda con el vehículo.
        Assert.Equal("PARABRISAS TRIZADO", Valor("select trim(vhc_observacion) from revehiculos where vhc_placa = @p0", sPlacas(0)).ToString)
        ' Setting the search text alone refreshes the grid, and both new plates share this prefix.
        frm.TxtBuscaPor.Text = "T" & u
        Assert.Equal(2, frm.Grid1.Rows.Count)
        frm.Close()
    End Sub

    ''' <summary>
    ''' The invoice number follows the series counter and skips numbers already used, and the
    ''' counter is advanced to it. Client, lines and totals are stored, with IVA at 15 % only on the
    ''' rubro that carries IVA.
    ''' </summary>
    <Fact>
    Public Sub FacturarNumeraConLaSerieDelUsuarioYGrabaClienteItemsYTotales()
        Entorno.Inicia()
        Dim u = Unico()
        Dim sCliente = "CLIENTE FACTURA " & u
        Dim sCed = NuevoCliente(sCliente)
        Dim nConIva = NuevoRubro("SERVICIO CON IVA " & u, 10, 1)
        Dim nSinIva = NuevoRubro("TASA SIN IVA " & u, 5, 0)
        ' El número sigue al contador de la serie (telefon2), saltando los ya usados.
        Dim nSiguiente = Val(Valor("select telefon2 from tablas where codemp = '0004' and codtab = 134 and trim(descrip) = '001-001'").ToString) + 1
        ' For example, a counter of 250 gives 251. If 251 already exists in rerecauda for 001-001,
        ' the loop moves on to 252.
        Do While CInt(Valor("select count(*) from rerecauda where rcd_establecimiento = '001' and rcd_puntoemision = '001' and rcd_nro_factura = @p0", CDec(nSiguiente))) > 0
            nSiguiente += 1
        Loop
        Dim frm = CType(AbreMenu("07.003.001"), Re_Frm_Facturar)

        ' Nuevo crea la cabecera; otro Nuevo con esa cabecera aún sin cliente se rechaza.
        frm.CmdNuevo.PerformClick()
        ' Cancelar leaves in place the header Nuevo created, so the next Nuevo finds it pending
        ' and is refused. Editar then resumes that same header.
        frm.CmdCancelar.PerformClick()
        frm.CmdNuevo.PerformClick()
        Assert.Equal("Existen registros pendientes de utilizar, por favor revisar", MensajesVistos.Last)
        frm.CmdEditar.PerformClick()
        EligeCliente(sCliente)
        frm.Btncedruc.PerformClick()
        Assert.Equal(sCed, frm.Txtcedruc.Text)
        For Each n In {nConIva, nSinIva}
            EligeRubro(n)
            frm.BtnBuscaItem.PerformClick()
        Next
        frm.CmdGrabar.PerformClick()

        Dim r = Consulta("select * from rerecauda where rcd_id = @p0", CDec(Val(frm.TxtPk.Text))).Rows(0)
        Assert.Equal(sCed, r("cedruc").ToString.Trim)
        Assert.Equal(nSiguiente, CDbl(r("rcd_nro_factura")))
        Assert.Equal(nSiguiente.ToString, Valor("select trim(telefon2) from tablas where codemp = '0004' and codtab = 134 and trim(descrip) = '001-001'").ToString)
        ' Invoice number 251 would be named F-001001-000000251.
        Assert.Equal("F-001001-" & nSiguiente.ToString.PadLeft(9, "0"c), r("nombre_xml").ToString.Trim)
        ' Estado 2 is what a saved, unapproved invoice holds in these tests.
        Assert.Equal(2D, CDec(r("rcd_estado")))
        Assert.Equal(15D, CDec(r("rcd_porceniva")))
        ' 10 + 5 = 15 before tax. IVA at 15 % applies only to the 10, giving 1.5, so the total is
        ' 15 + 1.5 = 16.5.
        Assert.Equal(15D, CDec(r("rcd_valor_def")))
        Assert.Equal(10D, CDec(r("rcd_valor_coniva")))
        Assert.Equal(5D, CDec(r("rcd_valor_siniva")))
        Assert.Equal(1.5D, CDec(r("rcd_valor_iva")))
        Assert.Equal(16.5D, CDec(r("rcd_valor")))
        Assert.Equal(2, frm.Grid1.Rows.Count)
        frm.Close()
    End Sub

    ''' <summary>
    ''' Covers the rubros that open extra dialogs: plate, appraisal and variable cost. It also
    ''' covers editing a line's quantity and a discount. Exempted clients get their discount applied
    ''' once.
    ''' </summary>
    <Fact>
    Public Sub FacturarPidePlacaAvaluoYCostoYEditaCantidadYDescuento()
        Entorno.Inicia()
        Dim u = Unico()
        Dim sCliente = "CLIENTE ITEMS " & u
        NuevoCliente(sCliente)
        ' The category cost of 25 becomes the unit price of the plate rubro's line.
        Dim sPlaca = NuevoVehiculo(25)
        Dim nConIva = NuevoRubro("SERVICIO POR CANTIDAD " & u, 10, 1)
        Dim nPlaca = NuevoRubro("MATRICULA " & u, 0, 0, nPidePlaca:=1)
        ' An appraisal of 5000 at a rate of 0.002 gives a unit price of 10.
        Dim nAvaluo = NuevoRubro("ALCABALA " & u, 0, 0, nTasa:=0.002D)
        Dim nCosto = NuevoRubro("COSTO VARIABLE " & u, 4, 0, nCambiaVal:=1)
        Dim frm = CType(AbreMenu("07.003.001"), Re_Frm_Facturar)
        frm.CmdNuevo.PerformClick()
        EligeCliente(sCliente)
        frm.Btncedruc.PerformClick()

        EligeRubro(nConIva)
        frm.BtnBuscaItem.PerformClick()
        ' The rubro search and the plate search are both registered before the single BtnBuscaItem
        ' click that adds the line.
        EligeRubro(nPlaca)
        EligePlaca(sPlaca)
        frm.BtnBuscaItem.PerformClick()
        Assert.Equal(sPlaca, frm.TxtPlaca.Text)
        EligeRubro(nAvaluo)
        AlAbrir("Re_Frm_Calculo_Avaluo", Sub(f)
                                             Dim x = CType(f, Re_Frm_Calculo_Avaluo)
                                             x.Txtmonto.Text = "5000"
                                             ' Moving focus to Txttotal plays the Leave of
                                             ' Txtmonto, so the total is computed before Aceptar.
                                             x.ActiveControl = x.Txttotal
                                             x.CmdAceptar.PerformClick()
                                         End Sub)
        frm.BtnBuscaItem.PerformClick()
        ' El costo se pide al agregar el ítem: vacío se rechaza, luego 7.25.
        EligeRubro(nCosto)
        ' An empty cost is refused and no line is added, so the same rubro is chosen again with an
        ' answer of 7.25.
        ContestaInputBox("")
        frm.BtnBuscaItem.PerformClick()
        Assert.Equal("Debe ingresar el costo del Ítem", MensajesVistos.Last)
        EligeRubro(nCosto)
        ContestaInputBox("7.25")
        frm.BtnBuscaItem.PerformClick()

        ' Cantidad 3 en el ítem con IVA (doble clic en su celda CANTIDAD).
        Dim nFila = frm.Grid1.Rows.Cast(Of DataGridViewRow).First(Function(g) CInt(g.DataBoundItem("rbr_id")) = nConIva).Index
        frm.Grid1.CurrentCell = frm.Grid1.Rows(nFila).Cells(2)
        ' Antes 1.5 con coma decimal en la configuración regional: se graba igual.
        ConComaDecimal(Sub()
                           ContestaInputBox("1.5")
                           Llama(frm, "Grid1_CellDoubleClick", frm.Grid1, New DataGridViewCellEventArgs(2, nFila))
                       End Sub)
        ' The quantity 1.5, typed with a dot, is stored as 1.5 even while the regional decimal
        ' separator is a comma.
        Assert.Equal(1.5D, CDec(Valor("select rdd_cantidad from rerecauda_det where rcd_id = @p0 and rbr_id = @p1", CDec(Val(frm.TxtPk.Text)), CDec(nConIva))))
        ' A second double click with "3" replaces the quantity.
        ContestaInputBox("3")
        Llama(frm, "Grid1_CellDoubleClick", frm.Grid1, New DataGridViewCellEventArgs(2, nFila))

        ' Descuento (doble clic en su etiqueta): mayor que el subtotal se rechaza, luego 2.
        Llama(frm, "Label9_DoubleClick", frm.Label9, EventArgs.Empty)
        frm.Txtrcd_Descuento.Text = "500"
        Llama(frm, "Txtrcd_Descuento_Leave", frm.Txtrcd_Descuento, EventArgs.Empty)
        Assert.Equal("El descuento ingresado no es válido", MensajesVistos.Last)
        frm.Txtrcd_Descuento.Text = "2"
        Llama(frm, "Txtrcd_Descuento_Leave", frm.Txtrcd_Descuento, EventArgs.Empty)
        frm.CmdGrabar.PerformClick()

        Dim nId = CDec(Val(frm.TxtPk.Text))
        ' Lines come back in entry order by rdd_secuen.
        Dim d = Consulta("select rbr_id, rdd_cantidad, rdd_valor_uni, rdd_avaluo, rdd_porcen_iva from rerecauda_det where rcd_id = @p0 order by rdd_secuen", nId)
        Assert.Equal({nConIva, nPlaca, nAvaluo, nCosto}, d.Rows.Cast(Of DataRow).Select(Function(x) CInt(x("rbr_id"))).ToArray)
        Assert.Equal(3D, CDec(d.Rows(0)("rdd_cantidad")))
        Assert.Equal(25D, CDec(d.Rows(1)("rdd_valor_uni")))
        Assert.Equal(5000D, CDec(d.Rows(2)("rdd_avaluo")))
        Assert.Equal(10D, CDec(d.Rows(2)("rdd_valor_uni")))
        Assert.Equal(7.25D, CDec(d.Rows(3)("rdd_valor_uni")))
        Dim r = Consulta("select * from rerecauda where rcd_id = @p0", nId).Rows(0)
        Assert.Equal(sPlaca, r("rcd_placa").ToString.Trim)
        ' With IVA: 3 × 10 = 30. Without IVA: 25 + 10 + 7.25 = 42.25. IVA: 15 % of 30 = 4.5.
        ' Total: 30 + 42.25 + 4.5 − 2 = 74.75.
        Assert.Equal(30D, CDec(r("rcd_valor_coniva")))
        Assert.Equal(42.25D, CDec(r("rcd_valor_siniva")))
        Assert.Equal(4.5D, CDec(r("rcd_valor_iva")))
        Assert.Equal(2D, CDec(r("rcd_descuento")))
        Assert.Equal(74.75D, CDec(r("rcd_valor")))

        ' Un cliente exonerado al 10 % en un ítem de 20: el descuento de la línea (2) cuenta una sola vez al grabar.
        Dim sExento = "CLIENTE EXONERADO " & u
        ' Registers the new client as exempted at 10 %.
        Ejecuta("insert into reciuexonera (cedruc, porcen_exonera) values (@p0, 10)", NuevoCliente(sExento))
        Dim nExonera = NuevoRubro("TASA EXONERABLE " & u, 20, 0)
        Ejecuta("update rerubros set exonera_valor = 1 where rbr_id = @p0", CDec(nExonera))
        ' NuevaFactura reuses the open form. A 10 % exemption on the rubro of 20 gives a discount
        ' of 2 and a value of 18.
        Dim rExento = Consulta("select rcd_descuento, rcd_valor from rerecauda where rcd_id = @p0", CDec(NuevaFactura(frm, sExento, nExonera))).Rows(0)
        Assert.Equal(2D, CDec(rExento("rcd_descuento")))
        Assert.Equal(18D, CDec(rExento("rcd_valor")))
        frm.Close()
    End Sub

    ''' <summary>
    ''' Approval is refused on a day whose cash box is closed and accepted today. The approval
    ''' stores the 49-digit access key and writes the XML, one srdetmovv row and the vehicle's last
    ''' payment. The XML can be regenerated, and the invoice prints with report 705.
    ''' </summary>
    <Fact>
    Public Sub FacturarApruebaSoloConCajaAbiertaYGeneraXmlAnexoVehiculoEImpresion()
        Entorno.Inicia()
        Dim u = Unico()
        Dim sCliente = "CLIENTE APROBACION " & u
        Dim sCed = NuevoCliente(sCliente)
        Dim sPlaca = NuevoVehiculo(30)
        Dim nConIva = NuevoRubro("PERMISO " & u, 20, 1)
        Dim nPlaca = NuevoRubro("RODAJE " & u, 0, 0, nPidePlaca:=1)
        ' Caja cerrada el 1 de diciembre (el 2 si la prueba corre el 1).
        Dim dCerrada = New Date(vgAnio, 12, If(Today = New Date(vgAnio, 12, 1), 2, 1))
        ' Estado 3 marks that day closed for user 2. The on conflict clause keeps any row already
        ' there for that day.
        Ejecuta("insert into recuadrecaja (ccj_codemp, cod_usu, ccj_fecha, ccj_estado) values ('0004', 2, @p0, 3) on conflict do nothing", FormatoFecha(dCerrada))
        Dim frm = CType(AbreMenu("07.003.001"), Re_Frm_Facturar)
        ' Registered before NuevaFactura so that adding the plate rubro picks this vehicle.
        EligePlaca(sPlaca)
        Dim nId = NuevaFactura(frm, sCliente, nConIva, nPlaca)

        frm.CmdEditar.PerformClick()
        frm.Dttrcd_fecha.Value = dCerrada
        frm.CmdGrabar.PerformClick()
        frm.CmdAprobar.PerformClick()
        Assert.Equal("Caja Cerrada, no puede Aprobar", MensajesVistos.Last)
        Assert.Equal(2D, CDec(Valor("select rcd_estado from rerecauda where rcd_id = @p0", CDec(nId))))

        frm.CmdEditar.PerformClick()
        ' The closed day must differ from today, since the same invoice is moved back to today to
        ' be approved.
        frm.Dttrcd_fecha.Value = Now.Date
        frm.CmdGrabar.PerformClick()
        frm.CmdAprobar.PerformClick()
        Assert.Equal("Desea Aprobar el Registro?", MensajesVistos.Last)
        Dim r = Consulta("select * from rerecauda where rcd_id = @p0", CDec(nId)).Rows(0)
        Assert.Equal(3D, CDec(r("rcd_estado")))
        Dim sClave = r("claveacceso").ToString.Trim
        Dim sNumero = CDec(r("rcd_nro_factura")).ToString("000000000")
        Assert.Equal(49, sClave.Length)
        ' The first 39 characters are today as ddMMyyyy, "01", the fixed 13-digit identifier, "1",
        ' "001001" and the nine-digit invoice number.
        Assert.Equal(Now.ToString("ddMMyyyy") & "01" & "9900000000001" & "1" & "001001" & sNumero, sClave.Substring(0, 8 + 2 + 13 + 1 + 6 + 9))
        ' The 49th character is the check digit of the first 48, recomputed with this file's
        ' Modulo11.
        Assert.Equal(Modulo11(sClave.Substring(0, 48)).ToString, sClave.Substring(48))
        Dim sXml = IO.Path.Combine("documentos/XML", r("nombre_xml").ToString.Trim & ".xml")
        Dim x = Xml.Linq.XDocument.Load(sXml)
        Assert.Equal(sClave, x.Descendants("claveAcceso").First.Value)
        Assert.Equal(sCed, x.Descendants("identificacionComprador").First.Value)
        ' 20 with IVA plus the plate line at the category cost of 30 gives 50 before tax. 15 % of
        ' 20 adds 3, for 53.
        Assert.Equal("50.00", x.Descendants("totalSinImpuestos").First.Value)
        Assert.Equal("53.00", x.Descendants("importeTotal").First.Value)
        Assert.Equal(2, x.Descendants("detalle").Count)

        ' Approval leaves exactly one srdetmovv row for the invoice, with estado 1, taxed base 20
        ' and IVA 3.
        Dim a = Consulta("select estado, idcliente, claveacceso, baseimpgrabada, valoriva from srdetmovv where nro_recaudacion = @p0", CDec(nId))
        Assert.Equal(1, a.Rows.Count)
        Assert.Equal(1D, CDec(a.Rows(0)("estado")))
        Assert.Equal(sClave, a.Rows(0)("claveacceso").ToString.Trim)
        Assert.Equal(20D, CDec(a.Rows(0)("baseimpgrabada")))
        Assert.Equal(3D, CDec(a.Rows(0)("valoriva")))
        ' The vehicle records the year paid and the invoice as series plus number.
        Dim v = Consulta("select vhc_ult_anio_pago, vhc_ult_factura from revehiculos where vhc_placa = @p0", sPlaca).Rows(0)
        Assert.Equal(CDec(Now.Year), CDec(v("vhc_ult_anio_pago")))
        Assert.Equal("001-001-" & sNumero, v("vhc_ult_factura").ToString.Trim)

        ' Regenerar el XML de la factura aprobada: el archivo vuelve a escribirse con la misma clave.
        IO.File.Delete(sXml)
        ' The file is deleted first, so its presence afterwards proves this button wrote it.
        frm.BtnGenerarXML.PerformClick()
        Assert.StartsWith("Archivo XML generado", MensajesVistos.Last)
        Assert.Contains(sClave, IO.File.ReadAllText(sXml))

        Assert.True(Imprime("705#" & nId, Sub() frm.CmdImprimir.PerformClick()))
        frm.Close()
    End Sub

    ''' <summary>
    ''' While an approved invoice holds a plate, another invoice cannot charge that plate again.
    ''' Annulling needs an observation and moves the invoice, and its srdetmovv row, to estado 6.
    ''' Annulling also clears the vehicle's year paid, so the plate can be charged again on the
    ''' second invoice.
    ''' </summary>
    <Fact>
    Public Sub FacturarAnulaConObservacionYLiberaLaPlaca()
        Entorno.Inicia()
        Dim u = Unico()
        Dim sCliente = "CLIENTE ANULACION " & u
        NuevoCliente(sCliente)
        Dim sPlaca = NuevoVehiculo(12)
        Dim nPlaca = NuevoRubro("PLACA ANUAL " & u, 0, 0, nPidePlaca:=1)
        Dim frm = CType(AbreMenu("07.003.001"), Re_Frm_Facturar)
        EligePlaca(sPlaca)
        Dim nA = NuevaFactura(frm, sCliente, nPlaca)
        frm.CmdAprobar.PerformClick()

        ' Otra factura no puede cobrar la misma placa en el año.
        EligePlaca(sPlaca)
        ' The second header is saved, but its plate line is refused, so the grid is empty.
        Dim nB = NuevaFactura(frm, sCliente, nPlaca)
        Assert.StartsWith("La Placa seleccionada está registrada en ", MensajesVistos.Last)
        Assert.Equal(0, frm.Grid1.Rows.Count)

        EligeFactura(nA, True)
        frm.CmdBuscar.PerformClick()
        Assert.Equal(nA, Val(frm.TxtPk.Text))
        ' Sin observación no se anula.
        ContestaInputBox("")
        ' With an empty observation the annulment is refused and the invoice stays approved.
        frm.CmdDesaprobar.PerformClick()
        Assert.Equal("Debe ingresar una Observacion para la Anulación", MensajesVistos.Last)
        Assert.Equal(3D, CDec(Valor("select rcd_estado from rerecauda where rcd_id = @p0", CDec(nA))))
        ContestaInputBox("cliente equivocado")
        frm.CmdDesaprobar.PerformClick()
        Dim r = Consulta("select rcd_estado, rcd_obser_anula, rcd_fec_anula from rerecauda where rcd_id = @p0", CDec(nA)).Rows(0)
        Assert.Equal(6D, CDec(r("rcd_estado")))
        Assert.Equal("cliente equivocado", r("rcd_obser_anula").ToString.Trim)
        ' The annulment date is stored as the same text as vgFecha.
        Assert.Equal(vgFecha, r("rcd_fec_anula").ToString.Trim)
        Assert.Equal(6D, CDec(Valor("select estado from srdetmovv where nro_recaudacion = @p0", CDec(nA))))
        ' Setting the year paid back to 0 is what lets the plate be charged again below.
        Assert.Equal(0D, CDec(Valor("select vhc_ult_anio_pago from revehiculos where vhc_placa = @p0", sPlaca)))
        Assert.True(frm.Pnlrcb_obser_anula.Visible)

        ' Anulada la primera, la placa vuelve a cobrarse.
        EligeFactura(nB)
        frm.CmdBuscar.PerformClick()
        frm.CmdEditar.PerformClick()
        EligeRubro(nPlaca)
        EligePlaca(sPlaca)
        frm.BtnBuscaItem.PerformClick()
        frm.CmdGrabar.PerformClick()
        ' nB now holds only the plate line, at the vehicle's category cost of 12.
        Assert.Equal(12D, CDec(Valor("select rcd_valor from rerecauda where rcd_id = @p0", CDec(nB))))
        frm.Close()
    End Sub

    ''' <summary>
    ''' On an invoice of 40, a payment line of 45 is refused and one of 15 by cheque is saved. The
    ''' invoice then shows 15 in documents and 25 in cash. The address and work/service dialogs fill
    ''' their text boxes and their columns in rerecauda.
    ''' </summary>
    <Fact>
    Public Sub FacturarRegistraFormasDePagoDireccionYObra()
        Entorno.Inicia()
        Dim u = Unico()
        Dim sCliente = "CLIENTE PAGOS " & u
        NuevoCliente(sCliente)
        Dim nRubro = NuevoRubro("CERTIFICADO " & u, 40, 0)
        Dim nTipo = NuevoCatalogo(113, "CHEQUE " & u)
        Dim sBanco = "BANCO " & u
        Dim nBanco = NuevoCatalogo(80, sBanco)
        ' The canton code starts with 9 and the parroquia code with 8, so the two rows never share
        ' a code. The parroquia's parent is the canton, and the canton's parent is '01'.
        Dim sCanton = "9" & u, sParroquia = "8" & u
        Ejecuta("insert into siprocan (codigo, codigo_p, nombre, nivel) values (@p0, '01', @p1, 2), (@p2, @p0, @p3, 3)", sCanton, "CANTON " & u, sParroquia, "PARROQUIA " & u)
        Dim frm = CType(AbreMenu("07.003.001"), Re_Frm_Facturar)
        Dim nId = NuevaFactura(frm, sCliente, nRubro)

        Dim nLineas As Integer
        ' Opened by the BtnFormaPago click below. The line count is read inside the callback,
        ' before CmdSalir closes the dialog.
        AlAbrir("Re_Frm_FormasDePago", Sub(f)
                                           Dim x = CType(f, Re_Frm_FormasDePago)
                                           x.CmdNuevo.PerformClick()
                                           x.Cmbfpg_tipo.SelectedValue = CDec(nTipo)
                                           AlAbrir("SiFrmBuscarCatalogo", Sub(c)
                                                                              Ctl(Of TextBox)(c, "TxtBuscaPor").Text = sBanco
                                                                              Llama(c, "LlenaGrid")
                                                                              Ctl(Of Button)(c, "CmdAceptar").PerformClick()
                                                                          End Sub)
                                           ' The bank search is registered above and opened by
                                           ' this click.
                                           x.BtnTxtfpg_insti.PerformClick()
                                           x.Txtfpg_cuenta.Text = "3001"
                                           x.Txtfpg_numero.Text = "000123"
                                           ' Más que lo que queda por pagar se rechaza y vuelve al saldo.
                                           x.Txtfpg_valor.Text = "45"
                                           Llama(x, "Txtfpg_valor_Leave", x.Txtfpg_valor, EventArgs.Empty)
                                           x.Txtfpg_valor.Text = "15"
                                           x.CmdGrabar.PerformClick()
                                           ' Editar la línea y cancelar la deja como estaba.
                                           x.Grid1.CurrentCell = x.Grid1.Rows(0).Cells(0)
                                           x.CmdEditar.PerformClick()
                                           x.CmdCancelar.PerformClick()
                                           nLineas = x.Grid1.Rows.Count
                                           x.CmdSalir.PerformClick()
                                       End Sub)
        frm.BtnFormaPago.PerformClick()
        Assert.Contains("El valor es mayor al Valor A Pagar", MensajesVistos)
        Assert.Equal(1, nLineas)
        Dim p = Consulta("select fpg_tipo, fpg_insti, fpg_numero, fpg_valor from reformapago where rcd_id = @p0", CDec(nId))
        Assert.Equal(1, p.Rows.Count)
        Assert.Equal(CDec(nTipo), CDec(p.Rows(0)("fpg_tipo")))
        Assert.Equal(CDec(nBanco), CDec(p.Rows(0)("fpg_insti")))
        Assert.Equal(15D, CDec(p.Rows(0)("fpg_valor")))
        Assert.True(frm.PnlEfecDocum.Visible)
        ' 15 is paid by document, and the remaining 40 − 15 = 25 is cash.
        Assert.Equal("15.00", frm.TxtTotalDocum.Text)
        Assert.Equal("25.00", frm.TxtTotalEfect.Text)

        AlAbrir("Re_Frm_Registro_Direccion", Sub(f)
                                                 Dim x = CType(f, Re_Frm_Registro_Direccion)
                                                 x.CmbCanton.SelectedValue = sCanton
                                                 ' Setting SelectedValue in code does not commit a
                                                 ' selection, so the handler is invoked by name to
                                                 ' load the canton's parroquias before one is picked.
                                                 Llama(x, "CmbCanton_SelectionChangeCommitted", x.CmbCanton, EventArgs.Empty)
                                                 x.CmbParroquia.SelectedValue = sParroquia
                                                 x.Txtdireccion.Text = "AV. SIEMPRE VIVA 742"
                                                 x.Txtsector.Text = "CENTRO"
                                                 x.Txtlote.Text = "L-15"
                                                 x.CmdAceptar.PerformClick()
                                             End Sub)
        frm.BtnRegisDireccion.PerformClick()
        ' Each field is written as a label and its value, with lines joined by CRLF.
        Assert.Equal("CANTON: CANTON " & u & vbCrLf & "PARROQUIA: PARROQUIA " & u & vbCrLf & "DIRECCION: AV. SIEMPRE VIVA 742" & vbCrLf & "SECTOR: CENTRO" & vbCrLf & "LOTE: L-15", frm.TxtDireccionFact.Text)

        AlAbrir("Re_Frm_Registro_Obra_Servicio", Sub(f)
                                                     Dim x = CType(f, Re_Frm_Registro_Obra_Servicio)
                                                     x.Txtdireccion.Text = "ALCANTARILLADO BARRIO NORTE"
                                                     ' Txtsector carries the CP number here, which is
                                                     ' stored as rcd_nro_cp 77 and shown after "CP
                                                     ' Nro.:".
                                                     x.Txtsector.Text = "77"
                                                     x.CmdAceptar.PerformClick()
                                                 End Sub)
        frm.BtnRegisObraServi.PerformClick()
        Assert.Equal("OBRA/SERVICIO: ALCANTARILLADO BARRIO NORTE" & vbCrLf & "CP Nro.: 77", frm.TxtObraServicio.Text)
        Dim r = Consulta("select rcd_canton, rcd_parroquia, rcd_lote, rcd_obra_servicio, rcd_nro_cp from rerecauda where rcd_id = @p0", CDec(nId)).Rows(0)
        Assert.Equal(sCanton, r("rcd_canton").ToString.Trim)
        Assert.Equal(sParroquia, r("rcd_parroquia").ToString.Trim)
        Assert.Equal(77D, CDec(r("rcd_nro_cp")))
        frm.Close()
        ' El diálogo (FrmClase) cerrado queda sin liberar; Mono falla al finalizarlo al salir.
        PrilaTor.My.MyProject.Forms.Re_Frm_FormasDePago.Dispose()
    End Sub

    ''' <summary>
    ''' Two invoices for the same client are both found by the client's name. The delete button is
    ''' visible only when the later, unapproved invoice is loaded, and deleting it removes its
    ''' header and lines but not the first invoice.
    ''' </summary>
    <Fact>
    Public Sub FacturarBuscaEntreDosYEliminaSoloLaUltima()
        Entorno.Inicia()
        Dim u = Unico()
        Dim sCliente = "CLIENTE BUSQUEDA " & u
        NuevoCliente(sCliente)
        Dim nRubro = NuevoRubro("ESPECIE VALORADA " & u, 3, 0)
        Dim frm = CType(AbreMenu("07.003.001"), Re_Frm_Facturar)
        Dim n1 = NuevaFactura(frm, sCliente, nRubro)
        Dim n2 = NuevaFactura(frm, sCliente, nRubro)
        Dim nFilas As Integer
        For Each n In {n1, n2}
            AlAbrir("Re_Frm_Buscar_Factura", Sub(f)
                                                 Dim x = CType(f, Re_Frm_Buscar_Factura)
                                                 x.TxtBuscaPor.Text = sCliente
                                                 nFilas = x.Grid1.Rows.Count
                                                 ' The row is located by its bound rcd_id, since the
                                                 ' grid's order is not assumed.
                                                 x.Grid1.CurrentCell = x.Grid1.Rows.Cast(Of DataGridViewRow).First(Function(g) CDbl(g.DataBoundItem("rcd_id")) = n).Cells(1)
                                                 x.CmdAceptar.PerformClick()
                                             End Sub)
            frm.CmdBuscar.PerformClick()
            Assert.Equal(2, nFilas)
            Assert.Equal(n, Val(frm.TxtPk.Text))
            ' Solo la última factura sin aprobar puede eliminarse.
            Assert.Equal(n = n2, frm.CmdEliminar.Visible)
        Next
        ' n2 is the last invoice loaded by the loop, so the delete acts on n2.
        frm.CmdEliminar.PerformClick()
        Assert.Equal("Desea Eliminar la Factura?", MensajesVistos.Last)
        Assert.Equal(0, CInt(Valor("select count(*) from rerecauda where rcd_id = @p0", CDec(n2))))
        Assert.Equal(0, CInt(Valor("select count(*) from rerecauda_det where rcd_id = @p0", CDec(n2))))
        Assert.Equal(1, CInt(Valor("select count(*) from rerecauda where rcd_id = @p0", CDec(n1))))
        frm.Close()
    End Sub

    ''' <summary>
    ''' Four rubros of 10, 5, 3 and 2 fill separate totals: with IVA, rate zero, not subject to IVA,
    ''' and exempt. Only the 10 carries IVA. The XML lists one tax total per kind with its base and
    ''' value.
    ''' </summary>
    <Fact>
    Public Sub TotalesDeFacturaSeparanIvaTarifaCeroNoObjetoYExentoTambienEnElXml()
        Entorno.Inicia()
        Dim u = Unico()
        Dim sCliente = "CLIENTE TOTALES " & u
        NuevoCliente(sCliente)
        Dim nIva = NuevoRubro("GRAVADO " & u, 10, 1)
        Dim nCero = NuevoRubro("TARIFA CERO " & u, 5, 0)
        Dim nNoObj = NuevoRubro("NO OBJETO " & u, 3, 0, nNoObjIva:=1)
        Dim nExento = NuevoRubro("EXENTO " & u, 2, 0, nExentoIva:=1)
        Dim frm = CType(AbreMenu("07.003.001"), Re_Frm_Facturar)
        Dim nId = NuevaFactura(frm, sCliente, nIva, nCero, nNoObj, nExento)
        Dim r = Consulta("select * from rerecauda where rcd_id = @p0", CDec(nId)).Rows(0)
        ' 10 + 5 + 3 + 2 = 20 before tax. IVA is 15 % of 10 = 1.5, for a total of 21.5.
        Assert.Equal(20D, CDec(r("rcd_valor_def")))
        Assert.Equal(10D, CDec(r("rcd_valor_coniva")))
        Assert.Equal(5D, CDec(r("rcd_valor_siniva")))
        Assert.Equal(3D, CDec(r("rcd_valor_noobjiva")))
        Assert.Equal(2D, CDec(r("rcd_valor_exentoiva")))
        Assert.Equal(1.5D, CDec(r("rcd_valor_iva")))
        Assert.Equal(21.5D, CDec(r("rcd_valor")))

        frm.CmdAprobar.PerformClick()
        Dim x = Xml.Linq.XDocument.Load(IO.Path.Combine("documentos/XML", r("nombre_xml").ToString.Trim & ".xml"))
        ' Tax totals are keyed by codigoPorcentaje. ToDictionary throws if two entries share a
        ' code, so this also checks there is one entry per kind.
        Dim t = x.Descendants("totalImpuesto").ToDictionary(Function(e) e.Element("codigoPorcentaje").Value, Function(e) e.Element("baseImponible").Value & "/" & e.Element("valor").Value)
        Assert.Equal("10.00/1.50", t("4"))
        Assert.Equal("5.00/0.00", t("0"))
        Assert.Equal("3.00/0.00", t("6"))
        Assert.Equal("2.00/0.00", t("7"))
        Assert.Equal("21.50", x.Descendants("importeTotal").First.Value)
        frm.Close()
    End Sub

    ''' <summary>
    ''' Calls the application's own check-digit routine, a non-public Shared method found by
    ''' reflection on the module that generates the invoice XML. It covers the three cases Modulo11
    ''' describes: a result of 11, a result of 10, and the weight cycle restarting.
    ''' </summary>
    <Fact>
    Public Sub DigitoVerificadorDeLaClaveDeAccesoEsModulo11ConOnceEnCeroYDiezEnUno()
        ' GetMethod returns Nothing when the name or binding flags do not match, and the first
        ' Invoke then fails.
        Dim m = GetType(SiFrmMain).Assembly.GetType("PrilaTor.Mdl_Genera_XML_Factura").GetMethod("DigitoVerificadorModulo11", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)
        ' Suma ponderada múltiplo de 11: 11 - 0 = 11, que se escribe 0.
        Assert.Equal(0, m.Invoke(Nothing, {"151220260199000000000011001001000000005000000051"}))
        ' Residuo 1: 11 - 1 = 10, que se escribe 1.
        Assert.Equal(1, m.Invoke(Nothing, {"151220260199000000000011001001000000018000000181"}))
        ' Pesos desde la derecha: el último dígito pesa 2 (1 x 2 = 2, 11 - 2 = 9) y el séptimo desde la derecha vuelve a pesar 2.
        Assert.Equal(9, m.Invoke(Nothing, {New String("0"c, 47) & "1"}))
        ' Here the 1 is seventh from the right, where the weight returns to 2, so the digit is
        ' again 11 − 2 = 9.
        Assert.Equal(9, m.Invoke(Nothing, {New String("0"c, 41) & "1" & New String("0"c, 6)}))
    End Sub

    ''' <summary>
    ''' Receipts are numbered after the counter kept in vendedor of catalog 134 row 1. No concept
    ''' loads without a client. Lines are stored with their totals, and the receipt can print only
    ''' after approval.
    ''' </summary>
    <Fact>
    Public Sub RecibosNumeraCargaElConceptoApruebaEImprime()
        Entorno.Inicia()
        Dim u = Unico()
        Dim sCliente = "CLIENTE RECIBO " & u
        Dim sCed = NuevoCliente(sCliente)
        Dim sConcepto = NuevoConcepto("INSCRIPCION", "CARNET")
        Dim nContador = Val(Valor("select vendedor from tablas where codemp = '0004' and codtab = 134 and codigo = 1").ToString)
        Dim frm = CType(AbreMenu("07.003.002"), Re_Frm_Ingreso_Recibos)

        ' Sin cliente no se cargan conceptos.
        frm.CmdNuevo.PerformClick()
        ' BtnBuscaItem before any client is chosen is refused.
        frm.BtnBuscaItem.PerformClick()
        Assert.Equal("Debe seleccionar un Cliente", MensajesVistos.Last)
        ' The header is cancelled, then resumed with Editar and saved with a client and no lines,
        ' which makes it the first receipt, n1.
        frm.CmdCancelar.PerformClick()
        frm.CmdEditar.PerformClick()
        EligeCliente(sCliente)
        frm.Btncedruc.PerformClick()
        frm.CmdGrabar.PerformClick()
        Dim n1 = Val(frm.TxtPk.Text)
        Dim n2 = NuevoRecibo(frm, sCliente, sConcepto, 12.5D, 3D)

        Dim t = Consulta("select rcb_id, rcb_nro, cedruc, rcb_monto, rcb_estado, rcb_descripcion from rerecibovarios where rcb_id in (@p0, @p1) order by rcb_id", CDec(n1), CDec(n2))
        ' The two receipts take the next two numbers after the counter read above.
        Assert.Equal({nContador + 1, nContador + 2}, t.Rows.Cast(Of DataRow).Select(Function(x) CDbl(x("rcb_nro"))).ToArray)
        Assert.Equal(sCed, t.Rows(1)("cedruc").ToString.Trim)
        Assert.Equal(15.5D, CDec(t.Rows(1)("rcb_monto")))
        ' The description joins the subrubro names with CRLF, in tree order.
        Assert.Equal("INSCRIPCION" & vbCrLf & "CARNET", t.Rows(1)("rcb_descripcion").ToString.Trim)
        Dim d = Consulta("select rrb_id, rbd_cantidad, rbd_valor_uni, rbd_total from rerecibovarios_det where rcb_id = @p0 order by rbd_secuen", CDec(n2))
        ' The first line is the concept's first subrubro: 1 × 12.5 = 12.5.
        Assert.Equal(sConcepto & ".001", d.Rows(0)("rrb_id").ToString.Trim)
        Assert.Equal(12.5D, CDec(d.Rows(0)("rbd_total")))

        Assert.False(frm.CmdImprimir.Enabled)
        frm.CmdAprobar.PerformClick()
        Assert.Equal("Desea Aprobar el Recibo?", MensajesVistos.Last)
        Assert.Equal(3D, CDec(Valor("select rcb_estado from rerecibovarios where rcb_id = @p0", CDec(n2))))
        Assert.True(Imprime("708#" & n2, Sub() frm.CmdImprimir.PerformClick()))
        frm.Close()
    End Sub

    ''' <summary>
    ''' An approved receipt is found through the search and annulled only with an observation, which
    ''' also shows the annulment panel. A receipt still pending in the same session keeps estado 2.
    ''' </summary>
    <Fact>
    Public Sub RecibosBuscaElAprobadoYLoAnulaConObservacion()
        Entorno.Inicia()
        Dim u = Unico()
        Dim sCliente = "CLIENTE ANULA RECIBO " & u
        NuevoCliente(sCliente)
        Dim sConcepto = NuevoConcepto("MULTA")
        Dim frm = CType(AbreMenu("07.003.002"), Re_Frm_Ingreso_Recibos)
        Dim n1 = NuevoRecibo(frm, sCliente, sConcepto, 20D)
        frm.CmdAprobar.PerformClick()
        Dim n2 = NuevoRecibo(frm, sCliente, sConcepto, 8D)

        Dim nFilas As Integer
        AlAbrir("Re_Frm_Buscar_Recibo", Sub(f)
                                            Dim x = CType(f, Re_Frm_Buscar_Recibo)
                                            x.chkVerTodos.Checked = True
                                            x.TxtBuscaPor.Text = sCliente
                                            ' Of the client's two receipts, the search lists one,
                                            ' and the form loads n1, the approved one.
                                            nFilas = x.Grid1.Rows.Count
                                            x.CmdAceptar.PerformClick()
                                        End Sub)
        frm.CmdBuscar.PerformClick()
        Assert.Equal(1, nFilas)
        Assert.Equal(n1, Val(frm.TxtPk.Text))
        ContestaInputBox("")
        frm.CmdDesaprobar.PerformClick()
        Assert.Equal("Debe ingresar una Observacion para la Anulación", MensajesVistos.Last)
        ContestaInputBox("recibo duplicado")
        frm.CmdDesaprobar.PerformClick()
        Dim r = Consulta("select rcb_estado, rcb_obser_anula from rerecibovarios where rcb_id = @p0", CDec(n1)).Rows(0)
        Assert.Equal(6D, CDec(r("rcb_estado")))
        Assert.Equal("recibo duplicado", r("rcb_obser_anula").ToString.Trim)
        Assert.True(frm.Pnlrcb_obser_anula.Visible)
        Assert.Equal(2D, CDec(Valor("select rcb_estado from rerecibovarios where rcb_id = @p0", CDec(n2))))
        frm.Close()
    End Sub

    ''' <summary>
    ''' Report 704 sums what each rubro billed on approved invoices. A search with no match disables
    ''' printing. Filtering by concept leaves one rubro, and the print line carries the dates and
    ''' that rubro's id.
    ''' </summary>
    <Fact>
    Public Sub RecaudacionPorRubroSumaPorUsuarioYRubroFiltraEImprime704()
        Entorno.Inicia()
        Dim u = Unico()
        Dim sCliente = "CLIENTE 704 " & u
        NuevoCliente(sCliente)
        Dim nA = NuevoRubro("R704 " & u & " A", 10, 0)
        Dim nB = NuevoRubro("R704 " & u & " B", 4, 1)
        ' The first invoice has both rubros and the second has only A.
        FacturaAprobada(sCliente, Now.Date, "", nA, nB)
        FacturaAprobada(sCliente, Now.Date, "", nA)
        Dim frm = CType(AbreMenu("07.004.001"), Re_Frm_Recaudacion_Rubro)
        frm.TxtBuscaPor.Text = "R704 " & u
        Assert.Equal(2, frm.Grid1.Rows.Count)
        ' A is billed twice at 10, giving 20. B is billed once at 4 plus 15 %, giving 4.6. The
        ' total is 24.60.
        Assert.Equal(20D, CDec(frm.Grid1.Rows(0).DataBoundItem("rdd_total_pagar")))
        Assert.Equal(4.6D, CDec(frm.Grid1.Rows(1).DataBoundItem("rdd_total_pagar")))
        Assert.Equal("24.60", frm.TxtTotal.Text)
        ' Un rubro que no existe deja el informe vacío y sin imprimir.
        frm.TxtBuscaPor.Text = "R704 NO EXISTE " & u
        Assert.False(frm.CmdAceptar.Enabled)
        frm.TxtBuscaPor.Text = "R704 " & u
        ' The search text is restored and the report rerun before the concept filter is applied.
        frm.BtnEjecutar.PerformClick()
        frm.ChkConcepto.Checked = True
        frm.CmbRubros.SelectedValue = CDec(nB)
        frm.BtnEjecutar.PerformClick()
        Assert.Equal(1, frm.Grid1.Rows.Count)
        ' Parameters are from date, today, 0 and the rubro id, with spaces replaced by "~" inside
        ' Imprime.
        Assert.True(Imprime("704#" & FormatoFecha(frm.DttDesde.Value) & "#" & FormatoFecha(Now) & "#0#" & nB, Sub() frm.CmdAceptar.PerformClick()))
        frm.Close()
    End Sub

    ''' <summary>
    ''' The daily report of collections cannot print while the user's cash box is open. Counting 22
    ''' in cash against 30 collected less 8 by document, then approving the cuadre, closes the box
    ''' with estado 3. After that the report shows no difference and prints 707.
    ''' </summary>
    <Fact>
    Public Sub InformeDeRecaudacionCuadraYCierraLaCajaYSoloEntoncesImprime707()
        Entorno.Inicia()
        Dim u = Unico()
        Dim dFecha = New Date(vgAnio, 11, 30)
        Dim sCliente = "CLIENTE 707 " & u
        NuevoCliente(sCliente)
        Dim nRubro = NuevoRubro("R707 " & u, 10, 0)
        Dim nRubro2 = NuevoRubro("R707 " & u & " B", 20, 0)
        FacturaAprobada(sCliente, dFecha, "", nRubro)
        Dim n2 = FacturaAprobada(sCliente, dFecha, "", nRubro2)
        ' Parte de la segunda se pagó con un documento.
        Ejecuta("insert into reformapago (fpg_codemp, rcd_id, fpg_secu, fpg_tipo, fpg_valor) values ('0004', @p0, 1, 1, 8)", CDec(n2))
        Dim frm = CType(AbreMenu("07.004.002"), Re_Frm_Informe_Recaudacion)
        frm.DttFecha.Value = dFecha
        frm.CmdEjecutar.PerformClick()
        Assert.Equal(2, frm.Grid1.Rows.Count)
        ' Con la caja abierta no se imprime.
        Assert.False(frm.CmdAceptar.Enabled)

        Dim bImpreso As Boolean
        ' Opened by BtnReportarCaja. Inside, the cuadre is edited, the counts are entered, then it
        ' is saved, approved and printed as 706.
        AlAbrir("Re_Frm_Ingreso_Cuadre_Caja", Sub(f)
                                                  Dim x = CType(f, Re_Frm_Ingreso_Cuadre_Caja)
                                                  x.CmdEditar.PerformClick()
                                                  x.TxtValor20b.Text = "1"
                                                  ' The Leave handlers are invoked by name so each
                                                  ' count is totalled. 1 in the 20 field and 2 in the
                                                  ' 100 field make up the 22 asserted below.
                                                  Llama(x, "TxtValor20b_Leave", x.TxtValor20b, EventArgs.Empty)
                                                  x.TxtValor100c.Text = "2"
                                                  Llama(x, "TxtValor100c_Leave", x.TxtValor100c, EventArgs.Empty)
                                                  x.CmdGrabar.PerformClick()
                                                  x.CmdAprobar.PerformClick()
                                                  bImpreso = Imprime("706#2#" & FormatoFecha(dFecha), Sub() x.CmdImprimir.PerformClick())
                                                  x.CmdSalir.PerformClick()
                                              End Sub)
        frm.BtnReportarCaja.PerformClick()
        PrilaTor.My.MyProject.Forms.Re_Frm_Ingreso_Cuadre_Caja.Dispose()
        Assert.Equal("Desea Cerrar la Caja?", MensajesVistos.Last)
        Assert.True(bImpreso)
        Dim c = Consulta("select ccj_estado, ccj_b20, ccj_m100, ccj_total, ccj_tot_tra from recuadrecaja where cod_usu = 2 and ccj_fecha = @p0", FormatoFecha(dFecha)).Rows(0)
        Assert.Equal(3D, CDec(c("ccj_estado")))
        Assert.Equal(1D, CDec(c("ccj_b20")))
        ' Cash 22 = total 30 − documents 8. The reported 30 equals the collected total, so
        ' TxtDiferencia stays hidden.
        Assert.Equal(22D, CDec(c("ccj_total")))
        Assert.Equal(8D, CDec(c("ccj_tot_tra")))
        Assert.Equal("Caja Cerrada ", frm.lblCajaCerrada.Text)
        Assert.Equal("30.00", frm.TxtTotal.Text)
        Assert.Equal("8.00", frm.TxtTotalDocumentos.Text)
        Assert.Equal("22.00", frm.TxtTotalEfectivo.Text)
        Assert.Equal("30.00", frm.TxtTotalReportado.Text)
        Assert.False(frm.TxtDiferencia.Visible)
        Assert.True(Imprime("707#2#" & FormatoFecha(dFecha) & "#3", Sub() frm.CmdAceptar.PerformClick()))
        frm.Close()
    End Sub

    ''' <summary>
    ''' Report 702 lists the client's approved invoice lines and prints with the dates and the
    ''' client's name in lower case. With a row selected, BtnImprimirRIDE prints 705 for that row's
    ''' invoice.
    ''' </summary>
    <Fact>
    Public Sub RecaudacionPorUsuarioListaLasLineasDelClienteEImprime702Y705()
        Entorno.Inicia()
        Dim u = Unico()
        Dim sCliente = "CLIENTE 702 " & u
        NuevoCliente(sCliente)
        Dim nRubro = NuevoRubro("R702 " & u, 6, 0)
        Dim nRubro2 = NuevoRubro("R702 " & u & " B", 9, 0)
        FacturaAprobada(sCliente, Now.Date, "", nRubro, nRubro2)
        FacturaAprobada(sCliente, Now.Date, "", nRubro)
        Dim frm = CType(AbreMenu("07.004.004.001"), Re_Frm_Reporte_Recaudacion_Usuarios)
        frm.TxtBuscaPor.Text = sCliente
        ' Two lines from the first invoice and one from the second: 6 + 9 + 6 = 21.
        Assert.Equal(3, frm.Grid1.Rows.Count)
        Assert.Equal("21.0000", frm.TxtTotal.Text)
        Assert.True(Imprime("702#" & FormatoFecha(frm.DttDesde.Value) & "#" & FormatoFecha(Now) & "#0#3#" & sCliente.ToLower & "#0", Sub() frm.CmdAceptar.PerformClick()))
        ' Selecting a row in the grid makes the RIDE print use that row's rcd_id.
        frm.Grid1.CurrentCell = frm.Grid1.Rows(2).Cells(2)
        Assert.True(Imprime("705#" & frm.Grid1.Rows(2).DataBoundItem("rcd_id").ToString, Sub() frm.BtnImprimirRIDE.PerformClick()))
        frm.Close()
    End Sub

    ''' <summary>
    ''' Report 703 for a day: a day with no collections cannot print. On the day with two invoices
    ''' of 7, one paid by document, it shows one user row with 14 total, 7 cash and 7 documents,
    ''' plus a detail grid of both invoices.
    ''' </summary>
    <Fact>
    Public Sub ArqueoDeCajaTotalizaElDiaPorUsuarioConSuDetalleEImprime703()
        Entorno.Inicia()
        Dim u = Unico()
        Dim dFecha = New Date(vgAnio, 11, 29)
        Dim sCliente = "CLIENTE 703 " & u
        NuevoCliente(sCliente)
        Dim nRubro = NuevoRubro("R703 " & u, 7, 0)
        FacturaAprobada(sCliente, dFecha, "", nRubro)
        Dim n2 = FacturaAprobada(sCliente, dFecha, "", nRubro)
        Ejecuta("insert into reformapago (fpg_codemp, rcd_id, fpg_secu, fpg_tipo, fpg_valor) values ('0004', @p0, 1, 1, 7)", CDec(n2))
        Dim frm = CType(AbreMenu("07.004.004.002"), Re_Frm_Arqueo_Caja)
        ' Un día sin recaudación no se imprime.
        frm.DttFecha.Value = New Date(vgAnio, 11, 10)
        frm.CmdEjecutar.PerformClick()
        Assert.False(frm.CmdAceptar.Enabled)
        frm.DttFecha.Value = dFecha
        frm.CmdEjecutar.PerformClick()
        ' One row per user in Grid1, and the two invoices in Grid2.
        Assert.Equal(1, frm.Grid1.Rows.Count)
        Assert.Equal("14.0000", frm.TxtTotal.Text)
        Assert.Equal("7.0000", frm.TxtTotalEfectivo.Text)
        Assert.Equal("7.0000", frm.TxtTotalDocumentos.Text)
        Assert.Equal(2, frm.Grid2.Rows.Count)
        Assert.Equal("14.0000", frm.TxtTotalRecaudado.Text)
        ' Ticking the detail option sets the last print parameter to 1.
        frm.ChkImprimirDetalle.Checked = True
        Assert.True(Imprime("703#" & FormatoFecha(dFecha) & "#1", Sub() frm.CmdAceptar.PerformClick()))
        frm.Close()
    End Sub

    ''' <summary>
    ''' The plate report lists every vehicle that matches the search, including one never invoiced.
    ''' A vehicle without invoices has an empty detail and cannot print. An invoiced plate shows its
    ''' single invoice at the category cost of 18 and prints it with 705.
    ''' </summary>
    <Fact>
    Public Sub ReportePorPlacaMuestraLasFacturasDeCadaVehiculoEImprime705()
        Entorno.Inicia()
        Dim u = Unico()
        Dim sCliente = "CLIENTE PLACA " & u
        NuevoCliente(sCliente)
        Dim nRubro = NuevoRubro("REVISION " & u, 0, 0, nPidePlaca:=1)
        ' Each vehicle gets its own category at cost 18, and the "C" plate is never invoiced.
        Dim sPlaca1 = NuevoVehiculo(18, "Q" & u & "A"), sPlaca2 = NuevoVehiculo(18, "Q" & u & "B"), sSinFactura = NuevoVehiculo(18, "Q" & u & "C")
        Dim n1 = FacturaAprobada(sCliente, Now.Date, sPlaca1, nRubro)
        FacturaAprobada(sCliente, Now.Date, sPlaca2, nRubro)
        Dim frm = CType(AbreMenu("07.004.004.003"), Re_Frm_Reporte_Por_Placa)
        frm.TxtBuscaPor.Text = "Q" & u
        Assert.Equal(3, frm.Grid1.Rows.Count)
        ' Un vehículo sin facturas no tiene qué imprimir.
        frm.Grid1.CurrentCell = frm.Grid1.Rows.Cast(Of DataGridViewRow).First(Function(g) g.Cells(0).Value.ToString.Trim = sSinFactura).Cells(0)
        Assert.Equal(0, frm.Grid2.Rows.Count)
        Assert.False(frm.CmdImprimir01.Enabled)
        frm.Grid1.CurrentCell = frm.Grid1.Rows.Cast(Of DataGridViewRow).First(Function(g) g.Cells(0).Value.ToString.Trim = sPlaca1).Cells(0)
        Assert.Equal(1, frm.Grid2.Rows.Count)
        Assert.Equal("18.0000", frm.TxtTotal.Text)
        Assert.True(Imprime("705#" & n1, Sub() frm.CmdImprimir01.PerformClick()))
        frm.Close()
    End Sub

    ''' <summary>
    ''' The concept report counts only days whose cash box is closed. Rubro A, billed twice at 5 on
    ''' a closed day, shows 2 invoices and 10. Rubro B, billed on a day still open, shows 0.
    ''' </summary>
    <Fact>
    Public Sub ReportePorConceptoCuentaSoloDiasCerradosEImprime710()
        Entorno.Inicia()
        Dim u = Unico()
        Dim dCerrado = New Date(vgAnio, 11, 27), dAbierto = New Date(vgAnio, 11, 28)
        Dim sCliente = "CLIENTE 710 " & u
        NuevoCliente(sCliente)
        Dim nA = NuevoRubro("R710 " & u & " A", 5, 0)
        Dim nB = NuevoRubro("R710 " & u & " B", 2, 0)
        FacturaAprobada(sCliente, dCerrado, "", nA)
        FacturaAprobada(sCliente, dCerrado, "", nA)
        FacturaAprobada(sCliente, dAbierto, "", nB)
        ' Estado 3 closes the first day and estado 2 leaves the next day open, both for user 2.
        ' Existing rows are kept by the on conflict clause.
        Ejecuta("insert into recuadrecaja (ccj_codemp, cod_usu, ccj_fecha, ccj_estado) values ('0004', 2, @p0, 3), ('0004', 2, @p1, 2) on conflict do nothing", FormatoFecha(dCerrado), FormatoFecha(dAbierto))
        Dim frm = CType(AbreMenu("07.004.004.004"), Re_Frm_Reporte_por_Concepto)
        frm.DttDesde.Value = dCerrado
        frm.DttHasta.Value = dAbierto
        frm.TxtBuscaPor.Text = "R710 " & u
        Assert.Equal(2, frm.Grid1.Rows.Count)
        ' A billed twice at 5 gives nro_fac 2 and valor 10.
        Assert.Equal(2D, CDec(frm.Grid1.Rows(0).Cells("nro_fac").Value))
        Assert.Equal(10D, CDec(frm.Grid1.Rows(0).Cells("valor").Value))
        ' El rubro cobrado en un día sin cerrar queda en cero.
        Assert.Equal(0D, CDec(frm.Grid1.Rows(1).Cells("valor").Value))
        Assert.Equal("2", frm.TxtTotalNoSuma.Text)
        Assert.Equal("10.0000", frm.TxtTotalEfectivo.Text)
        Assert.True(Imprime("710#" & FormatoFecha(dCerrado) & "#" & FormatoFecha(dAbierto) & "#R710 " & u & "#0", Sub() frm.CmdImprimir01.PerformClick()))
        frm.Close()
    End Sub

    ''' <summary>
    ''' The collection report for a period lists approved invoices with the client's identifier and
    ''' name. An empty period cannot print. Two invoices of 3 with 15 % IVA total 6.90.
    ''' </summary>
    <Fact>
    Public Sub ReporteDeRecaudacionListaLasFacturasAprobadasDelPeriodoEImprime701()
        Entorno.Inicia()
        Dim u = Unico()
        Dim dFecha = New Date(vgAnio, 11, 26)
        Dim sCliente = "CLIENTE 701 " & u
        Dim sCed = NuevoCliente(sCliente)
        Dim nRubro = NuevoRubro("R701 " & u, 3, 1)
        FacturaAprobada(sCliente, dFecha, "", nRubro)
        FacturaAprobada(sCliente, dFecha, "", nRubro)
        Dim frm = CType(AbreMenu("07.004.003"), Re_Frm_Reporte_Recaudacion)
        ' Un período sin facturas no se imprime.
        frm.DttDesde.Value = dFecha.AddDays(-3)
        frm.DttHasta.Value = dFecha.AddDays(-2)
        frm.BtnEjecutar.PerformClick()
        Assert.False(frm.CmdAceptar.Enabled)
        frm.DttHasta.Value = dFecha
        frm.BtnEjecutar.PerformClick()
        Assert.Equal(2, frm.Grid1.Rows.Count)
        Assert.Equal(sCed, frm.Grid1.Rows(0).DataBoundItem("cedruc").ToString.Trim)
        Assert.Equal(sCliente, frm.Grid1.Rows(0).DataBoundItem("cliente").ToString.Trim)
        ' 3 + 0.45 IVA = 3.45 per invoice, and two invoices give 6.90.
        Assert.Equal("6.90", frm.TxtTotal.Text)
        ' The print keeps the from date of the empty range and the to date of the invoices.
        Assert.True(Imprime("701#" & FormatoFecha(dFecha.AddDays(-3)) & "#" & FormatoFecha(dFecha), Sub() frm.CmdAceptar.PerformClick()))
        frm.Close()
    End Sub

    ''' <summary>
    ''' An adjustment table with three detail rows, two for project P1 and one for P2, is found
    ''' through the search dialog. A comprobante is generated for P1 into an existing AJ header. An
    ''' empty number is refused, and reusing that number for P2 is refused too. The entries balance
    ''' 225.70 between the caja and ingreso accounts.
    ''' </summary>
    <Fact>
    Public Sub AjustesBuscaLaMigracionYGeneraElComprobanteDeCadaProyecto()
        Entorno.Inicia()
        Dim u = Unico()
        Dim sCaja = NuevaCuenta("CAJA RECAUDADORA " & u), sIngreso = NuevaCuenta("INGRESOS DEVENGADOS " & u)
        Dim nCodigo = CDec(u)
        Ejecuta("insert into re_tabla_ajuste_cab (codigo, fecha_ing, anio, mes, estado, descrip) values (@p0, @p1, @p2, 11, 2, 'AJUSTES NOVIEMBRE')", nCodigo, vgAnio & "-11-30", CDec(vgAnio))
        ' Each row adds 100.50 + 2.25 + 10.10 + 0 = 112.85. All recaudado accounts point to the
        ' caja account and all devengado accounts to the ingreso account.
        For Each sProy In {"P1", "P1", "P2"}
            Ejecuta("insert into re_tabla_ajuste_det (codigo, codigo_proy, proyecto, valor_capital, seguro_desgravamen, interes_ganado, mora, " &
                    "cta_recaudado_capital, cta_recaudado_desgravamen, cta_recaudado_interes, cta_recaudado_mora, cta_devengado_capital, cta_devengado_desgravamen, cta_devengado_interes, cta_devengado_mora, " &
                    "partida_capital, partida_desgravamen, partida_interes, partida_mora) values (@p0, @p1, @p2, 100.50, 2.25, 10.10, 0, @p3, @p3, @p3, @p3, @p4, @p4, @p4, @p4, '1.7.01', '1.7.02', '1.7.03', '1.7.04')",
                    nCodigo, sProy, "PROYECTO " & sProy, sCaja, sIngreso)
        Next
        Dim nAj = CDec(Unico())
        ' The AJ header with acu_tip nAj is created first, so the generated comprobante has a
        ' header to use.
        Ejecuta("insert into cocabmov (codemp, anio, sig_tip, acu_tip, estado, cedruc, fec_asi) values ('0004', @p0, 'AJ', @p1, 2, '9999999999999', @p2)", CDec(vgAnio), nAj, vgAnio & "-11-30")
        Dim frm = CType(AbreMenu("07.005.001"), Re_Frm_Migrar_Tabla_Ajuste)
        AlAbrir("Re_Frm_Migrar_Tabla_Ajuste_Buscar", Sub(f)
                                                         Dim x = CType(f, Re_Frm_Migrar_Tabla_Ajuste_Buscar)
                                                         ' The row is located by its bound codigo among every
                                                         ' adjustment header listed.
                                                         x.Grid1.CurrentCell = x.Grid1.Rows.Cast(Of DataGridViewRow).First(Function(g) CDec(g.DataBoundItem("codigo")) = nCodigo).Cells(0)
                                                         x.CmdAceptar.PerformClick()
                                                     End Sub)
        frm.CmdBuscar.PerformClick()
        Assert.Equal(nCodigo.ToString, frm.TxtCodigo.Text)

        Dim sDebe As String = "", nProyectos As Integer
        ' Opened by BtnContabilizar. The grid has one row per project, so P1's two rows count
        ' once. P1's debit is 2 × 112.85 = 225.70.
        AlAbrir("Re_Frm_Genera_Cpbte_Ajuste", Sub(f)
                                                  Dim x = CType(f, Re_Frm_Genera_Cpbte_Ajuste)
                                                  nProyectos = x.Grid1.Rows.Count
                                                  For Each sProy In {"P1", "P2"}
                                                      x.Grid1.CurrentCell = x.Grid1.Rows.Cast(Of DataGridViewRow).First(Function(g) g.DataBoundItem("codigo_proy").ToString.Trim = sProy).Cells(0)
                                                      If sProy = "P1" Then
                                                          sDebe = x.TxtTotalDebe.Text
                                                          ' Sin número de ajuste no se genera.
                                                          x.TxtRemplazarCpbte.Text = "0"
                                                          x.CmdAceptar.PerformClick()
                                                      End If
                                                      ' El segundo proyecto no puede usar el mismo comprobante.
                                                      x.TxtRemplazarCpbte.Text = nAj.ToString
                                                      ' On the P2 pass this reuses nAj and is refused as
                                                      ' already used by a project.
                                                      x.CmdAceptar.PerformClick()
                                                  Next
                                                  x.CmdSalir.PerformClick()
                                              End Sub)
        frm.BtnContabilizar.PerformClick()
        Assert.Equal(2, nProyectos)
        Assert.Equal("225.70", sDebe)
        ' The messages in order: the refusal of "0", then the confirmation for AJ plus nAj.
        Assert.Equal({"Debe digitar el Número de Ajuste", "Se Creó/Actualizó el comprobante Nro. AJ-" & nAj}, MensajesVistos.Take(2).ToArray)
        Assert.StartsWith("El comprobante ya está utilizado en el Proyecto", MensajesVistos(2))
        ' Grouped by account, the caja account carries the whole 225.7 debit and the ingreso
        ' account the matching credit, all from P1.
        Dim d = Consulta("select cuenta, sum(val_deb) as deb, sum(val_cre) as cre, count(*) as n from codetmov where sig_tip = 'AJ' and acu_tip = @p0 group by cuenta order by 2 desc", nAj)
        Assert.Equal(2, d.Rows.Count)
        Assert.Equal(sCaja, d.Rows(0)("cuenta").ToString.Trim)
        Assert.Equal(225.7D, CDec(d.Rows(0)("deb")))
        Assert.Equal(225.7D, CDec(d.Rows(1)("cre")))
        Assert.Equal(3L, CLng(d.Rows(0)("n")))
        ' Las líneas llevan el mes de la fecha del sistema como período.
        Assert.Equal({CDec(Month(vgFecha))}, Consulta("select distinct periodo from codetmov where sig_tip = 'AJ' and acu_tip = @p0", nAj).Rows.Cast(Of DataRow).Select(Function(r) CDec(r(0))))
        Dim t = Consulta("select codigo_proy, sig_tip, acu_tip from re_tabla_ajuste_det where codigo = @p0 order by 1", nCodigo)
        ' P1's two rows are marked with AJ and nAj. P2 was never generated and reads back as "0".
        Assert.Equal({"AJ" & nAj, "AJ" & nAj, "0"}, t.Rows.Cast(Of DataRow).Select(Function(r) r("sig_tip").ToString.Trim & r("acu_tip").ToString).ToArray)
        frm.Close()
    End Sub

End Class
