''' <summary>
''' A lookup dialog that lists the management units (cuenta, nom_cue) in roplacta for the year held
''' in vgAnio. The list is filtered by a prefix of the name, or of the code when ChkBuscaPor is
''' checked. Loading and each edit of TxtBuscaPor call LlenaGrid. Aceptar returns the selected
''' cuenta through Me.Tag and closes the form, and CmdSalir clears Tag.
''' </summary>
Public Class TH_Frm_Buscar_Unidad_Gestion

    Private Sub TH_Frm_Buscar_Unidad_Gestion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LlenaGrid()
    End Sub

    Private Sub LlenaGrid()
        Dim vlBusca As String

        CmdAceptar.Enabled = False
        Grid1.DataSource = Nothing
        RepresentaNroRegistros(0)

        ' Single quotes are doubled so the typed text stays inside the SQL literal. Blank text
        ' gives "like '%'", which matches every non-null name.
        vlBusca = " and upper(nom_cue) like '" & TxtBuscaPor.Text.Trim.ToUpper.Replace("'", "''") & "%' "
        If ChkBuscaPor.Checked Then
            vlBusca = " and upper(cuenta) like '" & TxtBuscaPor.Text.Trim.ToUpper.Replace("'", "''") & "%' "
        End If

        cad = "select cuenta, nom_cue 
        from roplacta 
        where anio = " & vgAnio & " " & vlBusca & " 
        order by 1"
        RsSql = Bdd.RetornaTabla(cad)
        If RsSql.Rows.Count > 0 Then
            CmdAceptar.Enabled = True
            Grid1.DataSource = RsSql
            RepresentaNroRegistros(RsSql.Rows.Count)
        End If
        ' The columns are laid out even when no rows came back.
        InitGrid(Grid1)
    End Sub

    Private Sub InitGrid(ObjGrid As DataGridView)
        vgHeader = {{200, "CODIGO", "S"}, {500, "UNIDAD DE GESTIÓN", "S"}}
        Call Funciones.InitGrid(ObjGrid, vgHeader, 0, 0, 0, 0)
    End Sub

    Private Sub Aceptar()
        Dim fila As Integer

        fila = Grid1.SelectedCells(0).RowIndex
        ' A negative row index falls back to the first row.
        If fila < 0 Then fila = 0

        Me.Tag = Grid1.Rows(Val(fila)).DataBoundItem("cuenta").ToString.Trim
        Me.Close()
    End Sub

    Private Sub TxtBuscaPor_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscaPor.TextChanged
        LlenaGrid()
    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        Aceptar()
    End Sub

    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        ' This handler clears the result but does not close the form.
        Me.Tag = ""
    End Sub
End Class
