''' <summary>
''' Drives the guarantee module's forms end to end against the live database: the type, class and
''' issuer catalogs, entering a guarantee from a work contract or a contractor, its accounting
''' voucher, search, reports with notes and returned letters, renewal, return with an attached
''' letter, and e-mail notifications. Each test calls Entorno.Inicia and builds a suffix from the
''' clock ticks so that its rows don't collide with earlier runs. Data is seeded directly with
''' Catalogo, GarantiaGrabada and the ObrasTests helpers; the forms opened by AbreMenu are then
''' driven with PerformClick. Modal dialogs are answered by actions registered beforehand with
''' AlAbrir or AlBuscar, message boxes get Yes unless Responde queued another answer, and assertions
''' read MensajesVistos and query the tables.
''' </summary>
Public Class GarantiasTests

    ''' <summary>Una fila de catálogo; 123 lleva las cuentas que lee GeneraCpbte (ninguna forma las escribe), 80 su código propio en cedruc ("9" y el de la fila).</summary>
    Private Shared Function Catalogo(nCodTab As Integer, sDescrip As String, Optional sCtaDb As String = "", Optional sCtaCr As String = "") As Decimal
        ' The new code is one past the highest code for this table in company 0004, or 1 when the
        ' table is empty. The assembly disables test parallelization, so no other test inserts
        ' between this read and the insert.
        Dim n As Decimal = Valor("select coalesce(max(codigo), 0) + 1 from tablas where codemp = '0004' and codtab = @p0", CDec(nCodTab))
        ' For issuer rows (table 80), cedruc gets "9" followed by the code, so code 15 stores
        ' "915"; other tables store an empty cedruc. The table code is passed as Decimal to match
        ' the numeric column.
        Ejecuta("insert into tablas (codemp, codtab, codigo, ucodemp, descrip, cuentadb, cuentacr, cedruc) values ('0004', @p0, @p1, '0004', @p2, @p3, @p4, @p5)", CDec(nCodTab), n, sDescrip, sCtaDb, sCtaCr, If(nCodTab = 80, "9" & n, ""))
        Return n
    End Function

    ''' <summary>Una garantía vigente (vence en un año: sin advertencias de vencimiento) de un emisor propio, grabada directamente (datos previos de la prueba).</summary>
    Private Shared Function GarantiaGrabada(sCedRuc As String, sNumero As String, nValor As Double) As Decimal
        ' The id is one past the highest grn_id over the whole table, with no company filter.
        Dim nId As Decimal = Valor("select coalesce(max(grn_id), 0) + 1 from grgaran")
        ' The parameters are positional: @p6 (the issuer) is bound to the last column even though
        ' it is the seventh value. The advance is a tenth of the value, so 2000 gives 200. Each
        ' guarantee gets its own new issuer row, "EMISOR " plus its number, and grn_emisor holds
        ' "9" plus that row's code, the same value Catalogo wrote into cedruc.
        Ejecuta("insert into grgaran (grn_codemp, grn_id, grn_numero, cedruc, grn_detalle, grn_valor, grn_anticipo, grn_fecha_emi, grn_fecha_ven, grn_provincia, grn_emisor) values ('0004', @p0, @p1, @p2, @p3, @p4, @p5, @p7, @p8, '01', @p6)",
                nId, sNumero, sCedRuc, "GARANTIA " & sNumero, CDec(nValor), CDec(nValor / 10), CDec("9" & Catalogo(80, "EMISOR " & sNumero)), FormatoFecha(Today), FormatoFecha(Today.AddYears(1)))
        Return nId
    End Function

    ''' <summary>Selecciona en la grilla la fila de la garantía, como un clic en ella.</summary>
    Private Shared Sub Selecciona(Grid1 As DataGridView, nGrnId As Decimal)
        ' DataBoundItem is indexed by column name; First throws if the grid doesn't list that id,
        ' which fails the test.
        Dim fila = Grid1.Rows.Cast(Of DataGridViewRow).First(Function(x) CDec(x.DataBoundItem("grn_id")) = nGrnId)
        ' A DataGridView rejects a hidden cell as CurrentCell, so the first visible cell of the
        ' row is used.
        Grid1.CurrentCell = fila.Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
    End Sub

    ''' <summary>
    ''' For each of the three catalog menus, saves two entries, checks that a repeated name is
    ''' rejected when the description is left, and checks what was stored.
    ''' </summary>
    <Fact>
    Public Sub CatalogosDeTiposClasesYEmisores()
        Entorno.Inicia()
        ' With an 18-digit tick count, u keeps the last 8 digits (e.g. "12345678"), and
        ' u.Substring(4) keeps the last 4 ("5678").
        Dim u = Now.Ticks.ToString.Substring(10)
        ' CodTab is Decimal so that it compares and binds like the numeric codtab column.
        For Each m In {New With {.Codigo = "09.002.001", .CodTab = 123D}, New With {.Codigo = "09.002.002", .CodTab = 124D}, New With {.Codigo = "09.002.003", .CodTab = 80D}}
            Dim frm = CType(AbreMenu(m.Codigo), SiFrmTablasGeneralesDetalle)
            For i = 1 To 2
                frm.CmdNuevo.PerformClick()
                frm.TxtDescrip.Text = "Catalogo " & m.CodTab & " " & i & " " & u
                ' Dato 1 del emisor (80) es su código; en 123 y 124 está bloqueado.
                If m.CodTab = 80 Then frm.TxtTelefon1.Text = i & u.Substring(4)
                ' For the issuer, entry 1 saves code "1"+last four digits and entry 2 saves
                ' "2"+last four digits.
                frm.CmdGrabar.PerformClick()
            Next
            ' El mismo nombre otra vez se rechaza al dejar la descripción.
            frm.CmdNuevo.PerformClick()
            ' Descriptions are stored in uppercase (the query below matches uppercase), so this
            ' text equals entry 1.
            frm.TxtDescrip.Text = "CATALOGO " & m.CodTab & " 1 " & u
            ' The private LostFocus handler is called directly, with the sender and arguments the
            ' event would pass.
            Llama(frm, "TxtDescrip_LostFocus", frm.TxtDescrip, EventArgs.Empty)
            ' The timer copied the message box text into MensajesVistos before answering it.
            Assert.Equal("El nombre ingresado ya existe, verifique", MensajesVistos.Last)
            Assert.False(frm.CmdGrabar.Enabled)
            ' Cancel leaves the rejected entry unsaved; the count below expects only the two saved
            ' rows.
            frm.CmdCancelar.PerformClick()

            ' The % matches both entries of this run, and ordering by codigo puts entry 2 in row
            ' 1.
            Dim t = Consulta("select cedruc from tablas where codemp = '0004' and codtab = @p0 and trim(descrip) like @p1 order by codigo", m.CodTab, "CATALOGO " & m.CodTab & " % " & u)
            Assert.Equal(2, t.Rows.Count)
            ' El emisor guarda su código en cedruc.
            Assert.Equal(If(m.CodTab = 80, "2" & u.Substring(4), ""), t.Rows(1)("cedruc").ToString.Trim)
            ' The form is closed before the next menu option opens a fresh one.
            frm.Close()
        Next
    End Sub

    ''' <summary>
    ''' A guarantee started from a work contract, its voucher with every failure path, a second
    ''' guarantee without a work contract, the report listing, and search plus printing.
    ''' </summary>
    <Fact>
    Public Sub IngresoDeGarantiasConObraComprobanteBusquedaEImpresion()
        Entorno.Inicia()
        ' Substring(8) keeps about ten digits, so the numbers built below are unique per run.
        Dim u = Now.Ticks.ToString.Substring(8)
        Dim sNombre = "CONTRATISTA GARANTIA " & u
        Dim sCed = ObrasTests.Contratista(sNombre)
        Dim nObr = ObrasTests.ObraGrabada("GO-" & u, sCed, 80000)
        ' A 10% advance on the 80000 contract gives the 8000 advance checked after saving.
        Ejecuta("update obobras set obr_porcen_anti = 10 where obr_id = @p0", CDec(nObr))
        ' The type row carries the debit and credit account prefixes; the voucher accounts are
        ' these prefixes plus the contractor's cedruc.
        Dim nTipo = Catalogo(123, "TIPO " & u, "1.1.2.01", "2.1.2.01")
        Dim nClase = Catalogo(124, "CLASE " & u)
        Dim nEmisor = Catalogo(80, "EMISOR " & u)
        Dim frm = CType(AbreMenu("09.003.001"), Gr_Frm_Ingreso_Garantias)

        ' Nueva, desde el contrato de una obra sin garantía.
        AlBuscar("Ob_Frm_Ingreso_Obras_Buscar", sNombre)
        ' New opens the works search; the action registered just before types the contractor's
        ' name and accepts, so the guarantee takes that contract.
        frm.CmdNuevo.PerformClick()
        ' The id is assigned when New is clicked and is already written into the contract's
        ' grn_id.
        Dim nGrn1 = CDec(Val(frm.TxtGrnId.Text))
        Assert.True(nGrn1 > 0)
        Assert.Equal(nGrn1, CDec(Valor("select grn_id from obobras where obr_id = @p0", CDec(nObr))))
        frm.TxtGrnNumero.Text = "G1-" & u
        frm.CmbTipo.SelectedValue = nTipo
        frm.CmbClase.SelectedValue = nClase
        frm.CmbProvincia.SelectedValue = "01"
        ' Emission in February of the working year makes period 2 the one closed further down.
        frm.DttFechaEmision.Value = New Date(vgAnio, 2, 1)
        frm.DttFechaVencimiento.Value = Today.AddYears(1)
        frm.CmdGrabar.PerformClick()
        Dim r = Consulta("select * from grgaran where grn_id = @p0", nGrn1).Rows(0)
        Assert.Equal("G1-" & u, r("grn_numero").ToString.Trim)
        ' Value and advance come from the contract: 80000 and 10% of it.
        Assert.Equal(80000D, CDec(r("grn_valor")))
        Assert.Equal(8000D, CDec(r("grn_anticipo")))
        Assert.Equal(nTipo, CDec(r("grn_tipo")))
        Assert.Equal(CDec(nObr), CDec(r("obr_id")))
        Assert.Equal(FormatoFecha(Today.AddYears(1)), r("grn_fecha_ven").ToString.Trim)

        ' Sin la cuenta del contratista no hay comprobante; con ella, el asiento del anticipo.
        frm.BtnGeneraCpbte.PerformClick()
        ' With no accounts for the contractor the voucher is refused.
        Assert.Equal("No existe la Cuenta Contable del Proveedor", MensajesVistos.Last)
        ' Tampoco con la del débito sola: nada se escribe.
        Ejecuta("insert into coplacta (codemp, anio, cuenta, nom_cue) values ('0004', @p0, @p1, @p2)", CDec(vgAnio), "1.1.2.01." & sCed, sNombre)
        frm.BtnGeneraCpbte.PerformClick()
        Assert.Equal("No existe la Cuenta Contable del Proveedor", MensajesVistos.Last)
        ' grn_acutip staying 0 shows that no voucher number was assigned.
        Assert.Equal(0D, CDec(Valor("select grn_acutip from grgaran where grn_id = @p0", nGrn1)))
        Ejecuta("insert into coplacta (codemp, anio, cuenta, nom_cue) values ('0004', @p0, @p1, @p2)", CDec(vgAnio), "2.1.2.01." & sCed, sNombre)
        ' Ni con el periodo de la emisión (febrero) cerrado.
        Ejecuta("update copercon set estado = 2 where codemp = '0004' and anio = @p0 and id_per = 2", CDec(vgAnio))
        frm.BtnGeneraCpbte.PerformClick()
        Ejecuta("update copercon set estado = 1 where codemp = '0004' and anio = @p0 and id_per = 2", CDec(vgAnio))
        Assert.Equal("Periodo contable Cerrado, verifique por favor", MensajesVistos.Last)
        ' With both accounts and an open period the voucher is generated.
        frm.BtnGeneraCpbte.PerformClick()
        r = Consulta("select grn_sigtip, grn_acutip from grgaran where grn_id = @p0", nGrn1).Rows(0)
        ' The number in the message is the one stored back in grn_acutip.
        Assert.Equal("Se generó el comprobante Nro. CD-" & CDec(r("grn_acutip")), MensajesVistos.Last)
        ' Ordering by sec_det gives the debit line first, then the credit line, each for the 8000
        ' advance.
        Dim t = Consulta("select cuenta, val_deb, val_cre from codetmov where codemp = '0004' and anio = @p0 and sig_tip = 'CD' and acu_tip = @p1 order by sec_det", CDec(vgAnio), r("grn_acutip"))
        Assert.Equal(2, t.Rows.Count)
        Assert.Equal("1.1.2.01." & sCed, t.Rows(0)("cuenta").ToString.Trim)
        Assert.Equal(8000D, CDec(t.Rows(0)("val_deb")))
        Assert.Equal("2.1.2.01." & sCed, t.Rows(1)("cuenta").ToString.Trim)
        Assert.Equal(8000D, CDec(t.Rows(1)("val_cre")))
        Assert.Equal(8000D, CDec(Valor("select tot_deb from cocabmov where codemp = '0004' and anio = @p0 and sig_tip = 'CD' and acu_tip = @p1", CDec(vgAnio), r("grn_acutip"))))
        ' Una garantía de un tipo sin fila en el catálogo 123 no tiene cuenta débito: se dice.
        GeneraCpbte(GarantiaGrabada(sCed, "G0-" & u, 100))
        ' GarantiaGrabada sets no grn_tipo, so there is no type row to read a debit account from.
        Assert.StartsWith("No está definida la cuenta contable débito", MensajesVistos.Last)
        ' Un id sin garantía deja la forma vacía.
        Llama(frm, "ConsultarDatos", 0R)
        ' Loading id 0 clears the form, leaving the key box at "0".
        Assert.Equal("0", frm.TxtPk.Text)

        ' Otra, sin obra.
        Responde(DialogResult.No)
        AlBuscar("SiFrmCiuBuscar", sNombre)
        frm.CmdNuevo.PerformClick()
        frm.TxtGrnNumero.Text = "G2-" & u
        frm.BtnBuscarCiu.PerformClick()
        AlBuscar("SiFrmBuscarCatalogo", "EMISOR " & u)
        frm.BtnNomEmisor.PerformClick()
        Assert.Equal("EMISOR " & u, frm.TxtNomEmisor.Text)
        ' An expected advance of 1000.1 is 20% of 5000.50, so index 4 has to be the 20% option.
        frm.TxtGrdValor.Text = "5000.50"
        frm.CmbPorcentajes.SelectedIndex = 4
        frm.CmbTipo.SelectedValue = nTipo
        frm.CmbClase.SelectedValue = nClase
        frm.CmbProvincia.SelectedValue = "01"
        frm.DttFechaVencimiento.Value = Today.AddYears(1)
        ' Con coma decimal en la configuración regional los centavos se graban igual.
        ConComaDecimal(Sub() frm.CmdGrabar.PerformClick())
        ' The guarantee is read by its number because its id was not captured.
        r = Consulta("select * from grgaran where grn_numero = @p0", "G2-" & u).Rows(0)
        Assert.Equal(sCed, r("cedruc").ToString.Trim)
        Assert.Equal(5000.5D, CDec(r("grn_valor")))
        Assert.Equal(1000.1D, CDec(r("grn_anticipo")))
        ' Without a work contract, obr_id is stored as 0.
        Assert.Equal(0D, CDec(r("obr_id")))
        ' Se guarda el código propio del emisor (cedruc), con el que lo unen la forma y las listas.
        Assert.Equal(CDec("9" & nEmisor), CDec(r("grn_emisor")))
        ' Editar y grabar otra vez la recién grabada la actualiza: no se crea otra.
        frm.CmdEditar.PerformClick()
        ' Edit keeps the id just saved, so saving again must update that row.
        frm.TxtGrnDetalle.Text = "EDITADA " & u
        frm.CmdGrabar.PerformClick()
        ' Exactly one row with this number and the new detail proves that no duplicate was
        ' inserted.
        Assert.Equal({"EDITADA " & u}, Consulta("select grn_detalle from grgaran where grn_numero = @p0", "G2-" & u).Rows.Cast(Of DataRow).Select(Function(x) x(0).ToString.Trim))
        ' Reportes de garantías la lista por su fecha de ingreso, hoy, como a la de la obra.
        Dim c = CType(AbreMenu("09.004.001"), Gr_Frm_Consulta_Garantias)
        ' The fourth date option filters by entry date, and both guarantees were entered today.
        c.ChkPorFechas.Checked = True
        c.RbtPorfechas4.Checked = True
        c.DttDesde.Value = Today
        c.DttHasta.Value = Today
        ' Setting the search text refreshes the grid; the two numbers are sorted so the row order
        ' does not matter.
        c.TxtBuscaPor.Text = sNombre
        Assert.Equal({"G1-" & u, "G2-" & u}, c.Grid1.Rows.Cast(Of DataGridViewRow).Select(Function(x) x.DataBoundItem("grn_numero").ToString.Trim).OrderBy(Function(x) x))
        c.Close()

        ' Buscar la primera (la segunda también está en la lista) e imprimirla.
        Dim bListada As Boolean
        ' The search action runs before the grid below is read; it records whether the second
        ' guarantee is listed and then picks the first.
        AlAbrir("Gr_Frm_Ingreso_Garantias_Buscar", Sub(f)
                                                       Dim b = CType(f, Gr_Frm_Ingreso_Garantias_Buscar)
                                                       b.TxtBuscaPor.Text = sNombre
                                                       ' The new-row placeholder has no bound item, so it
                                                       ' is skipped.
                                                       bListada = b.Grid1.Rows.Cast(Of DataGridViewRow).Any(Function(x) x.DataBoundItem IsNot Nothing AndAlso CDec(x.DataBoundItem("grn_id")) = CDec(r("grn_id")))
                                                       Selecciona(b.Grid1, nGrn1)
                                                       b.CmdAceptar.PerformClick()
                                                   End Sub)
        frm.CmdBuscar.PerformClick()
        Assert.True(bListada)
        Assert.Equal("G1-" & u, frm.TxtGrnNumero.Text.Trim)
        ' The first guarantee already has a voucher, so the button is disabled after loading it.
        Assert.False(frm.BtnGeneraCpbte.Enabled)
        ' Imprime clicks Print and returns the line that reportes.exe appends to its log; the line
        ' must end with this guarantee's id.
        Assert.EndsWith("#802#" & nGrn1, Imprime(frm.CmdImprimir))
        frm.Close()
    End Sub

    ''' <summary>
    ''' The report form: an empty search, the total, a note, viewing a returned guarantee, printing,
    ''' and filtering by issuer.
    ''' </summary>
    <Fact>
    Public Sub ReportesDeGarantiasVerNotaEImpresion()
        Entorno.Inicia()
        Dim u = Now.Ticks.ToString.Substring(8)
        Dim sNombre = "CONTRATISTA CONSULTA " & u
        Dim sCed = ObrasTests.Contratista(sNombre)
        ' Values 2000 and 6000 make the 8,000.00 total checked below.
        Dim nGrn1 = GarantiaGrabada(sCed, "C1-" & u, 2000)
        Dim nGrn2 = GarantiaGrabada(sCed, "C2-" & u, 6000)
        ' La segunda ya devuelta, con su oficio en la carpeta de documentos.
        Dim sArchivo = "Devolucion_" & u & ".pdf"
        ' The letter is placed under the working directory, where the form looks for it.
        IO.Directory.CreateDirectory("documentos/Garantias")
        IO.File.WriteAllText("documentos/Garantias/" & sArchivo, "%PDF-1.4")
        ' grn_fecha_dev is written as year-06-01 text, which marks the second guarantee as
        ' returned.
        Ejecuta("update grgaran set grn_fecha_dev = @p2, grn_nro_oficio_dev = 'OF-1', grn_archivo_dev = @p1 where grn_id = @p0", nGrn2, sArchivo, vgAnio & "-06-01")

        Dim frm = CType(AbreMenu("09.004.001"), Gr_Frm_Consulta_Garantias)
        frm.TxtBuscaPor.Text = "NADIE " & u
        ' With no rows, View opens nothing; any unexpected dialog would show up as "forma: ..." in
        ' MensajesVistos.
        frm.BtnVerDatos.PerformClick()
        Assert.DoesNotContain("forma: Gr_Frm_Ingreso_Garantias", MensajesVistos)

        frm.TxtBuscaPor.Text = sNombre
        ' The grid refreshes when the search text changes.
        Assert.Equal(2, frm.Grid1.Rows.Count)
        Assert.Equal("8,000.00", frm.TxtTotalValor.Text)

        ' Nota (grn_det_vencida) de la primera.
        AlAbrir("Gr_Frm_Ingreso_Detalle", Sub(f)
                                              ' The note dialog is filled and accepted.
                                              CType(f, Gr_Frm_Ingreso_Detalle).TxtDetalle.Text = "NOTA " & u
                                              CType(f, Gr_Frm_Ingreso_Detalle).CmdAceptar.PerformClick()
                                              ' The dialog is closed explicitly in case Accept
                                              ' leaves it open.
                                              f.Close()
                                          End Sub)
        Selecciona(frm.Grid1, nGrn1)
        frm.BtnIngDatos.PerformClick()
        ' The note is written into grn_det_vencida of the selected guarantee.
        Assert.Equal("NOTA " & u, Valor("select grn_det_vencida from grgaran where grn_id = @p0", nGrn1).ToString.Trim)

        ' Ver la devuelta (solo lectura) y abrir su oficio.
        Dim sVisto = ""
        AlAbrir("Gr_Frm_Ingreso_Garantias", Sub(f)
                                                Dim g = CType(f, Gr_Frm_Ingreso_Garantias)
                                                ' Number, panel visibility and open-button
                                                ' visibility together show a read-only view that
                                                ' offers the letter.
                                                sVisto = g.TxtGrnNumero.Text.Trim & " " & g.PnlControles.Visible & " " & g.BtnAbrir.Visible
                                                g.BtnAbrir.PerformClick()
                                                f.Close()
                                            End Sub)
        Selecciona(frm.Grid1, nGrn2)
        frm.BtnVerDatos.PerformClick()
        ' Controls hidden and the open button shown: "False True".
        Assert.Equal("C2-" & u & " False True", sVisto)
        ' Sin visor de PDF en esta máquina, Mono intenta ejecutar el archivo, que existe: "Access denied".
        Assert.Equal("Access denied", MensajesVistos.Last)

        ' Spaces in the name are written to the print line as "~".
        Assert.EndsWith("#801#0#" & sNombre.Replace(" ", "~") & "#0#0###0#0#", Imprime(frm.BtnImprimir))

        ' Filtrada por el emisor de la primera: solo ella, con el nombre de su emisor.
        frm.ChkFiltrarEmisor.Checked = True
        ' GarantiaGrabada named the first guarantee's issuer "EMISOR C1-" plus the suffix.
        AlBuscar("SiFrmBuscarCatalogo", "EMISOR C1-" & u)
        frm.BtnFiltrarEmisor.PerformClick()
        Assert.Equal("EMISOR C1-" & u, frm.TxtFiltrarNomEmisor.Text)
        ' Only that guarantee remains, and its issuer column carries the issuer's name.
        Assert.Equal({"EMISOR C1-" & u}, frm.Grid1.Rows.Cast(Of DataGridViewRow).Select(Function(x) x.DataBoundItem("emisor").ToString.Trim))
        frm.Close()
    End Sub

    ''' <summary>
    ''' Renewal from the listing: the old guarantee is linked to a new one and leaves the list.
    ''' </summary>
    <Fact>
    Public Sub RenovacionDeGarantia()
        Entorno.Inicia()
        Dim u = Now.Ticks.ToString.Substring(8)
        Dim sNombre = "CONTRATISTA RENOVACION " & u
        Dim sCed = ObrasTests.Contratista(sNombre)
        Dim nGrn1 = GarantiaGrabada(sCed, "R1-" & u, 2000)
        Dim nGrn2 = GarantiaGrabada(sCed, "R2-" & u, 3000)

        ' Menu 09.005.001 opens the listing in renewal mode.
        Dim frm = CType(AbreMenu("09.005.001"), Gr_Frm_Listado_Garantias)
        Assert.True(frm.BtnRenovar.Visible)
        Assert.False(frm.BtnDevolver.Visible)

        AlAbrir("Gr_Frm_Ingreso_Garantias", Sub(f)
                                                Dim g = CType(f, Gr_Frm_Ingreso_Garantias)
                                                ' The first click has no letter number and is
                                                ' refused; the second, after the number is filled
                                                ' in, asks for confirmation, which the timer answers
                                                ' Yes.
                                                g.CmdRenovar.PerformClick()
                                                g.TxtNroOficioRenovacion.Text = "OF-REN-" & u
                                                g.CmdRenovar.PerformClick()
                                            End Sub)
        Selecciona(frm.Grid1, nGrn1)
        frm.BtnRenovar.PerformClick()
        Assert.Contains("Ingrese el Nro de Oficio de la Renovación", MensajesVistos)
        Assert.Equal("Desea realizar la Renovación de la garantía", MensajesVistos.Last)

        ' grn_renova_p on the old row points to the new guarantee, and grn_renova_a on the new row
        ' points back.
        Dim nNueva = CDec(Valor("select grn_renova_p from grgaran where grn_id = @p0", nGrn1))
        Dim r = Consulta("select * from grgaran where grn_id = @p0", nNueva).Rows(0)
        Assert.Equal(nGrn1, CDec(r("grn_renova_a")))
        Assert.Equal("R1-" & u, r("grn_numero").ToString.Trim)
        Assert.Equal("OF-REN-" & u, r("grn_nro_oficio").ToString.Trim)
        ' The new guarantee is issued on the old due date (one year from today) and falls due 30
        ' days after that.
        Assert.Equal(FormatoFecha(Today.AddYears(1)), r("grn_fecha_emi").ToString.Trim)
        Assert.Equal(FormatoFecha(Today.AddYears(1).AddDays(30)), r("grn_fecha_ven").ToString.Trim)
        ' La renovada sale del listado; quedan la otra y la nueva.
        Dim aIds = frm.Grid1.Rows.Cast(Of DataGridViewRow).Select(Function(x) CDec(x.DataBoundItem("grn_id"))).ToList
        ' The renewed guarantee leaves the listing; the untouched one and the new one stay.
        Assert.DoesNotContain(nGrn1, aIds)
        Assert.Contains(nGrn2, aIds)
        Assert.Contains(nNueva, aIds)
        frm.Close()
    End Sub

    ''' <summary>
    ''' Return from the listing, with the letter picked in the file dialog and copied under the
    ''' guarantee's id.
    ''' </summary>
    <Fact>
    Public Sub DevolucionDeGarantiaConOficioAdjunto()
        Entorno.Inicia()
        Dim u = Now.Ticks.ToString.Substring(8)
        Dim sNombre = "CONTRATISTA DEVOLUCION " & u
        Dim sCed = ObrasTests.Contratista(sNombre)
        Dim nGrn1 = GarantiaGrabada(sCed, "D1-" & u, 2000)
        Dim nGrn2 = GarantiaGrabada(sCed, "D2-" & u, 3000)
        ' The source letter is written to the temp folder, away from the documents folder.
        Dim sOrigen = IO.Path.Combine(IO.Path.GetTempPath, "Oficio_" & u & ".pdf")
        IO.File.WriteAllText(sOrigen, "%PDF-1.4")

        ' Menu 09.005.002 opens the listing in return mode.
        Dim frm = CType(AbreMenu("09.005.002"), Gr_Frm_Listado_Garantias)
        Assert.True(frm.BtnDevolver.Visible)
        Assert.False(frm.BtnRenovar.Visible)

        AlAbrir("Gr_Frm_Ingreso_Garantias", Sub(f)
                                                Dim g = CType(f, Gr_Frm_Ingreso_Garantias)
                                                ' The first click without a letter number is
                                                ' refused.
                                                g.CmdDevolver.PerformClick()
                                                g.TxtNroOficioDevolucion.Text = "OF-DEV-" & u
                                                g.Txtgrn_ajuste_cont_fin.Text = "7"
                                                ' El oficio se escoge en el diálogo de archivos: nombre escrito y Abrir.
                                                AlAbrir("DialogForm", Sub(d)
                                                                          ' The editable combo is the file-name field; the
                                                                          ' file-type combo is a drop-down list.
                                                                          d.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle <> ComboBoxStyle.DropDownList).Text = sOrigen
                                                                          ' The button text is compared with the & mnemonic
                                                                          ' removed.
                                                                          d.Controls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Open").PerformClick()
                                                                      End Sub)
                                                g.BtnSubirArchivo.PerformClick()
                                                ' With number, adjustment and file set, Return asks
                                                ' for confirmation, which gets Yes.
                                                g.CmdDevolver.PerformClick()
                                            End Sub)
        Selecciona(frm.Grid1, nGrn1)
        frm.BtnDevolver.PerformClick()
        Assert.Contains("Ingrese el Nro de Oficio de la Devolución", MensajesVistos)
        Assert.Equal("Desea realizar la Devolución de la garantía", MensajesVistos.Last)

        Dim r = Consulta("select * from grgaran where grn_id = @p0", nGrn1).Rows(0)
        ' The return date stored is the server date the program keeps in vgFechaServer.
        Assert.Equal(vgFechaServer, r("grn_fecha_dev").ToString.Trim)
        Assert.Equal("OF-DEV-" & u, r("grn_nro_oficio_dev").ToString.Trim)
        Assert.Equal(7D, CDec(r("grn_ajuste_cont_fin")))
        ' El archivo guardado lleva el id de su garantía: otro oficio del mismo nombre no lo pisa.
        Assert.Equal(nGrn1 & "_Oficio_" & u & ".pdf", r("grn_archivo_dev").ToString.Trim)
        Assert.True(IO.File.Exists("documentos/Garantias/" & nGrn1 & "_Oficio_" & u & ".pdf"))
        ' La devuelta sale del listado.
        Dim aIds = frm.Grid1.Rows.Cast(Of DataGridViewRow).Select(Function(x) CDec(x.DataBoundItem("grn_id"))).ToList
        ' The returned guarantee leaves the listing.
        Assert.DoesNotContain(nGrn1, aIds)
        Assert.Contains(nGrn2, aIds)
        frm.Close()
    End Sub

    ''' <summary>
    ''' Notification mail: blocked without a sender address, a subject is required, one mail per
    ''' guarantee to its own contractor, and the sent ones can be viewed.
    ''' </summary>
    <Fact>
    Public Sub EnviarCorreosDeNotificacion()
        Entorno.Inicia()
        Dim u = Now.Ticks.ToString.Substring(8)
        Dim sNombre = "CONTRATISTA CORREO " & u
        ' Dos contratistas, cada uno con su correo: cada notificación va al suyo.
        Dim nGrn1 = GarantiaGrabada(ObrasTests.Contratista(sNombre & " A", "uno" & u & "@empresa.example"), "E1-" & u, 2000)
        ' Each contractor gets its own address; the suffix in the address ties the mail to this
        ' run.
        Dim nGrn2 = GarantiaGrabada(ObrasTests.Contratista(sNombre & " B", "dos" & u & "@empresa.example"), "E2-" & u, 3000)
        ' One second is subtracted so mail files written right now still pass the write-time
        ' filter.
        Dim dDesde = Now.AddSeconds(-1)

        ' Un usuario sin correo de salida no puede enviar.
        Dim sCorreoOrigen = Valor("select correo_origen from usuarios where cod_usu = 2")
        ' The stored sender address is kept and restored at the end of the test.
        Ejecuta("update usuarios set correo_origen = '' where cod_usu = 2")
        Dim frm = CType(AbreMenu("09.005.003"), Gr_Frm_Enviar_Correos)
        ' Without a sender address the form shows a notice and disables sending.
        Assert.True(frm.LblMensaje.Visible)
        Assert.False(frm.CmdAceptar.Enabled)
        frm.Close()

        Ejecuta("update usuarios set correo_origen = 'administrador@empresa.example' where cod_usu = 2")
        frm = CType(AbreMenu("09.005.003"), Gr_Frm_Enviar_Correos)
        frm.TxtBuscaPor.Text = sNombre
        ' Both guarantees of this run are pending notification.
        Assert.Equal(2, frm.Grid1.Rows.Count)
        frm.CmdAceptar.PerformClick()
        Assert.Equal("Debe ingresar un Asunto", MensajesVistos.Last)

        frm.TxtAsunto.Text = "Garantias por vencer " & u
        frm.TxtMensaje.Text = "Adjuntamos la notificacion."
        frm.CmdAceptar.PerformClick()

        For Each p In {Tuple.Create(nGrn1, "uno"), Tuple.Create(nGrn2, "dos")}
            Dim sArchivo = "Notificacion_Garantia_" & p.Item1 & ".pdf"
            Assert.Equal(sArchivo, Valor("select grn_nro_oficio_file from grgaran where grn_id = @p0", p.Item1).ToString.Trim)
            Assert.True(IO.File.Exists("Garantias/Notificaciones/" & sArchivo))
            ' Mail files are filtered by write time, by the attachment name and by the run suffix,
            ' so exactly one file must match each guarantee.
            Dim aCorreos = IO.Directory.GetFiles("/tmp/prilator-mail/new").Where(Function(x) IO.File.GetLastWriteTime(x) >= dDesde).Select(Function(x) IO.File.ReadAllText(x)).Where(Function(x) x.Contains("name=" & sArchivo) And x.Contains(u)).ToList
            Assert.Equal(1, aCorreos.Count)
            ' The To header must hold that guarantee's contractor address, with an optional CR at
            ' the end of the line.
            Assert.Matches("(?m)^To: " & p.Item2 & u & "@empresa\.example\r?$", aCorreos(0))
        Next
        Assert.Equal(2, MensajesVistos.Where(Function(x) x = "Mensaje enviado correctamente").Count)
        ' Sent guarantees are no longer pending, so the grid empties.
        Assert.Equal(0, frm.Grid1.Rows.Count)

        ' Ver enviados: abre la notificación enviada.
        frm.ChkVerEnviados.Checked = True
        ' Showing sent notifications lists both again.
        Assert.Equal(2, frm.Grid1.Rows.Count)
        Selecciona(frm.Grid1, nGrn2)
        frm.CmdAceptar.PerformClick()
        ' Sin visor de PDF en esta máquina, Mono intenta ejecutar el archivo, que existe: "Access denied".
        Assert.Equal("Access denied", MensajesVistos.Last)
        frm.Close()
        ' Restores the sender address saved at the start.
        Ejecuta("update usuarios set correo_origen = @p0 where cod_usu = 2", sCorreoOrigen)
    End Sub

End Class
