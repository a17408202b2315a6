''' <summary>
''' Controls start-up access: on load it shows the connection's database name, and when shown it
''' validates a user passed in as a parameter, using an empty password. Otherwise Accept validates
''' the typed user and password, and a ValidaUsuario result of 1 sets bValidado and closes the form.
''' Any other close, whether from Cancel or the window button, reaches FormClosed with bValidado
''' false and ends the whole program.
''' </summary>
Public Class SiFrmLogin
    Dim bValidado As Boolean = False

    Private Sub SiFrmLogin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Los datos de conexión se leen de config.conf, junto al ejecutable.
        VariablesDeConexion()
        LblBaseDatos.Text = "BASE DE DATOS: " & vgConexBDD
    End Sub

    Private Sub SiFrmLogin_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Ejecutado desde V1 (usuario#clave#forma#anio): no se pregunta el usuario.
        If vgCodUsuParametro.Trim.Length > 0 Then
            TxtUsuario.Text = vgCodUsuParametro.Trim
            If Cnex.ValidaUsuario(TxtUsuario.Text, "", vgConexBDD) = 1 Then
                bValidado = True
                Me.Close()
            End If
        End If
    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        If TxtUsuario.Text.Trim.Length = 0 Or TxtClave.Text.Trim.Length = 0 Then
            Mensajes("Ingrese el usuario y la contraseña", 0)
            Exit Sub
        End If

        If Cnex.ValidaUsuario(TxtUsuario.Text.Trim, TxtClave.Text.Trim, vgConexBDD) = 1 Then
            bValidado = True
            Me.Close()
        Else
            TxtClave.Text = ""
            TxtClave.Select()
        End If
    End Sub

    Private Sub CmdCancelar_Click(sender As Object, e As EventArgs) Handles CmdCancelar.Click
        Me.Close()
    End Sub

    Private Sub SiFrmLogin_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Sin un usuario válido el sistema termina.
        If Not bValidado Then End
    End Sub

End Class
