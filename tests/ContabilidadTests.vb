Imports System.Reflection

''' <summary>
''' The tests work through the application's forms against one shared database. Each test inserts
''' its own rows with codes and names of its own. Some tests take a baseline first or undo their
''' changes in Finally, because rows left by other tests can be in the same tables.
''' </summary>
Public Class ContabilidadTests

    ''' <summary>Cuenta contable del año (padre y nivel salen del código), como la deja SiModCreaCuentas.</summary>
    Private Shared Sub Cuenta(sCuenta As String, sNombre As String, Optional sUltima As String = "S", Optional nSalIniDeb As Decimal = 0, Optional nSalIniCre As Decimal = 0)
        Dim sPadre = If(sCuenta.Contains("."), sCuenta.Substring(0, sCuenta.LastIndexOf(".")), "")
        ' Because of on conflict do nothing, an account that already exists keeps its stored name,
        ' last-level flag and opening balances, and the values passed here are ignored. @p0 and
        ' @p1 fill both codemp/anio and ucodemp/uanio.
        Ejecuta("insert into coplacta (codemp, anio, cuenta, cuenta_p, ucodemp, uanio, nom_cue, niv_cue, ult_cue, estado, sal_inid, sal_inic)
                 values (@p0, @p1, @p2, @p3, @p0, @p1, @p4, @p5, @p6, 1, @p7, @p8) on conflict do nothing",
                vgEmpresa, vgAnio, sCuenta, sPadre, sNombre, sCuenta.Split("."c).Length, sUltima, nSalIniDeb, nSalIniCre)
    End Sub

    ''' <summary>Comprobante contable (cabecera y una línea por cuenta: +débito, -crédito).</summary>
    Private Shared Sub Asiento(sSigTip As String, nAcuTip As Integer, sFecha As String, nEstado As Integer, sDescrip As String, ParamArray lineas() As Object)
        Dim nTotal As Decimal = 0
        ' lineas holds pairs of account and signed value. An odd count makes lineas(i + 1) fall
        ' outside the array.
        For i = 0 To lineas.Length - 1 Step 2
            ' The value comes in as Object (often an Integer literal) and is converted to Decimal
            ' on assignment.
            Dim nValor As Decimal = lineas(i + 1)
            If nValor > 0 Then nTotal += nValor
            ' sec_det numbers the pairs 1, 2, ... in order. The value -50 is stored as val_deb 0
            ' and val_cre 50. periodo is the month taken from characters 5-6 of a yyyy-MM-dd date,
            ' so "-03-10" gives 3.
            Ejecuta("insert into codetmov (codemp, anio, sig_tip, acu_tip, sec_det, cuenta, val_deb, val_cre, fec_det, estado, periodo)
                     values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10)",
                    vgEmpresa, vgAnio, sSigTip, nAcuTip, i \ 2 + 1, lineas(i), Math.Max(nValor, 0), Math.Max(-nValor, 0), sFecha, nEstado, CInt(sFecha.Substring(5, 2)))
        Next
        ' The header is written after its lines and shares the periodo taken from sFecha. @p5
        ' fills both totals.
        Ejecuta("insert into cocabmov (codemp, anio, sig_tip, acu_tip, ucodemp, uanio, des_cab, tot_deb, tot_cre, fec_asi, estado, periodo, cre_por)
                 values (@p0, @p1, @p2, @p3, @p0, @p1, @p4, @p5, @p5, @p6, @p7, @p8, '2')",
                vgEmpresa, vgAnio, sSigTip, nAcuTip, sDescrip, nTotal, sFecha, nEstado, CInt(sFecha.Substring(5, 2)))
    End Sub

    ''' <summary>El usuario pone la celda como actual y hace clic (o doble clic) en su contenido.</summary>
    Private Shared Sub Clic(grid As DataGridView, nFila As Integer, sColumna As String, Optional bDoble As Boolean = False)
        ' The cell is made current first, as a real click would do, before the content event runs.
        ' The form's handlers can then read the current row.
        grid.CurrentCell = grid.Rows(nFila).Cells(sColumna)
        ' The event arguments carry the column index and row number, the same values the grid
        ' supplies when the user clicks.
        Llama(grid, If(bDoble, "OnCellContentDoubleClick", "OnCellContentClick"), New DataGridViewCellEventArgs(grid.Columns(sColumna).Index, nFila))
    End Sub

    Private Shared Function Fila(grid As DataGridView, sColumna As String, sValor As String) As Integer
        ' The cell text is trimmed and compared exactly. First throws if no row matches, and a row
        ' with an empty Value throws on ToString. So the row must already be shown in the grid.
        Return grid.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(sColumna).Value.ToString.Trim = sValor).Index
    End Function

    <Fact>
    Public Sub EstructuraPlanCuentasSeEditaYGraba_CancelarNoGraba()
        ' Each test prepares its environment first; the shared vgEmpresa, vgAnio and vgCodUsu are
        ' read afterwards.
        Entorno.Inicia()
        Dim frm = CType(AbreMenu("01.001.003"), CoFrmEstructuraCtaContable)
        Try
            ' The six levels of the account structure must appear in this order.
            Assert.Equal({"GRUPO", "SUBGRUPO", "RUBRO", "CUENTA", "SUBCUENTA", "AUXILIAR"},
                         frm.Grid1.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("des_est").Value.ToString.Trim))
            ' The number of levels is fixed, so the form offers no button to add one.
            Assert.False(frm.CmdNuevo.Visible)

            ' Un cambio cancelado no llega a la base.
            frm.CmdEditar.PerformClick()
            ' The change is made only in the grid. Cancel must bring the stored value back.
            frm.Grid1.Rows(0).Cells("des_est").Value = "OTRO"
            frm.CmdCancelar.PerformClick()
            Assert.Equal("GRUPO", frm.Grid1.Rows(0).Cells("des_est").Value.ToString.Trim)

            frm.CmdEditar.PerformClick()
            ' The description column becomes writable only while editing.
            Assert.False(frm.Grid1.Columns("des_est").ReadOnly)
            ' The apostrophe checks that saving quotes the text correctly.
            frm.Grid1.Rows(3).Cells("des_est").Value = "CUENTA D'MAYOR"
            ' Checking the box is stored as 1 in niv_aso.
            frm.Grid1.Rows(4).Cells("niv_aso").Value = True
            frm.CmdGrabar.PerformClick()
            ' Ordering by niv_est makes row index 0-5 match levels 1-6.
            Dim t = Consulta("select trim(des_est) as des, lon_est, niv_aso from coestcta where codemp = @p0 and anio = @p1 order by niv_est", vgEmpresa, vgAnio)
            Assert.Equal("CUENTA D'MAYOR", t.Rows(3)("des"))
            ' Only the fifth level (index 4) was checked.
            Assert.Equal({0D, 0D, 0D, 0D, 1D, 0D}, t.Rows.Cast(Of DataRow).Select(Function(r) CDec(r("niv_aso"))))
            ' Saving must leave the level lengths as they were: 1, 1, 1, 2, 2, 2.
            Assert.Equal({1D, 1D, 1D, 2D, 2D, 2D}, t.Rows.Cast(Of DataRow).Select(Function(r) CDec(r("lon_est"))))
            Assert.Equal("CUENTA D'MAYOR", frm.Grid1.Rows(3).Cells("des_est").Value.ToString.Trim)
        Finally
            frm.Close()
            ' Levels 4 and 5 are put back even if an assertion failed, because other tests read
            ' the same structure.
            Ejecuta("update coestcta set des_est = 'CUENTA', niv_aso = 0 where codemp = @p0 and anio = @p1 and niv_est in (4, 5)", vgEmpresa, vgAnio)
        End Try
    End Sub

    <Fact>
    Public Sub CtasPasanTesoreriaSeMarcanYDesmarcanEnUltimoNivel()
        Entorno.Inicia()
        ' Parent accounts are created with ult_cue 'N'. Only the two leaves use the default 'S'.
        Cuenta("9", "CUENTAS H11", "N")
        Cuenta("9.2", "TESORERIA H11", "N")
        Cuenta("9.2.1", "RUBRO TESORERIA H11", "N")
        Cuenta("9.2.1.01", "PROVEEDORES H11")
        Cuenta("9.2.1.02", "FONDOS DE TERCEROS H11")
        Dim frm = CType(AbreMenu("01.001.006"), CoFrmCtasPasanTesoreria)
        Try
            ' Typing into the search box alone must run the search and check ChkBuscaPor. The grid
            ' then lists only the two last-level accounts under 9.2.1.
            frm.TxtBuscaPor.Text = "9.2.1"
            Assert.True(frm.ChkBuscaPor.Checked)
            Assert.Equal({"9.2.1.01", "9.2.1.02"}, frm.Grid1.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("cuenta").Value.ToString.Trim))
            Dim sSql = "select ctapasateso from coplacta where codemp = @p0 and anio = @p1 and cuenta = @p2"

            ' Un clic en el nombre no cambia nada; en la casilla, marca y graba, y otro la desmarca.
            Clic(frm.Grid1, 1, "nom_cue")
            ' Valor returns a Decimal, so the flag is compared as 0D/1D.
            Assert.Equal(0D, Valor(sSql, vgEmpresa, vgAnio, "9.2.1.02"))
            Clic(frm.Grid1, 1, "ctapasateso")
            Assert.Equal(1D, Valor(sSql, vgEmpresa, vgAnio, "9.2.1.02"))
            Assert.Equal(0D, Valor(sSql, vgEmpresa, vgAnio, "9.2.1.01"))
            Clic(frm.Grid1, 0, "ctapasateso")
            Clic(frm.Grid1, 1, "ctapasateso")
            Assert.Equal(0D, Valor(sSql, vgEmpresa, vgAnio, "9.2.1.02"))
            Assert.Equal(1D, Valor(sSql, vgEmpresa, vgAnio, "9.2.1.01"))
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CuentasBancariasFijanLaCuentaDePagoPorDefecto()
        Entorno.Inicia()
        Cuenta("9", "CUENTAS H11", "N")
        Cuenta("9.3", "BANCOS H11", "N")
        Cuenta("9.3.1", "BANCOS LOCALES H11", "N")
        For Each c In {"9.3.1.01", "9.3.1.02"}
            Cuenta(c, "BANCO " & c)
            ' auxiliar is set to "CTA" plus the account code, and ban_cue 'S' lists the account as
            ' a bank account.
            Ejecuta("update coplacta set ban_cue = 'S', auxiliar = @p2 where codemp = @p0 and anio = @p1 and cuenta = @p3", vgEmpresa, vgAnio, "CTA" & c, c)
            ' The matching bank-account row in cuentaco. The account code also serves as its
            ' description.
            Ejecuta("insert into cuentaco (codemp, cuenta, nrocuent, ucodemp, descrip, estado) values (@p0, @p1, @p2, @p0, @p1, 1) on conflict do nothing", vgEmpresa, c, "CTA" & c)
        Next
        ' Una cuenta bancaria listada sin fila en cuentaco.
        Cuenta("9.3.1.03", "BANCO 9.3.1.03")
        Ejecuta("update coplacta set ban_cue = 'S', auxiliar = 'CTA9.3.1.03' where codemp = @p0 and anio = @p1 and cuenta = '9.3.1.03'", vgEmpresa, vgAnio)
        Dim frm = CType(AbreMenu("01.002.003"), CoFrmCuentasBancarias)
        Try
            ' The default payment account is the cuentaco row with ctapag = 1.
            Dim sSql = "select cuenta from cuentaco where codemp = @p0 and ctapag = 1"
            Clic(frm.Grid1, Fila(frm.Grid1, "cuenta", "9.3.1.01"), "cuenta", True)
            ' Single throws on zero or several rows, so exactly one default must exist.
            Assert.Equal("9.3.1.01", Consulta(sSql, vgEmpresa).Rows.Cast(Of DataRow).Single()(0).ToString.Trim)
            ' Doble clic otra vez en la misma: sigue siendo la única.
            Clic(frm.Grid1, Fila(frm.Grid1, "cuenta", "9.3.1.01"), "nom_cue", True)
            Clic(frm.Grid1, Fila(frm.Grid1, "cuenta", "9.3.1.02"), "nom_cue", True)
            Assert.Equal("9.3.1.02", Consulta(sSql, vgEmpresa).Rows.Cast(Of DataRow).Single()(0).ToString.Trim)
            Dim n = Fila(frm.Grid1, "cuenta", "9.3.1.02")
            ' The grid must show the new default as checked and draw its row in blue.
            Assert.True(frm.Grid1.Rows(n).Cells("ctapag").Value)
            Assert.Equal(System.Drawing.Color.Blue, frm.Grid1.Rows(n).DefaultCellStyle.ForeColor)
            Assert.False(frm.Grid1.Rows(Fila(frm.Grid1, "cuenta", "9.3.1.01")).Cells("ctapag").Value)
            ' La que no tiene fila en cuentaco no quita la cuenta por defecto.
            Clic(frm.Grid1, Fila(frm.Grid1, "cuenta", "9.3.1.03"), "nom_cue", True)
            ' Choosing the account without a cuentaco row must leave the stored default unchanged.
            Assert.Equal("9.3.1.02", Consulta(sSql, vgEmpresa).Rows.Cast(Of DataRow).Single()(0).ToString.Trim)
        Finally
            frm.Close()
        End Try
    End Sub

    ''' <summary>Abre las cuentas padre en el árbol del plan con su botón "+".</summary>
    Private Shared Sub Expande(frm As CoFrmPlanDeCuentas, ParamArray cuentas() As String)
        ' Each lookup searches the rows shown at that moment. The codes must go from parent to
        ' child, so that a child row has been shown by its parent's click before Fila looks for
        ' it.
        For Each c In cuentas
            Clic(frm.Grid1, Fila(frm.Grid1, "cuenta", c), "masCta")
        Next
    End Sub

    Private Shared Sub Selecciona(frm As CoFrmPlanDeCuentas, sCuenta As String)
        ' Only the current cell changes; no click event is raised.
        frm.Grid1.CurrentCell = frm.Grid1.Rows(Fila(frm.Grid1, "cuenta", sCuenta)).Cells("cuenta")
    End Sub

    Private Shared Function Saldos(frm As CoFrmPlanDeCuentas) As String
        ' The eight boxes are opening debit/credit, movements debit/credit, sums debit/credit and
        ' final debit/credit. They are read as the form formats them.
        Return String.Join(" ", frm.TxtIniDeb.Text, frm.TxtIniCre.Text, frm.TxtFlu_deb.Text, frm.TxtFlu_cre.Text,
                           frm.TxtSum_deb.Text, frm.TxtSum_cre.Text, frm.TxtFin_deb.Text, frm.TxtFin_cre.Text)
    End Function

    <Fact>
    Public Sub PlanDeCuentasMuestraSaldosAprobadosYBuscaLaCuenta()
        Entorno.Inicia()
        Cuenta("9", "CUENTAS H11", "N")
        Cuenta("9.1", "ACTIVOS H11", "N")
        Cuenta("9.1.2", "DISPONIBLE H11", "N")
        ' The opening debit of 100 shows up in the first balance box.
        Cuenta("9.1.2.01", "CAJA H11", "S", 100)
        Cuenta("9.1.2.02", "FONDOS H11")
        ' Del 1 de enero: el saldo a la fecha de hoy los cuenta en cualquier mes del año.
        Asiento("CD", 911001, vgAnio & "-01-01", 3, "H11 SALDOS", "9.1.2.01", 50, "9.1.2.02", -50)
        Asiento("CD", 911002, vgAnio & "-01-01", 3, "H11 SALDOS", "9.1.2.01", -20, "9.1.2.02", 20)
        ' estado 2 is not approved. Its 999 must appear in no balance.
        Asiento("CD", 911003, vgAnio & "-01-01", 2, "H11 SALDOS SIN APROBAR", "9.1.2.01", 999, "9.1.2.02", -999)
        Dim frm = CType(AbreMenu("01.002.001"), CoFrmPlanDeCuentas)
        Try
            Expande(frm, "9", "9.1", "9.1.2")
            ' After the last expansion, the count matches the two accounts under 9.1.2.
            Assert.Equal("2 Registros Encontrados", frm.LblNroRegistros.Text)
            frm.TabControl1.SelectedIndex = 1
            Selecciona(frm, "9.1.2.01")
            Assert.Equal("100.00 0.00 50.00 20.00 150.00 20.00 130.00 0.00", Saldos(frm))
            frm.CmdAnterior.PerformClick()
            Selecciona(frm, "9.1.2")
            ' Trace for 9.1.2: its children add up to opening 100/0 and movements (50+20)/(50+20)
            ' = 70/70. The sums are 170/70 and the final is 100 debit.
            Assert.Equal("100.00 0.00 70.00 70.00 170.00 70.00 100.00 0.00", Saldos(frm))
            Assert.False(frm.CmdEliminar.Enabled)

            ' En la búsqueda, Aceptar sin filas lo rechaza; luego se elige la segunda cuenta hermana.
            AlAbrir("CoFrmPlanCuentasBuscar", Sub(f)
                                                  Dim b = CType(f, CoFrmPlanCuentasBuscar)
                                                  b.TxtBuscaPor.Text = "NO EXISTE H11"
                                                  ' No row matches this text, so Aceptar must refuse
                                                  ' and show the message checked below.
                                                  b.CmdAceptar.PerformClick()
                                                  b.TxtBuscaPor.Text = "H11"
                                                  ' A row is chosen by making one of its cells
                                                  ' current.
                                                  b.Grid1.CurrentCell = b.Grid1.Rows(Fila(b.Grid1, "cuenta", "9.1.2.02")).Cells(0)
                                                  b.CmdAceptar.PerformClick()
                                              End Sub)
            ' The search dialog opens here, and the handler above drives it to the end.
            frm.CmdBuscar.PerformClick()
            ' Only the refusal is seen: the valid choice closes the dialog without a message.
            Assert.Equal({"Debe seleccionar un registro"}, MensajesVistos)
            Assert.Equal("9.1.2.02", frm.TxtCuenta.Text)
            Assert.Equal("FONDOS H11", frm.TxtNom_cue.Text)
            Assert.Equal("0.00 0.00 20.00 50.00 20.00 50.00 0.00 30.00", Saldos(frm))
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub PlanDeCuentasCreaNivelesYGrabaCuentaBancariaYDeBalance()
        Entorno.Inicia()
        Dim frm = CType(AbreMenu("01.002.001"), CoFrmPlanDeCuentas)
        Try
            ' Records whether the dialog stayed open after the answer No.
            Dim bVisible As Boolean
            ' Desde el primer nivel: la cuenta 8 y sus hijas se crean en el diálogo.
            AlAbrir("SiFrmCreacionCuentas", Sub(f)
                                                ' Sin gestor de ventanas en Xvfb nadie activa el diálogo; Activated arma los niveles.
                                                Llama(f, "OnActivated", EventArgs.Empty)
                                                ' Each level's number is typed into TxtDato0-3,
                                                ' giving the code 8.1.3.05.
                                                Ctl(Of TextBox)(f, "TxtDato0").Text = "8"
                                                Ctl(Of TextBox)(f, "TxtNom0").Text = "Cuentas h11"
                                                Ctl(Of TextBox)(f, "TxtDato1").Text = "1"
                                                Ctl(Of TextBox)(f, "TxtNom1").Text = "Activos h11"
                                                Ctl(Of TextBox)(f, "TxtDato2").Text = "3"
                                                Ctl(Of TextBox)(f, "TxtDato3").Text = "05"
                                                Ctl(Of TextBox)(f, "TxtNom3").Text = "Banco h11 del pichincha"
                                                ' Checking the level-3 radio makes the new account
                                                ' end at the fourth part.
                                                Ctl(Of RadioButton)(f, "RbtDato3").Checked = True
                                                ' Un nivel sin nombre: se pregunta y el No deja todo como estaba.
                                                Responde(DialogResult.No)
                                                ' TxtNom2 is still empty, so this first Aceptar asks
                                                ' the question, and the queued No keeps the dialog
                                                ' open.
                                                CType(f, SiFrmCreacionCuentas).CmdAceptar.PerformClick()
                                                bVisible = f.Visible
                                                Ctl(Of TextBox)(f, "TxtNom2").Text = "Bancos h11"
                                                ' With every level named, the second Aceptar asks no
                                                ' question about names.
                                                CType(f, SiFrmCreacionCuentas).CmdAceptar.PerformClick()
                                            End Sub)
            frm.CmdNuevoLocal.PerformClick()
            Assert.True(bVisible)
            ' Exactly three messages in order: the warning about the unnamed level, the
            ' confirmation of the code, and the success notice.
            Assert.Equal({"1 Niveles no tienen Nombre, el sistema pondrá un nombre automáticamente. Desea Continuar",
                          "Se creará la cuenta 8.1.3.05. Desea Continuar?", "La Cuenta se creó correctamente"}, MensajesVistos)
            Dim t = Consulta("select cuenta, cuenta_p, nom_cue, niv_cue, ult_cue from coplacta where codemp = @p0 and anio = @p1 and cuenta like '8%' order by 1", vgEmpresa, vgAnio)
            ' Names are stored in upper case, each row points to its parent, and niv_cue counts
            ' the parts. Only the new last level has ult_cue 'S'.
            Assert.Equal({"8||CUENTAS H11|1|N", "8.1|8|ACTIVOS H11|2|N", "8.1.3|8.1|BANCOS H11|3|N", "8.1.3.05|8.1.3|BANCO H11 DEL PICHINCHA|4|S"},
                         t.Rows.Cast(Of DataRow).Select(Function(x2) String.Join("|", x2.ItemArray.Select(Function(x) x.ToString.Trim))))
            Assert.Equal("8.1.3.05", frm.TxtCuenta.Text)

            frm.CmdEditar.PerformClick()
            frm.TxtNom_cue.Text = "Banco h11 del pichincha cta. cte."
            frm.ChkCtaBancaria.Checked = True
            frm.ChkNivelMayor.Checked = True
            frm.CmdGrabar.PerformClick()
            Dim r = Consulta("select nom_cue, ban_cue, auxiliar, nivbal from coplacta where codemp = @p0 and anio = @p1 and cuenta = '8.1.3.05'", vgEmpresa, vgAnio).Rows(0)
            ' With the bank box checked, auxiliar takes the last part of the code, "05", and
            ' nivbal holds 2 with ChkNivelMayor checked.
            Assert.Equal("BANCO H11 DEL PICHINCHA CTA. CTE.|S|05|2", String.Join("|", r.ItemArray.Select(Function(x) x.ToString.Trim)))
            r = Consulta("select nrocuent, descrip, estado, ctapag from cuentaco where codemp = @p0 and cuenta = '8.1.3.05'", vgEmpresa).Rows(0)
            ' Saving as a bank account also creates its cuentaco row: not the default, estado 1,
            ' and nrocuent "05".
            Assert.Equal("05|BANCO H11 DEL PICHINCHA CTA. CTE.|1|0", String.Join("|", r.ItemArray.Select(Function(x) x.ToString.Trim)))
            ' The balance-sheet table coctabal receives the same upper-case name.
            Assert.Equal("BANCO H11 DEL PICHINCHA CTA. CTE.", Valor("select trim(nom_cue) from coctabal where cuenta = '8.1.3.05'"))
            Assert.True(frm.ChkNivelMayor.Checked)
            ' Otro número de cuenta corriente llega también a la cuenta bancaria ya creada.
            frm.CmdEditar.PerformClick()
            frm.TxtCtaCorriente.Text = "2100456789"
            frm.CmdGrabar.PerformClick()
            ' Editing an account that already has its cuentaco row updates nrocuent instead of
            ' adding a row.
            Assert.Equal("2100456789", Valor("select trim(nrocuent) from cuentaco where codemp = @p0 and cuenta = '8.1.3.05'", vgEmpresa))
            ' Un porcentaje que no es número no se graba, y se dice.
            frm.CmdEditar.PerformClick()
            frm.TxtPorcenIVA.Text = "doce"
            frm.CmdGrabar.PerformClick()
            ' Only the last message is checked; it must name the rejected field.
            Assert.Contains("por_iva", MensajesVistos.LastOrDefault)
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub PlanDeCuentasAsociaPartidasYEliminaSoloSinMovimientos()
        Entorno.Inicia()
        Cuenta("9", "CUENTAS H11", "N")
        Cuenta("9.1", "ACTIVOS H11", "N")
        Cuenta("9.1.4", "ANTICIPOS H11", "N")
        Cuenta("9.1.4.01", "ANTICIPO SERVICIOS H11")
        Cuenta("9.1.4.02", "ANTICIPO SIN USO H11")
        Ejecuta("insert into cocatalogo_mef (anio, cuenta, asocia_deb) values (@p0, '9.1.4.01', '53.01.01')", vgAnio)
        For Each p In {"5.53.01.01.911|AGUA H11", "5.53.01.01.912|ENERGIA H11", "5.53.02.01.911|OTRO GRUPO H11"}
            Ejecuta("insert into prplacta (codemp, anio, cuenta, identifi, ucodemp, uanio, nom_cue, ult_cue, niv_cue, estado)
                     values (@p0, @p1, @p2, 1, @p0, @p1, @p3, 'S', 5, 1) on conflict do nothing", vgEmpresa, vgAnio, p.Split("|"c)(0), p.Split("|"c)(1))
        Next
        Ejecuta("insert into prasocia (codemp, anio, cuentac, cuentap, identifi, nom_cue, estado) values (@p0, @p1, '9.1.4.01', '5.53.01.01.912', 1, 'ENERGIA H11', 1)", vgEmpresa, vgAnio)
        Asiento("CD", 911011, vgAnio & "-02-10", 3, "H11 ANTICIPO", "9.1.4.01", 30)
        ' The movement is tied to item 912, so 912 has one document.
        Ejecuta("update codetmov set partida = '5.53.01.01.912' where codemp = @p0 and anio = @p1 and sig_tip = 'CD' and acu_tip = 911011", vgEmpresa, vgAnio)
        Dim frm = CType(AbreMenu("01.002.001"), CoFrmPlanDeCuentas)
        Try
            Expande(frm, "9", "9.1", "9.1.4")
            Selecciona(frm, "9.1.4.01")
            Assert.True(frm.CmdGastos.Visible)
            Assert.False(frm.CmdEliminar.Enabled)

            ' Se asocia una partida; la que ya tiene documentos no se deja quitar.
            Dim partidas As String()
            AlAbrir("PrFrmAsociaCuentasPartidas", Sub(f)
                                                      Dim a = CType(f, PrFrmAsociaCuentasPartidas)
                                                      ' The rows are captured before any click, so the
                                                      ' check below sees the list as it opened.
                                                      partidas = a.Grid1.Rows.Cast(Of DataGridViewRow).Select(Function(g) g.Cells("cuenta").Value.ToString.Trim & "|" & g.Cells("nro_doc").Value.ToString).ToArray
                                                      Clic(a.Grid1, Fila(a.Grid1, "cuenta", "5.53.01.01.911"), "asociado")
                                                      ' Clicking 912 tries to remove a link that already
                                                      ' has a document.
                                                      Clic(a.Grid1, Fila(a.Grid1, "cuenta", "5.53.01.01.912"), "asociado")
                                                      a.CmdSalir.PerformClick()
                                                  End Sub)
            frm.CmdGastos.PerformClick()
            Assert.Equal({"5.53.01.01.912|1", "5.53.01.01.911|0"}, partidas)
            ' Both items stay linked: 911 is added and 912 is kept.
            Assert.Equal({"5.53.01.01.911", "5.53.01.01.912"}, frm.Grid2.Rows.Cast(Of DataGridViewRow).Select(Function(g) g.Cells("cuentap").Value.ToString.Trim))
            ' The new link copies the item's name, with identifi 1 and estado 1.
            Assert.Equal("AGUA H11|1|1", String.Join("|", Consulta("select trim(nom_cue), identifi, estado from prasocia where cuentac = '9.1.4.01' and cuentap = '5.53.01.01.911'").Rows(0).ItemArray))

            ' Con movimientos no se elimina; sin ellos, tras confirmar (el primer No no borra).
            Selecciona(frm, "9.1.4.02")
            Assert.True(frm.CmdEliminar.Enabled)
            ' The No answers only the first question, so the first click deletes nothing. The
            ' second click, with no No queued, deletes.
            Responde(DialogResult.No)
            frm.CmdEliminar.PerformClick()
            frm.CmdEliminar.PerformClick()
            Assert.Equal({"Desea eliminar la Cuenta seleccionada y los niveles inferiores?", "Desea eliminar la Cuenta seleccionada y los niveles inferiores?"}, MensajesVistos)
            ' Only the account with movements is left in the table.
            Assert.Equal({"9.1.4.01"}, Consulta("select trim(cuenta) from coplacta where cuenta like '9.1.4.%' order by 1").Rows.Cast(Of DataRow).Select(Function(g) g(0)))
            ' The grid drops the deleted row as well.
            Assert.Equal({"9.1.4.01"}, frm.Grid1.Rows.Cast(Of DataGridViewRow).Select(Function(g) g.Cells("cuenta").Value.ToString.Trim))
        Finally
            frm.Close()
        End Try
    End Sub

    Private Shared Function Cifras(grid As DataGridView) As Decimal()()
        ' Columns 1-6 hold the amounts, and column 0 is skipped. An empty cell would make CDec
        ' throw.
        Return grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) Enumerable.Range(1, 6).Select(Function(c) CDec(r.Cells(c).Value)).ToArray).ToArray
    End Function

    ''' <summary>Lo que cambió cada fila del estado respecto de antes (otras pruebas pueden tener cuentas 6.1).</summary>
    Private Shared Function Cambio(antes As Decimal()(), grid As DataGridView) As String()
        ' Rows are paired with the baseline by index, so both runs must list the same rows in the
        ' same order. The format "0" turns -30.00 into "-30".
        Return Cifras(grid).Select(Function(f, i) grid.Rows(i).Cells("descrip").Value.ToString.Trim & " " &
                                       String.Join(" ", f.Select(Function(v, c) (v - antes(i)(c)).ToString("0")))).ToArray
    End Function

    ''' <summary>Patrimonio público (611) y resultado vigente (61803) con movimientos en el primer y segundo trimestre.</summary>
    Private Shared Sub DatosPatrimonio(sSufijo As String, nAcuTip As Integer)
        ' All seven are parents, with ult_cue 'N'.
        For Each c In {"6", "6.1", "6.1.1", "6.1.8", "6.1.8.03", "6.2", "6.2.1"}
            Cuenta(c, "PATRIMONIO " & c, "N")
        Next
        Dim sPatrimonio = "6.1.1." & sSufijo, sResultado = "6.1.8.03." & sSufijo
        ' The equity account opens with 1000 on the credit side.
        Cuenta(sPatrimonio, "PATRIMONIO H11", "S", 0, 1000)
        Cuenta(sResultado, "RESULTADO H11")
        Cuenta("6.2.1." & sSufijo, "INGRESOS H11")
        ' In the first quarter, equity takes 200 credit and the result takes 50 debit.
        Asiento("CD", nAcuTip, vgAnio & "-03-10", 3, "H11 PATRIMONIO", sPatrimonio, -200, sResultado, 50)
        ' In the second quarter, equity takes 30 debit and the result takes 80 credit.
        Asiento("CD", nAcuTip + 1, vgAnio & "-05-05", 3, "H11 PATRIMONIO", sPatrimonio, 30, sResultado, -80)
        ' estado 2 keeps these 999 out of every figure.
        Asiento("CD", nAcuTip + 2, vgAnio & "-03-20", 2, "H11 SIN APROBAR", sPatrimonio, -999)
        ' An income account outside 6.1, approved. None of its 500 shows in the statement.
        Asiento("CD", nAcuTip + 3, vgAnio & "-03-20", 3, "H11 INGRESOS", "6.2.1." & sSufijo, -500)
    End Sub

    <Fact>
    Public Sub EstadoCambiosPatrimonioDelAnioEImprime149()
        Entorno.Inicia()
        Dim frm = CType(AbreMenu("01.004.005.005"), Co_Frm_Estado_Cambios_Patrimonio)
        Try
            frm.DttFechaFin.Value = New Date(vgAnio, 12, 31)
            ' The first run takes a baseline, so whatever other tests left under 6.1 is
            ' subtracted.
            frm.BtnEjecutar.PerformClick()
            Dim antes = Cifras(frm.Grid1)
            DatosPatrimonio("98", 911021)
            frm.BtnEjecutar.PerformClick()
            ' Credits raise and debits lower. Equity goes 1000 + 200 - 30 = 1170, the result goes
            ' 80 - 50 = 30, and the total is 1200. The 999 and the 500 are absent.
            Assert.Equal({"SALDO INICIAL 1000 0 0 0 0 1000", "AUMENTOS 200 0 0 80 0 280", "DISMINUCIONES -30 0 0 -50 0 -80", "TOTALES 1170 0 0 30 0 1200"}, Cambio(antes, frm.Grid1))
            ' The totals row, at index 3, is drawn in blue.
            Assert.Equal(System.Drawing.Color.Blue, frm.Grid1.Rows(3).DefaultCellStyle.ForeColor)
            ' The print argument ends with report 149 and the end date.
            Assert.EndsWith("#149#" & vgAnio & "-12-31", Imprime(frm.CmdImprimir01))
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub EstadoCambiosPatrimonioTrimestralEImprime143()
        Entorno.Inicia()
        Dim frm = CType(AbreMenu("01.004.006.005"), Co_Frm_Estado_Cambios_Patrimonio_Trimestral)
        Try
            frm.RbtTrimestre1.Checked = True
            frm.BtnEjecutar.PerformClick()
            ' Each quarter gets its own baseline, taken before the data is added.
            Dim antes1 = Cifras(frm.Grid1)
            frm.RbtTrimestre2.Checked = True
            frm.BtnEjecutar.PerformClick()
            Dim antes2 = Cifras(frm.Grid1)
            DatosPatrimonio("99", 911025)
            frm.BtnEjecutar.PerformClick()
            ' The second quarter opens with the first quarter's movements: 1000 + 200 = 1200 on
            ' equity and -50 on the result, 1150 in all. Then 80 comes in and 30 goes out.
            Assert.Equal({"SALDO INICIAL 1200 0 0 -50 0 1150", "AUMENTOS 0 0 0 80 0 80", "DISMINUCIONES -30 0 0 0 0 -30", "TOTALES 1170 0 0 30 0 1200"}, Cambio(antes2, frm.Grid1))
            ' Al cambiar de trimestre el estado mostrado ya no vale: no se imprime hasta ejecutarlo.
            frm.RbtTrimestre1.Checked = True
            Assert.False(frm.CmdImprimir01.Enabled)
            ' Switching quarters empties the grid.
            Assert.Equal(0, frm.Grid1.Rows.Count)
            frm.BtnEjecutar.PerformClick()
            ' The first quarter holds only the March movements: 200 in on equity and 50 out on the
            ' result.
            Assert.Equal({"SALDO INICIAL 1000 0 0 0 0 1000", "AUMENTOS 200 0 0 0 0 200", "DISMINUCIONES 0 0 0 -50 0 -50", "TOTALES 1200 0 0 -50 0 1150"}, Cambio(antes1, frm.Grid1))
            ' The quarterly report, 143, ends with the quarter number.
            Assert.EndsWith("#143#1", Imprime(frm.CmdImprimir01))
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ConsultaMovimientosFiltraTotalizaEImprime129y134()
        Entorno.Inicia()
        ' Three entries are dated today. The fourth is dated the last day of the previous month
        ' and must fall outside the default range.
        Dim sHoy = Format(Today, "yyyy-MM-dd")
        Asiento("CD", 911031, sHoy, 3, "PAGO H11MOV LUZ", "9.9", 100)
        Asiento("CD", 911032, sHoy, 2, "PAGO H11MOV AGUA", "9.9", 40)
        Asiento("CP", 911033, sHoy, 3, "PAGO H11MOV AGUA", "9.9", 60)
        Asiento("CD", 911034, Format(New Date(Today.Year, Today.Month, 1).AddDays(-1), "yyyy-MM-dd"), 3, "PAGO H11MOV VIEJO", "9.9", 7)
        Dim frm = CType(AbreMenu("01.004.007"), Co_Frm_Consulta_de_Movimientos)
        Try
            Dim Documentos = Function() frm.Grid1.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("docum").Value.ToString.Trim & " " & r.Cells("estado").Value.ToString.Trim).ToArray
            ' Un apóstrofo en el texto no rompe la consulta: nada que mostrar ni imprimir.
            frm.Txtdes_cab.Text = "h11mov'"
            Assert.Equal(0, frm.Grid1.Rows.Count)
            Assert.False(frm.CmdAceptar.Enabled)
            frm.Txtdes_cab.Text = "h11mov"
            ' The match ignores case, and elaborated (estado 2) entries are listed too.
            Assert.Equal({"CD 911031 APROBADO", "CD 911032 ELABORADO", "CP 911033 APROBADO"}, Documentos())
            ' 100 + 40 + 60 = 200; the entry from the previous month is not counted.
            Assert.Equal("200.00", frm.TxtTotal.Text)
            frm.CmbTipoMov.SelectedValue = "CD"
            frm.Button1.PerformClick()
            Assert.Equal({"CD 911031 APROBADO", "CD 911032 ELABORADO"}, Documentos())
            ' With the CD filter, 100 + 40 = 140.
            Assert.Equal("140.00", frm.TxtTotal.Text)
            ' The estado combo takes a Decimal value, so 3D is used.
            frm.CmbEstados.SelectedValue = 3D
            frm.Button1.PerformClick()
            Assert.Equal({"CD 911031 APROBADO"}, Documentos())
            Assert.Equal("100.00", frm.TxtTotal.Text)
            ' The filters are the type, the range start, today, estado 3, and the search text in
            ' upper case, followed by 0.
            Dim sFiltros = "#CD#" & Format(frm.DttFechaIni.Value, "yyyy-MM-dd") & "#" & sHoy & "#3#H11MOV#0"
            ' Report 129 adds one more "#0" after the shared filters; report 134 does not.
            Assert.EndsWith("#129" & sFiltros & "#0", Imprime(frm.CmdAceptar))
            Assert.EndsWith("#134" & sFiltros, Imprime(frm.BtnImpCps))
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub MovimientosContablesBuscaPorTipoDescripcionYNumero()
        Entorno.Inicia()
        Dim sHoy = Format(Today, "yyyy-MM-dd")
        Asiento("CD", 911041, sHoy, 3, "PAGO H11MC LUZ", "9.9", 10)
        Asiento("CD", 911042, sHoy, 2, "PAGO H11MC AGUA", "9.9", 20)
        Asiento("CP", 911043, sHoy, 3, "PAGO H11MC AGUA", "9.9", 30)
        Dim frm = AbreMenu("01.003.001")
        Try
            Dim vistos As New List(Of String())
            AlAbrir("CoFrmMovimientosContablesBuscar", Sub(f)
                                                           Dim b = CType(f, CoFrmMovimientosContablesBuscar)
                                                           ' Each call stores the grid's document list at that
                                                           ' moment.
                                                           Dim Docs = Sub() vistos.Add(b.Grid1.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("docum").Value.ToString.Trim).ToArray)
                                                           ' The search form is activated by hand before the
                                                           ' filters are set.
                                                           Llama(f, "OnActivated", EventArgs.Empty)
                                                           b.TxtDescripcion.Text = "pago h11mc"
                                                           b.CmbSigTip.SelectedValue = "CP"
                                                           Docs()
                                                           b.CmbSigTip.SelectedValue = "CD"
                                                           Docs()
                                                           b.TxtAcuTip.Text = "911042"
                                                           Docs()
                                                           ' Un número que no es número no filtra.
                                                           b.TxtAcuTip.Text = "abc"
                                                           Docs()
                                                           f.Close()
                                                       End Sub)
            CType(frm, CoFrmMovimientosContables).CmdBuscar.PerformClick()
            ' The lists are joined with "|" between them and cut to 9 items. The expected order
            ' lists 911042 before 911041, and the text "abc" leaves only the type filter.
            Assert.Equal({"CP 911043", "|", "CD 911042", "CD 911041", "|", "CD 911042", "|", "CD 911042", "CD 911041"}, vistos.SelectMany(Function(v) v.Concat({"|"})).Take(9))
        Finally
            frm.Close()
        End Try
    End Sub

    ''' <summary>
    ''' El archivo que el usuario elige en el OpenFileDialog (el de Mono es una forma DialogForm): escribe
    ''' la ruta en su cuadro de nombre y pulsa Abrir.
    ''' </summary>
    Private Shared Sub EligeArchivo(sRuta As String)
        AlAbrir("DialogForm", Sub(f)
                                  ' The private "owner" field of the dialog form holds the
                                  ' FileDialog.
                                  Dim dlg = f.GetType.GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
                                  ' Reads a private field of FileDialog. GetField returns Nothing
                                  ' if the field is absent, and GetValue then throws.
                                  Dim Campo = Function(sNombre As String) GetType(FileDialog).GetField(sNombre, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dlg)
                                  CType(Campo("fileNameComboBox"), ComboBox).Text = sRuta
                                  CType(Campo("openSaveButton"), Button).PerformClick()
                              End Sub)
    End Sub

    ''' <summary>
    ''' The header and each record are given with "|" between fields.
    ''' </summary>
    Private Shared Function ArchivoSri(ParamArray lineas() As String) As String
        ' The "N" format gives a Guid of 32 hex digits, so each call gets a new file name.
        Dim sRuta = IO.Path.Combine(IO.Path.GetTempPath, "sri_h11_" & Guid.NewGuid.ToString("N") & ".txt")
        ' The file is written with tabs between fields. An empty last field stays as a trailing
        ' tab.
        IO.File.WriteAllLines(sRuta, lineas.Select(Function(l) l.Replace("|", vbTab)))
        Return sRuta
    End Function

    Private Shared Function Errores(grid As DataGridView) As String()
        ' Each row is reduced to "serie:errors"; an empty error text means the record matched.
        Return grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("serie_comprobante").Value.ToString.Trim & ":" & r.Cells("errores").Value.ToString.Trim).ToArray
    End Function

    <Fact>
    Public Sub ValidaFacturasRecibidasDelSriYGeneraLaQueFalta()
        Entorno.Inicia()
        Dim sFecha = "12/12/" & vgAnio ' día = mes: se lee igual como dd/MM o MM/dd
        ' The invoice type (table 63, code 1) and a retention concept (table 60) whose direcci
        ' '332' appears in the combo text later.
        Ejecuta("insert into tablas (codemp, codtab, codigo, ucodemp, descrip) values (@p0, 63, 1, @p0, 'FACTURA') on conflict do nothing", vgEmpresa)
        Ejecuta("insert into tablas (codemp, codtab, codigo, ucodemp, descrip, direcci) values (@p0, 60, 9311, @p0, 'NO SUJETO A RETENCION H11', '332') on conflict do nothing", vgEmpresa)
        For Each p In {"1799000011001|PROVEEDOR UNO H11|001-001-000000101|CLAVE-H11-1|100|15", "1799000022001|PROVEEDOR DOS H11|002-001-000000202|CLAVE-H11-2|200|30"}
            Dim c = p.Split("|"c)
            ' The provider's code is the next one in table 118. coalesce gives 1 when the table
            ' has none.
            Ejecuta("insert into ciu (codemp, codtab, codigo, ucodemp, cedruc, descrip) select @p0, 118, coalesce(max(codigo), 0) + 1, @p0, @p1, @p2 from ciu where codtab = 118", vgEmpresa, c(0), c(1))
            ' The series "001-001-000000101" is split at its fixed positions into "001", "001" and
            ' "000000101". secuen continues the month-12 numbering.
            Ejecuta("insert into srdetmov (codemp, anio, mes, secuen, idprov, tipocomprobante, establecimiento, puntoemision, secuencial, fechaemision, autorizacion, baseimpair, montoiva, estado)
                     select @p0, @p1, 12, coalesce(max(secuen), 0) + 1, @p2, '1', @p3, @p4, @p5, @p6, @p7, @p8, @p9, 1 from srdetmov where codemp = @p0 and anio = @p1 and mes = 12",
                    vgEmpresa, vgAnio, c(0), c(2).Substring(0, 3), c(2).Substring(4, 3), c(2).Substring(8), vgAnio & "-12-12", c(3), CDec(c(4)), CDec(c(5)))
        Next
        Dim sArchivo = ArchivoSri("RUC_EMISOR|RAZON_SOCIAL_EMISOR|TIPO_COMPROBANTE|SERIE_COMPROBANTE|CLAVE_ACCESO|FECHA_AUTORIZACION|FECHA_EMISION|IDENTIFICACION_RECEPTOR|VALOR_SIN_IMPUESTOS|IVA|IMPORTE_TOTAL|NUMERO_DOCUMENTO_MODIFICADO",
                                  "1799000011001|PROVEEDOR UNO H11|Factura|001-001-000000101|CLAVE-H11-1|" & sFecha & " 10:15:00|" & sFecha & "|9900000000001|100.00|15.00|115.00|",
                                  "1799000022001|PROVEEDOR DOS H11|Factura|002-001-000000202|CLAVE-H11-2|" & sFecha & " 11:20:00|" & sFecha & "|9900000000001|200.00|31.00|231.00|",
                                  "1799000033001|PROVEEDOR TRES H11|Factura|003-001-000000303|CLAVE-H11-3|" & sFecha & " 12:30:00|" & sFecha & "|9900000000001|50.00|0.00|50.00|")
        ' The CR sequence before the test. The generated purchase must take the next number.
        Dim nCR As Decimal = Valor("select acu_tip from cotipcom where codemp = @p0 and anio = @p1 and sistema = 1 and sig_tip = 'CR'", vgEmpresa, vgAnio)
        Dim frm = CType(AbreMenu("01.008.006"), FrmValidaFacturasRecibidas)
        Try
            frm.TxtAnio.Value = vgAnio
            frm.CmbMes.Text = "DICIEMBRE"
            ' The dialog handler is registered before the button that opens the file dialog.
            EligeArchivo(sArchivo)
            frm.BtnBuscarTxt.PerformClick()
            ' Three records are counted; the header line is not.
            Assert.Equal("3", frm.TxtRegCargados.Text)
            frm.CmdAceptar.PerformClick()
            ' The first record matches. The second was stored with IVA 30 against 31.00 in the
            ' file and gets codes 6 and 7. The third has no stored row.
            Assert.Equal({"001-001-000000101:", "002-001-000000202:6,7,", "003-001-000000303:No Existe"}, Errores(frm.Grid1))
            ' Two records found and one with errors. The missing one is not counted as an error.
            Assert.Equal("2|1", frm.TxtRegEncontrador.Text & "|" & frm.TxtRegError.Text)

            ' Verificar con el filtro que oculta las que no existen conserva la marca de las ocultas.
            Llama(frm, "LblRegEncontrador_Click", frm.LblRegEncontrador, EventArgs.Empty)
            frm.CmdAceptar.PerformClick()
            Llama(frm, "LblRegCargados_Click", frm.LblRegCargados, EventArgs.Empty)
            Assert.Equal({"001-001-000000101:", "002-001-000000202:6,7,", "003-001-000000303:No Existe"}, Errores(frm.Grid1))

            ' La que no existe se genera (proveedor nuevo en el CIU); pedirla otra vez no la duplica.
            ' Clic en la cabecera de la fila: queda como actual y seleccionada entera.
            frm.Grid1.CurrentCell = frm.Grid1.Rows(2).Cells("ruc_emisor")
            ' Both the current cell and the row selection are set, as a click on the row header
            ' leaves them.
            frm.Grid1.Rows(2).Selected = True
            Assert.True(frm.BtnGuardarFactura.Enabled)
            frm.CmbConceptoReten.Text = "332 - NO SUJETO A RETENCION H11"
            frm.BtnGuardarFactura.PerformClick()
            ' The second request must generate nothing, since the invoice now exists.
            frm.BtnGuardarFactura.PerformClick()
            Assert.Equal({"1 factura(s) Generada(s)", "0 factura(s) Generada(s)"}, MensajesVistos.Where(Function(m) m.Contains("Generada")))
            ' The record is found by provider, establishment, point and number from the file.
            Dim r = Consulta("select sig_tip, acu_tip, tipocomprobante, fecharegistro, fechaemision, autorizacion, baseimponible, baseimpair, montoiva, codretair, estabretencion1, guarda_clavea, estado
                              from srdetmov where codemp = @p0 and anio = @p1 and mes = 12 and idprov = '1799000033001' and establecimiento = '003' and puntoemision = '001' and secuencial = '000000303'", vgEmpresa, vgAnio)
            Assert.Equal(1, r.Rows.Count)
            ' The access key is stored as the authorisation, the base appears twice with 0 IVA,
            ' and the retention code is 332.
            Assert.Equal(String.Join("|", "CR", nCR + 1, "1", vgAnio & "-12-12", vgAnio & "-12-12", "CLAVE-H11-3", "50.00", "50.00", "0.00", "332", "001", "1", "1"),
                         String.Join("|", r.Rows(0).ItemArray.Select(Function(x) x.ToString.Trim)))
            ' The new provider takes the name from the file, and telefon2 holds
            ' establishment-point.
            Assert.Equal("PROVEEDOR TRES H11|003-001", String.Join("|", Consulta("select trim(descrip), trim(telefon2) from ciu where codtab = 118 and cedruc = '1799000033001'").Rows(0).ItemArray))
            frm.CmdAceptar.PerformClick()
            Assert.Equal("003-001-000000303:", Errores(frm.Grid1)(2))
            ' The generated invoice now counts as found. The IVA mismatch still counts as the one
            ' error.
            Assert.Equal("3|1", frm.TxtRegEncontrador.Text & "|" & frm.TxtRegError.Text)
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ValidaFacturasRecibidasGeneraLaPrimeraCompraDelMes()
        Entorno.Inicia()
        ' Day equals month, so the date reads the same in either order.
        Dim sFecha = "11/11/" & vgAnio
        Ejecuta("insert into tablas (codemp, codtab, codigo, ucodemp, descrip) values (@p0, 63, 1, @p0, 'FACTURA') on conflict do nothing", vgEmpresa)
        Ejecuta("insert into tablas (codemp, codtab, codigo, ucodemp, descrip, direcci) values (@p0, 60, 9311, @p0, 'NO SUJETO A RETENCION H11', '332') on conflict do nothing", vgEmpresa)
        Dim sArchivo = ArchivoSri("RUC_EMISOR|RAZON_SOCIAL_EMISOR|TIPO_COMPROBANTE|SERIE_COMPROBANTE|CLAVE_ACCESO|FECHA_AUTORIZACION|FECHA_EMISION|IDENTIFICACION_RECEPTOR|VALOR_SIN_IMPUESTOS|IVA|IMPORTE_TOTAL|NUMERO_DOCUMENTO_MODIFICADO",
                                  "1799000044001|PROVEEDOR CUATRO H18|Factura|004-001-000000404|CLAVE-H18-4|" & sFecha & " 09:00:00|" & sFecha & "|9900000000001|80.00|0.00|80.00|")
        Dim frm = CType(AbreMenu("01.008.006"), FrmValidaFacturasRecibidas)
        Try
            frm.TxtAnio.Value = vgAnio
            frm.CmbMes.Text = "NOVIEMBRE"
            EligeArchivo(sArchivo)
            frm.BtnBuscarTxt.PerformClick()
            frm.CmdAceptar.PerformClick()
            frm.Grid1.CurrentCell = frm.Grid1.Rows(0).Cells("ruc_emisor")
            frm.Grid1.Rows(0).Selected = True
            frm.CmbConceptoReten.Text = "332 - NO SUJETO A RETENCION H11"
            frm.BtnGuardarFactura.PerformClick()
            Assert.Contains("1 factura(s) Generada(s)", MensajesVistos)
            ' With no purchases in that month, coalesce starts the sequence at 1.
            Assert.Equal(1D, Valor("select secuen from srdetmov where codemp = @p0 and anio = @p1 and mes = 11 and idprov = '1799000044001'", vgEmpresa, vgAnio))
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ValidaFacturasEmitidasDelSri()
        Entorno.Inicia()
        Dim sFecha = "12/12/" & vgAnio
        ' Each entry is number, access key, taxed base, zero-rate base and IVA.
        For Each p In {"1|CLAVE-H11-E1|100|0|15", "2|CLAVE-H11-E2|0|80|0"}
            Dim c = p.Split("|"c)
            Ejecuta("insert into srdetmovv (codemp, anio, mes, secuen, fecharegistro, establecimiento, puntoemision, secuencial, claveacceso, baseimpgrabada, baseimptarifa0, valoriva, estado)
                     select @p0, @p1, 12, coalesce(max(secuen), 0) + 1, @p2, '011', '911', @p3, @p4, @p5, @p6, @p7, 1 from srdetmovv where codemp = @p0 and anio = @p1 and mes = 12",
                    vgEmpresa, vgAnio, vgAnio & "-12-12", c(0), c(1), CDec(c(2)), CDec(c(3)), CDec(c(4)))
        Next
        ' This layout has no issuer columns; the records are matched by series and access key.
        Dim sArchivo = ArchivoSri("COMPROBANTE|SERIE_COMPROBANTE|CLAVE_ACCESO|FECHA_AUTORIZACION|FECHA_EMISION|VALOR_SIN_IMPUESTOS|IVA|IMPORTE_TOTAL",
                                  "Factura|011-911-000000001|CLAVE-H11-E1|" & sFecha & " 09:00:00|" & sFecha & "|100.00|15.00|115.00",
                                  "Factura|011-911-000000002|CLAVE-H11-E2|" & sFecha & " 09:10:00|" & sFecha & "|80.00|0.00|85.00",
                                  "Factura|011-911-000000003|CLAVE-H11-E3|" & sFecha & " 09:20:00|" & sFecha & "|10.00|0.00|10.00")
        Dim frm = CType(AbreMenu("01.008.007"), FrmValidaFacturasEmitidas)
        Try
            frm.TxtAnio.Value = vgAnio
            frm.CmbMes.Text = "DICIEMBRE"
            ' Lo que otro usuario cargó del mismo periodo no se lista ni se verifica.
            Ejecuta("insert into si_valida_datos_sri (cod_usu, tipo, nro_registro, anio, mes, tipo_comprobante, serie_comprobante) values (@p0, 2, 1, @p1, 12, 'FACTURA', '011-911-000000009')", vgCodUsu + 1, vgAnio)
            ' Cargar el mismo archivo dos veces reemplaza lo cargado.
            For i = 1 To 2
                EligeArchivo(sArchivo)
                frm.BtnBuscarTxt.PerformClick()
            Next
            ' The other user's row is not counted, and the second load replaces the first, so the
            ' count is 3.
            Assert.Equal("3", frm.TxtRegCargados.Text)
            frm.CmdAceptar.PerformClick()
            ' The second record's total, 85.00, does not match its stored 80 at zero rate, and it
            ' gets code 5. The third has no stored row.
            Assert.Equal({"011-911-000000001:", "011-911-000000002:5,", "011-911-000000003:No Existe"}, Errores(frm.Grid1))
            Assert.Equal("2|1", frm.TxtRegEncontrador.Text & "|" & frm.TxtRegError.Text)
        Finally
            ' The row added for the other user is removed even if an assertion failed.
            Ejecuta("delete from si_valida_datos_sri where tipo = 2 and cod_usu = @p0", vgCodUsu + 1)
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub RetornaSecuenciaCuentaPorTipoSistemaYAnio()
        Entorno.Inicia()
        ' Each row is system, year and current number: two rows for this year and one for last
        ' year.
        For Each f In {({1, vgAnio, 10}), ({2, vgAnio, 50}), ({1, vgAnio - 1, 70})}
            Ejecuta("insert into cotipcom (codemp, anio, sistema, sig_tip, des_tip, acu_tip) values (@p0, @p1, @p2, 'ZH', 'PRUEBA H11', @p3)", vgEmpresa, f(1), f(0), f(2))
        Next
        ' vgCodSistema is shared, so the test keeps its value and restores it in Finally.
        Dim nSistema = vgCodSistema
        Try
            vgCodSistema = 1
            ' Each call adds 1 to the stored number and returns it, so 10 becomes 11, then 12.
            Assert.Equal(11, RetornaSecuencia("ZH"))
            Assert.Equal(12, RetornaSecuencia("ZH"))
            vgCodSistema = 2
            ' System 2 has its own counter, so 50 becomes 51.
            Assert.Equal(51, RetornaSecuencia("ZH"))
            Dim t = Consulta("select sistema, anio, acu_tip from cotipcom where sig_tip = 'ZH' order by anio desc, sistema")
            ' Only this year's rows change; last year's 70 stays as it was.
            Assert.Equal({12D, 51D, 70D}, t.Rows.Cast(Of DataRow).Select(Function(r) CDec(r("acu_tip"))))
            ' Un tipo sin fila empieza en 1.
            Assert.Equal(1, RetornaSecuencia("ZQ"))
            ' La secuencia cerró su transacción: otra conexión puede leer y bloquear cotipcom.
            Assert.Equal(0L, Valor("select count(*) from pg_locks l join pg_class c on c.oid = l.relation where c.relname = 'cotipcom' and l.mode = 'AccessExclusiveLock'"))
        Finally
            vgCodSistema = nSistema
            Ejecuta("delete from cotipcom where sig_tip = 'ZH'")
        End Try
    End Sub

End Class
