''' <summary>
''' Shows the observation stored in prcabmov for the document given by TxtSigTip and TxtAcuTip.
''' Accepting puts the trimmed observation into Tag.
''' </summary>
Public Class Pr_Frm_Compromisos_Certificaciones_Arrastre_Observacion
    Private Sub Pr_Frm_Compromisos_Certificaciones_Arrastre_Observacion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.TxtNroDocum.Text = Me.TxtSigTip.Text & " " & Me.TxtAcuTip.Text
        Call LlenaObservacion()
    End Sub

    Private Sub LlenaObservacion()
        ' Quotes in sig_Tip are doubled, and Val turns non-numeric acu_tip text into 0.
        cad = "select observacion as retorna
        from prcabmov 
        where " & GetEmp("", 0, 0, "") & " 
        and sig_Tip = '" & Replace(Me.TxtSigTip.Text, "'", "''") & "' 
        and acu_tip = " & Val(Me.TxtAcuTip.Text) & " "
        Me.TxtObservacion.Text = RetornaUnValor(cad)
    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        Me.Tag = Me.TxtObservacion.Text.Trim
        Me.Close()
    End Sub

    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        ' Tag then holds the marker "cancelar" rather than observation text.
        Me.Tag = "cancelar"
    End Sub
End Class
