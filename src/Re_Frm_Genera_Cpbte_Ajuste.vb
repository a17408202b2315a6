''' <summary>
''' Lists the projects of one adjustment batch, builds a balanced journal entry for the selected
''' project, and writes that entry into an existing "AJ" voucher. The batch code is read into
''' nIdPrin on load and LlenaGrid fills Grid1. Entering a Grid1 row runs LlenaAsientoContable, which
''' fills Grid2 from re_tabla_ajuste_det and coplacta, and the row also decides which button is
''' enabled. CmdAceptar writes Grid2's lines into codetmov and links the project to the voucher;
''' BtnQuitarAsocia clears that link. Both write from the grids as currently shown and then reload
''' Grid1.
''' </summary>
Public Class Re_Frm_Genera_Cpbte_Ajuste
    ''' <summary>
    ''' Batch key used by every query on re_tabla_ajuste_det here; it is read once, on load.
    ''' </summary>
    Dim nIdPrin As Double

    Private Sub Re_Frm_Genera_Cpbte_Ajuste_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' TxtCodigo must already hold the batch code when the form loads, because later edits are
        ' never re-read. Non-numeric text gives 0.
        nIdPrin = Val(TxtCodigo.Text)

        ' Voucher type fixed to "AJ"; GeneraReemplazaComprobante reads it from this box for every
        ' lookup and write.
        TxtSigTip.Text = "AJ"
        LlenaGrid()
    End Sub

    Private Sub LlenaGrid()
        ' Cleared first because DataSource is only set again when rows exist, so an empty batch
        ' shows a blank grid instead of the previous one.
        Grid1.DataSource = Nothing

        ' Grouping on all five columns collapses detail rows to one line per project and voucher,
        ' e.g. sig_tip "AJ" and acu_tip 15 show as "AJ 15". An unlinked project has acu_tip 0.
        cad = "select codigo_proy, proyecto, (sig_tip||' '||acu_tip) as cpbte, sig_tip, acu_tip 
        from re_tabla_ajuste_det
        where codigo = " & nIdPrin & "
        group by 1, 2, 3, 4, 5
        order by 1;"

        RsDet = RetornaTabla(cad)
        If RsDet.Rows.Count > 0 Then
            Grid1.DataSource = RsDet
        End If

        InitGrid(Grid1)
    End Sub

    Private Sub InitGrid(ObjGrid As DataGridView)
        ' Entries follow the five selected columns in order. Width 0 hides sig_tip and acu_tip,
        ' which RowEnter and BtnQuitarAsocia still read through DataBoundItem.
        vgHeader = {{60, "CODIGO", "S"},
                    {300, "PROYECTO", "S"},
                    {100, "AJUSTE", "S"},
                    {0, "sig_tip", "S"},
                    {0, "acu_tip", "N0"}}

        Funciones.InitGrid(ObjGrid, vgHeader, 7, 0, 0, 0)
    End Sub

    Private Sub Grid1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.RowEnter
        Dim nRow As Integer = e.RowIndex
        Dim sCodigoProy As String = Grid1.Rows(nRow).DataBoundItem("codigo_proy").ToString.Trim
        Dim nTipoDocGen As Double = Val(Grid1.Rows(nRow).DataBoundItem("acu_tip"))

        TxtCodigoProy.Text = sCodigoProy
        LlenaAsientoContable(sCodigoProy)
        BtnQuitarAsocia.Enabled = True
        CmdAceptar.Enabled = False
        ' acu_tip 0 means no voucher is linked yet, so linking is offered and removal is not;
        ' otherwise the reverse. These settings run after LlenaAsientoContable and replace what it
        ' set on CmdAceptar.
        If nTipoDocGen = 0 Then
            CmdAceptar.Enabled = True
            BtnQuitarAsocia.Enabled = False
        End If
    End Sub

    Private Sub LlenaAsientoContable(sCodigoProy As String)
        Dim nConTmp As Object

        ' Type 1 fragments put each amount's sum in the debit column of its collected account.
        ' Type 2 fragments put the same amount's sum in the credit column of its accrued account,
        ' with its partida. For example, valor_capital summing to 500 yields debit 500 and credit
        ' 500.
        nConTmp = RetornaSelect(sCodigoProy, "a.cta_recaudado_capital", "a.valor_capital", "''", 1)
        Dim nCap1 As Object = nConTmp

        nConTmp = RetornaSelect(sCodigoProy, "a.cta_recaudado_desgravamen", "a.seguro_desgravamen", "''", 1)
        Dim nDes1 As Object = nConTmp

        nConTmp = RetornaSelect(sCodigoProy, "a.cta_recaudado_interes", "a.interes_ganado", "''", 1)
        Dim nInt1 As Object = nConTmp

        nConTmp = RetornaSelect(sCodigoProy, "a.cta_recaudado_mora", "a.mora", "''", 1)
        Dim nMor1 As Object = nConTmp

        nConTmp = RetornaSelect(sCodigoProy, "a.cta_devengado_capital", "a.valor_capital", "a.partida_capital", 2)
        Dim nCap2 As Object = nConTmp

        nConTmp = RetornaSelect(sCodigoProy, "a.cta_devengado_desgravamen", "a.seguro_desgravamen", "a.partida_desgravamen", 2)
        Dim nDes2 As Object = nConTmp

        nConTmp = RetornaSelect(sCodigoProy, "a.cta_devengado_interes", "a.interes_ganado", "a.partida_interes", 2)
        Dim nInt2 As Object = nConTmp

        nConTmp = RetornaSelect(sCodigoProy, "a.cta_devengado_mora", "a.mora", "a.partida_mora", 2)
        Dim nMor2 As Object = nConTmp

        ' UNION ALL keeps identical rows from different components, which a plain UNION would
        ' merge and so drop amounts. Every fragment yields cuenta, nom_cue, val_deb, val_cre and
        ' partida in the same order.
        cad = nCap1 & " union all " & nDes1 & " union all " & nInt1 & " union all " & nMor1 & " union all " &
            nCap2 & " union all " & nDes2 & " union all " & nInt2 & " union all " & nMor2 &
            "    "

        RsSql = RetornaTabla(cad)
        ' With no rows, Grid2 stays bound to whatever it showed before.
        If RsSql.Rows.Count > 0 Then
            Grid2.DataSource = RsSql
        End If

        InitGrid2(Grid2)

        ' Runs before the balance check, so that check can only disable CmdAceptar further.
        VerificaCuentasExistentes()

        Dim nTotalDeb As Double = 0
        Dim nTotalCre As Double = 0
        ' Sums the grid as displayed; GeneraReemplazaComprobante later writes these same rows.
        For i As Integer = 0 To Grid2.Rows.Count - 1
            nTotalDeb = nTotalDeb + Val(Grid2.Rows(i).DataBoundItem("val_deb"))
            nTotalCre = nTotalCre + Val(Grid2.Rows(i).DataBoundItem("val_cre"))
        Next

        TxtTotalDebe.Text = FormatoNumeroSepara(nTotalDeb, 0)
        TxtTotalHaber.Text = FormatoNumeroSepara(nTotalCre, 0)

        ' Any difference between debit and credit totals blocks writing the voucher.
        If Val(nTotalDeb) <> Val(nTotalCre) Then
            CmdAceptar.Enabled = False
        End If
    End Sub

    Private Sub InitGrid2(ObjGrid As DataGridView)
        ' Columns match the five columns produced by the union in LlenaAsientoContable.
        vgHeader = {{230, "CUENTA", "S"},
                {330, "NOMBRE", "S"},
                {100, "DEBE", "N2"},
                {100, "HABER", "N2"},
                {150, "PARTIDA", "S"}}

        Funciones.InitGrid(ObjGrid, vgHeader, 7, 0, 0, 0)
    End Sub

    ''' <summary>
    ''' Returns SQL text rather than data. nTipo 2 swaps the sum into the credit column. Grouping on
    ''' columns 1, 2 and 5 gives one row per account, name and partida. The left join keeps accounts
    ''' missing from the chart for this company and year, with nom_cue empty, which
    ''' VerificaCuentasExistentes detects.
    ''' </summary>
    Private Function RetornaSelect(sCodigoProy As String, sCampoCta As String, sCampoValor As String, sCampoPartida As String, nTipo As Integer) As Object
        Dim sDeb As String = " sum(" & sCampoValor & ") "
        Dim sCre As String = " 0 "

        If nTipo = 2 Then
            sDeb = " 0 "
            sCre = " sum(" & sCampoValor & ") "
        End If

        Dim sCad As String = "select " & sCampoCta & " as cuenta, b.nom_cue, " & sDeb & " as val_deb, " & sCre & " as val_cre, " & sCampoPartida & " as partida
        from re_tabla_ajuste_det a
        left join coplacta b on b.codemp = '" & vgEmpresa.Replace("'", "''") & "' and anio = " & vgAnio & " and " & sCampoCta & " = b.cuenta
        where a.codigo_proy = '" & sCodigoProy.Replace("'", "''") & "'   
        and a.codigo = " & nIdPrin & "
        group by 1, 2, 5"

        Return sCad
    End Function

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        ' Val gives 0 for blank or non-numeric input, so both are refused.
        If Val(TxtRemplazarCpbte.Text) = 0 Then
            Mensajes("Debe digitar el Número de Ajuste", 0)
            Exit Sub
        End If
        ' Any refusal returns 0 and leaves the typed number and grids for correction.
        If GeneraReemplazaComprobante() = 0 Then Exit Sub
        TxtRemplazarCpbte.Text = "0"
        LlenaGrid()
        Grid1.Select()
    End Sub

    Private Function GeneraReemplazaComprobante() As Object
        Dim sCodCta As String = ""
        Dim nVal_Deb As Double = 0
        Dim nVal_Cre As Double = 0
        Dim sPartida As String = ""
        Dim sCodCliente = ""
        Dim RsCpbte As DataTable

        Dim sSigTip As String = TxtSigTip.Text
        Dim nAcuTip As Double = Val(TxtRemplazarCpbte.Text)
        Dim nMarca As Object = IIf(ChkRemplazarCpbte.Checked, 1, 0)

        ' VERIFICA SI EL COMPROBANTE ESTÁ USADO
        cad = "select count(*) as con, max(codigo_proy) as cod_proy, max(proyecto) as proyecto 
        from re_tabla_ajuste_det 
        where sig_tip = '" & sSigTip.Replace("'", "''") & "' 
        and acu_tip = " & nAcuTip & " "

        RsTmp = RetornaTabla(cad)

        ' A count above 0 means some adjustment row, in any batch or project, already points at
        ' this voucher; max() picks one of those projects to name.
        Dim nCon As Double = Val(RsTmp.Rows(0).Item("con"))
        Dim sCodigoProyAct = TxtCodigoProy.Text.Trim
        Dim sCodigoProy As String = "" & Val(Nvl(RsTmp.Rows(0).Item("cod_proy"), "")) & " " & Nvl(RsTmp.Rows(0).Item("proyecto"), "").ToString.Trim

        If nCon > 0 Then
            Mensajes("El comprobante ya está utilizado en el Proyecto " & Chr(13) & sCodigoProy & Chr(13) & " Revise por favor", 0)
            TxtRemplazarCpbte.Text = "0"
            Return 0
        End If

        ' VERIFICA SI EL CPBTE EXISTE
        cad = "select a.*, b.descrip as n_estado from cocabmov a left join tablas b on a.codemp = b.codemp And b.codigo > 0 And b.codtab = 2 And a.estado = b.codigo where " & GetEmp("a", 0, 0, "") & " 
       And a.sig_tip = '" & sSigTip.Replace("'", "''") & "' 
       and a.acu_tip = " & nAcuTip & " "

        ' The voucher header must already exist in cocabmov for the company. States 3 and above
        ' block changes, and the label comes from tablas code table 2.
        RsCpbte = RetornaTabla(cad)

        If RsCpbte.Rows.Count = 0 Then
            Mensajes("No existe el Cpbte Ingresado", 0)
            Return 0
        End If

        sCodCliente = RsCpbte.Rows(0)("cedruc").ToString.Trim
        Dim nEstado As Double = Val(RsCpbte.Rows(0)("estado"))
        If nEstado >= 3 Then
            Mensajes("El comprobante esta " & RsCpbte.Rows(0)("n_estado").ToString.Trim & ", no se puede modificar, por favor verifique", 0)
            Return 0
        End If

        ' Zero-row query that gives an empty table with codetmov's columns, used as the insert
        ' buffer.
        RsAdd = RetornaTabla("select * from codetmov limit 0")

        ' Existing detail lines are deleted before inserting, so the voucher's lines are replaced,
        ' not appended.
        cad = "delete from codetmov where " & GetEmp("", 0, 0, "") & " and sig_tip = '" & sSigTip.Replace("'", "''") & "' and acu_tip = " & nAcuTip & " "
        EjecutarCadena(cad, 0)

        Dim nSecuuni = 1

        For i As Integer = 0 To Grid2.Rows.Count - 1
            sCodCta = Grid2.Rows(i).DataBoundItem("cuenta").ToString.Trim
            nVal_Deb = Val(Grid2.Rows(i).DataBoundItem("val_deb"))
            nVal_Cre = Val(Grid2.Rows(i).DataBoundItem("val_cre"))
            sPartida = Grid2.Rows(i).DataBoundItem("partida").ToString.Trim

            ' Rows with zero debit and zero credit are not written.
            If Val(nVal_Deb) > 0 Or Val(nVal_Cre) > 0 Then
                ' Only row 0 of RsAdd is filled; each pass overwrites its fields before calling
                ' Insertar.
                RsAdd.Rows.Add()

                RsAdd.Rows(0)("codemp") = vgEmpresa
                RsAdd.Rows(0)("anio") = vgAnio
                RsAdd.Rows(0)("sig_tip") = sSigTip
                RsAdd.Rows(0)("acu_tip") = nAcuTip
                ' sec_det and secuuni take the Grid2 index, so skipped rows leave gaps, e.g. 0, 1,
                ' 3.
                RsAdd.Rows(0)("sec_det") = i

                RsAdd.Rows(0)("vcodemp") = vgEmpresa
                RsAdd.Rows(0)("vanio") = vgAnio
                RsAdd.Rows(0)("vsig_tip") = sSigTip
                RsAdd.Rows(0)("vacu_tip") = nAcuTip

                RsAdd.Rows(0)("cuenta") = sCodCta
                RsAdd.Rows(0)("val_deb") = nVal_Deb
                RsAdd.Rows(0)("val_cre") = nVal_Cre
                RsAdd.Rows(0)("fec_det") = vgFecha
                RsAdd.Rows(0)("cod_cli") = sCodCliente
                RsAdd.Rows(0)("fec_pos") = vgFecha
                RsAdd.Rows(0)("tip_com") = 1 ' tip de comprobante
                RsAdd.Rows(0)("cre_por") = vgCodUsu
                RsAdd.Rows(0)("fec_cre") = vgFecha
                RsAdd.Rows(0)("des_det") = ""
                RsAdd.Rows(0)("estado") = 2 ' estado de comprobante
                ' Period is the month number of vgFecha, e.g. 7 for a July date.
                RsAdd.Rows(0)("periodo") = Month(vgFecha)
                RsAdd.Rows(0)("asociac") = 1
                RsAdd.Rows(0)("secuuni") = i
                RsAdd.Rows(0)("partida") = sPartida
                RsAdd.Rows(0)("fechafac") = vgFecha

                cad = Insertar(RsAdd, "codetmov")
            End If
        Next

        Mensajes("Se Creó/Actualizó el comprobante Nro. " & sSigTip & "-" & nAcuTip, 0)
        RegistraAuditoria("cocabmov", sSigTip, nAcuTip, 0, 0)

        ' ACTUALIZA EL NUEVO COMPROBANTE EN EL MAESTRO DE PRIRATIX_PROVINCIAS
        cad = "update re_tabla_ajuste_det set sig_tip = '" & sSigTip.Replace("'", "''") & "', acu_tip = " & nAcuTip & ", anio_cpbte = " & vgAnio & "   
        where codigo = " & nIdPrin & " 
        and  trim(codigo_proy) = '" & sCodigoProyAct.Replace("'", "''") & "' "
        ' Links every row of this batch and project to the voucher; trim() matches the trimmed
        ' TxtCodigoProy text.
        EjecutarCadena(cad, 0)

        Return 1
    End Function

    ''' <summary>
    ''' Any account with a blank name disables CmdAceptar; otherwise it is re-enabled.
    ''' </summary>
    Private Sub VerificaCuentasExistentes()
        Dim nReing As Integer = 0
        Dim sNomCue As String = ""

        For i As Integer = 0 To Grid2.Rows.Count - 1
            sNomCue = Grid2.Rows(i).DataBoundItem("nom_cue").ToString.Trim
            If sNomCue.Trim.Length = 0 Then nReing = 1
        Next
        CmdAceptar.Enabled = True
        If nReing = 1 Then CmdAceptar.Enabled = False

    End Sub

    Private Sub Grid1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.CellContentClick

    End Sub

    Private Sub BtnQuitarAsocia_Click(sender As Object, e As EventArgs) Handles BtnQuitarAsocia.Click
        ' The link to remove is read from the hidden columns of the current Grid1 row.
        Dim sSigTip As String = Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("sig_tip").ToString()
        Dim nAcuTip As Double = Val(Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("acu_tip").ToString())

        cad = "select a.estado, b.descrip as n_estado from cocabmov a left join tablas b on a.codemp = b.codemp And b.codigo > 0 And b.codtab = 2 And a.estado = b.codigo where " & GetEmp("a", 0, 0, "") & " 
        And a.sig_tip = '" & sSigTip.Replace("'", "''") & "' 
        and a.acu_tip = " & nAcuTip & " "

        Dim RsCpbte = RetornaTabla(cad)

        Dim nEstado As Double = Val(RsCpbte.Rows(0)("estado"))
        ' Vouchers in state 3 or above cannot be unlinked, matching the rule in
        ' GeneraReemplazaComprobante.
        If nEstado >= 3 Then
            Mensajes("El comprobante esta " & RsCpbte.Rows(0)("n_estado").ToString.Trim & ", no se puede quitar la Asociación, por favor verifique", 0)
            Exit Sub
        End If

        If Mensajes("Se quitará la asociación, desea continiar?", 1) = vbNo Then Exit Sub

        Dim sCodigoProy = TxtCodigoProy.Text.Trim
        ' Resets acu_tip to 0, so after reload the project shows as unlinked and can be linked
        ' again. The voucher's codetmov lines are not touched.
        cad = "update re_tabla_ajuste_det set sig_tip = '', acu_tip = 0, anio_cpbte = 0   
        where codigo = " & nIdPrin & " 
        and  trim(codigo_proy) = '" & sCodigoProy.Replace("'", "''") & "' "
        EjecutarCadena(cad, 0)

        LlenaGrid()
    End Sub
End Class
