''' <summary>
''' Maintains a document made of one header row in prcercab and its detail lines in prcerdet, both
''' filtered by GetEmp() and keyed by acu_tip. Buscar loads a header into the controls, sets the
''' action buttons through ValidaEstado, and fills the grid through LlenaGrid.
''' InsertaModificaCabecera writes the header and recomputes its valor_total from the detail sum.
''' Detail lines are added by picking a partida in BuscarPartida, then going through Agregar,
''' InsertaModificaDetalle and LlenaGrid. TxtPk holds the key of the loaded record and is what
''' LlenaGrid and InsertaModificaCabecera read, while Txtacu_tip holds the navigated or displayed
''' key. CmdNuevo saves a header at once, so the detail lines always have an acu_tip to attach to.
''' </summary>
Public Class Pr_Frm_Certificacion_Sin_Afectacion
    ''' <summary>
    ''' Fixed to "CT" in Load; it refills TxtSigTip for new or cleared forms and is used for the
    ''' permission lookups.
    ''' </summary>
    Dim sSigTipAct As String
    ''' <summary>
    ''' Detail rows last read by LlenaGrid; they are bound to Grid1 only when at least one row
    ''' exists.
    ''' </summary>
    Dim RsDet As Data.DataTable
    Private Sub Pr_Frm_Certificacion_Sin_Afectacion_Load(sender As Object, e As EventArgs) Handles Me.Load

        sSigTipAct = "CT"
        Dim ValidaSuficiencia As Object = RetornaParametroGeneralPresupuesto(1)
        ' Only a parameter value of 1 checks the box; any other value, including a missing one,
        ' leaves it unchecked.
        ChkValidaSaldo.Checked = IIf(ValidaSuficiencia = 1, True, False)
        bAprueba = RetornaPerimiteAprobDesaprob(sSigTipAct, 1, "")
        bDesaprueba = RetornaPerimiteAprobDesaprob(sSigTipAct, 2, "")

        ' The saldo button is shown only when the suficiencia check is off.
        BtnVerSaldo.Visible = Not ChkValidaSaldo.Checked
    End Sub
    ''' <summary>
    ''' Switches all header and detail input controls together; the description box is made
    ''' read-only by the inverse value.
    ''' </summary>
    Private Sub HabilitarLocal(bValorBoolea As Boolean)
        Me.Panel1.Enabled = bValorBoolea
        Dttfec_asi.Enabled = bValorBoolea
        Dttfec_apr.Enabled = bValorBoolea
        Txtdes_cab.ReadOnly = Not bValorBoolea
        PnlIngresos.Enabled = bValorBoolea
        Me.BtnBuscaDepartam.Enabled = bValorBoolea
        Me.BtnBuscaSolicita.Enabled = bValorBoolea
    End Sub

    Private Sub CmdNuevo_Click(sender As Object, e As EventArgs) Handles CmdNuevo.Click
        If Mensajes("Se creará una Certificación Sin Afectación Presupuestaria, desea continuar?", 1) = vbNo Then
            ' On No, the form is disabled and the current data is left untouched.
            HabilitarClass(False)
            Exit Sub
        End If
        LimpiaObjetosFormulario(Me)
        HabilitarLocal(True)
        TxtSigTip.Text = sSigTipAct
        ' This "0" is overwritten in InsertaModificaCabecera with the new sequence number once the
        ' header is inserted.
        Txtacu_tip.Text = "0"
        TxtDepartam.Text = 0
        Txtsolicita.Text = 0
        Txttipo_doc.Text = "0"
        ' Saves the empty header immediately. Its key comes from TxtPk, and when no row matches
        ' that key a new acu_tip is taken from RetornaSecuencia.
        InsertaModificaCabecera()
        ' Reloads by the number InsertaModificaCabecera wrote back into Txtacu_tip, which also
        ' sets TxtPk for later saves.
        Buscar(Val(Txtacu_tip.Text))

    End Sub

    Private Sub CmdEditar_Click(sender As Object, e As EventArgs) Handles CmdEditar.Click
        HabilitarLocal(True)
    End Sub

    Private Sub CmdGrabar_Click(sender As Object, e As EventArgs) Handles CmdGrabar.Click
        ' Saves under the key in TxtPk and then reloads that same key, so edits made after a
        ' Buscar update that record.
        HabilitarLocal(False)
        InsertaModificaCabecera()
        CmdCancelar.Enabled = True
        Buscar(Val(TxtPk.Text))
    End Sub

    Private Sub CmdCancelar_Click(sender As Object, e As EventArgs) Handles CmdCancelar.Click
        HabilitarLocal(False)
    End Sub

    Private Sub CmdBuscar_Click(sender As Object, e As EventArgs) Handles CmdBuscar.Click
        Dim nCodigoBuscado As Double

        PrFrmBuscarCertificacionSA.ShowDialog()
        ' The search dialog returns the chosen key in its Tag; a cancelled or non-numeric Tag
        ' gives Val = 0 and nothing is loaded.
        nCodigoBuscado = Val(PrFrmBuscarCertificacionSA.Tag)
        PrFrmBuscarCertificacionSA.Close()
        If nCodigoBuscado = 0 Then Exit Sub
        Buscar(nCodigoBuscado)
        Exit Sub

    End Sub

    Private Sub CmdImprimir_Click(sender As Object, e As EventArgs) Handles CmdImprimir.Click
        ' Nothing is printed while no document number is shown.
        If Val(Txtacu_tip.Text) = 0 Then Exit Sub

        Dim nOpcionReporte As Integer

        nOpcionReporte = 225
        ' The report string joins the option and the key with "#"; for example, key 15 gives
        ' "225#15".
        vgCadenaReportes = nOpcionReporte & "#" & Val(Txtacu_tip.Text)

        Imprimir(vgCadenaReportes)
    End Sub

    Private Sub CmdAprobar_Click(sender As Object, e As EventArgs) Handles CmdAprobar.Click
        ' Passes 1 when ChkValidaSaldo is checked and 0 otherwise; a result of 0 skips the reload.
        If AprobarCertificacionSinAfectacion(Val(Txtacu_tip.Text), IIf(ChkValidaSaldo.Checked, 1, 0)) = 0 Then Exit Sub
        Buscar(Val(Txtacu_tip.Text))

    End Sub

    Private Sub CmdDesaprobar_Click(sender As Object, e As EventArgs) Handles CmdDesaprobar.Click
        If DesaprobarCertificacionSinAfectacion(Val(Txtacu_tip.Text)) = 0 Then Exit Sub
        Buscar(Val(Txtacu_tip.Text))

    End Sub

    Private Sub CmdInicio_Click(sender As Object, e As EventArgs) Handles CmdInicio.Click
        Dim nRetorna As Object

        cad = "select min(acu_tip) as retorna from prcercab where " & GetEmp() & " "
        nRetorna = RetornaUnValor(cad)
        Txtacu_tip.Text = nRetorna
        Buscar(Val(Txtacu_tip.Text))
    End Sub

    Private Sub CmdIzquierda_Click(sender As Object, e As EventArgs) Handles CmdIzquierda.Click
        Dim nRetorna As Double

        nRetorna = Val(Txtacu_tip.Text) - 1
        ' Stepping back never goes below 1; from key 1, 1 - 1 = 0 is raised back to 1.
        If nRetorna <= 0 Then nRetorna = 1

        Txtacu_tip.Text = nRetorna
        Buscar(Val(Txtacu_tip.Text))
    End Sub

    Private Sub CmdDerecha_Click(sender As Object, e As EventArgs) Handles CmdDerecha.Click
        Dim nRetorna As Double

        ' There is no upper bound here; stepping past the last key makes Buscar find no row and
        ' clear the form.
        nRetorna = Val(Txtacu_tip.Text) + 1

        Txtacu_tip.Text = nRetorna
        Buscar(Val(Txtacu_tip.Text))
    End Sub

    Private Sub CmdFinal_Click(sender As Object, e As EventArgs) Handles CmdFinal.Click
        Dim nRetorna As Double

        cad = "select max(acu_tip) as retorna from prcercab where " & GetEmp() & "  "
        nRetorna = RetornaUnValor(cad)
        Txtacu_tip.Text = nRetorna
        Buscar(Val(Txtacu_tip.Text))
    End Sub

    Private Sub BtnBuscaDepartam_Click(sender As Object, e As EventArgs) Handles BtnBuscaDepartam.Click
        Dim nCodigoBuscado As Double

        ' The catalog table code must be set before the dialog opens; the picked code comes back
        ' in Tag, and 0 means nothing was chosen.
        SiFrmBuscarCatalogo.TxtCodTab.Text = 19
        SiFrmBuscarCatalogo.ShowDialog()

        nCodigoBuscado = Val(SiFrmBuscarCatalogo.Tag)
        SiFrmBuscarCatalogo.Close()
        If nCodigoBuscado = 0 Then Exit Sub

        TxtDepartam.Text = nCodigoBuscado
        TxtDepartam_nombre.Text = RetornaNombreTablas(19, Val(TxtDepartam.Text))

    End Sub

    Private Sub BtnBuscaSolicita_Click(sender As Object, e As EventArgs) Handles BtnBuscaSolicita.Click
        Dim nCodigoBuscado As Double

        SiFrmBuscarCatalogo.TxtCodTab.Text = 54
        SiFrmBuscarCatalogo.ShowDialog()

        nCodigoBuscado = Val(SiFrmBuscarCatalogo.Tag)
        SiFrmBuscarCatalogo.Close()
        If nCodigoBuscado = 0 Then Exit Sub

        Txtsolicita.Text = nCodigoBuscado
        Txtsolicita_nombre.Text = RetornaNombreTablas(54, Val(Txtsolicita.Text))

    End Sub

    Private Sub BtnBuscarPartidagas_Click(sender As Object, e As EventArgs) Handles BtnBuscarPartidagas.Click
        BuscarPartida(1)
    End Sub
    ''' <summary>
    ''' Opens the partida picker with ChkGrupoCSAP checked and nTipoPres passed along, then accepts
    ''' the choice only if this document does not already hold that partida.
    ''' </summary>
    Private Sub BuscarPartida(nTipoPres As Integer)
        TxtTipoPresu.Text = nTipoPres
        Pr_Frm_Buscar_Partida_Presupuestaria.ChkGrupoCSAP.Checked = True
        Pr_Frm_Buscar_Partida_Presupuestaria.TxtTipoPresu.Text = nTipoPres
        Pr_Frm_Buscar_Partida_Presupuestaria.ShowDialog()
        Dim cPartida As String = Pr_Frm_Buscar_Partida_Presupuestaria.Tag.ToString.Trim
        Pr_Frm_Buscar_Partida_Presupuestaria.Close()

        If cPartida.Trim.Length = 0 Then Exit Sub

        Dim sig_tip As String = TxtSigTip.Text.Trim
        Dim nAcu_tip As Double = Val(Txtacu_tip.Text)

        Dim PResult As Object

        ' Counts lines of the current document with the same partida; single quotes are doubled so
        ' the partida stays inside the SQL literal.
        cad = "select count(*) as retorna 
        from prcerdet 
        where " & GetEmp() & " 
        and acu_tip = " & nAcu_tip & " 
        and partida = '" & cPartida.Replace("'", "''") & "'"
        PResult = RetornaUnValor(cad)

        ' A duplicate clears TxtPartida, so Agregar will refuse to add until another partida is
        ' picked.
        If PResult > 0 Then
            TxtPartida.Text = ""
            TxtNomCue.Text = ""
            Mensajes("La partida seleccionada ya existe en la Certificación Sin Afectación Presupuestaria")
        Else
            TxtPartida.Text = cPartida
            TxtNomCue.Text = RetornaNombrePartida(TxtPartida.Text)
            ' Focus moves to the value box so that pressing Enter there adds the line through
            ' TxtValorAumento_KeyDown.
            TxtValorAumento.Select()
        End If
    End Sub
    Private Sub BtnQuitarPartida_Click(sender As Object, e As EventArgs) Handles BtnQuitarPartida.Click
        If TxtPartida.Text.Trim.Length = 0 Then
            Mensajes("Debe seleccionar una partida")
            Exit Sub
        End If
        Dim sig_tip As String = TxtSigTip.Text.Trim
        Dim nAcu_tip As Double = Val(Txtacu_tip.Text)
        Dim nSec_det As Double = Val(TxtSecDet.Text)
        Dim cPartida As String = TxtPartida.Text.Trim
        ' The delete matches only acu_tip and sec_det. TxtSecDet is filled by Grid1_DoubleClick
        ' and is 0 after LimpiaIngreso. The header's valor_total is recomputed only when
        ' InsertaModificaCabecera next runs.
        cad = "delete from prcerdet where " & GetEmp() & " and acu_tip = " & nAcu_tip & " and sec_det = " & nSec_det & " "
        EjecutarCadena(cad)
        LlenaGrid()
        LimpiaIngreso()
        Me.CmdCancelar.Enabled = False
    End Sub
    ''' <summary>
    ''' Resetting TxtSecDet to 0 makes the next Agregar create a new line rather than update the one
    ''' last loaded from the grid.
    ''' </summary>
    Private Sub LimpiaIngreso()
        TxtPartida.Text = ""
        TxtNomCue.Text = ""
        TxtValorAumento.Text = 0
        TxtTipoPresu.Text = 0
        TxtSecDet.Text = 0

    End Sub
    Private Sub BtnAgregar_Click(sender As Object, e As EventArgs) Handles BtnAgregar.Click
        Agregar()
    End Sub
    Private Sub Agregar()

        If TxtPartida.Text.Trim.Length = 0 Then
            Mensajes("Debe seleccionar una partida")
            Exit Sub
        End If

        ' Val turns blank or non-numeric text into 0, so such input is rejected; negative amounts
        ' pass this check.
        If Val(TxtValorAumento.Text) = 0 Then
            Mensajes("Ingrese un valor")
            Exit Sub
        End If

        InsertaModificaDetalle()
        LlenaGrid()

        Dim cPartidagr As String
        ' The partida is kept before LimpiaIngreso clears the box, so the saved line can be
        ' reselected in the refreshed grid.
        cPartidagr = TxtPartida.Text.Trim

        LimpiaIngreso()

        Dim i As Integer

        ' Selects the first grid row whose partida matches the one just saved.
        For i = 0 To Grid1.Rows.Count - 1
            If Grid1.Rows(i).Cells("partida").Value.ToString.Trim = cPartidagr Then
                Grid1.CurrentCell = Grid1.Item(0, i)
                Grid1.Rows(i).Selected = True
                Exit For
            End If
        Next
        CmdCancelar.Enabled = False
    End Sub
    Private Sub TxtBuscarPorAbc_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscarPorAbc.TextChanged

    End Sub
    Private Sub Buscar(ByVal nCodPrin As Double)
        Dim sig_tip As String = TxtSigTip.Text.Trim
        Dim acu_tip As Double = nCodPrin
        ' The state is reset first, so a key that is not found leaves TxtEstado at 0.
        TxtEstado.Text = 0

        Dim Rs As Data.DataTable
        Dim Swc As Integer
        Swc = 0

        Dim nTipo_doc As Double

        ' The left join to tablas (codtab 2) only adds the state description; a header with no
        ' matching description still loads.
        cad = "select b.descrip as n_estado, a.* from prcercab a left join tablas b on a.codemp = b.codemp and b.codigo > 0 and b.codtab = 2 and a.estado = b.codigo where " & GetEmp("a") & " " & "" & "" & "and a.acu_tip = " & acu_tip & " "
        Rs = RetornaTabla(cad)
        If Rs.Rows.Count = 0 Then
            ' When no header is found, every control is cleared and only TxtSigTip is restored;
            ' ValidaEstado and LlenaGrid are not run.
            LimpiaObjetosFormulario(Me)
            TxtSigTip.Text = sSigTipAct
        Else
            TxtEstado.Text = Val(Rs.Rows(0)("estado"))

            Dim fec_apr As Object
            fec_apr = Nvl(Rs.Rows(0)("fec_apr"), "")
            ' A null or blank approval date is shown as vgFecha.
            If fec_apr.ToString.Trim.Length = 0 Then fec_apr = vgFecha

            Dttfec_apr.Value = fec_apr

            ' TxtPk must be set here, because LlenaGrid and InsertaModificaCabecera both read the
            ' key from it.
            TxtPk.Text = Val(Rs.Rows(0)("acu_tip"))
            Txtacu_tip.Text = Val(Rs.Rows(0)("acu_tip"))
            Txtdes_cab.Text = Rs.Rows(0)("des_cab").ToString.Trim
            Dttfec_asi.Value = Rs.Rows(0)("fec_asi")

            TxtDepartam.Text = Val(Rs.Rows(0)("departam"))
            TxtDepartam_nombre.Text = RetornaNombreTablas(19, Val(TxtDepartam.Text))

            Txtsolicita.Text = Val(Rs.Rows(0)("solicita"))
            Txtsolicita_nombre.Text = RetornaNombreTablas(54, Val(Txtsolicita.Text))

            LblCreadoPor.Tag = Val(Rs.Rows(0)("cre_por"))
            LblModificadoPor.Tag = Val(Rs.Rows(0)("mod_por"))
            nTipo_doc = Val(Rs.Rows(0)("tipo_doc"))
            Txttipo_doc.Text = nTipo_doc
            ' RbtCertificaciones is checked first so its handler sets the default title; a stored
            ' tipo_doc of 1 then switches to the other radio, whose handler sets Txttipo_doc to
            ' "1".
            Me.RbtCertificaciones.Checked = True


            If nTipo_doc = 1 Then
                Me.RbtDisponibilidadFondos.Checked = True
            End If

            RepresentaCreadoModificado(LblCreadoPor, LblModificadoPor)
            ValidaEstado()
            LlenaGrid()
        End If
    End Sub
    Private Sub LlenaGrid()
        Dim sig_tip As String = TxtSigTip.Text.Trim
        ' The grid is filled by TxtPk, so it shows the lines of the last loaded or saved header.
        Dim acu_tip As Double = Val(TxtPk.Text)

        RepresentaNroRegistros(0)

        ' Unbinding first means that when no lines exist, the grid stays empty and the total shows
        ' 0.
        Grid1.DataSource = Nothing
        Dim Swc As Integer
        Swc = 0

        Dim cCampAdd As String

        Dim cCampoCalculadoAddBase As String
        cCampAdd = "val_cre"
        cCampoCalculadoAddBase = " (select cast(sum(dpr_valor) as double precision)  from prdispar where codemp = '" & vgEmpresa & "' and anio = " & vgAnio & " and dpr_sig_tip = 'CT' and dpr_acu_tip = a.acu_tip and dpr_partida = a.partida) "

        cad = "select a.partida, b.nom_cue, a.valor, a.sec_det from prcerdet a left join prplacta b on a.codemp = b.codemp and a.anio = b.anio and a.partida = b.cuenta where " & GetEmp("a") & " " & "and a.acu_tip = " & acu_tip & " " & "order by a.sec_det "
        RsDet = RetornaTabla(cad)
        If RsDet.Rows.Count > 0 Then
            RepresentaNroRegistros(RsDet.Rows.Count)
            Grid1.DataSource = RsDet
        End If
        Dim dr As DataGridViewRow
        Dim nTotal As Double

        For Each dr In Grid1.Rows
            ' Null values count as 0; for example, lines of 100.5 and 200 give a total of 300.5
            ' before formatting.
            nTotal += Val(Nvl(dr.Cells("valor").Value, 0))
        Next dr

        txtTotCertificado.Text = FormatoNumeroSepara(nTotal)
        InitGrid(Grid1)


    End Sub
    Private Sub InitGrid(ByVal ObjGrid As DataGridView)
        ' The width of 0 on the last column hides sec_det while keeping it available for row
        ' lookups.
        vgHeader = {{370, "PARTIDA", "S"}, {470, "DESCRIPCION", "S"}, {90, "CERTIFICADO", "N2"}, {0, "secdet", "N0"}}
        Funciones.InitGrid(ObjGrid, vgHeader, 7, 0, 0, 0)

    End Sub

    Private Sub RbtCertificaciones_CheckedChanged(sender As Object, e As EventArgs) Handles RbtCertificaciones.CheckedChanged

        Txttipo_doc.Text = "0"
        Me.LblTitulo.Text = "CERTIFICACIONES SIN AFECTACION PRESUPUESTARIA"
    End Sub

    Private Sub RbtDisponibilidadFondos_CheckedChanged(sender As Object, e As EventArgs) Handles RbtDisponibilidadFondos.CheckedChanged
        Txttipo_doc.Text = "1"
        Me.LblTitulo.Text = "DISPONIBILIDAD DE FONDOS PARA SUSCRIPCION DE CONVENIO"

    End Sub

    ''' <summary>
    ''' Inserts or updates the header addressed by TxtPk, then stores the current detail sum in
    ''' valor_total and records an audit entry.
    ''' </summary>
    Private Sub InsertaModificaCabecera()
        Dim Rs As New Data.DataTable
        Dim Swc As Integer
        Swc = 0
        Dim cad As String

        Dim sig_tip As String = TxtSigTip.Text.Trim
        Dim acu_tip As Double = Val(TxtPk.Text)
        Dim fec_apr As Date = FormatoFecha(Dttfec_apr.Value)
        Dim Rs_val_cre As Object
        Rs_val_cre = VerificaPeriodoAbierto(fec_apr)

        Dim nTipo_doc As Double = Val(Txttipo_doc.Text)
        Swc = 0

        cad = "select * from prcercab " & " where " & GetEmp() & " and acu_tip = " & acu_tip & " "
        Rs = RetornaTabla(cad)
        ' A missing row means a new document: a fresh key is taken, the key columns are inserted
        ' first, and the remaining fields are written by the Actualizar call below.
        If Rs.Rows.Count = 0 Then
            acu_tip = RetornaSecuencia(sig_tip)
            Rs.Rows.Add()
            Rs.Rows(0)("codemp") = Trim(vgEmpresa)
            Rs.Rows(0)("anio") = vgAnio
            Rs.Rows(0)("acu_tip") = acu_tip
            Rs.Rows(0)("cre_por") = vgCodUsu
            Rs.Rows(0)("fec_cre") = FormatoFecha(vgFechaServer)
            ' ctrl_saldo is stored as 0 when ChkValidaSaldo is checked and as 1 when it is not; it
            ' is written only on insert.
            Rs.Rows(0)("ctrl_saldo") = IIf(ChkValidaSaldo.Checked, 0, 1)

            Insertar(Rs, "prcercab")
            ' Only Txtacu_tip gets the new key, so callers reload by Txtacu_tip to get TxtPk set.
            Txtacu_tip.Text = acu_tip
        Else
            Rs.Rows(0)("mod_por") = vgCodUsu
            Rs.Rows(0)("fec_mod") = FormatoFecha(vgFechaServer)

        End If

        Rs.Rows(0)("des_cab") = Txtdes_cab.Text.Trim
        Rs.Rows(0)("fec_asi") = FormatoFecha(Dttfec_asi.Value)
        Rs.Rows(0)("fec_apr") = FormatoFecha(fec_apr)
        Rs.Rows(0)("departam") = Val(TxtDepartam.Text)
        Rs.Rows(0)("solicita") = Val(Txtsolicita.Text)
        ' Every save, whether new or edited, sets estado to 2.
        Rs.Rows(0)("estado") = 2
        Rs.Rows(0)("tipo_doc") = nTipo_doc

        Actualizar(Rs, "prcercab", " where " & GetEmp() & " and acu_tip = " & acu_tip & " ")

        Dim val_cre As Double
        cad = "select cast(sum(valor) as double precision) as retorna  from prcerdet where " & GetEmp() & " and acu_tip = " & acu_tip & " "
        ' With no detail lines the sum is null, which Nvl turns into 0.
        val_cre = Val(Nvl(RetornaUnValor(cad), 0))

        cad = "update prcercab set valor_total = " & val_cre & " where " & GetEmp() & " and acu_tip = " & acu_tip & " "
        EjecutarCadena(cad)
        RegistraAuditoria("prcercab", sig_tip, acu_tip)

    End Sub
    Private Sub InsertaModificaDetalle()

        Dim sig_tip As String = TxtSigTip.Text

        Dim acu_tip As Double = Val(Txtacu_tip.Text)
        Dim sec_det As Double = Val(TxtSecDet.Text)
        Dim partida As String = TxtPartida.Text.Trim
        Dim val_cre As Double = Val(TxtValorAumento.Text)
        Dim ntipopres As Double = Val(TxtTipoPresu.Text)

        ' The lookup matches acu_tip, sec_det and partida together. A line is updated only when
        ' all three match, as after a grid double-click; otherwise a new line is created.
        cad = "select * from prcerdet where " & GetEmp() & " " & "and acu_tip = " & acu_tip & " " & "and sec_det = " & sec_det & " " & "and partida = '" & partida.Replace("'", "''") & "' "
        RsAdd = RetornaTabla(cad)
        If RsAdd.Rows.Count = 0 Then
            cad = "select case when max(sec_det) is null then 0 else max(sec_det) end as retorna  
                from prcerdet 
                where " & GetEmp() & " 
                and acu_tip = " & acu_tip & " "

            sec_det = RetornaUnValor(cad) + 1
            RsAdd.Rows.Add()
            RsAdd.Rows(0)("codemp") = vgEmpresa
            RsAdd.Rows(0)("anio") = vgAnio
            RsAdd.Rows(0)("acu_tip") = acu_tip
            RsAdd.Rows(0)("sec_det") = sec_det
            RsAdd.Rows(0)("partida") = partida
            Insertar(RsAdd, "prcerdet")
        End If

        ' The amount is written on both paths, then saved by the same three-part key.
        RsAdd.Rows(0)("valor") = Val(TxtValorAumento.Text)

        Actualizar(RsAdd, "prcerdet", " where " & GetEmp() & " and acu_tip = " & acu_tip & " and sec_det = " & sec_det & " and partida = '" & partida.Replace("'", "''") & "' ")


    End Sub
    ''' <summary>
    ''' Only estado 2 can enable approval. Estado 3 enables disapproval and annulment and blocks
    ''' editing. Estado 6 blocks editing, disapproval and annulment. Any other state leaves only
    ''' editing enabled.
    ''' </summary>
    Private Sub ValidaEstado()
        Me.BtnAnular.Enabled = False
        Me.CmdEditar.Enabled = True
        ' Approval also requires CmdSalir to be enabled; Grid1_DoubleClick reads the same flag in
        ' the opposite sense.
        Me.CmdAprobar.Enabled = (Val(TxtEstado.Text) = 2 And CmdSalir.Enabled = True)
        Me.CmdDesaprobar.Enabled = False

        Me.BtnAnular.Enabled = False

        If Val(TxtEstado.Text) = 3 Then
            Me.BtnAnular.Visible = True
            Me.CmdDesaprobar.Enabled = True
            Me.CmdEditar.Enabled = False
            Me.BtnAnular.Enabled = True

        End If
        If Val(TxtEstado.Text) = 6 Then
            Me.CmdDesaprobar.Enabled = False
            Me.CmdEditar.Enabled = False
            Me.BtnAnular.Enabled = False

        End If
    End Sub

    Private Sub BtnVerSaldo_Click(sender As Object, e As EventArgs) Handles BtnVerSaldo.Click
        If Val(TxtPk.Text) = 0 Or Grid1.Rows.Count = 0 Then
            Exit Sub
        End If

        ' The partida of the selected grid row is passed to the saldo dialog through its Tag.
        Dim partida As String = Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("partida").ToString.Trim

        Pr_Frm_Consulta_Saldo_Disponible.Tag = partida
        Pr_Frm_Consulta_Saldo_Disponible.ShowDialog()
        Pr_Frm_Consulta_Saldo_Disponible.Close()
    End Sub

    Private Sub BtnAnular_Click(sender As Object, e As EventArgs) Handles BtnAnular.Click
        If AnularCertificacionSinAfectacion(Val(Txtacu_tip.Text)) = 0 Then Exit Sub
        Buscar(Val(Txtacu_tip.Text))
    End Sub

    Private Sub Grid1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.CellContentClick

    End Sub

    Private Sub Grid1_DoubleClick(sender As Object, e As EventArgs) Handles Grid1.DoubleClick
        ' Loading a line for editing is refused while CmdSalir is enabled or while no row is
        ' selected.
        If Me.CmdSalir.Enabled = True Then Exit Sub
        If Grid1.CurrentRow Is Nothing Then Exit Sub

        ' Filling TxtSecDet makes the next Agregar update this line rather than add a new one.
        TxtSecDet.Text = Val(Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("sec_det"))
        TxtPartida.Text = Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("partida")
        TxtNomCue.Text = Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("nom_cue")
        ' The budget type is always set to 1 for lines loaded from the grid.
        TxtTipoPresu.Text = 1

        TxtValorAumento.Text = Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("valor")
        TxtValorAumento.Select()

    End Sub

    Private Sub TxtValorAumento_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtValorAumento.KeyDown
        ' Enter in the value box behaves the same as the Agregar button.
        If e.KeyCode = Keys.Enter Then
            Agregar()
        End If
    End Sub
End Class
