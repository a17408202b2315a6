''' <summary>
''' Lets the user search the ciu table for the current company by name prefix, or by cedula/RUC
''' prefix and clinical-history number, and then pick one row. Every text change or toggle of the
''' 50-row limit reruns LlenaGrid, which builds the SQL, binds the result and formats the columns
''' through InitGrid. When the row selection changes, the row index and that row's full cedruc are
''' copied into TxtNroFila and TxtCedula. RetornaValor reads those boxes, stores the cedruc in
''' Me.Tag and closes the form, so Tag stays empty unless a row was accepted.
''' </summary>
Public Class SiFrmCiuBuscar
    Private Sub SiFrmCiuBuscar_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' A system parameter value of zero leaves the clinical-history column hidden; any other
        ' value shows it.
        ChkHisCli.Checked = IIf(Bdd.RetornaParametroSistema(54) = 0, False, True)
        Me.Tag = ""
        LlenaGrid()
        TxtBuscaPor.Select()
    End Sub


    Private Sub LlenaGrid()
        Dim vlCaso As String
        Dim vlTexto As String
        Dim vlTraeLimite50 As String
        Dim vlHisCli As String

        vlTexto = Me.TxtBuscaPor.Text.ToUpper.Trim
        vlTraeLimite50 = ""
        RepresentaNroRegistros(0)

        ' The literal null makes the c.hiscli comparison match nothing in SQL. Only all-digit
        ' input becomes a number: "123" gives hiscli = 123, while "AB1" stays null.
        vlHisCli = "null"
        If vlTexto.Length > 0 AndAlso vlTexto.All(AddressOf Char.IsDigit) Then
            vlHisCli = vlTexto
        End If
        ' Apostrophes are doubled after the digit test, so the number check sees the raw text.
        vlTexto = vlTexto.Replace("'", "''")

        vlCaso = " and trim(upper(a.descrip)) like '" & vlTexto & "%' "

        If Me.ChkBuscaPor.Checked = True Then
            ' This replaces the name filter rather than adding to it.
            vlCaso = " and (trim(a.cedruc) like '" & vlTexto & "%' or c.hiscli = " & vlHisCli & ") "
        End If

        If Me.ChkLimite50.Checked = True Then
            vlTraeLimite50 = " limit 50 "
        End If

        CmdAceptar.Enabled = False
        Grid1.DataSource = Nothing

        ' When rucoced is not zero only the first 10 characters are shown, but the retorna column
        ' keeps the full cedruc for the return value. The self-join on codigo = 0 supplies the
        ' group name.
        sql = "select case when a.rucoced = 0 then a.cedruc else substring(a.cedruc,1,10) end as cedularuc, " & vbCrLf &
              "        trim(a.descrip) as nombre, trim(b.descrip) as grupo, c.hiscli, a.cedruc as retorna  from ciu a left join ciu b on a.codemp = b.codemp and  b.codigo = 0 and a.codtab = b.codtab " & vbCrLf &
              "        left join ciu_adi c on a.codemp = c.codemp and a.cedruc = c.cedruc   where a.codemp = '" & vgEmpresa & "' and a.codigo <> 0 " & vlCaso & "order by a.descrip " & vlTraeLimite50
        RsSql = Bdd.RetornaTabla(sql)
        ' With no rows the grid stays unbound, Aceptar stays disabled and the count shown stays 0.
        If RsSql.Rows.Count > 0 Then
            Grid1.DataSource = RsSql
            CmdAceptar.Enabled = True
            RepresentaNroRegistros(RsSql.Rows.Count)
        End If
        InitGrid(Grid1)

    End Sub

    Private Sub InitGrid(ObjGrid As DataGridView)
        Dim iTamañoCliente As Integer
        Dim iTamañoHisCli As Integer
        iTamañoCliente = 450
        iTamañoHisCli = 0
        If ChkHisCli.Checked = True Then
            iTamañoCliente = 400
            iTamañoHisCli = 100
        End If

        ' Zero-width columns are not shown. RETORNA is always zero width, and the history column
        ' is zero width unless the checkbox is on, in which case the name column shrinks to make
        ' room.
        Dim vlNwHead(,) As String = {{150, "CEDULA / RUC", "S"}, {iTamañoCliente, "NOMBRES", "S"}, {100, "GRUPO", "S"},
                                     {iTamañoHisCli, "HIST. CLINICA", "S"}, {0, "RETORNA", "S"}}
        vgHeader = vlNwHead
        Funciones.InitGrid(ObjGrid, vgHeader, 0, 0, 0, 0)
    End Sub
    Private Sub TxtBuscaPor_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscaPor.TextChanged
        LlenaGrid()
    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        RetornaValor()
    End Sub

    Private Sub TxtBuscaPor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtBuscaPor.KeyPress
        If Convert.ToInt32(e.KeyChar) = Convert.ToInt32(Keys.Enter) Then
            Grid1.Select()
        End If
    End Sub

    Private Sub Grid1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Grid1.KeyPress
        If Convert.ToInt32(e.KeyChar) = Convert.ToInt32(Keys.Enter) Then

        End If
    End Sub

    Private Sub RetornaValor()
        Dim iNroFila As Integer
        ' The row index comes from the text box written on selection change; a negative value is
        ' clamped to the first row.
        iNroFila = Val(TxtNroFila.Text)
        If iNroFila < 0 Then
            iNroFila = 0
        End If
        Grid1.Rows(iNroFila).Selected = True
        If TxtCedula.Text.ToString.Length = 0 Then
            Mensajes("Debe seleccionar un registro", 0)
            Return
        End If

        Me.Tag = TxtCedula.Text
        Me.Close()
    End Sub

    Private Sub Grid1_RowStateChanged(sender As Object, e As DataGridViewRowStateChangedEventArgs) Handles Grid1.RowStateChanged
        Dim iNroFila As Integer

        Try
            ' Clearing this first means an empty or failed selection leaves no cedula, which
            ' RetornaValor rejects.
            TxtCedula.Text = ""
            If Grid1.SelectedCells.Count = 0 Then Exit Sub
            TxtNroFila.Text = Grid1.SelectedCells.Item(0).RowIndex
            iNroFila = Val(TxtNroFila.Text)

            TxtCedula.Text = Grid1.Rows(iNroFila).DataBoundItem("retorna").ToString.Trim

        Catch ex As Exception

        End Try
    End Sub

    Private Sub Grid1_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.CellContentDoubleClick
        RetornaValor()
    End Sub

    Private Sub ChkLimite50_CheckedChanged(sender As Object, e As EventArgs) Handles ChkLimite50.CheckedChanged
        LlenaGrid()
    End Sub

    Private Sub Grid1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.CellContentClick

    End Sub
End Class
