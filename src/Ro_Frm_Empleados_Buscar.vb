' Lookup form that lists active employees with their regimen name, filters them by the search text
' and hands back the chosen cedruc in the form's Tag. Loading, every keystroke in TxtBuscaPor and
' toggling ChkLimite50 all rerun LlenaGrid, which rebuilds the query and rebinds Grid1. CmdAceptar
' stays enabled only while the query returns rows.
Imports Npgsql
Public Class Ro_Frm_Empleados_Buscar

    Private Sub Ro_Frm_Empleados_Buscar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LlenaGrid()
        TxtBuscaPor.Select()
    End Sub

    Private Sub LlenaGrid()
        Dim cWhere As String
        Dim cTxtBuscar As String
        Dim cLimite As String

        CmdAceptar.Enabled = False
        RepresentaNroRegistros(0)
        ' Wraps the trimmed, upper-cased text in % for a substring match, so " ana " becomes
        ' "%ANA%". Doubling single quotes keeps it inside the SQL literal.
        cTxtBuscar = "%" & Trim(UCase(TxtBuscaPor.Text)) & "%"
        cTxtBuscar = Replace(cTxtBuscar, "'", "''")
        cWhere = " and upper(a.descrip) like '" & cTxtBuscar & "'"
        ' When checked, this replaces the name filter with a cedruc match.
        If ChkBuscaPor.Checked = True Then cWhere = " and a.cedruc like '" & cTxtBuscar & "'"

        cLimite = ""
        ' The checkbox caps the list at 200 rows.
        If ChkLimite50.Checked = True Then cLimite = " limit 200 "

        Grid1.DataSource = Nothing
        ' The left join keeps employees whose regimen has no code-88 entry in tablas.
        sql = "select substring(a.cedruc,1,10) as cedula, a.descrip, b.descrip as regimen, a.cedruc
        from rodatper a
        left join tablas b on a.codemp = b.codemp and b.codtab = 88 and b.codigo > 0 and a.regimen = b.codigo
        where a.estado = 1 " & cWhere & "
        order by 2 " & cLimite & ""

        RsSql = Bdd.RetornaTabla(sql)
        If RsSql.Rows.Count > 0 Then
            Grid1.DataSource = RsSql
            CmdAceptar.Enabled = True
            RepresentaNroRegistros(RsSql.Rows.Count)
        End If
        InitGrid(Grid1)
    End Sub

    Private Sub InitGrid(ByVal ObjGrid As DataGridView)
        ' INICIALIZA GRID CON ALTO Y ANCHO OPTIMO
        'Grid: Grid a Inicializar 
        'Foont: Tamaño de fuente a Utilizar
        vgHeader = {{120, "CÉDULA", "S"},
                    {400, "NOMBRE", "S"},
                    {300, "REGIMEN", "S"},
                    {0, "cedruc", "S"}
                   }
        Funciones.InitGrid(ObjGrid, vgHeader, 7, 0, 0, 0)
    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        Dim nPos As Integer

        nPos = Grid1.SelectedCells(0).RowIndex

        If nPos < 0 Then nPos = 0
        ' The caller reads the trimmed full cedruc from Tag after Close.
        Me.Tag = CStr(Grid1.Rows(Val(nPos)).DataBoundItem("cedruc").ToString.Trim)
        Me.Close()

    End Sub

    Private Sub TxtBuscaPor_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscaPor.TextChanged
        LlenaGrid()
    End Sub

    Private Sub ChkLimite50_CheckedChanged(sender As Object, e As EventArgs) Handles ChkLimite50.CheckedChanged
        LlenaGrid()
    End Sub

End Class
