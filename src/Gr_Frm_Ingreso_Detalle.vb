''' <summary>
''' Reads the grn_det_vencida text of one grgaran row, chosen by TxtGrnId and vgEmpresa, into
''' TxtDetalle when the form loads, and writes the edited text back to that row on CmdAceptar.
''' </summary>
Public Class Gr_Frm_Ingreso_Detalle
    Private Sub Gr_Frm_Ingreso_Detalle_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' TxtGrnId must already hold the id before the form is shown, because the lookup runs on
        ' load.
        RefrescaDatos()
    End Sub
    Private Sub RefrescaDatos()
        Dim Id As Double
        Dim Detalle As Object
        ' Val yields 0 for empty or non-numeric text, so such input targets id 0.
        Id = Val(TxtGrnId.Text)
        cad = "Select grn_det_vencida as retorna
        From grgaran
        Where trim(grn_codemp) = '" & vgEmpresa & "'
        And grn_id = " & Id & " "
        Detalle = RetornaUnValor(cad)
        TxtDetalle.Text = Detalle
    End Sub

    Private Sub CmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAceptar.Click
        Dim Id As Double
        Dim Detalle As String
        Id = Val(TxtGrnId.Text)
        ' Doubling apostrophes, e.g. it's to it''s, keeps them from closing the SQL string
        ' literal.
        Detalle = Replace(TxtDetalle.Text, "'", "''")
        cad = "Update grgaran SET 
        grn_det_vencida = '" & Detalle & "'
        where trim(grn_codemp) = '" & vgEmpresa & "'
	    And grn_id = " & Id & " "
        EjecutarCadena(cad, 0)
    End Sub
End Class
