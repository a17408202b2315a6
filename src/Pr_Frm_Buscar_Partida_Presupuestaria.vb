''' <summary>
''' Lets the user search budget accounts and pick one, returning its code through the form's Tag.
''' LlenaGrid builds a PostgreSQL query over ced_presupuestaria_new from the form's checkboxes and
''' text boxes, then fills Grid1 with the results. Searching runs on each keystroke in interactive
''' mode, or on BtnEjecutar otherwise. Accepting copies the current row's cuenta into Tag and closes
''' the form.
''' </summary>
Public Class Pr_Frm_Buscar_Partida_Presupuestaria
    Private Sub Pr_Frm_Buscar_Partida_Presupuestaria_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Tag = ""
        TxtBuscaPor.Select()
    End Sub
    Private Sub LlenaGrid()
        Dim Tp As Object, Agrupado As Object
        ' 1 when ChkVerSaldoCero is checked, else 0, passed as the function's fourth argument.
        Agrupado = IIf(ChkVerSaldoCero.Checked, 1, 0)
        RepresentaNroRegistros(0)

        Dim Pa As String

        ' Matches anywhere in the field, e.g. " caja " becomes "%CAJA%".
        Pa = "%" & Trim(UCase(TxtBuscaPor.Text)) & "%"

        Dim SqlFiltro As String = " and upper(a.nom_cue) like " & LiteralSql(Pa)

        If ChkBuscaPor.Checked Then SqlFiltro = " and a.cuenta like " & LiteralSql(Pa)

        Dim Lim As String = ""
        If ChkLimite50.Checked Then Lim = " limit 200 "

        ' Re-enabled only when rows come back, so an empty result cannot be accepted.
        CmdAceptar.Enabled = False

        ' Val yields 0 for non-numeric text, so "abc" sends 0 and "12x" sends 12.
        Tp = Val(TxtTipoPresu.Text)
        Grid1.DataSource = Nothing

        Dim SqlJoin As String = "", SqlFiltroExtra As String = ""
        ' The extra grp_sap filter discards the left join's unmatched rows, keeping only accounts
        ' containing a matching prclasif cuenta.
        If ChkGrupoCSAP.Checked Then
            SqlJoin = "left join prclasif b on b.codemp = " & LiteralSql(vgEmpresa) & " and b.anio = 2012 and b.grp_sap = 1 and a.cuenta like '%'||b.cuenta||'%'"
            SqlFiltroExtra = " and b.grp_sap = 1 "
        End If

        cad = "Select a.cuenta, a.nom_cue, a.por_comprometer_real  " & vbCrLf &
        "        from ced_presupuestaria_new(" & LiteralSql(vgEmpresa) & ", " & LiteralSql(vgFecha) & ", " & Tp & ", " & Agrupado & ") a " & vbCrLf &
        "        " & SqlJoin & vbCrLf &
        "        where a.ult_cue = 'S' " & vbCrLf &
        "        " & SqlFiltro & " " & vbCrLf &
        "        " & SqlFiltroExtra & vbCrLf &
        "        ORDER BY 1" & Lim & ";"
        RsSql = Bdd.RetornaTabla(cad)
        If RsSql.Rows.Count > 0 Then
            Grid1.DataSource = RsSql
            CmdAceptar.Enabled = True
            RepresentaNroRegistros(RsSql.Rows.Count)
            CmdAceptar.Enabled = True
        End If
        InitGrid(Grid1)
    End Sub
    Private Function LiteralSql(ByVal Valor As String) As String
        If Valor Is Nothing Then Valor = ""
        ' Builds an E'' escape string, so backslashes and quotes are doubled, e.g. O'Neil\ gives
        ' E'O''Neil\\'.
        Return "E'" & Valor.Replace("\", "\\").Replace("'", "''") & "'"
    End Function
    Private Sub InitGrid(ByVal ObjGrid As DataGridView)
        ' Each row is width, header and format, where N2 shows two decimals.
        vgHeader = New String(,) {
            {360, "PARTIDA", "S"},
            {450, "NOMBRE", "S"},
            {100, "SALDO ACT.", "N2"}}
        Funciones.InitGrid(ObjGrid, vgHeader, 7, 0, 0, 0)
    End Sub

    Private Sub TxtBuscaPor_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscaPor.TextChanged
        If ChkInteractivo.Checked Then
            LlenaGrid()
        End If
        LblNombrePartida.Text = ""
        If ChkBuscaPor.Checked Then
            LblNombrePartida.Text = TxtBuscaPor.Text.Trim() & " - " & Bdd.RetornaNombrePartida(TxtBuscaPor.Text.Trim())
        End If
    End Sub
    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click

    End Sub

    Private Sub CmdAceptar_Click_1(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        Dim PosicionRegistro As Object
        PosicionRegistro = Grid1.CurrentRow.Index
        ' Load set Tag to "", so closing without accepting leaves it empty.
        Me.Tag = Grid1.Rows(PosicionRegistro).DataBoundItem("cuenta").ToString().Trim()
        Me.Close()
    End Sub

    Private Sub ChkInteractivo_CheckedChanged(sender As Object, e As EventArgs) Handles ChkInteractivo.CheckedChanged
        BtnEjecutar.Visible = Not ChkInteractivo.Checked
    End Sub
    Private Sub BtnEjecutar_Click(sender As Object, e As EventArgs) Handles BtnEjecutar.Click
        LlenaGrid()
    End Sub
End Class
