Imports Npgsql

''' <summary>
''' Fiscal years of the company (coejefis, listed by Carga_Combo_Anios_Ejercicio_Fiscal) and their
''' monthly periods (copercon). A period with estado 1 is open and estado 2 closed; approvals
''' check it through Bdd.VerificaPeriodoAbierto.
''' </summary>
Public Class CoFrmEjercicioFiscal

    ''' <summary>
    ''' Only the years are loaded here; the periods grid is filled by Grid1_RowEnter when a year row
    ''' becomes current.
    ''' </summary>
    Private Sub CoFrmEjercicioFiscal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LlenaGrid()
    End Sub

    Private Sub LlenaGrid()
        ' Clearing both grids and resetting TxtPk and TxtIdPer to "0" makes ChkAbrirCerrar_Click
        ' refuse to write until a year row and a period row are entered again.
        Grid1.DataSource = Nothing
        Grid2.DataSource = Nothing
        TxtPk.Text = "0"
        TxtIdPer.Text = "0"

        ' Newest year first, so the row entered after binding is normally the latest year.
        cad = "select anio, niv_aso from coejefis where codemp = @codemp order by anio desc"
        RsSql = RetornaTablaParametros(cad, New NpgsqlParameter("@codemp", vgEmpresa))
        If RsSql.Rows.Count > 0 Then
            Grid1.DataSource = RsSql
        End If
        InitGrid(Grid1)
    End Sub

    Private Sub InitGrid(ByVal ObjGrid As DataGridView)
        ' vgHeader is not declared in this class and InitGrid2 overwrites it too, so it must be
        ' assigned immediately before Funciones.InitGrid reads it.
        vgHeader = {{80, "AÑO", "S"}, {80, "NIV. ASOCIA", "N0"}}
        Funciones.InitGrid(ObjGrid, vgHeader, 0, 0, 0, 0)
    End Sub

    Private Sub LlenaGridPeriodos(ByVal nAnio As Double)
        ' TxtIdPer and the box are reset before the reload so that a period of the previously
        ' shown year can never be written under the new year.
        Grid2.DataSource = Nothing
        TxtIdPer.Text = "0"
        ChkAbrirCerrar.Checked = False

        ' Any estado other than 1, not only 2, is labelled CERRADO.
        cad = "select id_per, fec_ini, fec_fin, 
        case when estado = 1 then 'ABIERTO' else 'CERRADO' end as n_estado, estado 
        from copercon 
        where codemp = @codemp 
        and anio = @anio 
        order by id_per"
        RsDet = RetornaTablaParametros(cad, New NpgsqlParameter("@codemp", vgEmpresa), New NpgsqlParameter("@anio", nAnio))
        If RsDet.Rows.Count > 0 Then
            Grid2.DataSource = RsDet
        End If
        InitGrid2(Grid2)
    End Sub

    Private Sub InitGrid2(ByVal ObjGrid As DataGridView)
        vgHeader = {{70, "PERÍODO", "N0"}, {100, "DESDE", "S"}, {100, "HASTA", "S"}, {100, "ESTADO", "S"}, {0, "estado", "N0"}}
        Funciones.InitGrid(ObjGrid, vgHeader, 0, 0, 0, 0)
    End Sub

    Private Sub Grid1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.RowEnter
        Try
            ' An error here, such as a row with no bound item, is swallowed, and the previous year
            ' stays in TxtPk.
            Dim nAnio As Double = Val(Grid1.Rows(e.RowIndex).DataBoundItem("anio"))
            ' TxtPk holds the selected year and later serves as the anio key of the update in
            ' ChkAbrirCerrar_Click.
            TxtPk.Text = nAnio
            LlenaGridPeriodos(nAnio)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Grid2_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles Grid2.RowEnter
        Try
            TxtIdPer.Text = Val(Grid2.Rows(e.RowIndex).DataBoundItem("id_per"))
            ChkAbrirCerrar.Checked = (Val(Grid2.Rows(e.RowIndex).DataBoundItem("estado")) = 1)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Click (not CheckedChanged) so that only the user's click writes; Grid2_RowEnter sets the box
    ''' without saving.
    ''' </summary>
    Private Sub ChkAbrirCerrar_Click(sender As Object, e As EventArgs) Handles ChkAbrirCerrar.Click
        Dim nIdPer As Double = Val(TxtIdPer.Text)
        ' With either key at zero the click is undone and nothing is written.
        If Val(TxtPk.Text) = 0 Or nIdPer = 0 Then
            ChkAbrirCerrar.Checked = False
            Exit Sub
        End If

        ' Click is raised after the box has toggled, so Checked is already the new state: ticked
        ' writes 1 (open) and cleared writes 2 (closed).
        Dim nEstado As Integer = IIf(ChkAbrirCerrar.Checked, 1, 2)
        ' The row index is saved because LlenaGridPeriodos rebinds Grid2 and loses the current
        ' row.
        Dim nFila As Integer = Grid2.CurrentRow.Index

        cad = "update copercon set estado = @estado where codemp = @codemp and anio = @anio and id_per = @id_per"
        EjecutarCadenaParametros(cad,
            New NpgsqlParameter("@estado", nEstado),
            New NpgsqlParameter("@codemp", vgEmpresa),
            New NpgsqlParameter("@anio", Val(TxtPk.Text)),
            New NpgsqlParameter("@id_per", nIdPer))

        ' After the reload the same period is selected again, so Grid2_RowEnter refills TxtIdPer
        ' and the box from the stored estado; the bounds check covers a grid that came back with
        ' fewer rows.
        LlenaGridPeriodos(Val(TxtPk.Text))
        If nFila < Grid2.Rows.Count Then
            Grid2.CurrentCell = Grid2.Rows(nFila).Cells(1)
        End If
    End Sub

    Private Sub CmdNuevo_Click(sender As Object, e As EventArgs) Handles CmdNuevo.Click
        ' The current year is used only when the company has no year yet; with a latest year N the
        ' proposal is N + 1.
        Dim nAnioNuevo As Double = Now.Year
        Dim nNivAso As Double = 0

        ' The proposed year follows the latest one, and keeps its association level.
        cad = "select anio, niv_aso from coejefis where codemp = @codemp order by anio desc limit 1"
        RsTmp = RetornaTablaParametros(cad, New NpgsqlParameter("@codemp", vgEmpresa))
        If RsTmp.Rows.Count > 0 Then
            nAnioNuevo = Val(RsTmp.Rows(0)("anio")) + 1
            nNivAso = Val(Nvl(RsTmp.Rows(0)("niv_aso"), 0))
        End If

        TxtAnio.Text = nAnioNuevo
        TxtNivAso.Text = nNivAso
        PnlNuevo.Enabled = True
        ' While the new-year panel is open, the year grid and the box are disabled so no period
        ' can be changed; HabilitarLocal re-enables them.
        Grid1.Enabled = False
        ChkAbrirCerrar.Enabled = False
        TxtAnio.Select()
    End Sub

    Private Sub CmdGrabar_Click(sender As Object, e As EventArgs) Handles CmdGrabar.Click
        Dim nAnio As Double = Val(TxtAnio.Text)

        ' An empty box gives Val 0 and is rejected along with any year below 1900.
        If nAnio < 1900 Then
            Mensajes("Ingrese el año del Ejercicio Fiscal", 0)
            HabilitarClass(True)
            TxtAnio.Select()
            Exit Sub
        End If

        ' Creating a year twice is refused here, before anything is written.
        cad = "select count(*) as retorna from coejefis where codemp = @codemp and anio = @anio"
        RsTmp = RetornaTablaParametros(cad, New NpgsqlParameter("@codemp", vgEmpresa), New NpgsqlParameter("@anio", nAnio))
        If Val(RsTmp.Rows(0)("retorna")) > 0 Then
            Mensajes("El Ejercicio Fiscal " & nAnio & " ya existe", 0)
            HabilitarClass(True)
            TxtAnio.Select()
            Exit Sub
        End If

        ' The panel is closed before writing, and LlenaGrid runs afterwards so the new year shows
        ' in the list.
        HabilitarLocal()
        GrabarEjercicio(nAnio, Val(TxtNivAso.Text))
        LlenaGrid()
    End Sub

    Private Sub CmdCancelar_Click(sender As Object, e As EventArgs) Handles CmdCancelar.Click
        HabilitarLocal()
    End Sub

    Private Sub HabilitarLocal()
        PnlNuevo.Enabled = False
        Grid1.Enabled = True
        ChkAbrirCerrar.Enabled = True
        TxtAnio.Text = ""
        TxtNivAso.Text = ""
    End Sub

    ''' <summary>
    ''' Writes the year and its twelve monthly periods, all open (estado 1), for example
    ''' 2026-02-01 to 2026-02-28 for period 2.
    ''' </summary>
    Private Sub GrabarEjercicio(ByVal nAnio As Double, ByVal nNivAso As Double)
        ' The limit 0 query returns only the columns of coejefis, giving an empty row to fill and
        ' pass to Insertar.
        RsAdd = RetornaTabla("select * from coejefis limit 0")
        RsAdd.Rows.Add()
        RsAdd.Rows(0)("codemp") = vgEmpresa
        RsAdd.Rows(0)("anio") = nAnio
        RsAdd.Rows(0)("niv_aso") = nNivAso
        Insertar(RsAdd, "coejefis")

        RsAdd = RetornaTabla("select * from copercon limit 0")
        ' A single row is added once; each pass of the loop refills its fields and hands it to
        ' Insertar again.
        RsAdd.Rows.Add()
        For nMes As Integer = 1 To 12
            RsAdd.Rows(0)("codemp") = vgEmpresa
            RsAdd.Rows(0)("anio") = nAnio
            RsAdd.Rows(0)("id_per") = nMes
            RsAdd.Rows(0)("fec_ini") = FormatoFecha(DateSerial(nAnio, nMes, 1))
            ' Day 0 of the next month is the last day of this one; for nMes 12, month 13 rolls
            ' into January of the next year and day 0 steps back to 31 December.
            RsAdd.Rows(0)("fec_fin") = FormatoFecha(DateSerial(nAnio, nMes + 1, 0))
            RsAdd.Rows(0)("estado") = 1
            Insertar(RsAdd, "copercon")
        Next
    End Sub

End Class
