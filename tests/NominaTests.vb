''' <summary>
''' Exercises the staff-plan workflow across the human-resources and budget menus, which open the
''' same form class, and then several payroll report and attendance forms. Each test seeds its own
''' rows keyed by a base number, so tests and reruns do not collide. Helpers wrap the repeated grid
''' edits, plan creation and plan searches. Dialog choices are queued with AlElegir, AlAbrir or
''' AlBuscar before the click that opens the dialog, and that order must be kept. After each UI step
''' the tests read the database directly and compare it with worked values.
''' </summary>
Public Class NominaTests

    ''' <summary>
    ''' Datos propios de un distributivo: un régimen, dos unidades de gestión, tres cargos (el
    ''' tercero vacante) y dos empleados. nBase separa los datos de cada prueba.
    ''' </summary>
    Private Sub DatosDistributivo(nBase As Integer)
        ' Unit codes come from nBase, e.g. 131 gives H131.01 and H131.02. Only the third cargo
        ' goes to the second unit.
        Dim sU1 = "H" & nBase & ".01", sU2 = "H" & nBase & ".02"
        ' nBase Mod 1000 is the regimen code. Every insert here is preceded by a delete on the
        ' same keys, so a test can rerun over leftover rows. The 0.1115 stored on the regimen
        ' equals the rate used in the employer contribution check.
        Ejecuta("delete from tablas where codemp = '0004' and codtab = 88 and codigo = @p0", nBase Mod 1000)
        Ejecuta("insert into tablas (codemp, codtab, codigo, ucodemp, descrip, cupocre1, tipocli, tipocta) values ('0004', 88, @p0, '0004', @p1, 0.1115, 1, 0)", nBase Mod 1000, "LOSEP " & nBase)
        Ejecuta("delete from roplacta where cuenta in (@p0, @p1)", sU1, sU2)
        Ejecuta("insert into roplacta (codemp, anio, cuenta, nom_cue, niv_cue, ult_cue) values ('0004', @p0, @p1, @p2, 1, 'S'), ('0004', @p0, @p3, @p4, 1, 'S')", vgAnio, sU1, "UNIDAD " & nBase & " UNO", sU2, "UNIDAD " & nBase & " DOS")
        ' Cargo ids are nBase*10+i, so base 131 owns 1311 to 1319. The range delete also removes
        ' extra cargos a previous run added, such as 1314.
        Ejecuta("delete from rocargos where crg_id between @p0 and @p0 + 9", nBase * 10)
        For i = 1 To 3
            ' Salaries are 700+100*i, giving 800, 900 and 1000, and sueldo and sueldoiess get the
            ' same value.
            Ejecuta("insert into rocargos (codemp, crg_id, nombre, departamento, sueldo, sueldoiess, regimen) values ('0004', @p0, @p1, @p2, @p3, @p3, @p4)",
                    nBase * 10 + i, "CARGO " & nBase & "-" & i, If(i = 3, sU2, sU1), 700 + 100 * i, nBase Mod 1000)
        Next
        ' Employee ids are 99, then nBase, then a five-digit sequence, e.g. 9913100001, all
        ' matched by the like pattern.
        Ejecuta("delete from rodatper where cedruc like @p0", "99" & nBase & "%")
        ' The two active employees hold cargos 1 and 2 with salaries 800 and 900, which leaves
        ' cargo 3 vacant.
        Ejecuta("insert into rodatper (codemp, cedruc, descrip, estado, crg_id, regimen, suelunif, fec_ini) values ('0004', @p0, @p1, 1, @p2, @p3, 800, '2020-01-01'), ('0004', @p4, @p5, 1, @p6, @p3, 900, '2024-01-01')",
                "99" & nBase & "00001", "ALVAREZ " & nBase & " ANA", nBase * 10 + 1, nBase Mod 1000, "99" & nBase & "00002", "BRAVO " & nBase & " LUIS", nBase * 10 + 2)
    End Sub

    ''' <summary>
    ''' Scans the grid for the row whose crg_id cell equals nCrgId. A null cell turns into "" and
    ''' Val gives 0. The result is -1 when no row matches.
    ''' </summary>
    Private Function Fila(g As DataGridView, nCrgId As Integer) As Integer
        For Each r As DataGridViewRow In g.Rows
            If Val(r.Cells("crg_id").Value & "") = nCrgId Then Return r.Index
        Next
        Return -1
    End Function

    ''' <summary>Escribe en una celda como el usuario: entra, teclea y sale.</summary>
    Private Sub EditaCelda(g As DataGridView, nFila As Integer, sColumna As String, sValor As String)
        ' Making the cell current first is what lets BeginEdit open an editor on it.
        g.CurrentCell = g.Rows(nFila).Cells(sColumna)
        ' Asserting BeginEdit makes a read-only or refused cell fail here, instead of silently
        ' leaving the old value.
        Assert.True(g.BeginEdit(True))
        g.EditingControl.Text = sValor
        ' EndEdit commits the typed text. The database checks after each call rely on the form
        ' having handled that commit.
        g.EndEdit()
    End Sub

    ''' <summary>Talento Humano crea el distributivo, lo procesa y lo graba (04.003.001).</summary>
    Private Function NuevoDistributivo(frm As TH_Frm_Ingreso_Distributivo) As Integer
        ' Nuevo puts the next plan code in Txtcodigo_dist. The header is saved, reopened for
        ' editing and only then processed, the same order in every test that builds a plan.
        frm.CmdNuevo.PerformClick()
        Dim nCodigo = CInt(Val(frm.Txtcodigo_dist.Text))
        frm.TxtObservacion.Text = "DISTRIBUTIVO " & nCodigo
        frm.CmdGrabar.PerformClick()
        frm.CmdEditar.PerformClick()
        frm.BtnProcesar.PerformClick()
        Return nCodigo
    End Function

    <Fact>
    Public Sub DistributivoSeProcesaEditaYCierraParaPresupuesto()
        Entorno.Inicia()
        ' Base 131 gives cargos 1311 to 1313, employee 9913100001 in 1311 and 9913100002 in 1312.
        DatosDistributivo(131)
        ' The family loads set here must come through processing into nro_cargas and nro_cargas_d.
        Ejecuta("update rodatper set cargas_famil = 2, cargas_famil2 = 1 where cedruc = '9913100001'")
        Dim frm = CType(AbreMenu("04.003.001"), TH_Frm_Ingreso_Distributivo)
        Dim nCodigo = NuevoDistributivo(frm)
        Assert.True(nCodigo > 0)
        Assert.Equal("DISTRIBUTIVO " & nCodigo, Valor("select trim(observacion) from ro_distributivo_cab where codigo_dist = @p0", nCodigo))

        ' Ocupados desde rodatper, vacante desde rocargos; aporte patronal 800 * 0.1115 * 12, fondo de
        ' reserva 9600 * 0.0833, décimo cuarto el SBU y transporte 22 días * 1 * 12 (roformulas); las
        ' cargas familiares de rodatper.
        Dim Rs = Consulta("select crg_id, trim(cedruc) as cedruc, suelunif, remunera_anual, aporte_pat, valor_fr, decimo14, transporte, nro_cargas, nro_cargas_d from ro_distributivo where codigo_dist = @p0 and crg_id between 1311 and 1319 order by 1", nCodigo)
        ' Three rows: the two occupied cargos plus the vacant 1313.
        Assert.Equal(3, Rs.Rows.Count)
        Assert.Equal("9913100001", Rs.Rows(0)("cedruc"))
        Assert.Equal({2D, 1D}, {CDec(Rs.Rows(0)("nro_cargas")), CDec(Rs.Rows(0)("nro_cargas_d"))})
        ' 800 a month times 12 months gives the 9600 annual pay.
        Assert.Equal(9600D, CDec(Rs.Rows(0)("remunera_anual")))
        Assert.Equal({1070.4D, 799.68D, 482D, 264D}, {CDec(Rs.Rows(0)("aporte_pat")), CDec(Rs.Rows(0)("valor_fr")), CDec(Rs.Rows(0)("decimo14")), CDec(Rs.Rows(0)("transporte"))})
        ' Rows are ordered by crg_id, so row 2 is the vacant 1313: no employee, and the cargo
        ' salary of 1000 taken from rocargos.
        Assert.Equal("", Rs.Rows(2)("cedruc"))
        Assert.Equal(1000D, CDec(Rs.Rows(2)("suelunif")))

        ' Meses fuera de 1..12: aviso, y se toma 12; luego 6 meses.
        Dim g = frm.GridView1
        Assert.Equal(2.0, Val(g.Rows(Fila(g, 1311)).Cells("nro_cargas").Value & ""))
        ' Fifteen months is refused with a warning and 12 is kept, so 900 * 12 = 10800.
        EditaCelda(g, Fila(g, 1312), "nro_meses", "15")
        Assert.Contains("El Nro. de Meses debe ser entre 1 y 12", MensajesVistos)
        Assert.Equal(10800D, CDec(Valor("select remunera_anual from ro_distributivo where codigo_dist = @p0 and crg_id = 1312", nCodigo)))
        ' Six months gives 900 * 6 = 5400.
        EditaCelda(g, Fila(g, 1312), "nro_meses", "6")
        Assert.Equal(5400D, CDec(Valor("select remunera_anual from ro_distributivo where codigo_dist = @p0 and crg_id = 1312", nCodigo)))
        ' Cambio de sueldo: la antigüedad sale del sueldo nuevo y las partes grabadas suman el total.
        EditaCelda(g, Fila(g, 1312), "suelunif", "950")
        Dim p = Consulta("select subs_antiguedad, remunera_anual + decimo13 + decimo14 + aporte_pat + valor_fr + transporte + alimentacion + subs_familiar + subs_antiguedad, total from ro_distributivo where codigo_dist = @p0 and crg_id = 1312", nCodigo).Rows(0)
        Assert.Equal({Math.Round(950 * 0.02D * CDec(Valor("select anios_antiguedad from rodatper_v where cedruc = '9913100002'")) * 6, 2), CDec(p(2))}, {CDec(p(0)), CDec(p(1))})

        ' Cambio de cargo: ALVAREZ pasa al cargo vacante 1313.
        g.CurrentCell = g.Rows(Fila(g, 1311)).Cells("cedula")
        AlElegir("TH_Frm_Ingreso_Distributivo_Cargos", "crg_id", "1313")
        frm.BtnCambiarCargo.PerformClick()
        Assert.Equal("9913100001", Valor("select trim(cedruc) from ro_distributivo where codigo_dist = @p0 and crg_id = 1313", nCodigo))
        ' The old cargo stays as a row with an empty employee id.
        Assert.Equal("", Valor("select trim(cedruc) from ro_distributivo where codigo_dist = @p0 and crg_id = 1311", nCodigo))

        ' Cambio de unidad del cargo 1312.
        g.CurrentCell = g.Rows(Fila(g, 1312)).Cells("cedula")
        ' The new unit is queued before BtnCambiaUnidad opens the unit search.
        AlElegir("TH_Frm_Buscar_Unidad_Gestion", "cuenta", "H131.02")
        frm.BtnCambiaUnidad.PerformClick()
        Assert.Equal("H131.02", Valor("select trim(departamento) from ro_distributivo where codigo_dist = @p0 and crg_id = 1312", nCodigo))

        ' Un cargo creado después del proceso se ingresa aparte.
        Ejecuta("insert into rocargos (codemp, crg_id, nombre, departamento, sueldo, sueldoiess, regimen) values ('0004', 1314, 'CARGO 131-4', 'H131.01', 1200, 1200, 131)")
        AlElegir("TH_Frm_Buscar_Cargos", "crg_id", "1314")
        frm.BtnIngresarCargo.PerformClick()
        Assert.Equal(14400D, CDec(Valor("select remunera_anual from ro_distributivo where codigo_dist = @p0 and crg_id = 1314", nCodigo)))

        ' Saving comes before closing. Closing sets cerrado_tthh to 1 and disables editing.
        frm.CmdGrabar.PerformClick()
        frm.BtnCerrarDistributivo.PerformClick()
        Assert.Equal(1D, CDec(Valor("select cerrado_tthh from ro_distributivo_cab where codigo_dist = @p0", nCodigo)))
        Assert.False(frm.CmdEditar.Enabled)

        ' The print string must end with 433, the plan code and a trailing 0, separated by #.
        Assert.EndsWith("433#" & nCodigo & "##0", Imprime(frm.CmdImprimir))
        frm.Close()
    End Sub

    ''' <summary>
    ''' Corre la acción con la estructura de gastos del año (prestcta, identifi 1) que el distributivo
    ''' supone al repartir una partida por ítems (23 caracteres antes del ítem) y una partida de hoja
    ''' con el ítem 51.01.05; al final quita la partida y repone la estructura que había.
    ''' </summary>
    Private Sub ConPartidaDeGastos(accion As Action(Of String))
        ' The year's structure rows are kept before they are deleted, so the Finally block can put
        ' them back.
        Dim Previa = Consulta("select * from prestcta where codemp = '0004' and anio = @p0 and identifi = 1", vgAnio)
        Ejecuta("delete from prestcta where codemp = '0004' and anio = @p0 and identifi = 1", vgAnio)
        ' Nine levels. The first five with their dots take 4+4+4+3+3+5 = 23 characters. Levels 6
        ' to 8 get item_aso 1 to 3, the three parts of the item.
        Dim aLon = {4, 4, 4, 3, 3, 2, 2, 2, 3}
        For i = 0 To aLon.Length - 1
            Ejecuta("insert into prestcta (codemp, anio, niv_est, identifi, ucodemp, uanio, des_est, lon_est, item_aso) values ('0004', @p0, @p1, 1, '0004', @p0, @p2, @p3, @p4)",
                    vgAnio, i + 1, "NIVEL " & (i + 1), aLon(i), If(i >= 5 And i <= 7, i - 4, 0))
        Next
        ' Matches the structure: 9132.9999.9999.999.999, then item 51.01.05, then level 9 as 999.
        Dim sPartida = "9132.9999.9999.999.999.51.01.05.999"
        Ejecuta("delete from prplacta where codemp = '0004' and anio = @p0 and cuenta = @p1", vgAnio, sPartida)
        ' A leaf account (ult_cue 'S') at level 9, so it can be picked as a partida.
        Ejecuta("insert into prplacta (codemp, anio, cuenta, identifi, ucodemp, uanio, nom_cue, ult_cue, niv_cue) values ('0004', @p0, @p1, 1, '0004', @p0, 'REMUNERACIONES H13', 'S', 9)", vgAnio, sPartida)
        Try
            accion(sPartida)
        Finally
            ' Runs even when the action fails, so a failed test still restores the structure.
            Ejecuta("delete from prplacta where codemp = '0004' and anio = @p0 and cuenta = @p1", vgAnio, sPartida)
            Ejecuta("delete from prestcta where codemp = '0004' and anio = @p0 and identifi = 1", vgAnio)
            Dim aCols = Previa.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).ToArray
            For Each r As DataRow In Previa.Rows
                ' Each saved row is inserted again with one @pN parameter per column, in snapshot
                ' column order, with values from ItemArray.
                Ejecuta("insert into prestcta (" & String.Join(", ", aCols) & ") values (" & String.Join(", ", aCols.Select(Function(c, i) "@p" & i)) & ")", r.ItemArray)
            Next
        End Try
    End Sub

    Private Sub BuscaDistributivo(frm As TH_Frm_Ingreso_Distributivo, btn As Button, nCodigo As Integer)
        ' The plan is queued in the search dialog, the given HR or budget search button opens it,
        ' and the assertion confirms the plan loaded.
        AlElegir("TH_Frm_Ingreso_Distributivo_Buscar", "codigo_dist", nCodigo.ToString)
        btn.PerformClick()
        Assert.Equal(nCodigo.ToString, frm.Txtcodigo_dist.Text)
    End Sub

    <Fact>
    Public Sub DistributivoPasaPorPresupuestoConPartidasYTalentoHumanoLoAprueba()
        Entorno.Inicia()
        DatosDistributivo(132)
        ' Base 132 gives cargos 1321 to 1323, with employee 9913200001 in 1321.
        ConPartidaDeGastos(Sub(sPartida) PasaPorPresupuestoYSeAprueba(sPartida))
    End Sub

    Private Sub PasaPorPresupuestoYSeAprueba(sPartida As String)
        Dim tthh = CType(AbreMenu("04.003.001"), TH_Frm_Ingreso_Distributivo)
        Dim nCodigo = NuevoDistributivo(tthh)
        Dim g = tthh.GridView1
        ' The employee moves to the vacant 1323 before closing, so approval later has to update
        ' rodatper.
        g.CurrentCell = g.Rows(Fila(g, 1321)).Cells("cedula")
        AlElegir("TH_Frm_Ingreso_Distributivo_Cargos", "crg_id", "1323")
        tthh.BtnCambiarCargo.PerformClick()
        tthh.CmdGrabar.PerformClick()
        tthh.BtnCerrarDistributivo.PerformClick()

        ' Presupuesto lo devuelve a Talento Humano, que lo vuelve a cerrar.
        Dim presu = CType(AbreMenu("02.005.001"), TH_Frm_Ingreso_Distributivo)
        BuscaDistributivo(presu, presu.BtnBuscarPresu, nCodigo)
        ' Returning the plan to HR clears cerrado_tthh, so HR has to close it again before budget
        ' can work on it.
        presu.BtnDevolverTTHH.PerformClick()
        Assert.Equal(0D, CDec(Valor("select cerrado_tthh from ro_distributivo_cab where codigo_dist = @p0", nCodigo)))
        BuscaDistributivo(tthh, tthh.CmdBuscar, nCodigo)
        tthh.BtnCerrarDistributivo.PerformClick()

        ' Sin partidas no se cierra.
        BuscaDistributivo(presu, presu.BtnBuscarPresu, nCodigo)
        ' Closing while cargos have no partida is refused, and cerrado_presu stays 0.
        presu.BtnCerrarDistributivo.PerformClick()
        Assert.Contains(MensajesVistos, Function(m) m.StartsWith("Existen ") And m.EndsWith("Cargos que no se han asignado Partidas Presupuestarias"))
        Assert.Equal(0D, CDec(Valor("select cerrado_presu from ro_distributivo_cab where codigo_dist = @p0", nCodigo)))

        ' Una partida para todos los cargos, con su detalle por ítem.
        presu.GridView1.SelectAll()
        ' Filters the partida dialog by the account text, runs the search when that button is
        ' visible, then selects the row and accepts.
        AlAbrir("Pr_Frm_Buscar_Partida_Presupuestaria", Sub(f)
                                                              Dim d = CType(f, Pr_Frm_Buscar_Partida_Presupuestaria)
                                                              d.ChkBuscaPor.Checked = True
                                                              d.TxtBuscaPor.Text = sPartida
                                                              If d.BtnEjecutar.Visible Then d.BtnEjecutar.PerformClick()
                                                              EligeFila(d.Grid1, "cuenta", sPartida)
                                                              d.CmdAceptar.PerformClick()
                                                          End Sub)
        presu.BtnBuscarPartida.PerformClick()
        Assert.Equal(0, CInt(Valor("select count(*) from ro_distributivo where codigo_dist = @p0 and trim(partida) = ''", nCodigo)))
        ' Assigning the partida also writes at least five per-item detail rows for the cargo.
        Dim nItems = CInt(Valor("select count(*) from ro_distributivo_crg_prt where codigo_dist = @p0 and crg_id = 1323", nCodigo))
        Assert.True(nItems >= 5)
        ' The tipo 2 row holds the same partida with item 51.01.05 replaced by 51.02.03.
        Assert.Equal(sPartida.Replace("51.01.05", "51.02.03"), Valor("select trim(partida) from ro_distributivo_crg_prt where codigo_dist = @p0 and crg_id = 1323 and tipo = 2", nCodigo))
        Dim sTotal = ""
        presu.GridView1.CurrentCell = presu.GridView1.Rows(Fila(presu.GridView1, 1323)).Cells("cedula")
        ' The handler reads the detail form's total and closes the form, so the click returns and
        ' the total can be compared with the summed valor_total.
        AlAbrir("TH_Frm_Ingreso_Distributivo_Detalle_Partidas", Sub(f)
                                                                      sTotal = CType(f, TH_Frm_Ingreso_Distributivo_Detalle_Partidas).TxtTotal.Text
                                                                      f.Close()
                                                                  End Sub)
        presu.BtnVerDetallePrt.PerformClick()
        Assert.Equal(CDec(Valor("select sum(valor_total) from ro_distributivo_crg_prt where codigo_dist = @p0 and crg_id = 1323", nCodigo)), CDec(sTotal))
        presu.BtnCerrarDistributivo.PerformClick()
        Assert.Equal(1D, CDec(Valor("select cerrado_presu from ro_distributivo_cab where codigo_dist = @p0", nCodigo)))

        ' Talento Humano lo devuelve a Presupuesto, que lo cierra otra vez; luego se aprueba.
        BuscaDistributivo(tthh, tthh.CmdBuscar, nCodigo)
        ' HR returning the plan to budget clears cerrado_presu. Budget must close it again before
        ' approval.
        tthh.BtnDevolverPresu.PerformClick()
        Assert.Equal(0D, CDec(Valor("select cerrado_presu from ro_distributivo_cab where codigo_dist = @p0", nCodigo)))
        BuscaDistributivo(presu, presu.BtnBuscarPresu, nCodigo)
        presu.BtnCerrarDistributivo.PerformClick()
        BuscaDistributivo(tthh, tthh.CmdBuscar, nCodigo)
        tthh.BtnAprobar.PerformClick()
        ' Approval sets aprobado to 3. It then copies the new cargo, the partida and that cargo's
        ' salary (1000 from 1323, not the employee's 800) into rodatper.
        Assert.Equal(3D, CDec(Valor("select aprobado from ro_distributivo_cab where codigo_dist = @p0", nCodigo)))
        Dim Emp = Consulta("select crg_id, suelunif, trim(partida) as partida from rodatper where cedruc = '9913200001'").Rows(0)
        Assert.Equal(1323D, CDec(Emp("crg_id")))
        Assert.Equal(sPartida, Emp("partida"))
        Assert.Equal(1000D, CDec(Emp("suelunif")))
        ' The vacated cargo 1321 also receives the partida.
        Assert.Equal(sPartida, Valor("select trim(partida) from rocargos where crg_id = 1321"))
        Assert.False(tthh.CmdEditar.Enabled)
        presu.Close()
        tthh.Close()
    End Sub

    <Fact>
    Public Sub ReformaAlDistributivoCambiaSueldosAlAprobarse()
        Entorno.Inicia()
        DatosDistributivo(133)
        ' Both employees get a partida, which processing must carry into ro_distributivo.
        Ejecuta("update rodatper set partida = 'PRT-133' where cedruc like '99133%'")
        ' Dos empleados en un mismo cargo: el proceso no corre.
        Ejecuta("update rodatper set crg_id = 1331 where cedruc = '9913300002'")
        Dim frm = CType(AbreMenu("04.003.002"), TH_Frm_Ingreso_Distributivo)
        ' Counted before Nuevo, so the saved reform number must be this count + 1.
        Dim nReformas = CInt(Valor("select count(*) from ro_distributivo_cab where reforma = 1"))
        frm.CmdNuevo.PerformClick()
        Assert.Contains("Desea crear la Reforma al Distributivo?", MensajesVistos)
        Dim nCodigo = CInt(Val(frm.Txtcodigo_dist.Text))
        frm.CmdGrabar.PerformClick()
        Assert.Equal((nReformas + 1).ToString, frm.Txtnro_reforma.Text)
        frm.CmdEditar.PerformClick()
        frm.BtnProcesar.PerformClick()
        ' Processing is refused with a message naming the cargo as id and name, and no detail rows
        ' are written.
        Assert.Contains(MensajesVistos, Function(m) m.StartsWith("Existen Cargos asignados a más de un Empleado") And m.Contains("1331 - CARGO 133-1"))
        Assert.Equal(0, CInt(Valor("select count(*) from ro_distributivo where codigo_dist = @p0", nCodigo)))

        Ejecuta("update rodatper set crg_id = 1332 where cedruc = '9913300002'")
        ' With one employee per cargo, processing now succeeds.
        frm.BtnProcesar.PerformClick()
        Assert.Equal("PRT-133", Valor("select trim(partida) from ro_distributivo where codigo_dist = @p0 and crg_id = 1332", nCodigo))
        Dim g = frm.GridView1
        EditaCelda(g, Fila(g, 1332), "suelunif", "950")
        ' 950 * 12 = 11400.
        Assert.Equal(11400D, CDec(Valor("select remunera_anual from ro_distributivo where codigo_dist = @p0 and crg_id = 1332", nCodigo)))
        frm.CmdGrabar.PerformClick()

        BuscaDistributivo(frm, frm.CmdBuscar, nCodigo)
        frm.BtnAprobar.PerformClick()
        Dim Cab = Consulta("select aprobado, aprobado_ref, reforma from ro_distributivo_cab where codigo_dist = @p0", nCodigo).Rows(0)
        ' Reform approval sets aprobado and aprobado_ref to 3 and keeps reforma at 1.
        Assert.Equal({3D, 3D, 1D}, {CDec(Cab("aprobado")), CDec(Cab("aprobado_ref")), CDec(Cab("reforma"))})
        Assert.Equal(950D, CDec(Valor("select suelunif from rodatper where cedruc = '9913300002'")))
        Assert.Equal({950D, 950D}, Consulta("select sueldo, sueldoiess from rocargos where crg_id = 1332").Rows(0).ItemArray.Select(Function(x) CDec(x)).ToArray)
        ' Only the edited salary reaches the employee and cargo tables. The other employee keeps
        ' 800.
        Assert.Equal(800D, CDec(Valor("select suelunif from rodatper where cedruc = '9913300001'")))
        frm.Close()
    End Sub

    <Fact>
    Public Sub ReporteDeLiquidacionesSumaLasAprobadasDelPeriodoEImprime()
        Entorno.Inicia()
        DatosDistributivo(134)
        Ejecuta("delete from roliquidacion where cedruc like '99134%'")
        ' Dos liquidaciones aprobadas de marzo (una con 0 meses de décimo tercero), una no aprobada y una de abril.
        Dim sMarzo = vgAnio & "-03-31", sAbril = vgAnio & "-04-30"
        ' Rows with estado 3 count as approved and the estado 2 row does not. The April row falls
        ' outside the March range.
        Ejecuta("insert into roliquidacion (cedruc, lqd_estado, lqd_periodo, ing_remuneracion_valor, lqd_dias_proce, lqd_porcen_fr, vacaciones_valor, lqd_dias_vacaciones, dec3er_meses, lqd_valor_decimo13, lqd_valor_decimo14, dec4to_dias, lqd_porcen_apat) values " &
                "('9913400001', 3, @p0, 30, 10, 0.0833, 30, 5, 12, 1200, 1.5, 30, 0.1115), " &
                "('9913400002', 3, @p0, 40, 20, 0.0833, 40, 2, 0, 900, 1.5, 10, 0.1115), " &
                "('9913400002', 2, @p0, 40, 20, 0, 0, 0, 0, 0, 0, 0, 0), " &
                "('9913400001', 3, @p1, 50, 30, 0, 0, 0, 0, 0, 0, 0, 0)", sMarzo, sAbril)
        Dim frm = CType(AbreMenu("04.004.015"), Ro_Frm_Reporte_Liquidaciones)
        ' Un período sin liquidaciones lista los seis conceptos en cero.
        frm.DttDesde.Value = CDate(vgAnio & "-02-01")
        frm.DttHasta.Value = CDate(vgAnio & "-02-28")
        frm.BtnProcesar.PerformClick()
        Assert.Equal({0D, 0D, 0D, 0D, 0D, 0D}, frm.Grid1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CDec(r.Cells("monto").Value)).ToArray)
        frm.DttDesde.Value = CDate(vgAnio & "-03-01")
        frm.DttHasta.Value = CDate(sMarzo)
        frm.BtnProcesar.PerformClick()
        Dim aMontos = frm.Grid1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CDec(r.Cells("monto").Value)).ToArray
        ' 30*10 + 40*20 = 1100; 1100*0.0833 = 91.63; 30*5 + 40*2 = 230; 1200/12 = 100, with the
        ' 0-month row adding nothing; 1.5*30 + 1.5*10 = 60; 1100*0.1115 = 122.65.
        Assert.Equal({1100D, 91.63D, 230D, 100D, 60D, 122.65D}, aMontos)

        ' Selecting the first concept fills Grid2 with its two liquidations and a formatted total.
        frm.Grid1.CurrentCell = frm.Grid1.Rows(0).Cells(1)
        Assert.Equal(2, frm.Grid2.Rows.Count)
        Assert.Equal("1,100.00", frm.TxtTotalDetalle.Text)

        ' The print string ends with 434, 1, the period bounds, 0 and 1, separated by #.
        Assert.EndsWith("434#1#" & vgAnio & "-03-01#" & sMarzo & "#0#1", Imprime(frm.BtnImprimir))
        frm.Close()
    End Sub

    <Fact>
    Public Sub HistoricoDeEmpleadoMuestraElActualYSusCambios()
        Entorno.Inicia()
        DatosDistributivo(135)
        Ejecuta("delete from rodatper_his where cedruc = '9913500001'")
        Ejecuta("insert into rodatper_his (codemp, cedruc, secu_cambio, fec_cambio, regimen_his, fec_ini, fec_fin, cargo_his, suelunif, partida) values " &
                "('0004', '9913500001', 1, '2021-05-01 10:00:00', 'CODIGO DE TRABAJO', '2019-01-01', '2021-04-30', 'AUXILIAR', 500, 'P1'), " &
                "('0004', '9913500001', 2, '2023-02-01 10:00:00', 'LOSEP', '2021-05-01', '', 'ASISTENTE', 650, 'P2')")
        Dim frm = CType(AbreMenu("04.004.016"), TH_Frm_Lista_Historico)
        frm.TxtBuscaPor.Text = "NADIE 135"
        ' A search with no matching employee gives the selection message instead of opening the
        ' history.
        frm.CmdAceptar.PerformClick()
        Assert.Equal("Debe seleccionar un registro", MensajesVistos.Last)

        ' Typing filters the grid right away, with no button click.
        frm.TxtBuscaPor.Text = "ALVAREZ 135"
        Assert.Equal(1, frm.DataGridView1.Rows.Count)
        Dim aFilas As New List(Of String)
        ' The handler records the header first, then one line per grid row, then closes the form.
        AlAbrir("TH_Frm_Historico_Empleado", Sub(f)
                                                   Dim d = CType(f, TH_Frm_Historico_Empleado)
                                                   aFilas.Add(d.TxtCedula.Text & "|" & d.TxtNomEmpleado.Text.Trim & "|" & d.TxtCargo.Text.Trim)
                                                   For Each r As DataGridViewRow In d.Grid1.Rows
                                                       aFilas.Add(r.Cells("fec_cambio").Value.ToString.Trim & "|" & r.Cells("cargo_his").Value.ToString.Trim & "|" & CDec(r.Cells("suelunif").Value))
                                                   Next
                                                   f.Close()
                                               End Sub)
        frm.CmdAceptar.PerformClick()
        ' The first grid row is the current situation with no change date. The changes follow
        ' newest first, secuencia 2 before 1.
        Assert.Equal({"9913500001|ALVAREZ 135 ANA|CARGO 135-1", "|CARGO 135-1|800.00", "2023-02-01 10:00:00|ASISTENTE|650.00", "2021-05-01 10:00:00|AUXILIAR|500.00"}, aFilas.ToArray)
        frm.Close()
    End Sub

    <Fact>
    Public Sub HorasExtrasPorEmpleadoTotalizaPorEmpleadoYRegimenEImprime()
        Entorno.Inicia()
        DatosDistributivo(136)
        Ejecuta("delete from rodatrol where id in (13601, 13602)")
        ' Two payroll periods, May and June, each tied below to one employee.
        Ejecuta("insert into rodatrol (id, fec_ini, fec_fin) values (13601, @p0, @p1), (13602, @p2, @p3)", vgAnio & "-05-01", vgAnio & "-05-31", vgAnio & "-06-01", vgAnio & "-06-30")
        Ejecuta("delete from rohorext where idrol in (13601, 13602)")
        Ejecuta("insert into rohorext (idrol, cedruc) values (13601, '9913600001'), (13602, '9913600002')")
        Ejecuta("delete from roingdes where secuen in (1361, 1362, 1363)")
        ' Rubro 1361 has tipo 2 (income) and 1362 has tipo 1 (deduction). Only 1363 has valor 1.
        Ejecuta("insert into roingdes (tipo, secuen, valor) values (2, 1361, 0), (1, 1362, 0), (2, 1363, 1)")
        Ejecuta("delete from ropagos where idrol in (13601, 13602)")
        ' Ingresos 120.50 y descuento 20.50 en mayo; ingreso 80 en junio; un rubro con valor 1 no entra.
        Ejecuta("insert into ropagos (cedruc, idrol, i_d, rubro, valor) values ('9913600001', 13601, 2, 1361, 120.50), ('9913600001', 13601, 1, 1362, 20.50), " &
                "('9913600002', 13602, 2, 1361, 80), ('9913600002', 13602, 2, 1363, 999)")
        Dim frm = CType(AbreMenu("04.004.017"), Ro_Frm_Reporte_Empleado_Horas_Extras)
        frm.FechaDesde.Value = CDate(vgAnio & "-05-01")
        frm.FechaHasta.Value = CDate(vgAnio & "-06-30")
        ' Totals update as soon as the dates change: 120.50 + 80 = 200.50, and 200.50 - 20.50 =
        ' 180.00.
        Assert.Equal("200.50", frm.Txttotal_ingresos.Text)
        Assert.Equal("20.50", frm.Txttotal_descuentos.Text)
        Assert.Equal("180.00", frm.Txttotal_neto.Text)
        Dim aNombres = frm.Grid1.Rows.Cast(Of DataGridViewRow).Select(Function(r) (r.Cells("nombre").Value & "").ToString.Trim).ToArray
        ' Rows are grouped as a regimen heading, each employee with a subtotal and a line of 30
        ' '=' between employees, and a regimen subtotal at the end.
        Assert.Equal({"136 - LOSEP 136", "ALVAREZ 136 ANA", "SUBTOTAL ALVAREZ 136 ANA", "".PadLeft(30, "="c), "BRAVO 136 LUIS", "SUBTOTAL BRAVO 136 LUIS", "SUBTOTAL 136 - LOSEP 136"}, aNombres)

        ' Un nombre que no está deja los totales en cero.
        frm.TxtBuscaPor.Text = "NADIE 136"
        Assert.Equal("0.00", frm.Txttotal_neto.Text)
        ' Clearing the filter restores the full list before printing.
        frm.TxtBuscaPor.Text = ""

        ' Here CmdAceptar is the print button. Its string ends with 436, the two dates, 0, 0 and
        ' an empty last field.
        Assert.EndsWith("436#" & vgAnio & "-05-01#" & vgAnio & "-06-30#0#0#", Imprime(frm.CmdAceptar))
        frm.Close()
    End Sub

    <Fact>
    Public Sub AsistenciaSeActivaParaTodosOPorEmpleado()
        Entorno.Inicia()
        DatosDistributivo(137)
        ' Cada empleado activo tiene su fila de datos adicionales; sin ella la forma no termina de cargar.
        Ejecuta("delete from rodatper_adi where a_cedruc like '99137%'")
        ' Rows are added for every active employee lacking one, not just this test's, since any
        ' missing row stops the form loading.
        Ejecuta("insert into rodatper_adi (a_codemp, a_cedruc) select codemp, cedruc from rodatper where estado = 1 and cedruc not in (select a_cedruc from rodatper_adi)")
        ' Emptying the parameters makes the form start with nothing configured.
        Ejecuta("delete from thasistencias_parametros")
        Dim frm = CType(AbreMenu("04.005.001"), Ro_Frm_Activar_Desativar_Asistencia)
        frm.ChkActiva.Checked = True
        frm.ActivaTodos.Checked = True
        Dim Par = Consulta("select activo, tipo from thasistencias_parametros where codigo = 1").Rows(0)
        ' Activating for all stores activo 1 and tipo 0 and marks both employees.
        Assert.Equal({1D, 0D}, {CDec(Par("activo")), CDec(Par("tipo"))})
        Assert.Equal(2, CInt(Valor("select count(*) from rodatper_adi where a_cedruc like '99137%' and reg_asist = 1")))

        ' Switching to per-employee mode stores tipo 1 and clears reg_asist for everyone.
        frm.ActivaPorEmpleado.Checked = True
        Assert.Equal(1D, CDec(Valor("select tipo from thasistencias_parametros where codigo = 1")))
        Assert.Equal(0, CInt(Valor("select count(*) from rodatper_adi where a_cedruc like '99137%' and reg_asist = 1")))

        ' Un clic en el nombre no cambia nada; en la columna de asistencia la activa para ese empleado.
        frm.TxtBuscaPor.Text = "BRAVO 137"
        Dim g = frm.Grid1
        Assert.Equal(1, g.Rows.Count)
        g.CurrentCell = g.Rows(0).Cells("descrip")
        Llama(g, "OnCellClick", New DataGridViewCellEventArgs(g.Columns("descrip").Index, 0))
        Assert.Equal(0, CInt(Valor("select count(*) from rodatper_adi where a_cedruc like '99137%' and reg_asist = 1")))
        g.CurrentCell = g.Rows(0).Cells("reg_asist")
        Llama(g, "OnCellClick", New DataGridViewCellEventArgs(g.Columns("reg_asist").Index, 0))
        ' A click on the reg_asist cell marks only that employee.
        Assert.Equal("9913700002", Valor("select trim(a_cedruc) from rodatper_adi where a_cedruc like '99137%' and reg_asist = 1"))
        ' Cambiar una fecha en modo por empleado conserva lo que se activó a cada uno.
        frm.FechaHasta.Value = frm.FechaHasta.Value.AddDays(1)
        Assert.Equal("9913700002", Valor("select trim(a_cedruc) from rodatper_adi where a_cedruc like '99137%' and reg_asist = 1"))
        frm.Close()
    End Sub

End Class
