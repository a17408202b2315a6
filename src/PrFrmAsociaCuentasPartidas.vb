' Links leaf budget items to one accounting account and lets the user inspect the documents behind
' each link. On load, the account code and name are shown, a classifier filter is taken from the
' MEF catalogue, and the grid lists budget items with their document count and link flag. Clicking
' the ASOCIADO cell inserts or deletes the link row in prasocia. Grid1 serves two views: the item
' list and, after CmdVerDetalle, the documents of the row whose index RowStateChanged keeps in
' TxtNroFila. The visibility of CmdVerDetalle tells the search box which view to refill, and the
' queries go through the shared sql and RsSql variables.
Imports Npgsql
Public Class PrFrmAsociaCuentasPartidas

    Private Sub PrFrmBuscaPartida_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Tag = ""

        TxtRepresentaCuenta.Text = TxtCuentaContable.Text + " - " & RetornaNombreCuentaContable(TxtCuentaContable.Text, 0)

        ' The classifier filter must be set before LlenaGrid, because its query reads
        ' TxtClasificador.
        VerificaAsociacionParaBusqueda()
        LlenaGrid()
        TxtBuscaPor.Select()
    End Sub

    ''' <summary>
    ''' Rebuilds the item list from leaf accounts (ult_cue = 'S') of the budget type chosen by
    ''' ChkTipoPresupuesto, filtered by the search text and the classifier. The left join to
    ''' prasocia marks linked items. For unlinked items b.cuentac is null, so the nro_doc subquery
    ''' counts 0. Rows sort linked first, then by code.
    ''' </summary>
    Private Sub LlenaGrid()


        Dim nTipPresupuesto As Object
        Dim cClaseDocumento$ = ""
        Dim cCuenta$ = TxtCuentaContable.Text.Trim
        Dim cSqlBusca As String

        RepresentaNroRegistros(0)
        ' The search text is trimmed, upper-cased, quote-doubled and wrapped in wildcards, so agua
        ' becomes %AGUA%. It matches the upper-cased name, or the code when ChkBuscaPor is
        ' checked.
        Dim CadBusca$ = "%" + Trim(UCase(TxtBuscaPor.Text)).Replace("'", "''") + "%"
        cSqlBusca = " and upper(a.nom_cue) like '" + CadBusca + "'"
        If ChkBuscaPor.Checked = True Then
            cSqlBusca = " and a.cuenta like '" + CadBusca + "'"
        End If

        If (TxtClasificador.Text.Trim.Length > 0) Then
            cClaseDocumento = " and a.cuenta like '%" + TxtClasificador.Text.Trim.Replace("'", "''") + "%' "
        End If

        Dim cLimite50 As String = ""
        If (ChkLimite50.Checked = True) Then
            ' Checking ChkLimite50 caps the result at 200 rows.
            cLimite50 = " limit 200 "
        End If

        nTipPresupuesto = IIf(ChkTipoPresupuesto.Checked = False, 1, 2)
        Grid1.DataSource = Nothing

        sql = "Select a.cuenta, a.nom_cue, 
        (select count(*) from codetmov c where c.codemp = a.codemp and c.anio = a.anio and c.cuenta = b.cuentac  and c.partida = a.cuenta) as nro_doc,
        case when b.cuentap is not null then true else false end as asociado
        from prplacta a  
        left join prasocia b on a.codemp = b.codemp and a.anio = b.anio and b.cuentac = '" + cCuenta.Replace("'", "''") + "' and a.cuenta = b.cuentap
        where " & GetEmp("a", 0, 0, "") & "  
        and a.ult_cue = 'S'  
        and a.identifi = " & nTipPresupuesto & " " & cSqlBusca & " " & cClaseDocumento & "
        order by 4 desc, 1 " & cLimite50 & " "

        RsSql = RetornaTabla(sql)
        ' On an empty result the grid stays cleared and CmdAceptar keeps its earlier state.
        If RsSql.Rows.Count > 0 Then
            Grid1.DataSource = RsSql
            CmdAceptar.Enabled = True
            RepresentaNroRegistros(RsSql.Rows.Count)
        End If

        ' Linked rows are drawn blue and the others black.
        For Each objFila As DataGridViewRow In Grid1.Rows
            If objFila.Cells("asociado").Value = True Then 'indica que esta asociada
                objFila.DefaultCellStyle.ForeColor = Color.Blue
            Else
                objFila.DefaultCellStyle.ForeColor = Color.Black
            End If
        Next

        InitGrid(Grid1)

    End Sub
    Private Sub InitGrid(ObjGrid As DataGridView)

        Dim Ancho2 As Integer = 70
        ' When vgEsUsuarioConsulta is 3, the ASOCIADO column gets width 0.
        If vgEsUsuarioConsulta = 3 Then
            Ancho2 = 0
        End If
        vgHeader = {{370, "PARTIDA", "S"}, {450, "NOMBRE", "S"}, {60, "DOCUM.", "S"}, {Ancho2, "ASOCIADO", "S"}}
        Funciones.InitGrid(ObjGrid, vgHeader, 0, 1, 0, 0)
    End Sub
    ''' <summary>
    ''' Sets TxtClasificador from the MEF catalogue, so LlenaGrid only shows items whose code
    ''' contains the associated classifier. Before year 2020 the filter stays empty. Dots are
    ''' removed from the account and the first 7 digits are kept, or 5 digits for accounts starting
    ''' with 113: 1130.101.01 gives 113010101, then 1130101, then 11301.
    ''' </summary>
    Private Sub VerificaAsociacionParaBusqueda()
        Dim nTipPresupuesto As Object
        TxtClasificador.Text = ""
        If vgAnio < 2020 Then Return

        nTipPresupuesto = IIf(ChkTipoPresupuesto.Checked = False, 1, 2)
        Dim cAsocia$ = ""
        Dim cCuenta$ = Mid(Replace(TxtCuentaContable.Text.Trim, ".", ""), 1, 7)
        If Mid(cCuenta, 1, 3) = "113" Then
            cCuenta = Mid(cCuenta, 1, 5)
        End If

        sql = "select asocia_deb, asocia_cre From cocatalogo_mef where anio = " & vgAnio & " 
        and (asocia_deb <> '' or asocia_cre <> '') and (length(asocia_deb) = 8 or length(asocia_cre) = 8 ) and replace(cuenta,'.','') = '" + cCuenta.Replace("'", "''") + "'"
        RsSql = RetornaTabla(sql)

        If RsSql.Rows.Count > 0 Then
            ' Budget type 1 takes asocia_deb and type 2 takes asocia_cre, from the first matching
            ' row.
            If nTipPresupuesto = 1 Then
                cAsocia = Nvl(RsSql.Rows(0)("asocia_deb"), "").ToString.Trim
            Else
                cAsocia = Nvl(RsSql.Rows(0)("asocia_cre"), "").ToString.Trim
            End If
        End If

        RsSql.Dispose()

        ' When no association is found, a placeholder code is used, so only items whose code
        ' contains that text pass the filter.
        If cAsocia.Trim.Length = 0 Then
            cAsocia = "999.SIN_ASOCIACION_CTA_MEF"
        End If
        ' The first character is prefixed with a dot, so 23112345 becomes 2.23112345 and the
        ' placeholder becomes 9.999.SIN_ASOCIACION_CTA_MEF.
        TxtClasificador.Text = Mid(cAsocia.Trim, 1, 1) + "." + cAsocia.Trim

    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click

    End Sub

    Private Sub TxtBuscaPor_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscaPor.TextChanged

        If CmdVerDetalle.Visible = True Then
            LlenaGrid()
        Else
            LlenaGridDetalle()
        End If

    End Sub

    Private Sub Grid1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.CellContentClick
        If e.RowIndex < 0 Then Exit Sub
        Dim nRow As Integer = Grid1.SelectedCells(0).RowIndex
        Dim cCampoActual As String = Grid1.Columns(e.ColumnIndex).Name.ToUpper
        If cCampoActual = "ASOCIADO" Then
            If Grid1.SelectedCells.Count = 0 Then
                Exit Sub
            End If
            Dim nValor As Integer
            Dim cCtaPresupuesto$ = Grid1.Rows.Item(nRow).DataBoundItem("cuenta").ToString.Trim
            Dim bMarcado As Boolean = CType(Grid1.Rows(nRow).Cells("asociado").Value, Boolean)
            ' The flag flips, and nValor tells Grabar to insert (1) or delete (0).
            If bMarcado = False Then
                nValor = 1
                Grid1.Rows(nRow).Cells("asociado").Value = True
            Else
                nValor = 0
                Grid1.Rows(nRow).Cells("asociado").Value = False
            End If

            ' An item that already has documents under this account stays linked: the cell is
            ' forced back to True and nothing is saved.
            If Val(Grid1.Rows(nRow).Cells("nro_doc").Value) > 0 Then
                Grid1.Rows(nRow).Cells("asociado").Value = True
            Else
                Grabar(cCtaPresupuesto, TxtCuentaContable.Text.ToString.Trim, nValor)
            End If

            Grid1.Refresh()

        End If
    End Sub

    ''' <summary>
    ''' For 1, inserts a prasocia row copied from the item's prplacta row, stamped with the account,
    ''' vgFecha, vgCodUsu and estado 1. Otherwise it deletes the link for that item and account.
    ''' Both statements are limited by the GetEmp condition.
    ''' </summary>
    Private Sub Grabar(nPartidaPresu As String, sCtaContable As String, nPasaSiNo As Integer)

        nPartidaPresu = nPartidaPresu.Replace("'", "''")
        sCtaContable = sCtaContable.Replace("'", "''")

        If nPasaSiNo = 1 Then
            sql = "insert into prasocia
            select codemp, anio, '" + sCtaContable + "' as cuentac, '" + nPartidaPresu + "' as cuentap, 
            ucodemp, uanio, identifi, nom_cue, ult_cue, niv_cue, con_mov, sal_deb, sal_cre, sal_inid, sal_inic, 
                   cod_p, fec_mod, mod_por, '" + vgFecha + "' as fec_cre, '" & vgCodUsu & "' as cre_por, aux_cue, ban_cue, 
                   1 as estado, '' as contradb, '' as contracr
            from prplacta
            where " & GetEmp("", 0, 0, "") & "
            and cuenta = '" & nPartidaPresu & "'"
        Else
            sql = "delete 
            from prasocia
            where " & GetEmp("", 0, 0, "") & "
            and cuentap = '" & nPartidaPresu & "'
            and cuentac = '" & sCtaContable & "'"
        End If

        EjecutarCadena(sql, 0)

    End Sub

    Private Sub CmdVerDetalle_Click(sender As Object, e As EventArgs) Handles CmdVerDetalle.Click

        ' The visibility of CmdVerDetalle doubles as the view flag read by
        ' TxtBuscaPor_TextChanged. Salir stays disabled until CmdRegresar brings the list back.
        CmdVerDetalle.Visible = False
        CntBuscaPor.Visible = False
        CmdSalir.Enabled = False
        CmdRegresar.Visible = True
        LlenaGridDetalle()
    End Sub
    ''' <summary>
    ''' Replaces the list with the documents (codetmov joined to their cocabmov header) that post
    ''' this account against the item in row TxtNroFila, searched by header description. It reads
    ''' the item code from Grid1 before rebinding, so it needs the item list loaded. An out-of-range
    ''' row just clears the grid.
    ''' </summary>
    Private Sub LlenaGridDetalle()


        Dim cCuenta$ = TxtCuentaContable.Text.Trim
        Dim cSqlBusca As String

        RepresentaNroRegistros(0)
        Dim CadBusca$ = "%" + Trim(UCase(TxtBuscaPor.Text)).Replace("'", "''") + "%"

        cSqlBusca = " and upper(b.des_cab) like '" + CadBusca + "'"
        If ChkBuscaPor.Checked = True Then
        End If

        Dim nTipPresupuesto As Object
        nTipPresupuesto = IIf(ChkTipoPresupuesto.Checked = False, 1, 2)

        Dim cCtaContable$ = TxtCuentaContable.Text.Trim
        Dim nFila As Integer = CInt(Val(TxtNroFila.Text))
        If nFila < 0 OrElse nFila >= Grid1.Rows.Count Then
            Grid1.DataSource = Nothing
            Exit Sub
        End If
        Dim cPartidaPre As String = Grid1.Rows(nFila).DataBoundItem("cuenta").ToString.Trim

        Grid1.DataSource = Nothing
        ' The code column joins sig_tip and acu_tip with a space, and the state name comes from
        ' tablas code 2.
        sql = "select a.sig_tip||' '||a.acu_tip as sigtip, b.des_cab, c.descrip as cad_estado, b.estado
        from codetmov a
        left join cocabmov b on a.codemp = b.codemp and a.anio = b.anio and a.sig_tip = b.sig_tip and a.acu_tip = b.acu_tip
        left join tablas c on a.codemp = c.codemp and c.codtab = 2 and c.codigo > 0 and b.estado = c.codigo
        where " & GetEmp("a", 0, 0, "") & " 
        and a.cuenta = '" & cCtaContable.Replace("'", "''") & "' 
        and a.partida = '" & cPartidaPre.Replace("'", "''") & "'
        " & cSqlBusca & "
        order by 1"

        RsSql = RetornaTabla(sql)
        If RsSql.Rows.Count > 0 Then
            Grid1.DataSource = RsSql
            RepresentaNroRegistros(RsSql.Rows.Count)
        End If

        For Each objFila As DataGridViewRow In Grid1.Rows
            If objFila.Cells("estado").Value = 3 Then 'indica que esta anulado
                objFila.DefaultCellStyle.ForeColor = Color.Blue
            End If
        Next

        InitGridDetalle(Grid1)
    End Sub
    Private Sub InitGridDetalle(ObjGrid As DataGridView)
        ' The fourth column holds the raw estado used for colouring and gets width 0.
        vgHeader = {{80, "CODIGO", "S"}, {780, "DESCRIPCIÓN", "S"}, {80, "ESTADO", "S"}, {0, "ESTADO", "S"}}
        Funciones.InitGrid(ObjGrid, vgHeader, 0, 1, 0, 0)
    End Sub

    Private Sub CmdRegresar_Click(sender As Object, e As EventArgs) Handles CmdRegresar.Click
        CmdVerDetalle.Visible = True
        CntBuscaPor.Visible = True
        CmdRegresar.Visible = False
        CmdSalir.Enabled = True
        ' Reloads the item list, since Grid1 still holds documents.
        LlenaGrid()
    End Sub

    ''' <summary>
    ''' Keeps TxtNroFila on the selected row so that LlenaGridDetalle knows which item to open.
    ''' Errors here are ignored.
    ''' </summary>
    Private Sub Grid1_RowStateChanged(sender As Object, e As DataGridViewRowStateChangedEventArgs) Handles Grid1.RowStateChanged
        Try
            If Grid1.SelectedCells.Count <> 0 Then
                TxtNroFila.Text = Grid1.SelectedCells(0).RowIndex
            End If

        Catch ex As Exception

        End Try
    End Sub
End Class
