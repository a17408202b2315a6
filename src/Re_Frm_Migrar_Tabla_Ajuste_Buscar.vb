' Search form that, on load, fills a grid with every adjustment table header, newest code first,
' joined to its month name and status description; accepting stores the selected row's codigo in
' the form's Tag and closes the form.
Imports VB = Microsoft.VisualBasic

Public Class Re_Frm_Migrar_Tabla_Ajuste_Buscar

    Private Sub Re_Frm_Migrar_Tabla_Ajuste_Buscar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LlenaGrid()
    End Sub
    Private Sub LlenaGrid()
        Dim vWhere As String, vDato = TxtBuscaPor.Text.ToUpper.Trim
        Dim vLimit As String = ""

        ' Reset to 0 first so the count stays 0 when the query returns no rows.
        RepresentaNroRegistros(0)

        vWhere = " and trim(upper(a.descrip)) like '%" & vDato & "%' "
        If ChkBuscaPor.Checked = True Then
            vWhere = " and a.codigo = " & vDato & "' "
        End If

        ' Accept stays disabled until rows arrive.
        CmdAceptar.Enabled = False
        Grid1.DataSource = Nothing
        ' Left joins keep headers whose month or status has no match, leaving those columns null.
        sql = "select a.codigo, a.fecha_ing, a.anio, b.nmes, c.descrip
        from re_tabla_ajuste_cab a
        left join meses b on a.mes = b.mes 
        left join tablas c on c.codtab = 2 and c.codigo > 0 and a.estado = c.codigo
        order by 1 desc"

        RsSql = Bdd.RetornaTabla(sql)
        If RsSql.Rows.Count > 0 Then
            Grid1.DataSource = RsSql
            CmdAceptar.Enabled = True
            RepresentaNroRegistros(RsSql.Rows.Count)
        End If

        InitGrid(Grid1)
    End Sub

    Private Sub InitGrid(ByVal ObjGrid As DataGridView)
        ' Header entries follow the select's column order.
        vgHeader = {{100, "CODIGO", "S"}, {100, "FECHA ING.", "S"},
                    {100, "ANIO", "S"}, {100, "MES", "S"},
                    {150, "ESTADO", "S"}}

        Funciones.InitGrid(ObjGrid, vgHeader, 0, 0, 0, 0)
    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        Dim i As Int32 = Grid1.SelectedCells(0).RowIndex
        ' A negative row index falls back to the first row.
        If i < 0 Then
            i = 0
        End If

        Me.Tag = Grid1.Rows(Val(i)).DataBoundItem("codigo").ToString.Trim
        Me.Close()
    End Sub
End Class
