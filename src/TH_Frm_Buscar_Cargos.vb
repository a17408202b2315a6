''' <summary>
''' A lookup dialog that lists the active positions (rocargos rows with inactivo = 0), each with its
''' management unit for the year held in vgAnio. Loading the form and every edit of TxtBuscaPor
''' rebuild the list through LlenaGrid, which first clears the grid, the record count and the accept
''' button, then queries, then lays out the columns. Accepting puts the chosen crg_id into Me.Tag
''' and closes the form, so the caller reads Tag afterwards. The cad, RsSql and vgHeader variables
''' are shared, not local.
''' </summary>
Public Class TH_Frm_Buscar_Cargos

    Private Sub TH_Frm_Buscar_Cargos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LlenaGrid()
    End Sub

    Private Sub LlenaGrid()
        Dim vlBusca As String
        Dim vlListaExt As String

        CmdAceptar.Enabled = False
        Grid1.DataSource = Nothing
        RepresentaNroRegistros(0)

        ' The filter is a prefix match. With "adm" typed, the @busca parameter is "ADM%", so unit
        ' names starting with ADM match, or unit codes when ChkBuscaPor is checked.
        vlBusca = " and upper(b.nom_cue) like @busca "
        If ChkBuscaPor.Checked Then
            vlBusca = " and upper(a.departamento) like @busca "
        End If
        ' Blank search text drops the filter clause, so the unused @busca parameter has no effect.
        If TxtBuscaPor.Text.Trim = "" Then vlBusca = ""

        vlListaExt = ""
        ' Val yields 0 for blank or non-numeric text, which turns off the exclusion of positions
        ' already in that ro_distributivo code.
        If Val(TxtCodigoDist.Text) > 0 Then
            vlListaExt = " and crg_id not in(select crg_id from ro_distributivo where codigo_dist = " & Val(TxtCodigoDist.Text) & " ) "
        End If

        ' The left join keeps positions that have no unit for the year, with null code and name.
        cad = "select b.cuenta, b.nom_cue, a.crg_id, a.nombre, a.sueldo
        from rocargos a
        left join roplacta b on a.codemp = b.codemp and b.anio = " & vgAnio & " and a.departamento = b.cuenta
        where a.inactivo = 0 " & vlBusca & vlListaExt & "
        order by 1, 4"
        RsSql = RetornaTablaParametros(cad, New Npgsql.NpgsqlParameter("@busca", TxtBuscaPor.Text.Trim.ToUpper & "%"))
        If RsSql.Rows.Count > 0 Then
            CmdAceptar.Enabled = True
            Grid1.DataSource = RsSql
            RepresentaNroRegistros(RsSql.Rows.Count)
        End If
        InitGrid(Grid1)
    End Sub

    Private Sub InitGrid(ObjGrid As DataGridView)
        vgHeader = {{100, "CODIGO", "S"}, {320, "UNIDAD DE GESTIÓN", "S"}, {70, "CARGO", "S"},
                            {300, "DENOMINACIÓN", "S"}, {100, "SUELDO", "N2"}}
        Call Funciones.InitGrid(ObjGrid, vgHeader, 0, 0, 0, 0)
    End Sub

    Private Sub TxtBuscaPor_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscaPor.TextChanged
        LlenaGrid()
    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        Dim fila As Integer

        fila = Grid1.SelectedCells(0).RowIndex
        ' A negative row index falls back to the first row.
        If fila < 0 Then fila = 0

        Me.Tag = Grid1.Rows(Val(fila)).DataBoundItem("crg_id").ToString.Trim
        Me.Close()

    End Sub
End Class
