''' <summary>
''' A form that creates, browses, edits and moves through the states of budget certification
''' records. Each record is a header row in prcabmov, keyed by company, sig_tip "CE" and acu_tip,
''' with one detail row per budget account in prdetmov. Buscar reads a header into the controls and
''' then runs ValidaEstado, LlenaGrid and VerificaEnProceso in that order, each adjusting the action
''' buttons left by the one before. Saving goes through InsertaModificaCabecera, and detail rows go
''' through InsertaModificaDetalle and BtnQuitarPartida. Approval, annulment and liquidation are
''' passed to Pr_Mdl_Certificaciones_Presupuestarias, and the record is reloaded afterwards. Each
''' query reuses the inherited cad, RsAdd and RsDet variables.
''' </summary>
Public Class Pr_Frm_Certificaciones_Presupuestarias
    Inherits FrmClase
    ''' <summary>
    ''' Type sign used in every query and given to every new record; it is fixed on Load, and
    ''' TxtSigTip is refilled from it whenever the form is cleared.
    ''' </summary>
    Dim sSigTipAct As String

    Private Sub Pr_Frm_Certificaciones_Presupuestarias_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ''Signo tipo de Ejecucion Presupuestaria
        sSigTipAct = "CE"
        TxtSigTip.Text = sSigTipAct

        ''Combos
        CargarCombos(CmbTipoContratacion, 57, 0)


        ' Permission flags for this type sign, fetched with codes 1 and 2.
        bAprueba = RetornaPerimiteAprobDesaprob(sSigTipAct, 1)
        bDesaprueba = RetornaPerimiteAprobDesaprob(sSigTipAct, 2)

        ' Computes the acu_tip bounds for this type sign, which the navigation buttons read as
        ' vgRegistroMin and vgRegistroMax; it runs again after saving and duplicating so new
        ' numbers fall inside the range.
        MinMaxTabla("prcabmov", "acu_tip", sSigTipAct)
    End Sub
    Private Sub CmdNuevo_Click(sender As Object, e As EventArgs) Handles CmdNuevo.Click
        ' Mensajes is compared with 7, the numeric value of MsgBoxResult.No; on that answer
        ' editing is switched off and nothing is created.
        If Mensajes("Se creará una Certificación, desea continuar?", 1) = 7 Then HabilitarClass(False) : Exit Sub
        LimpiaObjetosFormulario(Me)
        Habilitar(True)

        TxtSigTip.Text = sSigTipAct
        ' An acu_tip of 0 matches no header, so InsertaModificaCabecera takes the insert branch
        ' and assigns a fresh number. Setting the department and requester to 0 also fires their
        ' TextChanged handlers, which refresh the name boxes.
        Txtacu_tip.Text = "0"

        TxtDepartam.Text = 0
        Txtsolicita.Text = 0

        ' The header is written at once so the record has a real acu_tip before any detail row
        ' refers to it.
        InsertaModificaCabecera()

        ' InsertaModificaCabecera has written the new number into Txtacu_tip, so this reloads the
        ' record just created and also sets TxtPk.
        Buscar(Val(Txtacu_tip.Text))
    End Sub
    ''' <summary>
    ''' Upserts the header found by company, sig_tip and acu_tip. If no row matches, including
    ''' acu_tip 0, it takes the next number from RetornaSecuencia, fills the key and creator
    ''' columns, inserts the row and writes the number back to the form. In both cases it then
    ''' copies the editable fields into the row, writes it with Actualizar and rewrites tot_deb and
    ''' tot_cre from the sums of the detail rows.
    ''' </summary>
    Private Sub InsertaModificaCabecera()

        Dim cSigTip As String = sSigTipAct
        Dim nAcu_tip As Double = Val(Txtacu_tip.Text)

        ''Cabecera
        cad = "select * from prcabmov where " & GetEmp() & " " &
            "and sig_tip = '" & cSigTip & "' " &
            "and acu_tip = " & nAcu_tip & " "
        RsAdd = RetornaTabla(cad)
        ' Zero rows means a new certification; otherwise only the modification stamp is added.
        If RsAdd.Rows.Count = 0 Then
            ''Adiciona
            nAcu_tip = RetornaSecuencia(cSigTip)

            RsAdd.Rows.Add()
            RsAdd.Rows(0)("codemp") = vgEmpresa
            RsAdd.Rows(0)("anio") = vgAnio

            RsAdd.Rows(0)("sig_tip") = cSigTip
            RsAdd.Rows(0)("acu_tip") = nAcu_tip

            RsAdd.Rows(0)("ucodemp") = vgEmpresa
            RsAdd.Rows(0)("uanio") = vgAnio

            RsAdd.Rows(0)("cre_por") = vgCodUsu
            RsAdd.Rows(0)("fec_cre") = vgFecha

            Insertar(RsAdd, "prcabmov")

            ' Writing the number back keeps the form and the following Buscar pointing at the
            ' inserted row.
            Txtacu_tip.Text = nAcu_tip
        Else
            ''Modifica
            RsAdd.Rows(0)("fec_mod") = vgFecha
            RsAdd.Rows(0)("mod_por") = vgCodUsu
        End If
        RsAdd.Rows(0)("num_com") = Txtnum_com.Text.Trim
        RsAdd.Rows(0)("des_cab") = Txtdes_cab.Text.Trim
        RsAdd.Rows(0)("fec_asi") = FormatoFecha(Dttfec_asi.Value)
        RsAdd.Rows(0)("fec_apr") = FormatoFecha(Dttfec_apr.Value)

        ' Every save puts the header back in state 2, whatever its earlier state; ValidaEstado
        ' enables Aprobar only in that state.
        RsAdd.Rows(0)("estado") = 2

        ' The period is the month of the approval date, so a date in March gives 3.
        RsAdd.Rows(0)("periodo") = Month(Dttfec_apr.Value)

        RsAdd.Rows(0)("departam") = Val(TxtDepartam.Text)

        RsAdd.Rows(0)("solicita") = Val(Txtsolicita.Text)

        RsAdd.Rows(0)("cod_proceso") = Txtcod_proceso.Text.Trim

        RsAdd.Rows(0)("tipo_contrato") = CmbTipoContratacion.SelectedValue
        RsAdd.Rows(0)("admin_contrato") = Trim(TxtCodAdmin.Text)
        ' Commas are removed before Val because Val stops at the first comma: "1,250.50" would
        ' give 1, while "1250.50" gives 1250.5.
        RsAdd.Rows(0)("valor_contrato") = Val(Replace(TxtValorContrato.Text, ",", ""))

        Actualizar(RsAdd, "prcabmov", " where " & GetEmp() &
            " and sig_tip = '" & cSigTip & "'" &
            " and acu_tip = " & nAcu_tip & " ")

        Dim val_cert As Double = 0
        Dim val_cre As Double = 0

        ' The CASE turns the null sum of a header with no detail rows into 0, and the cast and
        ' round keep two decimals.
        cad = "select 
        round(cast(case when sum(val_deb) is null then 0 else sum(val_deb) end as numeric(14,6)), 2) as val_deb, 
        round(cast(case when sum(val_cre) is null then 0 else sum(val_cre) end as numeric(14,6)), 2) as vaL_cre
        from prdetmov
        where " & GetEmp() & "
        and sig_tip = '" & cSigTip & "'
        and acu_tip = " & nAcu_tip & " "
        RsDet = RetornaTabla(cad)
        If RsDet.Rows.Count > 0 Then
            ' tot_deb receives the val_deb sum and tot_cre the val_cre sum. Rows saved by
            ' InsertaModificaDetalle have val_deb 0 and val_cre equal to the entered value, so for
            ' them tot_deb ends at 0 and tot_cre at the certified total.
            val_cert = RsDet.Rows(0)("val_deb")
            val_cre = RsDet.Rows(0)("vaL_cre")
        End If

        cad = "update prcabmov  set tot_deb = " & val_cert & ", tot_cre = " & val_cre & " 
        where " & GetEmp() & " 
        and sig_tip = '" & cSigTip & "' 
        and acu_tip = " & nAcu_tip & " "
        EjecutarCadena(cad)
    End Sub
    Private Sub CmdEditar_Click(sender As Object, e As EventArgs) Handles CmdEditar.Click
        ' TxtPk is 0 when no record is loaded, so there is nothing to edit.
        If Val(TxtPk.Text) = 0 Then Exit Sub
        Habilitar(True)
        Editar()
    End Sub
    Private Sub Editar()

    End Sub
    Private Sub CmdGrabar_Click(sender As Object, e As EventArgs) Handles CmdGrabar.Click

        ' The controls are locked before saving, so editing mode ends even though the screen is
        ' refreshed afterwards.
        Habilitar(False)

        InsertaModificaCabecera()
        CmdCancelar.Enabled = True

        ' TxtPk holds the acu_tip set by the last Buscar, which for a new record is the number
        ' assigned in CmdNuevo.
        Buscar(Val(TxtPk.Text))
        MinMaxTabla("prcabmov", "acu_tip", sSigTipAct)
    End Sub
    Private Sub CmdCancelar_Click(sender As Object, e As EventArgs) Handles CmdCancelar.Click
        Habilitar(False)
        ' Clears the pending detail entry and rereads the header, dropping any unsaved changes on
        ' screen.
        LimpiaIngreso()
        Buscar(Val(TxtPk.Text))
    End Sub
    Private Sub CmdBuscar_Click(sender As Object, e As EventArgs) Handles CmdBuscar.Click

        ' The search dialog gets the type sign through its text box and returns the chosen acu_tip
        ' in its Tag; Val of an empty Tag gives 0, which is treated as cancel.
        PrilaTor.Pr_Frm_Buscar_Movimiento_Presupuestario.TxtSig_Tip.Text = sSigTipAct
        PrilaTor.Pr_Frm_Buscar_Movimiento_Presupuestario.ShowDialog()

        Dim nAcuTip1 As Double = Val(PrilaTor.Pr_Frm_Buscar_Movimiento_Presupuestario.Tag)
        PrilaTor.Pr_Frm_Buscar_Movimiento_Presupuestario.Close()

        If nAcuTip1 = 0 Then Exit Sub

        Buscar(nAcuTip1)
    End Sub
    ''' <summary>
    ''' Loads one header, with the state name from tablas code 2, the contract type name from code
    ''' 57 and the contract administrator from rodatper by cedruc. If no row is found the form is
    ''' cleared and the method stops. Otherwise it fills the controls, sets the cancel or
    ''' liquidation banner and then runs ValidaEstado, LlenaGrid and VerificaEnProceso in that
    ''' order, because each later step overrides button states set by the earlier ones.
    ''' </summary>
    Private Sub Buscar(ByVal nCodPrin As Double)

        Dim cSigTip As String = TxtSigTip.Text.Trim
        Dim nAcu_tip As Double = nCodPrin

        ' The state is reset first so a record that is not found leaves state 0, and the later
        ' checks for 2 and 3 both fail.
        TxtEstado.Text = 0

        Dim RsTmp As DataTable
        Dim i As Integer = 0
        cad = "select b.descrip as n_estado, c.descrip as tipocontrato, d.descrip as administrador, a.* from prcabmov a " &
            "left join tablas b on a.codemp = b.codemp and b.codigo > 0 and b.codtab = 2 and a.estado = b.codigo " &
            "left join tablas c on a.codemp = c.codemp and c.codigo > 0 and c.codtab = 57 and a.tipo_contrato = c.codigo " &
            "left join rodatper d on a.codemp = d.codemp and a.admin_contrato = d.cedruc " &
            "where " & GetEmp("a") & " " &
            "and a.sig_tip = '" & cSigTip & "' " &
            "and a.acu_tip = " & nAcu_tip
        RsTmp = RetornaTabla(cad)
        If RsTmp.Rows.Count = 0 Then
            LimpiaObjetosFormulario(Me)
            TxtSigTip.Text = sSigTipAct
            Exit Sub

        End If

        TxtEstado.Text = Val(RsTmp.Rows(0)("estado"))

        Dim dFec_apr = Nvl(RsTmp.Rows(0)("fec_apr"), "")
        ' A null approval date becomes an empty string through Nvl and is replaced by vgFecha,
        ' because the date picker cannot take an empty value.
        If dFec_apr.ToString.Trim.Length = 0 Then
            dFec_apr = vgFecha
        End If
        Dttfec_apr.Value = dFec_apr

        ' TxtPk is the key the other handlers check for "a record is loaded"; Txtacu_tip is the
        ' number saved with the record.
        TxtPk.Text = Val(RsTmp.Rows(0)("acu_tip"))
        Txtacu_tip.Text = Val(RsTmp.Rows(0)("acu_tip"))


        Txtnum_com.Text = RsTmp.Rows(0)("num_com").ToString.Trim
        Txtdes_cab.Text = RsTmp.Rows(0)("des_cab").ToString.Trim

        Dttfec_asi.Value = RsTmp.Rows(0)("fec_asi")

        Txtpagosre.Text = Nvl(RsTmp.Rows(0)("pagosre"), 0)

        TxtDepartam.Text = Val(RsTmp.Rows(0)("departam"))
        Txtsolicita.Text = Val(RsTmp.Rows(0)("solicita"))

        Txtsig_tip1.Text = Nvl(RsTmp.Rows(0)("sig_tip1"), "")
        Txtacu_tip1.Text = Nvl(RsTmp.Rows(0)("acu_tip1"), 0)

        Txtcod_proceso.Text = Nvl(RsTmp.Rows(0)("cod_proceso"), "").ToString.Trim
        LblCreadoPor.Tag = Val(Nvl(RsTmp.Rows(0)("cre_por"), 0))
        LblModificadoPor.Tag = Val(Nvl(RsTmp.Rows(0)("mod_por"), 0))

        CmbTipoContratacion.SelectedValue = RsTmp.Rows(0)("tipo_contrato")
        TxtCodAdmin.Text = RsTmp.Rows(0)("admin_contrato").ToString.Trim
        TxtCodAdminNombre.Text = RetornaNombreEmpleado(TxtCodAdmin.Text)
        TxtValorContrato.Text = FormatoNumeroSepara(Val(RsTmp.Rows(0)("valor_contrato")))

        RepresentaCreadoModificado(LblCreadoPor, LblModificadoPor)

        ' liquida selects the banner: 1 shows the record this one annuls, 2 the record it
        ' liquidates, and any other value with a linked acu_tip1 above 0 shows a plain
        ' association.
        Dim liquida As Double = Val(Nvl(RsTmp.Rows(0)("liquida"), 0))

        Txtliquida.Text = liquida

        CntAnulaLiquida.Visible = False
        Select Case liquida
            Case 1
                LblAnulaLiquida.Text = "Anula a: " & Txtsig_tip1.Text & " " & Txtacu_tip1.Text
                CntAnulaLiquida.Visible = True
            Case 2
                LblAnulaLiquida.Text = "Liquida a: " & Txtsig_tip1.Text & " " & Txtacu_tip1.Text
                CntAnulaLiquida.Visible = True
            Case Else
                If Val(Txtacu_tip1.Text) > 0 Then
                    LblAnulaLiquida.Text = "Asociado: " & Txtsig_tip1.Text & " " & Txtacu_tip1.Text
                    CntAnulaLiquida.Visible = True
                    i = 1
                End If
        End Select

        ' ValidaEstado sets the base button state from estado; LlenaGrid then tightens Anular and
        ' Liquidar using the detail totals, so these two calls must stay in this order.
        ValidaEstado()

        LlenaGrid()

        ' Runs last, so its disabling of Desaprobar, Anular and Liquidar is not undone by the grid
        ' logic when another open header points to this one.
        Dim nEncontrado = VerificaEnProceso(cSigTip, nAcu_tip)
        If nEncontrado = 1 Then
            CmdDesaprobar.Enabled = False
            BtnAnular.Enabled = False
            BtnLiquidar.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Lists the detail rows whose account code or account name starts with the TxtBuscarPorAbc
    ''' text, then totals them and sets the Anular and Liquidar buttons. utilizado is val_cert minus
    ''' val_cre, and saldo simplifies to val_cre. For example, val_cert 1000 and val_cre 400 give
    ''' utilizado 600 and saldo 400. val_dist sums the prdispar amounts recorded for the same record
    ''' and account.
    ''' </summary>
    Private Sub LlenaGrid()

        Dim cSigTip As String = TxtSigTip.Text
        Dim nACu_tip As Double = Val(Txtacu_tip.Text)

        RepresentaNroRegistros()

        Grid1.DataSource = Nothing

        Dim val_cert As Double, val_utilizado As Double, saldo As Double

        ' The filter is upper-cased to match upper(nom_cue), and single quotes are doubled so a
        ' quote typed by the user stays inside the SQL literal.
        Dim cCuenta As String = TxtBuscarPorAbc.Text.Trim.ToUpper.Replace("'", "''")
        Dim i As Integer = 0
        Dim cCampo As String = "val_cert"
        ' Correlated subquery evaluated once for each detail row, matching prdispar on type,
        ' number and account.
        Dim cSql = " (select sum(dpr_valor) from prdispar where codemp = '" & vgEmpresa & "' and anio = " & vgAnio &
            " and dpr_sig_tip = a.sig_tip and dpr_acu_tip = a.acu_tip and dpr_partida = a.cuenta) "
        ' This is a prefix match on either column, so typing "53" keeps any account whose code or
        ' upper-cased name starts with 53.
        Dim cWhere As String = " and (a.cuenta like '" & cCuenta & "%' or upper(b.nom_cue) like '" & cCuenta & "%') "

        cad = "select a.cuenta, 
        b.nom_cue,  
        a.val_cert,
        (a.val_cert - a.val_cre) as val_utilizado, 
        a.val_cert - (a.val_cert - a.val_cre) as saldo, " & cSql & " as val_dist,
        a.sec_det
        from prdetmov a  
        left join prplacta b on a.codemp = b.codemp and a.anio = b.anio and a.cuenta = b.cuenta  
        where " & GetEmp("a") & "  
        and a.sig_tip = '" & cSigTip & "'  
        and a.acu_tip = " & nACu_tip & " " & cWhere & "   
        order by 1 "
        RsDet = RetornaTabla(cad)
        ' With no rows the grid stays unbound, the loop below adds nothing and all three totals
        ' show 0.
        If RsDet.Rows.Count > 0 Then
            RepresentaNroRegistros(RsDet.Rows.Count)
            Grid1.DataSource = RsDet
        End If
        ' The totals come from the grid and so cover only the rows that passed the filter.
        For Each Row As DataGridViewRow In Grid1.Rows
            val_cert += Val(Nvl(Row.Cells("val_cert").Value, 0))
            val_utilizado += Val(Nvl(Row.Cells("val_utilizado").Value, 0))
            saldo += Val(Nvl(Row.Cells("saldo").Value, 0))
        Next

        txtTotCertificado.Text = FormatoNumeroSepara(val_cert)
        TxtTotUtilizado.Text = FormatoNumeroSepara(val_utilizado)
        TxtTotSaldo.Text = FormatoNumeroSepara(saldo)

        BtnAnular.Enabled = False
        BtnLiquidar.Enabled = False
        BtnAnular.Visible = False
        BtnLiquidar.Visible = False
        CmdImprimir.Enabled = True

        ' Only state 3 offers Anular or Liquidar. A saldo of zero or less offers neither. A saldo
        ' with nothing used offers Anular, unless the record is linked through acu_tip1. A partly
        ' used saldo offers Liquidar only when no header already points to this one with liquida 2
        ' or lower.
        If Val(TxtEstado.Text) = 3 Then
            If saldo <= 0 Then

                BtnAnular.Enabled = False
                BtnLiquidar.Enabled = False
                BtnAnular.Visible = False
                BtnLiquidar.Visible = False
                CmdDesaprobar.Enabled = False

            Else
                If val_utilizado = 0 Then
                    BtnAnular.Enabled = True
                    BtnLiquidar.Enabled = False
                    BtnAnular.Visible = True
                    BtnLiquidar.Visible = False

                    If Val(Txtacu_tip1.Text) > 0 Then
                        BtnAnular.Enabled = False
                        BtnAnular.Visible = False
                        CmdDesaprobar.Enabled = False
                    End If
                Else
                    BtnAnular.Enabled = False
                    BtnAnular.Visible = False
                    CmdDesaprobar.Enabled = False

                    cad = "select count(*) as retorna from prcabmov " &
                        "Where " & GetEmp() & " and sig_tip1 = '" & cSigTip & "' and acu_tip1 = " & nACu_tip & " and liquida <= 2"
                    Dim nExiste = RetornaUnValor(cad)

                    BtnLiquidar.Enabled = False
                    BtnLiquidar.Visible = False
                    If nExiste = 0 Then
                        BtnLiquidar.Enabled = True
                        BtnLiquidar.Visible = True
                    End If

                End If

            End If
        Else
            If i = 1 Then
                CmdAprobar.Enabled = False
                CmdImprimir.Enabled = False
            End If
        End If

        ' Column headers are applied after binding, since binding replaces the grid columns.
        InitGrid(Grid1)

    End Sub
    ''' <summary>
    ''' Each vgHeader row gives width, caption and format, in the same order as the seven columns
    ''' selected in LlenaGrid. The val_dist and sec_det columns get width 0, while their values stay
    ''' readable through DataBoundItem.
    ''' </summary>
    Private Sub InitGrid(ByVal ObjGrid As DataGridView)
        vgHeader = {{370, "PARTIDA", "S"},
                    {305, "DESCRIPCION", "S"},
                    {90, "CERTIFICADO", "N2"},
                    {90, "UTILIZADO", "N2"},
                    {90, "SALDO", "N2"},
                    {0, "DIST.", "N2"},
                    {0, "secdet", "N0"}}
        Call Funciones.InitGrid(ObjGrid, vgHeader, 7)
    End Sub
    ''' <summary>
    ''' Builds the report request as number#type#acu_tip#flag, for example "205#CE#14#0". The report
    ''' number and the admin flag depend on the company RUC returned by RetornaRucEmpresa.
    ''' </summary>
    Private Sub CmdImprimir_Click(sender As Object, e As EventArgs) Handles CmdImprimir.Click
        Dim nReporte As Integer = 205 ''Cert Pres
        If RetornaRucEmpresa() = "0760000180001" Then nReporte = 216
        Dim nMostrarAdmin As Integer = 0
        If RetornaRucEmpresa() = "1768152990001" Then nMostrarAdmin = 1
        vgCadenaReportes = nReporte & "#" & TxtSigTip.Text.Trim & "#" & Val(Txtacu_tip.Text) & "#" & nMostrarAdmin
        Imprimir(vgCadenaReportes)
    End Sub
    Private Sub CmdAprobar_Click(sender As Object, e As EventArgs) Handles CmdAprobar.Click
        If Val(TxtPk.Text) = 0 Then Exit Sub
        Dim cSigTip As String = TxtSigTip.Text
        Dim nAcuTip As Double = Val(Txtacu_tip.Text)
        ' A return of 0 from the module leaves the screen unchanged; any other result reloads the
        ' record to show its new state.
        If Pr_Mdl_Certificaciones_Presupuestarias.AprobarCertificaciones(cSigTip, nAcuTip) = 0 Then Exit Sub
        Buscar(Val(TxtPk.Text))
    End Sub
    Private Sub CmdDesaprobar_Click(sender As Object, e As EventArgs) Handles CmdDesaprobar.Click
        If Val(TxtPk.Text) = 0 Then Exit Sub
        Dim cSigTip As String = TxtSigTip.Text
        Dim nAcuTip As Double = Val(Txtacu_tip.Text)
        ' Same pattern as approval: the record is reloaded only when the module reports success.
        If Pr_Mdl_Certificaciones_Presupuestarias.DesaprobarCertificaciones(cSigTip, nAcuTip) = 0 Then Exit Sub
        Buscar(Val(TxtPk.Text))
    End Sub
    ''' <summary>
    ''' TextChanged fires on every assignment, including those made by CmdNuevo and Buscar, so the
    ''' department name from catalog 19 always follows the code.
    ''' </summary>
    Private Sub TxtDepartam_TextChanged(sender As Object, e As EventArgs) Handles TxtDepartam.TextChanged
        TxtDepartam_nombre.Text = ""
        TxtDepartam_nombre.Text = RetornaNombreTablas(19, Val(TxtDepartam.Text))
    End Sub
    ''' <summary>
    ''' Same lookup as the department, using catalog 54 for the requester code.
    ''' </summary>
    Private Sub Txtsolicita_TextChanged(sender As Object, e As EventArgs) Handles Txtsolicita.TextChanged
        Txtsolicita_nombre.Text = ""
        Txtsolicita_nombre.Text = RetornaNombreTablas(54, Val(Txtsolicita.Text))
    End Sub
    ''' <summary>
    ''' Switches between editing and browsing. Input controls follow bValorB, and the browse-only
    ''' actions take its inverse. The detail panel follows only when the saldo total is not
    ''' negative: Val("-1,200.00") gives -1 and keeps the panel as it was, while Val("1,200.00")
    ''' gives 1 and lets the panel follow.
    ''' </summary>
    Private Sub Habilitar(ByVal bValorB As Boolean)

        If Val(TxtTotSaldo.Text) >= 0 Then
            PnlIngresos.Enabled = bValorB
        End If

        Dttfec_asi.Enabled = bValorB
        Dttfec_apr.Enabled = bValorB
        Txtnum_com.Enabled = bValorB

        Txtdes_cab.ReadOnly = Not bValorB

        BtnBuscaDepartam.Enabled = bValorB
        BtnBuscaSolicita.Enabled = bValorB

        Txtcod_proceso.Enabled = bValorB

        BtnVerSaldo.Enabled = Not bValorB
        BtnVerCompromisos.Enabled = Not bValorB
        BtnDuplicar.Enabled = Not bValorB
        ' Leaving edit mode turns these on without checking state; the Buscar that follows a save
        ' or cancel sets them again from the record.
        BtnLiquidar.Enabled = Not bValorB
        BtnAnular.Enabled = Not bValorB

        TxtValorContrato.Enabled = bValorB
        Txtcod_proceso.Enabled = bValorB

        BtnCodAdmin.Enabled = bValorB
        CmbTipoContratacion.Enabled = bValorB
        BtnCodAdminQuitar.Enabled = bValorB

        CntBuscarPorAbc.Enabled = Not bValorB

    End Sub
    ''' <summary>
    ''' The catalog picker opens on table 19 and returns the chosen code in its Tag; 0 means nothing
    ''' was chosen.
    ''' </summary>
    Private Sub BtnBuscaDepartam_Click(sender As Object, e As EventArgs) Handles BtnBuscaDepartam.Click
        PrilaTor.SiFrmBuscarCatalogo.TxtCodTab.Text = 19
        PrilaTor.SiFrmBuscarCatalogo.ShowDialog()
        Dim nCodBus As Double = Val(PrilaTor.SiFrmBuscarCatalogo.Tag)
        PrilaTor.SiFrmBuscarCatalogo.Close()
        If nCodBus = 0 Then Exit Sub
        TxtDepartam.Text = nCodBus
    End Sub
    Private Sub BtnBuscaSolicita_Click(sender As Object, e As EventArgs) Handles BtnBuscaSolicita.Click
        PrilaTor.SiFrmBuscarCatalogo.TxtCodTab.Text = 54
        PrilaTor.SiFrmBuscarCatalogo.ShowDialog()
        Dim nCodBus As Double = Val(PrilaTor.SiFrmBuscarCatalogo.Tag)
        PrilaTor.SiFrmBuscarCatalogo.Close()
        If nCodBus = 0 Then Exit Sub
        Txtsolicita.Text = nCodBus
    End Sub
    Private Sub BtnBuscarPartidagas_Click(sender As Object, e As EventArgs) Handles BtnBuscarPartidagas.Click
        BuscarPartida(1)
    End Sub
    ''' <summary>
    ''' nTipoPres is kept in TxtTipoPresu, and InsertaModificaDetalle stores it in both asociac and
    ''' nro_che. An account already present in this certification is refused, so each account
    ''' appears at most once per record through this path.
    ''' </summary>
    Private Sub BuscarPartida(ByVal nTipoPres As Integer)
        TxtTipoPresu.Text = nTipoPres

        PrilaTor.Pr_Frm_Buscar_Partida_Presupuestaria.TxtTipoPresu.Text = nTipoPres
        PrilaTor.Pr_Frm_Buscar_Partida_Presupuestaria.ShowDialog()
        Dim cPartida As String = PrilaTor.Pr_Frm_Buscar_Partida_Presupuestaria.Tag.ToString.Trim
        PrilaTor.Pr_Frm_Buscar_Partida_Presupuestaria.Close()

        If cPartida.Trim.Length = 0 Then Exit Sub

        Dim cSigTip As String = TxtSigTip.Text.Trim
        Dim nACutip As Double = Val(Txtacu_tip.Text)

        cad = "select count(*) as retorna 
        from prdetmov 
        where " & GetEmp() & " 
        and sig_tip = '" & cSigTip & "' 
        and acu_tip = " & nACutip & " 
        and cuenta = '" & cPartida.Replace("'", "''") & "'"
        Dim nExiste = RetornaUnValor(cad)

        ' A repeated account clears the entry fields instead of loading the account, so Agregar
        ' then stops on its empty-account check.
        If nExiste > 0 Then
            TxtPartida.Text = ""
            TxtNomCue.Text = ""
            Mensajes("La partida seleccionada ya existe en la Certificación Presupuestaria", 0)
            Exit Sub
        End If

        TxtPartida.Text = cPartida
        TxtNomCue.Text = RetornaNombrePartida(TxtPartida.Text)
        ' Focus goes to the amount so pressing Enter there adds the line through
        ' TxtValorAumento_KeyDown.
        TxtValorAumento.Select()
    End Sub
    Private Sub BtnQuitarPartida_Click(sender As Object, e As EventArgs) Handles BtnQuitarPartida.Click

        If TxtPartida.Text.Trim.Length = 0 Then
            Mensajes("Debe seleccionar una partida", 0)
            Exit Sub
        End If
        Dim cSigTip As String = TxtSigTip.Text.Trim
        Dim nAcutip As Double = Val(Txtacu_tip.Text)
        Dim nSecDet As Double = Val(TxtSecDet.Text)
        Dim cCuenta As String = TxtPartida.Text.Trim

        ' The delete matches on sec_det and not on the account. An account picked through the
        ' search has sec_det 0, which numbering never assigns, so only a row loaded by
        ' double-clicking the grid is removed.
        cad = "delete from prdetmov where " & GetEmp() & " and sig_tip = '" & cSigTip.Replace("'", "''") & "' and acu_tip = " & nAcutip & " and sec_det = " & nSecDet & " "
        EjecutarCadena(cad)
        LlenaGrid()
        LimpiaIngreso()
        CmdCancelar.Enabled = False
    End Sub
    Private Sub BtnAgregar_Click(sender As Object, e As EventArgs) Handles BtnAgregar.Click
        Agregar()
    End Sub
    ''' <summary>
    ''' Requires an account and a non-zero amount; Val of empty or non-numeric text is 0. It saves
    ''' the line, reloads the grid, clears the entry fields and selects the saved account again.
    ''' </summary>
    Private Sub Agregar()
        If TxtPartida.Text.Trim.Length = 0 Then
            Mensajes("Debe seleccionar una partida", 0)
            Exit Sub
        End If
        If Val(TxtValorAumento.Text) = 0 Then
            Mensajes("Ingrese un valor", 0)
            Exit Sub
        End If
        InsertaModificaDetalle()
        LlenaGrid()

        Dim cCuenta As String = TxtPartida.Text.Trim
        LimpiaIngreso()

        ' The account is kept before LimpiaIngreso clears the text box, so it can be found again
        ' among the reloaded rows.
        For i = 0 To Grid1.Rows.Count - 1
            If Grid1.Rows(i).Cells("cuenta").Value.ToString.Trim = cCuenta Then
                Grid1.CurrentCell = Grid1.Item(0, i)
                Grid1.Rows.Item(i).Selected = True
                Exit For
            End If
        Next

        CmdCancelar.Enabled = False
    End Sub
    ''' <summary>
    ''' Resetting sec_det to 0 makes the next Agregar an insert unless a grid row is double-clicked
    ''' first.
    ''' </summary>
    Private Sub LimpiaIngreso()
        TxtPartida.Text = ""
        TxtNomCue.Text = ""
        TxtValorAumento.Text = 0
        TxtTipoPresu.Text = 0
        TxtSecDet.Text = 0

    End Sub
    Private Sub InsertaModificaDetalle()
        Dim cSigTip As String = TxtSigTip.Text
        Dim nAcutip As Double = Val(Txtacu_tip.Text)
        Dim nSecDet As Double = Val(TxtSecDet.Text)

        Dim cCuenta As String = TxtPartida.Text.Trim

        Dim nValorAumento As Double = Val(TxtValorAumento.Text)
        Dim nTipoPresu As Double = Val(TxtTipoPresu.Text)

        cad = "select * from prdetmov where " & GetEmp() & " " &
            "and sig_tip = '" & cSigTip.Replace("'", "''") & "' " &
            "and acu_tip = " & nAcutip & " " &
            "and sec_det = " & nSecDet & " " &
            "and cuenta = '" & cCuenta.Replace("'", "''") & "' "
        RsAdd = RetornaTabla(cad)
        If RsAdd.Rows.Count = 0 Then
            cad = "select case when max(sec_det) is null then 0 else max(sec_det) end as retorna from prdetmov  where " & GetEmp() &
                "  and sig_tip = '" & cSigTip.Replace("'", "''") & "'  and acu_tip = " & nAcutip & " "
            nSecDet = RetornaUnValor(cad) + 1

            RsAdd.Rows.Add()
            RsAdd.Rows(0)("codemp") = vgEmpresa
            RsAdd.Rows(0)("anio") = vgAnio

            RsAdd.Rows(0)("sig_tip") = cSigTip
            RsAdd.Rows(0)("acu_tip") = nAcutip
            RsAdd.Rows(0)("sec_det") = nSecDet

            ' The y-prefixed columns repeat the row's own key.
            RsAdd.Rows(0)("ycodemp") = vgEmpresa
            RsAdd.Rows(0)("yanio") = vgAnio
            RsAdd.Rows(0)("ysig_tip") = cSigTip
            RsAdd.Rows(0)("yacu_tip") = nAcutip

            RsAdd.Rows(0)("cre_por") = vgCodUsu
            RsAdd.Rows(0)("fec_cre") = vgFecha

            RsAdd.Rows(0)("cuenta") = cCuenta
            RsAdd.Rows(0)("asociac") = nTipoPresu

            Insertar(RsAdd, "prdetmov")
        Else
            RsAdd.Rows(0)("fec_mod") = vgFecha
            RsAdd.Rows(0)("mod_por") = vgCodUsu
        End If

        Dim valor As Double = Val(TxtValorAumento.Text)
        RsAdd.Rows(0)("val_cert") = valor
        RsAdd.Rows(0)("val_cre") = valor
        RsAdd.Rows(0)("val_deb") = 0

        RsAdd.Rows(0)("cuenta") = cCuenta
        RsAdd.Rows(0)("asociac") = nTipoPresu

        ' The line date and period follow the header's approval date, not the day it was entered.
        RsAdd.Rows(0)("fec_det") = FormatoFecha(Dttfec_apr.Value)

        RsAdd.Rows(0)("nro_che") = nTipoPresu

        RsAdd.Rows(0)("estado") = 2
        RsAdd.Rows(0)("periodo") = Month(Dttfec_apr.Value)

        Actualizar(RsAdd, "prdetmov", " where " & GetEmp() &
            " and sig_tip = '" & cSigTip.Replace("'", "''") & "'" &
            " and acu_tip = " & nAcutip &
            " and sec_det = " & nSecDet &
            " and cuenta = '" & cCuenta.Replace("'", "''") & "' ")
    End Sub
    ''' <summary>
    ''' A row is loaded for editing only while CmdSalir is disabled, the entry panel is visible and
    ''' the certified value is not negative.
    ''' </summary>
    Private Sub Grid1_DoubleClick(sender As Object, e As EventArgs) Handles Grid1.DoubleClick
        If Grid1.CurrentRow Is Nothing Then Exit Sub
        Dim nValor As Double = Val(Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("val_cert"))
        If CmdSalir.Enabled = True Or PnlIngresos.Visible = False Or nValor < 0 Then Exit Sub

        TxtSecDet.Text = Val(Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("sec_det"))
        TxtPartida.Text = Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("cuenta")
        TxtNomCue.Text = Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("nom_cue")
        ' The type is fixed at 1, the same value BtnBuscarPartidagas passes when an account is
        ' picked through the search.
        TxtTipoPresu.Text = 1

        TxtValorAumento.Text = Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("val_cert")
        TxtValorAumento.Select()

    End Sub
    Private Sub Grid1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.CellContentClick

    End Sub

    Private Sub TxtValorAumento_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtValorAumento.KeyPress
    End Sub
    ''' <summary>
    ''' Base button state from estado. Aprobar needs state 2 with CmdSalir enabled. State 3 locks
    ''' Editar, enables Desaprobar and both actions, and makes visible the one that matches liquida;
    ''' LlenaGrid then narrows Anular and Liquidar further.
    ''' </summary>
    Private Sub ValidaEstado()
        BtnAnular.Enabled = False
        BtnLiquidar.Enabled = False
        CmdEditar.Enabled = True
        CmdAprobar.Enabled = (Val(TxtEstado.Text) = 2 And CmdSalir.Enabled = True)
        CmdDesaprobar.Enabled = False
        BtnAnular.Enabled = False
        BtnLiquidar.Enabled = False
        If Val(TxtEstado.Text) = 3 Then
            If Val(Txtliquida.Text) = 1 Then BtnAnular.Visible = True
            If Val(Txtliquida.Text) = 2 Then BtnLiquidar.Visible = True
            CmdDesaprobar.Enabled = True

            CmdEditar.Enabled = False
            BtnAnular.Enabled = True
            BtnLiquidar.Enabled = True
        End If
    End Sub
    Private Sub BtnAnular_Click(sender As Object, e As EventArgs) Handles BtnAnular.Click
        If Val(TxtPk.Text) = 0 Then Exit Sub

        If Mensajes("Desea Anular la Certificación", 1) = 7 Then Exit Sub

        Dim cSigTip As String = TxtSigTip.Text
        Dim nAcuTip As Double = Val(Txtacu_tip.Text)
        ' The module returns the acu_tip to show next; if it returns 0, Buscar finds no header and
        ' clears the form.
        Dim nPk As Double = Pr_Mdl_Certificaciones_Presupuestarias.AnularCertificacion(cSigTip, nAcuTip)

        Buscar(nPk)
    End Sub
    Private Sub BtnLiquidar_Click(sender As Object, e As EventArgs) Handles BtnLiquidar.Click
        If Val(TxtPk.Text) = 0 Then Exit Sub

        If Mensajes("Desea Liquidar la Certificación", 1) = 7 Then Exit Sub

        Dim cSigTip As String = TxtSigTip.Text
        Dim nAcuTip As Double = Val(Txtacu_tip.Text)
        ' Same flow as Anular: the returned number is loaded, and the form is cleared when that
        ' number is 0.
        Dim nPk As Double = Pr_Mdl_Certificaciones_Presupuestarias.LiquidarCertificacion(cSigTip, nAcuTip)

        Buscar(nPk)
    End Sub
    ''' <summary>
    ''' Returns 1 and shows a banner when a header below state 3 refers to this record through
    ''' sig_tip1 and acu_tip1, otherwise 0. The banner uses the first matching row and reads liquida
    ''' 1 as annulment and any other value as liquidation.
    ''' </summary>
    Private Function VerificaEnProceso(ByVal sSigTip As String, ByVal nAcutip As Double)
        LblEnProceso.Visible = False
        Dim RsTmp As DataTable
        Dim nRetorna As Integer = 0
        cad = "select sig_tip, acu_tip, liquida From prcabmov Where " & GetEmp() & " " &
            "and estado < 3 " &
            "and sig_tip1 = '" & sSigTip & "' " &
            "and acu_tip1 = " & nAcutip
        RsTmp = RetornaTabla(cad)
        If RsTmp.Rows.Count > 0 Then
            LblEnProceso.Text = "EN PROCESO DE " & IIf(RsTmp.Rows(0)("liquida") = 1, "ANULACION", "LIQUIDACION") & ": " & RsTmp.Rows(0)("sig_tip") & " " & RsTmp.Rows(0)("acu_tip") & " "
            LblEnProceso.Visible = True
            nRetorna = 1
        End If
        Return nRetorna
    End Function
    ''' <summary>
    ''' The selected row's account is passed to the balance query form through its Tag.
    ''' </summary>
    Private Sub BtnVerSaldo_Click(sender As Object, e As EventArgs) Handles BtnVerSaldo.Click
        If Val(TxtPk.Text) = 0 Or Grid1.Rows.Count = 0 Then Exit Sub
        Dim cPartida As String = Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("cuenta").ToString.Trim
        My.Forms.Pr_Frm_Consulta_Saldo_Disponible.Tag = cPartida
        My.Forms.Pr_Frm_Consulta_Saldo_Disponible.ShowDialog()
        My.Forms.Pr_Frm_Consulta_Saldo_Disponible.Close()
    End Sub
    Private Sub BtnDuplicar_Click(sender As Object, e As EventArgs) Handles BtnDuplicar.Click
        If Val(TxtPk.Text) = 0 Then Exit Sub
        Duplicar_Certificacion()
        MinMaxTabla("prcabmov", "acu_tip", sSigTipAct)
    End Sub
    ''' <summary>
    ''' Copies the header and every detail row under a new number from RetornaSecuencia. It uses
    ''' INSERT ... SELECT with column lists read from information_schema in ordinal order, where
    ''' acu_tip, and yacu_tip in prdetmov, become the new number as a literal, for example
    ''' "codemp,anio,sig_tip,15 as acu_tip,...". The copies then get the server date, the current
    ''' user, state 2, no link, and val_cre equal to val_cert.
    ''' </summary>
    Private Sub Duplicar_Certificacion()

        If Mensajes("Desea Duplicar la Certificación?", 1) = 7 Then Exit Sub

        Dim cSigTip As String = TxtSigTip.Text.Trim
        Dim nNewAcuTip As Double
        Dim nAcuTip As Double = Val(Txtacu_tip.Text)
        nNewAcuTip = RetornaSecuencia(cSigTip)

        Dim cCampos As String = ""
        Dim cCampo As String = ""
        cad = "SELECT column_name as campo       
        FROM information_schema.columns      
        WHERE table_schema = 'public'       
        AND table_name   = 'prcabmov' 
        order by ordinal_position"
        RsTmp = RetornaTabla(cad)
        If RsTmp.Rows.Count > 0 Then
            For i = 0 To RsTmp.Rows.Count - 1
                cCampo = RsTmp.Rows(i)("campo").ToString.Trim
                If cCampo.ToLower = "acu_tip" Then
                    cCampo = nNewAcuTip & " as acu_tip"
                End If
                cCampos = cCampos & cCampo & ","
            Next
        End If
        ' Removes the trailing comma left by the loop; this requires the column query to return at
        ' least one row.
        cCampos = cCampos.Substring(0, cCampos.Length - 1)
        Dim cSql = "insert into prcabmov 
        select " & cCampos & "
        from prcabmov
        where " & GetEmp() & " and sig_tip = '" & cSigTip & "' and acu_tip = " & nAcuTip
        EjecutarCadena(cSql)

        cCampos = ""
        cad = "SELECT column_name as campo       
        FROM information_schema.columns      
        WHERE table_schema = 'public'       
        AND table_name   = 'prdetmov' 
        order by ordinal_position"
        RsTmp = RetornaTabla(cad)
        If RsTmp.Rows.Count > 0 Then
            For i = 0 To RsTmp.Rows.Count - 1
                cCampo = RsTmp.Rows(i)("campo").ToString.Trim
                If cCampo.ToLower = "acu_tip" Then
                    cCampo = nNewAcuTip & " as acu_tip"
                End If
                If cCampo.ToLower = "yacu_tip" Then
                    cCampo = nNewAcuTip & " as yacu_tip"
                End If
                cCampos = cCampos & cCampo & ","
            Next
        End If
        cCampos = cCampos.Substring(0, cCampos.Length - 1)
        cSql = "insert into prdetmov 
        select " & cCampos & "
        from prdetmov
        where " & GetEmp() & " and sig_tip = '" & cSigTip & "' and acu_tip = " & nAcuTip
        EjecutarCadena(cSql)

        Dim dFecAct = RetornaFechaServer()
        Dim nPeriodoAct = Month(dFecAct)

        ' The copy loses its modification stamp and its link through sig_tip1 and acu_tip1, and
        ' returns to state 2, so it can be approved on its own.
        cad = "update prcabmov set fec_asi = '" & dFecAct & "', fec_apr = '" & dFecAct & "', periodo = " & nPeriodoAct &
            ",  cre_por = '" & vgCodUsu & "', fec_cre = '" & dFecAct & "', mod_por = '', fec_mod = '', estado = 2, sig_tip1 = '', acu_tip1 = 0, cur = '' " &
            "where " & GetEmp() & " " &
            "and sig_tip = '" & cSigTip & "'" &
            "and acu_tip = " & nNewAcuTip
        EjecutarCadena(cad)

        ' Setting val_cre back to val_cert restores the full balance, so nothing shows as used on
        ' the copied lines.
        cad = "update prdetmov set fec_det = '" & dFecAct & "', cre_por = '" & vgCodUsu & "', fec_cre = '" & dFecAct & "', mod_por = '', fec_mod = '', estado = 2, " &
            "val_cre = val_cert, periodo = " & nPeriodoAct & " " &
            "where " & GetEmp() & " " &
            "and sig_tip = '" & cSigTip & "'" &
            "and acu_tip = " & nNewAcuTip
        EjecutarCadena(cad)

        ' Records the new header in the audit log before it is displayed.
        RegistraAuditoria("prcabmov", cSigTip, nNewAcuTip)

        Buscar(nNewAcuTip)

    End Sub
    Private Sub BtnVerCompromisos_Click(sender As Object, e As EventArgs) Handles BtnVerCompromisos.Click
        If Val(TxtPk.Text) = 0 Then Exit Sub

        ' The current acu_tip goes to the commitments query form through its Tag.
        PrilaTor.Pr_Frm_Consulta_Certificados_Compromisos.Tag = Val(Txtacu_tip.Text)
        PrilaTor.Pr_Frm_Consulta_Certificados_Compromisos.ShowDialog()
    End Sub
    Private Sub CmdInicio_Click(sender As Object, e As EventArgs) Handles CmdInicio.Click
        Buscar(vgRegistroMin)
    End Sub
    Private Sub CmdFinal_Click(sender As Object, e As EventArgs) Handles CmdFinal.Click
        Buscar(vgRegistroMax)
    End Sub
    ''' <summary>
    ''' Moves back one number and stops at the minimum. A gap in numbering clears the form: at 10
    ''' with 9 missing, Buscar(9) finds nothing.
    ''' </summary>
    Private Sub CmdIzquierda_Click(sender As Object, e As EventArgs) Handles CmdIzquierda.Click
        Dim nAcuTip As Double = Val(Txtacu_tip.Text)
        nAcuTip = nAcuTip - 1
        If nAcuTip < vgRegistroMin Then nAcuTip = vgRegistroMin
        Buscar(nAcuTip)
    End Sub
    ''' <summary>
    ''' Moves forward one number and stops at the maximum, with the same effect at gaps.
    ''' </summary>
    Private Sub CmdDerecha_Click(sender As Object, e As EventArgs) Handles CmdDerecha.Click
        Dim nAcuTip As Double = Val(Txtacu_tip.Text)
        nAcuTip = nAcuTip + 1
        If nAcuTip > vgRegistroMax Then nAcuTip = vgRegistroMax
        Buscar(nAcuTip)
    End Sub
    Private Sub TxtPartida_TextChanged(sender As Object, e As EventArgs) Handles TxtPartida.TextChanged
    End Sub
    Private Sub BtnCodAdmin_Click(sender As Object, e As EventArgs) Handles BtnCodAdmin.Click
        PrilaTor.Ro_Frm_Empleados_Buscar.ShowDialog()
        Dim varResp = PrilaTor.Ro_Frm_Empleados_Buscar.Tag
        PrilaTor.Ro_Frm_Empleados_Buscar.Close()
        ' The employee search returns its choice in Tag, and 0 is taken as no selection.
        If varResp = 0 Then Exit Sub
        TxtCodAdmin.Text = varResp.ToString.Trim
        TxtCodAdminNombre.Text = RetornaNombreEmpleado(TxtCodAdmin.Text)
    End Sub

    Private Sub TxtValorAumento_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtValorAumento.KeyDown
        ' Enter in the amount box adds the line, the same as BtnAgregar.
        If e.KeyCode = Keys.Enter Then Agregar()
    End Sub

    Private Sub TxtBuscarPorAbc_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscarPorAbc.TextChanged
        ' The grid is requeried on every keystroke, so the filter and the totals follow the text
        ' as it is typed.
        LlenaGrid()
    End Sub

    Private Sub BtnCodAdminQuitar_Click(sender As Object, e As EventArgs) Handles BtnCodAdminQuitar.Click
        ' Clearing the code empties admin_contrato at the next save.
        TxtCodAdmin.Text = ""
        TxtCodAdminNombre.Text = ""
    End Sub

    Private Sub TxtValorAumento_TextChanged(sender As Object, e As EventArgs) Handles TxtValorAumento.TextChanged

    End Sub
End Class
