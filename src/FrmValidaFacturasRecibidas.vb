''' <summary>
''' Loads a tab-separated text file of received invoices into si_valida_datos_sri for the current
''' user with tipo 1. It checks each loaded row against the srdetmov purchase records of the chosen
''' year and month, and it can create srdetmov entries for selected rows. LeeArchivoTxt reads the
''' file and sends each line to LlenaTabla, which splits it with RetornaPalabra and inserts one row;
''' LlenaGrid then reloads the grid from the table. Procesar works through the rows now in the grid,
''' writes a result into errores, and calls LlenaGrid again. Procesar and GenerarFactura only see
''' grid rows, so the search text and the TxtFiltar mode decide which records are checked or
''' generated. The variables cad, RsAdd, RsCad and RsDet are reused by several methods and hold only
''' the last query.
''' </summary>
Public Class FrmValidaFacturasRecibidas


    ''' <summary>
    ''' The year and month are set by VerificaMesAnioProceso before LlenaGrid runs, so the first
    ''' grid shows the latest period this user loaded.
    ''' </summary>
    Private Sub FrmValidaFacturasRecibidas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call CargarCombos(CmbSeries, 134, 1, "", 0, 0)
        Call CargarCombosConceptoRet(CmbConceptoReten)
        Call Carga_Combo_Meses(CmbMes)
        Call VerificaMesAnioProceso()
        Call LlenaGrid()
    End Sub

    ''' <summary>
    ''' LlenaGrid runs even when the dialog is cancelled, so the grid is refreshed either way.
    ''' </summary>
    Private Sub BtnBuscarTxt_Click(sender As Object, e As EventArgs) Handles BtnBuscarTxt.Click
        Dim Archivo As String = ""
        Dim fichero As New OpenFileDialog()
        fichero.InitialDirectory = vgPathCalvoNex
        fichero.Filter = "txt files (*.txt)|*.txt"
        fichero.FilterIndex = 2
        fichero.RestoreDirectory = True

        If fichero.ShowDialog = Windows.Forms.DialogResult.OK Then
            Archivo = fichero.FileName
        End If

        If Archivo <> "" Then
            LeeArchivoTxt(Archivo)
        End If
        Call LlenaGrid()

    End Sub

    ''' <summary>
    ''' Line numbers start at 1 and grow only when LlenaTabla inserts a row, so data rows get
    ''' consecutive nro_registro values no matter how many header or blank lines sit between them.
    ''' On an exception the file is closed and the message shown, but rows inserted before the
    ''' failure stay in the table.
    ''' </summary>
    Sub LeeArchivoTxt(ByVal FileName As String)
        Dim sLinea As String
        Dim NroArchivo As Integer
        Dim nContLinea As Integer = 1

        Try
            ' The delete is not limited to year or month, so every earlier file this user loaded
            ' for any period is removed.
            cad = "delete from si_valida_datos_sri where cod_usu = " & vgCodUsu & " and tipo = 1  "
            Call EjecutarCadena(cad, 0)

            NroArchivo = FreeFile()

            Dim strPathArchivo As String, LeerLinea As String, nContador As Integer

            strPathArchivo = FileName
            nContador = 1
            LeerLinea = ""

            FileOpen(NroArchivo, strPathArchivo, OpenMode.Input, Microsoft.VisualBasic.OpenAccess.Read)
            While Not EOF(NroArchivo)
                sLinea = LineInput(NroArchivo)  'leo el registro 

                If LlenaTabla(sLinea, nContLinea) = 1 Then 'Llena 
                    nContLinea += 1
                End If

            End While
            Call FileClose(NroArchivo)

        Catch ex As Exception
            Call FileClose(NroArchivo)
            Call Mensajes(ex.Message, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Each RetornaPalabra call removes the next tab-separated field from sLinea, so the order of
    ''' these calls must match the column order of the file. The first call has already taken the
    ''' RUC before the header test. If a line has fewer fields, the remaining variables get "". Year
    ''' and month come from the form controls, not from the file. The function returns 1 after an
    ''' insert.
    ''' </summary>
    Private Function LlenaTabla(sLinea As String, nNroRegistro As Decimal)
        Dim sRucEmisor As Object = RetornaPalabra(sLinea)
        ' The header line starts with the literal RUC_EMISOR. Returning 0 keeps the caller's
        ' counter unchanged, so the first data line gets nro_registro 1. A blank line is skipped too.
        If sRucEmisor = "RUC_EMISOR" Or (sRucEmisor = "" And sLinea.Trim = "") Then
            Return 0
        Else
            Dim nAnio As Decimal = TxtAnio.Value
            Dim sMes As Object = CmbMes.SelectedValue
            Dim sRazonSocialEmisor As Object = RetornaPalabra(sLinea)
            Dim sTipoComprobante As Object = RetornaPalabra(sLinea)
            Dim sSerieComprobante As Object = RetornaPalabra(sLinea)
            Dim sClaveAcceso As Object = RetornaPalabra(sLinea)
            Dim sFechaAutorizacion As Object = RetornaPalabra(sLinea)
            Dim sFechaEmision As Object = RetornaPalabra(sLinea)
            Dim sIdentificacionReceptor As Object = RetornaPalabra(sLinea)
            Dim nValorSinImpuestos As Object = RetornaPalabra(sLinea)
            Dim nIva As Object = RetornaPalabra(sLinea)
            Dim nImporteTotal As Object = RetornaPalabra(sLinea)
            Dim nNroDocModificado As Object = RetornaPalabra(sLinea)

            ' The limit 0 query returns an empty table that carries the column layout, so the one
            ' row added becomes Rows(0) and is filled below.
            cad = "select * from si_valida_datos_sri limit 0"
            RsAdd = RetornaTabla(cad)

            RsAdd.Rows.Add()

            RsAdd.Rows(0)("nro_registro") = nNroRegistro
            RsAdd.Rows(0)("cod_usu") = vgCodUsu
            RsAdd.Rows(0)("tipo") = 1
            RsAdd.Rows(0)("anio") = nAnio
            RsAdd.Rows(0)("mes") = sMes
            RsAdd.Rows(0)("errores") = ""

            RsAdd.Rows(0)("ruc_emisor") = sRucEmisor
            RsAdd.Rows(0)("razon_social_emisor") = sRazonSocialEmisor
            RsAdd.Rows(0)("tipo_comprobante") = sTipoComprobante
            RsAdd.Rows(0)("serie_comprobante") = sSerieComprobante
            RsAdd.Rows(0)("clave_acceso") = sClaveAcceso
            RsAdd.Rows(0)("fecha_autorizacion") = sFechaAutorizacion
            RsAdd.Rows(0)("fecha_emision") = sFechaEmision
            RsAdd.Rows(0)("identificacion_receptor") = sIdentificacionReceptor
            RsAdd.Rows(0)("valor_sin_impuestos") = nValorSinImpuestos
            RsAdd.Rows(0)("iva") = nIva
            RsAdd.Rows(0)("importe_total") = nImporteTotal
            RsAdd.Rows(0)("numero_documento_modificado") = nNroDocModificado


            Call Insertar(RsAdd, "si_valida_datos_sri")
            Return 1
        End If

    End Function

    ''' <summary>
    ''' Counters and the data source are cleared first, so a query with no matches leaves zeros and
    ''' CmdAceptar disabled. The search text is upper-cased and its single quotes are doubled. It is
    ''' used as a prefix match on razon_social_emisor, or on ruc_emisor when ChkBuscaPor is checked.
    ''' </summary>
    Private Sub LlenaGrid()
        Call RepresentaNroRegistros(0)
        TxtRegCargados.Text = "0"
        Grid1.DataSource = Nothing

        Dim nAnio As Decimal = TxtAnio.Value
        Dim sMes As Object = CmbMes.SelectedValue
        Dim nRegEncontrador As Integer = 0
        Dim nRegDifieren As Integer = 0
        Dim sFiltrar As String = TxtBuscaPor.Text.Trim.ToUpper.Replace("'", "''")
        Dim sBuscaPor As String = " and upper(razon_social_emisor) like '" & sFiltrar & "%' "
        If ChkBuscaPor.Checked Then
            sBuscaPor = " and ruc_emisor like '" & sFiltrar & "%' "
        End If

        Dim sFiltrarReg As String = ""
        ' Mode 1 hides rows that were not found. Mode 2 keeps only rows with a difference list
        ' such as "1,5,". Any other value applies no filter.
        If Val(TxtFiltar.Text) = 1 Then
            sFiltrarReg = " and trim(errores) <> 'No Existe' "
        End If
        If Val(TxtFiltar.Text) = 2 Then
            sFiltrarReg = " and trim(errores) <> '' and trim(errores) <> 'No Existe' "
        End If

        cad = "select nro_registro, errores, ruc_emisor, razon_social_emisor, tipo_comprobante, serie_comprobante, clave_acceso, fecha_autorizacion, fecha_emision,
        identificacion_receptor, valor_sin_impuestos, iva, importe_total, numero_documento_modificado 
        from si_valida_datos_sri
        where tipo = 1
        and cod_usu = " & vgCodUsu & "
        and anio = " & nAnio & "
        and mes  = " & sMes & " " & sBuscaPor & " " & sFiltrarReg & " 
        order by 1"
        RsDet = RetornaTabla(cad)

        CmdAceptar.Enabled = False
        If RsDet.Rows.Count > 0 Then
            Call RepresentaNroRegistros(RsDet.Rows.Count)
            TxtRegCargados.Text = RsDet.Rows.Count
            Grid1.DataSource = RsDet
            CmdAceptar.Enabled = True
        End If

        TxtRegCargados.Text = RsDet.Rows.Count


        ' Red marks rows absent from srdetmov, dark red marks rows with differences, and black
        ' marks the rest. Rows never processed have an empty errores, so they count as found.
        ' nRegEncontrador counts every row except "No Existe", and nRegDifieren counts only the
        ' rows with differences.
        For Each row As DataGridViewRow In Grid1.Rows
            If row.Cells("errores").Value.ToString().Trim() = "No Existe" Then
                row.DefaultCellStyle.ForeColor = Color.Red
            Else
                If row.Cells("errores").Value.ToString().Trim().Length > 0 Then
                    row.DefaultCellStyle.ForeColor = Color.DarkRed
                    nRegDifieren += 1
                    nRegEncontrador += 1
                Else
                    row.DefaultCellStyle.ForeColor = Color.Black
                    nRegEncontrador += 1
                End If
            End If
        Next

        ' The column layout is applied after binding; its captions depend on the column order of
        ' the select above.
        Call InitGrid(Grid1)
        TxtRegEncontrador.Text = nRegEncontrador
        TxtRegError.Text = nRegDifieren

    End Sub

    ''' <summary>
    ''' Returns the text before the first tab and removes that text plus the tab from the ByRef
    ''' argument. For "A", tab, "B", tab, "C" (length 5), InStr gives 2, the result is "A", and the
    ''' argument becomes "B", tab, "C". With no tab left, the whole remainder is returned and the
    ''' argument becomes "", so later calls return "".
    ''' </summary>
    Private Function RetornaPalabra(ByRef LeerLinea As String)
        Dim nPosLinea, nLarLinea As Integer

        Dim Res As String

        nPosLinea = InStr(LeerLinea, Chr(9))
        nLarLinea = Len(LeerLinea)

        Res = ""
        If nPosLinea > 0 Then
            Res = LeerLinea.Substring(0, nPosLinea - 1)
            LeerLinea = LeerLinea.Substring(nPosLinea, nLarLinea - nPosLinea)
        Else
            Res = LeerLinea
            LeerLinea = ""
        End If
        RetornaPalabra = Res
    End Function
    ''' <summary>
    ''' Each entry holds width, caption and format; N2 shows two decimals. The numbers (1) to (7) in
    ''' the captions are the codes that Procesar writes into errores for those columns.
    ''' </summary>
    Private Sub InitGrid(ByVal ObjGrid As DataGridView)
        vgHeader = {{0, "# REG.", "N0"}, {80, "ERRORES", "S"}, {100, "RUC EMISOR", "S"}, {230, "RAZON SOCIAL EMISOR (1)", "S"},
                    {90, "TIPO COMPROBANTE (2)", "S"}, {120, "SERIE COMPROBANTE", "S"}, {310, "CLAVE ACCESO (3)", "S"}, {120, "FECHA AUTORIZACION (4)", "S"},
                    {80, "FECHA EMISION", "S"}, {100, "IDENTIFICACION RECEPTOR", "S"}, {100, "VALOR SIN IMPUESTOS (5)", "N2"}, {100, "IVA (6)", "N2"},
                    {100, "IMPORTE TOTAL (7)", "N2"}, {100, "NRO DOC. MODIFICADO", "S"}}

        Call Funciones.InitGrid(ObjGrid, vgHeader, 7, 0, 0, 1)
    End Sub

    ''' <summary>
    ''' The month is padded to two digits because srdetmov.mes is compared as text; month 3 becomes
    ''' '03'. The clearing update below instead passes Val(sMes), a plain number.
    ''' </summary>
    Private Sub Procesar()
        Dim nAnio As Decimal = TxtAnio.Value
        Dim sMes As String = CmbMes.SelectedValue.ToString.Trim.PadLeft(2, "0")
        Dim serieComprobante As String = ""
        Dim RucEmisor As String = ""
        Dim mensaje As String = ""
        Dim nroReg As Integer = 0
        Dim totReg As Integer = 0
        Dim totRegErr As Integer = 0
        Dim cantidadError As Integer = 0

        ' Clears the results of the rows shown in the grid before the check. Rows hidden by the
        ' filters keep their stored errores.
        Dim sRegs As String = ""
        For Each r As DataGridViewRow In Grid1.Rows
            sRegs &= "," & r.Cells("nro_registro").Value.ToString.Trim
        Next
        If sRegs <> "" Then
            cad = "update si_valida_datos_sri set errores = '' 
                where tipo = 1
                and anio = " & Val(nAnio) & " 
                and mes = " & Val(sMes) & " 
                and cod_usu = " & vgCodUsu & " 
                and nro_registro in (" & sRegs.Substring(1) & ") "
            Call EjecutarCadena(cad, 0)
        End If

        ' Each shown row is matched by year, month, provider id equal to the RUC, and the joined
        ' establecimiento-puntoemision-secuencial equal to the file's serie, for example
        ' "001-002-000000123". Base, IVA and total add the _2 columns to the main ones.
        For Each row As DataGridViewRow In Grid1.Rows
            mensaje = ""
            nroReg = row.Cells("nro_registro").Value.ToString.Trim

            serieComprobante = row.Cells("serie_comprobante").Value.ToString.Trim
            RucEmisor = row.Cells("ruc_emisor").Value.ToString.Trim

            cad = "SELECT a.idprov, b.descrip as razon_social,  c.descrip as tipo_cpbte,  a.autorizacion as claveacceso, 
            a.fechaemision as fecha_autoriza,  a.fecharegistro, 
            cast(a.baseimpair as numeric(14,2)) + a.baseimpgrav_2 as baseimpair, 
            cast(a.montoiva as numeric(14,2)) +  montoiva_2 as montoiva, 
            (cast(a.baseimpair as numeric(14,2)) + a.baseimpgrav_2) + (cast(a.montoiva as numeric(14,2)) +  montoiva_2) as total
            FROM srdetmov a
            left join ciu b on a.idprov = b.cedruc
            left join tablas c on c.codtab = 63 and c.codigo > 0 and cast(a.tipocomprobante as numeric(3)) = c.codigo
            where a.anio = '" & nAnio & "'
            and a.mes = '" & sMes & "'
            and a.idprov = '" & RucEmisor.Replace("'", "''") & "' 
            and a.establecimiento||'-'||a.puntoemision||'-'||a.secuencial  = '" & serieComprobante.Replace("'", "''") & "' "
            RsCad = RetornaTabla(cad)
            ' Only the first match is compared. Two or more matches add "(REP-n)," first. Each
            ' failed check appends its code, so a mismatch in name and IVA gives "1,6,".
            If RsCad.Rows.Count > 0 Then
                totReg += 1
                If RsCad.Rows.Count > 1 Then
                    mensaje = "(REP-" & RsCad.Rows.Count & "),"
                End If
                ' 1  *
                If RsCad.Rows(0)("razon_social").ToString.Trim <> row.Cells("razon_social_emisor").Value.ToString.Trim Then
                    row.DefaultCellStyle.ForeColor = Color.DarkRed
                    mensaje = mensaje & "1,"
                    cantidadError = 1
                End If
                ' 2 *
                If RsCad.Rows(0)("tipo_cpbte").ToString.Trim.ToUpper <> row.Cells("tipo_comprobante").Value.ToString.Trim.ToUpper Then
                    row.DefaultCellStyle.ForeColor = Color.DarkRed
                    mensaje = mensaje & "2,"
                    cantidadError = 1
                End If
                ' 3 *
                If RsCad.Rows(0)("claveacceso").ToString.Trim.ToUpper <> row.Cells("clave_acceso").Value.ToString.Trim.ToUpper Then
                    row.DefaultCellStyle.ForeColor = Color.DarkRed
                    mensaje = mensaje & "3,"
                    cantidadError = 1
                End If
                ' 4 *

                Dim date1 As Date
                Dim date2 As Date
                ' Only the date parts are compared. A value that Date.Parse cannot read throws,
                ' and nothing here catches it, so rows already updated keep their new results.
                date1 = Date.Parse(RsCad.Rows(0)("fecha_autoriza").ToString).Date
                date2 = Date.Parse(row.Cells("fecha_autorizacion").Value.ToString).Date
                If Date.Compare(date1, date2) <> 0 Then
                    row.DefaultCellStyle.ForeColor = Color.DarkRed
                    mensaje = mensaje & "4,"
                    cantidadError = 1
                End If

                ' 5 *
                If Val(RsCad.Rows(0)("baseimpair").ToString) <> Val(row.Cells("valor_sin_impuestos").Value.ToString) Then
                    row.DefaultCellStyle.ForeColor = Color.DarkRed
                    mensaje = mensaje & "5,"
                    cantidadError = 1
                End If

                ' 6 *
                If Val(RsCad.Rows(0)("montoiva").ToString) <> Val(row.Cells("iva").Value.ToString) Then
                    row.DefaultCellStyle.ForeColor = Color.DarkRed
                    mensaje = mensaje & "6,"
                    cantidadError = 1
                End If
                ' 7 *
                If Val(RsCad.Rows(0)("total").ToString) <> Val(row.Cells("importe_total").Value.ToString) Then
                    row.DefaultCellStyle.ForeColor = Color.DarkRed
                    mensaje = mensaje & "7,"
                    cantidadError = 1
                End If

                ' The flag counts each row with any difference once and is reset for the next row.
                If cantidadError = 1 Then
                    totRegErr += 1
                    cantidadError = 0
                End If

                ' The result is written even when empty, so a row that matches on every check ends
                ' with a blank errores.
                cad = "update si_valida_datos_sri set errores = '" & mensaje & "' 
                where tipo = 1 
                and anio = '" & nAnio & "'
                and mes = '" & sMes & "'
                and cod_usu = " & vgCodUsu & "  
                and nro_registro = " & nroReg & " "
                Call EjecutarCadena(cad, 0)
            Else
                cad = "update si_valida_datos_sri set errores = 'No Existe' 
                where tipo = 1 
                and anio = '" & nAnio & "'
                and mes = '" & sMes & "'
                and cod_usu = " & vgCodUsu & "  
                and nro_registro = " & nroReg & " "
                Call EjecutarCadena(cad, 0)
            End If
        Next

        TxtRegEncontrador.Text = totReg
        TxtRegError.Text = totRegErr

        ' LlenaGrid rebinds the grid, recolors it from the stored errores, and recounts the two
        ' totals shown above from the refreshed rows.
        Call LlenaGrid()

    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        Procesar()
    End Sub

    Private Sub VerificaMesAnioProceso()
        ' When the user has no rows, max returns null and Nvl turns it into 0, which selects the
        ' fallback to vgAnio and the server date's month.
        cad = "select max(anio) as anio, max(mes) as mes from si_valida_datos_sri where tipo = 1 and cod_usu = " & vgCodUsu & " "
        RsCad = RetornaTabla(cad)
        If RsCad.Rows.Count > 0 And Funciones.Nvl(RsCad.Rows(0)("anio"), 0) > 0 Then
            TxtAnio.Value = RsCad.Rows(0)("anio")
            CmbMes.Text = Funciones.GetNombreMes(Val(RsCad.Rows(0)("mes")))
        Else
            TxtAnio.Value = vgAnio
            CmbMes.Text = Funciones.GetNombreMes(Date.Parse(vgFechaServer).Month)
        End If

    End Sub
    ''' <summary>
    ''' Each keystroke runs a new query.
    ''' </summary>
    Private Sub TxtBuscaPor_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscaPor.TextChanged
        Call LlenaGrid()
    End Sub

    ''' <summary>
    ''' The label clicks switch the filter mode: 1 shows found rows, 2 shows rows with differences,
    ''' and 0 shows all.
    ''' </summary>
    Private Sub LblRegEncontrador_Click(sender As Object, e As EventArgs) Handles LblRegEncontrador.Click
        TxtFiltar.Text = "1"
        Call LlenaGrid()
    End Sub

    Private Sub LblRegError_Click(sender As Object, e As EventArgs) Handles LblRegError.Click
        TxtFiltar.Text = "2"
        Call LlenaGrid()
    End Sub

    Private Sub LblRegCargados_Click(sender As Object, e As EventArgs) Handles LblRegCargados.Click
        TxtFiltar.Text = "0"
        Call LlenaGrid()
    End Sub

    Private Sub BtnGuardarFactura_Click(sender As Object, e As EventArgs) Handles BtnGuardarFactura.Click
        Dim serieFact As String = CmbSeries.Text
        Dim conceptoRetencion As String = CmbConceptoReten.SelectedValue.ToString().Trim()

        ' A reply of 7 stops before anything is written.
        If Mensajes("Desea Generar las faturas de los registros seleccionados con la serie " & serieFact & " y el concepto " & conceptoRetencion & "? ", 1) = 7 Then
            Return
        End If

        Dim reg As Object
        reg = GenerarFactura()

        Mensajes(reg & " factura(s) Generada(s)", 0)
    End Sub
    ''' <summary>
    ''' Works on selected grid rows and returns how many srdetmov rows it inserted. Year and month
    ''' come from each row's fecha_emision, not from the form. The serie is cut at fixed positions:
    ''' "001-002-000000123" gives "001", "002" and 123. A shorter serie makes Substring throw.
    ''' </summary>
    Private Function GenerarFactura()
        Dim totalGen As Integer = 0

        Dim nAnio As Decimal = TxtAnio.Value
        Dim sMes As Object = CmbMes.SelectedValue
        Dim nroReg As Integer = 0
        Dim RucEmpresa As Object = RetornaRucEmpresa()
        Dim nroAutorizacion As Object = RetornaNroAutorizacionEmpresa()
        For i As Integer = 0 To Grid1.Rows.Count - 1
            If Grid1.Rows(i).Selected Then
                Dim sFechaAutorizacion As Object = FormatoFecha(Format$(Date.Parse(Grid1.Rows(i).Cells("fecha_autorizacion").Value.ToString.Trim), "yyyy/MM/dd"))
                Dim FechaEmision As String = Grid1.Rows(i).Cells("fecha_emision").Value.ToString
                nAnio = Date.Parse(FechaEmision).Year
                sMes = Date.Parse(FechaEmision).Month.ToString.PadLeft(2, "0")

                Dim sSerieComprobante As String = Grid1.Rows(i).Cells("serie_comprobante").Value.ToString.Trim
                Dim sTipoComprobante As String = Grid1.Rows(i).Cells("tipo_comprobante").Value.ToString.Trim
                Dim RucProve As Object = Funciones.VerificaExisteCiu(Grid1.Rows(i).Cells("ruc_emisor").Value.Trim, Grid1.Rows(i).Cells("razon_social_emisor").Value.Trim, sSerieComprobante)
                Dim establecimiento = sSerieComprobante.ToString.Trim.Substring(0, 3)
                Dim puntoemision = sSerieComprobante.ToString.Trim.Substring(4, 3)
                Dim secuencial As Double = Val(sSerieComprobante.ToString.Trim.Substring(8, 9))


                cad = "Select *
                From srdetmov
                Where anio = '" & nAnio & "'
                And mes = '" & sMes & "'
                And idprov = '" & Convert.ToString(RucProve).Replace("'", "''") & "'
                And establecimiento = '" & establecimiento.Replace("'", "''") & "'
                And puntoemision = '" & puntoemision.Replace("'", "''") & "'
                And cast(secuencial As numeric(10)) = " & secuencial & " "
                RsAdd = RetornaTabla(cad)
                ' An insert happens only when no srdetmov row exists with the same provider,
                ' establishment, point and numeric sequential. The empty RsAdd from that check is
                ' reused, so its new Rows(0) is the record written.
                If RsAdd.Rows.Count = 0 Then

                    cad = "select MAX(secuen) as retorna from srdetmov where anio = '" & nAnio & "' " & vbTab & "and mes = '" & sMes & "'"
                    ' If the month has no rows yet, Val of the empty max gives 0, so secuen starts
                    ' at 1.
                    Dim nSecuen As Decimal = Val(RetornaUnValor(cad)) + Decimal.One
                    Dim porcentajeIva As Double = vgPorcentajeIva
                    Dim serie As String = CmbSeries.Text.Trim
                    Dim preSerie1 As String = serie.Substring(0, 3)
                    Dim preSerie2 As String = serie.Substring(4, 3)
                    Dim sAcuTip As Object = RetornaSecuencia("CR")
                    ' Assumes a dd/MM/yyyy fecha_emision and reorders it by fixed positions into
                    ' yyyy-MM-dd.
                    Dim FechaRegistro As String = FechaEmision.Substring(6, 4) & "-" & FechaEmision.Substring(3, 2) & "-" & FechaEmision.Substring(0, 2)

                    RsAdd.Rows.Add()

                    RsAdd.Rows(0)("codemp") = vgEmpresa
                    RsAdd.Rows(0)("anio") = nAnio
                    RsAdd.Rows(0)("mes") = sMes
                    RsAdd.Rows(0)("numeroruc") = RucEmpresa
                    RsAdd.Rows(0)("secuen") = nSecuen
                    RsAdd.Rows(0)("sig_tip") = "CR"
                    RsAdd.Rows(0)("acu_tip") = sAcuTip
                    RsAdd.Rows(0)("codsustento") = "02"
                    RsAdd.Rows(0)("deviva") = "N"
                    RsAdd.Rows(0)("tpidprov") = "01"
                    RsAdd.Rows(0)("idprov") = RucProve
                    RsAdd.Rows(0)("tipocomprobante") = "1"
                    RsAdd.Rows(0)("fecharegistro") = FechaRegistro
                    RsAdd.Rows(0)("establecimiento") = establecimiento
                    RsAdd.Rows(0)("puntoemision") = puntoemision
                    RsAdd.Rows(0)("secuencial") = secuencial.ToString.PadLeft(9, "0")
                    RsAdd.Rows(0)("fechaemision") = sFechaAutorizacion
                    RsAdd.Rows(0)("autorizacion") = Grid1.Rows(i).Cells("clave_acceso").Value.ToString.Trim

                    Dim valorIva As Double = Val(Grid1.Rows(i).Cells("iva").Value.ToString.Trim)
                    ' With IVA above zero, the amount goes to the taxed base with its IVA;
                    ' otherwise it goes to baseimponible with zero IVA. baseimpair always gets the
                    ' value without taxes.
                    If valorIva > 0 Then
                        RsAdd.Rows(0)("baseimponible") = 0
                        RsAdd.Rows(0)("baseimpgrav") = Grid1.Rows(i).Cells("valor_sin_impuestos").Value.ToString.Trim
                        RsAdd.Rows(0)("montoiva") = valorIva
                        RsAdd.Rows(0)("montoivaservicios") = Grid1.Rows(i).Cells("iva").Value.ToString.Trim
                        RsAdd.Rows(0)("baseimpair") = Grid1.Rows(i).Cells("valor_sin_impuestos").Value.ToString.Trim
                    Else
                        RsAdd.Rows(0)("baseimponible") = Grid1.Rows(i).Cells("valor_sin_impuestos").Value.ToString.Trim
                        RsAdd.Rows(0)("baseimpgrav") = 0
                        RsAdd.Rows(0)("montoiva") = 0
                        RsAdd.Rows(0)("montoivaservicios") = 0
                        RsAdd.Rows(0)("baseimpair") = Grid1.Rows(i).Cells("valor_sin_impuestos").Value.ToString.Trim

                    End If

                    Dim guarda_clavea As Integer = 0
                    Dim codigoRetencion As String = CmbConceptoReten.SelectedValue.ToString().Trim()

                    ' For concept 332, the retention is stored with an empty authorization and
                    ' guarda_clavea 1. nroAutorizacion is declared outside the loop, so it stays
                    ' empty for the rows that follow.
                    If codigoRetencion = "332" Then
                        nroAutorizacion = ""
                        guarda_clavea = 1
                    End If

                    RsAdd.Rows(0)("fechaemiret1") = sFechaAutorizacion
                    RsAdd.Rows(0)("codretair") = CmbConceptoReten.SelectedValue.ToString().Trim()
                    RsAdd.Rows(0)("PorcentajeIva") = porcentajeIva
                    ' The retention establishment and point come from CmbSeries, cut at the same
                    ' fixed positions as the invoice serie.
                    RsAdd.Rows(0)("estabRetencion1") = preSerie1
                    RsAdd.Rows(0)("ptoEmiRetencion1") = preSerie2
                    RsAdd.Rows(0)("secretencion1") = "0"
                    RsAdd.Rows(0)("autretencion1") = nroAutorizacion
                    RsAdd.Rows(0)("guarda_clavea") = guarda_clavea
                    RsAdd.Rows(0)("estado") = 1

                    Call Insertar(RsAdd, "srdetmov")
                    totalGen += 1
                End If


            End If
        Next

        Return totalGen

    End Function

    ''' <summary>
    ''' The button is enabled only when the entered row is "No Existe". GenerarFactura still acts on
    ''' every selected row, but it rechecks srdetmov before inserting each one. A negative RowIndex
    ''' is treated as the first row.
    ''' </summary>
    Private Sub Grid1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.RowEnter
        Try
            ' On any error the empty Catch leaves the button in its previous state.
            Dim nRow As Integer = e.RowIndex
            If nRow < 0 Then
                nRow = 0
            End If
            BtnGuardarFactura.Enabled = False
            If Grid1.Rows(Val(nRow)).DataBoundItem("errores").ToString().Trim() = "No Existe" Then
                BtnGuardarFactura.Enabled = True
            End If
        Catch ex As Exception

        End Try

    End Sub
End Class
