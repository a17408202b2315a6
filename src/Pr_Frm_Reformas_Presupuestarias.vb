''' <summary>
''' Maintains budget reforms: one header row in prcabmov, keyed by the sig_tip fixed at load plus
''' acu_tip, and its detail rows in prdetmov, keyed also by sec_det and cuenta. Edits flow from the
''' input controls into InsertaModificaCabecera or InsertaModificaDetalle, and Buscar then reloads
''' the header into the controls before LlenaGrid and InitGrid rebuild the grid, its headings and
''' totals. The methods share state through VariablesGlobales (cad, RsAdd, RsCad, RsDet, vgHeader,
''' vgRegistroMin/Max), so each one overwrites those before using them. The reform type in
''' Cmbincremen decides how amounts are stored and shown, so it is locked once the grid has rows.
''' </summary>
Public Class Pr_Frm_Reformas_Presupuestarias
    ''' <summary>
    ''' The sig_tip value that scopes every header and detail query on this form; it is set once in
    ''' Load and never changed.
    ''' </summary>
    Dim sSigTipAct As String
    Private Sub Pr_Frm_Reformas_Presupuestarias_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Must be set before MinMaxTabla below and before any search, because all of them filter
        ' on it.
        sSigTipAct = "RE"
        ' With nTieneSistemaPlanPresu at zero the approve and disapprove permissions are read;
        ' otherwise New and Edit are hidden, and ValidaEstado also hides the approval buttons.
        If VariablesGlobales.nTieneSistemaPlanPresu = 0 Then
            bAprueba = Bdd.RetornaPerimiteAprobDesaprob("PR", 1, "")
            bDesaprueba = Bdd.RetornaPerimiteAprobDesaprob("PR", 2, "")
        Else
            CmdNuevo.Visible = False
            CmdEditar.Visible = False
        End If

        ' Both dates start at the value RetornaFechaReportes(2, 0) returns, so a new reform gets
        ' those dates unless the user changes them.
        Dttfec_apr.Value = Funciones.RetornaFechaReportes(2, 0)
        Dttfec_asi.Value = Funciones.RetornaFechaReportes(2, 0)

        ' The combo must be bound before any Buscar, because Buscar sets SelectedValue and
        ' InitGrid and InsertaModificaDetalle read it.
        CargarComboTipoReforma(Cmbincremen)
        ' Computes record bounds on acu_tip for this sig_tip; the navigation buttons clamp to
        ' vgRegistroMin and vgRegistroMax.
        Bdd.MinMaxTabla("prcabmov", "acu_tip", sSigTipAct)

    End Sub

    ''' <summary>
    ''' Binds every tipo_reforma row, ordered by tre_id, with tre_id as the value; elsewhere the
    ''' form branches on values 0, 1, 2 and 3. DataSource is cleared first so rebinding starts from
    ''' an empty combo.
    ''' </summary>
    Sub CargarComboTipoReforma(oObjCombo As ComboBox)
        oObjCombo.DataSource = Nothing
        VariablesGlobales.cad = "Select * from tipo_reforma order by tre_id"
        VariablesGlobales.RsCad = Bdd.RetornaTabla(VariablesGlobales.cad)
        oObjCombo.DataSource = VariablesGlobales.RsCad
        oObjCombo.ValueMember = "tre_id"
        oObjCombo.DisplayMember = "tre_nombre"
    End Sub

    ''' <summary>
    ''' Switches the header fields and the detail entry panel between editable and locked.
    ''' </summary>
    Private Sub Habilitar(ByVal bValorB As Boolean)
        PnlIngresos.Enabled = bValorB

        Dttfec_asi.Enabled = bValorB
        Dttfec_apr.Enabled = bValorB
        Txtnum_com.Enabled = bValorB
        Txtdes_cab.ReadOnly = (Not bValorB)
        BtnBuscaDepartam.Enabled = bValorB
        BtnBuscaSolicita.Enabled = bValorB
        ' The type can change only while the grid is empty, because stored val_deb/val_cre were
        ' shaped by the type at insert time; changing it afterwards would make LlenaGrid map
        ' existing rows by the wrong rule.
        If Grid1.Rows.Count = 0 Then
            Cmbincremen.Enabled = bValorB
        Else
            Cmbincremen.Enabled = False
        End If
    End Sub

    Private Sub CmdNuevo_Click(sender As Object, e As EventArgs) Handles CmdNuevo.Click
        ' A result of 7 is No in the standard message-box results; on No, HabilitarClass(False)
        ' runs and nothing is written.
        If Funciones.Mensajes("Se creará una Reforma, desea continuar?", 1) = 7 Then
            HabilitarClass(False)
        Else
            ' Clears the form and sets acu_tip to "0", so InsertaModificaCabecera finds no header,
            ' inserts one with the next sequence number and writes it back to Txtacu_tip. Buscar
            ' then loads that new number. The header exists before any detail is added.
            Funciones.LimpiaObjetosFormulario(Me)
            Habilitar(True)
            TxtSigTip.Text = sSigTipAct
            Txtacu_tip.Text = "0"
            InsertaModificaCabecera()
            Buscar(Val(Txtacu_tip.Text))
        End If
    End Sub

    ''' <summary>
    ''' Upserts the header from the controls, then recomputes its debit and credit totals from the
    ''' detail rows.
    ''' </summary>
    Private Sub InsertaModificaCabecera()
        '---------------------------------------------------
        Dim sSigTip As String = sSigTipAct
        ' Val turns empty or non-numeric text into 0, which never matches an existing header and
        ' so leads to an insert.
        Dim dAcuTip As Double = Val(Txtacu_tip.Text)
        '----------------------------------------------------
        VariablesGlobales.cad = "select * from prcabmov where " & Funciones.GetEmp("", 0, 0, "") & " " &
                                "and sig_tip = '" & sSigTip & "' " &
                                "and acu_tip = " & dAcuTip & " "

        ' The returned table serves two roles: it is the template for a new row and it carries the
        ' changes for the update.
        VariablesGlobales.RsAdd = Bdd.RetornaTabla(VariablesGlobales.cad)
        ' No match means a new reform. The number comes from RetornaSecuencia for this sig_tip,
        ' the key and creation fields are filled, the row is inserted, and Txtacu_tip is updated
        ' so later steps use the new number.
        If VariablesGlobales.RsAdd.Rows.Count = 0 Then
            dAcuTip = Bdd.RetornaSecuencia(sSigTip)

            VariablesGlobales.RsAdd.Rows.Add()
            VariablesGlobales.RsAdd.Rows(0)("codemp") = VariablesGlobales.vgEmpresa
            VariablesGlobales.RsAdd.Rows(0)("anio") = VariablesGlobales.vgAnio
            VariablesGlobales.RsAdd.Rows(0)("sig_tip") = sSigTip
            VariablesGlobales.RsAdd.Rows(0)("acu_tip") = dAcuTip
            VariablesGlobales.RsAdd.Rows(0)("ucodemp") = VariablesGlobales.vgEmpresa
            VariablesGlobales.RsAdd.Rows(0)("uanio") = VariablesGlobales.vgAnio
            VariablesGlobales.RsAdd.Rows(0)("cre_por") = VariablesGlobales.vgCodUsu
            VariablesGlobales.RsAdd.Rows(0)("fec_cre") = VariablesGlobales.vgFecha
            Bdd.Insertar(VariablesGlobales.RsAdd, "prcabmov")
            Txtacu_tip.Text = dAcuTip
        Else
            ' An existing header only gets modification audit fields; its creation fields are left
            ' as loaded.
            VariablesGlobales.RsAdd.Rows(0)("fec_mod") = VariablesGlobales.vgFecha
            VariablesGlobales.RsAdd.Rows(0)("mod_por") = VariablesGlobales.vgCodUsu
        End If
        ' The editable fields are written on both paths, so a fresh insert is completed by the
        ' Actualizar call below.
        VariablesGlobales.RsAdd.Rows(0)("num_com") = Txtnum_com.Text.Trim()
        VariablesGlobales.RsAdd.Rows(0)("incremen") = Cmbincremen.SelectedValue
        VariablesGlobales.RsAdd.Rows(0)("des_cab") = Txtdes_cab.Text.Trim()
        VariablesGlobales.RsAdd.Rows(0)("fec_asi") = Funciones.FormatoFecha(Dttfec_asi.Value)
        VariablesGlobales.RsAdd.Rows(0)("fec_apr") = Funciones.FormatoFecha(Dttfec_apr.Value)
        ' Every save sets estado to 2, whatever state the record was loaded in.
        VariablesGlobales.RsAdd.Rows(0)("estado") = 2
        ' The period is the month of the approval date; an approval date in March stores 3.
        VariablesGlobales.RsAdd.Rows(0)("periodo") = Month(Dttfec_apr.Value)
        ' Empty code boxes store 0 because of Val.
        VariablesGlobales.RsAdd.Rows(0)("departam") = Val(TxtDepartam.Text)
        VariablesGlobales.RsAdd.Rows(0)("solicita") = Val(Txtsolicita.Text)
        ' The update uses the same key as the lookup, and on a new header dAcuTip already holds
        ' the sequence value just inserted.
        Bdd.Actualizar(VariablesGlobales.RsAdd, "prcabmov",
                        " where " & Funciones.GetEmp("", 0, 0, "") &
                        " and sig_tip = '" & sSigTip &
                        "' and acu_tip = " & dAcuTip & " ")

        'calcula valores de cabecera en base al detalle
        Dim dTotalDeb As Double = 0
        ' These totals default to 0 when no aggregate row comes back.
        Dim dTotalCre As Double = 0
        '------------------------------------------------------------------
        VariablesGlobales.cad = "select 
        round(cast(case when sum(val_deb) is null then 0 else sum(val_deb) end as numeric(14,6)), 2) as val_deb, 
        round(cast(case when sum(val_cre) is null then 0 else sum(val_cre) end as numeric(14,6)), 2) as vaL_cre
        from prdetmov
        where " & Funciones.GetEmp("", 0, 0, "") & "
        and sig_tip = '" & sSigTip & "'
        and acu_tip = " & dAcuTip & " "

        ' The SQL turns null sums into 0 and rounds to 2 decimals, so a reform with no detail rows
        ' yields 0 and 0.
        VariablesGlobales.RsDet = Bdd.RetornaTabla(VariablesGlobales.cad)
        ' An aggregate without GROUP BY returns one row, so this branch is normally taken.
        If VariablesGlobales.RsDet.Rows.Count > 0 Then
            dTotalDeb = VariablesGlobales.RsDet.Rows(0)("val_deb")
            dTotalCre = VariablesGlobales.RsDet.Rows(0)("vaL_cre")
        End If

        '------------------------------------------------------------------
        VariablesGlobales.cad = "update prcabmov set tot_deb = " & dTotalDeb & ", tot_cre = " & dTotalCre & " 
        where " & Funciones.GetEmp("", 0, 0, "") & " 
        and sig_tip = '" & sSigTip & "' 
        and acu_tip = " & dAcuTip & " "
        ' Totals are written only here, so adding or removing detail rows leaves
        ' prcabmov.tot_deb/tot_cre unchanged until the next New or Save.
        Bdd.EjecutarCadena(VariablesGlobales.cad, 0)
        '------------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' Editing needs a loaded record; TxtPk is set only by Buscar.
    ''' </summary>
    Private Sub CmdEditar_Click(sender As Object, e As EventArgs) Handles CmdEditar.Click
        If Val(TxtPk.Text) = 0 Then Return

        Habilitar(True)
    End Sub

    ''' <summary>
    ''' Locks the inputs, clears the detail entry and reloads the stored header, discarding unsaved
    ''' header edits.
    ''' </summary>
    Private Sub CmdCancelar_Click(sender As Object, e As EventArgs) Handles CmdCancelar.Click
        Habilitar(False)
        LimpiaIngreso()
        Buscar(Val(TxtPk.Text))
    End Sub

    ''' <summary>
    ''' Saves the header and reloads it by TxtPk, which already holds the new number after New.
    ''' Bounds are recomputed last so a newly created number becomes reachable through navigation.
    ''' </summary>
    Private Sub CmdGrabar_Click(sender As Object, e As EventArgs) Handles CmdGrabar.Click
        Habilitar(False)
        InsertaModificaCabecera()
        Buscar(Val(TxtPk.Text))
        CmdCancelar.Enabled = True
        Bdd.MinMaxTabla("prcabmov", "acu_tip", sSigTipAct)
    End Sub

    Private Sub BtnBuscaDepartam_Click(sender As Object, e As EventArgs) Handles BtnBuscaDepartam.Click
        Dim nCodigo As Double
        ' Opens the catalog search on table 19; the chosen code returns in the dialog's Tag, and 0
        ' or empty text leaves the field as it was.
        SiFrmBuscarCatalogo.TxtCodTab.Text = 19
        SiFrmBuscarCatalogo.ShowDialog()
        nCodigo = Val(SiFrmBuscarCatalogo.Tag)
        SiFrmBuscarCatalogo.Close()
        If nCodigo = 0 Then Return
        ' Setting the code fires TxtDepartam_TextChanged, which fills in the name.
        TxtDepartam.Text = nCodigo
    End Sub

    Private Sub BtnBuscaSolicita_Click(sender As Object, e As EventArgs) Handles BtnBuscaSolicita.Click
        Dim nCodigo As Double
        ' Same pattern as the department search, on catalog table 54.
        SiFrmBuscarCatalogo.TxtCodTab.Text = 54
        SiFrmBuscarCatalogo.ShowDialog()
        nCodigo = Val(SiFrmBuscarCatalogo.Tag)
        SiFrmBuscarCatalogo.Close()
        If nCodigo = 0 Then Return
        Txtsolicita.Text = nCodigo
    End Sub

    Private Sub TxtDepartam_TextChanged(sender As Object, e As EventArgs) Handles TxtDepartam.TextChanged
        ' Looks up the name on every change. Codes 19 and 54 are the same codtab values Buscar
        ' joins on.
        TxtDepartam_nombre.Text = Bdd.RetornaNombreTablas(19, CInt(Val(TxtDepartam.Text)), "")
    End Sub

    Private Sub Txtsolicita_TextChanged(sender As Object, e As EventArgs) Handles Txtsolicita.TextChanged
        Txtsolicita_nombre.Text = Bdd.RetornaNombreTablas(54, CInt(Val(Txtsolicita.Text)), "")
    End Sub

    ''' <summary>
    ''' Opens the movement search limited to this form's sig_tip; the selected acu_tip comes back in
    ''' Tag, and 0 means nothing was chosen.
    ''' </summary>
    Private Sub CmdBuscar_Click(sender As Object, e As EventArgs) Handles CmdBuscar.Click
        Dim nId As Double

        Pr_Frm_Buscar_Movimiento_Presupuestario.TxtSig_Tip.Text = sSigTipAct
        Pr_Frm_Buscar_Movimiento_Presupuestario.ShowDialog()
        nId = Val(Pr_Frm_Buscar_Movimiento_Presupuestario.Tag)
        Pr_Frm_Buscar_Movimiento_Presupuestario.Close()
        If nId = 0 Then Exit Sub
        Buscar(nId)
    End Sub

    ''' <summary>
    ''' Loads the header with acu_tip equal to the given value, then refreshes the grid and button
    ''' states. If no row matches, the controls keep their previous values, but LlenaGrid still
    ''' reruns with the current Txtacu_tip.
    ''' </summary>
    Private Sub Buscar(ByVal sIdPrincial As String)
        Try
            Grid1.DataSource = Nothing
            ' The left joins keep the header even when the type, department or requester has no
            ' match, and they fetch names for display.
            VariablesGlobales.cad = "select b.tre_nombre, c.descrip as departamento, d.descrip as solicita_nombre, a.* 
            from prcabmov a 
            left join tipo_reforma b  on a.incremen = b.tre_id
            left join tablas c on c.codtab = 19 and c.codigo > 0 and a.departam = c.codigo
            left join tablas d on d.codtab = 54 and d.codigo > 0 and a.solicita = d.codigo
            where " & Funciones.GetEmp("a", 0, 0, "") & " 
            and a.sig_tip = '" & sSigTipAct & "'
            and a.acu_tip = " & sIdPrincial & " "

            VariablesGlobales.RsCad = Bdd.RetornaTabla(VariablesGlobales.cad)
            If VariablesGlobales.RsCad.Rows.Count > 0 Then
                TxtPk.Text = VariablesGlobales.RsCad.Rows(0)("acu_tip").ToString.Trim
                TxtSigTip.Text = VariablesGlobales.RsCad.Rows(0)("sig_tip").ToString.Trim
                Txtacu_tip.Text = VariablesGlobales.RsCad.Rows(0)("acu_tip").ToString.Trim
                ' SelectedValue is set before LlenaGrid because the grid headings and the column
                ' mapping depend on the type.
                Cmbincremen.SelectedValue = VariablesGlobales.RsCad.Rows(0)("incremen")
                Txtnum_com.Text = VariablesGlobales.RsCad.Rows(0)("num_com").ToString.Trim
                Txtdes_cab.Text = VariablesGlobales.RsCad.Rows(0)("des_cab").ToString.Trim
                ' The date columns are assigned as strings and rely on implicit conversion to
                ' Date.
                Dttfec_asi.Value = VariablesGlobales.RsCad.Rows(0)("fec_asi").ToString.Trim
                Dttfec_apr.Value = VariablesGlobales.RsCad.Rows(0)("fec_apr").ToString.Trim
                TxtEstado.Text = VariablesGlobales.RsCad.Rows(0)("estado").ToString.Trim
                TxtDepartam.Text = VariablesGlobales.RsCad.Rows(0)("departam").ToString.Trim
                Txtsolicita.Text = VariablesGlobales.RsCad.Rows(0)("solicita").ToString.Trim
            End If
            LlenaGrid()
            ValidaEstado()
        Catch ex As Exception
            Funciones.Mensajes(ex.Message, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the detail grid for the header in TxtSigTip/Txtacu_tip, filtered by the search box,
    ''' and shows totals and any difference.
    ''' </summary>
    Private Sub LlenaGrid()
        Dim sSigTip As String = TxtSigTip.Text
        Dim dAcuTip As Double = Val(Txtacu_tip.Text)
        Dim sSigTipCad As String = sSigTip.Replace("'", "''")
        ' Quotes are doubled and the text is uppercased. It matches as a prefix of the account
        ' code or the uppercased account name, so an empty box gives like '%' and lists every row
        ' with a non-null account.
        Dim sBuscar As String = TxtBuscarPorAbc.Text.Trim.ToUpper.Replace("'", "''")
        Dim sCadBuscar As String = " and (a.cuenta like '" & sBuscar & "%' or upper(b.nom_cue) like '" & sBuscar & "%') "
        '---------------------------------------------------
        RepresentaNroRegistros(0)
        Grid1.DataSource = Nothing
        BtnVerSaldo.Enabled = False

        ' For types 0 and 3, both stored columns are shown as they are. Other types keep their
        ' amount only in val_deb, which is shown in the first column when asociac is 1 and in the
        ' second when it is 2. Example: type 2, asociac 2, val_deb -500 displays 0 and -500. Rows
        ' with asociac 2 sort first.
        VariablesGlobales.cad = "select a.cuenta, b.nom_cue, " &
                            "case when c.incremen = 0 or c.incremen = 3 then a.val_deb else case when a.asociac = 1 then a.val_deb else 0 end end as val_deb, " &
                            "case when c.incremen = 0 or c.incremen = 3 then a.val_cre else case when a.asociac = 2 then a.val_deb else 0 end end as val_cre," &
                            "sec_det, asociac from prdetmov a " &
                            "left join prplacta b on a.codemp = b.codemp and a.anio = b.anio and a.cuenta = b.cuenta " &
                            "left join prcabmov c on a.codemp = c.codemp and a.anio = c.anio and a.sig_tip = c.sig_tip and a.acu_tip = c.acu_tip " &
                            "Where " & Funciones.GetEmp("a", 0, 0, "") & " " &
                            "and a.sig_tip = '" & sSigTipCad & "' " &
                            "and a.acu_tip = " & dAcuTip & " " &
                            sCadBuscar &
                            "order by asociac desc, cuenta"
        VariablesGlobales.RsDet = Bdd.RetornaTabla(VariablesGlobales.cad)
        Dim nTotaldebe As Double = 0
        Dim nTotalhaber As Double = 0
        If VariablesGlobales.RsDet.Rows.Count > 0 Then
            BtnVerSaldo.Enabled = True

            RepresentaNroRegistros(VariablesGlobales.RsDet.Rows.Count)
            Grid1.DataSource = VariablesGlobales.RsDet
        End If
        ' Totals are summed from the grid rows, so they cover only the rows passing the search
        ' filter, not the whole reform.
        For Each oDr As DataGridViewRow In Grid1.Rows
            nTotaldebe += Val(Funciones.Nvl(oDr.Cells("val_deb").Value, 0))
            nTotalhaber += Val(Funciones.Nvl(oDr.Cells("val_cre").Value, 0))
        Next
        Txttot_deb.Text = Funciones.FormatoNumeroSepara(nTotaldebe, 0)
        Txttot_cre.Text = Funciones.FormatoNumeroSepara(nTotalhaber, 0)
        LblDiferencia.Visible = False
        TxtDiferencia.Visible = False
        ' The difference appears only when it is nonzero; for example, 1000 minus 800 shows 200.
        Dim nDiferencia As Double = nTotaldebe - nTotalhaber
        If nDiferencia <> 0 Then
            LblDiferencia.Visible = True
            TxtDiferencia.Visible = True
            TxtDiferencia.Text = Funciones.FormatoNumeroSepara(nDiferencia, 0)
        End If
        '----------------------------------------------------
        InitGrid(Grid1)

    End Sub

    ''' <summary>
    ''' Sets the column layout. Types 0 and 3 get AUMENTO/DISMINUCION headings and every other type
    ''' gets GASTO/INGRESOS. The asociac and sec_det entries have width 0.
    ''' </summary>
    Private Sub InitGrid(ByVal ObjGrid As DataGridView)
        Dim nAumentoIng_Tip As Object = Cmbincremen.SelectedValue
        Dim sDebCre As Object = IIf((nAumentoIng_Tip = 0 Or nAumentoIng_Tip = 3), "AUMENTO", "GASTO")
        Dim sHabCre As Object = IIf((nAumentoIng_Tip = 0 Or nAumentoIng_Tip = 3), "DISMINUCION", "INGRESOS")
        VariablesGlobales.vgHeader = {
             {370, "PARTIDA", "S"},
             {360, "DESCRIPCION", "S"},
             {90, sDebCre, "N2"},
             {90, sHabCre, "N2"},
             {0, "asociac", "N0"},
             {0, "sec_det", "N0"}
            }
        ' The header array must follow the SELECT column order in LlenaGrid: cuenta, nom_cue,
        ' val_deb, val_cre, sec_det, asociac.
        Funciones.InitGrid(ObjGrid, VariablesGlobales.vgHeader, 7, 0, 0, 0)
    End Sub

    Private Sub CmdImprimir_Click(sender As Object, e As EventArgs) Handles CmdImprimir.Click
        ' Printing needs a loaded record.
        If Val(TxtPk.Text) = 0 Then Return

        Imprimir()
    End Sub

    ''' <summary>
    ''' Builds the report request as "reportId#acu_tip". Report 210 is used unless RetornaRucEmpresa
    ''' returns the literal below, in which case 212 is used.
    ''' </summary>
    Private Sub Imprimir()
        Dim nIdreporte As Integer
        nIdreporte = 210
        Dim oval As Object = Funciones.RetornaRucEmpresa()
        If oval = "0999999999001" Then
            nIdreporte = 212
        End If
        VariablesGlobales.vgCadenaReportes = nIdreporte & "#" & Val(Txtacu_tip.Text)
        Funciones.Imprimir(VariablesGlobales.vgCadenaReportes)
    End Sub

    ''' <summary>
    ''' Deletes the detail row identified by TxtSecDet, not by account code; TxtSecDet is filled by
    ''' Grid1_DoubleClick.
    ''' </summary>
    Private Sub BtnQuitarPartida_Click(sender As Object, e As EventArgs) Handles BtnQuitarPartida.Click
        ' An empty account box means no row was picked, so nothing is deleted.
        If TxtPartida.Text.Trim.Length = 0 Then
            Funciones.Mensajes("Debe seleccionar una partida", 0)
            Return
        End If
        'Elimina det 
        Dim sSigTip As String = TxtSigTip.Text.Trim
        Dim dAcuTip As Double = Val(Txtacu_tip.Text)
        Dim nSecDet As Double = Val(TxtSecDet.Text)
        Dim sCuenta As String = TxtPartida.Text.Trim
        '----------------------------------------------------
        VariablesGlobales.cad = "delete from prdetmov where " & Funciones.GetEmp("", 0, 0, "") & " " &
                                "and sig_tip = '" & sSigTip.Replace("'", "''") & "' " &
                                "and acu_tip = " & dAcuTip & " " &
                                "and sec_det = " & nSecDet & " "
        Bdd.EjecutarCadena(VariablesGlobales.cad, 0)
        ' The grid is refreshed, but the header totals keep their old values until the next save.
        LlenaGrid()

        LimpiaIngreso()
        CmdCancelar.Enabled = False
    End Sub

    ''' <summary>
    ''' Resets the detail entry. TxtSecDet at 0 makes the next Agregar look up sec_det 0, find
    ''' nothing and insert a new row.
    ''' </summary>
    Private Sub LimpiaIngreso()
        TxtPartida.Text = ""
        TxtNomCue.Text = ""
        TxtValorAumento.Text = 0
        TxtValorDisminucion.Text = 0
        TxtTipoPresu.Text = 0
        TxtSecDet.Text = 0
    End Sub

    Private Sub BtnAgregar_Click(sender As Object, e As EventArgs) Handles BtnAgregar.Click
        Agregar()
    End Sub

    ''' <summary>
    ''' Validates the entry, writes the detail row, refreshes the grid, locks the type combo and
    ''' reselects the saved account.
    ''' </summary>
    Private Sub Agregar()
        If TxtPartida.Text.Trim.Length = 0 Then
            Funciones.Mensajes("Debe seleccionar una partida", 0)
            Return
        End If
        ' Both values at zero are rejected; the TextChanged handlers zero one field whenever the
        ' other becomes nonzero, so at most one is normally set.
        If Val(TxtValorAumento.Text) = 0 And Val(TxtValorDisminucion.Text) = 0 Then
            Funciones.Mensajes("Ingrese un valor de Aumento o Disminución", 0)
            Return
        End If

        InsertaModificaDetalle()
        LlenaGrid()
        If Grid1.Rows.Count > 0 Then Cmbincremen.Enabled = False

        ' The account is captured before LimpiaIngreso clears the box, so the loop can find the
        ' row again.
        Dim sCuenta As String = TxtPartida.Text.Trim
        LimpiaIngreso()
        '-------
        For nRow As Integer = 0 To Grid1.Rows.Count - 1
            If (Grid1.Rows(nRow).Cells("cuenta").Value.ToString.Trim = sCuenta) Then
                Grid1.CurrentCell = Grid1.Item(0, nRow)
                Grid1.Rows(nRow).Selected = True
                Exit For
            End If
        Next
        CmdCancelar.Enabled = False
    End Sub

    ''' <summary>
    ''' Inserts or updates one detail row. The lookup uses both sec_det and cuenta, so a fresh entry
    ''' (sec_det 0) or a changed account inserts a new row, and a row loaded by double-click is
    ''' updated.
    ''' </summary>
    Private Sub InsertaModificaDetalle()
        Dim sSigTip As String = TxtSigTip.Text
        Dim dAcuTip As Double = Val(Txtacu_tip.Text)
        Dim nSecDet As Double = Val(TxtSecDet.Text)
        Dim sCuenta As String = TxtPartida.Text.Trim
        Dim nValdeb As Double = Val(TxtValorAumento.Text)
        Dim nValcre As Double = Val(TxtValorDisminucion.Text)
        Dim nTipoPresu As Double = Val(TxtTipoPresu.Text)
        Dim nAumentoIng_Tip As Object = Cmbincremen.SelectedValue
        Dim sSigTipCad As String = sSigTip.Replace("'", "''")
        Dim sCuentaCad As String = sCuenta.Replace("'", "''")

        '----------------------------------------------------
        VariablesGlobales.cad = "select * from prdetmov where " & Funciones.GetEmp("", 0, 0, "") & " " &
                                "and sig_tip = '" & sSigTipCad & "' " &
                                "and acu_tip = " & dAcuTip & " " &
                                "and sec_det = " & nSecDet & " " &
                                "and cuenta = '" & sCuentaCad & "' "
        VariablesGlobales.RsAdd = Bdd.RetornaTabla(VariablesGlobales.cad)
        If VariablesGlobales.RsAdd.Rows.Count = 0 Then
            ' The next sec_det is the current maximum plus one within this header: existing 1, 2
            ' and 5 give 6, and no rows give 1.
            VariablesGlobales.cad = "select case when max(sec_det) is null then 0 else max(sec_det) end as retorna from prdetmov " &
                                    " where " & Funciones.GetEmp("", 0, 0, "") & " " &
                                    " and sig_tip = '" & sSigTipCad & "' " &
                                    " and acu_tip = " & dAcuTip & " "
            nSecDet = Bdd.RetornaUnValor(VariablesGlobales.cad) + 1
            '---------------------
            VariablesGlobales.RsAdd.Rows.Add()

            VariablesGlobales.RsAdd.Rows(0)("codemp") = VariablesGlobales.vgEmpresa
            VariablesGlobales.RsAdd.Rows(0)("anio") = VariablesGlobales.vgAnio
            VariablesGlobales.RsAdd.Rows(0)("sig_tip") = sSigTip
            VariablesGlobales.RsAdd.Rows(0)("acu_tip") = dAcuTip
            VariablesGlobales.RsAdd.Rows(0)("sec_det") = nSecDet
            ' The y-prefixed columns repeat the header key on the detail row.
            VariablesGlobales.RsAdd.Rows(0)("ycodemp") = VariablesGlobales.vgEmpresa
            VariablesGlobales.RsAdd.Rows(0)("yanio") = VariablesGlobales.vgAnio
            VariablesGlobales.RsAdd.Rows(0)("ysig_tip") = sSigTip
            VariablesGlobales.RsAdd.Rows(0)("yacu_tip") = dAcuTip
            VariablesGlobales.RsAdd.Rows(0)("cre_por") = VariablesGlobales.vgCodUsu
            VariablesGlobales.RsAdd.Rows(0)("fec_cre") = VariablesGlobales.vgFecha

            VariablesGlobales.RsAdd.Rows(0)("cuenta") = sCuenta
            VariablesGlobales.RsAdd.Rows(0)("asociac") = nTipoPresu

            ' The insert writes the keys only; the amounts and remaining fields come from the
            ' Actualizar call at the end.
            Bdd.Insertar(VariablesGlobales.RsAdd, "prdetmov")
        Else
            VariablesGlobales.RsAdd.Rows(0)("fec_mod") = VariablesGlobales.vgFecha
            VariablesGlobales.RsAdd.Rows(0)("mod_por") = VariablesGlobales.vgCodUsu
        End If
        '------------------------------------------------------------------------------------------
        'Aqui logica debe y haber
        Dim nVador As Double = Val(TxtValorAumento.Text)
        Dim nValDisminucion As Double = Val(TxtValorDisminucion.Text)
        Dim dValdebg As Double = nVador
        Dim dValCreg As Double = nValDisminucion

        ' Type 0 keeps both entered values. Type 3 has no branch below and keeps them the same
        ' way.
        If (nAumentoIng_Tip = 0) Then
            'Aumento disminuye (gatos Ingresos) ue
            dValdebg = dValdebg
            dValCreg = dValCreg
        End If

        ' Type 1 stores a single positive amount in val_deb, taking the increase if it is above 0
        ' and otherwise the decrease, and sets val_cre to 0.
        If (nAumentoIng_Tip = 1) Then
            'AUMENTO POR REFERENCIA REFLEJADO EN EL DEBE
            Dim dRdeb As Double = IIf(dValdebg > 0, dValdebg, dValCreg)
            dValdebg = dRdeb
            dValCreg = 0
        End If
        ' Type 2 stores that single amount as negative in val_deb: entering a decrease of 500
        ' stores val_deb -500 and val_cre 0.
        If (nAumentoIng_Tip = 2) Then
            'Aumento Por Referencia en el HABER Negativo
            Dim dRdeb As Double = IIf(dValdebg > 0, dValdebg, dValCreg)
            dValdebg = Math.Abs(dRdeb) * -1
            dValCreg = 0
        End If
        '------------------------------------------------------------------------------------------
        VariablesGlobales.RsAdd.Rows(0)("val_deb") = dValdebg
        VariablesGlobales.RsAdd.Rows(0)("val_cre") = dValCreg
        VariablesGlobales.RsAdd.Rows(0)("cuenta") = sCuenta
        VariablesGlobales.RsAdd.Rows(0)("asociac") = nTipoPresu
        VariablesGlobales.RsAdd.Rows(0)("fec_det") = Funciones.FormatoFecha(Dttfec_apr.Value)
        ' nro_che receives the same asociac value (1 expense, 2 income, as set by BuscarPartida).
        VariablesGlobales.RsAdd.Rows(0)("nro_che") = nTipoPresu 'tipo asociacion Gasto ingresop
        VariablesGlobales.RsAdd.Rows(0)("estado") = 2
        ' The detail period matches the header rule: the month of the approval date.
        VariablesGlobales.RsAdd.Rows(0)("periodo") = Month(Dttfec_apr.Value)
        ' The WHERE clause uses nSecDet, which for a new row is the number just assigned.
        Bdd.Actualizar(VariablesGlobales.RsAdd, "prdetmov",
                        " where " & Funciones.GetEmp("", 0, 0, "") &
                        " and sig_tip = '" & sSigTipCad &
                        "' and acu_tip = " & dAcuTip &
                        " and sec_det = " & nSecDet &
                        " and cuenta = '" & sCuentaCad & "' ")
    End Sub

    Private Sub Grid1_DoubleClick(sender As Object, e As EventArgs) Handles Grid1.DoubleClick
        If CmdSalir.Enabled = True Then Return 'para que no cargue ingreso si se tien un registro abierto - la botonera salir normalmente se desactiva cuandoi hay un registro abierto
        If Grid1.CurrentRow Is Nothing Then Exit Sub

        ' Loads the clicked row into the entry fields. Keeping its sec_det makes the next Agregar
        ' update this row rather than insert one.
        TxtSecDet.Text = Val(Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("sec_det"))
        TxtPartida.Text = Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("cuenta")
        TxtNomCue.Text = Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("nom_cue")
        TxtTipoPresu.Text = Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("asociac")
        Dim nAumentoIng_Tip As Object = Cmbincremen.SelectedValue
        Dim dValdebg As Double = Val(Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("val_deb"))
        Dim dValCreg As Double = Val(Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("val_cre"))

        ' For types 0, 1 and 2, absolute values are shown, so a type 2 amount stored as -500
        ' appears as 500 and becomes -500 again on save.
        If (nAumentoIng_Tip < 3) Then
            'Aumento ue disminuye egresos ingresos
            'Solo represento un solo valor positivo dependiendo de debe haber
            TxtValorAumento.Text = Math.Abs(dValdebg)
            TxtValorDisminucion.Text = Math.Abs(dValCreg)
        Else
            'estados sin aumento disminucion 
            '0 'Redistribucion de credito causacion presupuestaria que reduce el codigo y aumenta otro, igual total
            '3 reduccion de credito hace que se cambie el total de la reforma 
            TxtValorAumento.Text = dValdebg
            TxtValorDisminucion.Text = dValCreg
        End If
        ' Focus goes to whichever field holds the amount.
        If (dValdebg <> 0) Then
            TxtValorAumento.Select()
        Else
            TxtValorDisminucion.Select()
        End If

    End Sub

    Private Sub BtnBuscarPartidaIng_Click(sender As Object, e As EventArgs) Handles BtnBuscarPartidaIng.Click
        ' The income button passes 2 and the expense button passes 1; this value becomes asociac
        ' on the detail row.
        BuscarPartida(2)
    End Sub

    Private Sub BtnBuscarPartidagas_Click(sender As Object, e As EventArgs) Handles BtnBuscarPartidagas.Click
        BuscarPartida(1)
    End Sub

    ''' <summary>
    ''' Records the budget type, opens the account search filtered by it and takes the chosen
    ''' account from Tag. An account already present in this reform is rejected, so each account
    ''' appears at most once per reform when added through this search.
    ''' </summary>
    Private Sub BuscarPartida(ByVal nTipoPres As Integer)
        Dim sRetorno As String

        TxtTipoPresu.Text = nTipoPres
        Pr_Frm_Buscar_Partida_Presupuestaria.TxtTipoPresu.Text = nTipoPres
        Pr_Frm_Buscar_Partida_Presupuestaria.ShowDialog()
        sRetorno = Pr_Frm_Buscar_Partida_Presupuestaria.Tag.ToString.Trim
        Pr_Frm_Buscar_Partida_Presupuestaria.Close()
        ' Empty text in Tag means the search was closed without a choice.
        If sRetorno.Trim.Length = 0 Then Return

        Dim sSigTip As String = TxtSigTip.Text.Trim
        Dim dAcuTip As Double = Val(Txtacu_tip.Text)
        Dim dExiste As Object
        VariablesGlobales.cad = "select count(*) as retorna 
        from prdetmov 
        where " & Funciones.GetEmp("", 0, 0, "") & " 
        and sig_tip = '" & sSigTip.Replace("'", "''") & "' 
        and acu_tip = " & dAcuTip & " 
        and cuenta = '" & sRetorno.Replace("'", "''") & "'"
        dExiste = Bdd.RetornaUnValor(VariablesGlobales.cad)
        ' On a duplicate both boxes are cleared, so Agregar will refuse until another account is
        ' chosen.
        If dExiste > 0 Then
            TxtPartida.Text = ""
            TxtNomCue.Text = ""
            Funciones.Mensajes("La partida seleccionada ya existe en la Reforma Presupuestaria", 0)
        Else
            TxtPartida.Text = sRetorno
            TxtValorAumento.Select()
        End If
    End Sub

    Private Sub CmdAprobar_Click(sender As Object, e As EventArgs) Handles CmdAprobar.Click
        ' Reloads only when AprobarReforma returns nonzero, so a zero result leaves the form as it
        ' is.
        If Val(TxtPk.Text) = 0 Then Return

        If AprobarReforma(TxtSigTip.Text, Val(Txtacu_tip.Text)) = 0 Then Exit Sub
        Buscar(Val(TxtPk.Text))
    End Sub

    Private Sub CmdDesaprobar_Click(sender As Object, e As EventArgs) Handles CmdDesaprobar.Click
        ' Same pattern as approval; the record is reloaded only when DesaprobarReforma returns
        ' nonzero.
        If Val(Txtacu_tip.Text) = 0 Then Return

        If DesaprobarReforma(TxtSigTip.Text, Val(Txtacu_tip.Text)) = 0 Then Exit Sub
        Buscar(Val(TxtPk.Text))
    End Sub

    ''' <summary>
    ''' Hides approval buttons when the plan system flag is set, and blocks editing when the
    ''' record's estado is 3; saving resets estado to 2.
    ''' </summary>
    Private Sub ValidaEstado()
        If VariablesGlobales.nTieneSistemaPlanPresu <> 0 Then
            CmdAprobar.Visible = False
            CmdDesaprobar.Visible = False
        End If
        CmdEditar.Enabled = True
        If Val(TxtEstado.Text) = 3 Then
            CmdEditar.Enabled = False
        End If
    End Sub

    Private Sub Grid1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.CellContentClick

    End Sub

    Private Sub TxtBuscarPorAbc_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscarPorAbc.TextChanged
        ' Requeries on every keystroke, which also recomputes the totals for the filtered rows.
        LlenaGrid()
    End Sub

    Private Sub TxtValorAumento_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtValorAumento.KeyDown
        ' Enter in either amount box runs the same validation and save as the Add button.
        If e.KeyCode = Keys.Enter Then Agregar()
    End Sub

    Private Sub TxtValorDisminucion_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtValorDisminucion.KeyDown
        If e.KeyCode = Keys.Enter Then Agregar()
    End Sub

    Private Sub BtnVerSaldo_Click(sender As Object, e As EventArgs) Handles BtnVerSaldo.Click
        ' Uses the current grid row; LlenaGrid enables this button only when the grid has rows.
        Dim sCuenta As String = Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("cuenta").ToString.Trim
        Pr_Frm_Consulta_Saldo_Disponible.Tag = sCuenta
        Pr_Frm_Consulta_Saldo_Disponible.ShowDialog()
        Pr_Frm_Consulta_Saldo_Disponible.Close()
    End Sub

    Private Sub CmdInicio_Click(sender As Object, e As EventArgs) Handles CmdInicio.Click
        ' Jumps to the lowest acu_tip recorded by MinMaxTabla.
        Buscar(VariablesGlobales.vgRegistroMin)
    End Sub

    Private Sub CmdIzquierda_Click(sender As Object, e As EventArgs) Handles CmdIzquierda.Click
        Dim nCodigo As Double
        nCodigo = Val(Txtacu_tip.Text)
        ' Steps down by one and clamps at the minimum: at 1 with a minimum of 1 the target stays
        ' 1. A missing number in the sequence leaves the previous record's fields on screen, as
        ' Buscar does.
        nCodigo -= 1
        If nCodigo < VariablesGlobales.vgRegistroMin Then nCodigo = VariablesGlobales.vgRegistroMin
        Buscar(nCodigo)
    End Sub

    Private Sub CmdDerecha_Click(sender As Object, e As EventArgs) Handles CmdDerecha.Click
        Dim nCodigo As Double
        nCodigo = Val(Txtacu_tip.Text)
        ' Steps up by one and clamps at the maximum.
        nCodigo += 1
        If nCodigo > VariablesGlobales.vgRegistroMax Then nCodigo = VariablesGlobales.vgRegistroMax
        Buscar(nCodigo)
    End Sub

    Private Sub CmdFinal_Click(sender As Object, e As EventArgs) Handles CmdFinal.Click
        Buscar(VariablesGlobales.vgRegistroMax)
    End Sub

    Private Sub TxtValorAumento_TextChanged(sender As Object, e As EventArgs) Handles TxtValorAumento.TextChanged
        ' Keeps the increase and the decrease mutually exclusive. Setting the other box to "0"
        ' does not trigger the reverse handler, because Val("0") is 0.
        If Val(TxtValorAumento.Text) <> 0 Then TxtValorDisminucion.Text = "0"
    End Sub

    Private Sub TxtValorDisminucion_TextChanged(sender As Object, e As EventArgs) Handles TxtValorDisminucion.TextChanged
        If Val(TxtValorDisminucion.Text) <> 0 Then TxtValorAumento.Text = "0"
    End Sub
End Class
