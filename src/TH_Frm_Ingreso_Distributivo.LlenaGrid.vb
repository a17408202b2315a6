' Fills the form's grid with the ro_distributivo rows for one distributive code and the current
' year. Rows are grouped by unit, with a subtotal after each group and a grand total at the end.
' LlenaGrid rebuilds the columns with AddColumnas and builds one SQL string from the search box
' and the unit and regime filters. It loads the result into the shared DTableG through
' Bdd.RetornaTabla and walks it once in query order, adding header, detail and subtotal rows while
' keeping per-group and overall sums. PoneEstiloLinea styles the inserted rows,
' RepresentaNroRegistros shows the count, and InitGrid runs last on the finished grid.
Partial Public Class TH_Frm_Ingreso_Distributivo
    Inherits PrilaTor.FrmClase

    Private Sub LlenaGrid()
        ' Val reads only the leading number of the text, so "12abc" gives 12 and empty or
        ' non-numeric text gives 0, which ends the method after the reset below.
        Dim nCodigoDistributivo As Double = Val(Me.Txtcodigo_dist.Text)
        ' The data source is detached before rows and columns are cleared, so the grid is fully
        ' rebuilt from AddColumnas on every call rather than keeping rows from a previous code.
        GridView1.DataSource = Nothing
        GridView1.Rows.Clear()
        GridView1.Columns.Clear()
        AddColumnas(GridView1)
        ' The count shows 0 until data is found, so the early exit and the no-rows path both leave
        ' a zero count on screen.
        RepresentaNroRegistros(0)
        If nCodigoDistributivo = 0 Then
            Exit Sub
        Else
            ' These controls are turned off again in the no-rows branch, so they stay enabled only
            ' when the query returns something.
            ChkFiltraUG.Enabled = True
            ChkFiltraRegimen.Enabled = True
            CmdImprimir.Enabled = True
            BtnProcesar.Visible = False

            ' The default filter is a prefix match on the upper-cased employee name, with rows
            ' that have no linked person treated as 'VACANTE'. An empty search box gives like '%',
            ' which matches every row because the case expression is never null. Single quotes are
            ' doubled so the text stays inside the SQL literal.
            Dim cCondi As String = " and (case when b.descrip is null then 'VACANTE' else  upper(b.descrip) end like '" & Me.TxtBuscaPor.Text.Trim.ToUpper.Replace("'", "''") & "%') "
            ' When checked, the name filter is replaced, not combined, by a substring match
            ' anywhere in cedruc.
            If Me.ChkBuscaPor.Checked Then
                cCondi = " and upper(a.cedruc) like '%" & Me.TxtBuscaPor.Text.Trim.ToUpper.Replace("'", "''") & "%' "
            End If
            Dim nPresentaRegistros As Integer = 0
            Dim reg As Integer
            ' Two parallel sets of sums: the SubTotal set is reset at every unit change, and the
            ' TotalDistributivo set runs over all rows. Both start at 0 as Visual Basic locals.
            Dim nSueldoUnifSubTotal As Double,
                nSueldoAnualSubTotal As Double,
                n13Subtotal As Double,
                n14Subtotal As Double,
                nAportePatronalSubTotal As Double,
                nFondoReserva As Double,
                nTransporteSubTotal As Double,
                nAlimentacionSubTotal As Double,
                nSubFamiliarSubTotal As Double,
                nSubsAntiguedadSubTotal As Double,
                nJubilacionSubTotal As Double,
                nSubrogacionSubTotal As Double,
                nTotalSubTotal As Double,
                nSueldoUnifTotalDistributivo As Double,
                nSueldoAnualTotalDistributivo As Double,
                n13TotalDistributivo As Double,
                n14TotalDistributivo As Double,
                nAportePatronalTotalDistributivo As Double,
                nFondoReservaTotalDistributivo As Double,
                nTransporteTotalDistributivo As Double,
                nAlimentacionTotalDistributivo As Double,
                nSubFamiliarTotalDistributivo As Double,
                nSubsAntiguedadTotalDistributivo As Double,
                nJubilacionTotalDistributivo As Double,
                nSubrogacionTotalDistributivo As Double,
                nTotalTotalDistributivo As Double

            Dim cDireccion As String = ""
            Dim style = New DataGridViewCellStyle With {.Font = New Font(GridView1.Font.Name, GridView1.Font.Size, System.Drawing.FontStyle.Bold), .ForeColor = Color.Blue}
            Dim cCondiDireccion As String = ""
            ' Filters on the trimmed departamento code taken from the combo's SelectedValue, so a
            ' selection is needed whenever the box is checked.
            If ChkFiltraUG.Checked Then
                cCondiDireccion = " and trim(a.departamento) = '" & Me.CmbFiltraUG.SelectedValue.ToString.Trim.Replace("'", "''") & "' "
            End If

            Dim cCondiRegimen As String = ""
            If ChkFiltraRegimen.Checked Then
                ' The regime value is placed into the SQL as a number, without quotes.
                cCondiRegimen = " and a.cod_regimen = " & Me.CmbFiltraRegimen.SelectedValue.ToString.Trim & "  "
            End If

            ' The query string goes into the form-level cad. Ordering is by departamento and then
            ' by the third selected column, the employee name, so grouping below depends on rows
            ' of one unit arriving together.
            cad = "select 
        a.departamento||' - '||a.u_gestion as direccion, 
        a.cedruc,
        case when b.descrip is null then 'VACANTE' else b.descrip end as empleado,
        a.regimen,
        a.partida,
        a.crg_id,
        c.nombre as cargo,
        a.nro_meses,
        a.suelunif,
        a.remunera_anual,
        a.decimo13,
        a.decimo14,
        a.aporte_pat,
        a.valor_fr,
        a.transporte,
	    a.alimentacion,
	    a.subs_familiar,
	    a.subs_antiguedad,
	    a.jubilacion,
	    a.subrogacion,
        a.total,
        a.anio, a.codigo_dist,
        a.porcen_ap,
        a.porcen_fr,
        a.dias_habiles,
        a.valor_transporte,
        a.valor_alimentacion,
        a.porcen_sub_famil,
        a.nro_cargas,
        a.porcen_sub_antig,
        a.nro_anios,
        a.codigo_trabajo
        from ro_distributivo a
        left join rodatper b on a.cedruc = b.cedruc
        left join rocargos c on a.crg_id = c.crg_id
        where a.anio = " & vgAnio & "
        and codigo_dist = " & nCodigoDistributivo & "
        " & cCondi & "
        " & cCondiDireccion & "
        " & cCondiRegimen & " 
        order by a.departamento,3;"
            ' DTableG is shared state of the form; it keeps the last loaded result after this
            ' method returns.
            DTableG = Bdd.RetornaTabla(cad)

            ' Only this branch adds rows beyond the column setup; the else branch leaves the grid
            ' empty.
            If DTableG.Rows.Count > 0 Then
                For i = 0 To DTableG.Rows.Count - 1
                    ' A new group starts whenever the direccion text differs from the previous
                    ' row's. cDireccion starts empty, so the first row always opens a group.
                    If cDireccion <> DTableG.Rows(i)("direccion").ToString.Trim Then
                        ' The subtotal of the closing group is written only when its summed
                        ' suelunif is above zero. A group whose salaries add to 0 gets no subtotal
                        ' row, and at the first row the sums are still 0, so nothing is written
                        ' before the first header.
                        If nSueldoUnifSubTotal > 0 Then
                            reg = GridView1.Rows.Add()
                            '--- agrega un total ---
                            GridView1.Rows(reg).Cells("partida").Value = "SUBTOTAL " & cDireccion
                            GridView1.Rows(reg).Cells("suelunif").Value = nSueldoUnifSubTotal
                            GridView1.Rows(reg).Cells("remunera_anual").Value = nSueldoAnualSubTotal
                            GridView1.Rows(reg).Cells("decimo13").Value = n13Subtotal
                            GridView1.Rows(reg).Cells("decimo14").Value = n14Subtotal
                            GridView1.Rows(reg).Cells("aporte_pat").Value = nAportePatronalSubTotal
                            GridView1.Rows(reg).Cells("valor_fr").Value = nFondoReserva
                            GridView1.Rows(reg).Cells("transporte").Value = nTransporteSubTotal
                            GridView1.Rows(reg).Cells("alimentacion").Value = nAlimentacionSubTotal
                            GridView1.Rows(reg).Cells("subs_familiar").Value = nSubFamiliarSubTotal
                            GridView1.Rows(reg).Cells("subs_antiguedad").Value = nSubsAntiguedadSubTotal
                            GridView1.Rows(reg).Cells("jubilacion").Value = nJubilacionSubTotal
                            GridView1.Rows(reg).Cells("subrogacion").Value = nSubrogacionSubTotal
                            GridView1.Rows(reg).Cells("total").Value = nTotalSubTotal
                            ' Subtotal rows get crg_id 0; detail rows carry the crg_id read from
                            ' the query.
                            GridView1.Rows(reg).Cells("crg_id").Value = 0
                            PoneEstiloLinea(reg)

                        End If
                        ' Header row holding only the unit text, added after the previous subtotal
                        ' and before the new group's first detail row.
                        reg = GridView1.Rows.Add()
                        '--- agrega una direccion
                        GridView1.Rows(reg).Cells("direccion").Value = DTableG.Rows(i)("direccion").ToString.Trim
                        cDireccion = DTableG.Rows(i)("direccion").ToString.Trim
                        '--- inicializa los totales
                        nSueldoUnifSubTotal = 0
                        nSueldoAnualSubTotal = 0
                        n13Subtotal = 0
                        n14Subtotal = 0
                        nAportePatronalSubTotal = 0
                        nFondoReserva = 0
                        nTransporteSubTotal = 0
                        nAlimentacionSubTotal = 0
                        nSubFamiliarSubTotal = 0
                        nSubsAntiguedadSubTotal = 0
                        nJubilacionSubTotal = 0
                        nSubrogacionSubTotal = 0
                        nTotalSubTotal = 0
                        PoneEstiloLinea(reg)
                    End If

                    ' Detail row: text columns are trimmed strings and amount columns are
                    ' converted with Val. The query's cedruc goes into the grid column named
                    ' cedula.
                    reg = GridView1.Rows.Add()
                    GridView1.Rows(reg).Cells("direccion").Value = DTableG.Rows(i)("direccion").ToString.Trim
                    GridView1.Rows(reg).Cells("cedula").Value = DTableG.Rows(i)("cedruc").ToString.Trim
                    GridView1.Rows(reg).Cells("empleado").Value = DTableG.Rows(i)("empleado").ToString.Trim
                    GridView1.Rows(reg).Cells("cargo").Value = DTableG.Rows(i)("cargo").ToString.Trim
                    GridView1.Rows(reg).Cells("regimen").Value = DTableG.Rows(i)("regimen").ToString.Trim
                    GridView1.Rows(reg).Cells("partida").Value = DTableG.Rows(i)("partida").ToString.Trim
                    GridView1.Rows(reg).Cells("nro_meses").Value = DTableG.Rows(i)("nro_meses").ToString.Trim
                    GridView1.Rows(reg).Cells("suelunif").Value = Val(DTableG.Rows(i)("suelunif"))
                    GridView1.Rows(reg).Cells("remunera_anual").Value = Val(DTableG.Rows(i)("remunera_anual"))
                    GridView1.Rows(reg).Cells("decimo13").Value = Val(DTableG.Rows(i)("decimo13"))
                    GridView1.Rows(reg).Cells("decimo14").Value = Val(DTableG.Rows(i)("decimo14"))
                    ' Only aporte_pat, porcen_ap and codigo_trabajo go through Nvl with 0 before
                    ' Val; every other numeric field is passed straight to Val.
                    GridView1.Rows(reg).Cells("aporte_pat").Value = Val(Nvl(DTableG.Rows(i)("aporte_pat"), 0))
                    GridView1.Rows(reg).Cells("valor_fr").Value = Val(DTableG.Rows(i)("valor_fr"))
                    GridView1.Rows(reg).Cells("transporte").Value = Val(DTableG.Rows(i)("transporte"))
                    GridView1.Rows(reg).Cells("alimentacion").Value = Val(DTableG.Rows(i)("alimentacion"))
                    GridView1.Rows(reg).Cells("subs_familiar").Value = Val(DTableG.Rows(i)("subs_familiar"))
                    GridView1.Rows(reg).Cells("subs_antiguedad").Value = Val(DTableG.Rows(i)("subs_antiguedad"))
                    GridView1.Rows(reg).Cells("jubilacion").Value = Val(DTableG.Rows(i)("jubilacion"))
                    GridView1.Rows(reg).Cells("subrogacion").Value = Val(DTableG.Rows(i)("subrogacion"))
                    GridView1.Rows(reg).Cells("total").Value = Val(DTableG.Rows(i)("total"))
                    GridView1.Rows(reg).Cells("anio").Value = Val(DTableG.Rows(i)("anio"))
                    GridView1.Rows(reg).Cells("crg_id").Value = Val(DTableG.Rows(i)("crg_id"))
                    GridView1.Rows(reg).Cells("codigo_dist").Value = Val(DTableG.Rows(i)("codigo_dist"))
                    GridView1.Rows(reg).Cells("porcen_ap").Value = Val(Nvl(DTableG.Rows(i)("porcen_ap"), 0))
                    GridView1.Rows(reg).Cells("porcen_fr").Value = Val(DTableG.Rows(i)("porcen_fr"))
                    GridView1.Rows(reg).Cells("dias_habiles").Value = Val(DTableG.Rows(i)("dias_habiles"))
                    GridView1.Rows(reg).Cells("valor_transporte").Value = Val(DTableG.Rows(i)("valor_transporte"))
                    GridView1.Rows(reg).Cells("valor_alimentacion").Value = Val(DTableG.Rows(i)("valor_alimentacion"))
                    GridView1.Rows(reg).Cells("porcen_sub_famil").Value = Val(DTableG.Rows(i)("porcen_sub_famil"))
                    GridView1.Rows(reg).Cells("nro_cargas").Value = Val(DTableG.Rows(i)("nro_cargas"))
                    GridView1.Rows(reg).Cells("porcen_sub_antig").Value = Val(DTableG.Rows(i)("porcen_sub_antig"))
                    GridView1.Rows(reg).Cells("nro_anios").Value = Val(DTableG.Rows(i)("nro_anios"))
                    GridView1.Rows(reg).Cells("codigo_trabajo").Value = Val(Nvl(DTableG.Rows(i)("codigo_trabajo"), 0))


                    ' The sums use the same Val and Nvl conversions as the cells, so subtotal rows
                    ' match the detail rows above them.
                    nSueldoUnifSubTotal = nSueldoUnifSubTotal + Val(DTableG.Rows(i)("suelunif"))
                    nSueldoAnualSubTotal = nSueldoAnualSubTotal + Val(DTableG.Rows(i)("remunera_anual"))
                    n13Subtotal = n13Subtotal + Val(DTableG.Rows(i)("decimo13"))
                    n14Subtotal = n14Subtotal + Val(DTableG.Rows(i)("decimo14"))
                    nAportePatronalSubTotal = nAportePatronalSubTotal + Val(Nvl(DTableG.Rows(i)("aporte_pat"), 0))
                    nFondoReserva = nFondoReserva + Val(DTableG.Rows(i)("valor_fr"))
                    nTransporteSubTotal = nTransporteSubTotal + Val(DTableG.Rows(i)("transporte"))
                    nAlimentacionSubTotal = nAlimentacionSubTotal + Val(DTableG.Rows(i)("alimentacion"))
                    nSubFamiliarSubTotal = nSubFamiliarSubTotal + Val(DTableG.Rows(i)("subs_familiar"))
                    nSubsAntiguedadSubTotal = nSubsAntiguedadSubTotal + Val(DTableG.Rows(i)("subs_antiguedad"))
                    nJubilacionSubTotal = nJubilacionSubTotal + Val(DTableG.Rows(i)("jubilacion"))
                    nSubrogacionSubTotal = nSubrogacionSubTotal + Val(DTableG.Rows(i)("subrogacion"))
                    nTotalSubTotal = nTotalSubTotal + Val(DTableG.Rows(i)("total"))

                    ' Grand totals are summed from the detail rows directly, never from subtotal
                    ' rows. A group whose subtotal row was skipped still counts here.
                    nSueldoUnifTotalDistributivo = nSueldoUnifTotalDistributivo + Val(DTableG.Rows(i)("suelunif"))
                    nSueldoAnualTotalDistributivo = nSueldoAnualTotalDistributivo + Val(DTableG.Rows(i)("remunera_anual"))
                    n13TotalDistributivo = n13TotalDistributivo + Val(DTableG.Rows(i)("decimo13"))
                    n14TotalDistributivo = n14TotalDistributivo + Val(DTableG.Rows(i)("decimo14"))
                    nAportePatronalTotalDistributivo = nAportePatronalTotalDistributivo + Val(Nvl(DTableG.Rows(i)("aporte_pat"), 0))
                    nFondoReservaTotalDistributivo = nFondoReservaTotalDistributivo + Val(DTableG.Rows(i)("valor_fr"))
                    nTransporteTotalDistributivo = nTransporteTotalDistributivo + Val(DTableG.Rows(i)("transporte"))
                    nAlimentacionTotalDistributivo = nAlimentacionTotalDistributivo + Val(DTableG.Rows(i)("alimentacion"))
                    nSubFamiliarTotalDistributivo = nSubFamiliarTotalDistributivo + Val(DTableG.Rows(i)("subs_familiar"))
                    nSubsAntiguedadTotalDistributivo = nSubsAntiguedadTotalDistributivo + Val(DTableG.Rows(i)("subs_antiguedad"))
                    nJubilacionTotalDistributivo = nJubilacionTotalDistributivo + Val(DTableG.Rows(i)("jubilacion"))
                    nSubrogacionTotalDistributivo = nSubrogacionTotalDistributivo + Val(DTableG.Rows(i)("subrogacion"))
                    nTotalTotalDistributivo = nTotalTotalDistributivo + Val(DTableG.Rows(i)("total"))
                Next i
                ' The last group has no following unit change to trigger its subtotal, so it is
                ' written here under the same above-zero rule. Example: unit A with salaries 500
                ' and 600 and unit B with 700 give header A, two rows, subtotal 1100, header B,
                ' one row, subtotal 700.
                If nSueldoUnifSubTotal > 0 Then
                    reg = GridView1.Rows.Add()
                    '--- agrega un total ---
                    GridView1.Rows(reg).Cells("partida").Value = "SUBTOTAL " & cDireccion
                    GridView1.Rows(reg).Cells("suelunif").Value = nSueldoUnifSubTotal
                    GridView1.Rows(reg).Cells("remunera_anual").Value = nSueldoAnualSubTotal
                    GridView1.Rows(reg).Cells("decimo13").Value = n13Subtotal
                    GridView1.Rows(reg).Cells("decimo14").Value = n14Subtotal
                    GridView1.Rows(reg).Cells("aporte_pat").Value = nAportePatronalSubTotal
                    GridView1.Rows(reg).Cells("valor_fr").Value = nFondoReserva
                    GridView1.Rows(reg).Cells("transporte").Value = nTransporteSubTotal
                    GridView1.Rows(reg).Cells("alimentacion").Value = nAlimentacionSubTotal
                    GridView1.Rows(reg).Cells("subs_familiar").Value = nSubFamiliarSubTotal
                    GridView1.Rows(reg).Cells("subs_antiguedad").Value = nSubsAntiguedadSubTotal
                    GridView1.Rows(reg).Cells("jubilacion").Value = nJubilacionSubTotal
                    GridView1.Rows(reg).Cells("subrogacion").Value = nSubrogacionSubTotal
                    GridView1.Rows(reg).Cells("total").Value = nTotalSubTotal
                    GridView1.Rows(reg).Cells("crg_id").Value = 0
                    PoneEstiloLinea(reg)
                End If
                ' Total holds the row index returned by Rows.Add and is used as an index below.
                Dim Total As Object = GridView1.Rows.Add()
                '--- ingresa el total del distributivo ----
                GridView1.Rows(Total).Cells("direccion").Value = ""
                GridView1.Rows(Total).Cells("cedula").Value = ""
                GridView1.Rows(Total).Cells("empleado").Value = ""
                GridView1.Rows(Total).Cells("cargo").Value = ""
                GridView1.Rows(Total).Cells("regimen").Value = ""
                ' The grand-total label goes in the partida column, like the SUBTOTAL labels. In
                ' the example above every amount column would read 1800 for suelunif. No crg_id is
                ' set on this row.
                GridView1.Rows(Total).Cells("partida").Value = "TOTAL DISTRIBUTIVO"
                GridView1.Rows(Total).Cells("suelunif").Value = nSueldoUnifTotalDistributivo
                GridView1.Rows(Total).Cells("remunera_anual").Value = nSueldoAnualTotalDistributivo
                GridView1.Rows(Total).Cells("decimo13").Value = n13TotalDistributivo
                GridView1.Rows(Total).Cells("decimo14").Value = n14TotalDistributivo
                GridView1.Rows(Total).Cells("aporte_pat").Value = nAportePatronalTotalDistributivo
                GridView1.Rows(Total).Cells("valor_fr").Value = nFondoReservaTotalDistributivo
                GridView1.Rows(Total).Cells("transporte").Value = nTransporteTotalDistributivo
                GridView1.Rows(Total).Cells("alimentacion").Value = nAlimentacionTotalDistributivo
                GridView1.Rows(Total).Cells("subs_familiar").Value = nSubFamiliarTotalDistributivo
                GridView1.Rows(Total).Cells("subs_antiguedad").Value = nSubsAntiguedadTotalDistributivo
                GridView1.Rows(Total).Cells("jubilacion").Value = nJubilacionTotalDistributivo
                GridView1.Rows(Total).Cells("subrogacion").Value = nSubrogacionTotalDistributivo
                GridView1.Rows(Total).Cells("total").Value = nTotalTotalDistributivo
                PoneEstiloLinea(Total)
                ' Counts only the query rows, not header or total rows: the example above shows 3
                ' even though the grid has 8 rows.
                RepresentaNroRegistros(DTableG.Rows.Count)
            Else
                ' With no matching rows, the filters and print button are disabled, so a filter
                ' that matches nothing also disables the checkboxes that could loosen it.
                ChkFiltraUG.Enabled = False
                ChkFiltraRegimen.Enabled = False
                CmdImprimir.Enabled = False
                ' The process button is offered here only when nParametro is 0 or 2; for other
                ' values it stays hidden from the step at the top.
                If nParametro = 0 Or nParametro = 2 Then
                    BtnProcesar.Visible = True
                End If
                ' Marks the no-rows case so the following check does not apply.
                nPresentaRegistros = -1
            End If
            ' nPresentaRegistros stays 0 only when rows were found. In that case, with nParametro
            ' 0 or 2, BtnProcesar is shown again, so for those values it ends visible on both
            ' paths.
            If nPresentaRegistros = 0 Then
                If nParametro = 0 Or nParametro = 2 Then
                    BtnProcesar.Visible = True
                End If
            End If
            ' Runs after all rows and styles are in place, on both the filled and the empty
            ' outcome; it is skipped only by the early exit for code 0.
            InitGrid(GridView1)

        End If
    End Sub
End Class
