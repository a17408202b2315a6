''' <summary>
''' Exercises the warehouse entry form IA_Frm_Ingreso_Bodega by clicking its buttons and checking
''' both its fields and the database rows. It is opened from menu 03.003.002 for inventory and from
''' 05.003.002 for fixed assets. Each test calls Entorno.Inicia and builds a suffix from the clock
''' so its names and accounts don't collide with other runs. It then seeds a warehouse and items
''' through the shared helpers, drives the form, and reads back incabmov/indetmov, or
''' accabmov/acdetmov for fixed assets. Any dialog the form opens is answered by a handler
''' registered with AlAbrir or AlBuscar before the click that opens it. Shared settings a test
''' changes, such as the period state and user rights, are put back in Finally blocks.
''' </summary>
Public Class InventarioTests

    ''' <summary>Un item del plan del módulo (inplacta, o acplacta en Activos Fijos), de último nivel, con su saldo en la bodega; no hay forma que los cree aquí.</summary>
    Private Shared Function Item(sCuenta As String, sNombre As String, nBodega As Integer, nSaldo As Double, Optional sTabla As String = "inplacta") As String
        ' The account is inserted at level 2 with ult_cue 'S', so it counts as a last-level item.
        ' Only the plan table changes with sTabla; the balance below always goes to saldo_act_in.
        Ejecuta("insert into " & sTabla & " (codemp, anio, cuenta, nom_cue, niv_cue, ult_cue) values ('0004', @p0, @p1, @p2, 2, 'S')", CDec(vgAnio), sCuenta, sNombre)
        ' This balance is the stock the item search shows for this warehouse. A zero balance still
        ' creates the row.
        Ejecuta("insert into saldo_act_in (codemp, anio, bodega, cuenta, saldo) values ('0004', @p0, @p1, @p2, @p3)", CDec(vgAnio), CDec(nBodega), sCuenta, CDec(nSaldo))
        Return sCuenta
    End Function

    ''' <summary>Una bodega del catálogo 19.</summary>
    Private Shared Function Bodega(sNombre As String) As Integer
        ' The next free code in catalog 19 is max + 1, so codes 1..7 give 8. An empty catalog
        ' gives 1 through coalesce.
        Dim n As Integer = Valor("select coalesce(max(codigo), 0) + 1 from tablas where codemp = '0004' and codtab = 19")
        Ejecuta("insert into tablas (codemp, codtab, codigo, ucodemp, descrip) values ('0004', 19, @p0, '0004', @p1)", CDec(n), sNombre)
        Return n
    End Function

    ''' <summary>Nuevo ingreso con la bodega ya escrita y sus líneas, cada item escogido en In_Frm_Buscar_Item; luego Grabar.</summary>
    Private Shared Function NuevoIngreso(frm As IA_Frm_Ingreso_Bodega, nBodega As Integer, sCedRuc As String, sObserva As String, lineas As (sItem As String, nCant As Double, nCosto As Double)()) As Double
        ' The warehouse and supplier are typed straight into the fields instead of going through
        ' their search dialogs, unlike the first test.
        frm.CmdNuevo.PerformClick()
        frm.TxtBodRec02.Text = nBodega
        frm.TxtCodCli02.Text = sCedRuc
        frm.TxtObserva.Text = sObserva
        For Each l In lineas
            Dim sBusca = l.sItem
            ' The handler is registered before BtnBuscarItem because that click opens the item
            ' search; the handler types the code and accepts the first match.
            AlAbrir("In_Frm_Buscar_Item", Sub(f)
                                              Dim x = CType(f, In_Frm_Buscar_Item)
                                              x.TxtBuscaPor.Text = sBusca
                                              x.CmdAceptar.PerformClick()
                                          End Sub)
            frm.BtnBuscarItem.PerformClick()
            frm.TxtCantidad.Text = l.nCant
            frm.TxtCosto.Text = l.nCosto
            frm.BtnAgregar.PerformClick()
        Next
        frm.CmdGrabar.PerformClick()
        ' The number the form assigns on saving is read back. Val gives 0 if the field is empty or
        ' not numeric, which the callers' checks would expose.
        Return Val(frm.TxtPk.Text)
    End Function

    <Fact>
    Public Sub IngresoABodegaConCabeceraYLineas()
        Entorno.Inicia()
        ' The trailing digits of the tick count change on every run and serve as a unique suffix.
        Dim u = Now.Ticks.ToString.Substring(8)
        Dim sNombreBod = "BODEGA IB " & u
        Dim nBod = Bodega(sNombreBod)
        Dim sProv = "PROVEEDOR IB " & u
        Dim sCed = ObrasTests.Contratista(sProv)
        Dim sItem1 = Item("91" & u, "PAPEL " & u, nBod, 5)
        Dim sItem2 = Item("92" & u, "TONER " & u, nBod, 0)
        ' The menu code picks the inventory mode of the form; 05.003.002 opens the same class for
        ' fixed assets.
        Dim frm = CType(AbreMenu("03.003.002"), IA_Frm_Ingreso_Bodega)

        frm.CmdNuevo.PerformClick()
        ' The warehouse and supplier are chosen through their catalog dialogs here, answered by
        ' AlBuscar with the names just created.
        AlBuscar("SiFrmBuscarCatalogo", sNombreBod)
        frm.BtnBuscaBodega.PerformClick()
        AlBuscar("SiFrmCiuBuscar", sProv)
        frm.BtnBuscarCiu.PerformClick()
        frm.TxtFactura.Text = "F-" & u
        frm.TxtObserva.Text = "COMPRA " & u

        ' El item sin saldo también se lista (ChkVerTodosInPlacta), con su stock en la bodega.
        Dim nStock As Object = Nothing
        AlAbrir("In_Frm_Buscar_Item", Sub(f)
                                          Dim x = CType(f, In_Frm_Buscar_Item)
                                          x.TxtBuscaPor.Text = sItem1
                                          ' nStock is an Object declared outside the lambda so the
                                          ' handler can hand back the saldo of the first listed
                                          ' row before accepting.
                                          nStock = x.GridView1.Rows(0).DataBoundItem("saldo")
                                          x.CmdAceptar.PerformClick()
                                      End Sub)
        frm.BtnBuscarItem.PerformClick()
        ' The 5 seeded by Item for sItem1 is what the search shows as stock.
        Assert.Equal(5D, CDec(nStock))
        Assert.Equal("PAPEL " & u, frm.TxtNomCue.Text)
        ' Sin cantidad no se agrega.
        frm.BtnAgregar.PerformClick()
        Assert.Contains("Ingrese la cantidad", MensajesVistos)
        frm.TxtCantidad.Text = "10"
        frm.TxtCosto.Text = "2.5"
        frm.BtnAgregar.PerformClick()
        AlAbrir("In_Frm_Buscar_Item", Sub(f)
                                          Dim x = CType(f, In_Frm_Buscar_Item)
                                          x.TxtBuscaPor.Text = sItem2
                                          x.CmdAceptar.PerformClick()
                                      End Sub)
        frm.BtnBuscarItem.PerformClick()
        frm.TxtCantidad.Text = "3"
        frm.TxtCosto.Text = "12"
        frm.BtnAgregar.PerformClick()
        frm.CmdGrabar.PerformClick()

        Dim nIB = Val(frm.TxtPk.Text)
        Assert.True(nIB > 0)
        ' The rejected click added nothing, so only the two accepted lines remain.
        Assert.Equal(2, frm.Grid1.Rows.Count)
        Dim r = Consulta("select * from incabmov where codemp = '0004' and anio = @p0 and sig_tip = 'IB' and acu_tip = @p1", CDec(vgAnio), CDec(nIB)).Rows(0)
        Assert.Equal(sCed, r("codcli02").ToString.Trim)
        Assert.Equal(CDec(nBod), CDec(r("bodrec02")))
        ' The total is 10 × 2.5 + 3 × 12 = 25 + 36 = 61.
        Assert.Equal(61D, CDec(r("total")))
        ' Saving leaves the header in estado 2; approving later moves it to 3.
        Assert.Equal(2D, CDec(r("estado")))
        Assert.Equal("61.00", frm.TxtTotal.Text)
        Assert.Equal(2L, Valor("select count(*) from indetmov where codemp = '0004' and anio = @p0 and sig_tip = 'IB' and acu_tip = @p1 and estado = 2", CDec(vgAnio), CDec(nIB)))

        ' Un segundo ingreso toma el número siguiente.
        Dim nIB2 = NuevoIngreso(frm, nBod, sCed, "OTRA " & u, {(sItem1, 1.0, 1.0)})
        ' Entries are numbered consecutively, so saving again in the same form gives the previous
        ' number plus one.
        Assert.Equal(nIB + 1, nIB2)
        frm.Close()
    End Sub

    <Fact>
    Public Sub BusquedaDeIngresos()
        Entorno.Inicia()
        Dim u = Now.Ticks.ToString.Substring(8)
        Dim nBod = Bodega("BODEGA BUS " & u)
        Dim sItem = Item("93" & u, "CLIPS " & u, nBod, 0)
        Dim frm = CType(AbreMenu("03.003.002"), IA_Frm_Ingreso_Bodega)
        ' The two entries have different suppliers and observations so the search filter below can
        ' tell them apart.
        Dim nIB1 = NuevoIngreso(frm, nBod, ObrasTests.Contratista("PROVEEDOR BUSCA A " & u), "BUSCA A " & u, {(sItem, 2.0, 3.0)})
        NuevoIngreso(frm, nBod, ObrasTests.Contratista("PROVEEDOR BUSCA B " & u), "BUSCA B " & u, {(sItem, 4.0, 3.0)})

        Dim nFilas As Integer = -1
        AlAbrir("IA_Frm_Busqueda_IB", Sub(f)
                                          Dim x = CType(f, IA_Frm_Busqueda_IB)
                                          x.TxtProveedor.Text = "PROVEEDOR BUSCA A " & u
                                          ' The row count is read after the supplier filter is
                                          ' typed, so it counts only entries from supplier A.
                                          nFilas = x.Grid1.Rows.Count
                                          x.CmdAceptar.PerformClick()
                                      End Sub)
        frm.CmdBuscar.PerformClick()
        Assert.Equal(1, nFilas)
        ' Accepting loads the chosen entry into the form: its number, observation and its single
        ' line.
        Assert.Equal(nIB1.ToString, frm.TxtAcuTip.Text)
        Assert.Equal("BUSCA A " & u, frm.TxtObserva.Text)
        Assert.Equal(1, frm.Grid1.Rows.Count)
        frm.Close()
    End Sub

    <Fact>
    Public Sub CaducidadDeUnaLinea()
        Entorno.Inicia()
        Dim u = Now.Ticks.ToString.Substring(8)
        Dim nBod = Bodega("BODEGA CAD " & u)
        Dim sItem = Item("94" & u, "VACUNA " & u, nBod, 0)
        Dim frm = CType(AbreMenu("03.003.002"), IA_Frm_Ingreso_Bodega)
        Dim nIB = NuevoIngreso(frm, nBod, ObrasTests.Contratista("PROVEEDOR CAD " & u), "CADUCA " & u, {(sItem, 10.0, 1.0)})
        ' Editing mode is entered and the first line selected so BtnCaducidad works on that line.
        frm.CmdEditar.PerformClick()
        frm.Grid1.CurrentCell = frm.Grid1.Rows(0).Cells(0)

        Dim bAgregarAlFinal As Boolean = True
        AlAbrir("In_Frm_Ingreso_Caduc", Sub(f)
                                            Dim x = CType(f, In_Frm_Ingreso_Caduc)
                                            ' This first click has no quantity yet and should only
                                            ' produce the "Ingrese cantidad" message.
                                            x.CmdAgregar.PerformClick()
                                            ' The two lots add up to 6 + 4 = 10, the line's full
                                            ' quantity.
                                            For Each l In {(6, "L1-" & u), (4, "L2-" & u)}
                                                x.txtCant.Text = l.Item1
                                                x.TxtLoteComercial.Text = l.Item2
                                                x.dtFecha.Value = New Date(vgAnio + 2, 1, 31)
                                                x.CmdAgregar.PerformClick()
                                            Next
                                            ' Once the lots reach the line's quantity, CmdAgregar
                                            ' is expected to be disabled.
                                            bAgregarAlFinal = x.CmdAgregar.Enabled
                                            x.CmdAceptar.PerformClick()
                                        End Sub)
        ' Messages are counted before the click, so the check below sees only those raised by this
        ' dialog.
        Dim nVistos = MensajesVistos.Count
        frm.BtnCaducidad.PerformClick()
        ' Sin cantidad no agrega; ningún otro mensaje (ni error) al abrir o agregar.
        Assert.Equal({"Ingrese cantidad"}, MensajesVistos.Skip(nVistos))
        Assert.False(bAgregarAlFinal)
        Assert.Equal(1L, Valor("select count(*) from incaduc_cabe where codemp = '0004' and anio = @p0 and sig_tip = 'IB' and acu_tip = @p1", CDec(vgAnio), CDec(nIB)))
        Dim t = Consulta("select lote_comercial, cantidad, caducidad from incaduc_detall where codemp = '0004' and anio = @p0 and sig_tip = 'IB' and acu_tip = @p1 and coditem = @p2 order by num_item", CDec(vgAnio), CDec(nIB), sItem)
        Assert.Equal(2, t.Rows.Count)
        Assert.Equal("L1-" & u, t.Rows(0)("lote_comercial").ToString.Trim)
        Assert.Equal(4D, CDec(t.Rows(1)("cantidad")))
        ' The expiry date is compared as its stored text, year plus two and then 01-31.
        Assert.Equal(vgAnio + 2 & "-01-31", t.Rows(1)("caducidad").ToString.Trim)

        ' El total suma los decimales sin redondear: el lote de 4 corregido a 3.5 deja 9.5.
        Dim sTotal As String = Nothing
        AlAbrir("In_Frm_Ingreso_Caduc", Sub(f)
                                            Dim x = CType(f, In_Frm_Ingreso_Caduc)
                                            ' The L2 lot row is selected first so the double-click
                                            ' below targets it.
                                            EligeFila(x.gridCaduc, "lote_comercial", "L2-" & u)
                                            ' The protected handler is called directly with the
                                            ' lote_comercial column and the current row. This
                                            ' loads the lot into the edit fields, so CmdAgregar
                                            ' then replaces its quantity instead of adding a lot.
                                            Llama(x.gridCaduc, "OnCellContentDoubleClick", New DataGridViewCellEventArgs(x.gridCaduc.Columns("lote_comercial").Index, x.gridCaduc.CurrentCell.RowIndex))
                                            x.txtCant.Text = "3.5"
                                            x.CmdAgregar.PerformClick()
                                            sTotal = x.txtTotal.Text
                                            x.CmdAceptar.PerformClick()
                                        End Sub)
        frm.BtnCaducidad.PerformClick()
        Assert.Equal(9.5D, CDec(sTotal))
        frm.Close()
    End Sub

    <Fact>
    Public Sub AprobarYDesaprobarIngreso()
        Entorno.Inicia()
        Dim u = Now.Ticks.ToString.Substring(8)
        Dim nBod = Bodega("BODEGA APR " & u)
        Dim sItem = Item("95" & u, "CEMENTO " & u, nBod, 0)
        Dim frm = CType(AbreMenu("03.003.002"), IA_Frm_Ingreso_Bodega)
        ' With the default rights for IB the approve button is shown.
        Assert.True(frm.CmdAprobar.Visible)
        Dim nIB = NuevoIngreso(frm, nBod, ObrasTests.Contratista("PROVEEDOR APR " & u), "APRUEBA " & u, {(sItem, 5.0, 8.0)})
        frm.CmdAprobar.PerformClick()
        Assert.Equal("3", frm.TxtEstado.Text)
        Assert.Equal("APROBADO", frm.LblEstado.Text)
        ' Approval also moves the entry's detail line to estado 3.
        Assert.Equal(1L, Valor("select count(*) from indetmov where codemp = '0004' and anio = @p0 and sig_tip = 'IB' and acu_tip = @p1 and estado = 3", CDec(vgAnio), CDec(nIB)))
        Assert.False(frm.CmdEditar.Enabled)

        ' Con el período cerrado no se desaprueba.
        Ejecuta("update copercon set estado = 0 where codemp = '0004' and anio = @p0", CDec(vgAnio))
        Try
            frm.CmdDesaprobar.PerformClick()
        Finally
            Ejecuta("update copercon set estado = 1 where codemp = '0004' and anio = @p0", CDec(vgAnio))
        End Try
        Assert.Contains("Período Contable Cerrado, No puede Realizar la Transacción", MensajesVistos)
        ' The refused unapproval leaves the entry approved.
        Assert.Equal("3", frm.TxtEstado.Text)
        frm.CmdDesaprobar.PerformClick()
        Assert.Equal("2", frm.TxtEstado.Text)
        ' After unapproving, no line of the entry stays in estado 3.
        Assert.Equal(0L, Valor("select count(*) from indetmov where codemp = '0004' and anio = @p0 and sig_tip = 'IB' and acu_tip = @p1 and estado = 3", CDec(vgAnio), CDec(nIB)))
        frm.Close()

        ' Sin el derecho de aprobar / desaprobar IB no se ven los botones.
        Ejecuta("update cotipcom_usu set aprueba = 0, desaprueba = 0 where cod_usu = 2 and sistema = 3 and sig_tip = 'IB'")
        Try
            frm = CType(AbreMenu("03.003.002"), IA_Frm_Ingreso_Bodega)
            Assert.False(frm.CmdAprobar.Visible)
            Assert.False(frm.CmdDesaprobar.Visible)
            frm.Close()
        Finally
            Ejecuta("update cotipcom_usu set aprueba = 1, desaprueba = 1 where cod_usu = 2 and sistema = 3 and sig_tip = 'IB'")
        End Try
    End Sub

    <Fact>
    Public Sub IngresoABodegaDeActivosFijos()
        Entorno.Inicia()
        Dim u = Now.Ticks.ToString.Substring(8)
        Dim nBod = Bodega("BODEGA AF " & u)
        Dim sItem1 = Item("96" & u, "ESCRITORIO " & u, nBod, 0, "acplacta")
        Dim sItem2 = Item("97" & u, "SILLA " & u, nBod, 0, "acplacta")
        Dim frm = CType(AbreMenu("05.003.002"), IA_Frm_Ingreso_Bodega)
        ' The expiry-date button is hidden in fixed-assets mode.
        Assert.False(frm.BtnCaducidad.Visible)
        Dim nIB = NuevoIngreso(frm, nBod, ObrasTests.Contratista("PROVEEDOR AF " & u), "ACTIVOS " & u, {(sItem1, 2.0, 150.0), (sItem2, 4.0, 40.0)})
        ' The total is 2 × 150 + 4 × 40 = 300 + 160 = 460, and it is stored in the fixed-assets
        ' header table.
        Assert.Equal(460D, CDec(Valor("select total from accabmov where codemp = '0004' and anio = @p0 and sig_tip = 'IB' and acu_tip = @p1", CDec(vgAnio), CDec(nIB))))
        Assert.Equal(2L, Valor("select count(*) from acdetmov where codemp = '0004' and anio = @p0 and sig_tip = 'IB' and acu_tip = @p1", CDec(vgAnio), CDec(nIB)))
        ' Nothing with this observation reaches the inventory tables.
        Assert.Equal(0L, Valor("select count(*) from incabmov where observa = @p0", "ACTIVOS " & u))

        frm.Close()
        ' A fresh form is opened so the search loads the entry into an empty form.
        frm = CType(AbreMenu("05.003.002"), IA_Frm_Ingreso_Bodega)
        AlAbrir("IA_Frm_Busqueda_IB", Sub(f)
                                          CType(f, IA_Frm_Busqueda_IB).TxtObservacion.Text = "ACTIVOS " & u
                                          CType(f, IA_Frm_Busqueda_IB).CmdAceptar.PerformClick()
                                      End Sub)
        frm.CmdBuscar.PerformClick()
        Assert.Equal(nIB.ToString, frm.TxtPk.Text)
        ' The lines come back in the order they were entered.
        Assert.Equal({"ESCRITORIO " & u, "SILLA " & u}, frm.Grid1.Rows.Cast(Of DataGridViewRow).Select(Function(x) x.Cells("nom_cue").Value.ToString.Trim))
        frm.CmdAprobar.PerformClick()
        ' Approving in this mode writes estado 3 to accabmov.
        Assert.Equal(3D, CDec(Valor("select estado from accabmov where codemp = '0004' and anio = @p0 and sig_tip = 'IB' and acu_tip = @p1", CDec(vgAnio), CDec(nIB))))
        frm.CmdDesaprobar.PerformClick()
        Assert.Equal("2", frm.TxtEstado.Text)
        frm.Close()
    End Sub

End Class
