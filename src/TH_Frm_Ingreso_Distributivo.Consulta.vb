' Loads, browses, saves and prints a distributivo header from ro_distributivo_cab, then sets which
' actions are allowed by its state and by the mode in nParametro. The search dialog and the
' navigation buttons put a code in TxtPk and call ConsultarDatos. ConsultarDatos fills the fields,
' refills both filter combos and the grid, and finally calls VerificaEstado to enable or show
' buttons. Grabar either inserts a new header or stamps the modifier, then writes the edited
' fields. The methods share module-level state: cad, RsAdd, RsCon, vgRegistroMin/vgRegistroMax and
' nParametro.
Imports Npgsql

Partial Public Class TH_Frm_Ingreso_Distributivo
    Inherits PrilaTor.FrmClase

    Private Sub Buscar()
        ' The dialog gets the current mode through its parameter box and returns the picked code
        ' in its Tag.
        Dim NewBus As TH_Frm_Ingreso_Distributivo_Buscar = New TH_Frm_Ingreso_Distributivo_Buscar
        NewBus.TxtParametro.Text = nParametro
        NewBus.ShowDialog()
        Dim nId = NewBus.Tag
        NewBus.Close()

        ' A Tag of 0 means nothing was picked, so the form keeps the record already shown.
        If nId = 0 Then
            Exit Sub
        End If

        TxtPk.Text = nId
        ConsultarDatos(TxtPk.Text)
    End Sub

    Private Sub CmdImprimir_Click(sender As Object, e As EventArgs) Handles CmdImprimir.Click
        Dim cadena As String = ""

        ' With a filter unchecked, an empty unit string and regimen 0 are sent.
        If ChkFiltraUG.Checked Then
            cadena = CmbFiltraUG.SelectedValue.ToString.Trim
        End If

        Dim cta_id = 0
        If ChkFiltraRegimen.Checked Then
            cta_id = Val(CmbFiltraRegimen.SelectedValue.ToString.Trim)
        End If

        ' Report parameters are joined with "#". For example, code 5 with no unit filter and
        ' regimen 3 gives "433#5##3".
        vgParametrosRep = "433" & "#" & Val(Txtcodigo_dist.Text) & "#" & cadena & "#" & cta_id & ""

        Call Imprimir(vgParametrosRep)
    End Sub

    Private Sub CmdAprobar_Click(sender As Object, e As EventArgs) Handles CmdAprobar.Click
    End Sub

    Private Sub CmdInicio_Click(sender As Object, e As EventArgs) Handles CmdInicio.Click
        TxtPk.Text = vgRegistroMin
        ConsultarDatos(vgRegistroMin)
    End Sub

    Private Sub CmdIzquierda_Click(sender As Object, e As EventArgs) Handles CmdIzquierda.Click
        ' Steps from the code on screen, not from TxtPk, and clamps at the lowest code. With code
        ' 1 and minimum 1 it reloads 1.
        Dim id = Val(Txtcodigo_dist.Text)
        id = id - 1
        If id < vgRegistroMin Then
            id = vgRegistroMin
        End If

        TxtPk.Text = id
        ConsultarDatos(id)
    End Sub

    Private Sub CmdDerecha_Click(sender As Object, e As EventArgs) Handles CmdDerecha.Click
        ' Same stepping upward, clamped at vgRegistroMax.
        Dim id = Val(Txtcodigo_dist.Text)
        id = id + 1
        If id > vgRegistroMax Then
            id = vgRegistroMax
        End If

        TxtPk.Text = id
        ConsultarDatos(id)
    End Sub

    Private Sub CmdFinal_Click(sender As Object, e As EventArgs) Handles CmdFinal.Click
        TxtPk.Text = vgRegistroMax
        ConsultarDatos(vgRegistroMax)
    End Sub

    Private Sub Grabar()
        Dim codigo_dist = Val(Txtcodigo_dist.Text)
        Dim nro_reforma = 0

        cad = "select * from ro_distributivo_cab where codigo_dist = " & codigo_dist & " "
        RsAdd = RetornaTabla(cad)

        If RsAdd.Rows.Count = 0 Then
            cad = "select case when max(codigo_dist) is null then 0 else max(codigo_dist) end as retorna from ro_distributivo_cab"
            ' The new code is the table maximum plus one. With a maximum of 12 the new header gets
            ' 13, and an empty table gives 1.
            codigo_dist = RetornaUnValor(cad) + 1
            ' Only mode 2 numbers reforms: the highest nro_reforma among reform rows plus one.
            ' Other modes store 0.
            If nParametro = 2 Then
                'Si es reforma, nro de reforma
                cad = "select case when max(nro_reforma) is null then 0 else max(nro_reforma) end as retorna from ro_distributivo_cab where reforma = 1"
                nro_reforma = RetornaUnValor(cad) + 1
            End If
            RsAdd.Rows.Add()
            RsAdd.Rows(0)("codigo_dist") = codigo_dist
            RsAdd.Rows(0)("anio") = vgAnio
            RsAdd.Rows(0)("cre_por") = vgCodUsu
            RsAdd.Rows(0)("fec_cre") = vgFechaServer
            RsAdd.Rows(0)("nro_reforma") = nro_reforma
            ' The insert writes only the key and audit fields. The editable fields below reach the
            ' row through the Actualizar call for both new and existing headers.
            Insertar(RsAdd, "ro_distributivo_cab")

            Txtcodigo_dist.Text = codigo_dist
            TxtPk.Text = codigo_dist
        Else
            RsAdd.Rows(0)("mod_por") = vgCodUsu
            RsAdd.Rows(0)("fec_mod") = vgFechaServer
        End If

        RsAdd.Rows(0)("fecha") = FormatoFecha(Dttfecha.Value)
        RsAdd.Rows(0)("sbu") = Val(TxtSBU.Text.Trim)
        RsAdd.Rows(0)("observacion") = TxtObservacion.Text.Trim
        ' Each save puts the header back to state 2, created and in process.
        RsAdd.Rows(0)("aprobado") = 2

        RsAdd.Rows(0)("reforma") = IIf(nParametro = 2, 1, 0)

        Actualizar(RsAdd, "ro_distributivo_cab", "where codigo_dist = " & codigo_dist & " ")

    End Sub

    Private Sub ConsultarDatos(nId As Double)
        CmdEditar.Enabled = True
        ' Resetting the state to 0 first means a code with no row is treated as unapproved by
        ' VerificaEstado.
        TxtEstado.Text = 0

        cad = "select a.*
        from ro_distributivo_cab a
        where a.codigo_dist = " & nId & "  "
        RsCon = RetornaTabla(cad)
        If RsCon.Rows.Count > 0 Then
            TxtEstado.Text = RsCon.Rows(0)("aprobado")
            Txtcodigo_dist.Text = RsCon.Rows(0)("codigo_dist")
            Txtanio.Text = RsCon.Rows(0)("anio")
            Dttfecha.Value = RsCon.Rows(0)("fecha")
            TxtSBU.Text = RsCon.Rows(0)("sbu").ToString
            TxtObservacion.Text = RsCon.Rows(0)("observacion").trim
            ' Closed flags are read as numbers, and any non-zero value counts as closed.
            ChkCerradoTTHH.Checked = Val(RsCon.Rows(0)("cerrado_tthh")) <> 0
            ChkCerradoPresu.Checked = Val(RsCon.Rows(0)("cerrado_presu")) <> 0
            Txtnro_reforma.Text = Val(RsCon.Rows(0)("nro_reforma"))
            ChkReforma.Checked = IIf(RsCon.Rows(0)("reforma") = 0, False, True)
            TxtAprobado_ref.Text = Val(RsCon.Rows(0)("aprobado_ref"))
        End If

        ' The combos, grid and button states are refreshed even when no header row was found.
        LlenaComboUGestion()
        LlenaComboRegimen()
        LlenaGrid()
        VerificaEstado()
    End Sub

    Private Sub VerificaEstado()

        ' State 3 locks editing, approval and returning to budget, whatever the mode.
        If Val(TxtEstado.Text) = 3 Then
            '1 = Aprobado 0 = Cancelado, 2=creado en proceso 3=aprobado de distributivo
            CmdEditar.Enabled = False
            BtnAprobar.Enabled = False
            BtnDevolverPresu.Enabled = False
        Else
            CmdEditar.Enabled = True
            BtnAprobar.Enabled = True
            BtnDevolverPresu.Enabled = True
            BtnCerrarDistributivo.Enabled = True
            If nParametro = 2 Then
                BtnCerrarDistributivo.Enabled = False
            End If
            ' A header closed by TTHH cannot be edited or closed again in this branch.
            If ChkCerradoTTHH.Checked = True Then
                'Si ya se cerró el distributivo no se debe permitir modificar datos
                CmdEditar.Enabled = False
                BtnCerrarDistributivo.Enabled = False
            End If

            BtnAprobar.Visible = False
            BtnDevolverPresu.Visible = False
            ' In mode 0 the approve and return buttons appear only after the budget side has
            ' closed the header.
            If nParametro = 0 Then
                'Si ya se cerró desde TTHH se puede aprobar o devolver a TTHH en 0 consulta
                If ChkCerradoPresu.Checked = True Then
                    BtnDevolverPresu.Visible = True
                    BtnAprobar.Visible = True
                End If
            End If

            If nParametro = 1 Then
                ' Mode 1 re-enables closing even after a TTHH close, unless budget has already
                ' closed it.
                BtnCerrarDistributivo.Enabled = True
                If ChkCerradoPresu.Checked = True Then
                    'Si ya se cerró desde presupuesto ya no se permite devolver a talento humano
                    BtnDevolverTTHH.Enabled = False
                    BtnBuscarPartida.Enabled = False
                    BtnCerrarDistributivo.Enabled = False
                End If
            End If

            ' In mode 2 the approve button is always shown, while closing stays disabled from the
            ' check above.
            If nParametro = 2 Then
                'tercera opcion: cerrado de hoja en reforma
                BtnAprobar.Visible = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns 1 when no position id in rodatper is held by more than one row. Otherwise it shows
    ''' the duplicated ids with their names and returns 0. It uses the shared cad variable.
    ''' </summary>
    Private Shared Function VerificaDuplicados()
        Dim cadMensajes = ""
        cad = "select a.crg_id, b.nombre
        from rodatper a
        left join rocargos b on a.crg_id = b.crg_id
        where a.crg_id > 0
        group by 1, 2
        having count(*) > 1
        order by 1;"
        Dim rs As DataTable

        rs = RetornaTabla(cad)
        If rs.Rows.Count > 0 Then
            For i As Integer = 0 To rs.Rows.Count - 1
                cadMensajes = cadMensajes & rs.Rows(i)("crg_id").ToString.Trim & " - " & rs.Rows(i)("nombre").ToString.Trim & vbCr
            Next
        End If

        If cadMensajes.Trim.Length > 0 Then
            Mensajes("Existen Cargos asignados a más de un Empleado" & vbCr & cadMensajes, vbOKOnly)
            Return 0
        End If


        Return 1
    End Function

    Private Sub LlenaComboUGestion()
        ' Grouping gives one entry per department and unit pair for the current year and header.
        ' The department value is what CmdImprimir sends as the unit filter.
        cad = "select departamento||' - '||u_gestion as nombre, departamento as codigo
        from ro_distributivo
        where anio = " & vgAnio & " 
        and codigo_dist = " & Val(Txtcodigo_dist.Text) & " 
        group by 1, 2
        order by 1"
        Dim rs As DataTable

        rs = RetornaTabla(cad)

        'inicializar el combo
        CmbFiltraUG.DataSource = rs
        CmbFiltraUG.DisplayMember = "nombre"
        CmbFiltraUG.ValueMember = "codigo"
    End Sub

    Private Sub LlenaComboRegimen()
        ' Lists the distinct regimens of the header's detail rows. Their code is sent as the
        ' regimen filter when printing.
        cad = "select regimen as nombre, cod_regimen as codigo
        from ro_distributivo
        where anio = " & vgAnio & "
        and codigo_dist = " & Val(Txtcodigo_dist.Text) & "
        group by 1, 2
        order by 1"
        Dim rs As DataTable

        rs = RetornaTabla(cad)

        'inicializar el combo
        CmbFiltraRegimen.DataSource = rs
        CmbFiltraRegimen.DisplayMember = "nombre"
        CmbFiltraRegimen.ValueMember = "codigo"
    End Sub

End Class
