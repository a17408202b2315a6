Module Pr_Mdl_Certificaciones_Presupuestarias
    ''' <summary>
    ''' Returns 0 on refusal, no detail, cancelled date, closed period or insufficient balance, and
    ''' 1 after setting state 3. A nonzero nValidaSaldos skips the balance check.
    ''' </summary>
    Public Function AprobarCertificacionSinAfectacion(nAcutip As Double, Optional nValidaSaldos As Integer = 0)
        Dim RsTmp As New DataTable
        Dim sFecha$
        Dim nPeriodo As Double
        If Funciones.Mensajes("Desea aprobar la Certificación SIN Afectación Presupuestaria", 1) = vbNo Then Return 0 'Si no desa aprobar el documneto, se sale de la funcion
        cad = "select * from prcercab where " & GetEmp("", 0, 0, "") & " and acu_tip = " & nAcutip & " "
        RsTmp = RetornaTabla(cad)
        'verifica que si hayan movimientos en prcerdet
        cad = "select count(*) as retorna from prcerdet where " & GetEmp("", 0, 0, "") & " and acu_tip = " & nAcutip & " "
        Dim nRes = RetornaUnValor(cad)
        If nRes = 0 Then
            Funciones.Mensajes("No hay detalle, verifique por favor", 0)
            Return 0
        End If
        ' The header must exist; Rows(0) on an empty table throws before any change is made.
        sFecha = FormatoFecha(RsTmp.Rows(0)("fec_apr"))
        ' The dialog's Tag carries the default date in and the chosen date out. An empty result
        ' means the user cancelled.
        Si_Frm_Fecha_Aprobacion.Tag = sFecha
        Si_Frm_Fecha_Aprobacion.ShowDialog()
        sFecha = FormatoFecha(Si_Frm_Fecha_Aprobacion.Tag)
        Si_Frm_Fecha_Aprobacion.Close()
        If sFecha.Trim.Length = 0 Then Return 0
        ' Verifica que el periodo este abierto sino sale del proceso
        Dim nRetorna = VerificaPeriodoAbierto(Date.Parse(sFecha))
        Dim dia = Date.Parse(sFecha).Day
        If nRetorna = 0 Then Return 0
        'Verifica saldo de las partidas sólo si este metodo se activó desde el compromiso
        nPeriodo = Month(sFecha)
        nRetorna = nPeriodo
        If nValidaSaldos = 0 Then 'Valida saldos de partidas sólo si no se ejecuta pr_Grabar_CE de Compromisos
            If ValidarSaldoCertificacionSinAfectacion("CT", nAcutip) = 0 Then Return 0
        End If
        Dim nFecha = FormatoFecha(sFecha)
        cad = "update prcercab set estado = 3, fec_apr = '" & nFecha & "' " &
              "where " & GetEmp("", 0, 0, "") & " and acu_tip = " & nAcutip & " "
        EjecutarCadena(cad, 0)
        'marca como aprobado en el movimiento
        ' Registra auditoria
        RegistraAuditoria("prcercab", "CT", nAcutip, 3, 0)
        Funciones.Mensajes("Aprobación de la Certificación SIN Afectación Presupuestaria realizada", 0)
        Return 1 'Proceso realizado con exito
    End Function

    Private Function ValidarSaldoCertificacionSinAfectacion(sSigTip As String, nAcutip As Double) As Integer
        Dim sPartida$
        Dim nSaldo As Double
        Dim nRetorna = 1
        Dim nCertificado As Double = 0, nSaldoTotal As Double = 0
        'Validacion de los valores certificados
        cad = "select partida, cast(sum(valor) as double precision) as val_cre from prcerdet where " & GetEmp("", 0, 0, "") & " " &
              "and acu_tip = " & nAcutip & " " &
              "group by 1 " &
              "order by 1"
        Dim RsTmp = RetornaTabla(cad)
        If RsTmp.Rows.Count > 0 Then
            For k = 0 To RsTmp.Rows.Count - 1
                sPartida = RsTmp.Rows(k)("partida").ToString.Trim
                Dim nPartidaPadre As Double = 0
                Dim nSaldoPadre As Double = 0
                nSaldo = Round(Pr_Mdl_Presupuesto.RetornaSaldoActualPre(sPartida, 1, nPartidaPadre, nSaldoPadre, 0), 2)
                nCertificado = Round(Val(RsTmp.Rows(k)("val_cre")), 2)
                nSaldoTotal = Round(nSaldo - nCertificado, 2)
                ' Each short partida gets its own message, but the loop keeps checking the rest.
                ' Example: balance 500 with 650 certified fails. The result is 0 if any partida
                ' failed.
                If nCertificado > nSaldo Then
                    Funciones.Mensajes("No existe saldo en la partida: " & sPartida & vbCr & "Saldo Actual: $ " & FormatoNumeroSepara(nSaldo, 0), 0)
                    nRetorna = 0
                End If
            Next
        End If
        Return nRetorna
    End Function

    Public Function DesaprobarCertificacionSinAfectacion(nAcutip As Double)
        Dim sFechaD As Date
        Dim nPeriodo As Double
        Dim RsTmp As New DataTable
        Dim cTituloCT As String = " la Certificación SIN Afectación Presupuestaria"
        If Funciones.Mensajes("Desea desaprobar " & cTituloCT & "?", 1) = vbNo Then Return 0
        'INICIA LA DESAPROBACION DEL REGISTRO
        'OBTIENE EL ACUMULADO DEL COMPROMISO 
        cad = "select * from prcercab where " & GetEmp("", 0, 0, "") & " and acu_tip = " & nAcutip & " "
        RsTmp = RetornaTabla(cad)
        sFechaD = FormatoFecha(RsTmp.Rows(0)("fec_apr"))
        'verifica periodo abierto
        Dim nRetorna = VerificaPeriodoAbierto(sFechaD)
        Dim dia = sFechaD.Day
        If nRetorna = 0 Then Return 0
        nPeriodo = sFechaD.Month
        nRetorna = nPeriodo
        'el estado requerido es 2
        cad = "update prcercab set estado = 2 " &
              "where " & GetEmp("", 0, 0, "") & " and acu_tip = " & nAcutip & " "
        EjecutarCadena(cad, 0)
        ' Registra auditoria
        RegistraAuditoria("prcercab", "CT", nAcutip, 2, 0)
        Funciones.Mensajes("Desaprobada " & cTituloCT, 0)
        Return 1 'proceso realizado con exito
    End Function

    Public Function AnularCertificacionSinAfectacion(nAcutip As Double)
        Dim RsTmp As New DataTable
        Dim sFechaD As Date
        Dim nDia As Integer
        Dim nPeriodo As Double
        Dim cTituloCT As String = " la Certificación SIN Afectación Presupuestaria"
        If Funciones.Mensajes("Desea Anular " & cTituloCT & "?", 1) = vbNo Then Return 0
        'INICIA LA ANULACION DEL REGISTRO
        'obtiene el acumulado del compromiso 
        cad = "select * from prcercab where " & GetEmp("", 0, 0, "") & " and acu_tip = " & nAcutip & " "
        RsTmp = RetornaTabla(cad)
        'busca la fecha del asiento aprobada
        sFechaD = FormatoFecha(RsTmp.Rows(0)("fec_apr"))
        nDia = sFechaD.Day
        nPeriodo = Month(sFechaD)
        Dim nRetorna = nPeriodo
        ' Unlike approval and unapproval, no open-period check is made here. The header goes to
        ' state 6 whatever its current state.
        cad = "update prcercab set estado = 6 " &
              "where " & GetEmp("", 0, 0, "") & " and acu_tip = " & nAcutip & " "
        EjecutarCadena(cad, 0)
        ' Registra auditoria
        RegistraAuditoria("prcercab", "CT", nAcutip, 6, 0)
        Funciones.Mensajes("Anulada " & cTituloCT, 0)
        Return 1 'Proceso realizado con exito
    End Function

    Public Function AprobarCertificaciones(sSigTip As String, nAcutip As Double)
        'Aprueba la certificacion al estado 3 previa la validacion de los datos 
        '1.- valida los datos del movimiento
        '2.-Pregunta si desea aprobar la certificacion 
        '3.-Pide que se seleccione la fecha a aprobarse en el asiento
        '4.-Verifica que el periodo que se aprueba este abierto

        '5.-Actualiza el periodo en los encabezados DETMOV
        If ValidarDatosCertificado(sSigTip, nAcutip) = 0 Then Return 0
        'Pregunta si se va aprobar la certificacion
        If Funciones.Mensajes("Desea aprobar la certificación?", 1) = vbNo Then Return 0
        'busca informacion de la cabecera para ver si hay un acumulado anterior
        cad = "select * from prcabmov where " & GetEmp("", 0, 0, "") & " and sig_tip = '" & SqlTexto(sSigTip) & "' and acu_tip = " & nAcutip
        Dim RsTmp = RetornaTabla(cad)
        'Selecciona la fecha a aprobarse el documento
        Dim sFechacad As String = FormatoFecha(RsTmp.Rows(0)("fec_apr"))
        Si_Frm_Fecha_Aprobacion.Tag = sFechacad
        Si_Frm_Fecha_Aprobacion.ShowDialog()
        sFechacad = FormatoFecha(Si_Frm_Fecha_Aprobacion.Tag)
        Si_Frm_Fecha_Aprobacion.Close()
        If sFechacad.Trim.Length = 0 Then Return 0
        'verifico que el periodo este abierto
        Dim nPeriodo As Double = VerificaPeriodoAbierto(sFechacad)
        Dim dia = Date.Parse(sFechacad).Day
        If nPeriodo = 0 Then Return 0
        'Verifica que exista el saldo de la partiad para aprobar la certificacion
        If ValidarSaldoPartidaPrincipal(sSigTip, nAcutip) = 0 Then Return 0
        ' fec_pos stores the server time of approval, separate from the approval date the user
        ' chose.
        Dim nFechaServer = RetornaFechaServer(1)
        cad = "update prdetmov set estado = 3, fec_det = '" & sFechacad & "', periodo = " & nPeriodo & ", fec_pos = '" & nFechaServer & "' " &
              "where " & GetEmp("", 0, 0, "") & " and sig_tip = '" & SqlTexto(sSigTip) & "' and acu_tip = " & nAcutip
        EjecutarCadena(cad, 0)
        'Actualiza el estado a ejecucion 
        cad = "update prcabmov set estado = 3, fec_apr = '" & sFechacad & "', periodo = " & nPeriodo & " " &
              "where " & GetEmp("", 0, 0, "") & " and sig_tip = '" & SqlTexto(sSigTip) & "' and acu_tip = " & nAcutip
        EjecutarCadena(cad, 0)
        ' Registra auditoria
        RegistraAuditoria("prcabmov", sSigTip, nAcutip, 3, 1)
        'si no es certificacion directa,
        'Acutip1 y Sigtip1 contiene los datos de la certificada
        If Not Val(RsTmp.Rows(0)("acu_tip1")) = 0 Then
            cad = "update prcabmov set sig_tip1 = '" & SqlTexto(sSigTip) & "', acu_tip1 = " & Val(nAcutip) & " " &
                  "where " & GetEmp("", 0, 0, "") & "  " &
                  "and sig_tip = '" & SqlTexto(RsTmp.Rows(0)("sig_tip1")) & "' " &
                  "and acu_tip = " & Val(RsTmp.Rows(0)("acu_tip1"))
            EjecutarCadena(cad, 0)
        End If
        Return 1

    End Function

    Private Function ValidarDatosCertificado(sSigTip As String, nAcutip As Double) As Object
        Dim sCampoValor = "val_cert"
        cad = "select cast(sum(val_deb) as double precision) as val_deb, 
        cast(sum(val_cert) as double precision) as val_cre from prdetmov a where " & GetEmp("a", 0, 0, "") & " " &
              "and a.sig_tip = '" & SqlTexto(sSigTip) & "' " &
              "and a.acu_tip = " & nAcutip
        RsTmp = RetornaTabla(cad)
        Dim nValorDebe = Math.Round(Nvl(RsTmp.Rows(0)("val_deb"), 0), 2)
        Dim nValorHaber = Math.Round(Nvl(RsTmp.Rows(0)("val_cre"), 0), 2)
        ' Only the certified total matters here; zero means there is nothing to approve.
        If nValorHaber = 0 Then
            Funciones.Mensajes(" la Certificación no tiene valores, no puede continuar", 0)
            Return 0
        End If
        Return 1
    End Function

    Public Function ValidarSaldoPartidaPrincipal(sSigTip As String, nAcutip As Double) As Integer
        Dim sPartida$
        Dim nSaldo As Double
        Dim nRetorna As Integer = 1
        Dim nValorCert As Double
        Dim nValorCompr As Double
        Dim cErrores As String = ""
        cad = "select cuenta, asociac, cast(sum(val_cre) as double precision) as val_cre from prdetmov where " & GetEmp("", 0, 0, "") & " " &
              "and sig_tip = '" & SqlTexto(sSigTip) & "' " &
              "and acu_tip = " & nAcutip & " " &
              "group by 1, 2 " &
              "order by 1, 2"
        RsTmp = RetornaTabla(cad)
        If RsTmp.Rows.Count > 0 Then
            For k = 0 To RsTmp.Rows.Count - 1
                sPartida = RsTmp.Rows(k)("cuenta").ToString.Trim
                Dim nAsociac = RsTmp.Rows(k)("asociac")
                'Verifica que exista el saldo en prdetmovhis, sino manda mensaje y no permite aprobar   
                nValorCert = 0
                nValorCompr = 0
                Dim nCertificado As Double
                nSaldo = Math.Round(Pr_Mdl_Presupuesto.RetornaSaldoActualPre(sPartida, 1, nValorCert, nValorCompr, 0), 2)
                nCertificado = Math.Round(Val(RsTmp.Rows(k)("val_cre")), 2)
                Dim nSaldoTotal As Double = Math.Round(nSaldo - nCertificado, 2)
                ' Two checks per partida. First, committed plus this certification must not exceed
                ' nValorCert: 400 + 700 = 1100 > 1000 fails. Second, the balance minus this
                ' certification must not fall below zero: 500 - 650 fails.
                Dim nValorTot = Math.Round(nValorCompr + nCertificado, 2)
                If nValorTot > nValorCert Then
                    cErrores += sPartida & " - Saldo Actual: $" & FormatoNumeroSepara(nSaldo, 0) & vbCr
                    nRetorna = 0
                Else
                    If nSaldoTotal < 0 Then
                        cErrores += sPartida & " - Saldo Actual: $" & FormatoNumeroSepara(nSaldo, 0) & vbCr
                        nRetorna = 0
                    End If
                End If
            Next
        End If
        ' Every failing partida is gathered and shown in one dialog rather than stopping at the
        ' first one.
        If cErrores.Trim.Length > 0 Then
            Pr_Frm_Mensaje_Partidas_Sin_Saldo.TxtListaPartidas.Text = cErrores
            Pr_Frm_Mensaje_Partidas_Sin_Saldo.ShowDialog()
            nRetorna = 0 'proceso con error por falta de saldos 
        End If
        Return nRetorna
    End Function

    Public Function DesaprobarCertificaciones(sSigTip As String, nAcutip As Double)
        Dim sFechaD As String
        Dim RsTmp As DataTable
        Dim RsTmp1 As DataTable
        ' Unapproval is refused while a commitment in prcomcer uses this certification. The check
        ' runs before the confirmation prompt, and the message shows that commitment's number.
        cad = "select acu_tip_co as retorna
        from prcomcer
        where " & GetEmp("", 0, 0, "") & "
        and acu_tip_ce = " & nAcutip & " "
        Dim nRes = Val(Nvl(RetornaUnValor(cad), 0))
        If nRes > 0 Then
            Funciones.Mensajes("No se puede desaprobar la Certificación porque está utilizada en el Compromiso " & nRes & "", 0)
            Return 0
        End If
        If Funciones.Mensajes("Desea desaprobar la Certificación?", 1) = vbNo Then Return 0
        'INICIA LA DESAPROBACION DEL REGISTRO
        cad = "select * from prcabmov where " & GetEmp("", 0, 0, "") & " and sig_tip = '" & SqlTexto(sSigTip) & "' and acu_tip = " & nAcutip
        RsTmp = RetornaTabla(cad)
        cad = "select * from prdetmov where " & GetEmp("", 0, 0, "") & " and sig_tip = '" & SqlTexto(sSigTip) & "' and acu_tip = " & nAcutip
        RsTmp1 = RetornaTabla(cad)
        sFechaD = FormatoFecha(RsTmp.Rows(0)("fec_apr"))
        ' The approval date's period must still be open to unapprove.
        Dim nRetorna As Double = VerificaPeriodoAbierto(sFechaD)
        If nRetorna = 0 Then Return 0
        Dim dia = Date.Parse(sFechaD)
        Dim sSigtipCE As String = Nvl(RsTmp.Rows(0)("sig_tipce"), "")
        Dim nAcutipCE As Double = RsTmp.Rows(0)("acu_tipce")
        'Actualiza al estado 2
        cad = "update prdetmov set estado = 2 " &
              "where " & GetEmp("", 0, 0, "") & " and sig_tip = '" & SqlTexto(sSigTip) & "' " &
              "and acu_tip = " & nAcutip
        EjecutarCadena(cad, 0)
        cad = "update prcabmov set estado = 2 " &
              "where " & GetEmp("", 0, 0, "") & " and sig_tip = '" & SqlTexto(sSigTip) & "' and acu_tip = " & nAcutip
        EjecutarCadena(cad, 0)
        'Registra auditoria en tabla prauditc
        RegistraAuditoria("prcabmov", sSigTip, nAcutip, 2, 1)
        Dim sSigTip1 As String = RsTmp.Rows(0)("sig_tip1").ToString.Trim
        Dim nAcuTip1 = Val(RsTmp.Rows(0)("acu_tip1"))
        If Not nAcuTip1 = 0 Then
            'Si no es certificacion directa, limpia la referencia en la certificacion
            cad = "update prcabmov set sig_tip1 = '', acu_tip1 = 0 where " & GetEmp("", 0, 0, "") &
            " and sig_tip = '" & SqlTexto(sSigTip1) & "' and acu_tip = " & nAcuTip1 & " "
            EjecutarCadena(cad, 0)
        End If
        'Elimina el ACU_TIPCE de la tabla PRCERCOM 
        cad = "delete from prcercom where " & GetEmp("", 0, 0, "") & " and acu_tip = " & nAcutipCE & " and acu_tip_co = " & nAcutip & ""
        EjecutarCadena(cad, 0)
        Funciones.Mensajes("Desaprobada la Certificación", 0)
        Return 1 'proceso realizado con exito
    End Function

    Public Function GrabaSaldoCertificacion(sSigTip As String, nAcutip As Double, sSigTipCE As String, nAcuTipCE As Double) As Integer
        Dim nRetorna As Integer = 1  ' Proceso realizado con exito el valor cero es error.
        ' primer busca los saldos de la ceorte 
        cad = "select cuenta, asociac, cast(sum(val_cre) as double precision) as val_cre from prdetmov where " & GetEmp("", 0, 0, "") & " " &
              "and sig_tip = '" & SqlTexto(sSigTip) & "' " &
              "and acu_tip = " & nAcutip & " " &
              "group by 1, 2 " &
              "order by 1, 2"
        RsTmp = RetornaTabla(cad)
        If RsTmp.Rows.Count > 0 Then
            For k = 0 To RsTmp.Rows.Count - 1
                Dim sPartida = RsTmp.Rows(k)("cuenta").ToString.Trim
                Dim nAsociac = RsTmp.Rows(k)("asociac")
                'Busca el valor de la certificacion en prdetmov
                cad = "select max(val_cert) as val_cert, sum(valor) as valor from prdetmov a left join prcercom b on a.codemp = b.codemp and a.anio = b.anio and a.acu_tip = b.acu_tip and a.cuenta = b.partida Where " & GetEmp("a", 0, 0, "") & " " &
                      "and a.sig_tip = '" & SqlTexto(sSigTipCE) & "' " &
                      "and a.acu_tip = " & nAcuTipCE & " " &
                      "and cuenta = '" & SqlTexto(sPartida) & "'"
                Dim RsTmp1 = RetornaTabla(cad)
                Dim nValorCert = Nvl(RsTmp1.Rows(0)("val_cert"), 0)
                Dim nValor = Nvl(RsTmp1.Rows(0)("valor"), 0)
                Dim nSaldoTotal As Double
                nSaldoTotal = Math.Round((nValorCert - nValor), 2)
                cad = "update prdetmov set val_cre = " & nSaldoTotal & " where " & GetEmp("", 0, 0, "") & " " &
                      "and sig_tip = '" & SqlTexto(sSigTipCE) & "' " &
                      "and acu_tip = " & nAcuTipCE & " " &
                      "and cuenta = '" & SqlTexto(sPartida) & "'"
                EjecutarCadena(cad, 0)
            Next
        End If
        'aplica el saldo al compromiso
        'busca el valor a aplicar en la cabecera del compromiso
        cad = "select cast(sum(val_cre) as double precision) as retorna from prdetmov where " & GetEmp("", 0, 0, "") & " " &
              "and sig_tip = '" & SqlTexto(sSigTipCE) & "' " &
              "and acu_tip = " & nAcuTipCE
        Dim vCompromiso = RetornaUnValor(cad)
        cad = "update prcabmov set tot_deb = 0, tot_cre = " & vCompromiso & " , cur = '' " &
              "where " & GetEmp("", 0, 0, "") & " " &
              "and sig_tip = '" & SqlTexto(sSigTipCE) & "' " &
              "and acu_tip = " & nAcuTipCE
        EjecutarCadena(cad, 0)
        ' Always returns 1; nothing above sets a failure value.
        Return nRetorna
    End Function

    Public Function AnularCertificacion(sSigTip As String, nAcutip As Double)
        'PARA ANULAR, SE INSERTAN LOS REGISTROS DE LAS TABLAS PRCABMOV y PRDETMOV CON UNA NUEVA SECUENCIA Y VALORES EN NEGATIVO
        Dim nAcutipH As Double
        nAcutipH = RetornaSecuencia(sSigTip)
        Dim nPeriodo As Integer, dFechasis As Object
        nPeriodo = Date.Parse(vgFecha).Month
        dFechasis = RetornaFechaServer(0)
        Dim cobserva = ""
        Dim cPagado = ""
        ' Only for the company whose RUC matches, observa joins the header column list and pagado
        ' joins the detail column list. Both inserts are positional, so these fragments must
        ' follow the table column order.
        If RetornaRucEmpresa() = "0760000180001" Then
            cobserva = " observa, " 'solo esta empresa manejaba data de observaciones en la cabecera
            cPagado = " pagado, "
        End If
        'Ingresa los datos del compromiso en la TABLA HISTORICA
        cad = "insert into prcabmov select codemp, anio, sig_tip, " & nAcutipH & " as acu_tip, ucodemp, uanio, num_com, des_cab, 0 as tot_deb, 0 as tot_cre, totinid, totinic, '" & dFechasis & "' as fec_asi, '" & dFechasis & "' as fec_apr, fec_anu, " & vgCodUsu & " as cre_por, '" & dFechasis & "' as fec_cre, '' as fec_mod, 0 as mod_por, 2 as estado, " & nPeriodo & " as periodo, nropagos, " &
              "pagosre, incremen, comprom, sig_tip as sig_tip1, acu_tip as acu_tip1, estadono, 1 as liquida, " &
              "departam, solicita, cedruc, tipopro, retfte, retiva, cur, " & cobserva & " pagado, " &
              "recaudad, sig_tipce, acu_tipce " &
              "From prcabmov " &
              "Where " & GetEmp("", 0, 0, "") & " " &
              "and estado = 3 " &
              "and sig_tip = '" & SqlTexto(sSigTip) & "' " &
              "and acu_tip = " & nAcutip
        EjecutarCadena(cad, 0)
        'INICIA EL PROCESO DE ANULACION DEL CERTIFICADO Y COPIA LOS DETALLES EN LAS TABLAS HISTORICO
        cad = "insert into prdetmov SELECT codemp, anio, sig_tip, " & nAcutipH & " as acu_tip, sec_det, ycodemp, yanio, ysig_tip, " & nAcutipH & " as yacu_tip, " &
              "cuenta, val_deb, val_cre * -1 as val_cre, '" & dFechasis & "' as fec_det, cod_cli, fec_pos, " &
              "nroctac, nro_che, tip_com, " & vgCodUsu & " as cre_por, '" & dFechasis & "' as fec_cre, 0 as mod_por, '' as fec_mod, " &
              "des_det, 2 as estado, periodo, factura, asociac, devengad, saldo, " &
              "pagado , recaudad, " & cPagado & " val_cert * -1 AS  val_cert " &
              "From prdetmov " &
              "Where " & GetEmp("", 0, 0, "") & " " &
              "and estado = 3 " &
              "and sig_tip = '" & SqlTexto(sSigTip) & "' " &
              "and acu_tip = " & nAcutip & " " &
              "order by sec_det"
        EjecutarCadena(cad, 0)
        'Actualizar el cuadro de Saldos por compromiso
        RegistraAuditoria("prcabmov", sSigTip, nAcutipH, 0, 0)
        Return nAcutipH
    End Function

    Public Function LiquidarCertificacion(sSigTip As String, nAcutip As Double)
        'PARA LIQUIDAR, PRIMERO SE INSERTA DE LAS TABLAS PRCABMOV y PRDETMOV en LAS TABLAS HISTORICO 
        ' Creamos un nuevo registro con la nueva secuencia y actualizamos los valores certificados con cero 
        Dim nAcutipH As Double
        ' A fresh number for the offsetting copy is taken before anything is copied. If the source
        ' is not in state 3, no rows are inserted, yet this number is still audited and returned.
        nAcutipH = RetornaSecuencia(sSigTip)
        Dim nPeriodo As Integer, dFechasis As Object
        ' The period comes from the month of vgFecha, not from the source's approval date.
        nPeriodo = Date.Parse(vgFecha).Month
        dFechasis = RetornaFechaServer(0)
        'Ingresa los datos del compromiso en la TABLA HISTORICA
        cad = "insert into prcabmov select codemp, anio, sig_tip, " & nAcutipH & " as acu_tip, ucodemp, uanio, num_com, des_cab, 0 as tot_deb, 0 as tot_cre, totinid, totinic, '" & dFechasis & "' as fec_asi, '" & dFechasis & "' as fec_apr, fec_anu, " & vgCodUsu & " as cre_por, '" & dFechasis & "' as fec_cre, '' as fec_mod, 0 as mod_por, 2 as estado, " & nPeriodo & " as periodo, nropagos, " &
              "pagosre, incremen, comprom, sig_tip as sig_tip1, acu_tip as acu_tip1, estadono, 2 as liquida, " &
              "departam, solicita, cedruc, tipopro, retfte, retiva, cur, pagado, " &
              "recaudad " &
              "From prcabmov " &
              "Where " & GetEmp("", 0, 0, "") & " " &
              "and estado = 3 " &
              "and sig_tip = '" & SqlTexto(sSigTip) & "' " &
              "and acu_tip = " & nAcutip
        EjecutarCadena(cad, 0)
        Dim cPagado = " pagado, recaudad "
        ' The insert has no column list, so this text must keep the copied columns in the target
        ' table's order. That order differs for the company whose RUC matches here.
        If RetornaRucEmpresa() = "0760000180001" Then cPagado = " comprom, recaudad, pagado "
        'Inicia el proceso de liquidacion en el certificado y copia los detalles en las tablas historicas
        cad = "insert into prdetmov SELECT codemp, anio, sig_tip, " & nAcutipH & " as acu_tip, sec_det, ycodemp, yanio, ysig_tip, " & nAcutipH & " as yacu_tip, " &
              "cuenta, val_deb, case when val_cert = val_cre then val_cert * - 1 " &
              "else (round(cast(val_cert - (select case when sum(valor) is null then 0 else sum(valor) end from prcercom where codemp = '" & SqlTexto(vgEmpresa) & "' and anio = " & vgAnio & " and acu_tip = prdetmov.acu_tip and partida = prdetmov.cuenta) as numeric(14,3)),2)) * -1 end as val_cre, '" & dFechasis & "' as fec_det, cod_cli, fec_pos, " &
              "nroctac, nro_che, tip_com, " & vgCodUsu & " as cre_por, '" & dFechasis & "' as fec_cre, 0 as mod_por, '' as fec_mod, " &
              "des_det, 2 as estado, periodo, factura, asociac, devengad, saldo, " & cPagado & ", " &
              "case when val_cert = val_cre then val_cert * - 1 " &
              "else (round(cast(val_cert - (select case when sum(valor) is null then 0 else sum(valor) end from prcercom where codemp = '" & SqlTexto(vgEmpresa) & "' and anio = " & vgAnio & " and acu_tip = prdetmov.acu_tip and partida = prdetmov.cuenta) as numeric(14,3)),2)) * -1 end as val_cert " &
              "From prdetmov " &
              "Where " & GetEmp("", 0, 0, "") & " " &
              "and estado = 3 " &
              "and sig_tip = '" & SqlTexto(sSigTip) & "' " &
              "and acu_tip = " & nAcutip & " " &
              "and case when val_cert = val_cre then val_cert * - 1 " &
              "else (round(cast(val_cert - (select case when sum(valor) is null then 0 else sum(valor) end from prcercom where codemp = '" & SqlTexto(vgEmpresa) & "' and anio = " & vgAnio & " and acu_tip = prdetmov.acu_tip and partida = prdetmov.cuenta) as numeric(14,3)),2)) * -1 end <> 0 " &
              "order by sec_det"
        EjecutarCadena(cad, 0)
        'Actualizar el cuadro de Saldos por compromiso
        RegistraAuditoria("prcabmov", sSigTip, nAcutipH, 0, 0)
        Return nAcutipH
    End Function

    ''' <summary>
    ''' Doubles single quotes so the text can sit inside a SQL string literal. Nothing and DBNull
    ''' become an empty string.
    ''' </summary>
    Private Function SqlTexto(vValor As Object) As String
        If vValor Is Nothing OrElse IsDBNull(vValor) Then Return ""
        Return vValor.ToString.Replace("'", "''")
    End Function

End Module
