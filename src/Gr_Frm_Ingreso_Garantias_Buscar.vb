''' <summary>
''' A search form that lists guarantee records from grgaran, joined to lookup tables, filtered by
''' the form's checkboxes, text box and date pickers, and hands the chosen record's id back to the
''' caller. Load and each filter control's change event call LlenaGrid, which rebuilds the SQL,
''' reloads the grid and calls InitGrid to lay out the columns. CmdAceptar_Click stores the selected
''' grn_id in Me.Tag and closes the form, so the caller reads Tag once the form has closed.
''' </summary>
Public Class Gr_Frm_Ingreso_Garantias_Buscar


    Private Sub Gr_Frm_Ingreso_Garantias_Buscar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LlenaGrid()
    End Sub


    ''' <summary>
    ''' The grid and the record count are cleared first, so a query with no rows leaves an empty
    ''' grid showing zero records.
    ''' </summary>
    Private Sub LlenaGrid()
        Grid1.DataSource = Nothing
        RepresentaNroRegistros(0)

        ' By default only records with no return date (empty or null) are listed; with
        ' chkVerDevueltas checked only those with a non-blank return date are listed, so the two
        ' sets never mix.
        Dim condi As String = " (a.grn_fecha_dev = '' or a.grn_fecha_dev is null) "
        If chkVerDevueltas.Checked Then
            condi = " TRIM(a.grn_fecha_dev) <> ''  "
        End If

        Dim condi_ren As String = ""
        If ChkVerRenovadas.Checked Then
            condi_ren = " and TRIM(a.grn_fecha_ren) <> ''  "
        End If

        ' The text filter matches the contractor name without regard to case, or matches cedruc as
        ' typed when ChkBuscaPor is checked. Single quotes are doubled so the text stays inside
        ' the SQL literal; an empty box gives '%%', which keeps every row whose compared column is
        ' not null.
        Dim condiPor As String = " and upper(b.descrip) like '%" & TxtBuscaPor.Text.Trim.ToUpper.Replace("'", "''") & "%' "
        If ChkBuscaPor.Checked Then
            condiPor = " and a.cedruc like '%" & TxtBuscaPor.Text.Trim.Replace("'", "''") & "%' "
        End If

        Dim condiFech As String = ""
        If ChkPorFechas.Checked Then
            ' The range applies to the emission date unless RdbFechas02 selects the due date;
            ' BETWEEN includes both bounds.
            Dim Campo As String = " a.grn_fecha_emi "
            If RdbFechas02.Checked = True Then Campo = " a.grn_fecha_ven "
            Dim FechaDesde = FormatoFecha(DttDesde.Value)
            Dim FechaHasta = FormatoFecha(DttHasta.Value)
            condiFech = " and " & Campo & " between '" + FechaDesde + "' and '" + FechaHasta + "' "
        End If

        ' dias_t is the number of days until the due date, so a guarantee due ten days from today
        ' gives 10 and an overdue one is negative. estado_gr is 1 when not returned with
        ' grn_renova_p at 0, 2 when returned, otherwise 3. The column order must match vgHeader in
        ' InitGrid.
        cad = "	SELECT g.descrip as administrador, 
		h.descrip as departamento,
		a.grn_id, a.grn_numero, a.cedruc, 
		b.descrip as contratista,
		CAST(a.grn_detalle as character(250)) as grn_detalle, 
		c.descrip as tipo, 
		d.descrip as clase, 
		e.descrip as emisor, 
		a.grn_valor,
		a.grn_anticipo,
		a.grn_fecha_emi,
		a.grn_fecha_ven,
		(cast(a.grn_fecha_ven as date) - current_date) as dias_t,
		f.nombre as provincia,
		a.grn_renova_a,
		a.grn_renova_p,
		a.grn_fecha_dev,
		CASE when (a.grn_fecha_dev = '' and a.grn_renova_p = 0) then 1 else case when (a.grn_fecha_dev <> '') then 2 else 3 end end as estado_gr,
		grn_det_vencida,
		obr_id
		FROM grgaran a 
		left join ciu b on a.cedruc = b.cedruc 
		left join tablas c on c.codigo > 0 and c.codtab = 123 and a.grn_tipo = c.codigo 
		left join tablas d on d.codigo > 0 and d.codtab = 124 and a.grn_clase = d.codigo 
		left join tablas e on e.codigo > 0 and e.codtab = 80 and e.cedruc <> '' and a.grn_emisor = CAST(case when e.cedruc = '' then '0' else e.cedruc end as numeric(8))
		left join siprocan f on a.grn_provincia = f.codigo
		left join tablas g on g.codigo > 0 and g.codtab = 54 and a.grn_administra = g.codigo  	
		left join tablas h on h.codigo > 0 and h.codtab = 19 and a.grn_departa = h.codigo
		where " + condi + "
		" + condi_ren + "
		" + condiPor + "  
		" + condiFech + "
		order by a.grn_id desc"

        RsDet = Bdd.RetornaTabla(cad)

        ' Accept stays disabled unless rows were loaded, so CmdAceptar_Click runs only when the
        ' grid has data.
        CmdAceptar.Enabled = False
        If RsDet.Rows.Count > 0 Then
            RepresentaNroRegistros(RsDet.Rows.Count)
            Grid1.DataSource = RsDet
            InitGrid(Grid1)
            CmdAceptar.Enabled = True
        End If
    End Sub

    Private Sub InitGrid(ObjGrid As DataGridView)
        ' A width of 0 hides the administrator and department columns; checking
        ' ChkVerAdministrador shows them at 200 each. Header rows map to query columns by
        ' position, and the last six (grn_renova_a through obr_id) stay hidden.
        Dim admi As Integer = 0
        If ChkVerAdministrador.Checked = True Then
            admi = 200
        End If
        vgHeader = {
                    {admi, "ADMINISTRADOR", "S"},
                    {admi, "DEPARTAMENTO", "S"},
                    {50, "ID", "S"},
                    {80, "# GARANT.", "S"},
                    {100, "CEDULA/RUC", "S"},
                    {200, "CONTRATISTA", "S"},
                    {300, "DETALLE", "S"},
                    {80, "TIPO", "S"},
                    {80, "CLASE", "S"},
                    {80, "EMISOR", "S"},
                    {80, "VALOR", "N2"},
                    {80, "ANTICIPO", "N2"},
                    {80, "F.EMISION", "S"},
                    {80, "F.VENCIM.", "S"},
                    {80, "DIAS T.", "N0"},
                    {80, "PROVINCIA", "S"},
                    {00, "A", "S"},
                    {00, "B", "S"},
                    {00, "C", "S"},
                    {00, "D", "S"},
                    {00, "E", "S"},
                    {00, "F", "S"}}

        Call Funciones.InitGrid(ObjGrid, vgHeader, 6, 0, 0, 0)
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles ChkVerAdministrador.CheckedChanged
        LlenaGrid()
    End Sub

    Private Sub ChkPorFechas_CheckedChanged(sender As Object, e As EventArgs) Handles ChkPorFechas.CheckedChanged
        PnlFiltrarFechas.Visible = ChkPorFechas.Checked
        LlenaGrid()
    End Sub

    Private Sub RdbFechas01_CheckedChanged(sender As Object, e As EventArgs) Handles RdbFechas01.CheckedChanged
        LlenaGrid()
    End Sub

    Private Sub RdbFechas02_CheckedChanged(sender As Object, e As EventArgs) Handles RdbFechas02.CheckedChanged
        LlenaGrid()
    End Sub


    Private Sub DttDesde_ValueChanged(sender As Object, e As EventArgs) Handles DttDesde.ValueChanged
        LlenaGrid()
    End Sub

    Private Sub DttHasta_ValueChanged(sender As Object, e As EventArgs) Handles DttHasta.ValueChanged
        LlenaGrid()
    End Sub

    Private Sub ChkVerRenovadas_CheckedChanged(sender As Object, e As EventArgs) Handles ChkVerRenovadas.CheckedChanged
        LlenaGrid()
    End Sub

    Private Sub chkVerDevueltas_CheckedChanged(sender As Object, e As EventArgs) Handles chkVerDevueltas.CheckedChanged
        LlenaGrid()
    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        ' The row of the first selected cell is used, and a negative index falls back to the first
        ' row.
        Dim fila As Integer = Grid1.SelectedCells(0).RowIndex()
        If fila < 0 Then fila = 0
        Me.Tag = Val(Grid1.Rows(Val(fila)).DataBoundItem("grn_id"))
        Me.Close()
    End Sub
End Class
