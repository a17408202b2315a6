''' <summary>
''' Approves and un-approves budget reforms stored as a header in prcabmov and detail rows in
''' prdetmov, both keyed by company filter, sig_tip and acu_tip. AprobarReforma runs a chain of
''' gates: the balance check in ValidarDatosReforma, a user confirmation, a date dialog and an
''' open-period check. For incremen 0, 2 and 3 it also runs the balance check in
''' ValidarSaldoReforma. Only after all gates pass does it audit and set estado 3 on header and
''' detail. DesaprobarReforma sets estado back to 2 after checking the period of the stored approval
''' date. Each public function returns 1 on success and 0 when any gate stops it.
''' </summary>
Module Pr_Mdl_Reformas_Presupuestarias
    Function AprobarReforma(sSigTip As String, nAcutip As Double)
        Dim bdatos As DataTable
        Dim dFechaAprobacion As String
        Dim Periodo As Object, Tipo_Reforma As Integer
        Dim nUltimoDia As Integer


        If ValidarDatosReforma(sSigTip, nAcutip) = 0 Then
            Return 0
        End If

        ' A result of 7, the No answer of a Yes/No box, cancels before anything is read or
        ' written.
        If Funciones.Mensajes("Desea Aprobar la Reforma?", 1) = 7 Then
            Return 0
        End If

        ' Rows(0) of this header table is read below, so a header row must exist for the key.
        cad = "select * from prcabmov where " & GetEmp() & " and sig_tip = '" & Replace(sSigTip, "'", "''") & "' and acu_tip = " & nAcutip
        bdatos = RetornaTabla(cad)
        cad = "select * from prdetmov where " & GetEmp() & " and sig_tip = '" & Replace(sSigTip, "'", "''") & "' and acu_tip = " & nAcutip & " order by asociac desc, cuenta"
        Dim bdatosdetalle As DataTable = RetornaTabla(cad)


        ' Approval date defaults to vgFecha, but an approval date already stored in the header is
        ' proposed instead, reformatted through FormatoFecha.
        dFechaAprobacion = vgFecha
        If bdatos.Rows(0)("fec_apr").ToString().Trim().Length > 0 Then
            dFechaAprobacion = FormatoFecha(CDate(bdatos.Rows(0)("fec_apr").ToString().Trim()))
        End If


        ' The dialog receives and returns the date through its Tag; an empty Tag after closing is
        ' taken as a cancel.
        Si_Frm_Fecha_Aprobacion.Tag = dFechaAprobacion

        Si_Frm_Fecha_Aprobacion.ShowDialog()
        dFechaAprobacion = Si_Frm_Fecha_Aprobacion.Tag()
        Si_Frm_Fecha_Aprobacion.Close()

        If dFechaAprobacion.ToString.Trim.Length = 0 Then
            Return 0
        End If


        ' A returned 0 means the period is not open; any other value is written as periodo to both
        ' tables.
        Periodo = VerificaPeriodoAbierto(CDate(dFechaAprobacion))
        nUltimoDia = DateTime.Parse(dFechaAprobacion).Day
        Tipo_Reforma = Val(bdatos.Rows(0)("incremen"))

        If Periodo = 0 Then
            Return 0
        End If

        ' Types 0, 2 and 3 need available balance per account; other incremen values skip this
        ' check.
        If Tipo_Reforma = 0 Or Tipo_Reforma = 3 Or Tipo_Reforma = 2 Then
            If ValidarSaldoReforma(sSigTip, nAcutip, dFechaAprobacion, Tipo_Reforma) = 0 Then
                Return 0
            End If
        End If


        ' Audit is recorded before the updates, with code 3 matching the new estado.
        RegistraAuditoria("prcabmov", sSigTip, nAcutip, 3) ' auditoria --

        ' Header gets fec_apr and detail gets fec_det, both set to the same chosen date and
        ' periodo.
        cad = "update prcabmov set estado = 3, periodo = " & Periodo & ", fec_apr = '" & dFechaAprobacion & "' where " & GetEmp() & " and sig_tip = '" & Replace(sSigTip, "'", "''") & "' and acu_tip = " & nAcutip
        EjecutarCadena(cad)

        cad = "update prdetmov set estado = 3, periodo = " & Periodo & ", fec_det = '" & dFechaAprobacion & "' where " & GetEmp() & " and sig_tip = '" & Replace(sSigTip, "'", "''") & "' and acu_tip = " & nAcutip
        EjecutarCadena(cad)

        Mensajes("Reforma Aprobada")
        Return 1
    End Function

    ' indica si la reforma esta balanceada
    Private Function ValidarDatosReforma(sSigTip As String, nAcutip As Double)
        Dim bdatos As DataTable
        Dim debe, haber As Double
        Dim Tipo_Reforma As Integer = 0

        ' For incremen 0 or 3, debits and credits come from val_deb and val_cre. For other types
        ' only val_deb counts, split by asociac: 1 counts as debit, 2 as credit. Example: asociac
        ' 1 with 100 and asociac 2 with 100 gives 100 against 100, balanced.
        cad = "select sum(case when c.incremen = 0 or c.incremen = 3 then val_deb else case when a.asociac = 1 then val_deb else 0 end end) as val_deb, sum(case when c.incremen = 0 or c.incremen = 3 then val_cre else case when a.asociac = 2 then val_deb else 0 end end) as val_cre,  max(c.incremen) as incremen from prdetmov a left join prplacta b on a.codemp = b.codemp and a.anio = b.anio and a.cuenta = b.cuenta left join prcabmov c on a.codemp = c.codemp and a.anio = c.anio and a.sig_tip = c.sig_tip and a.acu_tip = c.acu_tip where " & GetEmp("a") & " " _
            & "and a.sig_tip = '" & Replace(sSigTip, "'", "''") & "' " _
            & "and a.acu_tip = " & nAcutip & " "
        bdatos = RetornaTabla(cad)

        ' A sum over no matching detail rows is null, so a null val_deb is reported as a missing
        ' record.
        If bdatos.Rows.Count > 0 AndAlso Not IsDBNull(bdatos.Rows(0)("val_deb")) Then
            debe = Math.Round(bdatos.Rows(0)("val_deb"), 2)
            haber = Math.Round(bdatos.Rows(0)("val_cre"), 2)
            Tipo_Reforma = Val(bdatos.Rows(0)("incremen"))
        Else
            Mensajes(" No existe el registro, no se puede continuar")
            Return 0
        End If

        ' Balance is enforced only when the header type is below 3, so type 3 reforms pass
        ' unbalanced.
        If Tipo_Reforma < 3 Then
            If debe <> haber Then
                Mensajes("La reforma está descuadrada, no puede continuar")
                Return 0
            End If
        End If

        Return 1
    End Function

    Private Function ValidarSaldoReforma(sSigTip As String, nAcutip As Double, sFechaAprobacion As String, Optional nTipoReforma As Integer = 0) As Integer
        Dim bdatos As DataTable
        Dim sCuenta As String
        Dim nAsociac As Double
        Dim nAnio, nSaldo As Double
        Dim nSaldoAcum As Double
        Dim rSaldo As Object, ValorAplicar As Double
        Dim cadena As String
        Dim resultado, Tipo_Reforma As Integer
        Dim filtro As String

        ' By default only rows with a nonzero credit are checked; types 2 and 3 check rows with
        ' any negative credit or debit.
        filtro = " and val_cre <> 0 "
        If nTipoReforma = 2 Or nTipoReforma = 3 Then
            filtro = " and (val_cre < 0 or val_deb < 0) "
        End If


        cad = "select a.* from prdetmov a left join prplacta b on a.codemp = b.codemp and a.anio = b.anio and a.cuenta = b.cuenta where " & GetEmp("a") & " " _
            & "and a.sig_tip = '" & Replace(sSigTip, "'", "''") & "' " _
            & "and a.acu_tip = " & nAcutip & " " _
            & filtro _
            & "order by asociac desc, cuenta"
        bdatos = RetornaTabla(cad)

        cadena = ""
        resultado = 1

        If bdatos.Rows.Count > 0 Then


            For i = 0 To bdatos.Rows.Count - 1
                nAsociac = Val(bdatos.Rows(i)("asociac"))
                ' The row's asociac, not the header type, is what gets passed to
                ' RetornaSaldoActualPre.
                Tipo_Reforma = Val(bdatos.Rows(i)("asociac"))
                sCuenta = bdatos.Rows(i)("cuenta").ToString.Trim
                nSaldo = 0
                nSaldoAcum = 0

                ValorAplicar = Math.Round(Val(bdatos.Rows(i)("val_cre")), 2)
                ' For types 2 and 3 the amount is unsigned. Example: val_cre 0 and val_deb -50
                ' give 50.
                If nTipoReforma = 3 Or nTipoReforma = 2 Then
                    ValorAplicar = Math.Abs(Math.Round(Val(bdatos.Rows(i)("val_cre")), 2))
                    If ValorAplicar = 0 Then
                        ValorAplicar = Math.Abs(Math.Round(Val(bdatos.Rows(i)("val_deb")), 2))
                    End If
                End If

                ' nSaldo and nSaldoAcum are reset to 0 before this call and read after it, along
                ' with the rounded return value.
                nAnio = Math.Round(RetornaSaldoActualPre(sCuenta, Tipo_Reforma, nSaldo, nSaldoAcum), 2)

                If Not nTipoReforma = 3 And Not nTipoReforma = 2 Then

                    ' The remaining balance must not fall below the accumulated amount. Example:
                    ' nSaldo 1000, amount 300, accumulated 800 gives 700, which fails.
                    rSaldo = Math.Round(nSaldo - ValorAplicar, 2)
                    If rSaldo < nSaldoAcum Then
                        ' si el saldo es menor que el acumulado quiere decir que se gasto de más
                        nAnio = rSaldo - nSaldoAcum
                        ' Failing accounts are collected and the loop goes on, so all of them
                        ' appear in one message.
                        cadena = cadena + sCuenta + Chr(13)
                        resultado = 0
                    End If
                Else
                    ' Types 2 and 3 compare the returned value against the amount. Example: 200
                    ' minus 250 gives -50, which fails.
                    rSaldo = nAnio - ValorAplicar
                    If rSaldo < 0 Then
                        nAnio = rSaldo - nSaldoAcum
                        cadena = cadena + sCuenta + Chr(13)
                        resultado = 0
                    End If
                End If
            Next
        End If

        If resultado = 0 Then
            Mensajes("No existe saldo en la(s) partida(s): " + Chr(13) + cadena + " Verifique por favor ")
        End If
        Return resultado
    End Function

    Function DesaprobarReforma(sSigTip As String, nAcutip As Double)
        Dim bdatos As DataTable
        Dim dFechaAprobacion As String
        Dim Periodo As Object
        Dim bdetalle As DataTable
        Dim nUltimoDia As Integer

        ' Answering No here stops the un-approval before any query runs.
        If MsgBox("Desea Desaprobar la Reforma?", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Mensaje del Sistema") = MsgBoxResult.No Then
            Return 0
        End If

        cad = "select * from prcabmov where " & GetEmp() & " and sig_tip = '" & Replace(sSigTip, "'", "''") & "' and acu_tip = " & nAcutip
        bdatos = RetornaTabla(cad)

        cad = "select * from prdetmov where " & GetEmp() & " and sig_tip = '" & Replace(sSigTip, "'", "''") & "' and acu_tip = " & nAcutip
        bdetalle = RetornaTabla(cad)

        ' The period is checked against the stored approval date, so the header must exist and
        ' fec_apr must hold a date.
        dFechaAprobacion = FormatoFecha(CDate(bdatos.Rows(0)("fec_apr")))
        Periodo = VerificaPeriodoAbierto(CDate(dFechaAprobacion))
        nUltimoDia = DateTime.Parse(dFechaAprobacion).Day

        If Periodo = 0 Then
            Return 0
        End If


        ' Only estado returns to 2; periodo and the approval dates stay as they were.
        cad = "update prdetmov set estado = 2 where " & GetEmp() & " and sig_tip = '" & Replace(sSigTip, "'", "''") & "' and acu_tip = " & nAcutip
        EjecutarCadena(cad)

        cad = "update prcabmov set estado = 2 where " & GetEmp() & " and sig_tip = '" & Replace(sSigTip, "'", "''") & "' and acu_tip = " & nAcutip
        EjecutarCadena(cad)

        ' Audit code 2 is recorded after both updates have run.
        RegistraAuditoria("prcabmov", sSigTip, nAcutip, 2) ' auditoria --

        Mensajes("Reforma Desaprobada")
        Return 1
    End Function


End Module
