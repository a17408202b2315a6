''' <summary>
''' Keeps one row of the obobras table for the current company (vgEmpresa) in step with this form:
''' it loads the row into the controls, lets the user edit it and writes it back. ConsultarDatos
''' fills the controls from a query that joins ciu three times, for the contractor, administrator
''' and fiscalizador names, and counts the work's ob_planillas rows. Grabar reads the row by company
''' and id, inserts it first if it is missing, then copies the control values onto it and updates
''' it. TxtPk holds the id last requested and TxtObrId the id shown. Habilitar switches edit mode,
''' and the navigation buttons move TxtPk between vgRegistroMin and vgRegistroMax before reloading.
''' </summary>
Public Class Ob_Frm_Ingreso_Obras

    Private Sub Ob_Frm_Ingreso_Obras_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The combo is filled only here; calling LlenaComboPorcentajes again would add duplicate
        ' items.
        LlenaComboPorcentajes()
        Bdd.MinMaxTablaOtr("obobras", "obr_id", 0)
    End Sub
    ''' <summary>
    ''' True opens the fields for editing, and BtnVerPlanillas always gets the opposite state, so
    ''' planillas can be opened only outside edit mode. The detail box uses ReadOnly rather than
    ''' Enabled. DttFechaIniObra and DttFechaTerminoContrato are not switched here; only their
    ''' visibility changes elsewhere.
    ''' </summary>
    Private Sub Habilitar(ByVal bValorBoolean As Boolean)
        TxtObrId.Enabled = bValorBoolean
        TxtObrNumero.Enabled = bValorBoolean
        TxtObrDetalle.ReadOnly = Not bValorBoolean
        TxtObrValor.Enabled = bValorBoolean
        TxtObrAnticipo.Enabled = bValorBoolean
        DttFechaAnticipo.Enabled = bValorBoolean
        DttFechaContrato.Enabled = bValorBoolean
        TxtObrPlazo.Enabled = bValorBoolean
        BtnBuscarCiu.Enabled = bValorBoolean
        CmbPorcentajes.Enabled = bValorBoolean
        TxtCodigoProceso.Enabled = bValorBoolean
        CmdBuscarAdministrador.Enabled = bValorBoolean
        CmdBuscarFiscalizador.Enabled = bValorBoolean
        ChkTipoFiscalizador.Enabled = bValorBoolean
        ChkFechaNotificacion.Enabled = bValorBoolean
        ChkFechaAnticipo.Enabled = bValorBoolean
        ChkFechaActaIni.Enabled = bValorBoolean
        DttFechaNotificacion.Enabled = bValorBoolean
        DttFechaAnticipo.Enabled = bValorBoolean
        DttFechaActaIni.Enabled = bValorBoolean
        ' While the consedoc panel is hidden, its button keeps whatever enabled state it had.
        If PnlNroConsedoc.Visible Then
            BtnNroConsedoc.Enabled = bValorBoolean
        End If
        BtnVerPlanillas.Enabled = Not bValorBoolean
    End Sub
    Private Sub CmdEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEditar.Click
        ' Val gives 0 for an empty or non-numeric TxtPk, so editing needs a record that was
        ' searched for or navigated to.
        If Val(TxtPk.Text) = 0 Then
            Exit Sub
        End If
        Habilitar(True)
    End Sub

    Private Sub CmdNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdNuevo.Click
        Dim nRetorno As Object = Funciones.Mensajes("Desea crear una Obra", 1)
        ' The form is cleared whatever the answer, so answering No also drops the record that was
        ' on screen.
        Funciones.LimpiaObjetosFormulario(Me)
        If Val(nRetorno) = vbNo Then
            Habilitar(False)
            HabilitarClass(False)
            Exit Sub
        End If
        Habilitar(True)
        Funciones.LimpiaObjetosFormulario(Me)
        DttFechaAnticipo.Value = vgFechaServer
        DttFechaContrato.Value = vgFechaServer
        BtnVerPlanillas.Text = "Ver Planillas"
        ' Id 0 makes Grabar find no row and insert one straight away with default values. Grabar
        ' then sets TxtObrId and TxtPk to the new id, and edit mode stays on so the user can fill
        ' in the fields and save again.
        TxtObrId.Text = "0"
        Grabar()

    End Sub

    Private Sub CmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancelar.Click
        Habilitar(False)
        ' Discards unsaved edits by reloading the id in TxtPk.
        ConsultarDatos(Val(TxtPk.Text))
    End Sub
    Private Sub CmdGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGrabar.Click
        ' Saves using TxtObrId, then reloads from TxtPk, which Grabar changes only when it
        ' inserts.
        Grabar()
        Habilitar(False)
        ConsultarDatos(TxtPk.Text)
    End Sub
    Private Sub LlenaComboPorcentajes()

        ' Adds 21 integers: 0, 5, 10 … 100.
        For i = 0 To 100 Step 5
            CmbPorcentajes.Items.Add(i)
        Next
    End Sub
    Private Sub ConsultarDatos(ByVal nObrId As Double)
        ' Resets what the previous record may have set. Pickers are hidden here, and setting a box
        ' to True below fires its CheckedChanged handler, which shows the picker again.
        ChkFechaNotificacion.Checked = False
        ChkFechaAnticipo.Checked = False
        ChkFechaActaIni.Checked = False

        DttFechaNotificacion.Visible = False
        DttFechaAnticipo.Visible = False
        DttFechaActaIni.Visible = False
        DttFechaIniObra.Visible = False
        DttFechaTerminoContrato.Visible = False
        LblGrnId.Visible = False

        CmdEditar.Enabled = True
        BtnVerPlanillas.Text = "Ver Planillas"

        ' Each join matches ciu on company and cedruc and skips blank cedruc, so an empty id in
        ' obobras never matches a ciu row with a blank id. Left joins give null names when there
        ' is no match, which Nvl turns into "" for administrator and fiscalizador.
        cad = "select b.descrip as contratista, 
        c.descrip as administrador,
        d.descrip as fiscalizador, 
        (select count(*) from ob_planillas where obr_id = a.obr_id) as nro_planillas,
        a.*
        from obobras a
        left join ciu b on a.obr_codemp = b.codemp and b.cedruc <> '' and a.cedruc = b.cedruc
        left join ciu c on a.obr_codemp = c.codemp and c.cedruc <> '' and a.obr_administrador = c.cedruc
        left join ciu d on a.obr_codemp = d.codemp and d.cedruc <> '' and a.obr_fiscalizador = d.cedruc
        where a.obr_codemp = '" & vgEmpresa & "' 
        and a.obr_id = " & nObrId & "  "

        RsCon = Bdd.RetornaTabla(cad)

        ' When no row matches, the controls keep what they already held.
        If RsCon.Rows.Count > 0 Then

            TxtObrId.Text = RsCon.Rows(0).Item("obr_id")
            TxtObrNumero.Text = RsCon.Rows(0).Item("obr_numero")
            TxtCodigoProceso.Text = RsCon.Rows(0).Item("obr_cod_proceso")
            TxtCedRuc.Text = RsCon.Rows(0).Item("cedruc").trim
            TxtCiuNombre.Text = RsCon.Rows(0).Item("contratista").trim
            TxtObrDetalle.Text = RsCon.Rows(0).Item("obr_detalle").trim
            ' Grabar removes commas before calling Val, so this separated format reads back as the
            ' same number.
            TxtObrValor.Text = Funciones.FormatoNumeroSepara(RsCon.Rows(0).Item("obr_valor"), 0)
            CmbPorcentajes.Text = Val(RsCon.Rows(0).Item("obr_porcen_anti"))
            TxtObrAnticipo.Text = Funciones.FormatoNumeroSepara(RsCon.Rows(0).Item("obr_anticipo"), 0)
            TxtObrPlazo.Text = RsCon.Rows(0).Item("obr_plazo")

            Dim cFechaContrato As String
            ' An empty contract date is shown as the current date.
            cFechaContrato = RsCon.Rows(0).Item("obr_fecha_contrato").ToString.Trim
            If cFechaContrato.ToString.Trim.Length = 0 Then
                cFechaContrato = Now()
            End If
            DttFechaContrato.Value = cFechaContrato
            TxtCedRucAdministrador.Text = RsCon.Rows(0).Item("obr_administrador")
            TxtNombreAdministrador.Text = Funciones.Nvl(RsCon.Rows(0).Item("administrador"), "")
            TxtCedRucFiscalizador.Text = RsCon.Rows(0).Item("obr_fiscalizador")
            TxtNombreFiscalizador.Text = Funciones.Nvl(RsCon.Rows(0).Item("fiscalizador"), "")
            ' 0 means unchecked and any other value means checked; Grabar writes back 1 or 0.
            ChkTipoFiscalizador.Checked = IIf(RsCon.Rows(0).Item("obr_tipo_fiscaliza") = 0, False, True)
            Dim cFechaNoti As String
            Dim cFechaAnti As String
            Dim cFechaActaIni As String
            Dim cFechaIniObra As String
            Dim cFechaTerm As String
            cFechaNoti = RsCon.Rows(0).Item("obr_fec_noti_anti").ToString.Trim
            cFechaAnti = RsCon.Rows(0).Item("obr_fecha_anticipo").ToString.Trim
            cFechaActaIni = RsCon.Rows(0).Item("obr_acta_ini").ToString.Trim
            cFechaIniObra = RsCon.Rows(0).Item("obr_ini_obra").ToString.Trim
            cFechaTerm = RsCon.Rows(0).Item("obr_termino_contractual").ToString.Trim
            ' An empty string means the date was never set. Setting DttFechaActaIni fires
            ' CalculaFecha, which recalculates the start and end dates; the stored values set just
            ' below then replace those results, so this order must stay.
            If cFechaNoti.Length > 0 Then
                DttFechaNotificacion.Value = cFechaNoti
                ChkFechaNotificacion.Checked = True
            End If
            If cFechaAnti.Length > 0 Then
                DttFechaAnticipo.Value = cFechaAnti
                ChkFechaAnticipo.Checked = True
            End If
            If cFechaActaIni.Length > 0 Then
                DttFechaActaIni.Value = cFechaActaIni
                ChkFechaActaIni.Checked = True
            End If
            If cFechaIniObra.Length > 0 Then
                DttFechaIniObra.Value = cFechaIniObra
            End If
            If cFechaTerm.Length > 0 Then
                DttFechaTerminoContrato.Value = cFechaTerm
            End If
            ' A positive grn_id adds a label and turns off editing for this record.
            If RsCon.Rows(0).Item("grn_id") > 0 Then
                LblGrnId.Text = "GARANTIA ASOCIADA: " & RsCon.Rows(0).Item("grn_id")
                LblGrnId.Visible = True
                CmdEditar.Enabled = False
            End If

            TxtNroConsedoc.Text = ""
            If PnlNroConsedoc.Visible Then
                TxtNroConsedoc.Text = Bdd.RetornaNumeroConsedoc("OB", Val(TxtObrId.Text), 0)
            End If
            ' The caption shows the planilla count, for example "Ver Planillas (3)".
            BtnVerPlanillas.Text = "Ver Planillas" & " (" & RsCon.Rows(0).Item("nro_planillas").ToString & ")"
        End If

    End Sub
    Private Sub Grabar()
        Dim vObrId As Double
        vObrId = Val(TxtObrId.Text)
        ' Looks the row up by company and id; no result means this is a new work.
        cad = "select * from obobras where obr_codemp = '" & vgEmpresa & "' and obr_id = " & vObrId & " "
        RsAdd = Bdd.RetornaTabla(cad)
        Dim bNuevo As Boolean = (RsAdd.Rows.Count = 0)
        If RsAdd.Rows.Count = 0 Then
            ' The new id is the highest obr_id in the whole table, across all companies, plus one.
            ' If the highest is 41 the new id is 42; an empty table gives 1. The row is inserted
            ' with only its key and audit fields, and Actualizar at the end writes the rest.
            cad = "select case when max(obr_id) is null then 0 else max(obr_id) end as retorna from obobras"
            vObrId = Bdd.RetornaUnValor(cad) + 1
            RsAdd.Rows.Add()
            RsAdd.Rows(0).Item("obr_codemp") = vgEmpresa
            RsAdd.Rows(0).Item("obr_id") = vObrId
            RsAdd.Rows(0).Item("cre_por") = vgCodUsu
            RsAdd.Rows(0).Item("fec_cre") = vgFechaServer
            Bdd.Insertar(RsAdd, "obobras")
            TxtObrId.Text = vObrId
            TxtPk.Text = vObrId
        Else
            ' For an existing row, only the modification audit fields change.
            RsAdd.Rows(0).Item("mod_por") = vgCodUsu
            RsAdd.Rows(0).Item("fec_mod") = vgFechaServer
        End If


        RsAdd.Rows(0).Item("obr_numero") = TxtObrNumero.Text
        RsAdd.Rows(0).Item("cedruc") = TxtCedRuc.Text
        RsAdd.Rows(0).Item("obr_detalle") = TxtObrDetalle.Text
        ' Commas are removed so that "250,000" becomes 250000; without this Val would stop at the
        ' comma and give 250.
        RsAdd.Rows(0).Item("obr_valor") = Val(TxtObrValor.Text.Replace(",", ""))
        RsAdd.Rows(0).Item("obr_anticipo") = Val(TxtObrAnticipo.Text.Replace(",", ""))
        RsAdd.Rows(0).Item("obr_plazo") = Val(TxtObrPlazo.Text)
        ' A new record gets these columns set to fixed values, including grn_id to 0. ConsultarDatos
        ' disables editing when a record has grn_id above 0.
        If bNuevo Then
            RsAdd.Rows(0).Item("obr_partida") = ""
            RsAdd.Rows(0).Item("obr_compromiso") = 0
            RsAdd.Rows(0).Item("obr_tipo_contratacion") = 0
            RsAdd.Rows(0).Item("grn_id") = 0
            RsAdd.Rows(0).Item("obr_actas") = 0
            RsAdd.Rows(0).Item("obr_planillas") = 0
            RsAdd.Rows(0).Item("obr_estado") = 2
        End If
        RsAdd.Rows(0).Item("obr_porcen_anti") = Val(CmbPorcentajes.Text)
        RsAdd.Rows(0).Item("obr_fecha_contrato") = Funciones.FormatoFecha(DttFechaContrato.Value)
        RsAdd.Rows(0).Item("obr_cod_proceso") = TxtCodigoProceso.Text.Trim
        RsAdd.Rows(0).Item("obr_administrador") = TxtCedRucAdministrador.Text.Trim
        RsAdd.Rows(0).Item("obr_tipo_fiscaliza") = IIf(ChkTipoFiscalizador.Checked, 1, 0)
        RsAdd.Rows(0).Item("obr_fiscalizador") = TxtCedRucFiscalizador.Text.Trim

        ' An unchecked date is stored as an empty string, which ConsultarDatos reads as "not set".
        Dim cFechaNoti As String = ""
        Dim cFechaAnti As String = ""
        Dim cFechaActaIni As String = ""
        Dim cFechaIniObra As String = ""
        Dim cFechaTerm As String = ""

        If ChkFechaNotificacion.Checked = True Then
            cFechaNoti = Funciones.FormatoFecha(DttFechaNotificacion.Value)
        End If

        If ChkFechaAnticipo.Checked = True Then
            cFechaAnti = Funciones.FormatoFecha(DttFechaAnticipo.Value)
        End If

        ' Start of work and contractual end are saved only together with the start date of the
        ' acta.
        If ChkFechaActaIni.Checked = True Then
            cFechaActaIni = Funciones.FormatoFecha(DttFechaActaIni.Value)
            cFechaIniObra = Funciones.FormatoFecha(DttFechaIniObra.Value)
            cFechaTerm = Funciones.FormatoFecha(DttFechaTerminoContrato.Value)
        End If
        RsAdd.Rows(0).Item("obr_fec_noti_anti") = cFechaNoti
        RsAdd.Rows(0).Item("obr_fecha_anticipo") = cFechaAnti
        RsAdd.Rows(0).Item("obr_acta_ini") = cFechaActaIni
        RsAdd.Rows(0).Item("obr_ini_obra") = cFechaIniObra
        RsAdd.Rows(0).Item("obr_termino_contractual") = cFechaTerm
        ' The update filters on company and vObrId, which holds the new id after an insert.
        Bdd.Actualizar(RsAdd, "obobras", "where obr_codemp = '" & vgEmpresa & "' and obr_id = " & vObrId & " ")

    End Sub

    Private Sub CmdBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdBuscar.Click

        Dim nId As Integer = 0
        ' The search form returns the chosen id in its Tag, and 0 means nothing was chosen.
        Dim frmBuscar As New Ob_Frm_Ingreso_Obras_Buscar

        frmBuscar.ShowDialog()

        nId = frmBuscar.Tag
        frmBuscar.Close()
        frmBuscar.Dispose()

        If nId = 0 Then
            Exit Sub
        End If
        TxtPk.Text = nId

        ConsultarDatos(TxtPk.Text)
    End Sub

    Private Sub BtnBuscarCiu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBuscarCiu.Click
        Dim cCedRuc As Object

        ' The shared citizen search form returns a cedruc in its Tag, and the name is then looked
        ' up by that cedruc. The administrator and fiscalizador buttons do the same.
        SiFrmCiuBuscar.ShowDialog()

        cCedRuc = SiFrmCiuBuscar.Tag

        SiFrmCiuBuscar.Close()

        TxtCedRuc.Text = cCedRuc
        TxtCiuNombre.Text = Bdd.RetornaNombreCiu(cCedRuc)

    End Sub

    ''' <summary>
    ''' The advance is value × percentage / 100, so 250,000 at 10 gives 25,000. It is recalculated
    ''' only when the combo changes, since the TxtObrValor TextChanged handler is empty.
    ''' </summary>
    Private Sub CalculaPorcentajeAnticipo()
        Dim nPorcentaje, nMonto As Double
        nPorcentaje = Val(CmbPorcentajes.Text)
        nMonto = Val(TxtObrValor.Text.Replace(",", ""))

        TxtObrAnticipo.Text = Funciones.FormatoNumeroSepara(nMonto * (nPorcentaje / 100), 0)
    End Sub

    Private Sub CmbPorcentajes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbPorcentajes.SelectedIndexChanged
        CalculaPorcentajeAnticipo()
    End Sub

    Private Sub TxtObrValor_TextChanged(sender As Object, e As EventArgs) Handles TxtObrValor.TextChanged

    End Sub

    Private Sub ChkFechaAnticipo_CheckedChanged(sender As Object, e As EventArgs) Handles ChkFechaAnticipo.CheckedChanged
        DttFechaAnticipo.Visible = ChkFechaAnticipo.Checked
    End Sub

    ''' <summary>
    ''' One check box controls the acta date, the start of work and the contractual end pickers
    ''' together with their labels.
    ''' </summary>
    Private Sub ChkFechaActaIni_CheckedChanged(sender As Object, e As EventArgs) Handles ChkFechaActaIni.CheckedChanged

        Dim bVisible As Boolean
        bVisible = ChkFechaActaIni.Checked

        DttFechaActaIni.Visible = bVisible
        LblFechaIniObra.Visible = bVisible
        DttFechaIniObra.Visible = bVisible
        LblFechaTerminoContrato.Visible = bVisible
        DttFechaTerminoContrato.Visible = bVisible


    End Sub

    Private Sub CmdBuscarAdministrador_Click(sender As Object, e As EventArgs) Handles CmdBuscarAdministrador.Click
        Dim cCedRuc As Object

        SiFrmCiuBuscar.ShowDialog()

        cCedRuc = SiFrmCiuBuscar.Tag

        SiFrmCiuBuscar.Close()

        TxtCedRucAdministrador.Text = cCedRuc
        TxtNombreAdministrador.Text = Bdd.RetornaNombreCiu(cCedRuc)
    End Sub

    Private Sub CmdBuscarFiscalizador_Click(sender As Object, e As EventArgs) Handles CmdBuscarFiscalizador.Click
        Dim cCedRuc As Object

        SiFrmCiuBuscar.ShowDialog()

        cCedRuc = SiFrmCiuBuscar.Tag

        SiFrmCiuBuscar.Close()

        TxtCedRucFiscalizador.Text = cCedRuc
        TxtNombreFiscalizador.Text = Bdd.RetornaNombreCiu(cCedRuc)
    End Sub

    Private Sub CmdInicio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdInicio.Click
        ' Jumps to vgRegistroMin; a missing row leaves the fields unchanged.
        TxtPk.Text = vgRegistroMin
        ConsultarDatos(TxtPk.Text)
    End Sub

    Private Sub CmdIzquierda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdIzquierda.Click
        Dim n As Double
        ' Moves by one id from the last id requested, clamped to vgRegistroMin and vgRegistroMax.
        ' An id with no row leaves the previous text fields in place.
        n = Val(TxtPk.Text)
        n = n - 1

        If n < vgRegistroMin Then
            n = vgRegistroMin
        End If

        TxtPk.Text = n

        ConsultarDatos(TxtPk.Text)
    End Sub

    Private Sub CmdDerecha_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDerecha.Click
        Dim n As Double
        n = Val(TxtPk.Text)
        ' Works like CmdIzquierda in the other direction, clamped at vgRegistroMax.
        n = n + 1

        If n > vgRegistroMax Then
            n = vgRegistroMax
        End If

        TxtPk.Text = n

        ConsultarDatos(TxtPk.Text)
    End Sub

    Private Sub CmdFinal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdFinal.Click
        TxtPk.Text = vgRegistroMax
        ConsultarDatos(TxtPk.Text)
    End Sub

    Private Sub BtnVerPlanillas_Click(sender As Object, e As EventArgs) Handles BtnVerPlanillas.Click
        ' The work id reaches the planillas form through the Tag of its default instance.
        Ob_Frm_Ingreso_Planillas.Tag = Val(TxtObrId.Text)
        Ob_Frm_Ingreso_Planillas.ShowDialog()
    End Sub

    Private Sub DttFechaActaIni_ValueChanged(sender As Object, e As EventArgs) Handles DttFechaActaIni.ValueChanged
        CalculaFecha()
    End Sub
    ''' <summary>
    ''' Work starts the day after the acta, and the contractual end is the start plus the plazo in
    ''' days. An acta on the 10th gives a start on the 11th, and a plazo of 30 gives an end 30 days
    ''' after the 11th. A non-numeric plazo counts as 0, so the end date equals the start date.
    ''' </summary>
    Private Sub CalculaFecha()
        Dim dFecActaIni As Date
        dFecActaIni = DateAdd(DateInterval.Day, 1, DttFechaActaIni.Value)
        DttFechaIniObra.Value = dFecActaIni

        Dim nPlazo As Double
        nPlazo = Val(TxtObrPlazo.Text)
        DttFechaTerminoContrato.Value = DateAdd(DateInterval.Day, nPlazo, DttFechaIniObra.Value)


    End Sub

    Private Sub TxtObrPlazo_Leave(sender As Object, e As EventArgs) Handles TxtObrPlazo.Leave
        ' Recalculates the dates when the plazo may have changed.
        CalculaFecha()
    End Sub

    Private Sub BtnNroConsedoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNroConsedoc.Click
        ' Opens the consedoc form for document type "OB" and this work's id, then shows the number
        ' again after the dialog closes.
        SiFrmConsedoc.TxtSigTip.Text = "OB"
        SiFrmConsedoc.TxtAcuTip.Text = Val(TxtObrId.Text)
        SiFrmConsedoc.ShowDialog()
        TxtNroConsedoc.Text = Bdd.RetornaNumeroConsedoc("OB", Val(TxtObrId.Text), 0)
    End Sub

    Private Sub ChkFechaNotificacion_CheckedChanged(sender As Object, e As EventArgs) Handles ChkFechaNotificacion.CheckedChanged
        DttFechaNotificacion.Visible = ChkFechaNotificacion.Checked
    End Sub

    Private Sub CmdImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdImprimir.Click

    End Sub
End Class
