''' <summary>
''' Shows a statement of changes in equity for the current company up to a chosen end date. The run
''' button queries a database function, binds any rows, enables printing only when rows came back,
''' and highlights the TOTALES row; printing sends report 149 with the same end date.
''' </summary>
Public Class Co_Frm_Estado_Cambios_Patrimonio
    Private Sub Co_Frm_Estado_Cambios_Patrimonio_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DttFechaIni.Value = RetornaFechaReportes(1, 0)
        DttFechaFin.Value = RetornaFechaReportes(2, 0)
    End Sub

    Private Sub BtnEjecutar_Click(sender As Object, e As EventArgs) Handles BtnEjecutar.Click

        LlenaGrid()

    End Sub

    Private Sub CmdImprimir01_Click(sender As Object, e As EventArgs) Handles CmdImprimir01.Click
        Dim vp_fec_fin
        vp_fec_fin = FormatoFecha(DttFechaFin.Value)
        ' The parameter string joins the report number and the end date with "#"; the start date
        ' is not sent.
        vgParametrosRep = "149#" & vp_fec_fin
        Imprimir(vgParametrosRep)

    End Sub

    Private Sub LlenaGrid()
        Dim cFiltro As String
        RepresentaNroRegistros(0)
        cFiltro = Trim(UCase(TxtBuscaPor.Text))
        ' The grid is cleared and printing disabled before querying, so an empty result leaves no
        ' stale rows printable.
        Grid1.DataSource = Nothing
        Me.CmdImprimir01.Enabled = False
        Dim vlFecFin
        vlFecFin = FormatoFecha(DttFechaFin.Value)


        ' Single quotes in the company code are doubled to keep the SQL literal intact.
        cad = "select * from co_estado_cambios_patrimonio('" & Replace(vgEmpresa, "'", "''") & "','" & vlFecFin & "');"

        RsSql = RetornaTabla(cad)

        If RsSql.Rows.Count() > 0 Then
            Me.CmdImprimir01.Enabled = True
            Me.Grid1.DataSource = RsSql
            RepresentaNroRegistros(RsSql.Rows.Count())
        End If

        InitGrid(Grid1)

        For Each dgvRow As DataGridViewRow In Grid1.Rows
            If (dgvRow.Cells("descrip").Value = "TOTALES") Then

                dgvRow.DefaultCellStyle.ForeColor = Color.Blue
                dgvRow.DefaultCellStyle.Font = New Font(Me.Font, FontStyle.Bold)
            End If
        Next
    End Sub

    Private Sub InitGrid(ObjGrid As DataGridView)
        ' Each entry gives width, caption and format for one of the seven columns, matching the
        ' count passed next.
        vgHeader = {{300, "CONCEPTO", "S"}, {100, "PATRIMONIO PÚBLICO", "N2"}, {100, "RESERVAS", "N2"}, {100, "RESUL. EJER. ANTERIOR", "N2"}, {100, "RESUL EJER. VIGENTE", "N2"}, {100, "DISMINUCIÓN", "N2"}, {100, "TOTAL PATRIMONIO", "N2"}}
        PrilaTor.InitGrid(ObjGrid, vgHeader, 7, 0, 0, 0)

    End Sub

End Class
