''' <summary>
''' Maintains one kind of budget movement: a commitment with a header row in prcabmov and detail
''' lines in prdetmov, always under the type code held in sSigTipAct. Buscar is the central step. It
''' loads a header by number and fills the fields, then runs ValidaEstado, LlenaGrid and
''' VerificaEnProceso in that order, and each of these adjusts the action buttons from the state,
''' the line totals and any pending follow-up movement. Creating and saving both go through
''' InsertaModificaCabeceraNormal, which inserts or updates the header and then recomputes its
''' totals from the lines. Lines are added through Agregar and InsertaModificaDetalleNormal. Most
''' actions end by calling Buscar again so the screen matches the database, and the methods share
''' the variables cad, RsAdd, RsDet and RsTmp.
''' </summary>
Public Class Pr_Frm_Compromisos
    ''' <summary>
    ''' Type code for every header this form creates, loads or duplicates; set once on load and used
    ''' to rebuild the key of new and copied records.
    ''' </summary>
    Dim sSigTipAct As String
    Dim nPosicionY = 201
    ''' <summary>
    ''' Load fixes the type to "CO" before anything else, because the permission lookups,
    ''' MinMaxTabla and later searches all read it.
    ''' </summary>
    Private Sub Pr_Frm_Compromisos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        sSigTipAct = "CO"
        TxtSigTip.Text = sSigTipAct
        ' The second argument selects which permission is read: 1 for approving and 2 for
        ' disapproving, both for this type.
        bAprueba = Bdd.RetornaPerimiteAprobDesaprob(sSigTipAct, 1, "")
        bDesaprueba = Bdd.RetornaPerimiteAprobDesaprob(sSigTipAct, 2, "")

        Call Bdd.MinMaxTabla("prcabmov", "acu_tip", sSigTipAct)
        ' Fills the contract-type combo from catalogue 57; Buscar later selects an item by its
        ' description text, and saving reads SelectedValue.
        Funciones.CargarCombos(CmbTipoContrato, 57, 0, "", 0, 0)

    End Sub
    ''' <summary>
    ''' A reply of 7 to the confirmation returns the form to read-only and creates nothing; any
    ''' other reply clears the form and immediately inserts an empty header.
    ''' </summary>
    Private Sub CmdNuevo_Click(sender As Object, e As EventArgs) Handles CmdNuevo.Click
        If Funciones.Mensajes("Desea generar un nuevo Compromiso ?", 1) = 7 Then
            Call HabilitarClass(False)
            Exit Sub
        End If

        ' Numeric key fields are reset to 0 instead of blank so that later Val calls read them as
        ' zero.
        Call Funciones.LimpiaObjetosFormulario(Me)
        LblEstado.Text = ""
        TxtEstado.Text = "0"
        TxtSig_tipCE.Text = ""
        TxtAcu_tipCE.Text = 0
        PnlCEAsociado.Visible = False
        Txtsig_tip1.Text = ""
        Txtacu_tip1.Text = 0
        CntAnulaLiquida.Visible = False

        TxtDepartam.Text = 0
        Txtsolicita.Text = 0
        TxtAdmin_contrato.Text = ""

        TxtDepartam_nombre.Text = ""
        Txtsolicita_nombre.Text = ""
        TxtAdmin_contrato_nombre.Text = ""
        ChkDesagrupar.Checked = False

        TxtSigTip.Text = sSigTipAct

        ' With TxtPk at "0" and Txtacu_tip cleared, InsertaModificaCabeceraNormal finds no header
        ' and inserts one with a new sequence number, so the record exists in the database before
        ' the user types anything.
        TxtPk.Text = "0"
        BtnBuscaCertificacion.Text = "Asociar CE"

        Call InsertaModificaCabeceraNormal()
        Call Habilitar(True)


    End Sub
    ''' <summary>
    ''' Editing only applies to a loaded record; TxtPk stays at 0 when nothing is loaded.
    ''' </summary>
    Private Sub CmdEditar_Click(sender As Object, e As EventArgs) Handles CmdEditar.Click
        If Val(TxtPk.Text) = 0 Then Exit Sub

        Call Habilitar(True)
    End Sub
    ''' <summary>
    ''' Saving locks the form, writes the header (which sets estado back to 2), reruns MinMaxTabla
    ''' for this type, and reloads through Buscar so the state-dependent buttons are recomputed.
    ''' </summary>
    Private Sub CmdGrabar_Click(sender As Object, e As EventArgs) Handles CmdGrabar.Click
        Call Habilitar(False)
        Call InsertaModificaCabeceraNormal()

        Call Bdd.MinMaxTabla("prcabmov", "acu_tip", sSigTipAct)

        Call Buscar(Val(Txtacu_tip.Text))
    End Sub
    ''' <summary>
    ''' Reloading the current number from the database throws away unsaved edits on screen; a header
    ''' already inserted by CmdNuevo stays in the table.
    ''' </summary>
    Private Sub CmdCancelar_Click(sender As Object, e As EventArgs) Handles CmdCancelar.Click
        Call Habilitar(False)
        Grid1.Enabled = True

        Call LimpiaIngreso()
        Call Buscar(Val(Txtacu_tip.Text))
    End Sub
    ''' <summary>
    ''' The number is kept as text and converted when passed on; the third argument to
    ''' AprobarCompromisoNew is always 0 here, and the reload shows whatever state the call left
    ''' behind.
    ''' </summary>
    Private Sub CmdAprobar_Click(sender As Object, e As EventArgs) Handles CmdAprobar.Click
        Dim sSigTip As String
        Dim nAcuTip As String

        If Val(TxtPk.Text) = 0 Then Exit Sub

        sSigTip = TxtSigTip.Text.Trim
        nAcuTip = Txtacu_tip.Text

        AprobarCompromisoNew(sSigTip, nAcuTip, 0)

        Call Buscar(nAcuTip)
    End Sub
    Private Sub CmdDesaprobar_Click(sender As Object, e As EventArgs) Handles CmdDesaprobar.Click
        Dim sSigTip As String
        Dim nAcuTip As String

        If Val(TxtPk.Text) = 0 Then Exit Sub

        sSigTip = TxtSigTip.Text.Trim
        nAcuTip = Txtacu_tip.Text

        DesaprobarCompromiso(sSigTip, nAcuTip)

        Call Buscar(nAcuTip)

    End Sub
    ''' <summary>
    ''' The search dialog returns the chosen number in its Tag; an empty or non-numeric Tag becomes
    ''' 0 through Val, and nothing is loaded.
    ''' </summary>
    Private Sub CmdBuscar_Click(sender As Object, e As EventArgs) Handles CmdBuscar.Click
        Dim nNumero As Double

        Pr_Frm_Buscar_Movimiento_Presupuestario.TxtSig_Tip.Text = sSigTipAct
        Pr_Frm_Buscar_Movimiento_Presupuestario.ShowDialog()
        nNumero = Val(Pr_Frm_Buscar_Movimiento_Presupuestario.Tag)
        Pr_Frm_Buscar_Movimiento_Presupuestario.Close()
        If nNumero = 0 Then Exit Sub

        Call Buscar(nNumero)
    End Sub
    ''' <summary>
    ''' Builds a "#"-separated request of report code, type, number and report type, for example
    ''' "205#CO#15#0". The report code becomes 213 for one company identifier, and the report type
    ''' becomes 1 for another.
    ''' </summary>
    Private Sub CmdImprimir_Click(sender As Object, e As EventArgs) Handles CmdImprimir.Click
        Dim nCodRepo As Integer
        Dim sRuc As Object
        Dim nTipoReporte As Integer
        If Val(TxtPk.Text) = 0 Then Exit Sub

        nCodRepo = 205

        sRuc = Funciones.RetornaRucEmpresa()
        If sRuc = "0999999990001" Then nCodRepo = 213

        nTipoReporte = 0
        sRuc = Funciones.RetornaRucEmpresa()
        If sRuc = "1799999990001" Then nTipoReporte = 1

        vgCadenaReportes = nCodRepo & "#" & TxtSigTip.Text.Trim & "#" & Val(Txtacu_tip.Text) & "#" & nTipoReporte
        Funciones.Imprimir(vgCadenaReportes)
    End Sub
    ''' <summary>
    ''' Liquidar loads the new movement when one is returned, and MinMaxTabla is then rerun for this
    ''' type.
    ''' </summary>
    Private Sub BtnLiquidar_Click(sender As Object, e As EventArgs) Handles BtnLiquidar.Click
        If Funciones.Mensajes("Desea Liquidar el Compromiso?", 1) = 7 Then Exit Sub

        Liquidar()
        Call Bdd.MinMaxTabla("prcabmov", "acu_tip", sSigTipAct)
    End Sub
    ''' <summary>
    ''' Duplicates the loaded commitment, header and lines, under a new number, then resets the copy
    ''' so it starts as a new unlinked record in state 2.
    ''' </summary>
    Private Sub BtnDuplicar_Click(sender As Object, e As EventArgs) Handles BtnDuplicar.Click
        Dim sSigTip As String
        Dim nAcuTip As String

        If Val(TxtPk.Text) = 0 Or Grid1.Rows.Count = 0 Then Exit Sub
        If Funciones.Mensajes("Desea duplicar el Compromiso?", 1) = 7 Then Exit Sub

        sSigTip = sSigTipAct
        nAcuTip = Val(Txtacu_tip.Text)

        Dim nSecuen
        Dim sCampos

        ' The new number is drawn once and used for both the header copy and the line copies, so
        ' they stay linked.
        nSecuen = Bdd.RetornaSecuencia(sSigTip)

        sCampos = Bdd.RetornaCamposTabla("prcabmov")
        ' sCampos is placed between the insert target and a WHERE clause, so it must supply the
        ' column list and the select part. The Replace swaps the acu_tip column for the new number
        ' as an alias, so it only matches when acu_tip sits between two commas in that text.
        sCampos = sCampos.ToString.Replace(",acu_tip,", "," & nSecuen.ToString & " as acu_tip ,")

        cad = "insert into prcabmov " & sCampos & " where  " & Funciones.GetEmp("", 0, 0, "") & " and sig_tip = '" & sSigTip & "' and acu_tip = " & nAcuTip & "  "
        Call Bdd.EjecutarCadena(cad, 0)

        sCampos = Bdd.RetornaCamposTabla("prdetmov")
        sCampos = sCampos.ToString.Replace(",acu_tip,", "," & nSecuen.ToString & " as acu_tip ,")


        cad = "insert into prdetmov " & sCampos & " where  " & Funciones.GetEmp("", 0, 0, "") & " and sig_tip = '" & sSigTip & "' and acu_tip = " & nAcuTip & "  "
        Call Bdd.EjecutarCadena(cad, 0)

        Dim sFecha = Funciones.FormatoFecha(Now)

        ' The copied header gets the current user and server date as creator, clears modification
        ' data, and clears its links to other movements (sig_tip1/acu_tip1) and to a certification
        ' (sig_tipce/acu_tipce).
        cad = "update prcabmov set cre_por = '" & vgCodUsu & "', fec_cre = '" & vgFechaServer & "', mod_por = '', fec_mod = '', estado = 2, sig_tip1 = '', acu_tip1 = 0, cur = '', sig_tipce = '', acu_tipce = 0 " &
        "where " & Funciones.GetEmp("", 0, 0, "") & " " &
        "and sig_tip = '" & sSigTip & "'" &
        "and acu_tip = " & nSecuen & " "

        Call Bdd.EjecutarCadena(cad, 0)


        ' The copied lines get the same reset, apart from the movement link, which prcdetmov rows
        ' are not given here.
        cad = "update prdetmov Set cre_por = '" & vgCodUsu & "', fec_cre = '" & vgFechaServer & "', mod_por = '', fec_mod = '', estado = 2,
        sig_tipce = '', acu_tipce = 0  where " & Funciones.GetEmp("", 0, 0, "") & " " &
        "and sig_tip = '" & sSigTip & "'" &
        "and acu_tip = " & nSecuen & " "

        Call Bdd.EjecutarCadena(cad, 0)

        ' The audit entry is written against the new number, and the copy is then loaded for
        ' display.
        Call Bdd.RegistraAuditoria("prcabmov", sSigTip, nSecuen, 0, 0)
        Call Bdd.MinMaxTabla("prcabmov", "acu_tip", sSigTipAct)

        Buscar(nSecuen)

    End Sub

    Private Sub BtnVerCompromisos_Click(sender As Object, e As EventArgs)


    End Sub
    ''' <summary>
    ''' Passes the account of the selected grid row to the balance query form through its Tag;
    ''' requires a loaded record with at least one line.
    ''' </summary>
    Private Sub BtnVerSaldo_Click(sender As Object, e As EventArgs) Handles BtnVerSaldo.Click
        Dim sCuenta As String

        If Val(TxtPk.Text) = 0 Or Grid1.Rows.Count = 0 Then Exit Sub

        ' Reads the bound DataRow of the current row, so the value comes from the query column
        ' cuenta rather than from the displayed cell.
        sCuenta = Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("cuenta").ToString.Trim

        Pr_Frm_Consulta_Saldo_Disponible.Tag = sCuenta
        Pr_Frm_Consulta_Saldo_Disponible.ShowDialog()
        Pr_Frm_Consulta_Saldo_Disponible.Close()

    End Sub
    Private Sub CmdInicio_Click(sender As Object, e As EventArgs) Handles CmdInicio.Click
        ' Jumps to the lowest number for this type, as held in vgRegistroMin.
        Call Buscar(vgRegistroMin)
    End Sub
    Private Sub CmdIzquierda_Click(sender As Object, e As EventArgs) Handles CmdIzquierda.Click
        Dim nNumero As Double

        nNumero = Val(Txtacu_tip.Text)

        ' Steps down by one and clamps at vgRegistroMin; for example, from 1 with a minimum of 1
        ' it stays on 1. A number missing in the sequence makes Buscar show an empty form.
        nNumero -= 1
        If nNumero < vgRegistroMin Then nNumero = vgRegistroMin
        Call Buscar(nNumero)
    End Sub
    Private Sub CmdDerecha_Click(sender As Object, e As EventArgs) Handles CmdDerecha.Click
        Dim nNumero As Double

        nNumero = Val(Txtacu_tip.Text)
        ' Steps up by one and clamps at vgRegistroMax; from 40 with a maximum of 40 it reloads 40.
        nNumero += 1
        If nNumero > vgRegistroMax Then nNumero = vgRegistroMax
        Call Buscar(nNumero)

    End Sub
    Private Sub CmdFinal_Click(sender As Object, e As EventArgs) Handles CmdFinal.Click
        Call Buscar(vgRegistroMax)
    End Sub
    Private Sub BtnBuscarPartidagas_Click(sender As Object, e As EventArgs) Handles BtnBuscarPartidagas.Click
        ' Partida search for budget type 1; BuscarPartida stores that type for the next line.
        Call BuscarPartida(1)
    End Sub
    Private Sub PnlControles_Paint(sender As Object, e As PaintEventArgs) Handles PnlControles.Paint

    End Sub
    Private Sub BtnBuscaSolicita_Click(sender As Object, e As EventArgs) Handles BtnBuscaSolicita.Click
        Dim nNumero As Double

        ' Requester chooser on catalogue 54; the code is stored and its name is read back from the
        ' same catalogue, matching the join Buscar uses for responsable.
        SiFrmBuscarCatalogo.TxtCodTab.Text = 54
        SiFrmBuscarCatalogo.ShowDialog()
        nNumero = Val(SiFrmBuscarCatalogo.Tag)
        SiFrmBuscarCatalogo.Close()
        If nNumero = 0 Then Exit Sub

        Txtsolicita.Text = nNumero
        Txtsolicita_nombre.Text = Bdd.RetornaNombreTablas(54, nNumero, "")

    End Sub
    Private Sub BtnBuscaDepartam_Click(sender As Object, e As EventArgs) Handles BtnBuscaDepartam.Click
        Dim nNumero As Double

        ' Department chooser on catalogue 19, matching the departamento join in Buscar.
        SiFrmBuscarCatalogo.TxtCodTab.Text = 19
        SiFrmBuscarCatalogo.ShowDialog()
        nNumero = Val(SiFrmBuscarCatalogo.Tag)
        SiFrmBuscarCatalogo.Close()
        If nNumero = 0 Then Exit Sub

        TxtDepartam.Text = nNumero
        TxtDepartam_nombre.Text = Bdd.RetornaNombreTablas(19, nNumero, "")

    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles BtnBuscaAdmin.Click
        Dim nNumero

        ' The employee search returns an identifier in its Tag; Buscar joins admin_contrato to
        ' rodatper.cedruc, so it is kept as text.
        Ro_Frm_Empleados_Buscar.ShowDialog()
        nNumero = Ro_Frm_Empleados_Buscar.Tag
        Ro_Frm_Empleados_Buscar.Close()
        If nNumero = 0 Then Exit Sub

        TxtAdmin_contrato.Text = nNumero
        TxtAdmin_contrato_nombre.Text = Bdd.RetornaNombreEmpleado(nNumero)
    End Sub
    ''' <summary>
    ''' Deletes the line identified by type, number and TxtSecDet. The partida check only makes sure
    ''' something is selected; sec_det is filled only by double-clicking a grid row, so a partida
    ''' chosen through BuscarPartida leaves it at 0.
    ''' </summary>
    Private Sub BtnQuitarPartida_Click(sender As Object, e As EventArgs) Handles BtnQuitarPartida.Click
        Dim sSigTip As String
        Dim nAcuTip As Double
        Dim nSecuen As Double
        Dim sPartida As String

        If TxtPartida.Text.Trim.Length = 0 Then
            Funciones.Mensajes("Debe seleccionar una partida", 0)
            Exit Sub
        End If

        sSigTip = TxtSigTip.Text.Trim
        nAcuTip = Val(Txtacu_tip.Text)
        nSecuen = Val(TxtSecDet.Text)
        sPartida = TxtPartida.Text.Trim

        cad = "delete from prdetmov where " & Funciones.GetEmp("", 0, 0, "") & " and sig_tip = '" & sSigTip.Replace("'", "''") & "' and acu_tip = " & nAcuTip & " and sec_det = " & nSecuen & " "
        Call Bdd.EjecutarCadena(cad, 0)

        ' The grid and totals are refreshed and the entry fields cleared, so the next Agregar
        ' starts a new line.
        Call LlenaGrid()
        Call LimpiaIngreso()

        CmdCancelar.Enabled = False
        Grid1.Enabled = True

    End Sub
    ''' <summary>
    ''' Loads one header of the current type by number and fills every field. Joins add descriptions
    ''' for the state (table 2), the contract type (57), the administrator (rodatper by cedruc), the
    ''' department (19) and the requester (54).
    ''' </summary>
    Private Sub Buscar(ByVal nCodPrin As Double)
        Dim sSigTip As String
        Dim nAcuTip As Double
        Dim RsCab As DataTable
        Dim dFecApr As Object

        sSigTip = TxtSigTip.Text.Trim
        nAcuTip = nCodPrin

        TxtEstado.Text = 0

        Dim nEntro As Integer
        nEntro = 0

        cad = "Select b.descrip As n_estado, trim(c.descrip) As tipocontrato, d.descrip As administrador, 
        e.descrip as departamento, f.descrip  as responsable,  a.*  
        from prcabmov a  
        left join tablas b on a.codemp = b.codemp and b.codigo > 0 and b.codtab = 2 and a.estado = b.codigo  
        left join tablas c on a.codemp = c.codemp and c.codigo > 0 and c.codtab = 57 and a.tipo_contrato = c.codigo  
        left join rodatper d on a.codemp = d.codemp and a.admin_contrato = d.cedruc  
        Left join tablas e On a.codemp = e.codemp And e.codigo > 0 And e.codtab = 19 And a.departam = e.codigo  
        Left Join tablas f on a.codemp = f.codemp And f.codigo > 0 And f.codtab = 54 And a.solicita = f.codigo  
        where " & Funciones.GetEmp("a", 0, 0, "") & "  
        and a.sig_tip = '" & sSigTip.Replace("'", "''") & "'  
        and a.acu_tip = " & nAcuTip & " "

        RsCab = Bdd.RetornaTabla(cad)
        ' An unknown number clears the form but restores the type, so navigation and searches keep
        ' working on this type.
        If RsCab.Rows.Count = 0 Then
            Call Funciones.LimpiaObjetosFormulario(Me)
            TxtSigTip.Text = sSigTipAct
            Exit Sub
        End If

        TxtEstado.Text = Val(RsCab.Rows(0).Item("estado"))

        ' A null approval date falls back to vgFecha so the date picker always gets a value.
        dFecApr = Funciones.Nvl(RsCab.Rows(0).Item("fec_apr"), "")
        If dFecApr.ToString.Trim.Length = 0 Then dFecApr = vgFecha

        Dttfec_apr.Value = dFecApr

        ' TxtPk and Txtacu_tip both receive the number; the other handlers check TxtPk to tell
        ' whether a record is loaded.
        TxtPk.Text = Val(RsCab.Rows(0).Item("acu_tip"))
        Txtacu_tip.Text = Val(RsCab.Rows(0).Item("acu_tip"))
        Txtnum_com.Text = RsCab.Rows(0).Item("num_com").ToString.Trim
        Txtdes_cab.Text = RsCab.Rows(0).Item("des_cab").ToString.Trim
        Dttfec_asi.Value = RsCab.Rows(0).Item("fec_asi")
        Txtpagosre.Text = Funciones.Nvl(RsCab.Rows(0).Item("pagosre"), 0)
        TxtDepartam.Text = Val(RsCab.Rows(0).Item("departam"))
        TxtDepartam_nombre.Text = RsCab.Rows(0).Item("departamento").ToString.Trim
        Txtsolicita.Text = Val(RsCab.Rows(0).Item("solicita"))
        Txtsolicita_nombre.Text = Funciones.Nvl(RsCab.Rows(0).Item("responsable"), "")

        ' The combo is matched by description text and shows "..." when the header has no contract
        ' type.
        CmbTipoContrato.Text = Funciones.Nvl(RsCab.Rows(0).Item("tipocontrato"), "...")

        TxtAdmin_contrato.Text = Funciones.Nvl(RsCab.Rows(0).Item("admin_contrato"), "").ToString.Trim
        TxtAdmin_contrato_nombre.Text = Funciones.Nvl(RsCab.Rows(0).Item("administrador"), "")
        ' Displayed with thousands separators; InsertaModificaCabeceraNormal strips the commas
        ' again when saving.
        TxtValorContrato.Text = Funciones.FormatoNumeroSepara(Funciones.Nvl(RsCab.Rows(0).Item("valor_contrato"), 0), 0)

        Txtsig_tip1.Text = Funciones.Nvl(RsCab.Rows(0).Item("sig_tip1"), "")
        Txtacu_tip1.Text = Funciones.Nvl(RsCab.Rows(0).Item("acu_tip1"), 0)

        Txtcod_proceso.Text = Funciones.Nvl(RsCab.Rows(0).Item("cod_proceso"), "").ToString.Trim

        ' A stored 1 checks the box, and the box then drives the CE column width in InitGrid, the
        ' entry panel in Habilitar and the CE check in Agregar.
        ChkDesagrupar.Checked = IIf(Funciones.Nvl(RsCab.Rows(0).Item("desagrupar"), 0) = 1, True, False)

        LblCreadoPor.Tag = Val(Funciones.Nvl(RsCab.Rows(0).Item("cre_por"), 0))
        LblModificadoPor.Tag = Val(Funciones.Nvl(RsCab.Rows(0).Item("mod_por"), 0))

        Call Funciones.RepresentaCreadoModificado(LblCreadoPor, LblModificadoPor)

        Dim nLiquida As Double
        nLiquida = Val(Funciones.Nvl(RsCab.Rows(0).Item("liquida"), 0))
        Txtliquida.Text = nLiquida

        Dim nEsAnulacionLiquidacion As Integer
        nEsAnulacionLiquidacion = 0

        CntAnulaLiquida.Visible = False
        ' liquida 1 shows the movement this one cancels, 2 shows the one it settles, and any other
        ' value with a linked number above 0 shows a plain association.
        Select Case nLiquida
            Case 1
                LblAnulaLiquida.Text = "Anula a: " & Txtsig_tip1.Text & " " & Txtacu_tip1.Text
                CntAnulaLiquida.Visible = True
            Case 2
                LblAnulaLiquida.Text = "Liquida a: " & Txtsig_tip1.Text & " " & Txtacu_tip1.Text
                CntAnulaLiquida.Visible = True
            Case Else
                If Val(Txtacu_tip1.Text) > 0 Then
                    LblAnulaLiquida.Text = "Asociado: " & Txtsig_tip1.Text & " " & Txtacu_tip1.Text
                    CntAnulaLiquida.Visible = True
                    nEsAnulacionLiquidacion = 1
                End If
        End Select

        ' The certification area is reset first so a header without a certification does not keep
        ' the one shown for the previous record.
        PnlCEAsociado.Visible = False
        TxtSig_tipCE.Text = ""
        TxtAcu_tipCE.Text = "0"
        BtnBuscaCertificacion.Text = "Asociar CE"
        TxtNroCe.Text = "0"

        LstAsociacion.DataSource = Nothing
        LstAsociacion.Items.Clear()


        ' With a linked certification, the button switches to removal mode. The list is filled
        ' from the prcomcer rows that point to this commitment, and TxtNroCe holds how many there
        ' are; Habilitar and GeneraCompromiso_base_Certificacion test that count.
        If Val(Funciones.Nvl(RsCab.Rows(0).Item("acu_tipce"), 0)) > 0 Then
            TxtSig_tipCE.Text = RsCab.Rows(0).Item("sig_tipce")
            TxtAcu_tipCE.Text = RsCab.Rows(0).Item("acu_tipce")

            BtnBuscaCertificacion.Text = "Quitar Aso."
            cad = "select 'CE '||acu_tip_CE as certifica, acu_tip_ce
            from prcomcer
            where " & Funciones.GetEmp("", 0, 0, "") & "
            and acu_tip_co = " & nAcuTip & "
            order by 1;"

            RsTmp = Bdd.RetornaTabla(cad)
            If RsTmp.Rows.Count > 0 Then
                TxtNroCe.Text = RsTmp.Rows.Count.ToString
                LstAsociacion.DataSource = RsTmp
                LstAsociacion.ValueMember = "acu_tip_ce"
                LstAsociacion.DisplayMember = "certifica"
            Else
                ' When prcomcer has no rows, the single certification stored in the header is
                ' listed, and TxtNroCe stays "0".
                LstAsociacion.Items.Add(TxtSig_tipCE.Text & " " & TxtAcu_tipCE.Text)
            End If


            PnlCEAsociado.Visible = True
        End If

        ' Order matters: ValidaEstado sets buttons from the state, LlenaGrid then overrides Anular
        ' and Liquidar from the line totals, and VerificaEnProceso last disables them when a
        ' follow-up movement is pending.
        Call ValidaEstado()


        Call LlenaGrid()

        If VerificaEnProceso(sSigTip, nAcuTip) = 1 Then
            CmdDesaprobar.Enabled = False
            BtnAnular.Enabled = False
            BtnLiquidar.Enabled = False

        End If

    End Sub
    ''' <summary>
    ''' Sets Aprobar, Desaprobar, Editar, Anular and Liquidar from the numeric state in TxtEstado,
    ''' then blocks approval when another record refers to this one.
    ''' </summary>
    Private Sub ValidaEstado()


        BtnAnular.Enabled = False
        BtnLiquidar.Enabled = False
        CmdEditar.Enabled = True


        'Si esta aprobado debe habilitar el boton de liquidar y anular, caso contrario debe inhabilitarlos
        'si esta desaprobado debe habilitar el boton de aprobar, caso contrario debe inhabilitarlo
        'si el compromiso no esta en estado pendiente no debe dar pase a modificacion

        If Val(Me.TxtEstado.Text) = 2 And CmdSalir.Enabled = True Then  'Desaprobado o pendiente
            ' Approval needs state 2 and CmdSalir enabled; in state 2 with CmdSalir disabled,
            ' Aprobar keeps its previous setting.
            CmdAprobar.Enabled = True
        ElseIf Val(Me.TxtEstado.Text) <> 2 Then
            CmdAprobar.Enabled = False
        End If

        CmdDesaprobar.Enabled = False
        BtnAnular.Enabled = False
        BtnLiquidar.Enabled = False


        ' In state 3 the record cannot be edited and can be disapproved. Visibility set here is
        ' reset by LlenaGrid, which runs right after in Buscar.
        If Val(TxtEstado.Text) = 3 Then 'Aprobado
            If Val(Txtliquida.Text) = 1 Then BtnAnular.Visible = True
            If Val(Txtliquida.Text) = 2 Then BtnLiquidar.Visible = True

            CmdDesaprobar.Enabled = True
            CmdEditar.Enabled = False
            BtnAnular.Enabled = True
            BtnLiquidar.Enabled = True
        End If

        'si la ce tiene compromiso activo la CE, no se puede generar otra
        cad = "SELECT  count(*) as retorna 
        FROM prcabmov 
        where " & Funciones.GetEmp("", 0, 0, "") & " 
        and sig_tip = 'CE' 
        and estado <> 3 
        and pagosre = " & Val(TxtPk.Text) & " "

        Dim vvv
        vvv = Bdd.RetornaUnValor(cad)
        If vvv > 0 Then
            CmdAprobar.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Loads the lines into the grid, computes each line's balance, sums the columns, and chooses
    ''' whether the approved record may be annulled or liquidated.
    ''' </summary>
    Private Sub LlenaGrid()
        Dim sSigTip As String
        Dim nAcuTip As Double
        Dim nTotCertifi As Double
        Dim nTotUtilizado As Double
        Dim nTotSaldo As Double
        Dim nEsAprobar As Integer

        sSigTip = TxtSigTip.Text
        nAcuTip = Val(Txtacu_tip.Text)

        Grid1.DataSource = Nothing

        nEsAprobar = 0
        Dim sColumVal = "val_cre"
        Dim sCadenaExtAnio As String = "0"
        Dim scadBuscar = TxtBuscarPorAbc.Text.Trim.ToUpper.Replace("'", "''")
        ' Prefix filter on account code or upper-cased account name; an empty search text becomes
        ' LIKE '%' and matches every line.
        Dim sCadenaBusca = " and (a.cuenta like '" & scadBuscar & "%' or upper(b.nom_cue) like '" & scadBuscar & "%') "

        ' Devengado per line is the sum of coasicom.valor for this number and account in the
        ' current company and year, rounded to 2 decimals, or 0 when there are no rows.
        cad = "select a.cuenta, 
        b.nom_cue,  
        a.val_cre,
        cast((round(cast((select case when sum(valor) is null then 0 else sum(valor) end  from coasicom where codemp = '" & vgEmpresa & "' and anio = " & vgAnio & " and acu_tip_pr = a.acu_tip and partida = a.cuenta) as numeric(14,3)),2)) as double precision) as val_devengado, 
        cast(0 as numeric(4,2)) as saldo, a.recaudad as ce, " & sCadenaExtAnio & " as val_dist,
        a.sec_det
        from prdetmov a  
        left join prplacta b on a.codemp = b.codemp and a.anio = b.anio and a.cuenta = b.cuenta  
        where " & Funciones.GetEmp("a", 0, 0, "") & "  
        and a.sig_tip = '" & sSigTip.Replace("'", "''") & "'  
        and a.acu_tip = " & nAcuTip & " " & sCadenaBusca & " 
        order by 1 "
        RsDet = Bdd.RetornaTabla(cad)
        ' With no rows the grid keeps no data source, so all three totals below stay 0.
        If RsDet.Rows.Count > 0 Then
            ' Saldo is computed on the client as val_cre minus val_devengado; for example, 1000
            ' committed with 250.50 accrued gives 749.50.
            For i = 0 To RsDet.Rows.Count - 1
                RsDet.Rows(i).Item("saldo") = RsDet.Rows(i).Item("val_cre") - RsDet.Rows(i).Item("val_devengado")
            Next
            Grid1.DataSource = RsDet
        End If

        nTotCertifi = 0
        nTotUtilizado = 0
        nTotSaldo = 0
        ' Totals come from the grid rows, so while a search filter is active the totals and the
        ' button decisions below cover only the matching lines.
        For Each Row As DataGridViewRow In Grid1.Rows
            nTotCertifi += Val(Funciones.Nvl(Row.Cells("val_cre").Value, 0))
            nTotUtilizado += Val(Funciones.Nvl(Row.Cells("val_devengado").Value, 0))
            nTotSaldo += Val(Funciones.Nvl(Row.Cells("saldo").Value, 0))
        Next

        txtTotCertificado.Text = Funciones.FormatoNumeroSepara(nTotCertifi, 0)
        TxtTotUtilizado.Text = Funciones.FormatoNumeroSepara(nTotUtilizado, 0)
        TxtTotSaldo.Text = Funciones.FormatoNumeroSepara(nTotSaldo, 0)

        BtnAnular.Enabled = False
        BtnLiquidar.Enabled = False
        BtnAnular.Visible = False
        BtnLiquidar.Visible = False

        If Val(TxtEstado.Text) <> 3 Then  'APROBADO 

            If nEsAprobar = 1 Then
                CmdAprobar.Enabled = False
                CmdImprimir.Enabled = False
            End If

        Else

            ' For an approved record (state 3) with no remaining balance, there is nothing to
            ' annul or liquidate, and disapproval is turned off.
            If nTotSaldo <= 0 Then
                'OJO PREGUNTA DE LIQUIDACION

                BtnAnular.Enabled = False
                BtnLiquidar.Enabled = False
                BtnAnular.Visible = False
                BtnLiquidar.Visible = False
                CmdDesaprobar.Enabled = False

            Else
                ' When nothing has been accrued yet, Anular is offered, except when this record is
                ' itself linked to another movement through acu_tip1.
                If nTotUtilizado = 0 Then   'NO SE HA GASTADO NIU COMPROMETIDO, SE PUEDE ANULAR


                    BtnAnular.Enabled = True
                    BtnLiquidar.Enabled = False
                    BtnAnular.Visible = True
                    BtnLiquidar.Visible = False
                    If Val(Txtacu_tip1.Text) > 0 Then
                        BtnAnular.Enabled = False
                        BtnAnular.Visible = False
                        CmdDesaprobar.Enabled = False
                    End If


                Else
                    'NO SE PUEDE ANULAR
                    'SI SE PUEDE LIQUIDAR SI LA LIQUIDACION NO ES ANULACION
                    BtnAnular.Enabled = False
                    BtnAnular.Visible = False
                    CmdDesaprobar.Enabled = False

                    ' When some amount is accrued, Liquidar is offered only if no other header
                    ' points to this one through sig_tip1/acu_tip1 with liquida 2 or less.
                    cad = "select count(*) as retorna from prcabmov Where " & Funciones.GetEmp("", 0, 0, "") & " " &
                    "and sig_tip1 = '" & sSigTip.Replace("'", "''") & "' and acu_tip1 = " & nAcuTip & " and liquida <= 2"

                    Dim nNum = Bdd.RetornaUnValor(cad)

                    BtnLiquidar.Enabled = False
                    BtnLiquidar.Visible = False
                    If nNum = 0 Then
                        BtnLiquidar.Enabled = True
                        BtnLiquidar.Visible = True
                    End If
                End If

            End If
        End If

        Call InitGrid(Grid1)
    End Sub
    ''' <summary>
    ''' Column headers, widths and formats follow the query's column order: cuenta, nom_cue,
    ''' val_cre, val_devengado, saldo, ce, val_dist, sec_det. The CE column gets width 50 only when
    ''' ChkDesagrupar is checked and width 0 otherwise.
    ''' </summary>
    Private Sub InitGrid(ByVal ObjGrid As DataGridView)
        Dim sCampoAncho = "0"
        If ChkDesagrupar.Checked = True Then sCampoAncho = "50"

        vgHeader = {{370, "PARTIDA", "S"}, {300, "DESCRIPCION", "S"}, {90, "COMPROMETIDO", "N2"}, {90, "DEVENGADO", "N2"}, {90, "SALDO", "N2"}, {sCampoAncho, "CE", "N0"}, {0, "DIST.", "N2"}, {0, "secdet", "N0"}}
        Call Funciones.InitGrid(ObjGrid, vgHeader, 7, 0, 0, 0)
    End Sub
    ''' <summary>
    ''' Returns 1 and shows a label when a header in a state below 3 references this one through
    ''' sig_tip1/acu_tip1. The label names the first match and reads "ANULACION" when its liquida is
    ''' 1 and "LIQUIDACION" otherwise. Returns 0 and hides the label when there is none.
    ''' </summary>
    Private Function VerificaEnProceso(ByVal sSigTip As String, ByVal nAcutip As Double)
        Dim RsTmp1 As DataTable
        Dim RetornaValor As Integer

        LblEnProceso.Visible = False

        RetornaValor = 0
        cad = "select sig_tip, acu_tip, liquida From prcabmov Where " & Funciones.GetEmp("", 0, 0, "") & " " &
        "and estado < 3 " &
        "and sig_tip1 = '" & sSigTip.Replace("'", "''") & "' " & "and acu_tip1 = " & nAcutip

        RsTmp1 = Bdd.RetornaTabla(cad)
        If RsTmp1.Rows.Count > 0 Then
            LblEnProceso.Text = "EN PROCESO DE " & IIf(RsTmp1.Rows(0).Item("liquida") = 1, "ANULACION", "LIQUIDACION") & ": " & RsTmp1.Rows(0).Item("sig_tip") & " " & RsTmp1.Rows(0).Item("acu_tip") & " "
            LblEnProceso.Visible = True
            RetornaValor = 1

        End If

        Return RetornaValor
    End Function
    ''' <summary>
    ''' Switches between edit mode (True) and browse mode (False). Header inputs follow the flag,
    ''' while the actions on a saved record (saldo, duplicate, liquidate, annul) take the opposite
    ''' value.
    ''' </summary>
    Private Sub Habilitar(ByVal bValorB As Boolean)
        ' The entry panel follows the flag only when the total balance is not negative and at most
        ' one certification is linked, or when ChkDesagrupar is checked; otherwise it keeps its
        ' current state. Val stops at the first comma, so "-1,250.00" reads as -1, which is enough
        ' for the sign test.
        If Val(TxtTotSaldo.Text) >= 0 And Val(TxtNroCe.Text) <= 1 Then
            PnlIngresos.Enabled = bValorB
        Else
            If ChkDesagrupar.Checked = True Then PnlIngresos.Enabled = bValorB

        End If

        Dttfec_asi.Enabled = bValorB
        Dttfec_apr.Enabled = bValorB
        CmbTipoContrato.Enabled = bValorB
        CmdCancelar.Enabled = bValorB
        Txtnum_com.Enabled = bValorB
        Txtdes_cab.ReadOnly = Not bValorB
        BtnBuscaDepartam.Enabled = bValorB
        BtnBuscaSolicita.Enabled = bValorB
        BtnBuscaAdmin.Enabled = bValorB
        Txtcod_proceso.Enabled = bValorB

        BtnVerSaldo.Enabled = Not bValorB
        BtnDuplicar.Enabled = Not bValorB
        BtnLiquidar.Enabled = Not bValorB
        BtnAnular.Enabled = Not bValorB

        BtnBuscaCertificacion.Enabled = bValorB
        TxtValorContrato.Enabled = bValorB

        BtnBuscarPartidagas.Enabled = bValorB
        BtnQuitarPartida.Enabled = bValorB

        ' With a certification linked, partidas cannot be added or removed by hand.
        If PnlCEAsociado.Visible = True Then
            BtnBuscarPartidagas.Enabled = False
            BtnQuitarPartida.Enabled = False
        End If

        BtnBuscaAdminQuitar.Enabled = bValorB
    End Sub
    ''' <summary>
    ''' Inserts the header when no row exists for the current type and number, or marks an existing
    ''' one as modified. It then writes the screen fields and recomputes tot_deb and tot_cre from
    ''' the lines.
    ''' </summary>
    Private Sub InsertaModificaCabeceraNormal()
        Dim sSigTip As String
        Dim nAcuTip As Double

        sSigTip = sSigTipAct
        nAcuTip = Val(Txtacu_tip.Text)

        cad = "select * from prcabmov where " & Funciones.GetEmp("", 0, 0, "") & " " &
        "and sig_tip = '" & sSigTip & "' " &
        "and acu_tip = " & nAcuTip & " "
        RsAdd = Bdd.RetornaTabla(cad)
        ' A new header gets a fresh sequence number and is inserted with only its keys and creator
        ' data; the Actualizar below fills in the rest. The new number is copied back to
        ' Txtacu_tip and TxtPk.
        If RsAdd.Rows.Count = 0 Then
            nAcuTip = Bdd.RetornaSecuencia(sSigTip)
            RsAdd.Rows.Add()

            RsAdd.Rows(0).Item("codemp") = vgEmpresa
            RsAdd.Rows(0).Item("anio") = vgAnio
            RsAdd.Rows(0).Item("sig_tip") = sSigTip
            RsAdd.Rows(0).Item("acu_tip") = nAcuTip

            RsAdd.Rows(0).Item("ucodemp") = vgEmpresa
            RsAdd.Rows(0).Item("uanio") = vgAnio
            RsAdd.Rows(0).Item("cre_por") = vgCodUsu
            RsAdd.Rows(0).Item("fec_cre") = vgFecha

            Call Bdd.Insertar(RsAdd, "prcabmov")
            Txtacu_tip.Text = nAcuTip
            TxtPk.Text = nAcuTip
        Else
            RsAdd.Rows(0).Item("fec_mod") = vgFecha
            RsAdd.Rows(0).Item("mod_por") = vgCodUsu
        End If

        RsAdd.Rows(0).Item("num_com") = Txtnum_com.Text.Trim
        RsAdd.Rows(0).Item("des_cab") = Txtdes_cab.Text.Trim

        RsAdd.Rows(0).Item("fec_asi") = Funciones.FormatoFecha(Dttfec_asi.Value)
        RsAdd.Rows(0).Item("fec_apr") = Funciones.FormatoFecha(Dttfec_apr.Value)

        ' Every save sets estado to 2; ValidaEstado keeps Editar disabled in state 3.
        RsAdd.Rows(0).Item("estado") = 2
        ' The period is the month of the approval date, so a date in March stores 3.
        RsAdd.Rows(0).Item("periodo") = Month(Dttfec_apr.Value)
        RsAdd.Rows(0).Item("departam") = Val(TxtDepartam.Text)
        RsAdd.Rows(0).Item("solicita") = Val(Txtsolicita.Text)
        RsAdd.Rows(0).Item("cod_proceso") = Txtcod_proceso.Text.Trim

        RsAdd.Rows(0).Item("tipo_contrato") = CmbTipoContrato.SelectedValue
        RsAdd.Rows(0).Item("admin_contrato") = TxtAdmin_contrato.Text.Trim
        ' Thousands separators are stripped before Val; "12,500.75" becomes 12500.75, whereas Val
        ' on the raw text would stop at 12.
        RsAdd.Rows(0).Item("valor_contrato") = Val(Replace(TxtValorContrato.Text, ",", ""))

        Call Bdd.Actualizar(RsAdd, "prcabmov", " where " & Funciones.GetEmp("", 0, 0, "") & " and sig_tip = '" & sSigTip & "' and acu_tip = " & nAcuTip & " ")

        Dim nTotDeb As Double
        Dim nTotCre As Double

        nTotDeb = 0
        nTotCre = 0

        ' Sums the debits and credits of every line of this header, rounded to 2 decimals, with 0
        ' when there are no lines; the two totals are then written back to the header.
        cad = "select 
        round(cast(case when sum(val_deb) is null then 0 else sum(val_deb) end as numeric(14,6)), 2) as val_deb, 
        round(cast(case when sum(val_cre) is null then 0 else sum(val_cre) end as numeric(14,6)), 2) as vaL_cre
        from prdetmov
        where " & Funciones.GetEmp("", 0, 0, "") & "
        and sig_tip = '" & sSigTip & "'
        and acu_tip = " & nAcuTip & " "
        RsDet = Bdd.RetornaTabla(cad)
        If RsDet.Rows.Count > 0 Then
            nTotDeb = RsDet.Rows(0).Item("val_deb")
            nTotCre = RsDet.Rows(0).Item("vaL_cre")
        End If

        cad = "update prcabmov set tot_deb = " & nTotDeb & ", tot_cre = " & nTotCre & " 
        where " & Funciones.GetEmp("", 0, 0, "") & " 
        and sig_tip = '" & sSigTip & "' 
        and acu_tip = " & nAcuTip & " "
        Call Bdd.EjecutarCadena(cad, 0)

    End Sub
    ''' <summary>
    ''' Clears the line-entry fields; TxtSecDet at 0 makes the next Agregar insert a new line
    ''' instead of updating one.
    ''' </summary>
    Private Sub LimpiaIngreso()
        TxtPartida.Text = ""
        TxtNomCue.Text = ""
        TxtValorAumento.Text = 0
        TxtTipoPresu.Text = 0
        TxtSecDet.Text = 0
        TxtCe.Text = 0

    End Sub
    ''' <summary>
    ''' Writes the line held in the entry fields. The lookup key includes both sec_det and the
    ''' account, so a line that does not match exactly is inserted as a new line.
    ''' </summary>
    Private Sub InsertaModificaDetalleNormal()

        Dim sSigTip As String
        Dim nAcuTip As Double
        Dim nSecuen As Double
        Dim sPartida As String
        Dim nValorAComprometer As Double
        Dim nTipoPresu As Double
        Dim nCe As Double


        sSigTip = TxtSigTip.Text
        nAcuTip = Val(Txtacu_tip.Text)
        nSecuen = Val(TxtSecDet.Text)
        sPartida = TxtPartida.Text.Trim
        nValorAComprometer = Val(TxtValorAumento.Text)
        nTipoPresu = Val(TxtTipoPresu.Text)
        nCe = Val(TxtCe.Text)

        cad = "select * from prdetmov where " & Funciones.GetEmp("", 0, 0, "") & " " &
        "and sig_tip = '" & sSigTip.Replace("'", "''") & "' " &
        "and acu_tip = " & nAcuTip & " " &
         "and sec_det = " & nSecuen & " " &
        "and cuenta = '" & sPartida.Replace("'", "''") & "' "
        RsAdd = Bdd.RetornaTabla(cad)
        If RsAdd.Rows.Count = 0 Then
            cad = "select case when max(sec_det) is null then 0 else max(sec_det) end as retorna from prdetmov " &
            " where " & Funciones.GetEmp("", 0, 0, "") & "  and sig_tip = '" & sSigTip.Replace("'", "''") & "' " &
            " and acu_tip = " & nAcuTip & " "
            nSecuen = Bdd.RetornaUnValor(cad) + 1

            RsAdd.Rows.Add()

            RsAdd.Rows(0).Item("codemp") = vgEmpresa
            RsAdd.Rows(0).Item("anio") = vgAnio
            RsAdd.Rows(0).Item("sig_tip") = sSigTip
            RsAdd.Rows(0).Item("acu_tip") = nAcuTip
            RsAdd.Rows(0).Item("sec_det") = nSecuen
            ' The y-prefixed columns repeat the company, year, type and number of the new line.
            RsAdd.Rows(0).Item("ycodemp") = vgEmpresa
            RsAdd.Rows(0).Item("yanio") = vgAnio
            RsAdd.Rows(0).Item("ysig_tip") = sSigTip
            RsAdd.Rows(0).Item("yacu_tip") = nAcuTip

            RsAdd.Rows(0).Item("cre_por") = vgCodUsu
            RsAdd.Rows(0).Item("fec_cre") = vgFecha

            RsAdd.Rows(0).Item("cuenta") = sPartida
            RsAdd.Rows(0).Item("asociac") = nTipoPresu
            Call Bdd.Insertar(RsAdd, "prdetmov")
        Else
            RsAdd.Rows(0).Item("fec_mod") = vgFecha
            RsAdd.Rows(0).Item("mod_por") = vgCodUsu
        End If

        Dim nValorAumentoAux As Double

        nValorAumentoAux = Val(TxtValorAumento.Text)
        Dim nValor As Double
        nValor = nValorAumentoAux

        ' The committed amount is stored as a credit with debit 0; recaudad holds the
        ' certification number from TxtCe.
        RsAdd.Rows(0).Item("cuenta") = sPartida
        RsAdd.Rows(0).Item("val_deb") = 0
        RsAdd.Rows(0).Item("val_cre") = nValor

        RsAdd.Rows(0).Item("fec_det") = Funciones.FormatoFecha(Dttfec_apr.Value)
        RsAdd.Rows(0).Item("fec_pos") = Bdd.RetornaFechaServer(1).ToString.Trim
        RsAdd.Rows(0).Item("nro_che") = 0
        RsAdd.Rows(0).Item("estado") = 2
        RsAdd.Rows(0).Item("periodo") = Month(Dttfec_apr.Value)
        RsAdd.Rows(0).Item("val_cert") = 0
        RsAdd.Rows(0).Item("recaudad") = nCe

        ' For an insert, nSecuen already holds the new sec_det, so this update targets the row
        ' that was just inserted.
        Call Bdd.Actualizar(RsAdd, "prdetmov", " where " & Funciones.GetEmp("", 0, 0, "") & " and sig_tip = '" & sSigTip.Replace("'", "''") & "' and acu_tip = " & nAcuTip & " and sec_det = " & nSecuen & " and cuenta = '" & sPartida.Replace("'", "''") & "' ")


    End Sub

    ''' <summary>
    ''' Opens the partida search for the given budget type and loads the chosen account into the
    ''' entry fields, unless this commitment already has a line with that account.
    ''' </summary>
    Private Sub BuscarPartida(ByVal nTipoPres As Integer)

        Dim sPartida As String
        Dim sSigTip As String
        Dim nAcuTip As Double
        Dim nVeces

        TxtTipoPresu.Text = nTipoPres
        Pr_Frm_Buscar_Partida_Presupuestaria.TxtTipoPresu.Text = nTipoPres
        Pr_Frm_Buscar_Partida_Presupuestaria.ShowDialog()
        sPartida = Pr_Frm_Buscar_Partida_Presupuestaria.Tag.ToString.Trim
        Pr_Frm_Buscar_Partida_Presupuestaria.Close()
        ' An empty Tag means the search was closed without a choice.
        If sPartida.Trim.Length = 0 Then Exit Sub

        'no se debe repetir la partida en otro detalle
        sSigTip = TxtSigTip.Text.Trim
        nAcuTip = Val(Txtacu_tip.Text)

        cad = "select count(*) as retorna 
        from prdetmov 
        where " & Funciones.GetEmp("", 0, 0, "") & " 
        and sig_tip = '" & sSigTip.Replace("'", "''") & "' 
        and acu_tip = " & nAcuTip & " 
        and cuenta = '" & sPartida.Replace("'", "''") & "'"

        nVeces = Bdd.RetornaUnValor(cad)
        ' A repeated account clears the entry fields and is rejected before any amount is typed.
        If nVeces > 0 Then
            TxtPartida.Text = ""
            TxtNomCue.Text = ""
            Funciones.Mensajes("La partida seleccionada ya existe en el Compromiso Presupuestario", 0)
            Exit Sub
        End If

        TxtPartida.Text = sPartida.Trim
        TxtNomCue.Text = Bdd.RetornaNombrePartida(TxtPartida.Text)
        ' Focus moves to the amount, where Enter calls Agregar.
        TxtValorAumento.Select()

    End Sub
    Private Sub BtnAgregar_Click(sender As Object, e As EventArgs) Handles BtnAgregar.Click
        Call Agregar()
    End Sub
    ''' <summary>
    ''' Validates and saves the line in the entry fields, refreshes the grid, and reselects the row
    ''' of the saved account.
    ''' </summary>
    Private Sub Agregar()
        Dim nAcuTipCE As Double
        Dim sSigTipCE As String

        If TxtPartida.Text.Trim.Length = 0 Then
            Funciones.Mensajes("Debe seleccionar una Partida Presupuestaria", 0)
            Exit Sub
        End If
        ' Zero is rejected here; negative amounts are rejected only when the certification check
        ' runs.
        If Val(TxtValorAumento.Text) = 0 Then
            Funciones.Mensajes("Ingrese un valor", 0)
            Exit Sub
        End If

        ' Without ChkDesagrupar, more than one existing line with the account blocks the save; a
        ' count of 1 still allows the line being edited.
        If ChkDesagrupar.Checked = False Then
            Dim nVeces As Integer

            nVeces = ValidaMismaPartida(TxtSigTip.Text, Val(Txtacu_tip.Text), Trim(TxtPartida.Text))
            If nVeces > 1 Then
                Exit Sub
            End If
        End If

        ' This holds the commitment's own number; ValidaSaldoCertificado uses it to find the
        ' certifications linked in prcomcer.
        nAcuTipCE = Val(Txtacu_tip.Text)
        sSigTipCE = ""


        ' Grouped mode counts the prcomcer links of this commitment, and ChkDesagrupar mode uses
        ' the CE number in TxtCe; either way, a value above 0 turns on the certification check.
        Dim n = 0
        If ChkDesagrupar.Checked = False Then
            cad = " select count(*) as retorna from prcomcer where " & Funciones.GetEmp("", 0, 0, "") & " and acu_tip_co = " & Val(Txtacu_tip.Text) & " "
            n = Funciones.Nvl(Bdd.RetornaUnValor(cad), 0)

        Else
            sSigTipCE = "CE"
            n = Val(TxtCe.Text)
        End If

        If Trim(TxtSigTip.Text) <> "CE" And n > 0 Then  'no ce

            'LOGICA SI SE TRATA DE UNA CERTIFICACION ******************
            If ValidaSaldoCertificado(sSigTipCE, nAcuTipCE, Val(TxtSecDet.Text), Trim(TxtPartida.Text), Val(TxtValorAumento.Text)) = 0 Then
                Exit Sub
            End If
        End If

        Call InsertaModificaDetalleNormal()
        Call LlenaGrid()

        Dim sPartidaAntes As String
        sPartidaAntes = TxtPartida.Text.Trim
        Call LimpiaIngreso()

        ' After LimpiaIngreso the account is taken from sPartidaAntes, which was copied before the
        ' clear, and that row is reselected.
        For k = 0 To Grid1.Rows.Count - 1
            If Grid1.Rows(k).Cells("cuenta").Value.ToString.Trim = sPartidaAntes Then
                Grid1.CurrentCell = Grid1(0, k)
                Grid1.Rows(k).Selected = True

                Exit For
            End If
        Next

        Grid1.Enabled = True
        CmdCancelar.Enabled = False

    End Sub
    ''' <summary>
    ''' Loads the double-clicked line into the entry fields, including sec_det, so the next Agregar
    ''' updates it and BtnQuitarPartida deletes it. Ignored while CmdSalir is enabled or when
    ''' Txtpagosre is above 1.
    ''' </summary>
    Private Sub Grid1_DoubleClick(sender As Object, e As EventArgs) Handles Grid1.DoubleClick
        If CmdSalir.Enabled = True Or Val(Txtpagosre.Text) > 1 Then Exit Sub
        If Grid1.CurrentRow Is Nothing Then Exit Sub

        TxtSecDet.Text = Val(Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("sec_det"))
        TxtPartida.Text = Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("cuenta")
        TxtNomCue.Text = Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("nom_cue")
        TxtTipoPresu.Text = 1
        TxtValorAumento.Text = Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("val_cre")
        TxtCe.Text = Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("ce")

        TxtValorAumento.Select()
        ' The grid stays disabled until Agregar, Cancelar or BtnQuitarPartida enables it again, so
        ' another row cannot be picked halfway through an edit.
        Grid1.Enabled = False

    End Sub
    ''' <summary>
    ''' Builds the commitment from its certifications through
    ''' ProcesaCompromisos_Base_Certificaciones; a result of 0 stops before reloading.
    ''' </summary>
    Private Sub GeneraCompromiso_base_Certificacion()
        Dim sSigTip As String
        Dim nAcuTip As Double

        sSigTip = TxtSigTip.Text
        nAcuTip = Val(Txtacu_tip.Text)

        If ProcesaCompromisos_Base_Certificaciones(sSigTip, nAcuTip, 0) = 0 Then Exit Sub

        Call Buscar(Val(Txtacu_tip.Text))
        ' With more than one linked certification and a non-negative balance, the entry panel is
        ' disabled after the reload.
        If Val(TxtTotSaldo.Text) >= 0 And Val(TxtNroCe.Text) > 1 Then
            Dim bValorB As Boolean = False
            PnlIngresos.Enabled = bValorB
        End If

    End Sub

    Private Sub BtnBuscaCertificacion_Click(sender As Object, e As EventArgs) Handles BtnBuscaCertificacion.Click
        Dim sSigTip As String
        Dim nAcuTip As Double

        sSigTip = TxtSigTip.Text
        nAcuTip = Val(Txtacu_tip.Text)

        ' The button text acts as the mode: Buscar sets "Asociar CE" when no certification is
        ' linked and "Quitar Aso." when one is.
        If BtnBuscaCertificacion.Text = "Asociar CE" Then

            If (Grid1.Rows.Count > 0) Then
                If Funciones.Mensajes("Existen datos en el Compromiso, si asocia con una Certificación se remplazarán todos los datos, desea continuar?", 1) = 7 Then Exit Sub
            End If

            Call GeneraCompromiso_base_Certificacion()
        Else
            Call Quitar_Asociacion_Certificaciones(sSigTip, nAcuTip)

            Call Buscar(Val(Txtacu_tip.Text))
        End If

    End Sub
    ''' <summary>
    ''' Counts the lines in the given movement that carry the account and shows a message when there
    ''' are more than one; the count is returned so the caller decides.
    ''' </summary>
    Private Function ValidaMismaPartida(ByVal sSigTipCE As String, ByVal nAcuTipCE As Double, ByVal sPartidaCE As String)
        Dim nVeces As Integer
        nVeces = 0

        cad = "select count(*) as retorna from prdetmov where " & Funciones.GetEmp("", 0, 0, "") & " " &
        "and cuenta = '" & sPartidaCE.Replace("'", "''") & "' " &
        "and sig_tip = '" & sSigTipCE.Replace("'", "''") & "' " &
        "and acu_tip = " & nAcuTipCE

        nVeces = Bdd.RetornaUnValor(cad)

        If nVeces > 1 Then
            Funciones.Mensajes("La Partida ya existe en este Movimiento, verifique por favor", 0)
        End If

        Return nVeces

    End Function
    ''' <summary>
    ''' Returns the amount when it fits, otherwise 0 after a message. A negative amount is rejected
    ''' at once.
    ''' </summary>
    Private Function ValidaSaldoCertificado(ByVal sSigTipCE As String, ByVal nAcuTipCO As Double, ByVal nSecuenCe As Integer, ByVal sPartidaCE As String, ByVal nValorAComprometer As Double)
        Dim nSaldo As Double   'aqui logica para saber si puede comprometer del valor de la certificacion de la partida

        nSaldo = 0
        If nValorAComprometer < 0 Then
            Funciones.Mensajes("El valor a comprometer no puede ser menor a cero , verifique por favor", 0)
            Return 0
        End If

        ' The limit is the sum of val_cre over the CE lines with the same account in every
        ' certification linked to this commitment through prcomcer. For example, 800 and 200 give
        ' 1000; 1200 is rejected and 900 returns 900.
        cad = "select cast(sum(val_cre) as double precision) as retorna from prdetmov where " & Funciones.GetEmp("", 0, 0, "") & " " &
        "and cuenta = '" & sPartidaCE.Replace("'", "''") & "' " &
        "and sig_tip = 'CE' " &
        "and acu_tip in (select acu_tip_ce from prcomcer where " & Funciones.GetEmp("", 0, 0, "") & " and acu_tip_co = " & nAcuTipCO & ") "

        nSaldo = Bdd.RetornaUnValor(cad)

        If nValorAComprometer > nSaldo Then
            Funciones.Mensajes("El valor a comprometer es mayor al valor de la Certificación, verifique por favor", 0)
            nValorAComprometer = 0
        End If

        Return nValorAComprometer

    End Function

    Private Sub TxtValorAumento_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtValorAumento.KeyPress


    End Sub

    ''' <summary>
    ''' Enter in the amount field saves the line just as the Agregar button does.
    ''' </summary>
    Private Sub TxtValorAumento_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtValorAumento.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call Agregar()
        End If

    End Sub

    Private Sub Grid1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.CellContentClick

    End Sub

    Private Sub BtnBuscaAdminQuitar_Click(sender As Object, e As EventArgs) Handles BtnBuscaAdminQuitar.Click
        TxtAdmin_contrato.Text = ""
        TxtAdmin_contrato_nombre.Text = ""
    End Sub

    ''' <summary>
    ''' Each keystroke reloads the lines, so totals and the Anular/Liquidar buttons follow the
    ''' filtered set.
    ''' </summary>
    Private Sub TxtBuscarPorAbc_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscarPorAbc.TextChanged
        Call LlenaGrid()
    End Sub

    Private Sub BtnAnular_Click(sender As Object, e As EventArgs) Handles BtnAnular.Click
        If Val(TxtPk.Text) = 0 Then Exit Sub
        If Funciones.Mensajes("Desea Anular el Compromiso?", 1) = 7 Then Exit Sub

        Call Anular()
        Call Bdd.MinMaxTabla("prcabmov", "acu_tip", sSigTipAct)
    End Sub

    ''' <summary>
    ''' Anular_Compromiso returns the number of the resulting movement; only a value above 0 is
    ''' loaded.
    ''' </summary>
    Private Sub Anular()
        Dim sSigTip As String
        Dim nAcuTip As Double

        sSigTip = TxtSigTip.Text
        nAcuTip = Val(Txtacu_tip.Text)

        Dim nAnulacion
        nAnulacion = Anular_Compromiso(sSigTip, nAcuTip)


        If nAnulacion > 0 Then
            Call Buscar(nAnulacion)
        End If

    End Sub

    ''' <summary>
    ''' LiquidarCompromiso returns the number of the resulting movement; only a value above 0 is
    ''' loaded, and otherwise the current record stays on screen.
    ''' </summary>
    Private Sub Liquidar()
        Dim sSigTip As String
        Dim nAcuTip As Double

        sSigTip = TxtSigTip.Text
        nAcuTip = Val(Txtacu_tip.Text)

        Dim nLiquidacion
        nLiquidacion = LiquidarCompromiso(sSigTip, nAcuTip)
        If nLiquidacion > 0 Then
            Call Buscar(nLiquidacion)
        End If

    End Sub
    ''' <summary>
    ''' Runs PDF generation through a new Genera_pdf and CrearPDF, without passing any value from
    ''' the loaded record.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Dim genpdf As Genera_pdf
        genpdf = New Genera_pdf
        genpdf.CrearPDF()
    End Sub
End Class
