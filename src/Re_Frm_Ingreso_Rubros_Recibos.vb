''' <summary>
''' Maintains a two-level tree of receipt categories stored in rerubros_recibo, where each row
''' points to its parent through rrb_idp. On load, Tag sets the mode: 1 turns the form into a picker
''' that shows only level-1 rows and returns the chosen id. Otherwise the tree is built recursively
''' from the empty parent id, and selecting a node parses its key from the node text and loads the
''' row into the text boxes. CmdNuevo derives the next child id from whichever record is loaded, and
''' Grabar inserts that id when absent, otherwise updates it, mirroring the change in the tree.
''' HabilitarLocal locks the tree while editing, so the selected node stays the parent or target
''' until Grabar or Cancelar.
''' </summary>
Public Class Re_Frm_Ingreso_Rubros_Recibos
    Dim nBuscarItem As Int16
    Private Sub Re_Frm_Ingreso_Rubros_Recibos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Invoca al Inicio de cada Evento de Carga

        '<01> Parámetros al Cargar el Formulario
        nBuscarItem = Val(Me.Tag)
        ' Mode 1 is picker mode: the edit panel is hidden and CmdAceptar hands the chosen id back
        ' through Tag.
        If nBuscarItem = 1 Then
            Me.CmdAceptar.Visible = True
            Me.PnlControles.Visible = False
        End If

        '<02> LLena el Arbol de Conceptos
        LlenaArbol()

    End Sub

    ''' <summary>
    ''' True opens the fields for entry and freezes the tree, so the selected node cannot change
    ''' while a record is being edited; False does the reverse.
    ''' </summary>
    Private Sub HabilitarLocal(bValorBoolean As Boolean)

        Me.TxtRrb_Nombre.Enabled = bValorBoolean

        Me.TreeView01.Enabled = Not bValorBoolean

        Me.BtnCtaIng1.Enabled = bValorBoolean
        Me.BtnCtaIng2.Enabled = bValorBoolean
        Me.BtnCtaQui1.Enabled = bValorBoolean
        Me.BtnCtaQui2.Enabled = bValorBoolean

    End Sub

    ''' <summary>
    ''' The root node's text contains no "-", which is how AfterSelect and CmdCancelar recognise it
    ''' as "no record selected".
    ''' </summary>
    Private Sub LlenaArbol()
        Try
            Dim NewNode As TreeNode
            NewNode = New TreeNode("RUBROS RECIBOS")
            NewNode.ForeColor = Color.Blue
            NewNode.NodeFont = New Font("Arial", 9, FontStyle.Bold)

            TreeView01.Nodes.Clear()
            TreeView01.Nodes.Add(NewNode)

            ' An empty parent id fetches the top-level rows.
            CargaArbol(NewNode, "")

        Catch Xex As Exception
            Funciones.Mensajes(Xex.Message, 0)
        End Try


    End Sub

    Private Sub CargaArbol(nodo As TreeNode, sCodPadre As String)

        Try


            Dim scodigo As String
            Dim sDescri As String
            Dim NewNode As TreeNode

            Dim sCondi As String = ""
            ' The filter is added to the query at every depth, so in picker mode only level-1 rows
            ' appear.
            If nBuscarItem = 1 Then
                sCondi = " and rrb_nivel = 1 "
            End If

            '<01> Consulta a las tablas de Rubros
            sql = "select rrb_id, rrb_idp, rrb_nombre
	        from rerubros_recibo
	        where rrb_idp = '" & Replace(sCodPadre, "'", "''") & "'
            " & sCondi & "
	        order by 1, 2"

            RsSql = RetornaTabla(sql)
            If RsSql.Rows.Count > 0 Then 'si existen hijos
                For Each f In RsSql.Rows
                    scodigo = f("rrb_id").ToString.Trim
                    sDescri = scodigo & " - " & f("rrb_nombre").ToString.Trim
                    NewNode = nodo.Nodes.Add(sDescri)
                    NewNode.Tag = (scodigo)
                    ' Depth-first: each child's id becomes the parent filter for the next query,
                    ' and recursion ends when a query returns no rows.
                    CargaArbol(NewNode, scodigo)
                Next
            End If
            RsSql.Dispose()

            TreeView01.Nodes(0).Expand()

        Catch ex As Exception
            Funciones.Mensajes(ex.Message, 0)

        End Try
    End Sub

    Private Sub TreeView01_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeView01.AfterSelect
        Dim sClaveNode As String = ""

        Dim sTxt As String = ""

        sTxt = e.Node.Text.ToString.Trim
        Dim pos As Integer
        pos = InStr(sTxt, "-")

        If pos > 0 Then
            ' Example: "001.002 - GASTOS" has "-" at position 9, so Substring(0, 7) yields
            ' "001.002", dropping the " -" before it.
            sClaveNode = sTxt.Substring(0, pos - 2) 'extre la clave del arbol
        End If

        If sClaveNode.Length = 0 Then 'si es cero cancela la seleccion
            Me.CmdNuevo.Enabled = True
            Me.CmdEditar.Enabled = False

            limpia_objetos()
            Me.TxtPk.Text = "1"

        Else
            Me.TxtPk.Text = "1"
            Me.CmdEditar.Enabled = True
            Llena_Datos(sClaveNode)

        End If
    End Sub

    Private Sub Llena_Datos(CODIGO_KEY As String)

        cad = "SELECT * FROM rerubros_recibo WHERE rrb_id = '" & Replace(CODIGO_KEY, "'", "''") & "'"
        RsTmp = RetornaTabla(cad)

        ' Only the first row of the result is read, since rrb_id is the lookup key.
        Me.TxtRrb_Nombre.Text = RsTmp.Rows(0).Item("rrb_nombre").ToString.Trim

        Me.Txtrrb_nivel.Text = Val(RsTmp.Rows(0).Item("rrb_nivel").ToString)
        Me.Txtrrb_id.Text = RsTmp.Rows(0).Item("rrb_id").ToString.Trim
        Me.Txtrrb_idp.Text = RsTmp.Rows(0).Item("rrb_idp").ToString.Trim

        Me.Txtrrb_cuenta.Text = RsTmp.Rows(0).Item("rrb_cuenta").ToString.Trim
        Me.Txtrrb_cuenta_nombre.Text = RetornaNombreCuentaContable(Txtrrb_cuenta.Text, 0)

        Me.Txtrrb_contra_cta.Text = RsTmp.Rows(0).Item("rrb_contra_cta").ToString.Trim
        Me.Txtrrb_contra_cta_nombre.Text = RetornaNombreCuentaContable(Txtrrb_contra_cta.Text, 0)

        cntTextos.Visible = False
        ' Val of a parent id such as "001" is 1, so the extra fields appear only for rows that
        ' have a parent.
        If Val(Txtrrb_idp.Text) > 0 Then
            cntTextos.Visible = True
        End If

        Me.CmdNuevo.Enabled = True
        ' Level 2 is the deepest level, so no children can be added under it.
        If Val(Txtrrb_nivel.Text) = 2 Then Me.CmdNuevo.Enabled = False


    End Sub

    ''' <summary>
    ''' Depends on Txtrrb_id, Txtrrb_idp and Txtrrb_nivel having been filled by Retorna_secuencia
    ''' for a new record or by Llena_Datos for an edit.
    ''' </summary>
    Private Sub Grabar()

        Dim idRubro As String = Txtrrb_id.Text.Trim
        ' After CmdNuevo, Txtrrb_nivel still holds the parent's level, so the new row lands one
        ' level deeper: 0 becomes 1 under the root, and 1 becomes 2.
        Dim idNivel As Double = Val(Txtrrb_nivel.Text) + 1

        cad = "Select  * From rerubros_recibo Where rrb_id = '" & Replace(idRubro, "'", "''") & "'"
        RsAdd = RetornaTabla(cad)
        Dim NewNode As TreeNode = Nothing

        If RsAdd.Rows.Count = 0 Then
            ' A new row first gets only its key and level columns through Insertar; the name and
            ' accounts are written afterwards by the shared Actualizar call.
            RsAdd.Rows.Add()
            RsAdd.Rows(0).Item("rrb_codemp") = vgEmpresa
            RsAdd.Rows(0).Item("rrb_id") = idRubro
            RsAdd.Rows(0).Item("rrb_idp") = Txtrrb_idp.Text.Trim
            RsAdd.Rows(0).Item("rrb_nivel") = idNivel
            Insertar(RsAdd, "rerubros_recibo")

            'Inserta Nodo en el Arbol de Rubros
            NewNode = New TreeNode(idRubro & " - " & Me.TxtRrb_Nombre.Text.Trim.ToUpper)
            ' The selected node is the parent chosen before CmdNuevo, because the tree stayed
            ' disabled during entry.
            TreeView01.SelectedNode.Nodes.Add(NewNode)

        Else
            TreeView01.SelectedNode.Text = idRubro & " - " & Me.TxtRrb_Nombre.Text.Trim.ToUpper
        End If

        RsAdd.Rows(0).Item("rrb_nombre") = Me.TxtRrb_Nombre.Text.ToUpper.Trim
        RsAdd.Rows(0).Item("rrb_cuenta") = Me.Txtrrb_cuenta.Text.Trim
        RsAdd.Rows(0).Item("rrb_contra_cta") = Me.Txtrrb_contra_cta.Text.Trim

        Actualizar(RsAdd, "rerubros_recibo", "Where rrb_id = '" & Replace(idRubro, "'", "''") & "'")
        ' Selecting the new node raises AfterSelect, which reloads its fields from the table.
        If NewNode IsNot Nothing Then TreeView01.SelectedNode = NewNode

    End Sub

    Private Sub limpia_objetos()
        Me.TxtRrb_Nombre.Text = ""
        Txtrrb_cuenta.Text = ""
        Txtrrb_cuenta_nombre.Text = ""
        Txtrrb_contra_cta.Text = ""
        Txtrrb_contra_cta_nombre.Text = ""

        Me.TxtPk.Text = "0"

        Me.Txtrrb_id.Text = ""
        ' Level "0" makes CmdNuevo from the root generate a top-level id.
        Me.Txtrrb_nivel.Text = "0"
        Me.Txtrrb_idp.Text = ""

    End Sub


    Private Overloads Sub CmdNuevo_Click(sender As Object, e As EventArgs) Handles CmdNuevo.Click

        Call HabilitarLocal(True)

        cntTextos.Visible = False
        ' A parent at level 1 means the new record will be level 2, which uses the extra fields.
        If Val(Txtrrb_nivel.Text) = 1 Then cntTextos.Visible = True

        ' The currently loaded record's id and level serve as the parent of the new record.
        Retorna_secuencia(Txtrrb_id.Text, Txtrrb_nivel.Text)

        Me.TxtRrb_Nombre.Text = ""

    End Sub

    Private Overloads Sub CmdEditar_Click(sender As Object, e As EventArgs) Handles CmdEditar.Click

        Call HabilitarLocal(True)

    End Sub

    Private Overloads Sub CmdGrabar_Click(sender As Object, e As EventArgs) Handles CmdGrabar.Click

        Call HabilitarLocal(False)

        Call Grabar()

    End Sub

    Private Overloads Sub CmdCancelar_Click(sender As Object, e As EventArgs) Handles CmdCancelar.Click

        Call HabilitarLocal(False)

        Dim sClaveNode As String = ""
        Dim sTxt As String

        sTxt = TreeView01.SelectedNode.Text
        Dim pos As Integer
        pos = InStr(sTxt, "-")

        If pos > 0 Then
            sClaveNode = sTxt.Substring(0, pos - 2) 'extre la clave del arbol
        End If

        ' Cancelling on the root leaves a cleared form instead of reloading a row.
        If sClaveNode.Length = 0 Then
            Me.CmdEditar.Enabled = False
            limpia_objetos()
            Me.TxtPk.Text = "1"
            Exit Sub
        End If

        Llena_Datos(sClaveNode)

    End Sub


    ''' <summary>
    ''' Example: at level 0 the max of the top-level ids, say 3, gives "004"; at level 1 under
    ''' "004", substring(rrb_id,5,3) reads "001" from "004.001", so a max of 1 gives "004.002".
    ''' </summary>
    Private Sub Retorna_secuencia(sCodigoRubro As String, nNivelRubro As String)

        Dim sCampoId As String = "rrb_id"

        Dim idRubro As String = ""

        ' nNivelRubro is a string, so it is converted to a number for the comparison.
        If nNivelRubro = 1 Then
            sCampoId = "substring(rrb_id,5,3)"
        End If

        cad = "Select max(cast(" & sCampoId & " as numeric(3))) As retorna 
        From rerubros_recibo
        Where rrb_idp = '" & Replace(sCodigoRubro, "'", "''") & "'"

        Dim nUltimoSecuencial As Double = Val(RetornaUnValor(cad)) + 1

        If nNivelRubro = 0 Then
            idRubro = nUltimoSecuencial.ToString.PadLeft(3, "0")
        Else
            idRubro = sCodigoRubro.Trim & "." & nUltimoSecuencial.ToString.PadLeft(3, "0")
        End If

        Me.Txtrrb_id.Text = idRubro
        Txtrrb_idp.Text = sCodigoRubro

    End Sub


    Private Sub BtnCtaIng1_Click(sender As Object, e As EventArgs) Handles BtnCtaIng1.Click
        BuscarCuenta(Txtrrb_cuenta, Txtrrb_cuenta_nombre)
    End Sub

    Private Sub BtnCtaIng2_Click(sender As Object, e As EventArgs) Handles BtnCtaIng2.Click
        BuscarCuenta(Txtrrb_contra_cta, Txtrrb_contra_cta_nombre)
    End Sub

    Private Sub BtnCtaQui1_Click(sender As Object, e As EventArgs) Handles BtnCtaQui1.Click
        Txtrrb_cuenta.Text = ""
        Txtrrb_cuenta_nombre.Text = ""
    End Sub

    Private Sub BtnCtaQui2_Click(sender As Object, e As EventArgs) Handles BtnCtaQui2.Click
        Txtrrb_contra_cta.Text = ""
        Txtrrb_contra_cta_nombre.Text = ""
    End Sub

    Private Sub BuscarCuenta(ObjTexto As TextBox, ObjTextoNombre As TextBox)

        ' The search dialog puts the chosen account code in its Tag; an empty Tag means nothing
        ' was picked and the fields stay unchanged.
        CoFrmPlanCuentasBuscar.ShowDialog()
        Dim xCta As String = CoFrmPlanCuentasBuscar.Tag.ToString.Trim

        CoFrmPlanCuentasBuscar.Close()

        If xCta.Length = 0 Then Exit Sub

        ObjTexto.Text = xCta
        ObjTextoNombre.Text = RetornaNombreCuentaContable(xCta, 0)

    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        ' Returns the loaded id to the form that opened this one in picker mode.
        Me.Tag = Me.Txtrrb_id.Text.Trim
        Me.Close()

    End Sub

End Class
