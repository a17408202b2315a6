''' <summary>
''' Lists the works in obobras, joined to ciu for the contractor name, and filters them again on
''' every keystroke in the search box. Each load shows the row count and totals for the value and
''' advance columns. The selected work's obr_id is passed through Tag to Ob_Frm_Ingreso_Planillas,
''' which opens as a dialog. Printing sends the same search choices as a '#'-separated parameter
''' string.
''' </summary>
Public Class Ob_Frm_Consulta_Obras
    Private Sub Ob_Frm_Consulta_Obras_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call LlenaGrid()
    End Sub

    Private Sub LlenaGrid()
        ' The count and the grid are cleared first, so an empty result does not leave rows from an
        ' earlier search on screen.
        Call RepresentaNroRegistros(0)
        Grid1.DataSource = Nothing
        Dim Tmp As Double
        Dim Tmp2 As Double
        cad = RetornaSelect()
        RsDet = Bdd.RetornaTabla(cad)
        ' Accept is enabled only when rows come back, so CmdAceptar_Click runs only against a
        ' bound grid.
        CmdAceptar.Enabled = False
        If RsDet.Rows.Count > 0 Then
            Call RepresentaNroRegistros(RsDet.Rows.Count)
            Grid1.DataSource = RsDet
            InitGrid(Grid1)
            CmdAceptar.Enabled = True
        End If

        'CALCULAR EL TOTAL DE CADA COLUMNA
        For Each fila As DataGridViewRow In Grid1.Rows
            ' Null cells count as 0. With no rows the loop does nothing and both totals show 0.
            Tmp = Tmp + Val(Nvl(fila.Cells("obr_valor").Value, 0))
            Tmp2 = Tmp2 + Val(Nvl(fila.Cells("obr_anticipo").Value, 0))
        Next
        TxtTotalValor.Text = FormatoNumeroSepara(Tmp, 0)
        TxtTotalAnticipo.Text = FormatoNumeroSepara(Tmp2, 0)
    End Sub

    Private Function RetornaSelect() As Object
        Dim TmpCad As Object
        Dim StrWhere As Object
        ' Single quotes are doubled so the text stays inside the SQL string literal.
        Dim StrBusca As String = TxtBuscaPor.Text.Trim.ToUpper.Replace("'", "''")
        ' The contract-number check takes precedence. Otherwise the search matches the contractor
        ' name, or the ID when ChkBuscaPor is checked. Rows with a null name or ID are kept.
        If ChkFiltrarNroContrato.Checked = False Then
            StrWhere = " and (upper(b.descrip) like '%" & StrBusca & "%'  or b.descrip is null) "
            If ChkBuscaPor.Checked = True Then
                StrWhere = " and (a.cedruc like '%" & StrBusca & "%' OR  a.cedruc is null) "
            End If
        Else
            StrWhere = " and (upper(obr_numero) like '%" & StrBusca & "%') "
        End If

        TmpCad = "select a.obr_id,
		a.obr_numero,
		a.obr_cod_proceso,
		a.cedruc,
		b.descrip as contratista,
		a.obr_detalle,
		a.obr_fecha_contrato,
		a.obr_valor, 
		a.obr_anticipo
		from obobras a
		left join ciu b on a.cedruc = b.cedruc 
		where a.obr_codemp = '0004' 
		" & StrWhere & " 
		order by 1"
        Return TmpCad
    End Function

    Private Sub InitGrid(ByVal ObjGrid As DataGridView)
        ' Each entry gives width, header and format. The two money columns use "N2".
        vgHeader = {{50, "ID", "S"}, {100, "# OBRA", "S"}, {100, "COD. PROCESO", "S"}, {100, "RUC",
     "S"}, {150, "CONTRATISTA", "S"}, {150, "DETALLE", "S"},
  {70, "FEC. CONTRATO", "S"}, {80, "VALOR", "N2"},
   {80, "ANTICIPO", "N2"}}
        Funciones.InitGrid(ObjGrid, vgHeader, 7, 0, 0, 0)
    End Sub

    Private Sub TxtBuscaPor_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscaPor.TextChanged
        Call LlenaGrid()
    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        Dim vTmp As Object
        vTmp = Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("obr_id")
        ' A zero obr_id leaves without opening the dialog.
        If vTmp = 0 Then Exit Sub
        Ob_Frm_Ingreso_Planillas.Tag = vTmp
        Ob_Frm_Ingreso_Planillas.ShowDialog()
    End Sub
    Private Sub BtnImprimir_Click(sender As Object, e As EventArgs) Handles BtnImprimir.Click

        Call ImprimirLocal()
    End Sub
    Private Sub ImprimirLocal()
        Dim StrTmp As String = TxtBuscaPor.Text.Trim.ToUpper
        Dim StrConta As Integer = 1
        Dim StrFiltra As Integer = 0
        ' These flags follow RetornaSelect's branches. For example, a name search for "abc" yields
        ' "801#ABC#0#0".
        If ChkFiltrarNroContrato.Checked = False Then
            StrConta = 0 'IR A BUSCAR POR CONTRATISTA
            If ChkBuscaPor.Checked = True Then
                StrFiltra = 1
            End If
        End If

        vgParametrosRep = "801" & "#" & StrTmp & "#" & StrConta & "#" & StrFiltra
        Call Imprimir(vgParametrosRep)
    End Sub
End Class
