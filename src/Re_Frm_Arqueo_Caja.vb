''' <summary>
''' Shows one day's cash count: a per-user summary in Grid1 and, for the user on the selected row, a
''' per-document breakdown in Grid2, each with column totals written to text boxes. Loading the form
''' and clicking CmdEjecutar both run LlenaGrid, which clears the detail side, queries the summary
''' for the chosen date and sums it. Entering a Grid1 row passes that row's cod_usu to
''' LlenaGridDetalle. Both loaders share the cad, RsSql and vgHeader variables, so each overwrites
''' what the other left there. CmdAceptar is enabled only when the summary has rows, and it sends
''' the date and the detail checkbox to Imprimir.
''' </summary>
Public Class Re_Frm_Arqueo_Caja
#Region " Defino Propiedades del Formulario "
#End Region

#Region " Mantenimiento de la clase"
#End Region

#Region " Funciones y Procedimientos del Formualario "
    Private Sub Re_Frm_Arqueo_Caja_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LlenaGrid()
    End Sub
    Private Sub LlenaGrid()
        RepresentaNroRegistros(0)
        Dim vTextoBuscar As String = Trim(UCase(TxtBuscaPor.Text))

        ' The detail grid and its totals are cleared before Grid1 is rebound below. If that
        ' binding raises RowEnter, the detail it loads is therefore not wiped afterwards.
        Grid1.DataSource = Nothing
        Grid2.DataSource = Nothing
        TxtTotalnosumadet.Text = FormatoNumeroSepara(0, vgDecimales)
        TxtTotalEfectivoDet.Text = FormatoNumeroSepara(0, vgDecimales)
        TxtTotalDocumentosDet.Text = FormatoNumeroSepara(0, vgDecimales)
        TxtTotalReciboDet.Text = FormatoNumeroSepara(0, vgDecimales)
        TxtTotalRecaudado.Text = FormatoNumeroSepara(0, vgDecimales)
        ' The button stays disabled unless the query returns at least one row, so printing is
        ' offered only for a date with data.
        CmdAceptar.Enabled = False

        Dim vFecha = Funciones.FormatoFecha(DttFecha.Value)

        ' Both date arguments are the same day, so the range covers a single date. The AS
        ' datos(...) list gives the name and type of each column the function returns. The select
        ' then takes eleven of those columns in the order InitGrid's headers expect.
        cad = "select usu_serie,nomb_usu, descrip, total_nosuma, efectivo, total_documentos, total_recibos, monto_total, total_anulado, total_recibos_anu, cod_usu
        from recaudacion_total('" & vFecha & "', '" & vFecha & "') as datos( " &
        "rcd_fecha character(10), " &
        "cod_usu numeric, " &
        "usu_serie  character(7), " &
        "nomb_usu  character(20), " &
        "descrip  character(60), " &
        "total_nosuma  numeric, " &
        "efectivo  numeric, " &
        "total_documentos numeric, " &
        "total_recibos numeric, " &
        "monto_total numeric, " &
        "total_anulado numeric, " &
        "total_recibos_anu Numeric " &
        ");"
#Disable Warning BC42016 ' Conversión de "Object" a "String".
        RsSql = Bdd.RetornaTabla(cad)
#Enable Warning BC42016 ' Conversión de "Object" a "String".
        ' With no rows, Grid1 keeps the Nothing source set above and the record count stays 0. The
        ' totals loop then adds nothing, so every total shows zero.
        If RsSql.Rows.Count > 0 Then
            CmdAceptar.Enabled = True
            RepresentaNroRegistros(RsSql.Rows.Count)
            Grid1.DataSource = RsSql
        End If
        InitGrid(Grid1)

        ''-----llenar la suma---
        Dim vTotalnosuma As Double = 0
        Dim vTotalEfectivo As Double = 0
        Dim vTotalDocumentos As Double = 0
        Dim vTotalrecibos As Double = 0
        Dim vTotal As Double = 0
        Dim vTotalanulados As Double = 0
        Dim vTotalrecibosAnu As Double = 0

        ' Totals are read from the bound grid rows, not from RsSql. Nvl turns a null cell into 0
        ' before Val, so a null amount adds nothing.
        For Each row As DataGridViewRow In Grid1.Rows

            vTotalnosuma += Val(Nvl(row.Cells("total_nosuma").Value, 0))
            vTotalEfectivo += Val(Nvl(row.Cells("efectivo").Value, 0))
            vTotalDocumentos += Val(Nvl(row.Cells("total_documentos").Value, 0))
            vTotalrecibos += Val(Nvl(row.Cells("total_recibos").Value, 0))
            vTotal += Val(Nvl(row.Cells("monto_total").Value, 0))
            vTotalanulados += Val(Nvl(row.Cells("total_anulado").Value, 0))
            vTotalrecibosAnu += Val(Nvl(row.Cells("total_recibos_anu").Value, 0))
        Next

        TxtTotalnosuma.Text = FormatoNumeroSepara(vTotalnosuma, vgDecimales)
        TxtTotalEfectivo.Text = FormatoNumeroSepara(vTotalEfectivo, vgDecimales)
        TxtTotalDocumentos.Text = FormatoNumeroSepara(vTotalDocumentos, vgDecimales)
        TxtTotalrecibos.Text = FormatoNumeroSepara(vTotalrecibos, vgDecimales)
        TxtTotal.Text = FormatoNumeroSepara(vTotal, vgDecimales)
        TxtTotalFacAnuladas.Text = FormatoNumeroSepara(vTotalanulados, vgDecimales)
        TxtTotalRecAnuladas.Text = FormatoNumeroSepara(vTotalrecibosAnu, vgDecimales)
    End Sub

    Private Sub InitGrid(ByVal ObjGrid As DataGridView)
        ' Each entry is a width, a caption and a format, one per selected column and in the same
        ' order. cod_usu gets width 0 but stays bound, because Grid1_RowEnter reads the user id
        ' from it.
        vgHeader = {{70, "SERIE", "S"}, {120, "USUARIO", "S"}, {200, "NOMBRE", "S"}, {80, "NO SUMAN", "N2"}, {80, "EFECTIVO", "N2"}, {80, "DOCUMEN.", "N2"}, {80, "RECIBOS", "N2"}, {80, "TOTAL", "N2"}, {80, "FAC. ANULADOS", "N2"}, {80, "REC. ANULADOS", "N2"}, {0, "cod_usu", "N2"}}
        Funciones.InitGrid(ObjGrid, vgHeader, 7, 0, 0, 0)

    End Sub

    Private Sub CmdEjecutar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEjecutar.Click
        LlenaGrid()
    End Sub

    Private Sub Grid1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.RowEnter
        ' Any failure while converting the cell to Integer or loading the detail falls into the
        ' empty Catch. The detail area then keeps whatever state it had reached.
        Try
            Dim vIdLogin = Grid1.Rows(e.RowIndex).Cells("cod_usu").Value
            LlenaGridDetalle(vIdLogin)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub LlenaGridDetalle(ByVal sIdLogin As Integer)
        Grid2.DataSource = Nothing
        Dim vFecha = Funciones.FormatoFecha(DttFecha.Value)
        Dim vfacturax = Funciones.retorna_cadena_nro_factura("")
        ' The first branch lists each item of this user's collections on the day with rcd_estado
        ' 3. An item goes to total_nosuma when rdd_nosuma is 1. Otherwise it counts as cash,
        ' unless a reformapago row matched, in which case it moves to total_documentos. For
        ' example, an item of 50 with rdd_nosuma 0 and no payment row gives 0, 50, 0; with a
        ' payment row it gives 0, 0, 50. The second branch adds receipts with rcb_estado 3, summed
        ' per receipt number and concept, with zeros in the other amounts so both branches line up
        ' for UNION ALL.
        cad = "SELECT " & vfacturax & "   AS factura, 
        d.rbr_nombre, 
        (CASE WHEN a.rdd_nosuma = 1 THEN a.rdd_total_pagar ELSE 0 END) AS total_nosuma, 
        (CASE WHEN a.rdd_nosuma = 0 THEN a.rdd_total_pagar ELSE 0 END) - (case when fpg_valor is null then 0 else a.rdd_total_pagar end) as efectivo , 
        case when fpg_valor is null then 0 else a.rdd_total_pagar end as total_documentos, 
        CAST(0 AS numeric(14,2)) as total_recibos 
        FROM rerecauda_det a 
        LEFT JOIN rerecauda b ON a.rcd_codemp = b.rcd_codemp AND a.rcd_id = b.rcd_id 
        LEFT JOIN usuarios c ON b.cod_usu = c.cod_usu 
        left join rerubros_v d on a.rbr_id = d.rbr_id 
        left join reformapago e on a.rcd_id = e.rcd_id 
        Where b.rcd_estado = 3 
        and b.cod_usu = " & sIdLogin & " 
        and b.rcd_fecha between '" & vFecha & "' and '" & vFecha & "' 

        union all 

        SELECT CAST(b.rcb_nro AS CHARACTER(25)) AS factura, c.rrb_nombre as nombre, 0,0,0,  
        sum(a.rbd_total) As total_recibos  
        FROM rerecibovarios_det a  
        LEFT JOIN rerecibovarios b ON a.rcb_id = b.rcb_id  
        left join rerubros_recibo c on a.rrb_id = c.rrb_id  
        Where b.rcb_estado = 3  
        and b.cod_usu = " & sIdLogin & "
        and b.rcb_fecha between  '" & vFecha & "' and '" & vFecha & "' 
        GROUP BY 1, 2 
        ORDER BY 1,3,4,5,6;"

#Disable Warning BC42016 ' Conversión de "Object" a "String".
        RsSql = Bdd.RetornaTabla(cad)
#Enable Warning BC42016 ' Conversión de "Object" a "String".
        ' When no rows come back, Grid2 stays unbound and every detail total below ends at zero.
        If RsSql.Rows.Count > 0 Then
            Grid2.DataSource = RsSql

        End If
        InitGrid02(Grid2)

        ''-----llenar la suma---
        Dim vTotalnosuma As Double = 0
        Dim vTotalEfectivo As Double = 0
        Dim vTotalDocumentos As Double = 0
        Dim vTotalrecibos As Double = 0
        For Each row As DataGridViewRow In Grid2.Rows

            vTotalnosuma += Val(Nvl(row.Cells("total_nosuma").Value, 0))
            vTotalEfectivo += Val(Nvl(row.Cells("efectivo").Value, 0))
            vTotalDocumentos += Val(Nvl(row.Cells("total_documentos").Value, 0))
            vTotalrecibos += Val(Nvl(row.Cells("total_recibos").Value, 0))
        Next

        TxtTotalnosumadet.Text = FormatoNumeroSepara(vTotalnosuma, vgDecimales)
        TxtTotalEfectivoDet.Text = FormatoNumeroSepara(vTotalEfectivo, vgDecimales)
        TxtTotalDocumentosDet.Text = FormatoNumeroSepara(vTotalDocumentos, vgDecimales)
        TxtTotalReciboDet.Text = FormatoNumeroSepara(vTotalrecibos, vgDecimales)
        ' The collected total is the sum of the four detail columns. For example, 10 not summed,
        ' 40 cash, 50 documents and 5 receipts give 105.
        TxtTotalRecaudado.Text = FormatoNumeroSepara(vTotalnosuma + vTotalEfectivo + vTotalDocumentos + vTotalrecibos, vgDecimales)
    End Sub

    Private Sub InitGrid02(ByVal ObjGrid As DataGridView)
        ' Six headers for the six columns the detail query returns, in the same order.
        vgHeader = {{120, "FACTURA", "S"}, {500, "CONCEPTO", "S"}, {80, "NO SUMAN", "N2"}, {80, "EFECTIVO", "N2"}, {80, "DOCUMEN.", "N2"}, {80, "RECIBOS", "N2"}}
        Funciones.InitGrid(ObjGrid, vgHeader, 7, 0, 0, 0)

    End Sub

    Private Sub CmdAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdAceptar.Click
        Dim vFecha = Funciones.FormatoFecha(DttFecha.Value)
        ' The report parameters are joined with #: the code 703, the formatted date, then 1 when
        ' ChkImprimirDetalle is ticked or 0 when it is not.
        vgParametrosRep = "703#" & vFecha & "#" & IIf(ChkImprimirDetalle.Checked = True, 1, 0)
        Imprimir(vgParametrosRep)
    End Sub

    Private Sub Grid1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.CellContentClick

    End Sub
#End Region
End Class
