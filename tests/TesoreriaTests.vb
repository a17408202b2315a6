''' <summary>
''' Integration tests for three treasury forms: travel-advance payment vouchers, payment
''' confirmations sent by mail, and no-debt certificates. Each test drives its form through the menu
''' and its buttons, then checks both the values on screen and the rows written to the database.
''' Every test first seeds its own rows under keys built from a per-test number (161, 163, 162),
''' deleting anything an earlier run left, so reruns start from the same state. Actions for dialogs
''' are registered with AlAbrir before the click that opens them, and the messages shown are read
''' back from MensajesVistos. The private helpers seed employees and accounts, answer nested dialogs
''' and collect the controls of a file dialog.
''' </summary>
Public Class TesoreriaTests

    ''' <summary>Dos empleados propios de la prueba: 99&lt;nBase&gt;00001 y 99&lt;nBase&gt;00002.</summary>
    Private Sub Empleados(nBase As Integer)
        ' Removes every employee whose cedruc starts with 99 followed by nBase, so a rerun never
        ' duplicates the two rows inserted next. For nBase 161 the pattern is 99161%, which
        ' matches 9916100001 and 9916100002.
        Ejecuta("delete from rodatper where cedruc like @p0", "99" & nBase & "%")
        ' Both rows go into company 0004 with estado 1, and each gets a unique name and mail
        ' address built from nBase, so tests with different bases never clash.
        Ejecuta("insert into rodatper (codemp, cedruc, descrip, estado, email1) values ('0004', @p0, @p1, 1, @p2), ('0004', @p3, @p4, 1, @p5)",
                "99" & nBase & "00001", "ALVAREZ " & nBase & " ANA", "ana" & nBase & "@empresa.example",
                "99" & nBase & "00002", "BRAVO " & nBase & " LUIS", "luis" & nBase & "@empresa.example")
    End Sub

    Private Sub Cuenta(sCuenta As String, sNombre As String)
        ' Delete before insert makes the helper repeatable for the working year vgAnio. The same
        ' @p0 feeds both anio and uanio in the insert below.
        Ejecuta("delete from coplacta where codemp = '0004' and anio = @p0 and cuenta = @p1", vgAnio, sCuenta)
        Ejecuta("insert into coplacta (codemp, anio, cuenta, ucodemp, uanio, nom_cue, niv_cue, ult_cue) values ('0004', @p0, @p1, '0004', @p0, @p2, 6, 'S')", vgAnio, sCuenta, sNombre)
    End Sub

    <Fact>
    Public Sub AnticipoDeViaticosGeneraYReemplazaComprobantesDePago()
        ' Each test starts from Entorno.Inicia before seeding data or opening any menu.
        Entorno.Inicia()
        ' The voucher screen filters these two employees later by the shared prefix 99161.
        Empleados(161)
        ' Each advance account ends in the employee's cedula followed by 001, the 13-digit form
        ' that is later expected in the voucher header's cedruc.
        Cuenta("1.1.2.15.01.9916100001001", "ANTICIPO ALVAREZ 161")
        Cuenta("1.1.2.15.01.9916100002001", "ANTICIPO BRAVO 161")
        ' La cuenta bancaria de pagos (cuentaco.ctapag = 1), si aún no hay una.
        If CInt(Valor("select count(*) from cuentaco where ctapag = 1")) = 0 Then
            ' The bank account is created only when no cuentaco row is flagged ctapag = 1, so an
            ' existing paying account is reused as it is.
            Cuenta("1.1.1.03.161", "BANCO 161")
            Ejecuta("insert into cuentaco (codemp, cuenta, ucodemp, nrocuent, descrip, ctapag) values ('0004', '1.1.1.03.161', '0004', '1610001', 'BANCO 161', 1)")
        End If
        ' Destinations are deleted before their requests because they refer to them by
        ' num_solicitud_autorizacion.
        Ejecuta("delete from viaticos.viatico_destino where num_solicitud_autorizacion like 'H161-%'")
        Ejecuta("delete from viaticos.viatico where num_solicitud_autorizacion like 'H161-%'")
        ' Two requests are created: H161-1 with an advance of 150 and H161-2 with 1200. Both share
        ' the registration, departure and return dates, which are built from vgAnio.
        Ejecuta("insert into viaticos.viatico (num_solicitud_autorizacion, empleado_id, fecha_registro_solicitud, descripcion_actividades, anticipo_viatico, fecha_salida, fecha_llegada) values " &
                "('H161-1', '9916100001', @p0, 'Taller de presupuesto', 150, @p1, @p2), ('H161-2', '9916100002', @p0, 'Inspección de obra', 1200, @p1, @p2)",
                CDate(vgAnio & "-03-02"), CDate(vgAnio & "-03-10"), CDate(vgAnio & "-03-12"))
        ' H161-1 gets two destinations and H161-2 gets one. The two cities of H161-1 appear,
        ' comma-joined, in the voucher description checked below.
        Ejecuta("insert into viaticos.viatico_destino (num_solicitud_autorizacion, ciudad_servicio_id) values ('H161-1', '01'), ('H161-1', '17'), ('H161-2', '09')")
        ' Un comprobante de pago hecho antes, sin solicitud, para reemplazarlo.
        Dim nCpLibre = CInt(Valor("select coalesce(max(acu_tip), 0) + 1000 from cocabmov where codemp = '0004' and anio = @p0 and sig_tip = 'CP'", vgAnio))
        Ejecuta("insert into cocabmov (codemp, anio, sig_tip, acu_tip, des_cab, estado) values ('0004', @p0, 'CP', @p1, 'CP PARA REEMPLAZAR', 2)", vgAnio, nCpLibre)
        ' The single detail line on the dummy account 9.9.9 is the marker that lets the test prove
        ' the replacement removed the old lines.
        Ejecuta("insert into codetmov (codemp, anio, sig_tip, acu_tip, sec_det, cuenta, val_deb) values ('0004', @p0, 'CP', @p1, 7, '9.9.9', 1)", vgAnio, nCpLibre)

        Dim frm = CType(AbreMenu("06.003.001"), Te_Frm_Comprobante_Anticipo_Viaticos)
        frm.ChkBuscaPor.Checked = True
        ' The prefix matches both seeded employees, so the grid must list exactly the two
        ' requests.
        frm.TxtBuscaPor.Text = "99161"
        Assert.Equal(2, frm.Grid1.Rows.Count)
        EligeFila(frm.Grid1, "num_solicitud_autorizacion", "H161-1")
        ' Debit and credit both equal the 150 advance of H161-1, so the voucher balances.
        Assert.Equal("150.00", frm.TxtDebe.Text)
        Assert.Equal("150.00", frm.TxtHaber.Text)
        Assert.Contains("A  AZUAY,PICHINCHA PARA TALLER DE PRESUPUESTO", frm.TxtDescripcion.Text)

        ' Reemplazar sin número de comprobante no se admite.
        frm.ChkRemplazar.Checked = True
        ' A replacement number of 0 counts as no number at all, and the form must refuse it with
        ' the message checked next.
        frm.TxtRemplazar.Text = "0"
        frm.CmdAceptar.PerformClick()
        Assert.Equal("Debe digitar el Número de Comprobante", MensajesVistos.Last)
        frm.ChkRemplazar.Checked = False
        frm.CmdAceptar.PerformClick()
        ' After saving, the request stores its voucher number in acu_tipcp, and that number is
        ' used to read the header and its lines.
        Dim nCp = CInt(Valor("select acu_tipcp from viaticos.viatico where num_solicitud_autorizacion = 'H161-1'"))
        Assert.True(nCp > 0)
        Assert.Contains("Se Creó/Actualizó el comprobante Nro. CP-" & nCp, MensajesVistos)
        Dim Cab = Consulta("select tot_deb, tot_cre, estado, trim(cedruc) as cedruc from cocabmov where codemp = '0004' and anio = @p0 and sig_tip = 'CP' and acu_tip = @p1", vgAnio, nCp).Rows(0)
        ' The header totals equal the 150 advance, and estado 2 is the same value the free voucher
        ' was seeded with.
        Assert.Equal({150D, 150D, 2D}, {CDec(Cab("tot_deb")), CDec(Cab("tot_cre")), CDec(Cab("estado"))})
        Assert.Equal("9916100001001", Cab("cedruc"))
        ' El periodo de la cabecera y de las líneas es el mes de la fecha de trabajo.
        Assert.Equal(0, CInt(Valor("select count(*) from (select periodo from cocabmov where codemp = '0004' and anio = @p0 and sig_tip = 'CP' and acu_tip = @p1 union all select periodo from codetmov where codemp = '0004' and anio = @p0 and sig_tip = 'CP' and acu_tip = @p1) p where periodo <> @p2", vgAnio, nCp, Month(vgFecha))))
        Dim Det = Consulta("select trim(cuenta) as cuenta, val_deb, val_cre, trim(nroctac) as nroctac from codetmov where codemp = '0004' and anio = @p0 and sig_tip = 'CP' and acu_tip = @p1 order by sec_det", vgAnio, nCp)
        ' Debe el anticipo del empleado; haber la cuenta bancaria de pagos (cuentaco.ctapag = 1) y su número.
        Assert.Equal("1.1.2.15.01.9916100001001", Det.Rows(0)("cuenta"))
        ' The credit line's nroctac must equal the nrocuent of the same account in cuentaco among
        ' rows flagged ctapag = 1.
        Assert.Equal(Det.Rows(1)("nroctac"), Valor("select trim(nrocuent) from cuentaco where ctapag = 1 and trim(cuenta) = @p0", Det.Rows(1)("cuenta")))
        ' Row order is sec_det, so the first line is the 150 debit on the advance and the second
        ' is the 150 credit on the bank.
        Assert.Equal({150D, 0D, 0D, 150D}, {CDec(Det.Rows(0)("val_deb")), CDec(Det.Rows(0)("val_cre")), CDec(Det.Rows(1)("val_deb")), CDec(Det.Rows(1)("val_cre"))})
        ' Once a request has a voucher it leaves the pending list, so only H161-2 remains.
        Assert.Equal(1, frm.Grid1.Rows.Count)

        ' El segundo no puede tomar el comprobante del primero, pero sí reemplazar uno libre.
        EligeFila(frm.Grid1, "num_solicitud_autorizacion", "H161-2")
        frm.ChkRemplazar.Checked = True
        ' Trying to replace the voucher already linked to H161-1 must be rejected, so that one
        ' voucher is never shared by two requests.
        frm.TxtRemplazar.Text = nCp
        frm.CmdAceptar.PerformClick()
        Assert.StartsWith("El comprobante ya está utilizado en la solicitud", MensajesVistos.Last)
        frm.ChkRemplazar.Checked = True
        frm.TxtRemplazar.Text = nCpLibre
        frm.CmdAceptar.PerformClick()
        ' The free voucher is now linked to H161-2 and rewritten with its 1200 advance.
        Assert.Equal(CDec(nCpLibre), CDec(Valor("select acu_tipcp from viaticos.viatico where num_solicitud_autorizacion = 'H161-2'")))
        Assert.Equal(1200D, CDec(Valor("select tot_deb from cocabmov where codemp = '0004' and anio = @p0 and sig_tip = 'CP' and acu_tip = @p1", vgAnio, nCpLibre)))
        ' Replacing rewrites the lines: two new lines exist and the old 9.9.9 line is gone.
        Assert.Equal(2, CInt(Valor("select count(*) from codetmov where codemp = '0004' and anio = @p0 and sig_tip = 'CP' and acu_tip = @p1 and trim(cuenta) <> '9.9.9'", vgAnio, nCpLibre)))
        Assert.Equal(0, CInt(Valor("select count(*) from codetmov where codemp = '0004' and anio = @p0 and sig_tip = 'CP' and acu_tip = @p1 and trim(cuenta) = '9.9.9'", vgAnio, nCpLibre)))

        ' Showing generated requests brings both requests back into the grid.
        frm.ChkVerGenerados.Checked = True
        Assert.Equal(2, frm.Grid1.Rows.Count)
        frm.Close()
    End Sub

    ''' <summary>
    ''' Como AlAbrir, pero la acción corre en un tic propio cuando no hay caja de mensaje abierta (el
    ''' diálogo ya cargó), fuera del tic del reloj de Entorno, que así contesta los diálogos que la
    ''' acción abra; mientras tanto el reloj encuentra la forma esperada y no la cierra.
    ''' </summary>
    Private Sub AlAbrirDespues(sForma As String, accion As Action(Of Form))
        ' bHecho turns true only after the action has run, so the form stays claimed during the
        ' action as well.
        Dim bHecho = False
        Dim espera As Action(Of Form) = Nothing
        ' espera registers itself again each time the form appears, until the action has finished,
        ' so each further appearance is also claimed.
        espera = Sub(f)
                     If Not bHecho Then AlAbrir(sForma, espera)
                 End Sub
        ' The outer action runs on the first appearance. It chains espera for later appearances,
        ' then defers the real action to a 150 ms timer.
        AlAbrir(sForma, Sub(f)
                            AlAbrir(sForma, espera)
                            Dim t As New Timer With {.Interval = 150}
                            AddHandler t.Tick, Sub()
                                                   ' While a message box is open the tick does nothing
                                                   ' and waits for the next tick. The box is found by
                                                   ' its runtime type name.
                                                   If Application.OpenForms.Cast(Of Form).Any(Function(x) x.GetType.Name = "MessageBoxForm") Then Exit Sub
                                                   ' The timer is stopped and disposed before the
                                                   ' action runs, so the action runs only once even if
                                                   ' it takes longer than an interval.
                                                   t.Stop()
                                                   t.Dispose()
                                                   accion(f)
                                                   bHecho = True
                                               End Sub
                            t.Start()
                        End Sub)
    End Sub

    ''' <summary>
    ''' Returns all descendants depth-first, each control before its children, and the given control
    ''' itself is left out. For a control with no children the list is empty.
    ''' </summary>
    Private Function Todos(c As Control) As List(Of Control)
        Dim l As New List(Of Control)
        For Each h As Control In c.Controls
            l.Add(h)
            l.AddRange(Todos(h))
        Next
        Return l
    End Function

    ''' <summary>Elige en Ro_Frm_Empleados_Buscar al empleado de la cédula dada.</summary>
    Private Sub EligeEmpleado(sCedula As String)
        ' The filter is cleared so the grid can show the employee, and the row is picked by the
        ' cedula column before accepting.
        AlAbrir("Ro_Frm_Empleados_Buscar", Sub(f)
                                                Dim d = CType(f, Ro_Frm_Empleados_Buscar)
                                                d.TxtBuscaPor.Text = ""
                                                EligeFila(d.Grid1, "cedula", sCedula)
                                                d.CmdAceptar.PerformClick()
                                            End Sub)
    End Sub

    ''' <summary>
    ''' En la confirmación de pago se eligen los movimientos del SPI nAcuTip de las filas dadas y se
    ''' abre el envío de correo, donde corre la acción.
    ''' </summary>
    Private Sub EnviaConfirmacion(frm As Te_Frm_Confirmaciones_de_Pago, nAcuTip As Integer, aCedulas() As String, accion As Action(Of Te_Frm_Confirmaciones_de_Pago_Enviar_Mail))
        ' The SPI is chosen by acu_tip in the main grid. Its detail form is then handled by
        ' AlAbrirDespues, so confirmation boxes raised inside it can still be answered.
        EligeFila(frm.Grid1, "acu_tip", nAcuTip.ToString)
        AlAbrirDespues("Te_Frm_Confirmaciones_de_Pago_Detalle", Sub(f)
                                                                     Dim d = CType(f, Te_Frm_Confirmaciones_de_Pago_Detalle)
                                                                     ' Only the rows whose trimmed cedruc is in aCedulas
                                                                     ' end up selected, because the selection is cleared
                                                                     ' first.
                                                                     d.Grid1.ClearSelection()
                                                                     For Each r As DataGridViewRow In d.Grid1.Rows
                                                                         r.Selected = aCedulas.Contains(r.Cells("cedruc").Value.ToString.Trim)
                                                                     Next
                                                                     ' The mail form's handler is registered before
                                                                     ' Aceptar, which opens the mail form. The detail
                                                                     ' form is closed afterwards.
                                                                     AlAbrirDespues("Te_Frm_Confirmaciones_de_Pago_Enviar_Mail", Sub(m) accion(CType(m, Te_Frm_Confirmaciones_de_Pago_Enviar_Mail)))
                                                                     d.CmdAceptar.PerformClick()
                                                                     d.Close()
                                                                 End Sub)
        ' This click opens the detail form, and the chain above starts from it.
        frm.CmdAceptar.PerformClick()
    End Sub

    <Fact>
    Public Sub ConfirmacionDePagoGrabaElCorreoConCopiaYAdjuntosEImprime()
        Entorno.Inicia()
        Empleados(163)
        Cuenta("1.1.1.03.163", "BANCO PAGADOR 163")
        ' Codes 16311 and 16312 in table 118 are removed first so the two suppliers can be
        ' inserted again.
        Ejecuta("delete from ciu where codemp = '0004' and codtab = 118 and codigo in (16311, 16312)")
        Ejecuta("insert into ciu (codemp, codtab, codigo, ucodemp, cedruc, descrip, email1) values ('0004', 118, 16311, '0004', '9916300011001', 'PROVEEDOR UNO 163', 'uno163@empresa.example'), ('0004', 118, 16312, '0004', '9916300012001', 'PROVEEDOR DOS 163', 'dos163@empresa.example')")
        ' The SPI number is one above the year's maximum, so it is 1 when there are none.
        Dim nSpi = CInt(Valor("select coalesce(max(acu_tip), 0) + 1 from cocabspi where codemp = '0004' and anio = @p0 and sig_tip = 'SP'", vgAnio))
        ' Pagado un viernes (el primero desde el 6 de marzo del año): se informa el lunes.
        Dim dViernes = New Date(vgAnio, 3, 6)
        ' Moves forward to the next Friday, or stays put if March 6 is already a Friday. If March
        ' 6 is a Wednesday (3), then (5 - 3 + 7) Mod 7 = 2 gives March 8. If it is a Saturday (6),
        ' the result is 6, giving March 12.
        dViernes = dViernes.AddDays((DayOfWeek.Friday - dViernes.DayOfWeek + 7) Mod 7)
        Ejecuta("insert into cocabspi (codemp, anio, sig_tip, acu_tip, num_com, fec_asi, cue_cab, des_cab, estado) values ('0004', @p0, 'SP', @p1, '7', @p2, '1.1.1.03.163', 'PAGOS SPI 163', 3)", vgAnio, nSpi, FormatoFecha(dViernes))
        ' Supplier one has two movements of 100 and 50.25 with a shared description. Supplier two
        ' has one movement of 30 and no description, and is never selected.
        Ejecuta("insert into codetspi (codemp, anio, sig_tip, acu_tip, sec_mov, cedruc, concepto, descrip_cpbte, valor, estado) values " &
                "('0004', @p0, 'SP', @p1, 1, '9916300011001', 'FACTURA 1', 'PAGO DE FACTURAS 163', 100, 3), ('0004', @p0, 'SP', @p1, 2, '9916300011001', 'FACTURA 2', 'PAGO DE FACTURAS 163', 50.25, 3), " &
                "('0004', @p0, 'SP', @p1, 3, '9916300012001', 'FACTURA 9', '', 30, 3)", vgAnio, nSpi)
        Dim sAdjunto = IO.Path.Combine(IO.Path.GetTempPath(), "confirmacion163.pdf")
        ' The attachment only needs to exist on disk, so it holds just a PDF header line.
        IO.File.WriteAllText(sAdjunto, "%PDF-1.4")
        Dim sCedUsuario = Valor("select cedruc from usuarios where cod_usu = 2").ToString
        ' Blanking user 2's cedula makes the user not an employee. The original value is saved
        ' first and restored in Finally even if an assertion fails.
        Ejecuta("update usuarios set cedruc = '' where cod_usu = 2")
        Try
            Dim frm = CType(AbreMenu("06.005.001"), Te_Frm_Confirmaciones_de_Pago)

            ' Un usuario que no es empleado no puede enviar.
            Dim bPuedeEnviar = True
            EnviaConfirmacion(frm, nSpi, {"9916300011001"}, Sub(m)
                                                                 ' With no linked employee the mail form must open
                                                                 ' with Aceptar disabled.
                                                                 bPuedeEnviar = m.CmdAceptar.Enabled
                                                                 m.Close()
                                                             End Sub)
            Assert.Contains("No esta Asociado el Usuario con un Empleados, Comunique al Administrador del Sistema", MensajesVistos)
            Assert.False(bPuedeEnviar)

            Ejecuta("update usuarios set cedruc = '9916300001' where cod_usu = 2")
            Dim sMensaje = ""
            ' Mail files already in the drop directory are recorded so the search below only looks
            ' at mail produced by this send.
            Dim aCorreosAntes = IO.Directory.GetFiles("/tmp/prilator-mail/new")
            Dim sImpreso = Imprime(Sub() EnviaConfirmacion(frm, nSpi, {"9916300011001"}, Sub(m)
                                                                 sMensaje = m.TxtMensaje.Text
                                                                 ' The recipient is employee 2. Employee 1 and then
                                                                 ' employee 2 are added as copies, in that order,
                                                                 ' which gives the recipient and copy lists checked
                                                                 ' below.
                                                                 EligeEmpleado("9916300002")
                                                                 m.BtnBuscarEmpleado01.PerformClick()
                                                                 EligeEmpleado("9916300001")
                                                                 m.BtnBuscarEmpleado02.PerformClick()
                                                                 EligeEmpleado("9916300002")
                                                                 m.BtnBuscarEmpleado02.PerformClick()
                                                                 ' El diálogo de abrir archivo (Mono): nombre del archivo y Abrir.
                                                                 AlAbrir("DialogForm", Sub(a)
                                                                                           Dim aTodos = Todos(a)
                                                                                           aTodos.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown And c.GetType Is GetType(ComboBox)).Text = sAdjunto
                                                                                           aTodos.OfType(Of Button).First(Function(b) b.Text = "Open").PerformClick()
                                                                                       End Sub)
                                                                 m.BtnAdjuntos.PerformClick()
                                                                 m.CmdAceptar.PerformClick()
                                                             End Sub))
            ' The printed string must end with 630, the SPI number and 1, joined by #.
            Assert.EndsWith("630#" & nSpi & "#1", sImpreso)
            ' The date announced is the Monday after the Friday payment, which is dViernes plus 3
            ' days.
            Assert.Contains("INFORMO con fecha " & FormatoFecha(dViernes.AddDays(3)) & " se canceló en la cuenta del PROVEEDORES el siguiente pago", sMensaje)
            Assert.Contains("DETALLE: (2 Registros) PAGO DE FACTURAS 163", sMensaje)
            ' Only the two selected movements are reported: 100 + 50.25 = 150.25.
            Assert.Contains("VALOR: $150.25", sMensaje)
            Assert.Contains("ALVAREZ 163 ANA", sMensaje)
            Assert.Contains("Se enviará el correo electrónico, desea continuar?", MensajesVistos)
            Dim Rs = Consulta("select secuen, trim(correo_para) as para, trim(cedruc_para) as cedpara, trim(correo_cc) as cc, trim(cedruc_cc) as cedcc, trim(correo_de) as de, trim(grupo_confirma) as grupo, mensaje from codetspi_correos where codemp = '0004' and anio = @p0 and sig_tip = 'SP' and acu_tip = @p1 order by secuen", vgAnio, nSpi)
            Assert.Equal(2, Rs.Rows.Count)
            ' The sender is Ana, because user 2 is now linked to her cedula. The copies list Ana
            ' and Luis in the order they were added, and the group holds movements 1 and 2.
            Assert.Equal({"1", "luis163@empresa.example", "9916300002", "ana163@empresa.example;luis163@empresa.example", "9916300001;9916300002", "ana163@empresa.example", "1,2"},
                         {Rs.Rows(0)("secuen").ToString, Rs.Rows(0)("para"), Rs.Rows(0)("cedpara"), Rs.Rows(0)("cc"), Rs.Rows(0)("cedcc"), Rs.Rows(0)("de"), Rs.Rows(0)("grupo")})
            Assert.StartsWith("Estimado(a) BRAVO 163 LUIS,", Rs.Rows(0)("mensaje").ToString)
            ' Each mail row has one attachment row with the file name and the full path.
            Assert.Equal({"1|confirmacion163.pdf|" & sAdjunto, "2|confirmacion163.pdf|" & sAdjunto},
                         Consulta("select secuen || '|' || trim(adjunto) || '|' || trim(path_adjunto) from codetspi_correos_adjunto where codemp = '0004' and anio = @p0 and sig_tip = 'SP' and acu_tip = @p1 order by secuen", vgAnio, nSpi).Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString).ToArray)
            ' reportes.exe (630) envía el correo grabado por el servidor de correo.
            Dim sCorreo As String = Nothing
            ' Polls up to 100 times at 100 ms, which is about ten seconds, for a new mail to Luis
            ' that carries the attachment.
            For i = 1 To 100
                sCorreo = IO.Directory.GetFiles("/tmp/prilator-mail/new").Except(aCorreosAntes).Select(Function(a) IO.File.ReadAllText(a)).FirstOrDefault(Function(c) c.Contains("luis163@empresa.example") And c.Contains("confirmacion163.pdf"))
                If sCorreo IsNot Nothing Then Exit For
                Threading.Thread.Sleep(100)
            Next
            Assert.NotNull(sCorreo)
            ' The To, Cc and From headers of the delivered mail must match the recipient, copies
            ' and sender that were saved.
            Assert.Matches("(?m)^To: .*luis163@empresa\.example", sCorreo)
            Assert.Matches("(?m)^Cc: .*ana163@empresa\.example.*luis163@empresa\.example", sCorreo)
            Assert.Matches("(?m)^From: .*ana163@empresa\.example", sCorreo)
            frm.TxtBuscaPor.Text = "PROVEEDOR"
            ' The SPI row must report 2 of its 3 movements as sent, since supplier two's movement
            ' was not selected.
            Assert.Equal("2 de 3", frm.Grid1.Rows.Cast(Of DataGridViewRow).First(Function(r) Val(r.Cells("acu_tip").Value) = nSpi).Cells("enviados").Value.ToString)
            frm.Close()
        Finally
            ' Restores user 2's original cedula whatever the outcome, so later tests see the same
            ' user.
            Ejecuta("update usuarios set cedruc = @p0 where cod_usu = 2", sCedUsuario)
        End Try
    End Sub

    Private Sub NuevoCertificado(frm As Te_Frm_Certificado_No_Adeudar, sCedula As String)
        ' Nuevo comes first, and the supplier search handler is registered before BtnBuscarCiu
        ' opens that search. Procesar then computes the certificate before it is saved.
        frm.CmdNuevo.PerformClick()
        AlAbrir("SiFrmCiuBuscar", Sub(f)
                                       Dim d = CType(f, SiFrmCiuBuscar)
                                       d.ChkBuscaPor.Checked = True
                                       d.TxtBuscaPor.Text = sCedula
                                       ' The first filtered row is made current so Aceptar returns
                                       ' the supplier matched by the cedula.
                                       d.Grid1.CurrentCell = d.Grid1.Rows(0).Cells(0)
                                       d.CmdAceptar.PerformClick()
                                   End Sub)
        frm.BtnBuscarCiu.PerformClick()
        frm.BtnProcesar.PerformClick()
        frm.CmdGrabar.PerformClick()
    End Sub

    <Fact>
    Public Sub CertificadoDeNoAdeudarSegunSaldosSeGrabaApruebaEImprime()
        Entorno.Inicia()
        ' Sin tesorero definido en Nómina la forma no deja trabajar.
        Ejecuta("update rocargos set max_autoridad = 0 where max_autoridad = 4")
        Dim frm = CType(AbreMenu("06.005.004"), Te_Frm_Certificado_No_Adeudar)
        Assert.Contains("No está definido un Tesorero en los cargos de Nómina, verifique por favor", MensajesVistos)
        Assert.False(frm.PnlControles.Visible)
        frm.Close()

        Empleados(162)
        Ejecuta("delete from rocargos where crg_id = 1621")
        ' Cargo 1621 becomes the treasurer and is given to Ana (9916200001), so certificates
        ' record her cargo and name.
        Ejecuta("insert into rocargos (codemp, crg_id, nombre, max_autoridad) values ('0004', 1621, 'TESORERO 162', 4)")
        Ejecuta("update rodatper set crg_id = 1621 where cedruc = '9916200001'")
        Ejecuta("delete from ciu where codemp = '0004' and codtab = 1 and codigo in (16211, 16212)")
        Ejecuta("insert into ciu (codemp, codtab, codigo, ucodemp, cedruc, descrip) values ('0004', 1, 16211, '0004', '9916200011', 'DEUDOR 162'), ('0004', 1, 16212, '0004', '9916200012', 'AL DIA 162')")
        Cuenta("1.1.2.81.9916200011", "CXC DEUDOR 162")
        ' An opening balance of 87.40 on the supplier's account is the debt that the first
        ' certificate must report.
        Ejecuta("update coplacta set sal_inid = 87.40 where codemp = '0004' and anio = @p0 and cuenta = '1.1.2.81.9916200011'", vgAnio)

        frm = CType(AbreMenu("06.005.004"), Te_Frm_Certificado_No_Adeudar)
        Assert.True(frm.PnlControles.Visible)
        ' Saves 15 days and 2.5 cost, then edits to 99 and cancels. The later edit and save must
        ' keep 15, because cancelled values must not be saved.
        AlAbrir("Te_Frm_Certificado_No_Adeudar_Parametros", Sub(f)
                                                                  Dim d = CType(f, Te_Frm_Certificado_No_Adeudar_Parametros)
                                                                  d.CmdEditar.PerformClick()
                                                                  d.Txtprm_nro_dias.Text = "15"
                                                                  d.Txtprm_costo.Text = "2.5"
                                                                  d.CmdGrabar.PerformClick()
                                                                  ' Lo cancelado no se graba al volver a editar y grabar.
                                                                  d.CmdEditar.PerformClick()
                                                                  d.Txtprm_nro_dias.Text = "99"
                                                                  d.CmdCancelar.PerformClick()
                                                                  d.CmdEditar.PerformClick()
                                                                  d.CmdGrabar.PerformClick()
                                                                  d.Close()
                                                              End Sub)
        frm.BtnParametros.PerformClick()
        Dim Par = Consulta("select prm_nro_dias, prm_costo, prm_secuen from cocert_tesoreria_param where prm_anio = @p0", vgAnio).Rows(0)
        Assert.Equal({15D, 2.5D}, {CDec(Par("prm_nro_dias")), CDec(Par("prm_costo"))})

        NuevoCertificado(frm, "9916200011")
        Dim nId = CInt(Val(frm.Txtcrt_id.Text))
        Dim Crt = Consulta("select crt_nro_certificacion, trim(cedruc) as cedruc, cedruc_tesorero, crg_id_tesorero, crt_nro_dias, crt_costo, crt_saldo, crt_estado, crt_texto from cocert_tesoreria where crt_codemp = '0004' and crt_id = @p0", nId).Rows(0)
        ' Each saved certificate takes the next number from the year's prm_secuen. The first one
        ' is prm_secuen + 1, and after two saves prm_secuen itself has risen by 2.
        Assert.Equal(CDec(Par("prm_secuen")) + 1, CDec(Crt("crt_nro_certificacion")))
        Assert.Equal("9916200011", Crt("cedruc"))
        ' The cargo, days and cost come from the treasurer and the parameters, the balance is
        ' 87.4, and estado is 2 after saving.
        Assert.Equal({1621D, 15D, 2.5D, 87.4D, 2D}, {CDec(Crt("crg_id_tesorero")), CDec(Crt("crt_nro_dias")), CDec(Crt("crt_costo")), CDec(Crt("crt_saldo")), CDec(Crt("crt_estado"))})
        Assert.Contains(" REGISTRA DEUDA ", Crt("crt_texto").ToString)
        Assert.DoesNotContain("NO REGISTRA", Crt("crt_texto").ToString)
        Assert.Contains("ALVAREZ 162 ANA", Crt("crt_texto").ToString)

        frm.CmdAprobar.PerformClick()
        ' Approval moves estado from 2 to 3, and Desaprobar returns it to 2.
        Assert.Equal(3D, CDec(Valor("select crt_estado from cocert_tesoreria where crt_codemp = '0004' and crt_id = @p0", nId)))
        ' The print string must end with 631 and the certificate id, joined by #.
        Assert.EndsWith("631#" & nId, Imprime(frm.CmdImprimir))
        frm.CmdDesaprobar.PerformClick()
        Assert.Equal(2D, CDec(Valor("select crt_estado from cocert_tesoreria where crt_codemp = '0004' and crt_id = @p0", nId)))

        NuevoCertificado(frm, "9916200012")
        Dim nId2 = CInt(Val(frm.Txtcrt_id.Text))
        ' Ids are consecutive, so the second certificate is nId + 1.
        Assert.Equal(nId + 1, nId2)
        Assert.Contains(" NO REGISTRA DEUDA ", Valor("select crt_texto from cocert_tesoreria where crt_codemp = '0004' and crt_id = @p0", nId2).ToString)
        Assert.Equal(CDec(Par("prm_secuen")) + 2, CDec(Valor("select prm_secuen from cocert_tesoreria_param where prm_anio = @p0", vgAnio)))

        ' The search form's row is chosen by crt_id, and CmdBuscar loads that certificate back
        ' into the form.
        AlElegir("Te_Frm_Certificado_No_Adeudar_Buscar", "crt_id", nId.ToString)
        frm.CmdBuscar.PerformClick()
        Assert.Equal(nId.ToString, frm.Txtcrt_id.Text)
        Assert.Equal("DEUDOR 162", frm.TxtNombreCiu.Text.Trim)
        ' Editar y grabar la reabierta guarda su deuda, no la del certificado mostrado antes.
        frm.CmdEditar.PerformClick()
        frm.CmdGrabar.PerformClick()
        ' Saving the reopened certificate must keep its own 87.4 balance, not carry over values
        ' from the certificate shown just before.
        Assert.Equal(87.4D, CDec(Valor("select crt_saldo from cocert_tesoreria where crt_codemp = '0004' and crt_id = @p0", nId)))
        ' Uno sin texto, abierto después, no muestra el texto del anterior.
        Ejecuta("update cocert_tesoreria set crt_texto = '' where crt_codemp = '0004' and crt_id = @p0", nId2)
        AlElegir("Te_Frm_Certificado_No_Adeudar_Buscar", "crt_id", nId2.ToString)
        frm.CmdBuscar.PerformClick()
        Assert.Equal(nId2.ToString, frm.Txtcrt_id.Text)
        Assert.Equal("", frm.Txtcrt_Texto.Text)
        frm.Close()
    End Sub

End Class
