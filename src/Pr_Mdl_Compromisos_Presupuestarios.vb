Imports Npgsql
''' <summary>
''' Builds SQL text against prcabmov, prdetmov, prcomcer, prcercom and coasicom and runs it through
''' Bdd to copy, reverse, link, approve and unapprove movements identified by a sig_tip/acu_tip
''' pair, mostly filtered by the company clause from Funciones.GetEmp. Approval enters through
''' AprobarCompromisoNew or AprobarComprimisoNormal: both check that the detail total is nonzero,
''' take a date from a dialog, require an open period and end by setting estado 3. When prcomcer
''' links exist, AprobarCompromisoNewVariasCE validates certificate balances, records usage in
''' prcercom and recomputes the certificates, in that order; without links it checks budget balances
''' instead. DesaprobarCompromiso deletes the prcercom usage, recomputes the certificates and sets
''' estado 2. The globals cad$ and RsTmp are shared by every function, and each step rebuilds cad$
''' before running it, so an overwrite by a nested call does not carry over.
''' </summary>
Module Pr_Mdl_Compromisos_Presupuestarios
    ''' <summary>
    ''' Creates a new movement of the same sig_tip under a fresh sequence number that mirrors an
    ''' approved (estado 3) source movement with liquida 2. Each detail line keeps only the part not
    ''' yet recorded in coasicom, with its sign flipped. The prcomcer links are copied, an audit
    ''' entry is written, and the function returns the new number.
    ''' </summary>
    Function LiquidarCompromiso(ByVal sSigTip As String, ByVal nAcutip As Decimal)
        Dim vCodUsu = vgCodUsu
        Dim confsec As Double
        Dim ahora As Date
        ' confsec becomes acu_tip in every row inserted by this call and is also the return value,
        ' so all copies share one number.
        confsec = Bdd.RetornaSecuencia(sSigTip)
        ahora = vgFechaServer
        ' If the server date is not in the working year vgAnio, the date is pinned to December 31
        ' of vgAnio, which makes periodo 12.
        If ahora.Year <> vgAnio Then ahora = vgAnio & "-12-31"

        Dim periodo = ahora.Month

        ' fec_apr uses the possibly pinned date, while fec_cre always records the real server
        ' date.
        Dim fec_apr = Funciones.FormatoFecha(ahora)
        Dim fec_cre = Funciones.FormatoFecha(vgFechaServer)

        ' The insert has no column list, so values map to prcabmov columns by position. For the
        ' one tax identifier matched below, observa is spliced in just ahead of pagado.
        Dim observa$ = ""
        Select Case Funciones.RetornaRucEmpresa
            Case "0760000180001"
                observa$ = " observa, "
        End Select

        ' Copies the header with tot_deb and tot_cre zeroed, estado 2 and liquida 2, and points
        ' sig_tip1/acu_tip1 back at the source. Only a source header with estado 3 is copied; if
        ' none matches, nothing is inserted here, but the later steps still run.
        cad$ = "insert into prcabmov " &
                        "select codemp, anio, sig_tip, " & confsec & " as acu_tip, ucodemp, uanio, num_com, des_cab, " &
                        "0 as tot_deb, 0 as tot_cre, totinid, totinic, " &
                        "'" & fec_apr & "' as fec_asi, " &
                        "'" & fec_apr & "' as fec_apr, " &
                        "fec_anu, " &
                        "" & vCodUsu & " as cre_por, " &
                        "'" & fec_cre & "' as fec_cre, " &
                        "'' as fec_mod, " &
                        "0 as mod_por, " &
                        "2 as estado, " & periodo & " as periodo, " &
                        "nropagos, " &
                        "pagosre, " &
                        "incremen, " &
                        "comprom, " &
                        "sig_tip as sig_tip1, " &
                        "acu_tip as acu_tip1, " &
                        "estadono, " &
                        "2 as liquida, " &
                        "departam, " &
                        "solicita, " &
                        "cedruc, " &
                        "tipopro, " &
                        "retfte, " &
                        "retiva, " &
                        "cur, " &
                        observa$ & " pagado, " &
                        "recaudad, sig_tipce, acu_tipce " &
                        "From prcabmov " &
                        "Where " & Funciones.GetEmp("", 0, 0, "") & " " &
                        "and estado = 3 " &
                        "and sig_tip = '" & sSigTip & "' " &
                        "and acu_tip = " & nAcutip

        Bdd.EjecutarCadena(cad$, 0)

        ' Each line's new val_cre is the original minus that account's coasicom sum for this
        ' acu_tip, rounded to 2 decimals and negated. For example, val_cre 100 with 30 used gives
        ' -70. A line with 100 used out of 100 rounds to 0 and is excluded by the final condition.
        cad$ = "insert into prdetmov " &
                        "SELECT codemp, anio, sig_tip, " & confsec & " as acu_tip, sec_det, " &
                              "ycodemp, yanio, ysig_tip, " & confsec & " as yacu_tip, cuenta, " &
                              "val_deb, (round(cast(val_cre - (select case when sum(valor) is null then 0 else sum(valor) end from coasicom where codemp = '" & vgEmpresa & "' and anio = " & vgAnio & " and acu_tip_pr = prdetmov.acu_tip and partida = prdetmov.cuenta) as numeric(14,3)),2)) * -1 as val_cre, '" & fec_apr & "' as fec_det, " &
                              "cod_cli, fec_pos, " &
                                  "nroctac, nro_che, " &
                                  "tip_com, " &
                                  "" & vCodUsu & " as cre_por, " &
                              "'" & fec_cre & "' as fec_cre, " &
                              "0 as mod_por, " &
                              "'' as fec_mod, " &
                              "des_det, " &
                              "2 as estado, " &
                              "periodo, " &
                              "factura, " &
                              "asociac, " &
                              "devengad, " &
                              "saldo, " &
                              "pagado , recaudad " &
                            "From prdetmov " &
                            "Where " & Funciones.GetEmp("", 0, 0, "") & " " &
                            "and estado = 3 " &
                            "and sig_tip = '" & sSigTip & "' " &
                            "and acu_tip = " & nAcutip & " " &
                            "and (round(cast(val_cre - (select case when sum(valor) is null then 0 else sum(valor) end from coasicom where codemp = '" & vgEmpresa & "' and anio = " & vgAnio & " and acu_tip_pr = prdetmov.acu_tip and partida = prdetmov.cuenta) as numeric(14,3)),2)) <> 0 " &
                        "order by sec_det"

        Bdd.EjecutarCadena(cad$, 0)

        ' Checks whether the source commitment already has link rows. This decides between
        ' duplicating the links and creating a single placeholder link.
        cad$ = "select count(*) as retorna from prcomcer where " & Funciones.GetEmp("", 0, 0, "") & " and acu_tip_co = " & nAcutip & ";"
        Dim eee
        eee = Bdd.RetornaUnValor(cad$)
        ' With links present, every prcomcer row of the source is duplicated under confsec,
        ' keeping acu_tip_ce and valor. Otherwise one row is built from the header's acu_tipce
        ' with valor 0.
        If eee > 0 Then
            cad$ = "insert into prcomcer
            select codemp, anio, " & confsec & " as acu_tip_co, acu_tip_ce, valor
            from prcomcer
            where " & Funciones.GetEmp("", 0, 0, "") & "
            and acu_tip_co = " & nAcutip & " "
        Else
            ' The certificate number is read from the source header and concatenated directly into
            ' the VALUES list below.
            cad$ = "select acu_tipce as retorna from prcabmov where " & Funciones.GetEmp("", 0, 0, "") & " and sig_tip = '" & sSigTip & "' and acu_tip = " & nAcutip & ";"
            Dim acu_co = Bdd.RetornaUnValor(cad$)

            cad$ = "insert into prcomcer(codemp, anio, acu_tip_co, acu_tip_ce, valor) 
            values('" & vgEmpresa & "', " & vgAnio & ", " & confsec & ", " & acu_co & ", 0)"
        End If

        Bdd.EjecutarCadena(cad$, 0)

        'Generar Auditoria
        Bdd.RegistraAuditoria("prcabmov", sSigTip, confsec, 0, 0)

        ' The new sequence number is returned so the caller can open or reference the created
        ' movement.
        Return confsec

    End Function

    ''' <summary>
    ''' Produces a new movement that fully reverses an approved source: it copies the header with
    ''' liquida 1, negates every detail line in full without deducting coasicom usage, copies or
    ''' creates prcomcer links, writes an audit entry and returns the new number.
    ''' </summary>
    Function Anular_Compromiso(ByVal sSigTip As String, ByVal nAcutip As Decimal)

        Dim confsec As Double
        Dim ahora As Date
        confsec = Bdd.RetornaSecuencia(sSigTip)
        ahora = vgFechaServer
        ' Same year pinning as in LiquidarCompromiso. Here the pinned date is also used for
        ' fec_cre.
        If ahora.Year <> vgAnio Then ahora = vgAnio & "-12-31"
        Dim periodo = ahora.Month

        Dim fec_apr = Funciones.FormatoFecha(ahora)

        ' For the one tax identifier matched below, the header gains observa and the detail select
        ' gains an extra pagado value ahead of the negated val_cert.
        Dim observa$ = ""
        Dim val_cert$ = ""
        Select Case Funciones.RetornaRucEmpresa
            Case "0760000180001"
                observa$ = " observa, "
                val_cert$ = " pagado, "
        End Select

        cad$ = "insert into prcabmov " &
                        "select codemp, anio, sig_tip, " & confsec & " as acu_tip, ucodemp, uanio, num_com, des_cab, " &
                        "0 as tot_deb, 0 as tot_cre, totinid, totinic, " &
                        "'" & fec_apr & "' as fec_asi, " &
                        "'" & fec_apr & "' as fec_apr, " &
                        "fec_anu, " &
                        "" & vgCodUsu & " as cre_por, " &
                        "'" & fec_apr & "' as fec_cre, " &
                        "'' as fec_mod, " &
                        "0 as mod_por, " &
                        "2 as estado, " & periodo & " as periodo, " &
                        "nropagos, " &
                        "pagosre, " &
                        "incremen, " &
                        "comprom, " &
                        "sig_tip as sig_tip1, " &
                        "acu_tip as acu_tip1, " &
                        "estadono, " &
                        "1 as liquida, " &
                        "departam, " &
                        "solicita, " &
                        "cedruc, " &
                        "tipopro, " &
                        "retfte, " &
                        "retiva, " &
                        "cur, " &
                        observa$ & " pagado, " &
                        "recaudad, sig_tipce, acu_tipce " &
                        "From prcabmov " &
                        "Where " & Funciones.GetEmp("", 0, 0, "") & " " &
                        "and estado = 3 " &
                        "and sig_tip = '" & sSigTip & "' " &
                        "and acu_tip = " & nAcutip

        Bdd.EjecutarCadena(cad$, 0)

        ' All estado 3 detail lines are copied, including zero ones, with val_cre and val_cert
        ' negated. For example, 250 becomes -250.
        cad$ = "insert into prdetmov " &
                      "SELECT codemp, anio, sig_tip, " & confsec & " as acu_tip, sec_det, " &
                            "ycodemp, yanio, ysig_tip, " & confsec & " as yacu_tip, cuenta, " &
                            "val_deb, val_cre * -1 as val_cre, '" & fec_apr & "' as fec_det, " &
                            "cod_cli, fec_pos, " &
                                "nroctac, nro_che, " &
                                "tip_com, " &
                                "" & vgCodUsu & " as cre_por, " &
                            "'" & fec_apr & "' as fec_cre, " &
                            "0 as mod_por, " &
                            "'' as fec_mod, " &
                            "des_det, " &
                            "2 as estado, " &
                            "periodo, " &
                            "factura, " &
                            "asociac, " &
                            "devengad, " &
                            "saldo, " &
                            "pagado , recaudad, " &
                            val_cert$ & " val_cert * -1 AS  val_cert " &
                          "From prdetmov " &
                          "Where " & Funciones.GetEmp("", 0, 0, "") & " " &
                          "and estado = 3 " &
                          "and sig_tip = '" & sSigTip & "' " &
                          "and acu_tip = " & nAcutip & " " &
                      "order by sec_det"

        Bdd.EjecutarCadena(cad$, 0)

        cad$ = "select count(*) as retorna from prcomcer  where " & Funciones.GetEmp("", 0, 0, "") & "  and acu_tip_co = " & nAcutip & " "
        Dim eee = Bdd.RetornaUnValor(cad$)
        If eee > 0 Then
            cad$ = "insert into prcomcer
            select codemp, anio, " & confsec & " as acu_tip_co, acu_tip_ce, valor
            from prcomcer
            where " & Funciones.GetEmp("", 0, 0, "") & "
            and acu_tip_co = " & nAcutip & " "
        Else
            ' Unlike LiquidarCompromiso, the placeholder link is built inside SQL from the header.
            ' If the header row does not match, no link row is inserted.
            cad$ = "insert into prcomcer
            select codemp, anio, " & confsec & " as acu_tip_co, acu_tipce as acu_tip_ce, 0 as valor
            from prcabmov 
            where " & Funciones.GetEmp("", 0, 0, "") & "
            and sig_tip = '" & sSigTip & "'
            and acu_tip =  " & nAcutip & " "
        End If

        Bdd.EjecutarCadena(cad$, 0)

        'Generar Auditoria
        Bdd.RegistraAuditoria("prcabmov", sSigTip, confsec, 0, 0)

        Return confsec

    End Function

    ''' <summary>
    ''' Detaches a commitment from its certificates after confirmation, and returns 0 if the answer
    ''' is 7. On the certificate headers it clears cur, sig_tip1, acu_tip1 and pagosre. On the
    ''' commitment header it clears its certificate fields. It then deletes all of the commitment's
    ''' detail lines and its prcomcer links, and returns 1.
    ''' </summary>
    Function Quitar_Asociacion_Certificaciones(ByVal sSigTipCO As String, ByVal nAcutipCO As Double)

        Dim sSigTipCE = "CE"
        Dim nAcutipCE = ""

        If Mensajes("Desea quitar la asociación?, se eliminarán las partidas ingresadas?", 1) = 7 Then Return 0

        ' nAcutipCE holds SQL subquery text, not a number, and it is embedded inside IN(...) in
        ' the first update.
        nAcutipCE = " select acu_tip_ce from prcomcer where " & Funciones.GetEmp("", 0, 0, "") & " and acu_tip_co = " & nAcutipCO & " "

        ' This update must run before the prcomcer delete, because its subquery reads the links
        ' that the delete removes.
        cad$ = "update prcabmov set cur = '', sig_tip1 = '', acu_tip1 = 0, pagosre = 0 where " & Funciones.GetEmp("", 0, 0, "") & "  " &
                "and sig_tip = '" & sSigTipCE & "' " &
                "and acu_tip in( " & nAcutipCE & ") "
        Bdd.EjecutarCadena(cad$, 0)

        cad$ = "update prcabmov set sig_tipce = '', acu_tipce = 0, pagosre = 0, desagrupar = 0 where " & Funciones.GetEmp("", 0, 0, "") & "  " &
                "and sig_tip = '" & sSigTipCO & "' " &
                "and acu_tip = " & nAcutipCO & " "
        Bdd.EjecutarCadena(cad$, 0)

        cad$ = "delete from prdetmov  where " & Funciones.GetEmp("", 0, 0, "") & "  " &
                "and sig_tip = '" & sSigTipCO & "' " &
                "and acu_tip = " & nAcutipCO & " "
        Bdd.EjecutarCadena(cad$, 0)

        cad$ = "delete from prcomcer  where " & Funciones.GetEmp("", 0, 0, "") & "  " &
                "and acu_tip_co = " & nAcutipCO & " "
        Bdd.EjecutarCadena(cad$, 0)

        Return 1

    End Function

    ''' <summary>
    ''' Rebuilds a commitment's header fields and detail lines from the certificates linked to it in
    ''' prcomcer. The search form is preset to look for estado 3 CE movements and is shown modally
    ''' first. The function returns 0 when nothing was selected and 1 after the rebuild.
    ''' </summary>
    Function ProcesaCompromisos_Base_Certificaciones(ByVal sSigTipCO As String, ByVal nAcutipCO As Double, Optional ByVal nReporcesa As Integer = 0)

        Dim DtDato As DataTable
        Dim DtDatoCO As DataTable
        Dim sAcu_tipces As String

        Dim sSigTipCE = "CE"

        Pr_Frm_Buscar_Movimiento_Presupuestario.TxtAcuTipBusca.Text = nAcutipCO
        Pr_Frm_Buscar_Movimiento_Presupuestario.TxtSig_Tip.Text = sSigTipCE
        Pr_Frm_Buscar_Movimiento_Presupuestario.TxtEstado.Text = 3
        Pr_Frm_Buscar_Movimiento_Presupuestario.ChkBuscaCE.Checked = True

        Pr_Frm_Buscar_Movimiento_Presupuestario.ShowDialog()
        ' The form's Tag is only tested for blank text. The certificates used below are read from
        ' prcomcer for nAcutipCO, not parsed from this string.
        sAcu_tipces = Pr_Frm_Buscar_Movimiento_Presupuestario.Tag
        Pr_Frm_Buscar_Movimiento_Presupuestario.Close()

        If sAcu_tipces.Trim.Length = 0 Then
            Mensajes("Debe seleccionar al menos una Certificación", 0)
            Return 0
        End If

        Dim tot_cre As String
        Dim des_fecha = vgFecha

        ' The number of linked certificates is stored in this variable and later written into the
        ' header's pagosre.
        cad$ = " select count(*) as retorna from prcomcer where " & Funciones.GetEmp("", 0, 0, "") & " and acu_tip_co = " & nAcutipCO & " "
        Dim nombre_beneficiario = Bdd.RetornaUnValor(cad$)

        ' tot_cre$ is subquery text listing the linked certificate numbers, and it is reused in
        ' the header lookup and in the detail rebuild.
        tot_cre$ = " select acu_tip_ce from prcomcer where " & Funciones.GetEmp("", 0, 0, "") & " and acu_tip_co = " & nAcutipCO & " "

        ' Picks the lowest-numbered linked CE header as the source for the copied descriptive
        ' fields.
        cad$ = "select *
        from prcabmov
        where " & Funciones.GetEmp("", 0, 0, "") & "
        and sig_tip = '" & sSigTipCE & "'
        and acu_tip in (" & tot_cre$ & ") 
        order by acu_tip
        limit 1"

        DtDatoCO = Bdd.RetornaTabla(cad$)

        cad$ = "select * from prcabmov where " & Funciones.GetEmp("", 0, 0, "") & " and sig_tip = '" & sSigTipCO & "' and acu_tip =  " & nAcutipCO & " "
        DtDato = Bdd.RetornaTabla(cad$)
        ' Rows(0) is read directly, so both the commitment header and at least one linked
        ' certificate header must exist. desagrupar is captured here because it chooses the
        ' grouping used below.
        Dim des_agru = DtDato.Rows(0)("desagrupar")

        DtDato.Rows(0)("num_com") = DtDatoCO.Rows(0)("num_com")
        DtDato.Rows(0)("des_cab") = DtDatoCO.Rows(0)("des_cab")
        DtDato.Rows(0)("fec_asi") = des_fecha
        DtDato.Rows(0)("fec_apr") = des_fecha
        DtDato.Rows(0)("pagosre") = nombre_beneficiario
        DtDato.Rows(0)("sig_tip1") = ""
        DtDato.Rows(0)("acu_tip1") = 0
        DtDato.Rows(0)("periodo") = DtDatoCO.Rows(0)("periodo")
        DtDato.Rows(0)("departam") = DtDatoCO.Rows(0)("departam")
        DtDato.Rows(0)("solicita") = DtDatoCO.Rows(0)("solicita")
        DtDato.Rows(0)("cod_proceso") = DtDatoCO.Rows(0)("cod_proceso")
        DtDato.Rows(0)("tipo_contrato") = DtDatoCO.Rows(0)("tipo_contrato")
        DtDato.Rows(0)("admin_contrato") = DtDatoCO.Rows(0)("admin_contrato")
        DtDato.Rows(0)("valor_contrato") = DtDatoCO.Rows(0)("valor_contrato")

        ' sig_tipce/acu_tipce record only the first certificate, even when several are linked.
        DtDato.Rows(0)("sig_tipce") = DtDatoCO.Rows(0)("sig_tip")
        DtDato.Rows(0)("acu_tipce") = DtDatoCO.Rows(0)("acu_tip")

        ' Writes the modified row back to prcabmov, restricted to this commitment by the where
        ' clause.
        Bdd.Actualizar(DtDato, "prcabmov", " where " & Funciones.GetEmp("", 0, 0, "") & " and sig_tip = '" & sSigTipCO & "' and acu_tip = " & nAcutipCO & " ")


        ' The existing detail lines are deleted first so the insert below fully replaces them.
        cad$ = "delete from prdetmov Where " & Funciones.GetEmp("", 0, 0, "") & " " &
            "and sig_tip = '" & sSigTipCO & "' " &
            "and acu_tip = " & nAcutipCO & " "

        Bdd.EjecutarCadena(cad$, 0)

        ' By default one line is produced per account, summed over all certificates, and recaudad
        ' takes max(recaudad). With desagrupar = 1 the grouping is per certificate and account,
        ' and recaudad holds that certificate's acu_tip. For example, certificates 5 and 8 both
        ' with account X at 100 and 50 give one line of 150, or two lines of 100 and 50 tagged 5
        ' and 8.
        Dim maximo = " max(recaudad) "
        Dim agrupa = " group by cuenta "
        If des_agru = 1 Then
            maximo = " acu_tip as recaudad  "
            agrupa = " group by acu_tip, cuenta   "
        End If
        ' sec_det is numbered 1..n by ROW_NUMBER ordered by cuenta. Only estado 3 CE lines are
        ' summed, and fec_det and fec_cre take vgFecha.
        cad$ = "insert into prdetmov 
        SELECT 
        max(codemp), 
        max(anio), 
        '" & sSigTipCO & "' as sig_tip, 
        " & nAcutipCO & " as acu_tip,  
        ROW_NUMBER() OVER (ORDER BY cuenta) as sec_det, 
        max(ycodemp), max(yanio), 
        '" & sSigTipCO & "' as ysig_tip,  
        " & nAcutipCO & " as yacu_tip, 
        cuenta, 
        sum(val_deb), 
        sum(val_cre), 
        '" & des_fecha & "' as fec_det, 
        max(cod_cli), 
        max(fec_pos), 
        max(nroctac), 
        max(nro_che), 
        max(tip_com), 
        '" & vgCodUsu & "' as cre_por, 
        '" & des_fecha & "' as fec_cre, 
        0 as mod_por, 
        '' as fec_mod,  
        max(des_det), 
        2 as estado, 
        max(periodo), 
        max(factura), 
        max(asociac), 
        max(devengad), 
        sum(saldo), 
        max(pagado), 
        " & maximo & "  
        From prdetmov  
        Where " & Funciones.GetEmp("", 0, 0, "") & "
        and estado = 3  
        and sig_tip = 'CE'  
        and acu_tip in
        (" & tot_cre$ & ")  
        " & agrupa & " 
        order by cuenta"

        Bdd.EjecutarCadena(cad$, 0)


        Return 1

    End Function

    ''' <summary>
    ''' Entry point for approval: it stops on a zero total, asks for confirmation unless nNoMensaje
    ''' is nonzero, and then delegates. The empty date passed on is not used for the result, because
    ''' the callee takes the date from a dialog.
    ''' </summary>
    Function AprobarCompromisoNew(ByVal sSigTip As String, ByVal nAcutip As Double, Optional ByVal nNoMensaje As Integer = 0)

        Dim fFechaAprob = ""

        If ValidarDatosCompromiso(sSigTip, nAcutip) = 0 Then Return 0

        If nNoMensaje = 0 Then
            If Mensajes("Desea aprobar el Compromiso?", 1) = 7 Then Return 0
        End If

        Return AprobarCompromisoNewVariasCE(sSigTip, nAcutip, fFechaAprob)


    End Function

    ''' <summary>
    ''' Sums val_cre over the commitment's detail lines and returns 0 with a message when the sum is
    ''' 0, otherwise 1. Lines that cancel out, such as 50 and -50, fail this check. A negative total
    ''' passes, because only equality with 0 is tested.
    ''' </summary>
    Private Function ValidarDatosCompromiso(ByVal sSigTip As String, ByVal nAcutip As Double)

        Dim totcompro As Double

        cad$ = "select cast(sum(val_cre) as double precision) as retorna from prdetmov a where " & Funciones.GetEmp("a", 0, 0, "") & " " &
                "and a.sig_tip = '" & sSigTip & "' " &
                "and a.acu_tip = " & nAcutip
        totcompro = Val(Bdd.RetornaUnValor(cad$))
        If totcompro = 0 Then
            Mensajes("El Compromiso no tiene valores, no puede continuar", 0)
            Return 0
        End If

        Return 1

    End Function

    ''' <summary>
    ''' Approves a commitment. The approval dialog is prefilled with the stored fec_apr, and a blank
    ''' answer cancels. The period for the chosen date must be open, meaning VerificaPeriodoAbierto
    ''' returns nonzero. If prcomcer links exist, certificate balances are validated, consumed and
    ''' recalculated; otherwise budget balances are checked. The referenced movement is back-linked,
    ''' and header and detail are set to estado 3.
    ''' </summary>
    Function AprobarCompromisoNewVariasCE(ByVal sSigTip As String, ByVal nAcutip As Double, ByVal fFechaAprobPara As String)

        Dim fec_apr$
        Dim DtDato As DataTable

        cad$ = "select * from prcabmov where " & Funciones.GetEmp("", 0, 0, "") & " and sig_tip = '" & sSigTip & "' and acu_tip = " & nAcutip
        DtDato = Bdd.RetornaTabla(cad$)
        Dim des_fecha = vgFecha

        fec_apr$ = Funciones.FormatoFecha(DtDato.Rows(0)("fec_apr"))


        Si_Frm_Fecha_Aprobacion.Tag = fec_apr$
        Si_Frm_Fecha_Aprobacion.ShowDialog()
        fec_apr$ = Funciones.FormatoFecha(Si_Frm_Fecha_Aprobacion.Tag)
        Si_Frm_Fecha_Aprobacion.Close()
        If fec_apr$.Trim.Length = 0 Then Return 0

        Dim sSigTipCE As String
        Dim nAcutipCE As Double
        ' fec_apr and fec_apr$ name the same variable, so the period is taken for the date chosen
        ' in the dialog.
        Dim periodo As Double = Bdd.VerificaPeriodoAbierto(fec_apr)

        Dim dia = Date.Parse(fec_apr).Day

        If periodo = 0 Then Return 0

        sSigTipCE = Trim(Funciones.Nvl(DtDato.Rows(0)("sig_tipce"), ""))
        nAcutipCE = Val(Funciones.Nvl(DtDato.Rows(0)("acu_tipce"), 0))

        cad$ = " select count(*) as retorna from prcomcer where " & Funciones.GetEmp("", 0, 0, "") & " and acu_tip_co = " & nAcutip & " "

        Dim tiene_certificacion = Bdd.RetornaUnValor(cad$)
        ' The order matters. Validation sums the existing prcercom usage, so registering first
        ' would count this commitment twice. RegistroSaldos must run before GrabaSaldo, which
        ' subtracts those prcercom rows. Both must run before the detail lines get estado 3,
        ' because registration picks lines with estado < 3.
        If tiene_certificacion > 0 Then
            If ValidarSaldoCertificacionVariasCE(sSigTip, nAcutip, sSigTipCE, nAcutipCE) = 0 Then Return 0

            RegistroSaldosCertificacionVariasCE(sSigTip, nAcutip, sSigTipCE, nAcutipCE)
            GrabaSaldoCertificacionVariasCE(sSigTip, nAcutip, sSigTipCE, nAcutipCE)
        Else
            If AprobarCompromisoSinAsociacionCE(sSigTip, nAcutip, fec_apr$) = 0 Then Return 0
        End If


        Dim fecha_pos = Bdd.RetornaFechaServer(1)

        ' When acu_tip1 points to another movement, that movement's sig_tip1/acu_tip1 are set to
        ' this commitment, creating a reverse link.
        If Val(DtDato.Rows(0)("acu_tip1")) <> 0 Then
            cad$ = "update prcabmov set sig_tip1 = '" & sSigTip & "', acu_tip1 = " & Val(nAcutip) & " where " & Funciones.GetEmp("", 0, 0, "") & "  " & _
            "and sig_tip = '" & DtDato.Rows(0)("sig_tip1") & "' " &
            "and acu_tip = " & Val(DtDato.Rows(0)("acu_tip1")) & ""
            Bdd.EjecutarCadena(cad$, 0)
        End If

        cad$ = "update prcabmov set estado = 3, fec_apr = '" & fec_apr$ & "', periodo = " & periodo & " where " & Funciones.GetEmp("", 0, 0, "") &
               " and sig_tip = '" & sSigTip & "' and acu_tip = " & nAcutip & " "
        Bdd.EjecutarCadena(cad$, 0)

        ' fec_pos takes the server date from RetornaFechaServer, while fec_det takes the chosen
        ' approval date.
        cad$ = "update prdetmov set estado = 3, fec_det = '" & fec_apr$ & "', periodo = " & periodo & ", fec_pos = '" & fecha_pos & "' where " & Funciones.GetEmp("", 0, 0, "") &
                " and sig_tip = '" & sSigTip & "' and acu_tip = " & nAcutip & " "

        Bdd.EjecutarCadena(cad$, 0)
        'generar auditoria 
        Bdd.RegistraAuditoria("prcabmov", sSigTip, nAcutip, 3, 0)

        Return 1

    End Function

    ''' <summary>
    ''' Records certificate usage in prcercom. The insert has no column list, so cuenta lands in the
    ''' partida column by position. With exactly one link, the commitment's own nonzero lines with
    ''' estado &lt; 3 are stored under the header's certificate number nAcuTipCE. With any other
    ''' count, the nonzero estado 3 lines of every linked certificate are stored under their own
    ''' acu_tip, with acu_tip_co set to this commitment.
    ''' </summary>
    Sub RegistroSaldosCertificacionVariasCE(ByVal sSigTip As String, ByVal nAcutip As Double, ByVal sSigTipCE As String, ByVal nAcuTipCE As Double)

        Dim DtDato As DataTable

        Dim sSuperReintegro As Integer = 0


        cad$ = "	select count(*) as retorna from prcomcer where " & Funciones.GetEmp("", 0, 0, "") & " and acu_tip_co = " & nAcutip & " "

        Dim hay_certificacion = Funciones.Nvl(Bdd.RetornaUnValor(cad$), 0)
        If hay_certificacion = 1 Then
            cad$ = "insert into prcercom
            SELECT a.codemp, a.anio, " & nAcuTipCE & " as acu_tip, a.acu_tip as acu_tip_co, a.cuenta, a.val_cre AS valor  
            from prdetmov a  
            Where " & Funciones.GetEmp("", 0, 0, "") & "
            and a.estado < 3
            and a.sig_tip = '" & sSigTip & "'  
            and a.acu_tip = " & nAcutip & "
            and a.val_cre <> 0 
            order by 2, 3;"
        Else
            cad$ = "insert into prcercom
            SELECT a.codemp, a.anio, a.acu_tip as acu_tip, " & nAcutip & " as acu_tip_co, a.cuenta, a.val_cre AS valor  
            from prdetmov a  
            Where " & Funciones.GetEmp("", 0, 0, "") & "
            and a.estado = 3  
            and a.sig_tip = 'CE'  
            and a.acu_tip in(
	            select acu_tip_ce from prcomcer where " & Funciones.GetEmp("", 0, 0, "") & " and acu_tip_co = " & nAcutip & "  
            )  
            and a.val_cre <> 0 
            order by 2, 3;"
        End If

        Bdd.EjecutarCadena(cad$, 0)

    End Sub

    ''' <summary>
    ''' For each account of the commitment, the available amount is the total val_cert of all linked
    ''' estado 3 certificates minus their prcercom valor for that partida, with 0 passed to
    ''' Funciones.Nvl for a null sum. The commitment's account total is then subtracted. For
    ''' example, 1000 certified, 700 used and 350 requested gives -50, which fails. The loop
    ''' continues after a failure, so each short account gets its own message, and the function
    ''' returns 0 if any account failed.
    ''' </summary>
    Private Function ValidarSaldoCertificacionVariasCE(ByVal sSigTip As String, ByVal nAcutip As Double, ByVal sSigTipCE As String, ByVal nAcuTipCE As Double) As Integer

        Dim DtDato2 As DataTable

        Dim sCuenta As String
        Dim nAsocia As Double

        Dim nSaldoCE As Double

        cad$ = "select cuenta, asociac, cast(sum(val_cre) as double precision) as val_cre from prdetmov where " & Funciones.GetEmp("", 0, 0, "") & " " &
                "and sig_tip = '" & sSigTip & "' " &
                "and acu_tip = " & nAcutip & " " &
                "group by 1, 2 " &
                "order by 1, 2"

        RsTmp = Bdd.RetornaTabla(cad$)

        Dim nLuga As Integer = 1
        For fila As Integer = 0 To RsTmp.Rows.Count - 1


            sCuenta$ = RsTmp.Rows(fila)("cuenta").ToString.Trim
            nAsocia = Val(RsTmp.Rows(fila)("asociac"))

            Dim ad1 = " (select acu_tip_ce from prcomcer where " & Funciones.GetEmp("", 0, 0, "") & " and acu_tip_co = " & nAcutip & ") "
            Dim ad2 = "(select cast(sum(val_cert) as double precision) as val_cert from prdetmov a Where " & Funciones.GetEmp("a", 0, 0, "") & " " &
                        "and a.sig_tip = '" & sSigTipCE & "' " &
                        "and a.acu_tip in (" & ad1 & ") " &
                        "and a.cuenta = '" & sCuenta$ & "' " &
                        "and a.estado = 3) "


            cad$ = "select " & ad2 & " as val_cert, cast(sum(valor) as double precision) as valor " &
               "from prcercom a " &
               "Where " & Funciones.GetEmp("a", 0, 0, "") & " " &
               "And a.acu_tip in (" & ad1 & ") " &
               "And a.partida = '" & sCuenta$ & "'"

            DtDato2 = Bdd.RetornaTabla(cad$)

            Dim nTotCertificado = Funciones.Nvl(DtDato2.Rows(0)("val_cert"), 0)
            Dim nValorAcumulado = Funciones.Nvl(DtDato2.Rows(0)("valor"), 0)
            nSaldoCE = Math.Round((nTotCertificado - nValorAcumulado), 2)

            Dim nSaldoActual = Math.Round(Val(RsTmp.Rows(fila)("val_cre")), 2)

            Dim saldo As Double = Math.Round((nSaldoCE - nSaldoActual), 2)

            If saldo < 0 Then
                ' The message shows the amount available before this commitment, nSaldoCE, not the
                ' shortfall.
                Mensajes("No existe saldo en la partida: " & sCuenta$ & Chr(13) & "Saldo Actual: $ " & Funciones.FormatoNumeroSepara(nSaldoCE, 0), 0)
                nLuga = 0
            End If

        Next

        Return nLuga

    End Function
    ''' <summary>
    ''' Reverts an approved commitment to estado 2. It refuses if coasicom holds a positive amount
    ''' for this acu_tip_pr, and it asks for confirmation. It requires the period of the stored
    ''' fec_apr to be open. It then releases certificate usage, clears the back-link on the
    ''' referenced movement and writes an audit entry.
    ''' </summary>
    Function DesaprobarCompromiso(ByVal sSigTip As String, ByVal nAcutip As Double)

        cad$ = "select cast(sum(valor) as double precision) as retorna 
        from coasicom 
        where codemp = '" & vgEmpresa & "' and anio = " & vgAnio & " 
        and acu_tip_pr = " & nAcutip
        ' The coasicom check filters by acu_tip_pr only, not by sig_tip, and uses vgEmpresa/vgAnio
        ' directly instead of GetEmp.
        Dim totcoasi = Val(Bdd.RetornaUnValor(cad$))
        If totcoasi > 0 Then
            Mensajes("El Compromiso esta utilizado, no puede desaprobar", 0)
            Return 0
        End If

        If Mensajes("Desea desaprobar el Compromiso?", 1) = 7 Then Return 0
        cad$ = "select * from prcabmov where " & Funciones.GetEmp("", 0, 0, "") & " and sig_tip = '" & sSigTip & "' and acu_tip = " & nAcutip & " "
        Dim DtDato = Bdd.RetornaTabla(cad$)
        Dim fec_apr As Date = Funciones.FormatoFecha(DtDato.Rows(0)("fec_apr"))
        Dim periodo As Double = Bdd.VerificaPeriodoAbierto(fec_apr)
        Dim dia = fec_apr.Day
        Dim sSigTipCE As String
        Dim nAcutipCE As Double

        sSigTipCE = Funciones.Nvl(DtDato.Rows(0)("sig_tipce"), "").ToString.Trim
        nAcutipCE = DtDato.Rows(0)("acu_tipce")
        Dim pagosre = Funciones.Nvl(DtDato.Rows(0)("pagosre"), 0)
        ' The period check comes after the header is read but before anything is modified, so a
        ' closed period leaves all data unchanged.
        If periodo = 0 Then Return 0
        'Anular asociación de compromisos

        cad$ = "delete from prcercom where " & Funciones.GetEmp("", 0, 0, "") & " and acu_tip_co = " & nAcutip & " "
        Bdd.EjecutarCadena(cad$, 0)
        ' Deleting this commitment's prcercom rows first means the recalculation returns the
        ' released amounts to the certificates' val_cre. The prcomcer links themselves are kept.
        GrabaSaldoCertificacionVariasCE(sSigTip, nAcutip, sSigTipCE, nAcutipCE)

        If Val(DtDato.Rows(0)("acu_tip1")) <> 0 Then
            cad$ = "update prcabmov set sig_tip1 = '', acu_tip1 = 0 
            where " & Funciones.GetEmp("", 0, 0, "") & " 
            and sig_tip = '" & DtDato.Rows(0)("sig_tip1") & "' 
            and acu_tip = " & DtDato.Rows(0)("acu_tip1")
            Bdd.EjecutarCadena(cad$, 0)
        End If

        cad$ = "update prdetmov set estado = 2 where " & Funciones.GetEmp("", 0, 0, "") & " and sig_tip = '" & sSigTip & "' and acu_tip = " & nAcutip & " "
        Bdd.EjecutarCadena(cad$, 0)

        cad$ = "update prcabmov set estado = 2 where " & Funciones.GetEmp("", 0, 0, "") & " and sig_tip = '" & sSigTip & "' and acu_tip = " & nAcutip & " "
        Bdd.EjecutarCadena(cad$, 0)

        'Generar Auditoria
        Bdd.RegistraAuditoria("prcabmov", sSigTip, nAcutip, 2, 1)

        Mensajes("Compromiso Desaprobado", 0)

        Return 1

    End Function

    ''' <summary>
    ''' Recalculates the remaining balance of every CE certificate linked to the commitment through
    ''' prcomcer. For each certificate and account, val_cre is set to max(val_cert) minus the summed
    ''' prcercom valor; for example, 1000 certified with 650 used gives 350. The certificate
    ''' header's tot_cre is then reset to the sum of its lines, with tot_deb set to 0. It returns 1.
    ''' </summary>
    Function GrabaSaldoCertificacionVariasCE(ByVal sSigTip As String, ByVal nAcutip As Double, ByVal sSigTipCE As String, ByVal nAcuTipCE As Double) As Integer

        Dim DtDato As DataTable

        Dim sCuenta As String
        Dim nAsocia As Double

        Dim tot_cre As String
        Dim nSaldoActual As Double

        tot_cre = " (select acu_tip_ce from prcomcer where " & Funciones.GetEmp("", 0, 0, "") & " and acu_tip_co = " & nAcutip & ") "
        cad$ = "select cuenta, asociac, acu_tip, cast(sum(val_cre) as double precision) as val_cre from prdetmov where " & Funciones.GetEmp("", 0, 0, "") & " " &
                "and sig_tip = '" & sSigTipCE & "' " &
                "and acu_tip in (" & tot_cre & ") " &
                "group by 1, 2, 3 " &
                "order by 1, 2"

        RsTmp = Bdd.RetornaTabla(cad$)

        Dim nLuga As Integer = 1
        For fila As Integer = 0 To RsTmp.Rows.Count - 1

            sCuenta$ = RsTmp.Rows(fila)("cuenta").ToString.Trim
            nAsocia = Val(RsTmp.Rows(fila)("asociac"))
            ' nAcuTipCE is overwritten from each row, so the value passed in by the caller does
            ' not affect which certificates are updated.
            nAcuTipCE = RsTmp.Rows(fila)("acu_tip")

            ' The left join keeps certificates with no usage, giving a null sum that Nvl turns
            ' into 0, so the balance equals the full val_cert.
            cad$ = "select max(a.val_cert) as val_cert, sum(b.valor) as valor from prdetmov a " &
                    "left join prcercom b on a.codemp = b.codemp and a.anio = b.anio and a.acu_tip = b.acu_tip and a.cuenta = b.partida " &
                    "Where " & Funciones.GetEmp("a", 0, 0, "") & " " &
                    "and a.sig_tip = '" & sSigTipCE & "' " &
                    "and a.acu_tip = " & nAcuTipCE & " " &
                    "and cuenta = '" & sCuenta$ & "'"


            DtDato = Bdd.RetornaTabla(cad$)
            Dim nTotCertificado = Funciones.Nvl(DtDato.Rows(0)("val_cert"), 0)
            Dim nValorAcumulado = Funciones.Nvl(DtDato.Rows(0)("valor"), 0)
            nSaldoActual = Math.Round((nTotCertificado - nValorAcumulado), 2)


            cad$ = "update prdetmov set val_cre = " & nSaldoActual & " " &
                        "where " & Funciones.GetEmp("", 0, 0, "") & " " &
                        "and sig_tip = '" & sSigTipCE & "' " &
                        "and acu_tip = " & nAcuTipCE & " " &
                        "and cuenta = '" & sCuenta$ & "'"

            Bdd.EjecutarCadena(cad$, 0)

            cad$ = "select cast(sum(val_cre) as double precision) as retorna from prdetmov where " & Funciones.GetEmp("", 0, 0, "") & " " &
                "and sig_tip = '" & sSigTipCE & "' " &
                "and acu_tip = " & nAcuTipCE
            ' The header total is recomputed after every account update, so after the last row of
            ' a certificate it reflects all of that certificate's updated lines.
            Dim tot_cer As Double = Bdd.RetornaUnValor(cad$)

            cad$ = "update prcabmov set tot_deb = 0, tot_cre = " & tot_cer & " where " & Funciones.GetEmp("", 0, 0, "") & " " &
                "and sig_tip = '" & sSigTipCE & "' " &
                "and acu_tip = " & nAcuTipCE

            Bdd.EjecutarCadena(cad$, 0)

        Next

        Return nLuga

    End Function

    ''' <summary>
    ''' Approves a commitment without any certificate handling. It follows the same confirmation,
    ''' date dialog and open-period steps as AprobarCompromisoNewVariasCE. It checks balances
    ''' through Pr_Mdl_Certificaciones_Presupuestarias.ValidarSaldoPartidaPrincipal, sets detail and
    ''' then header to estado 3, audits, and back-links the movement referenced by acu_tip1.
    ''' </summary>
    Function AprobarComprimisoNormal(ByVal sSigTip As String, ByVal nAcutip As Double)

        If ValidarDatosCompromiso(sSigTip, nAcutip) = 0 Then Return 0
        If Mensajes("Desea aprobar el Compromiso?", 1) = 7 Then Return 0
        Dim fec_apr As String, DtDato As DataTable
        cad$ = "select * from prcabmov where " & Funciones.GetEmp("", 0, 0, "") & " and sig_tip = '" & sSigTip & "' and acu_tip = " & nAcutip & ""
        DtDato = Bdd.RetornaTabla(cad$)

        fec_apr$ = Funciones.FormatoFecha(DtDato.Rows(0)("fec_apr"))
        Si_Frm_Fecha_Aprobacion.Tag = fec_apr$
        Si_Frm_Fecha_Aprobacion.ShowDialog()
        fec_apr$ = Funciones.FormatoFecha(Si_Frm_Fecha_Aprobacion.Tag)
        Si_Frm_Fecha_Aprobacion.Close()

        If fec_apr$.Trim.Length = 0 Then Return 0

        Dim periodo As Double = Bdd.VerificaPeriodoAbierto(fec_apr)
        Dim dia = Date.Parse(fec_apr).Day

        If periodo = 0 Then Return 0

        'SALDO DE PARTIDAS
        If Pr_Mdl_Certificaciones_Presupuestarias.ValidarSaldoPartidaPrincipal(sSigTip, nAcutip) = 0 Then Return 0

        Dim fecha_pos = Bdd.RetornaFechaServer(1)


        cad$ = "update prdetmov set estado = 3, fec_det = '" & fec_apr$ & "', periodo = " & periodo & ", fec_pos = '" & fecha_pos & "' where " & Funciones.GetEmp("", 0, 0, "") &
               " and sig_tip = '" & sSigTip & "' and acu_tip = " & nAcutip
        Bdd.EjecutarCadena(cad$, 0)

        cad$ = "update prcabmov set estado = 3, fec_apr = '" & fec_apr$ & "', periodo = " & periodo & " where " & Funciones.GetEmp("", 0, 0, "") &
               " and sig_tip = '" & sSigTip & "' and acu_tip = " & nAcutip
        Bdd.EjecutarCadena(cad$, 0)

        'generar auditoria 
        Bdd.RegistraAuditoria("prcabmov", sSigTip, nAcutip, 3, 1)

        If Val(DtDato.Rows(0)("acu_tip1")) <> 0 Then
            cad$ = "update prcabmov set sig_tip1 = '" & sSigTip & "', acu_tip1 = " & Val(nAcutip) & " where " & Funciones.GetEmp("", 0, 0, "") & "  " & _
                "and sig_tip = '" & DtDato.Rows(0)("sig_tip1") & "' " &
                "and acu_tip = " & Val(DtDato.Rows(0)("acu_tip1")) & ""
            Bdd.EjecutarCadena(cad$, 0)
        End If

        Return 1

    End Function

    ''' <summary>
    ''' The result comes solely from ValidarSaldoCompromiso. fFechaAprob must be a date string that
    ''' Date.Parse accepts; the caller passes the already non-blank dialog date.
    ''' </summary>
    Function AprobarCompromisoSinAsociacionCE(ByVal sSigTip As String, ByVal nAcutip As Double, ByVal fFechaAprob As String, Optional ByVal nNoMensaje As Integer = 0)

        Dim DtDato As New DataTable
        cad$ = "select a.* from prdetmov a where " & Funciones.GetEmp("a", 0, 0, "") & " " &
                "and a.sig_tip = '" & sSigTip & "' " &
                "and a.acu_tip = " & nAcutip & " "
        DtDato = Bdd.RetornaTabla(cad$)

        Dim totcompro, nNumMes As Double
        nNumMes = Date.Parse(fFechaAprob).Month

        'SALDO DE PARTIDAS
        If ValidarSaldoCompromiso(sSigTip, nAcutip) = 0 Then Return 0

        Return 1

    End Function

    ''' <summary>
    ''' For each account of the commitment, the rounded current budget balance from
    ''' Pr_Mdl_Presupuesto.RetornaSaldoActualPre is reduced by the commitment's account total. For
    ''' example, a balance of 500 against 620 requested gives -120, so the account is listed. All
    ''' failing accounts are collected and shown together in one dialog. The function returns 0 if
    ''' any account failed, and 1 when there are no detail rows.
    ''' </summary>
    Private Function ValidarSaldoCompromiso(ByVal sSigTip As String, ByVal nAcutip As Double) As Integer

        Dim DtDato As New DataTable
        cad$ = "select cuenta, asociac, cast(sum(val_cre) as double precision) as val_cre from prdetmov where " & Funciones.GetEmp("", 0, 0, "") & " " &
                "and sig_tip = '" & sSigTip & "' " &
                "and acu_tip = " & nAcutip & " " &
                "group by 1, 2 " &
                "order by 1, 2"

        DtDato = Bdd.RetornaTabla(cad$)

        Dim sCuenta As String

        Dim nAsocia As Object
        Dim nValorAnterior As Double
        Dim nValorAcumulado As Double
        Dim nValorActual As Double
        Dim nSaldoActual As Double
        Dim nSaldo As Double
        Dim nLuga As Integer = 1
        Dim erSaldoP = ""
        If DtDato.Rows.Count > 0 Then
            For fila As Integer = 0 To DtDato.Rows.Count - 1
                sCuenta$ = DtDato.Rows(fila)("cuenta").ToString.Trim
                nAsocia = DtDato.Rows(fila)("asociac")

                ' Both values are reset to 0 before each call, so a value left over from the
                ' previous account is never passed in.
                nValorAnterior = 0 : nValorAcumulado = 0
                nSaldoActual = Round(Pr_Mdl_Presupuesto.RetornaSaldoActualPre(sCuenta, 1, nValorAnterior, nValorAcumulado, 0), 2)
                nValorActual = Funciones.Round(Val(DtDato.Rows(fila)("val_cre")), 2)

                nSaldo = Funciones.Round((nSaldoActual - nValorActual), 2)

                If nSaldo < 0 Then
                    ' Each entry is ended with Chr(13) so the dialog text box shows one account
                    ' per line.
                    erSaldoP = erSaldoP + sCuenta & " - Saldo Actual: $ " &
                       Funciones.FormatoNumeroSepara(nSaldoActual, 0) & Chr(13)
                    nLuga = 0
                End If
            Next
            If nLuga = 0 Then
                Pr_Frm_Mensaje_Partidas_Sin_Saldo.TxtListaPartidas.Text = erSaldoP
                Pr_Frm_Mensaje_Partidas_Sin_Saldo.ShowDialog()
            End If
        End If

        Return nLuga

    End Function


End Module
