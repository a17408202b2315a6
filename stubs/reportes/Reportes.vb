' reportes.exe: a stand-in for the outside report program that PrilaTor starts from
' Funciones.Imprimir (c:\PrilaTor\reportes.exe). The real report program is not part of this
' source. This stand-in only:
' - appends the argument line it got, with the time, to reportes.log beside itself;
' - for report 903 (guarantee notice, Gr_Frm_Enviar_Correos) writes a small notice PDF of the
'   guarantee into Garantias\Notificaciones\ of the folder it was started from (PrilaTor's
'   folder) and stores the file name in grgaran.grn_nro_oficio_file;
' - for report 630 (payment confirmation, Te_Frm_Confirmaciones_de_Pago_Enviar_Mail, which saves
'   the mail in codetspi_correos / codetspi_correos_adjunto and leaves the sending to this program)
'   sends that mail, with its copies and attachments, through mail.empresa.example (stubs/smtp).
' The argument is odbc#codemp#year#user#report#filters..., with "~" in place of spaces. The
' database is the one of config.conf in the folder it was started from (PrilaTor's own file).
Imports System.IO
Imports Npgsql
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Module Reportes

    Sub Main()
        Dim sLinea As String = Command()
        Dim sDirectorio As String = Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location)
        File.AppendAllText(Path.Combine(sDirectorio, "reportes.log"), Format(Now, "yyyy-MM-dd HH:mm:ss") & " " & sLinea & vbLf)

        ' Windows passes the single quotes Imprimir puts around the argument; Mono removes them.
        Dim aCampos() As String = Replace(sLinea.Trim.Trim("'"c), "~", " ").Split("#"c)
        If aCampos.Length > 5 AndAlso aCampos(4) = "903" Then
            NotificacionGarantia(Val(aCampos(5)))
        End If
        If aCampos.Length > 6 AndAlso aCampos(4) = "630" Then
            ConfirmacionDePago(aCampos(1), Val(aCampos(2)), Val(aCampos(5)), Val(aCampos(6)))
        End If
    End Sub

    Private Sub NotificacionGarantia(ByVal nGrnId As Double)
        Dim sDirectorio As String = Environment.CurrentDirectory
        Dim aConf() As String = File.ReadAllLines(Path.Combine(sDirectorio, "config.conf"))
        For i = 0 To aConf.Length - 1
            aConf(i) = Text.Encoding.UTF8.GetString(Convert.FromBase64String(aConf(i)))
        Next

        Using cn As New NpgsqlConnection("Server=" & aConf(1) & "; Port=" & aConf(2) & "; User Id=" & aConf(3) & "; Password=" & aConf(4) & "; Database=" & aConf(0) & ";")
            cn.Open()

            Dim RsGar As New DataTable
            Dim cmd As New NpgsqlCommand("select grn_id, grn_numero, grn_nro_contrato, cedruc, grn_detalle, grn_valor, grn_fecha_emi, grn_fecha_ven from grgaran where grn_id = @grn_id", cn)
            cmd.Parameters.AddWithValue("grn_id", nGrnId)
            RsGar.Load(cmd.ExecuteReader())
            If RsGar.Rows.Count = 0 Then Exit Sub

            Dim sCarpeta As String = Path.Combine(sDirectorio, "Garantias", "Notificaciones")
            Directory.CreateDirectory(sCarpeta)
            Dim sArchivo As String = "Notificacion_Garantia_" & nGrnId & ".pdf"

            Dim doc As New Document
            PdfWriter.GetInstance(doc, New FileStream(Path.Combine(sCarpeta, sArchivo), FileMode.Create))
            doc.Open()
            doc.Add(New Paragraph("NOTIFICACIÓN DE GARANTÍA", FontFactory.GetFont(FontFactory.HELVETICA_BOLD, 14)))
            With RsGar.Rows(0)
                doc.Add(New Paragraph("Garantía Nro.: " & .Item("grn_numero").ToString.Trim))
                doc.Add(New Paragraph("Contrato: " & .Item("grn_nro_contrato").ToString.Trim))
                doc.Add(New Paragraph("Cédula/RUC: " & .Item("cedruc").ToString.Trim))
                doc.Add(New Paragraph("Detalle: " & .Item("grn_detalle").ToString.Trim))
                doc.Add(New Paragraph("Valor: " & Format(.Item("grn_valor"), "#,##0.00")))
                doc.Add(New Paragraph("Fecha de emisión: " & .Item("grn_fecha_emi").ToString.Trim))
                doc.Add(New Paragraph("Fecha de vencimiento: " & .Item("grn_fecha_ven").ToString.Trim))
            End With
            doc.Close()

            cmd = New NpgsqlCommand("update grgaran set grn_nro_oficio_file = @archivo where grn_id = @grn_id", cn)
            cmd.Parameters.AddWithValue("archivo", sArchivo)
            cmd.Parameters.AddWithValue("grn_id", nGrnId)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Function Conexion() As NpgsqlConnection
        Dim aConf() As String = File.ReadAllLines(Path.Combine(Environment.CurrentDirectory, "config.conf"))
        For i = 0 To aConf.Length - 1
            aConf(i) = Text.Encoding.UTF8.GetString(Convert.FromBase64String(aConf(i)))
        Next
        Dim cn As New NpgsqlConnection("Server=" & aConf(1) & "; Port=" & aConf(2) & "; User Id=" & aConf(3) & "; Password=" & aConf(4) & "; Database=" & aConf(0) & ";")
        cn.Open()
        Return cn
    End Function

    ' Rows of sTabla for the SPI movement of report 630.
    Private Function Lee(cn As NpgsqlConnection, sTabla As String, sCodEmp As String, nAnio As Double, nAcuTip As Double, nSecuen As Double) As DataTable
        Dim cmd As New NpgsqlCommand("select * from " & sTabla & " where codemp = @codemp and anio = @anio and sig_tip = 'SP' and acu_tip = @acu_tip and secuen = @secuen", cn)
        cmd.Parameters.AddWithValue("codemp", sCodEmp)
        cmd.Parameters.AddWithValue("anio", nAnio)
        cmd.Parameters.AddWithValue("acu_tip", nAcuTip)
        cmd.Parameters.AddWithValue("secuen", nSecuen)
        Dim Rs As New DataTable
        Rs.Load(cmd.ExecuteReader())
        Return Rs
    End Function

    ' Arguments 630#acu_tip#sec_mov: the mail saved for that SPI movement.
    Private Sub ConfirmacionDePago(ByVal sCodEmp As String, ByVal nAnio As Double, ByVal nAcuTip As Double, ByVal nSecuen As Double)
        Using cn = Conexion()
            Dim RsCorreo As DataTable = Lee(cn, "codetspi_correos", sCodEmp, nAnio, nAcuTip, nSecuen)
            Dim RsAdjunto As DataTable = Lee(cn, "codetspi_correos_adjunto", sCodEmp, nAnio, nAcuTip, nSecuen)
            If RsCorreo.Rows.Count = 0 Then Exit Sub

            With RsCorreo.Rows(0)
                Dim sDe As String = .Item("correo_de").ToString.Trim
                If sDe.Length = 0 Then sDe = "notificaciones@empresa.example"
                Dim correo As New Net.Mail.MailMessage(sDe, .Item("correo_para").ToString.Trim)
                For Each sCC In .Item("correo_cc").ToString.Split(";"c)
                    If sCC.Trim.Length > 0 Then correo.CC.Add(sCC.Trim)
                Next
                correo.Subject = .Item("asunto").ToString.Trim
                correo.SubjectEncoding = Text.Encoding.UTF8
                correo.Body = .Item("mensaje").ToString
                correo.BodyEncoding = Text.Encoding.UTF8
                For Each r As DataRow In RsAdjunto.Rows
                    correo.Attachments.Add(New Net.Mail.Attachment(r.Item("path_adjunto").ToString.Trim))
                Next
                Dim smtp As New Net.Mail.SmtpClient("mail.empresa.example", 25)
                smtp.EnableSsl = True
                smtp.Credentials = New Net.NetworkCredential("notificaciones@empresa.example", "reportes")
                smtp.Send(correo)
            End With
        End Using
    End Sub

End Module
