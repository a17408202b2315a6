''' <summary>
''' Lists rows from prcercab, with a status description joined from tablas, and lets the user pick
''' one. Rows are filtered by a description prefix or, when the checkbox is ticked, by an exact
''' acu_tip number. The grid reloads on load and on every text change. Accepting puts the chosen
''' row's acu_tip into the form's Tag and closes the form, so the caller reads Tag afterwards.
''' </summary>
Public Class PrFrmBuscarCertificacionSA

    Private Sub PrFrmBuscarCertificacionSA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        LlenaGrid()
        TxtBuscaPor.Select()
    End Sub

    Private Sub LlenaGrid()
        Grid1.DataSource = Nothing
        ' Accept stays disabled until the query returns at least one row.
        CmdAceptar.Enabled = False
        RepresentaNroRegistros(0)

        Dim OpesC As String = "CT"

        Dim CadBusca As String = TxtBuscaPor.Text.Trim.ToUpper
        Dim buscar As String
        ' Quotes are doubled so typed text stays inside the literal; "O'B" becomes like 'O''B%', a
        ' prefix match on the uppercased description.
        buscar = " and (upper(a.des_cab) like '" + CadBusca.Replace("'", "''") + "%') "
        If ChkBuscaPor.Checked = True Then
            Dim NroBusca As Long
            ' Only a parsed number reaches the SQL; text such as "AB" filters on acu_tip = -1
            ' instead.
            If Long.TryParse(CadBusca, NroBusca) Then
                buscar = " and (a.acu_tip = " + NroBusca.ToString + ") "
            Else
                buscar = " and (a.acu_tip = -1) "
            End If
        End If
        ' "order by 6" sorts on the sixth selected column, acu_tip, newest first.
        cad = "Select 'CT '||a.acu_tip as docum, " & vbCrLf & _
              "        a.fec_apr," & vbCrLf & _
              "        a.des_cab,  " & vbCrLf & _
              "        a.valor_total," & vbCrLf & _
              "        b.descrip as n_estado," & vbCrLf & _
              "        a.acu_tip   " & vbCrLf & _
              "        from prcercab a  " & vbCrLf & _
              "        left join tablas b on a.codemp = b.codemp and b.codigo > 0 and b.codtab = 2 and a.estado = b.codigo " & vbCrLf & _
              "        where " & Funciones.GetEmp("a", 0, 0, "") & " " & buscar & " " & vbCrLf & _
              "        order by  6 desc"

        RsDet = Bdd.RetornaTabla(cad)
        If RsDet.Rows.Count > 0 Then
            RepresentaNroRegistros(RsDet.Rows.Count)
            CmdAceptar.Enabled = True
            Grid1.DataSource = RsDet
        End If

        InitGrid(Grid1)
    End Sub

    Private Sub InitGrid(ByVal ObjGrid As DataGridView)
        Dim i As Integer = 0
        ' The width-0 acu_tip column stays bound so CmdAceptar_Click can read it.
        vgHeader = {{70, "DOCUM.", "S"},
                    {90, "FECHA", "S"},
                    {350, "DESCRIPCION", "S"},
                    {100, "VALOR", "N2"},
                    {100, "ESTADO", "S"},
                    {0, "acu_tip", "N0"}}

        Funciones.InitGrid(ObjGrid, vgHeader, 7, 0, 0, 0)
    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        Me.Tag = Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("acu_tip").ToString.Trim
        Me.Close()
    End Sub

    Private Sub TxtBuscaPor_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscaPor.TextChanged
        LlenaGrid()
    End Sub

End Class
