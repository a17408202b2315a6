''' <summary>
''' Provides a generic catalog lookup over the tablas rows whose code table number is typed in
''' TxtCodTab. Tag is cleared on load and each time the form becomes visible, so a reused instance
''' never hands back an earlier choice. The grid is reloaded on every activation and keystroke.
''' Enter in the search box or the grid, or the Accept button, copies the hidden retornar value of
''' the selected row into Tag. The New button opens the detail form for the same code table; on
''' return, reactivation reloads the list.
''' </summary>
Public Class SiFrmBuscarCatalogo
    Inherits FrmClaseBuscar


    Private Sub SiFrmBuscarCatalogo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Tag = ""
        TxtBuscaPor.Select()
    End Sub

    Private Sub SiFrmBuscarCatalogo_VisibleChanged(sender As Object, e As EventArgs) Handles MyBase.VisibleChanged
        If Me.Visible Then Me.Tag = ""
    End Sub

    Private Sub SiFrmBuscarCatalogo_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        ' This also fires when the New dialog closes, so a newly added entry shows up at once.
        LlenaGrid()
    End Sub

    Private Sub LlenaGrid()
        Dim sWhere As String
        Dim sValor As String = TxtBuscaPor.Text.ToUpper.Trim.Replace("'", "''")
        Dim Msj As String = ""
        Dim pCodTab As Double = Val(TxtCodTab.Text)

        RepresentaNroRegistros(0)

        ' By default this matches anywhere in the description: "ab" gives like '%AB%'. In code
        ' mode, Val("12A") gives 12, and non-numeric text gives 0, which the a.codigo <> 0
        ' condition rules out, leaving no rows.
        sWhere = " and trim(upper(a.descrip)) like '%" & sValor & "%' "
        If ChkBuscaPor.Checked = True Then
            sWhere = " and a.codigo = " & Val(sValor) & " "
        End If

        If ChkLimite50.Checked = True Then Msj = " limit 50 "


        ' Accept stays disabled and the grid stays empty unless the query returns rows.
        CmdAceptar.Enabled = False
        Grid1.DataSource = Nothing
        Dim mCodigo As String = "codigo"
        ' For code table 81, both the shown code and the returned value come from cedruc instead
        ' of codigo.
        If pCodTab = 81 Then mCodigo = "cedruc"
        sql = "select " & mCodigo & " as codigo, descrip, " & mCodigo & " as retornar 
        from tablas a 
        where a.codemp = '" & vgEmpresa & "' 
        and a.codigo <> 0 
        and (estado = 0 or estado is null)
        and a.codtab = " & pCodTab & "
        and a.descrip <> '' " & sWhere & "order by a.descrip " & Msj
        RsSql = Bdd.RetornaTabla(sql)
        If RsSql.Rows.Count > 0 Then
            Grid1.DataSource = RsSql
            CmdAceptar.Enabled = True
            RepresentaNroRegistros(RsSql.Rows.Count)
        End If

        InitGrid(Grid1)
    End Sub

    Private Sub InitGrid(ByVal ObgGrid As DataGridView)
        With ObgGrid
            ' When nothing was bound, the grid has no columns to format, so this step is skipped.
            If ObgGrid.Rows.Count > 0 Then
                .Columns(0).HeaderText = "CODIGO"
                .Columns(1).HeaderText = "DESCRIPCION"
                .Columns(2).HeaderText = "RETORNA"

                .Columns(0).Width = 150
                .Columns(1).Width = 500

                .Columns(2).Visible = False
            End If
        End With
    End Sub

    Private Sub RetornaValor()
        Try
            Dim mResultado As String
            Dim nFila As Integer = 0
            nFila = Grid1.SelectedCells(0).RowIndex
            If nFila < 0 Then nFila = 0
            ' A DBNull in retornar becomes an empty string here and triggers the warning below.
            mResultado = Me.Grid1.Rows(nFila).DataBoundItem("retornar").ToString.Trim
            Grid1.Rows(nFila).Selected = True
            If mResultado.ToString.Length = 0 Then
                Funciones.Mensajes("Debe seleccionar un registro", Funciones.VbMsg.avisoM)
                Exit Sub
            End If
            Me.Tag = mResultado.Trim
            ' Close keeps Tag readable after the dialog ends.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
    End Sub

    Private Sub TxtBuscaPor_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscaPor.TextChanged
        LlenaGrid()
    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        RetornaValor()
    End Sub

    Private Sub BtnNuevo_Click(sender As Object, e As EventArgs) Handles BtnNuevo.Click
        ' The detail form is preset with the current code table, so new entries land in the list
        ' being searched.
        SiFrmTablasGeneralesDetalle.TxtPk.Text = TxtCodTab.Text
        SiFrmTablasGeneralesDetalle.ShowDialog()
    End Sub

    Private Sub TxtBuscaPor_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtBuscaPor.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' A single match is returned at once. With several, the first row is selected and
            ' focus moves to the grid, where Enter returns it. With none, nothing happens.
            If Grid1.Rows.Count = 1 Then
                RetornaValor()
            ElseIf Grid1.Rows.Count > 1 Then
                Grid1.Rows.Item(0).Selected = True
                Grid1.Select()
            End If
        End If
    End Sub

    Private Sub Grid1_KeyDown(sender As Object, e As KeyEventArgs) Handles Grid1.KeyDown
        If e.KeyCode = Keys.Enter Then
            RetornaValor()
        End If
    End Sub

End Class
