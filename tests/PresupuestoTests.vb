''' <summary>
''' Presupuesto (módulo 02): cada opción del menú como la abre EjecutarFormulario, con sus botones,
''' y las reglas de saldo de la aprobación (Pr_Mdl_*).
''' </summary>
Public Class PresupuestoTests

    ' ---------- datos propios de las pruebas ----------

    ''' <summary>
    ''' Estructura de tres niveles (1, 2 y 3 dígitos) del año, si aún no tiene ninguna, y hasta el nivel
    ''' de las partidas que otras pruebas dejaron en el plan del año (el plan no carga una partida de un
    ''' nivel que la estructura no tiene).
    ''' </summary>
    Private Shared Sub Estructura(nTipo As Integer)
        ' An existing structure for this year and type is left as it is, even if it has fewer than
        ' three levels, so only the first call in a year creates levels.
        If CInt(Valor("select count(*) from prestcta where anio = @p0 and identifi = @p1", vgAnio, nTipo)) > 0 Then Exit Sub
        ' El segundo nivel es el de las unidades de gestión.
        For n = 1 To Math.Max(3, CInt(Valor("select coalesce(max(niv_cue), 0) from prplacta where anio = @p0 and identifi = @p1", vgAnio, nTipo)))
            ' The loop runs from level 1 to the larger of 3 and the deepest niv_cue already in the
            ' plan for the type: an empty plan gives max 0 from coalesce and so three levels, and
            ' a plan that holds level-4 partidas gives four. lon_est equals the level number,
            ' giving 1, 2 and 3 digits. niv_ug is 1 only on level 2 and 0 elsewhere.
            Ejecuta("insert into prestcta (codemp, anio, niv_est, identifi, ucodemp, uanio, des_est, lon_est, niv_ug) values (@p0, @p1, @p2, @p3, @p0, @p1, @p4, @p2, @p5)",
                    vgEmpresa, vgAnio, n, nTipo, "NIVEL " & n, If(n = 2, 1, 0))
        Next
    End Sub

    ''' <summary>
    ''' Una partida nueva de último nivel (5.01.nnn gastos, 1.01.nnn ingresos) con nCodificado
    ''' asignado por una reforma aprobada.
    ''' </summary>
    Private Shared Function Partida(Optional nCodificado As Double = 0, Optional nTipo As Integer = 1) As String
        ' The structure must exist before the level-3 row is inserted, because the plan does not
        ' load a partida of a level the structure lacks.
        Estructura(nTipo)
        ' Type 1 is gastos under root "5". Any other type, here 2 for ingresos, goes under root
        ' "1".
        Dim sRaiz As String = If(nTipo = 1, "5", "1")
        ' The root and its ".01" group are created only when missing, so repeated calls in the
        ' same year share one group and only add leaves under it.
        For Each s In {sRaiz, sRaiz & ".01"}
            If CInt(Valor("select count(*) from prplacta where anio = @p0 and cuenta = @p1", vgAnio, s)) = 0 Then
                ' Group rows are not last level ('N'). The single-character root is level 1 with
                ' an empty parent, and root.01 is level 2 with the root as parent.
                Ejecuta("insert into prplacta (codemp, anio, cuenta, identifi, ucodemp, uanio, nom_cue, ult_cue, niv_cue, cuenta_p) values (@p0, @p1, @p2, @p3, @p0, @p1, @p4, 'N', @p5, @p6)",
                        vgEmpresa, vgAnio, s, nTipo, "GRUPO " & s, If(s.Length = 1, 1, 2), If(s.Length = 1, "", sRaiz))
            End If
        Next
        ' The new number is the count of existing codes under root.01 plus one. With 5.01.001 and
        ' 5.01.002 present, the count is 2, n is 3, and the code becomes 5.01.003. The count
        ' includes every code matching the pattern, not only those this helper made.
        Dim n = CInt(Valor("select count(*) from prplacta where anio = @p0 and cuenta like @p1", vgAnio, sRaiz & ".01.%")) + 1
        ' The number is zero-padded to three digits, so n = 7 gives "5.01.007".
        Dim sCuenta = sRaiz & ".01." & n.ToString("000")
        ' The leaf is last level ('S') at level 3 with root.01 as parent, which is what the plan,
        ' the searches and the saldo functions treat as a usable partida.
        Ejecuta("insert into prplacta (codemp, anio, cuenta, identifi, ucodemp, uanio, nom_cue, ult_cue, niv_cue, cuenta_p) values (@p0, @p1, @p2, @p3, @p0, @p1, @p4, 'S', 3, @p5)",
                vgEmpresa, vgAnio, sCuenta, nTipo, "PARTIDA " & sCuenta, sRaiz & ".01")
        ' A zero amount skips the reform, so the partida exists with nothing codified. The
        ' Proforma and Reforma tests rely on this for the partidas that receive credit.
        If nCodificado <> 0 Then
            ' Test reforms are numbered above 900000, so they do not collide with the numbers the
            ' forms assign. The first one in a year is 900001, and each later one is the highest
            ' plus one.
            Dim nAcu = CInt(Valor("select coalesce(max(acu_tip), 900000) + 1 from prcabmov where anio = @p0 and sig_tip = 'RE' and acu_tip > 900000", vgAnio))
            ' The assignment is dated the first of January of the working year, matching periodo 1
            ' in the insert below.
            Dim sFecha = vgAnio & "-01-01"
            ' The header is written already approved (estado 3), with the same date for entry and
            ' approval and incremen 1, so its amount counts as codified without going through the
            ' form.
            Ejecuta("insert into prcabmov (codemp, anio, sig_tip, acu_tip, ucodemp, uanio, des_cab, fec_asi, fec_apr, estado, periodo, incremen) values (@p0, @p1, 'RE', @p2, @p0, @p1, 'ASIGNACION DE PRUEBA', @p3, @p3, 3, 1, 1)",
                    vgEmpresa, vgAnio, nAcu, sFecha)
            ' A single detail line carries the amount in val_deb, converted to Decimal. asociac
            ' takes the partida type (1 for gastos, 2 for ingresos), the same split the reform
            ' balance check uses.
            Ejecuta("insert into prdetmov (codemp, anio, sig_tip, acu_tip, sec_det, ycodemp, yanio, ysig_tip, yacu_tip, cuenta, val_deb, fec_det, estado, periodo, asociac) values (@p0, @p1, 'RE', @p2, 1, @p0, @p1, 'RE', @p2, @p3, @p4, @p5, 3, 1, @p6)",
                    vgEmpresa, vgAnio, nAcu, sCuenta, CDec(nCodificado), sFecha, nTipo)
        End If
        ' The caller gets the generated code, such as 5.01.003, to pick it later in the search
        ' dialogs and to check saldos.
        Return sCuenta
    End Function

    ''' <summary>Una fila del catálogo (19 departamentos, 54 responsables) con ese nombre.</summary>
    Private Shared Function Catalogo(nCodTab As Integer, sNombre As String) As Integer
        ' The new code is the highest code of that catalogue for the company plus one. An empty
        ' catalogue gives 0 + 1 = 1.
        Dim n = CInt(Valor("select coalesce(max(codigo), 0) + 1 from tablas where codemp = @p0 and codtab = @p1", vgEmpresa, nCodTab))
        ' The returned code is what EligeCatalogo later types into the catalogue search.
        Ejecuta("insert into tablas (codemp, codtab, codigo, ucodemp, descrip) values (@p0, @p1, @p2, @p0, @p3)", vgEmpresa, nCodTab, n, sNombre)
        Return n
    End Function

    ' ---------- lo que el usuario hace en los diálogos ----------

    ''' <summary>Si_Frm_Fecha_Aprobacion: elige la fecha y Aceptar.</summary>
    Private Shared Sub FechaAprobacion(dFecha As Date)
        ' The handler is set up before the action that shows the dialog, so every approval below
        ' calls this first and then presses CmdAprobar.
        AlAbrir("Si_Frm_Fecha_Aprobacion", Sub(f)
                                                Dim x = CType(f, Si_Frm_Fecha_Aprobacion)
                                                ' The chosen date becomes the approval date. The
                                                ' Proforma test uses it to land outside the open
                                                ' periods.
                                                x.ClnFechaAprobacion.SetDate(dFecha)
                                                x.CmdAceptar.PerformClick()
                                            End Sub)
    End Sub

    ''' <summary>Pr_Frm_Buscar_Partida_Presupuestaria: escribe el código, busca y Aceptar.</summary>
    Private Shared Sub EligePartida(sCuenta As String)
        ' The handler types the partida code, fills the grid through the form's LlenaGrid method
        ' called by name, and accepts. The result is then read by the form whose search button is
        ' pressed right after.
        AlAbrir("Pr_Frm_Buscar_Partida_Presupuestaria", Sub(f)
                                                             Dim x = CType(f, Pr_Frm_Buscar_Partida_Presupuestaria)
                                                             x.TxtBuscaPor.Text = sCuenta
                                                             Llama(x, "LlenaGrid")
                                                             x.CmdAceptar.PerformClick()
                                                         End Sub)
    End Sub

    ''' <summary>SiFrmBuscarCatalogo: la fila de ese código y Aceptar.</summary>
    Private Shared Sub EligeCatalogo(nCodigo As Integer)
        ' The catalogue code is typed as text, so the grid is filtered by the number returned from
        ' Catalogo before Aceptar.
        AlAbrir("SiFrmBuscarCatalogo", Sub(f)
                                            Dim x = CType(f, SiFrmBuscarCatalogo)
                                            x.TxtBuscaPor.Text = nCodigo.ToString
                                            Llama(x, "LlenaGrid")
                                            x.CmdAceptar.PerformClick()
                                        End Sub)
    End Sub

    ''' <summary>Doble clic en la línea de la partida para editarla.</summary>
    Private Shared Sub EditaLinea(frm As Form, sColumna As String, sCuenta As String)
        ' The grid is looked up by its control name, so the helper works for any of the movement
        ' forms that name their grid Grid1.
        Dim g = Ctl(Of DataGridView)(frm, "Grid1")
        ' The row is matched on the trimmed text of the given column ("cuenta" in most forms,
        ' "partida" in the contracting and no-allocation forms). First throws when no row matches,
        ' which fails the test.
        g.CurrentCell = g.Rows.Cast(Of DataGridViewRow).First(Function(f) f.Cells(sColumna).Value.ToString.Trim = sCuenta).Cells(0)
        ' The double-click handler is invoked directly with the form as sender, so the selected
        ' line is loaded into the edit fields as if the user had double-clicked it.
        Llama(frm, "Grid1_DoubleClick", frm, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' The header is looked up by year, type and number, with the number passed as Decimal. Rows(0)
    ''' throws when the header is missing, so a missing document fails at the lookup.
    ''' </summary>
    Private Shared Function Cabecera(sSigTip As String, nAcuTip As Double) As DataRow
        Return Consulta("select * from prcabmov where anio = @p0 and sig_tip = @p1 and acu_tip = @p2", vgAnio, sSigTip, CDec(nAcuTip)).Rows(0)
    End Function

    ''' <summary>
    ''' Pulsa el botón de imprimir y espera la línea de reportes.exe de esta base con esos parámetros
    ''' (el registro lo comparten otras bases).
    ''' </summary>
    Private Shared Function Imprime(oBoton As Button, sParametros As String) As Boolean
        ' Only the end of the logged line is compared. With the parameters "205#CE#12#0", a line
        ' ending in "#205#CE#12#0" passes, whatever text the line holds before that.
        Return Entorno.Imprime(oBoton).EndsWith("#" & sParametros)
    End Function

    ' ---------- 02.003.003 Certificaciones ----------

    <Fact>
    Public Sub CertificacionSeApruebaConSaldoSeDuplicaLiquidaAnulaEImprime()
        ' Every test begins by calling Entorno.Inicia before it creates any data.
        Entorno.Inicia()
        ' P1 gets 2000 codified and P2 gets 800. The second figure is what the 900 line below
        ' exceeds.
        Dim sP1 = Partida(2000), sP2 = Partida(800)
        ' 19 is the department catalogue and 54 the responsible one. Both codes are checked on the
        ' saved header.
        Dim nDep = Catalogo(19, "DIRECCION FINANCIERA CE"), nSol = Catalogo(54, "RESPONSABLE CE")
        Dim frm = CType(AbreMenu("02.003.003"), Pr_Frm_Certificaciones_Presupuestarias)
        frm.CmdNuevo.PerformClick()
        ' CmdNuevo assigns the certification number, which is read back from the text box to query
        ' the tables.
        Dim nCE = Val(frm.Txtacu_tip.Text)
        Assert.True(nCE > 0)
        ' The catalogue choice is prepared first, then the button opens the search that consumes
        ' it. The same pairing is used for the responsible and the partida.
        EligeCatalogo(nDep) : frm.BtnBuscaDepartam.PerformClick()
        EligeCatalogo(nSol) : frm.BtnBuscaSolicita.PerformClick()
        frm.Txtdes_cab.Text = "COMPRA DE MATERIALES"
        EligePartida(sP1) : frm.BtnBuscarPartidagas.PerformClick()
        frm.TxtValorAumento.Text = "600"
        ' Each BtnAgregar adds the partida and value currently in the entry fields as one line,
        ' here 600 on P1 and 900 on P2.
        frm.BtnAgregar.PerformClick()
        EligePartida(sP2) : frm.BtnBuscarPartidagas.PerformClick()
        frm.TxtValorAumento.Text = "900"
        frm.BtnAgregar.PerformClick()
        frm.CmdGrabar.PerformClick()
        ' Two lines, one for each partida added.
        Assert.Equal(2, frm.Grid1.Rows.Count)
        Dim r = Cabecera("CE", nCE)
        Assert.Equal(nDep, CInt(r("departam")))
        Assert.Equal(nSol, CInt(r("solicita")))

        ' Sin saldo en la segunda partida (900 > 800): se lista y no se aprueba.
        AlAbrir("Pr_Frm_Mensaje_Partidas_Sin_Saldo", Sub(f)
                                                         ' The handler records the listed partidas and closes
                                                         ' the window, so the test can check which partidas
                                                         ' failed.
                                                         MensajesVistos.Add(CType(f, Pr_Frm_Mensaje_Partidas_Sin_Saldo).TxtListaPartidas.Text)
                                                         f.Close()
                                                     End Sub)
        ' The approval date is prepared before pressing CmdAprobar, because approval asks for it.
        FechaAprobacion(Today)
        frm.CmdAprobar.PerformClick()
        ' Only P2 is listed: 900 exceeds its 800 while 600 fits in P1's 2000.
        Assert.StartsWith(sP2, MensajesVistos.Last)
        Assert.DoesNotContain(sP1, MensajesVistos.Last)
        ' The failed approval leaves the certification in elaboration (estado 2).
        Assert.Equal(2, CInt(Cabecera("CE", nCE)("estado")))

        ' El total de la certificación guarda los centavos de sus líneas.
        frm.CmdEditar.PerformClick()
        ' Editing P2's line and adding it again replaces its value rather than adding a third
        ' line. The total becomes 600 + 400.25 = 1000.25, which is checked to keep the cents.
        EditaLinea(frm, "cuenta", sP2)
        frm.TxtValorAumento.Text = "400.25"
        frm.BtnAgregar.PerformClick()
        frm.CmdGrabar.PerformClick()
        Assert.Equal(1000.25D, CDec(Cabecera("CE", nCE)("tot_cre")))

        ' Con 400 en la segunda partida se aprueba con la fecha elegida.
        frm.CmdEditar.PerformClick()
        ' 400 fits in P2's 800, so the next approval passes for both lines.
        EditaLinea(frm, "cuenta", sP2)
        frm.TxtValorAumento.Text = "400"
        frm.BtnAgregar.PerformClick()
        frm.CmdGrabar.PerformClick()
        FechaAprobacion(Today)
        frm.CmdAprobar.PerformClick()
        r = Cabecera("CE", nCE)
        Assert.Equal(3, CInt(r("estado")))
        ' The stored approval date is the one chosen in the date dialog, formatted the way
        ' FormatoFecha formats it.
        Assert.Equal(FormatoFecha(Today), r("fec_apr").ToString)
        ' Approval writes exactly one audit row with estado 3 for this certification.
        Assert.Equal(1, CInt(Valor("select count(*) from siaudito where anio = @p0 and sig_tip = 'CE' and acu_tip = @p1 and estado = 3", vgAnio, CDec(nCE))))
        ' P1's saldo drops by its certified 600: 2000 - 600 = 1400.
        Assert.Equal(2000 - 600, Pr_Mdl_Presupuesto.RetornaSaldoActualPre(sP1, 1))

        ' Desaprobar y volver a aprobar.
        frm.CmdDesaprobar.PerformClick()
        ' Disapproval returns the certification to estado 2, and it can then be approved again
        ' with a new date.
        Assert.Equal(2, CInt(Cabecera("CE", nCE)("estado")))
        FechaAprobacion(Today)
        frm.CmdAprobar.PerformClick()
        Assert.Equal(3, CInt(Cabecera("CE", nCE)("estado")))

        ' The report line for a certification carries report 205, the type CE, its number and 0.
        Assert.True(Imprime(frm.CmdImprimir, "205#CE#" & nCE & "#0"))

        ' Duplicar: copia en elaboración con otro número.
        frm.BtnDuplicar.PerformClick()
        ' The copy gets a new number, which the form shows after duplicating.
        Dim nCopia = Val(frm.Txtacu_tip.Text)
        Assert.NotEqual(nCE, nCopia)
        Assert.Equal(2, CInt(Cabecera("CE", nCopia)("estado")))
        ' Both detail lines are copied into the new number, and the copy stays in estado 2.
        Assert.Equal(2, CInt(Valor("select count(*) from prdetmov where anio = @p0 and sig_tip = 'CE' and acu_tip = @p1", vgAnio, CDec(nCopia))))

        ' Liquidar una certificación usada en parte (200 de la primera partida comprometidos):
        ' la liquidación devuelve sólo lo no utilizado.
        Ejecuta("insert into prcercom (codemp, anio, acu_tip, acu_tip_co, partida, valor) values (@p0, @p1, @p2, 99001, @p3, 200)", vgEmpresa, vgAnio, CDec(nCE), sP1)
        ' Together with the prcercom row, this leaves 400 of P1's 600 unused. P2's 400 is
        ' untouched.
        Ejecuta("update prdetmov set val_cre = 400 where anio = @p0 and sig_tip = 'CE' and acu_tip = @p1 and cuenta = @p2", vgAnio, CDec(nCE), sP1)
        ' Buscar reloads the certification with the changed data, after which the Liquidar button
        ' is expected to be visible.
        Llama(frm, "Buscar", CDbl(nCE))
        Assert.True(frm.BtnLiquidar.Visible)
        frm.BtnLiquidar.PerformClick()
        ' The confirmation question is recorded among the messages shown.
        Assert.Equal("Desea Liquidar la Certificación", MensajesVistos.Last)
        Dim nLiq = Val(frm.Txtacu_tip.Text)
        r = Cabecera("CE", nLiq)
        ' The liquidation is a new CE with liquida 2 that points to the original through acu_tip1.
        Assert.Equal(2, CInt(r("liquida")))
        Assert.Equal(nCE, CDbl(r("acu_tip1")))
        ' Only the unused part comes back: 400 on P1 (600 minus the 200 committed) and all 400 on
        ' P2, both as negative val_cert.
        Assert.Equal(-400D, CDec(Valor("select val_cert from prdetmov where anio = @p0 and sig_tip = 'CE' and acu_tip = @p1 and cuenta = @p2", vgAnio, CDec(nLiq), sP1)))
        Assert.Equal(-400D, CDec(Valor("select val_cert from prdetmov where anio = @p0 and sig_tip = 'CE' and acu_tip = @p1 and cuenta = @p2", vgAnio, CDec(nLiq), sP2)))

        ' Anular la copia aprobada: copia en negativo marcada como anulación.
        Llama(frm, "Buscar", CDbl(nCopia))
        ' The copy must be approved before BtnAnular can void it.
        FechaAprobacion(Today)
        frm.CmdAprobar.PerformClick()
        Assert.Equal(3, CInt(Cabecera("CE", nCopia)("estado")))
        frm.BtnAnular.PerformClick()
        Dim nAnu = Val(frm.Txtacu_tip.Text)
        r = Cabecera("CE", nAnu)
        ' The annulment is marked liquida 1 and points to the copy through acu_tip1.
        Assert.Equal(1, CInt(r("liquida")))
        Assert.Equal(nCopia, CDbl(r("acu_tip1")))
        ' It mirrors the copy in negative: the copy's lines were 600 and 400, so the sum is -1000.
        Assert.Equal(-1000D, CDec(Valor("select sum(val_cert) from prdetmov where anio = @p0 and sig_tip = 'CE' and acu_tip = @p1", vgAnio, CDec(nAnu))))
        frm.Close()
    End Sub


    ' ---------- 02.003.001 Proforma ----------

    <Fact>
    Public Sub ProformaSeCuadraApruebaEnPeriodoAbiertoImprimeYDesaprueba()
        ' Every test begins by calling Entorno.Inicia before it creates any data.
        Entorno.Inicia()
        ' One ingresos partida and two gastos partidas, all with nothing codified, so the proforma
        ' is what gives them credit.
        Dim sIng = Partida(0, 2), sG1 = Partida(), sG2 = Partida()
        Dim frm = CType(AbreMenu("02.003.001"), Pr_Frm_Proforma_Presupuestaria)
        frm.CmdNuevo.PerformClick()
        ' The first proforma of the year is expected to be number 1. The later header queries use
        ' that number directly.
        Assert.Equal("1", frm.Txtacu_tip.Text)
        frm.Txtdes_cab.Text = "PROFORMA DEL AÑO"
        EligePartida(sIng) : frm.BtnBuscarPartidaIng.PerformClick()
        ' The ingresos line comes from the ingresos search button, and the gastos lines from the
        ' gastos button.
        frm.TxtValorIni.Text = "1500.50" : frm.BtnAgregar.PerformClick()
        EligePartida(sG1) : frm.BtnBuscarPartidagas.PerformClick()
        frm.TxtValorIni.Text = "1000" : frm.BtnAgregar.PerformClick()
        EligePartida(sG2) : frm.BtnBuscarPartidagas.PerformClick()
        frm.TxtValorIni.Text = "600" : frm.BtnAgregar.PerformClick()
        frm.CmdGrabar.PerformClick()
        ' Three lines: one ingresos and two gastos.
        Assert.Equal(3, frm.Grid1.Rows.Count)

        ' Descuadrada (1500.50 contra 1600): no se aprueba.
        frm.CmdAprobar.PerformClick()
        ' Ingresos 1500.50 against gastos 1000 + 600 = 1600, so approval is refused.
        Assert.Equal("La Proforma Presupuestaria está descuadrada, no puede continuar", MensajesVistos.Last)

        frm.CmdEditar.PerformClick()
        ' Changing G2 to 500.50 balances the proforma: 1000 + 500.50 = 1500.50 on both sides.
        EditaLinea(frm, "cuenta", sG2)
        frm.TxtValorIni.Text = "500.50" : frm.BtnAgregar.PerformClick()
        frm.CmdGrabar.PerformClick()

        ' Fecha fuera de los períodos abiertos: no se aprueba.
        FechaAprobacion(New Date(vgAnio - 1, 6, 30))
        ' A date in the previous year falls outside the open periods, so approval is refused with
        ' the closed-period message.
        frm.CmdAprobar.PerformClick()
        Assert.Equal("Período Contable Cerrado, No puede Realizar la Transacción", MensajesVistos.Last)
        ' The refused approval leaves the proforma at estado 2.
        Assert.Equal(2, CInt(Cabecera("PR", 1)("estado")))

        FechaAprobacion(Today)
        frm.CmdAprobar.PerformClick()
        Assert.Equal("Proforma Presupuestaria Aprobada", MensajesVistos.Last)
        Dim r = Cabecera("PR", 1)
        Assert.Equal(3, CInt(r("estado")))
        ' The period stored on approval is the month of the approval date.
        Assert.Equal(Today.Month, CInt(r("periodo")))
        ' Both totals equal 1500.50 once the sides match.
        Assert.Equal({1500.5D, 1500.5D}, {CDec(r("tot_deb")), CDec(r("tot_cre"))})
        Assert.Equal(1, CInt(Valor("select count(*) from siaudito where tabla = 'prcabmov' and anio = @p0 and sig_tip = 'PR' and acu_tip = 1 and estado = 3", vgAnio)))
        ' With no reform, G2's saldo is exactly its proforma value of 500.50.
        Assert.Equal(500.5, Pr_Mdl_Presupuesto.RetornaSaldoActualPre(sG2, 1))
        ' After approval the proforma can no longer be edited.
        Assert.False(frm.CmdEditar.Enabled)

        ' The proforma report line is report 227 with the proforma number.
        Assert.True(Imprime(frm.CmdImprimir, "227#1"))

        frm.CmdDesaprobar.PerformClick()
        ' Disapproval shows its message and returns the proforma to estado 2.
        Assert.Equal("Proforma Presupuestaria Desaprobada", MensajesVistos.Last)
        Assert.Equal(2, CInt(Cabecera("PR", 1)("estado")))
        frm.Close()
    End Sub

    ' ---------- 02.003.002 Reformas ----------

    <Fact>
    Public Sub ReformaTraspasaSaldoConControlApruebaImprimeYDesaprueba()
        ' Every test begins by calling Entorno.Inicia before it creates any data.
        Entorno.Inicia()
        ' The partida that goes down has 1000 codified. The one that goes up starts at 0.
        Dim sBaja = Partida(1000), sSube = Partida()
        Dim frm = CType(AbreMenu("02.003.002"), Pr_Frm_Reformas_Presupuestarias)
        frm.CmdNuevo.PerformClick()
        Dim nRE = Val(frm.Txtacu_tip.Text)
        ' A new reform opens with reform type 0, and that selection is what the header saves as
        ' incremen.
        Assert.Equal(0, CInt(frm.Cmbincremen.SelectedValue))
        frm.Txtdes_cab.Text = "TRASPASO DE CREDITO"
        EligePartida(sSube) : frm.BtnBuscarPartidagas.PerformClick()
        ' 1200 goes up on one partida. Once a line exists, the reform type combo is disabled.
        frm.TxtValorAumento.Text = "1200" : frm.BtnAgregar.PerformClick()
        ' Con líneas el tipo de reforma ya no cambia.
        Assert.False(frm.Cmbincremen.Enabled)
        EligePartida(sBaja) : frm.BtnBuscarPartidagas.PerformClick()
        ' The other line lowers 1200 from a partida that only has 1000.
        frm.TxtValorDisminucion.Text = "1200" : frm.BtnAgregar.PerformClick()
        frm.CmdGrabar.PerformClick()
        Assert.Equal(2, frm.Grid1.Rows.Count)

        ' Disminuye 1200 de una partida con 1000: sin saldo.
        FechaAprobacion(Today)
        frm.CmdAprobar.PerformClick()
        ' The message lists the partidas without saldo after a carriage return, with the lowered
        ' partida first.
        Assert.StartsWith("No existe saldo en la(s) partida(s): " & Chr(13) & sBaja, MensajesVistos.Last)
        ' The refused reform stays at estado 2.
        Assert.Equal(2, CInt(Cabecera("RE", nRE)("estado")))

        frm.CmdEditar.PerformClick()
        ' The reform type also stays locked when editing a reform that already has lines.
        Assert.False(frm.Cmbincremen.Enabled)
        EditaLinea(frm, "cuenta", sSube) : frm.TxtValorAumento.Text = "300.50" : frm.BtnAgregar.PerformClick()
        EditaLinea(frm, "cuenta", sBaja) : frm.TxtValorDisminucion.Text = "300.50" : frm.BtnAgregar.PerformClick()
        ' Both lines are reduced to 300.50, so the increase equals the decrease.
        frm.CmdGrabar.PerformClick()
        ' The totals show two decimals on screen and are saved as 300.5 in the header.
        Assert.Equal("300.50", frm.Txttot_deb.Text)
        Assert.Equal("300.50", frm.Txttot_cre.Text)
        Assert.Equal({300.5D, 300.5D}, {CDec(Cabecera("RE", nRE)("tot_deb")), CDec(Cabecera("RE", nRE)("tot_cre"))})

        FechaAprobacion(Today)
        frm.CmdAprobar.PerformClick()
        Assert.Equal("Reforma Aprobada", MensajesVistos.Last)
        Assert.Equal(3, CInt(Cabecera("RE", nRE)("estado")))
        ' Approval moves the credit: 1000 - 300.5 = 699.5 left in the lowered partida.
        Assert.Equal(699.5, Pr_Mdl_Presupuesto.RetornaSaldoActualPre(sBaja, 1))
        ' The raised partida goes from 0 to 300.5.
        Assert.Equal(300.5, Pr_Mdl_Presupuesto.RetornaSaldoActualPre(sSube, 1))

        ' The reform report line is report 210 with the reform number.
        Assert.True(Imprime(frm.CmdImprimir, "210#" & nRE))

        frm.CmdDesaprobar.PerformClick()
        ' Disapproval shows its message and returns the reform to estado 2.
        Assert.Equal("Reforma Desaprobada", MensajesVistos.Last)
        Assert.Equal(2, CInt(Cabecera("RE", nRE)("estado")))
        frm.Close()
    End Sub


    ''' <summary>Una certificación aprobada de nValor sobre la partida, del día.</summary>
    Private Shared Function CertificacionAprobada(sCuenta As String, nValor As Decimal, Optional nDep As Integer = 0) As Integer
        ' Certifications created here are numbered above 800000, apart from the numbers the form
        ' assigns. The first in a year is 800001.
        Dim n = CInt(Valor("select coalesce(max(acu_tip), 800000) + 1 from prcabmov where anio = @p0 and sig_tip = 'CE' and acu_tip > 800000", vgAnio))
        Dim sHoy = FormatoFecha(Today)
        ' The header is inserted already approved (estado 3) for today's month, with num_com
        ' "PROC-" plus the number. The Compromisos test expects that num_com copied onto the
        ' commitment.
        Ejecuta("insert into prcabmov (codemp, anio, sig_tip, acu_tip, ucodemp, uanio, num_com, des_cab, tot_cre, fec_asi, fec_apr, estado, periodo, departam) values (@p0, @p1, 'CE', @p2, @p0, @p1, @p3, @p4, @p5, @p6, @p6, 3, @p7, @p8)",
                vgEmpresa, vgAnio, n, "PROC-" & n, "CERTIFICACION " & n, nValor, sHoy, Today.Month, nDep)
        ' One line with the value in both val_cre and val_cert. The tests later change val_cre to
        ' stand for what is left after commitments, while val_cert keeps the certified amount.
        Ejecuta("insert into prdetmov (codemp, anio, sig_tip, acu_tip, sec_det, ycodemp, yanio, ysig_tip, yacu_tip, cuenta, val_cre, val_cert, fec_det, estado, periodo, asociac) values (@p0, @p1, 'CE', @p2, 1, @p0, @p1, 'CE', @p2, @p3, @p4, @p4, @p5, 3, @p6, 1)",
                vgEmpresa, vgAnio, n, sCuenta, nValor, sHoy, Today.Month)
        ' The number is returned so the caller can find the certification in grids and queries.
        Return n
    End Function

    ' ---------- 02.003.004 Compromisos ----------

    <Fact>
    Public Sub CompromisoDeUnaCertificacionSeApruebaImprimeDuplicaLiquidaAnulaYGeneraPdf()
        ' Every test begins by calling Entorno.Inicia before it creates any data.
        Entorno.Inicia()
        Dim sP = Partida(2000)
        ' 600 certified out of the partida's 2000. That 600 is the limit a commitment linked to it
        ' may reach.
        Dim nCE = CertificacionAprobada(sP, 600)
        Dim frm = CType(AbreMenu("02.003.004"), Pr_Frm_Compromisos)
        frm.CmdNuevo.PerformClick()
        ' CmdNuevo assigns the commitment number, which is read back from the text box for the
        ' queries below.
        Dim nCO = Val(frm.Txtacu_tip.Text)
        Assert.True(nCO > 0)

        ' Asociar la certificación: se marca en la lista y Aceptar.
        AlAbrir("Pr_Frm_Buscar_Movimiento_Presupuestario", Sub(f)
                                                                Dim x = CType(f, Pr_Frm_Buscar_Movimiento_Presupuestario)
                                                                ' The certification's row is found by the acu_tip of
                                                                ' its bound data item, not by position in the grid.
                                                                Dim g = x.Grid1.Rows.Cast(Of DataGridViewRow).First(Function(k) Val(k.DataBoundItem("acu_tip")) = nCE)
                                                                x.Grid1.CurrentCell = g.Cells("seleccion")
                                                                ' Setting the current cell alone does not mark the
                                                                ' row. The cell-content-click handler on the
                                                                ' seleccion column is what marks it before Aceptar.
                                                                Llama(x, "Grid1_CellContentClick", x.Grid1, New DataGridViewCellEventArgs(g.Cells("seleccion").ColumnIndex, g.Index))
                                                                x.CmdAceptar.PerformClick()
                                                            End Sub)
        frm.BtnBuscaCertificacion.PerformClick()
        ' Once associated, the button's caption changes to removing the association.
        Assert.Equal("Quitar Aso.", frm.BtnBuscaCertificacion.Text)
        ' The commitment takes the certification's single line.
        Assert.Equal(1, frm.Grid1.Rows.Count)
        ' The commitment inherits the certification's process number, PROC- plus its number.
        Assert.Equal("PROC-" & nCE, Cabecera("CO", nCO)("num_com").ToString.Trim)

        ' Más de lo certificado: se rechaza.
        EditaLinea(frm, "cuenta", sP)
        ' 700 is more than the 600 certified, so the line is refused with this message.
        frm.TxtValorAumento.Text = "700" : frm.BtnAgregar.PerformClick()
        Assert.Equal("El valor a comprometer es mayor al valor de la Certificación, verifique por favor", MensajesVistos.Last)
        ' 450 fits within the 600 certified, so the line is accepted and saved.
        frm.TxtValorAumento.Text = "450" : frm.BtnAgregar.PerformClick()
        frm.CmdGrabar.PerformClick()
        Assert.Equal(450D, CDec(Valor("select val_cre from prdetmov where anio = @p0 and sig_tip = 'CO' and acu_tip = @p1", vgAnio, CDec(nCO))))

        FechaAprobacion(Today)
        frm.CmdAprobar.PerformClick()
        Assert.Equal(3, CInt(Cabecera("CO", nCO)("estado")))
        ' Lo comprometido se descuenta de la certificación.
        Assert.Equal(150D, CDec(Valor("select val_cre from prdetmov where anio = @p0 and sig_tip = 'CE' and acu_tip = @p1", vgAnio, nCE)))

        ' La certificación muestra su compromiso (Pr_Frm_Consulta_Certificados_Compromisos desde su botón).
        Dim frmCE = CType(AbreMenu("02.003.003"), Pr_Frm_Certificaciones_Presupuestarias)
        Llama(frmCE, "Buscar", CDbl(nCE))
        Dim sPorUtilizar = ""
        AlAbrir("Pr_Frm_Consulta_Certificados_Compromisos", Sub(f)
                                                                 Dim x = CType(f, Pr_Frm_Consulta_Certificados_Compromisos)
                                                                 ' The handler records the grid row count and the
                                                                 ' amount left to use, then closes the window.
                                                                 sPorUtilizar = x.Grid1.Rows.Count & "|" & x.TxtValorPorUtilizar.Text
                                                                 f.Close()
                                                             End Sub)
        frmCE.BtnVerCompromisos.PerformClick()
        ' One commitment is listed and 150.00 is left to use on the certification.
        Assert.Equal("1|150.00", sPorUtilizar)
        frmCE.Close()
        ' Focus goes back to the commitment form after the certification form is closed.
        frm.Select()

        ' A commitment prints through report 205 with type CO, the same report used for
        ' certifications.
        Assert.True(Imprime(frm.CmdImprimir, "205#CO#" & nCO & "#0"))

        ' Desaprobar devuelve el saldo a la certificación; se vuelve a aprobar.
        frm.CmdDesaprobar.PerformClick()
        Assert.Equal("Compromiso Desaprobado", MensajesVistos.Last)
        ' Disapproving gives the 450 back to the certification, which returns to 600.
        Assert.Equal(600D, CDec(Valor("select val_cre from prdetmov where anio = @p0 and sig_tip = 'CE' and acu_tip = @p1", vgAnio, nCE)))
        FechaAprobacion(Today)
        frm.CmdAprobar.PerformClick()
        Assert.Equal(3, CInt(Cabecera("CO", nCO)("estado")))

        ' Duplicar.
        frm.BtnDuplicar.PerformClick()
        Dim nCopia = Val(frm.Txtacu_tip.Text)
        Assert.NotEqual(nCO, nCopia)
        ' The duplicate is a new commitment in estado 2.
        Assert.Equal(2, CInt(Cabecera("CO", nCopia)("estado")))

        ' Liquidar el compromiso devengado en parte (100 de 450).
        Ejecuta("insert into coasicom (codemp, anio, acu_tip_pr, partida, valor) values (@p0, @p1, @p2, @p3, 100)", vgEmpresa, vgAnio, CDec(nCO), sP)
        ' Buscar reloads the commitment after the coasicom row is inserted, so the liquidation
        ' sees the 100 already accrued.
        Llama(frm, "Buscar", CDbl(nCO))
        frm.BtnLiquidar.PerformClick()
        Dim nLiq = Val(frm.Txtacu_tip.Text)
        Assert.Equal(2, CInt(Cabecera("CO", nLiq)("liquida")))
        ' The liquidation returns only the unaccrued part, as a negative amount: 450 - 100 = 350.
        Assert.Equal(-350D, CDec(Valor("select val_cre from prdetmov where anio = @p0 and sig_tip = 'CO' and acu_tip = @p1", vgAnio, CDec(nLiq))))

        ' Devengado: ya no se puede desaprobar.
        Assert.Equal(0, CInt(Pr_Mdl_Compromisos_Presupuestarios.DesaprobarCompromiso("CO", nCO)))
        Assert.Equal("El Compromiso esta utilizado, no puede desaprobar", MensajesVistos.Last)

        ' Aprobar y anular la copia (sin certificación: control del saldo de la partida).
        Llama(frm, "Buscar", CDbl(nCopia))
        ' The copy has no certification linked, so its approval is checked against the partida's
        ' remaining saldo instead.
        FechaAprobacion(Today)
        frm.CmdAprobar.PerformClick()
        Assert.Equal(3, CInt(Cabecera("CO", nCopia)("estado")))
        frm.BtnAnular.PerformClick()
        Dim nAnu = Val(frm.Txtacu_tip.Text)
        ' The annulment is marked liquida 1, as for certifications.
        Assert.Equal(1, CInt(Cabecera("CO", nAnu)("liquida")))
        ' It reverses the copy's full 450.
        Assert.Equal(-450D, CDec(Valor("select val_cre from prdetmov where anio = @p0 and sig_tip = 'CO' and acu_tip = @p1", vgAnio, CDec(nAnu))))

        ' Button1 (oculto en la forma): el PDF de Genera_pdf en D:\ con el logotipo.
        Dim sPdf = "D:\\pruebapdf.pdf"
        ' The file is deleted first so the check below only passes if this run writes it.
        If IO.File.Exists(sPdf) Then IO.File.Delete(sPdf)
        ' The click handler of Button1 is called by name, because the button is hidden on the
        ' form.
        Llama(frm, "Button1_Click", frm.Button1, EventArgs.Empty)
        ' A PDF starts with the "%PDF" header, which is all the test checks.
        Assert.Equal("%PDF", IO.File.ReadAllText(sPdf).Substring(0, 4))
        frm.Close()
    End Sub

    ' ---------- 02.003.005 Certificación para contratación de personal ----------

    <Fact>
    Public Sub CertificacionContratacionControlaSaldoApruebaImprimeYGeneraLaCE()
        ' Every test begins by calling Entorno.Inicia before it creates any data.
        Entorno.Inicia()
        ' 1000 codified, so the 1200 request below lacks saldo.
        Dim sP = Partida(1000)
        Dim nDep = Catalogo(19, "TALENTO HUMANO CL")
        Dim frm = CType(AbreMenu("02.003.005"), Pr_Frm_Certificacion_Temporal_Contratacion)
        frm.CmdNuevo.PerformClick()
        Dim nCL = Val(frm.Txtacu_tip.Text)
        frm.Txtdes_cab.Text = "CONTRATACION DE ANALISTA"
        EligeCatalogo(nDep) : frm.BtnBuscaDepartam.PerformClick()
        EligePartida(sP) : frm.BtnBuscarPartidagas.PerformClick()
        frm.TxtValorAumento.Text = "1200" : frm.BtnAgregar.PerformClick()
        frm.CmdGrabar.PerformClick()
        ' This form saves to prcerconpercab with type CL, and its total is the sum of its lines.
        Assert.Equal(1200D, CDec(Valor("select valor_total from prcerconpercab where anio = @p0 and sig_tip = 'CL' and acu_tip = @p1", vgAnio, CDec(nCL))))

        FechaAprobacion(Today)
        frm.CmdAprobar.PerformClick()
        ' The refusal names the partida that lacks saldo.
        Assert.StartsWith("No existe saldo en la partida: " & sP, MensajesVistos.Last)
        frm.CmdEditar.PerformClick()
        ' In this form the grid column holding the partida is named "partida", not "cuenta".
        EditaLinea(frm, "partida", sP)
        ' 800 fits in the 1000 codified, so the next approval passes.
        frm.TxtValorAumento.Text = "800" : frm.BtnAgregar.PerformClick()
        frm.CmdGrabar.PerformClick()
        FechaAprobacion(Today)
        frm.CmdAprobar.PerformClick()
        ' Approval sets estado 3 in prcerconpercab.
        Assert.Equal(3, CInt(Valor("select estado from prcerconpercab where anio = @p0 and sig_tip = 'CL' and acu_tip = @p1", vgAnio, CDec(nCL))))

        frm.CmdDesaprobar.PerformClick()
        ' Disapproval returns it to estado 2, and it is approved again before printing.
        Assert.Equal(2, CInt(Valor("select estado from prcerconpercab where anio = @p0 and sig_tip = 'CL' and acu_tip = @p1", vgAnio, CDec(nCL))))
        FechaAprobacion(Today)
        frm.CmdAprobar.PerformClick()
        ' The contracting certificate prints through report 243 with its number.
        Assert.True(Imprime(frm.CmdImprimir, "243#" & nCL))

        frm.BtnGenerarCE.PerformClick()
        ' The generated CE's number is stored on the CL header in acu_tip_ce.
        Dim nCE = CDec(Valor("select acu_tip_ce from prcerconpercab where anio = @p0 and sig_tip = 'CL' and acu_tip = @p1", vgAnio, CDec(nCL)))
        Assert.Equal("Se generó la Certificación Presupuestaria CE-" & nCE, MensajesVistos.Last)
        ' The generated certification carries the 800 as val_cert on the same partida.
        Assert.Equal(800D, CDec(Valor("select val_cert from prdetmov where anio = @p0 and sig_tip = 'CE' and acu_tip = @p1 and cuenta = @p2", vgAnio, nCE, sP)))
        ' The department chosen on the CL is copied to the new certification's header.
        Assert.Equal(nDep, CInt(Cabecera("CE", nCE)("departam")))

        ' Buscar con PrFrmBuscarCertificadoCP.
        Llama(frm, "Buscar", 0.0)
        AlAbrir("PrFrmBuscarCertificadoCP", Sub(f)
                                                Dim x = CType(f, PrFrmBuscarCertificadoCP)
                                                ' The grid row is found by its bound acu_tip, and
                                                ' its first cell is made current before Aceptar.
                                                x.Grid1.CurrentCell = x.Grid1.Rows.Cast(Of DataGridViewRow).First(Function(k) Val(k.DataBoundItem("acu_tip")) = nCL).Cells(0)
                                                x.CmdAceptar.PerformClick()
                                            End Sub)
        frm.CmdBuscar.PerformClick()
        ' After the search the form shows the chosen certificate's number.
        Assert.Equal(nCL.ToString, frm.Txtacu_tip.Text)
        frm.Close()
    End Sub

    ' ---------- 02.003.006 Certificación sin afectación ----------

    <Fact>
    Public Sub CertificacionSinAfectacionControlaSaldoApruebaImprimeYAnula()
        ' Every test begins by calling Entorno.Inicia before it creates any data.
        Entorno.Inicia()
        ' 500 codified on the partida.
        Dim sP = Partida(500)
        Dim frm = CType(AbreMenu("02.003.006"), Pr_Frm_Certificacion_Sin_Afectacion)
        ' The saldo check box opens unchecked, yet the 800 request below is still refused.
        Assert.False(frm.ChkValidaSaldo.Checked)
        frm.CmdNuevo.PerformClick()
        Dim nCT = Val(frm.Txtacu_tip.Text)
        frm.Txtdes_cab.Text = "CONVENIO DE COOPERACION"
        ' La búsqueda solo ofrece las partidas de un grupo C.S.A.P. del clasificador sembrado (5.01).
        EligePartida(sP) : frm.BtnBuscarPartidagas.PerformClick()
        ' The chosen partida is copied into the form's partida box.
        Assert.Equal(sP, frm.TxtPartida.Text)
        frm.TxtValorAumento.Text = "800" : frm.BtnAgregar.PerformClick()
        frm.CmdGrabar.PerformClick()

        FechaAprobacion(Today)
        frm.CmdAprobar.PerformClick()
        ' 800 exceeds the 500 codified, so approval is refused and names the partida.
        Assert.StartsWith("No existe saldo en la partida: " & sP, MensajesVistos.Last)
        frm.CmdEditar.PerformClick()
        EditaLinea(frm, "partida", sP)
        frm.TxtValorAumento.Text = "300" : frm.BtnAgregar.PerformClick()
        frm.CmdGrabar.PerformClick()
        ' This form saves to prcercab, with the header total equal to the single 300 line.
        Assert.Equal(300D, CDec(Valor("select valor_total from prcercab where anio = @p0 and acu_tip = @p1", vgAnio, CDec(nCT))))
        FechaAprobacion(Today)
        frm.CmdAprobar.PerformClick()
        Assert.Equal("Aprobación de la Certificación SIN Afectación Presupuestaria realizada", MensajesVistos.Last)
        ' Approval sets estado 3 in prcercab.
        Assert.Equal(3, CInt(Valor("select estado from prcercab where anio = @p0 and acu_tip = @p1", vgAnio, CDec(nCT))))
        ' No afecta el saldo de la partida.
        Assert.Equal(500, Pr_Mdl_Presupuesto.RetornaSaldoActualPre(sP, 1))
        ' This certificate prints through report 225 with its number.
        Assert.True(Imprime(frm.CmdImprimir, "225#" & nCT))

        frm.CmdDesaprobar.PerformClick()
        ' Disapproval returns it to estado 2, and it is approved again before being voided.
        Assert.Equal(2, CInt(Valor("select estado from prcercab where anio = @p0 and acu_tip = @p1", vgAnio, CDec(nCT))))
        FechaAprobacion(Today)
        frm.CmdAprobar.PerformClick()
        frm.BtnAnular.PerformClick()
        ' Voiding sets estado 6 on the same header rather than creating a negative copy, unlike
        ' the Certificaciones and Compromisos forms.
        Assert.Equal(6, CInt(Valor("select estado from prcercab where anio = @p0 and acu_tip = @p1", vgAnio, CDec(nCT))))

        ' Buscar con PrFrmBuscarCertificacionSA.
        AlAbrir("PrFrmBuscarCertificacionSA", Sub(f)
                                                  Dim x = CType(f, PrFrmBuscarCertificacionSA)
                                                  x.Grid1.CurrentCell = x.Grid1.Rows.Cast(Of DataGridViewRow).First(Function(k) Val(k.DataBoundItem("acu_tip")) = nCT).Cells(0)
                                                  x.CmdAceptar.PerformClick()
                                              End Sub)
        ' Here the handler is prepared before Buscar and CmdBuscar run. The accept picks the row
        ' whose bound acu_tip is the voided certificate.
        Llama(frm, "Buscar", 0.0)
        frm.CmdBuscar.PerformClick()
        ' After the search the form shows the chosen certificate's number.
        Assert.Equal(nCT.ToString, frm.Txtacu_tip.Text)
        frm.Close()
    End Sub


    ' ---------- 02.001.001 / 002 Estructura de gastos e ingresos ----------

    ''' <summary>
    ''' Crea dos niveles, los describe y graba en un año sin movimientos; con un movimiento en el año
    ''' la estructura ya no admite niveles nuevos ni cambios de longitud.
    ''' </summary>
    Private Shared Sub EstructuraSeDefineHastaQueHayMovimientos(sMenu As String, nIdentifi As Integer)
        ' Every test begins by calling Entorno.Inicia before it creates any data.
        Entorno.Inicia()
        ' The working year is saved so the Finally block can restore it for the tests that follow,
        ' even when an assert fails.
        Dim nAnio = vgAnio
        ' Gastos use year 2091 and ingresos 2092, so each run starts from a year with its own
        ' structure and no movements.
        vgAnio = 2090 + nIdentifi
        Try
            Dim frm = AbreMenu(sMenu)
            Dim CmdNuevo = Ctl(Of Button)(frm, "CmdNuevo")
            CmdNuevo.PerformClick()
            ' Each press adds one level, so two presses leave two structure rows for this type and
            ' year.
            CmdNuevo.PerformClick()
            Assert.Equal(2, CInt(Valor("select count(*) from prestcta where anio = @p0 and identifi = @p1", vgAnio, nIdentifi)))
            Ctl(Of Button)(frm, "CmdEditar").PerformClick()
            ' The edit boxes are named with the zero-based level index: 0 for the first level and
            ' 1 for the second.
            Ctl(Of TextBox)(frm, "TxtDatoDes0").Text = "grupo"
            Ctl(Of TextBox)(frm, "TxtDatoLon0").Text = "1"
            Ctl(Of ComboBox)(frm, "CmbDatoAso0").SelectedValue = "1"
            Ctl(Of TextBox)(frm, "TxtDatoDes1").Text = "ITEM"
            Ctl(Of TextBox)(frm, "TxtDatoLon1").Text = "3"
            Ctl(Of ComboBox)(frm, "CmbDatoAso1").SelectedValue = "3"
            ' Saving writes description, length and associated item for both levels.
            Ctl(Of Button)(frm, "CmdGrabar").PerformClick()
            Dim t = Consulta("select des_est, lon_est, item_aso from prestcta where anio = @p0 and identifi = @p1 order by niv_est", vgAnio, nIdentifi)
            ' The description is stored in upper case: "grupo" typed is read back as "GRUPO".
            Assert.Equal("GRUPO|1|1", t.Rows(0)(0).ToString.Trim & "|" & t.Rows(0)(1) & "|" & t.Rows(0)(2))
            Assert.Equal("ITEM|3|3", t.Rows(1)(0).ToString.Trim & "|" & t.Rows(1)(1) & "|" & t.Rows(1)(2))
            frm.Close()

            ' A bare movement line in that year is enough to lock the structure. Its code '5.001'
            ' follows the 1- and 3-digit lengths just saved.
            Ejecuta("insert into prdetmov (codemp, anio, sig_tip, acu_tip, sec_det, cuenta) values (@p0, @p1, 'PR', 1, 1, '5.001')", vgEmpresa, vgAnio)
            frm = AbreMenu(sMenu)
            ' With a movement present, new levels can no longer be added.
            Assert.False(Ctl(Of Button)(frm, "CmdNuevo").Enabled)
            Ctl(Of Button)(frm, "CmdEditar").PerformClick()
            ' The length of level 2 is locked, while its associated item can still be changed.
            Assert.False(Ctl(Of TextBox)(frm, "TxtDatoLon1").Enabled)
            Assert.True(Ctl(Of ComboBox)(frm, "CmbDatoAso1").Enabled)
            frm.Close()
        Finally
            ' The year is put back whether the test passed or failed.
            vgAnio = nAnio
        End Try
    End Sub

    ''' <summary>
    ''' Gastos structure: menu 02.001.001 and identifi 1.
    ''' </summary>
    <Fact>
    Public Sub EstructuraDeGastos()
        EstructuraSeDefineHastaQueHayMovimientos("02.001.001", 1)
    End Sub

    ''' <summary>
    ''' Ingresos structure: menu 02.001.002 and identifi 2.
    ''' </summary>
    <Fact>
    Public Sub EstructuraDeIngresos()
        EstructuraSeDefineHastaQueHayMovimientos("02.001.002", 2)
    End Sub

    ' ---------- 02.002.001 / 002 Plan presupuestario ----------

    ''' <summary>
    ''' Nueva partida bajo el grupo elegido por SiFrmCreacionCuentas (una vez se responde que no y no se
    ''' crea); queda en el plan de su tipo como último nivel. En gastos, su saldo se consulta.
    ''' </summary>
    Private Shared Sub PlanCreaPartidaBajoElGrupo(sMenu As String, nTipo As Integer)
        ' Every test begins by calling Entorno.Inicia before it creates any data.
        Entorno.Inicia()
        ' Creating a partida makes sure the structure and the 5.01 or 1.01 group exist for this
        ' type.
        Partida(100, nTipo)
        Dim sGrupo = If(nTipo = 1, "5.01", "1.01")
        ' The new code is the group plus ".9" plus a two-digit count of existing codes starting
        ' with group.9. None gives 5.01.900, one gives 5.01.901.
        Dim sNueva = sGrupo & ".9" & CInt(Valor("select count(*) from prplacta where anio = @p0 and cuenta like @p1", vgAnio, sGrupo & ".9%")).ToString("00")
        Dim frm = CType(AbreMenu(sMenu), Pr_Frm_Plan_Presupuestario)
        ' Selecciona makes the row current and selected, then calls DatosPartida so the form loads
        ' that partida's data.
        Dim Selecciona = Sub(sCuenta As String)
                             frm.Grid1.ClearSelection()
                             frm.Grid1.CurrentCell = frm.Grid1.Rows.Cast(Of DataGridViewRow).First(Function(g) g.Cells("cuenta").Value.ToString.Trim = sCuenta).Cells(0)
                             frm.Grid1.CurrentRow.Selected = True
                             Llama(frm, "DatosPartida")
                         End Sub
        ' Crea prepares the creation dialog, selects the group as parent, and presses CmdNuevo,
        ' which opens that dialog.
        Dim Crea = Sub(dRespuesta As DialogResult)
                       AlAbrir("SiFrmCreacionCuentas", Sub(f)
                                                           Dim x = CType(f, SiFrmCreacionCuentas)
                                                           ' The Activated handler is run by hand only when
                                                           ' ChkActivate shows it has not run yet, so the level
                                                           ' boxes are filled once.
                                                           If Not x.ChkActivate.Checked Then Llama(x, "SiFrmCreacionCuentas_Activated", x, EventArgs.Empty)
                                                           ' Substring(5) drops the five characters of "5.01."
                                                           ' or "1.01.", so only the third-level part such as
                                                           ' "900" is typed.
                                                           Ctl(Of TextBox)(x, "TxtDato2").Text = sNueva.Substring(5)
                                                           Ctl(Of TextBox)(x, "TxtNom2").Text = "PARTIDA CREADA"
                                                           ' The third-level option (index 2) is chosen as the
                                                           ' level being created.
                                                           Ctl(Of RadioButton)(x, "RbtDato2").Checked = True
                                                           ' Responde is given the answer before Aceptar shows
                                                           ' its confirmation question.
                                                           Responde(dRespuesta)
                                                           ' Aceptar pregunta con cajas de mensaje: se pulsa fuera de este turno del reloj.
                                                           x.BeginInvoke(Sub()
                                                                             x.CmdAceptar.PerformClick()
                                                                             ' With a No answer the dialog is closed here, so the
                                                                             ' test can continue.
                                                                             If dRespuesta = DialogResult.No Then x.Close()
                                                                         End Sub)
                                                       End Sub)
                       Selecciona(sGrupo)
                       frm.CmdNuevo.PerformClick()
                   End Sub
        Crea(DialogResult.No)
        ' The question names the full new code, and answering No creates nothing.
        Assert.Equal("Se creará la cuenta " & sNueva & ". Desea Continuar?", MensajesVistos.Last)
        Assert.Equal(0, CInt(Valor("select count(*) from prplacta where anio = @p0 and cuenta = @p1", vgAnio, sNueva)))
        Crea(DialogResult.Yes)
        Assert.Equal("La Cuenta se creó correctamente", MensajesVistos.Last)
        ' After answering Yes the new code is read back from the plan.
        Dim r = Consulta("select identifi, ult_cue, niv_cue, nom_cue from prplacta where anio = @p0 and cuenta = @p1", vgAnio, sNueva).Rows(0)
        ' The new row has the type of its plan, last level 'S' and level 3.
        Assert.Equal(nTipo & "|S|3|PARTIDA CREADA", r(0) & "|" & r(1) & "|" & r(2) & "|" & r(3).ToString.Trim)
        ' Selecting the new row loads it into TxtCuenta.
        Selecciona(sNueva)
        Assert.Equal(sNueva, frm.TxtCuenta.Text)
        ' Only the gastos plan's saldo button is checked, by the partida it shows.
        If nTipo = 1 Then
            Dim sSaldo = ""
            AlAbrir("Pr_Frm_Consulta_Saldo_Disponible", Sub(f)
                                                            sSaldo = CType(f, Pr_Frm_Consulta_Saldo_Disponible).TxtPartida.Text
                                                            f.Close()
                                                        End Sub)
            frm.BtnVerSaldo.PerformClick()
            ' The saldo window opens for the selected partida.
            Assert.Equal(sNueva, sSaldo)
        End If
        frm.Close()
    End Sub

    <Fact>
    Public Sub PlanDeGastos()
        ' Gastos plan: menu 02.002.001 and type 1.
        PlanCreaPartidaBajoElGrupo("02.002.001", 1)
    End Sub

    <Fact>
    Public Sub PlanDeIngresos()
        ' Ingresos plan: menu 02.002.002 and type 2.
        PlanCreaPartidaBajoElGrupo("02.002.002", 2)
    End Sub

    ''' <summary>Un año sin plan ni nivel de unidades de gestión: el plan abre y su primera partida es del primer nivel.</summary>
    <Fact>
    Public Sub PlanNuevoCreaSuPrimeraPartida()
        ' Every test begins by calling Entorno.Inicia before it creates any data.
        Entorno.Inicia()
        Dim nAnio = vgAnio
        ' Year 2089 is used so the plan starts empty. The saved year is restored in Finally.
        vgAnio = 2089
        Try
            ' Only a one-digit first level is defined, and no level is marked as the unit level.
            Ejecuta("insert into prestcta (codemp, anio, niv_est, identifi, ucodemp, uanio, des_est, lon_est) values (@p0, @p1, 1, 1, @p0, @p1, 'GRUPO', 1)", vgEmpresa, vgAnio)
            Dim frm = CType(AbreMenu("02.002.001"), Pr_Frm_Plan_Presupuestario)
            AlAbrir("SiFrmCreacionCuentas", Sub(f)
                                                Dim x = CType(f, SiFrmCreacionCuentas)
                                                If Not x.ChkActivate.Checked Then Llama(x, "SiFrmCreacionCuentas_Activated", x, EventArgs.Empty)
                                                ' The first-level code "5" is typed into the box
                                                ' with index 0.
                                                Ctl(Of TextBox)(x, "TxtDato0").Text = "5"
                                                Ctl(Of TextBox)(x, "TxtNom0").Text = "GASTOS"
                                                ' The click is deferred with BeginInvoke, as in the
                                                ' other creation test, and here no answer is
                                                ' prepared.
                                                x.BeginInvoke(Sub() x.CmdAceptar.PerformClick())
                                            End Sub)
            ' CmdNuevo with nothing selected creates the first-level partida.
            frm.CmdNuevo.PerformClick()
            Assert.Equal("La Cuenta se creó correctamente", MensajesVistos.Last)
            Dim r = Consulta("select cuenta_p, niv_cue, ult_cue from prplacta where anio = @p0 and cuenta = '5'", vgAnio).Rows(0)
            ' The first partida has an empty parent, level 1, and is last level ('S') because
            ' nothing lies below it.
            Assert.Equal("|1|S", r(0).ToString.Trim & "|" & r(1) & "|" & r(2))
            frm.Close()
        Finally
            vgAnio = nAnio
        End Try
    End Sub

    ' ---------- 02.002.003 Clasificador ----------

    <Fact>
    Public Sub ClasificadorMarcaElGrupoCSAP()
        ' Every test begins by calling Entorno.Inicia before it creates any data.
        Entorno.Inicia()
        Dim frm = CType(AbreMenu("02.002.003"), Pr_Frm_ClasificadorPresupuestario)
        ' The filter "5.01.01" is expected to bring two rows from the seeded classifier: the group
        ' itself and 5.01.01.05.
        frm.TxtBuscarPorAbc.Text = "5.01.01"
        Assert.Equal(2, frm.Grid1.Rows.Count)
        frm.Grid1.CurrentCell = frm.Grid1.Rows(1).Cells(0)
        Assert.Equal("5.01.01.05", frm.TxtCuenta.Text)
        Assert.False(frm.ChkGrupoCSAP.Checked)
        frm.CmdEditar.PerformClick()
        frm.ChkGrupoCSAP.Checked = True
        frm.CmdGrabar.PerformClick()
        ' Only the edited account is flagged in the 2012 classifier. Its parent 5.01.01 keeps
        ' grp_sap 0.
        Assert.Equal(1, CInt(Valor("select grp_sap from prclasif where anio = 2012 and cuenta = '5.01.01.05'")))
        Assert.Equal(0, CInt(Valor("select grp_sap from prclasif where anio = 2012 and cuenta = '5.01.01'")))
        ' The grid and the check box both show the new flag after saving.
        Assert.True(CBool(frm.Grid1.Rows(1).Cells("grp_sap").Value))
        Assert.True(frm.ChkGrupoCSAP.Checked)
        frm.Close()
    End Sub


    ' ---------- 02.004.001 Cédula presupuestaria ----------

    <Fact>
    Public Sub CedulaMuestraLoCodificadoYLoCertificadoEImprime()
        ' Every test begins by calling Entorno.Inicia before it creates any data.
        Entorno.Inicia()
        ' 750 and 250 codified, with 100 certified on the first partida.
        Dim sP1 = Partida(750), sP2 = Partida(250)
        CertificacionAprobada(sP1, 100)
        Dim frm = CType(AbreMenu("02.004.001"), Pr_Frm_Cedula_Presupuestaria)
        frm.TxtBuscaPor.Text = "5.01"
        ' The report is filtered by the code typed in TxtBuscaPor.
        frm.CmdAceptar.PerformClick()
        ' Fila finds a partida's row by its trimmed cuenta.
        Dim Fila = Function(s As String) frm.Grid1.Rows.Cast(Of DataGridViewRow).First(Function(g) g.Cells("cuenta").Value.ToString.Trim = s)
        Assert.Equal(750D, CDec(Fila(sP1).Cells("codificado").Value))
        Assert.Equal(100D, CDec(Fila(sP1).Cells("certificado").Value))
        Assert.Equal(250D, CDec(Fila(sP2).Cells("codificado").Value))
        ' Su saldo: por comprometer descuenta lo certificado, por comprometer real no.
        frm.Grid1.CurrentCell = Fila(sP1).Cells("cuenta")
        ' Each entry is the line's description and amount, joined by a space.
        Dim aSaldo As New List(Of String)
        AlAbrir("Pr_Frm_Consulta_Saldo_Disponible", Sub(f)
                                                        For Each g As DataGridViewRow In CType(f, Pr_Frm_Consulta_Saldo_Disponible).Grid1.Rows
                                                            aSaldo.Add(g.Cells("Descripcion").Value.ToString & " " & g.Cells("monto").Value.ToString)
                                                        Next
                                                        f.Close()
                                                    End Sub)
        frm.BtnVerSaldo.PerformClick()
        ' Por comprometer subtracts the certified amount: 750 - 100 = 650.
        Assert.Contains("POR COMPROMETER 650.00", aSaldo)
        ' Por comprometer real keeps the full 750 codified.
        Assert.Contains("POR COMPROMETER REAL 750.00", aSaldo)
        ' The number of report audit rows is taken before printing.
        Dim nAuditoria = CInt(Valor("select count(*) from siaudito_rpt"))
        ' The parameters include the report date, level and the "5.01" filter, in the same order
        ' the form sends them.
        Assert.True(Imprime(frm.CmdImprimir01, "202#" & FormatoFecha(frm.DttFecha.Value) & "#0#" & frm.CmbNiveles.SelectedValue.ToString & "#5.01##1#0#0#"))
        ' Printing adds exactly one report audit row.
        Assert.Equal(nAuditoria + 1, CInt(Valor("select count(*) from siaudito_rpt")))

        ' Ingresos.
        Partida(300, 2)
        ' The second radio button switches the report to ingresos, and the partida of 300 just
        ' created should appear under 1.01.
        frm.RadioButton2.Checked = True
        frm.CmdAceptar.PerformClick()
        Assert.True(frm.Grid1.Rows.Cast(Of DataGridViewRow).Any(Function(g) g.Cells("cuenta").Value.ToString.Trim.StartsWith("1.01.")))
        frm.Close()
    End Sub

    ' ---------- 02.004.021 Compromisos / certificaciones de arrastre ----------

    <Fact>
    Public Sub ArrastreMarcaElCompromisoAnotaLaObservacionEImprime()
        ' Every test begins by calling Entorno.Inicia before it creates any data.
        Entorno.Inicia()
        Dim sP = Partida(900)
        Dim nDep = Catalogo(19, "OBRAS PUBLICAS ARRASTRE")
        ' Test commitments here are numbered above 700000, so they stay apart from the numbers the
        ' form assigns.
        Dim nCO = CInt(Valor("select coalesce(max(acu_tip), 700000) + 1 from prcabmov where anio = @p0 and sig_tip = 'CO' and acu_tip > 700000", vgAnio))
        ' The commitment is inserted already approved (estado 3), with a department and without
        ' the arrastre mark.
        Ejecuta("insert into prcabmov (codemp, anio, sig_tip, acu_tip, ucodemp, uanio, num_com, des_cab, fec_asi, fec_apr, estado, departam) values (@p0, @p1, 'CO', @p2, @p0, @p1, 'CONTRATO ARRASTRE', 'OBRA DE ARRASTRE', @p3, @p3, 3, @p4)",
                vgEmpresa, vgAnio, nCO, FormatoFecha(Today), nDep)
        ' A single line with 400 in val_cre, which the form later shows as the total saldo.
        Ejecuta("insert into prdetmov (codemp, anio, sig_tip, acu_tip, sec_det, cuenta, val_cre, estado) values (@p0, @p1, 'CO', @p2, 1, @p3, 400, 3)", vgEmpresa, vgAnio, nCO, sP)
        Dim frm = CType(AbreMenu("02.004.021"), Pr_Frm_Compromisos_Certificaciones_Arrastre)
        ' Fila returns Nothing when no row's docum reads "CO" plus a space and the number.
        Dim Fila = Function() frm.Grid1.Rows.Cast(Of DataGridViewRow).FirstOrDefault(Function(g) CStr(g.Cells("docum").Value) = "CO " & nCO)
        ' An unmarked commitment is not in the first list.
        Assert.Null(Fila())

        ' Marcar: se listan todos los compromisos con saldo.
        frm.BtnMarcarArrastre.PerformClick()
        ' After BtnMarcarArrastre the list includes commitments with saldo, this one among them.
        frm.Grid1.CurrentCell = Fila().Cells(0)
        Assert.Equal("Marcar Doc. de Arrastre", frm.BtnMarcar.Text)
        frm.BtnMarcar.PerformClick()
        ' Marking sets arrastre to 1 on the commitment's header.
        Assert.Equal(1, CInt(Cabecera("CO", nCO)("arrastre")))
        ' Pressing BtnMarcarArrastre again returns to the list where the marked commitment now
        ' appears.
        frm.BtnMarcarArrastre.PerformClick()

        ' Ya marcado aparece en la lista de arrastre, con su detalle.
        frm.Grid1.ClearSelection()
        frm.Grid1.CurrentCell = Fila().Cells(0)
        frm.Grid1.CurrentCell.Selected = True
        ' The selected row's saldo is the 400 of its line.
        Assert.Equal("400.00", frm.TxtTotalSaldo.Text)
        AlAbrir("Pr_Frm_Compromisos_Certificaciones_Arrastre_Observacion", Sub(f)
                                                                                Dim x = CType(f, Pr_Frm_Compromisos_Certificaciones_Arrastre_Observacion)
                                                                                x.TxtObservacion.Text = "PASA AL SIGUIENTE AÑO"
                                                                                x.CmdAceptar.PerformClick()
                                                                            End Sub)
        ' The observation check box is set before pressing the button that opens the observation
        ' window.
        frm.ChkVerObservacion.Checked = True
        frm.BtnIngresarObservacion.PerformClick()
        ' The text typed in the observation window is saved on the commitment's header.
        Assert.Equal("PASA AL SIGUIENTE AÑO", Cabecera("CO", nCO)("observacion").ToString.Trim)

        frm.Grid1.SelectAll()
        frm.BtnCopíar.PerformClick()
        ' Copying the selected rows puts their text, including the description, on the clipboard.
        Assert.Contains("OBRA DE ARRASTRE", Clipboard.GetText())

        ' In this form CmdAceptar prints. The parameters are report 238 with type CO.
        Assert.True(Imprime(frm.CmdAceptar, "238#CO#0#0#1"))
        frm.Close()
    End Sub

    ' ---------- 02.004.023 CxC / CxP por fuente de financiamiento ----------

    <Fact>
    Public Sub CxCPorFuenteMuestraElSaldoDeLaCuentaEImprime()
        ' Every test begins by calling Entorno.Inicia before it creates any data.
        Entorno.Inicia()
        ' An ingresos partida with nothing codified, used only to link the accounting line.
        Dim sP = Partida(0, 2)
        Dim sCta = "1.1.2.03.98"
        ' The receivable account is created once per year as a level-5 last-level account.
        If CInt(Valor("select count(*) from coplacta where anio = @p0 and cuenta = @p1", vgAnio, sCta)) = 0 Then
            Ejecuta("insert into coplacta (codemp, anio, cuenta, nom_cue, ult_cue, niv_cue) values (@p0, @p1, @p2, 'CUENTAS POR COBRAR DE PRUEBA', 'S', 5)", vgEmpresa, vgAnio, sCta)
        End If
        ' Accounting entries of type CD made here are numbered above 700000.
        Dim nAcu = CInt(Valor("select coalesce(max(acu_tip), 700000) + 1 from cocabmov where anio = @p0 and sig_tip = 'CD' and acu_tip > 700000", vgAnio))
        Ejecuta("insert into cocabmov (codemp, anio, sig_tip, acu_tip, fec_asi, estado, periodo) values (@p0, @p1, 'CD', @p2, @p3, 3, 1)", vgEmpresa, vgAnio, nAcu, vgAnio & "-01-01")
        ' The line debits 250 to the account and carries the ingresos partida.
        Ejecuta("insert into codetmov (codemp, anio, sig_tip, acu_tip, sec_det, cuenta, val_deb, partida) values (@p0, @p1, 'CD', @p2, 1, @p3, 250, @p4)", vgEmpresa, vgAnio, nAcu, sCta, sP)
        Dim frm = CType(AbreMenu("02.004.023"), Pr_Frm_Reporte_CxC_CxP_Por_FF)
        ' The first radio button is expected to name the parent account 1.1.2.03.
        Assert.Equal("1.1.2.03", frm.RdbCuenta01.Text)
        frm.BtnEjecutar.PerformClick()
        Dim g = frm.Grid1.Rows.Cast(Of DataGridViewRow).First(Function(k) CStr(k.Cells("proveedor").Value) = "TOTAL GENERAL")
        ' The total is compared with at least 250 because other entries in the account may add to
        ' it.
        Assert.True(CDbl(g.Cells("saldo").Value) >= 250)
        ' The report line is report 242 with the parent account.
        Assert.True(Imprime(frm.CmdAceptar, "242#1.1.2.03#0##"))
        frm.Close()
    End Sub


    ' ---------- Reglas de saldo de la aprobación (Pr_Mdl_*) ----------

    ''' <summary>Un movimiento pendiente (estado 2) con sus líneas: cuenta, asociac, val_deb, val_cre.</summary>
    Private Shared Function Pendiente(sSigTip As String, nIncremen As Integer, ParamArray lineas()() As Object) As Integer
        ' Pending movements are numbered above 600000 for each type, so they stay apart from the
        ' other helpers' ranges.
        Dim n = CInt(Valor("select coalesce(max(acu_tip), 600000) + 1 from prcabmov where anio = @p0 and sig_tip = @p1 and acu_tip > 600000", vgAnio, sSigTip))
        ' The header is in estado 2 and carries incremen, which the reform rules use to tell
        ' increase (1) from decrease (2).
        Ejecuta("insert into prcabmov (codemp, anio, sig_tip, acu_tip, ucodemp, uanio, fec_asi, fec_apr, estado, incremen) values (@p0, @p1, @p2, @p3, @p0, @p1, @p4, @p4, 2, @p5)",
                vgEmpresa, vgAnio, sSigTip, n, FormatoFecha(Today), nIncremen)
        ' Each line array is read as cuenta, asociac, val_deb and val_cre, and sec_det starts at
        ' 1.
        For i = 0 To lineas.Length - 1
            ' val_cert receives the same value as val_cre, so a pending certification line
            ' certifies its val_cre.
            Ejecuta("insert into prdetmov (codemp, anio, sig_tip, acu_tip, sec_det, cuenta, asociac, val_deb, val_cre, val_cert, estado) values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p8, 2)",
                    vgEmpresa, vgAnio, sSigTip, n, i + 1, lineas(i)(0), lineas(i)(1), CDec(lineas(i)(2)), CDec(lineas(i)(3)))
        Next
        ' The number is passed to the approval functions under test.
        Return n
    End Function

    <Fact>
    Public Sub ReglasDeSaldoAlAprobar()
        ' Every test begins by calling Entorno.Inicia before it creates any data.
        Entorno.Inicia()
        ' Proforma sin líneas.
        Assert.Equal(0, CInt(Pr_Mdl_Presupuesto.AprobarProforma("PR", 600999)))
        Assert.Equal("No existe un detalle de partidas, por favor verifique", MensajesVistos.Last)

        ' Reforma de incremento: lo de gastos (asociac 1) debe igualar a lo de ingresos (asociac 2).
        Dim sG = Partida(1000), sI = Partida(2000, 2)
        ' On an increase the gastos side (300) must equal the ingresos side (200). They differ, so
        ' the function returns 0.
        Assert.Equal(0, CInt(AprobarReforma("RE", Pendiente("RE", 1, {sG, 1, 300, 0}, {sI, 2, 200, 0}))))
        Assert.Equal("La reforma está descuadrada, no puede continuar", MensajesVistos.Last)

        ' Reforma de disminución: ninguna partida baja más que lo que le queda por comprometer.
        FechaAprobacion(Today)
        ' On a decrease, -1200 on a gastos partida with 1000 is refused, and the message lists
        ' that partida.
        Assert.Equal(0, CInt(AprobarReforma("RE", Pendiente("RE", 2, {sG, 1, -1200, 0}, {sI, 2, -1200, 0}))))
        Assert.StartsWith("No existe saldo en la(s) partida(s): " & Chr(13) & sG, MensajesVistos.Last)
        FechaAprobacion(Today)
        ' Lowering 400 from 1000 is allowed, and the function returns 1.
        Assert.Equal(1, CInt(AprobarReforma("RE", Pendiente("RE", 2, {sG, 1, -400, 0}, {sI, 2, -400, 0}))))
        ' After the approved decrease, the saldo is 1000 - 400 = 600.
        Assert.Equal(600, Pr_Mdl_Presupuesto.RetornaSaldoActualPre(sG, 1))

        ' Certificación: lo certificado más lo nuevo no pasa de lo codificado, aunque lo ya
        ' certificado esté comprometido en parte (1000 codificado, 600 certificado con 500 usados).
        Dim sC = Partida(1000)
        ' 600 certified on a partida with 1000 codified.
        Dim nCE = CertificacionAprobada(sC, 600)
        ' Setting val_cre to 100 leaves 500 of the 600 used, while val_cert stays 600.
        Ejecuta("update prdetmov set val_cre = 100 where anio = @p0 and sig_tip = 'CE' and acu_tip = @p1", vgAnio, nCE)
        ' The reported saldo is 900, yet the check below compares against the 600 certified.
        Assert.Equal(900, Pr_Mdl_Presupuesto.RetornaSaldoActualPre(sC, 1))
        Dim sLista = ""
        AlAbrir("Pr_Frm_Mensaje_Partidas_Sin_Saldo", Sub(f)
                                                         sLista = CType(f, Pr_Frm_Mensaje_Partidas_Sin_Saldo).TxtListaPartidas.Text
                                                         f.Close()
                                                     End Sub)
        ' 600 certified plus 500 new is 1100, more than the 1000 codified, so the check returns 0.
        ' The list shows the saldo as $900.00.
        Assert.Equal(0, ValidarSaldoPartidaPrincipal("CE", Pendiente("CE", 0, {sC, 1, 0, 500})))
        Assert.StartsWith(sC & " - Saldo Actual: $900.00", sLista)
        ' 600 + 400 = 1000 does not pass the codified amount, so the check returns 1.
        Assert.Equal(1, ValidarSaldoPartidaPrincipal("CE", Pendiente("CE", 0, {sC, 1, 0, 400})))

        ' Compromiso sin certificación: contra lo que queda por comprometer de la partida.
        sLista = ""
        ' The dialog handler is prepared again for the commitment check.
        AlAbrir("Pr_Frm_Mensaje_Partidas_Sin_Saldo", Sub(f)
                                                         sLista = CType(f, Pr_Frm_Mensaje_Partidas_Sin_Saldo).TxtListaPartidas.Text
                                                         f.Close()
                                                     End Sub)
        ' A 950 commitment exceeds the 900 saldo and is refused. Here the message puts a space
        ' after the dollar sign, unlike the certification check.
        Assert.Equal(0, CInt(AprobarCompromisoSinAsociacionCE("CO", Pendiente("CO", 0, {sC, 1, 0, 950}), FormatoFecha(Today))))
        Assert.StartsWith(sC & " - Saldo Actual: $ 900.00", sLista)
        ' A commitment of exactly 900 equals the saldo and is approved.
        Assert.Equal(1, CInt(AprobarCompromisoSinAsociacionCE("CO", Pendiente("CO", 0, {sC, 1, 0, 900}), FormatoFecha(Today))))
    End Sub

End Class
