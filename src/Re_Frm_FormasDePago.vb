' Splits a receipt's amount into payment lines stored in reformapago, each keyed by company,
' rcd_id and fpg_secu. Load reads the receipt's total and status, fills the type combo and calls
' LlenaGrid, which reloads the lines and then ValidaDatos to recompute the cash still due. New and
' Edit unlock the entry controls and lock the grid; Grabar calls guardar to insert or update the
' line, then reloads and clears. The two fields keep the receipt id and total so nuevo can restore
' them after clearing the inputs.
Option Strict Off

Public Class Re_Frm_FormasDePago

    ''' <summary>
    ''' Set once in Load; nuevo copies them back into TxtPk and TxtTotalAPagar.
    ''' </summary>
    Dim nRcdIdPrincipal = 0
    Dim nRcdValor = 0

    Private Sub Re_Frm_FormasDePago_Load(sender As Object, e As EventArgs) Handles Me.Load

        Dim nRcdEstadoRecibo As Double

        ' TxtRcdId must already hold the receipt id when the form loads; Val turns empty or
        ' non-numeric text into 0.
        nRcdIdPrincipal = Val(TxtRcdId.Text)
        TxtPk.Text = nRcdIdPrincipal


        cad = "select rcd_valor, rcd_estado from rerecauda where rcd_codemp = '" & vgEmpresa & "' and rcd_id = " & nRcdIdPrincipal & " "
        RsTmp = RetornaTabla(cad)
        ' Rows(0) requires the receipt to exist for this company and id; with no row this line
        ' throws inside Load.
        nRcdValor = CDbl(RsTmp.Rows(0).Item("rcd_valor"))
        nRcdEstadoRecibo = Val(RsTmp.Rows(0).Item("rcd_estado"))

        TxtTotalAPagar.Text = Trim(Str(nRcdValor))

        Call CargarCombos(Cmbfpg_tipo, 113, 0, "", 1, 1)

        Call LlenaGrid()

        ' For these two receipt states the whole entry panel is hidden, so the lines can only be
        ' viewed.
        If nRcdEstadoRecibo = 3 Or nRcdEstadoRecibo = 6 Then
            PnlControles.Visible = False
        End If

    End Sub

    Private Sub HabilitarLocal(bValorBoolean As Boolean)

        ' The grid is locked while the inputs are open, so the selected row cannot change during
        ' an edit; Grabar and Cancelar pass False to reverse it.
        Grid1.Enabled = Not bValorBoolean

        Cmbfpg_tipo.Enabled = bValorBoolean
        BtnTxtfpg_insti.Enabled = bValorBoolean
        Dttfpg_fecha.Enabled = bValorBoolean
        Txtfpg_cuenta.Enabled = bValorBoolean
        Txtfpg_numero.Enabled = bValorBoolean
        Txtfpg_valor.Enabled = bValorBoolean

    End Sub

    Private Sub CmdNuevo_Click(sender As Object, e As EventArgs) Handles CmdNuevo.Click
        Call HabilitarLocal(True)
        Call nuevo()
    End Sub

    Private Sub CmdEditar_Click(sender As Object, e As EventArgs) Handles CmdEditar.Click
        Try
            If Val(TxtPk.Text) = 0 Or Grid1.Rows.Count = 0 Then HabilitarClass(False) : Exit Sub

            Dim nIndice As Integer
            ' Uses the row of the first selected cell; with no selection this throws and the empty
            ' Catch leaves the inputs unchanged.
            nIndice = Grid1.SelectedCells.Item(0).RowIndex

            Txtfpg_secu.Text = Grid1.Rows.Item(nIndice).DataBoundItem("fpg_secu")

            Cmbfpg_tipo.Text = Grid1.Rows.Item(nIndice).DataBoundItem("tipo").ToString.Trim

            Txtfpg_insti.Text = Grid1.Rows.Item(nIndice).DataBoundItem("fpg_insti").ToString
            TxtNombreBanco.Text = RetornaNombreTablas(80, CInt(Val(Txtfpg_insti.Text)), "")

            Dttfpg_fecha.Text = Grid1.Rows.Item(nIndice).DataBoundItem("fpg_fecha")
            Txtfpg_cuenta.Text = Grid1.Rows.Item(nIndice).DataBoundItem("fpg_cuenta")
            Txtfpg_numero.Text = Grid1.Rows.Item(nIndice).DataBoundItem("fpg_numero")
            Txtfpg_valor.Text = Grid1.Rows.Item(nIndice).DataBoundItem("fpg_valor")
            Txtfpg_nro_oficina.Text = Grid1.Rows.Item(nIndice).DataBoundItem("fpg_nro_oficina").ToString

            ' The line is kept while it is edited, so guardar finds the row for the kept fpg_secu
            ' and updates it. Its amount is added back to the cash still due, so the Leave cap
            ' allows it.
            LlenaGrid()
            ' Example: receipt 100, lines summing 100, so 0 is due; editing a line of 30 shows 30
            ' due, and the Leave check accepts up to 30.
            TxttotalEfectivo.Text = Trim(Str(Val(TxttotalEfectivo.Text) + Val(Txtfpg_valor.Text)))

            Call HabilitarLocal(True)
        Catch ex As Exception
        End Try

    End Sub

    Private Sub CmdGrabar_Click(sender As Object, e As EventArgs) Handles CmdGrabar.Click
        Call HabilitarLocal(False)

        ' The grid is reloaded after saving so ValidaDatos recomputes the totals and the Nuevo
        ' button from the stored lines.
        Call guardar()
        Call LlenaGrid()

        LimpiaObjetos()
    End Sub

    Private Sub CmdCancelar_Click(sender As Object, e As EventArgs) Handles CmdCancelar.Click
        Call HabilitarLocal(False)
        Call LlenaGrid()

        LimpiaObjetos()
    End Sub

    Private Sub CmdEliminar_Click(sender As Object, e As EventArgs) Handles CmdEliminar.Click

        Try
            If Val(TxtPk.Text) = 0 Or Grid1.Rows.Count = 0 Then HabilitarClass(False) : Exit Sub

            If Mensajes("Desea Eliminar el Registro Seleccionado", 1) = vbNo Then Exit Sub

            Dim nIndice As Integer
            nIndice = Grid1.SelectedCells.Item(0).RowIndex

            Dim nFpg_secu As Double

            ' fpg_secu comes from a hidden grid column and, with company and receipt id, picks out
            ' exactly one line to delete.
            nFpg_secu = Val(Grid1.Rows.Item(nIndice).DataBoundItem("fpg_secu"))

            cad = " delete From reformapago     
            Where fpg_codemp = '" & vgEmpresa & "'      
            And rcd_id = " & TxtPk.Text & "     
            And fpg_secu = " & nFpg_secu & " "
            EjecutarCadena(cad, 0)

            LlenaGrid()

        Catch ex As Exception
        End Try

    End Sub

    Private Sub BtnTxtfpg_insti_Click(sender As Object, e As EventArgs) Handles BtnTxtfpg_insti.Click
        ' The catalogue search is set to table 80 before it opens; the chosen code comes back in
        ' its Tag.
        SiFrmBuscarCatalogo.TxtCodTab.Text = 80
        SiFrmBuscarCatalogo.ShowDialog()
        Dim nValor As Object = SiFrmBuscarCatalogo.Tag
        SiFrmBuscarCatalogo.Close()

        ' An empty Tag means nothing was chosen, so the current institution is kept.
        If nValor.ToString.Trim.Length = 0 Then Exit Sub

        Txtfpg_insti.Text = nValor
        TxtNombreBanco.Text = RetornaNombreTablas(80, CInt(Val(Txtfpg_insti.Text)), "")
    End Sub

#Region "funciones Locales"

    ''' <summary>
    ''' The grid is unbound first, so with no lines it stays empty and the record count stays 0. The
    ''' left joins keep lines whose type or institution code has no description in tablas.
    ''' </summary>
    Private Overloads Sub LlenaGrid()
        RepresentaNroRegistros(0)

        Grid1.DataSource = Nothing
        cad = "SELECT fpg_secu, 
	    a.fpg_tipo||' '||trim(c.descrip) as tipo,
	    b.descrip as banco, 
	    a.fpg_fecha,  
	    a.fpg_cuenta,
	    a.fpg_numero, 
	    a.fpg_valor,
	    a.fpg_nro_oficina,
        a.fpg_secu,
        a.fpg_insti
	    FROM reformapago a 
	    left join tablas b on a.fpg_codemp = b.codemp and b.codigo > 0 and b.codtab = 80 and a.fpg_insti = b.codigo
	    left join tablas c on a.fpg_codemp = c.codemp and c.codigo > 0 and c.codtab = 113 and a.fpg_tipo = c.codigo
	    where a.rcd_id = " & TxtPk.Text & "
	    order by a.fpg_secu"
        RsSql = RetornaTabla(cad)
        If RsSql.Rows.Count > 0 Then
            Grid1.DataSource = RsSql
            RepresentaNroRegistros(RsSql.Rows.Count)
        End If


        ' Columns are set up even when no rows were bound, and ValidaDatos runs after every
        ' reload.
        Call InitGrid(Grid1)

        Call ValidaDatos()
    End Sub

    Private Sub InitGrid(ObjGrid As DataGridView)

        ' Each entry is width, header and format; width 0 hides the key columns that CmdEditar and
        ' CmdEliminar read through DataBoundItem.
        vgHeader = {{50, "CODIGO", "S"}, {250, "TIPO", "S"}, {180, "BANCO", "S"}, {70, "FECHA", "S"},
        {140, "CUENTA", "S"}, {140, "NÚMERO", "S"}, {80, "VALOR", "N2"}, {0, "fpg_nro_oficina", "S"}, {0, "fpg_secu", "S"}, {0, "fpg_insti", "S"}}

        Call Funciones.InitGrid(ObjGrid, vgHeader, 7, 0, 0, 0)
    End Sub

    Private Sub nuevo()
        Call LimpiaObjetos()

        TxtPk.Text = nRcdIdPrincipal
        TxtTotalAPagar.Text = Trim(Str(nRcdValor))

        ' fpg_secu 0 tells guardar this is a new line that needs the next sequence number.
        Txtfpg_secu.Text = 0

        ' A new line starts with the whole amount still due, as last computed by ValidaDatos.
        Txtfpg_valor.Text = TxttotalEfectivo.Text


        Cmbfpg_tipo.SelectedValue = 20

    End Sub

    Private Sub guardar()
        Dim nIdCab As Double
        Dim nOrden As Double

        nIdCab = Val(TxtPk.Text)
        nOrden = Val(Txtfpg_secu.Text)

        cad = "select * from reformapago where fpg_codemp = '" & vgEmpresa & "' and rcd_id = " & nIdCab & " and fpg_secu = " & nOrden & "  "

        RsAdd = RetornaTabla(cad)

        ' No stored row for this key means an insert; otherwise the fetched row is updated in
        ' place.
        If RsAdd.Rows.Count = 0 Then

            If nOrden = 0 Then

                cad = "SELECT CAST(max(fpg_secu) as numeric(14)) as retorna 
                FROM reformapago 
                where fpg_codemp = '" & vgEmpresa & "'  
                and rcd_id = " & nIdCab & " "

                nOrden = Val(RetornaUnValor(cad)) + 1

            End If

            ' Only the key columns are inserted here; the update below then writes the rest, so
            ' new and edited lines share one path.
            RsAdd.Rows.Add()
            RsAdd.Rows(0).Item("fpg_codemp") = vgEmpresa
            RsAdd.Rows(0).Item("rcd_id") = nIdCab
            RsAdd.Rows(0).Item("fpg_secu") = nOrden

            Insertar(RsAdd, "reformapago")

        End If

        RsAdd.Rows(0).Item("fpg_tipo") = Cmbfpg_tipo.SelectedValue
        RsAdd.Rows(0).Item("fpg_insti") = Txtfpg_insti.Text
        RsAdd.Rows(0).Item("fpg_fecha") = FormatoFecha(Dttfpg_fecha.Value)
        RsAdd.Rows(0).Item("fpg_cuenta") = Txtfpg_cuenta.Text.Trim
        RsAdd.Rows(0).Item("fpg_numero") = Txtfpg_numero.Text.Trim

        RsAdd.Rows(0).Item("fpg_valor") = Val(Txtfpg_valor.Text)

        RsAdd.Rows(0).Item("fpg_nro_oficina") = Val(Txtfpg_nro_oficina.Text)

        ' The WHERE uses the same key as the lookup, so only this one line is changed.
        Actualizar(RsAdd, "reformapago", " where fpg_codemp = '" & vgEmpresa & "' and rcd_id = " & nIdCab & " and fpg_secu = " & nOrden & " ")

    End Sub

    Private Sub LimpiaObjetos()
        Cmbfpg_tipo.Text = "..."
        Txtfpg_insti.Text = 0
        TxtNombreBanco.Text = ""
        Dttfpg_fecha.Value = Now
        Txtfpg_cuenta.Text = ""
        Txtfpg_numero.Text = ""
        Txtfpg_valor.Text = 0

    End Sub
    Private Sub ValidaDatos()
        Dim nTotalRegistro As Double
        Dim nTotalAPagar As Double
        Dim nTotalEfectivo As Double
        Dim nTotal As Double

        ' Sums every stored line of the receipt, so a line being edited is still counted until it
        ' is saved.
        cad = "select sum(fpg_valor) as retorna from reformapago where rcd_id = " & TxtPk.Text & " "
        nTotalRegistro = Val(RetornaUnValor(cad))

        nTotalAPagar = Val(TxtTotalAPagar.Text)

        nTotal = nTotalRegistro
        ' Example: receipt 100, lines summing 70, gives 30 still due and enables Nuevo; at 100 the
        ' due amount is 0 and Nuevo stays disabled.
        nTotalEfectivo = nTotalAPagar - nTotal


        CmdNuevo.Enabled = False

        If nTotal < nTotalAPagar Then
            CmdNuevo.Enabled = True
        End If

        TxtTotalDocum.Text = FormatoNumeroSepara(nTotal, 0)
        TxttotalEfectivo.Text = Trim(Str(nTotalEfectivo))
        ' nTotal plus the due amount always equals the receipt total, so this box shows the amount
        ' to pay.
        Txttotal.Text = FormatoNumeroSepara(nTotal + nTotalEfectivo, 0)
    End Sub

#End Region

    Private Sub Txtfpg_valor_Leave(sender As Object, e As EventArgs) Handles Txtfpg_valor.Leave
        ' Caps the typed amount at the cash still due; anything larger is replaced by that amount
        ' after the message.
        If Val(Txtfpg_valor.Text) > Val(TxttotalEfectivo.Text) Then
            Call Mensajes("El valor es mayor al Valor A Pagar", 0)
            Txtfpg_valor.Text = TxttotalEfectivo.Text
        End If
    End Sub

End Class
