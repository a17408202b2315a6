''' <summary>
''' Dialog that works out a charge from an amount and a rate. On load it reads the rate and two
''' flags from rerubros for the current company and the item id. Leaving the amount box computes the
''' total through retornavalor. Leaving the total box works the amount back from the total, but only
''' when the amount is zero. Enter moves focus from the amount to the total to the accept button.
''' Accepting puts both values into Me.Tag and closes the form.
''' </summary>
Public Class Re_Frm_Calculo_Avaluo

    Private Sub Re_Frm_Calculo_Avaluo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Single quotes in the company code are doubled so the value stays inside the SQL literal,
        ' and Val turns a non-numeric id into 0.
        cad = "select * from rerubros where rbr_codemp = '" & Replace(vgEmpresa, "'", "''") & "' and rbr_id = " & Val(TxtrbrId.Text) & ";"
        RsTmp = RetornaTabla(cad)
        If RsTmp.Rows.Count > 0 Then
            txtRcd_tasa.Text = FormatoNumeroSepara(CDbl(RsTmp.Rows(0).Item("rbr_tasa")), 6)
            ' Any stored value other than 0 checks the box.
            chkRubro_TD.Checked = IIf(RsTmp.Rows(0).Item("rbr_valida_td") = 0, False, True)
            chkSectorPublico.Checked = IIf(RsTmp.Rows(0).Item("rbr_valida_sp") = 0, False, True)
        End If
        Txtmonto.Select()

    End Sub
    Private Sub CalcularValor(ByVal nQueCalcula As Integer)
        Dim nValBruto As Object

        If nQueCalcula = 1 Then
            nValBruto = retornavalor(Val(Txtmonto.Text) * Val(txtRcd_tasa.Text))
            If Val(Txtmonto.Text) > 1000 Then
                nValBruto = retornavalor(Val(Txtmonto.Text) * Val(txtRcd_tasa.Text))
            Else
                ' A positive value of 1000 or less outside the public sector whose tax rounds to zero
                ' is charged 0.01, e.g. 500 × 0.000005 = 0.0025.
                If Val(Txtmonto.Text) > 0 And nValBruto = 0 And Not chkSectorPublico.Checked Then
                    nValBruto = 0.01
                End If
            End If
            Txttotal.Text = nValBruto
        End If

        If nQueCalcula = 2 And Val(Txtmonto.Text) = 0 And Val(txtRcd_tasa.Text) <> 0 Then
            Dim nMonto As Double
            ' Reached only when the rate is non-zero, so there is no division by zero; e.g. a
            ' total of 5 at rate 0.005 gives an amount of 1000.
            nMonto = Val(Txttotal.Text) / Val(txtRcd_tasa.Text)
            Txtmonto.Text = nMonto
        End If
    End Sub
    ''' <summary>
    ''' Both checkboxes halve the value, and the public-sector box then overrides everything with 0;
    ''' e.g. 12.34 with both boxes checked becomes 6.17.
    ''' </summary>
    Private Function retornavalor(ByVal nValorParametro As Decimal)
        Dim rValorReturn As Decimal
        rValorReturn = nValorParametro
        If chkRubro_TD.Checked And chkTerceraEdad.Checked Then
            rValorReturn = Round(rValorReturn * 0.5, 2)
        End If
        If chkSectorPublico.Checked Then
            rValorReturn = 0
        End If
        retornavalor = Round(rValorReturn, 2)
    End Function
    Private Sub Txtmonto_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txtmonto.Leave
        CalcularValor(1)
    End Sub

    Private Sub Txttotal_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txttotal.Leave
        CalcularValor(2)
    End Sub
    Private Sub CmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAceptar.Click
        ' Each value is left-padded with zeros to 15 characters, e.g. 500 and 0.01 give
        ' "000000000000500-000000000000.01".
        Me.Tag = Txtmonto.Text.Trim.PadLeft(15, "0") & "-" & Txttotal.Text.Trim.PadLeft(15, "0")
        Me.Close()
    End Sub
    Private Sub Txtmonto_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txtmonto.KeyDown
        If e.KeyCode = Keys.Enter Then
            Txttotal.Focus()
        End If
    End Sub
    Private Sub Txttotal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txttotal.KeyDown
        If e.KeyCode = Keys.Enter Then
            CmdAceptar.Focus()
        End If
    End Sub
End Class
