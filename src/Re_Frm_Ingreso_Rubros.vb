''' <summary>
''' Keeps the rerubros records of company vgEmpresa: a grid lists them, searched by name prefix or
''' by id, and entering a row loads that record into the detail controls. LlenaGrid fills the grid
''' and ends in DatosRegistro, which re-queries one record. Habilitar switches between browsing and
''' editing, and InsertaModifica writes the controls back. TxtPk holds the loaded id, with 0 meaning
''' no record, and the edit and link handlers check it first. The valor and tasa amounts decide
''' which pair of account fields is shown, and the id_rubtasa and id_rubprin columns link two
''' records to each other in both directions.
''' </summary>
Public Class Re_Frm_Ingreso_Rubros

    Private Sub Re_Frm_Ingreso_Rubros_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' BtnSisga is only ever made visible here; when vgViculaSisGA is not 1 it keeps its
        ' designer visibility.
        If vgViculaSisGA = 1 Then BtnSisga.Visible = True
        LlenaGrid()
    End Sub

    ''' <summary>
    ''' Passing True enters edit mode: the detail inputs and account buttons are enabled, and the
    ''' grid, search, BtnSisga and Panel2 are disabled. With the grid disabled, a RowEnter cannot
    ''' reload DatosRegistro and overwrite unsaved edits. Passing False reverses each setting.
    ''' </summary>
    Private Sub Habilitar(bValorB As Boolean)
        Grid1.Enabled = Not bValorB
        TxtRbr_Nombre.Enabled = bValorB
        Txtrbr_valor.Enabled = bValorB
        Txtrbr_tasa.Enabled = bValorB
        Panel1.Enabled = bValorB
        Chkrbr_inf_adi.Enabled = bValorB
        Chkrbr_valida_td.Enabled = bValorB
        Chkrbr_valida_sp.Enabled = bValorB
        Chkrbr_nosuma.Enabled = bValorB
        Chkrbr_cambia_val.Enabled = bValorB
        Chkrbr_noanexo.Enabled = bValorB
        Chkrbr_imp_certifica.Enabled = bValorB
        Chkexonera_valor.Enabled = bValorB
        Chkrbr_ing_observa.Enabled = bValorB
        Chkrbr_pide_placa.Enabled = bValorB

        BtnCtaIng1.Enabled = bValorB
        BtnCtaIng2.Enabled = bValorB
        BtnCtaIng3.Enabled = bValorB
        BtnCtaIng4.Enabled = bValorB
        BtnCtaQui1.Enabled = bValorB
        BtnCtaQui2.Enabled = bValorB
        BtnCtaQui3.Enabled = bValorB
        BtnCtaQui4.Enabled = bValorB

        BtnSisga.Enabled = Not bValorB
        CntBuscarPorAbc.Enabled = Not bValorB
        Chkrbr_activo.Enabled = bValorB

        ' After Habilitar(False) Panel2 is enabled, but the DatosRegistro call that usually
        ' follows disables it again for an inactive record.
        Panel2.Enabled = Not bValorB

    End Sub

    Private Sub LlenaGrid()
        Dim dRegis As Double
        Dim cTextoBuscar, cBuscaPor As String


        ' The counter is reset first and set again only when rows come back, so an empty result
        ' shows 0 and leaves the grid without a data source.
        RepresentaNroRegistros(0)

        cTextoBuscar = Trim(UCase(TxtBuscarPorAbc.Text))
        ' Default filter is a name prefix on the uppercased, trimmed text, with single quotes
        ' doubled for the SQL literal, e.g. o'b becomes like 'O''B%'.
        cBuscaPor = " and upper(a.rbr_nombre) like '" & cTextoBuscar.Replace("'", "''") & "%' "
        If ChkBuscarPorAbc.Checked = True Then
            ' With the checkbox on, the text is read as an exact id through Val, which takes the
            ' leading number: 12ab gives 12, and text with no leading digits gives 0.
            cBuscaPor = " and a.rbr_id = " & Val(cTextoBuscar) & " "
        End If

        Grid1.DataSource = Nothing
        ' Records whose rbr_iva is not 0 get a (*) prefix on the name shown; rows are ordered by
        ' the first column, the id.
        cad = "SELECT a.rbr_id, 
            case when a.rbr_iva = 0 then a.rbr_nombre else '(*) '||a.rbr_nombre end as rbr_nombre, 
            a.rbr_activo
            FROM rerubros a
            WHERE a.rbr_codemp = '" & vgEmpresa & "' " & cBuscaPor & " order by 1"
        RsSql = RetornaTabla(cad)
        If RsSql.Rows.Count > 0 Then
            Grid1.DataSource = RsSql
            dRegis = RsSql.Rows.Count
            RepresentaNroRegistros(dRegis)
        End If
        ' InitGrid runs even when nothing was found, so the header layout is applied in both
        ' cases.
        InitGrid(Grid1)

        ' Called without a row index, so the detail panel shows whichever row the grid selected
        ' after rebinding.
        DatosRegistro()


        'muestra registros en rojo cuando se inactivan'
        For Each row As DataGridViewRow In Grid1.Rows
            ' Relies on the rbr_activo column declared in InitGrid; a value of 0 paints the row
            ' red, and any other value paints it black.
            If row.Cells("rbr_activo").Value = 0 Then ' inactivo
                row.DefaultCellStyle.ForeColor = Color.Red
            Else
                row.DefaultCellStyle.ForeColor = Color.Black
            End If
        Next row

    End Sub

    Private Sub InitGrid(ByVal ObjGrid As DataGridView)
        ' The third entry keeps rbr_activo in the grid so LlenaGrid can read it for row colors;
        ' its first value is 0 where the two shown columns use 50 and 420.
        vgHeader = {{50, "ID", "S"}, {420, "NOMBRE", "S"}, {0, "rbr_activo", "N0"}}
        Call Funciones.InitGrid(ObjGrid, vgHeader, 7, 0, 0, 0)
    End Sub


    Private Sub TxtBuscaPorAbc_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscarPorAbc.TextChanged
        ' Each change of the search text reruns the whole query and reloads the detail panel.
        LlenaGrid()
    End Sub


    ''' <summary>
    ''' The record is read from the database again, not from the grid row, because the grid holds
    ''' only id, name and status. Each flag is checked only when Val of the stored value equals 1,
    ''' so 2 or an empty value leaves it unchecked.
    ''' </summary>
    Private Sub DatosRegistro(Optional ByVal item As Integer = -1)
        Try
            ' Without a row entered, the selected one is read. With an empty grid or no selected
            ' cell this throws, and the exception is swallowed. The fields then keep the values of
            ' the previous record.
            If item < 0 Then item = Grid1.SelectedCells.Item(0).RowIndex
            Dim nombre As Object
            ' The bound row is a DataRowView, so indexing it by column name gives the rbr_id of
            ' that row.
            nombre = Grid1.Rows.Item(item).DataBoundItem("rbr_id")

            ' Left joins keep the record even when an account is missing from the vgAnio chart.
            ' Casting rbr_tasa to numeric(14,6) as rbr_tasa_d gives Txtrbr_tasa a fixed
            ' six-decimal text.
            cad = "select b.nom_cue as nom_cuenta, c.nom_cue as nom_contra_cta, d.nom_cue as nom_cuenta_tasa, e.nom_cue as nom_contra_cta_tasa, 
            cast(a.rbr_tasa as numeric(14,6)) as rbr_tasa_d, a.*
            from rerubros a
            left join coplacta b on a.rbr_codemp = b.codemp and b.anio = " & vgAnio & " and a.rbr_cuenta = b.cuenta
            left join coplacta c on a.rbr_codemp = c.codemp and c.anio = " & vgAnio & " and a.rbr_contra_cta = c.cuenta
            left join coplacta d on a.rbr_codemp = d.codemp and d.anio = " & vgAnio & " and a.rbr_cuenta_tasa = d.cuenta
            left join coplacta e on a.rbr_codemp = e.codemp and e.anio = " & vgAnio & " and a.rbr_contra_cta_tasa = e.cuenta
            where a.rbr_codemp = '" & vgEmpresa & "' and a.rbr_id = " & nombre & "  "
            RsTmp = RetornaTabla(cad)
            ' TxtPk takes the numeric form of the id, and the edit, save and link handlers compare
            ' it against 0.
            TxtPk.Text = Val(RsTmp.Rows(0)("rbr_id").ToString().Trim())
            TxtRbr_id.Text = RsTmp.Rows(0)("rbr_id").ToString().Trim()
            TxtRbr_Nombre.Text = RsTmp.Rows(0)("rbr_nombre").ToString().Trim()
            Txtrbr_valor.Text = RsTmp.Rows(0)("rbr_valor").ToString().Trim()
            Txtrbr_tasa.Text = RsTmp.Rows(0)("rbr_tasa_d").ToString().Trim()
            Rdbrbr_iva.Checked = IIf(Val(RsTmp.Rows(0)("rbr_iva").ToString()) = 1, True, False)
            Rdbrbr_noobjiva.Checked = IIf(Val(RsTmp.Rows(0)("rbr_noobjiva").ToString()) = 1, True, False)
            Rdbrbr_exentoiva.Checked = IIf(Val(RsTmp.Rows(0)("rbr_exentoiva").ToString()) = 1, True, False)
            Chkrbr_inf_adi.Checked = IIf(Val(RsTmp.Rows(0)("rbr_inf_adi").ToString().Trim()) = 1, True, False)
            Chkrbr_valida_td.Checked = IIf(Val(RsTmp.Rows(0)("rbr_valida_td").ToString().Trim()) = 1, True, False)
            Chkrbr_valida_sp.Checked = IIf(Val(RsTmp.Rows(0)("rbr_valida_sp").ToString().Trim()) = 1, True, False)
            Chkrbr_nosuma.Checked = IIf(Val(RsTmp.Rows(0)("rbr_nosuma").ToString().Trim()) = 1, True, False)
            Chkrbr_cambia_val.Checked = IIf(Val(RsTmp.Rows(0)("rbr_cambia_val").ToString().Trim()) = 1, True, False)
            Chkrbr_noanexo.Checked = IIf(Val(RsTmp.Rows(0)("rbr_noanexo").ToString().Trim()) = 1, True, False)
            Chkrbr_imp_certifica.Checked = IIf(Val(RsTmp.Rows(0)("rbr_imp_certifica").ToString().Trim()) = 1, True, False)
            '02/12/2020 se inicia la parametrizacion de los campos
            Chkexonera_valor.Checked = IIf(Val(RsTmp.Rows(0)("exonera_valor").ToString().Trim()) = 1, True, False)
            '02/12/2020 se inicia la parametrizacion de los campos
            Chkrbr_ing_observa.Checked = IIf(Val(RsTmp.Rows(0)("rbr_ing_observa").ToString().Trim()) = 1, True, False)
            Chkrbr_pide_placa.Checked = IIf(Val(RsTmp.Rows(0)("rbr_pide_placa").ToString().Trim()) = 1, True, False)

            Txtrbr_cuenta.Text = RsTmp.Rows(0)("rbr_cuenta").ToString().Trim()
            Txtrbr_contra_cta.Text = RsTmp.Rows(0)("rbr_contra_cta").ToString().Trim()
            Txtrbr_cuenta_tasa.Text = RsTmp.Rows(0)("rbr_cuenta_tasa").ToString().Trim()
            Txtrbr_contra_cta_tasa.Text = RsTmp.Rows(0)("rbr_contra_cta_tasa").ToString().Trim()

            Txtid_rubtasa.Text = RsTmp.Rows(0)("id_rubtasa").ToString().Trim()
            Txtid_rubprin.Text = RsTmp.Rows(0)("id_rubprin").ToString().Trim()

            Chkrbr_activo.Checked = IIf(Val(RsTmp.Rows(0)("rbr_activo").ToString()) = 1, True, False)
            ' Link controls are reset to the non-linked layout before one of the two branches
            ' below adjusts them.
            Txtrbr_nombre_tasa.Text = ""
            Btnid_rubtasa.Visible = False
            Btnid_rubtasa_quita.Visible = False
            Txtid_rubtasa.Visible = True
            Txtid_rubprin.Visible = False

            ' With id_rubprin at 0 the record can own a link, so the link and unlink buttons
            ' appear, and a name is looked up only when id_rubtasa is above 0. Otherwise the
            ' record is the linked one: its id_rubprin and that record's name are shown, and the
            ' buttons stay hidden.
            If Val(Txtid_rubprin.Text) = 0 Then ' no es rubro principal
                Btnid_rubtasa.Visible = True
                Btnid_rubtasa_quita.Visible = True

                If Val(Txtid_rubtasa.Text) > 0 Then
                    Txtrbr_nombre_tasa.Text = RetornaNombreRubroRecaudacion(Val(Txtid_rubtasa.Text))
                End If

            Else

                Txtid_rubtasa.Visible = False
                Txtid_rubprin.Visible = True
                Txtrbr_nombre_tasa.Text = RetornaNombreRubroRecaudacion(Val(Txtid_rubprin.Text))

            End If
            ' mira si debe habilitar cuentas de rubro principal o de rubro de tasas
            Dim bBoolTmp As Boolean = False
            ' Decision table: valor above 0 gives False (main accounts), whatever the tasa; valor
            ' 0 with tasa above 0 gives True (tasa accounts). Both 0 matches no branch and stays
            ' False. E.g. valor 0, tasa 0.5 gives True. The two Leave handlers repeat this table,
            ' so change all three together.
            If Val(Txtrbr_valor.Text) > 0 And Val(Txtrbr_tasa.Text) = 0 Then
                bBoolTmp = False
            Else
                If Val(Txtrbr_valor.Text) > 0 And Val(Txtrbr_tasa.Text) > 0 Then
                    bBoolTmp = False
                Else
                    If Val(Txtrbr_valor.Text) = 0 And Val(Txtrbr_tasa.Text) > 0 Then
                        bBoolTmp = True
                    End If
                End If
            End If
            Panel2.Enabled = True
            ' An unchecked Chkrbr_activo compares equal to 0, so Panel2 is disabled for inactive
            ' records.
            If Chkrbr_activo.Checked = 0 Then Panel2.Enabled = False
            HabilitarDatosTasa(bBoolTmp)
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Shows exactly one of the two account pairs; True shows the tasa pair. Controls are only
    ''' hidden, not cleared, so hidden account codes are still written by InsertaModifica unless its
    ''' own check empties them.
    ''' </summary>
    Private Sub HabilitarDatosTasa(bValBoolean As Boolean)
        Label6.Visible = Not bValBoolean
        Txtrbr_cuenta.Visible = Not bValBoolean
        BtnCtaIng1.Visible = Not bValBoolean
        BtnCtaQui1.Visible = Not bValBoolean
        Label7.Visible = Not bValBoolean
        Txtrbr_contra_cta.Visible = Not bValBoolean
        BtnCtaIng2.Visible = Not bValBoolean
        BtnCtaQui2.Visible = Not bValBoolean

        Lblrbr_cuenta_tasa.Visible = bValBoolean
        Txtrbr_cuenta_tasa.Visible = bValBoolean
        BtnCtaIng3.Visible = bValBoolean
        BtnCtaQui3.Visible = bValBoolean
        Lblrbr_contra_cta_tasa.Visible = bValBoolean
        Txtrbr_contra_cta_tasa.Visible = bValBoolean
        BtnCtaIng4.Visible = bValBoolean
        BtnCtaQui4.Visible = bValBoolean
    End Sub

    Private Sub Grid1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.RowEnter
        ' The entered row's index is passed directly rather than read from the current selection.
        DatosRegistro(e.RowIndex)
    End Sub

    Private Sub CmdNuevo_Click(sender As Object, e As EventArgs) Handles CmdNuevo.Click
        Nuevo()
    End Sub

    Private Sub CmdGrabar_Click(sender As Object, e As EventArgs) Handles CmdGrabar.Click
        Dim iFilaInsertada As Double, i As Integer
        ' The id is taken before saving so the row can be found again after LlenaGrid rebinds the
        ' grid. If TxtPk was 0, no row with a positive id matches and the selection stays where
        ' LlenaGrid left it.
        iFilaInsertada = Val(TxtPk.Text)
        Habilitar(False)
        InsertaModifica()
        LlenaGrid()

        ' posiciona el cursor en la fila del registro insertado
        For i = 0 To Grid1.Rows.Count - 1 Step 1
            If Val(Grid1.Rows(i).Cells("rbr_id").Value.ToString) = iFilaInsertada Then ' encontro el registro
                ' Moving the current cell to another row raises RowEnter, which reloads the detail
                ' panel for the saved record. A record hidden by the search filter is not found,
                ' and nothing is reselected.
                Grid1.CurrentCell = Grid1(0, i)
                Grid1.Rows(i).Selected = True
                Exit For
            End If
        Next

    End Sub

    Private Sub CmdCancelar_Click(sender As Object, e As EventArgs) Handles CmdCancelar.Click
        ' Edits are discarded by reloading the selected record. A record already inserted by Nuevo
        ' stays in the table.
        Habilitar(False)
        DatosRegistro()
    End Sub

    ''' <summary>
    ''' Works on one row of RsAdd. If the id is 0 or not found for the company, a new id is
    ''' allocated, a row holding only company and id is inserted, and that same row is then filled.
    ''' Either way every column is written back through Actualizar keyed by company and id.
    ''' </summary>
    Private Sub InsertaModifica()
        Dim vlRbr_id As Double

        vlRbr_id = Val(TxtRbr_id.Text)
        cad = "select * from rerubros where rbr_codemp = '" & vgEmpresa & "' and rbr_id = " & vlRbr_id & "  "
        RsAdd = RetornaTabla(cad)
        If RsAdd.Rows.Count = 0 Or vlRbr_id = 0 Then
            cad = "Select CAST(max(rbr_id) As numeric(14)) As retorna 
            From rerubros     
            Where rbr_codemp = '" & vgEmpresa & "'"
            ' The next id is the company's highest rbr_id plus 1, e.g. 41 gives 42. When Val of
            ' the result is 0, the first id is 1.
            vlRbr_id = Val(RetornaUnValor(cad)) + 1
            RsAdd.Rows.Add()
            RsAdd.Rows(0)("rbr_codemp") = vgEmpresa
            RsAdd.Rows(0)("rbr_id") = vlRbr_id
            Insertar(RsAdd, "rerubros")

            TxtRbr_id.Text = vlRbr_id
            TxtPk.Text = vlRbr_id
        End If

        ' The tasa accounts are emptied unless valor is not above 0 and tasa is not 0, so only a
        ' tasa-type record keeps them. Txtrbr_nombre_tasa is cleared here only on screen.
        If Val(Txtrbr_valor.Text) > 0 Or Val(Txtrbr_tasa.Text) = 0 Then ' si es rubro principal
            Txtrbr_nombre_tasa.Text = ""
            Txtrbr_cuenta_tasa.Text = ""
            Txtrbr_contra_cta_tasa.Text = ""
        End If

        ' Names are stored trimmed and uppercased, which matches the upper() prefix search in
        ' LlenaGrid.
        RsAdd.Rows(0)("rbr_nombre") = TxtRbr_Nombre.Text.Trim().ToUpper()
        RsAdd.Rows(0)("rbr_valor") = Val(Txtrbr_valor.Text)
        RsAdd.Rows(0)("rbr_inf_adi") = IIf(Chkrbr_inf_adi.Checked, 1, 0)
        RsAdd.Rows(0)("rbr_tasa") = Val(Txtrbr_tasa.Text)
        RsAdd.Rows(0)("rbr_valida_td") = IIf(Chkrbr_valida_td.Checked, 1, 0)
        RsAdd.Rows(0)("rbr_valida_sp") = IIf(Chkrbr_valida_sp.Checked, 1, 0)
        RsAdd.Rows(0)("rbr_iva") = IIf(Rdbrbr_iva.Checked, 1, 0)
        RsAdd.Rows(0)("rbr_imp_certifica") = IIf(Chkrbr_imp_certifica.Checked, 1, 0)
        RsAdd.Rows(0)("rbr_noanexo") = IIf(Chkrbr_noanexo.Checked, 1, 0)
        RsAdd.Rows(0)("rbr_noobjiva") = IIf(Rdbrbr_noobjiva.Checked, 1, 0)
        RsAdd.Rows(0)("rbr_exentoiva") = IIf(Rdbrbr_exentoiva.Checked, 1, 0)
        RsAdd.Rows(0)("rbr_cambia_val") = IIf(Chkrbr_cambia_val.Checked, 1, 0)
        RsAdd.Rows(0)("rbr_pide_placa") = IIf(Chkrbr_pide_placa.Checked, 1, 0)
        RsAdd.Rows(0)("rbr_nosuma") = IIf(Chkrbr_nosuma.Checked, 1, 0)
        RsAdd.Rows(0)("rbr_cuenta") = Txtrbr_cuenta.Text.Trim()
        RsAdd.Rows(0)("rbr_contra_cta") = Txtrbr_contra_cta.Text.Trim()
        RsAdd.Rows(0)("rbr_cuenta_tasa") = Txtrbr_cuenta_tasa.Text.Trim()
        RsAdd.Rows(0)("rbr_contra_cta_tasa") = Txtrbr_contra_cta_tasa.Text.Trim()
        '02/12/2020 se inicia la parametrizacion de los campos
        RsAdd.Rows(0)("exonera_valor") = IIf(Chkexonera_valor.Checked, 1, 0)
        '02/12/2020 se inicia la parametrizacion de los campos
        RsAdd.Rows(0)("rbr_ing_observa") = IIf(Chkrbr_ing_observa.Checked, 1, 0)
        ' The link columns are saved from the text boxes, so they must agree with what the link
        ' buttons already wrote directly to the table.
        RsAdd.Rows(0)("id_rubtasa") = Val(Txtid_rubtasa.Text)
        RsAdd.Rows(0)("id_rubprin") = Val(Txtid_rubprin.Text)
        RsAdd.Rows(0)("rbr_activo") = IIf(Chkrbr_activo.Checked, 1, 0)

        ' Actualizar gets the where clause for company and id, including the id allocated above
        ' for a new record.
        Actualizar(RsAdd, "rerubros", " where rbr_codemp = '" & vgEmpresa & "' and rbr_id = " & vlRbr_id & "")

    End Sub

    Private Sub BtnCtaIng1_Click(sender As Object, e As EventArgs) Handles BtnCtaIng1.Click
        BuscarCuenta(Txtrbr_cuenta)
    End Sub

    Private Sub BtnCtaQui1_Click(sender As Object, e As EventArgs) Handles BtnCtaQui1.Click
        QuitaCuenta(Txtrbr_cuenta)
    End Sub

    Private Sub BtnCtaIng2_Click(sender As Object, e As EventArgs) Handles BtnCtaIng2.Click
        BuscarCuenta(Txtrbr_contra_cta)
    End Sub

    Private Sub BtnCtaQui2_Click(sender As Object, e As EventArgs) Handles BtnCtaQui2.Click
        QuitaCuenta(Txtrbr_contra_cta)
    End Sub

    Private Sub BtnCtaIng3_Click(sender As Object, e As EventArgs) Handles BtnCtaIng3.Click
        BuscarCuenta(Txtrbr_cuenta_tasa)
    End Sub

    Private Sub BtnCtaQui3_Click(sender As Object, e As EventArgs) Handles BtnCtaQui3.Click
        QuitaCuenta(Txtrbr_cuenta_tasa)
    End Sub

    Private Sub BtnCtaIng4_Click(sender As Object, e As EventArgs) Handles BtnCtaIng4.Click
        BuscarCuenta(Txtrbr_contra_cta_tasa)
    End Sub

    Private Sub BtnCtaQui4_Click(sender As Object, e As EventArgs) Handles BtnCtaQui4.Click
        QuitaCuenta(Txtrbr_contra_cta_tasa)
    End Sub

    Private Sub BuscarCuenta(ObjTexto As TextBox)
        Dim cCadenaTmp As String

        ' The chosen account code is read from the search form's Tag after the modal dialog
        ' closes; an empty Tag leaves the text box as it was.
        CoFrmPlanCuentasBuscar.ShowDialog()
        cCadenaTmp = CoFrmPlanCuentasBuscar.Tag.ToString.Trim

        CoFrmPlanCuentasBuscar.Close()
        If cCadenaTmp.Length = 0 Then Exit Sub
        ObjTexto.Text = cCadenaTmp

    End Sub

    Private Sub QuitaCuenta(ObjTexto As TextBox)
        ObjTexto.Text = ""
    End Sub

    Private Sub CmdEditar_Click(sender As Object, e As EventArgs) Handles CmdEditar.Click
        ' Editing needs a loaded record; TxtPk 0 means none.
        If Val(TxtPk.Text) = 0 Then
            Exit Sub
        End If
        Habilitar(True)
    End Sub

    Private Sub Txtrbr_tasa_Leave(sender As Object, e As EventArgs) Handles Txtrbr_tasa.Leave
        ' mira si debe habilitar cuentas de rubro principal o de rubro de tasas
        Dim bBoolTmp As Boolean = False
        If Val(Txtrbr_valor.Text) > 0 And Val(Txtrbr_tasa.Text) = 0 Then
            bBoolTmp = False
        Else
            If Val(Txtrbr_valor.Text) > 0 And Val(Txtrbr_tasa.Text) > 0 Then
                bBoolTmp = False
            Else
                If Val(Txtrbr_valor.Text) = 0 And Val(Txtrbr_tasa.Text) > 0 Then
                    bBoolTmp = True
                End If
            End If
        End If
        HabilitarDatosTasa(bBoolTmp)

    End Sub

    Private Sub Nuevo()

        ' When the user declines, HabilitarClass is called with False and no record is touched.
        If Mensajes("Desea crear un nuevo Rubro?", 1) = vbNo Then

            HabilitarClass(False)
        Else

            ' Accepting inserts the record at once: the form is cleared, TxtPk is set to 0, the
            ' record is marked active, and InsertaModifica allocates an id for it. Editing then
            ' starts on the name. The row therefore exists in rerubros before Grabar is pressed.
            LimpiaObjetosFormulario(Me)
            TxtPk.Text = "0"
            Chkrbr_activo.Checked = 1
            InsertaModifica()
            Habilitar(True)
            TxtRbr_Nombre.Select()
        End If
    End Sub


    Private Sub Grid1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.CellContentClick

    End Sub

    Private Sub CmdEliminar_Click(sender As Object, e As EventArgs) Handles CmdEliminar.Click

    End Sub

    Private Sub Btnid_rubtasa_Click(sender As Object, e As EventArgs) Handles Btnid_rubtasa.Click
        ' rubro tipo impuesto
        Dim dNumero As Double
        Dim dValReturn As Double

        ' Linking needs a saved record, since its id is written into the other record.
        If Val(TxtPk.Text) = 0 Then ' solo si ya tiene registro creado
            Exit Sub
        End If

        ' The previously linked id is kept before Txtid_rubtasa is overwritten, so that record's
        ' link can be cleared.
        dNumero = Val(Txtid_rubtasa.Text)

        'llamado al formulario  Re_Frm_Buscar_Rubro para que devuelva un id
        Re_Frm_Buscar_Rubro.Txtid_rubtasa.Text = TxtRbr_id.Text & "," & Txtid_rubtasa.Text
        Re_Frm_Buscar_Rubro.ShowDialog()
        dValReturn = Val(Re_Frm_Buscar_Rubro.Tag)
        Re_Frm_Buscar_Rubro.Close()
        If dValReturn = 0 Then Exit Sub
        Txtid_rubtasa.Text = dValReturn

        ' Three updates keep the link two-way. E.g. record 5 linked to 8, choosing 9: record 8
        ' gets both columns 0, 5 gets id_rubtasa 9, and 9 gets id_rubprin 5.
        cad = "update rerubros set id_rubtasa = 0, id_rubprin = 0  where rbr_codemp = '" & vgEmpresa & "' and rbr_id =  " & dNumero & " "
        EjecutarCadena(cad, 0)
        'actualiza campo con el codigo del rubro asociado
        cad = "update rerubros set id_rubtasa = " & dValReturn & "  where rbr_codemp = '" & vgEmpresa & "' and rbr_id =  " & TxtRbr_id.Text & " "
        EjecutarCadena(cad, 0)
        cad = "update rerubros set id_rubprin = " & TxtRbr_id.Text & "  where rbr_codemp = '" & vgEmpresa & "' and rbr_id =  " & dValReturn & " "
        EjecutarCadena(cad, 0)

        Txtrbr_nombre_tasa.Text = RetornaNombreRubroRecaudacion(Val(Txtid_rubtasa.Text))

    End Sub

    ''' <summary>
    ''' Both sides of the link are cleared: the linked record and this one each get id_rubtasa and
    ''' id_rubprin set to 0, e.g. 5 and 8.
    ''' </summary>
    Private Sub Btnid_rubtasa_quita_Click(sender As Object, e As EventArgs) Handles Btnid_rubtasa_quita.Click
        ' rubro tipo impuesto
        Dim dNumero1, dNumero2 As Double
        If Val(TxtPk.Text) = 0 Then ' solo si ya tiene registro creado
            Exit Sub
        End If

        dNumero1 = Val(Txtid_rubtasa.Text)
        dNumero2 = Val(TxtRbr_id.Text)

        cad = "update rerubros set id_rubtasa = 0, id_rubprin = 0  where rbr_codemp = '" & vgEmpresa & "' and rbr_id =  " & dNumero1 & " "
        EjecutarCadena(cad, 0)
        cad = "update rerubros set id_rubtasa = 0, id_rubprin = 0  where rbr_codemp = '" & vgEmpresa & "' and rbr_id =  " & dNumero2 & " "
        EjecutarCadena(cad, 0)

        Txtrbr_nombre_tasa.Text = ""
        ' The text boxes are zeroed to match the table, so a later save through InsertaModifica
        ' writes 0 again instead of restoring the link.
        Txtid_rubtasa.Text = 0
        Txtid_rubprin.Text = 0

    End Sub

    Private Sub Txtrbr_valor_TextChanged(sender As Object, e As EventArgs) Handles Txtrbr_valor.TextChanged

    End Sub

    Private Sub Txtrbr_tasa_TextChanged(sender As Object, e As EventArgs) Handles Txtrbr_tasa.TextChanged

    End Sub

    Private Sub Txtrbr_valor_Leave(sender As Object, e As EventArgs) Handles Txtrbr_valor.Leave
        ' Same valor/tasa decision as in DatosRegistro and Txtrbr_tasa_Leave, applied when the
        ' valor field loses focus.
        Dim bBoolTmp As Boolean = False
        If Val(Txtrbr_valor.Text) > 0 And Val(Txtrbr_tasa.Text) = 0 Then
            bBoolTmp = False
        Else
            If Val(Txtrbr_valor.Text) > 0 And Val(Txtrbr_tasa.Text) > 0 Then
                bBoolTmp = False
            Else
                If Val(Txtrbr_valor.Text) = 0 And Val(Txtrbr_tasa.Text) > 0 Then
                    bBoolTmp = True
                End If
            End If
        End If
        HabilitarDatosTasa(bBoolTmp)
    End Sub

End Class
