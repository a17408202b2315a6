''' <summary>
''' Lets the current user change their password in three steps. Leaving the current-password box
''' checks it against the database through Cnex.ValidaUsuario, and only a nonzero result unlocks the
''' new and confirmation boxes through ValidaInformacion. ValidaInformacion runs again whenever
''' either new box is left, and it enables Accept only when both boxes hold the same non-empty text.
''' Accept stores the encrypted new password for the user code in vgCodUsu, then closes the form.
''' </summary>
Public Class Se_Frm_Cambiar_Contrasena

    Private Sub Se_Frm_Cambiar_Contrasena_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TxtClaveActual.Select()
    End Sub

    Private Sub TxtClaveActual_Leave(sender As Object, e As EventArgs) Handles TxtClaveActual.Leave
        Dim sClave As String
        Dim lResult As Integer

        ' Si no ha ingresado informacion, o se ha arrepentido
        ' de modificar. No hace nada.

        If TxtClaveActual.Text.Trim.Length = 0 Then Exit Sub

        sClave = TxtClaveActual.Text.Trim

        ' Valida que el usuario existe y la clave es la correcta
        lResult = Cnex.ValidaUsuario(vgNombreUsuario.Trim, sClave, sNombreBDD, 1)

        ' A result of 0 keeps focus here so the user can retype the current password.
        If lResult = 0 Then
            TxtClaveActual.Select()
        Else
            ValidaInformacion()
            TxtClaveNueva.Select()
        End If

    End Sub

    Private Sub ValidaInformacion()
        TxtClaveNueva.Enabled = True
        TxtClaveConfirma.Enabled = True
        CmdAceptar.Enabled = False

        Dim sClave As String = TxtClaveNueva.Text.Trim
        Dim sClaveConfirma As String = TxtClaveConfirma.Text.Trim

        ' If only one box is empty, the comparison below fails, so Accept stays disabled then too.
        If sClave.Length = 0 And sClaveConfirma.Length = 0 Then Exit Sub

        If sClave = sClaveConfirma Then
            CmdAceptar.Enabled = True
        End If

    End Sub

    Private Sub TxtClaveNueva_Leave(sender As Object, e As EventArgs) Handles TxtClaveNueva.Leave
        ValidaInformacion()
    End Sub

    Private Sub TxtClaveConfirma_Leave(sender As Object, e As EventArgs) Handles TxtClaveConfirma.Leave
        ValidaInformacion()
    End Sub

    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click

    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        Aceptar()
        Me.Close()
    End Sub

    Private Sub Aceptar()
        Dim sClaveNueva As String
        Dim sClaveNuevaEncrip As Object

        sClaveNueva = TxtClaveNueva.Text.Trim
        sClaveNuevaEncrip = RetornaClaveEncriptada(sClaveNueva)

        ' Single quotes in the encrypted text are doubled so they stay inside the SQL string
        ' literal.
        cad = "update usuarios set clave = '" & Replace(CStr(sClaveNuevaEncrip), "'", "''") & "' where cod_usu = " & vgCodUsu & " "
        EjecutarCadena(cad, 0)

        Mensajes("La clave ha sido cabiada correctamente", 0)

    End Sub

End Class
