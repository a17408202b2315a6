''' <summary>
''' Looks up a vehicle by plate, shows its stored data, and lets the user create or update that
''' record. Load, the plate's Leave event and the save button all route through DatosVehiculo: it
''' clears the fields, loads the row, and then either locks the form or opens it for a new entry.
''' TxtEditar sets the mode: 0 locks a found record, 1 keeps it editable, and 2 locks it and hides
''' save and clear. VerificaDatos runs after most field changes and is the only gate that enables
''' CmdAceptar; IngresaModificaDatos writes the fields back.
''' </summary>
Public Class Re_Frm_Ingreso_Vehiculos
    Private Sub Re_Frm_Ingreso_Vehiculos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The combos are filled before any record loads, because DatosVehiculo selects items by
        ' SelectedValue and needs the lists already in place.
        CargarCombos(Cmbvhc_categoria, 41, 0, "", 0, 0)
        CargarCombos(Cmbvhc_clase, 143, 0, "", 0, 0)
        CargarCombos(Cmbvhc_tipo, 144, 0, "", 0, 0)
        CargarCombos(Cmbvhc_color01, 141, 0, "", 0, 0)
        CargarCombos(Cmbvhc_color02, 141, 0, "", 0, 0)
        Txtvhc_placa.Select()
        ' A plate filled in before the form opens is looked up at once and locked. Mode 1 then
        ' enables the fields again, because DatosVehiculo leaves them as they were for that mode.
        If Txtvhc_placa.Text.ToString.Trim.Length > 0 Then
            DatosVehiculo(Txtvhc_placa.Text.ToString.Trim)
            Txtvhc_placa.Enabled = False
            If Val(TxtEditar.Text) = 1 Then
                HabilitarLocal(True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Toggles every data field and catalog button at once. The plate box, CmdAceptar and
    ''' BtnLimpiar are handled separately by the callers.
    ''' </summary>
    Private Sub HabilitarLocal(ByVal bValorBoolean As Boolean)
        Txtvhc_anio_fabrica.Enabled = bValorBoolean
        Cmbvhc_categoria.Enabled = bValorBoolean
        Txtvhc_marca.Enabled = bValorBoolean
        Txtvhc_marcaNombre.Enabled = bValorBoolean
        Cmbvhc_clase.Enabled = bValorBoolean
        Btnvhc_clase.Enabled = bValorBoolean
        Cmbvhc_tipo.Enabled = bValorBoolean
        Btnvhc_tipo.Enabled = bValorBoolean
        Txtvhc_nro_motor.Enabled = bValorBoolean
        Txtvhc_nro_chasis.Enabled = bValorBoolean
        Cmbvhc_color01.Enabled = bValorBoolean
        Cmbvhc_color02.Enabled = bValorBoolean
        Btnvhc_color01.Enabled = bValorBoolean
        Txtvhc_observacion.Enabled = bValorBoolean
        Btnvhc_marca.Enabled = bValorBoolean
    End Sub

    Private Sub Txtvhc_placa_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txtvhc_placa.TextChanged

    End Sub

    ''' <summary>
    ''' Leaving a blank plate does nothing. Any other plate triggers a lookup and locks the plate
    ''' box, so the key cannot change until BtnLimpiar re-enables it.
    ''' </summary>
    Private Sub Txtvhc_placa_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txtvhc_placa.Leave
        If Txtvhc_placa.Text.Trim.Length = 0 Then Exit Sub
        DatosVehiculo(Txtvhc_placa.Text.Trim)
        Txtvhc_placa.Enabled = False
    End Sub

    ''' <summary>
    ''' Quotes in the plate are doubled before it goes into the SQL literal, so O'HARA becomes
    ''' 'O''HARA'. The left join keeps vehicles whose make code has no matching name row; Nvl then
    ''' supplies an empty name.
    ''' </summary>
    Private Sub DatosVehiculo(ByVal sVhcPlaca As String)
        LimpiarDastos()
        cad = "select b.descrip as marca, a.* " _
        & vbCrLf & "        from revehiculos a " _
        & vbCrLf & "        left join tablas b on b.codtab = 108 and b.codigo > 0 and a.vhc_marca = b.codigo " _
        & vbCrLf & "        where a.vhc_placa = '" & Replace(sVhcPlaca, "'", "''") & "'"
        RsSql = Bdd.RetornaTabla(cad)
        If RsSql.Rows.Count > 0 Then
            Txtvhc_anio_fabrica.Text = RsSql.Rows(0)("vhc_anio_fabrica")
            Cmbvhc_categoria.SelectedValue = RsSql.Rows(0)("vhc_categoria")
            Txtvhc_marca.Text = RsSql.Rows(0)("vhc_marca")
            Txtvhc_marcaNombre.Text = Nvl(RsSql.Rows(0)("marca"), "")
            Cmbvhc_clase.SelectedValue = RsSql.Rows(0)("vhc_clase")
            Cmbvhc_tipo.SelectedValue = RsSql.Rows(0)("vhc_tipo")
            Txtvhc_nro_motor.Text = RsSql.Rows(0)("vhc_nro_motor")
            Txtvhc_nro_chasis.Text = RsSql.Rows(0)("vhc_nro_chasis")
            Cmbvhc_color01.SelectedValue = RsSql.Rows(0)("vhc_color01")
            Cmbvhc_color02.SelectedValue = RsSql.Rows(0)("vhc_color02")
            Txtvhc_observacion.Text = Nvl(RsSql.Rows(0)("vhc_observacion"), "")
            ' The stored change counter is kept on screen so the next save can write it plus one.
            txtnroCambios.Text = Val(Nvl(RsSql.Rows(0)("vhc_nro_cambios"), 0))

            ' Mode 1 falls through with no change, so the fields stay as they were and the record
            ' remains editable.
            If Val(TxtEditar.Text) = 0 Then
                HabilitarLocal(False)
                CmdAceptar.Enabled = False
            Else
                If Val(TxtEditar.Text) = 2 Then
                    HabilitarLocal(False)
                    CmdAceptar.Visible = False
                    BtnLimpiar.Visible = False
                End If
            End If

        Else
            ' No row was found, so this is a new plate. The fields open for entry, and validation
            ' sets the save button from the cleared values, which leaves it disabled.
            HabilitarLocal(True)
            VerificaDatos()
        End If
    End Sub

    ''' <summary>
    ''' The default of 0 keeps the plate, which is how DatosVehiculo clears the other fields without
    ''' losing the key it is about to search. A value of 1 also empties the plate and unlocks it for
    ''' a new search.
    ''' </summary>
    Private Sub LimpiarDastos(Optional ByVal habilitaPlaca As Integer = 0)
        If habilitaPlaca = 1 Then
            Txtvhc_placa.Enabled = True
            Txtvhc_placa.Text = ""
        End If

        Txtvhc_anio_fabrica.Text = 0
        Cmbvhc_categoria.SelectedValue = 0
        Txtvhc_marca.Text = ""
        Txtvhc_marcaNombre.Text = ""
        Cmbvhc_clase.SelectedValue = 0
        Cmbvhc_tipo.SelectedValue = 0
        Txtvhc_nro_motor.Text = ""
        Txtvhc_nro_chasis.Text = ""
        Cmbvhc_color01.SelectedValue = 0
        Cmbvhc_color02.SelectedValue = 0D
        Txtvhc_observacion.Text = ""
        ' Resetting the counter to 0 makes the first save of a new plate store 1.
        txtnroCambios.Text = 0

    End Sub

    Private Sub CmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAceptar.Click
        ' A reply of 7 from the confirmation cancels without saving.
        If Mensajes("Se guararán los datos, desea continuar?", 1) = 7 Then Exit Sub
        IngresaModificaDatos()
        ' Reloading shows what was stored and refreshes the change counter. In mode 0 this also
        ' locks the fields again.
        DatosVehiculo(Txtvhc_placa.Text.Trim)
        CmdAceptar.Enabled = False
    End Sub

    ''' <summary>
    ''' Works as an upsert. A missing plate is first inserted with zeroed payment fields and
    ''' counter, and then every editable column is written through an update keyed on the same
    ''' plate. Each save raises vhc_nro_cambios by one over the value shown on screen.
    ''' </summary>
    Private Sub IngresaModificaDatos()
        Dim sVhcPlaca As String = Txtvhc_placa.Text.Trim
        sql = "select * from revehiculos where vhc_placa = '" & Replace(sVhcPlaca, "'", "''") & "' "
        RsAdd = Bdd.RetornaTabla(sql)
        ' After the insert, the same row object is reused. The assignments below apply to it,
        ' whether it was just inserted or fetched.
        If RsAdd.Rows.Count = 0 Then
            RsAdd.Rows.Add()
            RsAdd.Rows(0)("vhc_placa") = Txtvhc_placa.Text.Trim
            RsAdd.Rows(0)("vhc_ult_anio_pago") = 0
            RsAdd.Rows(0)("vhc_ult_factura") = ""
            RsAdd.Rows(0)("vhc_nro_cambios") = 0
            Bdd.Insertar(RsAdd, "revehiculos")
        End If
        RsAdd.Rows(0)("vhc_anio_fabrica") = Val(Txtvhc_anio_fabrica.Text)
        RsAdd.Rows(0)("vhc_categoria") = Cmbvhc_categoria.SelectedValue
        ' Val turns a blank or non-numeric make code into 0.
        RsAdd.Rows(0)("vhc_marca") = Val(Txtvhc_marca.Text)
        RsAdd.Rows(0)("vhc_clase") = Cmbvhc_clase.SelectedValue
        RsAdd.Rows(0)("vhc_tipo") = Cmbvhc_tipo.SelectedValue
        RsAdd.Rows(0)("vhc_nro_motor") = Txtvhc_nro_motor.Text.Trim
        RsAdd.Rows(0)("vhc_nro_chasis") = Txtvhc_nro_chasis.Text.Trim
        RsAdd.Rows(0)("vhc_color01") = Cmbvhc_color01.SelectedValue
        RsAdd.Rows(0)("vhc_color02") = Cmbvhc_color02.SelectedValue
        RsAdd.Rows(0)("vhc_observacion") = Txtvhc_observacion.Text.Trim
        RsAdd.Rows(0)("vhc_nro_cambios") = Val(txtnroCambios.Text) + 1
        Bdd.Actualizar(RsAdd, "revehiculos", " where vhc_placa = '" & Replace(sVhcPlaca, "'", "''") & "' ")
    End Sub


    Private Sub Btnvhc_marca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnvhc_marca.Click
        ' The catalog dialog returns the chosen code through its Tag. Zero, or a Tag that is not
        ' numeric, means nothing was chosen and the current make is kept.
        SiFrmBuscarCatalogo.TxtCodTab.Text = 108
        SiFrmBuscarCatalogo.ShowDialog()
        Dim ic As Double = Val(SiFrmBuscarCatalogo.Tag)
        SiFrmBuscarCatalogo.Close()
        If ic = 0 Then Exit Sub
        Txtvhc_marca.Text = ic
        ' The make name is looked up again from the code instead of being copied from the dialog.
        Txtvhc_marcaNombre.Text = Bdd.RetornaNombreTablas(108, CInt(Val(Txtvhc_marca.Text)), "")
        VerificaDatos()
    End Sub

    ''' <summary>
    ''' The save button is enabled only when the plate, category, year, make, class, type and first
    ''' color all hold non-zero values. Motor, chassis, second color and notes are optional.
    ''' </summary>
    Private Sub VerificaDatos()
        Try
            CmdAceptar.Enabled = True
            Dim sw As Boolean = True
            If Txtvhc_placa.Text.Length = 0 Then sw = False
            If Cmbvhc_categoria.SelectedValue = 0 Then sw = False
            If Val(Txtvhc_anio_fabrica.Text) = 0 Then sw = False
            If Val(Txtvhc_marca.Text) = 0 Then sw = False
            If Cmbvhc_clase.SelectedValue = 0 Then sw = False
            If Cmbvhc_tipo.SelectedValue = 0 Then sw = False
            If Cmbvhc_color01.SelectedValue = 0 Then sw = False
            CmdAceptar.Enabled = sw
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Txtvhc_placa_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txtvhc_placa.KeyPress
        ' Enter is turned into Tab to move to the next field. On the plate box this leaves the
        ' field and so starts the lookup in Txtvhc_placa_Leave.
        If e.KeyChar = Chr(13) Then Windows.Forms.SendKeys.Send("{TAB}")
    End Sub

    Private Sub Txtvhc_anio_fabrica_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txtvhc_anio_fabrica.KeyPress
        If e.KeyChar = Chr(13) Then Windows.Forms.SendKeys.Send("{TAB}")
    End Sub


    Private Sub Txtvhc_nro_motor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txtvhc_nro_motor.KeyPress
        If e.KeyChar = Chr(13) Then Windows.Forms.SendKeys.Send("{TAB}")
    End Sub

    Private Sub Txtvhc_nro_chasis_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txtvhc_nro_chasis.KeyPress
        If e.KeyChar = Chr(13) Then Windows.Forms.SendKeys.Send("{TAB}")
    End Sub

    Private Sub Txtvhc_observacion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txtvhc_observacion.KeyPress
        If e.KeyChar = Chr(13) Then Windows.Forms.SendKeys.Send("{TAB}")
    End Sub

    Private Sub Txtvhc_anio_fabrica_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txtvhc_anio_fabrica.Leave
        VerificaDatos()
    End Sub

    ''' <summary>
    ''' Motor and chassis are not required, but leaving them still re-runs validation, so the button
    ''' state stays current.
    ''' </summary>
    Private Sub Txtvhc_nro_motor_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txtvhc_nro_motor.Leave
        VerificaDatos()
    End Sub

    Private Sub Txtvhc_nro_chasis_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txtvhc_nro_chasis.Leave
        VerificaDatos()
    End Sub

    Private Sub Txtvhc_observacion_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txtvhc_observacion.Leave
        VerificaDatos()
    End Sub

    Private Sub BtnLimpiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLimpiar.Click
        ' Passing 1 also clears and unlocks the plate, so a new lookup can begin.
        LimpiarDastos(1)
        Txtvhc_placa.Select()
    End Sub

    Private Sub Cmbvhc_color01_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmbvhc_color01.SelectedIndexChanged
        VerificaDatos()
    End Sub

    Private Sub Cmbvhc_clase_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmbvhc_clase.SelectedIndexChanged
        VerificaDatos()
    End Sub

    Private Sub Cmbvhc_tipo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmbvhc_tipo.SelectedIndexChanged
        VerificaDatos()
    End Sub

    Private Sub Cmbvhc_color02_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmbvhc_color02.SelectedIndexChanged
        VerificaDatos()
    End Sub


    Private Sub Txtvhc_anio_fabrica_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txtvhc_anio_fabrica.TextChanged

    End Sub

    ''' <summary>
    ''' Selection changes re-run validation. These events also fire while the combos are filled or
    ''' cleared, so the button state follows every reload.
    ''' </summary>
    Private Sub Cmbvhc_categoria_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmbvhc_categoria.SelectedIndexChanged
        VerificaDatos()
    End Sub

    Private Sub Btnvhc_clase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnvhc_clase.Click
        ' Opens the table editor for the class list. The combo is reloaded afterwards so that
        ' entries added there can be picked.
        SiFrmTablasGeneralesDetalle.TxtPk.Text = 143
        SiFrmTablasGeneralesDetalle.ShowDialog()
        CargarCombos(Cmbvhc_clase, 143, 0, "", 0, 0)
    End Sub

    Private Sub Btnvhc_tipo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnvhc_tipo.Click
        SiFrmTablasGeneralesDetalle.TxtPk.Text = 144
        SiFrmTablasGeneralesDetalle.ShowDialog()
        CargarCombos(Cmbvhc_tipo, 144, 0, "", 0, 0)
    End Sub

    Private Sub Btnvhc_color01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnvhc_color01.Click
        ' Both color combos read the same list, so editing it reloads both of them.
        SiFrmTablasGeneralesDetalle.TxtPk.Text = 141
        SiFrmTablasGeneralesDetalle.ShowDialog()
        CargarCombos(Cmbvhc_color01, 141, 0, "", 0, 0)
        CargarCombos(Cmbvhc_color02, 141, 0, "", 0, 0)
    End Sub
End Class
