''' <summary>
''' Lets the user filter prcabmov rows by type, number, voucher, state, description and date range,
''' and returns the chosen acu_tip through Me.Tag. Every filter change reruns LlenaGrid, which
''' builds one SQL string from the controls and rebinds Grid1 from the shared RsDet table. When
''' TxtAcuTipBusca holds a positive number, the form works in linking mode. A selection column
''' appears, and ticking or unticking a row inserts or deletes a prcomcer link keyed by that number.
''' Ticking more than one row reveals ChkDesagrupar, whose state is written to the matching CO row.
''' CmdSalir deletes every link for that number.
''' </summary>
Public Class Pr_Frm_Buscar_Movimiento_Presupuestario

    Private Sub Pr_Frm_Buscar_Movimiento_Presupuestario_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Cleared first so a caller reading Tag after the form closes gets an empty string unless
        ' Aceptar stored a number.
        Me.Tag = ""
        CargarCombos(CmbEstado, 2, 0, "", 1, 0)
        CmbEstado.Text = "..."
        DtmIni.Value = RetornaFechaReportes(1, 0)
        DtmFin.Value = RetornaFechaReportes(2, 0)

        ' A positive TxtEstado fixes the state filter, and LlenaGrid then ignores the combo, so
        ' the combo is disabled to avoid suggesting it still applies.
        If Val(TxtEstado.Text) > 0 Then CmbEstado.Enabled = False

        ' ValueChanged only fires when a value actually changes, so this call guarantees the grid
        ' is filled at least once on load.
        Call LlenaGrid()
        TxtAcuTip.Select()
    End Sub

    Private Sub LlenaGrid()
        Grid1.DataSource = Nothing
        CmdAceptar.Enabled = False

        ' Drives the seleccion column: with 15 here, rows whose pagosre is 15 come back
        ' pre-ticked; with 0, Val of empty text, no row is ticked.
        Dim PrmAcuTipBusca = Val(TxtAcuTipBusca.Text)
        ' Single quotes are doubled because the value is embedded in a quoted SQL literal, so O'X
        ' becomes O''X.
        Dim PrmIntSigTip As String = TxtSig_Tip.Text.Replace("'", "''")
        Dim PrmIntAcuTip As Double = Val(TxtAcuTip.Text)
        Dim cadintacutip As String = ""
        ' Zero, including non-numeric text that Val reads as 0, means no number filter.
        If PrmIntAcuTip = 0 Then
        Else
            cadintacutip = " and a.acu_tip = " & PrmIntAcuTip & " "
        End If

        Dim cadComprobante As String = ""
        If Not TxtComprobante.Text.Trim.Length = 0 Then
            cadComprobante = " and upper(a.num_com) like '%" & TxtComprobante.Text.Trim.ToUpper.Replace("'", "''") & "%' "
        End If

        Dim cadIntEstado As String = ""
        ' With TxtEstado "3" the clause is " and a.estado = 3 " whatever the combo shows; with 0
        ' the combo value is used and a combo value of 0 adds no clause.
        If Val(TxtEstado.Text) = 0 Then
            Dim PrmIntEstado As Double = Val(CmbEstado.SelectedValue.ToString)
            If PrmIntEstado > 0 Then
                cadIntEstado = " and a.estado = " & PrmIntEstado & " "
            End If
        Else
            cadIntEstado = " and a.estado = " & Val(TxtEstado.Text) & " "
        End If

        ' between is inclusive, so rows on both the start and end dates are returned.
        Dim cadIntFecha = " and a.fec_asi between '" & FormatoFecha(DtmIni.Value) & "' and '" & FormatoFecha(DtmFin.Value) & "' "
        Dim cadDefecripcion As String = ""
        If Not TxtDescripcion.Text.Trim.Length = 0 Then
            cadDefecripcion = " and upper(a.des_cab) like '%" & TxtDescripcion.Text.Trim.ToUpper.Replace("'", "''") & "%' "
        End If

        Dim cadanulados As String = ""
        ' Only in CE search mode with anulados unticked are rows with tot_cre of zero or less
        ' dropped.
        If ChkBuscaCE.Checked Then
            If Not ChkSeleccionAnulados.Checked Then
                cadanulados = " and a.tot_cre > 0  "
            End If
        End If

        Dim cadVariasCe As String = ""
        ' Excludes rows whose acu_tip already appears as acu_tip1 on a prcabmov row with sig_tip1
        ' 'CE'.
        If ChkVariasCE.Checked Then
            cadVariasCe = " And a.acu_tip Not in(       Select ACU_TIP1        from prcabmov        where " &
                          GetEmp("", 0, 0, "") & " " &
                      "       and sig_tip1 = 'CE'
            )"
        End If
        ' Column order must match vgHeader in InitGrid: index 7 is seleccion, cast to boolean so
        ' the grid shows a checkbox, and the last three columns get width 0.
        cad = "Select sig_tip||' '||acu_tip as docum, num_com, b.descrip as n_estado, a.fec_apr, a.des_cab,  
        a.tot_cre, a.comprom, 
        cast(case when " & PrmAcuTipBusca & " > 0 and a.pagosre = " & PrmAcuTipBusca & " then 1 else 0 end as boolean) as seleccion,
        cur, tot_deb, acu_tip  
        from prcabmov a  
        left join tablas b on a.codemp = b.codemp and b.codigo > 0 and b.codtab = 2 and a.estado = b.codigo  
        where  " & GetEmp("a", 0, 0, "") & "  
        and a.sig_tip = '" & PrmIntSigTip & "' " & cadIntFecha & cadintacutip & cadComprobante & cadIntEstado & cadDefecripcion & cadanulados & cadVariasCe & "order by a.sig_tip, a.acu_tip desc"
        RsDet = RetornaTabla(cad)
        ' On an empty result DataSource stays Nothing and CmdAceptar stays disabled, so Aceptar
        ' never runs without a current row.
        If RsDet.Rows.Count > 0 Then
            CmdAceptar.Enabled = True
            Grid1.DataSource = RsDet
        End If
        InitGrid(Grid1)

        If RsDet.Rows.Count > 0 Then
            ' Guarded because the columns only exist once the table is bound; only the selection
            ' column becomes editable.
            Grid1.Columns(7).ReadOnly = False
        End If
    End Sub

    Private Sub InitGrid(ByVal ObjGrid As DataGridView)
        Dim cadseleS As Integer = 0
        ' The selection column is 40 wide in linking mode, otherwise width 0 hides it.
        If Val(TxtAcuTipBusca.Text) > 0 Then
            cadseleS = 40
        End If
        vgHeader = {
            {70, "DOCUM.", "S"},
            {90, "COMPROM.", "S"},
            {80, "ESTADO", "S"},
            {70, "FECHA", "S"},
            {380, "DESCRIP", "2"},
            {100, "VALOR", "N2"},
            {100, "DEVENG.", "N2"},
            {cadseleS, "SELEC.", "S"},
            {0, "A", "S"},
            {0, "B", "S"},
            {0, "C", "S"}
        }
        Funciones.InitGrid(ObjGrid, vgHeader, 7, 0, 0, 0)
    End Sub
    Private Sub TxtBuscaPor_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscaPor.TextChanged

    End Sub

    Private Sub TxtAcuTip_TextChanged(sender As Object, e As EventArgs) Handles TxtAcuTip.TextChanged
        Call LlenaGrid()
    End Sub

    Private Sub TxtComprobante_TextChanged(sender As Object, e As EventArgs) Handles TxtComprobante.TextChanged
        Call LlenaGrid()
    End Sub

    Private Sub CmbEstado_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbEstado.SelectedIndexChanged
        Call LlenaGrid()
    End Sub

    Private Sub TxtDescripcion_TextChanged(sender As Object, e As EventArgs) Handles TxtDescripcion.TextChanged
        Call LlenaGrid()
    End Sub

    Private Sub DtmIni_ValueChanged(sender As Object, e As EventArgs) Handles DtmIni.ValueChanged
        Call LlenaGrid()
    End Sub

    Private Sub DtmFin_ValueChanged(sender As Object, e As EventArgs) Handles DtmFin.ValueChanged
        Call LlenaGrid()
    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        Call Aceptar()
    End Sub

    Private Sub Aceptar()
        If Val(TxtAcuTipBusca.Text) = 0 Then
            Me.Tag = Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("acu_tip").ToString.Trim
        Else
            Dim cadNum As String = ""
            ' The first ticked row in grid order wins even when several are ticked; the other
            ' links stay in prcomcer.
            For Each Row As DataGridViewRow In Grid1.Rows
                If Row.Cells("seleccion").Value = True Then
                    cadNum = Row.Cells("acu_tip").Value
                    Exit For
                End If
            Next
            ' With nothing ticked, cadNum stays "" and Val gives 0, so a message is shown and the
            ' form stays open.
            If Val(cadNum) = 0 Then
                Mensajes("Debe seleccionar al menos una certificación", 0)
                Exit Sub
            End If
            Me.Tag = cadNum
        End If
        Me.Close()

    End Sub

    Private Sub Grid1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.CellContentClick
        If e.RowIndex < 0 Then Exit Sub
        ' The row comes from the first selected cell, not from e.RowIndex.
        Dim RowIndex As Integer = Grid1.SelectedCells(0).RowIndex
        ChkDesagrupar.Visible = False

        If Grid1.Columns(e.ColumnIndex).Name = "seleccion" Then
            If Grid1.SelectedCells.Count <> 0 Then
                Dim PrmAcuTipCom As Double = Val(TxtAcuTipBusca.Text)
                Dim PrmAcuTipArt As Decimal = Grid1.Rows(RowIndex).DataBoundItem("acu_tip")
                Dim PrmSelecciona As Boolean = Grid1.Rows(RowIndex).Cells("seleccion").Value
                ' The checkbox is toggled by hand. Unticking zeroes PrmAcuTipCom so the delete
                ' branch runs; with TxtAcuTipBusca at 0, both ticking and unticking also take that
                ' branch.
                If PrmSelecciona = False Then
                    Grid1.Rows(RowIndex).Cells("seleccion").Value = True
                Else
                    Grid1.Rows(RowIndex).Cells("seleccion").Value = False
                    PrmAcuTipCom = 0
                End If
                ' With TxtAcuTipBusca 15 and row acu_tip 42, ticking inserts (company, year, 15,
                ' 42, 0) and unticking deletes the row with acu_tip_co 15 and acu_tip_ce 42.
                If PrmAcuTipCom > 0 Then
                    cad = "insert into prcomcer (codemp, anio, acu_tip_co, acu_tip_ce, valor) 
                    values('" & vgEmpresa & "', " & vgAnio & ", " & PrmAcuTipCom & ", " & PrmAcuTipArt & ", 0)"
                Else
                    cad = "delete from prcomcer where " & GetEmp("", 0, 0, "") & " and acu_tip_co = " & Val(TxtAcuTipBusca.Text) &
                        " and acu_tip_ce = " & PrmAcuTipArt & "  "
                End If

                EjecutarCadena(cad, 0)
                Grid1.Refresh()
            End If
        End If
        ' Counts ticked rows across the whole grid, not just the clicked one.
        Dim cadseleccion As Integer = 0
        For Each Row As DataGridViewRow In Grid1.Rows
            If Row.Cells("seleccion").Value = True Then
                cadseleccion += 1
            End If
        Next
        ChkDesagrupar.Visible = False

        ' Two or more ticks show the option. Otherwise it is reset to unchecked and desagrupar=0
        ' is written; if it was checked, CheckedChanged writes the same update again.
        If cadseleccion > 1 Then
            ChkDesagrupar.Visible = True
        Else
            If cadseleccion <= 1 Then
                ChkDesagrupar.Checked = False
                MarcaDesagrupar()
            End If
        End If

    End Sub

    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        If Val(TxtAcuTipBusca.Text) > 0 Then
            ' Removes every prcomcer link for this number, so ticks made in this session are
            ' discarded when leaving through CmdSalir.
            cad = "delete from prcomcer where " & GetEmp("", 0, 0, "") & " and acu_tip_co = " & Val(TxtAcuTipBusca.Text) & " "
            EjecutarCadena(cad, 0)
        End If

    End Sub

    Private Sub ChkDesagrupar_CheckedChanged(sender As Object, e As EventArgs) Handles ChkDesagrupar.CheckedChanged
        MarcaDesagrupar()
    End Sub

    Private Sub MarcaDesagrupar()
        ' IIf yields 1 when checked and 0 otherwise, concatenated straight into the update.
        Dim cadNoSi = IIf(ChkDesagrupar.Checked, 1, 0)
        ' Updates only the CO header whose acu_tip equals TxtAcuTipBusca.
        cad = "update prcabmov set desagrupar = " & cadNoSi & "  
                where " & GetEmp("", 0, 0, "") & "  
                and sig_tip = 'CO' 
                and acu_tip = " & Val(TxtAcuTipBusca.Text) & " "
        EjecutarCadena(cad, 0)
    End Sub

End Class
