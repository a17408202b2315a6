''' <summary>
''' Summarises collection detail lines per concept over a date range and, when the user checkbox is
''' ticked, for one user only. It also sends the same filters to a printed report. Editing the
''' search text, toggling the user filter, picking a user or pressing execute all rerun LlenaGrid.
''' That method rebuilds the query from the current control values and recomputes the totals. The
''' query text and results pass through shared variables cad, RsTmp, RsSql and vgParametrosRep, so
''' each call overwrites the previous contents.
''' </summary>
Public Class Re_Frm_Reporte_por_Concepto
    Private Sub Re_Frm_Reporte_por_Concepto_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        DttDesde.Value = RetornaFechaReportes(3, 0)
        DttHasta.Value = RetornaFechaReportes(2, 0)
        LlenaCombo()
    End Sub

    Private Sub CmdImprimir01_Click(sender As Object, e As EventArgs) Handles CmdImprimir01.Click
        Dim xBuscarPor As String
        Dim xFechaD As Object
        Dim xFechaH As Object
        Dim xCodUsu As Int32 = 0
        xBuscarPor = TxtBuscaPor.Text.Trim.ToUpper

        xFechaD = FormatoFecha(DttDesde.Value)
        xFechaH = FormatoFecha(DttHasta.Value)
        If ChkVerUsuarios.Checked = True Then
            ' When the filter is off, the user code stays 0 and is sent as 0.
            xCodUsu = Cmbusuarios.SelectedValue
        End If

        ' Fields are joined by # in a fixed order: leading code, from date, to date, upper-cased
        ' search prefix, user code.
        vgParametrosRep = "710#" & xFechaD & "#" & xFechaH & "#" & xBuscarPor & "#" & xCodUsu
        Imprimir(vgParametrosRep)
    End Sub
    Private Sub TxtBuscaPor_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscaPor.TextChanged
        LlenaGrid()
    End Sub
    Private Sub LlenaCombo()
        ' Gives one row per user code found in rerecauda. The left join leaves the label null for
        ' codes with no usuarios record.
        cad = "select a.cod_usu, cast(b.nomb_usu||' - '||b.descrip as character(50)) as usuario from rerecauda a left join usuarios b on a.cod_usu = b.cod_usu group by 1, 2 order by 2"
        RsTmp = RetornaTabla(cad)
        With Cmbusuarios
            .DataSource = RsTmp
            .ValueMember = "cod_usu"
            .DisplayMember = "usuario"
        End With
    End Sub
    Private Sub LlenaGrid()
        Dim xBuscarPor As String
        Dim xFechaD As Object
        Dim xFechaH As Object
        Dim xFiltro1 As String
        Dim xFiltro2 As String
        Dim xFiltro3 As String
        Dim nFactura As Object
        RepresentaNroRegistros(0)
        xBuscarPor = TxtBuscaPor.Text.Trim.ToUpper
        Grid1.DataSource = Nothing
        xFechaD = FormatoFecha(DttDesde.Value)
        xFechaH = FormatoFecha(DttHasta.Value)
        nFactura = retorna_cadena_nro_factura("b")
        xFiltro1 = ""
        xFiltro2 = ""
        ' This is a case-insensitive prefix match, and quotes are doubled to keep the literal
        ' valid: O'B becomes like 'O''B%'.
        xFiltro3 = " and upper(c.rbr_nombre) like '" & Replace(xBuscarPor, "'", "''") & "%' "
        If ChkVerUsuarios.Checked = True Then
            xFiltro2 = " and b.cod_usu =  " & Cmbusuarios.SelectedValue & " "
        End If
        ' Only headers in state 3 within the range count. Value sums only lines whose cash closing
        ' has state 3, and sincerrar counts lines with state below 3. With no matching closing
        ' row, the state is null, so the line adds nothing to either.
        cad = "select c.rbr_nombre, 
        CAST(count(*) as numeric(10)) as nro_fac, 
        sum(round(cast(case when d.ccj_estado = 3 then a.rdd_total_pagar else 0 end as numeric(14,6)),2)) as valor,
        CAST(sum(case when d.ccj_estado < 3 then 1 else 0 end) AS NUMERIC(10)) as sincerrar  
        from rerecauda_det  a
        left join rerecauda b on a.rcd_codemp = b.rcd_codemp and a.rcd_id = b.rcd_id
        left join rerubros_v c on a.rbr_id = c.rbr_id 
        left join recuadrecaja d on a.rcd_codemp = d.ccj_codemp and b.rcd_fecha = d.ccj_fecha and b.cod_usu = d.cod_usu
        where a.rcd_codemp = '" & vgEmpresa & "'
        and b.rcd_fecha between '" & xFechaD & "' and '" & xFechaH & "'
        and b.rcd_estado = 3 " & xFiltro2 & xFiltro3 & " 
        group by 1
        order by 1;"
        RsSql = RetornaTabla(cad)
        ' With no rows the grid stays unbound, yet the columns are still configured below.
        If RsSql.Rows.Count > 0 Then
            Grid1.DataSource = RsSql
            RepresentaNroRegistros(RsSql.Rows.Count)
        End If
        InitGrid(Grid1)
        Dim total_nr As Double = 0
        Dim total_dif As Double = 0
        Dim total_val As Double = 0
        Dim total As Double = 0
        For Each FilaGrid As DataGridViewRow In Grid1.Rows
            ' A concept with even one unclosed line is shown as 0 count and 0 value in gray and
            ' left out of both totals.
            If Val(Nvl(FilaGrid.Cells("sincerrar").Value, 0)) = 0 Then
                total_nr = total_nr + Val(Nvl(FilaGrid.Cells("nro_fac").Value, 0))
                total = total + Val(Nvl(FilaGrid.Cells("valor").Value, 0))
            Else
                FilaGrid.Cells("nro_fac").Value = 0
                FilaGrid.Cells("valor").Value = 0
                FilaGrid.DefaultCellStyle.ForeColor = Color.Gray
            End If
        Next
        TxtTotalNoSuma.Text = FormatoNumeroSepara(total_nr, -1)
        TxtTotalEfectivo.Text = FormatoNumeroSepara(total, vgDecimales)
    End Sub
    Private Sub InitGrid(ByVal ObjGrid As DataGridView)
        ' Entries follow the select column order. Width 0 hides sincerrar while keeping it
        ' readable for the loop above.
        vgHeader = {{800, "CONCEPTO", "S"},
                    {65, "NRO. FACTURAS", "N0"},
                    {90, "VALOR", "N2"},
                    {0, "sincerrar", "N0"}}
        Funciones.InitGrid(ObjGrid, vgHeader, 7, 0, 0, 0)
    End Sub
    Private Sub CmdEjecutar_Click(sender As Object, e As EventArgs) Handles CmdEjecutar.Click
        LlenaGrid()
    End Sub

    Private Sub ChkVerUsuarios_CheckedChanged(sender As Object, e As EventArgs) Handles ChkVerUsuarios.CheckedChanged
        ' The combo is usable only while the filter is on, and the grid refreshes either way.
        Cmbusuarios.Enabled = ChkVerUsuarios.Checked
        LlenaGrid()
    End Sub

    Private Sub Cmbusuarios_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Cmbusuarios.SelectedIndexChanged
        LlenaGrid()
    End Sub
End Class
