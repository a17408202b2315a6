''' <summary>
''' Lets the user pick a budget line from the prplacta table and returns the chosen cuenta through
''' the form's Tag, then hides the form. On load, Tag is cleared and the account label is shown.
''' VerificaAsociacionParaBusqueda then fills TxtClasificador from cocatalogo_mef before LlenaGrid
''' runs, because LlenaGrid filters by that text. Every change to TxtBuscaPor re-runs the query.
''' RowStateChanged keeps TxtNroFila in step with the selected row, and RetornaValor reads that row
''' when Aceptar is clicked.
''' </summary>
Public Class PrFrmBuscaPartida

    Private Sub PrFrmBuscaPartida_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Tag = ""
        LblRepresentaCuenta.Text = TxtCuentaContable.Text & " - " & RetornaNombreCuentaContable(TxtCuentaContable.Text, 0)
        VerificaAsociacionParaBusqueda()

        LlenaGrid()
        TxtBuscaPor.Select()
    End Sub

    Private Sub LlenaGrid()
        Dim numerocampos As Object
        Dim CtaTemp As String = ""
        RepresentaNroRegistros(0)

        ' The search text is trimmed, upper-cased, has single quotes doubled and is wrapped in %,
        ' so it matches anywhere; for example "o'neil" becomes "%O''NEIL%".
        Dim filtro_buscaPor As String = "%" & Replace(Trim(UCase(TxtBuscaPor.Text)), "'", "''") & "%"
        Dim CondicionBusca As String = " and upper(a.nom_cue) like '" & filtro_buscaPor & "'"

        ' By default the text is matched against the upper-cased name; when ChkBuscaPor is checked
        ' it is matched against the account code instead.
        If ChkBuscaPor.Checked Then
            CondicionBusca = " and a.cuenta like '" & filtro_buscaPor & "'"
        End If


        If TxtClasificador.Text.Trim.Length > 0 Then
            CtaTemp = " and a.cuenta like '%" & Replace(TxtClasificador.Text.Trim, "'", "''") & "%' "
        End If

        Dim NroLimite As String = ""
        ' When checked, the query returns at most 200 rows.
        If ChkLimite50.Checked Then NroLimite = " limit 200 "

        ' identifi is 1 when ChkTipoPresupuesto is unchecked and 2 when it is checked; the same
        ' mapping picks asocia_deb or asocia_cre when the classifier is looked up.
        numerocampos = IIf(ChkTipoPresupuesto.Checked = False, 1, 2)

        Grid1.DataSource = Nothing

        sql = "Select a.cuenta as retorna, a.nom_cue from prplacta a where " & _
                    GetEmp("a", 0, 0, "") & " " & _
                    "and ult_cue = 'S' " &
                    "and identifi = " & numerocampos & " " & CondicionBusca & CtaTemp &
                    "order by a.cuenta " & NroLimite

        RsSql = RetornaTabla(sql)
        ' With no rows the grid stays unbound and the count shows 0; CmdAceptar is only enabled
        ' here.
        If RsSql.Rows.Count > 0 Then
            Grid1.DataSource = RsSql
            CmdAceptar.Enabled = True
            RepresentaNroRegistros(RsSql.Rows.Count)
        End If

        InitGrid(Grid1)
    End Sub

    Private Sub InitGrid(ByVal ObgGrid As DataGridView)

        With ObgGrid
            If ObgGrid.Rows.Count > 0 Then
                .Columns(0).HeaderText = "PARTIDA"
                .Columns(1).HeaderText = "NOMBRE"
                .Columns(0).Width = 400
                .Columns(1).Width = 500
            End If
        End With
    End Sub

    Private Sub RetornaValor()

        Dim NroFila As Integer
        Dim Valor As String

        ' The row index comes from TxtNroFila, which the RowStateChanged handler updates; Val of
        ' empty text gives 0.
        NroFila = Val(TxtNroFila.Text)
        If NroFila < 0 Then NroFila = 0

        If Grid1.Rows.Count = 0 Then
            Mensajes("Debe seleccionar un registro", 0)
            Exit Sub
        End If

        Valor = Grid1.Rows(Val(TxtNroFila.Text)).DataBoundItem("retorna").ToString.Trim

        If Valor.Length = 0 Then
            Mensajes("Debe seleccionar un registro", 0)
            Exit Sub
        End If

        ' Tag stays empty unless a non-blank cuenta is chosen here; Hide keeps the form instance
        ' so the caller can still read Tag.
        Tag = Valor
        Hide()
    End Sub
    Private Sub Grid1_RowStateChanged(sender As Object, e As DataGridViewRowStateChangedEventArgs) Handles Grid1.RowStateChanged
        Try
            If Grid1.SelectedCells.Count = 0 Then Exit Sub

            ' Takes the row of the first selected cell; any exception here is ignored.
            TxtNroFila.Text = Grid1.SelectedCells(0).RowIndex
        Catch ex As Exception

        End Try
    End Sub


    Private Sub VerificaAsociacionParaBusqueda()
        TxtClasificador.Text = ""
        ' For years before 2020 the classifier stays empty, so LlenaGrid adds no cuenta filter.
        If vgAnio < 2020 Then Exit Sub

        Dim TipoPresupuesto As Object, clasificador As String
        TipoPresupuesto = IIf(ChkTipoPresupuesto.Checked = False, 1, 2)

        clasificador = ""

        ' Dots are removed and 7 characters kept, and accounts starting with 113 are cut to 5:
        ' "1131.01.02" becomes "1131010", then "11310".
        Dim ctacontable As String = Mid(Replace(TxtCuentaContable.Text.Trim, ".", ""), 1, 7)
        'Para cuentas de personal
        If Mid(ctacontable, 1, 3) = "113" Then
            ctacontable = Mid(ctacontable, 1, 5)
        End If

        sql = "select asocia_deb, asocia_cre From cocatalogo_mef where anio = " & vgAnio & " 
        and (asocia_deb <> '' or asocia_cre <> '') and (length(asocia_deb) = 8 or length(asocia_cre) = 8 ) and replace(cuenta,'.','') = '" & Replace(ctacontable, "'", "''") & "'"

        RsSql = RetornaTabla(sql)
        If RsSql.Rows.Count > 0 Then
            If TipoPresupuesto = 1 Then
                clasificador = Nvl(RsSql.Rows(0)("asocia_deb"), "").ToString.Trim
            Else
                clasificador = Nvl(RsSql.Rows(0)("asocia_cre"), "").ToString.Trim
            End If
        End If
        RsSql.Dispose()

        ' Without an association a placeholder still drives the filter; the first character plus a
        ' dot is prefixed, so "23.11" becomes "2.23.11".
        If clasificador.Trim.Length = 0 Then clasificador = "999.SIN_ASOCIACION_CTA_MEF"
        TxtClasificador.Text = Mid(clasificador.Trim, 1, 1) & "." & clasificador.Trim
    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        RetornaValor()
    End Sub

    Private Sub TxtBuscaPor_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscaPor.TextChanged
        LlenaGrid()
    End Sub

End Class
