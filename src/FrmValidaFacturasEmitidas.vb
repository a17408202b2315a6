' Imports tab-separated rows of issued sales vouchers from a text file into si_valida_datos_sri,
' with tipo 2 and the current user's code. It then checks each row against srdetmovv for the year
' and month chosen on the form. Loading picks the period from earlier imports or the server date,
' then fills the grid. Picking a file replaces the user's tipo 2 rows through LeeArchivoTxt,
' LlenaTabla and RetornaPalabra, then refreshes the grid. Procesar writes a code list or "No
' Existe" into errores and reloads the grid. LlenaGrid's colours and counters are derived from
' that text.
Imports Npgsql
Imports System.Math

Public Class FrmValidaFacturasEmitidas

    Private Sub FrmValidaFacturasEmitidas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call Carga_Combo_Meses(CmbMes)
        Call VerificaMesAnioProceso()
        Call LlenaGrid()
    End Sub

    Private Sub BtnBuscarTxt_Click(sender As Object, e As EventArgs) Handles BtnBuscarTxt.Click
        Dim fileName As String = ""
        Dim openFileDialog1 As New OpenFileDialog()

        openFileDialog1.InitialDirectory = vgPathPrilaTorV2
        openFileDialog1.Filter = "txt files (*.txt)|*.txt"
        openFileDialog1.FilterIndex = 2
        openFileDialog1.RestoreDirectory = True

        If openFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            'Get the path of specified file
            fileName = openFileDialog1.FileName
        End If

        ' A cancelled dialog leaves fileName empty, so the user's stored rows are not deleted.
        If fileName = "" Then Exit Sub

        Call LeeArchivoTxt(fileName)
        Call LlenaGrid()

    End Sub


    ''' <summary>
    ''' Replaces the user's imported rows with the file's data lines. nro_Linea grows only when
    ''' LlenaTabla returns 1, so header and blank lines use no number. A header plus three data
    ''' lines gives nro_registro 1, 2 and 3.
    ''' </summary>
    Sub LeeArchivoTxt(FileName As String)
        Dim FileNumber As Integer
        Dim nro_Linea As Integer = 1

        Try
            'Elimino la información del usuario e inserto la informacion del archivo txt
            cad = "delete from si_valida_datos_sri where tipo = 2 and cod_usu = " & vgCodUsu & " "
            ' Deletes tipo 2 rows of every year and month for the user, not just the selected
            ' period. It runs before the file is opened, so a file that cannot be read still
            ' leaves the user with no tipo 2 rows.
            Call EjecutarCadena(cad, 0)

            'Pido un archivo libre
            FileNumber = FreeFile()
            Dim sLine As String
            Dim nNroRegistro As Integer = 1
            Dim sArchivo As String = FileName
            Dim vErrores As String = ""

            FileOpen(FileNumber, sArchivo, OpenMode.Input, OpenAccess.Read)

            Do While Not EOF(FileNumber)
                'Asigno la fila a la variable
                sLine = LineInput(FileNumber)

                If LlenaTabla(sLine, nro_Linea) = 1 Then
                    nro_Linea += 1
                End If
            Loop

            'Cierro el archivo
            FileClose(FileNumber)
        Catch ex As Exception
            ' Rows inserted before the failing line stay in the table.
            FileClose(FileNumber)
            Call Mensajes(ex.Message, 0)
        End Try

    End Sub


    ''' <summary>
    ''' Stores one data line as a row and returns 1, or returns 0 for the header or an empty line.
    ''' Each RetornaPalabra call strips one field from sLinea. The fields are read in this order:
    ''' type, series, access key, authorization date, issue date, base, IVA, total. Fields missing
    ''' at the end come back as "". Year and month are taken from the form, not from the file.
    ''' </summary>
    Private Function LlenaTabla(sLinea As String, nNroRegistro As Decimal)
        Dim sTipoComprobante As String
        Dim nAnio As Decimal
        Dim vMes As Object
        Dim vSerieComprobante As Object
        Dim vClaveAcceso As Object
        Dim vFechaAutorizacion As Object
        Dim vFecha As Object
        Dim vBaseImp As Object
        Dim vIva As Object
        Dim vTotal As Object

        sTipoComprobante = RetornaPalabra(sLinea).ToString.ToUpper

        ' A line whose first field is COMPROBANTE is the header; neither it nor a blank line is stored.
        If sTipoComprobante = "COMPROBANTE" Or (sTipoComprobante = "" And sLinea.Trim = "") Then
            Return 0
        End If

        'Obtengo el año y mes de generacion del archivo
        nAnio = TxtAnio.Value
        vMes = CmbMes.SelectedValue

        'Obtengo los demas campos del archivo txt
        vSerieComprobante = RetornaPalabra(sLinea)
        vClaveAcceso = RetornaPalabra(sLinea)
        vFechaAutorizacion = RetornaPalabra(sLinea)
        vFecha = RetornaPalabra(sLinea)
        vBaseImp = RetornaPalabra(sLinea)
        vIva = RetornaPalabra(sLinea)
        vTotal = RetornaPalabra(sLinea)

        'Guardo en la base
        cad = "select * from si_valida_datos_sri limit 0"
        RsAdd = RetornaTabla(cad)
        RsAdd.Rows.Add()

        RsAdd.Rows(0).Item("nro_registro") = nNroRegistro
        RsAdd.Rows(0).Item("cod_usu") = vgCodUsu
        RsAdd.Rows(0).Item("tipo") = 2
        RsAdd.Rows(0).Item("anio") = nAnio
        RsAdd.Rows(0).Item("mes") = vMes
        RsAdd.Rows(0).Item("errores") = ""
        RsAdd.Rows(0).Item("ruc_emisor") = ""
        RsAdd.Rows(0).Item("razon_social_emisor") = ""
        RsAdd.Rows(0).Item("tipo_comprobante") = sTipoComprobante
        RsAdd.Rows(0).Item("serie_comprobante") = vSerieComprobante
        RsAdd.Rows(0).Item("clave_acceso") = vClaveAcceso
        RsAdd.Rows(0).Item("fecha_autorizacion") = vFechaAutorizacion
        RsAdd.Rows(0).Item("fecha_emision") = vFecha
        RsAdd.Rows(0).Item("identificacion_receptor") = ""
        RsAdd.Rows(0).Item("valor_sin_impuestos") = vBaseImp
        RsAdd.Rows(0).Item("iva") = vIva
        RsAdd.Rows(0).Item("importe_total") = vTotal
        RsAdd.Rows(0).Item("numero_documento_modificado") = ""

        Call Insertar(RsAdd, "si_valida_datos_sri")

        Return 1

    End Function


    ''' <summary>
    ''' Returns the text before the first tab and shortens the caller's string past that tab,
    ''' because the string is passed ByRef. For "A" tab "B" tab "C", the call returns "A" and leaves
    ''' "B" tab "C". InStr is 1-based, so the tab's position minus 1 is the field length. Once no
    ''' tab remains, the rest is returned and the line becomes "", so later calls return "".
    ''' </summary>
    Private Function RetornaPalabra(ByRef LeerLinea As String)
        Dim vPosPalabraVacia As Integer
        Dim vRetornoPalabra As String = ""

        vPosPalabraVacia = InStr(LeerLinea, Chr(9))

        If vPosPalabraVacia > 0 Then
            vRetornoPalabra = LeerLinea.Substring(0, vPosPalabraVacia - 1)
            LeerLinea = LeerLinea.Substring(vPosPalabraVacia, LeerLinea.Length - vPosPalabraVacia)
        Else
            vRetornoPalabra = LeerLinea
            LeerLinea = ""
        End If

        Return vRetornoPalabra
    End Function

    Private Sub VerificaMesAnioProceso()

        ' The two maxima are taken independently. Rows for year Y month 12 and year Y+1 month 1
        ' therefore select year Y+1 with month 12.
        cad = "select max(anio) as anio, max(mes) as mes from si_valida_datos_sri where tipo = 2 and cod_usu = " & vgCodUsu & " "
        RsCad = RetornaTabla(cad)

        ' The aggregate returns one row even when no rows match, with null values. Nvl turns null
        ' into 0, which selects the fallback to vgAnio and the server date's month.
        If RsCad.Rows.Count > 0 And Nvl(RsCad.Rows(0).Item("anio"), 0) > 0 Then
            TxtAnio.Value = RsCad.Rows(0).Item("anio")
            CmbMes.Text = GetNombreMes(CInt(Val(RsCad.Rows(0).Item("mes"))))
        Else
            TxtAnio.Value = vgAnio
            CmbMes.Text = GetNombreMes(Date.Parse(vgFechaServer).Month)
        End If

    End Sub

    ''' <summary>
    ''' Lists the user's rows for the selected period, optionally filtered by a prefix of
    ''' razon_social_emisor, or of ruc_emisor when ChkBuscaPor is checked. It then colours each row
    ''' and counts rows from the errores text.
    ''' </summary>
    Private Sub LlenaGrid()
        Call RepresentaNroRegistros(0)
        TxtRegCargados.Text = "0"

        Grid1.DataSource = Nothing

        Dim nAnio As Decimal = TxtAnio.Value
        Dim vMes As Object = CmbMes.SelectedValue
        Dim vRegistrosEncontrados As Integer = 0
        Dim vRegistrosConError As Integer = 0

        ' Single quotes are doubled so the search text stays inside the SQL string literal.
        Dim vBusqueda As String = TxtBuscaPor.Text.Trim.ToUpper.Replace("'", "''")
        Dim vFiltro As String = " and upper(razon_social_emisor) like '" & vBusqueda & "%' "
        If ChkBuscaPor.Checked Then vFiltro = " and ruc_emisor like '" & vBusqueda & "%' "

        Dim vFiltro2 As String = ""


        ' A TxtFiltar value of 1 hides unmatched rows. A value of 2 keeps only rows with
        ' discrepancy codes. Any other value shows all rows.
        If Val(TxtFiltar.Text) = 1 Then vFiltro2 = " and trim(errores) <> 'No Existe' "
        If Val(TxtFiltar.Text) = 2 Then vFiltro2 = " and trim(errores) <> '' and trim(errores) <> 'No Existe' "

        cad = "select nro_registro, errores, tipo_comprobante, serie_comprobante, clave_acceso, fecha_autorizacion, fecha_emision,
        valor_sin_impuestos, iva, importe_total 
        from si_valida_datos_sri
        where tipo = 2
        and cod_usu = " & vgCodUsu & "
        and anio = " & nAnio & "
        and mes  = " & vMes & " " & vFiltro & " " & vFiltro2 & " 
        order by 1"

        RsDet = RetornaTabla(cad)
        CmdAceptar.Enabled = False
        ' The accept button is enabled only when rows are listed, so the button never runs
        ' Procesar on an empty grid.
        If RsDet.Rows.Count > 0 Then
            Call RepresentaNroRegistros(RsDet.Rows.Count)
            TxtRegCargados.Text = RsDet.Rows.Count

            Grid1.DataSource = RsDet

            CmdAceptar.Enabled = True
        End If

        TxtRegCargados.Text = RsDet.Rows.Count


        ' "No Existe" rows are red and not counted as found. Rows with codes are dark red and
        ' counted as both found and errors. Rows with empty errores are black and counted as
        ' found. Right after an import every errores is "", so every row counts as found.
        For Each row As DataGridViewRow In Grid1.Rows
            If row.Cells("errores").Value.ToString.Trim = "No Existe" Then
                row.DefaultCellStyle.ForeColor = Color.Red
            Else
                If row.Cells("errores").Value.ToString.Trim.Length > 0 Then
                    row.DefaultCellStyle.ForeColor = Color.DarkRed
                    vRegistrosConError += 1
                    vRegistrosEncontrados += 1
                Else
                    row.DefaultCellStyle.ForeColor = Color.Black
                    vRegistrosEncontrados += 1
                End If
            End If
        Next

        Call InitGrid(Grid1)

        TxtRegEncontrador.Text = vRegistrosEncontrados
        TxtRegError.Text = vRegistrosConError

    End Sub

    ''' <summary>
    ''' Sets width, caption and format for each column in the order LlenaGrid selects them. The
    ''' numbers (1) to (5) in the captions are the codes Procesar writes into errores.
    ''' </summary>
    Private Sub InitGrid(ObjGrid As DataGridView)
        ReDim vgHeader(9, 2)
        vgHeader(0, 0) = 0 : vgHeader(0, 1) = "# REG." : vgHeader(0, 2) = "N0"
        vgHeader(1, 0) = 80 : vgHeader(1, 1) = "ERRORES" : vgHeader(1, 2) = "S"
        vgHeader(2, 0) = 90 : vgHeader(2, 1) = "TIPO COMPROBANTE" : vgHeader(2, 2) = "S"
        vgHeader(3, 0) = 120 : vgHeader(3, 1) = "SERIE COMPROBANTE" : vgHeader(3, 2) = "S"
        vgHeader(4, 0) = 310 : vgHeader(4, 1) = "CLAVE ACCESO (1)" : vgHeader(4, 2) = "S"
        vgHeader(5, 0) = 120 : vgHeader(5, 1) = "FECHA AUTORIZACION (2)" : vgHeader(5, 2) = "S"
        vgHeader(6, 0) = 80 : vgHeader(6, 1) = "FECHA EMISION " : vgHeader(6, 2) = "S"
        vgHeader(7, 0) = 100 : vgHeader(7, 1) = "VALOR SIN IMPUESTOS (3)" : vgHeader(7, 2) = "N2"
        vgHeader(8, 0) = 100 : vgHeader(8, 1) = "IVA (4)" : vgHeader(8, 2) = "N2"
        vgHeader(9, 0) = 100 : vgHeader(9, 1) = "IMPORTE TOTAL (5)" : vgHeader(9, 2) = "N2"

        Call Funciones.InitGrid(ObjGrid, vgHeader, 7, 0, 0, 1)
    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        Call Procesar()
    End Sub

    ''' <summary>
    ''' Clears the period's errores, then checks each grid row against srdetmovv by series. The
    ''' series is matched against establecimiento-puntoemision plus secuencial padded to 9 digits,
    ''' for example 001-001-000000123. Differences in access key, authorization date, base, IVA and
    ''' total append codes 1 to 5. A differing date and IVA give "2,4,", and with three matches the
    ''' result is "(REP-3),2,4,".
    ''' </summary>
    Private Sub Procesar()
        Dim nAnio As Decimal = TxtAnio.Value
        Dim vMes As Object = CmbMes.SelectedValue
        Dim pSerie_Comprobante = ""
        Dim vCadenaCampos = ""
        Dim vObservacion = ""
        Dim vNroRegistro As Integer = 0
        Dim vNroRegEncontrado As Integer = 0
        Dim vNroRegConError As Integer = 0
        Dim vYAgregadoCambio As Integer = 0

        ' Clears every row of the period, not only the rows shown. Rows hidden by the grid filter
        ' therefore end with empty errores.
        cad = "update si_valida_datos_sri set errores = '' 
                where tipo = 2
                and anio = '" & nAnio & "'
                and mes = '" & vMes & "'
                and cod_usu = " & vgCodUsu & " "
        Call EjecutarCadena(cad, 0)

        For Each row As DataGridViewRow In Grid1.Rows
            vObservacion = ""
            vNroRegistro = row.Cells("nro_registro").Value.ToString.Trim
            pSerie_Comprobante = row.Cells("serie_comprobante").Value.ToString.Trim

            'Verifico si el comprobante está registrado
            cad = "SELECT a.claveacceso, a.fechaemision, a.fecharegistro as fecha_autoriza, 
            a.baseimpnoiva + baseimptarifa0 + baseimpgrabada as baseimpair,
            a.valoriva as montoiva, 
            a.baseimpnoiva + baseimptarifa0 + baseimpgrabada + a.valoriva as total
            FROM srdetmovv a
            where a.anio = " & nAnio & "
            and a.mes = " & vMes & "
            and a.establecimiento||'-'||a.puntoemision||'-'||lpad(a.secuencial,9,'0')  = '" & pSerie_Comprobante.Replace("'", "''") & "';"
            RsCad = RetornaTabla(cad)
            If RsCad.Rows.Count > 0 Then
                vNroRegEncontrado += 1

                ' Como en cada txt se ingresan todas las ventas es posible que hayan varias retenciones al bien o 
                ' servicio, por eso debe salir un mensaje de alerta “REP-No.”, en el que indique que HAY varias 
                ' retenciones generadas desde el PRIRATIX que se contrapone con el comprobante

                If RsCad.Rows.Count > 1 Then
                    ' Several srdetmovv rows share this series. The field comparisons below still
                    ' use only the first of them.
                    vObservacion = "(REP-" & RsCad.Rows.Count & "),"
                End If

                'Clave de Acceso
                If RsCad.Rows(0).Item("claveacceso").ToString.Trim.ToUpper <> row.Cells("clave_acceso").Value.ToString.Trim.ToUpper Then
                    row.DefaultCellStyle.ForeColor = Color.DarkRed
                    vObservacion += "1,"
                    vYAgregadoCambio = 1
                End If

                ' Fecha Autorización
                Dim vFechaAutoriza As Date = Date.Parse(RsCad.Rows(0).Item("fecha_autoriza").ToString).Date
                Dim vFechaAutorizaArchivoTxt As Date = Date.Parse(row.Cells("fecha_autorizacion").Value.ToString).Date
                If vFechaAutoriza <> vFechaAutorizaArchivoTxt Then
                    row.DefaultCellStyle.ForeColor = Color.DarkRed
                    vObservacion += "2,"
                    vYAgregadoCambio = 1
                End If

                ' Baseimpair
                If Val(RsCad.Rows(0).Item("baseimpair").ToString) <> Val(row.Cells("valor_sin_impuestos").Value.ToString) Then
                    row.DefaultCellStyle.ForeColor = Color.DarkRed
                    vObservacion += "3,"
                    vYAgregadoCambio = 1
                End If

                ' MontoIva
                If Val(RsCad.Rows(0).Item("montoiva").ToString) <> Val(row.Cells("iva").Value.ToString) Then
                    row.DefaultCellStyle.ForeColor = Color.DarkRed
                    vObservacion += "4,"
                    vYAgregadoCambio = 1
                End If

                ' Total
                If Val(RsCad.Rows(0).Item("total").ToString) <> Val(row.Cells("importe_total").Value.ToString) Then
                    row.DefaultCellStyle.ForeColor = Color.DarkRed
                    vObservacion += "5,"
                    vYAgregadoCambio = 1
                End If

                ' A row counts once as an error row, however many fields differ.
                If vYAgregadoCambio = 1 Then
                    vNroRegConError += 1
                    vYAgregadoCambio = 0
                End If

                'Actualizo las observaciones en si_valida_datos_sri
                cad = "update si_valida_datos_sri set errores = '" & vObservacion & "' 
                where tipo = 2
                and anio = '" & nAnio & "'
                and mes = '" & vMes & "'
                and cod_usu = " & vgCodUsu & "  
                and nro_registro = " & vNroRegistro & " "
                Call EjecutarCadena(cad, 0)

            Else
                ' No srdetmovv row has this series. LlenaGrid shows such rows in red and leaves
                ' them out of the found count.
                cad = "update si_valida_datos_sri set errores = 'No Existe' 
                where tipo = 2 
                and anio = '" & nAnio & "'
                and mes = '" & vMes & "'
                and cod_usu = " & vgCodUsu & "  
                and nro_registro = " & vNroRegistro & " "
                Call EjecutarCadena(cad, 0)
            End If

        Next

        ' LlenaGrid, called next, recomputes both boxes from the stored errores, so these values
        ' are replaced.
        TxtRegEncontrador.Text = vNroRegEncontrado
        TxtRegError.Text = vNroRegConError

        Call LlenaGrid()
    End Sub


End Class
