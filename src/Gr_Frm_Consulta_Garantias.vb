''' <summary>
''' Lists records from the grgaran table in a grid, filtered by the controls on the form, and totals
''' their value and advance columns. Every filter change calls LlenaGrid, which asks RetornaSelect
''' for a SQL string built from the current control state, loads it, lays out the columns through
''' InitGrid and colours each row by its computed estado_gr. The print button sends the same filter
''' state to Imprimir as a '#'-separated parameter string. The view and detail buttons open other
''' forms modally for the grn_id of the selected row. The emisor filter relies on BtnFiltrarEmisor
''' having stored an emitter cedruc in TxtFiltrarEmisor.
''' </summary>
Public Class Gr_Frm_Consulta_Garantias


    Private Sub Gr_Frm_Consulta_Garantias_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The combos are filled before the first query so the filters have values. Code 123 here
        ' is the same codtab the query joins against a.grn_tipo, and 124 below is the one joined
        ' against a.grn_clase, so the combo values line up with those columns.
        CargarCombos(Me.CmbFiltrarTipo, 123, 0, "", 0, 0)
        CargarCombos(Me.CmbFiltrarClase, 124, 0, "", 0, 0)
        LlenaGrid()
    End Sub

    Private Sub LlenaGrid()
        ' The counter and grid are reset first, so a query that returns no rows leaves zero and an
        ' empty grid rather than the previous result.
        RepresentaNroRegistros(0)
        Grid1.DataSource = Nothing
        cad = RetornaSelect()
        RsDet = Bdd.RetornaTabla(cad)

        ' CmdAceptar stays disabled unless at least one row came back.
        CmdAceptar.Enabled = False

        If RsDet.Rows.Count > 0 Then
            RepresentaNroRegistros(RsDet.Rows.Count)
            Grid1.DataSource = RsDet
            InitGrid(Grid1)

            CmdAceptar.Enabled = True
        End If

        Dim Total As Double = 0
        Dim TotalA As Double = 0

        ' With no rows the grid has no DataSource, so this loop does nothing and both totals end
        ' at 0.
        For Each fila As DataGridViewRow In Grid1.Rows
            ' estado_gr comes from the CASE in RetornaSelect. States 1, 2 and 3 take the colours
            ' of RbtEstado2, RbtEstado3 and RbtEstado4, which filter on matching conditions, so
            ' those buttons double as a colour legend. Any other value keeps the default colour.
            If fila.Cells("estado_gr").Value = 1 Then
                fila.DefaultCellStyle.BackColor = RbtEstado2.BackColor
            Else
                If fila.Cells("estado_gr").Value = 2 Then
                    fila.DefaultCellStyle.BackColor = RbtEstado3.BackColor
                Else
                    If fila.Cells("estado_gr").Value = 3 Then
                        fila.DefaultCellStyle.BackColor = RbtEstado4.BackColor
                    End If
                End If
            End If

            ' Empty cells fall back to 0 through Nvl before Val reads the number; for example,
            ' rows of 1500 and 2500.5 give a Total of 4000.5.
            Total += Val(Nvl(fila.Cells("grn_valor").Value, 0))
            TotalA += Val(Nvl(fila.Cells("grn_anticipo").Value, 0))
        Next

        TxtTotalValor.Text = FormatoNumeroSepara(Total, 0)
        TxtTotalAnticipo.Text = FormatoNumeroSepara(TotalA, 0)

    End Sub

    ''' <summary>
    ''' Builds the whole SELECT as text from the form's controls. Each optional filter is an " and
    ''' ..." fragment that stays empty when its control is off, so the where clause always starts
    ''' with the search condition.
    ''' </summary>
    Private Function RetornaSelect()
        ' The default search is a case-insensitive substring match on the contractor name, and it
        ' also keeps rows with no ciu match (b.descrip is null). Single quotes are doubled, so
        ' O'Neil becomes '%O''NEIL%'; an empty box gives '%%'.
        Dim select_buscar As Object = " (upper(b.descrip) like upper('%" & Me.TxtBuscaPor.Text.Trim.ToUpper.Replace("'", "''") & "%')  or b.descrip is null) "

        ' With ChkBuscaPor checked, the same text is matched against a.cedruc instead of the name.
        If ChkBuscaPor.Checked = True Then
            select_buscar = "(a.cedruc like '%" & Me.TxtBuscaPor.Text.Trim.ToUpper.Replace("'", "''") & "%' OR  a.cedruc is null) "
        End If

        Dim select_estado As Object = ""
        ' BtnCambiaVal is hidden on every rebuild and shown again only when RbtEstado4 is chosen.
        BtnCambiaVal.Visible = False
        ' With RbtEstado1, no state fragment is added and all states are listed. The RbtEstado2
        ' condition is the same test that the CASE maps to estado_gr 1.
        If Me.RbtEstado2.Checked = True Then
            select_estado = " and ((a.grn_fecha_dev = '' or grn_fecha_dev is null) and a.grn_renova_p = 0) "
        End If

        If Me.RbtEstado3.Checked = True Then
            select_estado = " and (a.grn_fecha_dev <> '' ) "
        End If

        If Me.RbtEstado4.Checked = True Then
            select_estado = " and (a.grn_renova_p <> 0) "
            BtnCambiaVal.Visible = True
        End If

        'Empiezo con las fechas
        Dim select_fechas As Object = ""
        ' The emission date is the default column. RbtPorfechas2, 3 and 4 switch to grn_fecha_ven,
        ' grn_fecha_dev, or the first ten characters of grn_fecha_ing.
        Dim FechaUsar As String = " grn_fecha_emi "

        If ChkPorFechas.Checked Then
            If RbtPorfechas2.Checked Then
                FechaUsar = " grn_fecha_ven "
            End If

            If RbtPorfechas3.Checked Then
                FechaUsar = " grn_fecha_dev "
            End If

            If RbtPorfechas4.Checked Then
                FechaUsar = " substring(grn_fecha_ing,1,10) "
            End If

            Dim Desde As Object = FormatoFecha(DttDesde.Value)
            Dim Hasta As Object = FormatoFecha(DttHasta.Value)

            ' BETWEEN includes both ends and compares the column as text against the FormatoFecha
            ' output, so stored dates must sort as text in that same format.
            select_fechas = " and " & FechaUsar & " between '" & Desde + "' and '" & Hasta & "' "
        End If

        Dim select_tipo As Object = ""

        If ChkFiltrarTipo.Checked Then
            ' SelectedValue is inserted without quotes, so the SQL compares it as a number.
            select_tipo = " and a.grn_tipo = " & CmbFiltrarTipo.SelectedValue & " "
        End If

        Dim select_clase As Object = ""

        If ChkFiltrarClase.Checked Then
            select_clase = " and a.grn_clase = " & CmbFiltrarClase.SelectedValue & " "
        End If

        Dim select_emisor As Object = ""

        If ChkFiltrarEmisor.Checked Then
            ' Val turns the text into a number, so an empty or non-numeric box filters on
            ' grn_emisor = 0.
            select_emisor = " and a.grn_emisor = " & Val(TxtFiltrarEmisor.Text) & " "
        End If

        ' Columns are later read by name (estado_gr, grn_valor, grn_anticipo, grn_id) and by
        ' position in InitGrid. ORDER BY 15 refers to the fifteenth select column,
        ' a.grn_fecha_dev, with the newest grn_id first within it. The emisor join casts
        ' tablas.cedruc to a number, with an empty value mapped to 0, so it can be compared with
        ' grn_emisor.
        Dim select_devuelve As Object = "SELECT a.grn_id, a.grn_numero, a.cedruc, b.descrip as contratista,
		CAST(a.grn_detalle as character(250)) as grn_detalle, 
		c.descrip as tipo, 
		d.descrip as clase, 
		e.descrip as emisor, 
		a.grn_valor,
		a.grn_anticipo,
		a.grn_fecha_emi,
		a.grn_fecha_ven,
		a.grn_renova_a,
		a.grn_renova_p,
		a.grn_fecha_dev,
		f.nombre as provincia,
		CASE when ((a.grn_fecha_dev = '' or grn_fecha_dev is null) and a.grn_renova_p = 0) then 1 else case when (a.grn_fecha_dev <> '') then 2 else 3 end end as estado_gr
		FROM grgaran a 
		left join ciu b on trim(a.cedruc) = trim(b.cedruc) 
		left join tablas c on c.codigo > 0 and c.codtab = 123 and a.grn_tipo = c.codigo 
		left join tablas d on d.codigo > 0 and d.codtab = 124 and a.grn_clase = d.codigo 
		left join tablas e on e.codigo > 0 and e.codtab = 80 and a.grn_emisor = CAST(case when e.cedruc = '' then '0' else e.cedruc end as numeric(8))
		left join siprocan f on a.grn_provincia = f.codigo
		left join tablas g on g.codigo > 0 and g.codtab = 54 and a.grn_administra = g.codigo  	
		left join rodatper i on i.codemp = '" & vgEmpresa & "' and g.direcci = i.cedruc
		where " & select_buscar & "
		" & select_estado & "
		" & select_fechas & "
		" & select_tipo & "
		" & select_clase & "
		" & select_emisor & "
		order by 15, a.grn_id desc"

        Return select_devuelve
    End Function

    Private Sub InitGrid(ObjGrid As DataGridView)
        ' There is one entry per select column, in the same order, 17 in all, each giving width,
        ' header and format. estado_gr gets width 0 because it only drives the row colour.
        vgHeader = {{50, "ID", "S"},
                {60, "# GARAN.", "S"},
                {60, "CEDULA/RUC", "S"},
                {100, "CONTRATISTA", "S"},
                {100, "DETALLE", "S"},
                {80, "TIPO", "S"},
                {80, "CLASE", "S"},
                {80, "EMISOR", "S"},
                {70, "VALOR", "N2"},
                {70, "ANTICIPO", "N2"},
                {50, "F.EMISION", "S"},
                {50, "F.VEMCIM.", "S"},
                {50, "RNV A", "S"},
                {50, "RNV P", "S"},
                {60, "F.DEVOL.", "S"},
                {80, "PROVIN.", "S"},
                {0, "estado", "N"}}

        Funciones.InitGrid(ObjGrid, vgHeader, 6, 0, 0, 0)
    End Sub

    ''' <summary>
    ''' This handler is bound to RbtEstado1 and reloads only while the date filter is on, whereas
    ''' the RbtEstado2-4 handlers reload unconditionally.
    ''' </summary>
    Private Sub RbtPorFechas1_CheckedChanged(sender As Object, e As EventArgs) Handles RbtEstado1.CheckedChanged
        If Not ChkPorFechas.Checked Then
            Exit Sub
        End If

        LlenaGrid()
    End Sub

    Private Sub RbtPorFechas2_CheckedChanged(sender As Object, e As EventArgs) Handles RbtEstado2.CheckedChanged
        LlenaGrid()
    End Sub

    Private Sub RbtPorFechas3_CheckedChanged(sender As Object, e As EventArgs) Handles RbtEstado3.CheckedChanged
        LlenaGrid()
    End Sub

    Private Sub RbtPorFechas4_CheckedChanged(sender As Object, e As EventArgs) Handles RbtEstado4.CheckedChanged
        LlenaGrid()
    End Sub

    ''' <summary>
    ''' Shows or hides both date panels to match the check box, then reloads, since RetornaSelect
    ''' reads the dates only when the box is checked.
    ''' </summary>
    Private Sub ChkPorFechas_CheckedChanged(sender As Object, e As EventArgs) Handles ChkPorFechas.CheckedChanged
        Me.PnlPorFechas.Visible = ChkPorFechas.Checked
        Me.PnlFiltrarFechas.Visible = ChkPorFechas.Checked

        LlenaGrid()
    End Sub

    ''' <summary>
    ''' Each filter check box enables its own selector and reloads, which adds or drops that
    ''' filter's fragment.
    ''' </summary>
    Private Sub ChkFiltrarTipo_CheckedChanged(sender As Object, e As EventArgs) Handles ChkFiltrarTipo.CheckedChanged
        CmbFiltrarTipo.Enabled = ChkFiltrarTipo.Checked
        LlenaGrid()
    End Sub

    Private Sub ChkFiltrarClase_CheckedChanged(sender As Object, e As EventArgs) Handles ChkFiltrarClase.CheckedChanged
        CmbFiltrarClase.Enabled = ChkFiltrarClase.Checked
        LlenaGrid()
    End Sub

    Private Sub ChkFiltrarEmisor_CheckedChanged(sender As Object, e As EventArgs) Handles ChkFiltrarEmisor.CheckedChanged
        BtnFiltrarEmisor.Enabled = ChkFiltrarEmisor.Checked
        LlenaGrid()
    End Sub

    ''' <summary>
    ''' The date-column buttons only matter while ChkPorFechas is checked, so with it clear they
    ''' skip the query.
    ''' </summary>
    Private Sub RbtPorfechas1_CheckedChanged_1(sender As Object, e As EventArgs) Handles RbtPorfechas1.CheckedChanged
        If Not ChkPorFechas.Checked Then
            Exit Sub
        End If
        LlenaGrid()
    End Sub

    Private Sub RbtPorfechas2_CheckedChanged_1(sender As Object, e As EventArgs) Handles RbtPorfechas2.CheckedChanged
        If Not ChkPorFechas.Checked Then
            Exit Sub
        End If

        LlenaGrid()
    End Sub

    Private Sub RbtPorfechas3_CheckedChanged_1(sender As Object, e As EventArgs) Handles RbtPorfechas3.CheckedChanged
        If Not ChkPorFechas.Checked Then
            Exit Sub
        End If

        LlenaGrid()
    End Sub

    Private Sub RbtPorfechas4_CheckedChanged_1(sender As Object, e As EventArgs) Handles RbtPorfechas4.CheckedChanged
        If Not ChkPorFechas.Checked Then
            Exit Sub
        End If

        LlenaGrid()
    End Sub

    Private Sub DttDesde_ValueChanged(sender As Object, e As EventArgs) Handles DttDesde.ValueChanged
        LlenaGrid()
    End Sub

    Private Sub DttHasta_ValueChanged(sender As Object, e As EventArgs) Handles DttHasta.ValueChanged
        LlenaGrid()
    End Sub

    ''' <summary>
    ''' Reloads only when the tipo filter is active; otherwise the combo is not part of the query.
    ''' </summary>
    Private Sub CmbFiltrarTipo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbFiltrarTipo.SelectedIndexChanged
        If Not ChkFiltrarTipo.Checked Then
            Exit Sub
        End If

        LlenaGrid()
    End Sub

    Private Sub CmbFiltrarClase_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbFiltrarClase.SelectedIndexChanged
        If Not ChkFiltrarClase.Checked Then
            Exit Sub
        End If

        LlenaGrid()
    End Sub

    ''' <summary>
    ''' The picker is set to codtab 80 and returns the chosen codigo in its Tag. An empty Tag ends
    ''' the handler without changing the filter.
    ''' </summary>
    Private Sub BtnFiltrarEmisor_Click(sender As Object, e As EventArgs) Handles BtnFiltrarEmisor.Click
        SiFrmBuscarCatalogo.TxtCodTab.Text = 80
        SiFrmBuscarCatalogo.ShowDialog()

        Dim TagV As Object = SiFrmBuscarCatalogo.Tag

        If TagV.ToString.Trim.Length = 0 Then
            Exit Sub
        End If

        ' The picked codigo is turned into that entry's cedruc. That cedruc is what
        ' TxtFiltrarEmisor holds and what the query compares with grn_emisor after Val. Rows(0)
        ' expects the lookup to find the entry.
        TagV = RetornaTablaParametros("select cedruc from tablas where codemp = @codemp and codtab = 80 and codigo = @codigo", New Npgsql.NpgsqlParameter("@codemp", vgEmpresa), New Npgsql.NpgsqlParameter("@codigo", CDec(Val(TagV)))).Rows(0)("cedruc").ToString.Trim
        Me.TxtFiltrarEmisor.Text = TagV
        Me.TxtFiltrarNomEmisor.Text = Bdd.RetornaNombreTablas(80, 0, TagV)

        LlenaGrid()
    End Sub

    ''' <summary>
    ''' Reloads on every keystroke.
    ''' </summary>
    Private Sub TxtBuscaPor_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscaPor.TextChanged
        LlenaGrid()
    End Sub

    Private Sub BtnVerDatos_Click(sender As Object, e As EventArgs) Handles BtnVerDatos.Click
        If Grid1.SelectedCells.Count = 0 Then
            Exit Sub
        End If

        ' Uses the row of the first selected cell. The id is read from the bound data row rather
        ' than a visible cell, so it does not depend on column order.
        Dim Ind As Integer = Grid1.SelectedCells(0).RowIndex
        If Ind < 0 Then
            Ind = 0
        End If

        Dim IdGarantias As Double = Val(Grid1.Rows(Val(Ind)).DataBoundItem("grn_id"))

        ' The id is passed by writing it into the other form's TxtGrnId before showing it, and Tag
        ' is set to 3. The form is closed once the modal dialog returns.
        PrilaTor.Gr_Frm_Ingreso_Garantias.TxtGrnId.Text = IdGarantias
        PrilaTor.Gr_Frm_Ingreso_Garantias.Tag = 3
        PrilaTor.Gr_Frm_Ingreso_Garantias.ShowDialog()

        PrilaTor.Gr_Frm_Ingreso_Garantias.Close()
    End Sub

    Private Sub BtnIngDatos_Click(sender As Object, e As EventArgs) Handles BtnIngDatos.Click
        If Grid1.SelectedCells.Count = 0 Then
            Exit Sub
        End If

        Dim Ind As Integer = Grid1.SelectedCells(0).RowIndex
        If Ind < 0 Then
            Ind = 0
        End If

        Dim IdGarantias As Double = Val(Grid1.Rows(Val(Ind)).DataBoundItem("grn_id"))

        ' Same hand-off as BtnVerDatos, but Tag is not set and the form is not closed afterwards.
        PrilaTor.Gr_Frm_Ingreso_Detalle.TxtGrnId.Text = IdGarantias
        PrilaTor.Gr_Frm_Ingreso_Detalle.ShowDialog()
    End Sub

    Private Sub BtnCorreoElectronico_Click(sender As Object, e As EventArgs) Handles BtnCorreoElectronico.Click
        PrilaTor.Gr_Frm_Enviar_Correos.ShowDialog()
    End Sub

    Private Sub BtnImprimir_Click(sender As Object, e As EventArgs) Handles BtnImprimir.Click
        ImprimirLocal()
    End Sub

    ''' <summary>
    ''' Encodes the current filters for the report instead of passing the SQL. Estado is 0 for all
    ''' states or 2-4 per button, and Operacion is 0 when dates are off or 1-4 per date column.
    ''' Tipo, Clase and Emisor are 0, 0 and empty when unused.
    ''' </summary>
    Private Sub ImprimirLocal()
        Dim Estado As Object = 0

        If Me.RbtEstado2.Checked = True Then
            Estado = 2
        End If

        If Me.RbtEstado3.Checked = True Then
            Estado = 3
        End If

        If Me.RbtEstado4.Checked = True Then
            Estado = 4
        End If


        Dim Busca As Object = TxtBuscaPor.Text.Trim.ToUpper
        Dim SiBusca As Integer = 0
        If ChkBuscaPor.Checked = True Then
            SiBusca = 1
        End If

        Dim Operacion As Integer = 0
        Dim Desde As String = ""
        Dim Hasta As String = ""

        If ChkPorFechas.Checked = True Then
            Operacion = 1

            If RbtPorfechas2.Checked = True Then
                Operacion = 2
            End If

            If RbtPorfechas3.Checked = True Then
                Operacion = 3
            End If

            If RbtPorfechas4.Checked = True Then
                Operacion = 4
            End If

            Desde = FormatoFecha(DttDesde.Value)
            Hasta = FormatoFecha(DttHasta.Value)
        End If

        Dim Tipo As Object = 0

        If ChkFiltrarTipo.Checked Then
            Tipo = CmbFiltrarTipo.SelectedValue
        End If

        Dim Clase As Object = 0

        If ChkFiltrarClase.Checked Then
            Clase = CmbFiltrarClase.SelectedValue
        End If

        Dim Emisor As Object = ""

        If ChkFiltrarEmisor.Checked Then
            Emisor = TxtFiltrarEmisor.Text.Trim
        End If

        ' The fields follow 801 in a fixed order. For example, state 3, no search, dates off and
        ' tipo 5 give 801#3##0#0###5#0#.
        vgParametrosRep = "801#" & Estado & "#" & Busca & "#" & SiBusca & "#" & Operacion & "#" & Desde & "#" & Hasta & "#" & Tipo & "#" & Clase & "#" & Emisor
        Imprimir(vgParametrosRep)
    End Sub

    Private Sub BtnCambiaVal_Click(sender As Object, e As EventArgs) Handles BtnCambiaVal.Click

    End Sub

End Class
