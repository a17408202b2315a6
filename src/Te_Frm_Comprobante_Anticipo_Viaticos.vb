''' <summary>
''' Lists travel-allowance requests of the working year (vgAnio) that carry an advance, and lets the
''' user turn the selected request into a "CP" payment voucher. The voucher debits the employee's
''' advances account and credits the bank account. Loading, a filter change or a row change goes
''' LlenaGrid → RefrescaGrid2 → LlenaGridCp, which fills Grid2 with the proposed entry, its totals
''' and its description. Accepting runs GeneraReemplazaComprobante, which reads the selected Grid1
''' row and the Grid2 lines. It creates or overwrites the cocabmov header, rewrites the codetmov
''' lines and writes the voucher number back onto the request. Every method shares variables such as
''' sql, cad, RsTmp and vgHeader, so each query result is used before the next one overwrites it.
''' </summary>
Public Class Te_Frm_Comprobante_Anticipo_Viaticos
    Private Sub Te_Frm_Comprobante_Anticipo_Viaticos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call LlenaGrid()
        Me.Grid1.Select()
    End Sub
    Private Sub LlenaGrid()
        Me.Grid1.DataSource = Nothing
        Me.Grid2.Rows.Clear()
        Me.TxtDescripcion.Text = ""
        Me.CmdAceptar.Enabled = False
        Me.TxtDebe.Text = "0.00"
        Me.TxtHaber.Text = "0.00"

        ' The search text is trimmed, uppercased and has its quotes doubled before going into the
        ' SQL, so "o'ne" becomes "O''NE". By default it is a prefix match on the employee name;
        ' when ChkBuscaPor is checked it matches the employee id instead.
        Dim sPorCod As String = Me.TxtBuscaPor.Text.Trim.ToUpper.Replace("'", "''")
        Dim sqlWhere As String = " and trim(upper(b.descrip)) like '" & sPorCod & "%' "
        If Me.ChkBuscaPor.Checked = True Then
            sqlWhere = " and a.empleado_id like '" & sPorCod & "%' "
        End If
        ' A request with acu_tipcp = 0 has no voucher yet. ChkVerGenerados switches the list to
        ' requests that already carry one.
        Dim sqlWhere2 As String = " and a.acu_tipcp = 0 "
        If Me.ChkVerGenerados.Checked = True Then
            sqlWhere2 = " and a.acu_tipcp > 0 "
        End If
        ' "order by 3 desc, 1" puts the newest request date first, then sorts by the 10-character
        ' id. RefrescaGrid2 and GeneraReemplazaComprobante read the column names cedruc,
        ' anticipo_viatico and num_solicitud_autorizacion, so renaming them breaks those lookups.
        sql = "select substring(a.empleado_id,1,10) as cedruc, b.descrip as empleado,
        a.fecha_registro_solicitud, a.descripcion_actividades, a.anticipo_viatico, 
        a.sig_tipcp||' '||a.acu_tipcp as cpbte,
        a.sig_tipcp, a.acu_tipcp, a.num_solicitud_autorizacion 
        from viaticos.viatico a
        left join rodatper b on a.empleado_id = b.cedruc 
        where a.anticipo_viatico > 0  
        and date_part('year', a.fecha_registro_solicitud) = " & vgAnio & " " & sqlWhere & sqlWhere2 & "
        order by 3 desc, 1"
        RsSql = Bdd.RetornaTabla(sql)
        ' With no rows the grid stays unbound and the accept button stays disabled, because
        ' LlenaGrid disabled it at the start.
        If RsSql.Rows.Count > 0 Then
            Me.Grid1.DataSource = RsSql
            Me.CmdAceptar.Enabled = True
        End If
        Call InitGrid(Me.Grid1)
        Call Me.RefrescaGrid2()
    End Sub
    Private Sub InitGrid(ByVal ObjGrid As DataGridView)
        Dim nAnchoCuenta As Integer = 100
        If vgCodSistema <> 1 Then
            nAnchoCuenta = 0
        End If

        ' Each header entry matches, by position, one of the nine query columns. The last three
        ' have width 0, so they are hidden while their values can still be read by name.
        vgHeader = {{90, "CEDULA", "S"},
                    {280, "NOMBRE", "S"},
                    {100, "FECHA SOLICITUD", "S"},
                    {280, "DESCRIPCION", "S"},
                    {80, "MONTO ANTICIPO", "N2"},
                    {70, "CPBTE.", "S"},
                    {0, "sig_Tipcp", "N0"},
                    {0, "acu_tipcp", "N0"},
                    {0, "solicitud_id", "S"}}
        Call Funciones.InitGrid(ObjGrid, vgHeader, 0, 0, 0, 0)
    End Sub

    Private Sub Grid1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.RowEnter
        ' The index comes from the event because, while RowEnter fires, the selection may still
        ' point at the previous row.
        Call RefrescaGrid2(e.RowIndex)
    End Sub
    Private Sub RefrescaGrid2(Optional ByVal nRow As Integer = -1)
        Try
            ' With no row entered or selected, the proposed entry is left as it is.
            If nRow < 0 AndAlso Me.Grid1.SelectedCells.Count = 0 Then Exit Sub
            ' When no index is given, the row of the first selected cell is used.
            If nRow < 0 Then nRow = Me.Grid1.SelectedCells(0).RowIndex
            Dim sNumSolicitud As String = Me.Grid1.Rows(nRow).Cells("num_solicitud_autorizacion").Value.ToString.Trim
            Dim sCedruc As String = Me.Grid1.Rows(nRow).Cells("cedruc").Value.ToString.Trim
            ' This value is passed to a Double parameter. A DBNull here fails the conversion, and
            ' the Catch shows that as a message.
            Dim nMontoAnticipo As Object = Me.Grid1.Rows(nRow).Cells("anticipo_viatico").Value
            Call LlenaGridCp(sNumSolicitud, sCedruc, nMontoAnticipo)

        Catch ex As Exception
            Call Mensajes(ex.Message, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Rows(0) is read without checking the row count, so a request id that matches no row raises
    ''' an error; RefrescaGrid2 catches it.
    ''' </summary>
    Private Sub LlenaGridCp(ByVal sIdSolicitud As String, ByVal sCedRuc As String, ByVal nMontoAnticipo As Double)
        cad = "select b.descrip as empleado, a.*
        from viaticos.viatico a
        left join rodatper b on a.empleado_id = b.cedruc 
        where a.num_solicitud_autorizacion = '" & sIdSolicitud.Replace("'", "''") & "' "
        RsCad = Bdd.RetornaTabla(cad)

        Dim sEmpleado As String = RsCad.Rows(0)("empleado").ToString.Trim
        Dim sFechaSalida As String = RsCad.Rows(0)("fecha_salida").ToString.Trim
        Dim sFechaLlegada As String = RsCad.Rows(0)("fecha_llegada").ToString.Trim
        Dim sDescripcion As String = RsCad.Rows(0)("descripcion_actividades").ToString.Trim

        ' The result has the form "<empleado>, PARA REGISTRAR EL ANTICIPO DE VIATICO DEL <salida>
        ' AL <llegada> A  <destino1>,<destino2> PARA <ACTIVIDADES>". It becomes the voucher
        ' header's des_cab.
        Dim sCadFinal As String = ""
        sCadFinal = sCadFinal & sEmpleado & ", PARA REGISTRAR EL ANTICIPO DE VIATICO DEL "
        sCadFinal = sCadFinal & sFechaSalida & " AL "
        sCadFinal = sCadFinal & sFechaLlegada & " A  "
        sCadFinal += RetornaNombreDestino(sIdSolicitud) & " PARA "
        sCadFinal = sCadFinal & sDescripcion.Trim.ToUpper


        Dim nCtaAnticiposEmpleados, nCtaBanco As String
        Dim nTotDeb As Double = 0
        Dim nTotCre As Double = 0

        Dim sCtaCte As String = ""

        Me.Grid2.DataSource = Nothing
        Me.Grid2.Rows.Clear()
        ' A 10-character id is extended with "001" to 13 characters. That longer form is searched
        ' for inside account codes and stored as cedruc. GeneraReemplazaComprobante applies the
        ' same rule, so the two must stay aligned.
        If sCedRuc.Trim.Length = 10 Then
            sCedRuc = sCedRuc & "001"
        End If
        Dim sCedulaSolicita As String = sCedRuc
        Me.TxtDebe.Text = "0.00"
        Me.TxtHaber.Text = "0.00"

        Me.TxtRemplazar.Text = "0"
        Me.ChkRemplazar.Checked = False

        ' With an empty id, Grid2 stays empty and the totals show 0.00. The accept button keeps
        ' whatever state LlenaGrid gave it.
        If Len(Trim(sCedulaSolicita)) = 0 Then
            Me.Grid2.Visible = True
            Exit Sub
        End If

        sCtaCte = ""
        ' The advances account depends on the employee. The bank account is the first cuentaco row
        ' flagged ctapag = 1, and its checking number comes back through the ByRef sCtaCte.
        nCtaAnticiposEmpleados = RetornaCuentasParaAnticiposSueldos112(sCedulaSolicita).ToString.Trim
        nCtaBanco = RetornaCuentasParaAnticiposSueldos111(sCtaCte).ToString.Trim

        Dim nLinea As Integer = 0
        With Me.Grid2
            ' Each line is added only when its account was found. If one account is missing, the
            ' totals no longer match and accepting is disabled below.
            If Len(Trim(nCtaAnticiposEmpleados)) > 0 Then
                .Rows.Add()
                nLinea = .RowCount - 1
                .Rows(nLinea).Cells("cuenta").Value = nCtaAnticiposEmpleados
                .Rows(nLinea).Cells("nombre").Value = Bdd.RetornaNombreCuentaContable(nCtaAnticiposEmpleados, 0)
                .Rows(nLinea).Cells("debe").Value = nMontoAnticipo
                .Rows(nLinea).Cells("haber").Value = "0.00"
                .Rows(nLinea).Cells("ctacorriente").Value = ""
                nTotDeb = nTotDeb + nMontoAnticipo
            End If
            'BANCO
            If Len(Trim(nCtaBanco)) > 0 Then
                .Rows.Add()
                nLinea = .RowCount - 1
                .Rows(nLinea).Cells("cuenta").Value = nCtaBanco
                .Rows(nLinea).Cells("nombre").Value = Bdd.RetornaNombreCuentaContable(nCtaBanco, 0)
                .Rows(nLinea).Cells("debe").Value = "0.00"
                .Rows(nLinea).Cells("haber").Value = nMontoAnticipo
                .Rows(nLinea).Cells("ctacorriente").Value = sCtaCte
                nTotCre = nTotCre + nMontoAnticipo
            End If
        End With
        ' Headers are applied after the rows are added, so formatting covers the freshly filled
        ' cells.
        vgHeader = {{250, "CUENTA", "S"},
                    {350, "NOMBRE", "S"},
                    {100, "DEBE", "N2"},
                    {100, "HABER", "N2"},
                    {100, "CTA. CTE.", "S"}}
        Call Funciones.InitGrid(Me.Grid2, vgHeader, 0, 0, 0, 0)
        Me.TxtDebe.Text = FormatoNumeroSepara(nTotDeb, 0)
        Me.TxtHaber.Text = FormatoNumeroSepara(nTotCre, 0)
        Me.TxtDescripcion.Text = sCadFinal
        ' Example: both lines of 150.00 give 150 = 150, so accept is enabled. With only the debit
        ' line the totals are 150 against 0, so it is disabled.
        If nTotDeb = nTotCre Then
            Me.CmdAceptar.Enabled = True
        Else
            Me.CmdAceptar.Enabled = False
        End If
    End Sub

    Private Sub Grid1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.CellContentClick

    End Sub

    Private Sub TxtBuscaPor_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscaPor.TextChanged
        ' Each keystroke runs the full query again and rebuilds both grids.
        Call LlenaGrid()
    End Sub

    Private Function RetornaCuentasParaAnticiposSueldos112(ByVal sCedulaSolicita As String)
        Dim nCta As String = ""
        cad = "select cuenta as retorna From coplacta" & _
            " Where " & GetEmp("", 0, 0, "") & " and cuenta like '1.1.2.15%' and cuenta like '%" & sCedulaSolicita.Replace("'", "''") & "%';"
        nCta = Bdd.RetornaUnValor(cad)
        Return nCta
    End Function
    ''' <summary>
    ''' When no row has ctapag = 1, the result is an empty string and sCtaCte is left as the caller
    ''' passed it.
    ''' </summary>
    Private Function RetornaCuentasParaAnticiposSueldos111(ByRef sCtaCte As String)
        Dim nCta As String = ""
        cad = "select cuenta, nrocuent from cuentaco where ctapag = 1;"
        RsDet = Bdd.RetornaTabla(cad)
        If RsDet.Rows.Count > 0 Then
            nCta = RsDet.Rows(0).Item("cuenta")
            sCtaCte = RsDet.Rows(0).Item("nrocuent")
        End If
        Return nCta
    End Function

    Private Sub ChkRemplazar_CheckedChanged(sender As Object, e As EventArgs) Handles ChkRemplazar.CheckedChanged
        ' The replacement number can be typed only while replacement is checked.
        Me.TxtRemplazar.Enabled = Me.ChkRemplazar.Checked
    End Sub

    ''' <summary>
    ''' Destination names are joined with commas and the trailing comma is then cut off, so two
    ''' cities give "A,B". A request with no destinations gives an empty string.
    ''' </summary>
    Private Function RetornaNombreDestino(ByVal sIdSolicitud As String)
        Dim sDestinos As String = ""
        cad = "select b.nombre 
        from viaticos.viatico_destino a
        left join siprocan b on a.ciudad_servicio_id = b.codigo  
        where a.num_solicitud_autorizacion = '" & sIdSolicitud.Replace("'", "''") & "';"
        RsTmp = Bdd.RetornaTabla(cad)
        If RsTmp.Rows.Count > 0 Then
            For iRow As Integer = 0 To RsTmp.Rows.Count - 1
                sDestinos = sDestinos & RsTmp.Rows(iRow)("nombre").ToString.Trim & ","
            Next
            sDestinos = sDestinos.Substring(0, sDestinos.Trim.Length - 1)
        End If
        Return sDestinos
    End Function

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        ' Replacing needs a nonzero voucher number. A confirmation answer of 7 cancels before
        ' anything is written.
        If Me.ChkRemplazar.Checked = True And Val(Me.TxtRemplazar.Text) = 0 Then
            Call Mensajes("Debe digitar el Número de Comprobante", 0)
            Exit Sub
        End If

        If Mensajes("Se Creará/Modificará el Comprobante de Pago, desea continuar", 1) = 7 Then
            Exit Sub
        End If

        Dim iRet As Object = GeneraReemplazaComprobante()
        ' A result of 0 means the generation was stopped by a validation. The list is then kept as
        ' it is so the user can correct the input.
        If iRet = 0 Then
            Exit Sub
        End If
        Me.TxtRemplazar.Text = "0"
        ' After success the request has a voucher number, so reloading the pending list drops it.
        Call LlenaGrid()
    End Sub
    Private Function GeneraReemplazaComprobante()
        ' The selected row must be the same request Grid2 was built for, because the header totals
        ' and description come from the current Grid2 and text boxes.
        Dim nRow As Integer = Me.Grid1.SelectedCells(0).RowIndex
        Dim sNumSolicitud As String = Me.Grid1.Rows(nRow).Cells("num_solicitud_autorizacion").Value.ToString.Trim
        Dim sCedruc As String = Me.Grid1.Rows(nRow).Cells("cedruc").Value.ToString.Trim

        Dim RsMae As DataTable
        Dim sTipCp As String = "CP"
        Dim nAcuCp As Integer = 0
        Dim nReemplaza As Object = IIf(Me.ChkRemplazar.Checked = True, 1, 0)
        ' The voucher period is the month of vgFecha.
        Dim nPeriodo As Integer = Date.Parse(vgFecha).Month

        If sCedruc.Trim.Length = 10 Then
            sCedruc = sCedruc & "001"
        End If
        Dim sCtaCble As String = ""
        Dim nValDebe As Double = 0
        Dim nValHaber As Double = 0
        Dim sPartida As String = ""
        Dim nEstado As Double

        ' Replacing an existing voucher passes three checks in order. No request may already hold
        ' that CP number. The number must exist in cocabmov. Its estado must be below 3, since 3
        ' and above is reported as not modifiable. Only then is the header overwritten.
        If nReemplaza = 1 Then
            nAcuCp = Val(Me.TxtRemplazar.Text)
            'VERIFICA QUE NUMERO/SERIE DE COMPROBANTE YA ESTE UTILIZADO
            cad = "select count(*) as con, max(num_solicitud_autorizacion) as solicitud_id
            from viaticos.viatico 
            where sig_tipcp = '" & sTipCp & "' 
            and acu_tipcp = " & nAcuCp & " "
            RsTmp = Bdd.RetornaTabla(cad)
            Dim nExiste As Double = Val(RsTmp.Rows(0).Item("con"))
            ' Nvl turns a null maximum into an empty string, so Val returns 0 when no request uses
            ' the number.
            Dim nSolicitudId As Double = Val(Nvl(RsTmp.Rows(0).Item("solicitud_id"), ""))

            If nExiste > 0 Then
                Call Mensajes("El comprobante ya está utilizado en la solicitud " & Chr(13) & nSolicitudId & Chr(13) & " Revise por favor", 0)
                Me.TxtRemplazar.Text = "0"
                Return (0)
            End If

            'VERIFICA QUE NO ESTE APROBADO O ANULADO
            cad = "select a.*, b.descrip as n_estado from cocabmov a left join tablas b on a.codemp = b.codemp And b.codigo > 0 And b.codtab = 2 And a.estado = b.codigo where " & GetEmp("a", 0, 0, "") & " 
            And a.sig_tip = '" & sTipCp & "' 
            and a.acu_tip = " & nAcuCp & " "
            RsMae = Bdd.RetornaTabla(cad)
            If RsMae.Rows.Count = 0 Then
                Call Mensajes("No existe el Cpbte Ingresado", 0)
                Return (0)
            End If
            nEstado = Val(RsMae.Rows(0).Item("estado"))
            If nEstado >= 3 Then
                Call Mensajes("El comprobante esta " & RsMae.Rows(0).Item("n_estado").ToString.Trim & ", no se puede modificar, por favor verifique", 0)
                Return (0)
            End If

            ' The header is read again without the join, so the update sends only cocabmov's own
            ' columns.
            cad = "select * from cocabmov where " & GetEmp("", 0, 0, "") & " and sig_tip = '" & sTipCp & "' and acu_tip = " & nAcuCp & "  "
            RsMae = Bdd.RetornaTabla(cad)
            RsMae.Rows(0).Item("des_cab") = Me.TxtDescripcion.Text.Trim
            RsMae.Rows(0).Item("num_com") = 0
            RsMae.Rows(0).Item("tot_deb") = nVal(Me.TxtDebe.Text)
            RsMae.Rows(0).Item("tot_cre") = nVal(Me.TxtHaber.Text)
            RsMae.Rows(0).Item("fec_asi") = vgFechaServer
            RsMae.Rows(0).Item("mod_por") = vgCodUsu
            RsMae.Rows(0).Item("fec_mod") = vgFechaServer
            ' Both paths leave the header in estado 2, the same state the detail lines receive.
            RsMae.Rows(0).Item("estado") = 2
            RsMae.Rows(0).Item("periodo") = nPeriodo
            RsMae.Rows(0).Item("comprom") = 0
            RsMae.Rows(0).Item("cedruc") = sCedruc
            Bdd.Actualizar(RsMae, "cocabmov", "  where " & GetEmp("", 0, 0, "") & " and sig_tip = '" & sTipCp & "' and acu_tip = " & nAcuCp & "  ")

        Else
            ' For a new voucher, an empty query supplies the cocabmov schema. The next CP number
            ' comes from the sequence, and creation fields are filled instead of modification
            ' fields.
            cad = "select * from cocabmov limit 0"
            RsMae = Bdd.RetornaTabla(cad)
            nAcuCp = Bdd.GetSecuenciaComprobante("CP", 0)
            RsMae.Rows.Add()
            RsMae.Rows(0).Item("codemp") = vgEmpresa
            RsMae.Rows(0).Item("anio") = vgAnio
            RsMae.Rows(0).Item("sig_tip") = sTipCp
            RsMae.Rows(0).Item("acu_tip") = nAcuCp
            RsMae.Rows(0).Item("ucodemp") = vgEmpresa
            RsMae.Rows(0).Item("uanio") = vgAnio
            RsMae.Rows(0).Item("des_cab") = Me.TxtDescripcion.Text.Trim
            RsMae.Rows(0).Item("num_com") = 0
            RsMae.Rows(0).Item("tot_deb") = nVal(Me.TxtDebe.Text)
            RsMae.Rows(0).Item("tot_cre") = nVal(Me.TxtHaber.Text)
            RsMae.Rows(0).Item("fec_asi") = vgFechaServer
            RsMae.Rows(0).Item("cre_por") = vgCodUsu
            RsMae.Rows(0).Item("fec_cre") = vgFechaServer
            RsMae.Rows(0).Item("estado") = 2
            RsMae.Rows(0).Item("periodo") = nPeriodo
            RsMae.Rows(0).Item("comprom") = 0
            RsMae.Rows(0).Item("cedruc") = sCedruc
            Bdd.Insertar(RsMae, "cocabmov")
        End If

        RsAdd = Bdd.RetornaTabla("select * from codetmov limit 0")
        ' The existing lines of this voucher are deleted before being written again, so generating
        ' twice does not duplicate them.
        cad = "delete from codetmov where " & GetEmp("", 0, 0, "") & " and sig_tip = '" & sTipCp & "' and acu_tip = " & nAcuCp & " "
        Call Bdd.EjecutarCadena(cad, 0)

        Dim sCtaCorriente As String = ""
        With Me.Grid2
            ' Only lines with a nonzero debit or credit are stored. The grid index becomes both
            ' sec_det and secuuni.
            For i As Integer = 0 To .Rows.Count - 1
                sCtaCble = .Rows(i).Cells("cuenta").Value.ToString.Trim
                nValDebe = Val(.Rows(i).Cells("debe").Value)
                nValHaber = Val(.Rows(i).Cells("haber").Value)
                sCtaCorriente = .Rows(i).Cells("ctacorriente").Value.ToString.Trim
                If Val(nValDebe) > 0 Or Val(nValHaber) > 0 Then
                    RsAdd.Rows.Add()
                    RsAdd.Rows(0).Item("codemp") = vgEmpresa
                    RsAdd.Rows(0).Item("anio") = vgAnio
                    RsAdd.Rows(0).Item("sig_tip") = sTipCp
                    RsAdd.Rows(0).Item("acu_tip") = nAcuCp
                    RsAdd.Rows(0).Item("sec_det") = i
                    RsAdd.Rows(0).Item("vcodemp") = vgEmpresa
                    RsAdd.Rows(0).Item("vanio") = vgAnio
                    RsAdd.Rows(0).Item("vsig_tip") = sTipCp
                    RsAdd.Rows(0).Item("vacu_tip") = nAcuCp
                    RsAdd.Rows(0).Item("cuenta") = sCtaCble
                    RsAdd.Rows(0).Item("val_deb") = nValDebe
                    RsAdd.Rows(0).Item("val_cre") = nValHaber
                    RsAdd.Rows(0).Item("fec_det") = vgFechaServer
                    RsAdd.Rows(0).Item("cod_cli") = sCedruc
                    RsAdd.Rows(0).Item("fec_pos") = vgFechaServer
                    RsAdd.Rows(0).Item("tip_com") = 1
                    RsAdd.Rows(0).Item("cre_por") = vgCodUsu
                    RsAdd.Rows(0).Item("fec_cre") = vgFechaServer
                    RsAdd.Rows(0).Item("des_det") = ""
                    RsAdd.Rows(0).Item("estado") = 2
                    RsAdd.Rows(0).Item("periodo") = nPeriodo
                    RsAdd.Rows(0).Item("asociac") = 1
                    RsAdd.Rows(0).Item("secuuni") = i
                    RsAdd.Rows(0).Item("partida") = sPartida
                    RsAdd.Rows(0).Item("fechafac") = vgFechaServer
                    RsAdd.Rows(0).Item("nroctac") = sCtaCorriente
                    cad = Bdd.Insertar(RsAdd, "codetmov")
                End If
            Next
        End With
        Call Mensajes("Se Creó/Actualizó el comprobante Nro. " & sTipCp & "-" & nAcuCp, 0)
        ' The audit record is written only after the header and the lines have been stored.
        Call Bdd.RegistraAuditoria("cocabmov", sTipCp, nAcuCp, 0, 0)
        'ACTUALIZA VIATICOS
        cad = "update viaticos.viatico set sig_tipcp = '" & sTipCp & "', acu_tipcp = " & nAcuCp & " where num_solicitud_autorizacion = '" & sNumSolicitud.Replace("'", "''") & "' "
        Call Bdd.EjecutarCadena(cad, 0)

        Return (1)
    End Function

    Private Sub ChkVerGenerados_CheckedChanged(sender As Object, e As EventArgs) Handles ChkVerGenerados.CheckedChanged
        ' In the generated view, the accept and replace controls are hidden, so that list can only
        ' be viewed.
        Dim lEsVisible As Boolean = Not Me.ChkVerGenerados.Checked
        Me.CmdAceptar.Visible = lEsVisible
        Me.ChkRemplazar.Visible = lEsVisible
        Me.TxtRemplazar.Visible = lEsVisible
        Me.LblRemplazar.Visible = lEsVisible

        Call Me.LlenaGrid()
    End Sub
End Class
