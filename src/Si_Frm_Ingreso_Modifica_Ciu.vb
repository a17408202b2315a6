' Looks up, creates and updates a record in the ciu table by its identification number, with
' optional extension rows in ciu_adi and reciuexonera. On load, system parameters and the company
' RUC decide which optional panels show. Leaving the ID box calls ConsultarDatos, which pads the
' ID, loads the joined record into the controls and switches the accept button between update and
' insert modes. CmdAceptar_Click validates, asks for confirmation, saves through
' IngresaModificaCiu and then calls ConsultarDatos again so the form shows the saved state. Panel
' visibility set at load later decides which extension tables are written, and the shared sql,
' cad, RsSql and RsAdd values are reused across the methods.
Imports System.Data
Imports System.Data.SqlClient
Imports Npgsql
Public Class Si_Frm_Ingreso_Modifica_Ciu
    Private Sub Si_Frm_Ingreso_Modifica_Ciu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A nonzero system parameter 54 ticks the history-number checkbox, and at the end of load
        ' that checkbox makes Pnlhiscli visible.
        ChkHisCli.Checked = IIf(RetornaParametroSistema(54) = 0, False, True)
        ' Only a parameter 34 value of exactly 1 shows the birth-date and disability panel. With
        ' any other value that panel stays hidden, so ciu_adi is written only if the history panel
        ' is visible.
        Dim result = RetornaParametroSistema(34)
        chkvalidaTerDis.Checked = IIf(result = 1, True, False)
        If result = 1 Then
            PnlIngresosFechaNac.Visible = True
        End If
        Dim codExonera As Integer
        codExonera = 0
        ' The monthly-income and exoneration panel appears only for one specific company RUC. Its
        ' visibility later decides whether reciuexonera is written at all.
        If vgRUCEmpresa = "2290017400001" Then
            codExonera = 1
        End If
        chkPorcenExonera.Checked = IIf(codExonera = 1, True, False)
        If codExonera = 1 Then
            PnlIngresoMensual.Visible = True
        End If
        LlenaCmbGrupos(CmbGrupos)
        ' If the ID box is already filled when the form opens, the record loads at once. Otherwise
        ' focus goes to the ID box, so its Leave event performs the lookup.
        If TxtCedRuc.Text.Trim.Length > 0 Then
            ConsultarDatos(TxtCedRuc.Text.Trim)
        Else
            TxtCedRuc.Select()
        End If
        If ChkHisCli.Checked Then
            Pnlhiscli.Visible = True
        End If
    End Sub

    Private Sub ConsultarDatos(ByVal sIdPrincial As String)
        Try
            ChkExisteCiu.Checked = False
            Dim xcedruc As String
            ' The ID is read from TxtCedRuc, not from the parameter. The parameter is overwritten
            ' with the padded text before the query, so the value passed in by callers has no
            ' effect.
            xcedruc = TxtCedRuc.Text.Trim
            If xcedruc.Trim.Length = 0 Then
                Exit Sub
            End If
            Dim tam As Integer
            tam = xcedruc.Trim.Length
            ' IDs of 1 to 12 characters are padded with zeros to 12 characters and then get a
            ' trailing "1". For example, "0912345678" becomes "091234567800" + "1" =
            ' "0912345678001". An ID of 13 or more characters is kept as typed.
            If tam > 0 And tam < 13 Then
                xcedruc = xcedruc.PadRight(12, "0"c) + "1"
            End If
            TxtCedRuc.Text = xcedruc
            sIdPrincial = TxtCedRuc.Text.Trim
            ' Every join is a left join, so the ciu row comes back even when no extension,
            ' lookup-table or exoneration row exists. In that case those columns are null.
            sql = "select c.descrip as nom_ciudad, d.descrip as nom_titulo," & vbCrLf & _
            "            b.numero_iden, b.nombre_iden, b.fechanac, b.discapacidad, b.porcen_disca, b.contesp_nrores, b.obligado_conta, b.clave, b.ret100iva, b.hiscli , " & vbCrLf & _
            "            e.descrip as nombre_banco," & vbCrLf & _
            "            f.descrip as tipo_cta," & vbCrLf & _
            "            g.descrip as nombre_grupo, " & vbCrLf & _
            "            h.ingresos, h.porcen_exonera, " & vbCrLf & _
            "            a.* " & vbCrLf & _
            "            from ciu a " & vbCrLf & _
            "            left join ciu_adi b on a.cedruc = b.cedruc" & vbCrLf & _
            "            left join tablas c on a.codemp = c.codemp and c.codtab = 5 and c.codigo > 0 and a.ciudad = c.codigo" & vbCrLf & _
            "            left join tablas d on a.codemp = d.codemp and d.codtab = 107 and d.codigo > 0 and a.titulo = d.codigo" & vbCrLf & _
            "            left join tablas e on a.codemp = e.codemp and e.codtab = 80 and e.cedruc <> '' and e.codigo > 0 and a.banco = e.cedruc" & vbCrLf & _
            "            left join tablas f on a.codemp = f.codemp and f.codtab = 9 and f.codigo > 0 and a.tipocta = f.codigo" & vbCrLf & _
            "            left join ciu g on a.codemp = g.codemp and g.codigo = 0 and a.codtab = g.codtab" & vbCrLf & _
            "            left join reciuexonera h on a.cedruc = h.cedruc" & vbCrLf & _
            "            where a.cedruc = '" & sIdPrincial.Replace("'", "''") & "' "
            RsSql = RetornaTabla(sql)
            ' When the record is found, the controls are filled and the ID box and group combo are
            ' locked so the key cannot change. The accept button is also switched to update mode.
            If RsSql.Rows.Count > 0 Then
                ChkExisteCiu.Checked = True
                TxtCedRuc.Text = sIdPrincial
                CmbGrupos.Text = RsSql.Rows(0).Item("nombre_grupo").ToString.Trim
                TxtNombreCIU.Text = RsSql.Rows(0).Item("descrip").ToString.Trim
                TxtDirecci.Text = RsSql.Rows(0).Item("direcci").ToString.Trim
                TxtTelefon1.Text = RsSql.Rows(0).Item("telefon1").ToString.Trim
                TxtEmail1.Text = RsSql.Rows(0).Item("email1").ToString.Trim
                ' Nvl turns a null rucoced into 0, which leaves the checkbox unticked.
                ChkRucOCed.Checked = Funciones.Nvl(Funciones.Nvl(RsSql.Rows(0).Item("rucoced"), 0), 0)
                ' ----------------------------------------------------------------------------------------------
                Dim fechax As String
                fechax = RsSql.Rows(0).Item("fechanac").ToString.Trim
                ' A blank birth date, as happens when there is no ciu_adi row, falls back to the
                ' server date so that CDate has a value to parse.
                If fechax.Trim.Length = 0 Then
                    fechax = vgFechaServer
                End If
                DttfechaNac.Value = CDate(fechax)
                ChkCapacidadEspecial.Checked = IIf(Val(Funciones.Nvl(RsSql.Rows(0).Item("discapacidad"), 0)) = 1, True, False)
                TxtPorcenCapacEspecial.Text = Val(Funciones.Nvl(RsSql.Rows(0).Item("porcen_disca"), 0))
                TxtIngMensuales.Text = RsSql.Rows(0).Item("ingresos").ToString.Trim
                TxtPorcenExonera.Text = RsSql.Rows(0).Item("porcen_exonera").ToString.Trim
                TxtHisCli.Text = RsSql.Rows(0).Item("hiscli").ToString.Trim
                BtnHisCli.Visible = False
                ' A history number that is blank or 0 shows the button that assigns a new one.
                If Val(TxtHisCli.Text) = 0 Then
                    BtnHisCli.Visible = True
                    BtnHisCli.Enabled = True
                End If
                TxtCedRuc.ReadOnly = True
                CmbGrupos.Enabled = False
                CmdAceptar.Text = "Actualizar"
                CmdAceptar.Image = My.Resources.btn_editar
            Else
                ' When the record is not found, the padded ID must pass ValidaIdentificacion with
                ' type "R" unless ChkNoValidar is ticked. A result of 0 clears the box and leaves
                ' the method before the button mode is changed.
                If ChkNoValidar.Checked = False Then
                    If Funciones.ValidaIdentificacion("R", xcedruc) = 0 Then
                        Mensajes("El número ingresado es incorrecto, por favor verifique", 0)
                        TxtCedRuc.Text = ""
                        TxtCedRuc.Select()
                        Exit Sub
                    End If
                End If
                CmdAceptar.Text = "Ingresar"
                CmdAceptar.Image = My.Resources.btn_nuevo
                BtnHisCli.Visible = False
                If Val(TxtHisCli.Text) = 0 Then
                    BtnHisCli.Visible = True
                    BtnHisCli.Enabled = True
                End If
            End If

        Catch ex As Exception
            ' Any exception, such as CDate failing on an unparseable date, is shown to the user as
            ' a message and not rethrown.
            Mensajes(ex.Message, 0)
        End Try

    End Sub

    Private Sub TxtCedRuc_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCedRuc.Leave
        ' The lookup runs every time the ID box loses focus, including after a reset.
        ConsultarDatos(TxtCedRuc.Text)
    End Sub

    Private Sub TxtCedRuc_TextChanged(sender As Object, e As EventArgs) Handles TxtCedRuc.TextChanged

    End Sub

    ''' <summary>
    ''' Clears every field for a new entry. The accept button's mode is set again by the next lookup
    ''' in ConsultarDatos.
    ''' </summary>
    Private Sub BtnLimpiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLimpiar.Click
        CmbGrupos.SelectedValue = "0"
        CmbGrupos.Enabled = True
        ChkRucOCed.Checked = False
        TxtCedRuc.Text = ""
        TxtNombreCIU.Text = ""
        TxtDirecci.Text = ""
        TxtTelefon1.Text = ""
        TxtEmail1.Text = ""
        ChkCapacidadEspecial.Checked = False
        TxtPorcenCapacEspecial.Text = "0"
        TxtIngMensuales.Text = "0"
        TxtPorcenExonera.Text = "0"
        ChkNoValidar.Checked = False
        ChkExisteCiu.Checked = False
        TxtCedRuc.ReadOnly = False
        CmdAceptar.Text = "Actualizar"
        CmdAceptar.Image = My.Resources.btn_editar
        TxtHisCli.Text = ""
        Pnlhiscli.Visible = False
        ' The history-number button stays disabled until a lookup enables it.
        If ChkHisCli.Checked Then
            Pnlhiscli.Visible = True
            BtnHisCli.Enabled = False
        End If
        TxtCedRuc.Select()

    End Sub

    Private Sub CmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAceptar.Click
        Dim xcedruc As String
        xcedruc = TxtCedRuc.Text.Trim
        Dim xcodgrupo
        xcodgrupo = CmbGrupos.SelectedValue

        If xcedruc.Length = 0 Then
            Mensajes("Debe digitar una Cédula o Ruc ", 0)
            Exit Sub
        End If
        ' A group value of 0, which is what BtnLimpiar selects, counts as no group chosen.
        If xcodgrupo = 0 Then
            Mensajes("Debe seleccionar un grupo", 0)
            Exit Sub
        End If
        If TxtNombreCIU.Text.Trim.Length = 0 Then
            Mensajes("Debe digitar Apellidos y Nombres", 0)
            Exit Sub
        End If
        Dim mensaje = "Se actualizará los datos ingresados"
        If ChkExisteCiu.Checked = False Then
            mensaje = "Se registrarán los datos ingresados"
        End If
        ' A return value of 7 is the No answer of the yes/no prompt, and it cancels the save.
        If Funciones.Mensajes(mensaje & ", desea continuar?", 1) = 7 Then Exit Sub
        IngresaModificaCiu()
        ' Reloading after the save switches the form to update mode and shows the stored values.
        ConsultarDatos(TxtCedRuc.Text)
    End Sub

    Private Sub IngresaModificaCiu()
        Dim xcedruc As String
        xcedruc = TxtCedRuc.Text.Trim
        Dim xcodgrupo
        xcodgrupo = CmbGrupos.SelectedValue
        sql = "select * from ciu where cedruc = '" & xcedruc.Replace("'", "''") & "' "
        RsAdd = RetornaTabla(sql)
        ' For a new record, codigo is the next number within the company and group. For example, a
        ' current max of 14 gives 15.
        If RsAdd.Rows.Count = 0 Then
            'trae max secuencia
            cad = "select max(codigo) as retorna from ciu where codemp = '" & vgEmpresa & "' and codigo > 0 and codtab = " & xcodgrupo & " "
            Dim resultad = RetornaUnValor(cad)
            Dim secuencia = Val(resultad) + 1
            RsAdd.Rows.Add()
            RsAdd.Rows(0).Item("codemp") = vgEmpresa
            RsAdd.Rows(0).Item("codtab") = xcodgrupo
            RsAdd.Rows(0).Item("codigo") = secuencia
            RsAdd.Rows(0).Item("ucodemp") = vgEmpresa
            RsAdd.Rows(0).Item("cedruc") = xcedruc
            RsAdd.Rows(0).Item("secuenc") = 0
            RsAdd.Rows(0).Item("cre_por") = vgCodUsu
            RsAdd.Rows(0).Item("fec_cre") = vgFecha
            ' Insertar writes only the key and audit columns. The descriptive fields are set
            ' afterwards, and both the insert and update paths save them through the Actualizar
            ' call below.
            Insertar(RsAdd, "ciu")
        Else
            ' For an existing record, the current row is copied to history by InsertaHistoricoCiu
            ' before any field is changed.
            InsertaHistoricoCiu(xcedruc, "")
            RsAdd.Rows(0).Item("mod_por") = vgCodUsu
            RsAdd.Rows(0).Item("fec_mod") = vgFecha
        End If
        ' The name and address are stored in uppercase, while the phone and email keep the case as
        ' typed.
        RsAdd.Rows(0).Item("descrip") = TxtNombreCIU.Text.ToUpper.Trim
        RsAdd.Rows(0).Item("direcci") = TxtDirecci.Text.ToUpper.Trim
        RsAdd.Rows(0).Item("telefon1") = TxtTelefon1.Text.Trim
        RsAdd.Rows(0).Item("email1") = TxtEmail1.Text.Trim
        RsAdd.Rows(0).Item("rucoced") = Funciones.RetornaValorChecked(ChkRucOCed.Checked)
        Actualizar(RsAdd, "ciu", " where cedruc = '" & xcedruc.Replace("'", "''") & "' ")
        RsAdd.Dispose()
        ' ciu_adi is touched only when the birth-date panel or the history panel is visible. On
        ' insert, the columns this form does not edit get empty or zero defaults.
        If PnlIngresosFechaNac.Visible = True Or Pnlhiscli.Visible Then
            'graba extension
            cad = "SELECT * from ciu_adi where codemp = '" & vgEmpresa & "' and cedruc = '" & xcedruc.Replace("'", "''") & "'"
            RsAdd = RetornaTabla(cad)
            If RsAdd.Rows.Count = 0 Then
                'no existe
                RsAdd.Rows.Add()
                RsAdd.Rows(0).Item("codemp") = vgEmpresa
                RsAdd.Rows(0).Item("cedruc") = xcedruc
                RsAdd.Rows(0).Item("numero_iden") = ""
                RsAdd.Rows(0).Item("nombre_iden") = ""
                RsAdd.Rows(0).Item("fechanac") = Funciones.FormatoFecha(DttfechaNac.Value)
                RsAdd.Rows(0).Item("discapacidad") = IIf(ChkCapacidadEspecial.Checked, 1, 0)
                ' The disability percentage is stored only when the checkbox is ticked. Otherwise
                ' it is saved as 0.
                If ChkCapacidadEspecial.Checked Then
                    RsAdd.Rows(0).Item("porcen_disca") = Val(TxtPorcenCapacEspecial.Text)
                Else
                    RsAdd.Rows(0).Item("porcen_disca") = "0"
                End If
                RsAdd.Rows(0).Item("contesp_nrores") = ""
                RsAdd.Rows(0).Item("obligado_conta") = 0
                RsAdd.Rows(0).Item("clave") = ""
                RsAdd.Rows(0).Item("hiscli") = Val(TxtHisCli.Text)
                Insertar(RsAdd, "ciu_adi")
            Else
                RsAdd.Rows(0).Item("fechanac") = Funciones.FormatoFecha(DttfechaNac.Value)
                RsAdd.Rows(0).Item("discapacidad") = IIf(ChkCapacidadEspecial.Checked, 1, 0)
                If ChkCapacidadEspecial.Checked Then
                    RsAdd.Rows(0).Item("porcen_disca") = Val(TxtPorcenCapacEspecial.Text)
                Else
                    RsAdd.Rows(0).Item("porcen_disca") = "0"
                End If
                RsAdd.Rows(0).Item("hiscli") = Val(TxtHisCli.Text)
                Actualizar(RsAdd, "ciu_adi", "where codemp = '" & vgEmpresa & "' and cedruc = '" & xcedruc.Replace("'", "''") & "'")
            End If
        End If
        'GRABA INGRESOS
        If PnlIngresoMensual.Visible = True Then
            ' reciuexonera is matched by cedruc alone, without the company code, and is written
            ' only when the income panel is visible.
            cad = "SELECT * from reciuexonera where cedruc = '" & xcedruc.Replace("'", "''") & "'"
            RsAdd = RetornaTabla(cad)
            If RsAdd.Rows.Count = 0 Then
                RsAdd.Rows.Add()
                RsAdd.Rows(0).Item("cedruc") = xcedruc
                RsAdd.Rows(0).Item("ingresos") = Val(TxtIngMensuales.Text)
                RsAdd.Rows(0).Item("porcen_exonera") = Val(TxtPorcenExonera.Text)
                Insertar(RsAdd, "reciuexonera")
            Else
                RsAdd.Rows(0).Item("ingresos") = Val(TxtIngMensuales.Text)
                RsAdd.Rows(0).Item("porcen_exonera") = Val(TxtPorcenExonera.Text)
                Actualizar(RsAdd, "reciuexonera", "where cedruc = '" & xcedruc.Replace("'", "''") & "'")
            End If
        End If

    End Sub

    Private Sub TextBox3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtIngMensuales.Leave

    End Sub

    Private Sub TxtIngMensuales_TextChanged(sender As Object, e As EventArgs) Handles TxtIngMensuales.TextChanged
        ' The exoneration percentage is derived from income: above 0 and below 225 gives 100, 225
        ' to 350 gives 50, and anything else gives 0. For example, 100 gives 100, 300 gives 50,
        ' and 400 or 0 gives 0.
        Dim ing = Val(TxtIngMensuales.Text)
        Dim porc = 0
        If ing >= 225 And ing <= 350 Then
            porc = 50
        End If
        If ing > 0 And ing < 225 Then
            porc = 100
        End If
        TxtPorcenExonera.Text = porc
    End Sub

    Private Sub BtnHisCli_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnHisCli.Click
        ' The next history number is the maximum over all ciu_adi rows of every company, plus one.
        ' It is only shown in the box and is saved later when the record is accepted.
        cad = "select max(hiscli) as retorna from ciu_adi"
        Dim resultad = RetornaUnValor(cad) + 1
        TxtHisCli.Text = resultad
    End Sub

End Class
