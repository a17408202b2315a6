Imports Npgsql
''' <summary>
''' Lets the user browse accounting movements and SPI detail lines together, filtered by movement
''' type, state, date range, text and SPI link, shows their total and prints the matching report.
''' </summary>
Public Class Co_Frm_Consulta_de_Movimientos
    Inherits FrmClaseDialogo

    ''' <summary>
    ''' The combos and date pickers are filled before the first LlenaGrid, because the query reads
    ''' their selections. The initial dates come from Funciones.RetornaFechaReportes with codes 3
    ''' and 2.
    ''' </summary>
    Private Sub Co_Frm_Consulta_de_Movimientos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Funciones.LlenaComboTipoMovimientos(CmbTipoMov)
        Funciones.CargarCombos(CmbEstados, 2, 0, "", 0, 0)
        DttFechaIni.Value = Funciones.RetornaFechaReportes(3, 0)
        DttFechaFin.Value = Funciones.RetornaFechaReportes(2, 0)

        LlenaGrid()

    End Sub
    ''' <summary>
    ''' Rebuilds the grid from scratch on every call. It resets the record count, unbinds the grid
    ''' and disables CmdAceptar, then re-enables printing and rebinds only if the query returns
    ''' rows, so an empty result leaves a blank grid and a zero count.
    ''' </summary>
    Private Sub LlenaGrid()

        RepresentaNroRegistros(0)

        Dim cBuscaPor As String = Trim(UCase(TxtBuscaPor.Text))

        Grid1.DataSource = Nothing
        CmdAceptar.Enabled = False

        Dim cFechaIni As Object = Funciones.FormatoFecha(DttFechaIni.Value)
        cad = RetornaSelectCompleto()

        ' RsSql and cad are shared form-level variables, overwritten on each refresh.
        RsSql = Bdd.RetornaTabla(cad)
        If RsSql.Rows.Count > 0 Then
            CmdAceptar.Enabled = True
            Grid1.DataSource = RsSql
            RepresentaNroRegistros(RsSql.Rows.Count)
        End If

        ' Runs even when nothing was bound; VisualizaColumnas then finds fewer than 14 columns and
        ' does nothing.
        InitGrid(Grid1)

        ' Sums the tot_deb column of the bound rows, counting nulls as 0; for example, rows of
        ' 100.5, null and 20 give 120.5 before formatting.
        Dim TotValor As Double = 0
        For Each rw As DataGridViewRow In Grid1.Rows
            TotValor += Val(Funciones.Nvl((rw.Cells("tot_deb").Value), 0))
        Next
        TxtTotal.Text = Funciones.FormatoNumeroSepara(TotValor, 0)
    End Sub
    Private Sub InitGrid(ByVal ObjGrid As DataGridView)

        ' The 14 headers line up by position with the 14 columns of the query (docum, num_com,
        ' estado, fec_asi, des_cab, tot_deb, beneficiario, spi, nro_factura, fechafac, cre_por,
        ' fec_cre, mod_por, fec_mod), so adding a column to one needs the other changed too.
        vgHeader = {{70, "ASIENTO", "S"},
                    {100, "CPBTE.", "S"},
                    {80, "ESTADO", "S"},
                    {70, "FECHA", "S"},
                    {320, "DESCRIPCIÓN", "S"},
                    {70, "VALOR", "N2"},
                    {165, "BENEFICIARIO", "S"},
                    {70, "SPI", "S"},
                    {115, "NRO. FACTURA", "S"},
                    {70, "FEC. FACT.", "S"},
                    {150, "CREADO", "S"},
                    {70, "FEC. CREADO", "S"},
                    {150, "MODIFICADO", "S"},
                    {80, "FEC. MODIF.", "S"}}

        Funciones.InitGrid(ObjGrid, vgHeader, 7, 0, 0, 0)

        ' The last six columns (invoice and audit data) start hidden unless ChkVerMasColumnas is
        ' ticked.
        If ChkVerMasColumnas.Checked = False And ObjGrid.Columns.Count >= 14 Then VisualizaColumnas(False)

    End Sub
    ''' <summary>
    ''' Columns 8 to 13 are NRO. FACTURA, FEC. FACT., CREADO, FEC. CREADO, MODIFICADO and FEC.
    ''' MODIF.; the guard skips the call when the grid is unbound or has fewer columns.
    ''' </summary>
    Private Sub VisualizaColumnas(ByVal bValorTF As Boolean)

        If Grid1.Columns.Count < 14 Then Exit Sub
        Grid1.Columns(8).Visible = bValorTF
        Grid1.Columns(9).Visible = bValorTF
        Grid1.Columns(10).Visible = bValorTF
        Grid1.Columns(11).Visible = bValorTF
        Grid1.Columns(12).Visible = bValorTF
        Grid1.Columns(13).Visible = bValorTF


    End Sub
    ''' <summary>
    ''' Builds a UNION ALL of two selects: cadH over cocabmov headers and cadE over codetspi lines.
    ''' Both share the same date, state and type filters but use different columns for the text
    ''' search.
    ''' </summary>
    Private Function RetornaSelectCompleto()
        Try

            Dim cTipoMov As String = CmbTipoMov.SelectedValue
            ' No selected type becomes an empty string, which turns off the type filter below.
            If cTipoMov = Nothing Then cTipoMov = ""

            Dim cFechaIni As Object = Funciones.FormatoFecha(DttFechaIni.Value)
            Dim cFechaFinA As Object = Funciones.FormatoFecha(DttFechaFin.Value)

            Dim cConemov As String = "(select max(ciu.descrip) from codetmov, ciu " &
                                     "where codetmov.codemp = ciu.codemp and codetmov.cod_cli = cedruc and codetmov.codemp = a.codemp and " &
                                     "codetmov.anio = a.anio and codetmov.sig_tip = a.sig_tip and codetmov.acu_tip = a.acu_tip) "

            Dim cTipoDoc As String = ""
            ' Prefix match on the type code: selecting "CP" produces a.sig_tip like 'CP%'.
            If cTipoMov.Trim.Length > 0 Then cTipoDoc = " and a.sig_tip like '" & cTipoMov & "%' "

            Dim cFiltroEstado As String = ""
            ' A state value of 0 or less means all states, so no filter is added.
            If CmbEstados.SelectedValue > 0 Then cFiltroEstado = " and a.estado = " & CmbEstados.SelectedValue & " "

            Dim cBuscaRefe As String = ""
            Dim cBuscaRefh As String = ""
            ' Two versions of the text filter exist because cocabmov searches des_cab, while
            ' codetspi searches its concept and the beneficiary name. Quotes are doubled so the
            ' text stays inside the SQL literal.
            If Txtdes_cab.Text.Trim.Length > 0 Then
                cBuscaRefe = " and upper(des_cab) like '%" & Txtdes_cab.Text.Trim.ToUpper.Replace("'", "''") & "%' "
                cBuscaRefh = " and (upper(a.concepto) like '%" & Txtdes_cab.Text.Trim.ToUpper.Replace("'", "''") & "%' or upper(c.descrip) like '%" & Txtdes_cab.Text.Trim.ToUpper.Replace("'", "''") & "%' ) "
            End If


            Dim cFiltroCP As String = ""
            ' The SPI-link filter applies only while PnlCP is shown and only to the cocabmov
            ' branch. RadioButton2 keeps movements with no linked SPI line, RadioButton3 keeps
            ' only linked ones, and RadioButton1 adds nothing.
            If PnlCP.Visible = True Then
                If RadioButton2.Checked = True Then cFiltroCP = " and (d.sig_tip is null or d.sig_tip = '' ) "
                If RadioButton3.Checked = True Then cFiltroCP = " and (d.sig_tip is not null and d.sig_tip <> '' ) "
            End If

            ' The invoice number and date columns are empty character casts, so this branch has
            ' the same column count and compatible types as cadH in the union.
            Dim cadE As Object = "select a.sig_tip||' '||a.acu_tip as docum, cast(a.sig_tip1||'-'||a.acu_tip1 as character(30)) as num_com, " &
                               "b.descrip as estado, d.fec_asi, a.concepto as des_cab,  a.valor  as tot_deb, c.descrip  as beneficiario, " &
                               "a.sig_tip1||' '||a.acu_tip1 as spi, " &
                               "cast('' as character(20)) as nro_factura, cast('' as character(10)) as fechafac, " &
                               "cast(e.nomb_usu||' - '||e.descrip as character(150)) as cre_por, d.fec_cre as fec_cre, cast(f.nomb_usu||' - '||f.descrip as character(150)) as mod_por, " &
                               "d.fec_mod as fec_mod " &
                                "from codetspi a " &
                                "left join tablas b on a.codemp = b.codemp and b.codtab = 2 and b.codigo > 0 and a.estado = b.codigo " &
                                "left join ciu c on a.codemp = c.codemp and a.cedruc = c.cedruc " &
                                "left join cocabspi d on a.codemp = d.codemp and a.anio = d.anio and a.sig_tip = d.sig_tip and a.acu_tip = d.acu_tip " &
                                "left  join usuarios e on d.cre_por = cast(e.cod_usu as character(6)) " &
                                "left  join usuarios f on d.mod_por = cast(f.cod_usu as character(6)) " &
                                "Where " & Funciones.GetEmp("a", 0, 0, "") & " " &
                                "and a.fecspi between '" & cFechaIni & "' and '" & cFechaFinA & "' " & cFiltroEstado & cTipoDoc & cBuscaRefh

            ' Joining codetmov can repeat a header once per detail line. The invoice date is
            ' therefore taken with max(), and every other output column (1–9 and 11–14) is
            ' grouped, which collapses each header back to one row.
            Dim cadH As Object = "Select a.sig_tip||' '||a.acu_tip as docum, a.num_com, b.descrip as estado, a.fec_asi, a.des_cab, a.tot_deb,  " &
                                "c.descrip as beneficiario, " &
                                "d.sig_tip||' '||d.acu_tip as spi, " &
                                "cast(a.establecimiento||'-'||a.puntoemision||'-'||LPAD(CAST(a.secuencial AS CHARACTER(9)),9 , '0') as character(25))  as nro_factura, " &
                                "cast(max(g.fechafac) as character(10)) as fechafac, " &
                                "cast(e.nomb_usu||' - '||e.descrip as character(150)) as cre_por, a.fec_cre, " &
                                "cast(f.nomb_usu||' - '||f.descrip as character(150)) as mod_por, a.fec_mod " &
                                "from cocabmov a " &
                                "left join tablas b on a.codemp = b.codemp and b.codtab = 2 and b.codigo > 0 and a.estado = b.codigo " &
                                "left join ciu c on a.codemp = c.codemp and c.cedruc <> '' and a.cedruc = c.cedruc " &
                                "left join codetspi d on a.codemp = d.codemp and a.anio = d.anio and a.sig_tip = d.sig_tip1 and a.acu_tip = d.acu_tip1 " &
                                "left  join usuarios e on a.cre_por = cast(e.cod_usu as character(6)) " &
                                "left  join usuarios f on a.mod_por = cast(f.cod_usu as character(6)) " &
                                "left  join codetmov g on a.codemp = g.codemp and a.anio = g.anio and a.sig_tip = g.sig_tip and a.acu_tip = g.acu_tip " &
                                "Where " & Funciones.GetEmp("a", 0, 0, "") & " " &
                                "and a.fec_asi between '" & cFechaIni & "' and '" & cFechaFinA & "' " & cFiltroEstado & cTipoDoc & cBuscaRefe & cFiltroCP & " group by 1, 2, 3, 4, 5, 6, 7, 8, 9, 11, 12, 13, 14 "

            ' UNION ALL keeps rows from both sources even when identical; the result is sorted by
            ' document and then by voucher number.
            cad = cadH & " union all " & cadE & " order by 1, 2"

            Return cad

        Catch ex As Exception
        End Try

    End Function


    ''' <summary>
    ''' Each of these filter controls requeries the database on every change, including every
    ''' keystroke in the text boxes.
    ''' </summary>
    Private Sub TxtBuscaPor_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBuscaPor.TextChanged
        LlenaGrid()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        LlenaGrid()
    End Sub

    ''' <summary>
    ''' Only shows or hides PnlCP (for AS, CP and MC) and BtnImpCps (hidden when no type is chosen);
    ''' it does not refresh the grid itself.
    ''' </summary>
    Private Sub CmbTipoMov_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbTipoMov.SelectedIndexChanged
        Try
            PnlCP.Visible = False
            BtnImpCps.Visible = True
            If CmbTipoMov.SelectedValue = "AS" Or CmbTipoMov.SelectedValue = "CP" Or CmbTipoMov.SelectedValue = "MC" Then PnlCP.Visible = True
            If CmbTipoMov.SelectedValue.ToString.Trim.Length = 0 Then BtnImpCps.Visible = False

        Catch ex As Exception
        End Try
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        LlenaGrid()
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        LlenaGrid()
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        LlenaGrid()
    End Sub

    Private Sub Txtdes_cab_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txtdes_cab.TextChanged
        LlenaGrid()
    End Sub

    ''' <summary>
    ''' Only toggles column visibility on the existing data, with no new query.
    ''' </summary>
    Private Sub ChkVerMasColumnas_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkVerMasColumnas.CheckedChanged
        VisualizaColumnas(ChkVerMasColumnas.Checked)
    End Sub

    Private Sub CmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAceptar.Click
        ImprimirLocal(1)
    End Sub

    Private Sub BtnImpCps_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImpCps.Click
        ImprimirLocal(2)
    End Sub
    ''' <summary>
    ''' Sends the current filters to Funciones.Imprimir as a '#'-separated string. The first field
    ''' selects the report, and report 1 carries one extra trailing field. Reading the controls here
    ''' mirrors RetornaSelectCompleto, so the printed report follows the same selections as the
    ''' grid.
    ''' </summary>
    Private Sub ImprimirLocal(ByVal nQueReporte As Integer)

        Dim cTipoMov As String = CmbTipoMov.SelectedValue
        If cTipoMov = Nothing Then cTipoMov = ""

        Dim cFechaIni As Object = Funciones.FormatoFecha(DttFechaIni.Value)
        Dim cFechaFin As Object = Funciones.FormatoFecha(DttFechaFin.Value)

        Dim cTipoDoc As String = ""
        If cTipoMov.Trim.Length > 0 Then cTipoDoc = " and a.sig_tip like '" & cTipoMov & "%' "

        Dim nEstado As Integer = 0
        ' As in the grid query, 0 means no state filter.
        If CmbEstados.SelectedValue > 0 Then nEstado = CmbEstados.SelectedValue

        Dim cBuscaRefe As String = ""
        Dim cBuscaRefh As String = ""
        If Txtdes_cab.Text.Trim.Length > 0 Then
            cBuscaRefe = " and upper(des_cab) like '%" & Txtdes_cab.Text.Trim.ToUpper & "%' "
            cBuscaRefh = " and (upper(a.concepto) like '%" & Txtdes_cab.Text.Trim.ToUpper & "%' or upper(c.descrip) like '%" & Txtdes_cab.Text.Trim.ToUpper & "%' ) "
        End If


        ' Encodes the SPI-link radio buttons as 0 (no filter or panel hidden), 1 (without SPI) and
        ' 2 (with SPI) for the report.
        Dim nFiltroCP As Integer = 0
        If PnlCP.Visible = True Then
            If RadioButton2.Checked = True Then nFiltroCP = 1
            If RadioButton3.Checked = True Then nFiltroCP = 2
        End If
        If nQueReporte = 1 Then
            ' The raw upper-cased search text is passed rather than a SQL fragment, so the report
            ' applies its own filter.
            vgParametrosRep = "129#" & cTipoMov & "#" & cFechaIni & "#" & cFechaFin & "#" & nEstado & "#" & Txtdes_cab.Text.Trim.ToUpper & "#" & nFiltroCP & "#0"
        Else
            vgParametrosRep = "134#" & cTipoMov & "#" & cFechaIni & "#" & cFechaFin & "#" & nEstado & "#" & Txtdes_cab.Text.Trim.ToUpper & "#" & nFiltroCP
        End If
        Funciones.Imprimir(vgParametrosRep)

    End Sub

End Class
