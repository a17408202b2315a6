''' <summary>
''' Lists the budget classifier rows for year 2012, filtered by the search box and optionally by
''' level, and lets the user toggle their C.S.A.P. group flag. Every filter control re-runs
''' LlenaGrid, and entering a grid row loads that account into the detail fields through
''' DatosPartida. Editing runs through Habilitar(True), then Grabar or Cancelar, which unlock the
''' filters again, reload the grid and reselect the edited account by its code.
''' </summary>
Public Class Pr_Frm_ClasificadorPresupuestario
    ''' <summary>
    ''' Bold font created once on first fill and reused to mark flagged rows on every reload.
    ''' </summary>
    Dim ftNegrita As Font


    Private Sub Pr_Frm_ClasificadorPresupuestario_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.CmbNiveles.Text = "4. ITEM"
        Call LlenaGrid()
        Grid1.Select()
    End Sub

    ''' <summary>
    ''' True enters edit mode: the grid and filters lock and only the group checkbox can change.
    ''' TxtCuenta's read-only state is left alone while ChkNuevoEditar is checked.
    ''' </summary>
    Private Sub Habilitar(ByVal bValorB As Boolean)
        If Me.ChkNuevoEditar.Checked = False Then Me.TxtCuenta.ReadOnly = Not (bValorB)
        Grid1.Enabled = Not (bValorB)
        ChkGrupoCSAP.Enabled = bValorB
        ChkNiveles.Enabled = Not (bValorB)
        CmbNiveles.Enabled = Not (bValorB) AndAlso ChkNiveles.Checked
        TxtBuscarPorAbc.Enabled = Not (bValorB)
    End Sub

    Private Sub CmdNuevo_Click(sender As System.Object, e As System.EventArgs) Handles CmdNuevo.Click

    End Sub

    Private Sub LlenaGrid()
        Dim vFiltraAbc As String = ""
        Dim cWhereNiveles As String = ""
        Dim Nivel As String

        Call RepresentaNroRegistros(0)

        Dim cBuscaAbc As String = Trim(UCase(Me.TxtBuscarPorAbc.Text))
        If cBuscaAbc Is Nothing Then cBuscaAbc = ""
        cBuscaAbc = cBuscaAbc.Replace("'", "''")

        ' The text must start the description but may appear anywhere in the account code; an
        ' empty search matches every row.
        vFiltraAbc = " and (upper(a.descrip) like '" & cBuscaAbc & "%' or  a.cuenta like '%" & cBuscaAbc & "%') "

        If Me.ChkNiveles.Checked = True Then
            ' The level is the combo text's first character, so "4. ITEM" gives "4" and the clause
            ' " and a.nivel = 4 ".
            Nivel = Me.CmbNiveles.Text.Substring(0, 1)
            cWhereNiveles = " and a.nivel = " & Val(Nivel) & " "
        End If

        Me.Grid1.DataSource = Nothing

        ' The flag is cast to boolean here so the colouring loop below can compare the cell with
        ' True.
        cad = "select a.nivel, a.cuenta, a.descrip, cast(cast(a.grp_sap as integer) as boolean) as grp_sap" & vbCrLf & _
        "        from prclasif a" & vbCrLf & _
        "        where a.anio = 2012 " & vFiltraAbc & " " & cWhereNiveles & vbCrLf & _
        "        order by 2, 1;"
        RsSql = Bdd.RetornaTabla(cad)
        ' With no rows the grid stays unbound and the count shown stays 0.
        If RsSql.Rows.Count > 0 Then
            Me.Grid1.DataSource = RsSql
            Call RepresentaNroRegistros(RsSql.Rows.Count)
        End If

        Call InitGrid(Grid1)  'Ordena y Oculta Columnas del GRID

        'APPLY LA MODIFICACION DEL DEFAULT CELL PARA MARCAR LOS GRUPOS SICoWeb...

        If ftNegrita Is Nothing Then ftNegrita = New Font(Me.Font, FontStyle.Bold)
        ' Rows whose group flag is set are shown in bold blue.
        For Each Fila As DataGridViewRow In Grid1.Rows
            If Fila.Cells("grp_sap").Value = True Then
                Fila.DefaultCellStyle.ForeColor = Color.Blue
                Fila.DefaultCellStyle.Font = ftNegrita
            End If
        Next
    End Sub

    Private Sub InitGrid(ObjGrid As DataGridView)
        ' Each entry gives width, header text and a flag for one column, in query column order.
        vgHeader = New String(,) {{50, "NIVEL", "S"}, _
                                  {90, "CLASIFICADOR", "S"}, _
                                  {400, "NOMBRE", "S"}, _
                                  {100, "GRUPO C.S.A.P.", "S"}}

        Call Funciones.InitGrid(ObjGrid, vgHeader, 7, 0, 0, 0)
    End Sub

    Private Sub TxtBuscarPorAbc_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtBuscarPorAbc.TextChanged
        Call LlenaGrid()
    End Sub

    Private Sub ChkNiveles_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChkNiveles.CheckedChanged
        Me.CmbNiveles.Enabled = Me.ChkNiveles.Checked
        Call LlenaGrid()
    End Sub

    Private Sub CmbNiveles_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CmbNiveles.SelectedIndexChanged
        Call LlenaGrid()
    End Sub

    Private Sub CmdEditar_Click(sender As System.Object, e As System.EventArgs) Handles CmdEditar.Click
        Call Habilitar(True)
    End Sub

    ''' <summary>
    ''' Loads the account at grid row nFila from the database, not from the grid cells, so TxtPk
    ''' holds the key that Grabar updates.
    ''' </summary>
    Private Sub DatosPartida(ByVal nFila As Integer)
        Try

            Dim cCuentaP As String

            ' nFila is the row being entered. With no matching row, the error is caught and the
            ' fields keep their previous values.
            cCuentaP = Me.Grid1.Rows(nFila).DataBoundItem("cuenta").ToString.Trim

            cad = "Select a.*" & vbCrLf & _
            "            From prclasif a" & vbCrLf & _
            "            where a.anio = 2012" & vbCrLf & _
            "            And a.cuenta = '" & cCuentaP.Trim.Replace("'", "''") & "'"

            RsTmp = Bdd.RetornaTabla(cad)

            Me.TxtCuenta_p.Text = RsTmp.Rows(0)("cuenta_p").ToString.Trim
            Me.TxtCuenta.Text = RsTmp.Rows(0)("cuenta").ToString.Trim
            Me.Txtnom_cue.Text = RsTmp.Rows(0)("descrip").ToString.Trim
            Me.TxtPk.Text = Me.TxtCuenta.Text
            Me.Txtniv_cue.Text = RsTmp.Rows(0)("nivel").ToString.Trim
            ' The raw flag from a.* is read as a number here; any non-zero value checks the box.
            Me.ChkGrupoCSAP.Checked = IIf(RsTmp.Rows(0)("grp_sap") = 0, False, True)
            Me.CmdNuevo.Enabled = True
            ' Accounts at level 4 cannot have a new child, so Nuevo is disabled for them.
            If Val(Me.Txtniv_cue.Text) = 4 Then Me.CmdNuevo.Enabled = False

        Catch ex As Exception

        End Try
    End Sub

    Private Sub Grid1_RowEnter(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.RowEnter
        Call DatosPartida(e.RowIndex)
    End Sub

    Private Sub CmdGrabar_Click(sender As System.Object, e As System.EventArgs) Handles CmdGrabar.Click
        Call Habilitar(False)
        Call Grabar()

        ' The code is read before the reload so the same account can be found and reselected
        ' afterwards; setting CurrentCell enters that row and reloads its details.
        Dim cValor As String = Me.TxtCuenta.Text

        Call LlenaGrid()

        For i As Integer = 0 To Me.Grid1.Rows.Count - 1

            Dim Cuenta_item As String = Me.Grid1.Rows(i).Cells("cuenta").Value.ToString.Trim

            If Cuenta_item = cValor Then
                Me.Grid1.Rows(i).Selected = True
                Me.Grid1.CurrentCell = Me.Grid1.Rows(i).Cells(0)
                Exit For
            End If
        Next
    End Sub

    Private Sub CmdCancelar_Click(sender As System.Object, e As System.EventArgs) Handles CmdCancelar.Click
        Call Habilitar(False)
        ' Nothing is written here; the reload and reselect discard the checkbox change by
        ' reloading the stored values.
        Dim cValor As String = Me.TxtCuenta.Text

        Call LlenaGrid()

        For i As Integer = 0 To Me.Grid1.Rows.Count - 1

            Dim Cuenta_item As String = Me.Grid1.Rows(i).Cells("cuenta").Value.ToString.Trim

            If Cuenta_item = cValor Then
                Me.Grid1.Rows(i).Selected = True
                Me.Grid1.CurrentCell = Me.Grid1.Rows(i).Cells(0)
                Exit For
            End If
        Next
    End Sub

    Private Sub Grabar()
        Dim cCuenta As String = Me.TxtPk.Text.Trim
        ' The flag is stored as 1 or 0 and concatenated straight into the update.
        Dim nGrp_Sap As Object = IIf(Me.ChkGrupoCSAP.Checked = True, 1, 0)

        cad = "update prclasif set grp_sap =  " & nGrp_Sap & " " & vbCrLf & _
        "        where anio = 2012" & vbCrLf & _
        "        and cuenta = '" & cCuenta.Replace("'", "''") & "' "
        ' Only grp_sap is changed; code, name and level are not written.
        Bdd.EjecutarCadena(cad, 0)
    End Sub

    Private Sub Grid1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.CellContentClick

    End Sub
End Class
