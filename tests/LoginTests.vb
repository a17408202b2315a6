''' <summary>
''' Drives the login form both by typing and clicking and through the parameter globals, checking
''' the shared message log and the globals that record who signed in. Each test resets the
''' environment first. The second test clears the parameters in Finally so later tests log in by
''' typing again.
''' </summary>
Public Class LoginTests

    <Fact>
    Public Sub LoginRechazaVacioYClaveErradaYAceptaLaCorrecta()
        Entorno.Inicia()
        ' Blank parameters make the form wait for typed credentials.
        vgCodUsuParametro = "" : vgClaveParametro = ""
        vgCodUsu = 0
        Dim frm As New SiFrmLogin
        frm.Show()
        Dim TxtUsuario = Ctl(Of TextBox)(frm, "TxtUsuario"), TxtClave = Ctl(Of TextBox)(frm, "TxtClave")
        Dim CmdAceptar = Ctl(Of Button)(frm, "CmdAceptar")

        TxtUsuario.Text = "ADMINISTRADOR"
        CmdAceptar.PerformClick()
        ' A user name with no password is refused before any credential check.
        Assert.Equal("Ingrese el usuario y la contraseña", MensajesVistos.Last)

        TxtClave.Text = "otra"
        CmdAceptar.PerformClick()
        Assert.Equal("Usuario o contraseña incorrectos", MensajesVistos.Last)
        ' A wrong password keeps the form open and leaves the user code at 0.
        Assert.True(frm.Visible)
        Assert.Equal(0, vgCodUsu)

        TxtClave.Text = ClaveAdministrador
        CmdAceptar.PerformClick()
        Assert.False(frm.Visible)
        ' A correct login hides the form and sets the user code, 2 for this user.
        Assert.Equal(2, vgCodUsu)
        Assert.Equal("ADMINISTRADOR", vgNombreUsuario)
    End Sub

    <Fact>
    Public Sub LoginDesdeV1TomaElUsuarioYLaClaveDeLosParametros()
        Entorno.Inicia()
        vgCodUsu = 0
        ' The password is passed already encrypted, so showing the form is enough to log in
        ' without any click.
        vgCodUsuParametro = "ADMINISTRADOR" : vgClaveParametro = RetornaClaveEncriptada(ClaveAdministrador)
        Try
            Dim frm As New SiFrmLogin
            frm.Show()
            Application.DoEvents()
            Assert.False(frm.Visible)
            Assert.Equal(2, vgCodUsu)
        Finally
            vgCodUsuParametro = "" : vgClaveParametro = ""
        End Try
    End Sub

End Class
