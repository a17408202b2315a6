Imports PrilaTor.Funciones
Imports PrilaTor.VariablesGlobales
Public Class Pr_Frm_Certificacion_Temporal_Contratacion
    ''' <summary>
    ''' Set once in Load and never changed: sSigTipAct is the sig_tip that keys every header and
    ''' detail row this form writes, and sPrCabMov and sPrDetMov are the header and detail table
    ''' names spliced into all SQL here. Load must therefore run before any handler builds a query.
    ''' </summary>
    Dim sSigTipAct, sPrCabMov, sPrDetMov As String

    Private Sub Pr_Frm_Certificacion_Temporal_Contratacion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LblTitulo.Text = "CERTIFICACIONES PARA CONTRATACION DE PERSONAL - " & vgAnio

        sSigTipAct = "CL"
        sPrCabMov = "prcerconpercab"
        sPrDetMov = "prcerconperdet"

        TxtSigTip.Text = sSigTipAct
        ' Approval and disapproval rights are looked up for this sig_tip, with 1 and 2 as the
        ' second argument; the results go into bAprueba and bDesaprueba, which this class does not
        ' declare.
        bAprueba = Bdd.RetornaPerimiteAprobDesaprob(sSigTipAct, 1, "")
        bDesaprueba = Bdd.RetornaPerimiteAprobDesaprob(sSigTipAct, 2, "")

        ' Called here and again after every save; the navigation buttons clamp against
        ' vgRegistroMin and vgRegistroMax.
        Bdd.MinMaxTabla(sPrCabMov, "acu_tip", sSigTipAct)
    End Sub

    ''' <summary>
    ''' Opens (True) or locks (False) the header fields, the department and requester lookups and
    ''' the detail-line entry controls together, so one call switches the form between viewing and
    ''' editing.
    ''' </summary>
    Private Sub Habilitar(bValorB As Boolean)
        Dttfec_asi.Enabled = bValorB
        Dttfec_apr.Enabled = bValorB
        Txtdes_cab.ReadOnly = Not bValorB
        BtnBuscaDepartam.Enabled = bValorB
        BtnBuscaSolicita.Enabled = bValorB

        BtnBuscarPartidagas.Enabled = bValorB
        TxtPartida.Enabled = bValorB
        TxtValorAumento.Enabled = bValorB
        TxtNomCue.Enabled = bValorB
        BtnAgregar.Enabled = bValorB
        BtnAgregar.Enabled = bValorB
        BtnQuitarPartida.Enabled = bValorB
        TxtValorAumento.Enabled = bValorB
    End Sub

    Private Sub CmdNuevo_Click(sender As Object, e As EventArgs) Handles CmdNuevo.Click
        ' If the user declines, HabilitarClass(False) runs and nothing is created.
        If Funciones.Mensajes("Se creará una Certificación Temporal para Contratación de Personal, desea continuar?", 1) = vbNo Then
            HabilitarClass(False)
            Exit Sub
        End If

        Funciones.LimpiaObjetosFormulario(Me)
        Habilitar(True)

        TxtSigTip.Text = sSigTipAct
        ' Setting acu_tip to 0 makes InsertaModificaCabecera find no header, so it inserts one at
        ' once. A header row then exists before any detail line can be added. Example: "0" matches
        ' no row, the sequence returns 15, and 15 is written back to Txtacu_tip, so Buscar(15)
        ' reloads the new record.
        Txtacu_tip.Text = "0"
        TxtDepartam.Text = 0
        Txtsolicita.Text = 0

        InsertaModificaCabecera()
        Buscar(Val(Txtacu_tip.Text))
    End Sub

    Private Sub CmdEditar_Click(sender As Object, e As EventArgs) Handles CmdEditar.Click
        ' TxtPk is filled only when Buscar finds a header, so 0 means no record is loaded.
        If Val(TxtPk.Text) = 0 Then Exit Sub
        Habilitar(True)
    End Sub

    Private Sub CmdGrabar_Click(sender As Object, e As EventArgs) Handles CmdGrabar.Click
        ' The record is locked first, then saved and reloaded through TxtPk. MinMaxTabla is
        ' refreshed afterwards so that a number just created falls inside the navigation range.
        Habilitar(False)
        InsertaModificaCabecera()
        CmdCancelar.Enabled = True
        Buscar(Val(TxtPk.Text))
        Bdd.MinMaxTabla(sPrCabMov, "acu_tip", sSigTipAct)
    End Sub

    Private Sub CmdCancelar_Click(sender As Object, e As EventArgs) Handles CmdCancelar.Click
        Habilitar(False)
        ' Reloading discards unsaved header edits only. Detail lines added or removed with Agregar
        ' and Quitar were already written to the database and stay.
        Buscar(Val(TxtPk.Text))
    End Sub

    Private Sub CmdBuscar_Click(sender As Object, e As EventArgs) Handles CmdBuscar.Click
        ' The search dialog returns the chosen acu_tip in its Tag. Val turns an empty or
        ' non-numeric Tag into 0, which means nothing was chosen.
        PrFrmBuscarCertificadoCP.ShowDialog()
        Dim dCodBuscar As Double = Val(PrFrmBuscarCertificadoCP.Tag)
        PrFrmBuscarCertificadoCP.Close()
        If dCodBuscar = 0 Then Exit Sub
        Buscar(dCodBuscar)
    End Sub

    Private Sub CmdImprimir_Click(sender As Object, e As EventArgs) Handles CmdImprimir.Click
        Dim nCodRep As Integer = 243
        ' The report string is the report code, "#", then the certificate's acu_tip.
        vgCadenaReportes = nCodRep & "#" & Val(Txtacu_tip.Text)
        Funciones.Imprimir(vgCadenaReportes)
    End Sub

    Private Sub CmdAprobar_Click(sender As Object, e As EventArgs) Handles CmdAprobar.Click
        If Val(TxtPk.Text) = 0 Then Exit Sub

        Dim sSigTip As String = TxtSigTip.Text
        Dim nAcutip As Double = Val(Txtacu_tip.Text)

        ' A nonzero return means the header was updated; the reload refreshes estado and the
        ' button states.
        If AprobarCertificacionTmp(sSigTip, nAcutip) = 0 Then Exit Sub
        Buscar(Val(TxtPk.Text))
    End Sub

    ''' <summary>
    ''' The approval steps run in this order: confirm, then ask for an approval date pre-filled with
    ''' the stored fec_apr, stop on a blank date, check budget balances, and finally write state 3
    ''' and register the audit entry. It returns 0 on any abort and 1 on success. No return type is
    ''' declared, so callers receive an Object.
    ''' </summary>
    Function AprobarCertificacionTmp(sSigTip As String, nAcutip As Double)
        If Funciones.Mensajes("Desea aprobar la Certificación para Contratación de Personal?", 1) = vbNo Then Return 0

        Dim dtDatos As DataTable
        Dim sHstDia, nNroCon As String
        Dim nAproxValid As Integer = 1


        cad = "select * from " & sPrCabMov & " where " & GetEmp("", 0, 0, "") & " and sig_tip = '" & sSigTip & "' and acu_tip = " & nAcutip
        dtDatos = Bdd.RetornaTabla(cad)
        ' Rows(0) requires the header to exist, which the caller's TxtPk check is there to ensure.
        sHstDia = FormatoFecha(dtDatos.Rows(0)("fec_apr"))

        ' The date dialog passes values through its Tag in both directions: the current date goes
        ' in, and the chosen date comes out.
        Si_Frm_Fecha_Aprobacion.Tag = sHstDia
        Si_Frm_Fecha_Aprobacion.ShowDialog()
        sHstDia = FormatoFecha(Si_Frm_Fecha_Aprobacion.Tag)
        Si_Frm_Fecha_Aprobacion.Close()

        If sHstDia.Trim.Length = 0 Then Return 0

        ' nAproxValid is fixed at 1, so the balance check runs on every approval and can veto it.
        If nAproxValid = 1 Then
            If ValidarSaldoCertificacionTmp(sSigTipAct, nAcutip) = 0 Then Return 0
        End If

        ' State 3 is what ValidaEstado treats as approved: editing is disabled, and disapproval
        ' and CE generation are enabled.
        cad = "update " & sPrCabMov & " set estado = 3, fec_apr = '" & sHstDia & "' where " & GetEmp("", 0, 0, "") & " and sig_tip = '" & sSigTip & "' and acu_tip = " & nAcutip
        Bdd.EjecutarCadena(cad, 0)
        ' The audit call uses 3 and 1 here; DesaprobarCertificacionTMP uses 2 and 0.
        Bdd.RegistraAuditoria(sPrCabMov, sSigTip, nAcutip, 3, 1)

        Return 1
    End Function

    ''' <summary>
    ''' Upserts the header keyed by the company filter, sig_tip and acu_tip. The insert path fills
    ''' the key and creation fields and writes the new number back to Txtacu_tip. Both paths then
    ''' copy the description, department, requester and approval date, force estado 2 and save.
    ''' Afterwards valor_total is recomputed from the stored detail lines.
    ''' </summary>
    Private Sub InsertaModificaCabecera()
        Dim sSigTip As String = sSigTipAct
        Dim nAcutip As Double = Val(Txtacu_tip.Text)

        cad = "select * from " & sPrCabMov & "  where " & GetEmp("", 0, 0, "") & " " &
                "and sig_tip = '" & sSigTip & "' " &
                "and acu_tip = " & nAcutip & " "
        RsAdd = Bdd.RetornaTabla(cad)
        If RsAdd.Rows.Count = 0 Then
            ' The new number replaces nAcutip, so the later Actualizar and UPDATE WHERE clauses
            ' target the row just inserted.
            nAcutip = Bdd.RetornaSecuencia(sSigTip)

            RsAdd.Rows.Add()
            RsAdd.Rows(0)("codemp") = vgEmpresa
            RsAdd.Rows(0)("anio") = vgAnio
            RsAdd.Rows(0)("sig_tip") = sSigTip
            RsAdd.Rows(0)("acu_tip") = nAcutip

            RsAdd.Rows(0)("fec_asi") = FormatoFecha(vgFecha)
            RsAdd.Rows(0)("cre_por") = vgCodUsu
            RsAdd.Rows(0)("fec_cre") = vgFecha

            Bdd.Insertar(RsAdd, sPrCabMov)

            Txtacu_tip.Text = nAcutip
        Else
            RsAdd.Rows(0)("fec_mod") = vgFecha
            RsAdd.Rows(0)("mod_por") = vgCodUsu
        End If

        RsAdd.Rows(0)("des_cab") = Txtdes_cab.Text.Trim
        RsAdd.Rows(0)("departam") = Val(TxtDepartam.Text)
        RsAdd.Rows(0)("solicita") = Val(Txtsolicita.Text)

        ' This 0 is temporary; the sum of detail lines is written below, so after a save the
        ' header total matches the stored lines.
        RsAdd.Rows(0)("valor_total") = 0

        RsAdd.Rows(0)("fec_apr") = Funciones.FormatoFecha(Dttfec_apr.Value)
        ' Every save writes state 2, the state in which ValidaEstado enables approval.
        RsAdd.Rows(0)("estado") = 2

        Bdd.Actualizar(RsAdd, sPrCabMov, " where " & GetEmp("", 0, 0, "") & " " &
                            "and sig_tip = '" & sSigTip & "' " &
                            "and acu_tip = " & nAcutip & " ")

        Dim nValorPartidas As Double = 0
        Dim nValorIngresos As Integer = 0
        ' With no detail rows sum(valor) is null and the CASE yields 0. Otherwise the sum is cast
        ' and rounded to 2 decimals; for example, 100.1 + 50.256 gives 150.356, stored as 150.36.
        cad = "select 
        round(cast(case when sum(valor) is null then 0 else sum(valor) end as numeric(14,6)), 2) as valor
        from " & sPrDetMov & "
        where " & GetEmp("", 0, 0, "") & "
        and sig_tip = '" & sSigTip & "'
        and acu_tip = " & nAcutip & " "
        RsDet = Bdd.RetornaTabla(cad)
        If RsDet.Rows.Count > 0 Then
            nValorPartidas = RsDet.Rows(0)("valor")
        End If

        ' InvariantCulture keeps a point as the decimal separator whatever the user's locale; a
        ' comma would split the value inside the SQL.
        cad = "update " & sPrCabMov & " set valor_total = " & nValorPartidas.ToString(System.Globalization.CultureInfo.InvariantCulture) & " 
        where " & GetEmp("", 0, 0, "") & " 
        and sig_tip = '" & sSigTip & "' 
        and acu_tip = " & nAcutip & " "
        Bdd.EjecutarCadena(cad, 0)
    End Sub

    ''' <summary>
    ''' Loads a header with its state description, taken from tablas with codtab 2. When no row is
    ''' found it clears the form and puts sig_tip back so later searches still build a valid query.
    ''' ValidaEstado must follow the field fills because it reads TxtEstado and PnlAcuTipCE.Visible.
    ''' LlenaGrid reads Txtacu_tip, which is set above.
    ''' </summary>
    Private Sub Buscar(nCodPrin As Double)
        ' Read from the text box, not the field, so TxtSigTip must already hold the sig_tip when
        ' this is called.
        Dim sSigTip As String = TxtSigTip.Text.Trim
        Dim nAcuTip As Double = nCodPrin

        ' Cleared first so a failed lookup leaves no state from the previous record.
        TxtEstado.Text = 0

        Dim dtDatos As DataTable

        cad = "select b.descrip as n_estado, a.* from " & sPrCabMov & " a " &
            "left join tablas b on a.codemp = b.codemp and b.codigo > 0 and b.codtab = 2 and a.estado = b.codigo " &
            "where " & GetEmp("a", 0, 0, "") & " " &
            "and a.sig_tip = '" & sSigTip & "' " &
            "and a.acu_tip = " & nAcuTip
        dtDatos = Bdd.RetornaTabla(cad)

        If dtDatos.Rows.Count = 0 Then
            Funciones.LimpiaObjetosFormulario(Me)
            TxtSigTip.Text = sSigTipAct
        Else
            TxtEstado.Text = Val(dtDatos.Rows(0)("estado"))

            Dim dFec As Object = Funciones.Nvl(dtDatos.Rows(0)("fec_apr"), "")
            ' A null or blank fec_apr falls back to vgFecha, because the date picker cannot hold
            ' an empty value.
            If dFec.ToString.Trim.Length = 0 Then dFec = vgFecha
            Dttfec_apr.Value = dFec

            ' TxtPk and Txtacu_tip get the same number; TxtPk is the reload key used by save,
            ' cancel, approve and CE generation.
            TxtPk.Text = Val(dtDatos.Rows(0)("acu_tip"))
            Txtacu_tip.Text = Val(dtDatos.Rows(0)("acu_tip"))
            Txtdes_cab.Text = dtDatos.Rows(0)("des_cab").ToString.Trim
            Dttfec_asi.Value = dtDatos.Rows(0)("fec_asi")
            TxtDepartam.Text = Val(dtDatos.Rows(0)("departam"))
            TxtDepartam_nombre.Text = Bdd.RetornaNombreTablas(19, Val(TxtDepartam.Text), "")
            Txtsolicita.Text = Val(dtDatos.Rows(0)("solicita"))
            Txtsolicita_nombre.Text = Bdd.RetornaNombreTablas(54, Val(Txtsolicita.Text), "")

            LblCreadoPor.Tag = Val(dtDatos.Rows(0)("cre_por"))
            LblModificadoPor.Tag = Val(dtDatos.Rows(0)("mod_por"))

            TxtAcuTipCE.Text = dtDatos.Rows(0)("sig_tip_ce") & " " & Val(dtDatos.Rows(0)("acu_tip_ce"))
            PnlAcuTipCE.Visible = False
            ' The panel shows only after BtnGenerarCE has linked a CE number above 0; ValidaEstado
            ' then blocks generating a second one.
            If Val(dtDatos.Rows(0)("acu_tip_ce")) > 0 Then PnlAcuTipCE.Visible = True

            Funciones.RepresentaCreadoModificado(LblCreadoPor, LblModificadoPor)

            ValidaEstado()
            LlenaGrid()
        End If
    End Sub

    ''' <summary>
    ''' Lists detail lines sorted by partida, with account names from prplacta matched by company,
    ''' year and cuenta. The grid is unbound first so an empty result shows no stale rows. The total
    ''' is summed from the bound grid rows, and Nvl turns a null valor into 0.
    ''' </summary>
    Private Sub LlenaGrid()
        Dim sSigTip As String = TxtSigTip.Text
        Dim nAcutip As Double = Val(Txtacu_tip.Text)

        Grid1.DataSource = Nothing

        cad = "select a.partida, b.nom_cue, a.valor, sec_det
        from " & sPrDetMov & " a  
        left join prplacta b on a.codemp = b.codemp and a.anio = b.anio and a.partida = b.cuenta  
        where " & GetEmp("a", 0, 0, "") & "  
        and a.sig_tip = '" & sSigTip & "'  
        and a.acu_tip = " & nAcutip & "  
        order by 1 "
        RsDet = Bdd.RetornaTabla(cad)
        ' With no rows DataSource stays Nothing, the loop adds nothing, and the total shows 0.
        If RsDet.Rows.Count > 0 Then Grid1.DataSource = RsDet

        Dim nTotCertif As Double
        For Each dgFilas As DataGridViewRow In Grid1.Rows
            nTotCertif += Val(Funciones.Nvl(dgFilas.Cells("valor").Value, 0))
        Next

        txtTotCertificado.Text = FormatoNumeroSepara(nTotCertif, 0)

        InitGrid(Grid1)
    End Sub

    Private Sub InitGrid(ObjGrid As DataGridView)
        ' Each entry gives width, header and format; sec_det gets width 0.
        vgHeader = {{370, "PARTIDA", "S"}, {450, "DESCRIPCION", "S"}, {90, "CERTIFICADO", "N2"}, {0, "secdet", "N0"}}
        Funciones.InitGrid(ObjGrid, vgHeader, 7, 0, 0, 0)
    End Sub

    Private Sub BtnBuscaDepartam_Click(sender As Object, e As EventArgs) Handles BtnBuscaDepartam.Click
        ' The catalog code 19 is passed to both the search dialog and the name lookup; the two
        ' must match. BtnBuscaSolicita does the same with 54.
        SiFrmBuscarCatalogo.TxtCodTab.Text = 19
        SiFrmBuscarCatalogo.ShowDialog()
        Dim dCodBuscar As Double = Val(SiFrmBuscarCatalogo.Tag)
        SiFrmBuscarCatalogo.Close()
        If dCodBuscar = 0 Then Exit Sub
        TxtDepartam.Text = dCodBuscar

        'Retorna nombre
        TxtDepartam_nombre.Text = Bdd.RetornaNombreTablas(19, Val(TxtDepartam.Text), "")
    End Sub

    Private Sub BtnBuscaSolicita_Click(sender As Object, e As EventArgs) Handles BtnBuscaSolicita.Click
        SiFrmBuscarCatalogo.TxtCodTab.Text = 54
        SiFrmBuscarCatalogo.ShowDialog()
        Dim dCodBuscar As Double = Val(SiFrmBuscarCatalogo.Tag)
        SiFrmBuscarCatalogo.Close()
        If dCodBuscar = 0 Then Exit Sub
        Txtsolicita.Text = dCodBuscar

        'Retorna nombre
        Txtsolicita_nombre.Text = Bdd.RetornaNombreTablas(54, Val(Txtsolicita.Text), "")
    End Sub

    ''' <summary>
    ''' Worked cases: state 2 with CmdSalir enabled turns on edit and approve. State 3 without a CE
    ''' link turns on disapprove and CE generation and turns off edit. State 3 with the CE panel
    ''' visible turns off edit, approve, disapprove and generation.
    ''' </summary>
    Private Sub ValidaEstado()
        CmdEditar.Enabled = True
        BtnGenerarCE.Enabled = False

        ' The same CmdSalir.Enabled flag is tested in Grid1_DoubleClick with the opposite effect.
        CmdAprobar.Enabled = (Val(TxtEstado.Text) = 2 And CmdSalir.Enabled)


        CmdDesaprobar.Enabled = False


        If Val(TxtEstado.Text) = 3 Then
            CmdDesaprobar.Enabled = True
            CmdEditar.Enabled = False
            BtnGenerarCE.Enabled = True
            If PnlAcuTipCE.Visible Then
                BtnGenerarCE.Enabled = False
                CmdDesaprobar.Enabled = False
            End If
        End If
    End Sub

    Private Sub BtnBuscarPartidagas_Click(sender As Object, e As EventArgs) Handles BtnBuscarPartidagas.Click
        TxtTipoPresu.Text = 1
        ' The chosen partida code comes back in the dialog's Tag; an empty Tag means nothing was
        ' chosen.
        Pr_Frm_Buscar_Partida_Presupuestaria.TxtTipoPresu.Text = 1 'Gastos
        Pr_Frm_Buscar_Partida_Presupuestaria.ShowDialog()
        Dim sCodBuscar As String = Pr_Frm_Buscar_Partida_Presupuestaria.Tag.ToString.Trim
        Pr_Frm_Buscar_Partida_Presupuestaria.Close()
        If sCodBuscar.Trim.Length = 0 Then Exit Sub

        Dim sSigTip As String = TxtSigTip.Text.Trim
        Dim nAcuTip As Double = Val(Txtacu_tip.Text)

        ' Counts existing lines with this partida on the current certificate, so one partida
        ' cannot be added twice.
        cad = "select count(*) as retorna 
        from " & sPrDetMov & " 
        where " & GetEmp("", 0, 0, "") & " 
        and sig_tip = '" & sSigTip & "' 
        and acu_tip = " & nAcuTip & " 
        and partida = '" & sCodBuscar & "'"
        Dim nRet As Object = Bdd.RetornaUnValor(cad)

        ' A count above 0 clears the entry fields and warns; otherwise the partida and its name
        ' are filled and focus moves to the value box.
        If nRet > 0 Then
            TxtPartida.Text = ""
            TxtNomCue.Text = ""
            Funciones.Mensajes("La partida seleccionada ya existe en la Certificación", 0)
        Else
            TxtPartida.Text = sCodBuscar.Trim
            TxtNomCue.Text = Bdd.RetornaNombrePartida(TxtPartida.Text)
            TxtValorAumento.Select()
        End If


    End Sub

    ''' <summary>
    ''' Requires a partida and a nonzero value, writes the line, then refreshes the grid and
    ''' reselects the line just saved.
    ''' </summary>
    Private Sub BtnAgregar_Click(sender As Object, e As EventArgs) Handles BtnAgregar.Click
        If TxtPartida.Text.Trim.Length = 0 Then
            Funciones.Mensajes("Debe seleccionar una partida", 0)
            Exit Sub
        End If

        If Val(TxtValorAumento.Text) = 0 Then
            Funciones.Mensajes("Ingrese un valor", 0)
            Exit Sub
        End If

        InsertaModificaDetalle()
        LlenaGrid()

        ' Captured before LimpiaIngreso clears TxtPartida, because the reselection loop below
        ' needs it.
        Dim sPartBus As String = TxtPartida.Text.Trim

        LimpiaIngreso()

        For nCont As Integer = 0 To Grid1.Rows.Count - 1
            If Grid1.Rows(nCont).Cells("partida").Value.ToString.Trim = sPartBus Then
                Grid1.CurrentCell = Grid1.Item(0, nCont)
                Grid1.Rows(nCont).Selected = True
                Exit For
            End If
        Next

        ' Cancel is disabled because the detail change is already stored; reloading could not undo
        ' it.
        CmdCancelar.Enabled = False
    End Sub

    ''' <summary>
    ''' Resetting TxtSecDet to 0 makes the next Agregar insert a new line instead of updating the
    ''' one loaded by double-click.
    ''' </summary>
    Private Sub LimpiaIngreso()
        TxtPartida.Text = ""
        TxtNomCue.Text = ""
        TxtValorAumento.Text = 0
        TxtTipoPresu.Text = 0
        TxtSecDet.Text = 0
    End Sub

    Private Sub InsertaModificaDetalle()
        Dim sSigTip As String = TxtSigTip.Text
        Dim nAcutip As Double = Val(Txtacu_tip.Text)
        Dim nSecDet As Double = Val(TxtSecDet.Text)
        Dim sPartida As String = TxtPartida.Text.Trim
        Dim nValor As Double = Val(TxtValorAumento.Text)

        cad = "select * from " & sPrDetMov & " where " & GetEmp("", 0, 0, "") & " " &
                        "and sig_tip = '" & sSigTip & "' " &
                        "and acu_tip = " & nAcutip & " " &
                        "and sec_det = " & nSecDet & " " &
                        "and partida = '" & sPartida & "' "
        RsAdd = Bdd.RetornaTabla(cad)
        If RsAdd.Rows.Count = 0 Then
            cad = "select case when max(sec_det) is null then 0 else max(sec_det) end as retorna from " & sPrDetMov & "  where " & GetEmp("", 0, 0, "") & "  and sig_tip = '" & sSigTip & "'  and acu_tip = " & nAcutip & " "
            ' The max is taken per certificate, so numbering restarts for each one; no lines
            ' yields null, which becomes 0, so the first line gets 1.
            nSecDet = Bdd.RetornaUnValor(cad) + 1

            RsAdd.Rows.Add()
            RsAdd.Rows(0)("codemp") = vgEmpresa
            RsAdd.Rows(0)("anio") = vgAnio
            RsAdd.Rows(0)("sig_tip") = sSigTip
            RsAdd.Rows(0)("acu_tip") = nAcutip
            RsAdd.Rows(0)("sec_det") = nSecDet
            RsAdd.Rows(0)("partida") = sPartida
            Bdd.Insertar(RsAdd, sPrDetMov)
        End If

        Dim nValGasto As Double
        Dim nValIngreso As Double

        nValIngreso = Val(TxtValorAumento.Text)
        nValGasto = nValIngreso
        ' The value is written in both paths, and on insert the WHERE uses the new sec_det that
        ' replaced nSecDet.
        RsAdd.Rows(0)("valor") = nValGasto
        Bdd.Actualizar(RsAdd, sPrDetMov, " where " & GetEmp("", 0, 0, "") & " " &
                                        "and sig_tip = '" & sSigTip & "' " &
                                        "and acu_tip = " & nAcutip & " " &
                                        "and sec_det = " & nSecDet & " " &
                                        "and partida = '" & sPartida & "' ")

    End Sub

    Private Sub BtnQuitarPartida_Click(sender As Object, e As EventArgs) Handles BtnQuitarPartida.Click
        If TxtPartida.Text.Trim.Length = 0 Then
            Funciones.Mensajes("Debe seleccionar una partida", 0)
            Exit Sub
        End If
        Dim sSigTip As String = TxtSigTip.Text.Trim
        Dim nAcutip As Double = Val(Txtacu_tip.Text)
        Dim nSecDet As Double = Val(TxtSecDet.Text)
        Dim sPartida As String = TxtPartida.Text.Trim

        ' Deletes by sec_det within this certificate; partida only serves to require a selection.
        ' sec_det starts at 1, so with TxtSecDet at 0 no row matches.
        cad = "delete from " & sPrDetMov & " where " & GetEmp("", 0, 0, "") & " " &
                        "and sig_tip = '" & sSigTip & "' " &
                        "and acu_tip = " & nAcutip & " " &
                        "and sec_det = " & nSecDet & " "

        Bdd.EjecutarCadena(cad, 0)
        LlenaGrid()
        LimpiaIngreso()
        CmdCancelar.Enabled = False
    End Sub

    Private Sub Grid1_DoubleClick(sender As Object, e As EventArgs) Handles Grid1.DoubleClick
        ' Double-click copies the line into the entry fields for Agregar or Quitar. It does
        ' nothing when CmdSalir is enabled or no row is current.
        If CmdSalir.Enabled Then Exit Sub
        If Grid1.CurrentRow Is Nothing Then Exit Sub
        TxtSecDet.Text = Val(Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("sec_det"))
        TxtPartida.Text = Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("partida")
        TxtNomCue.Text = Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("nom_cue")
        TxtTipoPresu.Text = 1
        TxtValorAumento.Text = Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("valor")
        TxtValorAumento.Select()
    End Sub

    ''' <summary>
    ''' Sums valor per partida and compares each sum with the current balance from
    ''' RetornaSaldoActualPre, both rounded to 2 decimals. Every short partida gets its own message,
    ''' not just the first, and any shortfall returns 0. Example: a balance of 1000.00 against
    ''' 1200.50 certified fails, while equal amounts pass because only strictly greater fails. No
    ''' lines returns 1.
    ''' </summary>
    Private Function ValidarSaldoCertificacionTmp(sSigTip As String, nAcutip As Double) As Integer
        Dim sCuenta As String
        Dim nSaldoRef, nValCreTmp, nSaldoAux, nValCertifi As Double

        Dim nRetorno As Integer = 1
        'Seleccionamos los que se encuentran marcados en el cuerpo del detalle para validar el saldo
        cad = "select partida as cuenta, cast(sum(valor) as double precision) as val_cre from " & sPrDetMov & " where " & GetEmp("", 0, 0, "") & " " &
                                "and sig_tip = '" & sSigTip & "' " &
                                "and acu_tip = " & nAcutip & " " &
                                "group by 1 " &
                                "order by 1"
        RsTmp = Bdd.RetornaTabla(cad)

        If RsTmp.Rows.Count > 0 Then
            'Por cada partida seleccionada
            For nCont As Integer = 0 To RsTmp.Rows.Count - 1
                sCuenta = RsTmp.Rows(nCont)("cuenta").ToString.Trim

                nValCreTmp = 0
                nSaldoRef = Math.Round(Pr_Mdl_Presupuesto.RetornaSaldoActualPre(sCuenta, 1, nValCreTmp, nSaldoAux, 0), 2)
                nValCertifi = Round(Val(RsTmp.Rows(nCont)("val_cre")), 2)

                Dim nSaldo As Double = Round(nSaldoRef - nValCertifi, 2)

                If nValCertifi > nSaldoRef Then
                    Funciones.Mensajes("No existe saldo en la partida: " & sCuenta & Chr(13) & "Saldo Actual: $ " & Funciones.FormatoNumeroSepara(nSaldoRef, 0), 0)
                    nRetorno = 0
                End If
            Next
        End If

        Return nRetorno
    End Function

    Function DesaprobarCertificacionTMP(sSigTip As String, nAcutip As Double)
        If Funciones.Mensajes("Desea desaprobar la Certificación paraContratación de Personal ?", 1) = vbNo Then Return 0

        ' Returns the header to state 2, where approval is enabled again; fec_apr is left as
        ' stored.
        cad = "update " & sPrCabMov & " set estado = 2 where " & GetEmp("", 0, 0, "") & " and sig_tip = '" & sSigTip & "' and acu_tip = " & nAcutip & " "
        Bdd.EjecutarCadena(cad, 0)
        Bdd.RegistraAuditoria(sPrCabMov, sSigTip, nAcutip, 2, 0)

        Return 1
    End Function

    Private Sub CmdDesaprobar_Click(sender As Object, e As EventArgs) Handles CmdDesaprobar.Click
        Dim sSigTip As String = TxtSigTip.Text
        Dim nAcutip As Double = Val(Txtacu_tip.Text)

        ' The return value is ignored; the reload below runs whether or not the user confirmed.
        DesaprobarCertificacionTMP(sSigTip, nAcutip)

        Buscar(Val(TxtPk.Text))
    End Sub

    Private Sub CmdInicio_Click(sender As Object, e As EventArgs) Handles CmdInicio.Click
        Buscar(vgRegistroMin)
    End Sub

    Private Sub CmdIzquierda_Click(sender As Object, e As EventArgs) Handles CmdIzquierda.Click
        Dim nCodReg As Double = Val(Txtacu_tip.Text)
        ' Steps acu_tip by one within the navigation range. A gap in the numbering makes Buscar
        ' find nothing and clear the form.
        nCodReg -= 1
        If nCodReg < vgRegistroMin Then nCodReg = vgRegistroMin
        Buscar(nCodReg)
    End Sub

    Private Sub CmdDerecha_Click(sender As Object, e As EventArgs) Handles CmdDerecha.Click
        Dim nCodReg As Double = Val(Txtacu_tip.Text)
        nCodReg += 1
        If nCodReg > vgRegistroMax Then nCodReg = vgRegistroMax
        Buscar(nCodReg)
    End Sub

    Private Sub CmdFinal_Click(sender As Object, e As EventArgs) Handles CmdFinal.Click
        Buscar(vgRegistroMax)
    End Sub

    Private Sub Grid1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.CellContentClick

    End Sub

    ''' <summary>
    ''' Builds a CE header and CE lines in prcabmov and prdetmov from this certificate, then stores
    ''' the CE number in sig_tip_ce and acu_tip_ce on this header. The reload then shows
    ''' PnlAcuTipCE, which disables generation.
    ''' </summary>
    Private Sub BtnGenerarCE_Click(sender As Object, e As EventArgs) Handles BtnGenerarCE.Click
        Dim sSigTipCL As String = TxtSigTip.Text
        Dim nAcuTipCL As Double = Val(Txtacu_tip.Text)

        If Funciones.Mensajes("Se generará un Certificado (CE) con base al CT-" & nAcuTipCL & ", desea continuar?", 1) = vbNo Then
            Exit Sub
        End If

        Dim nAcuTipCE As Object = InsertaModificaCabeceraCE(sSigTipCL, nAcuTipCL)
        Funciones.Mensajes("Se generó la Certificación Presupuestaria CE-" & nAcuTipCE & "", 0)

        cad = "update " & sPrCabMov & " set sig_tip_ce = '" & "CE" & "', acu_tip_ce = " & nAcuTipCE & " 
        where  " & GetEmp("", 0, 0, "") & " and sig_tip = '" & sSigTipCL & "' and acu_tip = " & nAcuTipCL & " "
        Bdd.EjecutarCadena(cad, 0)

        Buscar(Val(TxtPk.Text))
    End Sub

    ''' <summary>
    ''' The source header is read first; only its description, department, requester and valor_total
    ''' are copied. The new CE number comes from RetornaSecuencia("CE"). periodo is the month of
    ''' vgFecha, and tot_cre takes the source valor_total.
    ''' </summary>
    Private Function InsertaModificaCabeceraCE(sSigTipCL As String, nAcuTipCL As Decimal)
        Dim sSigTip As String = "CE"
        Dim nAcutip As Integer = 0

        cad = "select * from " & sPrCabMov & " where " & GetEmp("", 0, 0, "") & " and sig_tip = '" & sSigTipCL & "' and acu_tip = " & nAcuTipCL & " "
        RsTmp = Bdd.RetornaTabla(cad)

        ' "limit 0" returns an empty table with prcabmov's columns, so Rows.Count is 0 and the
        ' insert branch runs on every call.
        cad = "select * from prcabmov limit 0 "
        RsAdd = Bdd.RetornaTabla(cad)
        If RsAdd.Rows.Count = 0 Then
            nAcutip = Bdd.RetornaSecuencia(sSigTip)

            RsAdd.Rows.Add()
            RsAdd.Rows(0)("codemp") = vgEmpresa
            RsAdd.Rows(0)("anio") = vgAnio
            RsAdd.Rows(0)("sig_tip") = sSigTip
            RsAdd.Rows(0)("acu_tip") = nAcutip

            RsAdd.Rows(0)("ucodemp") = vgEmpresa
            RsAdd.Rows(0)("uanio") = vgAnio

            RsAdd.Rows(0)("cre_por") = vgCodUsu
            RsAdd.Rows(0)("fec_cre") = vgFecha

            RsAdd.Rows(0)("num_com") = ""
            RsAdd.Rows(0)("des_cab") = RsTmp.Rows(0)("des_cab").ToString.Trim

            RsAdd.Rows(0)("fec_asi") = FormatoFecha(vgFecha)
            RsAdd.Rows(0)("fec_apr") = FormatoFecha(vgFecha)
            RsAdd.Rows(0)("estado") = 2
            RsAdd.Rows(0)("periodo") = Month(vgFecha)

            RsAdd.Rows(0)("departam") = Val(RsTmp.Rows(0)("departam").ToString.Trim)
            RsAdd.Rows(0)("solicita") = Val(RsTmp.Rows(0)("solicita").ToString.Trim)

            RsAdd.Rows(0)("cod_proceso") = ""

            RsAdd.Rows(0)("tot_deb") = 0
            RsAdd.Rows(0)("tot_cre") = Val(RsTmp.Rows(0)("valor_total").ToString.Trim)

            Bdd.Insertar(RsAdd, "prcabmov")
        End If


        ' Source lines are read in sec_det order. Each pass gets a fresh empty table and inserts
        ' one line. sec_det is recomputed as max + 1 each pass because the previous line is
        ' already stored, so three source lines become 1, 2 and 3.
        cad = "select * from " & sPrDetMov & " where " & GetEmp("", 0, 0, "") & " and sig_tip = '" & sSigTipCL & "' and acu_tip = " & nAcuTipCL & " order by sec_det"
        RsTmp = Bdd.RetornaTabla(cad)

        RsAdd = Nothing
        Dim nSecDetCE As Integer = 0
        Dim sCuentaCont As String = ""
        Dim nYcodempCL As Integer = 0
        Dim nCerResp As Integer = 1


        If RsTmp.Rows.Count > 0 Then
            For nCont As Integer = 0 To RsTmp.Rows.Count - 1
                cad = "select * from prdetmov limit 0"
                RsAdd = Bdd.RetornaTabla(cad)
                If RsAdd.Rows.Count = 0 Then
                    cad = "select case when max(sec_det) is null then 0 else max(sec_det) end as retorna from prdetmov  where " & GetEmp("", 0, 0, "") & "  and sig_tip = '" & sSigTip & "'  and acu_tip = " & nAcutip & " "
                    nSecDetCE = Bdd.RetornaUnValor(cad) + 1

                    RsAdd.Rows.Add()
                    RsAdd.Rows(0)("codemp") = vgEmpresa
                    RsAdd.Rows(0)("anio") = vgAnio
                    RsAdd.Rows(0)("sig_tip") = sSigTip
                    RsAdd.Rows(0)("acu_tip") = nAcutip
                    RsAdd.Rows(0)("sec_det") = nSecDetCE

                    RsAdd.Rows(0)("ycodemp") = vgEmpresa
                    RsAdd.Rows(0)("yanio") = vgAnio
                    RsAdd.Rows(0)("ysig_tip") = sSigTip
                    RsAdd.Rows(0)("yacu_tip") = nAcutip

                    RsAdd.Rows(0)("cre_por") = vgCodUsu
                    RsAdd.Rows(0)("fec_cre") = vgFecha
                    RsAdd.Rows(0)("cuenta") = sCuentaCont
                    ' val_cert and val_cre both take the source line's valor, val_deb is 0, and
                    ' cuenta ends up as the source partida.
                    RsAdd.Rows(0)("val_cert") = Val(RsTmp.Rows(nCont)("valor").ToString)
                    RsAdd.Rows(0)("val_cre") = Val(RsTmp.Rows(nCont)("valor").ToString)
                    RsAdd.Rows(0)("val_deb") = 0
                    RsAdd.Rows(0)("cuenta") = RsTmp.Rows(nCont)("partida").ToString
                    RsAdd.Rows(0)("asociac") = nCerResp

                    RsAdd.Rows(0)("fec_det") = FormatoFecha(vgFecha)
                    RsAdd.Rows(0)("nro_che") = nCerResp
                    RsAdd.Rows(0)("estado") = 2
                    RsAdd.Rows(0)("periodo") = Month(vgFecha)

                    Bdd.Insertar(RsAdd, "prdetmov")
                End If
            Next
        End If

        ' Returned as the new CE number; without a declared return type the caller receives it as
        ' an Object.
        Return nAcutip
    End Function
End Class
