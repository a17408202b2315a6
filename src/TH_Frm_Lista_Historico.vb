''' <summary>
''' Lists employees from rodatper, with their position from rocargos and regime from table 88 in
''' tablas, and opens the history form for the chosen one. LlenaGrid runs on load, on each change of
''' the search text and on toggling the inactive checkbox, so each keystroke requeries. It works
''' through the shared cad, RsSql and vgHeader fields, and InitGrid formats the grid after every
''' bind.
''' </summary>
Public Class TH_Frm_Lista_Historico
    Inherits PrilaTor.FrmClaseBuscar

    Private Sub TH_Frm_Lista_Historico_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LlenaGrid()
    End Sub

    Private Sub LlenaGrid()
        DataGridView1.DataSource = Nothing

        RepresentaNroRegistros(0)

        ' Names match as a prefix and IDs match anywhere. Quotes are doubled, so O'Neil becomes
        ' O''NEIL%.
        Dim pFiltra As String = " and upper(a.descrip) like '" & TxtBuscaPor.Text.Trim.ToUpper.Replace("'", "''") & "%'"
        If ChkBuscaPor.Checked = True Then pFiltra = " and upper(a.cedruc) like '%" & TxtBuscaPor.Text.Trim.ToUpper.Replace("'", "''") & "%'"

        Dim pEstado As String = " a.estado = 1 "

        If ChkVerInactivos.Checked Then pEstado = " a.estado <> 1 "

        cad = "select substring(a.cedruc,1,10) as cedruc, a.descrip AS NOMBRE, b.nombre AS CARGO, c.descrip as REGIMEN, a.cedruc as CEDULA
        from rodatper a
        left join rocargos b on a.codemp = b.codemp and a.crg_id = b.crg_id
        left join tablas c on a.codemp = c.codemp and c.codtab = 88 and c.codigo > 0 and a.regimen = c.codigo
        where " & pEstado & " 
        " & pFiltra & "
        order by a.descrip"

        RsSql = RetornaTabla(cad)

        ' If no rows come back, the grid stays unbound and the count stays 0.
        If RsSql.Rows.Count > 0 Then
            DataGridView1.DataSource = RsSql

            RepresentaNroRegistros(RsSql.Rows.Count)
        End If

        InitGrid(DataGridView1)
    End Sub

    Private Sub InitGrid(ObjGrid As DataGridView)

        ' Headings apply by position, so the 10-character cedruc shows as CEDULA and the full
        ' value sits in a width-0 column.
        vgHeader = {{100, "CEDULA", "S"},
                   {250, "NOMBRE", "S"},
                   {300, "CARGO", "S"},
                   {300, "REGIMEN", "S"},
                   {0, "cedula2", "S"}}
        Funciones.InitGrid(ObjGrid, vgHeader, 0, 0, 0, 0)
    End Sub

    Private Sub TxtBuscaPor_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscaPor.TextChanged
        LlenaGrid()
    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        Try
            If DataGridView1.Rows.Count = 0 Then
                Mensajes("Debe seleccionar un registro", 0)
                Exit Sub
            End If

            Dim vIndex As Integer = CInt(Val(DataGridView1.CurrentRow.Index))
            ' Reads the untruncated cedruc of the selected row.
            Dim vCedula As String = CStr(DataGridView1.Rows(vIndex).Cells("cedula").Value)

            ' The ID must be set before ShowDialog so the history form opens on that employee.
            My.Forms.TH_Frm_Historico_Empleado.TxtCedRuc.Text = vCedula
            My.Forms.TH_Frm_Historico_Empleado.ShowDialog()
            My.Forms.TH_Frm_Historico_Empleado.Close()

        Catch ex As Exception
            ' Any failure, such as having no current row, gets the same prompt.
            Mensajes("Debe seleccionar un registro", 0)
        End Try
    End Sub

    Private Sub CmdAceptar_Click_1(sender As Object, e As EventArgs) Handles CmdAceptar.Click

    End Sub

    Private Sub ChkVerInactivos_CheckedChanged(sender As Object, e As EventArgs) Handles ChkVerInactivos.CheckedChanged
        LlenaGrid()
    End Sub
End Class
