''' <summary>
''' Form that, on load, copies the text of TxtvgSeEjecutaDesdeV1 on SiFrmMain into its own
''' TxtSeEjecutaV1 box.
''' </summary>
Public Class FrmClaseBuscar

    Private Sub CmdSalir_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub FrmClaseBuscar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The value is read once when the form loads, so later changes on SiFrmMain are not
        ' reflected here.
        TxtSeEjecutaV1.Text = SiFrmMain.TxtvgSeEjecutaDesdeV1.Text
    End Sub
    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click

    End Sub

    Private Sub TxtBuscaPor_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscaPor.TextChanged

    End Sub

End Class
