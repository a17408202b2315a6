''' <summary>
''' Lists the current company's works with their contractor name and state description, filtered by
''' text the user types, and returns the chosen work's ID. Loading the form and every keystroke in
''' the search box rebuild the grid through LlenaGrid, which builds the query, loads the rows into
''' RsDet and formats the columns. Accept stores the selected row's obr_id in the form's Tag and
''' closes the form.
''' </summary>
Public Class Ob_Frm_Ingreso_Obras_Buscar
    Private Sub Ob_Frm_Ingreso_Obras_Buscar_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        LlenaGrid()
    End Sub

    Private Sub LlenaGrid()
        GridView1.DataSource = Nothing

        Dim lsBusca1 As String = ""
        ' A search type of 1 restricts the list to works whose grn_id is 0.
        If Me.txtTipoBusca.Text = 1 Then
            lsBusca1 = " and grn_id = 0 "
        End If

        ' By default the text matches anywhere in the contractor name, ignoring case; single
        ' quotes are doubled, so O'Neil becomes O''Neil.
        Dim lsBuscapor As String = " and upper(b.descrip) like '%" & TxtBuscaPor.Text.Trim.ToUpper.Replace("'", "''") & "%' "
        ' When checked, the text matches the ID number instead, without upper-casing.
        If ChkBuscaPor.Checked Then
            lsBuscapor = " and a.cedruc like '%" & TxtBuscaPor.Text.Trim.Replace("'", "''") & "%' "
        End If
        ' Left joins keep works that lack a contractor or state row; state names come from code
        ' table 40, and the newest IDs come first.
        cad = "select a.obr_id, a.obr_numero, a.cedruc, b.descrip  as contatista, " &
        vbCrLf & vbTab & vbTab & "CAST(a.obr_detalle as character(254)) as obr_detalle, a.obr_valor, " &
        vbCrLf & vbTab & vbTab & "a.obr_anticipo, c.descrip as estado" &
        vbCrLf & vbTab & vbTab & "from obobras a" &
        vbCrLf & vbTab & vbTab & "left join ciu b on a.obr_codemp = b.codemp and a.cedruc = b.cedruc" &
        vbCrLf & vbTab & vbTab & "left join tablas c on a.obr_codemp = c.codemp and c.codtab  = 40 and  c.codigo > 0 and a.obr_estado = c.codigo" &
        vbCrLf & vbTab & vbTab & "where a.obr_codemp = '" & vgEmpresa & "' " & lsBusca1 & lsBuscapor &
        vbCrLf & vbTab & vbTab & "order by a.obr_id desc"

        RsDet = Bdd.RetornaTabla(cad) 'datos que se muestran en la grilla
        ' Accept stays disabled when the query returns no rows.
        CmdAceptar.Enabled = False
        If RsDet.Rows.Count > 0 Then
            GridView1.DataSource = RsDet

            InitGrid(GridView1)

            CmdAceptar.Enabled = True
        End If
    End Sub
    Private Sub InitGrid(ByVal ObjGrid As System.Windows.Forms.DataGridView)
        ' Each entry gives the width, caption and format of one query column, in select order.
        vgHeader = New String(,) {{CStr(50), "ID", "S"},
                                  {CStr(80), "# OBRA", "S"},
                                  {CStr(100), "CEDULA/RUC", "S"},
                                  {CStr(200), "CONTRATISTA", "S"},
                                  {CStr(300), "DETALLE", "S"},
                                  {CStr(80), "VALOR", "N2"},
                                  {CStr(80), "ANTICIPO", "N2"},
                                  {CStr(80), "ESTADO", "S"}}

        Call Funciones.InitGrid(ObjGrid, vgHeader, 0, 0, 0, 0)
    End Sub
    Private Sub BtnAceptar_Click(sender As System.Object, e As System.EventArgs)
    End Sub

    Private Sub TxtBuscaPor_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtBuscaPor.TextChanged
        LlenaGrid()
    End Sub

    Private Sub CmdAceptar_Click(sender As System.Object, e As System.EventArgs) Handles CmdAceptar.Click
        ' A negative row index falls back to the first row.
        Dim Ind As Integer = GridView1.SelectedCells(0).RowIndex : If Ind < 0 Then Ind = 0
        Me.Tag = GridView1.Rows.Item(Val(Ind)).DataBoundItem("obr_id").ToString.Trim
        Me.Close()

    End Sub

    Private Sub CmdAceptar_Click_1(sender As System.Object, e As System.EventArgs) Handles CmdAceptar.Click

    End Sub

    Private Sub CmdAceptar_Click_2(sender As System.Object, e As System.EventArgs) Handles CmdAceptar.Click

    End Sub

End Class
