''' <summary>
''' Lets the user pick a CP voucher with estado 3 for company vgEmpresa in a chosen fiscal year, and
''' hands it back through the form's Tag. Loading fills the year combo and then the grid, and
''' changing the year or the search text reloads the grid through LlenaGrid. Accepting writes the
''' year and the voucher's acu_tip into Tag and closes the form, so the caller reads Tag once the
''' form has closed.
''' </summary>
Public Class CoFrm_Busca_CP
    Private Sub CoFrm_Busca_CP_Load(sender As Object, e As EventArgs) Handles Me.Load
        Carga_Combo_Anios_Ejercicio_Fiscal(CmbAnio)
        Call LlenaGrid()
        ' Tag is emptied after loading, so closing without accepting leaves the caller an empty
        ' string.
        Me.Tag = ""
    End Sub
    Private Sub LlenaGrid()
        Dim aniofiscal As Object
        Dim Filtro As String
        Dim FiltrearPor As String
        Try
            ' The count is reset first and only updated when rows come back, so an empty result
            ' shows zero.
            Call RepresentaNroRegistros(0)
            FiltrearPor = TxtBuscaPor.Text.Trim
            Filtro = ""
            If FiltrearPor.Trim.Length > 0 Then
                ' This is a prefix match on acu_tip read as text: typing 12 matches 12, 120 and
                ' 1234. Doubling the quotes keeps typed apostrophes inside the SQL literal.
                Filtro = " and CAST(a.acu_tip AS CHARACTER(15)) LIKE '" & FiltrearPor.Replace("'", "''") & "%' "
            End If

            Dim Limite As String = ""
            If ChkLimite50.Checked = True Then Limite = " limit 200 "
            ' Val gives 0 for an empty or non-numeric selection, so the query then filters on year
            ' 0.
            aniofiscal = Val(CmbAnio.SelectedValue)

            Grid1.DataSource = Nothing
            cad = "Select CAST(a.sig_tip||' '||a.acu_tip as character(15)) as docum, a.num_com, b.descrip as c_estado,  
            a.fec_apr, a.des_cab, a.tot_cre, a.comprom, a.acu_tip
            from cocabmov a
            left join tablas b on a.codemp = b.codemp and b.codigo > 0 and b.codtab = 2 and a.estado = b.codigo  
             where  a.codemp = '" & vgEmpresa & "'
             and a.anio = " & aniofiscal & "
             and a.sig_tip = 'CP'
             and a.estado = 3
             " & Filtro & "
             order by a.sig_tip, a.acu_tip desc" & Limite

            RsSql = RetornaTabla(cad)
            If RsSql.Rows.Count > 0 Then
                Grid1.DataSource = RsSql

                CmdAceptar.Enabled = True
                Call RepresentaNroRegistros(RsSql.Rows.Count)
            End If
            ' The last column has width 0, so acu_tip stays hidden but is still there for
            ' RetornaValor to read.
            Call InitGrid(Grid1)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub InitGrid(ObjGrid As DataGridView)
        vgHeader = {{100, "CP", "S"},
                    {100, "CPBTE.", "S"},
                    {100, "ESTADO", "S"},
                    {100, "FECHA", "S"},
                    {370, "DESCRIPCION", "S"},
                    {100, "VALOR", "N2"},
                    {0, "ACU_TIP", "N0"}}
        Call Funciones.InitGrid(ObjGrid, vgHeader, 0, 0, 0, 0)
    End Sub
    Private Sub CmbAnio_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbAnio.SelectedIndexChanged
        Call LlenaGrid()
    End Sub
    Private Sub TxtBuscaPor_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscaPor.TextChanged
        Call LlenaGrid()
    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        Call RetornaValor()
    End Sub
    Private Sub RetornaValor()
        Dim Registro As String
        Dim FilaSeleccionada As Integer

        If Grid1.CurrentRow Is Nothing Then
            Call Mensajes("Debe seleccionar un registro", TipoMsg.Informacion)
            Exit Sub
        End If
        FilaSeleccionada = Grid1.CurrentRow.Index
        ' The result is the selected year, a hyphen and acu_tip. For example, a selected value of
        ' 7 and an acu_tip of 15 give "7-15".
        Registro = CmbAnio.SelectedValue.ToString.Trim & "-" & Grid1.Rows(FilaSeleccionada).DataBoundItem("acu_tip").ToString.Trim

        If Registro.Length = 0 Then
            Call Mensajes("Debe seleccionar un registro", TipoMsg.Informacion)
            Exit Sub
        End If
        Me.Tag = Registro
        Me.Close()
    End Sub

End Class
