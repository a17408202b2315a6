''' <summary>
''' Runs the daily cash count for the current company (vgEmpresa) and user (vgCodUsu) on the date in
''' TxtFecha, kept as one recuadrecaja row per company, user and date. On load it makes sure that
''' row exists, fills in the total of the day's document payments, and then shows the stored coin
''' and bill counts. Leaving any count box revalues its group, coins or bills, into a subtotal box,
''' and Suma_Totales then adds both subtotals and the documents total. Saving writes the counts back
''' and reloads them, and approving sets estado to 3, which locks editing and enables printing. All
''' queries share the module-level variables cad, RsAdd and RsTmp.
''' </summary>
Public Class Re_Frm_Ingreso_Cuadre_Caja

    ''' <summary>
    ''' VerificaRegistro must run before ConsultarDatos, because ConsultarDatos reads Rows(0).
    ''' VerificaValorDocumentos must also run first, since the sums in ConsultarDatos read
    ''' TxtTotalDocumentos through Suma_Totales.
    ''' </summary>
    Private Sub Re_Frm_Ingreso_Cuadre_Caja_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        VerificaRegistro()
        VerificaValorDocumentos()
        ConsultarDatos()
        TxtPk.Text = "1"
    End Sub

    ''' <summary>
    ''' Toggles only the thirteen count boxes; the subtotal, total and date fields are left
    ''' unchanged.
    ''' </summary>
    Private Sub HabilitarLocal(ByVal bValBoolean As Boolean)
        TxtValor1c.Enabled = bValBoolean
        TxtValor5c.Enabled = bValBoolean
        TxtValor10c.Enabled = bValBoolean
        TxtValor25c.Enabled = bValBoolean
        TxtValor50c.Enabled = bValBoolean
        TxtValor100c.Enabled = bValBoolean
        TxtValor1b.Enabled = bValBoolean
        TxtValor2b.Enabled = bValBoolean
        TxtValor5b.Enabled = bValBoolean
        TxtValor10b.Enabled = bValBoolean
        TxtValor20b.Enabled = bValBoolean
        TxtValor50b.Enabled = bValBoolean
        TxtValor100b.Enabled = bValBoolean
    End Sub

    Private Sub CmdNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdNuevo.Click
        HabilitarLocal(True)
    End Sub

    Private Sub CmdEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEditar.Click
        HabilitarLocal(True)
        TxtValor1c.Focus()
    End Sub

    Private Sub CmdGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGrabar.Click
        ' Locks the boxes and saves, then reloads so the screen shows the stored values with
        ' recomputed totals.
        HabilitarLocal(False)
        Guardar()
        ConsultarDatos()
    End Sub

    Private Sub CmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancelar.Click
        ' Cancelling discards unsaved edits by reloading the stored row.
        HabilitarLocal(False)
        ConsultarDatos()
    End Sub

    Private Sub CmdImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdImprimir.Click
        ' The report parameters are joined with '#': the fixed code 706, the user code and the
        ' trimmed date.
        vgParametrosRep = "706#" & vgCodUsu & "#" & TxtFecha.Text.Trim
        Funciones.Imprimir(vgParametrosRep)
    End Sub

    Private Sub CmdAprobar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAprobar.Click
        ' Nothing is changed when the user answers No.
        If Funciones.Mensajes("Desea Cerrar la Caja?", 1) = vbNo Then Exit Sub

        Dim sFecha As String = Me.TxtFecha.Text

        ' Marks this company, user and date row as estado 3, and ConsultarDatos then applies the
        ' closed-state button rules.
        cad = "update recuadrecaja set ccj_estado = 3 where ccj_codemp = '" & vgEmpresa & _
            "' and cod_usu  = " & vgCodUsu & _
            " and ccj_fecha = '" & sFecha & "' "
        Bdd.EjecutarCadena(cad, 0)

        ConsultarDatos()
    End Sub

    Private Sub CmdDesaprobar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDesaprobar.Click
    End Sub

    Private Sub TxtValor1c_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtValor1c.Leave
        Suma_Monedas()
    End Sub

    Private Sub TxtValor5c_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtValor5c.Leave
        Suma_Monedas()
    End Sub

    Private Sub TxtValor10c_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtValor10c.Leave
        Suma_Monedas()
    End Sub

    Private Sub TxtValor25c_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtValor25c.Leave
        Suma_Monedas()
    End Sub

    Private Sub TxtValor50_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtValor50c.Leave
        Suma_Monedas()
    End Sub

    Private Sub TxtValor100c_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtValor100c.Leave
        Suma_Monedas()
    End Sub

    ''' <summary>
    ''' Converts coin counts to currency units. For example, 3 of 25c and 2 of 100c give 3*0.25 +
    ''' 2*1 = 2.75. Val reads an empty box as 0.
    ''' </summary>
    Private Sub Suma_Monedas()
        Dim Suma As Double

        Suma = Val(TxtValor1c.Text) * 0.01 + Val(TxtValor5c.Text) * 0.05 + _
                Val(TxtValor10c.Text) * 0.1 + Val(TxtValor25c.Text) * 0.25 + _
                Val(TxtValor50c.Text) * 0.5 + Val(TxtValor100c.Text) * 1

        Txttotalc.Text = Funciones.FormatoNumeroSepara(Suma, 0)

        ' Runs after Txttotalc is written, because Suma_Totales reads the subtotal back from that
        ' box.
        Suma_Totales()
    End Sub

    Private Sub Suma_Totales()
        Dim RecaudaEfectivo As Double
        Dim RecaudaDocumentos As Double
        Dim Totales As Double

        ' Commas are stripped because Val stops at the first comma, so "1,250" would read as 1.
        ' For example, "1,250" plus "300" gives 1550.
        RecaudaEfectivo = Val(Txttotalc.Text.Replace(",", "")) + Val(Txttotalb.Text.Replace(",", ""))
        TxtTotalEfectivo.Text = Funciones.FormatoNumeroSepara(RecaudaEfectivo, 0)

        ' TxtTotalDocumentos is filled by VerificaValorDocumentos, so the documents part stays
        ' fixed while counts are edited.
        RecaudaDocumentos = Val(TxtTotalDocumentos.Text.Replace(",", ""))

        Totales = RecaudaEfectivo + RecaudaDocumentos
        TxtTotalRecaudado.Text = Funciones.FormatoNumeroSepara(Totales, 0)
    End Sub

    Private Sub TxtValor1b_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtValor1b.Leave
        Suma_Billetes()
    End Sub

    Private Sub TxtValor2b_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtValor2b.Leave
        Suma_Billetes()
    End Sub

    Private Sub TxtValor5b_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtValor5b.Leave
        Suma_Billetes()
    End Sub

    Private Sub TxtValor10b_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtValor10b.Leave
        Suma_Billetes()
    End Sub

    Private Sub TxtValor20b_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtValor20b.Leave
        Suma_Billetes()
    End Sub

    Private Sub TxtValor50b_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtValor50b.Leave
        Suma_Billetes()
    End Sub

    Private Sub TxtValor100b_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtValor100b.Leave
        Suma_Billetes()
    End Sub

    Private Sub Suma_Billetes()
        Dim Suma As Double

        ' Values bill counts at face value. For example, 2 of 20 and 1 of 5 give 45.
        Suma = Val(TxtValor1b.Text) * 1 + Val(TxtValor2b.Text) * 2 + _
                Val(TxtValor5b.Text) * 5 + Val(TxtValor10b.Text) * 10 + _
                Val(TxtValor20b.Text) * 20 + Val(TxtValor50b.Text) * 50 + _
                Val(TxtValor100b.Text) * 100

        Txttotalb.Text = Funciones.FormatoNumeroSepara(Suma, 0)

        Suma_Totales()
    End Sub

    ''' <summary>
    ''' Guarantees a row exists for this company, user and date. An existing row is left untouched;
    ''' otherwise the empty result table gets one new row with the key columns and estado 2, and it
    ''' is inserted. The date is used exactly as typed in TxtFecha.
    ''' </summary>
    Private Sub VerificaRegistro()
        Dim sFecha As String = Me.TxtFecha.Text

        cad = "Select * From recuadrecaja Where ccj_codemp = '" & vgEmpresa & "' And cod_usu = " & vgCodUsu & _
            " And ccj_fecha = '" & sFecha & "'"

        RsAdd = Bdd.RetornaTabla(cad)

        If RsAdd.Rows.Count > 0 Then Exit Sub

        RsAdd.Rows.Add()
        RsAdd.Rows(0).Item("ccj_codemp") = vgEmpresa
        RsAdd.Rows(0).Item("cod_usu") = vgCodUsu
        RsAdd.Rows(0).Item("ccj_fecha") = sFecha
        RsAdd.Rows(0).Item("ccj_estado") = 2
        Bdd.Insertar(RsAdd, "recuadrecaja")
    End Sub

    Private Sub VerificaValorDocumentos()
        Dim dValor As Double, sFecha As String = Me.TxtFecha.Text

        ' Sums fpg_valor over the reformapago rows whose rcd_id belongs to a rerecauda row of the
        ' same company, user and date with rcd_estado = 3.
        cad = "SELECT SUM(fpg_valor) as retorna" &
            vbCrLf & vbTab & "    from reformapago" &
            vbCrLf & vbTab & "    where rcd_id in(" &
            vbCrLf & vbTab & vbTab & "    select rcd_id " &
            vbCrLf & vbTab & vbTab & "    from rerecauda " &
            vbCrLf & vbTab & vbTab & "    where rcd_codemp = '" & vgEmpresa & "' " &
            vbCrLf & vbTab & vbTab & "    and cod_usu = " & vgCodUsu & " " &
            vbCrLf & vbTab & vbTab & "    and rcd_fecha = '" & sFecha & "' " &
            vbCrLf & vbTab & vbTab & "    and rcd_estado = 3" &
            vbCrLf & vbTab & "    )"

        dValor = Val(Bdd.RetornaUnValor(cad))

        Me.TxtTotalDocumentos.Text = Funciones.FormatoNumeroSepara(dValor, 0)
    End Sub

    ''' <summary>
    ''' Requires the row from VerificaRegistro to exist, since it writes to Rows(0) directly and has
    ''' no error handling.
    ''' </summary>
    Private Sub Guardar()
        Dim sFecha As String = Me.TxtFecha.Text

        cad = "select * from recuadrecaja where ccj_codemp = '" & vgEmpresa & _
            "' and cod_usu = " & vgCodUsu &
            " and ccj_fecha = '" & sFecha & "'  "
        RsAdd = Bdd.RetornaTabla(cad)

        RsAdd.Rows(0).Item("ccj_m1") = Val(TxtValor1c.Text)
        RsAdd.Rows(0).Item("ccj_m5") = Val(TxtValor5c.Text)
        RsAdd.Rows(0).Item("ccj_m10") = Val(TxtValor10c.Text)
        RsAdd.Rows(0).Item("ccj_m25") = Val(TxtValor25c.Text)
        RsAdd.Rows(0).Item("ccj_m50") = Val(TxtValor50c.Text)
        RsAdd.Rows(0).Item("ccj_m100") = Val(TxtValor100c.Text)

        RsAdd.Rows(0).Item("ccj_b1") = Val(TxtValor1b.Text)
        RsAdd.Rows(0).Item("ccj_b5") = Val(TxtValor5b.Text)
        RsAdd.Rows(0).Item("ccj_b10") = Val(TxtValor10b.Text)
        RsAdd.Rows(0).Item("ccj_b20") = Val(TxtValor20b.Text)
        RsAdd.Rows(0).Item("ccj_b50") = Val(TxtValor50b.Text)
        RsAdd.Rows(0).Item("ccj_b100") = Val(TxtValor100b.Text)

        ' ccj_tot_che and ccj_tot_tar are always stored as 0. ccj_total stores only the cash
        ' total, not the combined total that includes documents.
        RsAdd.Rows(0).Item("ccj_tot_che") = 0
        RsAdd.Rows(0).Item("ccj_tot_tar") = 0
        RsAdd.Rows(0).Item("ccj_tot_tra") = Val(TxtTotalDocumentos.Text.Replace(",", ""))
        RsAdd.Rows(0).Item("ccj_total") = Val(TxtTotalEfectivo.Text.Replace(",", ""))

        ' The update uses the same company, user and date condition as the select above.
        Bdd.Actualizar(RsAdd, "recuadrecaja", " where ccj_codemp = '" & vgEmpresa & _
            "' and cod_usu  = " & vgCodUsu &
            " and ccj_fecha = '" & sFecha & "' ")
    End Sub

    ''' <summary>
    ''' Loads the stored row into the form. Any exception, including a missing row, is caught and
    ''' ignored, which leaves the fields as they were.
    ''' </summary>
    Private Sub ConsultarDatos()

        Try
            Dim CodigoTmp As Double = Val(TxtPk.Text)
            Dim sFecha As String = Me.TxtFecha.Text
            cad = "SELECT * " &
                    vbCrLf & vbTab & "        FROM recuadrecaja" &
                    vbCrLf & vbTab & "        where ccj_codemp = '" & vgEmpresa & "'" &
                    vbCrLf & vbTab & "        and cod_usu = " & vgCodUsu &
                    vbCrLf & vbTab & "        and ccj_fecha = '" & sFecha & "'"
            RsTmp = Bdd.RetornaTabla(cad)

            TxtEstado.Text = CStr(RsTmp.Rows(0).Item("ccj_estado"))

            TxtValor1c.Text = CStr(RsTmp.Rows(0).Item("ccj_m1"))
            TxtValor5c.Text = CStr(RsTmp.Rows(0).Item("ccj_m5"))
            TxtValor10c.Text = CStr(RsTmp.Rows(0).Item("ccj_m10"))
            TxtValor25c.Text = CStr(RsTmp.Rows(0).Item("ccj_m25"))
            TxtValor50c.Text = CStr(RsTmp.Rows(0).Item("ccj_m50"))
            TxtValor100c.Text = CStr(RsTmp.Rows(0).Item("ccj_m100"))

            ' The coin subtotal is computed once the coins are loaded. Suma_Billetes then
            ' recomputes the grand total from both subtotals.
            Suma_Monedas()

            TxtValor1b.Text = CStr(RsTmp.Rows(0).Item("ccj_b1"))
            TxtValor5b.Text = CStr(RsTmp.Rows(0).Item("ccj_b5"))
            TxtValor10b.Text = CStr(RsTmp.Rows(0).Item("ccj_b10"))
            TxtValor20b.Text = CStr(RsTmp.Rows(0).Item("ccj_b20"))
            TxtValor50b.Text = CStr(RsTmp.Rows(0).Item("ccj_b50"))
            TxtValor100b.Text = CStr(RsTmp.Rows(0).Item("ccj_b100"))

            Suma_Billetes()

            ' The buttons are first reset to the open state, so any estado other than 3 disables
            ' Print and enables Approve. Estado 3 reverses this and also disables Edit, which is
            ' not re-enabled here.
            Me.CmdImprimir.Enabled = False
            Me.CmdAprobar.Enabled = True
            If Val(TxtEstado.Text) = 3 Then
                Me.CmdImprimir.Enabled = True
                Me.CmdAprobar.Enabled = False
                Me.CmdEditar.Enabled = False
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
