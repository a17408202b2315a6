''' <summary>
''' Builds a budget report grid for a cut-off date by querying the ced_presupuestaria_new table
''' function, in one of two layouts. Panel1.Tag, set to 1 or 2 by the two radio buttons, picks the
''' gastos or ingresos layout. Level, account segment, text and unit controls are turned into extra
''' WHERE clauses. After each load, the rows marked ult_cue = "S" are highlighted, and the totals of
''' leaf or selected-level rows go into the text boxes under the grid. ChkActivaForm stays unchecked
''' during Load so that combo events fired while loading cannot run a query. Printing and the
''' balance lookup reuse the same control state.
''' </summary>
Public Class Pr_Frm_Cedula_Presupuestaria
    ''' <summary>
    ''' Start position (1-based) and length of the selected level's segment inside cuenta.
    ''' LlenaFiltrosNivel sets them, and both grid loads read them when ChkFiltro is checked.
    ''' </summary>
    Dim nlInicio, nlLongitud As Integer
    ''' <summary>
    ''' Bold font created on first use and shared by both summing routines for leaf rows.
    ''' </summary>
    Dim ftNegrita As Font
    Private Sub Pr_Frm_Cedula_Presupuestaria_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' While unchecked, LlenaGrid exits at once, so the combo loads below cannot trigger
        ' queries before the date and levels are set.
        ChkActivaForm.Checked = False
        DttFecha.Value = RetornaFechaReportes(2, 0)
        CargaComboNivelPresupuesto(CmbNiveles, Val(Panel1.Tag))
        CargarComboUnidadGestion(Cmbniv_ug)
        ChkActivaForm.Checked = True
        MueveTextos()
    End Sub
    Private Sub LlenaGrid()
        ' The ingresos path is only reached through here, so it relies on this guard too.
        If ChkActivaForm.Checked = False Then Exit Sub
        If Val(Panel1.Tag) = 2 Then LlenaGrid_Ingresos() : Exit Sub
        RepresentaNroRegistros(0)
        Grid1.DataSource = Nothing
        CmdImprimir01.Enabled = False

        Dim fecha = FormatoFecha(DttFecha.Value)
        Dim lstring_Tipo_maxEstablecimiento = Val(Panel1.Tag)
        Dim lstring_cadena_filtro_codigo, lstring_filtro_nivel As String

        ' Matches a prefix of either the account code or the uppercased name; single quotes are
        ' doubled so they stay inside the SQL literal. Empty text gives like '%', which keeps
        ' every row.
        lstring_cadena_filtro_codigo = " and (cuenta like '" & TxtBuscaPor.Text.Trim.ToUpper.Replace("'", "''") & "%' or upper(nom_cue) like '" & TxtBuscaPor.Text.Trim.ToUpper.Replace("'", "''") & "%') "

        Dim vlPar_TipoFiltro As Object = CmbNiveles.SelectedValue
        ' Unchecked "solo nivel" shows every level up to the selected one (niv_cue <= 3 for level
        ' 3); checked shows only that level.
        lstring_filtro_nivel = " and niv_cue " & IIf(ChkSoloNivel.Checked = False, "<=", "=") & " " & vlPar_TipoFiltro & " "
        ' With no level selected, the clause built above is discarded and all levels are returned.
        If vlPar_TipoFiltro = Nothing Then lstring_filtro_nivel = ""

        Dim lstring_cadena_filtro_Otros As String = ""

        '20171206 mejora para filtrar por el digito del otro sub clasificador
        If ChkFiltro.Checked = True Then lstring_cadena_filtro_Otros = " and substring(cuenta," & nlInicio & ", " & nlLongitud & ") = '" & CmbFiltro.SelectedValue & "' "

        '20171206 mejora para filtrar por la entidad operativa
        Dim lstring_rbl As String = ""
        ' The unit filter applies only when the combo value is numeric and positive, so a zero or
        ' non-numeric entry means all units.
        If Val(Cmbniv_ug.SelectedValue) > 0 Then lstring_rbl = " and niv_ug = '" & Cmbniv_ug.SelectedValue & "' "

        ' The table function receives the company, the formatted date, the layout type from
        ' Panel1.Tag and 0. The column order here must match the vgHeader entries in InitGrid.
        cad = "Select cuenta, nom_cue, 
        asig_ini, reformas, codificado, 
        certificado, anticipo, comprometido, 
        devengado, por_comprometer_real, por_devengar, pagado, 
        comprometido_mes, devengado_mes,
        tot_asig_ini, tot_reformas, tot_codificado, tot_certificado, tot_anticipo, 
        tot_comprometido, tot_devengado, tot_por_comprometer_real, tot_por_devengar, tot_pagado, 
        tot_comprometido_mes, tot_devengado_mes, ult_cue, niv_cue  
        from ced_presupuestaria_new('" & vgEmpresa & "', '" & fecha & "', " & lstring_Tipo_maxEstablecimiento & ", 0) 
        where cuenta <> '' " & lstring_filtro_nivel & lstring_cadena_filtro_Otros & lstring_cadena_filtro_codigo & lstring_rbl & "order by cuenta "

        RsDet = RetornaTabla(cad)
        ' With no rows, the grid stays unbound and printing stays disabled, but InitGrid and the
        ' totals still run, so every total box shows zero.
        If RsDet.Rows.Count > 0 Then
            CmdImprimir01.Enabled = True
            RepresentaNroRegistros(RsDet.Rows.Count)
            Grid1.DataSource = RsDet
        End If
        InitGrid(Grid1)
        Txttot_por_comprometer_real.Visible = True
        Txttot_por_devengar.Visible = True
        Txttot_pagado.Visible = True
        Sumatoria_MarcaUltimoNivel()

    End Sub

    Private Sub InitGrid(ByVal ObjGrid As DataGridView)
        ' The name column normally takes 120 and the anticipo column is hidden. With anticipos
        ' shown it becomes 40 + 80, so the overall width is unchanged.
        Dim ancho As Integer = 120
        Dim ncol_anti As Integer = 0
        '20181215 Mejora para analizar columna de anticipos
        If ChkVerAnticipos.Checked = True Then ancho = 40 : ncol_anti = 80

        ' One entry per selected column in the same order, 28 in all. Entries with width 0 keep
        ' the tot_* and marker columns hidden but still present for the summing code.
        vgHeader = {{200, "PARTIDA", "S"}, {ancho, "NOMBRE", "S"}, {80, "ASIG. INI", "N2"}, {80, "REFORMA", "N2"}, {80, "CODIFICADO", "N2"},
            {80, "CERTIFICADO", "N2"}, {ncol_anti, "ANTICIPO", "N2"}, {80, "COMPROM.", "N2"},
            {80, "DEVENG.", "N2"}, {80, "POR COMP.", "N2"}, {80, "POR DEVEN.", "N2"}, {80, "PAGADO", "N2"},
            {0, "comprometido_mes", "N2"}, {0, "devengado_mes", "N2"},
            {0, "tot_asig_ini", "N2"}, {0, "PAGADO", "N2"}, {0, "PAGADO", "N2"}, {0, "PAGADO", "N2"}, {0, "PAGADO", "N2"}, {0, "PAGADO", "N2"}, {0, "PAGADO", "N2"},
            {0, "PAGADO", "N2"}, {0, "PAGADO", "N2"}, {0, "PAGADO", "N2"}, {0, "PAGADO", "N2"}, {0, "PAGADO", "N2"},
            {0, "ult_cue", "S"}, {0, "niv_cue", "N0"}}
        Funciones.InitGrid(ObjGrid, vgHeader, 7, 0, 0, 0)
        MueveTextos()
    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        ' Tag 1 makes LlenaGrid take the gastos path, and reloading the level combo fits the
        ' levels to that type before the grid is refilled.
        Panel1.Tag = 1
        TxtBuscaPor.Text = ""
        CargaComboNivelPresupuesto(CmbNiveles, Val(Panel1.Tag))
        LlenaGrid()
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        Panel1.Tag = 2
        TxtBuscaPor.Text = ""
        CargaComboNivelPresupuesto(CmbNiveles, Val(Panel1.Tag))
        LlenaGrid()
    End Sub

    Private Sub TxtBuscaPor_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscaPor.TextChanged
        ' Searching while typing only happens when ChkLimite50 is checked; otherwise the search
        ' waits for CmdAceptar.
        If ChkLimite50.Checked = True Then LlenaGrid()
    End Sub

    Private Sub CmbNiveles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbNiveles.SelectedIndexChanged
        ChkSoloNivel.Text = "Solo Nivel " & CmbNiveles.SelectedValue

        ' Recomputes the segment offsets and filter values for the new level before the grid
        ' reloads, so the ChkFiltro clause uses the right substring.
        LlenaFiltrosNivel(CmbNiveles.SelectedValue, Val(Panel1.Tag))

        LlenaGrid()
    End Sub

    Private Sub LlenaGrid_Ingresos()
        RepresentaNroRegistros(0)
        Grid1.DataSource = Nothing
        CmdImprimir01.Enabled = False

        Dim fecha = FormatoFecha(DttFecha.Value)
        Dim lstring_Tipo_maxEstablecimiento = Val(Panel1.Tag)
        Dim lstring_cadena_filtro_codigo, lstring_filtro_nivel, lstring_filtro_otros, lstring_filtro_cadTxt As String

        Dim vlPar_TipoFiltro As Object = CmbNiveles.SelectedValue
        ' Same level rule as the gastos path; here there is no unit filter.
        lstring_filtro_nivel = " and niv_cue " & IIf(ChkSoloNivel.Checked = False, "<=", "=") & " " & vlPar_TipoFiltro & " "
        If vlPar_TipoFiltro = Nothing Then lstring_filtro_nivel = ""

        '20171206 mejora para filtrar por el digito del otro sub clasificador
        lstring_filtro_otros = ""
        If ChkFiltro.Checked = True Then lstring_filtro_otros = " and substring(cuenta," & nlInicio & ", " & nlLongitud & ") = '" & CmbFiltro.SelectedValue & "' "

        lstring_filtro_cadTxt = " and (cuenta like '" & TxtBuscaPor.Text.Trim.ToUpper.Replace("'", "''") & "%' or upper(nom_cue) like '" & TxtBuscaPor.Text.Trim.ToUpper.Replace("'", "''") & "%') "

        ' Selects 17 columns, fewer than the gastos query; InitGrid_Ingresos lists exactly these
        ' in the same order.
        cad = "Select cuenta, nom_cue, 
        asig_ini, reformas, codificado, 
        devengado, 
        recaudado, 
        por_devengar, 
        tot_asig_ini, tot_reformas, tot_codificado,  
        tot_devengado, tot_recaudado, tot_por_devengar, ult_cue, niv_cue 
        from ced_presupuestaria_new('" & vgEmpresa & "', '" & fecha & "', " & lstring_Tipo_maxEstablecimiento & ", 0) 
        where cuenta <> '' " & lstring_filtro_nivel & lstring_filtro_otros & lstring_filtro_cadTxt & "order by cuenta "

        RsDet = RetornaTabla(cad)
        If RsDet.Rows.Count > 0 Then
            CmdImprimir01.Enabled = True
            RepresentaNroRegistros(RsDet.Rows.Count)
            Grid1.DataSource = RsDet
        End If

        InitGrid_Ingresos(Grid1)
        ' The three gastos-only total boxes are hidden here; the summing routine reuses the other
        ' boxes for ingresos values.
        Txttot_por_comprometer_real.Visible = False
        Txttot_por_devengar.Visible = False
        Txttot_pagado.Visible = False
        Sumatoria_MarcaUltimoNivel_Ingresos()
    End Sub

    Private Sub InitGrid_Ingresos(ByVal ObjGrid As DataGridView)
        ' Same scheme as InitGrid, but without the anticipo column, so ChkVerAnticipos has no
        ' effect here.
        vgHeader = {{200, "PARTIDA", "S"}, {120, "NOMBRE", "S"}, {80, "ASIG. INI", "N2"}, {80, "REFORMA", "N2"}, {80, "CODIFICADO", "N2"},
            {80, "DEVENG.", "N2"}, {80, "RECAUD.", "N2"}, {80, "POR DEVEN.", "N2"},
            {0, "tot_asig_ini", "N2"}, {0, "tot_reformas", "N2"}, {0, "tot_codificado", "N2"},
            {0, "tot_devengado", "N2"}, {0, "tot_recaudado", "N2"}, {0, "tot_por_devengar", "N2"},
            {0, "ult_cue", "S"}, {0, "niv_cue", "N0"}}
        Funciones.InitGrid(ObjGrid, vgHeader, 7, 0, 0, 0)
    End Sub

    Private Sub ChkSoloNivel_CheckedChanged(sender As Object, e As EventArgs) Handles ChkSoloNivel.CheckedChanged

        LlenaGrid()
    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        LlenaGrid()
    End Sub

    Private Sub Sumatoria_MarcaUltimoNivel()
        Dim lNivel_UltimoCuenta As Integer = 0
        ' The selected level, compared to niv_cue below to decide which non-leaf rows count toward
        ' the totals.
        Dim lNivel_EvaluarSelect As Object = CmbNiveles.SelectedValue
        Dim lTot_asig_ini, lTot_reformas, lTot_codificado, lTot_certificado, lTot_anticipo As Double
        Dim lTot_comprometido, lTot_devengado, lTot_por_comprometer_real, lTot_por_devengar, lTot_pagados As Double

        lTot_asig_ini = 0 : lTot_reformas = 0 : lTot_codificado = 0 : lTot_certificado = 0 : lTot_anticipo = 0
        lTot_comprometido = 0 : lTot_devengado = 0 : lTot_por_comprometer_real = 0 : lTot_por_devengar = 0 : lTot_pagados = 0

        If ftNegrita Is Nothing Then ftNegrita = New Font(Font, FontStyle.Bold)
        For Each row As DataGridViewRow In Grid1.Rows
            lNivel_UltimoCuenta = 0
            ' Leaf rows are shown in blue bold so they stand out from the grouping rows.
            If row.Cells("ult_cue").Value = "S" Then : row.DefaultCellStyle.ForeColor = Color.Blue : row.DefaultCellStyle.Font = ftNegrita : End If
            If row.Cells("ult_cue").Value = "S" Then
                lNivel_UltimoCuenta = 1
            Else
                ' A row counts when it is a leaf or sits at the selected level. Example with level
                ' 3 selected: a level-2 leaf and three level-3 rows are all added, while level-1
                ' rows are skipped.
                If row.Cells("niv_cue").Value = lNivel_EvaluarSelect Then lNivel_UltimoCuenta = 1
            End If

            If lNivel_UltimoCuenta = 1 Then
                ' Cell values are added through late binding, so they must convert to Double.
                lTot_asig_ini += row.Cells("asig_ini").Value
                lTot_reformas += row.Cells("reformas").Value
                lTot_codificado += row.Cells("codificado").Value
                lTot_certificado += row.Cells("certificado").Value
                lTot_anticipo += row.Cells("anticipo").Value
                lTot_comprometido += row.Cells("comprometido").Value
                lTot_devengado += row.Cells("devengado").Value
                lTot_por_comprometer_real += row.Cells("por_comprometer_real").Value
                lTot_por_devengar += row.Cells("por_devengar").Value
                lTot_pagados += row.Cells("pagado").Value
            End If

        Next
        Txttot_asig_ini.Text = FormatoNumeroSepara(lTot_asig_ini, 0)
        Txttot_reformas.Text = FormatoNumeroSepara(lTot_reformas, 0)
        Txttot_codificado.Text = FormatoNumeroSepara(lTot_codificado, 0)
        Txttot_certificado.Text = FormatoNumeroSepara(lTot_certificado, 0)
        Txttot_anticipo.Text = FormatoNumeroSepara(lTot_anticipo, 0)
        Txttot_comprometido.Text = FormatoNumeroSepara(lTot_comprometido, 0)
        Txttot_devengado.Text = FormatoNumeroSepara(lTot_devengado, 0)
        Txttot_por_comprometer_real.Text = FormatoNumeroSepara(lTot_por_comprometer_real, 0)
        Txttot_por_devengar.Text = FormatoNumeroSepara(lTot_por_devengar, 0)
        Txttot_pagado.Text = FormatoNumeroSepara(lTot_pagados, 0)
    End Sub

    ''' <summary>
    ''' nNivelBusca is the level from CmbNiveles, and nTipoBusca is the layout type (1 or 2).
    ''' </summary>
    Private Sub LlenaFiltrosNivel(ByVal nNivelBusca As Integer, ByVal nTipoBusca As Integer)
        Dim ldt_rango As DataTable
        nlLongitud = 0
        nlInicio = 0
        Dim lstring_nombre_filtro As String = ""

        ' Reads the segment length and description configured for this level. With no row found,
        ' the length stays 0 and the checkbox label ends with no name.
        cad = "select lon_est, des_est from prestcta where " & GetEmp("", 0, 0, "") & " and identifi = " & nTipoBusca & " and niv_est = " & nNivelBusca & ";"
        ldt_rango = RetornaTabla(cad)

        If ldt_rango.Rows.Count > 0 Then
            nlLongitud = Val(ldt_rango.Rows(0)("lon_est"))
            lstring_nombre_filtro = ldt_rango.Rows(0)("des_est").ToString.Trim
        End If

        ChkFiltro.Text = "Filtrar por " & lstring_nombre_filtro

        ' The start offset adds the lengths of all lower levels plus one character for each of
        ' them. Example: levels 1 and 2 of lengths 1 and 2 give 2 + 3 = 5, so the segment starts
        ' at position 6.
        cad = "select (count(*) + sum(lon_est)) as retorna From prestcta Where " & GetEmp("", 0, 0, "") & " and identifi = " & nTipoBusca & " and niv_est < " & nNivelBusca
        nlInicio = Val(RetornaUnValor(cad)) + 1

        ' Distinct segment values found among accounts at this level become the choices in
        ' CmbFiltro.
        cad = "select substring(cuenta," & nlInicio & ", " & nlLongitud & ") as filtro from prplacta 
            where " & GetEmp("", 0, 0, "") & "
            and identifi = " & nTipoBusca & "
            and niv_cue = " & nNivelBusca & "
            group by 1
            order by 1"

        Dim dt_filtro_datos As New DataTable
        dt_filtro_datos = RetornaTabla(cad)
        CmbFiltro.DataSource = dt_filtro_datos
        CmbFiltro.ValueMember = "filtro"
        CmbFiltro.DisplayMember = "filtro"
    End Sub

    Private Sub ChkFiltro_CheckedChanged(sender As Object, e As EventArgs) Handles ChkFiltro.CheckedChanged
        ' The combo is only usable while the segment filter is on; the filter is read again at the
        ' next grid load.
        CmbFiltro.Enabled = ChkFiltro.Checked
    End Sub

    Private Sub ChkVerAnticipos_CheckedChanged(sender As Object, e As EventArgs) Handles ChkVerAnticipos.CheckedChanged
        ' Only resizes an existing gastos grid, using the same 120 or 40/80 widths as InitGrid, so
        ' it avoids a query.
        If Grid1.Columns.Count <= 0 OrElse Val(Panel1.Tag) = 2 Then Exit Sub
        Grid1.Columns(1).Width = 120
        Grid1.Columns(6).Width = 0
        '20181215 Mejora para analizar columna de anticipos
        If ChkVerAnticipos.Checked = True Then Grid1.Columns(1).Width = 40 : Grid1.Columns(6).Width = 80
        MueveTextos()
    End Sub

    ''' <summary>
    ''' Places the first five total boxes at y = 472, 80 apart, under their columns; the other boxes
    ''' keep their placement.
    ''' </summary>
    Private Sub MueveTextos()
        Txttot_anticipo.Visible = False
        Dim ancho As Integer = 80
        ' Without anticipos the boxes start at 355 (asig_ini 355, reformas 435, codificado 515,
        ' certificado 595), and the anticipo box stays hidden.
        Dim lef As Integer = 275 + ancho
        Dim top As Integer = 472

        Txttot_asig_ini.Location = New Point(lef, top)
        lef = lef + ancho
        Txttot_reformas.Location = New Point(lef, top)
        lef = lef + ancho
        Txttot_codificado.Location = New Point(lef, top)
        lef = lef + ancho
        Txttot_certificado.Location = New Point(lef, top)
        lef = lef + ancho
        Txttot_anticipo.Location = New Point(lef, top)

        ' Showing anticipos narrows the name column by 80, so the boxes shift left by 80 (275 to
        ' 595) and the anticipo box fills the last slot.
        If ChkVerAnticipos.Checked = True Then
            Txttot_anticipo.Visible = True
            lef = 275
            Txttot_asig_ini.Location = New Point(lef, top)
            lef = lef + ancho
            Txttot_reformas.Location = New Point(lef, top)
            lef = lef + ancho
            Txttot_codificado.Location = New Point(lef, top)
            lef = lef + ancho
            Txttot_certificado.Location = New Point(lef, top)
            lef = lef + ancho
            Txttot_anticipo.Location = New Point(lef, top)
        End If

    End Sub
    Private Sub CmdImprimir01_Click(sender As Object, e As EventArgs) Handles CmdImprimir01.Click
        Imprimir_local()
    End Sub
    Private Sub Imprimir_local()
        Dim lstring_cedula_segundo_nombre As String = ""
        Dim lstring_extras, lstring_tipo_ing_gto As String
        lstring_cedula_segundo_nombre = ""
        lstring_extras = ""
        lstring_tipo_ing_gto = ""
        If Val(Panel1.Tag) = 2 Then lstring_tipo_ing_gto = "INGRESOS"
        ' Only gastos adds the "#1" and "#0" extras, so the two report types get a different
        ' number of '#' fields.
        If Val(Panel1.Tag) = 1 Then lstring_tipo_ing_gto = "GASTOS" : lstring_cedula_segundo_nombre = "#1" : lstring_extras = "#0"
        ' Records the report name before printing.
        RegistraAuditoria_Rpt("CEDULA PRESUPUESTARIA DE " & lstring_tipo_ing_gto, 0)

        ' These values are sent as fields: the solo-nivel flag as 0 or 1, then the selected level,
        ' not Panel1.Tag.
        Dim lTipoFechaCorte As Object = IIf(ChkSoloNivel.Checked = False, 0, 1)
        Dim lstring_Tipo_maxEstablecimiento = CmbNiveles.SelectedValue
        Dim lstring_cadena_filtro_codigo As String = ""
        If ChkFiltro.Checked = True Then lstring_cadena_filtro_codigo = CmbFiltro.SelectedValue
        Dim lstring_cadena_filtro_establecimiento As String = ""
        If Val(Cmbniv_ug.SelectedValue) > 0 Then lstring_cadena_filtro_establecimiento = Cmbniv_ug.SelectedValue

        ' Example for gastos on date F, level 3, no text, no segment and no unit:
        ' "F#0#3###1#0#0#". The same case for ingresos gives "F#0#3###0#".
        Dim lstring_filtros = FormatoFecha(DttFecha.Value) & "#" & lTipoFechaCorte & "#" & lstring_Tipo_maxEstablecimiento & "#" & Trim(TxtBuscaPor.Text) & "#" & lstring_cadena_filtro_codigo & lstring_cedula_segundo_nombre & lstring_extras & "#0#" & lstring_cadena_filtro_establecimiento

        ' Prefix 201 for ingresos and 202 for gastos picks the report that Imprimir runs.
        If Val(Panel1.Tag) = 2 Then vgParametrosRep = "201#" & lstring_filtros
        If Val(Panel1.Tag) = 1 Then vgParametrosRep = "202#" & lstring_filtros
        Imprimir(vgParametrosRep)
    End Sub

    Private Sub BtnVerSaldo_Click(sender As Object, e As EventArgs) Handles BtnVerSaldo.Click
        If Grid1.CurrentRow Is Nothing Then Exit Sub
        ' Takes the account from the bound data row, not the displayed cell, and passes it to the
        ' balance form through its Tag.
        Dim lsCtaBuscar As String = Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("cuenta").ToString.Trim
        Pr_Frm_Consulta_Saldo_Disponible.Tag = lsCtaBuscar
        ' Shown modally, then closed so the default form instance is released after the dialog
        ' returns.
        Pr_Frm_Consulta_Saldo_Disponible.ShowDialog()
        Pr_Frm_Consulta_Saldo_Disponible.Close()
    End Sub

    Private Sub Grid1_Enter(sender As Object, e As EventArgs) Handles Grid1.Enter

    End Sub

    Private Sub Grid1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.RowEnter
        Try
            Dim nRow As Integer = e.RowIndex
            ' Any exception here, for instance from a row with no bound item, is caught and
            ' ignored, which leaves the button state unchanged.
            Dim lultima_cuenta As String = Grid1.Rows(nRow).DataBoundItem("ult_cue").ToString.Trim
            BtnVerSaldo.Enabled = False
            ' The balance lookup is enabled only for leaf accounts in the gastos layout.
            If lultima_cuenta = "S" And Val(Panel1.Tag) = 1 Then BtnVerSaldo.Enabled = True
        Catch ex As Exception

        End Try

    End Sub
    '20190122 SOLO PARA INGRESOS
    Private Sub Sumatoria_MarcaUltimoNivel_Ingresos()
        Dim lNivel_UltimoCuenta As Integer = 0
        ' Same counting rule as Sumatoria_MarcaUltimoNivel, but with the six ingresos amounts.
        Dim lNivel_EvaluarSelect As Object = CmbNiveles.SelectedValue
        Dim lTot_asig_ini, lTot_reformas, lTot_codificado As Double
        Dim lTot_devengado, lTot_recaudado, lTot_por_devengar As Double

        lTot_asig_ini = 0 : lTot_reformas = 0 : lTot_codificado = 0
        lTot_devengado = 0 : lTot_recaudado = 0 : lTot_por_devengar = 0

        If ftNegrita Is Nothing Then ftNegrita = New Font(Font, FontStyle.Bold)
        For Each row As DataGridViewRow In Grid1.Rows
            lNivel_UltimoCuenta = 0
            If row.Cells("ult_cue").Value = "S" Then : row.DefaultCellStyle.ForeColor = Color.Blue : row.DefaultCellStyle.Font = ftNegrita : End If
            If row.Cells("ult_cue").Value = "S" Then
                lNivel_UltimoCuenta = 1
            Else
                If row.Cells("niv_cue").Value = lNivel_EvaluarSelect Then lNivel_UltimoCuenta = 1
            End If

            If lNivel_UltimoCuenta = 1 Then
                lTot_asig_ini += row.Cells("asig_ini").Value
                lTot_reformas += row.Cells("reformas").Value
                lTot_codificado += row.Cells("codificado").Value
                lTot_devengado += row.Cells("devengado").Value
                lTot_recaudado += row.Cells("recaudado").Value
                lTot_por_devengar += row.Cells("por_devengar").Value
            End If

        Next
        Txttot_asig_ini.Text = FormatoNumeroSepara(lTot_asig_ini, 0)
        Txttot_reformas.Text = FormatoNumeroSepara(lTot_reformas, 0)
        Txttot_codificado.Text = FormatoNumeroSepara(lTot_codificado, 0)
        ' The gastos boxes are reused: the devengado total goes in the certificado box, recaudado
        ' in comprometido, and por_devengar in devengado.
        Txttot_certificado.Text = FormatoNumeroSepara(lTot_devengado, 0)
        Txttot_comprometido.Text = FormatoNumeroSepara(lTot_recaudado, 0)
        Txttot_devengado.Text = FormatoNumeroSepara(lTot_por_devengar, 0)

    End Sub

End Class
