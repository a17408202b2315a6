' Manages an invoice header in rerecauda and its item lines for the logged-in user. On load it
' reads system parameter 34 and the user's establishment and emission-point series. Creating a new
' header is refused while the user still has headers with a blank client and state below 3;
' otherwise the form is cleared and a header is created with key 0. Edit, save and cancel switch
' the editing controls through HabilitarLocal, and cancel reloads the stored header. TxtPk holds
' the current header key that every load, item and grid query depends on, and the shared cad text
' and result tables are overwritten by each query.
Imports System.Security.AccessControl
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Partial Public Class Re_Frm_Facturar
    Inherits FrmClase

    Private Sub Re_Frm_Facturar_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Dim nEvaluaServi As Object
        nEvaluaServi = RetornaParametroSistema(34) 'Parametro Servicios basicos
        ' The check box is ticked whenever parameter 34 is non-zero.
        chkvalidaTerDis.Checked = IIf(nEvaluaServi = 0, False, True)
        ' If the user has no series, the controls panel is hidden but loading still continues to
        ' set the VAT labels.
        RepresentaSerieUsuario() 'Representa serie que corresponde al usuario
        LblPorcentajeIVA.Text = "Subtotal " & vgPorcentajeIva & "%:"
        TxtPorcentajeIVA.Text = vgPorcentajeIva & "%"
    End Sub

    ''' <summary>
    ''' True enters editing: date, item search and removal, and data editing are enabled, while the
    ''' payment, address and work/service buttons take the opposite state and work only outside
    ''' editing. The client button is touched only while the grid is empty, so existing lines keep
    ''' the client locked.
    ''' </summary>
    Private Sub HabilitarLocal(bValorBoolean As Boolean)
        Dttrcd_fecha.Enabled = bValorBoolean
        If Grid1.Rows.Count = 0 Then
            Btncedruc.Enabled = bValorBoolean
        End If
        BtnBuscaItem.Enabled = bValorBoolean
        BtnQuitarItem.Enabled = bValorBoolean
        BtnFormaPago.Enabled = Not bValorBoolean
        BtnRegisDireccion.Enabled = Not bValorBoolean
        BtnRegisObraServi.Enabled = Not bValorBoolean
        BtnEditarDatos.Enabled = bValorBoolean
    End Sub

    Private Sub CmdNuevo_Click(sender As System.Object, e As System.EventArgs) Handles CmdNuevo.Click
        Nuevo()
    End Sub

    Private Sub Nuevo()
        ' Counts this user's headers that still have no client and a state below 3, i.e. created
        ' headers not yet used.
        cad = "Select CAST(count(*) As numeric(6)) As retorna 
        From rerecauda 
        Where Trim(cedruc) = '' 
        And rcd_estado < 3 
        and cod_usu = " & vgCodUsu & " "
        Dim nCuantos = RetornaUnValor(cad)
        ' Any such header blocks a new one and disables the class controls, so the pending header
        ' must be used first.
        If nCuantos > 0 Then
            Mensajes("Existen registros pendientes de utilizar, por favor revisar", 0)
            HabilitarClass(False)
            Exit Sub
        End If
        HabilitarLocal(True)
        ' Clearing runs first because it empties every control; the key, series and VAT text are
        ' then restored so the header created next starts from key 0 with the user's series.
        LimpiaObjetosFormulario(Me) 'limpio controles
        ' Resets the line discount total so the previous invoice's value does not carry over.
        nDescuentoFilas = 0
        TxtPk.Text = "0" 'limpio codigo de la tabla
        Txtrcd_establecimiento.Text = sRcdEstablecimiento 'sucursal
        Txtrcd_puntoemision.Text = sRcdPuntoEmision
        TxtPorcentajeIVA.Text = vgPorcentajeIva & "%"
        'Crear cabecera
        InsertaModificaCabecera()
    End Sub

    Private Sub CmdEditar_Click(sender As System.Object, e As System.EventArgs) Handles CmdEditar.Click
        Editar()
    End Sub

    Private Sub Editar()
        ' Val of empty text is 0, so editing needs a loaded header.
        Dim pk As Double = Val(TxtPk.Text)
        If pk = 0 Then Exit Sub
        HabilitarLocal(True)
    End Sub

    Private Sub CmdGrabar_Click(sender As System.Object, e As System.EventArgs) Handles CmdGrabar.Click
        Grabar()
    End Sub

    Private Sub Grabar()
        HabilitarLocal(False)
        InsertaModificaCabecera() 'Inserta o modifica la cabecera
    End Sub

    Private Sub CmdCancelar_Click(sender As System.Object, e As System.EventArgs) Handles CmdCancelar.Click
        Cancelar()
    End Sub

    Private Sub Cancelar()
        ' Discards unsaved edits by re-reading the header for the current key.
        HabilitarLocal(False)
        representa_datos_Cabecera(Val(TxtPk.Text))
    End Sub

    Private Sub RepresentaSerieUsuario()
        cad = "Select usu_serie as retorna FROM usuarios WHERE cod_usu = " & vgCodUsu & " "
        Dim usu_serie As String = RetornaUnValor(cad)
        If usu_serie.ToString().Trim().Length = 0 Then
            Mensajes("El usuario no tiene asignado el Establecimiento - Punto de Emisión, Comunique al Administrador del Sistema", 0)
            PnlControles.Visible = False
            Exit Sub
        End If
        ' The series is read by fixed positions: characters 0–2 are the establishment and 4–6 the
        ' emission point, e.g. "001-002" gives "001" and "002"; a series shorter than 7 characters
        ' makes Substring throw.
        sRcdEstablecimiento = usu_serie.Substring(0, 3)
        sRcdPuntoEmision = usu_serie.Substring(4, 3)
        Txtrcd_establecimiento.Text = sRcdEstablecimiento
        Txtrcd_puntoemision.Text = sRcdPuntoEmision
    End Sub

    Private Sub Btncedruc_Click(sender As System.Object, e As System.EventArgs) Handles Btncedruc.Click
        SiFrmCiuBuscar.ShowDialog() 'Carga Formulario
        Dim sValor As String = SiFrmCiuBuscar.Tag
        SiFrmCiuBuscar.Close() 'Cierra Formulario
        ' The search form returns the selected identifier through its Tag; an empty value means
        ' nothing was chosen.
        If sValor.ToString.Length = 0 Then Exit Sub 'No se ha seleccionado nada
        Txtcedruc.Text = sValor 'Asigna al Objeto
        Txtcedruc_nombre.Text = RetornaNobreCiu(Txtcedruc.Text.Trim()) 'Nombre del Cliente
        DatosCliente()
    End Sub

    Private Sub DatosCliente()
        ' Only the check box is reset here; the text fields keep their values when the client is
        ' not found.
        chkTerceraEdad.Checked = False
        Dim sCedRuc As String = Txtcedruc.Text.Trim()
        cad = "SELECT a.descrip, a.rucoced, a.direcci, a.telefon1, a.email1, b.porcen_exonera 
	    FROM ciu a
	    left join reciuexonera b on a.cedruc = b.cedruc 
	    WHERE a.codemp = '" & vgEmpresa & "'
	    AND a.cedruc <> '' 
	    AND a.cedruc = '" & sCedRuc.Replace("'", "''") & "'"
        RsTmp = RetornaTabla(cad)
        If RsTmp.Rows.Count > 0 Then
            Txtdirecci.Text = RsTmp.Rows(0).Item("direcci").ToString().Trim()
            Txttelefon1.Text = RsTmp.Rows(0).Item("telefon1").ToString().Trim()
            Txtemail1.Text = RsTmp.Rows(0).Item("email1").ToString().Trim()
            'Datos Exonerados
            Txtporcen_exonera.Text = Val(RsTmp.Rows(0).Item("porcen_exonera").ToString().Trim())
            Dim nTieneDescuentoergeeddisc = TerceraEdadDiscapacitad(sCedRuc)
            Dim sRespuestadescuentc As String = ""
            If nTieneDescuentoergeeddisc > 0 Then chkTerceraEdad.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Returns 0 for no benefit, 1 for age 65 or more only, 2 for disability flag 1 only, and 3 for
    ''' both; e.g. age 70 with flag 0 gives 1.
    ''' </summary>
    Private Function TerceraEdadDiscapacitad(ByVal sNroCedula As String)
        Dim nRet As Integer = 0
        cad = "SELECT CAST(calculo_edad(cast(now() as character(10)), case when fechanac = '' OR fechanac is null then CAST(now() as character(10)) else fechanac end, 1) as numeric(4)) as edad, discapacidad  
        FROM ciu_adi 
        where codemp = '" & vgEmpresa & "'  
        and cedruc = '" & sNroCedula.Replace("'", "''") & "'"
        RsTmp = RetornaTabla(cad)
        If RsTmp.Rows.Count > 0 Then
            If RsTmp.Rows(0).Item("edad") >= 65 Or RsTmp.Rows(0).Item("discapacidad") = 1 Then
                If RsTmp.Rows(0).Item("edad") >= 65 And RsTmp.Rows(0).Item("discapacidad") = 1 Then
                    nRet = 3
                Else
                    If RsTmp.Rows(0).Item("edad") >= 65 Then
                        nRet = 1
                    Else
                        nRet = 2
                    End If
                End If
            End If
        End If
        Return nRet
    End Function

    Private Sub BtnBuscaItem_Click(sender As System.Object, e As System.EventArgs) Handles BtnBuscaItem.Click
        Dim Pk As Double = Val(TxtPk.Text)
        ' Items can only be added to an existing header that has a client.
        If Pk = 0 Then Exit Sub
        If Txtcedruc.Text.Trim().Length = 0 Then
            Mensajes("Debe seleccionar un Cliente", 0)
            Exit Sub
        End If
        Dim nValor As Double
        '*****Carga Formulario****
        Re_Frm_Buscar_Rubro.TxtRcdId.Text = TxtPk.Text
        Re_Frm_Buscar_Rubro.ShowDialog()
        '*************
        nValor = Val(Re_Frm_Buscar_Rubro.Tag)
        Re_Frm_Buscar_Rubro.Close() 'Cierra Formulario
        If nValor = 0 Then Exit Sub 'No se ha seleccionado nada
        'Ingresar detalle
        InsertaDetalle(nValor)
        llenaGrid() 'Llena grid
    End Sub

    Private Sub representa_datos_Cabecera(ByVal nRcdId As Decimal)
        'Purpose:Representa datos de la cabecera
        Pnlrcb_obser_anula.Visible = False 'Visible en False
        ' If no row matches, the fields keep their previous values but the refreshes below still
        ' run for the given key.
        cad = "select * from rerecauda where rcd_codemp = '" & vgEmpresa & "' and rcd_id = " & nRcdId & " "
        RsCad = RetornaTabla(cad)
        If RsCad.Rows.Count > 0 Then
            TxtPk.Text = nRcdId
            Txtrcd_id.Text = nRcdId
            TxtEstado.Text = RsCad.Rows(0)("rcd_estado").ToString()
            Dttrcd_fecha.Value = RsCad.Rows(0)("rcd_fecha").ToString()
            Txtrcd_nro_factura.Text = RsCad.Rows(0)("rcd_nro_factura").ToString()
            Txtcedruc.Text = RsCad.Rows(0)("cedruc").ToString()
            Txtcedruc_nombre.Text = RetornaNombreCiu(Txtcedruc.Text.Trim())
            Txtclaveacceso.Text = RsCad.Rows(0)("claveacceso").ToString()
            Txtfecha_autoriza.Text = RsCad.Rows(0)("fecha_autoriza").ToString()
            Txtrcd_detalle1.Text = RsCad.Rows(0)("rcd_detalle1").ToString()
            Txtrcd_obser_anula.Text = RsCad.Rows(0).Item("rcd_obser_anula").trim()
            If Txtrcd_obser_anula.Text.Trim().Length > 0 Then Pnlrcb_obser_anula.Visible = True
            'Placa
            TxtPlaca.Text = RsCad.Rows(0).Item("rcd_placa").ToString().Trim()
            ' Int drops any decimals of the stored rate, e.g. 12.00 shows as "12%".
            Dim nPorcenIva As Integer = Int(Val(RsCad.Rows(0).Item("rcd_porceniva")))
            TxtPorcentajeIVA.Text = nPorcenIva.ToString() & "%"
            TxtRcd_valor_def.Text = FormatoNumeroSepara(RsCad.Rows(0)("rcd_valor_def").ToString(), vgDecimales)
            Txtrcd_valor_coniva.Text = FormatoNumeroSepara(RsCad.Rows(0)("rcd_valor_coniva").ToString(), vgDecimales)
            Txtrcd_valor_siniva.Text = FormatoNumeroSepara(RsCad.Rows(0)("rcd_valor_siniva").ToString(), vgDecimales)
            Txtrcd_valor_noobjiva.Text = FormatoNumeroSepara(RsCad.Rows(0)("rcd_valor_noobjiva").ToString(), vgDecimales)
            Txtrcd_valor_exentoiva.Text = FormatoNumeroSepara(RsCad.Rows(0)("rcd_valor_exentoiva").ToString(), vgDecimales)
            Txtrcd_Descuento.Text = FormatoNumeroSepara(RsCad.Rows(0)("rcd_descuento").ToString(), vgDecimales)
            ' Sums, per line, rdd_valor minus rdd_valor_uni times quantity, using rdd_valor_uni
            ' when rdd_valor is 0 so such lines add nothing; e.g. value 10, unit 8, quantity 3
            ' gives 6. Nvl turns the null sum of a header without lines into 0.
            nDescuentoFilas = Nvl(RetornaTablaParametros("select sum((case when rdd_valor = 0 then rdd_valor_uni else rdd_valor end - rdd_valor_uni) * rdd_cantidad) from rerecauda_det where rcd_codemp = @codemp and rcd_id = @id",
                New Npgsql.NpgsqlParameter("@codemp", vgEmpresa), New Npgsql.NpgsqlParameter("@id", nRcdId)).Rows(0)(0), 0)
            Txtrcd_valor_iva.Text = FormatoNumeroSepara(RsCad.Rows(0)("rcd_valor_iva").ToString(), vgDecimales)
            Txtrcd_valor.Text = FormatoNumeroSepara(RsCad.Rows(0)("rcd_valor").ToString(), vgDecimales)
        End If
        llenaGrid()
        RepresentaFormaPago()
        VerificaEstado()
        RepresentaDireccion()
        ' The state passed comes from TxtEstado, which keeps its previous text when the header was
        ' not found.
        verifica_ultimo_registro(nRcdId, Val(TxtEstado.Text))
        ' Runs last so the client details follow the cedruc just loaded.
        DatosCliente()
    End Sub

    'Carga Gridview
    Private Sub llenaGrid()
        'Purpose: Carga Gridview
        Dim LocalId As String
        LocalId = TxtPk.Text
        'Ajustar el largo del grid para cuando no hay datos
        Grid1.DataSource = Nothing
        ' Lines with a non-zero VAT percent get a "(*)" prefix on the name, and the total without
        ' VAT is quantity times unit value rounded to vgDecimales places, e.g. 3 × 8.5 gives 25.50
        ' with 2 decimals.
        cad = "select a.rbr_id, 
        case when a.rdd_porcen_iva = 0 then b.rbr_nombre else '(*)'||b.rbr_nombre end as rbr_nombre, 
        a.rdd_cantidad, a.rdd_valor, a.rdd_porcen_desc, a.rdd_valor_uni, 
        CAST(a.rdd_cantidad * a.rdd_valor_uni as numeric(14," & vgDecimales & ")) as rdd_total_siniva, 
	    a.rdd_secuen, b.rbr_nosuma, b.id_rubtasa, b.id_rubprin 
	    from rerecauda_det a
	    left join rerubros_v b on a.rbr_id = b.rbr_id
	    where a.rcd_codemp = '" & vgEmpresa & "'
	    and a.rcd_id = " & LocalId & " 
        order by a.rdd_secuen"
        RsDet = RetornaTabla(cad)
        If RsDet.Rows.Count > 0 Then
            Grid1.DataSource = RsDet
        End If
        InitGrid(Grid1)
        Btncedruc.Enabled = True
        ' Once lines exist the client can no longer be changed, so items stay tied to the client
        ' they were added for.
        If Grid1.Rows.Count > 0 Then
            Btncedruc.Enabled = False
        End If
    End Sub

    Private Sub InitGrid(ObjGrid As DataGridView) 'inicia Grid
        ' Each entry is width, caption and format, matched by position to the 11 columns of the
        ' llenaGrid query, so P.UNIT. shows rdd_valor and VALOR shows rdd_valor_uni; zero-width
        ' entries keep secuen, nosuma, id_rubtasa and id_rubprin hidden but available in the rows.
        vgHeader = {{50, "CÓDIGO", "N0"}, {380, "DESCRIPCION", "S"}, {90, "CANTIDAD", "N2"}, {90, "P.UNIT.", "N2"}, _
            {90, "%DESC.", "N2"}, {90, "VALOR", "N4"}, {90, "TOTAL", "N4"}, {0, "secuen", "N2"}, {0, "nosuma", "N2"}, {0, "id_rubtasa", "N2"}, {0, "id_rubprin", "N2"}}
        'Envio Posicion campo, suma ceros, cantidad decimales a obviar (veces se necesita obviar los 2 decimales cuando un valor es 0)
        Funciones.InitGrid(ObjGrid, vgHeader, 7, 0, 0, 0)
    End Sub

End Class
