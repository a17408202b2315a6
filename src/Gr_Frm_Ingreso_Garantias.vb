' Registers and maintains guarantees stored in the grgaran table: it creates them blank or from a
' chosen work in obobras, loads one with its catalog descriptions, saves edits, and drives renewal
' (Tag 1), return (Tag 2) or a read-only view of the return adjustment (Tag 3), depending on the
' numeric mode held in the form's Tag. ConsultarDatos is the hub: load, search, creation and the
' renewal links all pass through it, and it also decides which actions stay enabled. Habilitar
' toggles edit mode around the New, Edit, Save and Cancel buttons. State is shared through the
' controls themselves, above all TxtGrnId and TxtPk, and through module-level variables such as
' cad, RsAdd and RsCon.
Imports Npgsql
Imports System.IO
Public Class Gr_Frm_Ingreso_Garantias

    ''' <summary>
    ''' Combos are filled before anything else so that ConsultarDatos can select their entries by
    ''' text. For modes 1 to 3 the guarantee id is read from TxtGrnId during Load, so the caller
    ''' must fill it before showing the form; with any other Tag nothing is loaded and the form
    ''' waits for New or Search.
    ''' </summary>
    Private Sub Gr_Frm_Ingreso_Garantias_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Carga de Combos
        CargarCombos(Me.CmbTipo, 123, 0, "", 0, 0)
        CargarCombos(Me.CmbClase, 124, 0, "", 0, 0)
        CargarCombos(Me.CmbGrn_poliza, 164, 0, "", 0, 0)
        CargarCombosProvincia(Me.CmbProvincia, 0)

        Call LlenaComboPorcentajes()

        ' Modes 1 to 3 are follow-up operations on an existing guarantee, so the normal edit panel
        ' and the voucher button are hidden.
        If Val(Me.Tag) = 1 Or Val(Me.Tag) = 2 Or Val(Me.Tag) = 3 Then
            Me.PnlControles.Visible = False
            Me.BtnGeneraCpbte.Visible = False
            ' Renewal swaps the read-only date text boxes for date pickers, so new concession and
            ' renewal dates can be chosen. It also unlocks value, advance and policy, because
            ' CmdRenovar passes those controls to RenovarGarantia.
            If Val(Me.Tag) = 1 Then
                Me.PnlOficioRenovacion.Visible = True
                Me.TxtNroOficioRenovacion.Enabled = True
                Me.TxtFechaConcesion.Visible = False
                Me.TxtFechaRenovacion.Visible = False
                Me.DttFechaConcesion.Visible = True
                Me.DttFechaRenovacion.Visible = True
                Me.DttFechaConcesion.Enabled = True
                Me.DttFechaRenovacion.Enabled = True
                Me.TxtGrdValor.Enabled = True
                Me.TxtGrdrAnticipo.Enabled = True

                ' The percentage combo is hidden in renewal, so the advance is typed directly
                ' instead of being recalculated from a percentage.
                Me.CmbPorcentajes.Visible = False
                Me.CmdRenovar.Visible = True
                Me.CmbGrn_poliza.Enabled = True
            End If

            ' Return mode unlocks the official letter number and the return date picker, and it
            ' shows the end adjustment panel whose values CmdDevolver sends on.
            If Val(Me.Tag) = 2 Then
                Me.TxtNroOficioDevolucion.Enabled = True
                Me.DttFechaDevolucion.Visible = True
                Me.DttFechaDevolucion.Enabled = True
                Me.TxtFechaDevolucion.Visible = False
                Me.CmdDevolver.Visible = True
                Me.PnlOficioDevolucion.Visible = True
                Me.PnlAjusteFin.Visible = True
            End If

            ' This call must come after the mode flags are set, because ConsultarDatos seeds the
            ' renewal or return date pickers when Tag is 1 or 2.
            Call Me.ConsultarDatos(Val(Me.TxtGrnId.Text))

            ' Mode 3 shows the end adjustment panel only when an adjustment amount or an uploaded
            ' file exists, and then only read-only, with Open in place of Upload. This check must
            ' follow ConsultarDatos because it reads the loaded fields.
            If Val(Me.Tag) = 3 Then
                If Val(Me.Txtgrn_ajuste_cont_fin.Text) > 0 Or Me.Txtgrn_archivo_dev.Text.Trim.Length > 0 Then
                    Me.PnlAjusteFin.Visible = True
                    Me.Txtgrn_ajuste_cont_fin.Enabled = False
                    Me.Dttgrn_fecha_ajuste_fin.Enabled = False
                    Me.BtnSubirArchivo.Visible = False
                    Me.BtnAbrir.Visible = True
                    Me.BtnAbrir.Enabled = True
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Switches the form between edit and view: True unlocks the data fields. The voucher button
    ''' takes the opposite state, so a voucher can only be generated while not editing. The renewal,
    ''' return and end adjustment controls are not touched here.
    ''' </summary>
    Private Sub Habilitar(bValorBoolean As Boolean)
        Me.TxtGrnNumero.Enabled = bValorBoolean
        Me.BtnBuscarCiu.Enabled = bValorBoolean
        Me.TxtGrnDetalle.ReadOnly = Not bValorBoolean
        Me.CmbTipo.Enabled = bValorBoolean
        Me.CmbClase.Enabled = bValorBoolean
        Me.BtnNomEmisor.Enabled = bValorBoolean
        Me.TxtGrdValor.Enabled = bValorBoolean
        Me.CmbPorcentajes.Enabled = bValorBoolean
        Me.BtnNomAdminsitrador.Enabled = bValorBoolean
        Me.DttFechaEmision.Enabled = bValorBoolean
        Me.DttFechaVencimiento.Enabled = bValorBoolean
        Me.CmbProvincia.Enabled = bValorBoolean
        Me.BtnGeneraCpbte.Enabled = Not bValorBoolean
        Me.TxtGrn_Contrato.Enabled = bValorBoolean
        Me.TxtGrnAjuste_cont.Enabled = bValorBoolean
        Me.DttGrd_ajuste_fecha.Enabled = bValorBoolean
        Me.CmbGrn_poliza.Enabled = bValorBoolean
    End Sub

    ''' <summary>
    ''' Clears the form, then either builds a guarantee from a work or leaves a blank form for
    ''' manual entry. In the blank case TxtGrnId is empty, so Grabar later finds no row for id 0 and
    ''' inserts a new one.
    ''' </summary>
    Private Sub CmdNuevo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdNuevo.Click
        Dim nRespuesta, vRetorno

        ' Mensajes returns the message box result, where 6 is the Yes answer of the YES-NO
        ' buttons.
        nRespuesta = Funciones.Mensajes("Desea crear la Garantía asociada a una Obra?", 1) 'YES-NO
        Call Funciones.LimpiaObjetosFormulario(Me)

        If Val(nRespuesta) = 6 Then
            vRetorno = Me.Crear_Garantia_Con_Obra()

            ' A result of 0 means the work search was cancelled or the creation threw. Edit mode
            ' is then turned off and the form stays cleared.
            If vRetorno = 0 Then
                Call Me.Habilitar(False)
                Call Me.HabilitarClass(False)
                Exit Sub
            Else
                ' Loads the row just inserted, so the fields the work did not supply can be
                ' completed before saving.
                Call Me.ConsultarDatos(vRetorno)
            End If

        End If

        Me.Habilitar(True)

    End Sub

    Private Sub CmdEditar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdEditar.Click

        ' ConsultarDatos resets TxtPk to 0 and sets it only when a row is found, so editing
        ' requires a loaded guarantee.
        If Val(Me.TxtPk.Text) = 0 Then Exit Sub
        Me.Habilitar(True)

    End Sub

    Private Sub CmdGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGrabar.Click
        ' Controls are locked before saving; Grabar reads their values regardless of their enabled
        ' state.
        Me.Habilitar(False)
        Call Grabar()
    End Sub

    Private Sub CmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancelar.Click
        Me.Habilitar(False)
    End Sub

    ''' <summary>
    ''' Fills 0 to 100 in steps of 5, which gives 21 entries: 0, 5, 10 and so on up to 100.
    ''' </summary>
    Private Sub LlenaComboPorcentajes()
        For nCont As Integer = 0 To 100 Step 5
            Me.CmbPorcentajes.Items.Add(nCont)
        Next
    End Sub

    ''' <summary>
    ''' Lets the user pick a work, copies its data into a new grgaran row and writes the new id back
    ''' onto the work. Returns the new grn_id, or 0 when no work was chosen or when any step threw.
    ''' </summary>
    Private Function Crear_Garantia_Con_Obra()
        Dim nObrId As Integer
        Dim nAdministrador As String
        Dim nGrn_id As Object
        Dim vFecha_timestamp As String
        Dim nTipAdmin As Integer = 0
        Dim nSecAdmin As Integer = 0

        Try
            nObrId = 0
            Dim FrmBusca As New Ob_Frm_Ingreso_Obras_Buscar
            FrmBusca.txtTipoBusca.Text = "1" ' obtener Obras pendientes sin garantía
            FrmBusca.ShowDialog()
            ' The search form reports the chosen obr_id through its Tag; 0 means nothing was
            ' chosen.
            nObrId = FrmBusca.Tag
            FrmBusca.Close()
            FrmBusca.Dispose()

            If nObrId = 0 Then
                Crear_Garantia_Con_Obra = 0
                ' Exit Try leaves the block with the return value 0 already set.
                Exit Try
            End If

            cad = "Select * From obobras Where Trim(obr_codemp) = '" & vgEmpresa & "' and obr_id =  " & nObrId & " "
            RsSql = RetornaTabla(cad)

            ' Rows(0) assumes the work exists for the current company. If it does not, the
            ' exception falls to the Catch and the function returns 0.
            nAdministrador = RsSql.Rows(0)("obr_administrador").ToString

            ' The work stores its administrator as text, which is matched against the direcci
            ' column of catalog 54 to get the numeric administrator code and its sector. That
            ' sector is later written as grn_departa. With no match, both values stay 0.
            cad = "select codigo, sector from tablas where codtab = 54 and direcci = '" & nAdministrador.Replace("'", "''") & "'"
            RsTmp = RetornaTabla(cad)

            If RsTmp.Rows.Count > 0 Then
                nTipAdmin = Val(RsTmp.Rows(0)("codigo"))
                nSecAdmin = Val(RsTmp.Rows(0)("sector"))
            End If

            ' The next id is the table maximum plus one across all companies; an empty table gives
            ' 0 + 1 = 1.
            cad = "select case when max(grn_id) is null then 0 else max(grn_id) end as retorna from grgaran"
            nGrn_id = RetornaUnValor(cad) + 1

            ' limit 0 returns only the column layout, which gives an empty table in which the new
            ' row is built before Insertar.
            cad = "select * from grgaran limit 0 "
            RsAdd = RetornaTabla(cad)
            vFecha_timestamp = RetornaFechaServer(2)

            RsAdd.Rows.Add()
            RsAdd.Rows(0)("grn_codemp") = RsSql.Rows(0)("obr_codemp").ToString
            RsAdd.Rows(0)("grn_id") = nGrn_id
            RsAdd.Rows(0)("grn_numero") = ""
            RsAdd.Rows(0)("grn_nro_contrato") = RsSql.Rows(0)("obr_cod_proceso")
            RsAdd.Rows(0)("cedruc") = RsSql.Rows(0)("cedruc")
            RsAdd.Rows(0)("grn_detalle") = RsSql.Rows(0)("obr_detalle")
            RsAdd.Rows(0)("grn_valor") = RsSql.Rows(0)("obr_valor")
            RsAdd.Rows(0)("grn_anticipo") = RsSql.Rows(0)("obr_anticipo")
            ' A new guarantee has no renewal links yet. grn_renova_a and grn_renova_p are the ids
            ' that ConsultarDatos shows as "RENOVA A" and "RENOVADO POR".
            RsAdd.Rows(0)("grn_renova_a") = 0
            RsAdd.Rows(0)("grn_renova_p") = 0
            RsAdd.Rows(0)("grn_login_ing") = vgCodUsu
            RsAdd.Rows(0)("grn_fecha_ing") = vFecha_timestamp

            RsAdd.Rows(0)("grn_porcen_ant") = RsSql.Rows(0)("obr_porcen_anti")
            RsAdd.Rows(0)("obr_id") = nObrId

            ' Issue and expiry dates both start as the server date; they can be changed once
            ' Habilitar(True) unlocks the pickers.
            RsAdd.Rows(0)("grn_fecha_emi") = vgFechaServer
            RsAdd.Rows(0)("grn_fecha_ven") = vgFechaServer

            RsAdd.Rows(0)("grn_administra") = nTipAdmin
            RsAdd.Rows(0)("grn_departa") = nSecAdmin

            Call Insertar(RsAdd, "grgaran")

            ' Links the work to its new guarantee by grn_id.
            cad = "update obobras set grn_id =  " & nGrn_id & " where obr_id = " & nObrId & " "
            EjecutarCadena(cad, 0)

            Crear_Garantia_Con_Obra = nGrn_id
        Catch ex As Exception
            Crear_Garantia_Con_Obra = 0
        End Try

    End Function

    ''' <summary>
    ''' Loads one guarantee of the current company into the controls, then derives the form's state
    ''' from it: which panels show, whether Edit and voucher generation stay enabled, and the
    ''' clickable renewal and work links. Every catalog is left-joined and a missing description
    ''' becomes '', so a guarantee with unset codes still loads. If no row matches, TxtPk stays 0
    ''' and the other controls keep their previous content.
    ''' </summary>
    Private Sub ConsultarDatos(ByVal nGrnId As Double)
        Me.CmbGrn_poliza.Text = "..."
        ' TxtPk is reset first, so a failed lookup leaves CmdEditar with nothing to edit.
        Me.TxtPk.Text = 0

        ' The emisor join compares the numeric grn_emisor with catalog 80's cedruc cast to
        ' numeric(14). Rows with an empty cedruc are excluded first, since an empty string cannot
        ' be cast to a number.
        cad = "select 
        case when b.descrip is null then '' else b.descrip end as contratista, 
        case when c.descrip is null then '' else c.descrip end as tipo,
        case when d.descrip is null then '' else d.descrip end as clase,
        case when e.descrip is null then '' else e.descrip end as emisor,
        case when f.descrip is null then '' else f.descrip end as administrador,
        case when g.descrip is null then '' else g.descrip end as departamento,
        case when h.nombre is null then '' else h.nombre end as provincia,
        case when i.descrip is null then '' else i.descrip end as poliza,
        a.* 
        from grgaran a
        left join ciu b on a.grn_codemp = b.codemp and a.cedruc = b.cedruc
        left join tablas c on c.codtab = 123 and c.codigo > 0 and a.grn_tipo = c.codigo  
        left join tablas d on d.codtab = 124 and d.codigo > 0 and a.grn_clase = d.codigo  
        left join tablas e on e.codtab =  80 and e.cedruc <> '' and a.grn_emisor = cast(e.cedruc as numeric(14))
        left join tablas f on f.codtab =  54 and f.codigo > 0 and a.grn_administra = f.codigo
        left join tablas g on g.codtab =  19 and g.codigo > 0 and a.grn_departa = g.codigo
        left join siprocan h on a.grn_provincia = h.codigo 
        left join tablas i on i.codtab =  164 and i.codigo > 0 and a.grn_poliza = i.codigo
        where trim(a.grn_codemp) = '" & vgEmpresa & "' 
        and a.grn_id = " & nGrnId & " "

        RsCon = RetornaTabla(cad)

        If RsCon.Rows.Count > 0 Then
            Me.TxtPk.Text = RsCon.Rows(0)("grn_id")
            Me.TxtGrnId.Text = RsCon.Rows(0)("grn_id")

            Me.TxtGrnNumero.Text = RsCon.Rows(0)("grn_numero")
            Me.TxtCedRuc.Text = RsCon.Rows(0)("cedruc").trim()
            Me.TxtCiuNombre.Text = RsCon.Rows(0)("contratista").trim()
            Me.TxtGrnDetalle.Text = RsCon.Rows(0)("grn_detalle").trim()

            ' Amounts are shown with separators. Grabar and CalculaPorcentajeAnticipo strip the
            ' commas before Val, which otherwise stops at the first comma: Val("1,500") is 1.
            Me.TxtGrdValor.Text = FormatoNumeroSepara(RsCon.Rows(0)("grn_valor"), 0)
            Me.CmbPorcentajes.Text = Val(RsCon.Rows(0)("grn_porcen_ant"))
            Me.TxtGrdrAnticipo.Text = FormatoNumeroSepara(RsCon.Rows(0)("grn_anticipo"), 0)
            Me.TxtObrId.Text = Val(RsCon.Rows(0)("obr_id"))

            Me.CmbTipo.Text = RsCon.Rows(0)("tipo").ToString.Trim
            Me.CmbClase.Text = RsCon.Rows(0)("clase").ToString.Trim

            Me.TxtGrnEmisor.Text = RsCon.Rows(0)("grn_emisor")
            Me.TxtNomEmisor.Text = RsCon.Rows(0)("emisor")

            Me.CmbPorcentajes.Text = RsCon.Rows(0)("grn_porcen_ant")
            Me.TxtFechaRegistro.Text = RsCon.Rows(0)("grn_fecha_ing")
            ' Setting the administrator code fires TxtGrnAdministrador_TextChanged, which fills
            ' TxtGrnDepartamento. That control's own handler then fills the department name, so
            ' the department shown comes from catalog 54 rather than from grn_departa.
            Me.TxtGrnAdministrador.Text = RsCon.Rows(0)("grn_administra")
            Me.TxtNomAdministrador.Text = RsCon.Rows(0)("administrador")
            Me.CmbProvincia.Text = RsCon.Rows(0)("provincia").ToString.Trim

            Me.DttFechaEmision.Value = RsCon.Rows(0)("grn_fecha_emi")
            Me.DttFechaVencimiento.Value = RsCon.Rows(0)("grn_fecha_ven")

            'nuevos
            Me.TxtGrn_Contrato.Text = RsCon.Rows(0)("grn_nro_contrato").ToString.Trim
            Me.TxtGrnAjuste_cont.Text = RsCon.Rows(0)("grn_nro_ajuste_cont").ToString.Trim
            Me.DttGrd_ajuste_fecha.Text = RsCon.Rows(0)("grn_fecha_ajuste").ToString.Trim
            Me.CmbGrn_poliza.Text = RsCon.Rows(0)("poliza").ToString.Trim

            'Garantia 1: Renovacion
            Me.TxtNroOficioRenovacion.Text = RsCon.Rows(0)("grn_nro_oficio").ToString.Trim
            ' These text boxes hold the stored concession and renewal dates; in renewal mode they
            ' are hidden, and the pickers are seeded further down instead.
            Me.TxtFechaConcesion.Text = RsCon.Rows(0)("grn_fecha_emi")
            Me.TxtFechaRenovacion.Text = RsCon.Rows(0)("grn_fecha_ren")
            'Garantia 2: Devolucion
            Me.TxtNroOficioDevolucion.Text = RsCon.Rows(0)("grn_nro_oficio_dev").ToString.Trim
            Me.TxtFechaDevolucion.Text = RsCon.Rows(0)("grn_fecha_dev").ToString.Trim

            Me.Txtgrn_ajuste_cont_fin.Text = RsCon.Rows(0)("grn_ajuste_cont_fin").ToString.Trim
            ' The end adjustment date is copied only when one is stored; otherwise the picker
            ' keeps its current value.
            If RsCon.Rows(0)("grn_fecha_ajuste_fin").ToString.Trim.Length > 0 Then
                Me.Dttgrn_fecha_ajuste_fin.Text = RsCon.Rows(0)("grn_fecha_ajuste_fin")
            End If

            Me.Txtgrn_archivo_dev.Text = RsCon.Rows(0)("grn_archivo_dev")

        End If
        If RsCon.Rows.Count = 0 Then Exit Sub

        ' A returned guarantee can no longer be edited, and the same applies to one that has both
        ' an issue date and a renewal date.
        If RsCon.Rows(0)("grn_fecha_dev").ToString.Trim.Length > 0 Then
            Me.PnlOficioDevolucion.Visible = True
            Me.CmdEditar.Enabled = False
        End If


        If RsCon.Rows(0)("grn_fecha_ren").ToString.Trim.Length > 0 And RsCon.Rows(0)("grn_fecha_emi").ToString.Trim.Length > 0 Then
            Me.PnlOficioRenovacion.Visible = True
            Me.CmdEditar.Enabled = False
        End If

        Me.lblmensajeRenp.Visible = False
        Me.lblmensajeRena.Visible = False
        Me.LblObrAsociada.Visible = False

        'Acceder a garantía que renueva
        If Val(RsCon.Rows(0)("grn_renova_p")) > 0 Then
            Me.lblmensajeRenp.Text = "RENOVADO POR: " & Val(RsCon.Rows(0)("grn_renova_p"))
            Me.lblmensajeRenp.Tag = Val(RsCon.Rows(0)("grn_renova_p"))
            Me.lblmensajeRenp.Visible = True
        End If

        'Acceder a garantía que fue renovada
        If Val(RsCon.Rows(0)("grn_renova_a")) > 0 Then
            Me.lblmensajeRena.Text = "RENOVA A: " & Val(RsCon.Rows(0)("grn_renova_a"))
            Me.lblmensajeRena.Tag = Val(RsCon.Rows(0)("grn_renova_a"))
            Me.lblmensajeRena.Visible = True
            Me.CmbPorcentajes.Visible = False
        End If

        Me.LblObrAsociada.Visible = False

        ' TxtObrId was filled from obr_id above; a positive value shows the linked work's id.
        If Val(Me.TxtObrId.Text) > 0 Then
            Me.LblObrAsociada.Text = "OBRA ASOCIADA: " & Val(Me.TxtObrId.Text)
            Me.LblObrAsociada.Tag = Val(Me.TxtObrId.Text)
            Me.LblObrAsociada.Visible = True
        End If

        Me.BtnGeneraCpbte.Enabled = True
        Me.LblSigAcuTip.Text = ""

        ' A positive grn_acutip shows grn_sigtip followed by grn_acutip, and it locks both Edit
        ' and voucher generation.
        If Val(RsCon.Rows(0)("grn_acutip")) > 0 Then
            Me.LblSigAcuTip.Text = RsCon.Rows(0)("grn_sigtip") & " " & RsCon.Rows(0)("grn_acutip")
            Me.CmdEditar.Enabled = False
            Me.BtnGeneraCpbte.Enabled = False
        End If

        ' The renewal proposal starts the new concession on the current expiry date and sets the
        ' renewal date 30 days later: expiry day D gives renewal date D + 30. Both pickers can
        ' still be changed.
        If Val(Me.Tag) = 1 Then 'Renovacion
            Me.DttFechaConcesion.Value = Me.DttFechaVencimiento.Value
            Dim vNuevaFecha As DateTime = Me.DttFechaVencimiento.Value.AddDays(30)
            Me.DttFechaRenovacion.Value = vNuevaFecha
        End If

        ' The return date defaults to the server date held in vgFechaServer.
        If Val(Me.Tag) = 2 Then 'Devolucion
            Me.DttFechaDevolucion.Value = CDate(vgFechaServer)
        End If

    End Sub

    ''' <summary>
    ''' Saves the form to grgaran in two steps. If no row exists for the current id, a skeleton row
    ''' (company, new id, entry timestamp) is inserted first. All editable fields are then written
    ''' to that same row through Actualizar, with a where clause on company and id. The new id goes
    ''' back into TxtGrnId, so saving again updates instead of inserting.
    ''' </summary>
    Private Sub Grabar()
        Dim nGrn_id As Double = Val(Me.TxtGrnId.Text)

        cad = "select * from grgaran where grn_codemp = '" & vgEmpresa & "' and grn_id = " & nGrn_id & " "
        RsAdd = RetornaTabla(cad)

        If RsAdd.Rows.Count = 0 Then
            ' Uses the same max + 1 numbering as Crear_Garantia_Con_Obra.
            cad = "select case when max(grn_id) is null then 0 else max(grn_id) end as retorna from grgaran"
            nGrn_id = RetornaUnValor(cad) + 1

            RsAdd.Rows.Add()
            RsAdd.Rows(0)("grn_codemp") = vgEmpresa
            RsAdd.Rows(0)("grn_id") = nGrn_id
            RsAdd.Rows(0)("grn_fecha_ing") = RetornaFechaServer(2)
            Call Insertar(RsAdd, "grgaran")
            Me.TxtGrnId.Text = nGrn_id
        End If

        RsAdd.Rows(0)("grn_numero") = Me.TxtGrnNumero.Text
        RsAdd.Rows(0)("cedruc") = Me.TxtCedRuc.Text
        RsAdd.Rows(0)("grn_detalle") = Me.TxtGrnDetalle.Text

        ' SelectedValue yields the catalog code behind the chosen description, which is the value
        ' the joins in ConsultarDatos match on.
        RsAdd.Rows(0)("grn_tipo") = Me.CmbTipo.SelectedValue
        RsAdd.Rows(0)("grn_clase") = Me.CmbClase.SelectedValue
        RsAdd.Rows(0)("grn_emisor") = Val(Me.TxtGrnEmisor.Text)
        ' Commas are removed so Val reads the full amount: "1,250,000" becomes 1250000.
        RsAdd.Rows(0)("grn_valor") = Val(Me.TxtGrdValor.Text.Replace(",", ""))
        RsAdd.Rows(0)("grn_anticipo") = Val(Me.TxtGrdrAnticipo.Text.Replace(",", ""))
        RsAdd.Rows(0)("grn_fecha_emi") = FormatoFecha(Me.DttFechaEmision.Value)
        RsAdd.Rows(0)("grn_fecha_ven") = FormatoFecha(Me.DttFechaVencimiento.Value)

        RsAdd.Rows(0)("grn_login_ing") = vgCodUsu
        RsAdd.Rows(0)("grn_provincia") = Me.CmbProvincia.SelectedValue.ToString.Trim
        RsAdd.Rows(0)("grn_secuen") = 0
        RsAdd.Rows(0)("grn_porcen_ant") = Val(Me.CmbPorcentajes.Text)
        RsAdd.Rows(0)("grn_administra") = Val(Me.TxtGrnAdministrador.Text)
        RsAdd.Rows(0)("grn_departa") = Val(Me.TxtGrnDepartamento.Text)

        RsAdd.Rows(0)("grn_nro_oficio_file") = ""
        RsAdd.Rows(0)("grn_fec_enviado") = ""
        RsAdd.Rows(0)("grn_nro_oficio_dev") = ""
        RsAdd.Rows(0)("obr_id") = Val(Me.TxtObrId.Text)

        RsAdd.Rows(0)("grn_nro_contrato") = Me.TxtGrn_Contrato.Text.Trim
        ' The contract adjustment number is stored as a number, so text without leading digits
        ' saves as 0.
        RsAdd.Rows(0)("grn_nro_ajuste_cont") = Val(Me.TxtGrnAjuste_cont.Text)
        RsAdd.Rows(0)("grn_fecha_ajuste") = FormatoFecha(Me.DttGrd_ajuste_fecha.Value)
        RsAdd.Rows(0)("grn_poliza") = Me.CmbGrn_poliza.SelectedValue

        Call Actualizar(RsAdd, "grgaran", "where grn_codemp = '" & vgEmpresa & "' and grn_id = " & nGrn_id & " ")

    End Sub

    ''' <summary>
    ''' The search form returns the chosen grn_id in its Tag; 0 means it was closed without a
    ''' selection.
    ''' </summary>
    Private Sub CmdBuscar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdBuscar.Click
        Dim FrmBusca As New Gr_Frm_Ingreso_Garantias_Buscar
        Dim nRetorno As Double
        FrmBusca.ShowDialog()

        'OBTENER EL ID DEL FRMBUSCA
        nRetorno = Val(FrmBusca.Tag)
        FrmBusca.Close()
        FrmBusca.Dispose()

        If nRetorno = 0 Then Exit Sub
        Call Me.ConsultarDatos(nRetorno)

    End Sub

    Private Sub BtnBuscarCiu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnBuscarCiu.Click

        ' The default instance of the search form is used, so its Tag still holds the choice after
        ' it closes. An empty Tag means no selection.
        SiFrmCiuBuscar.ShowDialog()
        Dim vRetorno As Object = SiFrmCiuBuscar.Tag

        If vRetorno.ToString.Trim.Length = 0 Then Exit Sub

        Me.TxtCedRuc.Text = vRetorno
        Me.TxtCiuNombre.Text = RetornaNombreCiu(vRetorno)

    End Sub

    Private Sub BtnNomEmisor_Click(sender As Object, e As EventArgs) Handles BtnNomEmisor.Click
        SiFrmBuscarCatalogo.TxtCodTab.Text = "80"
        SiFrmBuscarCatalogo.ShowDialog()

        Dim vRetorno As Object = SiFrmBuscarCatalogo.Tag
        If Val(vRetorno) = 0 Then Exit Sub

        ' The catalog dialog returns a catalog code, but the guarantee stores the emisor's cedruc.
        ' The code is therefore converted with a parameterised query, and ConsultarDatos joins
        ' back on that cedruc.
        Me.TxtGrnEmisor.Text = RetornaTablaParametros("select cedruc from tablas where codemp = @codemp and codtab = 80 and codigo = @codigo", New NpgsqlParameter("@codemp", vgEmpresa), New NpgsqlParameter("@codigo", CDec(Val(vRetorno)))).Rows(0)("cedruc").ToString.Trim
        Me.TxtNomEmisor.Text = RetornaNombreTablas(80, Val(Me.TxtGrnEmisor.Text), Me.TxtGrnEmisor.Text)

    End Sub

    Private Sub BtnNomAdminsitrador_Click(sender As Object, e As EventArgs) Handles BtnNomAdminsitrador.Click

        SiFrmBuscarAdministrador.ShowDialog()
        Dim vRetorno As Object = SiFrmBuscarAdministrador.Tag
        SiFrmBuscarAdministrador.Close()
        ' A Tag of 0 means the dialog was closed without choosing an administrator.
        If vRetorno = 0 Then Exit Sub

        ' Triggers the TextChanged chain that fills the department code and then its name.
        Me.TxtGrnAdministrador.Text = vRetorno

        Me.TxtNomAdministrador.Text = RetornaNombreTablas(54, vRetorno, "")

    End Sub

    ''' <summary>
    ''' Recalculates the advance each time a percentage is picked.
    ''' </summary>
    Private Sub CmbPorcentajes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbPorcentajes.SelectedIndexChanged
        CalculaPorcentajeAnticipo()
    End Sub

    ''' <summary>
    ''' Computes advance = value × percentage / 100. For example, a value of "1,250,000" at 20 gives
    ''' 1250000 × 0.2 = 250000, formatted with separators.
    ''' </summary>
    Private Sub CalculaPorcentajeAnticipo()
        Dim nPorAnt As Double
        Dim nGrdValor As Double

        nPorAnt = Val(Me.CmbPorcentajes.Text)
        nGrdValor = Val(Me.TxtGrdValor.Text.Replace(",", ""))

        Me.TxtGrdrAnticipo.Text = FormatoNumeroSepara(nGrdValor * (nPorAnt / 100), 0)
    End Sub

    ''' <summary>
    ''' Looks up the administrator's sector in catalog 54 and puts it in TxtGrnDepartamento, which
    ''' in turn fires TxtGrnDepartamento_TextChanged. This runs on every change, whether typed or
    ''' set in code.
    ''' </summary>
    Private Sub TxtGrnAdministrador_TextChanged(sender As Object, e As EventArgs) Handles TxtGrnAdministrador.TextChanged
        Dim nAdmin As Double
        Dim nDepar As Object
        nAdmin = Val(Me.TxtGrnAdministrador.Text)

        cad = " select sector as retorna
            From tablas
            Where codtab = 54
	        And codigo > 0
	        And codigo = " & nAdmin & " "

        nDepar = RetornaUnValor(cad)

        Me.TxtGrnDepartamento.Text = nDepar.ToString

    End Sub

    ''' <summary>
    ''' Resolves the department code against catalog 19, the same catalog that ConsultarDatos joins
    ''' as departamento.
    ''' </summary>
    Private Sub TxtGrnDepartamento_TextChanged(sender As Object, e As EventArgs) Handles TxtGrnDepartamento.TextChanged
        Dim nDpto As Double = Val(Me.TxtGrnDepartamento.Text)
        Dim vNombreDepa As Object

        cad = "Select descrip as retorna 
                From tablas
                Where codtab = 19
	            And codigo > 0
	            And codigo = " & nDpto & "  "
        vNombreDepa = RetornaUnValor(cad)

        Me.TxtNomDepartamento.Text = vNombreDepa

    End Sub

    ''' <summary>
    ''' Jumps to the guarantee that this one renews. It works only in plain mode (Tag 0), so a
    ''' renewal or return in progress is not switched to another record.
    ''' </summary>
    Private Sub lblmensajeRena_Click(sender As Object, e As EventArgs) Handles lblmensajeRena.Click
        If Val(Me.Tag) > 0 Then Exit Sub
        Dim vGarantiaOrigen As Double
        vGarantiaOrigen = Val(Me.lblmensajeRena.Tag)
        Call Me.ConsultarDatos(vGarantiaOrigen)
    End Sub

    ''' <summary>
    ''' Jumps to the guarantee that renewed this one, under the same plain-mode restriction.
    ''' </summary>
    Private Sub lblmensajeRenp_Click(sender As Object, e As EventArgs) Handles lblmensajeRenp.Click
        If Val(Me.Tag) > 0 Then Exit Sub
        Dim vGarantiaOrigen As Double
        vGarantiaOrigen = Val(Me.lblmensajeRenp.Tag)
        Call Me.ConsultarDatos(vGarantiaOrigen)
    End Sub

    Private Sub BtnGeneraCpbte_Click(sender As Object, e As EventArgs) Handles BtnGeneraCpbte.Click
        If Val(Me.TxtGrnId.Text) = 0 Then Exit Sub
        Call GeneraCpbte(Val(Me.TxtGrnId.Text)) 'Modulo - Mod_Procesos_Garantias
    End Sub

    ''' <summary>
    ''' Requires a saved guarantee and a return letter number, then asks for confirmation, where 7
    ''' is the No answer. It then hands the return date, end adjustment amount and date, and
    ''' uploaded file name to DevolverGarantia and closes the form.
    ''' </summary>
    Private Sub CmdDevolver_Click(sender As Object, e As EventArgs) Handles CmdDevolver.Click
        Dim vRetorno As Object
        Dim vFechaDev As Object
        Dim vFechaAjusteFin As Object

        If Val(Me.TxtGrnId.Text) = 0 Then Exit Sub
        If Me.TxtNroOficioDevolucion.Text.ToString.Trim.Length = 0 Then
            Mensajes("Ingrese el Nro de Oficio de la Devolución", 0)
            Exit Sub
        End If

        vRetorno = Mensajes("Desea realizar la Devolución de la garantía", 1)
        If vRetorno = 7 Then Exit Sub

        ' Both dates go through FormatoFecha, the same conversion that Grabar uses for grgaran
        ' dates.
        vFechaDev = FormatoFecha(Me.DttFechaDevolucion.Value)
        vFechaAjusteFin = FormatoFecha(Me.Dttgrn_fecha_ajuste_fin.Value)
        Call DevolverGarantia(Val(Me.TxtGrnId.Text), Me.TxtNroOficioDevolucion.Text, vFechaDev, Me.Txtgrn_ajuste_cont_fin.Text, vFechaAjusteFin, Me.Txtgrn_archivo_dev.Text)
        Me.Close()

    End Sub

    ''' <summary>
    ''' Uses the same validation and confirmation as a return. Value and advance have their commas
    ''' removed before Val, so "1,500" is sent as 1500, not 1.
    ''' </summary>
    Private Sub CmdRenovar_Click(sender As Object, e As EventArgs) Handles CmdRenovar.Click
        Dim vRetorno As Object
        Dim vPoliza As Object

        If Val(Me.TxtGrnId.Text) = 0 Then Exit Sub
        If Me.TxtNroOficioRenovacion.Text.ToString.Trim.Length = 0 Then
            Mensajes("Ingrese el Nro de Oficio de la Renovación", 0)
            Exit Sub
        End If

        vRetorno = Mensajes("Desea realizar la Renovación de la garantía", 1)
        If vRetorno = 7 Then Exit Sub

        ' SelectedValue is the policy catalog code, not its description.
        vPoliza = Me.CmbGrn_poliza.SelectedValue

        Call RenovarGarantia(Val(Me.TxtGrnId.Text), Me.TxtNroOficioRenovacion.Text,
                                Me.DttFechaConcesion.Value, Me.DttFechaRenovacion.Value, Val(Me.TxtGrdValor.Text.Replace(",", "")),
                                Val(Me.TxtGrdrAnticipo.Text.Replace(",", "")), vPoliza)
        Me.Close()

    End Sub

    Private Sub LblObrAsociada_Click(sender As Object, e As EventArgs) Handles LblObrAsociada.Click
        If Val(Me.Tag) > 0 Then Exit Sub

    End Sub

    ''' <summary>
    ''' Builds the shared vgParametrosRep from a report code, a "#" and the guarantee id, then
    ''' passes it to Imprimir.
    ''' </summary>
    Private Sub CmdImprimir_Click(sender As Object, e As EventArgs) Handles CmdImprimir.Click

        If Val(Me.TxtGrnId.Text) = 0 Then Exit Sub
        vgParametrosRep = "802#" & Val(Me.TxtGrnId.Text)

        Call Imprimir(vgParametrosRep)

    End Sub

    ''' <summary>
    ''' Lets the user pick a PDF and copies it into the Garantias subfolder of the documents path,
    ''' creating that folder when it is missing. Only the prefixed name is kept in
    ''' Txtgrn_archivo_dev, which CmdDevolver passes to DevolverGarantia.
    ''' </summary>
    Private Sub BtnSubirArchivo_Click(sender As Object, e As EventArgs) Handles BtnSubirArchivo.Click
        Dim file As String
        Dim OpenFileDialog1 As New OpenFileDialog
        With OpenFileDialog1
            .InitialDirectory = vgDirImagenes
            .Filter = "Documentos (*.pdf)|*.pdf"
            .FilterIndex = 2
            .RestoreDirectory = True

            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                file = .FileName
                Dim sRuta As String
                Dim onlyFileName As String
                sRuta = file
                ' For example, guarantee 15 with a picked file acta.pdf gives 15_acta.pdf.
                onlyFileName = Val(Me.TxtGrnId.Text) & "_" & Path.GetFileName(sRuta)
                ' Only the file name, led by the guarantee id so that two guarantees' files of the
                ' same name do not overwrite each other, is stored. BtnAbrir rebuilds the full path
                ' from the documents folder plus "Garantias\".
                Me.Txtgrn_archivo_dev.Text = onlyFileName
                Dim sCarpeta As Object = RetornaPathDocumentos()

                ' The subfolder name is appended directly, so the path returned must end in a
                ' separator for the result to be a subfolder.
                sCarpeta = sCarpeta & "Garantias\"
                If Not Directory.Exists(sCarpeta) Then MkDir(sCarpeta)
                sCarpeta = sCarpeta & onlyFileName

                FileCopy(file, sCarpeta)

            End If

        End With
    End Sub

    ''' <summary>
    ''' Rebuilds the stored file's location and starts it as a process, which opens it with its
    ''' associated program. Any failure, such as a missing file, is shown as a message instead of
    ''' propagating.
    ''' </summary>
    Private Sub BtnAbrir_Click(sender As Object, e As EventArgs) Handles BtnAbrir.Click
        Try
            Dim sUbicacion As String
            Dim proc As New Process

            If Me.Txtgrn_archivo_dev.Text.Trim.Length = 0 Then Exit Sub
            sUbicacion = RetornaPathDocumentos() & "Garantias\" & Me.Txtgrn_archivo_dev.Text.Trim

            proc.StartInfo.FileName = sUbicacion
            proc.Start()

        Catch ex As Exception
            Mensajes(ex.Message & "", 0)
        End Try
    End Sub

    Private Sub CmbTipo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbTipo.SelectedIndexChanged

    End Sub
End Class
