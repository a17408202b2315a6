''' <summary>
''' Lists the SPI vouchers (sig_tip 'SP', estado 3) of the current company and year. For each
''' voucher it shows how many of its detail rows have a matching codetspi_correos record, out of the
''' total. On load it fills the account combo and then the grid. Each change to the search text, the
''' account checkbox or the combo selection reruns the whole query through LlenaGrid. The Accept
''' button passes the selected voucher's acu_tip to the detail form through its Tag and shows that
''' form modally.
''' </summary>
Public Class Te_Frm_Confirmaciones_de_Pago
    ''' <summary>
    ''' Created on first need and then reused for every partly sent row on each refresh.
    ''' </summary>
    Private FuenteNegrita As Font
    Private Sub Te_Frm_Confirmaciones_de_Pago_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CargarCombos(CmbCuentas)
        LlenaGrid()
    End Sub
    Private Sub LlenaGrid()
        Grid1.DataSource = Nothing
        RepresentaNroRegistros(0)

        ' The search picks whole transfers that have a beneficiary matching it, so their totals and
        ' counts stay whole.
        Dim sBusca0 = " and a.acu_tip in (select x.acu_tip from codetspi x join ciu y on y.codemp = x.codemp and y.cedruc = x.cedruc where x.codemp = a.codemp and x.anio = a.anio and x.sig_tip = a.sig_tip and upper(y.descrip) like @busca) "
        ' With ChkBuscaPor checked, the match is on the beneficiary's cedruc instead of the name
        ' from ciu.
        If ChkBuscaPor.Checked Then sBusca0 = " and a.acu_tip in (select x.acu_tip from codetspi x where x.codemp = a.codemp and x.anio = a.anio and x.sig_tip = a.sig_tip and x.cedruc like @busca) "
        ' An empty search drops the filter, though @busca is still passed to the query.
        If TxtBuscaPor.Text.Trim = "" Then sBusca0 = ""

        Dim sBusca1 = ""
        ' The account value is pasted into the SQL text, so its single quotes are doubled. Both
        ' sides are trimmed before they are compared.
        If ChkCuentas.Checked Then sBusca1 = " and trim(a.cue_cab) = '" & Convert.ToString(CmbCuentas.SelectedValue).Trim.Replace("'", "''") & "'  "

        ' Detail rows are left-joined to their correos record by sec_mov/secuen, so count(*)
        ' counts detail rows and the sum counts those with a match. For example, 2 matches among 5
        ' rows gives "2 de 5". An empty or null num_com becomes 0. Rows sort by account, then by
        ' num_com and acu_tip descending.
        cad = "select a.sig_tip||' '||a.acu_tip as cpbte, 
		cast(case when a.num_com is null or a.num_com = '' then '0' else a.num_com end  as numeric(6)) as num_com,  
		a.fec_asi, a.cue_cab, c.nom_cue, a.des_cab, 
		sum(b.valor) as valor,	
		sum(case when d.acu_tip is null then 0 else 1 end)||' de '||count(*) as enviados,
		a.acu_tip,
		sum(case when d.acu_tip is null then 0 else 1 end) as nro_enviados, count(*) as nro_registros 
		from cocabspi a 
		left join codetspi b on a.codemp = b.codemp and a.anio = b.anio and a.sig_tip = b.sig_tip and a.acu_tip = b.acu_tip
		left join coplacta c on a.codemp = c.codemp and a.anio = c.anio and a.cue_cab = c.cuenta
		left join codetspi_correos d on a.codemp = d.codemp and a.anio = d.anio and a.sig_tip = d.sig_tip and a.acu_tip = d.acu_tip and b.sec_mov = d.secuen
		Where a.codemp = '" & vgEmpresa & "'
		and a.anio = " & vgAnio & "
		and a.sig_tip = 'SP' 
		and a.estado = 3 " & sBusca0 & sBusca1 & "
		group by 1, 2, 3, 4, 5, 6, 9
		order by 4, 2 desc, 9 desc"
        RsDet = RetornaTablaParametros(cad, New Npgsql.NpgsqlParameter("@busca", "%" & TxtBuscaPor.Text.Trim.ToUpper & "%"))

        ' Accept stays disabled on an empty result, so CmdAceptar_Click only runs with rows in the
        ' grid.
        CmdAceptar.Enabled = False
        If RsDet.Rows.Count > 0 Then
            RepresentaNroRegistros(RsDet.Rows.Count)
            Grid1.DataSource = RsDet
            InitGrid(Grid1)
            CmdAceptar.Enabled = True
        End If

        ' A partly sent row, such as 2 of 5, turns blue and bold. A fully sent row, such as 5 of
        ' 5, turns blue. A row with 0 sent keeps the default style.
        For Each r As DataGridViewRow In Grid1.Rows
            If r.Cells("nro_enviados").Value > 0 And r.Cells("nro_enviados").Value < r.Cells("nro_registros").Value Then
                r.DefaultCellStyle.ForeColor = Color.Blue
                If FuenteNegrita Is Nothing Then FuenteNegrita = New Font(Me.Font, FontStyle.Bold)
                r.DefaultCellStyle.Font = FuenteNegrita
            Else
                If r.Cells("nro_enviados").Value = r.Cells("nro_registros").Value Then
                    r.DefaultCellStyle.ForeColor = Color.Blue
                End If
            End If
        Next
    End Sub
    Private Sub InitGrid(ByVal ObjGrid As DataGridView)
        ' Entries follow the query's column order. The three zero-width entries are the helper
        ' columns read by name in LlenaGrid and CmdAceptar_Click.
        vgHeader = {{50, "CPBTE.", "S"},
                    {50, "# SPI", "S"},
                    {70, "FECHA", "S"},
                    {230, "CUENTA", "S"},
                    {200, "DETALLE", "S"},
                    {150, "DESCRIPCION", "S"},
                    {80, "VALOR", "N2"},
                    {60, "ENVIADO", "S"},
                    {0, "acu_tip", "S"},
                    {0, "nro_enviados", "S"},
                    {0, "nro_registros", "S"}}
        Funciones.InitGrid(ObjGrid, vgHeader, 7, 0, 0, 0)
    End Sub
    Private Sub TxtBuscaPor_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscaPor.TextChanged
        LlenaGrid()
    End Sub
    Public Sub CargarCombos(ByVal sCombo As ComboBox)
        ' Uses the same voucher filter as the grid, so the combo offers only accounts that can
        ' appear there.
        sql = "select a.cue_cab as cuenta, a.cue_cab ||' - '||c.nom_cue as descripcion
		from cocabspi a 
		left join coplacta c on a.codemp = c.codemp and a.anio = c.anio and a.cue_cab = c.cuenta
		Where a.codemp = '" & vgEmpresa & "'
		and a.anio = " & vgAnio & "
		and a.sig_tip = 'SP' 
		and a.estado = 3 
		group by 1, 2
		order by 1"
        RsSql = RetornaTabla(sql)

        sCombo.DataSource = RsSql
        sCombo.ValueMember = "cuenta"
        sCombo.DisplayMember = "descripcion"
    End Sub
    Private Sub ChkCuentas_CheckedChanged(sender As Object, e As EventArgs) Handles ChkCuentas.CheckedChanged
        ' The combo can only be used while the account filter is on.
        CmbCuentas.Enabled = ChkCuentas.Checked
        LlenaGrid()
    End Sub
    Private Sub CmbCuentas_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCuentas.SelectedIndexChanged
        LlenaGrid()
    End Sub
    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        ' Takes the row of the first selected cell and clamps a negative index to 0.
        Dim Fila As Integer = Grid1.SelectedCells(0).RowIndex
        If Fila < 0 Then Fila = 0
        ' Val yields 0 if acu_tip is not numeric.
        Dim acu_tip = Val(Grid1.Rows(Val(Fila)).DataBoundItem("acu_tip"))
        Te_Frm_Confirmaciones_de_Pago_Detalle.Tag = acu_tip
        Te_Frm_Confirmaciones_de_Pago_Detalle.ShowDialog()
        Te_Frm_Confirmaciones_de_Pago_Detalle.Close()
    End Sub
End Class
