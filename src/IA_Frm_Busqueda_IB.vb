''' <summary>
''' Lets the user search IB records in incabmov (or accabmov) and pick one of them. Load sets
''' default values and, when ChkNoImprime is unchecked, switches the form to its accumulation layout
''' before the first LlenaGrid call. LlenaGrid builds a SQL query from the current state of the
''' filter controls, stores the result in RsDat and binds it to Grid1. Most filter controls call
''' LlenaGrid again when they change, so the grid follows each edit. CmdAceptar returns the acu_tip
''' of the chosen row through Tag and closes the form.
''' </summary>
Public Class IA_Frm_Busqueda_IB

    ''' <summary>
    ''' Holds the last query result. LlenaGrid replaces it on each call and binds it to Grid1 only
    ''' when it has rows.
    ''' </summary>
    Private RsDat As DataTable

    Private Sub IA_Frm_Busqueda_IB_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The type defaults to IB only when the box is empty, so a value set before Load is kept.
        If TxtSigTip.Text.Trim.Length = 0 Then TxtSigTip.Text = "IB"

        FchDesde.Value = RetornaFechaReportes(3, 0)
        FchHasta.Value = RetornaFechaReportes(2, 0)

        TxtAcuTip.Select()
        ' TxtCiudad holds the company RUC. LlenaGrid compares it with the same literal, so the two
        ' checks must change together.
        TxtCiudad.Text = RetornaRucEmpresa()

        If TxtCiudad.Text = "1790000000001" Then
            TxtSecuencia.Visible = True
            Label10.Visible = True
        End If

        ' An unchecked ChkNoImprime selects the accumulation layout. Making Cnt1 visible causes
        ' LlenaGrid to drop the row limit and force estado 3, and CntPorFechas is moved and shown
        ' with its own date range.
        If ChkNoImprime.Checked = False Then 'DESDE ACUMULACIONES
            CmdAceptar.Visible = False
            CmdImprimir.Visible = True
            Frame3.Visible = False
            Cnt1.Visible = True
            LblTitulo.Text = "ASOCIACION I.B. CON CONTABILIDAD"

            CntPorFechas.Left = 105
            CntPorFechas.Top = 405

            fFechaDesde.Value = RetornaFechaReportes(3, 0)
            fFechaHasta.Value = RetornaFechaReportes(2, 0)
            CntPorFechas.Visible = True
        End If

        ' CmbEstado is filled before the first LlenaGrid call because LlenaGrid reads its
        ' SelectedValue whenever ChkVerAnulados is hidden.
        CargarCombos(CmbEstado, 2, 0, "", 0, 0)

        LlenaGrid()

    End Sub

    ''' <summary>
    ''' Rebuilds the query from scratch on each call. Each filter is a string fragment that stays
    ''' empty when inactive, and later blocks can overwrite earlier ones, so the order of the blocks
    ''' decides which control wins.
    ''' </summary>
    Private Sub LlenaGrid()
        Grid1.DataSource = Nothing
        RepresentaNroRegistros(0)
        Dim vlSigtip As String = UCase(TxtSigTip.Text)
        Dim vlAcutip = Val(TxtAcuTip.Text)
        Dim vlSecuenica = Val(TxtSecuencia.Text)

        Dim vlAnio As Double = vgAnio
        If ChkBuscarAnioAnterior.Checked Then vlAnio = vgAnio - 1

        Dim vlSinContab As String = ""
        ' Keeps only document types from table 138 whose telefon1 is blank. The DN type and the
        ' accabmov table skip this filter.
        If ChkSinContabilizar.Visible = True Or Cnt1.Visible = True Then vlSinContab = " and a.tipodoc in(select codigo from tablas where codemp = '" + vgEmpresa + "' and codtab = 138 and codigo > 0 and (telefon1 = '' or telefon1 is null)) "

        If vlSigtip = "DN" Then vlSinContab = ""

        Dim vlBuscaCprbte As String = ""

        Dim vlTabla As String = "incabmov"
        If vgCodSistema = 5 Or Trim(TxtTipo.Text) = "AF" Then
            vlTabla = "accabmov"
            vlSinContab = ""
        End If

        Dim vlDocumento = ""
        ' A non-zero TxtAcuTip with a zero TxtSecuencia filters acu_tip, and the reverse filters
        ' nropagos. When both are non-zero, neither filter applies. For example, AcuTip 120 with
        ' Secuencia 0 gives " and acu_tip = 120 ".
        If vlAcutip <> 0 And vlSecuenica = 0 Then vlDocumento = " and acu_tip = " & vlAcutip & " " Else If vlAcutip = 0 And vlSecuenica <> 0 Then vlDocumento = " and nropagos = " & vlSecuenica & " "

        Dim vlRuc As String = ""
        If Len(Trim(TxtRuc.Text)) <> 0 Then vlRuc = " and a.codcli02 like '" & Replace(UCase(Trim(TxtRuc.Text)), "'", "''") & "%' "

        Dim VlNombres$ = ""
        If Len(Trim(TxtProveedor.Text)) <> 0 Then VlNombres = " and upper(b.descrip) like '%" & Replace(UCase(Trim(TxtProveedor.Text)), "'", "''") & "%' "

        ' While ChkVerAnulados is visible, estado 6 is hidden unless the box is checked. While it
        ' is hidden, a positive combo value filters one estado, and 0 means no estado filter.
        Dim vlAnulados As String = ""
        If ChkVerAnulados.Visible Then
            vlAnulados = " and a.estado <> 6 "
            If ChkVerAnulados.Checked Then vlAnulados = ""
        Else
            If CmbEstado.SelectedValue > 0 Then
                Dim vlEstado = CmbEstado.SelectedValue
                vlAnulados = " and a.estado = " & vlEstado & " "
            End If
        End If

        Dim vlVerSinContab As String = ""
        ' Unchecked, this shows only estado 3 rows with an empty sig_tip1 and a zero acu_tip1.
        ' Checked, it shows every estado 3 row.
        If ChkSinContabilizar.Visible Then
            vlVerSinContab = " and a.estado = 3 and a.sig_tip1 = '' and a.acu_tip1 = 0 "
            If ChkSinContabilizar.Checked Then vlVerSinContab = " and a.estado = 3 "
        End If

        Dim vlPorCiudad As Integer = 0
        If TxtCiudad.Text = "1790000000001" Then vlPorCiudad = 1

        Dim vlLimit$ = " limit 500 "

        Dim vlPorFechas As String = ""

        If ChkFechas.Checked Then
            Dim vlFchDesde = FormatoFecha(FchDesde.Value)
            Dim vlFchHasta = FormatoFecha(FchHasta.Value)
            vlPorFechas = " and a.fec_asi between '" & vlFchDesde & "' and '" & vlFchHasta & "' "
        End If

        ' When CntPorFechas is shown, its range replaces the ChkFechas range. If ChkPorFechas is
        ' unchecked in that case, no date filter applies at all.
        If CntPorFechas.Visible Then
            vlPorFechas = ""
            If ChkPorFechas.Checked Then
                Dim vlFchDesde = FormatoFecha(fFechaDesde.Value)
                Dim vlFchHasta = FormatoFecha(fFechaHasta.Value)
                vlPorFechas = " and a.fec_asi between '" & vlFchDesde & "' and '" & vlFchHasta & "' "
            End If

        End If


        Dim vlPorBodega As String = ""
        If ChkBuscaDepartamento.Checked Then vlPorBodega = " and a.bodrec02 = " & Val(TxtCodBodega.Text) & " "

        ' Accumulation mode overrides the earlier fragments: there is no row limit and only estado
        ' 3 is shown. OptTipo1 picks rows with no acu_tip1, and OptTipo2 picks rows with both
        ' sig_tip1 and acu_tip1 set.
        If Cnt1.Visible Then 'SELECCION DESDE ACUMULACIONES
            vlLimit = ""
            If Not CntPorFechas.Visible Then vlPorFechas = ""
            vlAnulados = " and a.estado = 3 "
            vlVerSinContab = ""
            If OptTipo1.Checked Then vlVerSinContab = " and (a.acu_tip1 = 0 or a.acu_tip1 is null) "
            If OptTipo2.Checked Then vlVerSinContab = " and a.sig_tip1 <> '' and a.acu_tip1 <> 0 "
        End If


        ' This filter always applies. An empty TxtObservacion gives like '%', which still excludes
        ' rows whose observa is null.
        Dim vlObservaion As String = " and upper(a.observa) like '" & Replace(Trim(UCase(TxtObservacion.Text)), "'", "''") & "%' "

        ' codigo joins sig_tip and acu_tip and, when nropagos is positive, appends " - " and
        ' nropagos, for example "IB 120 - 3". A blank cre_por is mapped to '0' before the integer
        ' cast. Rows are sorted by acu_tip, highest first.
        cad = "select a.sig_tip||' '||a.acu_tip||case when a.nropagos > 0 then ' - '||cast(a.nropagos as character(10)) else '' end as codigo, 
        a.codcli02,
        b.descrip as proveedor, 
        c.descrip as c_estado, 
        a.fec_asi, 
        a.serie1||'-'||a.serie2||'-'||a.factura as fectura,  
        case when a.acu_tip1 > 0 then a.sig_tip1||'-'||a.acu_tip1 else '' end  as cpbte, 
        d.nomb_usu, e.descrip as bodega_ing,
         a.total,
         a.nropagos, 
        a.sig_tip , a.acu_tip  from " & vlTabla & " a left join ciu b on a.codemp = b.codemp and a.codcli02 = b.cedruc left join tablas c on c.codemp = '" & vgEmpresa & "' and c.codtab = 2 and c.codigo > 0 and a.estado = c.codigo left join usuarios d on cast(case when a.cre_por = '' or a.cre_por is null then '0' else a.cre_por end as integer) = d.cod_usu left join tablas e on a.codemp = e.codemp and e.codigo > 0 and e.codtab = 19 and a.bodrec02 = e.codigo Where " & GetEmp("a", 1, 0, "") & "and a.anio = " & vlAnio & " " & "and a.sig_tip = '" & vlSigtip & "' " & vlDocumento & vlNombres & vlAnulados & vlVerSinContab & vlBuscaCprbte & vlPorFechas & vlPorBodega & vlSinContab & vlObservaion & vlRuc & "order by acu_tip desc " & vlLimit

        RsDat = RetornaTabla(cad)

        ' An empty result leaves Grid1 without a data source, but InitGrid still runs.
        If RsDat.Rows.Count > 0 Then
            Grid1.DataSource = RsDat
        End If

        InitGrid(Grid1)

    End Sub

    Private Sub InitGrid(ObjGrid As DataGridView)

        ' Has 13 entries in query column order. SELEC lines up with nropagos, and SELEC, SIG_TIP
        ' and ACU_TIP have width 0. MONTO IB, over total, uses format N2.
        vgHeader = {{50, "IB", "S"}, {90, "RUC", "S"}, {200, "PROVEEDOR", "S"}, {80, "ESTADO", "S"}, {70, "FECHA", "S"}, {110, "FACTURA", "S"}, {60, "CPBTE.", "S"}, {80, "CREADO POR", "S"}, {90, "BODEGA ING.", "S"}, {70, "MONTO IB", "N2"}, {0, "SELEC", "S"}, {0, "SIG_TIP", "S"}, {0, "ACU_TIP", "S"}}

        Funciones.InitGrid(ObjGrid, vgHeader, 7, 0, 0, 0)

    End Sub

    Private Sub BtnBuscaDepartam_Click(sender As Object, e As EventArgs) Handles BtnBuscaDepartam.Click

        ' Opens the catalog picker on table 19, the same table joined as bodega_ing. The picker
        ' returns its choice in Tag, and 0 leaves the filter unchanged.
        SiFrmBuscarCatalogo.TxtCodTab.Text = 19
        SiFrmBuscarCatalogo.ShowDialog()
        Dim vlCodBodega = Val(SiFrmBuscarCatalogo.Tag)
        SiFrmBuscarCatalogo.Close()

        If vlCodBodega = 0 Then
            Exit Sub
        End If

        TxtCodBodega.Text = vlCodBodega
        TxtDepartam_nombre.Text = RetornaNombreTablas(19, vlCodBodega, "")

        LlenaGrid()

    End Sub

    Private Sub TxtBuscaPor_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBuscaPor.TextChanged


    End Sub

    Private Sub TxtAcuTip_TextChanged(sender As Object, e As EventArgs) Handles TxtAcuTip.TextChanged
        LlenaGrid()
    End Sub

    Private Sub TxtRuc_TextChanged(sender As Object, e As EventArgs) Handles TxtRuc.TextChanged
        LlenaGrid()
    End Sub

    Private Sub TxtProveedor_TextChanged(sender As Object, e As EventArgs) Handles TxtProveedor.TextChanged
        LlenaGrid()
    End Sub

    Private Sub TxtObservacion_TextChanged(sender As Object, e As EventArgs) Handles TxtObservacion.TextChanged
        LlenaGrid()
    End Sub

    Private Sub CmbEstado_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbEstado.SelectedIndexChanged
        Try
            ' An exception from comparing SelectedValue is swallowed and the grid is not
            ' refreshed. A failing refresh is reported to the user.
            If CmbEstado.SelectedValue >= 0 Then
                Dim vlEstado = CmbEstado.SelectedValue
                ' Only estado 0 shows ChkVerAnulados again. Any specific state hides it, which
                ' makes LlenaGrid filter by the combo value instead.
                ChkVerAnulados.Visible = False
                If vlEstado = 0 Then ChkVerAnulados.Visible = True
            Else
                ChkVerAnulados.Visible = True
            End If

            Try
                LlenaGrid()
            Catch exGrid As Exception
                Mensajes(exGrid.Message, 0)
            End Try

        Catch ex As Exception

        End Try

    End Sub

    Private Sub ChkVerAnulados_CheckedChanged(sender As Object, e As EventArgs) Handles ChkVerAnulados.CheckedChanged
        LlenaGrid()
    End Sub

    Private Sub CmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAceptar.Click

        If Grid1.SelectedCells.Count = 0 Then Exit Sub
        ' Uses the row of the first selected cell. Only that row's acu_tip goes into Tag, not its
        ' sig_tip.
        Dim vlFilas As Integer = Grid1.SelectedCells(0).RowIndex
        If vlFilas < 0 Then vlFilas = 0
        Tag = Val(Grid1.Rows(Val(vlFilas)).DataBoundItem("acu_tip"))
        Close()

    End Sub

    Private Sub ChkFechas_CheckedChanged(sender As Object, e As EventArgs) Handles ChkFechas.CheckedChanged
        ' The date pickers are usable only while the filter is on, and the grid reloads either
        ' way.
        CntFechas.Enabled = ChkFechas.Checked
        LlenaGrid()
    End Sub

    Private Sub ChkBuscaDepartamento_CheckedChanged(sender As Object, e As EventArgs) Handles ChkBuscaDepartamento.CheckedChanged
        CntBuscaDepartamento.Enabled = ChkBuscaDepartamento.Checked
        LlenaGrid()
    End Sub

    ''' <summary>
    ''' Reloads the grid with the current filters unchanged.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        LlenaGrid()
    End Sub

End Class
