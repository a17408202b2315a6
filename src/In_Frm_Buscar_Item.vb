''' <summary>
''' Lets the user search items and pick one, handing its code back through the form's Tag. Loading
''' the form, changing the search text or toggling the 50-row limit all call LlenaGrid. LlenaGrid
''' builds the SQL with RetornaSelectItem, runs it and rebinds the grid, keeping the query and its
''' result in the shared cad and RsDet. Accepting copies the selected row's cuenta into Tag and
''' closes the form, so the caller reads Tag after the form has closed.
''' </summary>
Public Class In_Frm_Buscar_Item
    Private Sub In_Frm_Buscar_Item_Load(sender As Object, e As EventArgs) Handles Me.Load
        LlenaGrid()
    End Sub

    Private Sub LlenaGrid()

        ' Unbinding first means a search with no rows leaves the grid empty rather than still
        ' showing the previous results.
        GridView1.DataSource = Nothing

        Dim cmp As String = ""
        cad = RetornaSelectItem()
        RsDet = Bdd.RetornaTabla(cad)

        ' Accept stays disabled unless at least one row came back, so the click handler never
        ' reads from an empty grid.
        CmdAceptar.Enabled = False
        If RsDet.Rows.Count > 0 Then
            GridView1.DataSource = RsDet
            InitGrid(GridView1)
            CmdAceptar.Enabled = True
        End If
    End Sub

    Private Sub InitGrid(ByVal ObjGrid As System.Windows.Forms.DataGridView)
        ' Each entry gives a width, a caption and a format, matching the six select columns in
        ' order; the RETORNA and user columns get width 0.
        vgHeader = {{175, "CÓDIGO", "S"}, {400, "NOMBRE", "S"} _
                                       , {140, "U. MEDIDA", "S"} _
                                       , {0, "RETORNA", "S"} _
                                       , {100, "STOCK", "N2"} _
                                       , {0, "USUAIRO", "N2"}}

        Call Funciones.InitGrid(ObjGrid, vgHeader, 0, 0, 0, 0)
    End Sub

    Private Function RetornaSelectItem()
        Dim Ing_Gas As Double = Val(TxtIngGas.Text)
        Dim strwhere As String
        ' Doubling single quotes lets the term sit inside the SQL literals below, so O'HARA is
        ' embedded as O''HARA.
        Dim strBuscar = (TxtBuscaPor.Text.Trim()).ToUpper().Replace("'", "''")

        ' By default the search matches any part of the item name; the checkbox switches the match
        ' to any part of the code.
        strwhere = " and a.nom_cue like '%" & strBuscar & "%' "
        If ChkBuscaPor.Checked Then strwhere = " and a.cuenta like '%" & strBuscar & "%' "

        Dim anio As Double = vgAnio
        Dim strLimite As String = ""
        If ChkLimite50.Checked Then strLimite = " limit 50 "

        Dim unionTabla As String = ""
        Dim retornaCodUsu As String = " 0 "
        Dim whereCodUsu As String = ""
        Dim rucEmpresa As Object = RetornaRucEmpresa()
        ' For this RUC only, items must have a code that starts with a code assigned to the
        ' current user in inusucta; the "is not null" condition turns the left join into a
        ' required match.
        If rucEmpresa = "1560002480001" Then
            unionTabla = " left join inusucta b on a.anio = b.anio and a.cuenta like trim(b.cuenta)||'%' and b.cod_usu = " & vgCodUsu & " "
            retornaCodUsu = " b.cod_usu "
            whereCodUsu = " and b.cod_usu is not null "
        End If
        Dim iEsElvitiaSA As Integer = 0
        If rucEmpresa = "0760000180001" Then iEsElvitiaSA = 1

        Dim StrBodegas As String = ""
        Dim unionTB As String = ""
        Dim retornaSaldo As String = "0"

        ' Only a warehouse code above zero adds a stock column; otherwise saldo is the literal 0.
        If Val(TxtCodBodega.Text) > 0 Then 'filtrando por saldo de bodega

            ' In the general case the balance table is joined and, unless "show all" is checked,
            ' items without a positive balance at that warehouse are dropped. The other branch
            ' reads the balance through a subquery, and StrBodegas stays empty there.
            If iEsElvitiaSA = 0 Then 'caso general
                unionTB = " left join saldo_act_in d on a.codemp = d.codemp and a.anio = d.anio and a.cuenta = d.cuenta and d.bodega = " & Val(TxtCodBodega.Text) & " "
                retornaSaldo = " d.saldo "
                If ChkVerTodosInPlacta.Checked = False Then
                    StrBodegas = " and (d.saldo is not null and d.saldo > 0) "
                End If
            Else
                retornaSaldo = " (select saldo from saldo_act_in where codemp = a.codemp and anio = a.anio and cuenta = a.cuenta and bodega = " & Val(TxtCodBodega.Text) & ") "
            End If

        End If

        Dim strUsuarios As String = ""

        ' An Ing_Gas value of exactly 99 keeps only items flagged with precio04 = 1.
        If Ing_Gas = 99 Then
            strUsuarios = " and a.cuenta in (select trim(cuenta) from inplacta where " & GetEmp("", 0, 0, "") & " and precio04 = 1 and ult_cue = 'S') "
        End If

        '----finaliza dduando por saldo de bodega
        If iEsElvitiaSA = 0 Then
            cad = "select a.cuenta, a.nom_cue as nombre, c.descrip as umedida, a.cuenta as retorna, " & retornaSaldo & " as saldo, " & retornaCodUsu & " as cod_usu "
            cad = cad & "from " & RetornaTablaModulo(1) & " a "
            cad = cad & unionTabla
            cad = cad & "left join tablas c on a.codemp = c.codemp and c.codtab = 31 and c.codigo > 0 and a.embalaje = c.codigo "
            cad = cad & unionTB

            cad = cad & "where a.codemp = '" & vgEmpresa & "' and a.anio = " & anio & " and a.ult_cue = 'S' "
            cad = cad & strwhere & whereCodUsu & strUsuarios & StrBodegas

            ' "order by 1" sorts on cuenta, and the limit comes after it, so with the checkbox on
            ' the grid shows the first 50 codes.
            cad = cad & "order by 1 " & strLimite
        Else
            cad = "select a.cuenta, a.nom_cue as nombre, c.descrip as umedida, a.cuenta as retorna, " & retornaSaldo & " as saldo, " & retornaCodUsu & " as cod_usu "
            cad = cad & "from " & RetornaTablaModulo(1) & " a "
            cad = cad & unionTabla
            cad = cad & "left join tablas c on a.codemp = c.codemp and c.codtab = 31 and c.codigo > 0 and a.embalaje = c.codigo "
            cad = cad & unionTB

            cad = cad & "where a.codemp = '" & vgEmpresa & "' and a.anio = " & anio & " and a.ult_cue = 'S' "
            cad = cad & strwhere & whereCodUsu & strUsuarios

            cad = cad & "order by 1 " & strLimite
        End If
        Return cad
    End Function

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        ' Only the row of the first selected cell counts, and a negative index falls back to the
        ' first row.
        Dim ind As Integer = GridView1.SelectedCells(0).RowIndex
        If ind < 0 Then ind = 0
        Me.Tag = GridView1.Rows(Val(ind)).DataBoundItem("cuenta").ToString.Trim
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each keystroke runs a new database query.
    ''' </summary>
    Private Sub TxtBuscaPor_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscaPor.TextChanged
        LlenaGrid()
    End Sub

    Private Sub ChkLimite50_CheckedChanged(sender As Object, e As EventArgs) Handles ChkLimite50.CheckedChanged
        LlenaGrid()
    End Sub
    Private Sub CmdAceptar_Click_1(sender As Object, e As EventArgs) Handles CmdAceptar.Click

    End Sub
End Class
