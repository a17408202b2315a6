' Shows the company's leaf accounts from coplacta (ult_cue = 'S') in a grid, filtered as the user
' types, and lets the user tick or untick the ctapasateso flag for each one. LlenaGrid builds and
' runs the query, then hands the columns to InitGrid for widths and titles. Clicking a cell in the
' flag column flips the value in the grid and writes it straight to the database through Grabar.
' Row colours come from the value read at load time.
Imports System.Windows.Forms

Public Class CoFrmCtasPasanTesoreria
    Inherits FrmClaseDialogo
    Private Sub CoFrmCtasPasanTesoreria_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LlenaGrid()
    End Sub

    Private Sub LlenaGrid()
        Dim X As String
        Dim cBuscaPor As String
        ' Single quotes are doubled so the typed text stays inside the SQL string literal; for
        ' example "O'BRIEN" becomes "O''BRIEN".
        cBuscaPor = TxtBuscaPor.Text.ToUpper.Trim().Replace("'", "''")
        X = " and a.nom_cue like '" & cBuscaPor & "%' "
        ' The filter matches the start of the account name by default, or the start of the account
        ' code when the checkbox is ticked.
        If ChkBuscaPor.Checked = True Then
            X = " and a.cuenta like '" & cBuscaPor & "%' "
        End If
        Grid1.DataSource = Nothing
        ' The double cast turns the stored number into a boolean so the grid shows a checkbox.
        ' ctapasateso_ori keeps the raw number for colouring the rows.
        cad = "select a.cuenta, a.nom_cue, cast(cast(a.ctapasateso  as integer) as boolean) as ctapasateso, a.ctapasateso as ctapasateso_ori
        From coplacta a  
        Where " & GetEmp("a", 0, 0, "") & "  
        and a.ult_cue = 'S' " & X & "  
        order by a.cuenta;"
        RsSql = RetornaTabla(cad)
        ' The counter is reset first so an empty result shows zero.
        RepresentaNroRegistros(0)
        If RsSql.Rows.Count > 0 Then
            Grid1.DataSource = RsSql
            RepresentaNroRegistros(RsSql.Rows.Count)
        End If
        InitGrid(Grid1)

        For Each row As DataGridViewRow In Grid1.Rows
            ' Colouring reads the value loaded from the database, so a row toggled by clicking
            ' keeps its old colour until the next reload.
            If (row.Cells("ctapasateso_ori").Value = 0) Then
                row.DefaultCellStyle.ForeColor = Color.Black
            Else
                row.DefaultCellStyle.ForeColor = Color.Blue
            End If
        Next
    End Sub

    Private Sub InitGrid(ObjGrid As DataGridView)

        Dim Edi As Integer
        Edi = 75
        ' For users whose vgEsUsuarioConsulta is 3, the flag column gets width 0, so it does not
        ' show.
        If vgEsUsuarioConsulta = 3 Then
            Edi = 0
        End If
        vgHeader = {{250, "CUENTA", "S"},
        {600, "DESCRIPCIÓN", "S"},
        {Edi, "PASA TESO.", "S"},
        {0, "PASA", "S"}}
        Call Funciones.InitGrid(ObjGrid, vgHeader, 0, 0, 0, 0)
    End Sub

    Private Sub Grabar(sCtaContable As String, nPasaSiNo As Integer)
        cad = "update coplacta set ctapasateso = " & nPasaSiNo & "
                where " & GetEmp("", 0, 0, "") & "  
                and cuenta = '" & sCtaContable & "' "
        EjecutarCadena(cad, 0)
    End Sub

    Private Sub Grid1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.CellContentClick
        Dim i As Integer
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        ' The row is taken from the first selected cell, not from e.RowIndex.
        Dim Grid1SelectedIndex = Grid1.SelectedCells.Item(0).RowIndex
        If Grid1.Columns(e.ColumnIndex).Name.ToUpper = "CTAPASATESO" Then
            If Grid1.SelectedCells.Count = 0 Then
                Exit Sub
            Else
                Dim cCtaContable = Grid1.Rows(Grid1SelectedIndex).DataBoundItem("cuenta").ToString.Trim
                Dim nPasaTteso As Boolean = Grid1.Rows(Grid1SelectedIndex).Cells("ctapasateso").Value
                ' Unchecked becomes 1 and checked becomes 0. The grid cell is updated to match
                ' before the change is saved.
                If nPasaTteso = False Then
                    i = 1
                    Grid1.Rows(Grid1SelectedIndex).Cells("ctapasateso").Value = True
                Else
                    i = 0
                    Grid1.Rows(Grid1SelectedIndex).Cells("ctapasateso").Value = False
                End If
                Grabar(cCtaContable, i)
                Grid1.Refresh()
            End If
        End If

    End Sub

    Private Sub TxtBuscaPor_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscaPor.TextChanged
        ' Each keystroke rebuilds the filter and runs the query again.
        EsNumerico(TxtBuscaPor.Text.Trim(), ChkBuscaPor)
        LlenaGrid()
    End Sub


End Class
