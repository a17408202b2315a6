' Runs a quarterly report query for the current company and year and shows its rows in a grid with
' fixed equity columns. The radio buttons write the quarter number into TxtTrimestre. Any change
' to that text clears the grid and disables printing, so a result is never printed for a different
' quarter. Execute calls LlenaGrid to reload the grid, and printing passes a parameter string
' built from the same quarter text.
Imports Npgsql
Public Class Co_Frm_Estado_Cambios_Patrimonio_Trimestral

    Private Sub Co_Frm_Estado_Cambios_Patrimonio_Trimestral_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
    Private Sub LlenaGrid()
        RepresentaNroRegistros(0)
        Dim PBuscaPor As String
        PBuscaPor = Trim(UCase(TxtBuscaPor.Text))

        Grid1.DataSource = Nothing
        CmdImprimir01.Enabled = False
        ' Single quotes in the company are doubled to keep it inside the SQL literal. Year and
        ' quarter are inlined as numbers, so an empty or non-numeric quarter becomes 0 through
        ' Val.
        cad = "select * from " & _
              "co_estado_cambios_patrimonio_trimestral('" & Replace(vgEmpresa, "'", "''") & "'," & _
              " " & vgAnio & "," & _
              " " & Val(TxtTrimestre.Text) & ");"

        RsSql = RetornaTabla(cad)

        ' With zero rows the grid stays unbound, the count stays 0 and printing stays disabled.
        If RsSql.Rows.Count > 0 Then

            CmdImprimir01.Enabled = True
            Grid1.DataSource = RsSql
            RepresentaNroRegistros(RsSql.Rows.Count)
        End If


        InitGrid(Grid1)

        For Each row As DataGridViewRow In Grid1.Rows
            ' The query result must contain a descrip column. Only a row whose text is exactly
            ' TOTALES is drawn blue and bold.
            If row.Cells("descrip").Value = "TOTALES" Then
                row.DefaultCellStyle.ForeColor = Color.Blue
                row.DefaultCellStyle.Font = New Font(Font, FontStyle.Bold)
            End If
        Next

    End Sub
    Private Sub InitGrid(ObjGrid As DataGridView)
        ' Each header row holds width, caption and format code. The seven rows match the column
        ' count 7 passed below.
        ReDim vgHeader(0 To 6, 0 To 2)
        vgHeader(0, 0) = 300 : vgHeader(0, 1) = "CONCEPTO" : vgHeader(0, 2) = "S"
        vgHeader(1, 0) = 100 : vgHeader(1, 1) = "PATRIMONIO PÚBLICO" : vgHeader(1, 2) = "N2"
        vgHeader(2, 0) = 100 : vgHeader(2, 1) = "RESERVAS" : vgHeader(2, 2) = "N2"
        vgHeader(3, 0) = 100 : vgHeader(3, 1) = "RESUL. EJER. ANTERIOR" : vgHeader(3, 2) = "N2"
        vgHeader(4, 0) = 100 : vgHeader(4, 1) = "RESUL EJER. VIGENTE" : vgHeader(4, 2) = "N2"
        vgHeader(5, 0) = 100 : vgHeader(5, 1) = "DISMINUCIÓN" : vgHeader(5, 2) = "N2"
        vgHeader(6, 0) = 100 : vgHeader(6, 1) = "TOTAL PATRIMONIO" : vgHeader(6, 2) = "N2"


        Call Funciones.InitGrid(ObjGrid, vgHeader, 7, 0, 0, 0)


    End Sub
    Private Sub RbtTrimestre1_CheckedChanged(sender As Object, e As EventArgs) Handles RbtTrimestre1.CheckedChanged
        ' Setting the text fires TxtTrimestre_TextChanged, so choosing a quarter clears any
        ' earlier result.
        TxtTrimestre.Text = "1"
    End Sub

    Private Sub RbtTrimestre2_CheckedChanged(sender As Object, e As EventArgs) Handles RbtTrimestre2.CheckedChanged
        TxtTrimestre.Text = "2"
    End Sub

    Private Sub RbtTrimestre3_CheckedChanged(sender As Object, e As EventArgs) Handles RbtTrimestre3.CheckedChanged
        TxtTrimestre.Text = "3"
    End Sub

    Private Sub RbtTrimestre4_CheckedChanged(sender As Object, e As EventArgs) Handles RbtTrimestre4.CheckedChanged
        TxtTrimestre.Text = "4"
    End Sub

    Private Sub BtnEjecutar_Click(sender As Object, e As EventArgs) Handles BtnEjecutar.Click
        LlenaGrid()
    End Sub

    Private Sub CmdImprimir01_Click(sender As Object, e As EventArgs) Handles CmdImprimir01.Click
        Dim Codigo_trimestre As Double
        Codigo_trimestre = Val(TxtTrimestre.Text)

        ' Joins the fixed code and the quarter with "#". For example, quarter 3 gives "143#3".
        vgParametrosRep = "143#" & Codigo_trimestre
        Call Imprimir(vgParametrosRep)

    End Sub

    Private Sub TxtTrimestre_TextChanged(sender As Object, e As EventArgs) Handles TxtTrimestre.TextChanged
        CmdImprimir01.Enabled = False
        Grid1.DataSource = Nothing
    End Sub
End Class
