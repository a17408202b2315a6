''' <summary>
''' Shows one row of the tablas table (codtab 134, codigo 1) for the current company and lets the
''' user edit it. LlenaGrid loads the row into Grid1, and CmdEditar copies it into text boxes while
''' HabilitarLocal swaps the grid for the edit panel. CmdGrabar writes the panel back with an
''' UPDATE, then reloads the grid, and CmdCancelar reloads without saving.
''' </summary>
Public Class Re_Frm_Secuencias_Recibos
    Private Sub Re_Frm_Secuencias_Recibos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Grabar uses this value as codtab, so it must stay equal to the 134 in LlenaGrid's query
        ' for the update to reach the shown row.
        TxtPk.Text = 134
        LlenaGrid()

    End Sub

    ''' <summary>
    ''' True shows the edit panel and hides the grid, and False does the reverse, so only one of
    ''' them is ever visible.
    ''' </summary>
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
        ' An empty grid has no row to copy, so the method leaves before SelectedCells is read.
        If Grid1.Rows.Count = 0 Then
            HabilitarClass(False)
            Exit Sub
        End If
        HabilitarLocal(True)
        Dim ilin As Integer = Grid1.SelectedCells(0).RowIndex

        TxtCodigo.Text = Grid1.Rows(ilin).DataBoundItem("codigo")
        TxtDescrip.Text = Grid1.Rows(ilin).DataBoundItem("descrip").ToString.Trim
        TxtTelefon1.Text = Nvl(Grid1.Rows(ilin).DataBoundItem("vendedor"), 0).ToString.Trim
        Txtcupocre1.Text = Nvl(Grid1.Rows(ilin).DataBoundItem("cupocre1"), 0).ToString.Trim
        Txtcupocre2.Text = Nvl(Grid1.Rows(ilin).DataBoundItem("cupocre2"), 0).ToString.Trim



    End Sub

    Private Sub CmdCancelar_Click(sender As Object, e As EventArgs) Handles CmdCancelar.Click
        HabilitarLocal(False)
        LlenaGrid()
    End Sub

    Private Sub LlenaGrid()
        ' The grid is cleared first so that it stays empty when the query returns no rows.
        Grid1.DataSource = Nothing
        sql = "select codigo, CAST('RECIBOS' as character(10)) AS descrip, vendedor, cupocre1, cupocre2
        from tablas
        where " & GetEmp("", 1, 0, "") & "
        and codtab = 134
        and codigo = 1
        order by codigo"
        RsSql = RetornaTabla(sql)
        If RsSql.Rows.Count > 0 Then Grid1.DataSource = RsSql
        InitGrid(Grid1)
    End Sub

    Private Sub InitGrid(ByVal ObjGrid As DataGridView)
        ' Each row gives width, header and format, in the same order as the select's columns.
        vgHeader = {
         {80, "CÓDIGO", "S"},
         {225, "DETALLE", "S"},
         {80, "SECUENCIA", "N0"},
         {80, "PRECIO BOLETO ADULTO", "N2"},
         {80, "PRECIO BOLETO NIÑO", "N2"}
         }
        Funciones.InitGrid(ObjGrid, vgHeader, 0, 0, 0, 0)
    End Sub

    Private Sub Grabar()
        ' Val gives 0 for text that is not numeric.
        Dim icta As Double = Val(TxtPk.Text)
        Dim icree As Double = Val(TxtCodigo.Text)
        Dim TelefoLet As String = TxtTelefon1.Text.ToString
        Dim Cupocre1 As String = Txtcupocre1.Text
        Dim Cupocre2 As String = Txtcupocre2.Text

        ' LeerNumero reads the text in the machine locale, falling back to Val, so blank text is
        ' saved as 0. InvariantCulture keeps the dot in the SQL whatever the machine locale.
        cad = "update tablas set vendedor = '" + Replace(TelefoLet, "'", "''") + "', cupocre1 = " + LeerNumero(Cupocre1).ToString(Globalization.CultureInfo.InvariantCulture) + ", cupocre2 = " + LeerNumero(Cupocre2).ToString(Globalization.CultureInfo.InvariantCulture) + "
        where codemp = '" + Replace(vgEmpresa, "'", "''") + "' 
        and codtab = " & icta & " 
        and codigo = " & icree & " "

        EjecutarCadena(cad, 0)
    End Sub

    Private Function LeerNumero(texto As String) As Double
        Dim valor As Double
        ' For example, "12,50" in a comma-decimal locale parses to 12.5 and is written into the
        ' SQL as 12.5.
        If Double.TryParse(texto, Globalization.NumberStyles.Float, Globalization.CultureInfo.CurrentCulture, valor) Then Return valor
        Return Val(texto)
    End Function

End Class
