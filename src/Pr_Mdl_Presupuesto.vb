Module Pr_Mdl_Presupuesto
    ''' <summary>
    ''' Approval runs in a fixed order: balance check, confirmation, date dialog, open-period check,
    ''' then header and detail updates to estado 3, then audit; any early Return 0 happens before
    ''' anything is written.
    ''' </summary>
    Public Function AprobarProforma(sSigTip As String, nAcutip As Double)
        Dim dFechaAprobacionDefault As String

        If ValidarDatos(sSigTip, nAcutip) = 0 Then Return 0
        ' A reply of 7 (the value of vbNo) cancels without changes.
        If Mensajes("Desea Aprobar la Proforma Presupuestaria?", 1) = 7 Then Return 0

        ' The stored approval date only pre-fills the dialog; a header row must exist, since row 0
        ' is read directly.
        cad = "select fec_apr from prcabmov where " & GetEmp("", 0, 0, "") & " and sig_tip = '" & sSigTip.Replace("'", "''") & "' and acu_tip = " & nAcutip
        Dim dFecAprobacion As DataTable = RetornaTabla(cad)
        dFechaAprobacionDefault = FormatoFecha(dFecAprobacion.Rows(0).Item("fec_apr"))
        ' Tag carries the default date into the dialog and, read back on the next lines, the date
        ' the user chose.
        Si_Frm_Fecha_Aprobacion.Tag = dFechaAprobacionDefault
        Si_Frm_Fecha_Aprobacion.ShowDialog()
        dFechaAprobacionDefault = Si_Frm_Fecha_Aprobacion.Tag
        Si_Frm_Fecha_Aprobacion.Close()

        ' An empty date from the dialog is treated as a cancel.
        If dFechaAprobacionDefault.ToString.Trim.Length = 0 Then Return 0

        Dim nEstado As Object
        ' If the period holding the chosen date is not open (0), nothing is updated.
        nEstado = VerificaPeriodoAbierto(CDate(dFechaAprobacionDefault))

        Dim nDiaAprobacion As Integer = DateTime.Parse(dFechaAprobacionDefault).Day
        Dim nMesAprobacion As Integer
        If nEstado = 0 Then Return 0
        ' The month of the chosen date becomes periodo on both header and detail.
        nMesAprobacion = DateTime.Parse(dFechaAprobacionDefault).Month

        '----------------------------------------------------------
        ' Actualiza cabecera del asiento
        '----------------------------------------------------------
        cad = "update prcabmov set estado = 3, periodo = " & nMesAprobacion & ", fec_apr = '" & dFechaAprobacionDefault & "' where " & GetEmp("", 0, 0, "") & " and sig_tip = '" & sSigTip.Replace("'", "''") & "' and acu_tip = " & nAcutip & " "
        EjecutarCadena(cad, 0)
        '-----------------
        ' Actualiza detalle de asientos
        cad = "update prdetmov set estado = 3, periodo = " & nMesAprobacion & ", fec_det = '" & dFechaAprobacionDefault & "' where " & GetEmp("", 0, 0, "") & " and sig_tip = '" & sSigTip.Replace("'", "''") & "' and acu_tip = " & nAcutip & " "
        EjecutarCadena(cad, 0)
        '-----------------
        ' Registra auditoria
        RegistraAuditoria("prcabmov", sSigTip, nAcutip, 3, 0) ' aprobado
        Mensajes("Proforma Presupuestaria Aprobada", 0)
        Return 1
    End Function

    Public Function DesaprobarProforma(sSigTip As String, nAcutip As Double)

        ' Disapproval checks the period of the stored approval date, not of today, so a proforma
        ' approved in a now-closed period is refused.
        cad = "select * from prcabmov where " & GetEmp("", 0, 0, "") & " and sig_tip = '" & sSigTip.Replace("'", "''") & "' and acu_tip = " & nAcutip & " "
        Dim dFechaAprobacionDefault As DateTime
        Dim dFecAprobacion As DataTable = RetornaTabla(cad)
        dFechaAprobacionDefault = FormatoFecha(dFecAprobacion.Rows(0).Item("fec_apr"))
        Dim nEstado As Object = VerificaPeriodoAbierto(dFechaAprobacionDefault)
        Dim nDiaAprobacion As Integer = dFechaAprobacionDefault.Date.Day
        Dim nExisteDetalle As Object
        Dim nMesAprobacion As Integer
        If nEstado = 0 Then Return 0

        ' This count is not limited to this proforma: any detail row for the company with sig_tip
        ' other than 'PR' triggers the warning.
        cad = "select count(*) as retorna " & " From prdetmov  Where " & GetEmp("", 0, 0, "") & " and sig_tip <> 'PR'"
        nExisteDetalle = RetornaUnValor(cad)
        If nExisteDetalle > 0 Then
            Dim nRetorna_2 As Object = Mensajes("Existen movimientos con afectación presupuestaria, se desaprobará bajo la responsabilidad de <<" & vgNombreUsuario & ">>", 1)
            If nRetorna_2 = 7 Then Return 0
            ' Audit code 99 is written as soon as the warning is accepted, so it is recorded even
            ' if the user answers No to the next question.
            RegistraAuditoria("prcabmov", sSigTip, nAcutip, 99, 0)
        End If
        If MsgBox("Desea Desaprobar la Proforma Presupuestaria?", vbYesNo + vbInformation, "Mensaje del Sistema") = vbNo Then Return 0
        nMesAprobacion = dFechaAprobacionDefault.Month

        '----------------------------------------------------------
        ' Anula Detalle de asientos
        '----------------------------------------------------------
        cad = "update prdetmov set estado = 2 where " & GetEmp("", 0, 0, "") & " and sig_tip = '" & sSigTip.Replace("'", "''") & "' and acu_tip = " & nAcutip & " "
        EjecutarCadena(cad, 0)
        '----------------------------------------------------------
        ' Anula cabecera del asiento
        '----------------------------------------------------------
        cad = "update prcabmov set estado = 2 where " & GetEmp("", 0, 0, "") & " and sig_tip = '" & sSigTip.Replace("'", "''") & "' and acu_tip = " & nAcutip & " "
        EjecutarCadena(cad, 0)
        '-----------------
        ' Registra auditoria
        RegistraAuditoria("prcabmov", sSigTip, nAcutip, 2, 0) ' desaprobado
        Mensajes("Proforma Presupuestaria Desaprobada", 0)
        Return 1
    End Function


    Public Function Retorna_Cad_Ced_presupuestaria_no_se_utiliza(Optional sAlias As String = "")

    End Function

    ''' <summary>
    ''' Returns 1 only when the proforma has detail amounts and debits equal credits after rounding
    ''' each sum to 2 decimals; otherwise it shows a message and returns 0.
    ''' </summary>
    Private Function ValidarDatos(sSigTip As String, nAcutip As Double)

        cad = "select cast(sum(val_deb) as double precision) as deb, cast(sum(val_cre)  as double precision) as cre from prdetmov a where " & GetEmp("a", 0, 0, "") & " " & "and a.sig_tip = '" & sSigTip.Replace("'", "''") & "' " & "and a.acu_tip = " & nAcutip
        Dim dDatos As DataTable = RetornaTabla(cad)

        ' Nvl is given 0 as the fallback, so a proforma with no detail rows sums to 0 on both
        ' sides and is caught by the next check.
        Dim nDeb As Object = Math.Round(Nvl(dDatos.Rows(0).Item("deb"), 0), 2)
        Dim nCre As Object = Math.Round(Nvl(dDatos.Rows(0).Item("cre"), 0), 2)
        Dim nDif As Object
        nDif = nDeb - nCre
        If nDeb = 0 And nCre = 0 Then
            Mensajes("No existe un detalle de partidas, por favor verifique", 0)
            Return 0
        End If
        ' Rounding happens before subtracting, e.g. debits 100.004 and credits 100.001 both become
        ' 100.00, giving a difference of 0.
        If Not nDif = 0 Then
            Mensajes("La Proforma Presupuestaria está descuadrada, no puede continuar", 0)
            Return 0
        End If
        Return 1
    End Function

    ''' <summary>
    ''' Returns the amount still available to commit for one partida, evaluated at the last day of
    ''' year vgAnio for the given nTipoIG, and fills the ByRef codified, certified and
    ''' real-to-commit values from the same row.
    ''' </summary>
    Public Function RetornaSaldoActualPre(sPartidaPresu As String, nTipoIG As Integer,
                                          Optional ByRef nValorCodificado As Double = 0,
                                          Optional ByRef nValorCertificado As Double = 0,
                                          Optional ByRef nValorPorComprometerReal As Double = 0)
        Dim dtxCedPre As DataTable
        Dim sFechaConsulta As String = vgAnio & "-12-31"
        Dim nSaldoActual As Double = 0

        ' Only rows with ult_cue = 'S' are matched, so the partida must be one of those rows to
        ' get a result.
        cad = "select codificado, certificado, por_comprometer, por_comprometer_real from ced_presupuestaria_new('" & vgEmpresa & " ', '" & sFechaConsulta & "', " & nTipoIG & ", 0) " & vbCrLf &
              "        where ult_cue = 'S' and cuenta = '" & sPartidaPresu.Replace("'", "''") & "'"
        dtxCedPre = RetornaTabla(cad)
        ' With no matching row the function returns 0, and the ByRef arguments keep the values the
        ' caller passed in.
        If dtxCedPre.Rows.Count > 0 Then
            With dtxCedPre.Rows(0)
                nSaldoActual = Math.Round(.Item("por_comprometer"), 2)
                nValorCodificado = Math.Round(.Item("codificado"), 2)
                nValorCertificado = Math.Round(.Item("certificado"), 2)
                nValorPorComprometerReal = Math.Round(.Item("por_comprometer_real"), 2)
            End With
        End If

        Return nSaldoActual
    End Function
End Module
