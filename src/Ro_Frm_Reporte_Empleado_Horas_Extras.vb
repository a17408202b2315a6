''' <summary>
''' Builds an on-screen overtime pay report. It reads payments from payrolls that have overtime
''' records in the chosen date range, groups them by regimen and employee, and fills Grid1 with
''' detail rows, employee and regimen subtotals, and grand totals shown in three text boxes. Load
''' sets the date range, loads the regimen combo, then fills the grid, and changing the dates,
''' regimen or search text refills it from scratch. LlenaGrid recreates the columns with AddColumnas
''' before adding rows, so every Cells name it writes must match a column created there. The print
''' button sends the same filters to Imprimir as a '#'-separated string.
''' </summary>
Public Class Ro_Frm_Reporte_Empleado_Horas_Extras
    Private Sub Ro_Frm_Reporte_Empleado_Horas_Extras_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The dates are set before the combo is loaded because CargarComboRegimen reads them to
        ' limit the regimen list to that range; changing them can also raise the ValueChanged
        ' handlers, so LlenaGrid may run before the combo has any data.
        FechaDesde.Value = RetornaFechaReportes(1, 0)
        FechaHasta.Value = RetornaFechaReportes(2, 0)
        ' The combo is filled only here, so later date changes refill the grid but do not rebuild
        ' the regimen list.
        Call CargarComboRegimen(CmbRegimen)

        LlenaGrid()
    End Sub
    ''' <summary>
    ''' Rebuilds the whole grid on every call: it clears the columns and rows, runs one grouped
    ''' query, walks the sorted rows while emitting group headers and subtotals, and writes the
    ''' grand totals.
    ''' </summary>
    Private Sub LlenaGrid()
        Call AddColumnas(Grid1)
        Call RepresentaNroRegistros(0)
        Grid1.DataSource = Nothing

        Dim ldesde As Object = FormatoFecha(FechaDesde.Value)
        Dim lhasta As Object = FormatoFecha(FechaHasta.Value)

        Dim lRegimen As String = ""

        ' Three levels of running sums: per regimen, per employee (the lRubro variables), and for
        ' the whole report.
        Dim lRegimen_total_ingreso As Double = 0
        Dim lRegimen_total_descuento As Double = 0
        Dim lRegimen_total_neto As Double = 0

        Dim lrubrosDesc As String = ""

        Dim lRubro_total_ingreso As Double = 0
        Dim lRubro_total_descuento As Double = 0
        Dim lRubro_total_neto As Double = 0

        Dim tTotal_ingreso As Double = 0
        Dim tTotal_descuento As Double = 0
        Dim tTotal_neto As Double = 0

        Dim sParama_regimen As String = ""

        Try
            If CmbRegimen.SelectedValue > 0 Then
                sParama_regimen = " and b.regimen = " & CmbRegimen.SelectedValue & " "
            End If
        Catch ex As Exception
            sParama_regimen = ""
        End Try

        ' By default the text matches anywhere in the upper-cased employee name; with the checkbox
        ' set it matches inside cedruc instead, without upper-casing. Single quotes are doubled so
        ' the text stays inside the SQL literal.
        Dim SsqlAdd As String = " and upper(b.descrip) like '%" & TxtBuscaPor.Text.Trim.ToUpper.Replace("'", "''") & "%' "
        If ChkBuscaPor.Checked = True Then
            SsqlAdd = " and a.cedruc like '%" & TxtBuscaPor.Text.Trim.Replace("'", "''") & "%' "
        End If
        ' Each result row is one employee in one month: i_d 2 adds to ingreso, i_d 1 to
        ' descuentos, and neto is their difference, so payments of 100 (i_d 2) and 30 (i_d 1) give
        ' 100, 30 and 70. Only payments whose roingdes.valor is 0 are counted, and the ordering by
        ' regimen, cedruc and month is what the control breaks below rely on.
        cad = "select b.regimen||' - '||f.descrip as regimen, substring(a.cedruc,1,10) as cedruc, b.descrip,
		date_part('month',date(c.fec_ini)) as mes,
		date_part('month',date(c.fec_ini)) ||' - '||d.nmes as nmes,
		sum(case when a.i_d = 2 then a.valor else 0 end) as ingreso,
		sum(case when a.i_d = 1 then a.valor else 0 end) as descuentos,
		sum(case when a.i_d = 2 then a.valor else 0 end - case when a.i_d = 1 then a.valor else 0 end) as neto
		from ropagos a
		left join rodatper b on a.cedruc = b.cedruc 
		left join rodatrol c on a.idrol = c.id
		left join meses d on date_part('month',date(c.fec_ini))  = d.mes 
		left join roingdes e on a.i_d = e.tipo and a.rubro = e.secuen
		left join tablas f on f.codtab = 88 and f.codigo> 0 and b.regimen = f.codigo
		where a.idrol in(
			select a.idrol
			from rohorext a
			left join rodatrol b on a.idrol = b.id
			where b.fec_ini between '" & ldesde & "' and '" & lhasta & "'
		)
		and e.valor = 0 " & sParama_regimen & "  " & SsqlAdd & "
		group by 1, 2, 3, 4, 5
		order by 1, 2, 4;"
        RsDet = RetornaTabla(cad)
        If RsDet.Rows.Count > 0 Then
            For i As Integer = 0 To RsDet.Rows.Count - 1

                'subtotal por rubro y totales generales
                If lrubrosDesc <> RsDet.Rows(i).Item("descrip").ToString.Trim Then
                    ' The employee break is keyed on the name (descrip), not the cedula. Its
                    ' subtotal prints only when that employee's income is above 0, so the first
                    ' row prints nothing, and an employee with deductions only gets no subtotal or
                    ' separator line.
                    If lRubro_total_ingreso > 0 Then
                        Dim nLinea As Integer = Grid1.Rows.Add()
                        Grid1.Rows(nLinea).Cells("nombre").Value = "SUBTOTAL " & lrubrosDesc
                        Grid1.Rows(nLinea).Cells("ingresos").Value = FormatoNumeroSepara(lRubro_total_ingreso, 0)
                        Grid1.Rows(nLinea).Cells("descuentos").Value = FormatoNumeroSepara(lRubro_total_descuento, 0)
                        Grid1.Rows(nLinea).Cells("neto").Value = FormatoNumeroSepara(lRubro_total_neto, 0)
                        PoneEstiloLinea(nLinea, 0)
                        Call LineaSepara()
                    End If

                    ' Resetting after the subtotal is printed keeps each employee's sums separate;
                    ' without it the totals would carry over.
                    lrubrosDesc = RsDet.Rows(i).Item("descrip").ToString.Trim
                    lRubro_total_ingreso = 0
                    lRubro_total_descuento = 0
                    lRubro_total_neto = 0
                End If

                'subtotal por regimen y totales generales
                If lRegimen <> RsDet.Rows(i).Item("regimen").ToString.Trim Then
                    ' Checked after the employee break, so an employee subtotal always comes
                    ' before the subtotal of the regimen that just ended. The same income-above-0
                    ' rule applies, and a header row with the new regimen name follows.
                    If lRegimen_total_ingreso > 0 Then
                        Dim nLinea As Integer = Grid1.Rows.Add()
                        Grid1.Rows(nLinea).Cells("nombre").Value = "SUBTOTAL " & lRegimen
                        Grid1.Rows(nLinea).Cells("ingresos").Value = FormatoNumeroSepara(lRegimen_total_ingreso, 0)
                        Grid1.Rows(nLinea).Cells("descuentos").Value = FormatoNumeroSepara(lRegimen_total_descuento, 0)
                        Grid1.Rows(nLinea).Cells("neto").Value = FormatoNumeroSepara(lRegimen_total_neto, 0)
                        Call PoneEstiloLinea(nLinea, 1)
                    End If

                    Dim nnLinea As Integer = Grid1.Rows.Add()
                    Grid1.Rows(nnLinea).Cells("nombre").Value = RsDet.Rows(i).Item("regimen").ToString.Trim
                    lRegimen = RsDet.Rows(i).Item("regimen").ToString.Trim
                    lRegimen_total_ingreso = 0
                    lRegimen_total_descuento = 0
                    lRegimen_total_neto = 0
                    Call PoneEstiloLinea(nnLinea, 1)
                End If

                ' Detail cells show the query values as raw strings; only subtotal rows and the
                ' total boxes go through FormatoNumeroSepara.
                Dim nLinea1 As Integer = Grid1.Rows.Add()
                Grid1.Rows(nLinea1).Cells("cedula").Value = RsDet.Rows(i).Item("cedruc").ToString.Trim
                Grid1.Rows(nLinea1).Cells("nombre").Value = RsDet.Rows(i).Item("descrip").ToString.Trim
                Grid1.Rows(nLinea1).Cells("mes").Value = RsDet.Rows(i).Item("nmes").ToString.Trim
                Grid1.Rows(nLinea1).Cells("ingresos").Value = RsDet.Rows(i).Item("ingreso").ToString.Trim
                Grid1.Rows(nLinea1).Cells("descuentos").Value = RsDet.Rows(i).Item("descuentos").ToString.Trim
                Grid1.Rows(nLinea1).Cells("neto").Value = RsDet.Rows(i).Item("neto").ToString.Trim

                ' The invariant culture always writes '.' as the decimal separator, which Val
                ' parses regardless of system settings, so "125.50" adds 125.5. A DBNull becomes
                ' an empty string, which Val reads as 0.
                lRegimen_total_ingreso += Val(Convert.ToString(RsDet.Rows(i).Item("ingreso"), System.Globalization.CultureInfo.InvariantCulture))
                lRegimen_total_descuento += Val(Convert.ToString(RsDet.Rows(i).Item("descuentos"), System.Globalization.CultureInfo.InvariantCulture))
                lRegimen_total_neto += Val(Convert.ToString(RsDet.Rows(i).Item("neto"), System.Globalization.CultureInfo.InvariantCulture))

                lRubro_total_ingreso += Val(Convert.ToString(RsDet.Rows(i).Item("ingreso"), System.Globalization.CultureInfo.InvariantCulture))
                lRubro_total_descuento += Val(Convert.ToString(RsDet.Rows(i).Item("descuentos"), System.Globalization.CultureInfo.InvariantCulture))
                lRubro_total_neto += Val(Convert.ToString(RsDet.Rows(i).Item("neto"), System.Globalization.CultureInfo.InvariantCulture))

                ' Grand totals add every detail row, including employees and regimens whose
                ' subtotals were skipped for having no income.
                tTotal_ingreso += Val(Convert.ToString(RsDet.Rows(i).Item("ingreso"), System.Globalization.CultureInfo.InvariantCulture))
                tTotal_descuento += Val(Convert.ToString(RsDet.Rows(i).Item("descuentos"), System.Globalization.CultureInfo.InvariantCulture))
                tTotal_neto += Val(Convert.ToString(RsDet.Rows(i).Item("neto"), System.Globalization.CultureInfo.InvariantCulture))
            Next
            'subtotal por rubro y totales generales
            If lRubro_total_ingreso > 0 Then
                Dim nLinea As Integer = Grid1.Rows.Add()
                Grid1.Rows(nLinea).Cells("nombre").Value = "SUBTOTAL " & lrubrosDesc
                Grid1.Rows(nLinea).Cells("ingresos").Value = FormatoNumeroSepara(lRubro_total_ingreso, 0)
                Grid1.Rows(nLinea).Cells("descuentos").Value = FormatoNumeroSepara(lRubro_total_descuento, 0)
                Grid1.Rows(nLinea).Cells("neto").Value = FormatoNumeroSepara(lRubro_total_neto, 0)
                PoneEstiloLinea(nLinea, 0)
            End If
            'subtotal por regimen y totales generales
            If lRegimen_total_ingreso > 0 Then
                Dim nLinea As Integer = Grid1.Rows.Add()
                Grid1.Rows(nLinea).Cells("nombre").Value = "SUBTOTAL " & lRegimen
                Grid1.Rows(nLinea).Cells("ingresos").Value = FormatoNumeroSepara(lRegimen_total_ingreso, 0)
                Grid1.Rows(nLinea).Cells("descuentos").Value = FormatoNumeroSepara(lRegimen_total_descuento, 0)
                Grid1.Rows(nLinea).Cells("neto").Value = FormatoNumeroSepara(lRegimen_total_neto, 0)
                Call PoneEstiloLinea(nLinea, 1)
            End If
        End If

        ' With no rows the totals stay at 0 and the grid keeps only its columns.
        Txttotal_ingresos.Text = FormatoNumeroSepara(tTotal_ingreso, 0)
        Txttotal_descuentos.Text = FormatoNumeroSepara(tTotal_descuento, 0)
        Txttotal_neto.Text = FormatoNumeroSepara(tTotal_neto, 0)

        ' Runs after the rows are added, applying headers, widths and formats to the columns
        ' AddColumnas created.
        Call InitGrid(Grid1)
    End Sub

    Private Sub InitGrid(ByVal ObjGrid As DataGridView)
        ' Each entry gives width, header text and a format code, one per column in the order
        ' AddColumnas adds them; "N2" formats the three amount columns.
        vgHeader = New String(,) {{100, "CEDULA", "S"},
                                  {400, "NOMBRE", "S"},
                                  {100, "MES", "S"},
                                  {100, "INGRESOS", "N2"},
                                  {100, "DESCUENTO", "N2"},
                                  {100, "NETO", "N2"}}

        Funciones.InitGrid(ObjGrid, vgHeader, 0, 0, 0, 0)
    End Sub

    ''' <summary>
    ''' Creates the six named, non-sortable text columns; disabling sorting keeps subtotals and
    ''' headers next to the rows they summarize.
    ''' </summary>
    Private Sub AddColumnas(ByVal ObjGrid As DataGridView)

        ObjGrid.Rows.Clear()
        ObjGrid.Columns.Clear()

        Dim ReadOnlyCol As Boolean = False
        Dim columna1 As New DataGridViewTextBoxColumn With {.Name = "cedula", .SortMode = DataGridViewColumnSortMode.NotSortable}
        Dim columna2 As New DataGridViewTextBoxColumn With {.Name = "nombre", .SortMode = DataGridViewColumnSortMode.NotSortable}
        Dim columna3 As New DataGridViewTextBoxColumn With {.Name = "mes", .SortMode = DataGridViewColumnSortMode.NotSortable}
        Dim columna4 As New DataGridViewTextBoxColumn With {.Name = "ingresos", .SortMode = DataGridViewColumnSortMode.NotSortable}
        Dim columna5 As New DataGridViewTextBoxColumn With {.Name = "descuentos", .SortMode = DataGridViewColumnSortMode.NotSortable}
        Dim columna6 As New DataGridViewTextBoxColumn With {.Name = "neto", .SortMode = DataGridViewColumnSortMode.NotSortable}

        ObjGrid.Columns.Add(columna1)
        ObjGrid.Columns.Add(columna2)
        ObjGrid.Columns.Add(columna3)
        ObjGrid.Columns.Add(columna4)
        ObjGrid.Columns.Add(columna5)
        ObjGrid.Columns.Add(columna6)
    End Sub

    ''' <summary>
    ''' Applies a bold font and a color to every cell of one row: option 1 is dark red (regimen
    ''' headers and subtotals), 2 is cadet blue, and 0 or any other value is blue (employee
    ''' subtotals and separators).
    ''' </summary>
    Private Sub PoneEstiloLinea(ByVal nNroLinea As Object, ByVal nOpcion As Object)
        Dim Colorcito As Color = New Color
        Dim TamanioFont = Grid1.Font.Size
        Colorcito = Color.Blue

        If nOpcion = 1 Then
            Colorcito = Color.DarkRed
        End If
        If nOpcion = 2 Then
            Colorcito = Color.CadetBlue
        End If
        Dim estilo As New DataGridViewCellStyle With {
            .Font = New Font(Grid1.Font.Name, Grid1.Font.Size, FontStyle.Bold),
            .ForeColor = Colorcito
        }
        Grid1.Rows(nNroLinea).Cells("cedula").Style = estilo
        Grid1.Rows(nNroLinea).Cells("nombre").Style = estilo
        Grid1.Rows(nNroLinea).Cells("mes").Style = estilo
        Grid1.Rows(nNroLinea).Cells("ingresos").Style = estilo
        Grid1.Rows(nNroLinea).Cells("descuentos").Style = estilo
        Grid1.Rows(nNroLinea).Cells("neto").Style = estilo
    End Sub

    ''' <summary>
    ''' Each keystroke runs the full query again and rebuilds the grid.
    ''' </summary>
    Private Sub TxtBuscaPor_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscaPor.TextChanged
        LlenaGrid()
    End Sub
    Sub CargarComboRegimen(ByVal sCombo As ComboBox)

        Dim sdesde As Object = FormatoFecha(FechaDesde.Value)
        Dim shasta As Object = FormatoFecha(FechaHasta.Value)

        ' Unbinding first lets the new table replace the old list completely.
        sCombo.DataSource = Nothing

        Dim Sadd_todos As String = " union all select cast(0 as numeric(8)) as codigo, trim(cast('TODOS' as character(50))) as nombre_regimen  "
        sql = "select b.regimen as codigo, b.regimen||' - '||f.descrip as nombre_regimen
		from ropagos a
		left join rodatper b on a.cedruc = b.cedruc 
		left join roingdes e on a.i_d = e.tipo and a.rubro = e.secuen
		left join tablas f on f.codtab = 88 and f.codigo> 0 and b.regimen = f.codigo
		where a.idrol in(
			select a.idrol
			from rohorext a
			left join rodatrol b on a.idrol = b.id
			where b.fec_ini between '" & sdesde & "' and '" & shasta & "'
		)
		and e.valor = 0
		group by 1, 2
		" & Sadd_todos & "
		order by 1;"
        RsSql = RetornaTabla(sql)
        'CARGO LOS DATOS
        sCombo.DataSource = RsSql
        ' ValueMember is set after DataSource, so selection events raised while binding can see a
        ' DataRowView rather than a code; LlenaGrid's Try handles that case.
        sCombo.ValueMember = "codigo"
        sCombo.DisplayMember = "nombre_regimen"
        sCombo.Text = "..."
    End Sub

    Private Sub CmbRegimen_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbRegimen.SelectedIndexChanged
        LlenaGrid()
    End Sub

    Private Sub FechaDesde_ValueChanged(sender As Object, e As EventArgs) Handles FechaDesde.ValueChanged
        LlenaGrid()
    End Sub

    Private Sub FechaHasta_ValueChanged(sender As Object, e As EventArgs) Handles FechaHasta.ValueChanged
        LlenaGrid()
    End Sub

    ''' <summary>
    ''' Passes the current filters to the printed report in a fixed order: from date, to date,
    ''' regimen code, 1 or 0 for the search-by-cedula checkbox, and the search text.
    ''' </summary>
    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        Dim desde As Object = FormatoFecha(FechaDesde.Value)
        Dim hasta As Object = FormatoFecha(FechaHasta.Value)
        Dim lRegimen As Double = Val(CmbRegimen.SelectedValue)
        ' The search text is upper-cased here even when the checkbox selects a cedula search.
        Dim cBuscaPor As String = TxtBuscaPor.Text.Trim.ToUpper
        Dim camposOrdenar As Object = IIf(ChkBuscaPor.Checked = True, 1, 0)
        'REPORTE
        vgParametrosRep = "436#" & desde & "#" & hasta & "#" & lRegimen & "#" & camposOrdenar & "#" & cBuscaPor
        Call Imprimir(vgParametrosRep)
    End Sub

    ''' <summary>
    ''' Adds a row of '=' characters, 15 per column and 30 in the wider name column, styled like an
    ''' employee subtotal; it is called only after an employee subtotal inside the loop.
    ''' </summary>
    Private Sub LineaSepara()
        Dim Caracter As String = "="
        Dim NumVeces As Integer = 15
        Dim nLinea As Integer = Grid1.Rows.Add()
        Grid1.Rows(nLinea).Cells("cedula").Value = "".PadLeft(NumVeces, CChar(Caracter))
        Grid1.Rows(nLinea).Cells("nombre").Value = "".PadLeft(NumVeces * 2, CChar(Caracter))
        Grid1.Rows(nLinea).Cells("mes").Value = "".PadLeft(NumVeces, CChar(Caracter))
        Grid1.Rows(nLinea).Cells("ingresos").Value = "".PadLeft(NumVeces, CChar(Caracter))
        Grid1.Rows(nLinea).Cells("descuentos").Value = "".PadLeft(NumVeces, CChar(Caracter))
        Grid1.Rows(nLinea).Cells("neto").Value = "".PadLeft(NumVeces, CChar(Caracter))
        Call PoneEstiloLinea(nLinea, 0)
    End Sub

    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
    End Sub
End Class
