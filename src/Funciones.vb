Imports System.Data
Imports System.Data.SqlClient
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging.PixelFormat
Imports System.Math
Imports System.Windows.Forms

''' <summary>
''' Shared helpers for a Windows Forms application that reads and writes a PostgreSQL database
''' through Bdd. Most SQL is built as text and scoped to the current company and year through
''' GetEmp, using the globals vgEmpresa, vgAnio, vgCodUsu and vgCodSistema. Several methods assign
''' the module-wide cad, sql and RsSql variables, so each call overwrites whatever the previous
''' helper left there. The combo loaders clear DataSource, query a catalog, often union in a '...'
''' placeholder row with an empty or zero code, then bind ValueMember and DisplayMember. Other
''' groups validate identification numbers, format numbers and dates, style grids and launch
''' external processes.
''' </summary>
Module Funciones
    ''' <summary>
    ''' Single value 0, the same value Mensajes takes for an OK box with the information icon.
    ''' </summary>
    Public Enum VbMsg
        avisoM = 0
    End Enum
    ''' <summary>
    ''' Like VbMsg, holds only the value 0.
    ''' </summary>
    Public Enum TipoMsg
        Informacion = 0
    End Enum

    ''' <summary>
    ''' Resolves the host name through DNS and returns the text form of the first address in the
    ''' list; an empty address list makes the index throw.
    ''' </summary>
    Function ObtenerIP(ByVal sHost As String)
        Dim objHost As System.Net.IPHostEntry
        Dim IPs() As System.Net.IPAddress
        objHost = System.Net.DNS.GetHostByName(sHost)
        IPs = objHost.AddressList
        Return IPs(0).ToString
    End Function

    ''' <summary>
    ''' Keeps one siaudito_rpt row per user, report name, date and machine. The first call for that
    ''' key inserts the row with hora_1, and every call then stamps gen_archivo and hora_2 and adds
    ''' one to nro_impresion. sWhere serves both the lookup and the final update, so the update hits
    ''' exactly the row that was found or just inserted.
    ''' </summary>
    Function RegistraAuditoria_Rpt(sReporte As String, Optional nEnviaArchivo As Integer = 0)
        Dim RsTmpAud As DataTable
        Dim fFechaRecep, cad, sWhere, sIp As String
        Dim fFechaActual As Object
        ' The day key uses vgFechaServer in yyyy-MM-dd form, while the hora columns below take the
        ' workstation clock through DateTime.Now.
        fFechaActual = FormatoFecha(vgFechaServer)
        Dim sHostName As String = System.Net.Dns.GetHostName()
        sIp = ObtenerIP(sHostName)
        ' The machine identifier is the host name followed by its first IP in parentheses; it is
        ' part of the key, so the same user on two machines gets two rows.
        Dim sMaquina As String = Trim(sHostName) & "(" & Trim(sIp) & ")"
        sWhere = " where cod_usu = " & vgCodUsu & " and reporte = '" & sReporte & "' and fecha = '" & Trim(fFechaActual) & "' and maquina = '" & sMaquina & "'"
        cad = "select * from siaudito_rpt " & sWhere
        RsTmpAud = Bdd.RetornaTabla(cad)
        '---- Si no existe auditoria, la insero...
        If RsTmpAud.Rows.Count = 0 Then
            ' A freshly added row holds DBNull in every column not set here, so nro_impresion
            ' starts from Nvl's 0 and the first call stores 1.
            RsTmpAud.Rows.Add()
            RsTmpAud.Rows(0).Item("cod_usu") = vgCodUsu
            RsTmpAud.Rows(0).Item("fecha") = fFechaActual
            RsTmpAud.Rows(0).Item("reporte") = sReporte
            ' The hh pattern is the 12-hour clock with no AM/PM marker, so 14:05:09 is stored as
            ' 02:05:09.
            RsTmpAud.Rows(0).Item("hora_1") = DateTime.Now.ToString("hh:mm:ss")
            RsTmpAud.Rows(0).Item("maquina") = sMaquina
            '--- Inserta registro de auditoria usuario tipo
            Bdd.Insertar(RsTmpAud, "siaudito_rpt")
        End If
        RsTmpAud.Rows(0).Item("gen_archivo") = nEnviaArchivo
        RsTmpAud.Rows(0).Item("hora_2") = DateTime.Now.ToString("hh:mm:ss")
        ' Increments on every call, including the one that inserted the row; the third print of a
        ' report on one day leaves nro_impresion at 3.
        RsTmpAud.Rows(0).Item("nro_impresion") = Val(Nvl(RsTmpAud.Rows(0).Item("nro_impresion"), 0)) + 1
        Bdd.Actualizar(RsTmpAud, "siaudito_rpt", sWhere)
    End Function

    ''' <summary>
    ''' Binds the sig_tip codes of cotipcom for the current company, year and vgCodSistema, plus a
    ''' placeholder row with empty code and '...' text, which SelectedValue = "" then selects.
    ''' </summary>
    Sub LlenaComboTipoMovimientos(ByVal oObjCombo As ComboBox)
        Dim RsTmp As New DataTable
        Dim val_psw As String

        '---- Carga tipo de movimientos
        val_psw = " union all select cast('' as character(2)) as sig_tip, trim(cast('...' as character(50))) as des_tip   "
        ' GetEmp ends its fragment with a space, which keeps the following 'and sistema'
        ' separated. order by 1 sorts on sig_tip, so the placeholder's empty code sorts ahead of
        ' the real codes.
        cad = "select sig_tip, sig_tip||' - '||trim(des_tip) as des_tip From cotipcom Where " & GetEmp("") & "and sistema  = " & vgCodSistema & " " & val_psw & "order by 1"
        RsTmp = Bdd.RetornaTabla(cad)
        oObjCombo.DataSource = RsTmp
        oObjCombo.ValueMember = "sig_tip"
        oObjCombo.DisplayMember = "des_tip"
        oObjCombo.SelectedValue = ""

    End Sub

    ''' <summary>
    ''' Returns an SQL expression, not a value, that joins the three invoice columns as
    ''' establishment-point-number with the number left-padded with zeros to nine digits; 001, 002
    ''' and 45 give 001-002-000000045. A blank alias leaves the columns unqualified, otherwise each
    ''' gets the alias and a dot.
    ''' </summary>
    Function retorna_cadena_nro_factura(ByVal sAliasTabla As String)
        Dim sEstablec, sPemision, sNroFactura As String
        sEstablec = "rcd_establecimiento"
        sPemision = "rcd_puntoemision"
        sNroFactura = "rcd_nro_factura"
        If sAliasTabla.Trim.Length > 0 Then
            sEstablec = sAliasTabla & ".rcd_establecimiento"
            sPemision = sAliasTabla & ".rcd_puntoemision"
            sNroFactura = sAliasTabla & ".rcd_nro_factura"
        End If
        Dim sCadena As String
        sCadena = " CAST(TRIM(" & sEstablec & ")||'-'||TRIM(" & sPemision & ")||'-'||LPAD(CAST(" & sNroFactura & " as character(9)),9,'0') as character(20)) "
        Return sCadena
    End Function

    ''' <summary>
    ''' Reads ccj_estado from recuadrecaja for the current company, the current user and the given
    ''' date, and returns it through Val as a number. fFechaBusca is converted implicitly to Date by
    ''' FormatoFecha, so it must be text that parses as a date.
    ''' </summary>
    Function RetornaEstadoCaja(ByVal fFechaBusca As String)
        Dim fFechaActual As Object
        Dim nEstadoCaja As Double
        Dim iEstadoCaja As Integer

        fFechaActual = FormatoFecha(fFechaBusca)
        cad = "Select ccj_estado as retorna " & vbCrLf & _
              "        From recuadrecaja " & vbCrLf & _
              "        Where ccj_codemp = '" & vgEmpresa & "' " & vbCrLf & _
              "        And cod_usu = " & vgCodUsu & " " & vbCrLf & _
              "        And ccj_fecha = '" & fFechaActual & "'"
        nEstadoCaja = Val(Bdd.RetornaUnValor(cad))
        Return nEstadoCaja
    End Function

    ''' <summary>
    ''' Opens a folder picker and returns the chosen path, or an empty string when the dialog closes
    ''' with anything other than OK.
    ''' </summary>
    Function BuscarDirectorioManual()
        Dim oBuscar As New FolderBrowserDialog
        Dim ResultadoBrowse As System.Windows.Forms.DialogResult
        ResultadoBrowse = oBuscar.ShowDialog()

        If ResultadoBrowse = DialogResult.OK Then
            Return oBuscar.SelectedPath
        Else
            Return ""
        End If


    End Function

    ''' <summary>
    ''' Ensures a ciu row exists for the identification number, inserting one with the given name
    ''' when none is found, and returns sCedRucNew unchanged. Only cedruc is matched, so an existing
    ''' row keeps its own name and telefon2.
    ''' </summary>
    Function VerificaExisteCiu(ByVal sCedRucNew As String, ByVal sNombreCiu As String, ByVal sSerieProv As String)

        cad = "select * from ciu where cedruc = '" & Replace(sCedRucNew, "'", "''") & "'"
        RsTmp = Bdd.RetornaTabla(cad)

        Dim sTelefon2 As String
        ' Runs before the existence check, so sSerieProv needs at least seven characters on every
        ' call or Substring throws; those seven characters are what goes into telefon2.
        sTelefon2 = sSerieProv.Substring(0, 7)

        If RsTmp.Rows.Count = 0 Then
            ' The new codigo is the current maximum for codtab 118 plus one; a maximum of 250
            ' gives 251.
            cad = "select max(codigo) as retorna from ciu where codtab = 118"
            Dim nMaxCodCiu As Double

            nMaxCodCiu = Val(Bdd.RetornaUnValor(cad)) + 1
            ' The insert reuses the empty result table, so the new row already has the ciu
            ' columns.
            RsTmp.Rows.Add()
            RsTmp.Rows(0).Item("codemp") = vgEmpresa
            RsTmp.Rows(0).Item("codtab") = "118"
            RsTmp.Rows(0).Item("codigo") = nMaxCodCiu
            RsTmp.Rows(0).Item("ucodemp") = vgEmpresa
            RsTmp.Rows(0).Item("cedruc") = sCedRucNew
            RsTmp.Rows(0).Item("descrip") = sNombreCiu
            RsTmp.Rows(0).Item("secuenc") = 0
            RsTmp.Rows(0).Item("direcci") = ""
            RsTmp.Rows(0).Item("telefon1") = ""
            RsTmp.Rows(0).Item("telefon2") = sTelefon2
            Bdd.Insertar(RsTmp, "ciu")
        End If
        Return sCedRucNew
    End Function

    ''' <summary>
    ''' Loads prestcta levels for the given identifi into the combo as code plus description, then
    ''' preselects the highest niv_est read by a second query.
    ''' </summary>
    Sub CargaComboNivelPresupuesto(ByVal sCombo As ComboBox, ByVal nTipoPr As Short)

        Dim RsTmp As New DataTable
        cad = "select niv_est, niv_est ||' '||des_est as des_est From prestcta where " & GetEmp("") & " and identifi = " & nTipoPr & " order by niv_est"
        RsTmp = Bdd.RetornaTabla(cad)
        sCombo.DataSource = RsTmp
        sCombo.ValueMember = "niv_est"
        sCombo.DisplayMember = "des_est"

        cad = "select max(niv_est) as retorna From prestcta  where " & GetEmp("") & "  and identifi = " & nTipoPr & " "
        Dim sSelected = Bdd.RetornaUnValor(cad)
        sCombo.SelectedValue = sSelected

    End Sub

    ''' <summary>
    ''' Binds siuniges units plus a '...' placeholder with empty ugs_id, sorted by id so the
    ''' placeholder comes first. DataSource is cleared first so the old binding is dropped before
    ''' the new table is attached.
    ''' </summary>
    Sub CargarComboUnidadGestion(ByVal sCombo As ComboBox)

        Dim RsTmp As New DataTable
        Dim vali As String

        sCombo.DataSource = Nothing
        vali = " union all select cast('' as character(2)) as ugs_id, trim(cast('...' as character(50))) as ugs_nombre   "
        cad = "Select ugs_id, ugs_nombre from siuniges " & vali & " order by 1 "
        RsTmp = Bdd.RetornaTabla(cad)
        sCombo.DataSource = RsTmp
        sCombo.ValueMember = "ugs_id"
        sCombo.DisplayMember = "ugs_nombre"
    End Sub

    ''' <summary>
    ''' Upserts an item's cost for one department in initedep for the current company and year,
    ''' moving the previous value into costo_ant: an existing costo of 12 replaced by 15 stores
    ''' costo 15 and costo_ant 12, while a new row stores costo_ant 0. nSinRegistro records which
    ''' path was taken so the matching write runs; the result is always 1.
    ''' </summary>
    Function InsertaCostoDepartamento(ByVal sItem As String, ByVal nDeparta As Double, ByVal nCostoItem As Double)
        Dim RsTmp As New DataTable
        Dim nCostoAnterior As Double = 0
        Dim sCad As String
        Dim nSinRegistro As Integer = 1

        sCad = "select * from initedep where " & GetEmp("") & " and cuenta = '" & Replace(sItem, "'", "''") & "' and cod_dep = " & nDeparta
        RsTmp = Bdd.RetornaTabla(sCad)

        If RsTmp.Rows.Count = 0 Then
            RsTmp.Rows.Add()
            RsTmp.Rows(0).Item("codemp") = vgEmpresa
            RsTmp.Rows(0).Item("anio") = vgAnio
            RsTmp.Rows(0).Item("cuenta") = sItem
            RsTmp.Rows(0).Item("cod_dep") = nDeparta
            nSinRegistro = 0
        Else
            nCostoAnterior = RsTmp.Rows(0).Item("costo")
        End If

        RsTmp.Rows(0).Item("costo") = nCostoItem
        RsTmp.Rows(0).Item("costo_ant") = nCostoAnterior

        If nSinRegistro = 0 Then
            Bdd.Insertar(RsTmp, "initedep")
        Else
            ' The update key repeats the lookup filter, so only the row read above is changed.
            Bdd.Actualizar(RsTmp, "initedep", " where " & GetEmp("") & " and cuenta = '" & Replace(sItem, "'", "''") & "' and cod_dep = " & nDeparta)
        End If
        Bdd.EjecutarCadena(sCad, 0)
        Return 1
    End Function

    ''' <summary>
    ''' Weighted average cost after receiving nCantidadNueva units at unit cost nCostoNuevo into the
    ''' warehouse: current stock value plus incoming value, divided by the total quantity, each step
    ''' rounded to vgDecimales. Stock and cost come from saldo_act_ac when vgCodSistema is 5 and
    ''' from saldo_act_in otherwise; no row counts as zero stock at zero cost.
    ''' </summary>
    Function RetornaCostoPromedio(ByVal sCodigoItem As String, ByVal nCantidadNueva As Double, ByVal nCostoNuevo As Double, ByVal nCodBodega As Double)

        Dim nCostoPromedio As Double = 0
        Dim nSaldoItem As Double = 0
        Dim nCostoItem As Double = 0
        Dim nCostoTotal As Double
        Dim nCantidadTot As Double
        Dim RsTmp As DataTable
        Dim sTabla As String

        sTabla = "saldo_act_in"
        If vgCodSistema = 5 Then sTabla = "saldo_act_ac"

        cad = "select saldo, cast(costo as double precision) as costo " & vbCrLf &
              "        from " & sTabla & " " & vbCrLf &
              "        where " & GetEmp("") & " and bodega = " & nCodBodega & " and cuenta = '" & Replace(sCodigoItem, "'", "''") & "'"
        RsTmp = Bdd.RetornaTabla(cad)
        If RsTmp.Rows.Count > 0 Then
            nSaldoItem = Nvl(RsTmp.Rows(0).Item("saldo"), 0)
            nCostoItem = Nvl(RsTmp.Rows(0).Item("costo"), 0)
        End If

        ' With 2 decimals: 10 units at 5.00 give 50.00, 5 incoming at 8.00 give 40.00, 15 units in
        ' total, so the average is 90 / 15 = 6.00.
        nCostoTotal = Round(nSaldoItem * nCostoItem, vgDecimales)
        ' From here nCostoNuevo holds the value of the incoming lot, not its unit cost.
        nCostoNuevo = Round(nCantidadNueva * nCostoNuevo, vgDecimales)
        nCantidadTot = nSaldoItem + nCantidadNueva
        ' A zero total would divide by zero, so the divisor becomes 1 and the result is just the
        ' summed value; no stock and no incoming quantity returns 0.
        If nCantidadTot = 0 Then nCantidadTot = 1

        nCostoPromedio = Round((nCostoTotal + nCostoNuevo) / nCantidadTot, vgDecimales)
        Return nCostoPromedio
    End Function

    ''' <summary>
    ''' Rounds half-up by shifting the kept decimals into the integer part, adding 0.501 and
    ''' flooring with Int: 2.345 becomes 234.5 + 0.501, floored to 235, giving 2.35. Int floors
    ''' toward negative infinity, so -2.345 gives -2.34. The unqualified Round calls in this module
    ''' resolve to this function rather than Math.Round.
    ''' </summary>
    Function Round(ByVal dValor As Double, Optional ByVal iDecimales As Double = 2) As Double

        'Redondear a 2 decimales
        Dim nNewVal As Double
        Try
            nNewVal = Int(dValor * (10 ^ iDecimales) + 0.501) / (10 ^ iDecimales)
            Return nNewVal
        Catch ex As Exception
            ' An overflow while scaling is caught and the unrounded input is returned.
            Return dValor
        End Try
    End Function

    ''' <summary>
    ''' Returns an SQL expression for an item's display name. Without a table alias it calls the
    ''' database function itm_nombre on codemp, anio as integer and cuenta; with one it builds the
    ''' text inline from nom_cue, a lot suffix, the alias table's descrip as MARCA, referenc as
    ''' SERIE and MODELO, leaving out each part that is null or blank, e.g. name (Lote:12), MARCA:
    ''' x, SERIE: y.
    ''' </summary>
    Function Itm_Nombre(Optional sAlias As String = "", Optional ByVal sAliasTabla As String = "")
        Dim cadena, sWhereLote As String
        cadena = ""
        sWhereLote = ""
        If Len(Trim(sAlias)) = 0 Then
            sAlias = ""
        Else
            sAlias = sAlias & "."
        End If
        If Len(Trim(sAliasTabla)) = 0 Then
            cadena = " cast(itm_nombre(" & sAlias & "codemp, cast(" & sAlias & "anio as integer) , " & sAlias & "cuenta) as character varying) "
        Else
            sAliasTabla = sAliasTabla & "."
            ' can_x_lote carries no alias, so it must be unambiguous in the caller's FROM list; a
            ' value of 0 adds no suffix.
            sWhereLote = " case when can_x_lote = 0 then '' else ' (Lote:'||cast(can_x_lote as character(6))||')' end "
            cadena = "cast(trim(" & sAlias & "nom_cue||" & sWhereLote & ")||case when " & sAliasTabla & "descrip is null then '' else ', MARCA: '||trim(" & sAliasTabla & "descrip) end||case when " & sAlias & "referenc = '' or " & sAlias & "referenc is null then '' else ', SERIE: '||trim(" & sAlias & "referenc) end||case when " & sAlias & "MODELO = '' or " & sAlias & "MODELO is null then '' else ', MODELO: '||trim(" & sAlias & "MODELO) end as character varying) "
        End If
        Return cadena
    End Function

    ''' <summary>
    ''' Returns only the column-definition list PostgreSQL requires after a function call that
    ''' yields records, named datos unless another name is given. The 14 columns are the same, in
    ''' order and type, as those RetornaCadenaBalanceComprobacion lists, and PostgreSQL checks them
    ''' against the function's actual result.
    ''' </summary>
    Function RetornaCadenaFuncionBalanceComprobacion(Optional ByVal sNombreDatos As String = "")
        Dim cad_bal, sNomTabla As String
        sNomTabla = " datos "
        If Len(Trim(sNombreDatos)) > 0 Then sNomTabla = " " & Trim(sNombreDatos) & " "
        cad_bal = ""
        cad_bal = cad_bal & " " & sNomTabla & "( "
        cad_bal = cad_bal & "ult_cue character(1), "
        cad_bal = cad_bal & "niv_cue integer, "
        cad_bal = cad_bal & "nivbal integer, "
        cad_bal = cad_bal & "cuenta character varying(80), "
        cad_bal = cad_bal & "cuenta_p character varying(80), "
        cad_bal = cad_bal & "nom_cue character varying, "
        cad_bal = cad_bal & "ini_deb double precision, "
        cad_bal = cad_bal & "ini_cre double precision, "
        cad_bal = cad_bal & "flu_deb double precision, "
        cad_bal = cad_bal & "flu_cre double precision, "
        cad_bal = cad_bal & "sum_deb double precision, "
        cad_bal = cad_bal & "sum_cre double precision, "
        cad_bal = cad_bal & "fin_deb double precision, "
        cad_bal = cad_bal & "fin_cre double precision) "

        Return cad_bal

    End Function

    ''' <summary>
    ''' Builds a long Spanish date such as 5 de MARZO del followed by the four-digit year, with the
    ''' day unpadded and the month taken from GetNombreMes.
    ''' </summary>
    Function RetornaFechasLarga(ByVal fFechaCambia As Date)
        Dim nDiaRet, nMesRet, nAnoRet As Integer
        Dim cadena, sMesRet As String
        Dim fFechaRet As Date

        nDiaRet = fFechaCambia.Day
        nMesRet = fFechaCambia.Month
        nAnoRet = fFechaCambia.Year


        cadena = nDiaRet & " de " & GetNombreMes(nMesRet) & " del " & nAnoRet
        Return cadena
    End Function

    ''' <summary>
    ''' Maps 1 to 12 to upper-case Spanish month names; any other number returns an empty string.
    ''' </summary>
    Function GetNombreMes(ByVal nNumMes As Integer)
        Dim sMesRet As String
        sMesRet = ""
        Select Case nNumMes
            Case 1
                sMesRet = "ENERO"
            Case 2
                sMesRet = "FEBRERO"
            Case 3
                sMesRet = "MARZO"
            Case 4
                sMesRet = "ABRIL"
            Case 5
                sMesRet = "MAYO"
            Case 6
                sMesRet = "JUNIO"
            Case 7
                sMesRet = "JULIO"
            Case 8
                sMesRet = "AGOSTO"
            Case 9
                sMesRet = "SEPTIEMBRE"
            Case 10
                sMesRet = "OCTUBRE"
            Case 11
                sMesRet = "NOVIEMBRE"
            Case 12
                sMesRet = "DICIEMBRE"
        End Select
        Return sMesRet
    End Function

    ''' <summary>
    ''' Sends a plain-text UTF-8 message to one recipient with optional attachments. The current
    ''' user's usuarios row is read first; a blank correo_origen ends the method without sending,
    ''' and a missing row makes Rows(0) throw. The outcome is shown in a message box, and only
    ''' SmtpException is caught, so other failures reach the caller.
    ''' </summary>
    Sub EnviarCorreoElectronico(ByVal sTo As String, ByVal sSubject As String, ByVal sBody As String, ByVal aListaAdjunto As ArrayList)

        Dim msg As Net.Mail.SmtpClient
        Dim correo As Net.Mail.MailMessage
        Dim oLstPathAdjunto As Net.Mail.Attachment
        Dim sEnviarA, sCorreoOrigen, sPassOrigen, sDescripOrigen, sTesto As String
        cad = "select descrip, correo_origen, pass_origen" & vbCrLf &
            "        from usuarios" & vbCrLf &
            "        where cod_usu = " & vgCodUsu & " "
        RsCad = Bdd.RetornaTabla(cad)
        sCorreoOrigen = RsCad.Rows(0).Item("correo_origen").ToString.Trim
        ' pass_origen is stored Base64-encoded; text that is not valid Base64 makes the decode
        ' throw FormatException.
        sPassOrigen = DecodeBase64ToString(RsCad.Rows(0).Item("pass_origen").ToString.Trim)
        sDescripOrigen = RsCad.Rows(0).Item("descrip").ToString.Trim
        If sCorreoOrigen.Trim.Length = 0 Then
            Exit Sub
        End If
        correo = New System.Net.Mail.MailMessage

        msg = New System.Net.Mail.SmtpClient

        sCorreoOrigen = "notificaciones@empresa.example"
        sPassOrigen = "<SMTP_PASSWORD>"
        sDescripOrigen = "Notificaciones del Sistema"

        msg.Credentials = New System.Net.NetworkCredential(sCorreoOrigen, sPassOrigen)
        msg.Host = "mail.empresa.example"
        msg.Port = 25
        msg.EnableSsl = True
        ' MailAddressCollection.Add also accepts several addresses separated by commas in one
        ' string.
        correo.To.Add(sTo)
        correo.From = New System.Net.Mail.MailAddress(sCorreoOrigen, sDescripOrigen, System.Text.Encoding.UTF8)
        correo.Subject = sSubject
        correo.SubjectEncoding = System.Text.Encoding.UTF8
        correo.Body = sBody
        correo.BodyEncoding = System.Text.Encoding.UTF8
        correo.Priority = System.Net.Mail.MailPriority.Normal

        ' Anexa Archivos adjuntos
        If aListaAdjunto.Count > 0 Then
            ' Each element must already be a Net.Mail.Attachment; the implicit cast throws on
            ' anything else, such as a plain path string.
            For i As Integer = 0 To aListaAdjunto.Count - 1
                oLstPathAdjunto = aListaAdjunto.Item(i)
                correo.Attachments.Add(oLstPathAdjunto)
            Next
        End If

        correo.IsBodyHtml = False

        Try
            msg.Send(correo)
            Mensajes("Mensaje enviado correctamente", 0)
        Catch ex As Net.Mail.SmtpException
            Mensajes(ex.ToString, 0)
        End Try

    End Sub


    ''' <summary>
    ''' Reads the company's path_docum and decodes it through ValidaDirectorio, giving an empty
    ''' string when none is stored.
    ''' </summary>
    Function RetornaPathDocumentos()
        cad = "select path_docum as retorna from coempre where codemp = '" & vgEmpresa & "'"

        Dim nResp As String
        nResp = ValidaDirectorio(Bdd.RetornaUnValor(cad))

        Return nResp
    End Function

    ''' <summary>
    ''' Stored paths use * in place of \ and + in place of /, so C:*docs*out becomes C:\docs\out.
    ''' Blank input returns an empty string with no replacement.
    ''' </summary>
    Function ValidaDirectorio(ByVal sPathCompleto As String)
        sPathCompleto = Nvl(sPathCompleto, "").ToString.Trim
        If sPathCompleto.Trim.Length = 0 Then
            Return ""
        End If
        sPathCompleto = Replace(sPathCompleto, "*", "\")
        sPathCompleto = Replace(sPathCompleto, "+", "/")
        Return sPathCompleto
    End Function

    ''' <summary>
    ''' Each label's Tag holds a user code; Val turns it into a number and the label text becomes
    ''' the name Bdd returns for it, so Tag must be set before this call.
    ''' </summary>
    Sub RepresentaCreadoModificado(ByVal ObjCreadoPor As Label, ByVal ObjModificadoPor As Label)
        ObjCreadoPor.Text = Bdd.RetornaNombreUsuarioCreaModifica(Val(ObjCreadoPor.Tag))
        ObjModificadoPor.Text = Bdd.RetornaNombreUsuarioCreaModifica(Val(ObjModificadoPor.Tag))
    End Sub
    ''' <summary>
    ''' Drives a progress bar in three phases: option 0 resets and shows it, option 1 advances by
    ''' 100 / nNroRegistros capped at 100, option 2 hides it. Zero records count as one, so a single
    ''' step fills the bar.
    ''' </summary>
    Sub BarraProgreso(ByVal nNroRegistros As Double, ByVal nOpcionFrm As Integer, ByVal ObjPBar As ProgressBar)
        Dim nPorcentaje, nValueBarra As Double
        Dim nIntentos As Object
        If nNroRegistros = 0 Then nNroRegistros = 1
        nPorcentaje = 100 / nNroRegistros
        If nOpcionFrm = 0 Then
            ObjPBar.Value = 0
            ObjPBar.Visible = True
        ElseIf nOpcionFrm = 1 Then
            nValueBarra = ObjPBar.Value + nPorcentaje
            If nValueBarra <= 100 Then
                ' Value is an Integer, so each fractional step is rounded on assignment: with 8
                ' records the 12.5 steps land on 12, 24, 36 and so on up to 96 after eight calls.
                ObjPBar.Value = nValueBarra
            Else
                ObjPBar.Value = 100
            End If
        ElseIf nOpcionFrm = 2 Then
            ObjPBar.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Marks a cotipcom entry as changed, then copies it into cotipcom_c. The update runs first, so
    ''' the copy already carries the new descrip, CAMBIO DE followed by the old acu_tip, A and
    ''' nAcuTipOri.
    ''' </summary>
    Sub InsertaCambiosCoTipCom(ByVal sSigTipOri As String, ByVal nAcuTipOri As Double)
        Dim fFechaActual As Object

        'Actualiza el compro de Cotipcom case
        cad = "update cotipcom set descrip = 'CAMBIO DE '||ACU_TIP||' A " & nAcuTipOri & "' where " & GetEmp("") & "  " & _
              "and sig_tip = '" & Replace(sSigTipOri, "'", "''") & "' " & _
              "and sistema = " & vgCodSistema
        Bdd.EjecutarCadena(cad, 0)

        'INSERTA AUDITORIA
        fFechaActual = Bdd.RetornaFechaServer(2)
        ' select * appends cotipcom's columns after usu_cambio and fec_cambio, so cotipcom_c must
        ' hold those two columns first and then cotipcom's columns in the same order.
        cad = "insert into cotipcom_c select " & vgCodUsu & " as usu_cambio, '" & fFechaActual & "' as fec_cambio, * " & _
              "From cotipcom " & _
              "where " & GetEmp("") & "  " & _
              "and sig_tip = '" & Replace(sSigTipOri, "'", "''") & "' " & _
              "and sistema = " & vgCodSistema
        Bdd.EjecutarCadena(cad, 0)
    End Sub

    ''' <summary>
    ''' Returns 1 when any prcabmov row of vgAnio has cre_por equal to 999, else 0; blank or null
    ''' cre_por is read as 0 before the numeric cast.
    ''' </summary>
    Function VerificaUsuarioPlanPresupuesto()
        'Verificar si el usuario puede insertar nuevos prcabmov

        Dim nResp As Integer = 0
        cad = "select count(*) as retorna From prcabmov Where anio = " & vgAnio & " and cast(case when cre_por = '' or cre_por is null then '0' else cre_por end as numeric(4)) = 999"
        nResp = Bdd.RetornaUnValor(cad)
        Return IIf(nResp > 0, 1, 0)
    End Function

    ''' <summary>
    ''' Returns the company's ruc_emp as trimmed text.
    ''' </summary>
    Function RetornaRucEmpresa()
        Dim nRucEmp As Object
        cad = "select ruc_emp as retorna from coempre where codemp = '" & vgEmpresa & "'"
        nRucEmp = Bdd.RetornaUnValor(cad)
        Return nRucEmp.ToString.Trim
    End Function

    ''' <summary>
    ''' Returns the company's autoret as trimmed text.
    ''' </summary>
    Function RetornaNroAutorizacionEmpresa()
        Dim nResp As Object
        cad = "select autoret as retorna from coempre where codemp = '" & vgEmpresa & "'"
        nResp = Bdd.RetornaUnValor(cad)
        Return nResp.ToString.Trim
    End Function

    ''' <summary>
    ''' Hands the path to Process.Start; with shell execution, the .NET Framework default, a
    ''' document opens in its associated program. Any failure is shown as a message rather than
    ''' thrown.
    ''' </summary>
    Sub AbrirArchivo(ByVal fNombreArchivo As String)
        Try
            Dim myProcess As New Process()
            myProcess.StartInfo.FileName = fNombreArchivo
            myProcess.Start()
        Catch ex As Exception
            Mensajes(ex.Message, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Launches reportes.exe from vgDirectorioReporteExe with one argument: ODBC name, company,
    ''' year and user code joined by # ahead of the caller's parameters. Spaces become ~ so the
    ''' whole string stays a single argument, and it is wrapped in single quotes. The user code is
    ''' zero-padded to three digits, so 7 becomes 007.
    ''' </summary>
    Sub Imprimir(ByVal WReporte As String)
        Dim nombrerpt As String
        'WReporte = cadena de Parametros
        '------- Llamada al sistema de base de datos "Reportes.exe" en el caso que se ejecute con esta presentacion
        Dim vUsrImp, vEmpImp As String
        Dim nAnioImp As Double
        Dim nNumModulo As Integer
        Dim nVersionImp As Integer
        Dim sIp As String

        Try
            vUsrImp = vgCodUsu.ToString.PadLeft(3, "0")
            vEmpImp = vgEmpresa
            nAnioImp = vgAnio
            nNumModulo = vgCodSistema
            nVersionImp = 2
            ' Copies vgConexODBC into the global vgNombreODBC as a side effect before it is used.
            vgNombreODBC = vgConexODBC

            WReporte = vgNombreODBC & "#" & vEmpImp & "#" & nAnioImp & "#" & vUsrImp & "#" & WReporte

            WReporte = Replace(WReporte, " ", "~")

            nombrerpt = vgDirectorioReporteExe & "reportes.exe"

            Dim myProcess2 As New Process()
            myProcess2.StartInfo.FileName = nombrerpt
            myProcess2.StartInfo.Arguments = "'" & WReporte & "'"
            myProcess2.Start()
        Catch ex As Exception
            Mensajes(ex.Message & " - (reportes.exe)", 0)
        End Try

    End Sub

    ''' <summary>
    ''' Asks the database for the MD5 hex digest of the text, passed as a parameter; character(100)
    ''' pads the 32-character digest with spaces, which the final Trim removes.
    ''' </summary>
    Function RetornaClaveEncriptada(ByVal sClaveSinEncriptar As String)
        Dim sClave As String = ""

        cad = "select  cast(md5(@clave) as character(100)) as retorna "
        sClave = RetornaTablaParametros(cad, New Npgsql.NpgsqlParameter("@clave", sClaveSinEncriptar)).Rows(0)("retorna")
        Return sClave.ToString.Trim
    End Function

    ''' <summary>
    ''' Drops commas before Val, so 1,234.50 becomes 1234.5; Val stops at the first character it
    ''' cannot read.
    ''' </summary>
    Function nVal(ByVal sNroACambiar As String)
        Return Val(sNroACambiar.Replace(",", ""))
    End Function

    ''' <summary>
    ''' When siprocan has a level-1 row coded 001, the combo lists the level-2 rows under it;
    ''' otherwise it lists level 1. With nNoRegBlanco 0 a '...' row with empty code is unioned in,
    ''' its columns in the same order, name then code, as the main select.
    ''' </summary>
    Sub CargarCombosProvincia(ByVal sCombo As System.Windows.Forms.ComboBox, Optional ByVal nNoRegBlanco As Short = 0)
        Dim sBuscaPais, Val_psw As String
        sBuscaPais = ""
        sCombo.DataSource = Nothing
        Val_psw = ""
        If nNoRegBlanco = 0 Then Val_psw = " union all select trim(cast('...' as character(50))) as nombre, cast('' as character(25)) as codigo  "
        cad = "select count(*) as retorna" & vbCrLf &
        "        from siprocan" & vbCrLf &
        "        where nivel = 1" & vbCrLf &
        "        and codigo = '001'" & vbCrLf &
        "        order by 1;"
        Dim oResp As Object = Bdd.RetornaUnValor(cad)
        Dim i As Integer = 1
        ' oResp is an Object, so this comparison relies on late binding to read the count as a
        ' number.
        If oResp > 0 Then
            i = 2
            sBuscaPais = " and codigo_p = '001' "
        End If
        sql = "Select trim(nombre) as nombre, trim(codigo) as codigo from siprocan " & _
        "where nivel = " & i & " " & sBuscaPais & Val_psw & "  " & vbCrLf & _
        "        order by 1"
        RsSql = Bdd.RetornaTabla(sql)
        sCombo.DataSource = RsSql
        sCombo.ValueMember = "codigo"
        sCombo.DisplayMember = "nombre"
    End Sub

    ''' <summary>
    ''' Lists siprocan rows whose parent is sCodPRov, ordered by code. DataSource is cleared first,
    ''' so a Nothing or blank code leaves the combo empty.
    ''' </summary>
    Sub CargarCombosCantonParroquia(ByVal sCombo As ComboBox, ByVal sCodPRov As String)
        sCombo.DataSource = Nothing

        If sCodPRov = Nothing Then Exit Sub

        If sCodPRov.Trim.Length = 0 Then Exit Sub
        cad = "SELECT trim(codigo) as codigo, trim(nombre) as nombre" & vbCrLf &
            vbTab & "    FROM siprocan  " & vbCrLf &
            vbTab & "    where codigo_p = '" & Replace(sCodPRov, "'", "''") & "'   " & vbCrLf &
            vbTab & "    order by codigo"
        RsSql = Bdd.RetornaTabla(cad)
        sCombo.DataSource = RsSql
        sCombo.ValueMember = "codigo"
        sCombo.DisplayMember = "nombre"
    End Sub

    ''' <summary>
    ''' Shows a box titled Mensaje del Sistema and returns the clicked DialogResult as a number. 0
    ''' gives OK with the information icon, 1 Yes/No and 2 Yes/No/Cancel with the question icon; any
    ''' other value behaves like 0.
    ''' </summary>
    Function Mensajes(ByVal sMensaje As String, Optional ByVal nAcSiNoCancel As Integer = 0)
        Dim sOpcBox As MessageBoxButtons
        Dim sOpcMsg As MessageBoxIcon
        Dim sResp As DialogResult
        sOpcMsg = MessageBoxIcon.Information
        If nAcSiNoCancel = 1 Then
            ' MsgBoxStyle.YesNo (4) and YesNoCancel (3) carry the same numbers as the
            ' MessageBoxButtons members, so the implicit conversion picks those buttons.
            sOpcBox = MsgBoxStyle.YesNo
            sOpcMsg = MessageBoxIcon.Question
        End If
        If nAcSiNoCancel = 2 Then
            sOpcBox = MsgBoxStyle.YesNoCancel
            sOpcMsg = MessageBoxIcon.Question
        End If
        sResp = MessageBox.Show(sMensaje, "Mensaje del Sistema", sOpcBox, sOpcMsg)
        Mensajes = sResp
    End Function

    ''' <summary>
    ''' yyyy-MM-dd text, the form the SQL in this module places inside quotes for date columns.
    ''' </summary>
    Function FormatoFecha(ByVal dFecha As Date)
        Return Microsoft.VisualBasic.Format(dFecha, "yyyy-MM-dd")
    End Function

    ''' <summary>
    ''' Formats with group separators; nDecimales 0 means 2 decimals, -1 means none, any other
    ''' positive n gives n decimal zeros. 1234.5 with the defaults gives 1,234.50; separators follow
    ''' the current culture.
    ''' </summary>
    Function FormatoNumeroSepara(ByVal nNumeroAFormatear As Double, Optional ByVal nDecimales As Double = 0)
        If nDecimales = 0 Then nDecimales = 2
        If nDecimales = -1 Then
            Return Microsoft.VisualBasic.Format(nNumeroAFormatear, "###,###,###,##0")
        Else
            Return Microsoft.VisualBasic.Format(nNumeroAFormatear, "###,###,###,##0." & "0".ToString.PadLeft(CInt(nDecimales), "0"c))
        End If
    End Function

    ''' <summary>
    ''' Parses the text with Date.Parse under the current culture and rewrites it as dd/MM/yyyy;
    ''' unparseable text throws FormatException.
    ''' </summary>
    Function FormatoFechaCpbteElec(ByVal sFechaActual As String)
        Dim fFecha As Date = Date.Parse(sFechaActual)
        Dim sFecha As String = fFecha.Day.ToString.PadLeft(2, "0"c) & "/" & fFecha.Month.ToString.PadLeft(2, "0"c) & "/" & fFecha.Year.ToString
        Return sFecha
    End Function

    ''' <summary>
    ''' Always two decimals with no grouping: 1234.5 gives 1234.50.
    ''' </summary>
    Function FormatoNumero(ByVal nNumeroAFormatear As Double)
        Dim nDecimales As Integer = 2
        Return Microsoft.VisualBasic.Format(nNumeroAFormatear, "###########0." & "0".ToString.PadLeft(nDecimales, "0"c))
    End Function

    ''' <summary>
    ''' Maps a checkbox state to 1 or 0 for numeric columns.
    ''' </summary>
    Function RetornaValorChecked(ByVal bValChecked As Boolean)
        Return IIf(bValChecked, 1, 0)
    End Function

    ''' <summary>
    ''' Builds the company and year filter most queries here splice after where: codemp equals
    ''' vgEmpresa plus, unless nNoBuscarAnio is non-zero, anio equals the year. A non-zero
    ''' nBuscarAnioAnterior is used as that year instead of vgAnio. A comma list of aliases yields
    ''' one qualified pair per alias joined by and, and sPrefijoTab is prepended to both column
    ''' names. The result begins and ends with a space so it can be concatenated directly.
    ''' </summary>
    Function GetEmp(Optional ByVal sCadena As String = "", Optional ByVal nNoBuscarAnio As Integer = 0, Optional ByVal nBuscarAnioAnterior As Integer = 0, Optional ByVal sPrefijoTab As String = "")
        Dim nAnio As Double = vgAnio
        If nBuscarAnioAnterior <> 0 Then nAnio = nBuscarAnioAnterior
        Dim sResultado As String = ""
        Dim sCampoEmp As String = "codemp"
        Dim sCampoAnio As String = "anio"
        If sPrefijoTab.ToString.Trim.Length > 0 Then
            sCampoEmp = sPrefijoTab & "codemp"
            sCampoAnio = sPrefijoTab & "anio"
        End If
        If Len(sCadena) = 0 Then
            sResultado = " " & sCampoEmp & " = '" & vgEmpresa & "' " & IIf(nNoBuscarAnio = 0, " and " & sCampoAnio & " = " & nAnio & " ", " ")
            Return sResultado
        Else
            If InStr(sCadena, ",") <> 0 Then
                Dim nPos As Integer = InStr(sCadena, ",")
                Dim sAlias As String
                ' For a, b this produces a.codemp and a.anio conditions, then and, then b.codemp
                ' and b.anio; each pass cuts the leading alias and its comma from sCadena.
                Do While nPos <> 0
                    sAlias = Trim(Mid(sCadena, 1, nPos - 1))
                    sAlias = sAlias & "." & sCampoEmp & " = '" & vgEmpresa & "' " & IIf(nNoBuscarAnio = 0, " and " & sAlias & "." & sCampoAnio & " = " & nAnio & " ", " ")
                    sResultado = sResultado & sAlias & " and "
                    sCadena = Mid(sCadena, nPos + 1, Len(sCadena)).Trim
                    nPos = InStr(sCadena, ",")
                Loop
                sAlias = Mid(sCadena, 1, Len(sCadena))
                If Len(sAlias) > 0 Then
                    sAlias = sAlias & "." & sCampoEmp & " = '" & vgEmpresa & "' " & IIf(nNoBuscarAnio = 0, " and " & sAlias & "." & sCampoAnio & " = " & nAnio & " ", " ")
                    sResultado = sResultado & sAlias
                Else
                    ' A trailing comma leaves an empty last alias, so the last four characters of
                    ' the accumulated text, the dangling and with its space, are removed.
                    sResultado = Mid(sResultado, 1, Len(sResultado) - 4)
                End If
                Return sResultado
            Else
                sResultado = sCadena.ToString.Trim & "." & sCampoEmp & " = '" & vgEmpresa & "' " & IIf(nNoBuscarAnio = 0, " and " & Trim(sCadena) & "." & sCampoAnio & " = " & nAnio & " ", " ")
                Return sResultado
            End If
        End If
    End Function

    ''' <summary>
    ''' Checks the box when the text looks like a numeric code: the first character, after an
    ''' optional leading %, must be a digit, and the rest with dots removed must be numeric, empty,
    ''' or contain the .N marker. 1.1.01 and 1.NC check the box; 5ABC does not.
    ''' </summary>
    Sub EsNumerico(ByVal sTextoVerifica As String, ByVal ObjChk As CheckBox)
        Dim nEsNumero As Integer = 0
        Dim sPrimero As String = Mid(sTextoVerifica.Trim, 1, 1)
        Dim sResto As String = Mid(sTextoVerifica.Trim, 2, Len(sTextoVerifica.Trim))
        If sPrimero = "%" Then
            sPrimero = Mid(sTextoVerifica.Trim, 2, 1)
            sResto = Mid(sTextoVerifica.Trim, 3, Len(sTextoVerifica.Trim))
        End If
        If IsNumeric(sPrimero) Then
            nEsNumero = 1
            ' .NC. and .NC both contain .N, so any occurrence of .N in the rest is enough to
            ' accept it.
            Dim nPosN As Integer = InStr(sResto, ".NC.")
            If nPosN = 0 Then
                nPosN = InStr(sResto, ".NC")
                If nPosN = 0 Then nPosN = InStr(sResto, ".N")
            End If
            sResto = Replace(sResto, ".", "")
            If Not IsNumeric(sResto) And Len(sResto) > 0 And nPosN = 0 Then nEsNumero = 0
        End If
        ObjChk.Checked = nEsNumero <> 0
    End Sub

    ''' <summary>
    ''' Returns vValorCasoContrario when the value is DBNull, otherwise the value itself. DBNull has
    ''' its own VarType, so the String, Short, Double and Decimal branches only see non-null values
    ''' and pass them back typed, while null values reach the generic IIf at the end. Nothing is not
    ''' DBNull and comes back as Nothing.
    ''' </summary>
    Function Nvl(ByVal nNumeroAValidar As Object, ByVal vValorCasoContrario As Object)
        Dim sValor As String
        Dim nValor As Double
        Dim nDecimal As Decimal
        Select Case VarType(nNumeroAValidar)
            Case VariantType.String
                sValor = IIf(IsDBNull(nNumeroAValidar), vValorCasoContrario, nNumeroAValidar)
                Return sValor
            Case VariantType.Short, VariantType.Double
                nValor = IIf(IsDBNull(nNumeroAValidar), vValorCasoContrario, nNumeroAValidar)
                Return nValor
            Case VariantType.Decimal
                nDecimal = IIf(IsDBNull(nNumeroAValidar), vValorCasoContrario, nNumeroAValidar)
                Return nDecimal
        End Select
        Dim oValor As Object = IIf(IsDBNull(nNumeroAValidar), vValorCasoContrario, nNumeroAValidar)
        Return oValor
    End Function

    ''' <summary>
    ''' Binds active codtab 60 rows of tablas for the company, shown as direcci - descrip and valued
    ''' by direcci rather than codigo; no placeholder row is added.
    ''' </summary>
    Sub CargarCombosConceptoRet(ByVal sCombo As ComboBox)
        sCombo.DataSource = Nothing
        sql = "Select trim(direcci)||' - '||trim(descrip) as representa, direcci as codigo  from tablas where codtab = 60 and codigo <> 0 and codemp = '" & vgEmpresa & "' and (estado = 0 or estado is null) and descrip <> '' " & vbCrLf &
        "        order by codigo"
        RsSql = Bdd.RetornaTabla(sql)
        sCombo.DataSource = RsSql
        sCombo.ValueMember = "codigo"
        sCombo.DisplayMember = "representa"
    End Sub

    ''' <summary>
    ''' Generic loader for the tablas catalog: active, non-blank rows of codtab for the company,
    ''' excluding codigo 0, so the placeholder's code 0 never collides with a real entry. The union
    ''' sits inside a subquery so one order by covers both parts. nConcatena shows codigo before
    ''' descrip, nOrdenarCodigo sorts by code, and codtab 111 filters on telefon1 when sCodFiltrar
    ''' is given.
    ''' </summary>
    Sub CargarCombos(ByVal sCombo As ComboBox, ByVal nCodtab As Double, Optional ByVal nNoRegBlanco As Integer = 0, Optional ByVal sCodFiltrar As String = "", Optional ByVal nOrdenarCodigo As Integer = 0, Optional ByVal nConcatena As Integer = 0)
        sCombo.DataSource = Nothing
        Dim sCampo As String = "descrip"
        Dim sOrden As String = " descrip "
        Dim sFiltro As String = ""
        Dim sBlanco As String = ""
        If nConcatena = 1 Then sCampo = " codigo||' ' ||trim(descrip) "
        If nCodtab = 111 Then
            If Len(Trim(sCodFiltrar)) > 0 Then sFiltro = " and telefon1 = '" & Replace(sCodFiltrar, "'", "''") & "' "
        End If
        If nOrdenarCodigo = 1 Then sOrden = " codigo "
        ' codtab 67 sorts descrip numerically with blanks first, so every descrip there must be
        ' numeric text; codtab 65 shows telefon1 and sorts it numerically, turning the '...' row
        ' into null so it leads. These settings override nOrdenarCodigo and, for 65, nConcatena.
        If nCodtab = 67 Then sOrden = " cast(nullif(descrip, '') as numeric) nulls first "
        If nCodtab = 65 Then
            sOrden = " cast(nullif(representa, '...') as numeric) nulls first "
            sCampo = "telefon1"
        End If
        ' union all pairs columns by position, so the placeholder lists representa, codigo and
        ' descrip in the main select's order.
        If nNoRegBlanco = 0 Then sBlanco = " union all select trim(cast('...' as character(50))) as representa, cast(0 as numeric(8)) as codigo, trim('') as descrip  "
        sql = "select * from (Select trim(" & sCampo & ") as representa, codigo, descrip  from tablas where codtab = " & nCodtab & " and codigo <> 0 and codemp = '" & vgEmpresa & "' and (estado = 0 or estado is null) and descrip <> ''  " & sFiltro & " " & sBlanco & ") as t " & vbCrLf &
        "        order by " & sOrden
        RsSql = Bdd.RetornaTabla(sql)
        sCombo.DataSource = RsSql
        sCombo.ValueMember = "codigo"
        sCombo.DisplayMember = "representa"
    End Sub

    ''' <summary>
    ''' Resets the form's direct child controls: text boxes emptied, check boxes cleared, combos
    ''' with a selection moved to index 0, date pickers set to vgFecha and grids unbound. Panels,
    ''' and controls derived from Panel, are cleared one level deeper through LimpiaObjetosPanel;
    ''' group boxes and tab controls on the form are not entered from here.
    ''' </summary>
    Sub LimpiaObjetosFormulario(ByVal frmFormulario As Form)
        Dim ObjCheck As CheckBox
        Dim ObjTexto As TextBox
        Dim ObjCombo As ComboBox
        Dim ObjFecha As DateTimePicker
        Dim ObjGrid As DataGridView
        For Each ObjControl As Object In frmFormulario.Controls
            ObjCheck = Nothing
            ObjTexto = Nothing
            If TypeOf ObjControl Is TextBox Then
                ObjTexto = ObjControl
                ObjTexto.Text = ""
            End If
            If TypeOf ObjControl Is CheckBox Then
                ObjCheck = ObjControl
                ObjCheck.Checked = False
            End If
            If TypeOf ObjControl Is ComboBox Then
                ObjCombo = ObjControl
                ' A combo with nothing selected stays unselected; one with a selection goes back
                ' to its first item.
                If Not ObjCombo.SelectedIndex < 0 Then ObjCombo.SelectedIndex = 0
            End If
            If TypeOf ObjControl Is DateTimePicker Then
                ObjFecha = ObjControl
                ObjFecha.Value = vgFecha
            End If
            If TypeOf ObjControl Is DataGridView Then
                ObjGrid = ObjControl
                ObjGrid.DataSource = Nothing
            End If
            If TypeOf ObjControl Is Panel Then LimpiaObjetosPanel(ObjControl)
        Next
    End Sub

    ''' <summary>
    ''' Same clearing for the direct children of a group box, limited to text boxes, check boxes and
    ''' combos; here a combo moves to index 0 whenever it has items, even with nothing selected.
    ''' </summary>
    Sub LimpiaObjetosGrupBox(ByVal ObjGrpBox As GroupBox)
        Dim ObjCheck As CheckBox
        Dim ObjTexto As TextBox
        Dim ObjCombo As ComboBox
        For Each ObjControl As Object In ObjGrpBox.Controls
            ObjCheck = Nothing
            ObjTexto = Nothing
            If TypeOf ObjControl Is TextBox Then
                ObjTexto = ObjControl
                ObjTexto.Text = ""
            End If
            If TypeOf ObjControl Is CheckBox Then
                ObjCheck = ObjControl
                ObjCheck.Checked = False
            End If
            If TypeOf ObjControl Is ComboBox Then
                ObjCombo = ObjControl
                If ObjCombo.Items.Count > 0 Then ObjCombo.SelectedIndex = 0
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same clearing for the direct children of one tab page.
    ''' </summary>
    Sub LimpiaObjetosTabControl(ByVal ObjTabCtr As TabPage)
        Dim ObjCheck As CheckBox
        Dim ObjTexto As TextBox
        Dim ObjCombo As ComboBox
        For Each ObjControl As Object In ObjTabCtr.Controls
            ObjCheck = Nothing
            ObjTexto = Nothing
            If TypeOf ObjControl Is TextBox Then
                ObjTexto = ObjControl
                ObjTexto.Text = ""
            End If
            If TypeOf ObjControl Is CheckBox Then
                ObjCheck = ObjControl
                ObjCheck.Checked = False
            End If
            If TypeOf ObjControl Is ComboBox Then
                ObjCombo = ObjControl
                If ObjCombo.Items.Count > 0 Then ObjCombo.SelectedIndex = 0
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same clearing for the direct children of a panel; LimpiaObjetosFormulario calls it for
    ''' panels on the form.
    ''' </summary>
    Sub LimpiaObjetosPanel(ByVal ObjPanel As Panel)
        Dim ObjCheck As CheckBox
        Dim ObjTexto As TextBox
        Dim ObjCombo As ComboBox
        For Each ObjControl As Object In ObjPanel.Controls
            ObjCheck = Nothing
            ObjTexto = Nothing
            If TypeOf ObjControl Is TextBox Then
                ObjTexto = ObjControl
                ObjTexto.Text = ""
            End If
            If TypeOf ObjControl Is CheckBox Then
                ObjCheck = ObjControl
                ObjCheck.Checked = False
            End If
            If TypeOf ObjControl Is ComboBox Then
                ObjCombo = ObjControl
                If ObjCombo.Items.Count > 0 Then ObjCombo.SelectedIndex = 0
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns 1 or 0 for an identification of type R, C, P or F. C must be 10 digits and R 13
    ''' digits ending in 001; then the third digit picks the check: 0 to 5, or any C, uses
    ''' ValidaCedula, and 6 or 9 replaces that result with ValidaSeis or ValidaNueve. An R with
    ''' third digit 7 or 8 returns 0. P always returns 1, F only for 9999999999999, other types 0.
    ''' </summary>
    Function ValidaIdentificacion(ByVal TipoDocumento As String, ByVal Identificacion As String)
        Dim sCedula As String
        Dim nResp As Object
        If InStr("RCPF", TipoDocumento) <> 0 Then
            If TipoDocumento = "R" Or TipoDocumento = "C" Then
                If Len(Identificacion) < 10 Then Return 0
                Dim nValida As Object = 0
                ' Characters 11 to 13 are read before the length checks, so a 10-character R gets
                ' an empty result here and returns 0.
                Dim sEstablecimiento As Object = Mid(Identificacion, 11, 3)
                If sEstablecimiento <> "001" And TipoDocumento = "R" Then Return 0
                If Not IsNumeric(Identificacion) Then Return 0
                If Not Len(Identificacion) = 10 And TipoDocumento = "C" Then Return 0
                If Not Len(Identificacion) = 13 And TipoDocumento = "R" Then Return 0
                sCedula = Mid(Identificacion, 1, 10)
                Dim nTercerDigito As Double = Val(Mid(sCedula, 3, 1))
                If nTercerDigito >= 0 And nTercerDigito <= 5 Or TipoDocumento = "C" Then nValida = ValidaCedula(sCedula)
                If nTercerDigito = 6 Then nValida = ValidaSeis(sCedula)
                If nTercerDigito = 9 Then nValida = ValidaNueve(sCedula)
                Return nValida
            End If
            If TipoDocumento = "F" And Identificacion <> "9999999999999" Then
                nResp = 0
            Else
                nResp = 1
            End If
        Else
            nResp = 0
        End If
        Return nResp
    End Function

    ''' <summary>
    ''' Check digit of a ten-digit number: digits in even positions 2 to 8 are added as they are,
    ''' digits in odd positions 1 to 9 are doubled with 9 subtracted when over 9, and the expected
    ''' tenth digit is 10 minus the sum mod 10, or 0 when the sum is a multiple of 10. A sum of 23
    ''' expects 7; a sum of 30 expects 0.
    ''' </summary>
    Function ValidaCedula(ByVal Cedula As String)
        Dim nResp As Object
        Dim nProvincia As Double = Val(Mid(Cedula, 1, 2))
        ' Only a leading pair from 1 to 24 runs the check; 61 passes without it, and any other
        ' pair fails.
        If nProvincia >= 1 And nProvincia <= 24 Then
            Dim nVerificador As Double = Val(Mid(Cedula, 10, 1))
            Dim nSuma As Integer = 0
            Dim nProducto As Object
            Dim nResiduo As Integer
            For nPos As Integer = 2 To 8 Step 2
                nSuma = nSuma + Val(Mid(Cedula, nPos, 1))
            Next
            For nPos As Integer = 1 To 9 Step 2
                nProducto = Val(Mid(Cedula, nPos, 1)) * 2
                If nProducto > 9 Then nProducto = nProducto - 9
                nSuma = nSuma + nProducto
            Next
            nResiduo = nSuma Mod 10
            If nResiduo <> 0 Then nResiduo = 10 - nResiduo
            If nVerificador = nResiduo Then
                nResp = 1
            Else
                nResp = 0
            End If
        Else
            If Val(Mid(Cedula, 1, 2)) = 61 Then
                nResp = 1
            Else
                nResp = 0
            End If
        End If
        Return nResp
    End Function

    ''' <summary>
    ''' Weights 3, 2, 7, 6, 5, 4, 3, 2 on the first eight digits; the expected ninth digit is 11
    ''' minus the sum mod 11, or 0 when the remainder is 0. A sum of 57 leaves 2 and expects 9. A
    ''' remainder of 1 gives 10, which no single digit equals, so such numbers return 0.
    ''' </summary>
    Function ValidaSeis(ByVal cEdula As String)
        Dim nResp As Integer = 0
        Dim nDig1 As Double = Val(Mid(cEdula, 1, 1)) * 3
        Dim nDig2 As Double = Val(Mid(cEdula, 2, 1)) * 2
        Dim nDig3 As Double = Val(Mid(cEdula, 3, 1)) * 7
        Dim nDig4 As Double = Val(Mid(cEdula, 4, 1)) * 6
        Dim nDig5 As Double = Val(Mid(cEdula, 5, 1)) * 5
        Dim nDig6 As Double = Val(Mid(cEdula, 6, 1)) * 4
        Dim nDig7 As Double = Val(Mid(cEdula, 7, 1)) * 3
        Dim nDig8 As Double = Val(Mid(cEdula, 8, 1)) * 2
        Dim nVerificador As Double = Val(Mid(cEdula, 9, 1))
        Dim nSuma As Double = nDig1 + nDig2 + nDig3 + nDig4 + nDig5 + nDig6 + nDig7 + nDig8
        Dim nResiduo As Double = nSuma Mod 11
        Dim nDigito As Object
        If nResiduo = 0 Then
            nDigito = nResiduo
        Else
            nDigito = 11 - nResiduo
        End If
        If nVerificador = nDigito Then nResp = 1
        Return nResp
    End Function

    ''' <summary>
    ''' Weights 4, 3, 2, 7, 6, 5, 4, 3, 2 on the first nine digits with the tenth as check digit;
    ''' the remainder is the sum minus eleven times its integer quotient, i.e. the sum mod 11. A sum
    ''' of 90 leaves 2 and expects 9; a remainder of 0 expects 0.
    ''' </summary>
    Function ValidaNueve(ByVal cEdula As String)
        Dim nResp As Integer = 0
        Dim nVerificador As Double = Val(Mid(cEdula, 10, 1))
        Dim nDig1 As Double = Val(Mid(cEdula, 1, 1)) * 4
        Dim nDig2 As Double = Val(Mid(cEdula, 2, 1)) * 3
        Dim nDig3 As Double = Val(Mid(cEdula, 3, 1)) * 2
        Dim nDig4 As Double = Val(Mid(cEdula, 4, 1)) * 7
        Dim nDig5 As Double = Val(Mid(cEdula, 5, 1)) * 6
        Dim nDig6 As Double = Val(Mid(cEdula, 6, 1)) * 5
        Dim nDig7 As Double = Val(Mid(cEdula, 7, 1)) * 4
        Dim nDig8 As Double = Val(Mid(cEdula, 8, 1)) * 3
        Dim nDig9 As Double = Val(Mid(cEdula, 9, 1)) * 2
        Dim nSuma As Double = nDig1 + nDig2 + nDig3 + nDig4 + nDig5 + nDig6 + nDig7 + nDig8 + nDig9
        Dim nCociente As Double = Int(nSuma / 11)
        Dim nMultiplo As Double = nCociente * 11
        Dim nResiduo As Double = nSuma - nMultiplo
        Dim nDigito As Object
        If nResiduo = 0 Then
            nDigito = 0
        Else
            nDigito = 11 - nResiduo
        End If
        If nVerificador = nDigito Then nResp = 1
        Return nResp
    End Function

    ''' <summary>
    ''' Returns a full select from the database function balancecomprobacion for the company, the
    ''' year of fFechaHAsta, that date and nCierre, aliased datos by default with the same 14
    ''' columns as RetornaCadenaFuncionBalanceComprobacion. sCadCampos replaces the default alias.*
    ''' column list. The date is embedded in quotes unchanged, so it must be yyyy-MM-dd text that
    ''' CDate can also parse for the year.
    ''' </summary>
    Function RetornaCadenaBalanceComprobacion(ByVal fFechaHAsta As String, Optional ByVal sAlias As String = "", Optional ByVal sCadCampos As String = "", Optional ByVal nCierre As Integer = 0)
        Dim sCadena As String
        Dim nAnio As Integer
        Dim sNomAlias As String = "datos"
        If sAlias.Trim.Length > 0 Then sNomAlias = sAlias
        Dim sCampos As String = sNomAlias.Trim & ".*"
        If sCadCampos.Trim.Length > 0 Then sCampos = sCadCampos.Trim
        nAnio = Year(CDate(fFechaHAsta))
        sCadena = "Select " & sCampos & "   " & vbCrLf &
            "        From balancecomprobacion('" & vgEmpresa & "', " & nAnio & ",'" & fFechaHAsta & "', " & nCierre & ") as " & sNomAlias & "( " & vbCrLf &
            "        ult_cue character(1)," & vbCrLf &
            "        niv_cue Integer,  " & vbCrLf &
            "        nivbal Integer," & vbCrLf &
            "        cuenta character varying(80),  " & vbCrLf &
            "        cuenta_p character varying(80),  " & vbCrLf &
            "        nom_cue character varying,  " & vbCrLf &
            "        ini_deb Double precision,  " & vbCrLf &
            "        ini_cre Double precision,  " & vbCrLf &
            "        flu_deb Double precision,  " & vbCrLf &
            "        flu_cre Double precision,  " & vbCrLf &
            "        sum_deb Double precision,  " & vbCrLf &
            "        sum_cre Double precision,  " & vbCrLf &
            "        fin_deb Double precision,  " & vbCrLf &
            "        fin_cre Double precision)  "
        Return sCadena
    End Function

    ''' <summary>
    ''' Styles a bound grid from a descriptor array where row j describes column j: (j,0) width, 0
    ''' hiding it; (j,1) header text; (j,2) a format code where N plus two digits right-aligns the
    ''' column as a number with that many decimals, so N02 gives ##,##0.00 and N gives ##,##0.
    ''' Columns are touched only when the grid has rows. Any exception, such as more descriptor rows
    ''' than grid columns, is swallowed and ends the setup at that point.
    ''' </summary>
    Sub InitGrid(ByVal ObjGrid As DataGridView, ByVal vDatos(,) As String, Optional ByVal nFontSize As Integer = 0, Optional ByVal nAjusteLinea As Integer = 0, Optional ByVal nAutoSizeColumn As Integer = 0, Optional ByVal nPermiteCopiar As Integer = 0)
        Try
            Dim nColumnas As Integer
            Dim sFormato As String
            Dim nDecimales As Integer
            Dim sFuente As String = "Arial"
            ' UBound of the first dimension is the last column index, so a five-row descriptor
            ' covers columns 0 to 4.
            nColumnas = UBound(vDatos, 1)
            If nFontSize = 0 Then nFontSize = 8
            Dim oColumna As DataGridViewColumn
            For j As Integer = 0 To nColumnas
                If ObjGrid.Rows.Count > 0 Then
                    With ObjGrid
                        .Columns(j).Width = Val(vDatos(j, 0))
                        .Columns(j).HeaderText = vDatos(j, 1)
                        If Val(vDatos(j, 0)) = 0 Then .Columns(j).Visible = False
                        .Columns(j).ReadOnly = True
                        If Mid(vDatos(j, 2), 1, 1) = "N" Then
                            nDecimales = Val(Mid(vDatos(j, 2), 2, 2))
                            If nDecimales = 0 Then
                                sFormato = ""
                            Else
                                sFormato = "".PadLeft(nDecimales, "0"c)
                                sFormato = "." & sFormato
                            End If
                            .Columns(j).DefaultCellStyle.Format = "##,##0" & sFormato
                            .Columns(j).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        End If
                    End With
                    oColumna = ObjGrid.Columns(j)
                    oColumna.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    oColumna.HeaderCell.Style.Font = New System.Drawing.Font(sFuente, nFontSize, System.Drawing.FontStyle.Bold)
                End If
            Next
            With ObjGrid.DefaultCellStyle
                ObjGrid.Font = New System.Drawing.Font(sFuente, nFontSize, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            End With
            If ObjGrid.Rows.Count > 0 Then
                ' nAjusteLinea is the index of a column to wrap, with rows auto-sized to fit; 0
                ' means no wrapping, so column 0 cannot be chosen.
                If nAjusteLinea > 0 Then
                    ObjGrid.Columns(nAjusteLinea).DefaultCellStyle.WrapMode = DataGridViewTriState.True
                    ObjGrid.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
                End If
            End If
            If nAutoSizeColumn = 1 Then ObjGrid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
            ObjGrid.BackgroundColor = System.Drawing.Color.FromArgb(100, 100, 100)
            ObjGrid.RowHeadersWidth = 25
            ObjGrid.RowsDefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(250, 250, 250)
            ObjGrid.EnableHeadersVisualStyles = False
            ObjGrid.ColumnHeadersDefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(225, 225, 225)
            ObjGrid.RowHeadersDefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(225, 225, 225)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns a default report date within vgAnio. Code 1 gives January 1. Code 2 gives today's
    ''' month and day, or December 31 when vgAnio is not the current year. Code 3 gives the first of
    ''' the current month, or of the previous month when nMesAnterior is 1 outside January, and
    ''' January 1 for another year. Code 4 gives the first of the current month, the 31st in
    ''' December, or December 31 for another year; other codes give January 1.
    ''' </summary>
    Function RetornaFechaReportes(ByVal nQueFecha As Integer, Optional ByVal nMesAnterior As Integer = 0)
        Dim fFechaFin, fFechaRet As Date
        Dim nAnioActual As Integer = Now.Year
        Dim nMesActual As Integer = Now.Month
        Dim nDiaActual As Integer = Now.Day
        Select Case nQueFecha
            Case 1
                fFechaRet = CDate(vgAnio & "-01-01")
            Case 2
                fFechaRet = CDate(vgAnio & "-" & nMesActual.ToString.PadLeft(2, "0"c) & "-" & nDiaActual.ToString.PadLeft(2, "0"c))
                If Not vgAnio = nAnioActual Then fFechaRet = CDate(vgAnio & "-12-31")
            Case 3
                If nMesAnterior = 1 And nMesActual > 1 Then nMesActual = nMesActual - 1
                fFechaRet = CDate(vgAnio & "-" & nMesActual.ToString.PadLeft(2, "0"c) & "-01")
                If Not vgAnio = nAnioActual Then
                    fFechaFin = CDate(vgAnio & "-01-01")
                    ' FormatoFecha returns text, which the assignment converts straight back to
                    ' Date, so the same day is returned either way.
                    fFechaRet = FormatoFecha(fFechaFin)
                End If
            Case 4
                Select Case nMesActual
                    Case Is < 12
                        fFechaFin = CDate(vgAnio & "-" & nMesActual.ToString.PadLeft(2, "0"c) & "-01")
                    Case Else
                        fFechaFin = CDate(vgAnio & "-" & nMesActual.ToString.PadLeft(2, "0"c) & "-31")
                End Select
                If Not vgAnio = nAnioActual Then fFechaFin = CDate(vgAnio & "-12-31")
                fFechaRet = FormatoFecha(fFechaFin)
            Case Else
                fFechaRet = CDate(vgAnio & "-01-01")
        End Select
        Return fFechaRet
    End Function

    ''' <summary>
    ''' Returns the sig_tip of cotipcom for the current company, year and system whose op_pagado
    ''' equals the given code.
    ''' </summary>
    Function RetornaSigTip(ByVal nCodigoST As Integer)
        sql = "select sig_tip as retorna from cotipcom Where " & GetEmp("") & " and sistema = " & vgCodSistema & " and op_pagado = " & nCodigoST
        Dim sSigTip As String = Bdd.RetornaUnValor(sql)
        Return sSigTip
    End Function

    ''' <summary>
    ''' Inverse of EncodeStrToBase64: Base64 text to bytes, read as UTF-8; invalid Base64 throws
    ''' FormatException.
    ''' </summary>
    Function DecodeBase64ToString(ByVal valor As String) As String
        Dim aBytes As Byte() = Convert.FromBase64String(valor)
        Dim sTexto As String = System.Text.Encoding.UTF8.GetString(aBytes)
        Return sTexto
    End Function

    ''' <summary>
    ''' Encodes the UTF-8 bytes of the text as Base64, so abc becomes YWJj.
    ''' </summary>
    Function EncodeStrToBase64(ByVal valor As String) As String
        Dim aBytes As Byte() = System.Text.Encoding.UTF8.GetBytes(valor)
        Dim sTexto As String = Convert.ToBase64String(aBytes)
        Return sTexto
    End Function

End Module
