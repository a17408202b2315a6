Imports iTextSharp.text
Imports iTextSharp.text.pdf
Public Class Re_Frm_Recaudacion_Rubro
    ''' <summary>
    ''' Date range shared by LlenaGrid, BtnEjecutar_Click and CmdAceptar_Click, stored as text
    ''' produced by FormatoFecha; BtnEjecutar_Click relies on LlenaGrid having just refreshed both
    ''' values before it loads the combos.
    ''' </summary>
    Dim fFechaIni = ""
    Dim fFechaFin = ""
    ''' <summary>
    ''' The grid is filled once on load with the default range, while the user and rubro combos stay
    ''' empty until BtnEjecutar is pressed.
    ''' </summary>
    Private Sub Re_Frm_Recaudacion_Rubro_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DttDesde.Value = RetornaFechaReportes(3, 0)
        DttHasta.Value = RetornaFechaReportes(2, 0)
        LlenaGrid()
    End Sub
    Private Sub LlenaGrid()
        Try
            Grid1.DataSource = Nothing
            RepresentaNroRegistros(0)
            fFechaIni = FormatoFecha(DttDesde.Value)
            fFechaFin = FormatoFecha(DttHasta.Value)
            ' The name filter matches anywhere in the upper-cased name, and quotes are doubled so
            ' "O'Brien" is sent as 'O''BRIEN'. When ChkBuscaPor is checked it is replaced by an
            ' exact id match through Val, so text such as "abc" searches for id 0.
            Dim sWhere = " and upper(c.rbr_nombre) like '%" & TxtBuscaPor.Text.Trim.ToUpper.Replace("'", "''") & "%' "
            If ChkBuscaPor.Checked = True Then sWhere = " and a.rbr_id = " & Val(TxtBuscaPor.Text.Trim) & " "
            Dim sWhere_usu = ""
            ' Each combo filter applies only while its checkbox is checked and a value is
            ' selected; otherwise that clause stays empty and adds no restriction.
            If ChkUsuario.Checked = True AndAlso CmbUsuario.SelectedValue IsNot Nothing Then
                sWhere_usu = " and b.cod_usu = " & CmbUsuario.SelectedValue & " "
            End If
            Dim sWhere_rubro = ""
            If ChkConcepto.Checked = True AndAlso CmbRubros.SelectedValue IsNot Nothing Then
                sWhere_rubro = " and a.rbr_id = " & CmbRubros.SelectedValue & " "
            End If
            ' Sums rdd_total_pagar per user, rubro, account and account name, counting only
            ' headers in state 3 whose date falls in the range. The account name comes from the
            ' chart of accounts for year VGAnio, and grouping and ordering use column positions.
            cad = "select d.nomb_usu, c.rbr_nombre, c.rbr_cuenta, e.nom_cue, sum(a.rdd_total_pagar) as rdd_total_pagar
			from rerecauda_det a 
			left join rerecauda b on a.rcd_codemp = b.rcd_codemp and a.rcd_id = b.rcd_id 
			left join rerubros_v c on a.rbr_id = c.rbr_id 
			left join usuarios d on b.cod_usu = d.cod_usu
			left join coplacta e on a.rcd_codemp = e.codemp and e.anio = " & VGAnio & " and c.rbr_cuenta = e.cuenta
			where  b.rcd_estado = 3
			and b.rcd_fecha between '" & fFechaIni & "' and '" & fFechaFin & "' " & sWhere & sWhere_usu & sWhere_rubro & "group by 1, 2, 3, 4
			order by 1, 2;"
            RsDet = RetornaTabla(cad)
            ' The print button is enabled only when the query returns rows.
            CmdAceptar.Enabled = False
            If RsDet.Rows.Count > 0 Then
                RepresentaNroRegistros(RsDet.Rows.Count)
                Grid1.DataSource = RsDet
                InitGrid(Grid1)
                CmdAceptar.Enabled = True
            End If

            ' The total is read back from the bound grid rows, so it is 0 when nothing was found
            ' and the grid has no data source.
            Dim dTotal01 As Double = 0
            For k As Integer = 0 To Grid1.Rows.Count - 1
                dTotal01 += Val(Grid1.Rows(k).DataBoundItem("rdd_total_pagar"))
            Next
            TxtTotal.Text = FormatoNumeroSepara(dTotal01, 0)

        Catch ex As Exception
            ' Any exception from the query or the grid setup shows the same fixed message, leaving
            ' the grid cleared as it was at the start.
            Mensajes("No ha actualizado el módulo de recaudación", 0)
        End Try
    End Sub
    Private Sub InitGrid(ByVal ObjGrid As DataGridView)
        ' One row per query column, in select order: width, header and format, with N2 applied to
        ' the amount.
        vgHeader = {
                {100, "USUARIO", "S"},
                {350, "RUBRO", "S"},
                {150, "CTA. CONTABLE", "S"},
                {240, "NOMBRE", "S"},
                {90, "MONTO", "N2"}}
        Call Funciones.InitGrid(ObjGrid, vgHeader, 0, 0, 0, 0)
    End Sub
    ''' <summary>
    ''' Every keystroke re-runs the whole query.
    ''' </summary>
    Private Sub TxtBuscaPor_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TxtBuscaPor.TextChanged
        Call LlenaGrid()
    End Sub
    Private Sub BtnEjecutar_Click(sender As Object, e As EventArgs) Handles BtnEjecutar.Click
        Call LlenaGrid()
        ' A combo is reloaded only while its filter is off, so a selection currently in use is
        ' kept.
        If ChkUsuario.Checked = False Then
            Call CargaComboUsuarios(CmbUsuario, fFechaIni, fFechaFin)
        End If

        If ChkConcepto.Checked = False Then
            Call CargaComboRubros(CmbRubros, fFechaIni, fFechaFin)
        End If
    End Sub
    ''' <summary>
    ''' Lists users with any header in the range, in any state, shown as "name - description".
    ''' </summary>
    Private Sub CargaComboUsuarios(ByVal ObjCombo As ComboBox, ByVal sFechaIni As String, ByVal sFechaFin As String)
        ObjCombo.DataSource = Nothing
        cad = "select nomb_usu||' - '||descrip as usuario, cod_usu
        from usuarios
        where cod_usu in(
            select cod_usu 
            from rerecauda 
            where rcd_fecha between '" & sFechaIni & "' and '" & sFechaFin & "') 
		order by 1;"
        RsSql = RetornaTabla(cad)
        With ObjCombo
            .DataSource = RsSql
            .ValueMember = "cod_usu"
            .DisplayMember = "usuario"
        End With
    End Sub
    ''' <summary>
    ''' Lists rubros with any detail line whose header falls in the range, in any state.
    ''' </summary>
    Private Sub CargaComboRubros(ByVal ObjCombo As ComboBox, ByVal sFechaIni As String, ByVal sFechaFin As String)
        ObjCombo.DataSource = Nothing
        cad = "select rbr_nombre as rbr_nombre, rbr_id
		from rerubros_v 
		where rbr_id in(select a.rbr_id 
				from rerecauda_det a	
				left join rerecauda b on a.rcd_codemp = b.rcd_codemp and a.rcd_id = b.rcd_id
				where b.rcd_fecha between '" & sFechaIni & "' and '" & sFechaFin & "')
		order by 1"
        RsSql = RetornaTabla(cad)
        With ObjCombo
            .DataSource = RsSql
            .ValueMember = "rbr_id"
            .DisplayMember = "rbr_nombre"
        End With
    End Sub
    ''' <summary>
    ''' A combo is usable only while its checkbox is checked.
    ''' </summary>
    Private Sub ChkUsuario_CheckedChanged(sender As Object, e As EventArgs) Handles ChkUsuario.CheckedChanged
        CmbUsuario.Enabled = ChkUsuario.Checked
    End Sub

    Private Sub ChkConcepto_CheckedChanged(sender As Object, e As EventArgs) Handles ChkConcepto.CheckedChanged
        CmbRubros.Enabled = ChkConcepto.Checked
    End Sub

    Private Sub CmbUsuario_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbUsuario.SelectedIndexChanged

    End Sub

    Private Sub CmbRubros_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbRubros.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Dates are read again from the pickers, so the report uses the current range even if the grid
    ''' shows an older one.
    ''' </summary>
    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        fFechaIni = FormatoFecha(DttDesde.Value)
        fFechaFin = FormatoFecha(DttHasta.Value)
        Dim nCodUsu As Double = 0
        If ChkUsuario.Checked = True Then
            nCodUsu = CmbUsuario.SelectedValue
        End If
        Dim nCodRubro As Double = 0
        If ChkConcepto.Checked = True Then
            nCodRubro = CmbRubros.SelectedValue
        End If
        ' Builds a '#'-separated string: report code 704, both dates, then user and rubro codes,
        ' where 0 means no filter, e.g. 704#ini#fin#0#15.
        vgParametrosRep = "704#" & fFechaIni & "#" & fFechaFin & "#" & nCodUsu & "#" & nCodRubro
        Imprimir(vgParametrosRep)
    End Sub
End Class
