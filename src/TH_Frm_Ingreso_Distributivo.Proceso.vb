' Builds and edits the staffing distribution for one distribution code and year: it fills the
' ro_distributivo table with one costed row per position, lets the user move a person between
' positions, and assigns a budget line whose per-item breakdown is written to
' ro_distributivo_crg_prt. Procesar rebuilds all rows from scratch and computes each annual cost
' column in SQL. BtnBuscarPartida_Click writes a chosen budget line to the selected rows. It then
' calls ProcesaCargosPartidad, which reads each costed row back and passes nine amounts to
' InsertaRegistroCrgPrt. nParametro switches the form between the staff-side mode (2) and the
' budget-side mode (1), and it decides how closing and partida seeding behave.
Partial Public Class TH_Frm_Ingreso_Distributivo
    Inherits FrmClase

    ''' <summary>
    ''' Rebuilds the distribution in six SQL steps whose order matters: delete, insert filled
    ''' positions, insert vacant positions, copy dependants and seniority, compute benefits, replace
    ''' nulls with zero, and only then sum the total, because one null term would make the whole sum
    ''' null.
    ''' </summary>
    Private Sub Procesar()
        Dim nSBU As Double
        Dim nPos As Double
        Dim cTipoEstado As String
        Dim cCodigo As String

        ' A zero result from the duplicate check aborts before anything is deleted, so the
        ' existing rows stay intact.
        If VerificaDuplicados() = 0 Then Exit Sub
        ' Val yields 0 for blank or non-numeric text, so an empty SBU box gives decimo14 and sbu
        ' of 0 rather than an error.
        nSBU = Val(TxtSBU.Text)
        nPos = Val(TxtPk.Text)

        ' Clears every earlier row of this distribution code so that running the process again
        ' replaces rows instead of duplicating them.
        cad = "delete from ro_distributivo where codigo_dist = " + CStr(nPos) + " "
        Call Bdd.EjecutarCadena(cad, 0)

        ' partida is seeded as an empty string literal, except in mode 2, where the position's own
        ' partida column is copied into the SQL.
        cTipoEstado = "''"
        cCodigo = " and trim(a.partida) <> '' "
        If nParametro = 2 Then cTipoEstado = " a.partida "
        ' Adds one row per active person holding a position (estado = 1, crg_id > 0). Annual pay
        ' is twelve monthly salaries, decimo13 equals one salary, and aporte_pat is salary times
        ' the regime rate times 12; for example, 1000 at 0.1 gives 1200. The d.tipocta = 0 filter
        ' drops any person whose regime has no tablas row. Each roformulas subquery expects at
        ' most one flagged row and yields null when none exists.
        cad = "insert into ro_distributivo
        select 
        " + CStr(nPos) + " as codigo_dist,
        " & vgAnio & " as anio, 
        a.crg_id,
        b.departamento,
        case when c.nom_cue is null or c.nom_cue = '' then '_SIN UNIDAD DE GESTION' else c.nom_cue end  as u_gestion, 
        a.cedruc,
        a.regimen as cod_regimen,
        d.descrip as regimen, 
        " + cTipoEstado + " as partida, 
        12 as nro_meses,
        a.suelunif,
        (a.suelunif * 12) as remunera_anual,
        (a.suelunif) as decimo13,
        (" + CStr(nSBU) + ") as decimo14,
        d.cupocre1 as porcen_ap,
        cast(((a.suelunif * d.cupocre1) * 12) as numeric(14,2)) as aporte_pat,
        (select valor from roformulas where es_fr = 1) as porcen_fr,
        cast((a.suelunif * 12) * (select valor from roformulas where es_fr = 1) as numeric(14,2)) as valor_fr,
        cast((select valor from roformulas where dias_habiles = 1) as numeric(14,2)) as dias_habiles,
        cast((select valor from roformulas where valor_transporte = 1) as numeric(14,2)) as valor_transporte,
        0 as transporte ,
        cast((select valor from roformulas where valor_alimentacion = 1) as numeric(14,2)) as valor_alimentacion,
	    0 as alimentacion,
        cast((" + CStr(nSBU) + ") as numeric(14,2)) as sbu,
        cast((select valor from roformulas where porcen_sub_famil = 1) as numeric(14,4)) as porcen_sub_famil,
        0 as nro_cargas,
        0 as nro_cargas_d,
	    0 as subs_familiar,
        0 as nro_anios, 
        cast((select valor from roformulas where porcen_sub_antig = 1) as numeric(14,4)) as porcen_sub_antig,
	    0 as subs_antiguedad,
	    0 as jubilacion,
	    0 as subrogacion,
        0 as total,
        d.tipocli as codigo_trabajo,
        a.cedruc as cedruc_ori,
        b.departamento as departamento_ori,
        a.partida as partida_ori,
        a.suelunif as suelunif_ori
        from rodatper a
        left join rocargos b on a.codemp = b.codemp and a.crg_id = b.crg_id
        left join roplacta c on a.codemp = c.codemp and c.anio = " & vgAnio & " and b.departamento = c.cuenta 
        left join tablas d on a.codemp = d.codemp and d.codtab = 88 and d.codigo > 0 and a.regimen = d.codigo
        where a.estado = 1
        and a.crg_id > 0
        and d.tipocta = 0
        order by 1, 3;"
        Call Bdd.EjecutarCadena(cad, 0)

        ' Adds the vacant positions: active positions that no active person holds. Their cedruc is
        ' empty and their cost comes from the position's own sueldo, with the same formulas used
        ' for filled positions.
        cad = "insert into ro_distributivo 
        select 
        " + CStr(nPos) + " as codigo_dist,
        " & vgAnio & " as anio, 
        a.crg_id,
        a.departamento, 
        case when b.nom_cue is null or b.nom_cue = '' then '_SIN UNIDAD DE GESTION' else b.nom_cue end  as u_gestion, 
        '' as cedruc,
        a.regimen as cod_regimen,
        d.descrip as regimen, 
        " + cTipoEstado + " as partida,
        12 as nro_meses,
        a.sueldo as suelunif,
        (a.sueldo * 12) as remunera_anual,
        (a.sueldo) as decimo13,
        (" + CStr(nSBU) + ") as decimo14,
        d.cupocre1 as porcen_ap,
        cast(((a.sueldo * d.cupocre1) * 12) as numeric(14,2)) as aporte_pat,
        (select valor from roformulas where es_fr = 1) as porcen_fr,
        cast((a.sueldo * 12) * (select valor from roformulas where es_fr = 1) as numeric(14,2)) as valor_fr,
       cast((select valor from roformulas where dias_habiles = 1) as numeric(14,2)) as dias_habiles,
        cast((select valor from roformulas where valor_transporte = 1) as numeric(14,2)) as valor_transporte,
        0 as transporte ,
        cast((select valor from roformulas where valor_alimentacion = 1) as numeric(14,2)) as valor_alimentacion,
	    0 as alimentacion,
        cast((" + CStr(nSBU) + ") as numeric(14,2)) as sbu,
        cast((select valor from roformulas where porcen_sub_famil = 1) as numeric(14,4)) as porcen_sub_famil,
        0 as nro_cargas,
        0 as nro_cargas_d,
	    0 as subs_familiar,
        0 as nro_anios, 
        cast((select valor from roformulas where porcen_sub_antig = 1) as numeric(14,4)) as porcen_sub_antig,
	    0 as subs_antiguedad,
	    0 as jubilacion,
	    0 as subrogacion,
        0 as total,
        d.tipocli as codigo_trabajo,
        '' as cedruc_ori,
        a.departamento as departamento_ori,
        a.partida as partida_ori,
        a.sueldo as suelunif_ori
        from rocargos  a
        left join roplacta b on a.codemp = b.codemp and b.anio = " & vgAnio & " and a.departamento = b.cuenta 
        left join tablas d on a.codemp = d.codemp and d.codtab = 88 and d.codigo > 0 and a.regimen = d.codigo
        where a.inactivo = 0
        and a.crg_id not in(select crg_id from rodatper where estado = 1)
        and d.tipocta = 0
        order by 1, 2;"
        Call Bdd.EjecutarCadena(cad, 0)

        ' Copies dependants and years of service from rodatper_v by matching cedruc. Rows whose
        ' cedruc finds no match keep the 0 that was inserted.
        cad = "update ro_distributivo set 
        nro_cargas = rodatper_v.cargas_famil, 
        nro_cargas_d = rodatper_v.cargas_famil2, 
        nro_anios = cast(rodatper_v.anios_antiguedad as numeric(3))
        from rodatper_v 
        where rodatper_v.cedruc = ro_distributivo.cedruc
        and  ro_distributivo.codigo_dist = " + CStr(nPos) + ";"
        Call Bdd.EjecutarCadena(cad, 0)

        ' Benefits apply only when codigo_trabajo = 1; every other row gets 0. For example, 22
        ' working days at 2.00 transport gives 22 * 2 * 12 = 528 a year.
        cad = "update ro_distributivo set 
        transporte = case when codigo_trabajo = 1 then (dias_habiles * valor_transporte) * 12 else 0 end, 
        alimentacion = case when codigo_trabajo = 1 then (dias_habiles * valor_alimentacion) * 12 else 0 end, 
        subs_familiar = case when codigo_trabajo = 1 then ((sbu * porcen_sub_famil) * nro_cargas) * 12 else 0 end , 
        subs_antiguedad = case when codigo_trabajo = 1 then ((suelunif * porcen_sub_antig) * nro_anios) * 12 else 0 end 
        where codigo_dist = " + CStr(nPos) + " "
        Call Bdd.EjecutarCadena(cad, 0)

        ' Any null left by a missing roformulas value, a missing regime rate or a null input
        ' becomes 0, so the following total is computed for every row.
        cad = "update ro_distributivo set decimo13 = 0 where codigo_dist = " + CStr(nPos) + " and decimo13 is null;
        update ro_distributivo set decimo14 = 0 where codigo_dist = " + CStr(nPos) + " and decimo14 is null;
        update ro_distributivo set porcen_ap = 0 where codigo_dist = " + CStr(nPos) + " and porcen_ap is null;
        update ro_distributivo set aporte_pat = 0 where codigo_dist = " + CStr(nPos) + " and aporte_pat is null;
        update ro_distributivo set porcen_fr = 0 where codigo_dist = " + CStr(nPos) + " and porcen_fr is null;
        update ro_distributivo set valor_fr = 0 where codigo_dist = " + CStr(nPos) + " and valor_fr is null;
        update ro_distributivo set dias_habiles = 0 where codigo_dist = " + CStr(nPos) + " and dias_habiles is null;
        update ro_distributivo set valor_transporte = 0 where codigo_dist = " + CStr(nPos) + " and valor_transporte is null;
        update ro_distributivo set transporte = 0 where codigo_dist = " + CStr(nPos) + " and transporte is null;
        update ro_distributivo set valor_alimentacion = 0 where codigo_dist = " + CStr(nPos) + " and valor_alimentacion is null;
        update ro_distributivo set alimentacion = 0 where codigo_dist = " + CStr(nPos) + " and alimentacion is null;
        update ro_distributivo set sbu = 0 where codigo_dist = " + CStr(nPos) + " and sbu is null;
        update ro_distributivo set porcen_sub_famil = 0 where codigo_dist = " + CStr(nPos) + " and porcen_sub_famil is null;
        update ro_distributivo set nro_cargas = 0 where codigo_dist = " + CStr(nPos) + " and nro_cargas is null;
        update ro_distributivo set nro_cargas_d = 0 where codigo_dist = " + CStr(nPos) + " and nro_cargas_d is null;
        update ro_distributivo set subs_familiar = 0 where codigo_dist = " + CStr(nPos) + " and subs_familiar is null;
        update ro_distributivo set nro_anios = 0 where codigo_dist = " + CStr(nPos) + " and nro_anios is null;
        update ro_distributivo set porcen_sub_antig = 0 where codigo_dist = " + CStr(nPos) + " and porcen_sub_antig is null;
        update ro_distributivo set subs_antiguedad = 0 where codigo_dist = " + CStr(nPos) + " and subs_antiguedad is null;
        update ro_distributivo set jubilacion = 0 where codigo_dist = " + CStr(nPos) + " and jubilacion is null;
        update ro_distributivo set subrogacion = 0 where codigo_dist = " + CStr(nPos) + " and subrogacion is null;
        update ro_distributivo set total = 0 where codigo_dist = " + CStr(nPos) + " and total is null;
        update ro_distributivo set codigo_trabajo = 0 where codigo_dist = " + CStr(nPos) + " and codigo_trabajo is null;"
        Call Bdd.EjecutarCadena(cad, 0)

        ' jubilacion and subrogacion are left out of the total; they stay 0 in this process.
        cad = "update ro_distributivo set total =  remunera_anual + decimo13 + decimo14 + aporte_pat + valor_fr + transporte + alimentacion + subs_familiar + subs_antiguedad 
        where codigo_dist = " + CStr(nPos) + " "
        Call Bdd.EjecutarCadena(cad, 0)

        ' The combos and grid are refilled from the rebuilt rows so the screen matches the new
        ' data.
        Call LlenaComboUGestion()
        Call LlenaComboRegimen()
        Call LlenaGrid()
    End Sub

    ''' <summary>
    ''' Moves the person on the selected grid row to a position chosen in a dialog: the old position
    ''' loses the cedruc and the new one receives it.
    ''' </summary>
    Private Sub CambiarCargo()
        Dim cCodCargo As Object
        Dim nFilas As Integer
        Dim cCedula As String
        Dim nCrg_ID As Double
        Dim nCodigoDist As Double
        Dim nAnio As Double

        ' Uses the row of the first selected cell; the negative check falls back to the first row.
        nFilas = GridView1.SelectedCells(0).RowIndex
        If nFilas < 0 Then nFilas = 0
        cCodCargo = GridView1.Rows(nFilas).Cells("crg_id").Value
        cCedula = GridView1.Rows(nFilas).Cells("cedula").Value.ToString.Trim

        ' The dialog receives the distribution code and returns the chosen crg_id in its Tag; a
        ' value of 0 after Val means nothing was chosen, and the routine stops.
        TH_Frm_Ingreso_Distributivo_Cargos.TxtCodigo_Dist.Text = Txtcodigo_dist.Text
        TH_Frm_Ingreso_Distributivo_Cargos.ShowDialog()
        nCrg_ID = Val(TH_Frm_Ingreso_Distributivo_Cargos.Tag)
        TH_Frm_Ingreso_Distributivo_Cargos.Close()
        If nCrg_ID = 0 Then Exit Sub
        nCodigoDist = Val(Txtcodigo_dist.Text)
        nAnio = Val(Txtanio.Text)

        ' The old position is cleared first, so that choosing the same position again still ends
        ' with the cedula assigned by the next update.
        cad = "update ro_distributivo set cedruc =  ''
            where anio = " & nAnio & " 
            and codigo_dist = " + CStr(nCodigoDist) + "
            and crg_id = " & cCodCargo & " "
        Call Bdd.EjecutarCadena(cad, 0)

        ' Single quotes are doubled so a cedula containing one cannot break the SQL literal.
        cad = "update ro_distributivo set cedruc =  '" & cCedula.Trim.Replace("'", "''") & "'
            where anio = " & nAnio & "  
            and codigo_dist = " + CStr(nCodigoDist) + " 
            and crg_id = " & nCrg_ID & " "
        Call Bdd.EjecutarCadena(cad, 0)

        Call LlenaGrid()
    End Sub

    Private Sub BtnCambiarCargo_Click(sender As Object, e As EventArgs) Handles BtnCambiarCargo.Click
        Call CambiarCargo()
    End Sub

    ''' <summary>
    ''' Closing needs a saved record, meaning a nonzero TxtPk. Mode 1 runs the budget-side close;
    ''' any other mode marks the staff side closed so that the budget side can assign partidas.
    ''' </summary>
    Private Sub BtnCerrarDistributivo_Click(sender As Object, e As EventArgs) Handles BtnCerrarDistributivo.Click
        If Val(TxtPk.Text) = 0 Then Exit Sub

        If nParametro = 1 Then
            Call CerrarDistributivoPresupuesto()
        Else
            ' A result of 7, the standard No result of a message box, cancels without changing
            ' anything.
            If Mensajes("Se cerará el Distributivo para que Presupuesto asigne Partidas Presupuestarias, desea continuar?", 1) = 7 Then Exit Sub
            cad = "update ro_distributivo_cab set cerrado_tthh = 1
        where codigo_dist = " & CStr(Val(TxtPk.Text)) & " "
            Call Bdd.EjecutarCadena(cad, 0)

            ' Reloads the record so the closed flag and the controls reflect the update.
            ConsultarDatos(Val(TxtPk.Text))
        End If
    End Sub

    ''' <summary>
    ''' After a search in budget mode, the partida buttons are enabled only while the budget side is
    ''' still open.
    ''' </summary>
    Private Sub BtnBuscarPresu_Click(sender As Object, e As EventArgs) Handles BtnBuscarPresu.Click
        Call Buscar()
        If nParametro = 1 Then
            If ChkCerradoPresu.Checked = False Then
                BtnBuscarPresu.Enabled = True
                BtnBuscarPartida.Enabled = True
                BtnDevolverTTHH.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Asks for one budget line and applies it to every selected grid row that has a positive
    ''' crg_id, then rebuilds that position's breakdown by item.
    ''' </summary>
    Private Sub BtnBuscarPartida_Click(sender As Object, e As EventArgs) Handles BtnBuscarPartida.Click
        Dim nCodigo_dist As Double
        Dim nFilas As Integer
        Dim i As Integer
        Dim nAnio As Double
        Dim cPartidaPresu As String
        Dim nCrg_ID As Double

        If Val(TxtPk.Text) = 0 Then Exit Sub
        nCodigo_dist = Val(Txtcodigo_dist.Text)
        nAnio = Val(Txtanio.Text)
        ' TxtTipoPresu is set to 1 before the dialog opens; the chosen partida comes back in the
        ' dialog's Tag, and an empty Tag is treated as cancelled.
        Pr_Frm_Buscar_Partida_Presupuestaria.TxtTipoPresu.Text = 1
        Pr_Frm_Buscar_Partida_Presupuestaria.ShowDialog()
        cPartidaPresu = Pr_Frm_Buscar_Partida_Presupuestaria.Tag.ToString.Trim
        Pr_Frm_Buscar_Partida_Presupuestaria.Close()
        If cPartidaPresu.Trim.Length = 0 Then Exit Sub

        ' Walks every row and acts only on the selected ones, so a multi-row selection gets the
        ' same partida in one pass.
        nFilas = GridView1.Rows.Count - 1
        For i = 0 To nFilas
            If GridView1.Rows(i).Selected Then
                ' Skips rows without a crg_id value, such as the grid's empty new row; Val then
                ' turns the value into a number that must be positive.
                If GridView1.Rows(i).Cells("crg_id").Value <> Nothing Then
                    nCrg_ID = Val(GridView1.Rows(i).Cells("crg_id").Value.ToString)

                    If nCrg_ID > 0 Then
                        cad = "update ro_distributivo set partida =  '" & cPartidaPresu.Replace("'", "''") & "'   
                        where anio = " & nAnio & "  
                        and crg_id = " + CStr(nCrg_ID) + " 
                        and codigo_dist = " & nCodigo_dist & " "
                        Call Bdd.EjecutarCadena(cad, 0)

                        ' Updates the grid cell directly instead of reloading, which keeps the
                        ' user's selection while the loop runs.
                        GridView1.Rows(i).Cells("partida").Value = cPartidaPresu.Trim

                        ' Runs after the partida update, so the breakdown is rebuilt from the row
                        ' just written.
                        Call ProcesaCargosPartidad(cPartidaPresu, nCrg_ID)
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Splits the budget line around its classifier segment and then writes nine breakdown rows for
    ''' one position. Each row replaces the classifier with a fixed item code and carries one cost
    ''' column of that position's ro_distributivo row. Existing breakdown rows for the position are
    ''' deleted first, so rerunning replaces them.
    ''' </summary>
    Private Sub ProcesaCargosPartidad(sPartida As String, nCrgID As Double)
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim cCodTipo As String
        Dim nCodigo_dist As Double
        Dim nAnio As Double
        Dim cPartidaClasifica As String
        Dim cPartidaPresu As String
        Dim cCodPar(,) As String
        Dim nPosIniPar As Integer
        Dim nPosFinPar As Integer
        Dim cPartidaEditada As String
        Dim cTipoIngreso As String
        Dim cClasifica As String
        Dim cCodTipoJubilacion1 As String
        Dim cCodTipoJubilacion2 As String
        Dim cCodTipoOtrasRemune1 As String
        Dim cCodTipoOtrasRemune2 As String
        Dim cCodTipoAportePatr As String
        Dim cCodTipoSubrogacion As Object
        Dim cCodTipoRbaTransporte As Object
        Dim cCodTipoRbaAlimentacion As String
        Dim cCodTipoSubsFamiliar As String
        Dim nValorCielo As Double

        nCodigo_dist = Val(Txtcodigo_dist.Text)
        nAnio = Val(Txtanio.Text)

        ' Gets the start and end of the classifier segment for level 2. The start is made
        ' zero-based here because Substring counts from 0.
        Call Bdd.RetornaPosicionClasificadorNew(2, nPosIniPar, nPosFinPar)
        nPosIniPar = nPosIniPar - 1
        ' With a start of 5 (4 after the adjustment), the prefix is the first 4 characters and the
        ' tail begins at index 12, 8 characters later. The tail is the trimmed length minus 31
        ' characters long, so a shorter partida makes Substring throw.
        cPartidaClasifica = sPartida.Trim.Substring(0, nPosIniPar)
        cPartidaPresu = sPartida.Trim.Substring(nPosIniPar + 8, sPartida.Trim.Length - 31)

        cad = "delete from ro_distributivo_crg_prt where codigo_dist = " + CStr(nCodigo_dist) + " and anio = " & nAnio & " and crg_id = " & nCrgID & " "
        Call Bdd.EjecutarCadena(cad, 0)

        ' Reads the costed row of this position. Rows(0) below requires that Procesar has already
        ' inserted it, or the indexing throws.
        cad = "select * 
        from ro_distributivo 
        where codigo_dist = " + CStr(nCodigo_dist) + " 
        and anio = " & nAnio & " 
        and crg_id = " & nCrgID & " "
        RsTmp = Bdd.RetornaTabla(cad)

        ' Item codes, each paired with the cost column read in the block that follows its
        ' assignment.
        cCodTipoJubilacion1 = "51.01.05"
        cCodTipoJubilacion2 = "51.02.03"
        cCodTipoOtrasRemune1 = "51.02.04"
        cCodTipoOtrasRemune2 = "51.06.01"
        cCodTipoAportePatr = "51.06.02"
        cCodTipoSubrogacion = "51.03.04"
        cCodTipoRbaTransporte = "51.03.06"
        cCodTipoRbaAlimentacion = "51.04.01"
        cCodTipoSubsFamiliar = "51.04.08"
        cPartidaEditada = ""

        ' j starts at the Integer default of 0, so the nine rows get sequence numbers 1 to 9 in
        ' the order written here.
        cTipoIngreso = cCodTipoJubilacion1
        cPartidaEditada = cPartidaClasifica + cTipoIngreso + cPartidaPresu
        j = j + 1
        ' Item assignment fails if the column is null; Procesar zeroes these columns beforehand.
        nValorCielo = RsTmp.Rows(0).Item("remunera_anual")
        cCodPar = New String(,) {{CStr(nCodigo_dist), CStr(nAnio), CStr(nCrgID), cPartidaEditada, CStr(nValorCielo), CStr(j), cTipoIngreso}}
        Call InsertaRegistroCrgPrt(cCodPar)

        cTipoIngreso = cCodTipoJubilacion2
        cPartidaEditada = cPartidaClasifica + cTipoIngreso + cPartidaPresu
        j = j + 1
        nValorCielo = RsTmp.Rows(0).Item("decimo13")
        cCodPar = New String(,) {{CStr(nCodigo_dist), CStr(nAnio), CStr(nCrgID), cPartidaEditada, CStr(nValorCielo), CStr(j), cTipoIngreso}}
        Call InsertaRegistroCrgPrt(cCodPar)

        cTipoIngreso = cCodTipoOtrasRemune1
        cPartidaEditada = cPartidaClasifica + cTipoIngreso + cPartidaPresu
        j = j + 1
        nValorCielo = RsTmp.Rows(0).Item("decimo14")
        cCodPar = New String(,) {{CStr(nCodigo_dist), CStr(nAnio), CStr(nCrgID), cPartidaEditada, CStr(nValorCielo), CStr(j), cTipoIngreso}}
        Call InsertaRegistroCrgPrt(cCodPar)

        cTipoIngreso = cCodTipoOtrasRemune2
        cPartidaEditada = cPartidaClasifica + cTipoIngreso + cPartidaPresu
        j = j + 1
        nValorCielo = RsTmp.Rows(0).Item("aporte_pat")
        cCodPar = New String(,) {{CStr(nCodigo_dist), CStr(nAnio), CStr(nCrgID), cPartidaEditada, CStr(nValorCielo), CStr(j), cTipoIngreso}}
        Call InsertaRegistroCrgPrt(cCodPar)

        cTipoIngreso = cCodTipoAportePatr
        cPartidaEditada = cPartidaClasifica + cTipoIngreso + cPartidaPresu
        j = j + 1
        nValorCielo = RsTmp.Rows(0).Item("valor_fr")
        cCodPar = New String(,) {{CStr(nCodigo_dist), CStr(nAnio), CStr(nCrgID), cPartidaEditada, CStr(nValorCielo), CStr(j), cTipoIngreso}}
        Call InsertaRegistroCrgPrt(cCodPar)

        cTipoIngreso = cCodTipoSubrogacion
        cPartidaEditada = cPartidaClasifica + cTipoIngreso + cPartidaPresu
        j = j + 1
        nValorCielo = RsTmp.Rows(0).Item("transporte")
        cCodPar = New String(,) {{CStr(nCodigo_dist), CStr(nAnio), CStr(nCrgID), cPartidaEditada, CStr(nValorCielo), CStr(j), cTipoIngreso}}
        Call InsertaRegistroCrgPrt(cCodPar)

        cTipoIngreso = cCodTipoRbaTransporte
        cPartidaEditada = cPartidaClasifica + cTipoIngreso + cPartidaPresu
        j = j + 1
        nValorCielo = RsTmp.Rows(0).Item("alimentacion")
        cCodPar = New String(,) {{CStr(nCodigo_dist), CStr(nAnio), CStr(nCrgID), cPartidaEditada, CStr(nValorCielo), CStr(j), cTipoIngreso}}
        Call InsertaRegistroCrgPrt(cCodPar)

        cTipoIngreso = cCodTipoRbaAlimentacion
        cPartidaEditada = cPartidaClasifica + cTipoIngreso + cPartidaPresu
        j = j + 1
        nValorCielo = RsTmp.Rows(0).Item("subs_familiar")
        cCodPar = New String(,) {{CStr(nCodigo_dist), CStr(nAnio), CStr(nCrgID), cPartidaEditada, CStr(nValorCielo), CStr(j), cTipoIngreso}}
        Call InsertaRegistroCrgPrt(cCodPar)

        cTipoIngreso = cCodTipoSubsFamiliar
        cPartidaEditada = cPartidaClasifica + cTipoIngreso + cPartidaPresu
        j = j + 1
        nValorCielo = RsTmp.Rows(0).Item("subs_antiguedad")
        cCodPar = New String(,) {{CStr(nCodigo_dist), CStr(nAnio), CStr(nCrgID), cPartidaEditada, CStr(nValorCielo), CStr(j), cTipoIngreso}}
        Call InsertaRegistroCrgPrt(cCodPar)
    End Sub

    ''' <summary>
    ''' Writes one breakdown row taken from the first row of the array. Fields are: code, year,
    ''' crg_id, partida, amount, sequence and item code.
    ''' </summary>
    Private Sub InsertaRegistroCrgPrt(vDatos(,) As String)
        Try
            Dim AnioPar, CodDev, codmis, nNumDoc, nValor, nSecuencia, nValorClasifica
            Dim cCodigo, cDetalle, Fecha, cTipoIngreso
            Dim i As Integer

            i = 0
            ' Val turns each text field back into a number; the amount was formatted by CStr, so
            ' it must survive that round trip through text.
            nValorClasifica = Val(vDatos(i, 0))
            AnioPar = Val(vDatos(i, 1))
            codmis = Val(vDatos(i, 2))
            cCodigo = vDatos(i, 3).Trim.Replace("'", "''")
            nNumDoc = Val(vDatos(i, 4))
            nValor = Val(vDatos(i, 5))
            cTipoIngreso = vDatos(i, 6).Trim
            cTipoIngreso = cTipoIngreso.ToString.Substring(0, 1) & "." & cTipoIngreso

            ' Zero and negative amounts are not written, so positions without a benefit get no
            ' breakdown row for it. valor_total receives the amount and tipo receives the sequence
            ' number.
            If nNumDoc > 0 Then
                cad = "insert into ro_distributivo_crg_prt(codigo_dist, anio, crg_id, clasificador, partida, valor_total, tipo) 
                values(" & nValorClasifica & ", " & AnioPar & ", " & codmis & ", '" & cTipoIngreso & "',  '" & cCodigo & "', " & nNumDoc & ", " & nValor & ")"
                Call Bdd.EjecutarCadena(cad, 0)
            End If

        Catch ex As Exception
            ' Any failure, such as a malformed field or a database error, is shown to the user and
            ' swallowed, so the caller goes on with the next item.
            Mensajes(ex.Message, 0)
        End Try
    End Sub


End Class
