''' <summary>
''' Lists budget accounts from prplacta for one budget type, filters them, shows the selected
''' account in edit fields, and saves its name, management unit and prt_tthh flag. Load fixes the
''' type from the form's Tag, fills the combos and calls LlenaGrid. LlenaGrid rebuilds the grid and
''' then calls DatosPartida, which also runs on every RowEnter to copy one account into the fields.
''' Habilitar switches between browsing and editing, and Grabar writes back whatever DatosPartida
''' and the user left in the fields. The cad, RsSql and RsTmp buffers are declared outside this
''' class and shared by all queries here.
''' </summary>
Public Class Pr_Frm_Plan_Presupuestario
    ''' <summary>
    ''' nTipoPresu is the identifi value used in every query: 1 when ChkTipoPresupuesto is
    ''' unchecked, 2 when it is checked. nNivUG holds the type-1 account level that carries
    ''' management units in vgAnio.
    ''' </summary>
    Dim nTipoPresu, nNivUG As Integer
    Dim ftNegrita As Font
    Private Sub Pr_Frm_Plan_Presupuestario_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' A Tag value of 1 leaves the box unchecked (type 1); any other Tag value checks it and
        ' selects type 2.
        ChkTipoPresupuesto.Checked = If(Val(Me.Tag) = 1, False, True)
        nTipoPresu = IIf(ChkTipoPresupuesto.Checked = False, 1, 2)

        Call CargarComboUnidadGestion(Cmbniv_ug)
        Call CargaComboNivelPresupuesto(CmbNiveles, nTipoPresu)

        ' Val turns an empty result into 0, so nNivUG is 0 when prestcta has no matching row.
        cad = "select niv_est as retorna from prestcta  where anio = " & vgAnio & " and identifi = 1 and niv_ug = 1;"
        nNivUG = Val(RetornaUnValor(cad))


        ' Training-related flags and the without-unit filter only apply to type 1, so only type 1
        ' shows them.
        If nTipoPresu = 1 Then
            ChkPrt_tthh.Visible = True
            ChkFiltroTTHH.Visible = True
            Lblniv_ug.Visible = False
            Txtniv_ug_nombre.Visible = False
            ChkVerSinUG.Visible = True
        End If

        ' With nTieneSistemaPlanPresu = 1, accounts can't be created or deleted from this form.
        If nTieneSistemaPlanPresu = 1 Then
            Me.CmdNuevo.Visible = False
            Me.CmdEliminar.Visible = False
        End If

        LlenaGrid()

        ' Txtniv_est is the lower level bound that the without-unit filter in LlenaGrid reads.
        Txtniv_est.Text = nNivUG
    End Sub
    ''' <summary>
    ''' True enters edit mode: the fields and unit combo open while the grid, filters and balance
    ''' button lock. False reverses this. The account code is only toggled while ChkNuevoEditar is
    ''' unchecked, and the name only while nTieneSistemaPlanPresu is 0.
    ''' </summary>
    Private Sub Habilitar(bValorB As Boolean)
        If ChkNuevoEditar.Checked = True Then Else TxtCuenta.ReadOnly = Not (bValorB)
        If nTieneSistemaPlanPresu = 0 Then Txtnom_cue.ReadOnly = Not (bValorB)
        Grid1.Enabled = Not (bValorB)
        Cmbniv_ug.Enabled = bValorB
        ChkPrt_tthh.Enabled = bValorB
        ChkNiveles.Enabled = Not (bValorB)
        ChkFiltroTTHH.Enabled = Not (bValorB)
        BtnVerSaldo.Enabled = Not (bValorB)
        ChkVerSinUG.Enabled = Not (bValorB)
        If nTieneSistemaPlanPresu = 1 Then Me.CmdNuevo.Visible = False
    End Sub
    Private Sub LlenaGrid()
        Call RepresentaNroRegistros(0)
        ' Upper-cases the search text, doubles quotes and appends %, so "ab" matches names
        ' starting with "AB". With ChkBuscarPorAbc checked it matches account codes instead.
        Dim cBus As String = Trim(UCase(TxtBuscarPorAbc.Text)).Replace("'", "''") & "%"
        Dim cFilNom As String = " and upper(a.nom_cue) like '" & cBus & "'"
        If ChkBuscarPorAbc.Checked = True Then cFilNom = " and a.cuenta like '" & cBus & "'"

        Dim cFilNiveles As String = ""
        If ChkNiveles.Checked = True Then cFilNiveles = " and a.niv_cue = " & Val(CmbNiveles.SelectedValue) & " "

        Dim cFilTthh As String = ""
        If ChkFiltroTTHH.Checked = True Then cFilTthh = " and a.prt_tthh = 1 "

        Dim cFilVerSinUG As String = ""
        ' Keeps accounts with an empty unit whose level is at or above Txtniv_est.
        If ChkVerSinUG.Checked = True Then cFilVerSinUG = " and a.niv_ug = '' and niv_cue >= " & Val(Txtniv_est.Text) & " "

        Dim cFilasBuscar As String = ""
        If ChkBuscarPorAbc.Checked = True Then cFilasBuscar = " limit 200 "

        ' Cleared first, so an empty result leaves an empty grid and a count of 0 instead of the
        ' previous table.
        Grid1.DataSource = Nothing
        cad = "Select a.niv_cue, a.cuenta, a.nom_cue, a.ult_cue, b.niv_ug, a.niv_ug as cod_ug, a.prt_tthh 
        From prplacta a
        Left Join prestcta b on  a.anio = b.anio And a.identifi = b.identifi And a.niv_cue = b.niv_est
        where " & GetEmp("a", 0, 0, "") & "
        And a.identifi = " & nTipoPresu & cFilNom & cFilNiveles & cFilTthh & cFilVerSinUG & "order by 2,1 " & cFilasBuscar
        RsSql = RetornaTabla(cad)
        If RsSql.Rows.Count > 0 Then
            Grid1.DataSource = RsSql
            RepresentaNroRegistros(RsSql.Rows.Count)
        End If
        Call InitGrid(Grid1)

        ' The bold font is created once and reused on later reloads. Later rules override earlier
        ' ones: unit-level rows turn bold, and gray when they have no unit code. Last-level "S"
        ' rows turn blue and bold, and prt_tthh = 1 turns a row dark blue over either color.
        If ftNegrita Is Nothing Then ftNegrita = New Font(Me.Font, FontStyle.Bold)
        For Each row As DataGridViewRow In Grid1.Rows
            If row.Cells("niv_ug").Value = 1 Then
                If Val(row.Cells("cod_ug").Value) = 0 Then
                    row.DefaultCellStyle.ForeColor = Color.Gray
                End If

                row.DefaultCellStyle.Font = ftNegrita
            End If

            If row.Cells("ult_cue").Value = "S" Then
                row.DefaultCellStyle.ForeColor = Color.Blue
                row.DefaultCellStyle.Font = ftNegrita
            End If

            If Val(row.Cells("prt_tthh").Value) = 1 Then
                row.DefaultCellStyle.ForeColor = Color.DarkBlue
            End If
        Next

        ' Refreshes the edit fields for whatever row is selected after the reload.
        Call DatosPartida()

    End Sub
    Private Sub InitGrid(ObjGrid As DataGridView)
        ' The columns follow the query's column order. Width 0 hides the last four, which the
        ' styling loop still reads by name.
        vgHeader = {{50, "NIVEL", "S"},
                        {370, "PARTIDA", "S"},
                        {350, "NOMBRE", "S"},
                        {0, "ULT. NIVEL", "S"},
                        {0, "niv", "S"},
                        {0, "cod", "S"},
                        {0, "prt_tthh", "N0"}
                    }

        Funciones.InitGrid(ObjGrid, vgHeader, 7, 0, 0, 0)
    End Sub
    ' The row being entered while RowEnter runs, when the selection still holds the row left.
    Private nFilaEntra As Integer = -1
    ''' <summary>
    ''' nFilaEntra is set only for this call and then reset to -1, so other callers fall back to the
    ''' selection.
    ''' </summary>
    Private Sub Grid1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.RowEnter
        nFilaEntra = e.RowIndex
        Call DatosPartida()
        nFilaEntra = -1
    End Sub
    ''' <summary>
    ''' Re-queries the full record of the row's cuenta, joined with its unit name. With no
    ''' selection, an empty grid or no matching record, the exception is swallowed and the fields
    ''' keep their previous values.
    ''' </summary>
    Private Sub DatosPartida()
        Try
            Dim nfila As Integer
            Dim cod As String

            nfila = Grid1.SelectedCells.Item(0).RowIndex
            If nFilaEntra >= 0 Then nfila = nFilaEntra
            cod = Grid1.Rows(nfila).DataBoundItem("cuenta").ToString.Trim

            ' The prestcta join also requires identifi = 1, so niv_ugtab is null for type 2.
            cad = "Select b.niv_ug as niv_ugtab,  c.ugs_nombre,
            a.*
            From prplacta a
            Left Join prestcta b on  b.identifi = 1 And a.anio = b.anio And a.identifi = b.identifi And a.niv_cue = b.niv_est
            left join siuniges c on a.niv_ug = c.ugs_id
            where " & GetEmp("a", 0, 0, "") & "
            And a.identifi = " & nTipoPresu &
            vbCrLf & "            And a.cuenta = '" & cod.Trim.Replace("'", "''") & "'"

            RsTmp = RetornaTabla(cad)

            TxtCuenta_p.Text = RsTmp.Rows(0).Item("cuenta_p").ToString.Trim

            TxtCuenta.Text = RsTmp.Rows(0).Item("cuenta").ToString.Trim
            Txtnom_cue.Text = RsTmp.Rows(0).Item("nom_cue").ToString.Trim
            TxtPk.Text = TxtCuenta.Text

            Txtniv_cue.Text = RsTmp.Rows(0).Item("niv_cue").ToString.Trim
            Txtult_cue.Text = RsTmp.Rows(0).Item("ult_cue").ToString.Trim
            Dim ugs As String = RsTmp.Rows(0).Item("ugs_nombre").ToString.Trim

            ' By default the unit name is shown read-only. The combo replaces it, preset to the
            ' stored code, for unit-level rows or while ChkVerSinUG is checked.
            Txtniv_ug_nombre.Visible = True
            Lblniv_ug.Visible = True
            Cmbniv_ug.Visible = False
            Cmbniv_ug.Text = "..."

            Txtniv_ug.Text = RsTmp.Rows(0).Item("niv_ug").ToString.Trim
            If Val(RsTmp.Rows(0).Item("niv_ugtab").ToString) = 1 Or ChkVerSinUG.Checked Then
                Cmbniv_ug.SelectedValue = Txtniv_ug.Text
                Cmbniv_ug.Visible = True
                Txtniv_ug_nombre.Visible = False
            End If
            Txtniv_ug_nombre.Text = ugs
            ' Type 2 hides the unit display entirely.
            If nTipoPresu = 2 Then
                Lblniv_ug.Visible = False
                Txtniv_ug_nombre.Visible = False
            End If

            ChkPrt_tthh.Checked = IIf(Val(RsTmp.Rows(0).Item("prt_tthh").ToString) = 1, True, False)
            BtnVerSaldo.Visible = False
            ' The balance button appears only for last-level type-1 accounts.
            If RsTmp.Rows(0).Item("ult_cue").ToString.Trim = "S" And nTipoPresu = 1 Then BtnVerSaldo.Visible = True

        Catch ex As Exception

        End Try

    End Sub
    Private Sub Grid1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.CellContentClick

    End Sub
    Private Sub CmdNuevo_Click(sender As Object, e As EventArgs) Handles CmdNuevo.Click
        Call Habilitar(True)
        ' Passes level, type and the current account as base to SiFrmCreacionCuentas. After it
        ' closes, its Tag holds the new code, and an empty Tag means nothing was created.
        SiFrmCreacionCuentas.Txtnivel.Text = Val(Txtniv_cue.Text)
        SiFrmCreacionCuentas.TxtTipoDato.Text = nTipoPresu
        SiFrmCreacionCuentas.TxtCuentaBase.Text = TxtCuenta.Text.Trim
        SiFrmCreacionCuentas.ShowDialog()
        Dim cCOD As String = SiFrmCreacionCuentas.Tag.ToString.Trim
        SiFrmCreacionCuentas.Close()
        Call Habilitar(False)

        Call HabilitarClass(False)

        If cCOD.Trim.Length = 0 Then Exit Sub

        Call LlenaGrid()

        ' Selecting the new code's row and making it current raises RowEnter, which loads its
        ' details.
        For j = 0 To Grid1.Rows.Count - 1
            Dim cCodGrid = Grid1.Rows(j).Cells("cuenta").Value.ToString.Trim
            If cCodGrid = cCOD Then
                Grid1.Rows(j).Selected = True
                Grid1.CurrentCell = Grid1.Rows(j).Cells(0)
                Exit For
            End If
        Next
    End Sub
    Private Sub CmdEditar_Click(sender As Object, e As EventArgs) Handles CmdEditar.Click
        Call Habilitar(True)
    End Sub
    Private Sub CmdGrabar_Click(sender As Object, e As EventArgs) Handles CmdGrabar.Click
        Call Habilitar(False)
        Call Grabar()
    End Sub
    Private Sub CmdCancelar_Click(sender As Object, e As EventArgs) Handles CmdCancelar.Click
        Call Habilitar(False)
        ' Re-reads the record from the database, discarding unsaved edits in the fields.
        Call DatosPartida()
    End Sub
    Private Sub ChkNiveles_CheckedChanged(sender As Object, e As EventArgs) Handles ChkNiveles.CheckedChanged
        CmbNiveles.Enabled = ChkNiveles.Checked
        Call LlenaGrid()
    End Sub
    Private Sub CmbNiveles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbNiveles.SelectedIndexChanged
        ' Changes made while the level filter is off, such as while the combo is filled, are
        ' ignored.
        If CmbNiveles.Enabled = False Then Exit Sub
        Call LlenaGrid()
    End Sub
    ''' <summary>
    ''' Writes the name and unit to the exact account, then the unit to every account whose code
    ''' starts with it. It finally sets prt_tthh on the same prefix in vgAnio. For example, saving
    ''' 51 also updates 5101 and 510201.
    ''' </summary>
    Private Sub Grabar()
        Dim cCod As String = TxtCuenta.Text.Trim.Replace("'", "''")

        Dim cId As Object = IIf(ChkTipoPresupuesto.Checked = False, 1, 2)

        Dim cCampos As Object = " nom_cue = '" & Txtnom_cue.Text.Trim.Replace("'", "''") & "', niv_ug = '" & Cmbniv_ug.SelectedValue.Trim.Replace("'", "''") & "' "

        ' The visible combo supplies the unit; otherwise the stored Txtniv_ug value is written
        ' back, so a hidden combo can't overwrite it.
        If Cmbniv_ug.Visible = True Then
            cCampos = " niv_ug = '" & Cmbniv_ug.SelectedValue.Trim.Replace("'", "''") & "' "
        Else
            cCampos = " niv_ug = '" & Txtniv_ug.Text.Trim.Replace("'", "''") & "' "
        End If

        cad = "update prplacta set nom_cue = '" & Txtnom_cue.Text.Trim.Replace("'", "''") & "', " & cCampos &
            " where " & GetEmp("", 0, 0, "") &
            "  and cuenta = '" & cCod & "' and identifi = " & cId & " "

        Call EjecutarCadena(cad, 0)

        cad = "update prplacta set " & cCampos & " 
        where " & GetEmp("", 0, 0, "") & "  
        and cuenta like '" & cCod & "%' 
        and identifi = " & cId & " "

        Call EjecutarCadena(cad, 0)

        If ChkPrt_tthh.Checked = True Then
            cad = "update prplacta set prt_tthh = 1 where anio = " & vgAnio & " and cuenta Like '" & cCod & "%'"
            Call EjecutarCadena(cad, 0)
        Else
            cad = "update prplacta set prt_tthh = 0 where anio = " & vgAnio & " and cuenta like '" & cCod & "%'"
            Call EjecutarCadena(cad, 0)
        End If

    End Sub

    Private Sub ChkFiltroTTHH_CheckedChanged(sender As Object, e As EventArgs) Handles ChkFiltroTTHH.CheckedChanged
        Call LlenaGrid()
    End Sub
    Private Sub BtnVerSaldo_Click(sender As Object, e As EventArgs) Handles BtnVerSaldo.Click
        ' Passes the account code through Tag to the balance form, shown modally.
        Pr_Frm_Consulta_Saldo_Disponible.Tag = TxtCuenta.Text.Trim
        Pr_Frm_Consulta_Saldo_Disponible.ShowDialog()
        Pr_Frm_Consulta_Saldo_Disponible.Close()
    End Sub

    Private Sub ChkVerSinUG_CheckedChanged(sender As Object, e As EventArgs) Handles ChkVerSinUG.CheckedChanged
        Call LlenaGrid()
    End Sub

    Private Sub TxtBuscarPorAbc_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscarPorAbc.TextChanged
        ' Every keystroke re-runs the grid query.
        Call LlenaGrid()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
    End Sub
End Class
