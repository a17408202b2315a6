''' <summary>
''' Shows a search dialog that lists active records of code table 54 for the current company whose
''' direcci value also appears as an active cedruc in rodatper, each paired with its department name
''' from code table 19. Every keystroke in the search box reruns the query and rebuilds the grid.
''' Accepting stores the chosen row's code in Tag and closes, so the caller reads the selection from
''' Tag after the dialog ends.
''' </summary>
Public Class SiFrmBuscarAdministrador
    Inherits FrmClaseBuscar

    Private Sub SiFrmBuscarAdministrador_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LlenaGrid()
        TxtBuscaPor.Select()
    End Sub

    Private Sub LlenaGrid()
        Dim sWhere As String
        Dim sValor As String = TxtBuscaPor.Text.ToUpper.Trim.Replace("'", "''")
        Dim Msj As String = ""
        RepresentaNroRegistros(0)

        ' By default this is a prefix match on the name: typing "ju" yields like 'JU%'. Checking
        ' the box replaces it with exact equality against direcci, the column shown as CEDULA.
        sWhere = " and trim(upper(a.descrip)) like '" & sValor & "%' "
        If ChkBuscaPor.Checked = True Then
            sWhere = " and a.direcci = '" & sValor & "' "
        End If

        sql = "SELECT a.codigo, a.direcci as cedruc, a.descrip, b.descrip as departamento
	    FROM tablas a
	    left join tablas b on a.codemp = b.codemp and b.codtab = 19 and b.codigo > 0 and a.sector = b.codigo 
	    where a.codemp = '" & vgEmpresa & "' 
	    and a.codigo > 0
	    and a.estado = 0
	    and a.codtab = 54
	    and a.direcci in(select cedruc from rodatper where codemp = '" & vgEmpresa & "' and estado = 1)
	    " & sWhere & "
	    order by a.descrip"
        RsSql = Bdd.RetornaTabla(sql)
        Grid1.DataSource = RsSql
        ' The counter was reset to 0 above and is updated only when rows come back.
        If RsSql.Rows.Count > 0 Then
            RepresentaNroRegistros(RsSql.Rows.Count)
        End If

        ' Captions and widths are applied after binding, in the same order as the query's columns.
        InitGrid(Grid1)
    End Sub

    Private Sub InitGrid(ByVal ObjGrid As DataGridView)
        vgHeader = {
            {80, "CODIGO", "S"},
            {100, "CEDULA", "S"},
            {250, "NOMBRE", "S"},
            {250, "DEPARTAMENTO", "S"}
        }
        Funciones.InitGrid(ObjGrid, vgHeader, 0, 0, 0, 0)
    End Sub

    Private Sub RetornaValor()
        Try
            Dim nFila As Integer
            ' With no selected cell this indexer raises an exception, which the Catch shows in a
            ' message box.
            nFila = Grid1.SelectedCells(0).RowIndex
            If nFila < 0 Then nFila = 0
            Dim mCodigo = Me.Grid1.Rows(nFila).DataBoundItem("codigo")

            Grid1.Rows(nFila).Selected = True
            ' A code that Val reads as 0 keeps the dialog open with a warning instead of
            ' returning.
            If Val(mCodigo) = 0 Then
                Funciones.Mensajes("Debe seleccionar un registro", Funciones.VbMsg.avisoM)
                Exit Sub
            End If
            Me.Tag = mCodigo
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub TxtBuscaPor_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscaPor.TextChanged
        LlenaGrid()
    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        RetornaValor()
    End Sub

End Class
