''' <summary>
''' Drives the public works module. Contractors are inserted straight into ciu with generated RUCs,
''' and works are created either through the works form or by a direct insert. The tests check the
''' works form (Consedoc numbers, search, opening its payment sheets), the payment-sheet form and
''' the works query report. Each test takes a suffix from the clock, so names and numbers differ
''' from earlier runs. Dialog handlers are queued with AlAbrir or AlBuscar before the click that
''' opens the dialog.
''' </summary>
Public Class ObrasTests

    ''' <summary>Un contratista nuevo en ciu (RUC 99 + 8 cifras + 001, fuera de la lista de licencias).</summary>
    Friend Shared Function Contratista(sNombre As String, Optional sCorreo As String = "") As String
        ' Ticks \ 10000 is milliseconds, and Mod 100000000 keeps eight digits, zero-padded. The
        ' result is 99 + 8 digits + 001, 13 characters in all.
        Dim sCed = "99" & (Now.Ticks \ 10000 Mod 100000000).ToString("00000000") & "001"
        ' The 2 ms pause makes two calls in a row read different milliseconds and so build
        ' different RUCs.
        Threading.Thread.Sleep(2)
        ' codigo is the largest codigo in the whole ciu table plus one.
        Ejecuta("insert into ciu (codemp, codtab, codigo, ucodemp, cedruc, descrip, email1) values ('0004', 118, (select coalesce(max(codigo), 0) + 1 from ciu), '0004', @p0, @p1, @p2)", sCed, sNombre, sCorreo)
        Return sCed
    End Function

    ''' <summary>Una obra creada como la crea 08.003.001 (Nuevo: se graba al contestar Sí).</summary>
    Private Shared Function NuevaObra(frm As Ob_Frm_Ingreso_Obras, sNumero As String, sNombre As String, nValor As Double) As Double
        ' The contractor search result is queued by name before BtnBuscarCiu opens that search.
        AlBuscar("SiFrmCiuBuscar", sNombre)
        frm.CmdNuevo.PerformClick()
        frm.TxtObrNumero.Text = sNumero
        frm.TxtCodigoProceso.Text = "PROC-" & sNumero
        frm.BtnBuscarCiu.PerformClick()
        frm.TxtObrDetalle.Text = "OBRA " & sNumero
        frm.TxtObrValor.Text = nValor
        frm.TxtObrPlazo.Text = "30"
        ' In the first test this index gives a 10% advance, 10000 on 100000.
        frm.CmbPorcentajes.SelectedIndex = 2
        frm.ChkFechaActaIni.Checked = True
        frm.DttFechaActaIni.Value = New Date(vgAnio, 3, 1)
        frm.CmdGrabar.PerformClick()
        ' Saving fills TxtObrId, which is returned as a number.
        Return Val(frm.TxtObrId.Text)
    End Function

    ''' <summary>Una obra de la institución, grabada directamente (datos previos de la prueba).</summary>
    Friend Shared Function ObraGrabada(sNumero As String, sCedRuc As String, nValor As Double) As Double
        ' The next id is the largest obr_id plus one. The advance is one tenth of the value, and
        ' the state is stored as 2.
        Dim nId As Double = Valor("select coalesce(max(obr_id), 0) + 1 from obobras")
        Ejecuta("insert into obobras (obr_codemp, obr_id, obr_numero, cedruc, obr_detalle, obr_valor, obr_anticipo, obr_estado) values ('0004', @p0, @p1, @p2, @p3, @p4, @p5, 2)",
                CDec(nId), sNumero, sCedRuc, "OBRA " & sNumero, CDec(nValor), CDec(nValor / 10))
        Return nId
    End Function

    <Fact>
    Public Sub IngresoDeObrasConConsedocBusquedaYPlanillas()
        Entorno.Inicia()
        ' A clock-based suffix shared by all names and numbers in this test.
        Dim u = Now.Ticks.ToString.Substring(8)
        Dim sNombre1 = "CONTRATISTA OBRA A " & u, sNombre2 = "CONTRATISTA OBRA B " & u
        Dim sCed1 = Contratista(sNombre1)
        Contratista(sNombre2)
        Dim frm = CType(AbreMenu("08.003.001"), Ob_Frm_Ingreso_Obras)

        Dim nObr1 = NuevaObra(frm, "OB1-" & u, sNombre1, 100000)
        Dim nObr2 = NuevaObra(frm, "OB2-" & u, sNombre2, 50000)
        ' The two saved works get consecutive ids.
        Assert.Equal(nObr1 + 1, nObr2)
        Dim r = Consulta("select * from obobras where obr_codemp = '0004' and obr_id = @p0", CDec(nObr1)).Rows(0)
        Assert.Equal(sCed1, r("cedruc").ToString.Trim)
        Assert.Equal("PROC-OB1-" & u, r("obr_cod_proceso").ToString.Trim)
        Assert.Equal(10000D, CDec(r("obr_anticipo")))
        Assert.Equal(10D, CDec(r("obr_porcen_anti")))
        Assert.Equal(vgAnio & "-03-01", r("obr_acta_ini").ToString.Trim)
        ' The work starts one day after the act date, and the contractual end is that start plus
        ' the 30-day term.
        Assert.Equal(vgAnio & "-03-02", r("obr_ini_obra").ToString.Trim)
        Assert.Equal(vgAnio & "-04-01", r("obr_termino_contractual").ToString.Trim)

        ' Número de Consedoc de la obra 2; el mismo número en la obra 1 se rechaza.
        AlAbrir("SiFrmConsedoc", Sub(f)
                                     CType(f, SiFrmConsedoc).TxtCns_numero.Text = "CNS-" & u
                                     CType(f, SiFrmConsedoc).CmdAceptar.PerformClick()
                                 End Sub)
        frm.CmdEditar.PerformClick()
        frm.BtnNroConsedoc.PerformClick()
        frm.CmdGrabar.PerformClick()
        Assert.Equal("CNS-" & u, frm.TxtNroConsedoc.Text)
        ' Exactly one Consedoc detail row links that number to work 2 under module 8 and type
        ' 'OB'.
        Assert.Equal(1L, Valor("select count(*) from siconsedocd d join siconsedocc c on c.cns_codemp = d.cns_codemp and c.cns_id = d.cns_id where c.cns_numero = @p0 and d.cnd_sig_tip = 'OB' and d.cnd_acu_tip = @p1 and d.cnd_modulo = 8", "CNS-" & u, CDec(nObr2)))

        ' Búsqueda: la obra 1, por el nombre del contratista.
        AlBuscar("Ob_Frm_Ingreso_Obras_Buscar", sNombre1)
        frm.CmdBuscar.PerformClick()
        Assert.Equal(nObr1.ToString, frm.TxtObrId.Text)
        Assert.Equal("OB1-" & u, frm.TxtObrNumero.Text.Trim)

        ' This handler also closes the dialog itself after accepting, because the repeated number
        ' is refused.
        AlAbrir("SiFrmConsedoc", Sub(f)
                                     CType(f, SiFrmConsedoc).TxtCns_numero.Text = "CNS-" & u
                                     CType(f, SiFrmConsedoc).CmdAceptar.PerformClick()
                                     f.Close()
                                 End Sub)
        frm.CmdEditar.PerformClick()
        frm.BtnNroConsedoc.PerformClick()
        frm.CmdGrabar.PerformClick()
        Assert.Contains("El Número ingresado ya existe, verifique por favor ", MensajesVistos)
        ' The refused number leaves the field empty.
        Assert.Equal("", frm.TxtNroConsedoc.Text)
        ' Mono no libera la caja de mensaje, que queda como hija del diálogo: al salir, su finalizador
        ' fallaría si el diálogo se finaliza antes. Se libera el diálogo, y con él ese vínculo.
        PrilaTor.My.MyProject.Forms.SiFrmConsedoc.Dispose()

        ' Sus planillas: la forma de planillas se abre con la obra mostrada.
        Dim nVisto As Double = -1
        AlAbrir("Ob_Frm_Ingreso_Planillas", Sub(f)
                                                nVisto = Val(CType(f, Ob_Frm_Ingreso_Planillas).TxtObrId.Text)
                                                f.Close()
                                            End Sub)
        ' The button text shows the count of payment sheets, none yet.
        Assert.Equal("Ver Planillas (0)", frm.BtnVerPlanillas.Text)
        frm.BtnVerPlanillas.PerformClick()
        ' The payment-sheet form opens with the work on screen.
        Assert.Equal(nObr1, nVisto)
        frm.Close()
    End Sub

    <Fact>
    Public Sub IngresoDePlanillasDeUnaObra()
        Entorno.Inicia()
        Dim u = Now.Ticks.ToString.Substring(8)
        Dim sNombre = "CONTRATISTA PLANILLAS " & u
        Dim nObr = ObraGrabada("PL-" & u, Contratista(sNombre), 80000)

        ' Desde el menú no trae obra: se cierra la búsqueda sin escoger y Nuevo no hace nada.
        AlAbrir("Ob_Frm_Ingreso_Obras_Buscar", Sub(f) f.Close())
        Dim frm = CType(AbreMenu("08.003.002"), Ob_Frm_Ingreso_Planillas)
        frm.CmdNuevo.PerformClick()
        Assert.False(frm.PnlDatos.Enabled)
        Assert.Equal("", frm.TxtObrId.Text)

        AlBuscar("Ob_Frm_Ingreso_Obras_Buscar", sNombre)
        frm.CmdBuscar.PerformClick()
        Assert.Equal(nObr.ToString, frm.TxtObrId.Text)
        Assert.Equal("PL-" & u, frm.TxtObrNumero.Text)

        ' Two sheets, 1000 and 500, saved one after the other.
        For Each nValor In {1000, 500}
            frm.CmdNuevo.PerformClick()
            frm.Txtpln_descripcion.Text = "PLANILLA " & nValor
            frm.Txtpln_valor_planilla.Text = nValor
            frm.CmdGrabar.PerformClick()
        Next
        Assert.Equal(2, frm.Grid1.Rows.Count)

        ' Editar la primera: 2000, con el IVA, el total, el IVA pagado y el impuesto a la renta
        ' que el usuario teclea.
        frm.Grid1.CurrentCell = frm.Grid1.Rows(0).Cells(0)
        frm.CmdEditar.PerformClick()
        frm.Txtpln_valor_planilla.Text = "2000"
        ' The IVA, total, paid IVA and income tax go through Teclea, while the plain value is set
        ' through Text.
        Teclea(frm.Txtpln_valor_iva, "300")
        Teclea(frm.Txtpln_valor_total_planilla, "2300")
        Teclea(frm.Txtpln_iva_pagado, "210")
        Teclea(frm.Txtpln_imp_renta, "40")
        frm.CmdGrabar.PerformClick()
        ' Eliminar la segunda.
        frm.Grid1.CurrentCell = frm.Grid1.Rows(1).Cells(0)
        frm.CmdEliminar.PerformClick()
        ' The confirmation message names sheet number 2.
        Assert.Equal("Desea Eliminar la Planilla Nro. 2", MensajesVistos.Last)

        Dim t = Consulta("select * from ob_planillas where obr_codemp = '0004' and obr_id = @p0", CDec(nObr))
        Assert.Equal(1, t.Rows.Count)
        ' The remaining sheet keeps secuencia 1.
        Assert.Equal(1D, CDec(t.Rows(0)("pln_secuencia")))
        ' A 15% rate is stored: 300 on 2000.
        Assert.Equal(15D, CDec(t.Rows(0)("pln_porcentaje_iva")))
        Assert.Equal(300D, CDec(t.Rows(0)("pln_valor_iva")))
        Assert.Equal(2300D, CDec(t.Rows(0)("pln_valor_total_planilla")))
        Assert.Equal(210D, CDec(t.Rows(0)("pln_iva_pagado")))
        Assert.Equal(40D, CDec(t.Rows(0)("pln_imp_renta")))
        Assert.Equal(1, frm.Grid1.Rows.Count)
        frm.Close()
    End Sub

    <Fact>
    Public Sub ReportesDeObrasAbrePlanillasEImprime()
        Entorno.Inicia()
        Dim u = Now.Ticks.ToString.Substring(8)
        Dim sNombre = "CONTRATISTA REPORTE " & u
        Dim sCed = Contratista(sNombre)
        ObraGrabada("RP1-" & u, sCed, 1000)
        Dim nObr2 = ObraGrabada("RP2-" & u, sCed, 3000)

        Dim frm = CType(AbreMenu("08.004.001"), Ob_Frm_Consulta_Obras)
        frm.TxtBuscaPor.Text = "NADIE " & u
        Assert.Equal(0, frm.Grid1.Rows.Count)
        ' A search with no match leaves no rows and disables CmdAceptar.
        Assert.False(frm.CmdAceptar.Enabled)

        frm.TxtBuscaPor.Text = sNombre
        Assert.Equal(2, frm.Grid1.Rows.Count)
        ' Values 1000 + 3000 = 4000. Advances of one tenth each give 100 + 300 = 400.
        Assert.Equal("4,000.00", frm.TxtTotalValor.Text)
        Assert.Equal("400.00", frm.TxtTotalAnticipo.Text)

        Dim nVisto As Double = -1
        AlAbrir("Ob_Frm_Ingreso_Planillas", Sub(f)
                                                nVisto = Val(CType(f, Ob_Frm_Ingreso_Planillas).TxtObrId.Text)
                                                f.Close()
                                            End Sub)
        ' Row 1 is the second work, whose payment sheets CmdAceptar opens.
        frm.Grid1.CurrentCell = frm.Grid1.Rows(1).Cells(1)
        frm.CmdAceptar.PerformClick()
        Assert.Equal(nObr2, nVisto)

        ' In the print string, spaces in the contractor name become '~' before the trailing 0 and
        ' 0.
        Assert.EndsWith("#801#" & sNombre.Replace(" ", "~") & "#0#0", Imprime(frm.BtnImprimir))
        frm.Close()
    End Sub

End Class
