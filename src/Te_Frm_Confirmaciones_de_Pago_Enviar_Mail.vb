''' <summary>
''' Builds and records a payment-confirmation email for one SP accounting entry (TxtAcuTipSPI) and
''' its movement sequences (TxtSecMovSPI). On load, LlenaDatos reads those boxes and splices them
''' into SQL, so they need values by then. It then either composes a fresh message from the movement
''' totals plus the sender signature from RetornaDatosUsuario, or hands off to LlenaDatosGrabados
''' when a codetspi_correos record already exists. The two search buttons fill the To and CC
''' recipients, and BtnAdjuntos adds PDF paths to Grid1. CmdAceptar then logs the email through
''' Grabar and passes the entry to Imprimir.
''' </summary>
Public Class Te_Frm_Confirmaciones_de_Pago_Enviar_Mail
    Dim RsAdj As DataTable
    Private Sub Te_Frm_Confirmaciones_de_Pago_Enviar_Mail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Grid1.Columns(1).Visible = False
        TxtAsunto.Text = "CONFIRMACIÓN DE PAGO"
        ' Defaults the reported date to the server date. Grabar saves this picker value as
        ' fecha_informa, while the message text uses its own computed date.
        DttFecha.Value = vgFechaServer
        LlenaDatos()
    End Sub
   
    Private Sub LlenaDatos()
        ' Grouping on columns 1–5 merges every selected movement for the same beneficiary into one
        ' row with a summed valor. max(e.acu_tip) is non-null only when a codetspi_correos row
        ' matches, which marks the confirmation as already sent. Join d picks the ciu row with
        ' codigo 0 that shares b's codtab, and its descrip becomes the group label. TxtSecMovSPI
        ' goes inside IN(...), so it may hold a comma-separated list.
        cad = "select a.cedruc, b.descrip as beneficiario, c.fec_asi, d.descrip as grupo, b.email1, 
        max(e.acu_tip) as acu_tip_correo, max(a.descrip_cpbte) as descrip_cpbte, max(a.concepto) as concepto, sum(a.valor) as valor 
        from codetspi a
        left join ciu b on a.codemp = b.codemp and a.cedruc = b.cedruc
        left join cocabspi c on a.codemp = c.codemp and a.anio = c.anio and a.sig_tip = c.sig_tip and a.acu_tip = c.acu_tip
        left join ciu d on a.codemp = d.codemp and d.codigo = 0 and b.codtab = d.codtab
        left join codetspi_correos e on a.codemp = e.codemp and a.anio = e.anio and a.sig_tip = e.sig_tip and a.acu_tip = e.acu_tip and a.sec_mov = e.secuen
        where " & GetEmp("a", 0, 0, "") & " 
        and a.sig_tip = 'SP'
        And a.acu_tip = " & TxtAcuTipSPI.Text & "
        And a.sec_mov in(" & TxtSecMovSPI.Text & ") 
        group by 1, 2, 3, 4, 5 "
        RsDet = RetornaTabla(cad)
        'Validar que no este ya grabado
        If Nvl(RsDet.Rows(0).Item("acu_tip_correo"), 0) > 0 Then
            LlenaDatosGrabados()
            Exit Sub
        End If
        Dim fecha As Object = RsDet.Rows(0).Item("fec_asi")
        ' The payment is reported as made the day after fec_asi, pushed to Monday if that day
        ' falls on a weekend. For example, a Friday fec_asi gives Saturday, so 3 days are added to
        ' reach Monday. A Saturday fec_asi gives Sunday, so 2 days are added, again Monday. A
        ' Thursday fec_asi stays Friday.
        Dim fechaInforma As Object = FormatoFecha(DateAdd(DateInterval.Day, 1, CDate(fecha)))
        Dim diaSemana As Integer = Weekday(CDate(fechaInforma), vbSunday)
        If diaSemana = vbSunday Or diaSemana = vbSaturday Then
            If diaSemana = vbSunday Then
                fechaInforma = FormatoFecha(DateAdd(DateInterval.Day, 2, CDate(fecha)))
            Else
                fechaInforma = FormatoFecha(DateAdd(DateInterval.Day, 3, CDate(fecha)))
            End If
        End If
        Dim cedruc As String = RsDet.Rows(0).Item("cedruc").ToString.Trim
        Dim grupo As String = RsDet.Rows(0).Item("grupo").ToString.Trim
        Dim nroRegis As String = ""
        ' For example, TxtNroRegis = 3 gives "(3 Registros) " before the concept. A value of 1 or
        ' less adds nothing.
        If Val(TxtNroRegis.Text) > 1 Then
            nroRegis = "(" & TxtNroRegis.Text & " Registros) "
        End If
        Dim concepto As String = RsDet.Rows(0).Item("descrip_cpbte").ToString.Trim
        ' Falls back to the movement concept when the voucher description is blank.
        If concepto.Length = 0 Then concepto = RsDet.Rows(0).Item("concepto").ToString.Trim
        Dim mensaje As String = ""
        mensaje += "Por medio del presente, INFORMO con fecha " & fechaInforma & " se canceló en la cuenta del " & grupo & " el siguiente pago:" & vbNewLine & vbNewLine
        mensaje += grupo & ": " & cedruc & " - " & RsDet.Rows(0).Item("beneficiario") & vbNewLine & vbNewLine
        mensaje += "DETALLE: " & nroRegis & concepto & vbNewLine & vbNewLine
        mensaje += "VALOR: $" & FormatoNumeroSepara(RsDet.Rows(0).Item("valor"), 0) & vbNewLine & vbNewLine & vbNewLine & vbNewLine
        ' Appending the signature also fills TxtCedRucDe and TxtCorreoDe as a side effect, and
        ' Grabar later saves both.
        mensaje += RetornaDatosUsuario()
        TxtMensaje.Text = mensaje
    End Sub
    ''' <summary>
    ''' Looks up the logged-in user (vgCodUsu) and follows the links to employee, job title and
    ''' company to build the "Att." signature block. If no employee is linked, the sender ID stays
    ''' blank, sending is disabled, and an empty string is returned.
    ''' </summary>
    Private Function RetornaDatosUsuario()
        Dim detalle As String = ""

        cad = "select b.cedruc, b.descrip as empleado, c.nombre as cargo, b.telefon1 as celular, d.tel1_emp, b.fax1 as exten, 
        b.email1, d.dir_emp, d.dir_pagina_web
        from usuarios a
        left join rodatper b on a.cedruc = b.cedruc 
        left join rocargos c on b.crg_id = c.crg_id
        left join coempre d on b.codemp = d.codemp 
        where a.cod_usu =  " & vgCodUsu & " "
        RsTmp = RetornaTabla(cad)
        If RsTmp.Rows.Count > 0 Then
            TxtCedRucDe.Text = RsTmp.Rows(0).Item("cedruc").ToString.Trim
            TxtCorreoDe.Text = RsTmp.Rows(0).Item("email1").ToString.Trim
            detalle += "Att." & vbNewLine
            detalle += RsTmp.Rows(0).Item("empleado").ToString.Trim & vbNewLine
            detalle += RsTmp.Rows(0).Item("cargo").ToString.Trim & vbNewLine & vbNewLine
            detalle += "Teléfonos: " & RsTmp.Rows(0).Item("tel1_emp").ToString.Trim & " ext.: " & RsTmp.Rows(0).Item("exten").ToString.Trim & " / " & RsTmp.Rows(0).Item("celular").ToString.Trim & vbNewLine
            detalle += "Email: " & TxtCorreoDe.Text & vbNewLine
            detalle += "Dirección: " & RsTmp.Rows(0).Item("dir_emp").ToString.Trim & vbNewLine
            detalle += "Web: " & ValidaDirectorio(RsTmp.Rows(0).Item("dir_pagina_web").ToString.Trim)
        End If
        ' The ID is checked even when a row came back, because the user's cedruc may match no
        ' rodatper row and leave the ID empty.
        If TxtCedRucDe.Text.Trim.Length = 0 Then
            Mensajes("No esta Asociado el Usuario con un Empleados, Comunique al Administrador del Sistema", 0)
            CmdAceptar.Enabled = False
        End If

        Return detalle
    End Function
    
    Private Sub BtnBuscarEmpleado01_Click(sender As System.Object, e As System.EventArgs) Handles BtnBuscarEmpleado01.Click
        ' The search dialog returns the chosen employee ID through its Tag, which is read before
        ' the form is closed. An empty or missing Tag means the search was cancelled.
        Ro_Frm_Empleados_Buscar.ShowDialog()
        Dim cedruc As Object = Ro_Frm_Empleados_Buscar.Tag
        Ro_Frm_Empleados_Buscar.Close()
        If cedruc = Nothing Then Exit Sub
        If cedruc.ToString.Trim.Length = 0 Then Exit Sub
        cad = "select email1
        from rodatper 
        where cedruc = '" & cedruc.ToString.Replace("'", "''") & "' "
        RsTmp = RetornaTabla(cad)
        If RsTmp.Rows.Count > 0 Then
            TxtPara.Text = RsTmp.Rows(0).Item("email1").ToString.Trim
            TxtCedRucPara.Text = cedruc
        End If

        ' The greeting is built from TxtCedRucPara, which keeps its previous value if no email row
        ' was found. Each pick adds a new greeting in front of the current message text.
        Dim encabezado As Object = "Estimado(a) " & RetornaNombreEmpleado(TxtCedRucPara.Text.Trim) & "," & vbNewLine & vbNewLine
        Dim mensaje As Object = encabezado & TxtMensaje.Text.Trim
        TxtMensaje.Text = mensaje

    End Sub

    Private Sub BtnBuscarEmpleado02_Click(sender As System.Object, e As System.EventArgs) Handles BtnBuscarEmpleado02.Click
        Ro_Frm_Empleados_Buscar.ShowDialog()
        Dim cedruc As Object = Ro_Frm_Empleados_Buscar.Tag
        Ro_Frm_Empleados_Buscar.Close()
        If cedruc = Nothing Then Exit Sub
        If cedruc.ToString.Trim.Length = 0 Then Exit Sub
        Dim paraCC As String = TxtCC.Text.Trim
        Dim paraCedRucCC As String = TxtCedRucCC.Text.Trim
        cad = "select email1
        from rodatper 
        where cedruc = '" & cedruc.ToString.Replace("'", "''") & "' "
        RsTmp = RetornaTabla(cad)
        If RsTmp.Rows.Count > 0 Then
            paraCC = paraCC & IIf(paraCC.Length = 0, "", ";") & RsTmp.Rows(0).Item("email1").ToString.Trim & ";"
            paraCC = paraCC.Substring(0, paraCC.Trim.Length - 1)
            paraCedRucCC = paraCedRucCC & IIf(paraCedRucCC.Length = 0, "", ";") & cedruc.ToString.Trim & ";"
            paraCedRucCC = paraCedRucCC.Substring(0, paraCedRucCC.Trim.Length - 1)
        End If
        TxtCC.Text = paraCC
        TxtCedRucCC.Text = paraCedRucCC
    End Sub

    Private Sub CmdAceptar_Click(sender As System.Object, e As System.EventArgs) Handles CmdAceptar.Click
        ' The "Enviar" caption marks a new message: it is validated, confirmed and saved. After
        ' LlenaDatosGrabados changes the caption to "Re-Enviar", this step is skipped and only the
        ' output call below runs.
        If CmdAceptar.Text.Trim = "Enviar" Then
            If TxtPara.Text.Trim.Length = 0 Then
                Mensajes("No ha ingresar un correo electrónico del destinatario", 0)
                Exit Sub
            End If
            If Grid1.Rows.Count = 0 Then
                If Mensajes("No se ingresaron archivos adjuntos, desea continuar?", 1) = vbNo Then
                    Exit Sub
                End If
            End If
            If Mensajes("Se enviará el correo electrónico, desea continuar?", 1) = vbNo Then
                Exit Sub
            End If
            ' Saving comes before the output call, so the log rows are written before Imprimir is
            ' reached.
            Grabar()
            System.Threading.Thread.Sleep(3000)
        End If
        EnviarCorreoFoxPro()
        Close()
    End Sub
    Private Sub EnviarCorreoFoxPro()
        Dim movCodetspi As Double = Val(TxtAcuTipSPI.Text)
        Dim secMovCodetspi As Double = Val(TxtSecMovSPI.Text)
        ' Val reads only the leading number, so for a sequence list like "12,15" only 12 goes into
        ' the "630#…#…" parameter string.
        vgParametrosRep = "630#" & movCodetspi & "#" & secMovCodetspi
        Imprimir(vgParametrosRep)
    End Sub
    ''' <summary>
    ''' Turns every grid path into a mail attachment and sends the To, subject and body through
    ''' EnviarCorreoElectronico. CC is not included.
    ''' </summary>
    Private Sub EnviarCorreo()
        System.Threading.Thread.Sleep(3000)
        Dim secuen As Integer = 0
        Dim nombreAdjunto As String = ""
        Dim para As String = TxtPara.Text.Trim
        Dim asunto As String = TxtAsunto.Text.Trim
        Dim mensaje As String = TxtMensaje.Text.Trim
        Dim adjuntos As New ArrayList
        Dim i As Integer
        For i = 0 To Grid1.Rows.Count - 1
            adjuntos.Add(New Net.Mail.Attachment(Grid1.Rows(i).Cells("pathfilename").Value.ToString.Trim))
        Next
       
        EnviarCorreoElectronico(para, asunto, mensaje, adjuntos)
    End Sub
    ''' <summary>
    ''' Writes one codetspi_correos row per codetspi movement found, each with the same recipients
    ''' and message. It also writes one codetspi_correos_adjunto row per grid file for each
    ''' movement, so 2 movements with 3 files give 2 log rows and 6 attachment rows. grupo_confirma
    ''' stores the full sequence list on every log row.
    ''' </summary>
    Private Sub Grabar()
        Dim secuen As Integer = 0
        cad = "select * 
        from codetspi 
        where " & GetEmp("", 0, 0, "") & " 
        and sig_tip = 'SP' 
        and acu_tip = " & TxtAcuTipSPI.Text & " 
        and sec_mov in(" & TxtSecMovSPI.Text & ") "
        RsTmp = RetornaTabla(cad)
        If RsTmp.Rows.Count > 0 Then
            Dim i As Integer
            For i = 0 To RsTmp.Rows.Count - 1
                secuen = Val(RsTmp.Rows(i).Item("sec_mov"))
                ' "limit 0" returns an empty table that carries the target schema. This gives the
                ' added row the right columns before Insertar.
                cad = "select * from codetspi_correos limit 0"
                RsAdd = RetornaTabla(cad)
                RsAdd.Rows.Add()
                RsAdd.Rows(0).Item("codemp") = vgEmpresa
                RsAdd.Rows(0).Item("anio") = vgAnio
                RsAdd.Rows(0).Item("sig_tip") = "SP"
                RsAdd.Rows(0).Item("acu_tip") = Val(TxtAcuTipSPI.Text)
                RsAdd.Rows(0).Item("secuen") = secuen
                RsAdd.Rows(0).Item("fecha_envia") = vgFechaServer
                RsAdd.Rows(0).Item("fecha_informa") = FormatoFecha(DttFecha.Value)
                RsAdd.Rows(0).Item("cedruc_para") = TxtCedRucPara.Text.Trim
                RsAdd.Rows(0).Item("correo_para") = TxtPara.Text.Trim
                RsAdd.Rows(0).Item("cedruc_cc") = TxtCedRucCC.Text.Trim
                RsAdd.Rows(0).Item("correo_cc") = TxtCC.Text.Trim
                RsAdd.Rows(0).Item("asunto") = TxtAsunto.Text.Trim
                RsAdd.Rows(0).Item("mensaje") = TxtMensaje.Text.Trim
                RsAdd.Rows(0).Item("cedruc_de") = TxtCedRucDe.Text.Trim
                RsAdd.Rows(0).Item("correo_de") = TxtCorreoDe.Text.Trim
                RsAdd.Rows(0).Item("grupo_confirma") = TxtSecMovSPI.Text.Trim

                Insertar(RsAdd, "codetspi_correos")
                RsAdd = Nothing
                If Grid1.Rows.Count > 0 Then
                    Dim p As Integer
                    For p = 0 To Grid1.Rows.Count - 1
                        cad = "select * from codetspi_correos_adjunto limit 0"
                        RsAdd = RetornaTabla(cad)
                        RsAdd.Rows.Add()
                        RsAdd.Rows(0).Item("codemp") = vgEmpresa
                        RsAdd.Rows(0).Item("anio") = vgAnio
                        RsAdd.Rows(0).Item("sig_tip") = "SP"
                        RsAdd.Rows(0).Item("acu_tip") = Val(TxtAcuTipSPI.Text)
                        RsAdd.Rows(0).Item("secuen") = secuen
                        RsAdd.Rows(0).Item("adjunto") = Grid1.Rows(p).Cells("filename").Value.ToString.Trim
                        RsAdd.Rows(0).Item("path_adjunto") = Grid1.Rows(p).Cells("pathfilename").Value.ToString.Trim
                        Insertar(RsAdd, "codetspi_correos_adjunto")
                    Next
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Only PDF files can be picked. Each pick adds one grid row holding the bare file name and the
    ''' full path, which Grabar and EnviarCorreo read by column name.
    ''' </summary>
    Private Sub BtnAdjuntos_Click(sender As System.Object, e As System.EventArgs) Handles BtnAdjuntos.Click
        Dim archivo As String
        Dim archivoPath As String
        Dim loadFile As New OpenFileDialog
        loadFile.InitialDirectory = vgPathCalvoNex
        loadFile.Filter = "Archivo PDF (*.pdf)|*.pdf"
        loadFile.FilterIndex = 2
        loadFile.RestoreDirectory = True
        If loadFile.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            archivoPath = loadFile.FileName
            archivo = loadFile.SafeFileName
            Grid1.Rows.Add()
            Dim numRow As Integer = Grid1.Rows.Count - 1
            Grid1.Rows(numRow).Cells("filename").Value = archivo
            Grid1.Rows(numRow).Cells("pathfilename").Value = archivoPath
        End If
    End Sub
    ''' <summary>
    ''' Reloads a saved confirmation for the first sequence in TxtSecMovSPI, because Val stops at
    ''' the first comma. Grabar wrote identical content for every sequence, so the first one stands
    ''' for the whole group. The fields are then locked and the caption changed, which makes
    ''' CmdAceptar skip saving.
    ''' </summary>
    Private Sub LlenaDatosGrabados()
        Dim secuen As Double = Val(TxtSecMovSPI.Text)
        cad = "select * 
        from codetspi_correos a
        where " & GetEmp("a", 0, 0, "") & " 
        and a.sig_tip = 'SP'
        And a.acu_tip = " & TxtAcuTipSPI.Text & "
        And a.secuen = " & secuen & " "
        RsDet = RetornaTabla(cad)
        DttFecha.Value = RsDet.Rows(0).Item("fecha_informa").ToString.Trim
        TxtCedRucPara.Text = RsDet.Rows(0).Item("cedruc_para").ToString.Trim
        TxtPara.Text = RsDet.Rows(0).Item("correo_para").ToString.Trim
        TxtCedRucCC.Text = RsDet.Rows(0).Item("cedruc_cc").ToString.Trim
        TxtCC.Text = RsDet.Rows(0).Item("correo_cc").ToString.Trim
        TxtAsunto.Text = RsDet.Rows(0).Item("asunto").ToString.Trim
        TxtMensaje.Text = RsDet.Rows(0).Item("mensaje").ToString.Trim
        TxtCedRucDe.Text = RsDet.Rows(0).Item("cedruc_de").ToString.Trim
        TxtCorreoDe.Text = RsDet.Rows(0).Item("correo_de").ToString.Trim

        TxtPara.ReadOnly = True
        TxtCC.ReadOnly = True
        TxtAsunto.ReadOnly = True
        TxtMensaje.ReadOnly = True
        DttFecha.Enabled = False
        BtnBuscarEmpleado01.Enabled = False
        BtnBuscarEmpleado02.Enabled = False
        BtnAdjuntos.Enabled = False
        CmdAceptar.Text = "Re-Enviar"

        cad = "select * 
        from codetspi_correos_adjunto a
        where " & GetEmp("a", 0, 0, "") & " 
        and a.sig_tip = 'SP'
        And a.acu_tip = " & TxtAcuTipSPI.Text & "
        And a.secuen = " & secuen & " "
        ' Restores the stored attachments into the grid, using the same filename and pathfilename
        ' columns that BtnAdjuntos fills.
        RsDet = RetornaTabla(cad)
        If RsDet.Rows.Count > 0 Then
            Dim i As Integer
            For i = 0 To RsDet.Rows.Count - 1
                Grid1.Rows.Add()
                Dim numRow As Integer = Grid1.Rows.Count - 1
                Grid1.Rows(numRow).Cells("filename").Value = RsDet.Rows(i).Item("adjunto").ToString.Trim
                Grid1.Rows(numRow).Cells("pathfilename").Value = RsDet.Rows(i).Item("path_adjunto").ToString.Trim
            Next
        End If
    End Sub
End Class
