''' <summary>
''' Lets the user pick an active rubro of the current company, either by a name prefix or by its ID,
''' and returns its rbr_id in the form's Tag. LlenaGrid runs on load and on every keystroke. It
''' leaves out rubros already used in the recaudación whose id is in TxtRcdId, as well as the ids
''' listed in Txtid_rubtasa. Accept, Enter in the grid, or Enter in the search box when a single row
''' is left all go through Aceptar, which stores the id and closes the form.
''' </summary>
Public Class Re_Frm_Buscar_Rubro

    Private Sub Re_Frm_Buscar_Rubro_Load(sender As Object, e As EventArgs) Handles Me.Load
        LlenaGrid()
        TxtBuscaPor.Select()
    End Sub

    Private Sub LlenaGrid()
        RepresentaNroRegistros(0)
        Dim ParteBusca As String = Trim(UCase(TxtBuscaPor.Text))
        ParteBusca = Replace(ParteBusca, "'", "''")
        Dim consultaParte As String = " and upper(a.rbr_nombre) like '" & ParteBusca & "%' "
        ' With ChkBuscaPor checked the text is read as an ID through Val, so "12AB" searches for
        ' 12 and text that is not a number searches for 0.
        If ChkBuscaPor.Checked = True Then consultaParte = " and a.rbr_id = " & Val(ParteBusca) & " "

        Dim noExistenRubrosParaRecaudacion As String = ""
        ' The exclusion applies only when TxtRcdId holds a positive number.
        If Val(TxtRcdId.Text) > 0 Then
            noExistenRubrosParaRecaudacion = " and a.rbr_id not in(select rbr_id from rerecauda_det where rcd_codemp = '" & vgEmpresa & "' and rcd_id = " & Val(TxtRcdId.Text) & ")"
        End If

        Dim noExistenRubrosSelccionadosGridRubros = ""
        Dim idsSeleccionados As String = ListaIds(Txtid_rubtasa.Text.Trim)
        ' When no valid id is left, the NOT IN clause is skipped, because an empty list would make
        ' the SQL invalid.
        If idsSeleccionados.Length > 0 Then
            noExistenRubrosSelccionadosGridRubros = " and a.rbr_id not in(" & idsSeleccionados & ")"
        End If

        Grid1.DataSource = Nothing
        ' Rubros with a nonzero rbr_iva get a "(*) " prefix on their name; blank or inactive
        ' rubros are left out, and order by 1 sorts by rbr_id.
        cad = "SELECT a.rbr_id, 
             case when a.rbr_iva = 0 then a.rbr_nombre else '(*) '||a.rbr_nombre end as rbr_nombre, 
            a.rbr_valor
            FROM rerubros a
            WHERE a.rbr_codemp = '" & vgEmpresa & "' 
            and trim(a.rbr_nombre) <> '' 
            and a.rbr_activo = 1 " & consultaParte & " " & noExistenRubrosParaRecaudacion & noExistenRubrosSelccionadosGridRubros & "order by 1"

        RsSql = Bdd.RetornaTabla(cad)
        CmdAceptar.Enabled = False
        If RsSql.Rows.Count > 0 Then
            CmdAceptar.Enabled = True
            Grid1.DataSource = RsSql 'Tabla
            RepresentaNroRegistros(RsSql.Rows.Count)
        End If
        InitGrid(Grid1)
    End Sub

    ''' <summary>
    ''' Splits on commas and keeps only the parts that parse as Long, rebuilt without spaces, so "
    ''' 4, x,7" becomes "4,7" and empty text gives "".
    ''' </summary>
    Private Function ListaIds(texto As String) As String
        Dim ids As New System.Collections.Generic.List(Of String)
        For Each parte As String In texto.Split(","c)
            Dim id As Long
            If Long.TryParse(parte.Trim, id) Then ids.Add(id.ToString)
        Next
        Return String.Join(",", ids)
    End Function

    Private Sub InitGrid(ObjGrid As DataGridView)
        vgHeader = {{50, "ID", "S"}, {420, "NOMBRE", "S"}, {100, "COSTO", "N2"}}
        Call Funciones.InitGrid(ObjGrid, vgHeader, 7, 0, 0, 0)
    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        Aceptar()
    End Sub

    Private Sub Aceptar()
        Dim nn As Integer
        ' If no cell is selected, nn stays 0 and the first row is taken.
        If Grid1.SelectedCells.Count > 0 Then nn = Grid1.SelectedCells(0).RowIndex
        If nn < 0 Then nn = 0
        Me.Tag = Grid1.Rows(Val(nn)).DataBoundItem("rbr_id").ToString.Trim
        Me.Close()
    End Sub

    Private Sub TxtBuscaPor_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscaPor.TextChanged
        LlenaGrid()
    End Sub

    Private Sub TxtBuscaPor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtBuscaPor.KeyPress
        ' Enter accepts when exactly one row is left; otherwise, if rows exist, it selects the first
        ' row and moves focus to the grid.
        If e.KeyChar = ChrW(Keys.Enter) Then
            If Grid1.Rows.Count = 1 Then
                Aceptar()
            ElseIf Grid1.Rows.Count > 0 Then
                Grid1.Rows.Item(0).Selected = True
                Grid1.Select()
            End If
        End If
    End Sub


    Private Sub Grid1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Grid1.KeyPress

    End Sub

    Private Sub Grid1_KeyDown(sender As Object, e As KeyEventArgs) Handles Grid1.KeyDown
        ' Enter in the grid accepts the selected row directly.
        If e.KeyCode = Keys.Enter Then Call Aceptar()
    End Sub
End Class
