''' <summary>
''' Totals liquidation records with state 3 into six payroll concepts and shows the per-person
''' breakdown of the concept selected in Grid1 in Grid2, optionally restricted to a period range.
''' LlenaGrid calls LlenaRegistros, which runs one aggregate query and turns its single result row
''' into six coded rows. Grid1.RowEnter stores the row index in _FilaDetalle, and RepresentaDetalle
''' maps that row's codigo to the same per-record SQL expression used in the aggregate. Each query
''' and the print call rebuild the date filter from the checkbox and pickers, and the module-level
''' RsDet, cad and vgHeader are reused across methods.
''' </summary>
Public Class Ro_Frm_Reporte_Liquidaciones
    ''' <summary>
    ''' Index of the Grid1 row last entered, written by Grid1_RowEnter just before RepresentaDetalle
    ''' reads it.
    ''' </summary>
    Private _FilaDetalle As Integer = 0
    Private Sub Ro_Frm_Reporte_Liquidaciones_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DttDesde.Value = RetornaFechaReportes(1, 0)
        DttHasta.Value = RetornaFechaReportes(2, 0)

        LlenaGrid()

        Grid1.Select()
    End Sub

    Private Sub LlenaGrid()

        ' The count and grid are cleared first, so a query with no rows leaves Grid1 empty and the
        ' count at zero; CmdAceptar is only ever enabled here.
        RepresentaNroRegistros(0)

        Grid1.DataSource = Nothing

        ' LlenaRegistros sets RsDet to the raw aggregate internally, but this assignment replaces
        ' it with the six-row table that Grid1 binds to.
        RsDet = LlenaRegistros(Grid1)
        If RsDet.Rows.Count > 0 Then
            RepresentaNroRegistros(RsDet.Rows.Count)

            Grid1.DataSource = RsDet
            InitGrid(Grid1)
            CmdAceptar.Enabled = True
        End If
    End Sub

    Private Sub InitGrid(ObjGrid As DataGridView)
        ' Each entry gives a column width, a header and a format, with N2 for the amount column.
        vgHeader = {{50, "ID", "S"},
                    {550, "DESCRIPCION", "S"},
                    {100, "MONTO", "N2"}}

        Call Funciones.InitGrid(ObjGrid, vgHeader, 0, 0, 0, 0)
    End Sub

    Private Function LlenaRegistros(ObjGrid As DataGridView)
        Dim _Filtrar As String = ""
        Dim _Desde As String = ""
        Dim _Hasta As String = ""

        ' With the checkbox off, no period condition is added and every state-3 record is summed;
        ' the formatted dates are embedded as quoted literals.
        If ChkPorFechas.Checked = True Then
            _Desde = FormatoFecha(DttDesde.Value)
            _Hasta = FormatoFecha(DttHasta.Value)

            _Filtrar = " and lqd_periodo between '" + _Desde + "' and '" + _Hasta + "' "
        End If

        ' SUM without GROUP BY yields one row even when nothing matches, with NULL sums that Nvl
        ' turns into 0. For a salary of 500 over 15 days, the remuneration is 7500, and fr is 7500
        ' times lqd_porcen_fr. When dec3er_meses is 0, the CASE yields 0 instead of dividing by
        ' zero.
        cad = "select 
		round(sum(a.ing_remuneracion_valor * a.lqd_dias_proce), 2) as remuneracion,
		round(sum((a.ing_remuneracion_valor * a.lqd_dias_proce) * a.lqd_porcen_fr), 2) as fr,
		round(sum(a.vacaciones_valor * a.lqd_dias_vacaciones) , 2)as vacaciones,
		round(sum(case when a.dec3er_meses = 0 then 0 else a.lqd_valor_decimo13 / a.dec3er_meses end) ,2) as decimo13,
		round(sum(lqd_valor_decimo14 * a.dec4to_dias) ,2) as decimo14,
		round(sum((a.ing_remuneracion_valor * a.lqd_dias_proce) * lqd_porcen_apat) , 2) as aporte_pat
		from roliquidacion a
		left join rodatper b on a.cedruc = b.cedruc
		where a.lqd_estado = 3
		" + _Filtrar + "
		order by 1;"

        RsDet = RetornaTabla(cad)

        Dim DTReporte As New DataTable("Tabla")
        DTReporte.Columns.Add("codigo")
        DTReporte.Columns.Add("descripcion")
        DTReporte.Columns.Add("monto", GetType(Double))

        ' The codes 1 to 6 must match the Select Case in RepresentaDetalle, and BtnImprimir passes
        ' them on.
        If RsDet.Rows.Count > 0 Then
            Dim DR As DataRow

            DR = DTReporte.NewRow
            DR("codigo") = "1"
            DR("descripcion") = "REMUNERACION"
            DR("monto") = Nvl(RsDet.Rows(0)("remuneracion"), 0)
            DTReporte.Rows.Add(DR)

            DR = DTReporte.NewRow
            DR("codigo") = "2"
            DR("descripcion") = "FONDOS RESERVA"
            DR("monto") = Nvl(RsDet.Rows(0)("fr"), 0)
            DTReporte.Rows.Add(DR)

            DR = DTReporte.NewRow
            DR("codigo") = "3"
            DR("descripcion") = "VACACIONES"
            DR("monto") = Nvl(RsDet.Rows(0)("vacaciones"), 0)
            DTReporte.Rows.Add(DR)

            DR = DTReporte.NewRow
            DR("codigo") = "4"
            DR("descripcion") = "DECIMO TERCER SUELDO"
            DR("monto") = Nvl(RsDet.Rows(0)("decimo13"), 0)
            DTReporte.Rows.Add(DR)

            DR = DTReporte.NewRow
            DR("codigo") = "5"
            DR("descripcion") = "DECIMO CUARTO SUELDO"
            DR("monto") = Val(Nvl(RsDet.Rows(0)("decimo14"), 0))
            DTReporte.Rows.Add(DR)

            DR = DTReporte.NewRow
            DR("codigo") = "6"
            DR("descripcion") = "APORTE PATRONAL"
            DR("monto") = Val(Nvl(RsDet.Rows(0)("aporte_pat"), 0))
            DTReporte.Rows.Add(DR)
        End If

        Return DTReporte
    End Function

    Private Sub BtnProcesar_Click(sender As Object, e As EventArgs) Handles BtnProcesar.Click
        Call LlenaGrid()

        Grid1.Select()
    End Sub

    Private Sub ChkPorFechas_CheckedChanged(sender As Object, e As EventArgs) Handles ChkPorFechas.CheckedChanged
        ' Only the panel's enabled state follows the checkbox; the queries read
        ' ChkPorFechas.Checked directly.
        PnlFiltrarFechas.Enabled = ChkPorFechas.Checked
    End Sub

    Private Sub Grid1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.RowEnter
        ' Runs each time a Grid1 row becomes current, so the detail always follows the selected
        ' concept.
        _FilaDetalle = e.RowIndex
        RepresentaDetalle()
    End Sub

    Private Sub RepresentaDetalle()
        Try
            Dim _miRow As Integer = _FilaDetalle
            ' With a DataTable source, DataBoundItem is the row view, indexed here by column name.
            Dim _Codigo As String = Grid1.Rows(_miRow).DataBoundItem("codigo").ToString.Trim
            Dim _Filtro As String = ""
            Dim _Suma As Double = 0

            Grid2.DataSource = Nothing

            ' The chosen expression is both the selected amount and the > 0 condition, so people
            ' whose amount for the concept is zero or negative are left out.
            Select Case _Codigo
                Case "1"
                    _Filtro = " (a.ing_remuneracion_valor * a.lqd_dias_proce) "

                Case "2"
                    _Filtro = " ((a.ing_remuneracion_valor * a.lqd_dias_proce) * a.lqd_porcen_fr) "

                Case "3"
                    _Filtro = " (a.vacaciones_valor * a.lqd_dias_vacaciones) "

                Case "4"
                    _Filtro = " (case when a.dec3er_meses = 0 then 0 else a.lqd_valor_decimo13 / a.dec3er_meses end) "

                Case "5"
                    _Filtro = " (lqd_valor_decimo14 * a.dec4to_dias) "

                Case "6"
                    _Filtro = " ((a.ing_remuneracion_valor * a.lqd_dias_proce) * lqd_porcen_apat) "

            End Select

            Dim _Desde As String = ""
            Dim _Hasta As String = ""
            Dim _Filtrar As String = ""


            If ChkPorFechas.Checked = True Then
                _Desde = FormatoFecha(DttDesde.Value)
                _Hasta = FormatoFecha(DttHasta.Value)

                _Filtrar = " and lqd_periodo between '" + _Desde + "' and '" + _Hasta + "' "
            End If

            cad = "select substring(a.cedruc,1,10) as cedruc, b.descrip, round(" + _Filtro + ",2) as monto_repre
			from roliquidacion a
			left join rodatper b on a.cedruc = b.cedruc
			where a.lqd_estado = 3
			and " + _Filtro + " > 0
			" + _Filtrar + "
			order by 1;"

            RsTmp = RetornaTabla(cad)
            ' When no rows match, Grid2 stays cleared, the loop adds nothing and the total shows
            ' 0.
            If RsTmp.Rows.Count > 0 Then
                Grid2.DataSource = RsTmp

                InitGrid2(Grid2)
            End If

            For Each xFila As DataGridViewRow In Grid2.Rows
                _Suma += Val(Nvl(xFila.Cells("monto_repre").Value, 0))
            Next

            ' Sums per-person amounts that are already rounded, so it can differ from Grid1's
            ' rounded sum: 10.004 + 10.004 gives 20.00 here but 20.01 there.
            TxtTotalDetalle.Text = FormatoNumeroSepara(_Suma, 0)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub InitGrid2(ObjGrid As DataGridView)
        vgHeader = {{100, "CEDULA", "S"},
                    {500, "NOMBRE", "S"},
                    {100, "MONTO", "N2"}}

        Call Funciones.InitGrid(ObjGrid, vgHeader, 0, 0, 0, 0)
    End Sub

    Private Sub Grid1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.CellContentClick

    End Sub

    Private Sub BtnImprimir_Click(sender As Object, e As EventArgs) Handles BtnImprimir.Click
        Dim _Desde As String = ""
        Dim _Hasta As String = ""

        If ChkPorFechas.Checked = True Then
            _Desde = FormatoFecha(DttDesde.Value)
            _Hasta = FormatoFecha(DttHasta.Value)
        End If

        ' Each flag becomes 1 when its checkbox is checked, otherwise 0.
        Dim _FiltroTodosRubros = IIf(ChkImpTodosRubros.Checked = True, 1, 0)
        Dim _FiltroDetalle = IIf(ChkImpDetalle.Checked = True, 1, 0)

        ' Without a selected cell there is no concept code to print, so nothing is sent.
        If Grid1.SelectedCells.Count = 0 Then Exit Sub

        Dim _miRow As Integer = Grid1.SelectedCells(0).RowIndex
        Dim _Codigo As String = Grid1.Rows(_miRow).DataBoundItem("codigo").ToString.Trim

        ' Fields are joined with '#' in a fixed order: code, from, to and the two flags. The dates
        ' are empty when the period filter is off.
        vgParametrosRep = "434#" & _Codigo & "#" & _Desde & "#" & _Hasta & "#" & _FiltroTodosRubros & "#" & _FiltroDetalle

        Call Imprimir(vgParametrosRep)
    End Sub
End Class
