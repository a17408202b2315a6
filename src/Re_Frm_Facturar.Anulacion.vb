' Voids, deletes and validates collection invoices (rerecauda rows) for the company in vgEmpresa
' by building SQL in the shared cad field and running it through EjecutarCadena, RetornaUnValor
' and RetornaTabla. Anular checks the cash-register state for the invoice date and asks for
' confirmation and an observation. It then resets the vehicle's last payment, sets the header and
' its srdetmovv movements to state 6, and reloads the header. ValidaPlacaVehicular rejects a plate
' already invoiced in the invoice date's year; otherwise it fills the detail text and returns the
' category cost.
Imports Npgsql
Partial Public Class Re_Frm_Facturar
    Inherits PrilaTor.FrmClase

    Private Sub Anular()
        ' Stops when both the key and the id number are empty, or when no invoice key is loaded.
        If TxtPk.Text.Trim.Length = 0 And Txtcedruc.Text.Length = 0 Then
            Exit Sub
        End If
        ' Val returns 0 for empty or non-numeric text, so a key such as "abc" also stops here; the
        ' check above stops only when both fields are empty.
        If Val(TxtPk.Text) = 0 Then
            Exit Sub
        End If
        Dim fecha As Date
        ' Declared without a type, so it holds whatever RetornaEstadoCaja returns and the
        ' comparison with 3 is late-bound.
        Dim nEstadoCaja
        Dim nEstado As Integer
        Dim sEstado As String
        Dim nNumFactura As Double
        Dim sInAnula As String

        fecha = Dttrcd_fecha.Value
        ' The register state is looked up for the invoice's own date, so a closed register on that
        ' day blocks the void even if today's register is open.
        nEstadoCaja = RetornaEstadoCaja(fecha)
        nEstado = 6
        sEstado = "Anular"
        If nEstadoCaja = 3 Then
            Mensajes("Caja Cerrada, no puede " & sEstado, 0)
            Exit Sub
        End If
        ' An answer of 7 cancels; any other return value goes on.
        If Mensajes("Desea Anular la factura?", 1) = 7 Then
            Exit Sub
        End If

        ' InputBox returns an empty string on Cancel, so cancelling is handled like a blank
        ' observation and nothing is written.
        sInAnula = InputBox("Digite la Observacion de la Anulación", "Anular Factura")
        If sInAnula.Trim.Length = 0 Then
            Mensajes("Debe ingresar una Observacion para la Anulación", 0)
            Exit Sub
        End If

        nNumFactura = Val(TxtPk.Text)
        ' The void date comes from vgFecha, not from the invoice date used for the register check.
        Dim XFecha = Funciones.FormatoFecha(vgFecha)

        ' The vehicle reset runs before the invoice update; with no plate loaded, only the invoice
        ' and its movements change.
        If TxtPlaca.Text.Trim.Length > 0 Then
            'actualizo el vehiculo 
            cad = "update revehiculos set vhc_ult_anio_pago = 0, vhc_ult_factura = '' 
            where vhc_placa = '" & TxtPlaca.Text.Trim.Replace("'", "''") & "' "
            EjecutarCadena(cad)
        End If

        ' Single quotes in the observation are doubled so the text stays inside its SQL literal,
        ' e.g. O'Neil becomes O''Neil.
        cad = "UPDATE rerecauda SET rcd_estado = " & nEstado & " , rcd_obser_anula = '" & sInAnula.Replace("'", "''") & "', rcd_fec_anula = '" & XFecha & "'
	    where rcd_codemp = '" & vgEmpresa & "'
	    and rcd_id = " & nNumFactura & " "
        EjecutarCadena(cad)

        ' Movements are matched by nro_recaudacion against the same number used as rcd_id, so they
        ' get the same state 6 as their header.
        cad = "Update srdetmovv SET estado = 6
            where codemp = '" & vgEmpresa & "'
            And nro_recaudacion = " & nNumFactura & ""
        EjecutarCadena(cad)
        'se refresca los datos 
        representa_datos_Cabecera(nNumFactura)
    End Sub

    Private Sub Txtrcd_id_TextChanged(sender As Object, e As EventArgs) Handles Txtrcd_id.TextChanged

    End Sub
    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub

    Private Sub Dttrcd_fecha_ValueChanged(sender As Object, e As EventArgs) Handles Dttrcd_fecha.ValueChanged

    End Sub
    Private Sub Label16_Click(sender As Object, e As EventArgs) Handles Label16.Click

    End Sub

    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click

    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click

    End Sub

    Private Sub Txtcedruc_nombre_TextChanged(sender As Object, e As EventArgs) Handles Txtcedruc_nombre.TextChanged

    End Sub

    Private Sub Txtcedruc_TextChanged(sender As Object, e As EventArgs) Handles Txtcedruc.TextChanged

    End Sub

    Private Sub Txtrcd_nro_factura_TextChanged(sender As Object, e As EventArgs) Handles Txtrcd_nro_factura.TextChanged

    End Sub

    Private Sub Txtrcd_puntoemision_TextChanged(sender As Object, e As EventArgs) Handles Txtrcd_puntoemision.TextChanged

    End Sub

    Private Sub Txtrcd_establecimiento_TextChanged(sender As Object, e As EventArgs) Handles Txtrcd_establecimiento.TextChanged

    End Sub

    ''' <summary>
    ''' Compares the record id with the company's highest rcd_id; e.g. with ids 10 to 15, only 15 in
    ''' states 0 to 2 shows the button, while 14, or 15 in state 3, hides it.
    ''' </summary>
    Private Sub verifica_ultimo_registro(nIdRcd As Decimal, nEstadoRegistro As Integer)
        Dim nUltimoRegistro
        cad = "Select MAX(rcd_id) As retorna From rerecauda Where rcd_codemp = '" & vgEmpresa & "'"
        nUltimoRegistro = RetornaUnValor(cad)
        ' Hidden first so each call starts from a hidden button before deciding.
        CmdEliminar.Visible = False
        If nUltimoRegistro = nIdRcd And nEstadoRegistro < 3 Then
            CmdEliminar.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Takes the key from TxtPk and asks for no confirmation itself; a zero or non-numeric key
    ''' deletes nothing.
    ''' </summary>
    Private Sub Eliminar()
        Dim nNumFactura As Double
        nNumFactura = Val(TxtPk.Text)
        If nNumFactura = 0 Then
            Exit Sub
        End If
        ' Detail rows are deleted first so the header is removed only after its details.
        cad = "DELETE From rerecauda_det Where rcd_codemp = '" & vgEmpresa & "' And rcd_id = " & nNumFactura & " "
        EjecutarCadena(cad)
        cad = "DELETE From rerecauda Where rcd_codemp = '" & vgEmpresa & "' And rcd_id = " & nNumFactura & " "
        EjecutarCadena(cad)
    End Sub

    ''' <summary>
    ''' Opens the customer dialog preset with the id number, then reloads customer data through
    ''' DatosCliente so the dialog's edits show on this form.
    ''' </summary>
    Private Sub BtnEditarDatos_Click(sender As Object, e As EventArgs) Handles BtnEditarDatos.Click
        If Txtcedruc.Text.Trim.Length = 0 Then
            Exit Sub
        End If


        Si_Frm_Ingreso_Modifica_Ciu.TxtCedRuc.Text = Txtcedruc.Text.Trim
        Si_Frm_Ingreso_Modifica_Ciu.ShowDialog()
        DatosCliente()
    End Sub

    ''' <summary>
    ''' Returns 0 when the plate is already invoiced that year, otherwise the category cost;
    ''' declared without a return type, so the result is an Object.
    ''' </summary>
    Private Function ValidaPlacaVehicular(sPlacaVehiculo As String)
        Dim XFechaActual
        Dim nAnioActual As Integer
        Dim sFacturaRegistrada As String
        Dim sUsuarioRegistro As String
        Dim sCadenaNumFactura
        Dim nValorCosto As Double

        ' The plate goes into TxtPlaca before validation and is cleared on rejection, so Anular
        ' only sees an accepted plate.
        TxtPlaca.Text = sPlacaVehiculo
        XFechaActual = Funciones.FormatoFecha(Dttrcd_fecha.Value)
        ' Only the year is compared, so any invoice in the same calendar year as Dttrcd_fecha
        ' counts as a duplicate, whatever its month.
        nAnioActual = DateTime.Parse(XFechaActual).Year
        sFacturaRegistrada = ""
        sUsuarioRegistro = ""
        sCadenaNumFactura = retorna_cadena_nro_factura("a")
        cad = "select b.nomb_usu, " & sCadenaNumFactura & " as factura 
        from rerecauda a
        left join usuarios b on a.cod_usu = b.cod_usu
        where a.rcd_estado <= 3 
        and a.rcd_placa = '" & sPlacaVehiculo.Replace("'", "''") & "' 
        and date_part('year',date(a.rcd_fecha)) = " & nAnioActual & " "
        ' Only the first row is read; invoices with rcd_estado above 3, such as those voided by
        ' Anular with state 6, do not block the plate.
        RsTmp = RetornaTabla(cad)

        If RsTmp.Rows.Count > 0 Then
            sFacturaRegistrada = RsTmp.Rows(0).Item("factura").ToString.Trim
            sUsuarioRegistro = RsTmp.Rows(0).Item("nomb_usu").ToString.Trim
        End If

        ' A row whose factura expression comes back empty is treated as not registered.
        If sFacturaRegistrada.ToString.Trim.Length > 0 Then
            Mensajes("La Placa seleccionada está registrada en " & vbCr &
                     "Factura: " & sFacturaRegistrada & vbCr &
                     "Usuario: " & sUsuarioRegistro & " ", 0)

            Txtrcd_detalle1.Text = ""
            TxtPlaca.Text = ""
            Return 0
        End If

        'devolver los valores a llenar para que la placa no se repita en el mismo año
        cad = "SELECT b.descrip as marca, c.descrip as clase , D.descrip as tipo, 
        e.descrip||case when a.vhc_color02 > 0 then ' / '||f.descrip else '' end as color, 
        a.vhc_anio_fabrica, 
        a.vhc_placa,
        a.vhc_categoria,
        g.telefon1 as costo
        FROM revehiculos a 
        left join tablas b on b.codtab = 108 and b.codigo > 0 and a.vhc_marca = b.codigo
        left join tablas c on c.codtab = 143 and c.codigo > 0 and a.vhc_clase = c.codigo
        left join tablas d on d.codtab = 144 and d.codigo > 0 and a.vhc_tipo = d.codigo
        left join tablas e on e.codtab = 141 and e.codigo > 0 and a.vhc_color01 = e.codigo
        left join tablas f on f.codtab = 141 and f.codigo > 0 and a.vhc_color02 = f.codigo
        left join tablas g on g.codtab =  41 and g.codigo > 0 and a.vhc_categoria = g.codigo
        where a.vhc_placa = '" & sPlacaVehiculo.Replace("'", "''") & "'"
        RsTmp = RetornaTabla(cad)
        Dim sDetalleRecaudacion As String
        ' Parts are joined with spaces and the plate is added after " - "; the second color
        ' appears after " / " only when vhc_color02 is above 0.
        sDetalleRecaudacion = RsTmp.Rows(0).Item("marca").ToString.Trim & " " &
                              RsTmp.Rows(0).Item("clase").ToString.Trim & " " &
                              RsTmp.Rows(0).Item("tipo").ToString.Trim & " " &
                              RsTmp.Rows(0).Item("color").ToString.Trim & " " &
                              RsTmp.Rows(0).Item("vhc_anio_fabrica").ToString.Trim & " - " &
                              RsTmp.Rows(0).Item("vhc_placa").ToString.Trim
        Txtrcd_detalle1.Text = sDetalleRecaudacion

        ' Val reads the leading number of telefon1, so non-numeric text yields 0, the same value
        ' returned for a rejected plate.
        nValorCosto = Val(RsTmp.Rows(0).Item("costo").ToString)

        Return nValorCosto
    End Function
    Private Sub Re_Frm_Facturar_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress

    End Sub

    Private Sub Re_Frm_Facturar_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

    End Sub


End Class
