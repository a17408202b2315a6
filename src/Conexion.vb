' Manages the shared PostgreSQL connection cn and signs users in. ValidaUsuario must set
' sNombreBDD before calling RealizaConexion, because RealizaConexion copies it into vgConexBDD
' when building the connection string. A successful login fills the session globals from the
' usuarios row. The class also provides TripleDES/Base64 helpers for encrypting and decrypting
' text.
Imports System.Data
Imports Npgsql
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Public Class Conexion
    Private TripleDes As New TripleDESCryptoServiceProvider
    Public Sql As String

    Sub RealizaConexion()
        ' A new connection is only built when cn is closed, so an open connection is reused even
        ' if sNombreBDD has changed.
        Dim vgEstadoConn As ConnectionState = cn.State
        If vgEstadoConn = ConnectionState.Closed Then
            vgConexBDD = sNombreBDD
            cn = New Npgsql.NpgsqlConnection("Server=" & vgConexServidor & "; Port=" & vgConexPuertoConex & "; User Id=" & vgConexUsuario & "; Password=" & vgConexContrasena & "; Database=" & vgConexBDD & ";")
            cn.Open()
        End If
    End Sub

    Public Sub Desconectar()
        cn.Close()
        MessageBox.Show("Desconectado")
    End Sub

    Function ValidaUsuario(ByVal sUsuario As String, ByVal sClave As String, ByVal sNomBDD As String, Optional nSoloValida As Integer = 0) As Integer
        Try
            Dim dr As NpgsqlDataReader
            Dim Data As DataTable
            Dim Valida As Integer
            Dim bloqueo As Integer
            sNombreBDD = sNomBDD
            Call RealizaConexion()
            Dim sClaveEnc = RetornaClaveEncriptada(sClave)
            ' A non-empty vgClaveParametro replaces the encrypted typed password.
            If vgClaveParametro.Trim.Length > 0 Then sClaveEnc = vgClaveParametro.Trim
            Dim vgEstadoConn As ConnectionState = cn.State
            If vgEstadoConn = ConnectionState.Closed Then cn.Open()
            ' The name is upper-cased to match upper(nomb_usu); the password is compared exactly.
            sUsuario = sUsuario.ToUpper

            Valida = 0
            bloqueo = 0

            sql = "select *
            from usuarios 
            where upper(nomb_usu) = @usuario 
            and clave = @clave "
            vgCommand = New NpgsqlCommand(sql, cn)
            vgCommand.Parameters.AddWithValue("@usuario", sUsuario)
            ' If(…, "") ensures the @clave parameter is never Nothing.
            vgCommand.Parameters.AddWithValue("@clave", If(sClaveEnc, ""))
            With vgCommand
                dr = .ExecuteReader
            End With
            Data = New DataTable
            Data.Load(dr)

            If Not IsNothing(Data) Then
                If Data.Rows.Count > 0 Then
                    ' Estado 2 exits with 0 after its own message, so the generic error message
                    ' below is not shown.
                    If Data.Rows(0)("estado") = 2 Then
                        Funciones.Mensajes("El Usuario esta inactivo, no puede iniciar sesión", 0)
                        bloqueo = 1
                        ValidaUsuario = 0
                        ValidaUsuario = Valida
                        Exit Function
                    Else
                        ' A non-zero nSoloValida checks the credentials without overwriting the
                        ' session globals. Only the first matching row is read.
                        If nSoloValida = 0 Then
                            vgNombreUsuario = Data.Rows(0)("nomb_usu").ToString.Trim
                            vgCodUsu = Data.Rows(0)("cod_usu")
                            vgNombreCompletoUsuario = Data.Rows(0)("descrip").ToString.Trim
                            vgCodSistema = 1
                        End If
                        Valida = 1
                    End If
                End If
            End If

            If Valida = 0 And bloqueo = 0 Then Funciones.Mensajes("Usuario o contraseña incorrectos", 0)

            ValidaUsuario = Valida
            Exit Function
        Catch ex As Exception
            MessageBox.Show(Err.Description)
            Se_Frm_Configuracion_Acceso.ShowDialog()
            ValidaUsuario = 0
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Returns the 20-byte SHA-1 hash of the UTF-16 key, cut to length bytes or padded with zeros.
    ''' For example, length 24 gives 20 hash bytes plus 4 zeros, and length 8 gives the first 8
    ''' bytes.
    ''' </summary>
    Private Function TruncateHash(ByVal key As String, ByVal length As Integer) As Byte()
        Dim sha1 As New SHA1CryptoServiceProvider

        ' Hash the key.
        Dim keyBytes() As Byte = System.Text.Encoding.Unicode.GetBytes(key)
        Dim hash() As Byte = sha1.ComputeHash(keyBytes)

        ' Truncate or pad the hash.
        ReDim Preserve hash(length - 1)
        Return hash
    End Function

    ''' <summary>
    ''' Encrypts UTF-16 text with this instance's TripleDes key and IV. "ab" is 4 bytes, which
    ''' padding makes one 8-byte block, giving 12 Base64 characters.
    ''' </summary>
    Public Function EncryptData(ByVal plaintext As String) As String

        'Convert the plaintext string to a byte array. 
        Dim plaintextBytes() As Byte = System.Text.Encoding.Unicode.GetBytes(plaintext)

        'Create the stream.
        Dim ms As New System.IO.MemoryStream
        'Create the encoder to write to the stream.
        Dim encStream As New CryptoStream(ms, TripleDes.CreateEncryptor(), System.Security.Cryptography.CryptoStreamMode.Write)

        'Use the crypto stream to write the byte array to the stream.
        encStream.Write(plaintextBytes, 0, plaintextBytes.Length)
        ' This writes the padded final block; without it ms would lack the last block.
        encStream.FlushFinalBlock()

        'Convert the encrypted stream to a printable string.
        Return Convert.ToBase64String(ms.ToArray)
    End Function

    ''' <summary>
    ''' Decryption only recovers the text when it uses the same key and IV that encrypted it, that
    ''' is, this instance's TripleDes. Input that is not valid Base64 makes FromBase64String throw
    ''' FormatException.
    ''' </summary>
    Public Function DecryptData(ByVal encryptedtext As String) As String

        'Convert the encrypted text string to a byte array. 
        Dim encryptedBytes() As Byte = Convert.FromBase64String(encryptedtext)

        'Create the stream.
        Dim ms As New System.IO.MemoryStream
        'Create the decoder to write to the stream.
        Dim decStream As New CryptoStream(ms, TripleDes.CreateDecryptor(), System.Security.Cryptography.CryptoStreamMode.Write)

        'Use the crypto stream to write the byte array to the stream.
        decStream.Write(encryptedBytes, 0, encryptedBytes.Length)
        decStream.FlushFinalBlock()

        'Convert the plaintext stream to a string.
        Return System.Text.Encoding.Unicode.GetString(ms.ToArray)

    End Function
End Class
