Imports Npgsql

''' <summary>
''' Approved invoices (rcd_estado 3) of the dates chosen, one row per invoice with the amount
''' collected (sum of rdd_total_pagar), like Re_Frm_Recaudacion_Rubro groups it by rubro.
''' </summary>
Public Class Re_Frm_Reporte_Recaudacion
    ''' <summary>
    ''' CmdAceptar reads the date pickers again, so a printout uses the dates now shown, which may
    ''' differ from those of the last grid load.
    ''' </summary>
    Dim fFechaIni = ""
    Dim fFechaFin = ""

    Private Sub Re_Frm_Reporte_Recaudacion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DttDesde.Value = RetornaFechaReportes(3, 0)
        DttHasta.Value = RetornaFechaReportes(2, 0)
        LlenaGrid()
    End Sub

    Private Sub LlenaGrid()
        Grid1.DataSource = Nothing
        ' Resetting the count first leaves zero showing when the query returns no rows.
        RepresentaNroRegistros(0)
        fFechaIni = FormatoFecha(DttDesde.Value)
        fFechaFin = FormatoFecha(DttHasta.Value)

        ' Grouping by rcd_id keeps two invoices apart even when their date, number, customer and
        ' user match. The positions 1, 2, 3 and 5 name the select columns, and the customer name
        ' comes from a max subquery, so it needs no grouping.
        cad = "select b.rcd_fecha, " & retorna_cadena_nro_factura("b") & " as factura, b.cedruc, 
        (select max(c.descrip) from ciu c where c.codemp = b.rcd_codemp and c.cedruc = b.cedruc) as cliente, 
        d.nomb_usu, 
        sum(a.rdd_total_pagar) as valor 
        from rerecauda_det a 
        left join rerecauda b on a.rcd_codemp = b.rcd_codemp and a.rcd_id = b.rcd_id 
        left join usuarios d on b.cod_usu = d.cod_usu 
        where a.rcd_codemp = @codemp 
        and b.rcd_estado = 3 
        and b.rcd_fecha between @desde and @hasta 
        group by b.rcd_id, b.rcd_codemp, 1, 2, 3, 5 
        order by 1, 2"
        RsDet = RetornaTablaParametros(cad,
            New NpgsqlParameter("@codemp", vgEmpresa),
            New NpgsqlParameter("@desde", fFechaIni),
            New NpgsqlParameter("@hasta", fFechaFin))

        ' Printing is possible only after a search that returned rows.
        CmdAceptar.Enabled = False
        If RsDet.Rows.Count > 0 Then
            RepresentaNroRegistros(RsDet.Rows.Count)
            Grid1.DataSource = RsDet
            InitGrid(Grid1)
            CmdAceptar.Enabled = True
        End If

        ' With no rows the loop adds nothing and the total shows 0. The total is shown with no
        ' decimals, while the grid column uses two.
        Dim dTotal01 As Double = 0
        For k As Integer = 0 To Grid1.Rows.Count - 1
            dTotal01 += Val(Grid1.Rows(k).DataBoundItem("valor"))
        Next
        TxtTotal.Text = FormatoNumeroSepara(dTotal01, 0)
    End Sub

    Private Sub InitGrid(ByVal ObjGrid As DataGridView)
        ' There is one entry per selected column, in query order. Changing the query's columns
        ' requires the same change here.
        vgHeader = {
                {80, "FECHA", "S"},
                {130, "NRO. FACTURA", "S"},
                {100, "CÉDULA/RUC", "S"},
                {400, "CLIENTE", "S"},
                {110, "USUARIO", "S"},
                {90, "MONTO", "N2"}}
        Call Funciones.InitGrid(ObjGrid, vgHeader, 0, 0, 0, 0)
    End Sub

    Private Sub BtnEjecutar_Click(sender As Object, e As EventArgs) Handles BtnEjecutar.Click
        Call LlenaGrid()
    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        fFechaIni = FormatoFecha(DttDesde.Value)
        fFechaFin = FormatoFecha(DttHasta.Value)
        ' The dates are sent joined with '#' after the report code.
        vgParametrosRep = "701#" & fFechaIni & "#" & fFechaFin
        Imprimir(vgParametrosRep)
    End Sub
End Class
