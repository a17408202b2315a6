''' <summary>
''' Lists each detail line of rerecauda records for the company in vgEmpresa and the chosen date
''' range, keeping only rows whose rcd_estado is 3, and shows them in Grid1 with a total. The lines
''' are joined to the client, concept, state and user tables. LlenaGrid builds and runs the query;
''' it runs on load and again whenever the search text, the user checkbox, the user combo or the
''' execute button changes, so every edit re-queries the database. The shared globals cad and RsSql
''' hold the last query text and its result. CmdAceptar and BtnImprimirRIDE pass a '#'-joined
''' parameter string to Imprimir, and double-clicking a plate opens the vehicle form for that plate.
''' </summary>
Public Class Re_Frm_Reporte_Recaudacion_Usuarios

    Private Sub Re_Frm_Reporte_Recaudacion_Usuarios_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Dates are set before the combo is filled, so any grid refresh raised while the combo is
        ' being bound already uses this range.
        DttDesde.Value = RetornaFechaReportes(3, 0)
        DttHasta.Value = RetornaFechaReportes(2, 0)
        LlenaCombo()
        LlenaGrid()
    End Sub

    Private Sub LlenaGrid()
        Dim cond As String = ""
        Dim Busca As String

        ' The counter is reset first and set again only when rows come back, so an empty result
        ' shows zero.
        RepresentaNroRegistros(0)

        cond = ""

        Busca = Trim(UCase(TxtBuscaPor.Text))
        ' Single quotes are doubled so the text can sit inside the SQL string literals below;
        ' O'HARA becomes O''HARA.
        Busca = Busca.Replace("'", "''")

        Grid1.DataSource = Nothing
        Dim dtd As Object = Funciones.FormatoFecha(DttDesde.Value)
        Dim dth As Object = Funciones.FormatoFecha(DttHasta.Value)
        Dim CodigoBanco As Object = retorna_cadena_nro_factura("b")
        Dim cond_usu As String = ""

        ' If reading the combo value throws, the user filter stays empty and all users are listed.
        If ChkVerUsuarios.Checked Then
            Try
                cond_usu = " and b.cod_usu = " & Val(Cmbusuarios.SelectedValue) & " "
            Catch ex As Exception

            End Try
        End If

        ' Each field is matched by prefix against the uppercased text, and a row passes if any one
        ' field matches; an empty search turns every pattern into '%'.
        cond = " and (" & CodigoBanco & " like '" & Busca & "%' or upper(g.nomb_usu) like '" & Busca & "%' or b.cedruc like '" & Busca & "%' or c.descrip like '" & Busca & "%' or b.rcd_placa like '" & Busca & "%' ) "

        ' In the cedruc column, only the first ten characters are kept when c.rucoced is 1, so
        ' 1712345678001 shows as 1712345678. Rows are ordered by select-list position: user name,
        ' then rcd_id, then plate.
        cad = "select a.rcd_id," & vbCrLf & _
            "        cast(g.nomb_usu as character(50)) as usuario," & vbCrLf & _
             "        " & CodigoBanco & " as factura, " & vbCrLf & _
            "        b.rcd_fecha, " & vbCrLf & _
            "        (CAST(case when c.rucoced = 1 then substring(b.cedruc,1,10) else b.cedruc end as character(13))) as cedruc, " & vbCrLf & _
            "        c.descrip  as cliente,  " & vbCrLf & _
            "        d.rbr_nombre  as rbr_nombre," & vbCrLf & _
            "        b.rcd_placa, " & vbCrLf & _
            "        a.rdd_total_pagar as rcd_valor, " & vbCrLf & _
            "        f.descrip as estado" & vbCrLf & _
            "        from rerecauda_det a " & vbCrLf & _
            "        left join rerecauda b on a.rcd_codemp = b.rcd_codemp and a.rcd_id = b.rcd_id " & vbCrLf & _
            "        left join ciu c on a.rcd_codemp = c.codemp and b.cedruc = c.cedruc " & vbCrLf & _
            "        left join rerubros_v d on a.rbr_id = d.rbr_id  --cast(a.rbr_id as numeric(10)) = d.rbr_id " & vbCrLf & _
            "        left join recuadrecaja e on a.rcd_codemp = e.ccj_codemp and b.rcd_fecha = e.ccj_fecha and b.cod_usu = e.cod_usu " & vbCrLf & _
            "        left join tablas f on f.codtab = 2 and f.codigo > 0 and  b.rcd_estado = f.codigo " & vbCrLf & _
            "        left join usuarios g on b.cod_usu = g.cod_usu " & vbCrLf & _
            "        where a.rcd_codemp = '" & vgEmpresa & "' " & vbCrLf & _
            "        and b.rcd_fecha between '" & dtd & "' and '" & dth & "' " & vbCrLf & _
            "        and b.rcd_estado = 3   " & vbCrLf & _
            "        " & cond_usu & " " & cond & vbCrLf & _
            "        order by 2, 1, 8"
        RsSql = Bdd.RetornaTabla(cad)
        If RsSql.Rows.Count > 0 Then
            Grid1.DataSource = RsSql
            RepresentaNroRegistros(RsSql.Rows.Count)
        End If
        InitGrid(Grid1)

        ' Adds rcd_valor over the grid's rows; with no rows the grid has no data source and the
        ' total stays 0.
        Dim Total As Double = 0
        For Each r As DataGridViewRow In Grid1.Rows
            Total = Total + Val(Nvl(r.Cells("rcd_valor").Value, 0))
        Next
        TxtTotal.Text = FormatoNumeroSepara(Total, vgDecimales)
    End Sub

    Private Sub InitGrid(ByVal ObjGrid As DataGridView)
        ' Each entry gives the width, caption and format for one query column, ten in all, in the
        ' same order as the select list.
        vgHeader = {{0, "TITULO", "N0"}, {100, "USUARIO", "S"}, {115, "NRO. FACTURA", "S"}, {75, "FECHA", "S"}, {90, "CEDULA", "S"}, {260, "NOMBRE", "S"}, {180, "CONCEPTO", "S"}, {65, "PLACA", "S"}, {70, "TOTAL", "N2"}, {0, "ESTADO", "S"}}
        Funciones.InitGrid(ObjGrid, vgHeader, 7, 0, 0, 0)
    End Sub

    Private Sub LlenaCombo()
        ' Grouping on both columns lists once each user that has at least one rerecauda row,
        ' sorted by the displayed label.
        cad = "select a.cod_usu, cast(b.nomb_usu||' - '||b.descrip as character(50)) as usuario from rerecauda a left join usuarios b on a.cod_usu = b.cod_usu group by 1, 2 order by 2"
        RsTmp = Bdd.RetornaTabla(cad)
        Cmbusuarios.DataSource = RsTmp
        Cmbusuarios.ValueMember = "cod_usu"
        Cmbusuarios.DisplayMember = "usuario"
    End Sub

    Private Sub CmdEjecutar_Click(sender As System.Object, e As System.EventArgs) Handles CmdEjecutar.Click
        LlenaGrid()
    End Sub

    Private Sub TxtBuscaPor_TextChanged(sender As Object, e As System.EventArgs) Handles TxtBuscaPor.TextChanged
        LlenaGrid()
    End Sub

    Private Sub ChkVerRubro_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChkVerUsuarios.CheckedChanged
        Cmbusuarios.Enabled = ChkVerUsuarios.Checked
        LlenaGrid()
    End Sub

    Private Sub Cmbusuarios_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Cmbusuarios.SelectedIndexChanged
        LlenaGrid()
    End Sub

    Private Sub CmdAceptar_Click(sender As System.Object, e As System.EventArgs) Handles CmdAceptar.Click
        Dim nn As Integer = 0
        If ChkVerUsuarios.Checked Then
            ' The user code stays 0 when the checkbox is off.
            nn = CInt(Val(Cmbusuarios.SelectedValue))
        End If

        Dim Xbusca As String = TxtBuscaPor.Text.Trim.ToLower
        ' Fields in order: report code, from date, to date, user code, state 3, lowercased search
        ' text, and 1 or 0 from ChkBuscaPor; for example 702#from#to#0#3#ana#1.
        vgParametrosRep = "702#" & FormatoFecha(CDate(DttDesde.Text.Trim)) & "#" & FormatoFecha(CDate(DttHasta.Text.Trim)) & "#" & nn & "#3#" & Xbusca & "#" & IIf(ChkBuscaPor.Checked, 1, 0)
        Imprimir(vgParametrosRep)
    End Sub

    Private Sub BtnImprimirRIDE_Click(sender As System.Object, e As System.EventArgs) Handles BtnImprimirRIDE.Click
        If Grid1.SelectedCells.Count = 0 Then Exit Sub
        ' The row of the first selected cell decides which record is printed; its rcd_id is read
        ' from the bound row, not from a visible cell.
        Dim i As Integer = Grid1.SelectedCells(0).RowIndex
        If i < 0 Then i = 0
        Dim NumFactura As Double = Val(Grid1.Rows(CInt(Val(i))).DataBoundItem("rcd_id").ToString)
        vgParametrosRep = "705#" & NumFactura
        Imprimir(vgParametrosRep)
    End Sub

    Private Sub Grid1_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.CellDoubleClick
        ' Index 7 is rcd_placa in the select list. The row comes from the current selection, and
        ' ShowDialog blocks until the vehicle form is dismissed.
        If e.ColumnIndex = 7 Then
            Dim i As Integer = Grid1.SelectedCells(0).RowIndex
            If i < 0 Then i = 0
            Dim placa As String = Grid1.Rows(CInt(Val(i))).DataBoundItem("rcd_placa").ToString.Trim
            If placa.Trim.Length > 0 Then
                Re_Frm_Ingreso_Vehiculos.Txtvhc_placa.Text = placa
                Re_Frm_Ingreso_Vehiculos.TxtEditar.Text = "2"
                Re_Frm_Ingreso_Vehiculos.ShowDialog()
                Re_Frm_Ingreso_Vehiculos.Close()
            End If
        End If
    End Sub

    Private Sub Grid1_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.CellContentClick

    End Sub

    Private Sub Grid1_CellFormatting(sender As Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles Grid1.CellFormatting
        If Grid1.Columns(e.ColumnIndex).Name = "rcd_placa" Then
            ' Non-empty plates are coloured to mark them as double-clickable, which matches the
            ' hand cursor set on mouse enter.
            If e.Value.ToString().Trim.Length > 0 Then
                e.CellStyle.ForeColor = Color.Blue
                e.CellStyle.BackColor = Color.DarkGray
            End If
        End If
    End Sub

    Private Sub Grid1_CellMouseEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.CellMouseEnter
        ' Entering a row header gives column index -1, which makes Columns throw; the catch leaves
        ' the cursor unchanged.
        Try
            Select Case Grid1.Columns(e.ColumnIndex).Name
                Case "rcd_placa"
                    Grid1.Cursor = Cursors.Hand
                Case Else
                    Grid1.Cursor = Cursors.Default
            End Select
        Catch ex As Exception

        End Try
    End Sub
End Class
