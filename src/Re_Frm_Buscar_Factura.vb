''' <summary>
''' Search dialog that lists rerecauda records for the current company (vgEmpresa) and user
''' (vgCodUsu). LlenaGrid rebuilds the query and the grid on load, on every keystroke in the search
''' box and on every checkbox change. Accepting stores the chosen rcd_id in the form's Tag and
''' closes the form, so the caller reads Tag after the dialog returns.
''' </summary>
Public Class Re_Frm_Buscar_Factura

    Private Sub Re_Frm_Buscar_Factura_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Cargar el grid con el maximo de registros
        LlenaGrid()

    End Sub

    Private Sub LlenaGrid()
        Dim sCampoBusqueda As String
        Dim Tabla As DataTable
        Dim sWhere As String
        Dim sLimite As String
        Dim sCampoFactura As String
        Dim sBuscarEn As String
        Dim sFiltroEstado As String

        RepresentaNroRegistros(0)
        ' Quotes are doubled because the text is spliced into SQL string literals below.
        sBuscarEn = Trim(UCase(TxtBuscaPor.Text)).Replace("'", "''")
        Grid1.DataSource = Nothing

        ' Builds the invoice label. For example, establishment 001, point 002 and number 45 give
        ' 001-002-000000045, because LPAD pads the number with zeros to nine digits.
        sCampoFactura = " TRIM(a.rcd_establecimiento)||'-'||TRIM(a.rcd_puntoemision)||'-'||LPAD(CAST(a.rcd_nro_factura as character(9)),9,'0')  "
        ' Prefix match on the customer name, the identity number or the formatted invoice label.
        ' Only the name is upper-cased, since the other two hold digits and dashes.
        sWhere = " and (upper(b.descrip) like '" & sBuscarEn & "%' or  a.cedruc like '" & sBuscarEn & "%' or " & sCampoFactura & " like '" & sBuscarEn & "%') "

        '0 Iniciada
        '1 Elaborada
        '2 Cuadradas
        '3 Aprobadas
        '5 En Tramite
        sFiltroEstado = " and a.rcd_estado < 3 "
        ' Default shows states below 3. The later checks each replace the filter, so with both
        ' boxes ticked only state 6 is shown.
        If Me.chkVerTodos.Checked Then
            sFiltroEstado = " and a.rcd_estado = 3 "
        End If
        If Me.ChkVerAnuladas.Checked Then
            sFiltroEstado = " and a.rcd_estado = 6 "
        End If


        sLimite = ""
        ' Caps the list at 500 rows. Because of the descending rcd_id order, these are the 500
        ' highest ids.
        If ChkLimite50.Checked Then
            sLimite = " limit 500 "
        End If

        ' Left joins keep a record even when no customer or state description matches. The state
        ' text comes from tablas rows with codtab 2.
        cad = "select a.rcd_id , " & vbCrLf &
                  vbTab & "    " & sCampoFactura & " as factura,   " & vbCrLf &
                  vbTab & "    a.rcd_fecha," & vbCrLf &
                  vbTab & "    a.cedruc," & vbCrLf &
                  vbTab & "    b.descrip as cliente, " & vbCrLf &
                  vbTab & "    a.rcd_valor," & vbCrLf &
                  vbTab & "    c.descrip as estado, " & vbCrLf &
                  vbTab & "    a.rcd_estado " & vbCrLf &
                  vbTab & "    from rerecauda a " & vbCrLf &
                  vbTab & "    left join ciu b on a.rcd_codemp = b.codemp and a.cedruc = b.cedruc and b.cedruc <> ''" & vbCrLf &
                  vbTab & "    left join tablas c on a.rcd_codemp = c.codemp and c.codigo > 0 and c.codtab = 2 and a.rcd_estado = c.codigo" & vbCrLf &
                  vbTab & "    where a.rcd_codemp = '" & vgEmpresa & "' " & vbCrLf &
                  vbTab & "    and a.cod_usu = " & vgCodUsu & " " & sWhere & " " & sFiltroEstado & " " & vbCrLf &
                  vbTab & "    order by rcd_id desc " & sLimite & " ;"

        ' Accept stays disabled on an empty result, which guarantees row 0 exists when it is
        ' clicked.
        CmdAceptar.Enabled = False
        RsSql = Bdd.RetornaTabla(cad)
        If RsSql.Rows.Count > 0 Then
            CmdAceptar.Enabled = True
            Grid1.DataSource = RsSql
            RepresentaNroRegistros(RsSql.Rows.Count)
        End If
        InitGrid(Grid1)
    End Sub

    Private Sub InitGrid(ByVal ObjGrid As System.Windows.Forms.DataGridView)
        ' Each entry holds width, caption and format, in the same order as the SELECT columns. The
        ' two zero-width entries are ID and rcd_estado.
        vgHeader = {{0, "ID", "N0"},
                     {120, "NRO. FACTURA", "S"},
                      {70, "FECHA", "S"},
                     {90, "CEDULA", "S"},
                      {325, "NOMBRE", "S"},
                      {100, "VALOR", "N2"},
                    {100, "ESTADO", "S"},
                   {0, "rcd_estado", "N0"}}

        Funciones.InitGrid(ObjGrid, vgHeader, 7, 0, 0, 0)
    End Sub

    Private Sub TxtBuscaPor_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscaPor.TextChanged
        LlenaGrid()
    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        Dim nReg As Integer
        Dim sId As String
        ' With no selected cell nReg stays 0, so the first row is taken.
        If Grid1.SelectedCells.Count > 0 Then nReg = Grid1.SelectedCells(0).RowIndex
        If nReg < 0 Then
            nReg = 0
        End If

        ' The id is read from the bound data row rather than a visible cell.
        sId = Grid1.Rows(Val(nReg)).DataBoundItem("rcd_id").ToString.Trim

        Me.Tag = sId

        Me.Close()

    End Sub

    Private Sub ChkLimite50_CheckedChanged(sender As Object, e As EventArgs) Handles ChkLimite50.CheckedChanged
        LlenaGrid()
    End Sub

    Private Sub ChkVerCuadadas_CheckedChanged(sender As Object, e As EventArgs) Handles ChkVerCuadadas.CheckedChanged
        LlenaGrid()
    End Sub

    Private Sub ChkVerAnuladas_CheckedChanged(sender As Object, e As EventArgs) Handles ChkVerAnuladas.CheckedChanged
        LlenaGrid()
    End Sub

    Private Sub chkVerTodos_CheckedChanged(sender As Object, e As EventArgs) Handles chkVerTodos.CheckedChanged
        LlenaGrid()
    End Sub
End Class
