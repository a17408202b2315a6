' Maintains the rows of a salary distribution (ro_distributivo) while it is being reformed, and
' pushes the approved salaries back into the payroll tables. ProcesarCargosNuevos adds rows for
' one position ID through a fixed sequence of SQL statements: inserts, then updates, then null
' cleanup, then totals. Each step reads columns that the earlier steps fill, so their order
' matters. AprobarReforma first writes every row's salary into rodatper and rocargos through
' ActualizarDatosNomina_Reforma, then marks the header approved. All statements are built in the
' shared cad string and run through EjecutarCadena or RetornaTabla.
Imports Npgsql
Imports NpgsqlTypes

Imports PrilaTor.Modulo_Nomina
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Partial Public Class TH_Frm_Ingreso_Distributivo
    Inherits FrmClase

    ''' <summary>
    ''' Both inserts always run for the given crg_id. A position held by active employees therefore
    ''' gets one row per such employee, with cedruc set, plus one row with an empty cedruc taken
    ''' from rocargos. Every later statement is limited to this codigo_dist and crg_id, so rows that
    ''' already exist in the distribution are left untouched.
    ''' </summary>
    Private Sub ProcesarCargosNuevos(ByVal nCrgIdNew As Integer)

        Dim dblSBU As Double

        Dim nCoddist As Double

        ' Val gives 0 for empty or non-numeric text, so a blank SBU box makes decimo14 and sbu
        ' zero in the new rows.
        dblSBU = Val(TxtSBU.Text)
        nCoddist = Val(TxtPk.Text)

        ' The insert has no column list, so the select's column order must match ro_distributivo
        ' exactly. Annual pay is suelunif * 12, and aporte_pat is suelunif * porcen_ap * 12; for
        ' example, 500 at 0.10 gives 600.00. Each roformulas subquery must find at most one
        ' flagged row, because PostgreSQL raises an error if a scalar subquery returns more than
        ' one. A missing row yields null, which the cleanup step later turns into 0.
        cad = "insert into ro_distributivo
        select 
        " & nCoddist & " as codigo_dist,
        " & vgAnio & " as anio, 
        a.crg_id,
        b.departamento,
        case when c.nom_cue is null or c.nom_cue = '' then '_SIN UNIDAD DE GESTION' else c.nom_cue end  as u_gestion, 
        a.cedruc,
        a.regimen as cod_regimen,
        d.descrip as regimen, 
        '' as partida, 
        12 as nro_meses,
        a.suelunif,
        (a.suelunif * 12) as remunera_anual,
        (a.suelunif) as decimo13,
        (" & dblSBU & ") as decimo14,
        d.cupocre1 as porcen_ap,
        cast(((a.suelunif * d.cupocre1) * 12) as numeric(14,2)) as aporte_pat,
        (select valor from roformulas where es_fr = 1) as porcen_fr,
        cast((a.suelunif * 12) * (select valor from roformulas where es_fr = 1) as numeric(14,2)) as valor_fr,
        cast((select valor from roformulas where dias_habiles = 1) as numeric(14,2)) as dias_habiles,
        cast((select valor from roformulas where valor_transporte = 1) as numeric(14,2)) as valor_transporte,
        0 as transporte ,
        cast((select valor from roformulas where valor_alimentacion = 1) as numeric(14,2)) as valor_alimentacion,
	    0 as alimentacion,
        cast((" & dblSBU & ") as numeric(14,2)) as sbu,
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
        and a.crg_id = " & nCrgIdNew & "
        order by 1, 3;"
        EjecutarCadena(cad, 0)

        ' Uses the same formulas as the employee insert, but takes the salary from
        ' rocargos.sueldo. The empty cedruc means the dependents update below matches this row
        ' only if rodatper_v has a row with an empty cedruc.
        cad = "insert into ro_distributivo 
        select 
        " & nCoddist & " as codigo_dist,
        " & vgAnio & " as anio, 
        a.crg_id,
        a.departamento, 
        case when b.nom_cue is null or b.nom_cue = '' then '_SIN UNIDAD DE GESTION' else b.nom_cue end  as u_gestion, 
        '' as cedruc,
        a.regimen as cod_regimen,
        d.descrip as regimen, 
        '' as partida,
        12 as nro_meses,
        a.sueldo as suelunif,
        (a.sueldo * 12) as remunera_anual,
        (a.sueldo) as decimo13,
        (" & dblSBU & ") as decimo14,
        d.cupocre1 as porcen_ap,
        cast(((a.sueldo * d.cupocre1) * 12) as numeric(14,2)) as aporte_pat,
        (select valor from roformulas where es_fr = 1) as porcen_fr,
        cast((a.sueldo * 12) * (select valor from roformulas where es_fr = 1) as numeric(14,2)) as valor_fr,
       cast((select valor from roformulas where dias_habiles = 1) as numeric(14,2)) as dias_habiles,
        cast((select valor from roformulas where valor_transporte = 1) as numeric(14,2)) as valor_transporte,
        0 as transporte ,
        cast((select valor from roformulas where valor_alimentacion = 1) as numeric(14,2)) as valor_alimentacion,
	    0 as alimentacion,
        cast((" & dblSBU & ") as numeric(14,2)) as sbu,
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
        where a.crg_id = " & nCrgIdNew & "
        order by 1, 2;"
        EjecutarCadena(cad, 0)

        ' Copies dependents and years of service from rodatper_v by cedruc. nro_cargas_d is filled
        ' here but not used in any amount below.
        cad = "update ro_distributivo set 
        nro_cargas = rodatper_v.cargas_famil, 
        nro_cargas_d = rodatper_v.cargas_famil2, 
        nro_anios = cast(rodatper_v.anios_antiguedad as numeric(3))
        from rodatper_v 
        where rodatper_v.cedruc = ro_distributivo.cedruc
        and  ro_distributivo.codigo_dist = " & nCoddist & "
        and ro_distributivo.crg_id = " & nCrgIdNew & " ;"
        EjecutarCadena(cad, 0)

        ' Only rows with codigo_trabajo = 1 get these allowances; all others get 0. For example,
        ' 22 working days at a transport value of 2.00 gives 22 * 2 * 12 = 528. An SBU of 460 at
        ' 0.05 with 2 dependents gives 460 * 0.05 * 2 * 12 = 552. Any null input makes that result
        ' null until the next step.
        cad = "update ro_distributivo set 
        transporte = case when codigo_trabajo = 1 then (dias_habiles * valor_transporte) * 12 else 0 end, 
        alimentacion = case when codigo_trabajo = 1 then (dias_habiles * valor_alimentacion) * 12 else 0 end, 
        subs_familiar = case when codigo_trabajo = 1 then ((sbu * porcen_sub_famil) * nro_cargas) * 12 else 0 end , 
        subs_antiguedad = case when codigo_trabajo = 1 then ((suelunif * porcen_sub_antig) * nro_anios) * 12 else 0 end 
        where codigo_dist = " & nCoddist & " 
        and ro_distributivo.crg_id = " & nCrgIdNew & " "
        EjecutarCadena(cad, 0)

        ' Sets every null amount or rate to 0, one statement per column, all sent as one batch.
        ' Without this step, a single null term would make the total below null, because SQL
        ' addition with a null gives null.
        cad = "update ro_distributivo set decimo13 = 0 where codigo_dist = " & nCoddist & " and decimo13 is null and crg_id = " & nCrgIdNew & "  ;
        update ro_distributivo set decimo14 = 0 where codigo_dist = " & nCoddist & " and decimo14 is null and crg_id = " & nCrgIdNew & ";
        update ro_distributivo set porcen_ap = 0 where codigo_dist = " & nCoddist & " and porcen_ap is null and crg_id = " & nCrgIdNew & ";
        update ro_distributivo set aporte_pat = 0 where codigo_dist = " & nCoddist & " and aporte_pat is null and crg_id = " & nCrgIdNew & ";
        update ro_distributivo set porcen_fr = 0 where codigo_dist = " & nCoddist & " and porcen_fr is null and crg_id = " & nCrgIdNew & ";
        update ro_distributivo set valor_fr = 0 where codigo_dist = " & nCoddist & " and valor_fr is null and crg_id = " & nCrgIdNew & ";
        update ro_distributivo set dias_habiles = 0 where codigo_dist = " & nCoddist & " and dias_habiles is null and crg_id = " & nCrgIdNew & ";
        update ro_distributivo set valor_transporte = 0 where codigo_dist = " & nCoddist & " and valor_transporte is null and crg_id = " & nCrgIdNew & ";
        update ro_distributivo set transporte = 0 where codigo_dist = " & nCoddist & " and transporte is null and crg_id = " & nCrgIdNew & ";
        update ro_distributivo set valor_alimentacion = 0 where codigo_dist = " & nCoddist & " and valor_alimentacion is null and crg_id = " & nCrgIdNew & ";
        update ro_distributivo set alimentacion = 0 where codigo_dist = " & nCoddist & " and alimentacion is null and crg_id = " & nCrgIdNew & ";
        update ro_distributivo set sbu = 0 where codigo_dist = " & nCoddist & " and sbu is null and crg_id = " & nCrgIdNew & ";
        update ro_distributivo set porcen_sub_famil = 0 where codigo_dist = " & nCoddist & " and porcen_sub_famil is null and crg_id = " & nCrgIdNew & ";
        update ro_distributivo set nro_cargas = 0 where codigo_dist = " & nCoddist & " and nro_cargas is null and crg_id = " & nCrgIdNew & ";
        update ro_distributivo set nro_cargas_d = 0 where codigo_dist = " & nCoddist & " and nro_cargas_d is null and crg_id = " & nCrgIdNew & ";
        update ro_distributivo set subs_familiar = 0 where codigo_dist = " & nCoddist & " and subs_familiar is null and crg_id = " & nCrgIdNew & ";
        update ro_distributivo set nro_anios = 0 where codigo_dist = " & nCoddist & " and nro_anios is null and crg_id = " & nCrgIdNew & ";
        update ro_distributivo set porcen_sub_antig = 0 where codigo_dist = " & nCoddist & " and porcen_sub_antig is null and crg_id = " & nCrgIdNew & ";
        update ro_distributivo set subs_antiguedad = 0 where codigo_dist = " & nCoddist & " and subs_antiguedad is null and crg_id = " & nCrgIdNew & ";
        update ro_distributivo set jubilacion = 0 where codigo_dist = " & nCoddist & " and jubilacion is null and crg_id = " & nCrgIdNew & ";
        update ro_distributivo set subrogacion = 0 where codigo_dist = " & nCoddist & " and subrogacion is null and crg_id = " & nCrgIdNew & ";
        update ro_distributivo set total = 0 where codigo_dist = " & nCoddist & " and total is null and crg_id = " & nCrgIdNew & ";
        update ro_distributivo set codigo_trabajo = 0 where codigo_dist = " & nCoddist & " and codigo_trabajo is null and crg_id = " & nCrgIdNew & ";"

        EjecutarCadena(cad, 0)

        ' Adds annual pay, both bonuses, employer contribution, fondo amount and the four
        ' allowances. jubilacion and subrogacion stay out of the sum. For example, 6000 + 500 +
        ' 460 + 600 + 500 + 528 + 0 + 552 + 0 = 9140.
        cad = "update ro_distributivo set total =  remunera_anual + decimo13 + decimo14 + aporte_pat + valor_fr + transporte + alimentacion + subs_familiar + subs_antiguedad 
        where codigo_dist = " & nCoddist & " and crg_id = " & nCrgIdNew & " "

        EjecutarCadena(cad, 0)

    End Sub

    ''' <summary>
    ''' Does nothing until the distribution has a key. The search dialog returns the chosen
    ''' department code in its Tag, and an empty Tag is taken as no choice.
    ''' </summary>
    Private Sub BtnCambiaUnidad_Click(sender As Object, e As EventArgs) Handles BtnCambiaUnidad.Click
        If Val(TxtPk.Text) = 0 Then Exit Sub

        TH_Frm_Buscar_Unidad_Gestion.ShowDialog()

        If TH_Frm_Buscar_Unidad_Gestion.Tag.ToString.Trim.Length = 0 Then Exit Sub

        ' Uses the row of the first selected cell. A negative index is clamped to the first row.
        Dim indice As Integer = GridView1.SelectedCells(0).RowIndex
        Dim nCrgId
        Dim strDepartamento
        Dim strUnidadGestion

        If indice < 0 Then
            indice = 0
        End If

        nCrgId = GridView1.Rows(Val(indice)).Cells("crg_id").Value
        strDepartamento = TH_Frm_Buscar_Unidad_Gestion.Tag
        strUnidadGestion = RetornaNombreUnidadG(strDepartamento)

        ' Changes department and unit name for every row of that position in the distribution,
        ' including both the employee rows and the position row. Single quotes are doubled so the
        ' names stay valid SQL literals. The grid is then reloaded to show the change.
        cad = "update ro_distributivo set departamento = '" & Convert.ToString(strDepartamento).Replace("'", "''") & "', U_GESTION = '" & Convert.ToString(strUnidadGestion).Replace("'", "''") & "'
        where codigo_dist = " & Val(Txtcodigo_dist.Text) & "
        and crg_id = " & nCrgId & ";"
        EjecutarCadena(cad, 0)

        LlenaGrid()


    End Sub

    ''' <summary>
    ''' A reply of 7 from Mensajes cancels. Salaries are written out before the header is flagged,
    ''' so the flag is only set once the salary loop has finished. ConsultarDatos then reloads the
    ''' form.
    ''' </summary>
    Private Sub AprobarReforma()
        If Mensajes("Se aprobará la reforma del Distributivo. Una vez Aprobado no se podrá realizar la reversión, desea continuar?", 1) = 7 Then Exit Sub

        'Actualizar los sueldos
        ActualizarDatosNomina_Reforma(Val(TxtPk.Text))

        ' Sets aprobado and aprobado_ref to 3 together, for the whole distribution header.
        cad = "update ro_distributivo_cab set aprobado = 3, aprobado_ref = 3
        where codigo_dist = " & Val(TxtPk.Text) & " "
        EjecutarCadena(cad, 0)

        Call ConsultarDatos(Val(TxtPk.Text))

    End Sub

    ''' <summary>
    ''' Walks every row of the distribution in crg_id order. When cedruc is not empty,
    ''' rodatper.suelunif is updated for that cedruc. rocargos sueldo and sueldoiess are updated for
    ''' every row. When several rows share a crg_id, each one overwrites rocargos in turn, so the
    ''' last row read for that crg_id sets the final value.
    ''' </summary>
    Private Sub ActualizarDatosNomina_Reforma(ByVal nCodigoDis As Double)

        Dim i
        Dim nReg
        Dim nCrgId
        Dim strCedruc

        Dim dblSueldo As Double

        cad = "select a.crg_id, a.cedruc, a.suelunif, a.decimo14
        from ro_distributivo a
        where a.codigo_dist = " & nCodigoDis & "
        order by 1;"

        ' An empty result exits before the progress label is shown.
        RsTmp = RetornaTabla(cad)

        If RsTmp.Rows.Count = 0 Then
            Exit Sub
        End If

        nReg = RsTmp.Rows.Count

        ' The label shows "done/total" and is updated after each row finishes. It is hidden again
        ' once the loop ends.
        LblActualizaReforma.Text = "0/0"
        LblActualizaReforma.Visible = True

        For i = 0 To (nReg - 1)

            nCrgId = Val(RsTmp.Rows(i).Item("crg_id").ToString)
            strCedruc = RsTmp.Rows(i).Item("cedruc").ToString.Trim

            dblSueldo = Nvl(RsTmp.Rows(i).Item("suelunif").ToString, 0)

            If strCedruc.ToString.Trim.Length > 0 Then
                ' InvariantCulture makes the decimal separator a point. For example, 1250.5 is
                ' written as "1250.5", not "1250,5", which would break the SQL under a
                ' comma-decimal locale.
                cad = "update rodatper set suelunif = " & dblSueldo.ToString(System.Globalization.CultureInfo.InvariantCulture) & " where cedruc = '" & strCedruc.ToString.Replace("'", "''") & "'"
                EjecutarCadena(cad, 0)
            End If

            cad = "update rocargos set sueldo = " & dblSueldo.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", sueldoiess = " & dblSueldo.ToString(System.Globalization.CultureInfo.InvariantCulture) & " where crg_id = " & nCrgId & " "
            EjecutarCadena(cad, 0)

            LblActualizaReforma.Text = "" & (i + 1) & "/" & nReg & ""
        Next

        LblActualizaReforma.Visible = False

    End Sub

End Class
