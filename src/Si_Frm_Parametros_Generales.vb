''' <summary>
''' Lists the parameter rows of the "tablas" table for one table code and lets the user switch each
''' one on or off. On load, the code is read from the form's Tag and a title is set, then LlenaGrid
''' queries and binds the rows, calls InitGrid to format the columns, and colors each parameter
''' cell. Clicking a parameter cell flips its value, recolors it and writes 1 or 0 back with the
''' current user and date. The nCodTabGb field ties the query, the column widths and the update to
''' the same table code.
''' </summary>
Public Class Si_Frm_Parametros_Generales
    Dim nCodTabGb As Integer

    Private Sub Si_Frm_Parametros_Generales_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Val gives 0 for a non-numeric Tag, so the title stays empty and the query looks for
        ' codtab 0.
        TxtCodTab.Text = Val(Me.Tag)
        nCodTabGb = Val(TxtCodTab.Text)
        Dim titulo As String = ""
        Select Case nCodTabGb
            Case 15 : titulo = "SISTEMAS"
            Case 94 : titulo = "PRESUPUESTO"
            Case 54 : titulo = "NOMINA"
        End Select
        LblnombreSistema.Text = titulo
        LlenaGrid()

    End Sub
    Private Sub LlenaGrid()

        Grid1.DataSource = Nothing

        ' telefon1 is cast to boolean so the parameter column holds True/False values, which the
        ' coloring and the click handler compare against.
        cad = "select codigo, descrip, 
        cast(telefon1 as boolean) as parametro, 
        telefon2  
        from tablas  
        Where " & GetEmp("", 1, 0, "") & "  
        and codigo > 0  
        and codtab = " & nCodTabGb & "
        order by codigo"

        RsSql = RetornaTabla(cad)
        ' With no rows, DataSource stays Nothing, but InitGrid still runs on the empty grid.
        If RsSql.Rows.Count > 0 Then
            Grid1.DataSource = RsSql
            Grid1.Columns(2).ReadOnly = False
        End If
        InitGrid(Grid1)
        For Each fila As DataGridViewRow In Grid1.Rows
            If fila.Cells("parametro").Value = True Then
                fila.Cells(2).Style.BackColor = Color.Blue
            Else
                fila.Cells(2).Style.BackColor = Color.Red
            End If
        Next
        Grid1.Refresh()

    End Sub
    Private Sub InitGrid(ByVal ObjGrid As DataGridView)
        Dim n = 100
        ' Only table code 15 shows the "DATO ADIC." column, at width 100; every other code gives
        ' it width 0.
        If nCodTabGb <> 15 Then
            n = 0
        End If
        vgHeader = {{60, "CODIGO", "S"},
                    {500, "DESCRIPCION", "S"},
                    {100, "PARAMETRO", "S"},
                    {n, "DATO ADIC.", "S"}}
        Funciones.InitGrid(ObjGrid, vgHeader, 0, 0, 0, 0)
    End Sub

    Private Sub Grid1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.CellContentClick
        ' A header click has row index -1.
        If e.RowIndex < 0 Then Exit Sub
        Dim iRowNum = e.RowIndex
        If Grid1.Columns(e.ColumnIndex).Name.ToUpper = "PARAMETRO" Then
            Dim data_dbcodigo As Integer
            Dim Data_parametro As Boolean = Grid1.Rows(iRowNum).Cells("parametro").Value
            Dim Data_codigo = Grid1.Rows(iRowNum).Cells("codigo").Value
            ' For example, False becomes True in blue, and telefon1 is stored as 1.
            If Data_parametro = False Then
                data_dbcodigo = 1
                Grid1.Rows(iRowNum).Cells("parametro").Value = True
                Grid1.Rows(iRowNum).Cells("parametro").Style.BackColor = Color.Blue
            Else
                data_dbcodigo = 0
                Grid1.Rows(iRowNum).Cells("parametro").Value = False
                Grid1.Rows(iRowNum).Cells("parametro").Style.BackColor = Color.Red
            End If
            cad = "update tablas set telefon1 = '" & data_dbcodigo & "', mod_por = '" & vgCodUsu & "', fec_mod = '" & vgFecha & "' where " & GetEmp("", 1, 0, "") & " " & _
                    "and codtab = " & nCodTabGb & " " & _
                    "and codigo = " & Data_codigo & " "

            EjecutarCadena(cad, 0)

        End If


    End Sub
    Private Sub TxtBuscaPor_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscaPor.TextChanged
        LlenaGrid()
    End Sub

End Class
