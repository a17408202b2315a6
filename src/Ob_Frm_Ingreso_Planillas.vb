Imports Npgsql
Imports System.Globalization

''' <summary>
''' Payment sheets (ob_planillas) of one work. The work id comes in Tag (from Ob_Frm_Ingreso_Obras,
''' Ob_Frm_Consulta_Obras or the menu's parametro); when Tag holds none, or with Buscar, the work is
''' picked in Ob_Frm_Ingreso_Obras_Buscar. TxtPk holds the work id and TxtPln_secuencia the sheet
''' shown.
''' </summary>
Public Class Ob_Frm_Ingreso_Planillas

    Private Sub Ob_Frm_Ingreso_Planillas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' A non-numeric or missing work id in Tag gives 0 here, which opens the work search before
        ' anything is loaded.
        TxtPk.Text = Val(Me.Tag)
        If Val(TxtPk.Text) = 0 Then
            BuscarObra()
        End If
        ' The fields are locked and the grid enabled before loading. ConsultarObra and LlenaGrid
        ' both read TxtPk, so they must run after the search has had its chance to set it.
        Habilitar(False)
        ConsultarObra()
        LlenaGrid()
    End Sub

    Private Sub Habilitar(ByVal bValorBoolean As Boolean)
        ' The grid is locked while the fields are editable, so the selected sheet cannot change
        ' during an edit.
        Grid1.Enabled = Not bValorBoolean
        PnlDatos.Enabled = bValorBoolean
    End Sub

    ''' <summary>
    ''' This only sets TxtPk. Callers must then call ConsultarObra and LlenaGrid, as Load and
    ''' CmdBuscar do, or the header and grid keep showing the previous work.
    ''' </summary>
    Private Sub BuscarObra()
        Dim nId As Integer = 0
        Dim frmBuscar As New Ob_Frm_Ingreso_Obras_Buscar

        frmBuscar.ShowDialog()

        ' A Tag of 0 from the search form means nothing was chosen, and the current work is kept.
        nId = Val(frmBuscar.Tag)
        ' The chosen id is read from Tag before the form is closed and disposed.
        frmBuscar.Close()
        frmBuscar.Dispose()

        If nId = 0 Then
            Exit Sub
        End If
        TxtPk.Text = nId
    End Sub

    Private Sub ConsultarObra()
        ' The header boxes are cleared first, so an id that matches no work leaves them blank
        ' instead of showing the previous work.
        TxtObrId.Text = ""
        TxtObrNumero.Text = ""
        TxtContratista.Text = ""
        cad = "select a.obr_id, a.obr_numero, b.descrip as contratista
        from obobras a
        left join ciu b on a.obr_codemp = b.codemp and b.cedruc <> '' and a.cedruc = b.cedruc
        where a.obr_codemp = @codemp
        and a.obr_id = @obr_id "
        ' TxtPk holds text, so Val and CDec turn it into a decimal parameter. Text with no leading
        ' digits queries work 0 and returns no row.
        RsCon = RetornaTablaParametros(cad, New NpgsqlParameter("@codemp", vgEmpresa), New NpgsqlParameter("@obr_id", CDec(Val(TxtPk.Text))))
        If RsCon.Rows.Count > 0 Then
            TxtObrId.Text = RsCon.Rows(0).Item("obr_id").ToString
            TxtObrNumero.Text = RsCon.Rows(0).Item("obr_numero").ToString.Trim
            ' With the left join, a work whose contractor has no matching ciu row still comes
            ' back. Its contratista column is then null, and it shows as an empty box.
            TxtContratista.Text = Funciones.Nvl(RsCon.Rows(0).Item("contratista"), "").ToString.Trim
        End If
    End Sub

    ''' <summary>
    ''' Binding the grid selects its first row, which SelectionChanged shows; nSecuencia, when
    ''' given, selects that sheet instead.
    ''' </summary>
    Private Sub LlenaGrid(Optional ByVal nSecuencia As Double = 0)
        ' The record count is set to 0 here and to the row count only when rows come back, so a
        ' work with no sheets shows 0.
        RepresentaNroRegistros(0)
        ' The grid is unbound before the fields are cleared. On an empty result it stays unbound,
        ' and TxtPln_secuencia stays "0", which makes CmdEditar and CmdEliminar do nothing.
        Grid1.DataSource = Nothing
        LimpiaObjetos()

        cad = "select pln_secuencia, pln_descripcion, pln_periodo_desde, pln_periodo_hasta,
        pln_valor_planilla, pln_valor_iva, pln_valor_total_planilla, pln_valor_pagar
        from ob_planillas
        where obr_codemp = @codemp
        and obr_id = @obr_id
        order by pln_secuencia"
        RsDet = RetornaTablaParametros(cad, New NpgsqlParameter("@codemp", vgEmpresa), New NpgsqlParameter("@obr_id", CDec(Val(TxtPk.Text))))
        If RsDet.Rows.Count > 0 Then
            Grid1.DataSource = RsDet
            RepresentaNroRegistros(RsDet.Rows.Count)
            InitGrid(Grid1)
            ' Every row is compared with nSecuencia. Grabar numbers sheets from 1, so the default
            ' 0 matches none and the first row stays selected. For example, after saving sheet 3,
            ' the row holding pln_secuencia 3 becomes current. Setting CurrentCell raises
            ' SelectionChanged, which reloads that sheet's fields.
            For i As Integer = 0 To Grid1.Rows.Count - 1
                If Val(Grid1.Rows(i).DataBoundItem("pln_secuencia").ToString) = nSecuencia Then
                    Grid1.CurrentCell = Grid1.Rows(i).Cells(0)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' The table has eight entries, one for each column that LlenaGrid selects. A column added to
    ''' or removed from that select needs the same change here. "N2" formats the four amount columns
    ''' with two decimals.
    ''' </summary>
    Private Sub InitGrid(ByVal ObjGrid As DataGridView)
        ' Rows must stay in the select's column order.
        vgHeader = {{70, "SECUENCIA", "S"}, {200, "DESCRIPCION", "S"}, {90, "DESDE", "S"}, {90, "HASTA", "S"},
        {110, "VALOR PLANILLA", "N2"}, {100, "IVA", "N2"}, {110, "TOTAL", "N2"}, {110, "VALOR A PAGAR", "N2"}}

        Call Funciones.InitGrid(ObjGrid, vgHeader, 0, 0, 0, 0)
    End Sub

    ''' <summary>
    ''' When the sheet is not found, the fields keep whatever they held before, because the method
    ''' exits before touching them.
    ''' </summary>
    Private Sub ConsultarDatos(ByVal nSecuencia As Double)
        cad = "select * from ob_planillas
        where obr_codemp = @codemp
        and obr_id = @obr_id
        and pln_secuencia = @pln_secuencia "
        RsCon = RetornaTablaParametros(cad, New NpgsqlParameter("@codemp", vgEmpresa), New NpgsqlParameter("@obr_id", CDec(Val(TxtPk.Text))), New NpgsqlParameter("@pln_secuencia", CDec(nSecuencia)))
        If RsCon.Rows.Count = 0 Then Exit Sub

        With RsCon.Rows(0)
            TxtPln_secuencia.Text = .Item("pln_secuencia").ToString
            Txtpln_consedoc.Text = .Item("pln_consedoc").ToString.Trim
            Txtpln_tipo_planilla.Text = .Item("pln_tipo_planilla").ToString
            Txtpln_descripcion.Text = .Item("pln_descripcion").ToString.Trim
            Txtpln_establecimientos.Text = .Item("pln_establecimientos").ToString.Trim
            Txtpln_punto_emision.Text = .Item("pln_punto_emision").ToString.Trim
            Txtpln_factura.Text = .Item("pln_factura").ToString
            ' Stored period dates must be yyyy-MM-dd text or empty. Any other text makes
            ' AsignaFecha throw.
            AsignaFecha(Dttpln_periodo_desde, .Item("pln_periodo_desde").ToString.Trim)
            AsignaFecha(Dttpln_periodo_hasta, .Item("pln_periodo_hasta").ToString.Trim)
            Txtpln_nro_dias.Text = .Item("pln_nro_dias").ToString
            Txtpln_orden_pago.Text = .Item("pln_orden_pago").ToString.Trim
            ' An empty payment-order date leaves its box unchecked.
            AsignaFecha(Dttpln_fec_orden_pago, .Item("pln_fec_orden_pago").ToString.Trim)
            Dttpln_fec_orden_pago.Checked = .Item("pln_fec_orden_pago").ToString.Trim.Length > 0

            ' Every amount goes through Numero, so a null column shows as 0.00 and each box can be
            ' read back by Val in Grabar.
            Txtpln_valor_planilla.Text = Numero(.Item("pln_valor_planilla"))
            Txtpln_porcentaje_iva.Text = Numero(.Item("pln_porcentaje_iva"))
            Txtpln_valor_iva.Text = Numero(.Item("pln_valor_iva"))
            Txtpln_valor_total_planilla.Text = Numero(.Item("pln_valor_total_planilla"))
            Txtpln_anticipo_devengado.Text = Numero(.Item("pln_anticipo_devengado"))
            Txtpln_multas.Text = Numero(.Item("pln_multas"))
            Txtpln_total_planilla.Text = Numero(.Item("pln_total_planilla"))
            Txtpln_reajuste_anti.Text = Numero(.Item("pln_reajuste_anti"))
            Txtpln_reajuste_planilla.Text = Numero(.Item("pln_reajuste_planilla"))
            Txtpln_valor_pagar.Text = Numero(.Item("pln_valor_pagar"))
            Txtpln_iva_retenido.Text = Numero(.Item("pln_iva_retenido"))
            Txtpln_iva_pagado.Text = Numero(.Item("pln_iva_pagado"))
            Txtpln_amortizacion.Text = Numero(.Item("pln_amortizacion"))
            Txtpln_porcentaje_ir.Text = Numero(.Item("pln_porcentaje_ir"))
            Txtpln_imp_renta.Text = Numero(.Item("pln_imp_renta"))
            Txtpln_tasa_servicios.Text = Numero(.Item("pln_tasa_servicios"))
            Txtpln_descuentos.Text = Numero(.Item("pln_descuentos"))
            Txtpln_valor_por_devengar.Text = Numero(.Item("pln_valor_por_devengar"))
        End With
    End Sub

    ''' <summary>
    ''' A new sheet (ChkNuevoEditar unchecked) takes the work's highest pln_secuencia plus one; only
    ''' its key is inserted, and the update below writes every other column, as Ob_Frm_Ingreso_Obras
    ''' does. Returns the sheet's pln_secuencia.
    ''' </summary>
    Private Function Grabar() As Double
        ' For an edit, the sheet key is the one ConsultarDatos last put in TxtPln_secuencia.
        Dim nObrId As Decimal = CDec(Val(TxtPk.Text))
        Dim nSecuencia As Decimal = CDec(Val(TxtPln_secuencia.Text))

        ' When ChkNuevoEditar is unchecked, a new key is taken and the row is inserted. When it is
        ' checked, the existing row is only updated.
        If ChkNuevoEditar.Checked = False Then
            ' The next key is the highest existing one plus one. For example, sheets 1, 2 and 5
            ' give 6, and a work with no sheets gives coalesce(null, 0) + 1 = 1. Gaps left by
            ' deletions are not reused.
            cad = "select coalesce(max(pln_secuencia), 0) + 1 as retorna
            from ob_planillas
            where obr_codemp = @codemp
            and obr_id = @obr_id "
            RsTmp = RetornaTablaParametros(cad, New NpgsqlParameter("@codemp", vgEmpresa), New NpgsqlParameter("@obr_id", nObrId))
            nSecuencia = CDec(RsTmp.Rows(0).Item("retorna"))

            ' The key row must exist before the update, because the update matches on company,
            ' work and sequence and would otherwise change nothing.
            cad = "insert into ob_planillas (obr_codemp, obr_id, pln_secuencia) values (@codemp, @obr_id, @pln_secuencia)"
            EjecutarCadenaParametros(cad, New NpgsqlParameter("@codemp", vgEmpresa), New NpgsqlParameter("@obr_id", nObrId), New NpgsqlParameter("@pln_secuencia", nSecuencia))
            ' The new key is written back to the box, so the form now holds the saved sheet's
            ' number.
            TxtPln_secuencia.Text = nSecuencia
        End If

        ' An unchecked payment-order date is stored as an empty string.
        Dim cFecOrdenPago As String = ""
        If Dttpln_fec_orden_pago.Checked Then
            ' The payment-order date is formatted with the same helper as the two period dates.
            cFecOrdenPago = Funciones.FormatoFecha(Dttpln_fec_orden_pago.Value)
        End If

        cad = "update ob_planillas set pln_consedoc = @pln_consedoc,
        pln_tipo_planilla = @pln_tipo_planilla,
        pln_descripcion = @pln_descripcion,
        pln_establecimientos = @pln_establecimientos,
        pln_punto_emision = @pln_punto_emision,
        pln_factura = @pln_factura,
        pln_periodo_desde = @pln_periodo_desde,
        pln_periodo_hasta = @pln_periodo_hasta,
        pln_nro_dias = @pln_nro_dias,
        pln_orden_pago = @pln_orden_pago,
        pln_fec_orden_pago = @pln_fec_orden_pago,
        pln_valor_planilla = @pln_valor_planilla,
        pln_porcentaje_iva = @pln_porcentaje_iva,
        pln_valor_iva = @pln_valor_iva,
        pln_valor_total_planilla = @pln_valor_total_planilla,
        pln_anticipo_devengado = @pln_anticipo_devengado,
        pln_multas = @pln_multas,
        pln_total_planilla = @pln_total_planilla,
        pln_reajuste_anti = @pln_reajuste_anti,
        pln_reajuste_planilla = @pln_reajuste_planilla,
        pln_valor_pagar = @pln_valor_pagar,
        pln_iva_retenido = @pln_iva_retenido,
        pln_iva_pagado = @pln_iva_pagado,
        pln_amortizacion = @pln_amortizacion,
        pln_porcentaje_ir = @pln_porcentaje_ir,
        pln_imp_renta = @pln_imp_renta,
        pln_tasa_servicios = @pln_tasa_servicios,
        pln_descuentos = @pln_descuentos,
        pln_valor_por_devengar = @pln_valor_por_devengar
        where obr_codemp = @codemp
        and obr_id = @obr_id
        and pln_secuencia = @pln_secuencia "

        ' The parameters are bound by name, so their order in this list does not have to follow
        ' the order in the update text.
        Dim aParametros As New List(Of NpgsqlParameter)
        aParametros.Add(New NpgsqlParameter("@pln_consedoc", Txtpln_consedoc.Text.Trim))
        ' Val reads only the leading number, and empty or non-numeric text gives 0. For example,
        ' "1234.56" reads as 1234.56, but "1,234.56" reads as 1, because Val stops at the comma.
        aParametros.Add(New NpgsqlParameter("@pln_tipo_planilla", CDec(Val(Txtpln_tipo_planilla.Text))))
        aParametros.Add(New NpgsqlParameter("@pln_descripcion", Txtpln_descripcion.Text.Trim))
        aParametros.Add(New NpgsqlParameter("@pln_establecimientos", Txtpln_establecimientos.Text.Trim))
        aParametros.Add(New NpgsqlParameter("@pln_punto_emision", Txtpln_punto_emision.Text.Trim))
        aParametros.Add(New NpgsqlParameter("@pln_factura", CDec(Val(Txtpln_factura.Text))))
        ' Both period dates are always written. A picker the user never touched saves the date it
        ' was last set to; LimpiaObjetos sets that to today for a new sheet.
        aParametros.Add(New NpgsqlParameter("@pln_periodo_desde", Funciones.FormatoFecha(Dttpln_periodo_desde.Value)))
        aParametros.Add(New NpgsqlParameter("@pln_periodo_hasta", Funciones.FormatoFecha(Dttpln_periodo_hasta.Value)))
        aParametros.Add(New NpgsqlParameter("@pln_nro_dias", CDec(Val(Txtpln_nro_dias.Text))))
        aParametros.Add(New NpgsqlParameter("@pln_orden_pago", Txtpln_orden_pago.Text.Trim))
        aParametros.Add(New NpgsqlParameter("@pln_fec_orden_pago", cFecOrdenPago))
        aParametros.Add(New NpgsqlParameter("@pln_valor_planilla", CDec(Val(Txtpln_valor_planilla.Text))))
        aParametros.Add(New NpgsqlParameter("@pln_porcentaje_iva", CDec(Val(Txtpln_porcentaje_iva.Text))))
        aParametros.Add(New NpgsqlParameter("@pln_valor_iva", CDec(Val(Txtpln_valor_iva.Text))))
        aParametros.Add(New NpgsqlParameter("@pln_valor_total_planilla", CDec(Val(Txtpln_valor_total_planilla.Text))))
        aParametros.Add(New NpgsqlParameter("@pln_anticipo_devengado", CDec(Val(Txtpln_anticipo_devengado.Text))))
        aParametros.Add(New NpgsqlParameter("@pln_multas", CDec(Val(Txtpln_multas.Text))))
        aParametros.Add(New NpgsqlParameter("@pln_total_planilla", CDec(Val(Txtpln_total_planilla.Text))))
        aParametros.Add(New NpgsqlParameter("@pln_reajuste_anti", CDec(Val(Txtpln_reajuste_anti.Text))))
        aParametros.Add(New NpgsqlParameter("@pln_reajuste_planilla", CDec(Val(Txtpln_reajuste_planilla.Text))))
        aParametros.Add(New NpgsqlParameter("@pln_valor_pagar", CDec(Val(Txtpln_valor_pagar.Text))))
        aParametros.Add(New NpgsqlParameter("@pln_iva_retenido", CDec(Val(Txtpln_iva_retenido.Text))))
        aParametros.Add(New NpgsqlParameter("@pln_iva_pagado", CDec(Val(Txtpln_iva_pagado.Text))))
        aParametros.Add(New NpgsqlParameter("@pln_amortizacion", CDec(Val(Txtpln_amortizacion.Text))))
        aParametros.Add(New NpgsqlParameter("@pln_porcentaje_ir", CDec(Val(Txtpln_porcentaje_ir.Text))))
        aParametros.Add(New NpgsqlParameter("@pln_imp_renta", CDec(Val(Txtpln_imp_renta.Text))))
        aParametros.Add(New NpgsqlParameter("@pln_tasa_servicios", CDec(Val(Txtpln_tasa_servicios.Text))))
        aParametros.Add(New NpgsqlParameter("@pln_descuentos", CDec(Val(Txtpln_descuentos.Text))))
        aParametros.Add(New NpgsqlParameter("@pln_valor_por_devengar", CDec(Val(Txtpln_valor_por_devengar.Text))))
        aParametros.Add(New NpgsqlParameter("@codemp", vgEmpresa))
        aParametros.Add(New NpgsqlParameter("@obr_id", nObrId))
        aParametros.Add(New NpgsqlParameter("@pln_secuencia", nSecuencia))
        EjecutarCadenaParametros(cad, aParametros.ToArray)

        Return nSecuencia
    End Function

    ''' <summary>
    ''' After the generic panel clear, the sequence is reset to "0", which CmdEditar and CmdEliminar
    ''' treat as "no sheet". The pickers are set to today, and the payment-order date is unchecked,
    ''' so it saves empty unless the user checks it.
    ''' </summary>
    Private Sub LimpiaObjetos()
        Funciones.LimpiaObjetosPanel(PnlDatos)
        TxtPln_secuencia.Text = "0"
        Dttpln_periodo_desde.Value = Now
        Dttpln_periodo_hasta.Value = Now
        Dttpln_fec_orden_pago.Value = Now
        Dttpln_fec_orden_pago.Checked = False
    End Sub

    ''' <summary>
    ''' Stored dates are 'yyyy-mm-dd'; an empty one shows today.
    ''' </summary>
    Private Sub AsignaFecha(ByVal ObjFecha As DateTimePicker, ByVal sFecha As String)
        ' An empty stored date shows today. Any text other than yyyy-MM-dd makes ParseExact throw
        ' a FormatException.
        If sFecha.Length = 0 Then
            ObjFecha.Value = Now
        Else
            ObjFecha.Value = Date.ParseExact(sFecha, "yyyy-MM-dd", CultureInfo.InvariantCulture)
        End If
    End Sub

    ''' <summary>
    ''' Amounts are shown with '.' as decimal separator and no thousands separator, so Val reads
    ''' them back whole.
    ''' </summary>
    Private Function Numero(ByVal oValor As Object) As String
        ' Amounts are formatted with the invariant culture, so the separator is '.' whatever the
        ' machine's regional settings. For example, 1234.5 gives "1234.50" and 7 gives "7.00".
        Return CDec(Funciones.Nvl(oValor, 0)).ToString("0.00", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' A new sheet is only started when a work is loaded.
    ''' </summary>
    Private Sub CmdNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdNuevo.Click
        ' With no work there is nothing to add the sheet to.
        If Val(TxtPk.Text) = 0 Then
            HabilitarClass(False)
            Exit Sub
        End If
        LimpiaObjetos()
        ' The IVA default is set after LimpiaObjetos, because clearing the panel would otherwise
        ' wipe it.
        Txtpln_porcentaje_iva.Text = Numero(vgPorcentajeIva)
        Habilitar(True)
    End Sub

    Private Sub CmdEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEditar.Click
        ' A zero sequence means no sheet is loaded, so there is nothing to edit.
        If Val(TxtPln_secuencia.Text) = 0 Then
            HabilitarClass(False)
            Exit Sub
        End If
        Habilitar(True)
    End Sub

    ''' <summary>
    ''' The grid is rebound with the saved key, so that sheet is reselected and its fields are
    ''' reread from the table. They then show what was actually stored, with amounts reformatted by
    ''' Numero.
    ''' </summary>
    Private Sub CmdGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGrabar.Click
        Dim nSecuencia As Double = Grabar()
        Habilitar(False)
        LlenaGrid(nSecuencia)
    End Sub

    ''' <summary>
    ''' Rereading the sheet from the table discards unsaved edits. For a new sheet that was never
    ''' saved, TxtPln_secuencia is "0", so the first row is shown instead.
    ''' </summary>
    Private Sub CmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancelar.Click
        Habilitar(False)
        LlenaGrid(Val(TxtPln_secuencia.Text))
    End Sub

    ''' <summary>
    ''' Nothing is deleted unless a sheet is loaded and the user confirms; a "No" answer stops here.
    ''' </summary>
    Private Sub CmdEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEliminar.Click
        If Val(TxtPln_secuencia.Text) = 0 Then Exit Sub
        If Mensajes("Desea Eliminar la Planilla Nro. " & TxtPln_secuencia.Text, 1) = vbNo Then Exit Sub

        cad = "delete from ob_planillas
        where obr_codemp = @codemp
        and obr_id = @obr_id
        and pln_secuencia = @pln_secuencia "
        ' Only the one sheet matching company, work and sequence is removed. The other sheets of
        ' the work keep their numbers.
        EjecutarCadenaParametros(cad, New NpgsqlParameter("@codemp", vgEmpresa), New NpgsqlParameter("@obr_id", CDec(Val(TxtPk.Text))), New NpgsqlParameter("@pln_secuencia", CDec(Val(TxtPln_secuencia.Text))))

        ' The grid is rebound without a key, so the first remaining sheet is selected, or the
        ' fields stay cleared when none remain.
        LlenaGrid()
    End Sub

    Private Sub CmdBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdBuscar.Click
        ' If the search is cancelled, TxtPk is unchanged and the same work is simply reloaded.
        BuscarObra()
        ConsultarObra()
        LlenaGrid()
    End Sub

    Private Sub Grid1_SelectionChanged(sender As Object, e As EventArgs) Handles Grid1.SelectionChanged
        ' CurrentRow is Nothing while the grid is unbound or empty, for example during LlenaGrid's
        ' reset, so no lookup is made then.
        If Grid1.CurrentRow Is Nothing Then Exit Sub
        ' The bound item is a row of RsDet, so the key is read by column name, whatever order the
        ' columns are displayed in.
        ConsultarDatos(Val(Grid1.CurrentRow.DataBoundItem("pln_secuencia").ToString))
    End Sub

End Class
