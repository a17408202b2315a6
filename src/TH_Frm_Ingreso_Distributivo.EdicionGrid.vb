' Builds the distributivo grid and recomputes a row's yearly cost figures when its months or
' salary cell is edited. AddColumnas creates 33 named text columns, and InitGrid hands
' Funciones.InitGrid a header table with one row per column in the same order. Every other method
' reaches cells by those column names, so the columns must exist before PoneEstiloLinea or the
' edit handler run. The filter, search and freeze controls all reload through LlenaGrid. After an
' edit, GridView1_CellEndEdit reads rates from the same row and from TxtSBU, Txtanio and
' Txtcodigo_dist. It then writes two UPDATEs to ro_distributivo and copies the results back into
' the row's cells.
Imports PrilaTor.DataTableGrid
Imports System.Windows.Forms.DataGridView

Partial Public Class TH_Frm_Ingreso_Distributivo
    Inherits FrmClase

    ''' <summary>
    ''' Recreates the full column set on the given grid. Only the first three columns can be frozen,
    ''' and no column can be sorted from its header.
    ''' </summary>
    Private Sub AddColumnas(ByVal ObjGrid As DataGridView)

        ' Rows and columns are both emptied, so a rebuild (for example after ChkInmoviliza is
        ' toggled) starts from nothing and ends with exactly the 33 columns below.
        ObjGrid.Rows.Clear()
        ObjGrid.Columns.Clear()
        ' The freeze choice is read only here, while the columns are being created; changing the
        ' checkbox later has no effect until this method runs again.
        Dim nFreeze As Boolean = False
        If ChkInmoviliza.Checked = True Then
            nFreeze = True
        End If
        ' DataGridView freezes a column together with every column to its left. Since direccion,
        ' cedula and empleado are added first, freezing them keeps the identifying columns in view
        ' during horizontal scrolling.
        Dim direccion As New DataGridViewTextBoxColumn() With {.Name = "direccion", .SortMode = DataGridViewColumnSortMode.NotSortable, .Frozen = nFreeze}
        Dim cedula As New DataGridViewTextBoxColumn() With {.Name = "cedula", .SortMode = DataGridViewColumnSortMode.NotSortable, .Frozen = nFreeze}
        Dim empleado As New DataGridViewTextBoxColumn() With {.Name = "empleado", .SortMode = DataGridViewColumnSortMode.NotSortable, .Frozen = nFreeze}
        ' NotSortable on every column keeps the rows in the order they were loaded, because
        ' clicking a header does not re-sort them.
        Dim regimen As New DataGridViewTextBoxColumn() With {.Name = "regimen", .SortMode = DataGridViewColumnSortMode.NotSortable}
        Dim partida As New DataGridViewTextBoxColumn() With {.Name = "partida", .SortMode = DataGridViewColumnSortMode.NotSortable}
        Dim crg_id As New DataGridViewTextBoxColumn() With {.Name = "crg_id", .SortMode = DataGridViewColumnSortMode.NotSortable}
        Dim cargo As New DataGridViewTextBoxColumn() With {.Name = "cargo", .SortMode = DataGridViewColumnSortMode.NotSortable}
        Dim nro_meses As New DataGridViewTextBoxColumn() With {.Name = "nro_meses", .SortMode = DataGridViewColumnSortMode.NotSortable}
        Dim suelunif As New DataGridViewTextBoxColumn() With {.Name = "suelunif", .SortMode = DataGridViewColumnSortMode.NotSortable}
        Dim remunera_anual As New DataGridViewTextBoxColumn() With {.Name = "remunera_anual", .SortMode = DataGridViewColumnSortMode.NotSortable}
        Dim decimo13 As New DataGridViewTextBoxColumn() With {.Name = "decimo13", .SortMode = DataGridViewColumnSortMode.NotSortable}
        Dim decimo14 As New DataGridViewTextBoxColumn() With {.Name = "decimo14", .SortMode = DataGridViewColumnSortMode.NotSortable}
        Dim aporte_pat As New DataGridViewTextBoxColumn() With {.Name = "aporte_pat", .SortMode = DataGridViewColumnSortMode.NotSortable}
        Dim valor_fr As New DataGridViewTextBoxColumn() With {.Name = "valor_fr", .SortMode = DataGridViewColumnSortMode.NotSortable}
        Dim transporte As New DataGridViewTextBoxColumn() With {.Name = "transporte", .SortMode = DataGridViewColumnSortMode.NotSortable}
        Dim alimentacion As New DataGridViewTextBoxColumn() With {.Name = "alimentacion", .SortMode = DataGridViewColumnSortMode.NotSortable}
        Dim subs_familiar As New DataGridViewTextBoxColumn() With {.Name = "subs_familiar", .SortMode = DataGridViewColumnSortMode.NotSortable}
        Dim subs_antiguedad As New DataGridViewTextBoxColumn() With {.Name = "subs_antiguedad", .SortMode = DataGridViewColumnSortMode.NotSortable}
        Dim jubilacion As New DataGridViewTextBoxColumn() With {.Name = "jubilacion", .SortMode = DataGridViewColumnSortMode.NotSortable}
        Dim subrogacion As New DataGridViewTextBoxColumn() With {.Name = "subrogacion", .SortMode = DataGridViewColumnSortMode.NotSortable}
        Dim total As New DataGridViewTextBoxColumn() With {.Name = "total", .SortMode = DataGridViewColumnSortMode.NotSortable}
        Dim anio As New DataGridViewTextBoxColumn() With {.Name = "anio", .SortMode = DataGridViewColumnSortMode.NotSortable}
        Dim codigo_dist As New DataGridViewTextBoxColumn() With {.Name = "codigo_dist", .SortMode = DataGridViewColumnSortMode.NotSortable}
        Dim porcen_ap As New DataGridViewTextBoxColumn() With {.Name = "porcen_ap", .SortMode = DataGridViewColumnSortMode.NotSortable}
        Dim porcen_fr As New DataGridViewTextBoxColumn() With {.Name = "porcen_fr", .SortMode = DataGridViewColumnSortMode.NotSortable}

        ' These per-row rates and counts are not shown as money figures; GridView1_CellEndEdit
        ' reads them to compute the transport, food, family and seniority amounts.
        Dim dias_habiles As New DataGridViewTextBoxColumn() With {.Name = "dias_habiles", .SortMode = DataGridViewColumnSortMode.NotSortable}
        Dim valor_transporte As New DataGridViewTextBoxColumn() With {.Name = "valor_transporte", .SortMode = DataGridViewColumnSortMode.NotSortable}
        Dim valor_alimentacion As New DataGridViewTextBoxColumn() With {.Name = "valor_alimentacion", .SortMode = DataGridViewColumnSortMode.NotSortable}
        Dim porcen_sub_famil As New DataGridViewTextBoxColumn() With {.Name = "porcen_sub_famil", .SortMode = DataGridViewColumnSortMode.NotSortable}
        Dim nro_cargas As New DataGridViewTextBoxColumn() With {.Name = "nro_cargas", .SortMode = DataGridViewColumnSortMode.NotSortable}
        Dim porcen_sub_antig As New DataGridViewTextBoxColumn() With {.Name = "porcen_sub_antig", .SortMode = DataGridViewColumnSortMode.NotSortable}
        Dim nro_anios As New DataGridViewTextBoxColumn() With {.Name = "nro_anios", .SortMode = DataGridViewColumnSortMode.NotSortable}
        Dim codigo_trabajo As New DataGridViewTextBoxColumn() With {.Name = "codigo_trabajo", .SortMode = DataGridViewColumnSortMode.NotSortable}
        ' The order of Add fixes each column's index. It must line up with the 33 rows of vgHeader
        ' in InitGrid; for example, index 4 is partida and header row 4 is PARTIDA with the
        ' variable width nAncho.
        ObjGrid.Columns.Add(direccion)
        ObjGrid.Columns.Add(cedula)
        ObjGrid.Columns.Add(empleado)
        ObjGrid.Columns.Add(regimen)
        ObjGrid.Columns.Add(partida)
        ObjGrid.Columns.Add(crg_id)
        ObjGrid.Columns.Add(cargo)
        ObjGrid.Columns.Add(nro_meses)
        ObjGrid.Columns.Add(suelunif)
        ObjGrid.Columns.Add(remunera_anual)
        ObjGrid.Columns.Add(decimo13)
        ObjGrid.Columns.Add(decimo14)
        ObjGrid.Columns.Add(aporte_pat)
        ObjGrid.Columns.Add(valor_fr)
        ObjGrid.Columns.Add(transporte)
        ObjGrid.Columns.Add(alimentacion)
        ObjGrid.Columns.Add(subs_familiar)
        ObjGrid.Columns.Add(subs_antiguedad)
        ObjGrid.Columns.Add(jubilacion)
        ObjGrid.Columns.Add(subrogacion)
        ObjGrid.Columns.Add(total)
        ObjGrid.Columns.Add(anio)
        ObjGrid.Columns.Add(codigo_dist)
        ObjGrid.Columns.Add(porcen_ap)
        ObjGrid.Columns.Add(porcen_fr)
        ObjGrid.Columns.Add(dias_habiles)
        ObjGrid.Columns.Add(valor_transporte)
        ObjGrid.Columns.Add(valor_alimentacion)
        ObjGrid.Columns.Add(porcen_sub_famil)
        ObjGrid.Columns.Add(nro_cargas)
        ObjGrid.Columns.Add(porcen_sub_antig)
        ObjGrid.Columns.Add(nro_anios)
        ObjGrid.Columns.Add(codigo_trabajo)

    End Sub
    ''' <summary>
    ''' Shows the count with a fixed suffix; for example, 15 becomes "15 REGISTROS".
    ''' </summary>
    Sub RepresentaNroRegistros(ByVal nNroregisros As Integer)
        LblNroRegistros.Text = nNroregisros & " REGISTROS"

    End Sub
    ''' <summary>
    ''' Marks a row, given by its index in GridView1, by applying one bold blue style to its 16
    ''' location and money cells. cedula, empleado, regimen, crg_id and cargo keep the grid's
    ''' default look.
    ''' </summary>
    Private Sub PoneEstiloLinea(ByVal nNroLinea)
        ' The font copies the grid's own font name and size and changes only the weight, so
        ' highlighted rows keep the same metrics as the other rows.
        Dim style As New DataGridViewCellStyle With {
            .Font = New System.Drawing.Font(GridView1.Font.Name, GridView1.Font.Size, System.Drawing.FontStyle.Bold),
            .ForeColor = System.Drawing.Color.Blue
            }
        GridView1.Rows(nNroLinea).Cells("direccion").Style = style
        GridView1.Rows(nNroLinea).Cells("partida").Style = style
        GridView1.Rows(nNroLinea).Cells("nro_meses").Style = style
        GridView1.Rows(nNroLinea).Cells("suelunif").Style = style
        GridView1.Rows(nNroLinea).Cells("remunera_anual").Style = style
        GridView1.Rows(nNroLinea).Cells("decimo13").Style = style
        GridView1.Rows(nNroLinea).Cells("decimo14").Style = style
        GridView1.Rows(nNroLinea).Cells("aporte_pat").Style = style
        GridView1.Rows(nNroLinea).Cells("valor_fr").Style = style
        GridView1.Rows(nNroLinea).Cells("transporte").Style = style
        GridView1.Rows(nNroLinea).Cells("alimentacion").Style = style
        GridView1.Rows(nNroLinea).Cells("subs_familiar").Style = style
        GridView1.Rows(nNroLinea).Cells("subs_antiguedad").Style = style
        GridView1.Rows(nNroLinea).Cells("jubilacion").Style = style
        GridView1.Rows(nNroLinea).Cells("subrogacion").Style = style
        GridView1.Rows(nNroLinea).Cells("total").Style = style

    End Sub
    Private Sub InitGrid(ByVal ObjGrid As DataGridView)

        ' nAncho is the width given to the PARTIDA header row. It stays 0 unless one of the checks
        ' below raises it to 380.
        Dim nAncho As String = "0"
        BtnVerDetallePrt.Visible = False
        ' With nParametro 1, or with ChkCerradoPresu checked, the partida column is widened and
        ' the detail button is shown. Plain Or evaluates both operands, which does no harm here
        ' because neither has side effects.
        If nParametro = 1 Or ChkCerradoPresu.Checked Then
            nAncho = "380"
            BtnVerDetallePrt.Visible = True
        End If

        ' With nParametro 2, partida is widened too, but BtnVerDetallePrt stays hidden unless the
        ' condition above also held.
        If nParametro = 2 Then
            nAncho = "380"
        End If
        ' Each row holds a width, a header text and a format code ("S", "N0" or "N2"). The rows
        ' labelled c1 to c12 pair with the last twelve columns, anio through codigo_trabajo. Those
        ' twelve, plus JUBILACIÓN and SUBROG., are given width 0.
        vgHeader = {{200, "DIRECCIÓN", "S"},
                    {80, "CÉDULA", "S"},
                    {200, "NOMBRE", "S"},
                    {180, "RÉGIMEN", "S"},
                     {nAncho, "PARTIDA", "S"},
                    {70, "COD. CARGO", "N0"},
                          {180, "CARGO", "S"},
                          {50, "MESES", "N0"},
                          {100, "REMUNER.", "N2"},
                          {100, "REM. ANUAL", "N2"},
                          {100, "DEC. 3er", "N2"},
                          {100, "DEC. 4to", "N2"},
                          {100, "APORTE PAT.", "N2"},
                          {100, "FONDO RES.", "N2"},
                          {100, "TRANSPOR.", "N2"},
                          {100, "ALIMEN.", "N2"},
                          {100, "SUB. FAMIL", "N2"},
                          {100, "SUB. ANTIG.", "N2"},
                          {0, "JUBILACIÓN", "N2"},
                          {0, "SUBROG.", "N2"},
                          {100, "TOTAL", "N2"},
                          {0, "c1", "N0"},
                          {0, "c2", "N0"},
                          {0, "c3", "N0"},
                          {0, "c4", "N0"},
                          {0, "c5", "N0"},
                          {0, "c6", "N0"},
                          {0, "c7", "N0"},
                          {0, "c8", "N0"},
                          {0, "c9", "N0"},
                          {0, "c10", "N0"},
                          {0, "c11", "N0"},
                          {0, "c12", "N0"}}

        Funciones.InitGrid(ObjGrid, vgHeader, 7, 0, 0, 1)
    End Sub
    Private Sub BtnProcesar_Click(sender As Object, e As EventArgs) Handles BtnProcesar.Click
        ' The prompt changes only in wording when nParametro is 2. Both versions warn that unsaved
        ' edits will be lost once processing runs.
        Dim msg As String = "Se procesará el Distributivo, los cambios realizados se perderán, desea continuar?"
        If nParametro = 2 Then
            msg = "Se procesará la Reforma del Distributivo, los cambios realizados se perderán, desea continuar?"

        End If
        ' Only a vbNo answer from Mensajes in mode 1 cancels; any other answer goes on to process.
        If Mensajes(msg, 1) = vbNo Then
            Exit Sub
        End If
        ' Processing runs first, and Habilitar(True) is called only after Procesar returns.
        Procesar()
        Habilitar(True)


    End Sub
    ''' <summary>
    ''' Because the Frozen flag is set only when columns are created, the grid has to be reloaded
    ''' for a change to this checkbox to show.
    ''' </summary>
    Private Sub ChkInmoviliza_CheckedChanged(sender As Object, e As EventArgs) Handles ChkInmoviliza.CheckedChanged
        LlenaGrid()
    End Sub
    Private Sub ChkFiltraUG_CheckedChanged(sender As Object, e As EventArgs) Handles ChkFiltraUG.CheckedChanged
        ' The combo can only be used while its checkbox is checked, and the grid is reloaded
        ' whether the filter is turned on or off.
        CmbFiltraUG.Enabled = ChkFiltraUG.Checked
        LlenaGrid()
    End Sub

    Private Sub ChkFiltraRegimen_CheckedChanged(sender As Object, e As EventArgs) Handles ChkFiltraRegimen.CheckedChanged
        ' This follows the same pattern as the unit filter: the combo is enabled to match the
        ' checkbox, then the grid is reloaded.
        CmbFiltraRegimen.Enabled = ChkFiltraRegimen.Checked
        LlenaGrid()
    End Sub
    Private Sub CmbFiltraUG_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbFiltraUG.SelectedIndexChanged
        LlenaGrid()
    End Sub
    Private Sub CmbFiltraRegimen_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbFiltraRegimen.SelectedIndexChanged
        LlenaGrid()
    End Sub
    ''' <summary>
    ''' The grid reloads on every keystroke, so typing a five-letter term causes five reloads.
    ''' </summary>
    Private Sub TxtBuscaPor_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscaPor.TextChanged
        LlenaGrid()
    End Sub

    ''' <summary>
    ''' After a cell edit, recalculates the row's amounts from its months and salary, saves them to
    ''' ro_distributivo, and mirrors them into the grid. When nEditDist is 1, the work is handed to
    ''' Grid_Editable instead.
    ''' </summary>
    Private Sub GridView1_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles GridView1.CellEndEdit
        Dim sNombreColumna As String = GridView1.Columns.Item(e.ColumnIndex).Name

        ' A row with no crg_id value has no cargo to key the update on, so nothing is validated or
        ' saved for it.
        If GridView1.Rows(e.RowIndex).Cells("crg_id").Value = Nothing Then
            Exit Sub
        End If
        ' When nEditDist is 1, Grid_Editable handles the edit, and neither the month check nor the
        ' recalculation below runs.
        If nEditDist = 1 Then
            Grid_Editable(e.RowIndex, e.ColumnIndex)
            Exit Sub
        End If
        ' Val returns 0 for empty or non-numeric text. For example, an empty TxtSBU makes decimo14
        ' and subs_familiar come out as 0 rather than raising an error.
        Dim nSBU, nDistributivo, nCargo, nMeses, nSuelunif As Double
        nDistributivo = Val(Txtcodigo_dist.Text)
        nSBU = Val(TxtSBU.Text)
        nCargo = Val(GridView1.Rows(e.RowIndex).Cells("crg_id").Value.ToString)
        nSuelunif = Val(GridView1.Rows(e.RowIndex).Cells("suelunif").Value.ToString)
        nMeses = Val(GridView1.Rows(e.RowIndex).Cells("nro_meses").Value.ToString)
        ' This check runs whichever column was edited. An out-of-range value such as 0 or 15 is
        ' replaced by 12 in the cell before any calculation.
        If nMeses < 1 Or nMeses > 12 Then
            Mensajes("El Nro. de Meses debe ser entre 1 y 12", 0)
            nMeses = 12
            GridView1.Rows(e.RowIndex).Cells("nro_meses").Value = nMeses
        End If

        ' Only edits to nro_meses or suelunif trigger the recalculation, and only for rows whose
        ' crg_id is greater than 0.
        If (sNombreColumna = "nro_meses" Or sNombreColumna = "suelunif") And nCargo > 0 Then
            Dim nAnio As Double = Val(Txtanio.Text)
            Dim nSuelunif1 As Double = Val(GridView1.Rows(e.RowIndex).Cells("suelunif").Value.ToString)
            ' remunera_anual is the only amount not rounded; for example, 500 × 12 gives 6000.
            Dim nRemuAnual = nSuelunif1 * nMeses
            ' Both bonuses are prorated by months. With suelunif 500, SBU 460 and 6 months,
            ' decimo13 is 250 and decimo14 is 230.
            Dim nDecimo13 As Double = Math.Round((nSuelunif1 / 12 * nMeses), 2)
            Dim nDecimo14 As Double = Math.Round((nSBU / 12 * nMeses), 2)
            Dim nAportePat1 As Double = Val(GridView1.Rows(e.RowIndex).Cells("porcen_ap").Value.ToString)
            ' The percentage is used as a direct multiplier. With porcen_ap 0.1115, suelunif 500
            ' and 12 months, aporte_pat is 669; with porcen_fr 0.0833, valor_fr is 499.8.
            Dim nAportePat As Double = Math.Round(nSuelunif1 * nAportePat1 * nMeses, 2)
            Dim nFondoRes1 As Double = Val(GridView1.Rows(e.RowIndex).Cells("porcen_fr").Value.ToString)
            Dim nFondRes As Double = Math.Round(nSuelunif1 * nFondoRes1 * nMeses, 2)
            Dim nTransporte, nAlimentacion, nSubsFamiliar, nAntigg, nTotal As Double
            nTransporte = 0
            nAlimentacion = 0
            nSubsFamiliar = 0
            nAntigg = 0
            nTotal = 0
            ' The four allowances are computed only when codigo_trabajo is 1; for any other value
            ' they stay 0 and are still written as 0.
            If Val(GridView1.Rows(e.RowIndex).Cells("codigo_trabajo").Value) = 1 Then
                Dim nDiasHabiles As Double = Val(GridView1.Rows(e.RowIndex).Cells("dias_habiles").Value.ToString)
                Dim nValorTransporte As Double = Val(GridView1.Rows(e.RowIndex).Cells("valor_transporte").Value.ToString)
                ' Transport is daily value × working days × months; for example, 22 days × 2.00 ×
                ' 12 gives 528.
                nTransporte = Math.Round(nDiasHabiles * nValorTransporte * nMeses, 2)
                Dim nValorAlimentacion As Double = Val(GridView1.Rows(e.RowIndex).Cells("valor_alimentacion").Value.ToString)
                nAlimentacion = Math.Round(nDiasHabiles * nValorAlimentacion * nMeses, 2)

                Dim nPorcentajeSubsFamiliar As Double = Val(GridView1.Rows(e.RowIndex).Cells("porcen_sub_famil").Value.ToString)
                Dim nNroCargasFmiliar As Double = Val(GridView1.Rows(e.RowIndex).Cells("nro_cargas").Value.ToString)
                ' The family subsidy is based on SBU rather than the salary. With SBU 460, rate
                ' 0.05, 2 dependants and 12 months, it gives 552.
                nSubsFamiliar = Math.Round(nSBU * nPorcentajeSubsFamiliar * nNroCargasFmiliar * nMeses, 2)
                Dim nPorcentajeAntiguedad As Double = Val(GridView1.Rows(e.RowIndex).Cells("porcen_sub_antig").Value.ToString)
                Dim nNroAños As Double = Val(GridView1.Rows(e.RowIndex).Cells("nro_anios").Value.ToString)
                nAntigg = Math.Round(nSuelunif1 * nPorcentajeAntiguedad * nNroAños * nMeses, 2)
            End If
            ' The row is found by the year and distributivo code typed in the form, plus the row's
            ' crg_id, not by the grid's own anio and codigo_dist cells. total is set to 0 here and
            ' replaced by the second update.
            cad = "update ro_distributivo set nro_meses = " & nMeses & " , 
            suelunif =  " & nSuelunif1 & " , 
            remunera_anual  = " & nRemuAnual & " ,
            decimo13 = " & nDecimo13 & " ,
            decimo14 = " & nDecimo14 & " ,
            aporte_pat = " & nAportePat & " ,
            valor_fr = " & nFondRes & ",
            transporte = " & nTransporte & ", 
            alimentacion = " & nAlimentacion & ", 
            subs_familiar = " & nSubsFamiliar & " , 
            subs_antiguedad = " & nAntigg & ",
            total = 0
            where anio = " & nAnio & "  
            and crg_id = " & nCargo & " 
            and codigo_dist = " & nDistributivo & " "
            EjecutarCadena(cad, False)
            ' total is the rounded sum of the already rounded parts plus the unrounded annual pay.
            ' jubilacion and subrogacion are not recalculated and are left out of the sum.
            nTotal = Math.Round(nRemuAnual + nDecimo13 + nDecimo14 + nAportePat + nFondRes + nTransporte + nAlimentacion + nSubsFamiliar + nAntigg, 2)
            ' This second statement uses the same three-column key as the first, so it touches the
            ' same record.
            cad = "update ro_distributivo set total =  " & nTotal & " 
            where anio = " & nAnio & "  
            and crg_id = " & nCargo & " 
            and codigo_dist = " & nDistributivo & " "
            EjecutarCadena(cad, False)

            ' The cells are overwritten with exactly the values sent to the database, so the grid
            ' matches the stored row without a reload. suelunif and nro_meses keep the values the
            ' user entered.
            GridView1.Rows(e.RowIndex).Cells("remunera_anual").Value = nRemuAnual
            GridView1.Rows(e.RowIndex).Cells("decimo13").Value = nDecimo13
            GridView1.Rows(e.RowIndex).Cells("decimo14").Value = nDecimo14
            GridView1.Rows(e.RowIndex).Cells("aporte_pat").Value = nAportePat
            GridView1.Rows(e.RowIndex).Cells("valor_fr").Value = nFondRes
            GridView1.Rows(e.RowIndex).Cells("transporte").Value = nTransporte
            GridView1.Rows(e.RowIndex).Cells("alimentacion").Value = nAlimentacion
            GridView1.Rows(e.RowIndex).Cells("subs_familiar").Value = nSubsFamiliar
            GridView1.Rows(e.RowIndex).Cells("subs_antiguedad").Value = nAntigg
            GridView1.Rows(e.RowIndex).Cells("total").Value = nTotal

        End If
    End Sub

    Private Sub GridView1_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles GridView1.CellEnter

    End Sub
    Private Sub GridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles GridView1.CellContentClick

    End Sub
End Class
