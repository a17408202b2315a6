''' <summary>
''' Lists vacant positions (blank cedruc, non-blank department) of the distributive whose code is in
''' TxtCodigo_Dist, so the user can choose one by unit or department prefix. LlenaGrid runs on load
''' and on every keystroke in TxtBuscaPor, binds the rows and then sets the columns. Accept returns
''' the selected crg_id in Me.Tag and closes the form.
''' </summary>
Public Class TH_Frm_Ingreso_Distributivo_Cargos

    Private Sub TH_Frm_Ingreso_Distributivo_Cargos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LlenaGrid()
    End Sub

    Private Sub LlenaGrid()
        Dim Distributivo As Double = Val(TxtCodigo_Dist.Text)
        CmdAceptar.Enabled = False
        Grid1.DataSource = Nothing : RepresentaNroRegistros(0)
        ' The text is uppercased and its single quotes are doubled before it goes inside the
        ' literal. Blank text gives like '%', which matches every non-null unit. ChkBuscaPor moves
        ' the prefix match to departamento.
        Dim cadena As String = " and upper(a.u_gestion) like '" & TxtBuscaPor.Text.Trim.ToUpper.Replace("'", "''") & "%' "
        If ChkBuscaPor.Checked = True Then
            cadena = " and upper(a.departamento) like '" & TxtBuscaPor.Text.Trim.ToUpper.Replace("'", "''") & "%' "
        End If

        cad = "select a.departamento, a.u_gestion, a.crg_id, b.nombre, a.suelunif
        from ro_distributivo a
        left join rocargos b on a.crg_id = b.crg_id
        where a.codigo_dist = " & Distributivo & "
        and trim(a.departamento) <> '' 
        and trim(cedruc) = '' " & cadena & "
        order by 1, 2, 3;"
        RsSql = Bdd.RetornaTabla(cad)
        If RsSql.Rows.Count > 0 Then
            CmdAceptar.Enabled = True
            Grid1.DataSource = RsSql : RepresentaNroRegistros(RsSql.Rows.Count)
        End If
        InitGrid(Grid1)
    End Sub

    Private Sub InitGrid(ByVal ObjGrid As DataGridView)
        ' The five entries map by position to the five selected columns, and the salary is shown
        ' with two decimals.
        vgHeader = {{100, "CODIGO", "S"}, {320, "UNIDAD DE GESTIÓN", "S"}, {70, "CARGO", "S"},
        {300, "DENOMINACIÓN", "S"}, {100, "SUELDO", "N2"}}
        Call Funciones.InitGrid(ObjGrid,
                                vgHeader, 0, 0, 0, 0)
    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        Dim Fila As Integer = Me.Grid1.SelectedCells.Item(0).RowIndex
        ' A negative row index falls back to the first row.
        If Fila < 0 Then Fila = 0
        Me.Tag = Me.Grid1.Rows(Val(Fila)).DataBoundItem("crg_id").ToString.Trim()
        Me.Close()
    End Sub

    Private Sub TxtBuscaPor_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscaPor.TextChanged
        LlenaGrid()
    End Sub
End Class
