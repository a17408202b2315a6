''' <summary>
''' Records expiry and lot details for one item within an inventory movement, and lets the user add,
''' edit or delete those lots against a target quantity. On load, the document header is resolved,
''' an incaduc_cabe header row is ensured, and the grid is filled, in that order. Each add, edit or
''' delete writes straight to incaduc_detall and then reloads the grid. The reload recomputes the
''' total, which enables or disables adding. The module-level variables cad and RsAdd are reused as
''' scratch by every query.
''' </summary>
Public Class In_Frm_Ingreso_Caduc
    ''' <summary>
    ''' True while a row picked by double-click is being edited, so that CmdAgregar updates that row
    ''' instead of inserting a new one.
    ''' </summary>
    Private banUpGrid As Boolean
    Private iTemGrid As Integer
    Private Sub In_Frm_Ingreso_Caduc_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' A checked box with no document number gets the fixed pair ZZ / 9999, so the header and
        ' detail rows still have a key to hang on.
        If ChkIngresaActualiza.Checked = True And Val(TxtIB.Text) = 0 Then
            txtsig_tip.Text = "ZZ"
            TxtIB.Text = "9999"
        End If
        ' The header must exist before detail rows are listed or added, so these three calls keep
        ' this order.
        DatosCabecera()
        InsertaCabecera()
        LlenaGrid()
    End Sub
    Private Sub LlenaGrid()
        gridCaduc.DataSource = Nothing
        Dim Dta As DataTable
        Dim gfila As Integer
        gfila = 0
        Dim sig_tip, sql As String
        Dim acu_tip As Double
        Dim item As String
        ' Left empty when the box is checked, so the grid then lists the item's lots from every
        ' document, not just this one.
        Dim strCondicion As String = ""
        sig_tip = Trim(txtsig_tip.Text)
        acu_tip = Val(TxtIB.Text)
        item = Trim(txtItem.Text)
        If ChkIngresaActualiza.Checked = False Then
            strCondicion = " and sig_tip = '" & Replace(sig_tip, "'", "''") & "' and acu_tip = " & acu_tip & " "
        End If
        ' The docum column joins year, type and number, for example anio, ZZ and 9999 give "<anio>
        ' / ZZ 9999". The newest years and elaboration dates come first.
        cad = "SELECT anio||' / '||sig_tip||' '||acu_tip as docum, 
        fec_elabora, 
        lote_comercial,
        cantidad, 
        caducidad,
        num_item,
        codtabla 
        From incaduc_detall  
        where coditem = '" & Replace(item, "'", "''") & "' " & strCondicion & " 
        order by  anio desc, fec_elabora desc; "
        Dta = RetornaTabla(cad)
        ' With no rows the grid keeps its Nothing source, so RowCount is 0 and the total below
        ' becomes 0.
        If Dta.Rows.Count > 0 Then
            gridCaduc.DataSource = Dta
        End If
        InitGrid(gridCaduc)
        sumarCantidades()

    End Sub
    Private Sub InitGrid(ByVal ObjGrid As DataGridView)
        ' Each row holds width, caption and format for the column in the same position in the
        ' SELECT. num_item and codtabla get width 0 but stay in the data so that a double-click
        ' can read num_item.
        ReDim vgHeader(6, 2)
        vgHeader(0, 0) = 100 : vgHeader(0, 1) = "DOCUM." : vgHeader(0, 2) = "S"
        vgHeader(1, 0) = 100 : vgHeader(1, 1) = "FEC. ELABORA" : vgHeader(1, 2) = "S"
        vgHeader(2, 0) = 150 : vgHeader(2, 1) = "LOTE COMERCIAL" : vgHeader(2, 2) = "S"
        vgHeader(3, 0) = 100 : vgHeader(3, 1) = "CANTIDAD" : vgHeader(3, 2) = "N2"
        vgHeader(4, 0) = 100 : vgHeader(4, 1) = "FEC. CADUCIDAD" : vgHeader(4, 2) = "S"
        vgHeader(5, 0) = 0 : vgHeader(5, 1) = "NUM ITEMS" : vgHeader(5, 2) = "N2"
        vgHeader(6, 0) = 0 : vgHeader(6, 1) = "codtabla" : vgHeader(6, 2) = "N2"
        Funciones.InitGrid(ObjGrid, vgHeader, 0, 0, 0, 0)
    End Sub
    Private Sub DatosCabecera()
        Dim sig_tip As String
        Dim acu_tip As Double
        sig_tip = Trim(txtsig_tip.Text)
        acu_tip = Val(TxtIB.Text)
        CmdBuscaDepartamento.Visible = False
        ' A number of 0 means a new movement: the user picks the department with the search
        ' button. Otherwise it is read from the stored movement.
        If acu_tip = 0 Then 'es un movimiento que se esta ingresando
            CmdBuscaDepartamento.Visible = True
        Else 'es un movimiento que se esta ACTUALIZANDO
            cad = "select * from incabmov where " & GetEmp("", 0, 0, "") & " and sig_tip = '" & Replace(sig_tip, "'", "''") & "' and acu_tip = " & acu_tip & " "
            RsCad = RetornaTabla(cad)
            ' The placeholder document of the checked box has no incabmov row.
            If RsCad.Rows.Count > 0 Then TxtCodDepartamento.Text = RsCad.Rows(0)("bodrec02").ToString
            TxtNomDepartamento.Text = RetornaNombreTablas(19, CInt(Val(TxtCodDepartamento.Text)), "")
        End If
    End Sub
    Private Sub InsertaCabecera()

        Dim sig_tip As String
        Dim acu_tip As Double
        sig_tip = Trim(txtsig_tip.Text)
        acu_tip = Val(TxtIB.Text)
        ' New movements get no caduc header here, because they have no number yet to key it on.
        If acu_tip = 0 Then 'es un movimiento que se esta ingresando
            Exit Sub
        Else 'es un movimiento que se está ACTUALIZANDO
            cad = "select * from incaduc_cabe where " & GetEmp("", 0, 0, "") & " " _
                & "and sig_tip = '" & Replace(sig_tip, "'", "''") & "' " _
                & "and acu_tip = " & acu_tip & " "

            RsAdd = RetornaTabla(cad)
            ' A header row is inserted only once per company, type and number. Reopening the form
            ' finds the existing row and leaves it untouched.
            If RsAdd.Rows.Count = 0 Then
                RsAdd.Rows.Add()
                RsAdd.Rows(0)("codemp") = vgEmpresa
                RsAdd.Rows(0)("anio") = vgAnio
                RsAdd.Rows(0)("sig_tip") = sig_tip
                RsAdd.Rows(0)("acu_tip") = Val(TxtIB.Text)
                RsAdd.Rows(0)("fecha") = FormatoFecha(Now)
                RsAdd.Rows(0)("cre_por") = vgCodUsu
                cad = Insertar(RsAdd, "incaduc_cabe")
            End If
        End If
    End Sub
    Private Sub sumarCantidades()
        ' The running sum keeps fractional quantities. For example, two lots of 1.5 show a total
        ' of 3.
        Dim nsumCant As Double
        Dim vnlimite As Double
        nsumCant = 0
        ' With the box checked, txtTotal is not recomputed from the grid.
        If ChkIngresaActualiza.Checked = False Then
            For i As Integer = 0 To gridCaduc.RowCount - 1
                nsumCant = nsumCant + Val(gridCaduc.Rows(i).Cells("cantidad").Value)
            Next
            ' Assigning the text already raises TextChanged. The explicit call below also covers
            ' the case where the text did not change.
            txtTotal.Text = nsumCant
        Else
            vnlimite = Val(TxtCodDepartamento.Text)

        End If
        txtTotal_Change()
    End Sub


    Private Sub txtTotal_TextChanged(sender As Object, e As EventArgs) Handles txtTotal.TextChanged
        txtTotal_Change()
    End Sub
    Private Sub txtTotal_Change()
        ' Compares the entered total with the target. For a target of 10: a total of 7 enables
        ' adding and shows blue, 10 disables it and shows red, and 12 disables it and shows blue.
        If Val(txtTotal.Text) < Val(txtCantTotal.Text) Then
            CmdAgregar.Enabled = True
        Else
            CmdAgregar.Enabled = False
        End If
        If Val(txtTotal.Text) = Val(txtCantTotal.Text) Then
            lblActual.ForeColor = Color.Red
        Else
            lblActual.ForeColor = Color.Blue
        End If
    End Sub
    Private Sub CmdBuscaDepartamento_Click(sender As Object, e As EventArgs) Handles CmdBuscaDepartamento.Click
        Dim N_Retorna As Double
        My.Forms.SiFrmBuscarCatalogo.TxtCodTab.Text = 19
        My.Forms.SiFrmBuscarCatalogo.ShowDialog()
        ' The catalog form returns the chosen code in its Tag, and 0 means nothing was picked, so
        ' the current department stays.
        N_Retorna = Val(My.Forms.SiFrmBuscarCatalogo.Tag)
        My.Forms.SiFrmBuscarCatalogo.Close()
        If N_Retorna = 0 Then Exit Sub
        TxtCodDepartamento.Text = N_Retorna
        TxtNomDepartamento.Text = RetornaNombreTablas(19, CInt(N_Retorna), "")
    End Sub

    Private Sub CmdAgregar_Click(sender As Object, e As EventArgs) Handles CmdAgregar.Click
        Try


            Dim num_item As String
            num_item = txtItemGrid.Text
            If Val(txtCant.Text) = 0 Then
                Mensajes("Ingrese cantidad", 0)
                txtCant.Select()
                Exit Sub
            End If
            ' In edit mode the row key comes from txtItemGrid. Otherwise a new number is taken as
            ' the item's highest num_item plus one, across all documents: a maximum of 4 gives 5.
            If banUpGrid = True Then
                banUpGrid = False
                gridCaduc.Enabled = True
            Else

                cad = "select max(num_item) as retorna from incaduc_detall where coditem = '" & Replace(Trim(txtItem.Text), "'", "''") & "' "

                num_item = Val(RetornaUnValor(cad)) + 1
            End If
            ' The same condition finds the row and later scopes the update, so the key fields
            ' written on insert must match it.
            Dim sqlCondicion As String = " where codemp='" & vgEmpresa & "' and anio=" & vgAnio & " and sig_tip = '" & Replace(Trim(txtsig_tip.Text), "'", "''") & "' and acu_tip = " & Val(TxtIB.Text) & " and coditem = '" & Replace(Trim(txtItem.Text), "'", "''") & "' and num_item =" & num_item & " "
            cad = "SELECT * From incaduc_detall " & sqlCondicion
            Dim cod_tip As Integer
            RsAdd = RetornaTabla(cad)
            cod_tip = 0
            ' No row found means a new lot, and cod_tip 1 routes the save to Insertar instead of
            ' Actualizar.
            If RsAdd.Rows.Count = 0 Then
                RsAdd.Rows.Add()
                RsAdd.Rows(0)("codemp") = vgEmpresa : RsAdd.Rows(0)("anio") = vgAnio
                RsAdd.Rows(0)("sig_tip") = Trim(txtsig_tip.Text)
                RsAdd.Rows(0)("acu_tip") = Val(TxtIB.Text)
                RsAdd.Rows(0)("coditem") = Trim(txtItem.Text)
                RsAdd.Rows(0)("num_item") = num_item
                cod_tip = 1
            End If
            RsAdd.Rows(0)("cantidad") = Val(txtCant.Text)
            RsAdd.Rows(0)("caducidad") = FormatoFecha(dtFecha.Value)

            RsAdd.Rows(0)("fec_elabora") = FormatoFecha(FchElabora.Value)

            RsAdd.Rows(0)("lote_comercial") = Trim(TxtLoteComercial.Text)
            If cod_tip = 1 Then
                Insertar(RsAdd, "incaduc_detall")
            Else
                Actualizar(RsAdd, "incaduc_detall", sqlCondicion)
            End If
            ' Reloading also recomputes the total, which can disable CmdAgregar once the target is
            ' reached.
            LlenaGrid()
            limpiaCantidades()
        Catch ex As Exception
            Mensajes(ex.Message, 0)
        End Try


    End Sub
    Private Sub limpiaCantidades()
        txtCant.Text = ""
        TxtLoteComercial.Text = ""
        ' The date pickers go back to the current date instead of staying empty.
        dtFecha.Value = Now
        FchElabora.Value = Now
        txtItemGrid.Text = ""
        banUpGrid = False
        gridCaduc.Enabled = True
        cmdQuitar.Visible = False
    End Sub

    Private Sub gridCaduc_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridCaduc.CellContentClick

    End Sub
    Private Sub gridCaduc_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridCaduc.CellContentDoubleClick
        Dim num_item As String
        ' The grid stays locked until the edit is saved, deleted or cleared, so the row held in
        ' txtItemGrid cannot change under the inputs.
        gridCaduc.Enabled = False
        Dim ifila As Integer
        ifila = gridCaduc.SelectedCells.Item(0).RowIndex
        ' The index is clamped to 0 so a negative value cannot be used as a row index.
        If ifila < 0 Then
            ifila = 0
        End If

        Dim fec_elabora As String
        ' The stored text dates are assigned straight to the pickers' Value through implicit
        ' conversion, so they must parse as dates.
        fec_elabora = gridCaduc.Rows(ifila).DataBoundItem("fec_elabora").ToString.Trim
        FchElabora.Value = fec_elabora
        TxtLoteComercial.Text = gridCaduc.Rows(ifila).DataBoundItem("lote_comercial").ToString.Trim
        txtCant.Text = gridCaduc.Rows(ifila).DataBoundItem("cantidad").ToString.Trim
        dtFecha.Value = gridCaduc.Rows(ifila).DataBoundItem("caducidad").ToString.Trim
        txtItemGrid.Text = gridCaduc.Rows(ifila).DataBoundItem("num_item").ToString.Trim

        num_item = gridCaduc.Rows(ifila).DataBoundItem("num_item").ToString.Trim

        banUpGrid = True
        ' Adding is re-enabled even when the total is at the target, so an existing lot can be
        ' changed.
        CmdAgregar.Enabled = True
        cmdQuitar.Visible = True

    End Sub


    Private Sub txtCant_TextChanged(sender As Object, e As EventArgs) Handles txtCant.TextChanged

    End Sub
    Private Sub txtCant_Leave(sender As Object, e As EventArgs) Handles txtCant.Leave
        ' Leaving the quantity box re-applies the total rule, which can disable CmdAgregar again
        ' after a double-click enabled it.
        txtTotal_Change()
    End Sub

    Private Sub cmdQuitar_Click(sender As Object, e As EventArgs) Handles cmdQuitar.Click
        ' The row to delete is the one loaded by double-click, identified by its num_item in
        ' txtItemGrid.
        cad = "delete from incaduc_detall where  " & GetEmp("", 0, 0, "") & " " _
            & "and sig_tip = '" & Replace(Trim(txtsig_tip.Text), "'", "''") & "' " _
            & "and acu_tip = " & Val(TxtIB.Text) & " " _
            & "and coditem = '" & Replace(Trim(txtItem.Text), "'", "''") & "' " _
            & "and num_item =" & Val(txtItemGrid.Text) & " "
        EjecutarCadena(cad, 0)
        limpiaCantidades()
        LlenaGrid()
        cmdQuitar.Visible = False
    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        ' Every change is already written when it is made, so closing saves nothing more.
        Me.Close()
    End Sub
End Class
