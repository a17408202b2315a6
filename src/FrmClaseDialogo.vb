''' <summary>
''' Dialog that, on load, takes SiFrmMain's run value as a number, stretches its title across the
''' top and uses it as the window caption, and shows record counts on request.
''' </summary>
Public Class FrmClaseDialogo


    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        Me.Close()
    End Sub

    Private Sub FrmClaseDialogo_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Val reads only the leading number, so "12abc" shows as 12 and non-numeric text as 0.
        TxtSeEjecutaV1.Text = Val(SiFrmMain.TxtvgSeEjecutaDesdeV1.Text)
        LblTitulo.Location = New Point(0)
        LblTitulo.Width = Me.Width

        InicializaObjetosForm(Me, CntBuscaPor)

        ' The caption is taken after InicializaObjetosForm runs.
        Me.Text = LblTitulo.Text

    End Sub

    Private Sub TxtBuscaPor_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscaPor.TextChanged

        EsNumerico(TxtBuscaPor.Text.Trim, ChkBuscaPor)

    End Sub

    Public Sub RepresentaNroRegistros(ByVal nNroRegistros As Double)

        ' A count of 3 reads "3 Registros Encontrados".
        LblNroRegistros.Text = nNroRegistros & " Registros Encontrados"

    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click

    End Sub
End Class
