''' <summary>
''' Edits one budget header row in prcabmov, keyed by sig_tip "PR" and acu_tip, along with its
''' detail lines in prdetmov. CmdNuevo creates the header through InsertaModificaCabecera, and
''' Buscar reloads its fields, grid and button state. Detail lines are picked through the partida
''' search dialog, saved by Agregar and InsertaModificaDetalle, and deleted by BtnQuitarPartida;
''' each of these refreshes the grid through LlenaGrid. The key passes between methods through
''' Txtacu_tip and TxtSigTip. Every method reuses the shared cad, RsAdd, RsDet and RsCad variables,
''' so each query overwrites the previous one. ValidarNroProformas disables CmdNuevo once any "PR"
''' header exists.
''' </summary>
Public Class Pr_Frm_Proforma_Presupuestaria
    ''' <summary>
    ''' Holds the sig_tip used by the header insert and by Buscar; the detail methods read TxtSigTip
    ''' instead, which CmdNuevo and Buscar fill from this value.
    ''' </summary>
    Dim sSigTipAct As String

    Private Sub Pr_Frm_Proforma_Presupuestaria_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        sSigTipAct = "PR"
        ValidarNroProformas()
        ' With the flag at zero, the approve and disapprove permissions are fetched using codes 1
        ' and 2; otherwise creating and editing are hidden.
        If nTieneSistemaPlanPresu = 0 Then
            bAprueba = Bdd.RetornaPerimiteAprobDesaprob("PR", 1, "")
            bDesaprueba = Bdd.RetornaPerimiteAprobDesaprob("PR", 2, "")
        Else
            CmdNuevo.Visible = False
            CmdEditar.Visible = False
        End If
    End Sub

    Private Sub Habilitar(bValorB As Boolean)
        PnlIngresos.Enabled = bValorB
        Dttfec_apr.Enabled = bValorB
        Dttfec_asi.Enabled = bValorB
        Txtnum_com.Enabled = bValorB
        ' The description box uses ReadOnly rather than Enabled, so it takes the inverse of the
        ' flag.
        Txtdes_cab.ReadOnly = Not bValorB
    End Sub

    Private Sub CmdNuevo_Click(sender As Object, e As EventArgs) Handles CmdNuevo.Click
        Call LimpiaObjetosFormulario(Me)

        Habilitar(True)

        TxtSigTip.Text = sSigTipAct
        ' Setting acu_tip to 0 makes InsertaModificaCabecera find no row and insert a new header,
        ' which then becomes number 1; Buscar reloads it and ValidarNroProformas disables New.
        Txtacu_tip.Text = "0"

        InsertaModificaCabecera()
        Buscar(Val(Txtacu_tip.Text))

        ValidarNroProformas()

    End Sub

    ''' <summary>
    ''' Looks up the header by key, inserts it if missing or stamps modification data if found, then
    ''' writes the editable fields on both paths and recomputes the header totals from the detail
    ''' rows.
    ''' </summary>
    Private Sub InsertaModificaCabecera()

        Dim csigtip As String
        Dim nacutip As Double

        csigtip = sSigTipAct
        nacutip = Val(Txtacu_tip.Text)

        cad = "select * from prcabmov where " & GetEmp("", 0, 0, "") & " " &
              "and sig_tip = '" & csigtip & "' " &
              "and acu_tip = " & nacutip & " "

        RsAdd = RetornaTabla(cad)
        If RsAdd.Rows.Count = 0 Then
            ' A missing header is always created as number 1, and the later update and total
            ' queries use that same number.
            nacutip = 1
            RsAdd.Rows.Add()
            RsAdd.Rows(0)("codemp") = vgEmpresa
            RsAdd.Rows(0)("anio") = vgAnio
            RsAdd.Rows(0)("sig_tip") = csigtip
            RsAdd.Rows(0)("acu_tip") = nacutip
            RsAdd.Rows(0)("ucodemp") = vgEmpresa
            RsAdd.Rows(0)("uanio") = vgAnio
            RsAdd.Rows(0)("cre_por") = vgCodUsu
            RsAdd.Rows(0)("fec_cre") = vgFecha
            Insertar(RsAdd, "prcabmov")

            Txtacu_tip.Text = nacutip
        Else
            RsAdd.Rows(0)("fec_mod") = vgFecha
            RsAdd.Rows(0)("mod_por") = vgCodUsu
        End If

        ' These fields are written on both insert and update; estado is reset to 2 on each save,
        ' and periodo takes the month of the approval date, e.g. an approval date in March gives
        ' 3.
        RsAdd.Rows(0)("num_com") = Txtnum_com.Text.Trim
        RsAdd.Rows(0)("des_cab") = Txtdes_cab.Text.Trim
        RsAdd.Rows(0)("fec_asi") = FormatoFecha(Dttfec_asi.Value)
        RsAdd.Rows(0)("fec_apr") = FormatoFecha(Dttfec_apr.Value)
        RsAdd.Rows(0)("estado") = 2
        RsAdd.Rows(0)("periodo") = Month(Dttfec_apr.Value)
        Actualizar(RsAdd, "prcabmov", " where " & GetEmp("", 0, 0, "") & " and sig_tip = '" & csigtip & "' and acu_tip = " & nacutip & " ")
        'realizamos la suma de valores al detalle

        Dim ntotdeb As Double = 0
        Dim ntotcre As Double = 0

        ' Null sums become 0, so a header with no detail lines gets both totals reset to 0; values
        ' are cast and rounded to 2 decimals.
        cad = "select 
        round(cast(case when sum(val_deb) is null then 0 else sum(val_deb) end as numeric(14,6)), 2) as val_deb, 
        round(cast(case when sum(val_cre) is null then 0 else sum(val_cre) end as numeric(14,6)), 2) as vaL_cre
        from prdetmov
        where " & GetEmp("", 0, 0, "") & "
        and sig_tip = '" & csigtip.Replace("'", "''") & "'
        and acu_tip = " & nacutip & " "

        RsDet = RetornaTabla(cad)
        If RsDet.Rows.Count > 0 Then
            ntotdeb = RsDet.Rows(0)("val_deb")
            ntotcre = RsDet.Rows(0)("vaL_cre")
        End If

        ' The totals are stored by a separate update, so they always reflect every detail line,
        ' ignoring the grid's text filter.
        cad = "update prcabmov set tot_deb = " & ntotdeb & ", tot_cre = " & ntotcre & " 
        where " & GetEmp("", 0, 0, "") & " 
        and sig_tip = '" & csigtip & "' 
        and acu_tip = " & nacutip & " "
        EjecutarCadena(cad, 0)

    End Sub

    Private Sub CmdEditar_Click(sender As Object, e As EventArgs) Handles CmdEditar.Click
        ' TxtPk is filled only when Buscar finds a header, so editing needs a loaded record.
        If Val(TxtPk.Text) = 0 Then Exit Sub
        Habilitar(True)
        CmdCancelar.Enabled = True

        Grid1.CurrentCell = Grid1.Item(0, 0)
        Grid1.Rows(0).Selected = True
    End Sub

    Private Sub CmdCancelar_Click(sender As Object, e As EventArgs) Handles CmdCancelar.Click
        Habilitar(False)
        LimpiaIngreso()
    End Sub

    Private Sub CmdGrabar_Click(sender As Object, e As EventArgs) Handles CmdGrabar.Click
        ' Saving also recalculates tot_deb and tot_cre from the current detail lines.
        InsertaModificaCabecera()
        Habilitar(False)
    End Sub

    Private Sub CmdBuscar_Click(sender As Object, e As EventArgs) Handles CmdBuscar.Click
        ' Always loads header number 1.
        Buscar(1)
    End Sub

    ''' <summary>
    ''' The argument is concatenated straight into the SQL text; when no row matches, the text boxes
    ''' keep their previous values, but the grid and button state are still refreshed.
    ''' </summary>
    Private Sub Buscar(sIdPrincial As String)

        Try
            cad = "select a.* 
            from prcabmov a 
            where " & GetEmp("a", 0, 0, "") & " 
            and a.sig_tip = '" & sSigTipAct & "'
            and a.acu_tip = " & sIdPrincial & " "

            RsCad = RetornaTabla(cad)

            If RsCad.Rows.Count > 0 Then
                TxtPk.Text = RsCad.Rows(0)("acu_tip").ToString.Trim
                TxtSigTip.Text = RsCad.Rows(0)("sig_tip").ToString.Trim
                Txtacu_tip.Text = RsCad.Rows(0)("acu_tip").ToString.Trim
                Txtnum_com.Text = RsCad.Rows(0)("num_com").ToString.Trim
                Txtdes_cab.Text = RsCad.Rows(0)("des_cab").ToString.Trim
                ' The date pickers are assigned the trimmed string and rely on Visual Basic's
                ' implicit conversion to a date.
                Dttfec_asi.Value = RsCad.Rows(0)("fec_asi").ToString.Trim
                Dttfec_apr.Value = RsCad.Rows(0)("fec_apr").ToString.Trim
                TxtEstado.Text = RsCad.Rows(0)("estado").ToString.Trim
            End If

            LlenaGrid()
            ValidaEstado()

        Catch ex As Exception
            Mensajes(ex.Message, 0)
        End Try

    End Sub


    Private Sub ValidaEstado()
        If nTieneSistemaPlanPresu <> 0 Then
            CmdAprobar.Visible = False
            CmdDesaprobar.Visible = False
        End If

        CmdEditar.Enabled = True
        ' Estado 3 locks editing, while saves always store 2.
        If Val(TxtEstado.Text) = 3 Then
            CmdEditar.Enabled = False
        End If
    End Sub

    Private Sub BtnBuscarPartidaIng_Click(sender As Object, e As EventArgs) Handles BtnBuscarPartidaIng.Click
        ' The income search passes type 2, and the expense search passes type 1.
        BuscarPartida(2)
    End Sub

    Private Sub BtnBuscarPartidagas_Click(sender As Object, e As EventArgs) Handles BtnBuscarPartidagas.Click
        BuscarPartida(1)
    End Sub

    ''' <summary>
    ''' Shows the search dialog filtered by budget type and reads the chosen account from its Tag,
    ''' where an empty value means nothing was picked; an account already present under the same
    ''' header is rejected.
    ''' </summary>
    Private Sub BuscarPartida(nTipoPres As Integer)
        Dim cPartida As String
        Dim csigtip As String
        Dim nacutip As Double

        TxtTipoPresu.Text = nTipoPres

        My.Forms.Pr_Frm_Buscar_Partida_Presupuestaria.TxtTipoPresu.Text = nTipoPres

        My.Forms.Pr_Frm_Buscar_Partida_Presupuestaria.ShowDialog()

        cPartida = My.Forms.Pr_Frm_Buscar_Partida_Presupuestaria.Tag.ToString.Trim
        My.Forms.Pr_Frm_Buscar_Partida_Presupuestaria.Close()
        If cPartida.Trim.Length = 0 Then
            Exit Sub
        End If

        csigtip = TxtSigTip.Text.Trim
        nacutip = Val(Txtacu_tip.Text)

        cad = "select count(*) as retorna 
        from prdetmov 
        where " & GetEmp("", 0, 0, "") & " 
        and sig_tip = '" & csigtip.Replace("'", "''") & "' 
        and acu_tip = " & nacutip & " 
        and cuenta = '" & cPartida.Replace("'", "''") & "'"
        ' Counts matches by header and account, so each account can appear only once per header
        ' through this path.
        Dim Cuenta = RetornaUnValor(cad)
        If Cuenta > 0 Then
            Mensajes("La partida seleccionada ya existe en la Proforma Presupuestaria", 0)
        Else
            TxtPartida.Text = cPartida
            TxtValorIni.Select()
        End If
    End Sub

    Private Sub TxtPartida_TextChanged(sender As Object, e As EventArgs) Handles TxtPartida.TextChanged
        Dim cCuenta As String
        cCuenta = TxtPartida.Text.Trim
        ' Runs on every change, including the clearing done by LimpiaIngreso.
        TxtNomCue.Text = RetornaNombrePartida(cCuenta)
    End Sub

    Private Sub BtnAgregar_Click(sender As Object, e As EventArgs) Handles BtnAgregar.Click
        Agregar()
    End Sub

    ''' <summary>
    ''' Checks for an account and a nonzero value, saves the line, reloads the grid and clears the
    ''' inputs, then reselects the saved account's row.
    ''' </summary>
    Private Sub Agregar()
        If TxtPartida.Text.Trim.Length = 0 Then
            Mensajes("Debe seleccionar una partida", 0)
            Exit Sub
        End If

        If Val(TxtValorIni.Text) = 0 Then
            Mensajes("Ingrese un valor Inicial", 0)
            Exit Sub
        End If

        InsertaModificaDetalle()
        LlenaGrid()
        ' The account is captured before LimpiaIngreso empties TxtPartida, so that the row can be
        ' found again afterwards.
        Dim cCuenta As String = TxtPartida.Text.Trim


        LimpiaIngreso()

        For nFila As Integer = 0 To Grid1.Rows.Count - 1

            If Grid1.Rows(nFila).Cells("cuenta").Value.ToString.Trim = cCuenta Then
                Grid1.CurrentCell = Grid1.Item(0, nFila)
                Grid1.Rows(nFila).Selected = True
                Exit For
            End If
        Next

        CmdCancelar.Enabled = False

    End Sub

    ''' <summary>
    ''' Inserts or updates one detail line; TxtSecDet decides which, since it is 0 after
    ''' LimpiaIngreso (new line) and holds a row's number after a double-click (update).
    ''' </summary>
    Private Sub InsertaModificaDetalle()
        Dim csigtip As String
        Dim nacutip As Double
        Dim nsecdet As Double
        Dim cCuenta As String
        Dim nValorIni As Double
        Dim nAociac As Double


        csigtip = TxtSigTip.Text
        nacutip = Val(Txtacu_tip.Text)
        nsecdet = Val(TxtSecDet.Text)
        cCuenta = TxtPartida.Text.Trim
        nValorIni = Val(TxtValorIni.Text)
        nAociac = Val(TxtTipoPresu.Text)

        cad = "select * from prdetmov where " & GetEmp("", 0, 0, "") & " " &
              "and sig_tip = '" & csigtip.Replace("'", "''") & "' " &
              "and acu_tip = " & nacutip & " " &
              "and sec_det = " & nsecdet & " " &
              "and cuenta = '" & cCuenta.Replace("'", "''") & "' "
        RsAdd = RetornaTabla(cad)
        If RsAdd.Rows.Count = 0 Then

            cad = "select case when max(sec_det) is null then 0 else max(sec_det) end as retorna from prdetmov  where " & GetEmp("", 0, 0, "") & "  and sig_tip = '" & csigtip.Replace("'", "''") & "'  and acu_tip = " & nacutip & " "
            ' A new line gets the highest sec_det under the header plus one, e.g. existing 1, 2, 4
            ' gives 5, or 1 when none exist.
            nsecdet = RetornaUnValor(cad) + 1

            RsAdd.Rows.Add()
            RsAdd.Rows(0)("codemp") = vgEmpresa
            RsAdd.Rows(0)("anio") = vgAnio
            RsAdd.Rows(0)("sig_tip") = csigtip
            RsAdd.Rows(0)("acu_tip") = nacutip
            RsAdd.Rows(0)("sec_det") = nsecdet
            RsAdd.Rows(0)("ycodemp") = vgEmpresa
            RsAdd.Rows(0)("yanio") = vgAnio
            RsAdd.Rows(0)("ysig_tip") = csigtip
            RsAdd.Rows(0)("yacu_tip") = nacutip
            RsAdd.Rows(0)("cre_por") = vgCodUsu
            RsAdd.Rows(0)("fec_cre") = vgFecha
            RsAdd.Rows(0)("cuenta") = cCuenta
            RsAdd.Rows(0)("asociac") = nAociac

            Insertar(RsAdd, "prdetmov")
        Else
            RsAdd.Rows(0)("fec_mod") = vgFecha
            RsAdd.Rows(0)("mod_por") = vgCodUsu
        End If


        ' Type 2 values go to val_deb, shown as INGRESOS, and other types go to val_cre, shown as
        ' GASTOS; the other column is not touched.
        If nAociac = 2 Then
            RsAdd.Rows(0)("val_deb") = nValorIni
        Else
            RsAdd.Rows(0)("val_cre") = nValorIni
        End If


        RsAdd.Rows(0)("fec_det") = FormatoFecha(Dttfec_apr.Value)
        ' nro_che receives the same budget type as asociac.
        RsAdd.Rows(0)("nro_che") = nAociac
        RsAdd.Rows(0)("estado") = 2
        RsAdd.Rows(0)("periodo") = Month(Dttfec_apr.Value)
        Actualizar(RsAdd, "prdetmov", _
            " where " & GetEmp("", 0, 0, "") & " and sig_tip = '" & csigtip.Replace("'", "''") & "' and acu_tip = " & nacutip & " and sec_det = " & nsecdet & " and cuenta = '" & cCuenta.Replace("'", "''") & "' ")

    End Sub

    ''' <summary>
    ''' Reloads the detail lines for the current header, filtered by a prefix typed in
    ''' TxtBuscarPorAbc, and shows column totals and their difference.
    ''' </summary>
    Private Sub LlenaGrid()

        Dim csigtip As String
        Dim nacutip As Double


        Dim cBusqueda As String
        Dim cCondB As String


        csigtip = TxtSigTip.Text.Trim
        nacutip = Val(Txtacu_tip.Text)
        cBusqueda = TxtBuscarPorAbc.Text.Trim.ToUpper.Replace("'", "''")
        ' The prefix is matched in upper case against either the account name or the account code;
        ' an empty box matches everything.
        cCondB = " and (upper(b.nom_cue) like '" & cBusqueda & "%' or upper(a.cuenta) like '" & cBusqueda & "%')  "

        RepresentaNroRegistros(0)

        cad = "Select a.cuenta, b.nom_cue, a.val_deb, a.val_cre, a.asociac, a.sec_det " &
            "From prdetmov a " &
            "left join prplacta b on a.codemp = b.codemp " &
            "and a.anio = b.anio " &
            "and a.cuenta = b.cuenta " &
            "where " & GetEmp("a", 0, 0, "") & " " &
            "and a.sig_tip = '" & csigtip.Replace("'", "''") & "' " &
            "and a.acu_tip = " & nacutip & " " & cCondB &
            "order by a.asociac desc, a.cuenta "
        RsDet = Bdd.RetornaTabla(cad)
        Grid1.DataSource = RsDet
        If RsDet.Rows.Count > 0 Then
            RepresentaNroRegistros(RsDet.Rows.Count)
        End If
        Dim totdeb As Double = 0
        Dim totcre As Double = 0
        ' These totals are summed from the filtered grid rows, so they can differ from the stored
        ' header totals while a filter is active.
        For Each Fila As DataGridViewRow In Grid1.Rows
            totdeb += Val(Nvl(Fila.Cells("val_deb").Value, 0))
            totcre += Val(Nvl(Fila.Cells("val_cre").Value, 0))
        Next
        Txttot_deb.Text = FormatoNumeroSepara(totdeb, 0)
        Txttot_cre.Text = FormatoNumeroSepara(totcre, 0)
        LblDiferencia.Visible = False
        TxtDiferencia.Visible = False
        ' The difference is rounded to 2 decimals and shown only when nonzero, e.g. 1500 income
        ' and 1200 expenses show 300.
        Dim ndif As Double = Math.Round(totdeb - totcre, 2)
        If ndif <> 0 Then
            TxtDiferencia.Text = FormatoNumeroSepara(ndif, 0)
            LblDiferencia.Visible = True
            TxtDiferencia.Visible = True


        End If
        InitGrid(Grid1)

    End Sub
    Private Sub InitGrid(ByVal ObjGrid As DataGridView)

        ' Each entry gives width, caption and format in the select's column order; asociac and
        ' sec_det get zero width but stay bound for the double-click handler.
        vgHeader = {{370, "PARTIDA", "S"},
                    {360, "DESCRIPCION", "S"},
                    {90, "INGRESOS", "N2"},
                    {90, "GASTOS", "N2"},
                    {0, "asociac", "N0"},
                    {0, "sec_det", "N0"}}
        Call Funciones.InitGrid(ObjGrid, vgHeader, 7, 0, 0, 0)


    End Sub

    Private Sub Grid1_DoubleClick(sender As Object, e As EventArgs) Handles Grid1.DoubleClick
        ' Loading a row is ignored while CmdSalir is enabled.
        If CmdSalir.Enabled = True Then Exit Sub
        If Grid1.CurrentRow Is Nothing Then Exit Sub
        TxtSecDet.Text = Val(Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("sec_det"))
        TxtPartida.Text = Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("cuenta")
        TxtNomCue.Text = Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("nom_cue")
        TxtTipoPresu.Text = Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("asociac")

        ' The value is read from the same column InsertaModificaDetalle writes for that type.
        If Val(TxtTipoPresu.Text) = 2 Then
            TxtValorIni.Text = Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("val_deb")
        Else
            TxtValorIni.Text = Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("val_cre")
        End If

        TxtValorIni.Select()
    End Sub

    Private Sub BtnQuitarPartida_Click(sender As Object, e As EventArgs) Handles BtnQuitarPartida.Click
        If TxtPartida.Text.Trim.Length = 0 Then
            Mensajes("Debe seleccionar una partida", 0)
            Exit Sub
        End If
        Dim csigtip As String
        Dim nacutip As Double
        Dim nsecdet As Double
        Dim cCuenta As String
        csigtip = TxtSigTip.Text.Trim
        nacutip = Val(Txtacu_tip.Text)
        nsecdet = Val(TxtSecDet.Text)
        cCuenta = TxtPartida.Text.Trim

        ' The delete keys on sec_det only, so TxtSecDet must hold the row's number; the header
        ' totals change only on the next InsertaModificaCabecera.
        cad = "delete from prdetmov where " & GetEmp("", 0, 0, "") & " and sig_tip = '" & csigtip.Replace("'", "''") & "' and acu_tip = " & nacutip & " and sec_det = " & nsecdet & " "
        EjecutarCadena(cad, 0)

        LlenaGrid()
        LimpiaIngreso()

        CmdCancelar.Enabled = False

    End Sub

    Private Sub LimpiaIngreso()
        TxtPartida.Text = ""
        TxtNomCue.Text = ""
        TxtValorIni.Text = 0
        TxtTipoPresu.Text = 0
        ' Resetting sec_det to 0 makes the next save insert a new line.
        TxtSecDet.Text = 0

    End Sub

    Private Sub ValidarNroProformas()


        ' Counts every "PR" header under the company filter; any count above zero disables New,
        ' and nothing here re-enables it.
        cad = "select count(*) as retorna from prcabmov where " & GetEmp("", 0, 0, "") & " and sig_tip = 'PR' "
        Dim Cuenta = RetornaUnValor(cad)
        If Cuenta > 0 Then
            CmdNuevo.Enabled = False
            Exit Sub
        End If

    End Sub

    Private Sub CmdDesaprobar_Click(sender As Object, e As EventArgs) Handles CmdDesaprobar.Click
        Dim csigtip As String
        Dim nacutip As Double
        csigtip = TxtSigTip.Text.Trim
        nacutip = Val(Txtacu_tip.Text)

        ' The status change is made by AprobarProforma or DesaprobarProforma, and header 1 is then
        ' reloaded to refresh the fields and buttons.
        DesaprobarProforma(csigtip, nacutip)
        Buscar(1)

    End Sub

    Private Sub CmdAprobar_Click(sender As Object, e As EventArgs) Handles CmdAprobar.Click
        Dim csigtip As String
        Dim nacutip As Double
        csigtip = TxtSigTip.Text.Trim
        nacutip = Val(Txtacu_tip.Text)

        AprobarProforma(csigtip, nacutip)
        Buscar(1)
    End Sub

    Private Sub CmdImprimir_Click(sender As Object, e As EventArgs) Handles CmdImprimir.Click
        If Val(Txtacu_tip.Text) = 0 Then Exit Sub

        ' The report string is a fixed prefix plus the header number, e.g. header 1 gives "227#1".
        vgCadenaReportes = "227#" & Val(Txtacu_tip.Text) & ""
        Imprimir(vgCadenaReportes)

    End Sub

    Private Sub Grid1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.CellContentClick

    End Sub

    Private Sub TxtValorIni_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtValorIni.KeyDown
        ' Enter in the value box saves the line, just like BtnAgregar does.
        If e.KeyCode = Keys.Enter Then
            Agregar()
        End If
    End Sub

    Private Sub TxtValorIni_TextChanged(sender As Object, e As EventArgs) Handles TxtValorIni.TextChanged

    End Sub

    Private Sub TxtBuscarPorAbc_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscarPorAbc.TextChanged
        ' Each keystroke re-queries the database and rebuilds the grid.
        LlenaGrid()
    End Sub
End Class
