''' <summary>
''' Lists the rows of cocert_tesoreria for the current company and lets the user pick one. Load
''' fills the grid through LlenaGrid. LlenaGrid disables Aceptar and clears the grid before each
''' query, and enables Aceptar only when rows come back. InitGrid then sets the column layout.
''' Aceptar hands the chosen row's crt_id back to the caller through the form's Tag.
''' </summary>
Public Class Te_Frm_Certificado_No_Adeudar_Buscar

    Private Sub Te_Frm_Certificado_No_Adeudar_Buscar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LlenaGrid()
    End Sub
    Private Sub LlenaGrid()
        Dim Sqladd As String = ""

        Me.CmdAceptar.Enabled = False
        Me.Grid1.DataSource = Nothing
        RepresentaNroRegistros(0)
        ' By default the typed text must match the start of cedruc; for example, "0102" matches
        ' 0102345678. Single quotes are doubled so the text stays inside the SQL literal.
        Sqladd = " and a.cedruc like '" & Me.TxtBuscaPor.Text.Trim.ToUpper.Replace("'", "''") & "%' "
        ' When the box is checked, the name filter replaces the ID filter instead of adding to it.
        ' Both sides are upper-cased, so the match ignores case.
        If Me.ChkBuscaPor.Checked = True Then
            Sqladd = " and upper(b.descrip) like '" & Me.TxtBuscaPor.Text.Trim.ToUpper.Replace("'", "''") & "%' "
        End If

        ' Sorts by year and then by certificate number, newest first.
        cad = "select a.crt_nro_certificacion||'-'||a.crt_anio as nro_certificado, a.crt_fecha, 
        substring(a.cedruc,1,10) as cedruc, b.descrip as beneficiario, 
        c.descrip as estado, a.crt_id
        from cocert_tesoreria a
        left join ciu b on a.crt_codemp = b.codemp and a.cedruc = b.cedruc
        left join tablas c on a.crt_codemp = c.codemp and c.codtab = 2 and c.codigo > 0 and a.crt_estado = c.codigo
        where a.crt_codemp = '" & vgEmpresa & "' " & Sqladd & " 
        order by a.crt_anio desc, a.crt_nro_certificacion desc ;"

        RsSql = RetornaTabla(cad)
        ' With no rows the grid stays empty and Aceptar stays disabled, so CmdAceptar_Click only
        ' runs when there is at least one row.
        If RsSql.Rows.Count > 0 Then
            Me.CmdAceptar.Enabled = True
            Me.Grid1.DataSource = RsSql
            RepresentaNroRegistros(RsSql.Rows.Count)
        End If
        InitGrid(Grid1)
    End Sub
    Private Sub InitGrid(ByVal ObjGrid As DataGridView)

        ' The six rows follow the select list in order, each giving width, header text and a flag.
        ' crt_id comes last with width 0; it is still bound so Aceptar can read it.
        ReDim vgHeader(5, 2)
        vgHeader(0, 0) = 120
        vgHeader(0, 1) = "NRO. CERTIFICADO"
        vgHeader(0, 2) = "S"
        vgHeader(1, 0) = 80
        vgHeader(1, 1) = "FECHA"
        vgHeader(1, 2) = "S"

        vgHeader(2, 0) = 100
        vgHeader(2, 1) = "CÉDULA"
        vgHeader(2, 2) = "S"
        vgHeader(3, 0) = 200
        vgHeader(3, 1) = "NOMBRE"
        vgHeader(3, 2) = "S"

        vgHeader(4, 0) = 120
        vgHeader(4, 1) = "ESTADO"
        vgHeader(4, 2) = "S"
        vgHeader(5, 0) = 0
        vgHeader(5, 1) = "CODIGO"
        vgHeader(5, 2) = "S"
        Funciones.InitGrid(ObjGrid, vgHeader, 0, 0, 0, 0)

    End Sub
    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        Dim position As Integer
        position = Me.Grid1.SelectedCells(0).RowIndex
        ' A negative index falls back to the first row.
        If position < 0 Then position = 0
        ' crt_id is read from the bound data row, not from a grid cell. The caller reads Tag after
        ' the form closes.
        Me.Tag = Me.Grid1.Rows(Val(position)).DataBoundItem("crt_id").ToString.Trim
        Me.Close()
    End Sub
End Class
