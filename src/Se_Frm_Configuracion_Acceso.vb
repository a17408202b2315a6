''' <summary>
''' Dialog for editing six connection settings (database, server, port, user, password, ODBC), each
''' stored as one encrypted line of config.conf. On load it decrypts the lines into the text boxes,
''' and Accept encrypts them back in the same order, rewrites the file, calls VariablesDeConexion
''' and closes. A line's position is the only thing that identifies its field.
''' </summary>
Public Class Se_Frm_Configuracion_Acceso
    Inherits FrmClaseDialogo

    Private Sub Se_Frm_Configuracion_Acceso_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Call Abrir_Archivo_Configuracion()
    End Sub
    Private Sub Abrir_Archivo_Configuracion()
        Dim ArchivoConfig As Integer
        Dim ContadorLine As Integer
        Try
            ' ArchivoConfig stays 0 if FreeFile fails, so the Finally block does not try to close
            ' it.
            ArchivoConfig = FreeFile()
            ContadorLine = 1
            FileOpen(ArchivoConfig, VariablesGlobales.PathArchivoPrilaTorV2() & "config.conf", OpenMode.Input, OpenAccess.Read)
            Do While Not EOF(ArchivoConfig)
                Dim LineaLeida As String = LineInput(ArchivoConfig)
                ' The line number picks the field. Lines after the sixth are read but ignored, and
                ' a shorter file leaves the remaining boxes as they were.
                Select Case ContadorLine
                    Case 1
                        TxtBDD.Text = Desencriptar(LineaLeida)
                    Case 2
                        TxtServidor.Text = Desencriptar(LineaLeida)
                    Case 3
                        TxtPuerto.Text = Desencriptar(LineaLeida)
                    Case 4
                        TxtUsuario.Text = Desencriptar(LineaLeida)
                    Case 5
                        TxtContraseña.Text = Desencriptar(LineaLeida)
                    Case 6
                        TxtODBC.Text = Desencriptar(LineaLeida)
                End Select
                ContadorLine = ContadorLine + 1
            Loop
        Catch ex As Exception
        Finally
            If ArchivoConfig <> 0 Then FileClose(ArchivoConfig)
        End Try
    End Sub

    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click

    End Sub

    Private Sub Label4_Click(sender As Object, e As EventArgs) Handles Label4.Click

    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        Dim buffer As New System.Text.StringBuilder
        ' This order must match the Select Case in Abrir_Archivo_Configuracion, or values load
        ' into the wrong boxes.
        buffer.AppendLine(Encriptar(TxtBDD.Text))
        buffer.AppendLine(Encriptar(TxtServidor.Text))
        buffer.AppendLine(Encriptar(TxtPuerto.Text))
        buffer.AppendLine(Encriptar(TxtUsuario.Text))
        buffer.AppendLine(Encriptar(TxtContraseña.Text))
        buffer.AppendLine(Encriptar(TxtODBC.Text))

        Dim PathArchivo As String = CStr(PathArchivoPrilaTorV2())
        Dim Path As String
        Path = PathArchivo + "config.conf"
        Dim oStreamWriter As System.IO.StreamWriter
        ' A non-append writer truncates the file, so the appending writer below leaves only these
        ' six lines.
        Using MyFile As New System.IO.StreamWriter(Path)
            MyFile.Flush()
        End Using
        oStreamWriter = New System.IO.StreamWriter(Path, True)
        oStreamWriter.Write(buffer.ToString)
        oStreamWriter.Flush()
        oStreamWriter.Close()

        VariablesDeConexion()
        Me.Close()
    End Sub
End Class
