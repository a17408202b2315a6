''' <summary>
''' Maintains a third-party (ciu) record and its companion ciu_adi row through a load/view/edit/save
''' cycle. Lookups go through the modal search form into Consutlar, which runs one joined query and
''' fills every control. New and Edit unlock controls via Habilitar. Save locks them, runs Grabar
''' (ciu, then a rodatper sync, then GrabaDatosAdicionales for ciu_adi), and reloads through
''' Consutlar so the screen shows what was stored. TxtPk holds the current key between these steps
''' and is rewritten from TxtCedRuc on every save. The history-number feature (hiscli) is switched
''' on only when system parameter 54 is non-zero.
''' </summary>
Public Class SiFrmCiu

    Private Sub SiFrmCiu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any non-zero value of parameter 54 turns on the history-number feature; the checkbox
        ' then acts as the switch every later method reads.
        ChkHisCli.Checked = IIf(RetornaParametroSistema(54) = 0, False, True)

        Call LlenaCmbGrupos(CmbGrupos)
        ' The numbers passed are catalog table codes, and they match the codtab filters Consutlar
        ' uses to join names back: 5 for city, 107 for title, 9 for account type.
        Call CargarCombos(CmbCiudad, 5, 0, "", 0, 0)
        Call CargarCombos(CmbTitulo, 107, 0, "", 0, 0)
        Call CargarCombos(CmbTipoCta, 9, 0, "", 0, 0)

        ' The history controls stay hidden unless the feature is on, so the form never shows them
        ' for companies without it.
        If ChkHisCli.Checked = True Then
            LblHisCli.Visible = True
            TxtHisCli.Visible = True
            BtnHisCli.Visible = True
        End If


    End Sub

    Private Sub Habilitar(ByVal bValBoolean As Boolean)

        ' With ChkNuevoEditar checked and no record loaded, nothing is unlocked, so the user must
        ' load a record first.
        If TxtPk.Text.ToString.Length = 0 And ChkNuevoEditar.Checked = True Then Exit Sub
        TxtCedRuc.Enabled = bValBoolean
        CmbGrupos.Enabled = bValBoolean
        ChkNoValidar.Visible = bValBoolean
        ' In that same mode the identification number is never editable, even when everything else
        ' is, because it is the record's key.
        If ChkNuevoEditar.Checked = True Then
            TxtCedRuc.Enabled = False
            ChkNoValidar.Visible = False
        End If
        ChkNoValidar.Enabled = bValBoolean
        TxtDescrip.Enabled = bValBoolean
        TxtDirecci.Enabled = bValBoolean
        TxtTelefon1.Enabled = bValBoolean
        TxtFax1.Enabled = bValBoolean
        TxtEmail1.Enabled = bValBoolean
        CmbCiudad.Enabled = bValBoolean
        TxtContacto.Enabled = bValBoolean
        CmbTitulo.Enabled = bValBoolean
        DtmFechaNac.Enabled = bValBoolean
        ChkDiscapacidad.Enabled = bValBoolean
        TxtPorcenDisca.Enabled = bValBoolean
        TxtPorcenDisca.Enabled = bValBoolean
        ChkContribEspe.Enabled = bValBoolean
        TxtContEsp_NroRes.Enabled = bValBoolean
        TxtContEsp_NroRes.Enabled = bValBoolean
        ChkObligadoConta.Enabled = bValBoolean
        ChkRucOCed.Enabled = bValBoolean
        ' The history button is left untouched when the feature is off, so its enabled state
        ' cannot drift from the hidden controls.
        If ChkHisCli.Checked = True Then BtnHisCli.Enabled = bValBoolean
        TxtNroCta.Enabled = bValBoolean
        CmbTipoCta.Enabled = bValBoolean
        TxtNumero_Iden.Enabled = bValBoolean
        TxtNombre_Iden.Enabled = bValBoolean
        ChkPagaCedula.Enabled = bValBoolean
        CmdBuscaCatalogo.Enabled = bValBoolean
        DttEmision.Enabled = bValBoolean
        DttValidez.Enabled = bValBoolean
        TxtTelefon2.Enabled = bValBoolean
        TxtFax2.Enabled = bValBoolean
        TxtEmail2.Enabled = bValBoolean
        ChkPlaca3.Enabled = bValBoolean

    End Sub

    Private Sub CmdBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdBuscar.Click
        ' The search form hands back the selected key through its Tag; an empty Tag means the user
        ' closed it without choosing.
        SiFrmCiuBuscar.ShowDialog()
        Dim sDato As String = SiFrmCiuBuscar.Tag
        SiFrmCiuBuscar.Close()
        If sDato.ToString.Length = 0 Then Exit Sub

        TxtPk.Text = sDato
        Call Consutlar(TxtPk.Text)
    End Sub

    ''' <summary>
    ''' Loads one record by cedruc into the form. Every lookup is a left join, so a missing city,
    ''' title, bank, account type or ciu_adi row still returns the main row with nulls, which Nvl
    ''' turns into "..." or defaults. When no row matches, only the header label and the pay-ID
    ''' checkbox are reset, and the other controls keep their previous values.
    ''' </summary>
    Private Sub Consutlar(ByVal sIdPrincial As String)
        Try
            Dim sCadFechas As String
            Dim cValorCodtab As String = ""

            TxtNombreCIU.Text = ""
            ChkPagaCedula.Visible = False

            ' The group name comes from a ciu row with codigo 0 in the same codtab, meaning each
            ' group's header row lives in the same table as its members. Banks are matched on
            ' cedruc in table 80, not on codigo.
            sql = "select c.descrip as nom_ciudad, d.descrip as nom_titulo,
            b.numero_iden, b.nombre_iden, b.fechanac, b.discapacidad, b.porcen_disca, b.contesp_nrores, b.obligado_conta, b.clave, b.ret100iva, b.hiscli, 
            e.descrip as nombre_banco,
            f.descrip as tipo_cta,
            g.descrip as nombre_grupo, 
            a.* 
            from ciu a 
            left join ciu_adi b on a.cedruc = b.cedruc
            left join tablas c on a.codemp = c.codemp and c.codtab = 5 and c.codigo > 0 and a.ciudad = c.codigo
            left join tablas d on a.codemp = d.codemp and d.codtab = 107 and d.codigo > 0 and a.titulo = d.codigo
            left join tablas e on a.codemp = e.codemp and e.codtab = 80 and e.cedruc <> '' and e.codigo > 0 and a.banco = e.cedruc
            left join tablas f on a.codemp = f.codemp and f.codtab = 9 and f.codigo > 0 and a.tipocta = f.codigo
            left join ciu g on a.codemp = g.codemp and g.codigo = 0 and a.codtab = g.codtab
            where a.cedruc = '" & sIdPrincial.Replace("'", "''") & "' "
            RsSql = RetornaTabla(sql)

            If RsSql.Rows.Count > 0 Then
                TxtCedRuc.Text = sIdPrincial
                TxtNombreCIU.Text = sIdPrincial & " - " & RsSql.Rows(0).Item("descrip").ToString.Trim
                CmbGrupos.Text = (RsSql.Rows(0).Item("nombre_grupo").ToString.Trim)
                TxtDescrip.Text = (RsSql.Rows(0).Item("descrip").ToString.Trim)
                TxtDirecci.Text = (RsSql.Rows(0).Item("direcci").ToString.Trim)
                TxtTelefon1.Text = (RsSql.Rows(0).Item("telefon1").ToString.Trim)
                TxtFax1.Text = (RsSql.Rows(0).Item("fax1").ToString.Trim)
                TxtEmail1.Text = (RsSql.Rows(0).Item("email1").ToString.Trim)
                CmbCiudad.Text = (Nvl(RsSql.Rows(0).Item("nom_ciudad"), "...").ToString.Trim)
                TxtContacto.Text = (RsSql.Rows(0).Item("contacto").ToString.Trim)
                CmbTitulo.Text = (Nvl(RsSql.Rows(0).Item("nom_titulo"), "...").ToString.Trim)

                sCadFechas = (RsSql.Rows(0).Item("fechanac").ToString.Trim)
                ' An empty stored birth date falls back to vgFecha, while the ID dates below fall
                ' back to vgFechaServer.
                If sCadFechas.Trim.Length = 0 Then sCadFechas = vgFecha
                DtmFechaNac.Value = (sCadFechas)

                ChkDiscapacidad.Checked = Nvl(RsSql.Rows(0).Item("discapacidad"), 0)
                TxtPorcenDisca.Visible = ChkDiscapacidad.Checked
                TxtPorcenDisca.Text = Nvl(RsSql.Rows(0).Item("porcen_disca"), 0)

                ChkContribEspe.Checked = Nvl(RsSql.Rows(0).Item("contribespe"), 0)
                TxtContEsp_NroRes.Visible = ChkContribEspe.Checked
                TxtContEsp_NroRes.Text = Nvl(RsSql.Rows(0).Item("contesp_nrores"), "")
                ChkObligadoConta.Checked = Nvl(RsSql.Rows(0).Item("obligado_conta"), 0)
                ChkRucOCed.Checked = Nvl(Nvl(RsSql.Rows(0).Item("rucoced"), 0), 0)
                ' The pay-ID option is offered only to records not flagged in rucoced.
                If Not ChkRucOCed.Checked Then ChkPagaCedula.Visible = True
                TxtHisCli.Text = Nvl(RsSql.Rows(0).Item("hiscli"), 0)
                BtnHisCli.Visible = False
                ' The button to assign a history number appears only when the feature is on and
                ' the record has none yet, for example hiscli 0 or null, which Nvl makes 0.
                If ChkHisCli.Checked = True Then
                    If Val(TxtHisCli.Text) = 0 Then BtnHisCli.Visible = True
                End If

                TxtBanco.Text = RsSql.Rows(0).Item("banco")
                TxtNombreBanco.Text = Nvl(RsSql.Rows(0).Item("nombre_banco"), "")
                TxtNroCta.Text = RsSql.Rows(0).Item("nrocta")
                CmbTipoCta.Text = (Nvl(RsSql.Rows(0).Item("tipo_cta"), "...").ToString.Trim)

                TxtNumero_Iden.Text = Nvl(RsSql.Rows(0).Item("numero_iden"), "")
                TxtNombre_Iden.Text = Nvl(RsSql.Rows(0).Item("nombre_iden"), "")

                sCadFechas = (RsSql.Rows(0).Item("fecemi").ToString.Trim)
                If sCadFechas.Length = 0 Then sCadFechas = vgFechaServer
                DttEmision.Value = (sCadFechas)


                sCadFechas = (RsSql.Rows(0).Item("fecval").ToString.Trim)
                If sCadFechas.Length = 0 Then sCadFechas = vgFechaServer
                DttValidez.Value = (sCadFechas)

                TxtTelefon2.Text = RsSql.Rows(0).Item("telefon2")
                TxtFax2.Text = RsSql.Rows(0).Item("fax2")
                TxtEmail2.Text = RsSql.Rows(0).Item("email2")

                ' placa3 is stored as text; Val turns "1" into 1 (checked), and null or "0" into 0
                ' (unchecked).
                Dim iNrpPlaca3 As Double = Val(Nvl(RsSql.Rows(0).Item("placa3"), "0"))
                ChkPlaca3.Checked = If(iNrpPlaca3 = 0, False, True)
            End If
        Catch ex As Exception
            Mensajes(ex.Message, 0)
        End Try

    End Sub

    Private Sub CmdNuevo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdNuevo.Click
        TxtPk.Text = ("")

        Call LimpiaObjetosFormulario(Me)
        Call LimpiaObjetosTabControl(TabPage1)
        Call LimpiaObjetosTabControl(TabPage2)
        Call LimpiaObjetosTabControl(TabPage3)
        ' The date pickers cannot be blank, so a new record starts every date at the working date.
        DtmFechaNac.Value = (vgFecha)
        DttEmision.Value = (vgFecha)
        DttValidez.Value = (vgFecha)
        Call Habilitar(True)
        TxtCedRuc.Select()
    End Sub


    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click

    End Sub

    Private Sub CmdEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEditar.Click
        Call Habilitar(True)
    End Sub

    Private Sub CmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancelar.Click
        Call Habilitar(False)
        ' Cancelling discards edits by reloading the saved record for the current key. With an
        ' empty key the query matches nothing, so the controls keep what is on screen.
        Call Consutlar(TxtPk.Text)

    End Sub

    Private Sub CmdGrabar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdGrabar.Click
        Call Habilitar(False)
        Call Grabar()
        ' The reload after saving shows the values as stored, such as the upper-cased text fields.
        Call Consutlar(TxtPk.Text)
    End Sub

    ''' <summary>
    ''' Writes the main ciu row, using the trimmed identification number as the key for both lookup
    ''' and update. Any failure is reported through Mensajes and stops the remaining steps, so
    ''' rodatper and ciu_adi are then not updated.
    ''' </summary>
    Private Sub Grabar()

        Try
            Dim sCodigoCiu As Integer
            Dim sCcadena As String
            Dim sCedRuc As String
            Dim scodtab As Object

            TxtPk.Text = TxtCedRuc.Text.Trim
            sCedRuc = TxtPk.Text.Trim
            scodtab = CmbGrupos.SelectedValue

            sql = "select * from ciu where cedruc = '" & sCedRuc.Replace("'", "''") & "' "
            RsAdd = RetornaTabla(sql)


            ' New identification number: a group is mandatory because it decides the numbering
            ' sequence and codtab.
            If RsAdd.Rows.Count = 0 Then
                '* INSERTA
                If scodtab Is Nothing OrElse scodtab.ToString.Trim.Length = 0 Then
                    Mensajes("Debe seleccionar un grupo, por favor verifique", 0)
                    Exit Sub
                End If
                ' The next code continues the sequence inside this company and group. If the
                ' highest code is 41 the new one is 42; an empty group yields a null maximum,
                ' which Nvl turns into 0, giving 1. Code 0 is excluded because it belongs to the
                ' group header row.
                sql = "select max(codigo) as codigo from ciu where codemp = '" & vgEmpresa & "' and codigo > 0 and codtab = " & scodtab & " "
                RsTmp = RetornaTabla(sql)
                If RsTmp.Rows.Count > 0 Then sCodigoCiu = Nvl(RsTmp.Rows(0).Item("codigo"), 0) + 1
                RsTmp.Dispose()

                RsAdd.Rows.Add()
                RsAdd.Rows(0).Item("codemp") = vgEmpresa
                RsAdd.Rows(0).Item("codtab") = scodtab
                RsAdd.Rows(0).Item("codigo") = sCodigoCiu
                RsAdd.Rows(0).Item("ucodemp") = vgEmpresa
                RsAdd.Rows(0).Item("cedruc") = sCedRuc
                RsAdd.Rows(0).Item("secuenc") = 0
                RsAdd.Rows(0).Item("cre_por") = vgCodUsu
                RsAdd.Rows(0).Item("fec_cre") = vgFecha
                ' Insertar receives only the key and audit columns. The shared assignments below
                ' then fill the rest through the same Actualizar call used for existing rows.
                Call Insertar(RsAdd, "ciu")
            Else
                'ACTUA
                Call InsertaHistoricoCiu(sCedRuc, "")
                RsAdd.Rows(0).Item("mod_por") = vgCodUsu
                RsAdd.Rows(0).Item("fec_mod") = vgFecha
            End If
            ' The group is reassigned on every save, so editing can move a record to another group
            ' without renumbering its codigo.
            RsAdd.Rows(0).Item("codtab") = scodtab
            RsAdd.Rows(0).Item("descrip") = TxtDescrip.Text.ToUpper.Trim
            RsAdd.Rows(0).Item("direcci") = TxtDirecci.Text.ToUpper.Trim
            RsAdd.Rows(0).Item("telefon1") = TxtTelefon1.Text.Trim
            RsAdd.Rows(0).Item("fax1") = TxtFax1.Text.Trim
            RsAdd.Rows(0).Item("email1") = TxtEmail1.Text.Trim
            RsAdd.Rows(0).Item("ciudad") = CmbCiudad.SelectedValue
            RsAdd.Rows(0).Item("contacto") = TxtContacto.Text.ToUpper.Trim
            RsAdd.Rows(0).Item("titulo") = CmbTitulo.SelectedValue
            RsAdd.Rows(0).Item("contribespe") = RetornaValorChecked(ChkContribEspe.Checked)
            RsAdd.Rows(0).Item("rucoced") = RetornaValorChecked(ChkRucOCed.Checked)
            RsAdd.Rows(0).Item("banco") = TxtBanco.Text
            RsAdd.Rows(0).Item("nrocta") = TxtNroCta.Text
            RsAdd.Rows(0).Item("tipocta") = CmbTipoCta.SelectedValue
            RsAdd.Rows(0).Item("fecemi") = FormatoFecha(DttEmision.Value)
            RsAdd.Rows(0).Item("fecval") = FormatoFecha(DttValidez.Value)
            RsAdd.Rows(0).Item("telefon2") = TxtTelefon2.Text
            RsAdd.Rows(0).Item("fax2") = TxtFax2.Text
            RsAdd.Rows(0).Item("email2") = TxtEmail2.Text
            RsAdd.Rows(0).Item("placa3") = RetornaValorChecked(ChkPlaca3.Checked).ToString.Trim
            Call Actualizar(RsAdd, "ciu", " where cedruc = '" & sCedRuc.Replace("'", "''") & "' ")
            RsAdd.Dispose()

            ' Copies the bank, account type and account number just saved into the matching
            ' rodatper row, keeping both tables consistent. When no rodatper row has this cedruc,
            ' nothing changes.
            sql = "update rodatper set banco = ciu.banco, tipocta = ciu.tipocta, cuentaco = ciu.nrocta 
            From ciu  
            Where ciu.cedruc = rodatper.cedruc  
            and ciu.cedruc = '" & sCedRuc.Replace("'", "''") & "'"
            Call EjecutarCadena(sql, 0)

            Call GrabaDatosAdicionales(sCedRuc)

        Catch ex As Exception
            Mensajes(ex.Message, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Same insert-then-update pattern for the ciu_adi companion row, keyed by the same cedruc.
    ''' </summary>
    Private Sub GrabaDatosAdicionales(ByVal sCedulaRuc As String)
        Try

            sql = "select * from ciu_adi where cedruc = '" & sCedulaRuc.Replace("'", "''") & "'"
            RsAdd = RetornaTabla(sql)

            If RsAdd.Rows.Count = 0 Then
                '* INSERTA
                RsAdd.Rows.Add()
                RsAdd.Rows(0).Item("codemp") = vgEmpresa
                RsAdd.Rows(0).Item("cedruc") = sCedulaRuc
                Call Insertar(RsAdd, "ciu_adi")
            End If
            RsAdd.Rows(0).Item("numero_iden") = TxtNumero_Iden.Text.Trim
            RsAdd.Rows(0).Item("nombre_iden") = TxtNombre_Iden.Text.ToUpper.Trim
            RsAdd.Rows(0).Item("fechanac") = FormatoFecha(DtmFechaNac.Value)
            RsAdd.Rows(0).Item("discapacidad") = RetornaValorChecked(ChkDiscapacidad.Checked)
            RsAdd.Rows(0).Item("porcen_disca") = Val(TxtPorcenDisca.Text)
            RsAdd.Rows(0).Item("contesp_nrores") = TxtContEsp_NroRes.Text
            RsAdd.Rows(0).Item("obligado_conta") = RetornaValorChecked(ChkObligadoConta.Checked)
            ' hiscli is forced to 0 when the feature is off, so a number typed while it was hidden
            ' is never stored.
            RsAdd.Rows(0).Item("hiscli") = 0
            If ChkHisCli.Checked = True Then RsAdd.Rows(0).Item("hiscli") = Val(TxtHisCli.Text).ToString
            Call Actualizar(RsAdd, "ciu_adi", " where cedruc = '" & sCedulaRuc.Replace("'", "''") & "' ")
            RsAdd.Dispose()

            ' A password is generated from the MD5 of the cedruc only while clave is empty, so an
            ' existing password is never overwritten by later saves.
            sql = "update ciu_adi set clave = md5(cedruc) where codemp = '" & vgEmpresa & "' and cedruc = '" & sCedulaRuc.Replace("'", "''") & "' and clave = ''"
            Call EjecutarCadena(sql, 0)


        Catch ex As Exception
            Mensajes(ex.Message, 0)
        End Try
    End Sub

    Private Sub TxtCedRuc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCedRuc.TextChanged

    End Sub

    ''' <summary>
    ''' Normalises a typed number to the 13-character RUC form before validating it. For example,
    ''' "1234567890" is padded with zeros to "123456789000" and then gets "1" appended, making
    ''' "1234567890001". Inputs already 13 characters or longer are left as typed.
    ''' </summary>
    Private Sub TxtCedRuc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCedRuc.LostFocus
        Dim sCedRuc As String = TxtCedRuc.Text.Trim
        If sCedRuc.Trim.Length = 0 Then Exit Sub
        Dim iLong As Integer = sCedRuc.Trim.Length

        If iLong > 0 And iLong < 13 Then
            sCedRuc = sCedRuc.PadRight(12, "0") & "1"
        End If

        TxtCedRuc.Text = sCedRuc
        ' ChkNoValidar skips only the format check; the duplicate check below still runs.
        If Not ChkNoValidar.Checked Then
            If ValidaIdentificacion("R", sCedRuc) = 0 Then
                Mensajes("El número ingresado es incorrecto, por favor verifique", 0)
                TxtCedRuc.Text = ""
                TxtCedRuc.Select()
                Exit Sub
            End If
        End If

        ' A number already present in ciu is rejected and cleared, so this entry path creates only
        ' new records.
        If Bdd.VerificaExisteCiu(sCedRuc) = 1 Then

            Mensajes("El número ingresado ya existe, por favor verifique", 0)
            TxtCedRuc.Text = ""
            TxtCedRuc.Select()
        Else

        End If

    End Sub

    Private Sub ChkPagaCedula_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkPagaCedula.CheckedChanged
        ' Changes made while the box is disabled, such as those from clearing or loading the form,
        ' do not copy or clear the ID fields.
        If Not ChkPagaCedula.Enabled Then Exit Sub

        If ChkPagaCedula.Checked Then
            If Len(Trim(TxtCedRuc.Text)) = 0 Or Len(Trim(TxtDescrip.Text)) = 0 Then
                Mensajes("Debe llenar los datos de cedula y nombre para utilizar esta opción", 0)
                ChkPagaCedula.Checked = False
                Exit Sub
            Else
                ' The first ten characters of the RUC are taken as the ID number, so
                ' "1234567890001" becomes "1234567890".
                TxtNumero_Iden.Text = Mid(TxtCedRuc.Text, 1, 10)
                TxtNombre_Iden.Text = Trim(TxtDescrip.Text)
            End If
        Else
            TxtNumero_Iden.Text = ""
            TxtNombre_Iden.Text = ""
        End If

    End Sub

    Private Sub CmdBuscaCatalogo_Click(sender As Object, e As System.EventArgs) Handles CmdBuscaCatalogo.Click

        ' Opening the catalog on table 80 restricts the search to banks, the same table Consutlar
        ' joins for the bank name.
        SiFrmBuscarCatalogo.TxtCodTab.Text = 80
        SiFrmBuscarCatalogo.ShowDialog()
        Dim cTexto = SiFrmBuscarCatalogo.Tag
        SiFrmBuscarCatalogo.Close()

        If cTexto.ToString.Trim.Length = 0 Then Exit Sub

        TxtBanco.Text = cTexto
        ' The bank name is looked up again from table 80 rather than returned by the search form.
        TxtNombreBanco.Text = RetornaNombreTablas(80, 0, cTexto)
    End Sub

    Private Sub TxtBanco_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBanco.TextChanged

    End Sub

    Private Sub BtnHisCli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHisCli.Click

        ' The next history number is one more than the highest hiscli across every ciu_adi row,
        ' with no company filter. For example, a maximum of 250 gives 251. It is only placed in
        ' the text box and is saved later by GrabaDatosAdicionales.
        cad = "select max(hiscli) as retorna from ciu_adi"
        Dim nulTemp = RetornaUnValor(cad) + 1
        TxtHisCli.Text = nulTemp
    End Sub

End Class
