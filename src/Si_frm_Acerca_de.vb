''' <summary>
''' Shows the product name and version taken from the application's assembly information.
''' </summary>
Public Class Si_frm_Acerca_de

    Private Sub Si_frm_Acerca_de_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LblSistema.Text = My.Application.Info.ProductName
        LblVersion.Text = "VERSIÓN: " & My.Application.Info.Version.ToString
    End Sub

End Class
