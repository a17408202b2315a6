' Maintains the sequence numbers kept in telefon2 of the tablas rows with codtab 134, showing only
' rows whose descrip matches the user's series read once at load. Editar copies the selected grid
' row into the edit panel. Grabar checks the number and updates telefon2, and the grid is then
' reloaded. HabilitarLocal switches between showing the grid and showing the panel.
Option Explicit On
Public Class Re_Frm_Secuencias
    Dim sSerieUsuario As String
    Private Sub Re_Frm_Secuencias_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'PK
        TxtPk.Text = 134
        cad = "SELECT usu_serie as retorna FROM  usuarios where cod_usu = " & vgCodUsu & ";"
        sSerieUsuario = Bdd.RetornaUnValor(cad)
        LlenaGrid()
    End Sub
    Private Sub HabilitarLocal(bBoolean As Boolean)
        Grid1.Visible = Not bBoolean
        CntTextos.Visible = bBoolean
    End Sub

    Private Sub CmdGrabar_Click(sender As Object, e As EventArgs) Handles CmdGrabar.Click
        HabilitarLocal(False)
        Grabar()
        LlenaGrid()
    End Sub

    Private Sub CmdEditar_Click(sender As Object, e As EventArgs) Handles CmdEditar.Click
        Dim i As Integer

        ' With an empty grid, HabilitarClass(False) is called and the edit panel stays hidden.
        If Grid1.Rows.Count = 0 Then HabilitarClass(False) : Exit Sub

        HabilitarLocal(True)
        ' The edited row is taken from the first selected cell.
        i = Grid1.SelectedCells(0).RowIndex
        TxtCodigo.Text = Grid1.Rows(i).DataBoundItem("codigo")
        TxtDescrip.Text = Grid1.Rows(i).DataBoundItem("descrip").ToString.Trim
        TxtTelefon1.Text = Nvl(Grid1.Rows(i).DataBoundItem("secuencia"), "").ToString.Trim
    End Sub
    Private Sub CmdCancelar_Click(sender As Object, e As EventArgs) Handles CmdCancelar.Click
        HabilitarLocal(False)
        LlenaGrid()
    End Sub
    Private Sub LlenaGrid()
        Grid1.DataSource = Nothing

        ' An empty or null telefon2 becomes '0' before the cast to numeric(14), so such rows show
        ' 0. The condition codigo > 0 leaves out row 0.
        sql = "select codigo, descrip, CAST(case when telefon2 = '' or telefon2 is null then '0' else telefon2 end as numeric(14)) as secuencia
        from tablas
        where " & GetEmp("", 1, 0, "") & "
        and codigo > 0
        and codtab = 134
        and trim(descrip) = '" & Replace(sSerieUsuario, "'", "''") & "'
        order by codigo"

        RsSql = Bdd.RetornaTabla(sql)

        ' On an empty result the grid stays unbound, but InitGrid still runs.
        If RsSql.Rows.Count > 0 Then
                Grid1.DataSource = RsSql
        End If

        InitGrid(Grid1)

    End Sub
    Private Sub InitGrid(ObjGrid As DataGridView)
        ' Each entry gives width, header and format code, in the order of the query's columns.
        vgHeader = {
            {80, "CÓDIGO", "S"},
            {350, "ESTABLECIMIENTO-PUNTO DE EMISIÓN", "S"},
            {80, "SECUENCIA", "N0"}
        }
        Call Funciones.InitGrid(ObjGrid,
                      vgHeader,
                      0, 0, 0, 0)
    End Sub
    Private Sub Grabar()
        Dim nCodtab As Double = Val(TxtPk.Text)
        Dim nCodigo As Double = Val(TxtCodigo.Text)
        Dim nSecuencia As String = Me.TxtTelefon1.Text.ToString
        ' The pattern matches any text containing a non-digit, so "12a" is rejected. An empty
        ' string passes and is then shown as 0 after reload.
        If nSecuencia.Trim Like "*[!0-9]*" Then Mensajes("La secuencia debe ser numérica.", 0) : Exit Sub

        cad = "update tablas set telefon2 = '" & Replace(nSecuencia, "'", "''") & "' 
        where codemp = '" & vgEmpresa & "' and codtab = " & nCodtab & " and codigo = " & nCodigo & " "

        Call Bdd.EjecutarCadena(cad, 0)
    End Sub
End Class
