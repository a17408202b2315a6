''' <summary>
''' Opens the movement search form modally, preset to type "AS" with type filtering checked and the
''' state combo enabled. The form is closed once the dialog returns.
''' </summary>
Public Class CoFrmMovimientosContables

    Private Sub CmdBuscar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdBuscar.Click
        CoFrmMovimientosContablesBuscar.TxtSigTip.Text = "AS"
        CoFrmMovimientosContablesBuscar.ChkHabilitaTipo.Checked = True
        CoFrmMovimientosContablesBuscar.CmbEstado.Enabled = True



        CoFrmMovimientosContablesBuscar.ShowDialog()
        CoFrmMovimientosContablesBuscar.Close()
    End Sub


    Private Sub CmdNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdNuevo.Click

    End Sub
End Class
