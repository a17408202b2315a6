Imports System.Text
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports PrilaTor.VariablesGlobales
Imports PrilaTor.Bdd
Imports PrilaTor.Funciones
Imports PrilaTor.reportes.Form_Ver_Reporte
Module Mod_Seguridad
    ''' <summary>
    ''' Encriptar turns the text into UTF-8 bytes and writes them as Base64, and Desencriptar
    ''' reverses it. For example, "ab" becomes the bytes 0x61 0x62, which gives "YWI=". The output
    ''' is 4 characters for each started group of 3 bytes, and an empty string gives an empty
    ''' string.
    ''' </summary>
    Dim bytString() As Byte
    Dim bytEncrypted() As Byte
    Dim bytDesencrypted() As Byte
    Dim sec As New RSACryptoServiceProvider
    Dim ue As New UTF8Encoding
    Dim Encrypted As String = ""
    Dim Desencrypted As String = ""
    Dim strEncryptedPassword As String = ""
#Region "ENCRIPTACION DE PASSWORD"
    Public Function Encriptar(ByVal valor As String) As String
        Dim Bys() As Byte
        Dim Encr As String
        Bys = System.Text.Encoding.UTF8.GetBytes(valor)
        Encr = Convert.ToBase64String(Bys)
        Return (Encr)
    End Function
    ''' <summary>
    ''' This reverses Encriptar: the Base64 text is decoded to bytes and read as UTF-8, so "YWI="
    ''' gives "ab". Convert.FromBase64String throws a FormatException for text that is not valid
    ''' Base64, such as a length that is not a multiple of 4 or a character outside the alphabet.
    ''' Nothing here catches it, so the caller gets the exception.
    ''' </summary>
    Public Function Desencriptar(ByVal valor As String) As String
        Dim Bys() As Byte
        Dim Encr As String
        Bys = Convert.FromBase64String(valor)
        Encr = System.Text.Encoding.UTF8.GetString(Bys)
        Return (Encr)
    End Function
#End Region
    ''' <summary>
    ''' With no As clause, this returns Object. It takes the value from RetornaRucEmpresa and maps
    ''' each listed value to a fixed 32-character hexadecimal code. Matching is exact per case, so a
    ''' value with extra spaces or other characters matches nothing.
    ''' </summary>
    Public Function RetornaCodigoAutorizacionPrilaTor()
        Dim RucEmpresa As Object
        Dim strCodAutorizacion As String
        RucEmpresa = RetornaRucEmpresa()
        ' This starts as empty, so a value that no case matches leaves the result empty instead of
        ' Nothing.
        strCodAutorizacion = ""
        Select Case RucEmpresa
            Case "0460000130001"
                strCodAutorizacion = "98e8f3b1ddc20b0a744bf63447b914cf"
            Case "0560000110001"
                strCodAutorizacion = "733bfdf1ed2ba4bf81dd48e51df34b2a"
            Case "0560033630001"
                strCodAutorizacion = "bd0c9c03136c66668422bda25c73a60a"
            Case "0760000180001"
                strCodAutorizacion = "78a3a01b1f333839083ab8f12889738b"
            Case "0790005503001"
                strCodAutorizacion = "514390797ba3f9a8b10d642fda45a983"
            Case "0860044290001"
                strCodAutorizacion = "a9584b5321f00ef84457ac307b7f6054"
            Case "0860048360001"
                strCodAutorizacion = "3655d523f4ce40c5b7bea082a18ab0f8"
            Case "1260039510001"
                strCodAutorizacion = "c160c0da6f8a89a373c5fed8e830630d"
            Case "1560002480001"
                strCodAutorizacion = "aec457ccd2e3b12baed5b62a47529d58"
            Case "1660018540001"
                strCodAutorizacion = "2923502dbd598d494a3805ad564cff09"
            Case "1690002147001"
                strCodAutorizacion = "a5d2acea181d66d12c3e024f532ea9fd"
            Case "1768120280001"
                strCodAutorizacion = "bcf74b6011d8435d93bbd62aeebebc17"
            Case "1768158840001"
                strCodAutorizacion = "c533d9bdd3629b999e1a615cbbe531e9"
            Case "1760005110001"
                strCodAutorizacion = "c2362b87b6b76229bc2c506a197456af"
            Case "1790819388001"
                strCodAutorizacion = "5db2b06dbc1b425d8d866688eb5102a4"
            Case "1768152990001"
                strCodAutorizacion = "20e98bce3c33a571358b747a488a1275"
            Case "1895044071001"
                strCodAutorizacion = "c25e153ca7a1aa9d60878cea78abf0e9"
            Case "1865039290001"
                strCodAutorizacion = "cb2b371b0c61b30dd8ebc6a59596b267"
            Case "2160071070001"
                strCodAutorizacion = "906e2aadc7970fecdbe508d54528d3d7"
            Case "2160058720001"
                strCodAutorizacion = "b4ea6e032677a677277959d751c25e56"
            Case "2160000210001"
                strCodAutorizacion = "0dd9aa38a31ef7129106bf6606424c19"
            Case "2260013280001"
                strCodAutorizacion = "bdc6578bbad4589cec6ad66ee21cc7a8"
            Case "2260013360001"
                strCodAutorizacion = "a8ec19b8cf4cffc1039f4350de3eb66b"
            Case "2260016540001"
                strCodAutorizacion = "4ffaed3b8eb587ddc57cec1e8cbdd676"
            Case "2260015650001"
                strCodAutorizacion = "ba9b416071946831cb16d8be88b970c1"
            Case "2290017400001"
                strCodAutorizacion = "1475b3194a2a3c5c1fead33b271f386a"
            Case "2360004350001"
                strCodAutorizacion = "0c3f84c90d4def8e4e58440daaf9f453"
        End Select
        ' The result is an empty string whenever RetornaRucEmpresa returns a value not in the
        ' list, so callers can test for "".
        Return strCodAutorizacion
    End Function
End Module
