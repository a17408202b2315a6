' Shows a searchable list of vehicles and, for the selected vehicle, its paid collection detail
' lines with a summed total that can be printed. Loading the form, typing in the search box or
' toggling the 50-row checkbox rebuilds the vehicle grid. Entering a vehicle row rebuilds the
' detail grid and total for that plate. The print button passes the selected detail's rcd_id to
' the report call. The query text and header arrays go through the shared variables cad and
' vgHeader, so each query is built and run in one step.
Imports Npgsql
Public Class Re_Frm_Reporte_Por_Placa
    Inherits FrmClaseDialogo
    Private Sub Re_Frm_Reporte_Por_Placa_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LlenaGrid()
    End Sub

    Private Sub LlenaGrid()

        ' The count starts at zero and is only updated when the search returns rows.
        RepresentaNroRegistros(0)

        Dim sBuscaPor As String = Me.TxtBuscaPor.Text.Trim.ToUpper
        Grid1.DataSource = Nothing

        ' The search text is trimmed, uppercased and matched as a prefix of the plate or the brand
        ' description, so "ab" becomes 'AB%'. Empty text gives '%', which matches every vehicle
        ' with a non-empty plate.
        Dim vWhere1 As String = " and (a.vhc_placa like " & LiteralTexto(sBuscaPor & "%") & " OR b.descrip like " & LiteralTexto(sBuscaPor & "%") & ") "
        Dim vLimit As String = ""
        ' The limit follows the ORDER BY, so the 50 rows kept are the first by plate.
        If Me.ChkLimite50.Checked Then
            vLimit = " limit 50 "
        End If

        cad = "SELECT a.vhc_placa, a.vhc_anio_fabrica, b.descrip as marca, c.descrip as clase, d.descrip as tipo,
        e.descrip||case when a.vhc_color02 > 0 then ' / '||f.descrip else '' end  as color
        FROM revehiculos a 
        left join tablas b on b.codtab = 108 and b.codigo > 0 and a.vhc_marca = b.codigo
        left join tablas c on c.codtab = 143 and c.codigo > 0 and a.vhc_clase = c.codigo
        left join tablas d on d.codtab = 144 and d.codigo > 0 and a.vhc_tipo = d.codigo
        left join tablas e on e.codtab = 141 and e.codigo > 0 and a.vhc_color01 = e.codigo
        left join tablas f on f.codtab = 141 and f.codigo > 0 and a.vhc_color02 = f.codigo
        where vhc_placa <> '' " & vWhere1 & "
        order by 1 " & vLimit & ";"
        RsSql = Bdd.RetornaTabla(cad)

        If RsSql.Rows.Count > 0 Then
            Grid1.DataSource = RsSql
            RepresentaNroRegistros(RsSql.Rows.Count)
        Else
            Grid2.DataSource = Nothing
            CmdImprimir01.Enabled = False
            TxtTotal.Text = FormatoNumeroSepara(0, vgDecimales)
        End If
        InitGrid(Grid1)

    End Sub

    ''' <summary>
    ''' Builds a PostgreSQL E'' literal. Backslashes are doubled because E strings treat them as
    ''' escapes, and quotes are doubled, so O'B\ becomes E'O''B\\'.
    ''' </summary>
    Private Shared Function LiteralTexto(sValor As String) As String
        Return "E'" & Replace(Replace(sValor, "\", "\\"), "'", "''") & "'"
    End Function
    Private Sub InitGrid(ObjGrid As System.Windows.Forms.DataGridView)

        ' Each entry holds a width, a caption and a format code, in the same order as the six
        ' selected columns.
        vgHeader = {{CInt(80), "PLACA", "S"}, {CInt(50), "AÑO", "S"}, {CInt(190), "MARCA", "S"}, {CInt(110), "CLASE", "S"}, {CInt(110), "TIPO", "S"}, {CInt(110), "COLOR", "S"}}
        Call Funciones.InitGrid(ObjGrid, vgHeader)

    End Sub

    Private Sub TxtBuscaPor_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscaPor.TextChanged
        LlenaGrid()
    End Sub

    Private Sub Grid1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.RowEnter
        'Buscar los datos por placa
        Try
            ' The cell name must match the vhc_placa column from the query. Any error here is
            ' shown to the user and the total is reset.
            Dim vPlaca As Object = Grid1.Rows(e.RowIndex).Cells("vhc_placa").Value
            LlenaGrid2(vPlaca)
        Catch ex As Exception
            TxtTotal.Text = FormatoNumeroSepara(0, vgDecimales)
            Mensajes(ex.Message, 0)
        End Try
    End Sub


    Private Sub LlenaGrid2(sPlaca As String)

        Grid2.DataSource = Nothing

        ' Called with b, the alias of rerecauda in the query below; the text it returns is
        ' inserted as the factura column expression.
        Dim vFactura As Object = retorna_cadena_nro_factura("b")
        Dim vWhere1 As String = ""

        CmdImprimir01.Enabled = False

        ' Only receipts with state 3 for the current company and this plate are listed, newest
        ' year first. When rucoced is 1, the id is cut to its first 10 characters. The detail
        ' amount is aliased rcd_valor so the total loop can read it.
        cad = "select date_part('year', date(b.rcd_fecha)) as anio,
        cast(g.nomb_usu as character(50)) as usuario,
        " & vFactura & " as factura, 
        b.rcd_fecha, 
        (CAST(case when c.rucoced = 1 then substring(b.cedruc,1,10) else b.cedruc end as character(13))) as cedruc, 
        c.descrip  as cliente,  
        d.rbr_nombre  as rbr_nombre, 
        a.rdd_total_pagar as rcd_valor, 
        a.rcd_id
        from rerecauda_det a 
        left join rerecauda b on a.rcd_codemp = b.rcd_codemp and a.rcd_id = b.rcd_id 
        left join ciu c on a.rcd_codemp = c.codemp and b.cedruc = c.cedruc 
        left join rerubros_v d on a.rbr_id = d.rbr_id  --cast(a.rbr_id as numeric(10)) = d.rbr_id 
        left join recuadrecaja e on a.rcd_codemp = e.ccj_codemp and b.rcd_fecha = e.ccj_fecha and b.cod_usu = e.cod_usu 
        left join tablas f on f.codtab = 2 and f.codigo > 0 and  b.rcd_estado = f.codigo 
        left join usuarios g on b.cod_usu = g.cod_usu 
        where a.rcd_codemp = '" & vgEmpresa & "' 
        and b.rcd_estado = 3
        and b.rcd_placa = " & LiteralTexto(sPlaca) & "
        order by 1 desc"

        RsTmp = Bdd.RetornaTabla(cad)

        If RsTmp.Rows.Count > 0 Then
            CmdImprimir01.Enabled = True
            Grid2.DataSource = RsTmp
        End If
        InitGrid2(Grid2)

        Dim vTotal As Double = 0
        ' The total sums the grid rows, with null values counted as 0, so amounts of 12.50 and
        ' 7.25 give 19.75.
        For Each row As DataGridViewRow In Grid2.Rows
            vTotal += Val(Nvl(row.Cells("rcd_valor").Value, 0))
        Next

        TxtTotal.Text = FormatoNumeroSepara(vTotal, vgDecimales)

    End Sub

    Private Sub InitGrid2(ObjGrid As System.Windows.Forms.DataGridView)

        ' Nine headers match the nine selected columns, and the zero-width last one carries rcd_id
        ' for printing.
        vgHeader = {{CInt(70), "AÑO PAGO", "N0"}, {CInt(100), "USUARIO", "S"}, {CInt(115), "NRO. FACTURA", "S"}, {CInt(75), "FECHA", "S"},
        {CInt(90), "CEDULA", "S"}, {CInt(230), "NOMBRE", "S"}, {CInt(200), "CONCEPTO", "S"}, {CInt(70), "TOTAL", "N2"}, {0, "rcdid", "N0"}}
        Call Funciones.InitGrid(ObjGrid, vgHeader, 7)

    End Sub

    Private Sub Grid1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.CellContentClick

    End Sub

    Private Sub BtnImprimirRIDE_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub ChkLimite50_CheckedChanged(sender As Object, e As EventArgs) Handles ChkLimite50.CheckedChanged
        LlenaGrid()
    End Sub

    Private Sub CmdImprimir01_Click(sender As Object, e As EventArgs) Handles CmdImprimir01.Click
        ' Uses the row of the first selected cell, which requires at least one selected cell. A
        ' negative index falls back to the first row.
        Dim vFila As Integer = Grid2.SelectedCells(0).RowIndex
        If vFila < 0 Then
            vFila = 0
        End If

        Dim vrcd_id As Double = Val(Grid2.Rows(Val(vFila)).DataBoundItem("rcd_id").ToString)

        ' Joins the report code and the receipt id with '#', so rcd_id 1234 gives "705#1234".
        vgParametrosRep = "705#" & vrcd_id        'imprime

        Imprimir(vgParametrosRep)

    End Sub
End Class
