''' <summary>
''' Loads the prcerconpercab header rows into Grid1 when the form opens, highest acu_tip first, and
''' on accept stores the chosen row's acu_tip in the form's Tag and closes, so whoever opened the
''' form reads the selection from Tag.
''' </summary>
Public Class PrFrmBuscarCertificadoCP

    Private Sub PrFrmBuscarCertificadoCP_Load(sender As Object, e As EventArgs) Handles Me.Load
        Call LlenaGrid()
    End Sub

    Private Sub LlenaGrid()
        Grid1.DataSource = Nothing
        cad = "SELECT a.sig_tip||' '||a.acu_tip as docum,
        a.fec_apr, 
        a.des_cab,
        a.valor_total,
        b.descrip as  estado,
        a.acu_tip 
        FROM prcerconpercab a
        left join tablas b on a.codemp = b.codemp and b.codtab = 2 and b.codigo > 0 and a.estado = b.codigo
        where " & GetEmp("a", 0, 0, "") &
        "
        order by a.acu_tip desc;"
        RsDet = RetornaTabla(cad)
        ' With no rows, the grid stays unbound from the reset above, but the column setup still
        ' runs.
        If RsDet.Rows.Count > 0 Then
            Grid1.DataSource = RsDet
        End If
        Call InitGrid(Grid1)
    End Sub

    Private Sub InitGrid(ByVal ObjGrid As DataGridView)
        vgHeader = {
                    {CInt(70), "DOCUM.", "S"},
                    {CInt(90), "FECHA", "S"},
                    {CInt(350), "DESCRIPCION", "S"},
                    {CInt(100), "VALOR", "N2"},
                    {CInt(100), "ESTADO", "S"},
                    {CInt(0), "acu_tip", "N0"}
        }
        Call Funciones.InitGrid(ObjGrid, vgHeader, 7, 0, 0, 0)
    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        If Me.Grid1.CurrentRow Is Nothing Then
            Exit Sub
        End If
        ' The value comes from the bound data row, not a grid cell, and is stored as a trimmed
        ' string.
        Me.Tag = Me.Grid1.Rows(Me.Grid1.CurrentRow.Index).DataBoundItem("acu_tip").ToString.Trim
        Me.Close()
    End Sub
End Class
