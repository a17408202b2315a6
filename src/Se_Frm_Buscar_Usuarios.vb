Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient

Imports PrilaTor.VariablesGlobales
Imports PrilaTor.Funciones
Imports PrilaTor.Bdd

Public Class Se_Frm_Buscar_Usuarios
    ''' <summary>
    ''' The empty search box matches every name, so on load the grid shows all active users. Focus
    ''' then goes to the box so typing filters at once.
    ''' </summary>
    Private Sub Se_Frm_Buscar_Usuarios_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LlenaGrid()
        TxtBuscaPor.Select()
    End Sub
    ''' <summary>
    ''' The grid is rebuilt from the usuarios table on each call: on load, on each keystroke and on
    ''' each checkbox change.
    ''' </summary>
    Private Sub LlenaGrid()
        Dim CriterioBusq As String
        ' Single quotes are doubled so the text can sit inside the SQL literal, so "o'b" becomes
        ' "O''B". The text is upper-cased to match the UPPER() used on both columns.
        CriterioBusq = TxtBuscaPor.Text.ToUpper.Trim.Replace("'", "''")
        ' The count and the grid are reset first, so an empty result leaves an empty grid showing
        ' zero.
        RepresentaNroRegistros(0)
        Grid1.DataSource = Nothing

        Dim strCriterio As String
        Dim vg_estado As Integer
        strCriterio = " and (UPPER(nomb_usu) like '%" & CriterioBusq & "%' OR UPPER(DESCRIP) like '%" & CriterioBusq & "%')"
        vg_estado = 1
        ' Only one estado is shown at a time: 1 with the box unchecked and 2 with it checked.
        If ChkVerInactivos.Checked = True Then : vg_estado = 2 : End If
        sql = "select cod_usu, nomb_usu, descrip
        from usuarios
        where estado = " & vg_estado & "
        " & strCriterio & "
        order by 2"
        RsSql = RetornaTabla(sql)
        If RsSql.Rows.Count > 0 Then
            Grid1.DataSource = RsSql
            RepresentaNroRegistros(RsSql.Rows.Count)
        End If
        ' Headers are applied even when no rows came back.
        InitGrid(Grid1)
    End Sub
    Private Sub InitGrid(ByVal ObjGrid As System.Windows.Forms.DataGridView)
        ' The widths 100, 200 and 300 apply in order to cod_usu, nomb_usu and descrip, the query's
        ' column order.
        vgHeader = {
                    {100, "CÓDIGO", "S"},
                    {200, "USUARIO", "S"},
                    {300, "NOMBRE", "S"}}
        Call Funciones.InitGrid(ObjGrid, vgHeader, 0, 0, 0, 0)
    End Sub

    Private Sub RetornaValor()
        Try
            Dim fila As Integer = Grid1.SelectedCells(0).RowIndex
            If fila < 0 Then fila = 0
            Dim vgVar = Grid1.Rows(fila).DataBoundItem("codigo")
            Grid1.Rows(fila).Selected = True

            ' A value whose Val is 0, including non-numeric text, counts as no selection.
            If Val(vgVar) = 0 Then
                Mensajes("Debe seleccionar un registro", 0)
            Else
                Me.Tag = vgVar
                Me.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        ' With no current row, for example on an empty grid, the form stays open and Tag is
        ' unchanged.
        If Grid1.CurrentRow Is Nothing Then Exit Sub
        Dim fila As Integer = Grid1.CurrentRow.Index
        Dim resultado As Double
        ' Val gives 0 for non-numeric text. The code is stored in Me.Tag as a Double before the
        ' form closes.
        resultado = Val(Grid1.Rows(fila).DataBoundItem("cod_usu"))
        Me.Tag = resultado
        Me.Close()
    End Sub
    Private Sub TxtBuscaPor_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscaPor.TextChanged
        LlenaGrid()
    End Sub
    Private Sub ChkVerInactivos_CheckedChanged(sender As Object, e As EventArgs) Handles ChkVerInactivos.CheckedChanged
        LlenaGrid()
    End Sub
    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
    End Sub
End Class
