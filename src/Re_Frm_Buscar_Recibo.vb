''' <summary>
''' Lets the user search receipts of the current company that belong to the current user, then hands
''' the chosen receipt back to the caller. Every change to the search text or to a status checkbox
''' reruns LlenaGrid, which rebuilds the query, refills the grid and resets the record count and the
''' Accept button. The query string, result table and column layout are kept in the shared cad,
''' RsSql and vgHeader. Accept puts the selected row's rcb_id in the form's Tag and closes, so the
''' caller reads Tag once the form is closed.
''' </summary>
Public Class Re_Frm_Buscar_Recibo

    Private Sub Re_Frm_Buscar_Recibo_Load(sender As Object, e As EventArgs) Handles Me.Load
        LlenaGrid()
    End Sub

    Private Sub LlenaGrid()
        RepresentaNroRegistros(0)
        ' The text is trimmed, uppercased and has its single quotes doubled so it can sit inside
        ' SQL literals, and it is then matched as a prefix of the client name, the ID number or
        ' the receipt number cast to text.
        Dim ParteBusca As String = Trim(UCase(TxtBuscaPor.Text))
        ParteBusca = Replace(ParteBusca, "'", "''")
        Grid1.DataSource = Nothing
        Dim buscaPor As String = " and (b.descrip  like '" & ParteBusca & "%' or a.cedruc like '" & ParteBusca & "%' or CAST(a.rcb_nro as character(16)) like '" & ParteBusca & "%') "

        ' By default only states below 3 are shown; ChkVerAnuladas is tested last, so when both
        ' boxes are checked the filter becomes rcb_estado = 6.
        Dim filtraEstado As String = " and a.rcb_estado < 3 "
        If chkVerTodos.Checked = True Then
            filtraEstado = " and a.rcb_estado = 3 "
        End If
        If ChkVerAnuladas.Checked = True Then
            filtraEstado = " and a.rcb_estado = 6 "
        End If

        Dim limite As String = ""
        If ChkLimite50.Checked = True Then
            ' The limit follows the descending order by rcb_id, so it keeps the 500 newest
            ' receipts.
            limite = " limit 500 "
        End If

        cad = "select a.orden_pago, a.rcb_nro,     
	    a.rcb_fecha,
	    a.cedruc,
	    b.descrip as cliente, 
	    a.rcb_monto,
	    c.descrip as estado,
	    a.rcb_id
	    from rerecibovarios a 
	    left join ciu b on a.rcb_codemp = b.codemp and a.cedruc = b.cedruc
	    left join tablas c on a.rcb_codemp = c.codemp and c.codigo > 0 and c.codtab = 2 and a.rcb_estado = c.codigo
	    where a.rcb_codemp = '" & vgEmpresa & "' 
	    and (a.cod_usu = " & vgCodUsu & " )
	    " & filtraEstado & "	
        " & buscaPor & "
	    order by rcb_id desc" & limite & ";"

        RsSql = Bdd.RetornaTabla(cad)
        ' Accept is enabled only when rows come back; on an empty result the grid stays unbound
        ' and the count shows 0.
        CmdAceptar.Enabled = False
        If RsSql.Rows.Count > 0 Then
            CmdAceptar.Enabled = True
            Grid1.DataSource = RsSql 'Tabla
            RepresentaNroRegistros(RsSql.Rows.Count)
        End If
        InitGrid(Grid1)
    End Sub

    Private Sub InitGrid(ObjGrid As DataGridView)
        vgHeader = {{0, "ID", "N0"}, {80, "NRO. RECIBO", "S"}, {70, "FECHA", "S"}, {90, "CÉDULA", "S"}, {380, "NOMBRE", "S"}, {100, "VALOR", "N2"}, {100, "ESTADO", "S"}, {0, "rcd_estado", "N0"}}
        Call Funciones.InitGrid(ObjGrid, vgHeader, 7, 0, 0, 0)
    End Sub

    Private Sub TxtBuscaPor_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscaPor.TextChanged
        LlenaGrid()
    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        ' Uses the row of the first selected cell, and a negative index falls back to row 0.
        Dim nn As Integer = Grid1.SelectedCells(0).RowIndex
        If nn < 0 Then nn = 0
        Me.Tag = Grid1.Rows(Val(nn)).DataBoundItem("rcb_id").ToString.Trim
        Me.Close()
    End Sub

    Private Sub ChkVerCuadadas_CheckedChanged(sender As Object, e As EventArgs) Handles ChkVerCuadadas.CheckedChanged
        LlenaGrid()
    End Sub

    Private Sub chkVerTodos_CheckedChanged(sender As Object, e As EventArgs) Handles chkVerTodos.CheckedChanged
        LlenaGrid()
    End Sub

    Private Sub ChkVerAnuladas_CheckedChanged(sender As Object, e As EventArgs) Handles ChkVerAnuladas.CheckedChanged
        LlenaGrid()
    End Sub
End Class
