''' <summary>
''' Shows the account structure levels stored in coestcta and lets the user edit each level's
''' description, length and association flag. On load, ValidaIngreso runs before LlenaGrid so that
''' the New button is already hidden when data exists. New and Edit unlock the editable columns, and
''' Cancel relocks them and reloads. Save relocks them, writes every grid row back with an UPDATE,
''' then reloads. Each query reuses the shared sql and RsSql variables and overwrites them.
''' </summary>
Public Class CoFrmEstructuraCtaContable

    Private Sub CoFrmEstructuraCtaContable_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ValidaIngreso()
        LlenaGrid()
    End Sub

    Private Sub Habilitar(ByVal bBoolean As Boolean)
        ' Columns 1 to 3 follow the query order: description, length and association. The level
        ' column is left as InitGrid set it.
        Grid1.Columns(1).ReadOnly = Not bBoolean
        Grid1.Columns(2).ReadOnly = Not bBoolean
        Grid1.Columns(3).ReadOnly = Not bBoolean

        ' Once data exists, this hides CmdNuevo again. Nothing in this form shows it again.
        If ChkExistenDatos.Checked = True Then
            CmdNuevo.Visible = False
        End If

    End Sub


    Private Sub LlenaGrid()
        Grid1.DataSource = Nothing
        ' The CASE turns the stored integer into a boolean: 0 gives false and any other value
        ' gives true. CmdGrabar maps it back to 1 or 0.
        sql = "select niv_est, des_est, lon_est, case when  niv_aso = 0 then false else true end as niv_aso
        from coestcta
        where " & GetEmp("", 0, 0, "") & "
        order by niv_est"

        RsSql = RetornaTabla(sql)
        If RsSql.Rows.Count > 0 Then
            Grid1.DataSource = RsSql
        End If
        ' InitGrid runs even when no rows were bound.
        Call InitGrid(Grid1)
    End Sub

    Private Sub InitGrid(ByVal ObjGrid As DataGridView)

        ' Each entry holds a width, a caption and a flag, in the same order as the query's
        ' columns.
        vgHeader = {{100, "NIVEL", "S"}, {100, "DESCRIPCIÓN", "S"}, {100, "LONGITUD", "S"},
                    {100, "NIV. ASOCIA", "S"}}

        Call Funciones.InitGrid(ObjGrid, vgHeader, 0, 0, 1, 0)

    End Sub

    Private Sub ValidaIngreso()


        sql = "select count(*) as existe from coestcta where " & GetEmp("", 0, 0, "") & ""

        RsSql = RetornaTabla(sql)


        ' These are reset first, so a repeated call does not keep an earlier result.
        TxtPk.Text = 0
        ChkExistenDatos.Checked = False


        If RsSql.Rows.Count > 0 Then
            ChkExistenDatos.Checked = True
            CmdNuevo.Visible = False
            TxtPk.Text = 1
        End If

    End Sub

    Private Sub CmdNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdNuevo.Click
        ChkNuevoEditar.Text = 0
        Call Habilitar(True)
    End Sub
    Private Sub CmdEditar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdEditar.Click
        ChkNuevoEditar.Text = 0
        Call Habilitar(True)
    End Sub

    Private Sub CmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancelar.Click
        Call Habilitar(False)
        Call LlenaGrid()
    End Sub

    Private Sub CmdGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGrabar.Click
        Habilitar(False)

        Dim niv_est, des_est, lon_est As Object
        Dim niv_aso As Boolean
        Dim niv_asoInt As Integer
        Dim i As Integer

        If Grid1.Rows.Count > 0 Then
            For i = 0 To Grid1.Rows.Count - 1

                If Not Grid1.Rows(i) Is Nothing Then

                    niv_est = Grid1.Rows(i).Cells("niv_est").Value
                    des_est = Grid1.Rows(i).Cells("des_est").Value
                    lon_est = Grid1.Rows(i).Cells("lon_est").Value
                    niv_aso = Grid1.Rows(i).Cells("niv_aso").Value
                    niv_asoInt = 0
                    If niv_aso = True Then
                        niv_asoInt = 1
                    End If

                    ' Single quotes are doubled, so O'Neil is stored as O''Neil. Rows are only
                    ' updated, never inserted.
                    sql = "update coestcta set des_est = '" & des_est.ToString.Trim.Replace("'", "''") & "', 
                    lon_est = " & lon_est & ", 
                    niv_aso = " & niv_asoInt & " 
                    where codemp = '" & vgEmpresa & "' 
                    and anio = " & vgAnio & " 
                    and niv_est = " & niv_est & " "
                    Call EjecutarCadena(sql, 0)
                End If
            Next

        End If

        ' Reloading shows the values as stored, not as they were typed.
        LlenaGrid()

    End Sub

    Private Sub Grid1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.CellContentClick

    End Sub
End Class
