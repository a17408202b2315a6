''' <summary>
''' Lists the rows of the cotipcom table for the current company filter and system, and shows the
''' selected row in text boxes where only the sequence and its restart flag can be edited. Entering
''' a grid row looks that row up again by its sigla and sets TxtPk to "1" when it is found. Edit
''' locks the grid, Save unlocks it and writes the row back, and Cancel reloads the stored values.
''' </summary>
Public Class Si_Frm_Tipos_Comprobantes

    Private Sub Si_Frm_Tipos_Comprobantes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LlenaGrid()
        Grid1.Select()
    End Sub

    Private Sub LlenaGrid()
        ' Unbinding first means an empty result leaves the grid empty instead of still showing the
        ' previous rows.
        Grid1.DataSource = Nothing
        sql = "SELECT sig_tip, des_tip , acu_tip 
        from cotipcom
        where " & GetEmp() & "
        and sistema  = " & vgCodSistema & "
        order by 1"
        RsSql = Bdd.RetornaTabla(sql)
        If RsSql.Rows.Count > 0 Then
            Grid1.DataSource = RsSql
        End If
        InitGrid(Grid1)
    End Sub

    Private Sub InitGrid(ObjGrid As System.Windows.Forms.DataGridView)
        Dim nCabanaExiste As Integer = 100
        If Not vgCodSistema = 1 Then
            nCabanaExiste = 0
        End If
        ' The three header entries line up, in order, with the three columns selected in
        ' LlenaGrid.
        vgHeader = {
            {60, "SIGLA", "S"},
            {280, "DESCRIPCION", "S"},
            {100, "SECUENCIA", "N0"}
            }
        Funciones.InitGrid(ObjGrid, vgHeader)
    End Sub

    Private Sub Grid1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.RowEnter
        Try
            ' TxtPk stays "0" when nothing is selected, when the lookup finds no row, or when an
            ' exception is swallowed.
            TxtPk.Text = "0"
            If Grid1.SelectedCells.Count = 0 Then
                Exit Sub
            End If
            Dim nfila As Integer = e.RowIndex
            RepresentaDatos(nfila)
        Catch ex As Exception
            'No se va a ver ???
        End Try
    End Sub

    Private Sub RepresentaDatos(ByVal nFila As Integer)
        Dim Clave As String
        ' The key comes from the bound row, so the grid must be bound to a table with a sig_tip
        ' column. Single quotes are doubled before the key goes into the SQL.
        Clave = Grid1.Rows(nFila).DataBoundItem("sig_tip").ToString.Trim
        cad = "select *
        from cotipcom
        where " & GetEmp() & "
        and sistema = " & vgCodSistema & "
        and sig_tip = '" & Clave.Replace("'", "''") & "'"

        RsCad = Bdd.RetornaTabla(cad)
        If RsCad.Rows.Count > 0 Then
            Me.TxtSigTip.Text = RsCad.Rows(0).Item("sig_tip").ToString
            Me.TxtDes_tip.Text = RsCad.Rows(0).Item("des_tip").ToString
            Me.TxtAcu_Tip.Text = RsCad.Rows(0).Item("acu_tip").ToString
            ' A null or 0 leaves the box unchecked, and any other value, for example 1, checks it.
            ChkReiniciaSec.Checked = IIf(IsDBNull(RsCad.Rows(0).Item("reiniciasec")) OrElse RsCad.Rows(0).Item("reiniciasec") = 0, False, True)
            TxtPk.Text = "1"
        End If
    End Sub

    Private Sub Grid1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.CellContentClick

    End Sub

    Private Sub Grid1_RowStateChanged(sender As Object, e As DataGridViewRowStateChangedEventArgs) Handles Grid1.RowStateChanged

    End Sub

    Private Overloads Sub CmdEditar_Click(sender As Object, e As EventArgs) Handles CmdEditar.Click
        HabilitarLocal(True)
    End Sub

    Private Sub HabilitarLocal(bValor As Boolean)
        ' The grid is locked while editing so that RowEnter cannot overwrite the text boxes before
        ' they are saved.
        Grid1.Enabled = Not bValor
        TxtAcu_Tip.Enabled = bValor
        ChkReiniciaSec.Enabled = bValor
    End Sub

    Private Overloads Sub CmdGrabar_Click(sender As Object, e As EventArgs) Handles CmdGrabar.Click

        HabilitarLocal(False)
        Grabar()
    End Sub

    Private Overloads Sub CmdCancelar_Click(sender As Object, e As EventArgs) Handles CmdCancelar.Click
        HabilitarLocal(False)
        ' Reloading discards the unsaved edits.
        If Grid1.CurrentRow IsNot Nothing Then RepresentaDatos(Grid1.CurrentRow.Index)
    End Sub

    Private Sub Grabar()
        Dim Cod As String
        Cod = TxtSigTip.Text
        cad = "select *
        from cotipcom
        where " & GetEmp() & "
        and sistema = " & vgCodSistema & "
        and sig_tip = '" & Cod.Replace("'", "''") & "'"

        RsAdd = Bdd.RetornaTabla(cad)
        ' When no row matches, nothing is written and no message is shown.
        If RsAdd.Rows.Count > 0 Then
            ' Val keeps only the leading number, so "12a" gives 12 and "abc" gives 0.
            InsertaCambiosCoTipCom(Cod, Val(TxtAcu_Tip.Text))
            RsAdd.Rows(0).Item("acu_tip") = Val(TxtAcu_Tip.Text)
            RsAdd.Rows(0).Item("reiniciasec") = IIf(ChkReiniciaSec.Checked = True, 1, 0)

            ' Records who changed the row and the server date.
            RsAdd.Rows(0).Item("fec_mod") = vgFechaServer
            RsAdd.Rows(0).Item("mod_por") = vgCodUsu

            Bdd.Actualizar(RsAdd, "cotipcom", " where " & GetEmp() & "  and sistema = " & vgCodSistema & "  and sig_tip = '" & Cod.Replace("'", "''") & "' ")
        End If
    End Sub
End Class
