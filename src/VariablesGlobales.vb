' Holds application-wide state shared by the other modules: the Npgsql connection objects,
' reusable DataTables such as RsSql and RsAdd, the shared sql text, and session values such as
' company, year, date, system code and IVA percentage. VariablesDeConexion loads the connection
' settings from config.conf in the startup folder. AsignacionDeVariables then sets defaults and
' loads company data, the IVA rate and the reports path. Along that chain the program ends if the
' computer's date differs from the server's.
Imports Npgsql
Module VariablesGlobales
    Public Cnex As New Conexion
    Public cn As New NpgsqlConnection
    Public vgCommand As NpgsqlCommand
    Public vgDataReader As NpgsqlDataReader
    Public vgDataTable As New DataTable
    Public vgNombreUsuario As String
    Public vgCodUsu As Integer
    Public vgCodUsuParametro As String
    Public vgClaveParametro As String
    Public vgCodFormaParametro As String
    Public vgAnioParametro As Double
    Public vgNombreCompletoUsuario As String
    Public RsCon As New DataTable
    Public vgPrilaTorV2 As Integer
    Public vgNombreODBC As String
    Public cad As String
    Public RsCad As New DataTable
    ''' <summary>
    ''' Shared query text that query builders in other modules overwrite on every query, so it holds
    ''' a given statement only until the next one is built.
    ''' </summary>
    Public sql As String
    ''' <summary>
    ''' Shared result table that CreaCuenta and CargaDatosInstitucion both reassign, so code looping
    ''' over it must not call anything that reassigns it meanwhile.
    ''' </summary>
    Public RsSql As New DataTable
    Public RsTmp As New DataTable
    ''' <summary>
    ''' Staging table that InsertaCtaNueva fills with one row before calling Insertar.
    ''' </summary>
    Public RsAdd As New DataTable
    Public RsDet As New DataTable
    Public sNombreBDD As String
    Public vgCodSistema As Integer
    Public vgNombreSistema As String
    Public vgEmpresa As String
    Public vgNombreEmpresa As String
    Public vgRUCEmpresa As String
    Public vgCiudadEmpresa As String
    Public vgLogotipoEmpresa As String = ""
    Public vgAnio As Double
    Public vgFecha As String
    Public vgDirImagenes As String
    Public vgEsUsuarioConsulta As Integer
    Public vgFormConsultaUser As Integer
    Public vgCodigoMenuPrinSeleccionado As String
    Public vgHeader(,) As String
    Public vgFechaServer As String
    Public vgPorcentajeIva As Double
    Public vgDirectorioReporteExe As String
    Public vgPathPrilaTorV2 As String
    Public vgPathCalvoNex As String
    Public vgParametrosRep As String

    'Variables para Conexión
    Public vgConexBDD As String
    Public vgConexServidor As String
    Public vgConexPuertoConex As String
    Public vgConexUsuario As String
    Public vgConexContrasena As String
    Public vgConexODBC As String
    Public vgSeEjecutaDesdeV1 As Object
    Public nTieneSistemaPlanPresu As Integer

    Public vgCadenaReportes As String

    Public vgRegistroMin As Double
    Public vgRegistroMax As Double
    Public vgValorIRBPNR As Double
    Public vgDecimales As Double
    Public VgViculaSisGA As Integer
    Public vgCodigoProv As String
    ''' <summary>
    ''' Resets the session defaults, so calling it again discards any system code or flags chosen
    ''' since the last call.
    ''' </summary>
    Public Sub AsignacionDeVariables()
        vgPrilaTorV2 = 0
        vgSeEjecutaDesdeV1 = 0
        ' The image directory is built from the startup folder, while CargaDatosInstitucion builds
        ' the logo path from the fixed drive-C directory.
        vgDirImagenes = PathArchivoPrilaTorV2() & "imagenes\"                   'Direcorio de imagenes
        vgCodSistema = 1                    'Valor de 1 por defecto (Código de contabilidad)
        vgEsUsuarioConsulta = 0
        vgCodigoMenuPrinSeleccionado = ""
        vgFechaServer = RetornaFechaServer(0)        'fecha del servidor
        vgValorIRBPNR = 0.02  'retenciones del 2 %
        vgDecimales = 4
        ' Must run before PorcentajeIva and VerificaSistemaSisga, because it sets vgEmpresa, which
        ' PorcentajeIva filters on, and vgRUCEmpresa, which VerificaSistemaSisga compares.
        CargaDatosInstitucion()
        PorcentajeIva()
        ' Because vgPrilaTorV2 was set to 0 above, this call always resolves to the fixed reports
        ' directory.
        PathArchivoReportes()
        nTieneSistemaPlanPresu = VerificaUsuarioPlanPresupuesto()
        VerificaSistemaSisga()
    End Sub

    ''' <summary>
    ''' The position of each line in config.conf decides the setting. The first six lines fill
    ''' database, server, port, user, password and ODBC name, each passed through
    ''' Mod_Seguridad.Desencriptar. Extra lines are ignored, and a shorter file leaves the later
    ''' settings unchanged.
    ''' </summary>
    Public Sub VariablesDeConexion()

        Dim arrNumero As Integer = 0
        Try

            Dim sDirectorio As String = PathArchivoPrilaTorV2()
            arrNumero = FreeFile()
            Dim sCadena As String
            Dim i As Integer = 1
            FileOpen(arrNumero, sDirectorio & "config.conf", OpenMode.Input, OpenAccess.Read, OpenShare.Default)
            While Not (EOF(arrNumero))
                sCadena = LineInput(arrNumero)
                Select Case i
                    Case 1
                        vgConexBDD = Mod_Seguridad.Desencriptar(sCadena)
                    Case 2
                        vgConexServidor = Mod_Seguridad.Desencriptar(sCadena)
                    Case 3
                        vgConexPuertoConex = Mod_Seguridad.Desencriptar(sCadena)
                    Case 4
                        vgConexUsuario = Mod_Seguridad.Desencriptar(sCadena)
                    Case 5
                        vgConexContrasena = Mod_Seguridad.Desencriptar(sCadena)
                    Case 6
                        vgConexODBC = Mod_Seguridad.Desencriptar(sCadena)
                End Select
                i = i + 1
            End While
            FileClose(arrNumero)
        Catch ex As Exception
            ' FreeFile returns numbers from 1 up, so 0 means the failure came before a file number
            ' was taken. Any exception ends in the configuration dialog instead of being rethrown.
            If arrNumero <> 0 Then
                FileClose(arrNumero)
            End If
            Se_Frm_Configuracion_Acceso.ShowDialog()
        End Try
    End Sub
    ''' <summary>
    ''' Guarantees a trailing backslash so callers can append file names directly. The result is
    ''' also cached in vgPathPrilaTorV2.
    ''' </summary>
    Public Function PathArchivoPrilaTorV2()
        Dim iDire As String = Application.StartupPath
        Dim tamaño As Integer = iDire.Trim.Length
        Dim iRealDir As String = iDire.Substring(tamaño - 1)
        If iRealDir <> "\" Then
            iDire = iDire & "\"
        End If
        vgPathPrilaTorV2 = iDire
        Return iDire
    End Function
    Private Sub PathArchivoReportes()
        ' Only the value 1 uses a Reportes folder under the startup directory; any other value
        ' selects the fixed directory.
        If vgPrilaTorV2 = 1 Then
            Dim sDirectorio As String
            sDirectorio = PathArchivoPrilaTorV2()
            vgDirectorioReporteExe = sDirectorio & "Reportes\"
        Else
            vgDirectorioReporteExe = "c:\PrilaTor\"
        End If
    End Sub
    Private Sub PorcentajeIva()
        ' The CASE turns a null or empty telefon1 into '0', so a blank setting still reads as a
        ' number.
        cad = "select case when telefon1 is null or telefon1 = '' then '0' else telefon1 end as retorna from tablas where codemp = '" & vgEmpresa & "' and codtab = 37 and codigo = 1 "
        vgPorcentajeIva = RetornaUnValor(cad)
        ' Zero, whether stored or from a blank value, falls back to 12: telefon1 = '' gives '0',
        ' then 0, then 12.
        If vgPorcentajeIva = 0 Then
            vgPorcentajeIva = 12
        End If
    End Sub

    ''' <summary>
    ''' Loads the first company in codemp order. When coempre has no rows, the company fields stay
    ''' unset and vgCodigoProv keeps "00".
    ''' </summary>
    Private Sub CargaDatosInstitucion()
        Dim sDirectorio As String = "c:\PrilaTor\"

        Dim sNombreLogoEmpresa As String = ""
        vgEsUsuarioConsulta = RetornaUsuarioConsulta()
        vgCodigoProv = "00"
        cad = "select * from coempre order by codemp limit 1"
        RsSql = RetornaTabla(cad)
        If Not IsNothing(RsSql) Then  ' verifica posibles errores
            If RsSql.Rows.Count > 0 Then
                vgEmpresa = RsSql.Rows(0).Item("codemp").ToString.Trim
                vgNombreEmpresa = RsSql.Rows(0).Item("nom_emp").ToString.Trim
                vgRUCEmpresa = RsSql.Rows(0).Item("ruc_emp").ToString.Trim
                vgCiudadEmpresa = RsSql.Rows(0).Item("ciudad").ToString.Trim
                sNombreLogoEmpresa = RsSql.Rows(0).Item("pathlogo").ToString.Trim
                ' Province codes are left-padded to two digits, so "9" becomes "09".
                vgCodigoProv = RsSql.Rows(0).Item("provincia").ToString.Trim.PadLeft(2, "0")
            End If
        End If
        ' The logo path is set only when pathlogo is non-empty, and it sits under the fixed
        ' drive-C directory rather than vgDirImagenes.
        If sNombreLogoEmpresa.Length > 0 Then
            vgLogotipoEmpresa = sDirectorio & "imagenes\" & sNombreLogoEmpresa & ""
        End If
        ' vgFecha comes from the server clock, not the local one, and InsertaCtaNueva writes it as
        ' fec_cre.
        vgFecha = RetornaFechaServer(0)
        VerificaFechaServidorFechaLocal()
    End Sub

    Public Sub VerificaFechaServidorFechaLocal()
        Dim vgFechaServidor = RetornaFechaServer(0)
        Dim sHoraSer = RetornaFechaServer(1).ToString.Substring(0, 5)
        Dim vgFechaComputador = FormatoFecha(Date.Now())
        Dim sHoraComp = Date.Now().ToString("HH:mm")
        ' The date subtraction runs in SQL, so the server computes the day difference. Any nonzero
        ' result, in either direction, shows the message and End then terminates the whole
        ' application.
        cad = "select date('" & vgFechaServidor & "') - date('" & vgFechaComputador & "') as retorna "

        Dim nDiferencia = RetornaUnValor(cad)
        If nDiferencia <> 0 Then
            Mensajes("Se ha detectado el cambio de fecha del Computador, la fecha debe ser " & vgFechaServidor & Chr(13) & "No se puede cambiar la fecha del computador por control de auditoría del sistema", 0)
            End
        End If
    End Sub

    ''' <summary>
    ''' Sets VgViculaSisGA to 1 only when the loaded company RUC equals one fixed value, and to 0
    ''' otherwise. It relies on CargaDatosInstitucion having run first.
    ''' </summary>
    Public Sub VerificaSistemaSisga()
        VgViculaSisGA = 0
        If vgRUCEmpresa = "0760000180001" Then
            VgViculaSisGA = 1
        End If
    End Sub

End Module
