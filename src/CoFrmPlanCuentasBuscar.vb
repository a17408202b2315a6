''' <summary>
''' Lets the user search the chart of accounts (coplacta) and return the chosen account code to the
''' form that opened it. Any change to the name/code text, the budget-item text or the limit
''' checkbox calls LlenaGrid, which rebuilds the SQL and rebinds Grid1. RowStateChanged keeps
''' TxtNroFila set to the selected row. Aceptar copies that row's "retorna" value into Me.Tag and
''' closes the form, so the caller reads Tag after the dialog closes.
''' </summary>
Public Class CoFrmPlanCuentasBuscar

    Private Sub CoFrmPlanCuentasBuscar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Tag is cleared on load, so a caller sees an empty string unless RetornaValor ran.
        Me.Tag = ""
        LlenaGrid()
        TxtBuscaPor.Select()
    End Sub

    Private Sub LlenaGrid()
        ' The counter is reset first because it is only updated again when rows come back.
        RepresentaNroRegistros(0)
        Dim sNomb As String
        Dim sFiltroPrasocia As String
        sNomb = Trim(UCase(TxtBuscarPartida.Text))
        sFiltroPrasocia = ""
        If Len(Trim(sNomb)) > 0 Then
            ' Quotes are doubled so the text fits inside the SQL literal. For example, "ab"
            ' becomes " and b.cuentap like '%AB%'".
            sFiltroPrasocia = " and b.cuentap like '%" & Replace(sNomb, "'", "''") & "%'  "
        End If

        Dim sFiltroCodigo As String
        sFiltroCodigo = ""
        If Len(Trim(TxtFiltro.Text)) > 0 Then
            ' This is a prefix match, so "11" keeps only accounts whose code starts with 11.
            sFiltroCodigo = " and a.cuenta like '" & Replace(Trim(TxtFiltro.Text), "'", "''") & "%'  "
        End If

        Dim nom_filtrar As String
        ' Empty search text gives "%%", which matches every row, so the grid starts out
        ' unfiltered.
        nom_filtrar = "%" & Replace(Trim(UCase(TxtBuscaPor.Text)), "'", "''") & "%"
        Dim cod_filtrar As String
        cod_filtrar = " and upper(a.nom_cue) like '" & nom_filtrar & "'"
        ' The checkbox applies the same contains-pattern to the account code instead of the
        ' upper-cased name.
        If ChkBuscaPor.Checked = True Then
            cod_filtrar = " and a.cuenta like '" & nom_filtrar & "'"
        End If
        Dim sfiltrosolouno As String

        sfiltrosolouno = ""
        If ChkSoloUltimoNivel.Checked = True Then
            sfiltrosolouno = " and a.ult_cue = 'S' "
        End If

        Dim limite As String
        limite = ""
        If ChkLimite50.Checked = True Then
            limite = " limit 200 "
        End If

        ' The grid is unbound first so an empty result does not leave the previous rows on screen.
        Grid1.DataSource = Nothing
        ' valtotal = (sal_inid + sal_deb) - (sal_inic + sal_cre); for example, (100 + 50) - (0 +
        ' 30) = 120. The left join keeps accounts that have no active association, with cuentap
        ' null, unless the budget-item filter is set. Each filter fragment starts with "and" so it
        ' chains onto the GetEmp condition.
        sql = "select a.cuenta, a.nom_cue, (a.sal_inid + a.sal_deb) - (a.sal_inic + a.sal_cre) as valtotal, 
        b.cuentap, a.cuenta as retorna from coplacta a left join prasocia b on a.codemp = b.codemp and a.anio = b.anio and b.estado = 1 and a.cuenta = b.cuentac Where " &
        GetEmp("a", 0, 0, "") & " " & cod_filtrar & sFiltroPrasocia & sFiltroCodigo & sfiltrosolouno & "order by a.cuenta " & limite
        RsSql = RetornaTabla(sql)
        If RsSql.Rows.Count > 0 Then
            Grid1.DataSource = RsSql
            CmdAceptar.Enabled = True
            RepresentaNroRegistros(RsSql.Rows.Count)
        End If
        InitGrid(Grid1)
    End Sub

    Private Sub InitGrid(ObjGrid As DataGridView)
        ' Each entry gives width, header and a type flag, in the same order as the SELECT columns.
        ' The "retorna" column has width 0.
        vgHeader = {{230, "CUENTA", "S"},
            {270, "NOMBRE", "S"},
             {100, "SALDO FEC.", "N"},
            {370, "ASOCIACION PRES.", "S"},
           {0, "retorna", "S"}}
        Funciones.InitGrid(ObjGrid, vgHeader, 0, 0, 0, 0)
    End Sub

    Private Sub TxtBuscaPor_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscaPor.TextChanged
        LlenaGrid()
    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        RetornaValor()
    End Sub

    Private Sub RetornaValor()
        Dim nNumFila As Integer
        Dim sCodRetorna As String
        ' A negative row number is clamped to 0 in nNumFila.
        nNumFila = IIf(Val(TxtNroFila.Text) < 0, 0, Val(TxtNroFila.Text))

        If Grid1.Rows.Count = 0 Then
            Funciones.Mensajes("Debe seleccionar un registro", 0)
            Exit Sub
        End If
        ' The row index comes from TxtNroFila, which the RowStateChanged handler keeps current.
        sCodRetorna = Grid1.Rows(Val(TxtNroFila.Text)).DataBoundItem("retorna").ToString.Trim
        If sCodRetorna.Length = 0 Then
            Funciones.Mensajes("Debe seleccionar un registro", 0)
            Exit Sub
        End If
        Me.Tag = sCodRetorna
        Me.Close()
    End Sub

    Private Sub Grid1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.CellContentClick

    End Sub

    Private Sub Grid1_RowStateChanged(sender As Object, e As DataGridViewRowStateChangedEventArgs) Handles Grid1.RowStateChanged
        Try
            ' Takes the row of the first selected cell. Exceptions are swallowed so that selection
            ' events raised during rebinding are ignored.
            If Grid1.SelectedCells.Count <> 0 Then TxtNroFila.Text = Grid1.SelectedCells(0).RowIndex
        Catch ee As Exception

        End Try
    End Sub

    Private Sub ChkLimite50_CheckedChanged(sender As Object, e As EventArgs) Handles ChkLimite50.CheckedChanged
        LlenaGrid()
    End Sub

    Private Sub TxtBuscarPartida_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscarPartida.TextChanged
        LlenaGrid()
    End Sub

End Class
