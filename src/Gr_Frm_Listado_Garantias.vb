''' <summary>
''' Lists guarantees from `grgaran` that have no renewal mark (`grn_renova_p = 0`) and no return
''' date, and lets the user open the entry form to renew or return the selected one. The form's Tag
''' decides which of those two action buttons appear. Each filter control (search text, date range,
''' date field, administrator view) calls LlenaGrid directly. LlenaGrid builds the SQL from the
''' current filters, loads the rows into the grid, and calls InitGrid for the column layout. After
''' the renew or return dialog closes, the list is queried again.
''' </summary>
Public Class Gr_Frm_Listado_Garantias
    Private Sub Gr_Frm_Listado_Garantias_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Tag sets which actions are offered: 1 shows only renew, 2 only return, and 0 both. Any
        ' other value leaves the buttons as the designer set them.
        If Val(Me.Tag) = 1 Then
            Me.BtnRenovar.Visible = True
        End If
        If Val(Me.Tag) = 2 Then
            Me.BtnDevolver.Visible = True
        End If
        If Val(Me.Tag) = 0 Then
            Me.BtnRenovar.Visible = True
            Me.BtnDevolver.Visible = True
        End If

        LlenaGrid()
    End Sub

    Private Sub LlenaGrid()
        ' The grid and the record count are cleared before querying, so an empty result does not
        ' leave the previous rows on screen.
        Grid1.DataSource = Nothing
        RepresentaNroRegistros(0)

        ' The TxtFiltro value picks a due-date bucket: 1 is overdue (negative days left), 2 is due
        ' today, and 3 is due within 1 to `dias` days. For example, with `dias` = 15, a guarantee
        ' due in 10 days matches 3. Any other value adds no condition.
        Dim Filtro As Double = Val(Me.TxtFiltro.Text)
        Dim dias = Bdd.RetornaNroDiasGarantias()
        Dim DiasNG As String = ""
        If Filtro <> 0 Then
            If Filtro = 1 Then
                DiasNG = " and (cast(a.grn_fecha_ven as date) - current_date) < 0  "
            End If
            If Filtro = 2 Then
                DiasNG = " and (cast(a.grn_fecha_ven as date) - current_date) = 0 "
            End If
            If Filtro = 3 Then
                DiasNG = " and (cast(a.grn_fecha_ven as date) - current_date) between  1 and " & dias & " "
            End If
        End If

        ' By default the search matches the contractor name without regard to case. When the
        ' checkbox is checked it matches `cedruc` instead. Apostrophes are doubled so a quote
        ' typed in the text stays inside the SQL literal. Empty text gives `like '%%'`.
        Dim FiltroNom = " and upper(b.descrip) like '%" + Me.TxtBuscaPor.Text.ToString.ToUpper.Replace("'", "''") + "%' "
        If Me.ChkBuscaPor.Checked Then
            FiltroNom = " and a.cedruc like '%" + Me.TxtBuscaPor.Text.Trim.Replace("'", "''") + "%' "
        End If

        Dim FiltrOrden = ""
        ' Sort column 15 is `dias_t`, so rows run from most overdue to latest due, then by newest
        ' id. Administrator view first groups them by column 1, the administrator.
        If Me.ChkVerAdministrador.Checked Then
            FiltrOrden = "1,"
        End If

        Dim FiltroFechas As String = ""
        ' The range applies to the issue date, or to the due date when the second radio button is
        ' checked. Both bounds are inclusive, and the dates are formatted as strings by
        ' Funciones.FormatoFecha.
        If Me.ChkPorFechas.Checked Then
            Dim Campo As String = " a.grn_fecha_emi "
            If Me.RdbFechas02.Checked Then
                Campo = " a.grn_fecha_ven "
            End If

            Dim FI = Funciones.FormatoFecha(Me.DttDesde.Value)
            Dim FF = Funciones.FormatoFecha(Me.DttHasta.Value)
            FiltroFechas = " and " + Campo + " between '" + FI + "' and '" + FF + "' "
        End If

        ' `dias_t` is the due date minus today in days, so a guarantee due tomorrow gives 1. In
        ' `estado_gr`, a row with an empty return date gets 1, and one with a null return date
        ' falls through to 3.
        cad = "SELECT g.descrip as administrador, 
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
		grn_det_vencida
		FROM grgaran a 
		left join ciu b on a.cedruc = b.cedruc 
		left join tablas c on c.codigo > 0 and c.codtab = 123 and a.grn_tipo = c.codigo 
		left join tablas d on d.codigo > 0 and d.codtab = 124 and a.grn_clase = d.codigo 
		left join tablas e on e.codigo > 0 and e.codtab = 80 and a.grn_emisor = CAST(case when e.cedruc = '' then '0' else e.cedruc end as numeric(8))
		left join siprocan f on a.grn_provincia = f.codigo
		left join tablas g on g.codigo > 0 and g.codtab = 54 and a.grn_administra = g.codigo  	
		left join tablas h on h.codigo > 0 and h.codtab = 19 and a.grn_departa = h.codigo
		where a.grn_renova_p = 0
		and (a.grn_fecha_dev = '' or a.grn_fecha_dev is null)
		" + FiltroNom + "
		" + DiasNG + "
		" + FiltroFechas + "
		order by " + FiltrOrden + "15, a.grn_id desc"

        RsDet = Bdd.RetornaTabla(cad)
        ' Accept is enabled only when the query returns at least one row.
        CmdAceptar.Enabled = False
        If RsDet.Rows.Count > 0 Then
            RepresentaNroRegistros(RsDet.Rows.Count)
            Grid1.DataSource = RsDet
            InitGrid(Grid1)
            CmdAceptar.Enabled = True
        End If
    End Sub

    Private Sub InitGrid(ByVal ObjGrid As DataGridView)
        ' Administrator and department columns have width 0 unless administrator view is on, then
        ' 200. The five trailing zero-width entries line up with the last five selected columns,
        ' which stay bound but take no width.
        Dim atd = 0
        If Me.ChkVerAdministrador.Checked Then
            atd = 200
        End If
        vgHeader = {
                    {atd, "ADMINISTRADOR", "S"},
                    {atd, "DEPARTAMENTO", "S"},
                    {50, "ID", "S"},
                    {80, "# GARAN." & Chr(9), "S"},
                    {100, "CEDULA/RUC", "S"},
                    {150, "CONTRATISTA", "S"},
                    {150, "DETALLE", "S"},
                    {80, "TIPO", "S"},
                    {80, "CLASE", "S"},
                    {80, "EMISOR", "S"},
                    {80, "VALOR", "N2"},
                    {80, "ANTICIPO", "N2"},
                    {80, "F.EMISION", "S"},
                    {80, "F.VENCIM.", "S"},
                    {80, "DIAS T.", "N0"},
                    {80, "PROVINCIA", "S"},
                    {0, "A", "S"},
                    {0, "B", "S"},
                    {0, "C", "S"},
                    {0, "D", "S"},
                    {0, "E", "S"}
                }
        Funciones.InitGrid(ObjGrid, vgHeader, 7, 0, 0, 0)
    End Sub

    Private Sub BtnDevolver_Click(sender As Object, e As EventArgs) Handles BtnDevolver.Click
        If Me.Grid1.SelectedCells.Count = 0 Then
            Exit Sub
        End If
        ' The row of the first selected cell is used, and a negative index is coerced to 0.
        Dim ind = Me.Grid1.SelectedCells(0).RowIndex
        If ind < 0 Then
            ind = 0
        End If
        Dim ID = Val(Me.Grid1.Rows(Val(ind)).DataBoundItem("grn_id"))

        ' Id and mode (Tag 2, return) are set on the entry form's default instance before it is
        ' shown modally.
        Gr_Frm_Ingreso_Garantias.TxtGrnId.Text = ID
        Gr_Frm_Ingreso_Garantias.Tag = 2
        Gr_Frm_Ingreso_Garantias.ShowDialog()
        Gr_Frm_Ingreso_Garantias.Close()
        ' Reloading after the dialog makes the list show whatever the dialog saved.
        LlenaGrid()
    End Sub

    Private Sub BtnRenovar_Click(sender As Object, e As EventArgs) Handles BtnRenovar.Click
        If Me.Grid1.SelectedCells.Count = 0 Then
            Exit Sub
        End If
        Dim ind = Me.Grid1.SelectedCells(0).RowIndex
        If ind < 0 Then
            ind = 0
        End If
        Dim ID = Val(Me.Grid1.Rows(Val(ind)).DataBoundItem("grn_id"))

        Gr_Frm_Ingreso_Garantias.TxtGrnId.Text = ID
        ' Same flow as returning, but Tag 1 opens the entry form in renew mode.
        Gr_Frm_Ingreso_Garantias.Tag = 1
        Gr_Frm_Ingreso_Garantias.ShowDialog()
        Gr_Frm_Ingreso_Garantias.Close()
        LlenaGrid()
    End Sub

    Private Sub ChkPorFechas_CheckedChanged(sender As Object, e As EventArgs) Handles ChkPorFechas.CheckedChanged
        ' The date panel is shown only while date filtering is on, and the list is reloaded with
        ' or without the range.
        Me.PnlFiltrarFechas.Visible = Me.ChkPorFechas.Checked
        LlenaGrid()
    End Sub

    Private Sub ChkVerAdministrador_CheckedChanged(sender As Object, e As EventArgs) Handles ChkVerAdministrador.CheckedChanged
        LlenaGrid()
    End Sub

    ''' <summary>
    ''' Each date change reloads at once, so picking a range runs one query per edited bound.
    ''' </summary>
    Private Sub DttDesde_ValueChanged(sender As Object, e As EventArgs) Handles DttDesde.ValueChanged
        LlenaGrid()
    End Sub

    Private Sub DttHasta_ValueChanged(sender As Object, e As EventArgs) Handles DttHasta.ValueChanged
        LlenaGrid()
    End Sub

    Private Sub RdbFechas01_CheckedChanged(sender As Object, e As EventArgs) Handles RdbFechas01.CheckedChanged
        LlenaGrid()
    End Sub


    Private Sub RdbFechas02_CheckedChanged(sender As Object, e As EventArgs) Handles RdbFechas02.CheckedChanged
        LlenaGrid()
    End Sub

End Class
