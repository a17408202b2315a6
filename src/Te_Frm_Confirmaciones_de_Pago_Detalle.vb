''' <summary>
''' Shows one SP record, identified by the number passed in the form's Tag, as a header summary plus
''' a filterable grid of its beneficiary lines. Load reads the header first, then fills the grid,
''' and the search box refills the grid on every keystroke. The accept button passes the sec_mov
''' values of the selected lines to the mail form, then reloads the grid and reselects a line.
''' </summary>
Public Class Te_Frm_Confirmaciones_de_Pago_Detalle
    Dim nSpiID As Double

    Private Sub Te_Frm_Confirmaciones_de_Pago_Detalle_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Val returns 0 for a non-numeric Tag, so both queries would then look for acu_tip 0.
        nSpiID = Val(Me.Tag)
        TxtAcuTip.Text = nSpiID

        DatosSPI()
        LlenaGrid()
    End Sub

    Private Sub DatosSPI()

        ' Sums the detail values for the record, and sets enviados true if any detail line has a
        ' matching mail row. Grouping by the six header columns plus acu_tip returns one row per
        ' record, and only records with estado 3 qualify.
        cad = "select a.sig_tip||' '||a.acu_tip as cpbte, 
		cast(case when a.num_com is null or a.num_com = '' then '0' else a.num_com end  as numeric(6)) as num_com,  
		a.fec_asi, a.cue_cab, c.nom_cue, a.des_cab, 
		sum(b.valor) as valor,		
		CAST(max(case when d.acu_tip is null then 0 else 1 end) as boolean) as enviados,
		a.acu_tip	
		from cocabspi a 
		left join codetspi b on a.codemp = b.codemp and a.anio = b.anio and a.sig_tip = b.sig_tip and a.acu_tip = b.acu_tip
		left join coplacta c on a.codemp = c.codemp and a.anio = c.anio and a.cue_cab = c.cuenta
		left join codetspi_correos d on a.codemp = d.codemp and a.anio = d.anio and a.sig_tip = d.sig_tip and a.acu_tip = d.acu_tip and b.sec_mov = d.secuen
		Where " & GetEmp("a", 0, 0, "") & " 
		and a.sig_tip = 'SP' 
		and a.acu_tip =  " & nSpiID & "
		and a.estado = 3 
		group by 1, 2, 3, 4, 5, 6, 9
		order by 4, 2 desc, 9 desc"
        RsTmp = Bdd.RetornaTabla(cad)
        ' Rows(0) is read without a count check, so an empty result raises an exception here.
        TxtCpbte.Text = RsTmp.Rows(0).Item("cpbte").ToString
        TxtNroSPI.Text = RsTmp.Rows(0).Item("num_com").ToString
        TxtFecha.Text = RsTmp.Rows(0).Item("fec_asi").ToString
        ' vbCr puts the account code and the account name on separate lines in the text box.
        TxtCuenta.Text = RsTmp.Rows(0).Item("cue_cab").ToString.Trim + " - " & vbCr & RsTmp.Rows(0).Item("nom_cue").ToString.Trim
        TxtDescripcion.Text = RsTmp.Rows(0).Item("des_cab").ToString
        TxtValor.Text = FormatoNumeroSepara(RsTmp.Rows(0).Item("valor"), 0)
    End Sub

    Private Sub LlenaGrid()
        Grid1.DataSource = Nothing

        RepresentaNroRegistros(0)

        ' By default the search matches the beneficiary name without regard to case; checking
        ' ChkBuscaPor switches it to a cedruc match. Single quotes are doubled so the typed text
        ' stays inside the SQL literal.
        Dim CadAd As String = " and upper(b.descrip) like '%" & TxtBuscaPor.Text.Trim.ToUpper.Replace("'", "''") & "%' "
        If ChkBuscaPor.Checked Then CadAd = " and a.cedruc like '%" & TxtBuscaPor.Text.Trim.Replace("'", "''") & "%' "

        ' enviado is true when a mail row exists for the same sec_mov as the line.
        cad = "select a.cedruc, b.descrip as beneficiario, trim(a.concepto) as concepto, a.valor, 
		cast(case when e.secuen is null then 0 else 1 end as boolean) as enviado, 
		a.acu_tip, a.sec_mov 
		from codetspi a 
		left join ciu b on a.codemp = b.codemp and a.cedruc = b.cedruc 
		left join codetspi_correos e on a.codemp = e.codemp and a.anio = e.anio and a.sig_tip = e.sig_tip and a.acu_tip = e.acu_tip and a.sec_mov = e.secuen
		Where a.codemp = '" & vgEmpresa & "'
		and a.anio = " & vgAnio & "
		and a.sig_tip = 'SP' 
		and a.acu_tip =  " & nSpiID & "
		and a.estado = 3 " & CadAd & "
		order by 2;"

        RsDet = Bdd.RetornaTabla(cad)

        ' The button stays disabled when the filter leaves no rows.
        CmdAceptar.Enabled = False

        If RsDet.Rows.Count > 0 Then
            RepresentaNroRegistros(RsDet.Rows.Count)

            Grid1.DataSource = RsDet
            InitGrid(Grid1)

            CmdAceptar.Enabled = True
        End If

        For Each row As DataGridViewRow In Grid1.Rows
            ' Lines that were already mailed are painted blue.
            If row.Cells("enviado").Value = True Then
                row.DefaultCellStyle.ForeColor = Color.Blue  'seleccione el color que prefiera
            End If
        Next

        Sumatoria()

    End Sub

    Private Sub InitGrid(ByVal ObjGrid As DataGridView)
        ' Each entry holds a width, a header and a format. The sec_mov column has zero width but
        ' is still read by name in CmdAceptar_Click.
        vgHeader = {{100, "CEDULA/RUC", "S"},
                    {250, "BENEFICIARIO", "S"},
                    {400, "DESCRIPCION", "S"},
                    {80, "VALOR", "N2"},
                    {80, "ENVIADO", "S"},
                    {0, "acu_tip", "S"},
                    {0, "sec_mov", "S"}}
        Funciones.InitGrid(ObjGrid, vgHeader, 0, 2, 0, 0)

    End Sub

    Private Sub Sumatoria()
        Dim ls_total As Double = 0
        For Each Rowit As DataGridViewRow In Me.Grid1.Rows
            ' Totals only the rows now in the grid, so with a filter active TxtTotalDet can differ
            ' from the header's TxtValor.
            ls_total = Val(ls_total + Rowit.Cells("valor").Value)
        Next
        TxtTotalDet.Text = FormatoNumeroSepara(ls_total, 0)
    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        Dim ls_secmov As String = ""
        Dim nroreg As Integer = 0
        For i = 0 To Grid1.Rows.Count - 1
            If Grid1.Rows(i).Selected = True Then
                ' Selected rows with no sec_mov are skipped and not counted in nroreg.
                If Grid1.Rows(i).Cells("sec_mov").Value <> Nothing Then
                    ls_secmov += Grid1.Rows(i).Cells("sec_mov").Value.ToString.Trim & ","
                    nroreg += 1
                End If
            End If
        Next

        If ls_secmov.Length = 0 Then Exit Sub

        ' Drops the trailing comma, so "12,15," becomes "12,15".
        ls_secmov = ls_secmov.Substring(0, ls_secmov.Length - 1)

        ' Val reads only the leading number, so "12,15" gives 12. That first selected line is the
        ' one reselected after the reload.
        Dim nSecMov As Double = Val(ls_secmov)

        'Se Envia Email
        Te_Frm_Confirmaciones_de_Pago_Enviar_Mail.TxtAcuTipSPI.Text = TxtAcuTip.Text
        Te_Frm_Confirmaciones_de_Pago_Enviar_Mail.TxtSecMovSPI.Text = ls_secmov
        Te_Frm_Confirmaciones_de_Pago_Enviar_Mail.TxtNroRegis.Text = nroreg
        ' The dialog is modal, so the grid reloads only after it closes, and newly sent lines then
        ' show as enviado.
        Te_Frm_Confirmaciones_de_Pago_Enviar_Mail.ShowDialog()
        Te_Frm_Confirmaciones_de_Pago_Enviar_Mail.Close()

        LlenaGrid()

        For i = 0 To Grid1.Rows.Count - 1
            If Val(Nvl(Grid1.Rows(i).Cells("sec_mov").Value, 0)) = nSecMov Then
                Grid1.CurrentCell = Grid1.Rows(i).Cells(0)
                Grid1.Rows(i).Selected = True
                Exit For
            End If
        Next

        Grid1.Refresh()
    End Sub

    Private Sub TxtBuscaPor_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscaPor.TextChanged
        ' Every keystroke reruns the detail query against the database.
        LlenaGrid()
    End Sub
End Class
