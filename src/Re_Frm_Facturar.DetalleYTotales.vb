' Adds charge lines to an invoice, recomputes the invoice totals from those lines, and saves the
' invoice header with a number taken from a per-series counter. InsertaDetalle reads the item's
' rerubros row and may ask for a plate or a price. It applies the senior and exoneration
' reductions and VAT, inserts one rerecauda_det row, then calls ActualizaTotales, which sums every
' row of the header in TxtPk into the form's total boxes. InsertaModificaCabecera runs
' ActualizaTotales first and copies those boxes into rerecauda. When no header row exists yet, it
' creates one with a new id and a number from prg_retorna_secuencia. The field nDescuentoFilas
' carries the row-derived discount from one ActualizaTotales call to the next, so the single
' discount box can show the combined amount while the typed part is still recovered.
Option Strict Off

Imports System.Data
Imports Npgsql
Imports PrilaTor.Funciones
Imports PrilaTor.Bdd


Partial Public Class Re_Frm_Facturar
    Inherits FrmClase

    ' The part of Txtrcd_Descuento that ActualizaTotales took from the detail rows.
    Dim nDescuentoFilas As Double

    ''' <summary>
    ''' Takes the first rerubros row for the item id, so an id with no row throws at Rows(0). The
    ''' base value comes from ValidaPlacaVehicular when the item needs a plate, and from rbr_valor
    ''' otherwise.
    ''' </summary>
    Private Sub InsertaDetalle(ByVal nRbrId As Decimal)
        Dim dValorRubro As Double = 0
        Dim dValor As Double = 0
        cad = "select * from rerubros where rbr_id = " & nRbrId & " "
        Dim dt As DataTable = RetornaTabla(cad)
        Dim nPedePlaca As Double = dt.Rows(0)("rbr_pide_placa")
        If nPedePlaca = 1 Then
            '-----
            '-----Validaciones ingreso de placas, de acuerdo a parametro de la tabla RERUBROS
            '-----Reglas
            '    Si el parámetro RBR_PIDE_PLACA=1 entonces solicite que Placa Vehicular REQUERIDA
            '    Si el parámetro RBR_PIDE_PLACA=0 que no solicite placa
            Dim RetornaPlaca As Object
            ' TxtRetornar is set before the dialog opens, and the chosen plate comes back through
            ' the dialog's Tag; an empty plate stops here with a message and nothing is written.
            Re_Frm_Buscar_Vehiculo.TxtRetornar.Text = "1"
            Re_Frm_Buscar_Vehiculo.ShowDialog()
            RetornaPlaca = Re_Frm_Buscar_Vehiculo.Tag
            Re_Frm_Buscar_Vehiculo.Close()
            If RetornaPlaca.ToString.Trim.Length = 0 Then
                Mensajes("Debe seleccionar una Placa Vehicular", vbOKOnly)
                Exit Sub
            End If
            ' The returned amount becomes the item's value; zero ends the method without adding a
            ' row.
            dValorRubro = ValidaPlacaVehicular(RetornaPlaca)

            If dValorRubro = 0 Then
                Exit Sub
            End If
            dValor = dValorRubro
            '-----
            '-----Fin validaciones ingreso de placas.
        Else
            dValor = dt.Rows(0).Item("rbr_valor")
        End If

        '----------------------------------------


        Dim objTerceraedad, nIdRubTasa As Object
        Dim dTasa, exonera, pExonera As Double
        Dim nValorTasa As Double
        'BUSCA EL VALOR DE LA TASA A EJECUTAR Y PRECIO


        objTerceraedad = dt.Rows(0).Item("rbr_valida_td")
        ' id_rubtasa names a linked item that is computed through CalculaAvalo once this row is
        ' stored; a null becomes 0, meaning no linked item.
        nIdRubTasa = Funciones.Nvl(dt.Rows(0).Item("id_rubtasa"), 0)
        dTasa = Funciones.Nvl(dt.Rows(0).Item("rbr_tasa"), 0)

        'LE QUEMO EL VALOR DE LA TASA A EJECUTAR
        If dt.Rows(0).Item("rbr_cambia_val") = 0 Then   'NO CAMBIA EL VALOR
            nValorTasa = dValor
        Else
            Dim nuevoValor As Double
            ' Val turns blank or non-numeric input into 0, which aborts. A typed price replaces
            ' dValor too, so rdd_valor stores the typed amount rather than rbr_valor.
            nuevoValor = Val(InputBox("Digite el costo para el Ítem", "PrilaTor V2", dValor))
            If nuevoValor = 0 Then
                Mensajes("Debe ingresar el costo del Ítem", vbOKOnly)
                Exit Sub
            End If
            nValorTasa = nuevoValor
            dValor = nValorTasa
        End If

        ' exonera_valor equal to 1 marks the item as eligible for the exoneration percent typed on
        ' the form.
        exonera = Val(dt.Rows(0).Item("exonera_valor"))
        pExonera = Val(Txtporcen_exonera.Text)

        ' A zero price with a positive rbr_tasa means the charge comes from a rate, so
        ' CalculaAvalo handles it and only the grid is refreshed; this branch writes no row here
        ' and does not call ActualizaTotales.
        If nValorTasa = 0 And Val(dt.Rows(0).Item("rbr_tasa")) > 0 Then
            CalculaAvalo(nRbrId, dt)
            llenaGrid()
        Else        'Calculo de Tabla
            ' The senior halving happens before the exoneration. Example: 20.00 halves to 10.00; a
            ' 10 percent exoneration then gives a discount of 1.00 and a price of 9.00.
            If objTerceraedad > 0 And chkTerceraEdad.Checked = True Then      'Tercera Edad se calcula 50%
                nValorTasa = nValorTasa * 0.5
            End If

            Dim dPorcentajeDescuento As Double
            Dim dValordescuento As Double

            dValordescuento = 0
            dPorcentajeDescuento = 0

            If exonera = 1 And pExonera > 0 Then
                ' The discount is rounded to two decimals before it is subtracted, so the stored
                ' rdd_descuento plus rdd_valor_uni equals the price before exoneration.
                dValordescuento = Round(nValorTasa * (pExonera / 100), 2)
                nValorTasa = Round(nValorTasa - dValordescuento, 2)
                dPorcentajeDescuento = pExonera
            End If

            Dim dPorceniva, dValor_noobjiva, dValor_exentoiva, dTotalSinIva As Double
            dPorceniva = 0
            dValor_noobjiva = 0
            dValor_exentoiva = 0
            dTotalSinIva = 0

            Dim nCoIva As Decimal
            nCoIva = 0

            ' dValorIva starts as the net price. For a taxed item it becomes price plus VAT, while
            ' dValorconIva keeps the untaxed base: 9.00 at a vgPorcentajeIva of 12 gives 10.08 and
            ' 9.00.
            Dim dValorIva As Double = nValorTasa
            Dim dValorconIva As Double = 0

            'SI EL RUBRO GRAVA IVA -- OK
            If dt.Rows(0).Item("rbr_iva") > 0 Then
                dPorceniva = vgPorcentajeIva
                dValorconIva = dValorIva
                dValorIva = dValorIva + (dValorIva * (dPorceniva / 100))
                nCoIva = 1
            End If

            'AQUI EMPIEZA LO DEL IVA
            Dim nCantidad, dTotalPagar As Double
            ' nCantidad holds the header id from TxtPk rather than a quantity; it scopes the line
            ' numbering, and the stored rdd_cantidad is always 1.
            nCantidad = Val(TxtPk.Text)
            dTotalPagar = dValorIva
            ' Plain zero-rate items store their total as the untaxed amount, and taxed items store
            ' the pre-VAT base. Non-object and exempt items leave it at 0 and fill their own
            ' columns instead; when both flags are set, only the exempt column is filled.
            If nCoIva = 0 And Val(dt.Rows(0).Item("rbr_noobjiva")) = 0 And Val(dt.Rows(0).Item("rbr_exentoiva")) = 0 Then
                dTotalSinIva = dTotalPagar
            Else
                If Val(dt.Rows(0).Item("rbr_noobjiva")) = 0 And Val(dt.Rows(0).Item("rbr_exentoiva")) = 0 Then
                    dTotalSinIva = dValorconIva
                End If
            End If
            If Val(dt.Rows(0).Item("rbr_noobjiva")) > 0 And Val(dt.Rows(0).Item("rbr_exentoiva")) = 0 Then
                dValor_noobjiva = dTotalPagar
            End If
            If Val(dt.Rows(0).Item("rbr_exentoiva")) > 0 Then
                dValor_exentoiva = dTotalPagar
            End If

            Dim nNumRecauda As Object
            'Buscar secuencia
            nNumRecauda = retorna_secuencia_detalle(nCantidad)
            ' The query with limit 0 returns an empty table with the rerecauda_det columns, giving
            ' one blank row to fill for Insertar. rdd_valor keeps the price before the senior and
            ' exoneration reductions and rdd_valor_uni the reduced price; ActualizaTotales derives
            ' the row discount from that gap.
            cad = "Select * From rerecauda_det limit 0"
            RsAdd = RetornaTabla(cad)
            RsAdd.Rows.Add()
            RsAdd.Rows(0)("rcd_codemp") = vgEmpresa
            RsAdd.Rows(0)("rcd_id") = Val(TxtPk.Text)
            RsAdd.Rows(0)("rbr_id") = nRbrId
            RsAdd.Rows(0)("rdd_secuen") = nNumRecauda
            RsAdd.Rows(0)("rdd_avaluo") = 0
            RsAdd.Rows(0)("rdd_tasa") = 0
            RsAdd.Rows(0)("rdd_valor") = dValor
            RsAdd.Rows(0)("rdd_cantidad") = 1
            RsAdd.Rows(0)("rdd_valor_uni") = nValorTasa
            RsAdd.Rows(0)("rdd_porcen_iva") = dPorceniva
            RsAdd.Rows(0)("rdd_subsidio") = 0
            RsAdd.Rows(0)("rdd_val_sin_sub") = 0
            RsAdd.Rows(0)("rdd_pre_sin_sub") = 0
            RsAdd.Rows(0)("rdd_noobjiva") = dt.Rows(0).Item("rbr_noobjiva")
            RsAdd.Rows(0)("rdd_total_pagar") = dTotalPagar
            RsAdd.Rows(0)("rdd_exentoiva") = dt.Rows(0).Item("rbr_exentoiva")
            RsAdd.Rows(0)("rdd_total_siniva") = dTotalSinIva
            RsAdd.Rows(0)("rdd_valor_noobjiva") = dValor_noobjiva
            RsAdd.Rows(0)("rdd_valor_exentoiva") = dValor_exentoiva
            RsAdd.Rows(0)("rdd_nosuma") = dt.Rows(0).Item("rbr_nosuma")
            RsAdd.Rows(0)("rdd_descuento") = dValordescuento
            RsAdd.Rows(0)("rdd_porcen_desc") = dPorcentajeDescuento

            Insertar(RsAdd, "rerecauda_det")

            ' The linked item is looked up on its own rerubros row and computed after the main row
            ' exists.
            If nIdRubTasa > 0 Then
                cad = "select * from rerubros where rbr_id = " & nIdRubTasa & " "
                dt = RetornaTabla(cad)
                CalculaAvalo(nIdRubTasa, dt)
            End If

            ' Totals are refreshed only on this path, after the row and any linked item have been
            ' stored.
            ActualizaTotales()
        End If
    End Sub

    ''' <summary>
    ''' Numbers detail lines within one header of the current company as one above the highest
    ''' rdd_secuen already stored there.
    ''' </summary>
    Private Function retorna_secuencia_detalle(nIdRecauda As Decimal)
        cad = "Select MAX(rdd_secuen) As retorna " & _
            "FROM rerecauda_det " & _
            "WHERE rcd_codemp  = '" & vgEmpresa & "' " & _
            "AND rcd_id  = " & nIdRecauda & " "
        Dim nNumero As Double
        nNumero = Val(RetornaUnValor(cad)) + 1
        Return nNumero
    End Function


    ''' <summary>
    ''' Recalculating first makes sure the total boxes copied below match the stored detail rows.
    ''' </summary>
    Private Sub InsertaModificaCabecera()
        Dim sCadena As String
        Dim nIdNueva As Double
        Dim dNumeroFactura As Decimal

        'Actualiza los Totales
        ' a) Suma todos los ÍTEMS incluso para los de Descripción luego Resta el Total de Descuentos
        ActualizaTotales()

        ' The series key has the form establishment-dash-point, for example 001-001. It selects
        ' the counter row in tablas and is split back by position in prg_retorna_secuencia.
        sCadena = sRcdEstablecimiento & "-" & sRcdPuntoEmision
        nIdNueva = Val(TxtPk.Text)

        ''b) Al Guardar asignar 001-001 De la secuencia actualizar y Colocar el N. Factura (Criterios)
        '    1) CUANDO EN RERECAUDA.RCD_NRO_FACTURA ES 0 (CERO), el registro aún no se genera,
        '    2) Entonces asignar y guardar el NRO. FACTURA, tomando la secuencia de TABLAS.TELEFON2
        '       necesita 001-001, pero toma del Codigo a la izquierda si se necesita 002-001, 003-001, etc.
        '    3) Actualizar el campo  TABLAS.TELEFON2
        'Actualiza encabezado
        cad = "select * from rerecauda where rcd_codemp = '" & vgEmpresa & "' and rcd_id = " & nIdNueva & "  "
        RsAdd = RetornaTabla(cad)
        ' No header row for this company and id means a first save, so an invoice number and a new
        ' id are assigned before inserting.
        If RsAdd.Rows.Count = 0 Then
            'Crea la Secuencia
            'Aumentar secuencia en la tabla
            If txtrucEmp.Text <> "1560002480001" Then
                ' For one company RUC the number is taken without asking; for that RUC the user is
                ' asked first. dNumeroFactura stays 0 when no number is taken.
                dNumeroFactura = prg_retorna_secuencia(sCadena, 1)
            Else
                Dim resp As Object
                resp = Mensajes("Desea Generar el Nro. de factura?", vbOKCancel)
                If resp = vbYes Then
                    dNumeroFactura = prg_retorna_secuencia(sCadena, 1)
                End If
            End If

            'Genera Clave
            cad = "Select max(rcd_id) As retorna From rerecauda  Where rcd_codemp = '" & vgEmpresa & "'"
            ' The new key is the company's highest rcd_id plus one.
            nIdNueva = Val(RetornaUnValor(cad)) + 1
            RsAdd.Rows.Add()
            RsAdd.Rows(0)("rcd_codemp") = vgEmpresa
            RsAdd.Rows(0)("rcd_id") = nIdNueva
            RsAdd.Rows(0)("rcd_fecha") = FormatoFecha(Dttrcd_fecha.Value)
            RsAdd.Rows(0)("Rcd_estado") = 2
            RsAdd.Rows(0)("cod_usu") = vgCodUsu

            RsAdd.Rows(0)("rcd_establecimiento") = sRcdEstablecimiento
            RsAdd.Rows(0)("rcd_puntoemision") = sRcdPuntoEmision

            RsAdd.Rows(0)("rcd_nro_factura") = dNumeroFactura
            RsAdd.Rows(0)("rcd_porceniva") = vgPorcentajeIva
            ' Example: establishment 001, point 002 and number 45 give F-001002-000000045, with
            ' the number padded to nine digits.
            RsAdd.Rows(0)("nombre_xml") = "F-" & sRcdEstablecimiento & sRcdPuntoEmision & "-" & dNumeroFactura.ToString.Trim.PadLeft(9, "0"c)

            Insertar(RsAdd, "rerecauda")

        End If

        ' These assignments apply to new and existing headers alike. For a new header, nIdNueva is
        ' the generated key, so Actualizar writes to the row that was just inserted.
        RsAdd.Rows(0)("rcd_fecha") = FormatoFecha(Dttrcd_fecha.Value)
        RsAdd.Rows(0)("cedruc") = Txtcedruc.Text.Trim
        RsAdd.Rows(0)("rcd_valor_def") = TxtRcd_valor_def.Text
        RsAdd.Rows(0)("rcd_valor_coniva") = Txtrcd_valor_coniva.Text
        RsAdd.Rows(0)("rcd_valor_iva") = Txtrcd_valor_iva.Text
        RsAdd.Rows(0)("rcd_valor_siniva") = Txtrcd_valor_siniva.Text
        RsAdd.Rows(0)("rcd_valor_noobjiva") = Txtrcd_valor_noobjiva.Text
        RsAdd.Rows(0)("rcd_valor_exentoiva") = Txtrcd_valor_exentoiva.Text
        RsAdd.Rows(0)("rcd_valor") = Txtrcd_valor.Text
        RsAdd.Rows(0)("rcd_Descuento") = Txtrcd_Descuento.Text
        RsAdd.Rows(0)("rcd_placa") = TxtPlaca.Text
        RsAdd.Rows(0)("rcd_detalle1") = Txtrcd_detalle1.Text

        Actualizar(RsAdd, "rerecauda", "where rcd_codemp = '" & vgEmpresa & "' and rcd_id = " & nIdNueva & "  ")

        'Recupera datos en pantalla
        representa_datos_Cabecera(nIdNueva)
    End Sub

    ''' <summary>
    ''' Reads the telefon2 counter of the series and adds one. With nSumaSecuencia 1 it moves past
    ''' any number already used in rerecauda for the same establishment and point, and writes the
    ''' value back on each pass. Example: counter 44, with 45 and 46 used, returns 47 and stores 47.
    ''' Any other nSumaSecuencia only returns the next number.
    ''' </summary>
    Private Function prg_retorna_secuencia(ByVal sSerieSecuen As String, ByVal nSumaSecuencia As Integer)
        cad = "Select telefon2 as retorna 
        From tablas 
        Where codemp = '" & vgEmpresa & "' 
        And codtab = 134 
        And codigo > 0 
        And trim(descrip) = '" & sSerieSecuen & "'"
        Dim dValor As Double = Val(Funciones.Nvl(RetornaUnValor(cad), 0)) + 1
        If nSumaSecuencia = 1 Then
            Dim sRcdEstablecimiento1, sRcdPuntoEmision1 As String
            Dim nExisteSecuencia As Integer
            ' Substring positions expect the three-character, dash, three-character form; a
            ' shorter key throws here.
            sRcdEstablecimiento1 = sSerieSecuen.Substring(0, 3)
            sRcdPuntoEmision1 = sSerieSecuen.Substring(4, 3)
            nExisteSecuencia = 1
            Do Until (nExisteSecuencia = 0)
                cad = "Select count(*)  As retorna
                From rerecauda
                Where rcd_establecimiento = '" & sRcdEstablecimiento1 & "'
                And rcd_puntoemision = '" & sRcdPuntoEmision1 & "'
                And rcd_nro_factura = " & dValor & " "
                nExisteSecuencia = RetornaUnValor(cad)
                If nExisteSecuencia > 0 Then
                    dValor = dValor + 1
                End If
                cad = "Update tablas SET telefon2 = " & dValor & "    
                where codemp = '" & vgEmpresa & "'  
                And codtab = 134  
                And codigo > 0 
                And trim(descrip) = '" & sSerieSecuen & "'"
                EjecutarCadena(cad, 0)
            Loop
        End If
        Return dValor
    End Function

    Private Sub CmdBuscar_Click(sender As Object, e As EventArgs) Handles CmdBuscar.Click
        Dim RetornaBusqueda As Object
        ' The search dialog passes back the chosen header id through Tag, and 0 means nothing was
        ' chosen.
        Re_Frm_Buscar_Factura.ShowDialog()
        RetornaBusqueda = Re_Frm_Buscar_Factura.Tag
        Re_Frm_Buscar_Factura.Close()
        If RetornaBusqueda = 0 Then
            Exit Sub
        End If
        representa_datos_Cabecera(RetornaBusqueda)
    End Sub

    ''' <summary>
    ''' One aggregate query over the header's detail rows gives every total, each cast to
    ''' vgDecimales places. A header with no rows yields nulls, which Nvl turns into zeros.
    ''' </summary>
    Private Sub ActualizaTotales()
        Dim dt As DataTable
        Dim nClave As Double
        Dim nPorcenIva As Double
        Dim nDescuentos As Double

        ' On the previous call, nDescuentoFilas was added into the discount box, so subtracting it
        ' leaves only the user's amount. Commas are stripped because Val stops reading at a comma.
        nClave = Val(TxtPk.Text)

        nPorcenIva = Val(TxtPorcentajeIVA.Text)
        ' Only the discount typed by the user; the rows' part is added again below.
        nDescuentos = Val(Replace(Txtrcd_Descuento.Text, ",", "")) - nDescuentoFilas

        ' For each row, total_descuento is (rdd_valor minus rdd_valor_uni) times the quantity, and
        ' a zero rdd_valor counts as no discount. Example: 20 and 9 with quantity 1 give 11.
        ' valor_iva applies each row's own percent to its base.
        cad = "Select " &
            "cast(sum((case when  rdd_valor = 0 then rdd_valor_uni else rdd_valor end - rdd_valor_uni) * rdd_cantidad) As numeric(14," & vgDecimales & ")) As total_descuento, " &
            "CAST(sum(rdd_cantidad * rdd_valor_uni) As numeric(14, " & vgDecimales & ")) As subtotal, " &
            "CAST(sum(case when rdd_porcen_iva = 0 And rdd_noobjiva = 0 And rdd_exentoiva = 0 then rdd_cantidad * rdd_valor_uni else 0 end) As numeric(14," & vgDecimales & ")) As total_0," &
            "CAST(sum(case when rdd_porcen_iva <> 0 then rdd_cantidad * rdd_valor_uni else 0 end) As numeric(14, " & vgDecimales & ")) As total_12," &
            "CAST(sum(case when rdd_porcen_iva <> 0 then (rdd_cantidad * rdd_valor_uni) * (rdd_porcen_iva / 100.00) Else 0 End) As numeric(14," & vgDecimales & ")) As valor_iva, " &
            "CAST(sum(case when rdd_noobjiva = 1 then rdd_valor_noobjiva else 0 end) As numeric(10, " & vgDecimales & ")) As noobjiva," &
            "CAST(sum(case when rdd_exentoiva = 1 then rdd_valor_exentoiva else 0 end) As numeric(10, " & vgDecimales & ")) As exentoiva " &
            "From rerecauda_det " &
            "Where rcd_codemp = '" & vgEmpresa & "' " &
            "And rcd_id = " & nClave & " "
        dt = RetornaTabla(cad)

        Dim nSubTotal, nTotal0, nTotal12, nValorIva, nNoObjIva, nExentoIva, nTotalDescuentos, nTotal As Double
        nSubTotal = Nvl(dt.Rows(0).Item("subtotal"), 0)
        nTotal0 = Nvl(dt.Rows(0).Item("total_0"), 0)
        nTotal12 = Nvl(dt.Rows(0).Item("total_12"), 0)
        nValorIva = Nvl(dt.Rows(0).Item("valor_iva"), 0)
        nNoObjIva = Nvl(dt.Rows(0).Item("noobjiva"), 0)
        nExentoIva = Nvl(dt.Rows(0).Item("exentoiva"), 0)
        ' Adds the discount typed by the user to the one derived from the detail rows.
        nDescuentoFilas = Nvl(dt.Rows(0).Item("total_descuento"), 0)
        nTotalDescuentos = nDescuentoFilas + nDescuentos
        ' With any discount, the total is all bases minus the typed discount plus VAT. Example: a
        ' base of 9.00, VAT of 1.08, a row discount of 11 and no typed discount give 10.08, while
        ' the discount box shows 11.
        If nTotalDescuentos > 0 Then        'Dará otro calculo, ajusta valor Iva
            'Recalcula Valor Con Iva, Iva y Total
            nTotal = nTotal12 + nTotal0 + nNoObjIva + nExentoIva

            Dim nt12 As Double
            nt12 = Val(Nvl(dt.Rows(0).Item("total_12"), 0))
            ' When there is no taxed base, the VAT added into the total is forced to zero; the VAT
            ' box still shows nValorIva as read.
            If nt12 <= 0 Then
                dt.Rows(0).Item("valor_iva") = 0
            End If
            ' The rows' discount is already in their unit prices, so only the typed one is subtracted.
            nTotal = nTotal - nDescuentos + Nvl(dt.Rows(0).Item("valor_iva"), 0)
        Else
            nTotal = nTotal12 + nValorIva + nTotal0 + nNoObjIva + nExentoIva
        End If

        ' These boxes are what InsertaModificaCabecera saves to rerecauda. The discount box
        ' receives the combined figure, which is why nDescuentoFilas is kept for the next call.
        TxtRcd_valor_def.Text = nSubTotal
        Txtrcd_valor_coniva.Text = nTotal12
        Txtrcd_valor_iva.Text = nValorIva
        Txtrcd_valor_siniva.Text = nTotal0
        Txtrcd_valor_noobjiva.Text = nNoObjIva
        Txtrcd_valor_exentoiva.Text = nExentoIva
        Txtrcd_valor.Text = nTotal
        Txtrcd_Descuento.Text = nTotalDescuentos
    End Sub

    ''' <summary>
    ''' Removes the selected item, and also its linked item (id_rubtasa, or else id_rubprin), from
    ''' the current header. It then clears the plate and detail text, reloads the grid and
    ''' recomputes totals. Any error is shown as a message.
    ''' </summary>
    Private Sub BtnQuitarItem_Click(sender As Object, e As EventArgs) Handles BtnQuitarItem.Click
        If Grid1.CurrentRow Is Nothing Then Exit Sub
        Try
            Dim nClave As Double
            nClave = Val(TxtPk.Text)

            Dim nRbrId As String
            nRbrId = Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("rbr_id").ToString.Trim

            ' Example: item 5 with id_rubtasa 8 gives a filter on rbr_id 5 and 8, so both rows of
            ' this header are deleted together.
            Dim sCadenaId As String = " and rbr_id in(" & nRbrId & ") "

            'Para borrar detalles que tengan rubro padre
            'buscar si el rbr_id es detalle de algún rubro
            Dim nRubro As Double
            nRubro = Val(Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("id_rubtasa").ToString.Trim)
            If nRubro = 0 Then
                nRubro = Val(Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("id_rubprin").ToString.Trim)
            End If
            If nRubro > 0 Then
                sCadenaId = " and rbr_id in(" & nRbrId & ", " & nRubro & ") "
            End If

            'Siempre vacío el PLACA para que no de error
            If TxtPlaca.Text.Trim.Length > 0 Then
                TxtPlaca.Text = ""
            End If
            Txtrcd_detalle1.Text = ""

            cad = "delete from rerecauda_det 
            where rcd_codemp = '" & vgEmpresa & "' 
            and rcd_id = " & nClave & "  " & sCadenaId & " "
            EjecutarCadena(cad, 0)

            llenaGrid()

            ActualizaTotales()

        Catch ex As Exception
            Mensajes(ex.Message, vbOKOnly)
        End Try

    End Sub

    Private Sub Grid1_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.CellEnter
    End Sub
End Class
