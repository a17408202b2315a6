Imports Npgsql

''' <summary>
''' Warehouse entry (sig_tip IB). The header is a row of incabmov and the lines rows of indetmov;
''' opened from Activos Fijos (vgCodSistema 5) the same entry goes to accabmov / acdetmov, the
''' table IA_Frm_Busqueda_IB searches there. Tables are named by RetornaTablaModulo.
''' </summary>
Public Class IA_Frm_Ingreso_Bodega
    ''' <summary>
    ''' The sig_tip of every row this form reads or writes; it is also the key given to
    ''' RetornaSecuencia and to the approval permission check.
    ''' </summary>
    Dim sSigTipAct As String
    ''' <summary>
    ''' Table names are set once in Load and pasted into the SQL text, while every value is passed
    ''' as a parameter.
    ''' </summary>
    Dim sTablaCab As String
    Dim sTablaDet As String
    Dim sTablaItem As String

    Private Sub IA_Frm_Ingreso_Bodega_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        sSigTipAct = "IB"
        ' LlenaGrid joins sTablaItem to sTablaDet on codemp, anio and cuenta, so the item table
        ' must belong to the same module as the detail table.
        sTablaItem = RetornaTablaModulo(1)
        sTablaCab = RetornaTablaModulo(2)
        sTablaDet = RetornaTablaModulo(3)
        TxtSigTip.Text = sSigTipAct

        ' The permissions are read here, in Load, because FrmClase_Shown uses them to show the
        ' approval buttons.
        bAprueba = RetornaPerimiteAprobDesaprob(sSigTipAct, 1, "")
        bDesaprueba = RetornaPerimiteAprobDesaprob(sSigTipAct, 2, "")

        ' In_Frm_Ingreso_Caduc reads the header from incabmov only.
        BtnCaducidad.Visible = (sTablaCab = "incabmov")

        CargarCombos(CmbTipoDoc, 138, 0, "", 0, 0)
        DttFecAsi.Value = vgFecha
        ' With no record loaded, TxtPk gives Val 0, so Editar, Aprobar and Desaprobar start
        ' disabled.
        ValidaEstado()
    End Sub

    ''' <summary>
    ''' It complements HabilitarClass: this one toggles the data panels and the expiry button,
    ''' HabilitarClass the toolbar.
    ''' </summary>
    Private Sub HabilitarLocal(bValor As Boolean)
        PnlCabecera.Enabled = bValor
        PnlDetalle.Enabled = bValor
        BtnCaducidad.Enabled = bValor
    End Sub

    ''' <summary>
    ''' HabilitarClass(False) re-enables Editar, Aprobar and Desaprobar unconditionally, so this
    ''' must run after it and after every change of TxtPk or TxtEstado; Buscar ends with it.
    ''' </summary>
    Private Sub ValidaEstado()
        Dim nEstado As Double = Val(TxtEstado.Text)
        ' Only an elaborated entry (estado 2) can be edited or approved; an approved one (3) can
        ' only be disapproved.
        CmdEditar.Enabled = (Val(TxtPk.Text) > 0 And nEstado = 2)
        CmdAprobar.Enabled = (Val(TxtPk.Text) > 0 And nEstado = 2)
        CmdDesaprobar.Enabled = (Val(TxtPk.Text) > 0 And nEstado = 3)
    End Sub

    Private Sub CmdNuevo_Click(sender As Object, e As EventArgs) Handles CmdNuevo.Click
        If Mensajes("Se creará un Ingreso a Bodega, desea continuar?", 1) = vbNo Then
            ' Declining leaves the toolbar in browse mode and reapplies the state rules, and
            ' nothing is written.
            HabilitarClass(False)
            ValidaEstado()
            Exit Sub
        End If
        ' TxtPk is set to "0" after the form is cleared so that InsertaModificaCabecera takes its
        ' insert branch; the warehouse and line numbers also start at 0.
        LimpiaObjetosFormulario(Me)
        TxtSigTip.Text = sSigTipAct
        TxtPk.Text = "0"
        TxtBodRec02.Text = "0"
        TxtSecDet.Text = "0"
        DttFecAsi.Value = vgFecha
        ' The header is written first so the lines and the expiry data have an acu_tip to hang on.
        InsertaModificaCabecera()
        ' Buscar reloads the header just written, which sets TxtEstado to 2 and shows an empty
        ' line grid.
        Buscar(Val(TxtPk.Text))
        HabilitarLocal(True)
    End Sub

    Private Sub CmdEditar_Click(sender As Object, e As EventArgs) Handles CmdEditar.Click
        HabilitarLocal(True)
    End Sub

    Private Sub CmdGrabar_Click(sender As Object, e As EventArgs) Handles CmdGrabar.Click
        ' Lines are written one by one as they are added or removed, so saving only updates the
        ' header and recomputes its total.
        HabilitarLocal(False)
        InsertaModificaCabecera()
        Buscar(Val(TxtPk.Text))
    End Sub

    Private Sub CmdCancelar_Click(sender As Object, e As EventArgs) Handles CmdCancelar.Click
        ' Cancelar does not delete a header created by Nuevo; it reloads the stored header, so
        ' unsaved header edits are dropped while lines already added stay.
        HabilitarLocal(False)
        LimpiaIngreso()
        Buscar(Val(TxtPk.Text))
    End Sub

    Private Sub CmdBuscar_Click(sender As Object, e As EventArgs) Handles CmdBuscar.Click
        Dim nCodigoBuscado As Double

        ' Checked before the dialog loads, so it opens in picking mode rather than in the
        ' accounting-link printing mode.
        IA_Frm_Busqueda_IB.ChkNoImprime.Checked = True
        IA_Frm_Busqueda_IB.TxtSigTip.Text = sSigTipAct
        IA_Frm_Busqueda_IB.ShowDialog()
        ' The dialog returns the chosen acu_tip in its Tag; an empty or zero Tag means nothing was
        ' chosen.
        nCodigoBuscado = Val(IA_Frm_Busqueda_IB.Tag)
        IA_Frm_Busqueda_IB.Close()
        If nCodigoBuscado = 0 Then Exit Sub
        Buscar(nCodigoBuscado)
    End Sub

    Private Sub CmdAprobar_Click(sender As Object, e As EventArgs) Handles CmdAprobar.Click
        Dim nAcuTip As Double = Val(TxtPk.Text)
        ' The same conditions as ValidaEstado are checked again here, because the button state can
        ' be out of date.
        If nAcuTip = 0 Or Val(TxtEstado.Text) <> 2 Then Exit Sub

        If Grid1.Rows.Count = 0 Then
            Mensajes("No hay detalle, verifique por favor", 0)
            Exit Sub
        End If
        If Mensajes("Desea aprobar el Ingreso a Bodega Nro. " & nAcuTip, 1) = vbNo Then Exit Sub
        ' A closed period stops the approval; VerificaPeriodoAbierto shows the message.
        If VerificaPeriodoAbierto(DttFecAsi.Value) = 0 Then Exit Sub

        ' The header and all of its lines get estado 3, the audit row records it, and reloading
        ' lets ValidaEstado offer Desaprobar instead.
        CambiaEstado(nAcuTip, 3)
        RegistraAuditoria(sTablaCab, sSigTipAct, nAcuTip, 3, 0)
        Buscar(nAcuTip)
    End Sub

    Private Sub CmdDesaprobar_Click(sender As Object, e As EventArgs) Handles CmdDesaprobar.Click
        Dim nAcuTip As Double = Val(TxtPk.Text)
        If nAcuTip = 0 Or Val(TxtEstado.Text) <> 3 Then Exit Sub

        If Mensajes("Desea desaprobar el Ingreso a Bodega Nro. " & nAcuTip, 1) = vbNo Then Exit Sub
        ' Disapproving needs the same open period as approving, checked against the entry's date.
        If VerificaPeriodoAbierto(DttFecAsi.Value) = 0 Then Exit Sub

        ' Back to 2, the elaborated state, which allows editing and approval again.
        CambiaEstado(nAcuTip, 2)
        RegistraAuditoria(sTablaCab, sSigTipAct, nAcuTip, 2, 0)
        Buscar(nAcuTip)
    End Sub

    Private Sub CambiaEstado(ByVal nAcuTip As Double, ByVal nEstado As Integer)
        ' The same key selects the header and its lines, so both tables always end with the same
        ' estado. anio is the session year vgAnio, not the year of DttFecAsi.
        Dim sWhere As String = " where codemp = @codemp and anio = @anio and sig_tip = @sig_tip and acu_tip = @acu_tip"

        EjecutarCadenaParametros("update " & sTablaCab & " set estado = @estado" & sWhere,
            New NpgsqlParameter("@estado", nEstado),
            New NpgsqlParameter("@codemp", vgEmpresa),
            New NpgsqlParameter("@anio", vgAnio),
            New NpgsqlParameter("@sig_tip", sSigTipAct),
            New NpgsqlParameter("@acu_tip", nAcuTip))

        EjecutarCadenaParametros("update " & sTablaDet & " set estado = @estado" & sWhere,
            New NpgsqlParameter("@estado", nEstado),
            New NpgsqlParameter("@codemp", vgEmpresa),
            New NpgsqlParameter("@anio", vgAnio),
            New NpgsqlParameter("@sig_tip", sSigTipAct),
            New NpgsqlParameter("@acu_tip", nAcuTip))
    End Sub

    Private Sub Buscar(ByVal nCodPrin As Double)
        TxtEstado.Text = "0"
        LblEstado.Text = ""

        ' An acu_tip of 0 or one that does not exist finds no row, and the form is reset to an
        ' empty entry.
        cad = "select * from " & sTablaCab & " where codemp = @codemp and anio = @anio and sig_tip = @sig_tip and acu_tip = @acu_tip"
        Dim Rs As DataTable = RetornaTablaParametros(cad,
            New NpgsqlParameter("@codemp", vgEmpresa),
            New NpgsqlParameter("@anio", vgAnio),
            New NpgsqlParameter("@sig_tip", sSigTipAct),
            New NpgsqlParameter("@acu_tip", nCodPrin))

        If Rs.Rows.Count = 0 Then
            LimpiaObjetosFormulario(Me)
            TxtSigTip.Text = sSigTipAct
            TxtPk.Text = "0"
            TxtEstado.Text = "0"
        Else
            ' TxtPk is the key the other methods read; TxtAcuTip is its displayed copy.
            TxtPk.Text = Val(Rs.Rows(0)("acu_tip"))
            TxtAcuTip.Text = Val(Rs.Rows(0)("acu_tip"))
            TxtEstado.Text = Val(Nvl(Rs.Rows(0)("estado"), 0))
            LblEstado.Text = RetornaNombreTablas(2, Val(TxtEstado.Text))

            Dim sFecAsi As String = Nvl(Rs.Rows(0)("fec_asi"), "").ToString.Trim
            ' A header with no date takes the session date rather than leaving the picker
            ' unchanged.
            If sFecAsi.Length = 0 Then sFecAsi = vgFecha
            DttFecAsi.Value = sFecAsi

            TxtCodCli02.Text = Rs.Rows(0)("codcli02").ToString.Trim
            TxtProveedor.Text = RetornaNombreCiu(TxtCodCli02.Text)
            TxtSerie1.Text = Rs.Rows(0)("serie1").ToString.Trim
            TxtSerie2.Text = Rs.Rows(0)("serie2").ToString.Trim
            TxtFactura.Text = Rs.Rows(0)("factura").ToString.Trim
            ' A null warehouse becomes 0.
            TxtBodRec02.Text = Val(Nvl(Rs.Rows(0)("bodrec02"), 0))
            TxtBodega_nombre.Text = RetornaNombreTablas(19, Val(TxtBodRec02.Text))
            CmbTipoDoc.SelectedValue = Rs.Rows(0)("tipodoc")
            TxtObserva.Text = Rs.Rows(0)("observa").ToString.Trim
        End If

        ' TxtPk has already been set from the header, so the grid shows the lines of the entry
        ' just read, or none when it was cleared.
        LlenaGrid()
        ValidaEstado()
    End Sub

    Private Sub LlenaGrid()
        Grid1.DataSource = Nothing

        ' The left join keeps a line whose item is missing from the item table for that year; its
        ' nom_cue is then null.
        cad = "select a.cuenta, b.nom_cue, a.cantidad, a.costo, a.total, a.sec_det 
        from " & sTablaDet & " a 
        left join " & sTablaItem & " b on a.codemp = b.codemp and a.anio = b.anio and a.cuenta = b.cuenta 
        where a.codemp = @codemp 
        and a.anio = @anio 
        and a.sig_tip = @sig_tip 
        and a.acu_tip = @acu_tip 
        order by a.sec_det"
        RsDet = RetornaTablaParametros(cad,
            New NpgsqlParameter("@codemp", vgEmpresa),
            New NpgsqlParameter("@anio", vgAnio),
            New NpgsqlParameter("@sig_tip", sSigTipAct),
            New NpgsqlParameter("@acu_tip", Val(TxtPk.Text)))
        If RsDet.Rows.Count > 0 Then
            Grid1.DataSource = RsDet
        End If
        InitGrid(Grid1)

        Dim nTotal As Double = 0
        For Each dr As DataGridViewRow In Grid1.Rows
            ' TxtTotal is the sum of the line totals on screen; the stored header total comes from
            ' the same lines through the subquery in InsertaModificaCabecera.
            nTotal += Val(Nvl(dr.Cells("total").Value, 0))
        Next
        TxtTotal.Text = FormatoNumeroSepara(nTotal)
    End Sub

    Private Sub InitGrid(ByVal ObjGrid As DataGridView)
        vgHeader = {{170, "ITEM", "S"}, {450, "NOMBRE", "S"}, {90, "CANTIDAD", "N2"}, {90, "COSTO", "N4"}, {100, "TOTAL", "N2"}, {0, "secdet", "N0"}}
        Funciones.InitGrid(ObjGrid, vgHeader, 7, 0, 0, 0)
    End Sub

    ''' <summary>
    ''' A new entry takes its number from the IB counter of cotipcom; every save leaves it
    ''' elaborated (estado 2) and recomputes total from its lines.
    ''' </summary>
    Private Sub InsertaModificaCabecera()
        Dim nAcuTip As Double = Val(TxtPk.Text)

        If nAcuTip = 0 Then
            ' A new number comes from RetornaSecuencia, and the minimal header row is inserted
            ' first; the update below then fills the remaining fields, so a new entry goes through
            ' both the insert and the update.
            nAcuTip = RetornaSecuencia(sSigTipAct)
            RsAdd = RetornaTabla("select * from " & sTablaCab & " limit 0")
            RsAdd.Rows.Add()
            RsAdd.Rows(0)("codemp") = vgEmpresa
            RsAdd.Rows(0)("anio") = vgAnio
            RsAdd.Rows(0)("sig_tip") = sSigTipAct
            RsAdd.Rows(0)("acu_tip") = nAcuTip
            RsAdd.Rows(0)("estado") = 2
            RsAdd.Rows(0)("fec_asi") = FormatoFecha(DttFecAsi.Value)
            RsAdd.Rows(0)("cre_por") = vgCodUsu
            Insertar(RsAdd, sTablaCab)
            ' From here on TxtPk carries the new acu_tip, which Buscar and the line methods use.
            TxtPk.Text = nAcuTip
        End If

        ' Example: lines totalling 10.00 and 5.50 give 15.50; with no lines coalesce yields 0.
        cad = "update " & sTablaCab & " set fec_asi = @fec_asi, 
        codcli02 = @codcli02, 
        serie1 = @serie1, 
        serie2 = @serie2, 
        factura = @factura, 
        bodrec02 = @bodrec02, 
        tipodoc = @tipodoc, 
        observa = @observa, 
        estado = 2, 
        total = (select coalesce(sum(d.total), 0) from " & sTablaDet & " d where d.codemp = @codemp and d.anio = @anio and d.sig_tip = @sig_tip and d.acu_tip = @acu_tip) 
        where codemp = @codemp and anio = @anio and sig_tip = @sig_tip and acu_tip = @acu_tip"
        EjecutarCadenaParametros(cad,
            New NpgsqlParameter("@fec_asi", FormatoFecha(DttFecAsi.Value)),
            New NpgsqlParameter("@codcli02", TxtCodCli02.Text.Trim),
            New NpgsqlParameter("@serie1", TxtSerie1.Text.Trim),
            New NpgsqlParameter("@serie2", TxtSerie2.Text.Trim),
            New NpgsqlParameter("@factura", TxtFactura.Text.Trim),
            New NpgsqlParameter("@bodrec02", Val(TxtBodRec02.Text)),
            New NpgsqlParameter("@tipodoc", Val(CmbTipoDoc.SelectedValue)),
            New NpgsqlParameter("@observa", TxtObserva.Text.Trim),
            New NpgsqlParameter("@codemp", vgEmpresa),
            New NpgsqlParameter("@anio", vgAnio),
            New NpgsqlParameter("@sig_tip", sSigTipAct),
            New NpgsqlParameter("@acu_tip", nAcuTip))

        ' Every save, new or edited, writes an audit row.
        RegistraAuditoria(sTablaCab, sSigTipAct, nAcuTip)
    End Sub

    Private Sub BtnBuscarCiu_Click(sender As Object, e As EventArgs) Handles BtnBuscarCiu.Click
        SiFrmCiuBuscar.ShowDialog()
        ' Prefixing "" turns a Tag of Nothing into an empty string, so Trim cannot fail; empty
        ' means no choice and nothing changes.
        Dim sCedRuc As String = "" & SiFrmCiuBuscar.Tag
        SiFrmCiuBuscar.Close()
        If sCedRuc.Trim.Length = 0 Then Exit Sub

        TxtCodCli02.Text = sCedRuc.Trim
        TxtProveedor.Text = RetornaNombreCiu(TxtCodCli02.Text)
    End Sub

    Private Sub BtnBuscaBodega_Click(sender As Object, e As EventArgs) Handles BtnBuscaBodega.Click
        Dim nCodigoBuscado As Double

        ' Catalogue 19 is the same code Buscar passes to RetornaNombreTablas for the warehouse
        ' name.
        SiFrmBuscarCatalogo.TxtCodTab.Text = 19
        SiFrmBuscarCatalogo.ShowDialog()
        nCodigoBuscado = Val(SiFrmBuscarCatalogo.Tag)
        SiFrmBuscarCatalogo.Close()
        If nCodigoBuscado = 0 Then Exit Sub

        TxtBodRec02.Text = nCodigoBuscado
        TxtBodega_nombre.Text = RetornaNombreTablas(19, nCodigoBuscado)
    End Sub

    Private Sub BtnBuscarItem_Click(sender As Object, e As EventArgs) Handles BtnBuscarItem.Click
        ' With the warehouse set, the dialog shows each item's stock there; every item of inplacta
        ' is listed, with or without stock, since this is an entry.
        In_Frm_Buscar_Item.TxtCodBodega.Text = Val(TxtBodRec02.Text)
        In_Frm_Buscar_Item.ChkVerTodosInPlacta.Checked = True
        In_Frm_Buscar_Item.ShowDialog()
        Dim sItem As String = "" & In_Frm_Buscar_Item.Tag
        In_Frm_Buscar_Item.Close()
        If sItem.Trim.Length = 0 Then Exit Sub

        ' TxtSecDet is reset so that Agregar inserts a new line instead of overwriting one loaded
        ' earlier with a double-click.
        TxtSecDet.Text = "0"
        TxtCuenta.Text = sItem.Trim
        TxtNomCue.Text = RetornaNombreItem(TxtCuenta.Text)
        TxtCantidad.Select()
    End Sub

    Private Function RetornaNombreItem(ByVal sCuenta As String) As String
        ' Looked up in the session year; an unknown item gives an empty name.
        cad = "select nom_cue from " & sTablaItem & " where codemp = @codemp and anio = @anio and cuenta = @cuenta"
        RsTmp = RetornaTablaParametros(cad,
            New NpgsqlParameter("@codemp", vgEmpresa),
            New NpgsqlParameter("@anio", vgAnio),
            New NpgsqlParameter("@cuenta", sCuenta))
        If RsTmp.Rows.Count = 0 Then Return ""
        Return RsTmp.Rows(0)("nom_cue").ToString.Trim
    End Function

    Private Sub BtnAgregar_Click(sender As Object, e As EventArgs) Handles BtnAgregar.Click
        ' Only the item and a positive quantity are required; an empty or zero cost is accepted
        ' and yields a total of 0.
        If TxtCuenta.Text.Trim.Length = 0 Then
            Mensajes("Debe seleccionar un item")
            Exit Sub
        End If
        If Val(TxtCantidad.Text) <= 0 Then
            Mensajes("Ingrese la cantidad")
            TxtCantidad.Select()
            Exit Sub
        End If

        ' Write first, then reload the grid and the total, then clear the entry fields for the
        ' next line.
        InsertaModificaDetalle()
        LlenaGrid()
        LimpiaIngreso()
    End Sub

    ''' <summary>
    ''' sec_det 0 (an item just picked) inserts a line numbered max + 1; a line loaded with a
    ''' double-click keeps its sec_det and is updated.
    ''' </summary>
    Private Sub InsertaModificaDetalle()
        Dim nAcuTip As Double = Val(TxtPk.Text)
        Dim nSecDet As Double = Val(TxtSecDet.Text)
        Dim nCantidad As Double = Val(TxtCantidad.Text)
        Dim nCosto As Double = Val(TxtCosto.Text)
        ' Example: 3 × 1.3333 = 3.9999, stored as 4.00.
        Dim nTotal As Double = Round(nCantidad * nCosto, 2)

        If nSecDet = 0 Then
            cad = "select coalesce(max(sec_det), 0) as retorna from " & sTablaDet & " where codemp = @codemp and anio = @anio and sig_tip = @sig_tip and acu_tip = @acu_tip"
            RsTmp = RetornaTablaParametros(cad,
                New NpgsqlParameter("@codemp", vgEmpresa),
                New NpgsqlParameter("@anio", vgAnio),
                New NpgsqlParameter("@sig_tip", sSigTipAct),
                New NpgsqlParameter("@acu_tip", nAcuTip))
            nSecDet = Val(RsTmp.Rows(0)("retorna")) + 1

            RsAdd = RetornaTabla("select * from " & sTablaDet & " limit 0")
            RsAdd.Rows.Add()
            RsAdd.Rows(0)("codemp") = vgEmpresa
            RsAdd.Rows(0)("anio") = vgAnio
            RsAdd.Rows(0)("sig_tip") = sSigTipAct
            RsAdd.Rows(0)("acu_tip") = nAcuTip
            RsAdd.Rows(0)("sec_det") = nSecDet
            RsAdd.Rows(0)("cuenta") = TxtCuenta.Text.Trim
            RsAdd.Rows(0)("cantidad") = nCantidad
            RsAdd.Rows(0)("costo") = nCosto
            RsAdd.Rows(0)("total") = nTotal
            ' Lines are created as elaborated, matching the header until CambiaEstado changes
            ' both.
            RsAdd.Rows(0)("estado") = 2
            Insertar(RsAdd, sTablaDet)
        Else
            ' The key, including sec_det, stays the same; the item, quantity, cost and total can
            ' change.
            cad = "update " & sTablaDet & " set cuenta = @cuenta, cantidad = @cantidad, costo = @costo, total = @total 
            where codemp = @codemp and anio = @anio and sig_tip = @sig_tip and acu_tip = @acu_tip and sec_det = @sec_det"
            EjecutarCadenaParametros(cad,
                New NpgsqlParameter("@cuenta", TxtCuenta.Text.Trim),
                New NpgsqlParameter("@cantidad", nCantidad),
                New NpgsqlParameter("@costo", nCosto),
                New NpgsqlParameter("@total", nTotal),
                New NpgsqlParameter("@codemp", vgEmpresa),
                New NpgsqlParameter("@anio", vgAnio),
                New NpgsqlParameter("@sig_tip", sSigTipAct),
                New NpgsqlParameter("@acu_tip", nAcuTip),
                New NpgsqlParameter("@sec_det", nSecDet))
        End If
    End Sub

    Private Sub BtnQuitar_Click(sender As Object, e As EventArgs) Handles BtnQuitar.Click
        ' TxtSecDet is non-zero only after a double-click, since picking an item and LimpiaIngreso
        ' both reset it.
        If Val(TxtSecDet.Text) = 0 Then
            Mensajes("Seleccione con doble clic la línea a quitar")
            Exit Sub
        End If

        ' Removing a line does not renumber the remaining ones.
        cad = "delete from " & sTablaDet & " where codemp = @codemp and anio = @anio and sig_tip = @sig_tip and acu_tip = @acu_tip and sec_det = @sec_det"
        EjecutarCadenaParametros(cad,
            New NpgsqlParameter("@codemp", vgEmpresa),
            New NpgsqlParameter("@anio", vgAnio),
            New NpgsqlParameter("@sig_tip", sSigTipAct),
            New NpgsqlParameter("@acu_tip", Val(TxtPk.Text)),
            New NpgsqlParameter("@sec_det", Val(TxtSecDet.Text)))
        LlenaGrid()
        LimpiaIngreso()
    End Sub

    Private Sub LimpiaIngreso()
        TxtSecDet.Text = "0"
        TxtCuenta.Text = ""
        TxtNomCue.Text = ""
        TxtCantidad.Text = ""
        TxtCosto.Text = ""
    End Sub

    Private Sub Grid1_DoubleClick(sender As Object, e As EventArgs) Handles Grid1.DoubleClick
        ' Lines are loaded into the entry fields only while editing.
        If Not PnlDetalle.Enabled Or Grid1.CurrentRow Is Nothing Then Exit Sub

        Dim nFila As Integer = Grid1.CurrentRow.Index
        ' Loading sec_det makes the next Agregar update this line and Quitar delete it.
        TxtSecDet.Text = Val(Grid1.Rows(nFila).DataBoundItem("sec_det"))
        TxtCuenta.Text = Grid1.Rows(nFila).DataBoundItem("cuenta").ToString.Trim
        TxtNomCue.Text = Grid1.Rows(nFila).DataBoundItem("nom_cue").ToString.Trim
        TxtCantidad.Text = Val(Nvl(Grid1.Rows(nFila).DataBoundItem("cantidad"), 0))
        TxtCosto.Text = Val(Nvl(Grid1.Rows(nFila).DataBoundItem("costo"), 0))
        TxtCantidad.Select()
    End Sub

    Private Sub BtnCaducidad_Click(sender As Object, e As EventArgs) Handles BtnCaducidad.Click
        ' The entry must already have a number and a line must be selected; the button is only
        ' enabled while editing.
        If Val(TxtPk.Text) = 0 Or Grid1.CurrentRow Is Nothing Then
            Mensajes("Seleccione el item del ingreso")
            Exit Sub
        End If

        Dim nFila As Integer = Grid1.CurrentRow.Index
        ' The dialog reads the entry from txtsig_tip / TxtIB, the item from txtItem and the
        ' quantity to cover from txtCantTotal.
        In_Frm_Ingreso_Caduc.txtsig_tip.Text = sSigTipAct
        In_Frm_Ingreso_Caduc.TxtIB.Text = Val(TxtPk.Text)
        In_Frm_Ingreso_Caduc.txtItem.Text = Grid1.Rows(nFila).DataBoundItem("cuenta").ToString.Trim
        In_Frm_Ingreso_Caduc.lblItem.Text = Grid1.Rows(nFila).DataBoundItem("nom_cue").ToString.Trim
        In_Frm_Ingreso_Caduc.txtCantTotal.Text = Val(Nvl(Grid1.Rows(nFila).DataBoundItem("cantidad"), 0))
        In_Frm_Ingreso_Caduc.ShowDialog()
        ' The line grid is not reloaded after the dialog closes.
        In_Frm_Ingreso_Caduc.Close()
    End Sub

End Class
