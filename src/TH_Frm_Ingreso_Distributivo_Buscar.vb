''' <summary>
''' Lists distributive headers from ro_distributivo_cab so the user can pick one, and returns the
''' chosen codigo_dist in Me.Tag before closing. Loading the form and every change to TxtBuscaPor
''' both call LlenaGrid, which builds the query, binds the result and then applies the column layout
''' through InitGrid. TxtParametro selects the mode: 1 shows only headers closed by TTHH, and 2
''' shows reforms numbered by nro_reforma. The caller reads Me.Tag once the form has closed.
''' </summary>
Public Class TH_Frm_Ingreso_Distributivo_Buscar

    Private Sub TH_Frm_Ingreso_Distributivo_Buscar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LlenaGrid()
    End Sub

    Private Sub LlenaGrid()
        CmdAceptar.Enabled = False
        Grid1.DataSource = Nothing : RepresentaNroRegistros(0)
        ' By default this matches a case-insensitive prefix of the observation. Checking
        ' ChkBuscaPor switches to an exact match on codigo_dist, and blank search text drops the
        ' filter so every header is listed.
        Dim cadena As String = " and upper(a.observacion) like @busca "
        If ChkBuscaPor.Checked = True Then
            cadena = " and a.codigo_dist = @codigo "
        End If
        If TxtBuscaPor.Text.Trim = "" Then cadena = ""

        Dim sFiltra As String = ""
        If Val(TxtParametro.Text) = 1 Then sFiltra = " and a.cerrado_tthh = 1 "

        Dim filtra As String = " and a.reforma = 0 "
        Dim CampoNro As String = " a.codigo_dist "
        If Val(TxtParametro.Text) = 2 Then
            filtra = " and a.reforma = 1 "
            CampoNro = " a.nro_reforma "
        End If

        cad = "select " & CampoNro & " as codigo_repre, a.fecha, a.anio, a.observacion, 
        case when a.cerrado_tthh =  0 then 'ABIERTO' else 'CERRADO' end as cerrado_tthh, 
        case when a.cerrado_presu = 0 then 'ABIERTO' else 'CERRADO' end as cerrado_presu, 
        b.descrip as estado, a.codigo_dist
        from ro_distributivo_cab a
        left join tablas b on b.codemp = '0004' and b.codtab = 2 and b.codigo > 0 and a.aprobado = b.codigo
        where a.codigo_dist > 0 " & sFiltra & " " & filtra & " " & cadena & "  
        order by a.codigo_dist desc;"
        ' Both parameters are always passed. For example, the text "12" gives @busca "12%" and
        ' @codigo 12, while non-numeric text gives @codigo 0 through Val.
        RsSql = RetornaTablaParametros(cad, New Npgsql.NpgsqlParameter("@busca", TxtBuscaPor.Text.Trim.ToUpper & "%"), New Npgsql.NpgsqlParameter("@codigo", CDec(Val(TxtBuscaPor.Text))))
        If RsSql.Rows.Count > 0 Then
            ' Accept stays disabled on an empty result, so CmdAceptar_Click never indexes a
            ' missing row.
            CmdAceptar.Enabled = True
            Grid1.DataSource = RsSql : RepresentaNroRegistros(RsSql.Rows.Count)
        End If
        InitGrid(Grid1)
    End Sub

    Private Sub InitGrid(ByVal ObjGrid As DataGridView)
        Dim SinHeader As Integer = 80
        ' In reform mode the two status columns get width 0. The codigo_dist column is always
        ' width 0 and stays in the grid only so CmdAceptar_Click can read it.
        If Val(TxtParametro.Text) = 2 Then SinHeader = 0
        vgHeader = {{80, "CODIGO", "S"}, {80, "FECHA", "S"}, {60, "ANIO", "S"}, {310, "OBSERVACIÓN", "S"},
        {SinHeader, "EST. TTHH", "S"}, {SinHeader, "EST. PRES.", "S"}, {120, "ESTADO", "S"}, {0, "codigo_dist", "S"}}
        Call Funciones.InitGrid(ObjGrid,
                                vgHeader, 0, 0, 0, 0)
    End Sub

    Private Sub TxtBuscaPor_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscaPor.TextChanged
        LlenaGrid()
    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        Dim Fila As Integer = Me.Grid1.SelectedCells.Item(0).RowIndex
        If Fila < 0 Then Fila = 0
        ' This reads codigo_dist rather than the displayed codigo_repre, which in reform mode
        ' holds nro_reforma.
        Me.Tag = Me.Grid1.Rows(Val(Fila)).DataBoundItem("codigo_dist").ToString.Trim()
        Me.Close()
    End Sub
End Class
