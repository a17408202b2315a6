''' <summary>
''' Lists the company's general tables (codigo 0, codtab below 300) in a grid, filters them by the
''' search box, and opens a detail dialog for the chosen table. On load and on every text change,
''' LlenaGrid rebuilds the query, after EsNumerico has been given the text and the checkbox. A
''' double-click or the detail button passes the selected code to SiFrmTablasGeneralesDetalle.
''' </summary>
Public Class SiFrmTablasGenerales

#Region "<Valores Predeterminados>"
    Private Sub SiFrmTablasGenerales_Load(sender As Object, e As EventArgs) Handles Me.Load
        LlenaGrid()
        TxtBuscaPor.Select()
    End Sub

    Private Sub LlenaGrid()
        Dim sCond As String, sCond1 As String
        Dim sParam As String = TxtBuscaPor.Text.ToUpper.Trim

        ' Doubling single quotes keeps the text inside the SQL literal, and the trailing % makes
        ' it a prefix match, so "CAJ" finds descriptions starting with CAJ.
        sCond = " and descrip like '" + sParam.Replace("'", "''") + "%' "

        If ChkBuscaPor.Checked Then
            ' This replaces the description filter. Val reads leading digits, so "12A" gives
            ' codtab = 12 and empty text gives 0.
            sCond = " and codtab = " + CStr(Val(sParam)) + " "
        End If

        sCond1 = ""

        ' When RetornaEsAdministrador returns 0, these codes are hidden from the list.
        If RetornaEsAdministrador() = 0 Then
            sCond1 = " and codtab not in(130,129,15, 38, 43, 48, 55) "
        End If

        Grid1.DataSource = Nothing

        sql = "select codtab, descrip from tablas " +
                " where codemp = '" + vgEmpresa + "' and codigo = 0 and codtab < 300 " + sCond + sCond1 +
                "order by codtab"

        RsSql = RetornaTabla(sql)

        ' With no rows the grid stays unbound.
        If RsSql.Rows.Count > 0 Then
            Grid1.DataSource = RsSql
        End If

        InitGrid(Grid1)
    End Sub

    Private Sub InitGrid(ByVal ObjGrid As DataGridView)
        ReDim vgHeader(1, 2)

        vgHeader(0, 0) = "100"
        vgHeader(0, 1) = "CÓDIGO"
        vgHeader(0, 2) = "S"

        vgHeader(1, 0) = "100"
        vgHeader(1, 1) = "DESCRIPCIÓN"
        vgHeader(1, 2) = "S"

        Funciones.InitGrid(ObjGrid, vgHeader, 0, 0, 1, 0)
    End Sub

    Private Sub TxtBusca_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscaPor.TextChanged
        EsNumerico(TxtBuscaPor.Text.Trim, ChkBuscaPor)
        LlenaGrid()
    End Sub
#End Region

    Private Sub VerDetalle()
        If Grid1.SelectedCells.Count = 0 Then Exit Sub

        ' Only the row of the first selected cell is used.
        Dim n As Integer = Grid1.SelectedCells.Item(0).RowIndex
        Dim iCodTab As Integer = Grid1.Rows(n).DataBoundItem("codtab")


        ' These codes never open the detail dialog.
        If iCodTab <> 15 And iCodTab <> 54 And iCodTab <> 88 And iCodTab <> 19 And iCodTab <> 43 And iCodTab <> 47 And iCodTab <> 26 Then
            SiFrmTablasGeneralesDetalle.TxtPk.Text = iCodTab
            SiFrmTablasGeneralesDetalle.ShowDialog()
        End If
    End Sub

    Private Sub Grid1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.CellContentClick

    End Sub

    Private Sub CmdVerDetalle_Click(sender As Object, e As EventArgs) Handles CmdVerDetalle.Click
        VerDetalle()
    End Sub

    Private Sub Grid1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.CellDoubleClick
        VerDetalle()
    End Sub
End Class
