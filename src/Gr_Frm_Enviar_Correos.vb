' Lists guarantees (grgaran rows joined to contractor data in ciu) that have no return date and
' are not renewed, and either mails a generated notification to each marked contractor or, in
' view-sent mode, opens the stored file of the selected row. LlenaGrid builds the query from the
' search text and the two checkboxes and rebinds the grid, and each change to those controls calls
' it again. In send mode the accept handler prints report 903 for each marked row, reads back the
' file name stored in grn_nro_oficio_file, attaches that file from the notifications folder and
' mails it. It then refreshes the grid so that sent rows leave the list. SinCorreoSalida is set
' once on load and keeps the accept button disabled across every refresh.
Imports System.Net.Mail

Public Class Gr_Frm_Enviar_Correos
    Inherits FrmClaseDialogo

    ''' <summary>
    ''' True when the current user has no outgoing address; LlenaGrid reads it before enabling the
    ''' accept button.
    ''' </summary>
    Private SinCorreoSalida As Boolean = False

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click

        Dim CodCert As Integer = 0
        Dim PathArchivoFile As String
        ' Base folder for notification files; the stored file name is appended directly, so this
        ' path ends in a separator.
        Dim PathOrigen As Object = PathArchivoPrilaTorV2() & "Garantias\Notificaciones\"
        Dim NroFile As String = ""


        Dim rowIndex As Integer
        Dim Direccion As String
        Dim Titulo As String
        Dim Texto As String

        If ChkVerEnviados.Checked = True Then

            ' In view-sent mode only the row of the first selected cell is used, and a negative
            ' index is clamped to the first row.
            rowIndex = Grid1.SelectedCells(0).RowIndex

            If rowIndex < 0 Then rowIndex = 0

            CodCert = Val(Grid1.Rows(Val(rowIndex)).DataBoundItem("grn_id"))

            cad = "select grn_nro_oficio_file as retorna from grgaran where grn_id = " & CodCert & " "
            NroFile = RetornaUnValor(cad).ToString.Trim

            PathArchivoFile = PathOrigen & NroFile.Trim

            AbrirArchivo(PathArchivoFile)

        Else

            If TxtAsunto.Text.Trim.Length = 0 Then

                Mensajes("Debe ingresar un Asunto", 0)

            Else

                If TxtMensaje.Text.Trim.Length = 0 Then

                    Mensajes("Debe ingresar un Mensaje", 0)

                Else

                    For Each fila As DataGridViewRow In Grid1.Rows

                        If fila.Cells("marca").Value = True Then

                            CodCert = fila.Cells("grn_id").Value

                            ' Report parameters are "903#" plus the id, so id 15 gives "903#15";
                            ' the pause below gives the report time to run before the file name is
                            ' read back.
                            vgParametrosRep = "903#" & CodCert
                            Imprimir(vgParametrosRep)

                            Threading.Thread.Sleep(3000)

                            NroFile = ""
                            ' The loop ends after one pass: an empty result is replaced by "*",
                            ' which the next check treats as no file, so such rows get no mail.
                            While NroFile.Length = 0

                                cad = "select grn_nro_oficio_file as retorna from grgaran where grn_id = " & CodCert & " "
                                NroFile = RetornaUnValor(cad).ToString.Trim
                                If NroFile.Trim.Length = 0 Then NroFile = "*"

                            End While

                            If NroFile.Trim.Length > 0 And NroFile <> "*" Then

                                Direccion = fila.Cells("email1").Value.ToString.Trim
                                Titulo = TxtAsunto.Text.Trim
                                Texto = TxtMensaje.Text.Trim

                                PathArchivoFile = PathOrigen & NroFile.Trim

                                ' Each row gets its own list holding a single Attachment built
                                ' from the full path.
                                Dim adjuntotest As New ArrayList
                                adjuntotest = New ArrayList
                                adjuntotest.Add(New Attachment(PathArchivoFile))

                                Call EnviarCorreoElectronico(Direccion, Titulo, Texto, adjuntotest)

                            End If

                        End If

                    Next

                    ' Sent rows now have a stored file name, so they no longer match the unsent
                    ' filter when the grid is rebuilt.
                    LlenaGrid()

                End If

            End If

        End If

    End Sub

    Private Sub Gr_Frm_Enviar_Correos_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim CorreoSalida
        cad = "select correo_origen as retorna from usuarios where cod_usu = " & vgCodUsu & " "
        CorreoSalida = RetornaUnValor(cad)

        LblMensaje.Visible = False

        ' An empty outgoing address disables Aceptar and shows the warning, and LlenaGrid checks
        ' SinCorreoSalida to keep it disabled.
        If CorreoSalida.Trim.Length = 0 Then

            SinCorreoSalida = True
            CmdAceptar.Enabled = False
            LblMensaje.Visible = True

        End If

        LlenaGrid()

    End Sub

    Private Sub LlenaGrid()

        Grid1.DataSource = Nothing
        RepresentaNroRegistros(0)

        Dim FiltroBuscaPor As String
        Dim BuscaPor As String

        ' Search text is uppercased with quotes doubled and matched as a prefix of the contractor
        ' name, or of cedruc when ChkBuscaPor is checked; typing "lop" yields like 'LOP%'.
        BuscaPor = TxtBuscaPor.Text.Trim.ToUpper.Replace("'", "''")

        FiltroBuscaPor = " and upper(b.descrip) like '" & BuscaPor & "%' "

        If ChkBuscaPor.Checked Then FiltroBuscaPor = " and a.cedruc like '" & BuscaPor & "%' "

        Dim FiltroVerEnviados As String

        ' Unsent rows have an empty file name, while view-sent mode shows only rows that have one.
        FiltroVerEnviados = " and a.grn_nro_oficio_file = '' "

        If ChkVerEnviados.Checked Then FiltroVerEnviados = " and a.grn_nro_oficio_file <> '' "

        ' marca starts true only for contractors with a non-empty email1; order by 4 sorts by
        ' contractor name, the fourth selected column.
        cad = "SELECT a.grn_id, a.grn_numero, a.cedruc, b.descrip as contratista, b.email1, 
		cast(CASE WHEN b.email1 = '' OR b.email1 IS NULL THEN 0 ELSE 1 END as boolean)  as marca
		FROM grgaran a 
		left join ciu b on a.cedruc = b.cedruc 
		left join tablas c on c.codigo > 0 and c.codtab = 123 and a.grn_tipo = c.codigo 
		left join tablas d on d.codigo > 0 and d.codtab = 124 and a.grn_clase = d.codigo 
		left join tablas e on e.codigo > 0 and e.codtab = 80 and a.grn_emisor = CAST(case when e.cedruc = '' then '0' else e.cedruc end as numeric(8))
		left join tablas f on f.codigo > 0 and f.codtab = 54 and a.grn_administra = f.codigo
		left join rodatper g on g.codemp = '0004' and f.direcci = g.cedruc 
		where a.grn_renova_p = 0
		and (a.grn_fecha_dev = '' or a.grn_fecha_dev is null) " & FiltroVerEnviados & FiltroBuscaPor & "
		order by 4"

        RsDet = RetornaTabla(cad)

        ' The button stays disabled when the query returns no rows or when the user has no
        ' outgoing address.
        CmdAceptar.Enabled = False
        If RsDet.Rows.Count > 0 Then
            RepresentaNroRegistros(RsDet.Rows.Count)
            Grid1.DataSource = RsDet
            Call InitGrid(Grid1)
            If SinCorreoSalida = False Then CmdAceptar.Enabled = True

            ' Column 5 is marca, the only column made editable; the loop below locks it again on
            ' rows without an email.
            Grid1.Columns(5).ReadOnly = False
        End If

        Dim email1 As String = ""

        For i = 0 To Grid1.Rows.Count - 1
            email1 = Grid1.Rows(i).DataBoundItem("email1").ToString.Trim
            If email1.ToString.Trim.Length = 0 Then
                Grid1(5, i).ReadOnly = True
            End If
        Next

    End Sub

    Private Sub InitGrid(ByVal ObjGrid As System.Windows.Forms.DataGridView)

        ' Six columns by three settings each: width, header text, and a flag that is passed to
        ' Funciones.InitGrid.
        ReDim vgHeader(5, 2)

        vgHeader(0, 0) = 50
        vgHeader(0, 1) = "ID"
        vgHeader(0, 2) = "S"

        vgHeader(1, 0) = 80
        vgHeader(1, 1) = "# GARAN." & Chr(9)
        vgHeader(1, 2) = "S"

        vgHeader(2, 0) = 100
        vgHeader(2, 1) = "CEDULA/RUC"
        vgHeader(2, 2) = "S"

        vgHeader(3, 0) = 350
        vgHeader(3, 1) = "CONTRATISTA"
        vgHeader(3, 2) = "S"

        vgHeader(4, 0) = 300
        vgHeader(4, 1) = "CORREO ELECT."
        vgHeader(4, 2) = "S"

        vgHeader(5, 0) = 60
        vgHeader(5, 1) = "ENVIAR"
        vgHeader(5, 2) = "S"

        Call Funciones.InitGrid(ObjGrid, vgHeader, 7, 0, 0, 0)

    End Sub

    Private Sub TxtBuscaPor_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscaPor.TextChanged
        LlenaGrid()
    End Sub

    Private Sub ChkMarcarTodos_CheckedChanged(sender As Object, e As EventArgs) Handles ChkMarcarTodos.CheckedChanged

        Dim email1 As String = ""
        Dim vMarca As Boolean = ChkMarcarTodos.Checked
        For i = 0 To Grid1.Rows.Count - 1
            email1 = Grid1.Rows(i).DataBoundItem("email1").ToString
            ' Writes through the bound DataRow, so only rows with an email follow the select-all
            ' box; Refresh repaints the grid.
            If email1.ToString.Trim.Length > 0 Then Grid1.Rows(i).DataBoundItem("marca") = vMarca
        Next

        Grid1.Refresh()

    End Sub

    Private Sub Grid1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.CellContentClick
        If e.RowIndex < 0 Then Exit Sub

        Dim rowIndex As Integer
        ' The row examined comes from the first selected cell, not from e.RowIndex; clicking the
        ' marca cell on a row with no email resets it to False.
        rowIndex = Grid1.SelectedCells(0).RowIndex

        Dim email1 As String = ""

        If Grid1.Columns(e.ColumnIndex).Name.ToUpper = "MARCA" Then

            If Grid1.SelectedCells.Count = 0 Then Exit Sub

            email1 = Grid1.Rows(rowIndex).Cells("email1").Value.ToString.Trim

            If email1.ToString.Trim.Length = 0 Then
                Grid1.Rows(rowIndex).Cells("marca").Value = False
                Grid1.Refresh()
            End If

        End If

    End Sub

    Private Sub ChkVerEnviados_CheckedChanged(sender As Object, e As EventArgs) Handles ChkVerEnviados.CheckedChanged

        LlenaGrid()
        ' The caption follows the mode: "Abrir" opens the selected row's stored file, and "Enviar"
        ' mails the marked rows.
        CmdAceptar.Text = "Enviar"
        If ChkVerEnviados.Checked = True Then CmdAceptar.Text = "Abrir"

    End Sub

End Class
