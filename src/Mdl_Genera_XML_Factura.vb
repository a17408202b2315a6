Imports System.IO
Imports System.Xml
Imports System.Globalization
Imports Npgsql

''' <summary>
''' Electronic invoice of the SRI: the "factura" document (version 1.1.0) of one rerecauda row.
''' The 49-digit access key is stored in rerecauda.claveacceso and the document is written as
''' nombre_xml & ".xml" in the "XML" folder under the institution's documents path (coempre.path_docum). The document
''' is not signed and not sent.
''' </summary>
Module Mdl_Genera_XML_Factura

    ''' <summary>
    ''' nOpcion 0: before approving (Re_Frm_Facturar.Aprobar). nOpcion 1: the document of an
    ''' approved invoice is made again (BtnGenerarXML); the stored access key is kept and the file
    ''' name is shown.
    ''' </summary>
    Public Sub GeneraXMLFactura(ByVal nIdRecauda As Double, ByVal nOpcion As Integer)
        ' Nothing is reported back to the caller: a missing invoice or company row ends the
        ' routine without a message of its own, and any exception, from the date parse, the key
        ' update or the file write, becomes the message at the end.
        Try
            Dim RsFac As DataTable
            Dim RsDetFac As DataTable
            Dim RsEmp As DataTable

            ' The b.cedruc <> '' condition keeps an invoice without an id from matching a ciu row
            ' without one; with no match nombre_cliente is null and razonSocialComprador is
            ' written empty.
            cad = "select b.descrip as nombre_cliente, a.*
            from rerecauda a
            left join ciu b on a.rcd_codemp = b.codemp and b.cedruc <> '' and a.cedruc = b.cedruc
            where a.rcd_codemp = @codemp
            and a.rcd_id = @rcd_id "
            RsFac = RetornaTablaParametros(cad, New NpgsqlParameter("@codemp", vgEmpresa), New NpgsqlParameter("@rcd_id", CDec(nIdRecauda)))
            ' RetornaTablaParametros has already shown any query error and returned an empty
            ' table, so such an error also ends here.
            If RsFac.Rows.Count = 0 Then Exit Sub

            cad = "select nom_emp, ruc_emp, dir_emp from coempre where codemp = @codemp "
            RsEmp = RetornaTablaParametros(cad, New NpgsqlParameter("@codemp", vgEmpresa))
            If RsEmp.Rows.Count = 0 Then Exit Sub

            cad = "select a.rdd_secuen, a.rbr_id, b.rbr_nombre, a.rdd_cantidad, a.rdd_valor_uni, a.rdd_porcen_iva, a.rdd_noobjiva, a.rdd_exentoiva
            from rerecauda_det a
            left join rerubros b on a.rcd_codemp = b.rbr_codemp and a.rbr_id = b.rbr_id
            where a.rcd_codemp = @codemp
            and a.rcd_id = @rcd_id
            order by a.rdd_secuen"
            ' Lines come in rdd_secuen order, which becomes the order of the detalle elements; an
            ' invoice with no lines still gets a document with an empty detalles.
            RsDetFac = RetornaTablaParametros(cad, New NpgsqlParameter("@codemp", vgEmpresa), New NpgsqlParameter("@rcd_id", CDec(nIdRecauda)))

            ' Same rule as the invoice's anexo (Re_Frm_Facturar.Pasa_anexo): 20 when a line is a
            ' "no suma" item, otherwise 01.
            cad = "select count(*) as nro
            from rerecauda_det
            where rcd_codemp = @codemp
            and rcd_id = @rcd_id
            and rbr_id in (select rbr_id from rerubros where rbr_nosuma = 1)"
            Dim RsNoSuma As DataTable = RetornaTablaParametros(cad, New NpgsqlParameter("@codemp", vgEmpresa), New NpgsqlParameter("@rcd_id", CDec(nIdRecauda)))
            Dim sFormaPago As String = "01"
            If RsNoSuma.Rows.Count > 0 Then
                ' A single no-suma line is enough to make the whole payment 20.
                If Val(RsNoSuma.Rows(0)("nro").ToString) > 0 Then sFormaPago = "20"
            End If

            Dim sRuc As String = RsEmp.Rows(0)("ruc_emp").ToString.Trim
            ' Example: establecimiento 1 becomes "001", and rcd_nro_factura 1234 becomes
            ' "000001234"; the "0" format prints the number with no separators or decimals in any
            ' culture.
            Dim sEstab As String = RsFac.Rows(0)("rcd_establecimiento").ToString.Trim.PadLeft(3, "0"c)
            Dim sPtoEmi As String = RsFac.Rows(0)("rcd_puntoemision").ToString.Trim.PadLeft(3, "0"c)
            Dim sSecuencial As String = CDec(Nvl(RsFac.Rows(0)("rcd_nro_factura"), 0)).ToString("0", CultureInfo.InvariantCulture).PadLeft(9, "0"c)
            Dim sFecha As String = RsFac.Rows(0)("rcd_fecha").ToString.Trim
            ' rcd_fecha must read exactly as yyyy-MM-dd. Any other text throws here, before the
            ' key is computed, so neither the key nor the file is written.
            Dim dFecha As Date = Date.ParseExact(sFecha, "yyyy-MM-dd", CultureInfo.InvariantCulture)
            Dim sAmbiente As String = "1"      ' 1 pruebas, 2 producción
            Dim sTipoEmision As String = "1"   ' 1 emisión normal
            Dim sCodDoc As String = "01"       ' 01 factura

            ' Access key: fecha ddmmaaaa + tipo de comprobante + RUC + ambiente + serie + secuencial
            ' + código numérico (the invoice id in 8 digits) + tipo de emisión + dígito verificador.
            Dim sClaveAcceso As String = RsFac.Rows(0)("claveacceso").ToString.Trim
            ' For nOpcion 0 a new key is always built and stored; for nOpcion 1 only when the
            ' stored key is not 49 long. With a 13-digit RUC the parts give 8 + 2 + 13 + 1 + 3 + 3
            ' + 9 + 8 + 1 = 48, plus the check digit = 49.
            If Not (nOpcion = 1 And sClaveAcceso.Length = 49) Then
                ' Only the last eight digits of the id are kept: id 123 gives "00000123", id
                ' 1234567890 gives "34567890".
                Dim sCodigoNumerico As String = (CLng(nIdRecauda) Mod 100000000).ToString.PadLeft(8, "0"c)
                sClaveAcceso = dFecha.ToString("ddMMyyyy", CultureInfo.InvariantCulture) & sCodDoc & sRuc & sAmbiente & sEstab & sPtoEmi & sSecuencial & sCodigoNumerico & sTipoEmision
                sClaveAcceso = sClaveAcceso & DigitoVerificadorModulo11(sClaveAcceso)

                cad = "update rerecauda set claveacceso = @claveacceso where rcd_codemp = @codemp and rcd_id = @rcd_id "
                ' The key is stored before the file is written, so a failed write still leaves the
                ' new key in rerecauda.
                EjecutarCadenaParametros(cad, New NpgsqlParameter("@claveacceso", sClaveAcceso), New NpgsqlParameter("@codemp", vgEmpresa), New NpgsqlParameter("@rcd_id", CDec(nIdRecauda)))
            End If

            ' Buyer's identification type: 04 RUC, 05 cédula, 06 pasaporte, 07 consumidor final.
            Dim sCedRuc As String = RsFac.Rows(0)("cedruc").ToString.Trim
            ' The checks run in order, so "9999999999999", being 13 long, first becomes 04 and is
            ' then overridden to 07; any length other than 10 or 13 stays 06.
            Dim sTipoIdentificacion As String = "06"
            If sCedRuc.Length = 10 Then sTipoIdentificacion = "05"
            If sCedRuc.Length = 13 Then sTipoIdentificacion = "04"
            If sCedRuc = "9999999999999" Then sTipoIdentificacion = "07"

            Dim nValorConIva As Decimal = CDec(Nvl(RsFac.Rows(0)("rcd_valor_coniva"), 0))
            Dim nValorSinIva As Decimal = CDec(Nvl(RsFac.Rows(0)("rcd_valor_siniva"), 0))
            Dim nValorNoObjIva As Decimal = CDec(Nvl(RsFac.Rows(0)("rcd_valor_noobjiva"), 0))
            Dim nValorExentoIva As Decimal = CDec(Nvl(RsFac.Rows(0)("rcd_valor_exentoiva"), 0))
            Dim nValorIva As Decimal = CDec(Nvl(RsFac.Rows(0)("rcd_valor_iva"), 0))
            Dim nPorcenIva As Decimal = CDec(Nvl(RsFac.Rows(0)("rcd_porceniva"), 0))
            ' Example: 100.00 with IVA and 20.00 without give totalSinImpuestos 120.00; the IVA
            ' amount itself is not part of it.
            Dim nTotalSinImpuestos As Decimal = nValorConIva + nValorSinIva + nValorNoObjIva + nValorExentoIva

            Dim sCarpeta As String = Path.Combine(RetornaPathDocumentos(), "XML")
            If Not Directory.Exists(sCarpeta) Then Directory.CreateDirectory(sCarpeta)
            ' XmlWriter.Create replaces an existing file of this name, so generating again
            ' overwrites the earlier document.
            Dim sArchivo As String = Path.Combine(sCarpeta, RsFac.Rows(0)("nombre_xml").ToString.Trim & ".xml")

            Dim oConfig As New XmlWriterSettings
            oConfig.Indent = True
            ' UTF-8 without a byte order mark.
            oConfig.Encoding = New System.Text.UTF8Encoding(False)

            ' The Using block closes the writer even when an exception is thrown part way.
            Using oXml As XmlWriter = XmlWriter.Create(sArchivo, oConfig)
                oXml.WriteStartDocument()
                oXml.WriteStartElement("factura")
                oXml.WriteAttributeString("id", "comprobante")
                oXml.WriteAttributeString("version", "1.1.0")

                oXml.WriteStartElement("infoTributaria")
                oXml.WriteElementString("ambiente", sAmbiente)
                oXml.WriteElementString("tipoEmision", sTipoEmision)
                oXml.WriteElementString("razonSocial", RsEmp.Rows(0)("nom_emp").ToString.Trim)
                oXml.WriteElementString("ruc", sRuc)
                oXml.WriteElementString("claveAcceso", sClaveAcceso)
                oXml.WriteElementString("codDoc", sCodDoc)
                oXml.WriteElementString("estab", sEstab)
                oXml.WriteElementString("ptoEmi", sPtoEmi)
                oXml.WriteElementString("secuencial", sSecuencial)
                oXml.WriteElementString("dirMatriz", RsEmp.Rows(0)("dir_emp").ToString.Trim)
                oXml.WriteEndElement()

                oXml.WriteStartElement("infoFactura")
                oXml.WriteElementString("fechaEmision", FormatoFechaCpbteElec(sFecha))
                oXml.WriteElementString("tipoIdentificacionComprador", sTipoIdentificacion)
                oXml.WriteElementString("razonSocialComprador", RsFac.Rows(0)("nombre_cliente").ToString.Trim)
                oXml.WriteElementString("identificacionComprador", sCedRuc)
                oXml.WriteElementString("totalSinImpuestos", ValorXml(nTotalSinImpuestos, 2))
                ' A null rcd_descuento is written as 0.00 through ValorXml.
                oXml.WriteElementString("totalDescuento", ValorXml(RsFac.Rows(0)("rcd_descuento"), 2))
                oXml.WriteStartElement("totalConImpuestos")
                ' Each of the four bases gets its own totalImpuesto, and only when it is positive.
                If nValorConIva > 0 Then
                    EscribeTotalImpuesto(oXml, Retorna_Codigo_Porcentaje_IVA(nPorcenIva), nValorConIva, nValorIva)
                End If
                ' The zero-rate entry is also written when all four bases sum to 0, so a
                ' zero-value invoice still carries one totalImpuesto with codigoPorcentaje 0.
                If nValorSinIva > 0 Or nTotalSinImpuestos = 0 Then
                    EscribeTotalImpuesto(oXml, 0, nValorSinIva, 0)
                End If
                If nValorNoObjIva > 0 Then
                    EscribeTotalImpuesto(oXml, 6, nValorNoObjIva, 0)
                End If
                If nValorExentoIva > 0 Then
                    EscribeTotalImpuesto(oXml, 7, nValorExentoIva, 0)
                End If
                oXml.WriteEndElement()
                oXml.WriteElementString("propina", "0.00")
                ' importeTotal and the single pago both take rcd_valor as stored; neither is
                ' recomputed from the bases or the lines.
                oXml.WriteElementString("importeTotal", ValorXml(RsFac.Rows(0)("rcd_valor"), 2))
                oXml.WriteElementString("moneda", "DOLAR")
                oXml.WriteStartElement("pagos")
                oXml.WriteStartElement("pago")
                oXml.WriteElementString("formaPago", sFormaPago)
                oXml.WriteElementString("total", ValorXml(RsFac.Rows(0)("rcd_valor"), 2))
                oXml.WriteEndElement()
                oXml.WriteEndElement()
                oXml.WriteEndElement()

                oXml.WriteStartElement("detalles")
                For i As Integer = 0 To RsDetFac.Rows.Count - 1
                    Dim nCantidad As Decimal = CDec(Nvl(RsDetFac.Rows(i)("rdd_cantidad"), 0))
                    Dim nValorUni As Decimal = CDec(Nvl(RsDetFac.Rows(i)("rdd_valor_uni"), 0))
                    Dim nTarifa As Decimal = CDec(Nvl(RsDetFac.Rows(i)("rdd_porcen_iva"), 0))
                    ' Example: 3 × 1.335 = 4.005 rounds half away from zero to a base of 4.01; at
                    ' a rate of 12, 4.01 × 12 / 100 = 0.4812 gives an IVA of 0.48.
                    Dim nBase As Decimal = Math.Round(nCantidad * nValorUni, 2, MidpointRounding.AwayFromZero)
                    Dim nIvaLinea As Decimal = Math.Round(nBase * nTarifa / 100, 2, MidpointRounding.AwayFromZero)
                    Dim nCodigoPorcentaje As Integer = 0
                    ' The rate takes precedence over the flags. With rate 0, exento (7) is tested
                    ' before no objeto (6), so a line with both flags gets 7; with neither flag
                    ' the code stays 0.
                    If nTarifa > 0 Then
                        nCodigoPorcentaje = Retorna_Codigo_Porcentaje_IVA(nTarifa)
                    ElseIf Val(RsDetFac.Rows(i)("rdd_exentoiva").ToString) = 1 Then
                        nCodigoPorcentaje = 7
                    ElseIf Val(RsDetFac.Rows(i)("rdd_noobjiva").ToString) = 1 Then
                        nCodigoPorcentaje = 6
                    End If

                    oXml.WriteStartElement("detalle")
                    oXml.WriteElementString("codigoPrincipal", RsDetFac.Rows(i)("rbr_id").ToString.Trim)
                    oXml.WriteElementString("descripcion", RsDetFac.Rows(i)("rbr_nombre").ToString.Trim)
                    ' Quantity and price keep up to six decimals but show at least two: 2 gives
                    ' "2.00", 1.123456 stays "1.123456".
                    oXml.WriteElementString("cantidad", ValorXml(nCantidad, 6, 2))
                    oXml.WriteElementString("precioUnitario", ValorXml(nValorUni, 6, 2))
                    oXml.WriteElementString("descuento", "0.00")
                    oXml.WriteElementString("precioTotalSinImpuesto", ValorXml(nBase, 2))
                    oXml.WriteStartElement("impuestos")
                    oXml.WriteStartElement("impuesto")
                    ' Every line carries exactly one IVA impuesto, even at rate 0.
                    oXml.WriteElementString("codigo", "2")
                    oXml.WriteElementString("codigoPorcentaje", nCodigoPorcentaje.ToString)
                    oXml.WriteElementString("tarifa", ValorXml(nTarifa, 2))
                    oXml.WriteElementString("baseImponible", ValorXml(nBase, 2))
                    oXml.WriteElementString("valor", ValorXml(nIvaLinea, 2))
                    oXml.WriteEndElement()
                    oXml.WriteEndElement()
                    oXml.WriteEndElement()
                Next
                oXml.WriteEndElement()

                oXml.WriteEndElement()
                oXml.WriteEndDocument()
            End Using

            If nOpcion = 1 Then
                Mensajes("Archivo XML generado: " & sArchivo, 0)
            End If
        Catch ex As Exception
            Mensajes("Error al generar el XML de la factura: " & ex.Message, 0)
        End Try
    End Sub

    ''' <summary>
    ''' One totalImpuesto of totalConImpuestos; codigo 2 is IVA.
    ''' </summary>
    Private Sub EscribeTotalImpuesto(ByVal oXml As XmlWriter, ByVal nCodigoPorcentaje As Integer, ByVal nBaseImponible As Decimal, ByVal nValor As Decimal)
        oXml.WriteStartElement("totalImpuesto")
        oXml.WriteElementString("codigo", "2")
        oXml.WriteElementString("codigoPorcentaje", nCodigoPorcentaje.ToString)
        oXml.WriteElementString("baseImponible", ValorXml(nBaseImponible, 2))
        oXml.WriteElementString("valor", ValorXml(nValor, 2))
        oXml.WriteEndElement()
    End Sub

    ''' <summary>
    ''' Number with '.' as decimal separator, whatever the Windows culture. Example: 1234.5 with 2
    ''' decimals gives "1234.50"; with 6 decimals and at least 2 it gives "1234.50".
    ''' </summary>
    Private Function ValorXml(ByVal oValor As Object, ByVal nDecimales As Integer, Optional ByVal nMinDecimales As Integer = -1) As String
        ' Null or DBNull becomes 0. nMinDecimales must not exceed nDecimales, because New String
        ' throws on a negative count; for (6, 2) the format is "0.00####".
        Dim nValor As Decimal = CDec(Nvl(oValor, 0))
        If nMinDecimales < 0 Then nMinDecimales = nDecimales
        Dim sFormato As String = "0." & New String("0"c, nMinDecimales) & New String("#"c, nDecimales - nMinDecimales)
        ' Rounding happens before formatting, with midpoints away from zero: 2.345 with 2 decimals
        ' gives "2.35", not the banker's "2.34".
        Return Math.Round(nValor, nDecimales, MidpointRounding.AwayFromZero).ToString(sFormato, CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Modulo 11 check digit of the SRI: weights 2 to 7 repeating from the rightmost digit,
    ''' 11 - (sum mod 11), where 11 gives 0 and 10 gives 1.
    ''' </summary>
    Private Function DigitoVerificadorModulo11(ByVal sCadena As String) As Integer
        Dim nSuma As Integer = 0
        Dim nFactor As Integer = 2
        For i As Integer = sCadena.Length - 1 To 0 Step -1
            ' Val of a non-digit character is 0, so such a character adds nothing. Worked trace
            ' for "123": 3×2 + 2×3 + 1×4 = 16, 16 mod 11 = 5, so the digit is 11 − 5 = 6.
            nSuma = nSuma + CInt(Val(sCadena.Substring(i, 1))) * nFactor
            nFactor = nFactor + 1
            If nFactor > 7 Then nFactor = 2
        Next
        Dim nDigito As Integer = 11 - (nSuma Mod 11)
        If nDigito = 11 Then nDigito = 0
        If nDigito = 10 Then nDigito = 1
        Return nDigito
    End Function

End Module
