''' <summary>
''' Lets the user browse and edit the chart of accounts in coplacta for year vgAnio, one parent
''' level at a time in Grid1, and shows the selected account's details. Load reads the deepest level
''' in coestcta, fills the IESS type combo and lists the root accounts. From then on every grid
''' selection goes through RepresentaDatosCta, which fills the detail controls and then runs the
''' budget-association, balance, transfer and movement checks. While details load,
''' ChkRepresentaDatos is checked so that LlenaGrid, CellFormatting and the bank checkbox handler
''' return at once. Saving writes coplacta first and then syncs cuentaco and coctabal. Deleting
''' removes an account together with every account whose parent code starts with its code.
''' </summary>
Public Class CoFrmPlanDeCuentas
    Private Sub CoFrmPlanDeCuentas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Must run before any account is displayed, because RepresentaDatosCta compares each
        ' account's level with TxtNroNiveles to decide whether the CIU lookup button is shown.
        NroNiveles()
        CargaTipoCuentaIess(CmbTipoCtaIESS)
        ' An empty parent code lists the root level, meaning accounts whose cuenta_p is ''.
        LlenaGrid("")
    End Sub

    Private Sub NroNiveles()
        ' The highest niv_est in coestcta under the GetEmp filter is the deepest level of the
        ' chart; RetornaUnValor returns that single value as text.
        sql = "select max(niv_est) as retorna from coestcta where " & GetEmp("", 0, 0, "") & " "
        TxtNroNiveles.Text = RetornaUnValor(sql)
    End Sub

    ''' <summary>
    ''' Passing True switches to edit mode, where data fields take the flag and navigation controls
    ''' take its negation; False reverses both. When ChkNuevoEditar is checked and TxtPk is empty,
    ''' the method returns before changing anything.
    ''' </summary>
    Private Sub Habilitar(bValBoolean As Boolean)
        If TxtPk.Text.ToString.Length = 0 And ChkNuevoEditar.Checked = True Then
            Exit Sub
        End If

        CmdNuevoLocal.Visible = Not bValBoolean
        TxtCuenta.Enabled = bValBoolean

        ' With ChkNuevoEditar checked the code box stays locked even in edit mode, so the key of
        ' an existing account cannot be retyped.
        If ChkNuevoEditar.Checked = True Then
            TxtCuenta.Enabled = False
        End If

        CmdAnterior.Enabled = Not bValBoolean
        CmdInicio.Enabled = Not bValBoolean
        TxtNom_cue.Enabled = bValBoolean

        Grid1.Enabled = Not bValBoolean
        CmbTipoCtaIESS.Enabled = bValBoolean
        CntBuscaPor.Enabled = Not bValBoolean

        TxtPorcenReten.Enabled = bValBoolean
        ChkRenta.Enabled = bValBoolean
        TxtPorcenIVA.Enabled = bValBoolean
        TxtRuc.Enabled = bValBoolean

        ChkCtaBancaria.Enabled = bValBoolean
        ChkNivelMayor.Enabled = bValBoolean
        ChkCtaPeaje.Enabled = bValBoolean
        ChkGrupoTransfer.Enabled = bValBoolean
        ChkCtaPago.Enabled = bValBoolean
        ChkCtaLargoPlazo.Enabled = bValBoolean
        ChkEvolucion.Enabled = bValBoolean
        ChkPasaTesoreria.Enabled = bValBoolean
        ChkReposicionLubricantes.Enabled = bValBoolean
        CmdBuscaCiu.Enabled = bValBoolean
        CmdIngresos.Enabled = Not bValBoolean
        CmdGastos.Enabled = Not bValBoolean
    End Sub

    ''' <summary>
    ''' Lists the children of sCtaPadre for vgAnio, narrowed by TxtBuscaPor against the name, or
    ''' against the code when ChkBuscaPor is checked. It does nothing while details are loading.
    ''' </summary>
    Private Sub LlenaGrid(sCtaPadre As String)
        Dim sCond As String
        Dim sBusca As String

        If ChkRepresentaDatos.Checked = True Then
            Exit Sub
        End If
        ' The search text is upper-cased to match trim(upper(nom_cue)), and its quotes are doubled
        ' so it cannot close the SQL literal.
        sBusca = TxtBuscaPor.Text.ToUpper.Trim.Replace("'", "''")
        LblNroRegistros.Text = "0 Registros Encontrados"
        ' TxtCtaPadre records the level now shown. Anterior, BuscarCta and CmdNuevoLocal all start
        ' from it.
        TxtCtaPadre.Text = sCtaPadre
        ' By default the search is on the name: typing "caja" becomes like '%CAJA%'.
        sCond = " and trim(upper(a.nom_cue)) like '%" & sBusca & "%' "
        If ChkBuscaPor.Checked = True Then
            sCond = " and trim(a.cuenta) like '%" & sBusca & "%' "
        End If

        ' The grid is unbound and hidden while it reloads. When no rows match it stays unbound,
        ' but it is made visible again with its headers set.
        Grid1.DataSource = Nothing
        Grid1.Visible = False
        ' The nro_hijos subquery counts children in the same year, and ctabal is non-null only
        ' when the account is in coctabal. Both columns drive the "+" marker, the bold and blue
        ' styling, and the drill-down click. Ordering by column 1 sorts by account code.
        sql = "select a.cuenta, a.nom_cue, (select count(*) from coplacta where anio = a.anio and cuenta_p = a.cuenta) as nro_hijos, a.cuenta_p, b.cuenta as ctabal
        from coplacta a
        left join coctabal b on a.cuenta = b.cuenta
        where a.anio = " & vgAnio & "
        and a.cuenta_p = '" & sCtaPadre.Replace("'", "''") & "' " & sCond & "
        order by 1;"
        RsSql = RetornaTabla(sql)

        If RsSql.Rows.Count > 0 Then
            LblNroRegistros.Text = RsSql.Rows.Count & " Registros Encontrados"
            Grid1.DataSource = RsSql
        End If

        InitGrid(Grid1)
        Grid1.Visible = True
    End Sub

    Private Sub InitGrid(ObjGrid As DataGridView)
        ' Column widths and captions follow the query's column order. A width of 0 hides
        ' nro_hijos, cuenta_p and ctabal, but the code can still read them by name.
        vgHeader = {{25, "...", "S"}, {220, "CTA. CONTABLE", "S"},
                    {280, "NOMBRE", "S"}, {0, "nro hijos", "S"},
                    {0, "cta_padre", "S"}, {0, "ctabal", "S"}}

        Funciones.InitGrid(ObjGrid, vgHeader, 0, 2, 0, 0)
    End Sub

    ''' <summary>
    ''' Runs for every cell of column 0 and restyles all rows each time. Rows with children turn
    ''' bold, and rows in coctabal turn blue, which overrides the black set for childless rows. Only
    ''' the row being formatted gets its "+". Example: a row with nro_hijos 3 and a ctabal value is
    ''' shown bold and blue with "+".
    ''' </summary>
    Private Sub Grid1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles Grid1.CellFormatting
        If ChkRepresentaDatos.Checked = True Then
            Exit Sub
        End If
        If e.ColumnIndex = 0 Then
            e.Value = ""
            For Each ColGrid As DataGridViewRow In Grid1.Rows
                If ColGrid.Cells("nro_hijos").Value > 0 Then
                    ColGrid.DefaultCellStyle.Font = New Font(Me.Font, FontStyle.Bold)
                    If ColGrid.Index = e.RowIndex Then e.Value = "+"
                Else
                    ColGrid.DefaultCellStyle.ForeColor = Color.Black
                End If
                ' A null ctabal from the left join becomes "" through ToString, so its length is 0
                ' and the colour is left unchanged.
                If ColGrid.Cells("ctabal").Value.ToString.Trim.Length > 0 Then
                    ColGrid.DefaultCellStyle.ForeColor = Color.Blue
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Clicking the "+" column of an account that has children drills down one level, showing its
    ''' children and naming it in LblCtaPadre.
    ''' </summary>
    Private Sub Grid1_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.CellContentClick
        Dim nFil As Integer
        Dim sCuentaC As String
        Dim sNombreC As String
        Dim nTieneHijos As Double
        Dim sCtaPadre As String

        If e.ColumnIndex = 0 Then
            ' The row is taken from the first selected cell, not from e.RowIndex.
            nFil = Grid1.SelectedCells(0).RowIndex
            sCuentaC = Grid1.Rows(nFil).DataBoundItem("cuenta")
            sNombreC = Grid1.Rows(nFil).DataBoundItem("nom_cue")
            nTieneHijos = Grid1.Rows(nFil).DataBoundItem("nro_hijos")
            sCtaPadre = Grid1.Rows(nFil).DataBoundItem("cuenta_p")

            ' For an account without children the click changes nothing.
            If nTieneHijos > 0 Then
                LblCtaPadre.Text = sCuentaC & " - " & sNombreC
                LlenaGrid(sCuentaC)
            End If
        End If
    End Sub

    ''' <summary>
    ''' With an empty parent, Anterior's lookup finds no row unless some account has an empty code,
    ''' so its else branch clears the label and lists the root level.
    ''' </summary>
    Private Sub CmdInicio01_Click(sender As Object, e As EventArgs) Handles CmdInicio01.Click
        TxtCtaPadre.Text = ""
        Anterior()
    End Sub

    Private Sub CmdAnterior_Click(sender As System.Object, e As System.EventArgs) Handles CmdAnterior.Click
        Anterior()
    End Sub

    ''' <summary>
    ''' Moves up one level by finding the parent of the current parent and listing that parent's
    ''' children. Example: if TxtCtaPadre is "1.1.01" and its cuenta_p is "1.1", the grid lists the
    ''' children of "1.1" and the label reads "1.1 - " followed by that account's name.
    ''' </summary>
    Private Sub Anterior()
        Dim sCtaPadre As String

        sCtaPadre = TxtCtaPadre.Text.Trim

        ' The self-join on company, year and code supplies the parent's name for the label. Being
        ' a left join, it still returns the row when the parent code has no matching account.
        sql = "select a.cuenta_p, b.nom_cue
        from coplacta a
        left join coplacta b on a.codemp = b.codemp and a.anio = b.anio and a.cuenta_p = b.cuenta
        where a.anio = " & vgAnio & "
        and a.cuenta = '" & sCtaPadre.Replace("'", "''") & "'"
        RsSql = RetornaTabla(sql)
        If RsSql.Rows.Count > 0 Then
            TxtCtaPadre.Text = RsSql.Rows(0)("cuenta_p").ToString.Trim
            LblCtaPadre.Text = TxtCtaPadre.Text & " - " & RsSql.Rows(0)("nom_cue").ToString.Trim
        Else
            TxtCtaPadre.Text = ""
            LblCtaPadre.Text = ""
        End If

        LlenaGrid(TxtCtaPadre.Text)
    End Sub

    ''' <summary>
    ''' The search dialog returns the chosen code in its Tag, and an empty Tag means nothing was
    ''' chosen.
    ''' </summary>
    Private Sub CmdBuscar_Click(sender As Object, e As EventArgs) Handles CmdBuscar.Click
        Dim sDato As String

        CoFrmPlanCuentasBuscar.ShowDialog()
        sDato = CoFrmPlanCuentasBuscar.Tag.ToString.Trim
        CoFrmPlanCuentasBuscar.Close()

        If sDato.Length = 0 Then
            Exit Sub
        End If

        ' Clearing the text fires TextChanged, which refills the grid before TxtCtaPadre is
        ' overwritten.
        TxtBuscaPor.Text = ""
        ' TxtCtaPadre is set to the found account itself, so that Anterior inside BuscarCta moves
        ' to its parent, which is the level that lists the account.
        TxtCtaPadre.Text = sDato
        BuscarCta(sDato)
    End Sub

    ''' <summary>
    ''' Expects TxtCtaPadre to hold the target code. Anterior lists the target's siblings, then the
    ''' target row is selected and its details loaded.
    ''' </summary>
    Private Sub BuscarCta(sDatoRetorna As String)
        Anterior()
        Dim nNuevaFila As Integer
        Dim sCtaContable As String

        ' LlenaGrid hides Grid1 only while it rebinds, or leaves it hidden when it exits early
        ' during a detail load.
        If Grid1.Visible = False Then
            Exit Sub
        End If

        'BUSCAR EN LA GRILLA LA FILA
        For Each ColGrid As DataGridViewRow In Grid1.Rows
            ' Column 1 holds the account code. When no row matches, nNuevaFila keeps its default
            ' of 0 and the first row is selected.
            If ColGrid.Cells(1).Value.ToString.Trim = sDatoRetorna Then
                ColGrid.Selected = True
                nNuevaFila = ColGrid.Index
                Exit For
            End If
        Next

        Grid1.Rows(nNuevaFila).Selected = True
        ' Changing CurrentCell can raise SelectionChanged, which also calls RepresentaDatosCta.
        ' The explicit call below makes sure the current row is displayed either way.
        Grid1.CurrentCell = Grid1.Rows(nNuevaFila).Cells(0)
        sCtaContable = Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("cuenta").ToString.Trim
        RepresentaDatosCta(sCtaContable)
    End Sub

    Private Sub TxtBuscaPor_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscaPor.TextChanged
        ' ChkBuscaPor, which makes LlenaGrid search by code instead of name, is handed to
        ' EsNumerico with the typed text before each refill.
        EsNumerico(TxtBuscaPor.Text.Trim, ChkBuscaPor)
        LlenaGrid(TxtCtaPadre.Text)
    End Sub

    ''' <summary>
    ''' Loads one account into the detail controls. ChkRepresentaDatos stays checked during the load
    ''' so that setting ChkCtaBancaria does not overwrite TxtCtaCorriente, and grid refills are
    ''' skipped.
    ''' </summary>
    Private Sub RepresentaDatosCta(sCtaContable As String)
        Dim nTieneHijos As Integer

        nTieneHijos = 0

        ChkRepresentaDatos.Checked = True
        ' tci_nombre feeds the IESS combo and c.cuenta marks membership in coctabal. Rows are
        ' filtered by GetEmp on alias a together with the account code.
        sql = "select c.cuenta as ctabal, b.tci_nombre, a.* 
        from coplacta a
        left join tipo_cta_iess b on a.cta_iess = b.tci_id
        left join coctabal c on a.cuenta = c.cuenta
        where " & GetEmp("a", 0, 0, "") & " 
        and a.cuenta = '" & sCtaContable.Replace("'", "''") & "' "
        RsSql = RetornaTabla(sql)

        If RsSql.Rows.Count > 0 Then
            TxtPk.Text = RsSql.Rows(0)("cuenta").ToString.Trim
            TxtCuenta_p.Text = RsSql.Rows(0)("cuenta_p").ToString.Trim
            TxtCuenta.Text = TxtPk.Text
            TxtNom_cue.Text = RsSql.Rows(0)("nom_cue").ToString.Trim
            TxtNiv_cue.Text = RsSql.Rows(0)("niv_cue")
            ' Flags ult_cue, aux_cue and ban_cue are stored as "S"/"N", while the flags further
            ' down are numeric 1/0.
            ChkUltCue.Checked = IIf(RsSql.Rows(0)("ult_cue").ToString.Trim = "S", True, False)
            ChkAuxiliar.Checked = IIf(RsSql.Rows(0)("aux_cue").ToString.Trim = "S", True, False)
            ChkCtaBancaria.Checked = IIf(RsSql.Rows(0)("ban_cue").ToString.Trim = "S", True, False)

            ' "Nivel mayor" is checked when nivbal is 2 or the account is in coctabal. Example:
            ' nivbal 1 with a coctabal row still checks it.
            If Nvl(RsSql.Rows(0)("nivbal"), 0) = 2 Or Nvl(RsSql.Rows(0)("ctabal"), "").ToString.Length > 0 Then
                nTieneHijos = 2
            End If

            ChkNivelMayor.Checked = IIf(nTieneHijos = 2, True, False)
            ChkCtaPeaje.Checked = IIf(RsSql.Rows(0)("ctapeaje") = 1, True, False)
            ChkGrupoTransfer.Checked = IIf(RsSql.Rows(0)("ctatrans") = 1, True, False)
            ChkCtaPago.Checked = IIf(RsSql.Rows(0)("ctapago") = 1, True, False)
            ChkEvolucion.Checked = IIf(RsSql.Rows(0)("cta_evol") = 1, True, False)
            ChkPasaTesoreria.Checked = IIf(RsSql.Rows(0)("ctapasateso") = 1, True, False)
            ChkReposicionLubricantes.Checked = IIf(RsSql.Rows(0)("cta_repcom") = 1, True, False)
            TxtCtaCorriente.Text = RsSql.Rows(0)("auxiliar").ToString.Trim
            TxtPorcenReten.Text = RsSql.Rows(0)("por_ret")
            ChkRenta.Checked = Nvl(RsSql.Rows(0)("renta"), 0)
            TxtPorcenIVA.Text = RsSql.Rows(0)("por_iva")
            TxtRuc.Text = RsSql.Rows(0)("ruc").ToString.Trim
            ' The combo is set by display text. A null type shows the "..." entry that
            ' CargaTipoCuentaIess adds.
            CmbTipoCtaIESS.Text = Nvl(RsSql.Rows(0)("tci_nombre"), "...").ToString.Trim
            ChkCtaLargoPlazo.Checked = IIf(Nvl(RsSql.Rows(0)("tipo_cue"), 0) = 1, True, False)
        End If

        RsSql.Dispose()

        ' The flag is cleared before the follow-up checks, so later checkbox changes run their
        ' handlers normally.
        ChkRepresentaDatos.Checked = False
        CmdBuscaCiu.Visible = False
        ' The CIU lookup is offered only at the deepest level. Example: with TxtNroNiveles 5, an
        ' account of niv_cue 5 shows the button and one of niv_cue 4 does not.
        If Val(TxtNroNiveles.Text) = Val(TxtNiv_cue.Text) Then
            CmdBuscaCiu.Visible = True
        End If

        Dim sCtaIni As String
        sCtaIni = Mid(Replace(Trim(sCtaContable), ".", "", 1, -1, CompareMethod.Binary), 1, 3)
        ChkCtaLargoPlazo.Visible = False

        ' The long-term checkbox appears only for last-level accounts in groups 122–124 or
        ' 222–224. Its caption depends on whether the first digit is 1 or 2.
        If (sCtaIni = "122" Or sCtaIni = "123" Or sCtaIni = "124" Or sCtaIni = "222" Or sCtaIni = "223" Or sCtaIni = "224") And ChkUltCue.Checked = True Then

            If Val(Mid(sCtaIni, 1, 1)) = 1 Then
                ChkCtaLargoPlazo.Text = "Cta. 122-123-124 Largo Plazo:"
            Else
                ChkCtaLargoPlazo.Text = "Cta. 222-223-224 Largo Plazo:"
            End If
            ChkCtaLargoPlazo.Visible = True
        End If

        ' Runs after the detail fields are filled, because it reads TxtNiv_cue and ChkUltCue.
        VisualizaAsociacionPresupuestaria(sCtaContable)
        RepresentaAsociacionPresupuestaria(sCtaContable)
        RepresentaSaldosFecha(sCtaContable)
        VerificaCuentasTransferencias(sCtaContable)
        VerificaSiTieneMovimientos(sCtaContable)
    End Sub

    Private Sub RepresentaSaldosFecha(sCtaContable As String)
        'SI ESTA EN FORMATO 1 DE SALDOS - PORQUE AL ENTRAR AL FORMATO DE SALDOS HAGO SELECCIONCHANGE Y SI ESTA EN FORMATO 2 DA ERROR
        If Val(TxtPaginaSelec.Text) <> 1 Then
            Exit Sub
        End If

        ' Zeroes are written first so that an account with no balance row does not keep the
        ' previous account's figures.
        TxtIniDeb.Text = "0.00"
        TxtIniCre.Text = "0.00"
        TxtFlu_deb.Text = "0.00"
        TxtFlu_cre.Text = "0.00"
        TxtSum_deb.Text = "0.00"
        TxtSum_cre.Text = "0.00"
        TxtFin_deb.Text = "0.00"
        TxtFin_cre.Text = "0.00"

        ' The trial-balance query built for vgFecha is narrowed to this one account by the
        ' appended where clause.
        sql = RetornaCadenaBalanceComprobacion(FormatoFecha(vgFecha), "", "", 0) & " where cuenta = '" & sCtaContable.Replace("'", "''") & "'"
        RsSql = RetornaTabla(sql)

        If RsSql.Rows.Count > 0 Then
            TxtIniDeb.Text = FormatoNumeroSepara(RsSql.Rows(0)("ini_deb"), 0.0)
            TxtIniCre.Text = FormatoNumeroSepara(RsSql.Rows(0)("ini_cre"), 0.0)
            TxtFlu_deb.Text = FormatoNumeroSepara(RsSql.Rows(0)("flu_deb"), 0.0)
            TxtFlu_cre.Text = FormatoNumeroSepara(RsSql.Rows(0)("flu_cre"), 0.0)
            TxtSum_deb.Text = FormatoNumeroSepara(RsSql.Rows(0)("sum_deb"), 0.0)
            TxtSum_cre.Text = FormatoNumeroSepara(RsSql.Rows(0)("sum_cre"), 0.0)
            TxtFin_deb.Text = FormatoNumeroSepara(RsSql.Rows(0)("fin_deb"), 0.0)
            TxtFin_cre.Text = FormatoNumeroSepara(RsSql.Rows(0)("fin_cre"), 0.0)
        End If

        RsSql.Dispose()
    End Sub

    ''' <summary>
    ''' Fills Grid2 with the budget items (cuentap) linked to the account in prasocia, skipping rows
    ''' with estado 2. Grid2 headers are set even when there are no links.
    ''' </summary>
    Private Sub RepresentaAsociacionPresupuestaria(sCtaContable As String)
        Dim nTieneAsociacion As Integer

        ' Escaped once here and reused in both queries below.
        sCtaContable = sCtaContable.Replace("'", "''")

        sql = "select count(*) as con from prasocia where " & GetEmp("", 0, 0, "") & " " &
        "and cuentac = '" & sCtaContable & "' " &
        "and estado <> 2"
        RsSql = RetornaTabla(sql)
        If RsSql.Rows.Count > 0 Then
            nTieneAsociacion = RsSql.Rows(0)("con")
        End If

        RsSql.Dispose()

        Grid2.DataSource = Nothing
        If nTieneAsociacion > 0 Then
            sql = "select cuentap, nom_cue 
            from prasocia 
            where " & GetEmp("", 0, 0, "") & " 
            and cuentac = '" & sCtaContable & "' 
            and estado <> 2 
            order by 1"
            RsSql = RetornaTabla(sql)

            If RsSql.Rows.Count > 0 Then
                Grid2.DataSource = RsSql
            End If
            RsSql.Dispose()
        End If

        ' The local vgHeader hides the one used by InitGrid, so Grid1's header layout is left
        ' untouched.
        Dim vgHeader(1, 2) As String
        vgHeader = {{250, "PARTIDA", "S"}, {300, "NOMBRE", "S"}}
        Funciones.InitGrid(Grid2, vgHeader, 6, 0, 0, 0)
    End Sub

    ''' <summary>
    ''' Clears Grid2, disables the budget tab and hides the income and expense buttons. It enables
    ''' them only for last-level accounts at or below the association level whose catalogue key in
    ''' cocatalogo_mef has an 8-character asocia_deb or asocia_cre for vgAnio.
    ''' </summary>
    Private Sub VisualizaAsociacionPresupuestaria(sCtaContable As String)
        Dim nNivAsocia As Object
        Dim nExisteCtaBndAso As Integer

        nExisteCtaBndAso = 0
        nNivAsocia = RetornaNivelAsociacion()
        TabPage1.Enabled = False
        Grid2.DataSource = Nothing
        CmdIngresos.Visible = False
        CmdGastos.Visible = False

        ' nNivAsocia is an Object, so this comparison is resolved at run time against the numeric
        ' level.
        If Val(TxtNiv_cue.Text) >= nNivAsocia And ChkUltCue.Checked = True Then
            Dim sCtaBndAso As String

            ' The key is the first 7 digits without dots, cut to 5 for accounts starting with 113.
            ' Example: "1.1.3.01.05.02" becomes "1130105" and then "11301".
            sCtaBndAso = Mid(Replace(Trim(sCtaContable), ".", "", 1, -1, CompareMethod.Binary), 1, 7)
            If Mid(sCtaBndAso, 1, 3) = "113" Then
                sCtaBndAso = Mid(sCtaBndAso, 1, 5)
            End If

            sql = "select count(*) as nro_cuentas From cocatalogo_mef where anio = " & vgAnio & " and (asocia_deb <> '' or asocia_cre <> '') and (length(asocia_deb) = 8 or length(asocia_cre) = 8) and replace(trim(cuenta),'.','') = '" & sCtaBndAso.Replace("'", "''") & "'"
            RsSql = RetornaTabla(sql)

            If RsSql.Rows.Count > 0 Then
                nExisteCtaBndAso = Nvl(RsSql.Rows(0)("nro_cuentas"), 0)
            End If

            RsSql.Dispose()
            If nExisteCtaBndAso > 0 Then
                TabPage1.Enabled = True
                CmdIngresos.Visible = True
                CmdGastos.Visible = True
            End If
        End If
    End Sub

    Private Sub VerificaCuentasTransferencias(sCtaVerifica As String)
        Dim FilasEncontradas As Object

        sql = "select count(*) as retorna from coplacta where " & GetEmp("", 0, 0, "") & " and ctatrans = 1 and '" & sCtaVerifica.Replace("'", "''") & "' like trim(cuenta)||'%'"
        FilasEncontradas = RetornaUnValor(sql)

        TxtRuc.Visible = False
        LblRuc.Visible = False

        If FilasEncontradas > 0 Then
            TxtRuc.Visible = True
            LblRuc.Visible = True
        End If
    End Sub

    Private Sub VerificaSiTieneMovimientos(sCuentaComta As String)
        Dim FilasEncontradas As Object

        ' Deletion is allowed unless codetmov has movements for the account or for any account
        ' whose parent code starts with it. That is the same set CmdEliminar deletes.
        CmdEliminar.Enabled = True
        sCuentaComta = sCuentaComta.Replace("'", "''")
        sql = "select count(*) as retorna 
        From codetmov 
        where " & GetEmp("", 0, 0, "") & " 
        and cuenta in(
            select cuenta 
            from coplacta 
            where " & GetEmp("", 0, 0, "") & " 
            and (cuenta_p like '" & sCuentaComta & "%' or cuenta = '" & sCuentaComta & "') 
        )"
        FilasEncontradas = RetornaUnValor(sql)

        If FilasEncontradas > 0 Then
            CmdEliminar.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Every selection change reloads the details. Errors, for example from a row with no bound
    ''' item, are shown in a message box instead of propagating.
    ''' </summary>
    Private Sub Grid1_SelectionChanged(sender As System.Object, e As System.EventArgs) Handles Grid1.SelectionChanged
        Dim sCtaContable As String
        Try
            If Grid1.Rows.Count > 0 Then
                sCtaContable = Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("cuenta").ToString.Trim
                RepresentaDatosCta(sCtaContable)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The union adds a row with id 0 and name "...", which stands for "no IESS type". Grabar
    ''' stores SelectedValue, so choosing "..." saves 0. The list is ordered by id.
    ''' </summary>
    Public Sub CargaTipoCuentaIess(ObjCombo As ComboBox)
        Dim sCadena As String

        ObjCombo.DataSource = Nothing
        sCadena = " union all select cast(0 as numeric(8)) as tci_id , trim(cast('...' as character(50))) as tci_nombre "
        sql = "Select tci_id, trim(tci_nombre) as tci_nombre from tipo_cta_iess " & sCadena & " order by 1"
        RsSql = RetornaTabla(sql)
        ObjCombo.DataSource = RsSql
        ObjCombo.ValueMember = "tci_id"
        ObjCombo.DisplayMember = "tci_nombre"
    End Sub

    Private Sub CmdEditar_Click(sender As System.Object, e As System.EventArgs) Handles CmdEditar.Click
        Habilitar(True)
    End Sub

    Private Sub CmdNuevo_Click(sender As System.Object, e As System.EventArgs) Handles CmdNuevo.Click
    End Sub

    Private Sub CmdCancelar_Click(sender As System.Object, e As System.EventArgs) Handles CmdCancelar.Click
        ' Switches back to browse mode and reloads from the database, which discards unsaved
        ' edits.
        Habilitar(False)
        RepresentaDatosCta(TxtCuenta.Text)
    End Sub

    Private Sub CmdGrabar_Click(sender As System.Object, e As System.EventArgs) Handles CmdGrabar.Click
        ' The controls are disabled first, but they keep their values, which Grabar then reads.
        Habilitar(False)
        Grabar()
        RepresentaDatosCta(TxtCuenta.Text)
    End Sub

    ''' <summary>
    ''' Saves the account keyed by TxtPk. A new code is inserted with its key, year, creator and
    ''' parent fields, and then every editable field is written through Bdd.Actualizar. An existing
    ''' code gets its modifier fields set instead. Any exception is reported through Mensajes and
    ''' stops the remaining steps.
    ''' </summary>
    Private Sub Grabar()
        Try
            Dim sCuentaContable As String

            sCuentaContable = TxtPk.Text
            sql = "select * from coplacta where " & GetEmp("", 0, 0, "") & " and cuenta = '" & sCuentaContable.Replace("'", "''") & "' "
            RsAdd = RetornaTabla(sql)

            ' No existing row means a new account. The inserted row is completed by the update
            ' below.
            If RsAdd.Rows.Count = 0 Then
                RsAdd.Rows.Add()
                RsAdd.Rows(0)("codemp") = vgEmpresa
                RsAdd.Rows(0)("anio") = vgAnio
                RsAdd.Rows(0)("cuenta") = sCuentaContable
                RsAdd.Rows(0)("ucodemp") = vgEmpresa
                RsAdd.Rows(0)("uanio") = vgAnio
                RsAdd.Rows(0)("cre_por") = vgCodUsu
                RsAdd.Rows(0)("fec_cre") = vgFecha
                RsAdd.Rows(0)("cuenta_p") = TxtCuenta_p.Text.Trim
                Bdd.Insertar(RsAdd, "coplacta")
            Else
                RsAdd.Rows(0)("mod_por") = vgCodUsu
                RsAdd.Rows(0)("fec_mod") = vgFecha
            End If

            RsAdd.Rows(0)("nom_cue") = TxtNom_cue.Text.ToUpper.Trim
            RsAdd.Rows(0)("ult_cue") = IIf(ChkUltCue.Checked = True, "S", "N")
            RsAdd.Rows(0)("niv_cue") = TxtNiv_cue.Text
            RsAdd.Rows(0)("aux_cue") = IIf(ChkAuxiliar.Checked = True, "S", "N")
            RsAdd.Rows(0)("ban_cue") = IIf(ChkCtaBancaria.Checked = True, "S", "N")
            ' nivbal 2 marks a "nivel mayor" account. RegistraCuentaBalance mirrors the same
            ' checkbox into coctabal.
            RsAdd.Rows(0)("nivbal") = IIf(ChkNivelMayor.Checked = True, 2, 1)
            RsAdd.Rows(0)("estado") = 1
            RsAdd.Rows(0)("tipo_cue") = RetornaValorChecked(ChkCtaLargoPlazo.Checked)
            RsAdd.Rows(0)("por_iva") = TxtPorcenIVA.Text
            RsAdd.Rows(0)("por_ret") = TxtPorcenReten.Text
            RsAdd.Rows(0)("renta") = RetornaValorChecked(ChkRenta.Checked)
            ' A non-bank account is saved with an empty auxiliar field.
            If ChkCtaBancaria.Checked = False Then
                TxtCtaCorriente.Text = ""
            End If
            RsAdd.Rows(0)("auxiliar") = TxtCtaCorriente.Text
            RsAdd.Rows(0)("ctapeaje") = RetornaValorChecked(ChkCtaPeaje.Checked)
            RsAdd.Rows(0)("ctatrans") = RetornaValorChecked(ChkGrupoTransfer.Checked)
            RsAdd.Rows(0)("ruc") = TxtRuc.Text.Trim
            RsAdd.Rows(0)("ctapago") = RetornaValorChecked(ChkCtaPago.Checked)
            RsAdd.Rows(0)("ctapasateso") = RetornaValorChecked(ChkPasaTesoreria.Checked)
            RsAdd.Rows(0)("cta_evol") = RetornaValorChecked(ChkEvolucion.Checked)
            RsAdd.Rows(0)("cta_repcom") = RetornaValorChecked(ChkReposicionLubricantes.Checked)
            RsAdd.Rows(0)("cta_iess") = CmbTipoCtaIESS.SelectedValue

            ' The update matches on the unescaped TxtPk value after quote doubling, so the row
            ' just inserted is the one updated.
            Bdd.Actualizar(RsAdd, "coplacta", " where " & GetEmp("", 0, 0, "") & " and cuenta = '" & sCuentaContable.Replace("'", "''") & "' ")
            RsAdd.Dispose()
            ' These helpers escape the code themselves, so the raw value is passed.
            GrabaCuentaBancaria(sCuentaContable)
            RegistraCuentaBalance(ChkNivelMayor.Checked, sCuentaContable, TxtNom_cue.Text.ToUpper.Trim)
        Catch ex As Exception
            Mensajes(ex.Message, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps cuentaco in step with the bank checkbox. When the box is unchecked, the account's row
    ''' is deleted. When it is checked and no row exists, one is inserted only if an account number
    ''' was entered; otherwise only the number of the existing row is updated.
    ''' </summary>
    Private Sub GrabaCuentaBancaria(sCtaContable As String)
        Dim sCtaCuentaCorriente As String

        sCtaCuentaCorriente = TxtCtaCorriente.Text.Trim.Replace("'", "''")
        sCtaContable = sCtaContable.Replace("'", "''")

        If ChkCtaBancaria.Checked = False Then
            sql = "delete from cuentaco where " & GetEmp("", 1, 0, "") & " and cuenta = '" & sCtaContable & "' "
            Bdd.EjecutarCadena(sql, 0)
        Else
            sql = "select * from cuentaco where " & GetEmp("", 1, 0, "") & " " &
            "and cuenta = '" & sCtaContable & "' "
            RsAdd = RetornaTabla(sql)

            If RsAdd.Rows.Count = 0 And sCtaCuentaCorriente.Trim.Length > 0 Then
                ' The new row is built from the coplacta row just saved: nom_cue becomes descrip,
                ' the balances start at 0, and the creator and date come from vgCodUsu and
                ' vgFecha.
                sql = "insert into cuentaco
            Select codemp, cuenta, '" & sCtaCuentaCorriente & "' as nrocuent, ucodemp, nom_cue as descrip, 0 as tipocuen,  0 as secuench, 
            0 as saldodb, 0 as saldocr, 0 as saldbme, 0 as salcrme, '" & vgCodUsu & "' as cre_por, '" & vgFecha & "' as fec_cre, '0' as mod_por, 
            '' as fec_mod, 0 As moneda, 1 as estado, 0 As formatch, 0 as ctapag
            FROM public.coplacta 
            where " & GetEmp("", 0, 0, "") & " 
            And cuenta = '" & sCtaContable & "';"
                Bdd.EjecutarCadena(sql, 0)
            ElseIf RsAdd.Rows.Count > 0 Then
                ' This statement passes its values as parameters, so it uses the unescaped
                ' TxtCtaCorriente text rather than the quote-doubled copy.
                EjecutarCadenaParametros("update cuentaco set nrocuent = @nrocuent where " & GetEmp("", 1, 0, "") & " and cuenta = @cuenta",
                    New Npgsql.NpgsqlParameter("@nrocuent", TxtCtaCorriente.Text.Trim), New Npgsql.NpgsqlParameter("@cuenta", RsAdd.Rows(0)("cuenta").ToString.Trim))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the "nivel mayor" checkbox into coctabal. Unchecked deletes the account's row.
    ''' Checked inserts a row only when none exists, which avoids duplicates on repeated saves.
    ''' </summary>
    Private Sub RegistraCuentaBalance(nInsertaCta As Boolean, sCtaInserta As String, sNombreCta As String)
        Dim nEncontradas As Integer

        nEncontradas = 0
        sCtaInserta = sCtaInserta.Replace("'", "''")
        If nInsertaCta = False Then
            sql = "delete from coctabal where cuenta = '" & sCtaInserta.Trim & "'"
            Bdd.EjecutarCadena(sql, 0)
        Else
            sql = "select count(*) as con from coctabal where cuenta = '" & sCtaInserta & "'"
            RsSql = RetornaTabla(sql)
            If RsSql.Rows.Count > 0 Then
                nEncontradas = RsSql.Rows(0)("con")
            End If
            RsSql.Dispose()
            If nEncontradas = 0 Then
                sql = "insert into coctabal(cuenta, nom_cue) values('" & sCtaInserta & "', '" & sNombreCta.Replace("'", "''") & "')"
                Bdd.EjecutarCadena(sql, 0)
            End If
        End If
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Stores the tab index that RepresentaSaldosFecha checks before loading balances.
        TxtPaginaSelec.Text = TabControl1.SelectedIndex
        RepresentaSaldosFecha(TxtCuenta.Text.Trim)
    End Sub

    Private Sub ChkCtaBancaria_CheckedChanged(sender As Object, e As EventArgs) Handles ChkCtaBancaria.CheckedChanged
        Dim nPosicion As Integer

        If ChkRepresentaDatos.Checked = True Then
            Exit Sub
        End If
        'se necesita resetear la cuenta corriente y se solicita en el evento checked porque si se pasa a setear el focus en el cta_corriente el evento LostFocus resetea el dato
        If ChkCtaBancaria.Checked = True Then
            ' Pre-fills the account number with the part of the code after its last dot, up to 13
            ' characters. Example: "1.1.1.03.0123456" gives "0123456". A code with no dot gives
            ' InStrRev 0, so the whole code is taken.
            nPosicion = InStrRev(TxtCuenta.Text, ".")
            TxtCtaCorriente.Text = Mid(TxtCuenta.Text, nPosicion + 1, 13)
        Else
            TxtCtaCorriente.Text = ""
        End If
    End Sub

    Private Sub TxtCuenta_TextChanged(sender As Object, e As EventArgs) Handles TxtCuenta.TextChanged

    End Sub

    Private Sub TxtCuenta_LostFocus(sender As Object, e As EventArgs) Handles TxtCuenta.LostFocus
        ' Grabar uses TxtPk as the key, so a code typed here becomes the key once the field loses
        ' focus.
        TxtPk.Text = TxtCuenta.Text.Trim
    End Sub

    Private Sub CmdBuscaCiu_Click(sender As System.Object, e As System.EventArgs) Handles CmdBuscaCiu.Click
        SiFrmCiuBuscar.ShowDialog()
        Dim sDato As String = SiFrmCiuBuscar.Tag
        SiFrmCiuBuscar.Close()

        If sDato.ToString.Length = 0 Then
            Exit Sub
        End If
        ' The chosen CIU code is appended to the current account code, its name replaces the
        ' account name, and the account is marked auxiliary.
        TxtCuenta.Text = TxtCuenta.Text.Trim & sDato.ToString.Trim
        TxtNom_cue.Text = RetornaNombreCiu(sDato)
        ChkAuxiliar.Checked = True
    End Sub

    Private Sub CmdNuevoLocal_Click(sender As Object, e As EventArgs) Handles CmdNuevoLocal.Click
        Dim sDato As String
        ' The creation dialog starts from the level currently listed. It returns the new code in
        ' its Tag, which BuscarCta then uses to navigate to and select the new account.
        SiFrmCreacionCuentas.TxtCuentaBase.Text = TxtCtaPadre.Text.Trim
        SiFrmCreacionCuentas.ShowDialog()
        sDato = SiFrmCreacionCuentas.Tag.ToString.Trim
        SiFrmCreacionCuentas.Close()

        If sDato.Trim.Length = 0 Then
            Exit Sub
        End If

        TxtCtaPadre.Text = sDato
        BuscarCta(sDato)
    End Sub

    Private Sub LblTitulo_Click(sender As Object, e As EventArgs) Handles LblTitulo.Click

    End Sub

    Private Sub CmdIngresos_Click(sender As Object, e As EventArgs) Handles CmdIngresos.Click
        BuscaPartidaPresupuestaria(1)
    End Sub

    Private Sub CmdGastos_Click(sender As Object, e As EventArgs) Handles CmdGastos.Click
        BuscaPartidaPresupuestaria(2)
    End Sub

    Private Sub BuscaPartidaPresupuestaria(nQueBusca As Integer)
        ' 1 opens the association dialog for income (its checkbox checked) and 2 for expenses. The
        ' Grid2 links are reloaded after the dialog closes.
        PrFrmAsociaCuentasPartidas.ChkTipoPresupuesto.Checked = IIf(nQueBusca = 1, True, False)
        PrFrmAsociaCuentasPartidas.TxtCuentaContable.Text = TxtCuenta.Text.Trim
        PrFrmAsociaCuentasPartidas.ShowDialog()
        PrFrmAsociaCuentasPartidas.Close()
        RepresentaAsociacionPresupuestaria(TxtCuenta.Text.Trim)
    End Sub

    Private Sub CmdEliminar_Click(sender As Object, e As EventArgs) Handles CmdEliminar.Click
        ' The button is enabled only when VerificaSiTieneMovimientos found no movements for the
        ' account or its descendants.
        If MsgBox("Desea eliminar la Cuenta seleccionada y los niveles inferiores?", vbYesNo + vbInformation, "Mensaje del Sistema") = vbNo Then
            Exit Sub
        End If

        Dim sCuentaComta As String

        sCuentaComta = TxtCuenta.Text.Trim.Replace("'", "''")

        ' Budget links are removed first, only for last-level accounts in the set. The set is the
        ' account plus every account whose cuenta_p starts with its code.
        sql = "delete  
        From prasocia 
        where " & GetEmp("", 0, 0, "") & "
        and cuentac in(
            select cuenta 
            from coplacta 
            where " & GetEmp("", 0, 0, "") & " 
            and (cuenta_p like '" & sCuentaComta & "%' or cuenta = '" & sCuentaComta & "') 
            and ult_cue = 'S'
        );"
        Bdd.EjecutarCadena(sql, 0)

        ' Deletes the same set of accounts from coplacta. Example: deleting "1.1" removes "1.1"
        ' and the accounts whose parent is "1.1" or "1.1.01".
        sql = "delete from coplacta 
        where " & GetEmp("", 0, 0, "") & " 
        and (cuenta_p like '" & sCuentaComta & "%' or cuenta = '" & sCuentaComta & "') "
        Bdd.EjecutarCadena(sql, 0)

        ' The grid is refilled at the deleted account's parent level.
        LlenaGrid(TxtCuenta_p.Text)
    End Sub
End Class
