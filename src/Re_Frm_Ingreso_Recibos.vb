''' <summary>
''' A Windows form for creating, editing, approving and annulling receipts, each with a header row
''' in rerecibovarios and line items in rerecibovarios_det. The current receipt's id lives in TxtPk,
''' and almost every method reads it from there. Adding a concept inserts one line per rubro, and
''' grid edits write each line back at once. Grabar then stores the header from the total and
''' description rebuilt from those lines. The state field drives the buttons: 2 on creation, 3 once
''' approved, 6 once annulled, and VerificaEstado enables or hides commands to match.
''' </summary>
Public Class Re_Frm_Ingreso_Recibos
    Inherits FrmClase
#Region "CLAUSULAS Y FUNCIONES USUALES "
    Private Sub Re_Frm_Ingreso_Recibos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    ''' <summary>
    ''' Columns 1 to 3 are description, quantity and unit price, in the order set by InitGrid. The
    ''' column count is checked because an empty grid is left unbound and has no columns.
    ''' </summary>
    Private Sub HabilitarLocal(bValorBoolean As Boolean)
        Dttrcb_fecha.Enabled = bValorBoolean
        Btncedruc.Enabled = bValorBoolean

        BtnBuscaItem.Enabled = bValorBoolean
        BtnQuitarItem.Enabled = bValorBoolean
        If Grid1.Columns.Count > 0 Then
            Grid1.Columns(1).ReadOnly = Not bValorBoolean
            Grid1.Columns(2).ReadOnly = Not bValorBoolean
            Grid1.Columns(3).ReadOnly = Not bValorBoolean
        End If
    End Sub
    ''' <summary>
    ''' A header with a blank cedruc and state below 3 is one this user created but never gave a
    ''' client. If any such header exists, no new receipt is started, so each user has at most one
    ''' pending receipt at a time.
    ''' </summary>
    Private Sub CmdNuevo_Click(sender As Object, e As EventArgs) Handles CmdNuevo.Click
        cad = "Select CAST(count(*) As numeric(6)) As retorna 
        From rerecibovarios 
        Where Trim(cedruc) = '' 
        And rcb_estado < 3 
        and cod_usu = " & vgCodUsu & " "

        Dim nContRegs = Bdd.RetornaUnValor(cad)
        If nContRegs > 0 Then
            Mensajes("Existen registros pendientes de utilizar, por favor revisar", 0)
            HabilitarClass(False)
        Else
            HabilitarLocal(True)
            LimpiaObjetosFormulario(Me)
            ' A pk of 0 matches no row, so Grabar takes its insert path and the new header exists
            ' in the table before any line is added.
            TxtPk.Text = "0"
            Grabar()
        End If
    End Sub
    Private Sub CmdEditar_Click(sender As Object, e As EventArgs) Handles CmdEditar.Click
        ' Val of an empty or non-numeric id is 0, so editing needs a loaded receipt.
        If Val(TxtPk.Text) = 0 Then Exit Sub
        HabilitarLocal(True)
    End Sub
    Private Sub CmdGrabar_Click(sender As Object, e As EventArgs) Handles CmdGrabar.Click
        HabilitarLocal(False)
        Grabar()
    End Sub
    Private Sub CmdCancelar_Click(sender As Object, e As EventArgs) Handles CmdCancelar.Click
        HabilitarLocal(False)
        ' Cell edits are already stored as they happen, so this throws away unsaved header
        ' changes and stores the header total and description rebuilt from the saved lines.
        Representa_Datos(Val(TxtPk.Text))
        ' Without a loaded receipt there is no header to store, and Grabar would otherwise insert
        ' a new one.
        If Val(TxtPk.Text) > 0 Then Grabar()
    End Sub
    Private Sub CmdBuscar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdBuscar.Click
        Dim nIdTabla

        ' The search form returns the chosen id in its Tag, with 0 meaning nothing was picked.
        Re_Frm_Buscar_Recibo.ShowDialog()
        nIdTabla = Re_Frm_Buscar_Recibo.Tag
        Re_Frm_Buscar_Recibo.Close()

        If nIdTabla = 0 Then Exit Sub
        Representa_Datos(nIdTabla)
    End Sub
    Private Sub CmdImprimir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdImprimir.Click
        If Val(TxtPk.Text) = 0 Then Exit Sub

        vgParametrosRep = "708#" & Val(TxtPk.Text)
        Imprimir(vgParametrosRep)
    End Sub
    Private Sub CmdAprobar_Click(sender As Object, e As EventArgs) Handles CmdAprobar.Click
        Aprobar()
        ' Reloading refreshes TxtEstado, so VerificaEstado sets the buttons for the new state. If
        ' the user declined, the reload only redisplays the same data.
        Representa_Datos(Val(TxtPk.Text))
    End Sub
    Private Sub CmdDesaprobar_Click(sender As Object, e As EventArgs) Handles CmdDesaprobar.Click
        Anular()
        Representa_Datos(Val(TxtPk.Text))
    End Sub
    ''' <summary>
    ''' When no header matches, the fields keep their old values. llenaGrid reads TxtPk, not
    ''' nIdTabla, so the grid shows the lines of whatever id TxtPk still holds.
    ''' </summary>
    Private Sub Representa_Datos(ByVal nIdTabla As Object)
        ' The annulment panel is hidden first and is shown again only when the loaded header has
        ' an annulment note.
        Pnlrcb_obser_anula.Visible = False

        cad = "SELECT a.*
	    FROM rerecibovarios a
	    WHERE a.rcb_codemp = '" & vgEmpresa & "'
	    and  a.rcb_id = " & Val(nIdTabla) & " "
        RsSql = Bdd.RetornaTabla(cad)
        If RsSql.Rows.Count > 0 Then
            TxtPk.Text = RsSql.Rows(0)("rcb_id")
            TxtEstado.Text = Val(RsSql.Rows(0)("rcb_estado"))
            Txtrcb_id.Text = RsSql.Rows(0)("rcb_id")
            Txtrcb_nro.Text = RsSql.Rows(0)("rcb_nro")
            Dttrcb_fecha.Value = RsSql.Rows(0)("rcb_fecha")
            Txtrcb_direccion.Text = RsSql.Rows(0)("rcb_direccion")
            Txtcedruc.Text = RsSql.Rows(0)("cedruc")
            Txtcedruc_nombre.Text = Bdd.RetornaNombreCiu(Txtcedruc.Text)
            Txtrcb_monto.Text = FormatoNumeroSepara(RsSql.Rows(0)("rcb_monto"), 0)
            Txtrcb_descripcion.Text = RsSql.Rows(0)("rcb_descripcion").trim()
            Txtrcb_obser_anula.Text = RsSql.Rows(0)("rcb_obser_anula").trim()

            If Txtrcb_obser_anula.Text.Trim().Length > 0 Then
                Pnlrcb_obser_anula.Visible = True
            End If
        End If

        llenaGrid()
    End Sub
    Private Sub Btncedruc_Click(sender As Object, e As EventArgs) Handles Btncedruc.Click
        Dim sCedRuc As String

        ' The client search returns the chosen cedruc in its Tag, and an empty string means the
        ' search was cancelled.
        SiFrmCiuBuscar.ShowDialog()
        sCedRuc = SiFrmCiuBuscar.Tag
        SiFrmCiuBuscar.Close()


        If sCedRuc.ToString.Length = 0 Then Exit Sub

        DatosCliente(sCedRuc)
    End Sub
    ''' <summary>
    ''' Name and address are filled only when the cedruc exists for this company. Otherwise the form
    ''' stays unchanged, including Txtcedruc.
    ''' </summary>
    Private Sub DatosCliente(ByVal sCedRuc As String)
        cad = "SELECT a.descrip, a.direcci  
	    FROM ciu a
	    WHERE a.codemp = '" & vgEmpresa & "'
	    AND a.cedruc = '" & sCedRuc.Replace("'", "''") & "'"
        RsTmp = Bdd.RetornaTabla(cad)
        If RsTmp.Rows.Count > 0 Then
            Txtcedruc.Text = sCedRuc
            Txtcedruc_nombre.Text = RsTmp.Rows(0)("descrip")
            Txtrcb_direccion.Text = RsTmp.Rows(0)("direcci")
        End If
    End Sub

    ''' <summary>
    ''' Lines need both a saved header and a client. The rubro form's Tag is set before it opens and
    ''' holds the chosen concept when it closes, with 0 meaning none.
    ''' </summary>
    Private Sub BtnBuscaItem_Click(sender As Object, e As EventArgs) Handles BtnBuscaItem.Click
        Dim sRubroRet As Object


        If Val(TxtPk.Text) = 0 Then Exit Sub
        If Txtcedruc.Text.Trim.Length = 0 Then
            Mensajes("Debe seleccionar un Cliente", 0)
            Exit Sub
        End If

        Re_Frm_Ingreso_Rubros_Recibos.Tag = 1
        Re_Frm_Ingreso_Rubros_Recibos.ShowDialog()
        sRubroRet = Re_Frm_Ingreso_Rubros_Recibos.Tag

        Re_Frm_Ingreso_Rubros_Recibos.Close()
        If sRubroRet = 0 Then Exit Sub
        ProcesoRubro(sRubroRet)
    End Sub
    ''' <summary>
    ''' Each child rubro of the chosen concept becomes one line with rbr_id fixed at 3 and no
    ''' description, quantity or price. The grid then shows the rubro name in the description
    ''' column.
    ''' </summary>
    Private Sub ProcesoRubro(ByVal sRubroRet As String)
        cad = "Select rrb_id, rrb_nombre
            From rerubros_recibo
            Where rrb_idp = '" & sRubroRet.Replace("'", "''") & "'
            order by 1"
        RsSql = Bdd.RetornaTabla(cad)
        If RsSql.Rows.Count = 0 Then
            Mensajes("El Concepto no tiene rubros, por favor ingresar los rubros correspondientes", 0)
            Exit Sub
        End If

        Dim nidrcb As Double
        Dim sCodrrb, sNomrrb As Object
        Dim rSecuen As Double
        Dim nCodeft = 3

        nidrcb = Val(Txtrcb_id.Text)

        For I = 0 To RsSql.Rows.Count - 1
            sCodrrb = RsSql.Rows(I)("rrb_id")
            sNomrrb = RsSql.Rows(I)("rrb_nombre")

            'RECUPERA EL SIGUIENTE SECUENCIAL DE ITEM
            cad = "Select MAX(rbd_secuen) As retorna 
            From rerecibovarios_det
            Where rcb_codemp = '" & vgEmpresa & "'
            And rcb_id = " & nidrcb & "  "
            rSecuen = Val(Bdd.RetornaUnValor(cad)) + 1
            cad = "INSERT INTO  rerecibovarios_det(rcb_codemp, rcb_id, rbr_id, rbd_secuen, rrb_id)  
            values('" & vgEmpresa & "', " & nidrcb & ", " & nCodeft & "," & rSecuen & ",'" & sCodrrb.ToString().Replace("'", "''") & "')"
            Bdd.EjecutarCadena(cad, 0)
        Next

        llenaGrid()

        ' Only the text box changes here, and the description reaches the table on the next
        ' Grabar.
        ActualizaDescrpcionCab()
    End Sub
    ''' <summary>
    ''' The grid descriptions are joined with CRLF and the trailing separator is cut off. Rows "A"
    ''' and "B" give "A", CRLF, "B", and an empty grid gives an empty description.
    ''' </summary>
    Private Sub ActualizaDescrpcionCab()
        Dim cadena As String = ""

        For Each fila As DataGridViewRow In Grid1.Rows
            cadena &= fila.Cells("rbd_descripcion").Value.ToString.Trim() & vbCrLf
        Next

        If cadena.Length > 0 Then cadena = cadena.Substring(0, cadena.Length - vbCrLf.Length)
        Txtrcb_descripcion.Text = cadena
    End Sub
    ''' <summary>
    ''' The query uses the stored description when it has one and the rubro name otherwise. The
    ''' DataSource is left as Nothing when there are no lines.
    ''' </summary>
    Private Sub llenaGrid()
        Dim rPkDet As String

        rPkDet = TxtPk.Text

        Grid1.DataSource = Nothing
        cad = "select a.rbd_secuen, 
	    CAST(case when a.rbd_descripcion = '' then trim(b.rrb_nombre) else trim(a.rbd_descripcion) end as character(200)) as rbd_descripcion, 
	    a.rbd_cantidad, a.rbd_valor_uni, a.rbd_total 
	    from rerecibovarios_det a
	    left join rerubros_recibo b on a.rrb_id = b.rrb_id
	    where a.rcb_codemp = '" & vgEmpresa & "'
	    and a.rcb_id = " & Val(rPkDet) & "
	    order by rbd_secuen"

        RsDet = Bdd.RetornaTabla(cad)
        If RsDet.Rows.Count > 0 Then Grid1.DataSource = RsDet

        InitGrid(Grid1)
        Btncedruc.Enabled = True
        ' Once a receipt has lines, the client button is disabled and its client can no longer be
        ' changed from here.
        If Grid1.Rows.Count > 0 Then Btncedruc.Enabled = False

        ' The grid has just been rebound, so its editable columns are set again whenever CmdSalir
        ' is disabled.
        If Not CmdSalir.Enabled And Grid1.Columns.Count > 0 Then
            Grid1.Columns(1).ReadOnly = False
            Grid1.Columns(2).ReadOnly = False
            Grid1.Columns(3).ReadOnly = False
        End If

        VerificaEstado()
    End Sub
    Private Sub InitGrid(ByVal ObjGrid As DataGridView)
        ' Each entry is width, title and format. The entries follow the query's column order, and
        ' the sequence column has width 0.
        vgHeader = {
           {0, "SECUEN", "S"},
           {600, "DESCRIPCION", "S"},
           {90, "CANTIDAD", "N2"},
           {90, "P.UNIT.", "N2"},
           {90, "TOTAL", "N4"}}
        Funciones.InitGrid(ObjGrid, vgHeader, 0, 1, 0, 0)
    End Sub
    ''' <summary>
    ''' The state buttons are left alone while CmdSalir is disabled. In state 3, Print is enabled,
    ''' Edit and Delete are off, and Approve is swapped for Unapprove. In state 6 every state
    ''' command is disabled, and Print stays off.
    ''' </summary>
    Private Sub VerificaEstado()
        If CmdSalir.Enabled = False Then Exit Sub

        CmdAprobar.Enabled = True
        CmdDesaprobar.Enabled = True
        Dim nEstado As Double

        nEstado = Val(TxtEstado.Text)
        CmdImprimir.Enabled = False

        Dim vHab As Boolean = True
        If nEstado = 3 Then
            CmdImprimir.Enabled = True
            vHab = False
        End If
        CmdEditar.Enabled = vHab
        CmdEliminar.Enabled = vHab
        CmdAprobar.Visible = vHab
        CmdDesaprobar.Visible = Not vHab

        If nEstado = 6 Then
            CmdEditar.Enabled = False
            CmdAprobar.Enabled = False
            CmdDesaprobar.Enabled = False
            CmdEliminar.Enabled = False
        End If
    End Sub

#End Region
    ''' <summary>
    ''' The line is deleted by the sequence number of the current row. Remaining lines keep their
    ''' numbers, so the next MAX+1 follows the highest number still saved. Any error, such as no
    ''' current row, is ignored.
    ''' </summary>
    Private Sub BtnQuitarItem_Click(sender As Object, e As EventArgs) Handles BtnQuitarItem.Click
        Try
            Dim pk As Double = Val(TxtPk.Text)
            Dim rbd_secuen As String = Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("rbd_secuen").ToString.Trim

            cad = "delete from rerecibovarios_det 
            where rcb_codemp = '" & vgEmpresa & "' 
            and rcb_id = " & pk & "  
            And rbd_secuen = " & Val(rbd_secuen) & " "
            Bdd.EjecutarCadena(cad, 0)
            llenaGrid()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' An edit to description, quantity or unit price writes the whole row back at once, with total
    ''' = quantity × unit price. For example, 3 × 12.50 stores 37.5. The row is taken from the first
    ''' selected cell, not from e.RowIndex.
    ''' </summary>
    Private Sub Grid1_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.CellEndEdit
        Dim rPkDet As Double
        Dim I As Integer
        Dim rTotal As Double
        Dim rbd_secuen As String

        rPkDet = Val(TxtPk.Text)
        I = Grid1.SelectedCells(0).RowIndex
        rbd_secuen = Grid1.Rows(I).DataBoundItem("rbd_secuen").ToString

        If Grid1.Columns(e.ColumnIndex).Name.ToUpper = "rbd_descripcion".ToUpper Or Grid1.Columns(e.ColumnIndex).Name.ToUpper = "rbd_cantidad".ToUpper Or Grid1.Columns(e.ColumnIndex).Name.ToUpper = "rbd_valor_uni".ToUpper Then
            If Grid1.SelectedCells.Count <> 0 Then
                ' Values come from the bound data row, which by this event holds the committed
                ' cell value.
                Dim rbd_descripcion As String = Grid1.Rows(I).DataBoundItem("rbd_descripcion").ToString.Trim().ToUpper()
                Dim rbd_cantidad As Double = Val(Grid1.Rows(I).DataBoundItem("rbd_cantidad"))
                Dim rbd_valor_uni As Double = Val(Grid1.Rows(I).DataBoundItem("rbd_valor_uni"))
                rTotal = rbd_cantidad * rbd_valor_uni

                cad = "update rerecibovarios_det set rbd_descripcion = '" & rbd_descripcion.Replace("'", "''") & "', rbd_cantidad = " & rbd_cantidad & ", rbd_valor_uni = " & rbd_valor_uni & ", rbd_total = " & rTotal & "
                where rcb_codemp = '" & vgEmpresa & "' 
                and rcb_id = " & rPkDet & "  
                and rbd_secuen = " & Val(rbd_secuen) & " "
                Bdd.EjecutarCadena(cad, 0)
                ' The bound row receives the uppercased text and the new total, so the grid
                ' matches what was stored.
                Grid1.Rows(I).DataBoundItem("rbd_descripcion") = rbd_descripcion
                Grid1.Rows(I).DataBoundItem("rbd_total") = FormatoNumeroSepara(rTotal, 0)
            End If

            ActualizaTotales()
        End If
    End Sub
    ''' <summary>
    ''' The total is summed from the saved lines rather than the grid. Nvl turns a receipt with no
    ''' lines into 0.
    ''' </summary>
    Private Sub ActualizaTotales()
        Dim rPkDet As Double

        rPkDet = Val(TxtPk.Text)
        cad = "select sum(rbd_total) as retorna
	    from rerecibovarios_det 
	    where rcb_codemp = '" & vgEmpresa & "'
	    and rcb_id = " & rPkDet & " "
        Dim rTotal As Double = Val(Nvl(Bdd.RetornaUnValor(cad), 0))
        Txtrcb_monto.Text = FormatoNumeroSepara(rTotal, 0).ToString
    End Sub
    ''' <summary>
    ''' Total and description are rebuilt first so the header agrees with its lines. If no row has
    ''' this id, one is inserted first, so the update that follows always has a row to write to.
    ''' </summary>
    Private Sub Grabar()
        Dim pk As Double
        Dim sec As Object

        ActualizaTotales()
        ActualizaDescrpcionCab()

        pk = Val(TxtPk.Text)
        cad = "select * from rerecibovarios where rcb_codemp = '" & vgEmpresa & "' and rcb_id = " & pk & "  "
        RsAdd = Bdd.RetornaTabla(cad)

        If RsAdd.Rows.Count = 0 Then
            ' A new header id is one above the highest id for this company. The table stays locked
            ' until the header is inserted, so two users cannot take the same id and number.
            cad = "BEGIN WORK; LOCK TABLE rerecibovarios IN EXCLUSIVE MODE;" : Call Bdd.EjecutarCadena(cad)
            cad = "Select max(rcb_id) As retorna From rerecibovarios  Where rcb_codemp = '" & vgEmpresa & "'"
            pk = Val(Bdd.RetornaUnValor(cad)) + 1

            ' This takes a number from the shared counter in tablas and advances it, under the lock
            ' above.
            sec = RetornaSecuenciaRecibo(1)

            RsAdd.Rows.Add()
            RsAdd.Rows(0)("rcb_codemp") = vgEmpresa
            RsAdd.Rows(0)("rcb_id") = pk
            RsAdd.Rows(0)("rcb_nro") = sec
            ' New headers start in state 2 and belong to the current user, which is what
            ' CmdNuevo's pending check counts.
            RsAdd.Rows(0)("rcb_estado") = 2
            RsAdd.Rows(0)("cod_usu") = vgCodUsu

            Bdd.Insertar(RsAdd, "rerecibovarios")
            cad = "COMMIT WORK;" : Call Bdd.EjecutarCadena(cad)
        End If

        RsAdd.Rows(0)("rcb_fecha") = FormatoFecha(Dttrcb_fecha.Value)
        RsAdd.Rows(0)("cedruc") = Txtcedruc.Text.Trim()
        ' Val stops at the first comma, so Val("1,250.00") would give 1. Removing commas first
        ' gives 1250.
        RsAdd.Rows(0)("rcb_monto") = Val(Txtrcb_monto.Text.Replace(",", ""))
        RsAdd.Rows(0)("rcb_descripcion") = Txtrcb_descripcion.Text.Trim()

        Bdd.Actualizar(RsAdd, "rerecibovarios", " where rcb_codemp = '" & vgEmpresa & "' and rcb_id = " & pk & " ")

        ' Reloading puts the id of a newly inserted header into TxtPk and refreshes the grid and
        ' buttons.
        Representa_Datos(pk)
    End Sub
    ''' <summary>
    ''' The counter is read from the tablas row with codtab 134 and codigo 1, and one more than its
    ''' stored value is returned. The value is written back only when the argument is 1. For
    ''' example, a stored 41 returns 42 and stores 42.
    ''' </summary>
    Private Function RetornaSecuenciaRecibo(ByVal nSumaSecuencia As Short) As Object
        cad = "Select vendedor as retorna
        From tablas
        Where codemp = '" & vgEmpresa & "'
        And codtab = 134
	    And codigo = 1"
        Dim nContador = Val(Bdd.RetornaUnValor(cad)) + 1

        If nSumaSecuencia = 1 Then
            cad = "Update tablas SET vendedor = " & nContador & " 
            where codemp = '" & vgEmpresa & "'
            And codtab = 134
		    And codigo = 1"
            Bdd.EjecutarCadena(cad, 0)
        End If

        Return nContador
    End Function

    Private Sub Grid1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.CellContentClick

    End Sub
    Private Sub Aprobar()
        Dim nEstado As Integer = 3 'APROBADA

        ' Approval needs both an id and a client. A reply of 7 from the confirmation cancels it.
        If TxtPk.Text.Trim.Length = 0 Or Txtcedruc.Text.Trim.Length = 0 Then Exit Sub
        If Mensajes("Desea Aprobar el Recibo?", 1) = 7 Then Exit Sub

        Dim rPK As Double
        rPK = Val(TxtPk.Text)
        cad = "Update rerecibovarios   SET rcb_estado  = " & nEstado & "  
        where rcb_codemp = '" & vgEmpresa & "'
        And rcb_id  =  " & rPK & " "
        Bdd.EjecutarCadena(cad, 0)
    End Sub
    Private Sub Anular()
        Dim nEstado As Integer = 6 'ANULADA

        If TxtPk.Text.Trim.Length = 0 And Txtcedruc.Text.Length = 0 Then Exit Sub
        If Mensajes("Desea Anular el Recibo?", 1) = 7 Then Exit Sub

        ' InputBox returns an empty string when cancelled, so cancelling leads to the same message
        ' as a blank note.
        Dim nObser As String = InputBox("Digite la Observacion de la Anulación", "Anular Recibo")
        If nObser.Trim.Length = 0 Then
            Mensajes("Debe ingresar una Observacion para la Anulación", 0)
            Exit Sub
        End If

        Dim rPK As Double
        rPK = Val(TxtPk.Text)
        ' The note is saved together with state 6. Representa_Datos then shows it in its panel,
        ' and VerificaEstado locks the receipt.
        cad = "Update rerecibovarios   SET rcb_estado  = " & nEstado & ", rcb_obser_anula = '" & nObser.Replace("'", "''") & "'  
        where rcb_codemp = '" & vgEmpresa & "'
        And rcb_id  =  " & rPK & " "
        Bdd.EjecutarCadena(cad, 0)
    End Sub

End Class
