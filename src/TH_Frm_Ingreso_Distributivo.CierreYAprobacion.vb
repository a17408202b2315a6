' These routines move a distributivo through its approval steps and keep its grid rows in step
' with the database. Closing for budget first checks that every cargo has a partida and then sets
' cerrado_presu. The two return buttons clear cerrado_tthh or cerrado_presu again. Approval copies
' salaries, cargos and partidas into rodatper and rocargos, then sets aprobado to 3. Grid edits
' recompute a row's total and save it. The routines share the cad string and the header key read
' from TxtPk, and most of them reload the form through ConsultarDatos after writing.
Option Explicit On

Imports Npgsql

Partial Public Class TH_Frm_Ingreso_Distributivo
    Inherits FrmClase

    Private Sub CerrarDistributivoPresupuesto()
        ' Val returns 0 for empty or non-numeric text, so nothing happens while no distributivo is
        ' loaded.
        If Val(TxtPk.Text) = 0 Then Exit Sub
        ' Counts the rows whose trimmed partida is empty, and closure stays blocked while any such
        ' row exists.
        cad = "select count(*) as retorna 
        from ro_distributivo
        where codigo_dist = " & CStr(Val(TxtPk.Text)) & "
        and trim(partida) =  ''"
        Dim nRetorna = Bdd.RetornaUnValor(cad)
        If nRetorna > 0 Then
            Mensajes("Existen " & nRetorna & " Cargos que no se han asignado Partidas Presupuestarias", 0)
            Exit Sub
        End If

        ' Mode 1 asks a yes/no question, and a result of 7 (No) cancels.
        If Mensajes("Se cerará el Distributivo para aprobar en TTHH, desea continuar?", 1) = 7 Then Exit Sub

        ' Only the budget flag changes here, and the reload that follows shows the new closed
        ' state on the form.
        cad = "update ro_distributivo_cab set cerrado_presu = 1
        where codigo_dist = " & CStr(Val(TxtPk.Text)) & " "
        Bdd.EjecutarCadena(cad, 0)
        ConsultarDatos(Val(TxtPk.Text))

    End Sub

    Private Sub BtnDevolverTTHH_Click(sender As Object, e As EventArgs) Handles BtnDevolverTTHH.Click
        If Val(TxtPk.Text) = 0 Then Exit Sub
        If Mensajes("Se Devolverá el Distributivo a TTHH para realizar cambios, desea continuar?", 1) = 7 Then Exit Sub
        ' After reopening for TTHH, the form is cleared and reloaded with key 0, so no
        ' distributivo stays selected.
        cad = "update ro_distributivo_cab set cerrado_tthh = 0
        where codigo_dist = " & CStr(Val(TxtPk.Text)) & " "
        Bdd.EjecutarCadena(cad, 0)

        LimpiaObjetosFormulario(Me)
        TxtPk.Text = "0"
        ConsultarDatos(0)

    End Sub

    Private Sub BtnDevolverPresu_Click(sender As Object, e As EventArgs) Handles BtnDevolverPresu.Click
        If Val(TxtPk.Text) = 0 Then Exit Sub
        If Mensajes("Se Devolverá el Distributivo a Presupuesto para realizar cambios, desea continuar?", 1) = 7 Then Exit Sub
        cad = "update ro_distributivo_cab set cerrado_presu = 0
        where codigo_dist = " & CStr(Val(TxtPk.Text)) & " "
        Bdd.EjecutarCadena(cad, 0)

        ' Unlike the TTHH return, the key is restored from Txtcodigo_dist, so the same
        ' distributivo is shown again.
        TxtPk.Text = Val(Txtcodigo_dist.Text)
        ConsultarDatos(TxtPk.Text)

    End Sub

    Private Sub BtnVerDetallePrt_Click(sender As Object, e As EventArgs) Handles BtnVerDetallePrt.Click
        Dim ncurrentRowIndex = GridView1.CurrentRow.Index
        Dim nCrgId = GridView1.Rows(ncurrentRowIndex).Cells("crg_id").Value.ToString

        ' The distributivo code and the selected row's crg_id are set on the detail form's default
        ' instance before it opens modally.
        TH_Frm_Ingreso_Distributivo_Detalle_Partidas.TxtCodigoDist.Text = Txtcodigo_dist.Text
        TH_Frm_Ingreso_Distributivo_Detalle_Partidas.TxtCrgId.Text = nCrgId
        TH_Frm_Ingreso_Distributivo_Detalle_Partidas.ShowDialog()
    End Sub

    Private Sub GridView1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles GridView1.RowEnter
        Try
            Dim IntCurrenCel = e.RowIndex
            If IntCurrenCel < 0 Then IntCurrenCel = 0

            ' Cells are read by position: the button is enabled only when cell 4 holds non-blank
            ' text and cell 5 is above zero.
            Dim nPartida = GridView1.Item(4, e.RowIndex).Value
            Dim nRecordsPrt = GridView1.Item(5, e.RowIndex).Value
            BtnVerDetallePrt.Enabled = False
            If nPartida <> Nothing Then
                If nPartida.ToString.Trim.Length > 0 And nRecordsPrt > 0 Then BtnVerDetallePrt.Enabled = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnAprobar_Click(sender As Object, e As EventArgs) Handles BtnAprobar.Click
        Aprobar()
    End Sub

    Private Sub Aprobar()
        If Val(TxtPk.Text) = 0 Then Exit Sub

        ' When nParametro is 2, AprobarReforma takes over and neither the confirmation below nor
        ' the payroll copy runs here.
        If nParametro = 2 Then
            AprobarReforma()
        Else
            If Mensajes("Se aprobará el Distributivo. Una vez Aprobado no se podrá realizar la reversión, desea continuar?", 1) = 7 Then Exit Sub

            ' The payroll tables are updated before the header is marked approved with aprobado =
            ' 3.
            ActualizarDatosNomina(Val(TxtPk.Text))
            cad = "update ro_distributivo_cab set aprobado = 3
        where codigo_dist = " & Val(TxtPk.Text) & " "
            Bdd.EjecutarCadena(cad, 0)

            ConsultarDatos(Val(TxtPk.Text))
        End If

    End Sub

    Private Sub ActualizarDatosNominaPorRegistros(nCodigoDis As Double)
        cad = "select * from ro_distributivo where codigo_dist = " & nCodigoDis & " "
        Dim mitabla = Bdd.RetornaTabla(cad)
        Dim nNumReg As Integer = mitabla.Rows.Count
        If nNumReg = 0 Then nNumReg = 1

        ' Each row adds an equal share of 100 to the bar: with 3 rows each step adds 33.33, and
        ' the value is capped at 100.
        Dim nporBarra As Double = (100 / nNumReg)
        Dim npBarra As Double = 0

        If mitabla.Rows.Count > 0 Then
            For I As Integer = 0 To mitabla.Rows.Count - 1
                Dim nCodigoDist As Double = Val(mitabla.Rows(I)("codigo_dist"))

                npBarra += nporBarra
                If npBarra > 100 Then npBarra = 100
                Pb01.Value = CInt(npBarra)
            Next

        End If
    End Sub

    Private Sub ActualizarDatosNomina(nCodigoDis As Double)
        ' The first two updates touch only employees whose cedruc or salary changed against the
        ' stored originals, copying the crg_id and suelunif from the distributivo.
        cad = "Update rodatper  Set crg_id = ro_distributivo.crg_id, suelunif = ro_distributivo.suelunif
        From ro_distributivo
        Where ro_distributivo.cedruc = rodatper.cedruc
        And ro_distributivo.codigo_dist = " & nCodigoDis & " 
        And ro_distributivo.cedruc <> ro_distributivo.cedruc_ori;"
        Bdd.EjecutarCadena(cad, 0)

        cad = "Update rodatper set suelunif = ro_distributivo.suelunif
        From ro_distributivo
        Where ro_distributivo.cedruc = rodatper.cedruc
        And ro_distributivo.codigo_dist =  " & nCodigoDis & "
        And ro_distributivo.suelunif <> ro_distributivo.suelunif_ori;"
        Bdd.EjecutarCadena(cad, 0)

        ' This update must run after the suelunif updates because it reads rodatper. It is not
        ' limited to this codigo_dist: it syncs every active employee with a crg_id above 0.
        cad = "Update rocargos set sueldo = rodatper.suelunif
        From rodatper
        Where rodatper.crg_id = rocargos.crg_id
        And rodatper.suelunif <> rocargos.sueldo
        And rodatper.crg_id > 0
        And rodatper.estado = 1;"
        Bdd.EjecutarCadena(cad, 0)

        ' Both partida copies skip blank partidas, so an existing partida is never overwritten
        ' with an empty value.
        cad = "Update rodatper set partida = ro_distributivo.partida 
        From ro_distributivo
        Where ro_distributivo.cedruc = rodatper.cedruc
        And ro_distributivo.codigo_dist =  " & nCodigoDis & "
        And rodatper.estado = 1
        And trim(ro_distributivo.partida) <> '';"
        Bdd.EjecutarCadena(cad, 0)

        ' Only rocargos rows with estado 0 receive the partida.
        cad = "Update rocargos set partida = ro_distributivo.partida  
        From ro_distributivo
        Where ro_distributivo.crg_id = rocargos.crg_id
        And ro_distributivo.codigo_dist =  " & nCodigoDis & "
        And rocargos.estado = 0
        And trim(ro_distributivo.partida) <> '';"
        Bdd.EjecutarCadena(cad, 0)

    End Sub

    ''' <summary>
    ''' Runs for an edited cell: it validates the months, recomputes the row total, then writes both
    ''' the database row and the grid cells.
    ''' </summary>
    Private Sub Grid_Editable(nRowIndex As Integer, nColumnIndex As Integer)
        Dim nColumna = GridView1.Columns(nColumnIndex).Name
        Dim nCodigoDis = Val(Txtcodigo_dist.Text)
        Dim nSBU = Val(TxtSBU.Text)
        Dim nCrgId = Val(GridView1.Rows(nRowIndex).Cells("crg_id").Value.ToString)
        Dim nSueldo = Val(GridView1.Rows(nRowIndex).Cells("suelunif").Value.ToString)
        Dim nNum_meses = Val(GridView1.Rows(nRowIndex).Cells("nro_meses").Value.ToString)

        Dim Editable_ = RetornaColumnaEditable(nColumna)
        ' Descriptive columns and rows without a crg_id are ignored.
        If Editable_ = 1 And nCrgId > 0 Then
            ' For example, entering 0 or 13 shows the message and the month count is reset to 12
            ' before saving.
            If nNum_meses < 1 Or nNum_meses > 12 Then
                Mensajes("El Nro. de Meses debe ser entre 1 y 12", 0)
                nNum_meses = 12
                GridView1.Rows(nRowIndex).Cells("nro_meses").Value = nNum_meses
            End If


            Dim nAnio = Val(Txtanio.Text)
            Dim nSueldoUnif = Val(GridView1.Rows(nRowIndex).Cells("suelunif").Value.ToString)
            Dim nRemuneraAnual = Val(GridView1.Rows(nRowIndex).Cells("remunera_anual").Value.ToString)
            Dim nDecimo13 = Val(GridView1.Rows(nRowIndex).Cells("decimo13").Value.ToString)
            Dim nDecimo14 = Val(GridView1.Rows(nRowIndex).Cells("decimo14").Value.ToString)
            Dim nAportesPatron = Val(GridView1.Rows(nRowIndex).Cells("aporte_pat").Value.ToString)
            Dim nFondosReserva = Val(GridView1.Rows(nRowIndex).Cells("valor_fr").Value.ToString)
            Dim nTransporte = 0.0
            Dim nAlimentacion = 0.0
            Dim nSubFamiliar = 0.0
            Dim nSubAntiguedad = 0.0

            Dim CodTrabajo = Val(GridView1.Rows(nRowIndex).Cells("codigo_trabajo").Value)

            ' Only codigo_trabajo 1 carries allowances. For other rows the four values stay 0 and
            ' are saved as 0, clearing any stored amounts.
            If CodTrabajo = 1 Then
                nTransporte = Val(GridView1.Rows(nRowIndex).Cells("transporte").Value.ToString)
                nAlimentacion = Val(GridView1.Rows(nRowIndex).Cells("alimentacion").Value.ToString)
                nSubFamiliar = Val(GridView1.Rows(nRowIndex).Cells("subs_familiar").Value.ToString)
                nSubAntiguedad = Val(GridView1.Rows(nRowIndex).Cells("subs_antiguedad").Value.ToString)
            End If

            ' Example: 12000 remunera_anual + 1000 decimo13 + 460 decimo14 + 1338 aporte_pat +
            ' 1000 valor_fr gives 15798, plus any allowances.
            Dim nTotal = nRemuneraAnual + nDecimo13 + nDecimo14 + nAportesPatron + nFondosReserva _
             + nTransporte + nAlimentacion + nSubFamiliar + nSubAntiguedad

            ' The row is matched by year, cargo and distributivo code together.
            cad = "update ro_distributivo set nro_meses = " & nNum_meses & " , 
            suelunif =  " & nSueldoUnif & " , 
            remunera_anual  = " & nRemuneraAnual & " ,
            decimo13 = " & nDecimo13 & " ,
            decimo14 = " & nDecimo14 & " ,
            aporte_pat = " & nAportesPatron & " ,
            valor_fr = " & nFondosReserva & ",
            transporte = " & nTransporte & ", 
            alimentacion = " & nAlimentacion & ", 
            subs_familiar = " & nSubFamiliar & " , 
            subs_antiguedad =  " & nSubAntiguedad & ",
            total = " & nTotal & "
            where anio = " & nAnio & "  
            and crg_id = " & nCrgId & " 
            and codigo_dist = " & nCodigoDis & " "
            Bdd.EjecutarCadena(cad, 0)

            GridView1.Rows(nRowIndex).Cells("remunera_anual").Value = nRemuneraAnual
            GridView1.Rows(nRowIndex).Cells("decimo13").Value = nDecimo13
            GridView1.Rows(nRowIndex).Cells("decimo14").Value = nDecimo14
            GridView1.Rows(nRowIndex).Cells("aporte_pat").Value = nAportesPatron
            GridView1.Rows(nRowIndex).Cells("valor_fr").Value = nFondosReserva
            GridView1.Rows(nRowIndex).Cells("transporte").Value = nTransporte
            GridView1.Rows(nRowIndex).Cells("alimentacion").Value = nAlimentacion
            GridView1.Rows(nRowIndex).Cells("subs_familiar").Value = nSubFamiliar
            GridView1.Rows(nRowIndex).Cells("subs_antiguedad").Value = nSubAntiguedad
            GridView1.Rows(nRowIndex).Cells("total").Value = nTotal

        End If


    End Sub

    ''' <summary>
    ''' Returns 0 for the listed descriptive columns and 1 for any other name. With no declared
    ''' return type the result is an Object that the caller compares with 1.
    ''' </summary>
    Private Function RetornaColumnaEditable(sNomColumna As String)
        Select Case sNomColumna
            Case "cargo", "direccion", "empleado", "cedula", "regimen", "partida"
                Return 0
        End Select
        Return 1
    End Function

    Private Sub BtnIngresarCargo_Click(sender As Object, e As EventArgs) Handles BtnIngresarCargo.Click
        If Val(TxtPk.Text) = 0 Then Exit Sub
        TH_Frm_Buscar_Cargos.TxtCodigoDist.Text = Val(Txtcodigo_dist.Text)
        TH_Frm_Buscar_Cargos.ShowDialog()
        ' The search dialog reports how many cargos were added through its Tag, and a value of 0
        ' or empty text stops here.
        Dim nCargosIng = Val(TH_Frm_Buscar_Cargos.Tag)
        If nCargosIng = 0 Then Exit Sub

        ' The new cargos are processed before the grid is refilled, so the refilled grid includes
        ' them.
        ProcesarCargosNuevos(CInt(nCargosIng))
        LlenaGrid()
    End Sub

End Class
