' Lists the company's bank accounts (ban_cue = 'S' with a non-empty auxiliar) and marks the one
' flagged as default (ctapag) in cuentaco. LlenaGrid loads the rows and highlights the default,
' and InitGrid sets the column layout. Double-clicking a row makes that account the default, saves
' it, and reloads the grid so the highlight moves.
Imports System.Windows.Forms


Public Class CoFrmCuentasBancarias
    Inherits FrmClaseDialogo

    Private Sub CoFrmCuentasBancarias_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LlenaGrid()
        CmdSalir.Select()
        ' The informative label is hidden for users whose vgEsUsuarioConsulta is 3 or whose
        ' vgFormConsultaUser is positive.
        If vgEsUsuarioConsulta = 3 Or vgFormConsultaUser > 0 Then
            LblInformativo.Visible = False
        End If
    End Sub

    Private Sub LlenaGrid()
        Dim x As String
        Dim cBuscaPor = TxtBuscaPor.Text.ToUpper.Trim().Replace("'", "''")
        RepresentaNroRegistros(0)
        x = " and trim(upper(a.descrip)) like '" & cBuscaPor & "%' "
        If ChkBuscaPor.Checked = True Then
            x = " and trim(a.cedruc) like '" & cBuscaPor & "%' "
        End If
        CmdAceptar.Enabled = False
        Grid1.DataSource = Nothing

        ' The left join keeps bank accounts that have no cuentaco row. For these, a null ctapag
        ' becomes 0, so they show as not default.
        cad = "select a.cuenta, a.nom_cue, a.auxiliar, 
        cast(cast(case when b.ctapag is null then 0 else b.ctapag end as integer) as boolean) as  ctapag From coplacta a left join cuentaco b on a.codemp = b.codemp and a.cuenta = b.cuenta Where " & GetEmp("a", 0, 0, "") & " " &
        "and a.auxiliar <> '' " &
        "and a.ban_cue = 'S' " &
        "order by a.cuenta;"

        RsSql = RetornaTabla(cad)
        If RsSql.Rows.Count > 0 Then
            Grid1.DataSource = RsSql
            RepresentaNroRegistros(RsSql.Rows.Count)
        End If
        InitGrid(Grid1)

        For Each row As DataGridViewRow In Grid1.Rows
            ' The default account is drawn in bold blue. Every other row keeps the grid's normal
            ' style.
            If (row.Cells("ctapag").Value) = True Then
                row.DefaultCellStyle.ForeColor = Color.Blue
                Dim newFontStyle As FontStyle = FontStyle.Bold
                row.DefaultCellStyle.Font = New Font(Me.Font, newFontStyle)
            End If
        Next

    End Sub

    Private Sub InitGrid(ObjGrid As DataGridView)

        ' The DEFAULT column shows the ctapag checkbox, and the auxiliar field appears under CTA.
        ' BANCARIA.
        vgHeader = {{280, "CUENTA", "S"},
                    {400, "NOMBRE", "S"},
                    {100, "CTA. BANCARIA", "S"},
                    {150, "DEFAULT", "S"}}
        Call Funciones.InitGrid(ObjGrid, vgHeader, 0, 0, 0, 0)
    End Sub


    Private Sub Grid1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.CellContentClick
    End Sub

    Private Sub Grid1_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.CellContentDoubleClick
        ' Users whose vgEsUsuarioConsulta is 3 cannot change the default.
        If vgEsUsuarioConsulta = 3 Then Exit Sub
        If e.RowIndex < 0 Then Exit Sub
        If Grid1.SelectedCells.Count = 0 Then
            Exit Sub
        Else
            Dim Grid1SelectedIndex = Grid1.SelectedCells.Item(0).RowIndex
            ' The account code is read from the bound data row, not from the displayed cell.
            Dim cCta As String = Grid1.Rows(Grid1SelectedIndex).DataBoundItem("cuenta")
            ' Every flag for the company is cleared before one is set, so at most one default
            ' remains. An account with no cuentaco row cannot be the default, so then nothing changes.
            If RetornaTablaParametros("select cuenta from cuentaco where codemp = @codemp and cuenta = @cuenta", New Npgsql.NpgsqlParameter("@codemp", vgEmpresa), New Npgsql.NpgsqlParameter("@cuenta", cCta.Trim)).Rows.Count = 0 Then Exit Sub
            cad = "update cuentaco set ctapag = 0 Where codemp = '" & vgEmpresa & "'"
            EjecutarCadena(cad, 0)
            cad = "update cuentaco set ctapag = 1 Where codemp = '" & vgEmpresa & "' and cuenta = '" & cCta & "' "
            EjecutarCadena(cad, 0)
            ' Reloading recomputes ctapag from the database, so the bold blue highlight moves to
            ' the new default.
            LlenaGrid()
        End If

    End Sub

End Class
