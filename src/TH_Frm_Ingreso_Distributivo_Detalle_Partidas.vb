''' <summary>
''' Shows the budget lines of one post (TxtCrgId) within one distributive (TxtCodigoDist), with
''' their classifier descriptions, and writes the sum of their amounts into TxtTotal. On load,
''' LlenaGrid binds the rows, sets the columns and then calls Sumatoria. CmdAceptar stays disabled
''' here.
''' </summary>
Public Class TH_Frm_Ingreso_Distributivo_Detalle_Partidas

    Private Sub TH_Frm_Ingreso_Distributivo_Detalle_Partidas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LlenaGrid()
    End Sub

    Private Sub LlenaGrid()
        CmdAceptar.Enabled = False
        Grid1.DataSource = Nothing : RepresentaNroRegistros(0)
        ' Val turns non-numeric codes into 0. Lines with no matching classifier keep a null
        ' description because of the left join.
        cad = "select a.partida, b.descrip, a.valor_total
        from ro_distributivo_crg_prt a
        left join prclasif b on b.anio = 2012 and a.clasificador = b.cuenta
        where a.codigo_dist = " & Val(TxtCodigoDist.Text) & "
        and a.crg_id = " & Val(TxtCrgId.Text) & "
        order by 1;"
        RsSql = Bdd.RetornaTabla(cad)
        If RsSql.Rows.Count > 0 Then
            Grid1.DataSource = RsSql : RepresentaNroRegistros(RsSql.Rows.Count)
        End If
        InitGrid(Grid1)
        ' This must run after binding, because Sumatoria reads each row's bound data. With no rows
        ' the total stays 0.
        Sumatoria()
    End Sub

    Private Sub InitGrid(ByVal ObjGrid As DataGridView)
        vgHeader = {{380, "PARTIDA", "S"}, {300, "CLASIFICADOR", "S"},
        {100, "MONTO", "N2"}}
        Call Funciones.InitGrid(ObjGrid,
                                vgHeader, 0, 0, 0, 0)
    End Sub

    Private Sub Sumatoria()
        Dim Total As Double = 0
        For i As Integer = 0 To Grid1.Rows.Count - 1
            ' The text value is implicitly converted to Double, so 100.5 and 200 add up to 300.5
            ' before formatting.
            Total += Me.Grid1.Rows(i).DataBoundItem("valor_total").ToString()
        Next
        TxtTotal.Text = Funciones.FormatoNumeroSepara(Total, 0)
    End Sub
End Class
