''' <summary>
''' A Windows Forms screen that lists either commitments ("CO") or certifications ("CE") with an
''' open balance, grouped by department, and lets the user flag them as carried-over documents and
''' attach an observation. Ejecutar sets the document type in TxtComCer, then LlenaComboBox and
''' LlenaGrid read it to fill the department combo and the main grid. Moving onto a document row
''' calls LlenaGridDetalle, which fills Grid2 with that document's account lines. BtnMarcarArrastre
''' switches between a normal view and a marking mode by changing which filters and buttons are
''' visible, and most filter handlers then rebuild the grid.
''' </summary>
Public Class Pr_Frm_Compromisos_Certificaciones_Arrastre

    ''' <summary>
    ''' Holds the last table read. LlenaComboBox binds the combo to the table it reads here, and
    ''' LlenaGrid then replaces this field with its own query; the combo keeps its own table object.
    ''' </summary>
    Dim DTableG As DataTable


    Private Sub Pr_Frm_Compromisos_Certificaciones_Arrastre_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Starts in commitment mode; column 11 is "observacion", the twelfth column added by
        ' AddColumnas, kept hidden until ChkVerObservacion is checked.
        Ejecutar(1)
        Grid1.Columns(11).Visible = False

    End Sub

    ''' <summary>
    ''' Runs whenever the radio's Checked state changes, whether it is being checked or unchecked,
    ''' and reloads in commitment mode.
    ''' </summary>
    Private Sub RdbTipo01_CheckedChanged(sender As Object, e As EventArgs) Handles RdbTipo01.CheckedChanged
        Ejecutar(1)
    End Sub

    Private Sub RdbTipo02_CheckedChanged(sender As Object, e As EventArgs) Handles RdbTipo02.CheckedChanged
        Ejecutar(2)
    End Sub


    ''' <summary>
    ''' nQueBuscar 2 selects certifications and any other value selects commitments. TxtComCer must
    ''' be set before the combo and grid are filled, because both queries read the type from that
    ''' textbox.
    ''' </summary>
    Private Sub Ejecutar(nQueBuscar)
        LblTitulo.Text = "COMPROMISOS DE ARRASTRES"
        TxtComCer.Text = "CO"
        If nQueBuscar = 2 Then
            LblTitulo.Text = "CERTIFICACIONES DE ARRASTRES"
            TxtComCer.Text = "CE"
        End If
        LlenaComboBox()
        LlenaGrid()
    End Sub

    ''' <summary>
    ''' Rebuilds Grid1 from scratch: new columns, one query, then a header row per department, its
    ''' document rows, a subtotal row and a final grand total row.
    ''' </summary>
    Private Sub LlenaGrid()
        Grid1.DataSource = Nothing
        Dim nTitulo As String = ""

        AddColumnas(Grid1)

        ' Resets the record count first, so a query that returns no rows leaves the count at zero.
        RepresentaNroRegistros(0)

        Dim sigtip As String = TxtComCer.Text
        Dim nTotalComprometido As Double
        Dim nTotalDevengado As Double
        Dim nTotalSaldo As Double
        Dim nTotalComprometidoTodo As Double
        Dim nTotalDevengadoTodo As Double
        Dim nTotalSaldoTodo As Double


        Dim nDepartam As Integer = 0
        Dim dhasta, ddesde As String
        ddesde = ""
        dhasta = ""


        ' The combo is hidden only in marking mode. There, the date range and the typed department
        ' code are each sent only when their checkbox is ticked. In the normal view no dates are
        ' sent, and the combo's department is used only while ChkFiltarPorFecha is ticked.
        If Not CmbFiltroDepartamento.Visible Then

            If ChkFiltarPorFecha.Checked Then
                ddesde = FormatoFecha(DttDesde.Value)
                dhasta = FormatoFecha(DttHasta.Value)
            End If
            If ChkBuscaDepartamento.Checked Then
                nDepartam = Val(TxtDepartam.Text)
            End If

        Else

            If ChkFiltarPorFecha.Checked Then

                nDepartam = Val(CmbFiltroDepartamento.SelectedValue)
            End If


        End If

        ' The search text is upper-cased and trimmed, and any single quote is doubled before it is
        ' placed in the SQL literal.
        Dim nBuscaPor As String = UCase(Trim(TxtBuscaPor.Text))
        Dim nComCer As String = Trim(TxtComCer.Text)

        Dim nProceso As Integer = 0
        ' nProceso is 0 in marking mode and 1 in the normal view; it is passed as the eighth
        ' argument of the listing function.
        If Not ChkProcesoMarcar.Checked Then
            nProceso = 1
        End If


        ' Grouping on the first five columns folds each document's account lines into one row,
        ' summing the amounts and keeping the maximum of the other fields. The saldo > 0 filter
        ' acts on each account line before grouping. The docum column is the two-character type, a
        ' space and the number, e.g. "CO 125". Ordering by department is required because the loop
        ' below starts a new group each time the department text changes. The last argument 0 asks
        ' for the whole listing rather than one document.
        cad = "select departamento as direccion, 
        sig_tip||' '||acu_tip as docum, 
        num_com, 
        fec_apr, 
        des_cab,  
        cast(sum(comprometido) as double precision) as comprometido,  
        cast(sum(devengado) as double precision) as devengado,  
        cast(sum(saldo) as double precision) as saldo,  
        max(co_ce) as co_ce, 
        max(valor_contrato) as valor_contrato,
        case when max(arrastre) = 0 then false else true end as arrastre,
        max(observacion) as observacion
        from pr_lista_compromisos_certificaciones('" & vgEmpresa & "', " & vgAnio & ", '" & nComCer & "',  '" & ddesde & "', '" & dhasta & "', " & nDepartam & ", '" & Replace(nBuscaPor, "'", "''") & "', " & nProceso & ", 0) as datos( 
        sig_tip character(2), 
        acu_tip numeric, 
        cuenta character varying, 
        nom_cue character varying, 
        num_com character(100), 
        fec_apr character(10), 
        despartam numeric(10), 
        departamento character(80), 
        des_cab character varying, 
        comprometido numeric(14,2) , 
        devengado numeric(14,2), 
        saldo numeric(14,2), 
        arrastre numeric(1),
        co_ce character(100),
        valor_contrato numeric(14,2),
        observacion character varying)
        where saldo > 0 
        group by 1, 2, 3, 4, 5
        order by 1, 2"
        DTableG = RetornaTabla(cad)

        If DTableG.Rows.Count > 0 Then

            For I = 0 To DTableG.Rows.Count - 1

                ' A change of department closes the previous group. For rows A, A, B, the grid
                ' gets: header A, two A rows, SUBTOTAL A, header B, one B row, SUBTOTAL B, then
                ' TOTAL GENERAL.
                If Not nTitulo = DTableG.Rows(I).Item("direccion").ToString.Trim Then

                    ' A subtotal row is written only when the group's committed sum is positive.
                    ' This also skips it before the first group, where the sum is still zero.
                    If nTotalComprometido > 0 Then
                        Dim nFila As Integer = Grid1.Rows.Add()


                        Grid1.Rows.Item(nFila).Cells("des_cab").Value = "SUBTOTAL " & nTitulo
                        Grid1.Rows.Item(nFila).Cells("comprometido").Value = nTotalComprometido
                        Grid1.Rows.Item(nFila).Cells("devengado").Value = nTotalDevengado
                        Grid1.Rows.Item(nFila).Cells("saldo").Value = nTotalSaldo
                        PoneEstiloLinea(nFila)
                    End If

                    ' Header rows fill only the department cell. RowEnter treats rows with an
                    ' empty "docum" as non-documents.
                    Dim nFila2 As Integer = Grid1.Rows.Add()
                    Grid1.Rows.Item(nFila2).Cells("direccion").Value = DTableG.Rows(I).Item("direccion").ToString.Trim
                    nTitulo = DTableG.Rows(I).Item("direccion").ToString.Trim
                    nTotalComprometido = 0
                    nTotalDevengado = 0
                    nTotalSaldo = 0

                    PoneEstiloLinea(nFila2)

                End If

                Dim nFila3 As Integer = Grid1.Rows.Add()
                Grid1.Rows.Item(nFila3).Cells("direccion").Value = DTableG.Rows(I).Item("direccion").ToString.Trim
                Grid1.Rows.Item(nFila3).Cells("docum").Value = DTableG.Rows(I).Item("docum").ToString.Trim
                Grid1.Rows.Item(nFila3).Cells("num_com").Value = DTableG.Rows(I).Item("num_com").ToString.Trim
                Grid1.Rows.Item(nFila3).Cells("fec_apr").Value = DTableG.Rows(I).Item("fec_apr").ToString.Trim
                Grid1.Rows.Item(nFila3).Cells("des_cab").Value = DTableG.Rows(I).Item("des_cab").ToString.Trim
                Grid1.Rows.Item(nFila3).Cells("comprometido").Value = Double.Parse(DTableG.Rows(I).Item("comprometido").ToString.Trim)
                Grid1.Rows.Item(nFila3).Cells("devengado").Value = Double.Parse(DTableG.Rows(I).Item("devengado").ToString.Trim)
                Grid1.Rows.Item(nFila3).Cells("saldo").Value = Double.Parse(DTableG.Rows(I).Item("saldo"))
                Grid1.Rows.Item(nFila3).Cells("co_ce").Value = DTableG.Rows(I).Item("co_ce").ToString.Trim
                Grid1.Rows.Item(nFila3).Cells("valor_contrato").Value = Val(DTableG.Rows(I).Item("valor_contrato"))
                Grid1.Rows.Item(nFila3).Cells("arrastre").Value = DTableG.Rows(I).Item("arrastre")
                Grid1.Rows.Item(nFila3).Cells("observacion").Value = DTableG.Rows(I).Item("observacion")
                ' Each row adds to both the department subtotals, which are reset at every header,
                ' and the grand totals, which are never reset.
                nTotalComprometido = nTotalComprometido + Val(DTableG.Rows(I).Item("comprometido"))
                nTotalDevengado = nTotalDevengado + Val(DTableG.Rows(I).Item("devengado"))
                nTotalSaldo = nTotalSaldo + Val(DTableG.Rows(I).Item("saldo"))
                nTotalComprometidoTodo = nTotalComprometidoTodo + Val(DTableG.Rows(I).Item("comprometido"))
                nTotalDevengadoTodo = nTotalDevengadoTodo + Val(DTableG.Rows(I).Item("devengado"))
                nTotalSaldoTodo = nTotalSaldoTodo + Val(DTableG.Rows(I).Item("saldo"))
            Next

            ' Closes the last department, which the loop cannot do because no later department
            ' change follows it.
            If nTotalComprometido > 0 Then
                Dim nFila As Integer = Grid1.Rows.Add()
                Grid1.Rows.Item(nFila).Cells("des_cab").Value = "SUBTOTAL " & nTitulo
                Grid1.Rows.Item(nFila).Cells("comprometido").Value = nTotalComprometido
                Grid1.Rows.Item(nFila).Cells("devengado").Value = nTotalDevengado
                Grid1.Rows.Item(nFila).Cells("saldo").Value = nTotalSaldo
                PoneEstiloLinea(nFila)
            End If

            Dim nFilaTotal = Grid1.Rows.Add()
            Grid1.Rows.Item(nFilaTotal).Cells("direccion").Value = ""
            Grid1.Rows.Item(nFilaTotal).Cells("docum").Value = ""
            Grid1.Rows.Item(nFilaTotal).Cells("num_com").Value = ""
            Grid1.Rows.Item(nFilaTotal).Cells("fec_apr").Value = ""
            Grid1.Rows.Item(nFilaTotal).Cells("des_cab").Value = "TOTAL GENERAL"
            Grid1.Rows.Item(nFilaTotal).Cells("comprometido").Value = nTotalComprometidoTodo
            Grid1.Rows.Item(nFilaTotal).Cells("devengado").Value = nTotalDevengadoTodo
            Grid1.Rows.Item(nFilaTotal).Cells("saldo").Value = nTotalSaldoTodo

            PoneEstiloLinea(nFilaTotal)
            ' The count passed is the number of query rows, not grid rows, so header, subtotal and
            ' total rows are not counted.
            RepresentaNroRegistros(DTableG.Rows.Count)
        End If

        ' Formatting is applied even when the query is empty, so the headers and widths always
        ' match the current mode.
        InitGrid(Grid1)

        'PINTAR LAS FILAS QUE SON PARA EL PROCESO SEGÚN EL CHECK MARCADO
        If ChkProcesoMarcar.Checked Then
            ' Only in marking mode are rows already flagged as carried-over shaded grey. Header
            ' and subtotal rows have no "arrastre" value, so they are never shaded.
            For Each mFila As DataGridViewRow In Grid1.Rows
                If mFila.Cells("arrastre").Value = True Then
                    mFila.DefaultCellStyle.BackColor = Color.DarkGray
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' vgHeader lists width, caption and format for each column in the same order as AddColumnas
    ''' adds them. That gives 12 entries, with "N2" for the amount columns.
    ''' </summary>
    Private Sub InitGrid(ByVal ObjGrid As DataGridView)

        ' The check column for the carried-over flag gets width 0 in the normal view and 80 in
        ' marking mode.
        Dim nValColCheck As String = "0"
        If ChkProcesoMarcar.Checked Then
            nValColCheck = "80"
        End If

        vgHeader = {{200, "DEPARTAMENTO", "S"},
                    {60, "COMPROM.", "S"},
                    {90, "COMPROBANTE", "S"},
                    {70, "FECHA", "S"},
                    {300, "DESCRIPCION", "S"},
                    {80, "COMPROMET.", "N2"},
                    {80, "DEVENGADO", "N2"},
                    {80, "SALDO", "N2"},
                    {100, "CE", "S"},
                    {80, "VAL. CONTRATO", "N2"},
                    {nValColCheck, "ARRASTRE", "S"},
                    {300, "OBSERVACION", "S"}}

        ' 1 when ChkPermiteCopiar is ticked, else 0. It is passed as the last argument of the
        ' shared grid setup.
        Dim bHab As Object = IIf(ChkPermiteCopiar.Checked, 1, 0)
        Funciones.InitGrid(ObjGrid, vgHeader, 7, 0, 0, bHab)

    End Sub


    ''' <summary>
    ''' The mode is read from the button's own caption. The Tag is set to "1" for marking mode and
    ''' "0" otherwise, and ChkFiltarPorFecha_CheckedChanged reads that Tag.
    ''' </summary>
    Private Sub BtnMarcarArrastre_Click(sender As Object, e As EventArgs) Handles BtnMarcarArrastre.Click
        Dim var As Boolean = False

        If BtnMarcarArrastre.Text = "Marcar Documentos de Arrastre" Then
            BtnMarcarArrastre.Text = "Regresar"
            BtnMarcarArrastre.Tag = "1"
            var = True
        Else
            BtnMarcarArrastre.Tag = "0"
            BtnMarcarArrastre.Text = "Marcar Documentos de Arrastre"
        End If

        ' In marking mode the date, department code and marking controls are shown. The print,
        ' observation, copy and combo controls are hidden, and the reverse happens when the user
        ' goes back. Hiding the combo is what LlenaGrid and LlenaGridDetalle test to tell the
        ' modes apart.
        PnlFiltrarFechas.Visible = var
        ChkBuscaDepartamento.Visible = var
        PnlDepartam.Visible = var
        ChkProcesoMarcar.Checked = var
        BtnMarcar.Visible = var
        ChkImprimirDetalle.Visible = Not var
        CmdAceptar.Visible = Not var
        ChkVerObservacion.Visible = Not var
        ' Unticking this also runs its handler, which hides the observation column and button.
        ChkVerObservacion.Checked = False
        BtnCopíar.Visible = Not var
        CmbFiltroDepartamento.Visible = Not var

        ' Reloads with the type from the selected radio button, because the mode switch changed
        ' which filters apply.
        Dim nQueBuscar As Integer = 1
        If RdbTipo02.Checked Then
            nQueBuscar = 2
        End If

        Ejecutar(nQueBuscar)

    End Sub

    ''' <summary>
    ''' Opens the catalog search with table code 19 and reads the chosen code back from the dialog's
    ''' Tag. A code of 0 is taken as no selection, and the filter and grid are left unchanged.
    ''' </summary>
    Private Sub BtnBuscaDepartam_Click(sender As Object, e As EventArgs) Handles BtnBuscaDepartam.Click
        Dim i As Double
        SiFrmBuscarCatalogo.TxtCodTab.Text = 19

        SiFrmBuscarCatalogo.ShowDialog()
        i = Val(SiFrmBuscarCatalogo.Tag)
        SiFrmBuscarCatalogo.Close()

        If i = 0 Then Exit Sub

        TxtDepartam.Text = i
        TxtDepartam_nombre.Text = RetornaNombreTablas(19, i, "")

        LlenaGrid()
    End Sub

    Private Sub ChkFiltarPorFecha_CheckedChanged(sender As Object, e As EventArgs) Handles ChkFiltarPorFecha.CheckedChanged
        ' The same checkbox enables the date panel in marking mode and the department combo in the
        ' normal view. Before the mode button is first used, its Tag gives Val 0, so the combo
        ' branch applies.
        If Val(BtnMarcarArrastre.Tag) = 1 Then
            PnlFiltrarFechas.Enabled = ChkFiltarPorFecha.Checked
        Else
            CmbFiltroDepartamento.Enabled = ChkFiltarPorFecha.Checked
        End If
        LlenaGrid()
    End Sub

    Private Sub ChkBuscaDepartamento_CheckedChanged(sender As Object, e As EventArgs) Handles ChkBuscaDepartamento.CheckedChanged
        PnlDepartam.Enabled = ChkBuscaDepartamento.Checked
        LlenaGrid()
    End Sub


    ''' <summary>
    ''' Both rows and columns are cleared, so every reload starts from an empty grid. The column
    ''' names added here are the keys used by every Cells("...") lookup in this form.
    ''' </summary>
    Private Sub AddColumnas(ByVal ObjGrid As DataGridView)


        'iniciando columnas de acuerdo al formato requerido

        ObjGrid.Rows.Clear()
        ObjGrid.Columns.Clear()

        Dim bFrozen As Boolean = False

        ' Only the department column is frozen when ChkInmoviliza is ticked.
        If ChkInmoviliza.Checked Then
            bFrozen = True

        End If

        Dim direccGridView As New DataGridViewTextBoxColumn()
        direccGridView.Name = "direccion"
        direccGridView.SortMode = DataGridViewColumnSortMode.NotSortable
        direccGridView.Frozen = bFrozen

        Dim documGridView As New DataGridViewTextBoxColumn()
        documGridView.Name = "docum"
        documGridView.SortMode = DataGridViewColumnSortMode.NotSortable

        Dim nro_comGridView As New DataGridViewTextBoxColumn()
        nro_comGridView.Name = "num_com"
        nro_comGridView.SortMode = DataGridViewColumnSortMode.NotSortable

        Dim fec_aprGridView As New DataGridViewTextBoxColumn()
        fec_aprGridView.Name = "fec_apr"
        fec_aprGridView.SortMode = DataGridViewColumnSortMode.NotSortable

        Dim des_cabGridView As New DataGridViewTextBoxColumn()
        des_cabGridView.Name = "des_cab"
        des_cabGridView.SortMode = DataGridViewColumnSortMode.NotSortable

        Dim comprometidoGridView As New DataGridViewTextBoxColumn()
        comprometidoGridView.Name = "comprometido"
        comprometidoGridView.SortMode = DataGridViewColumnSortMode.NotSortable

        Dim devengadoGridView As New DataGridViewTextBoxColumn()
        devengadoGridView.Name = "devengado"
        devengadoGridView.SortMode = DataGridViewColumnSortMode.NotSortable

        Dim saldoGridView As New DataGridViewTextBoxColumn()
        saldoGridView.Name = "saldo"
        saldoGridView.SortMode = DataGridViewColumnSortMode.NotSortable

        Dim co_ceGridView As New DataGridViewTextBoxColumn()
        co_ceGridView.Name = "co_ce"
        co_ceGridView.SortMode = DataGridViewColumnSortMode.NotSortable

        Dim val_contractoGridView As New DataGridViewTextBoxColumn()
        val_contractoGridView.Name = "valor_contrato"
        val_contractoGridView.SortMode = DataGridViewColumnSortMode.NotSortable

        ' This is a checkbox column, so it holds the boolean that the query builds from the
        ' maximum of "arrastre".
        Dim arrastreGridView As New DataGridViewCheckBoxColumn()
        arrastreGridView.Name = "arrastre"
        arrastreGridView.SortMode = DataGridViewColumnSortMode.NotSortable

        Dim observaGridView As New DataGridViewTextBoxColumn()
        observaGridView.Name = "observacion"
        observaGridView.SortMode = DataGridViewColumnSortMode.NotSortable
        ' Visibility follows ChkVerObservacion at each rebuild, because the columns are recreated
        ' on every load.
        observaGridView.Visible = ChkVerObservacion.Checked

        ObjGrid.Columns.Add(direccGridView)
        ObjGrid.Columns.Add(documGridView)
        ObjGrid.Columns.Add(nro_comGridView)
        ObjGrid.Columns.Add(fec_aprGridView)
        ObjGrid.Columns.Add(des_cabGridView)
        ObjGrid.Columns.Add(comprometidoGridView)
        ObjGrid.Columns.Add(devengadoGridView)
        ObjGrid.Columns.Add(saldoGridView)
        ObjGrid.Columns.Add(co_ceGridView)
        ObjGrid.Columns.Add(val_contractoGridView)
        ObjGrid.Columns.Add(arrastreGridView)
        ObjGrid.Columns.Add(observaGridView)

    End Sub

    ''' <summary>
    ''' Shows header, subtotal and total rows in bold blue on ten of the twelve columns. The flag
    ''' and observation cells keep the default style. A new style object is built on each call.
    ''' </summary>
    Private Sub PoneEstiloLinea(nNroLinea)
        Dim miFuente As New DataGridViewCellStyle
        miFuente.Font = New Font(Grid1.Font.Name, Grid1.Font.Size, FontStyle.Bold)
        miFuente.ForeColor = Color.Blue


        Grid1.Rows.Item(nNroLinea).Cells("direccion").Style = miFuente
        Grid1.Rows.Item(nNroLinea).Cells("docum").Style = miFuente
        Grid1.Rows.Item(nNroLinea).Cells("num_com").Style = miFuente
        Grid1.Rows.Item(nNroLinea).Cells("fec_apr").Style = miFuente
        Grid1.Rows.Item(nNroLinea).Cells("des_cab").Style = miFuente
        Grid1.Rows.Item(nNroLinea).Cells("comprometido").Style = miFuente
        Grid1.Rows.Item(nNroLinea).Cells("devengado").Style = miFuente
        Grid1.Rows.Item(nNroLinea).Cells("saldo").Style = miFuente
        Grid1.Rows.Item(nNroLinea).Cells("co_ce").Style = miFuente
        Grid1.Rows.Item(nNroLinea).Cells("valor_contrato").Style = miFuente

    End Sub

    Private Sub ChkInmoviliza_CheckedChanged(sender As Object, e As EventArgs) Handles ChkInmoviliza.CheckedChanged
        LlenaGrid()
    End Sub

    ''' <summary>
    ''' Both date pickers reload the grid on any change, even while the date filter is off; the
    ''' dates are then simply not sent.
    ''' </summary>
    Private Sub DttDesde_ValueChanged(sender As Object, e As EventArgs) Handles DttDesde.ValueChanged
        LlenaGrid()
    End Sub

    Private Sub DttHasta_ValueChanged(sender As Object, e As EventArgs) Handles DttHasta.ValueChanged
        LlenaGrid()
    End Sub

    Private Sub BtnMarcar_Click(sender As Object, e As EventArgs) Handles BtnMarcar.Click

        ' Uses the row of the first selected cell, clamped to 0. The document number is whatever
        ' follows the two-letter type and space, so "CE 48" gives 48. Header and subtotal rows
        ' give 0 and are rejected.
        Dim Nrolinea As Integer = Grid1.SelectedCells(0).RowIndex
        If Nrolinea < 0 Then
            Nrolinea = 0
        End If
        Dim Docum = Convert.ToString(Grid1.Rows.Item(Nrolinea).Cells("docum").Value)
        Dim acutip As Double
        acutip = Val(Mid(Docum, 4))
        If acutip = 0 Then
            Mensajes("Debe seleccionar un Registro", 0)
            Exit Sub
        End If

        Dim tipodocumento As String = "COMPROMISO"
        Dim sigtipo As String
        sigtipo = Trim(TxtComCer.Text)
        If sigtipo = "CE" Then
            tipodocumento = "CERTIFICACION"
        End If

        Dim op As Integer = 1
        Dim nDesAccion = ""
        ' The button caption decides the action: "Marcar" writes 1 and anything else writes 0.
        If BtnMarcar.Text = "Marcar Doc. de Arrastre" Then
            nDesAccion = "marcar"
        Else
            nDesAccion = "quitar"
            op = 0
        End If

        If MsgBox("Esta seguro que desea " & nDesAccion & " el Documento como " & tipodocumento & " DE ARRASTRE?", vbInformation + vbYesNo, "Mesaje del Sistema") = vbNo Then
            Exit Sub
        End If

        ' Updates the flag on the document header for the current type and number, restricted by
        ' the GetEmp condition. The grid cell is updated directly, and the grey shading only
        ' changes on the next LlenaGrid.
        cad = "update prcabmov set arrastre = " & op & " where " & GetEmp("", 0, 0, "") & " and sig_tip = '" & sigtipo & "' and acu_tip = " & acutip & " "
        EjecutarCadena(cad, 0)
        Grid1.Rows.Item(Nrolinea).Cells("arrastre").Value = IIf(op = 1, True, False)

        'marcando boton marcar documento de arrastre
        If op = 1 Then
            BtnMarcar.Text = "Quitar Doc. de Arrastre"
        Else
            BtnMarcar.Text = "Marcar Doc. de Arrastre"
        End If

    End Sub

    Private Sub Grid1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.RowEnter
        ' Rows without a document, such as department headers and subtotals, clear the detail
        ' grid, reset its totals and disable the observation button.
        If Grid1.Rows.Item(e.RowIndex).Cells("docum").Value = Nothing Then
            Grid2.DataSource = Nothing
            TxtTotalComprometido.Text = "0.00"
            TxtTotalDevengado.Text = "0.00"
            TxtTotalSaldo.Text = "0.00"
            BtnIngresarObservacion.Enabled = False
            Exit Sub
        End If

        Dim Docum = Grid1.Rows.Item(e.RowIndex).Cells("docum").Value.ToString
        Dim acutip As Double
        ' Removes the first three characters, the type and the space, from e.g. "CO 125", leaving
        ' the document number 125 for the detail query.
        acutip = Val(Docum.Substring(3, Docum.Length - 3))
        'filtrando grid detalle
        LlenaGridDetalle(acutip)

        BtnIngresarObservacion.Enabled = True

        ' The marking button is visible only in marking mode. The caption update below matters
        ' only there, because BtnMarcar_Click picks its action from that caption.
        If Not BtnMarcar.Visible Then
            Exit Sub
        End If

        'marcando boton marcar documento de arrastre
        BtnMarcar.Text = "Marcar Doc. de Arrastre"
        If Grid1.Rows.Item(e.RowIndex).Cells("arrastre").Value = True Then
            BtnMarcar.Text = "Quitar Doc. de Arrastre"
        End If

    End Sub

    ''' <summary>
    ''' Reloads on every keystroke, so each character typed runs the full listing query again.
    ''' </summary>
    Private Sub TxtBuscaPor_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscaPor.TextChanged
        LlenaGrid()
    End Sub


    Private Sub Grid1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.CellContentClick

    End Sub


    ''' <summary>
    ''' Calls the same listing function as LlenaGrid, but passes the document number as the last
    ''' argument and reads the ungrouped account lines (cuenta, nom_cue and amounts) with a positive
    ''' balance.
    ''' </summary>
    Private Sub LlenaGridDetalle(nAcuTip As Double)

        Grid2.DataSource = Nothing
        TxtTotalComprometido.Text = "0.00"
        TxtTotalDevengado.Text = "0.00"
        TxtTotalSaldo.Text = "0.00"

        Dim dhasta, ddesde As String
        ddesde = ""
        dhasta = ""
        ' Dates are sent only in marking mode with the date filter ticked. The department comes
        ' from the typed code whenever ChkBuscaDepartamento is ticked, whatever the mode, so this
        ' filter can differ from the one LlenaGrid used.
        If ChkFiltarPorFecha.Checked AndAlso Not CmbFiltroDepartamento.Visible Then
            ddesde = FormatoFecha(DttDesde.Value)
            dhasta = FormatoFecha(DttHasta.Value)
        End If

        Dim nDepartam As Integer = 0
        If ChkBuscaDepartamento.Checked Then
            nDepartam = Val(TxtDepartam.Text)
        End If


        Dim nBuscaPor As String = UCase(Trim(TxtBuscaPor.Text))
        Dim nComCer As String = Trim(TxtComCer.Text)


        Dim nSigTip As Object = IIf(nComCer = "CO", "CE", "CO")

        Dim nProceso As Integer = 0
        If Not ChkProcesoMarcar.Checked Then
            nProceso = 1
        End If

        cad = "select  cuenta, nom_cue, comprometido, devengado, saldo from pr_lista_compromisos_certificaciones('" & vgEmpresa & "', " & vgAnio & ", '" & nComCer & "',  '" & ddesde & "', '" & dhasta & "', " & nDepartam & ", '" & Replace(nBuscaPor, "'", "''") & "', " & nProceso & ", " & nAcuTip & ") as datos( sig_tip character(2), acu_tip numeric, cuenta character varying, nom_cue character varying, num_com character(100), fec_apr character(10), despartam numeric(10), departamento character(80), des_cab character varying, comprometido numeric(14,2) , devengado numeric(14,2), saldo numeric(14,2), arrastre numeric(1),co_ce character(100), valor_contrato numeric(14,2), observacion character varying) where  saldo > 0 "

        RsDet = RetornaTabla(cad)


        ' The grid is bound only when rows come back. Otherwise it stays empty and the totals
        ' below remain zero.
        If RsDet.Rows.Count > 0 Then
            Grid2.DataSource = RsDet
        End If
        InitGridDetalle(Grid2)


        Dim TotalComprometidos As Double = 0
        Dim TotalDevengado As Double = 0
        Dim TotalSaldo As Double = 0

        ' The totals are summed from the bound grid cells, so they follow exactly the lines
        ' displayed.
        For Each mFila As DataGridViewRow In Grid2.Rows
            TotalComprometidos = TotalComprometidos + Val(mFila.Cells("comprometido").Value)
            TotalDevengado = TotalDevengado + Val(mFila.Cells("devengado").Value)
            TotalSaldo = TotalSaldo + Val(mFila.Cells("saldo").Value)
        Next

        TxtTotalComprometido.Text = FormatoNumeroSepara(TotalComprometidos, 0)
        TxtTotalDevengado.Text = FormatoNumeroSepara(TotalDevengado, 0)
        TxtTotalSaldo.Text = FormatoNumeroSepara(TotalSaldo, 0)


    End Sub

    Private Sub InitGridDetalle(ByVal ObjGrid As DataGridView)

        Dim nValColCheck As String = "0"
        If ChkProcesoMarcar.Checked Then
            nValColCheck = "80"
        End If

        ' Five columns match the five fields selected by the detail query, in the same order.
        vgHeader = {{380, "PARTIDA", "S"},
                    {350, "NOMBRE", "S"},
                    {80, "COMPROMETIDO", "N2"},
                    {80, "DEVENGADO", "N2"},
                    {80, "SALDO", "N2"}}


        Funciones.InitGrid(ObjGrid, vgHeader, 7, 0, 0, 0)

    End Sub

    ''' <summary>
    ''' Builds the report parameters as "#"-separated values: type, detail flag, department and
    ''' observation flag. For example, CE with detail ticked, department 5 and no observation gives
    ''' "238#CE#1#5#0". The department follows the normal-view rule: the combo's value, but only
    ''' while the date checkbox is ticked.
    ''' </summary>
    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        Dim nDetalle As Object = IIf(ChkImprimirDetalle.Checked, 1, 0)

        Dim nDepartam As Integer = 0
        If CmbFiltroDepartamento.Visible Then
            If ChkFiltarPorFecha.Checked Then
                nDepartam = Val(CmbFiltroDepartamento.SelectedValue)
            End If
        End If

        Dim nObser As Integer = 0
        If ChkVerObservacion.Checked Then
            nObser = 1
        End If

        vgParametrosRep = "238#" & TxtComCer.Text & "#" & nDetalle & "#" & nDepartam & "#" & nObser
        Imprimir(vgParametrosRep)
    End Sub


    Private Sub BtnIngresarObservacion_Click(sender As Object, e As EventArgs) Handles BtnIngresarObservacion.Click
        ' Uses the same row choice and document-number extraction as BtnMarcar_Click.
        Dim Nrolinea As Integer = Grid1.SelectedCells(0).RowIndex
        If Nrolinea < 0 Then
            Nrolinea = 0
        End If
        Dim Docum = Grid1.Rows.Item(Nrolinea).Cells("docum").Value.ToString
        Dim acutip As Double
        acutip = Val(Docum.Substring(3, Docum.Length - 3))
        If acutip = 0 Then
            Mensajes("Debe seleccionar un Registro", 0)
            Exit Sub
        End If

        Dim sigtipo As String
        sigtipo = Trim(TxtComCer.Text)


        ' The type and number are handed to the observation dialog through its textboxes. Its Tag
        ' comes back as "cancelar" to abort, or as the text to save.
        Pr_Frm_Compromisos_Certificaciones_Arrastre_Observacion.TxtSigTip.Text = sigtipo
        Pr_Frm_Compromisos_Certificaciones_Arrastre_Observacion.TxtAcuTip.Text = acutip
        Pr_Frm_Compromisos_Certificaciones_Arrastre_Observacion.ShowDialog()
        Dim nDato = Pr_Frm_Compromisos_Certificaciones_Arrastre_Observacion.Tag
        Pr_Frm_Compromisos_Certificaciones_Arrastre_Observacion.Close()

        If nDato = "cancelar" Then
            Exit Sub
        End If

        ' The grid cell is updated first, then the document header row is updated with the text,
        ' with single quotes doubled for the SQL literal.
        Grid1.Rows.Item(Nrolinea).Cells("observacion").Value = nDato

        'ACCIONES PARA ACTUALIZAR LA OBSERVACION


        cad = "update prcabmov set observacion = '" & Replace(nDato, "'", "''") & "' 
        where  " & GetEmp("", 0, 0, "") & " 
        and sig_tip = '" & sigtipo & "' and 
        acu_tip = " & acutip & " "
        EjecutarCadena(cad, 0)


    End Sub

    Private Sub ChkPermiteCopiar_CheckedChanged(sender As Object, e As EventArgs) Handles ChkPermiteCopiar.CheckedChanged
        LlenaGrid()
    End Sub

    Private Sub BtnCopíar_Click(sender As Object, e As EventArgs) Handles BtnCopíar.Click
        ' GetClipboardContent returns Nothing when there is nothing to copy, and in that case the
        ' clipboard is left untouched.
        Dim oDatos = Grid1.GetClipboardContent
        If oDatos IsNot Nothing Then
            Clipboard.SetDataObject(oDatos)
        End If
    End Sub

    ''' <summary>
    ''' Lists the departments that have at least one line with a positive balance for the current
    ''' type. The date range applies when its checkbox is ticked, while the department and text
    ''' filters are not used and nProceso is fixed at 1. The grouping gives one item per code and
    ''' name, shown by name and carrying the code as its value.
    ''' </summary>
    Private Sub LlenaComboBox()

        Dim nBuscaPor As String = ""

        Dim nDepartam As Integer = 0

        Dim nComCer As String = Trim(TxtComCer.Text)

        Dim nProceso As Integer = 1
        Dim ddesde, dhasta As String
        ddesde = ""
        dhasta = ""

        If ChkFiltarPorFecha.Checked Then
            ddesde = FormatoFecha(DttDesde.Value)
            dhasta = FormatoFecha(DttHasta.Value)
        End If


        cad = "select despartam, departamento as direccion
        from pr_lista_compromisos_certificaciones('" & vgEmpresa & "', " & vgAnio & ", '" & nComCer & "',  '" & ddesde & "', '" & dhasta & "', " & nDepartam & ", '" & nBuscaPor & "', " & nProceso & ", 0) as datos( 
        sig_tip character(2), 
        acu_tip numeric, 
        cuenta character varying, 
        nom_cue character varying, 
        num_com character(100), 
        fec_apr character(10), 
        despartam numeric(10), 
        departamento character(80), 
        des_cab character varying, 
        comprometido numeric(14,2) , 
        devengado numeric(14,2), 
        saldo numeric(14,2), 
        arrastre numeric(1),
        co_ce character(100),
        valor_contrato numeric(14,2),
        observacion character varying)
        where saldo > 0 
        group by 1, 2
        order by 1"
        DTableG = RetornaTabla(cad)


        CmbFiltroDepartamento.DataSource = DTableG
        CmbFiltroDepartamento.DisplayMember = "direccion"
        CmbFiltroDepartamento.ValueMember = "despartam"
    End Sub

    ''' <summary>
    ''' Each new department selection reloads the grid. LlenaGrid uses that selection only while
    ''' ChkFiltarPorFecha is ticked.
    ''' </summary>
    Private Sub CmbFiltroDepartamento_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbFiltroDepartamento.SelectedIndexChanged
        LlenaGrid()
    End Sub

    ''' <summary>
    ''' Changes visibility only, without reloading. Index 11 is the "observacion" column that
    ''' AddColumnas recreates with the same checked state.
    ''' </summary>
    Private Sub ChkVerObservacion_CheckedChanged(sender As Object, e As EventArgs) Handles ChkVerObservacion.CheckedChanged
        BtnIngresarObservacion.Visible = ChkVerObservacion.Checked
        Grid1.Columns(11).Visible = ChkVerObservacion.Checked
    End Sub
End Class
