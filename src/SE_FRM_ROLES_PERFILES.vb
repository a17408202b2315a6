' Lets an operator grant or revoke menu options for a user and set per-type approve and disapprove
' rights. On load the year and module combos are filled and the user code is set, which loads the
' user's name. A checkbox tree is then built from si_menus and marked against that user's si_roles
' rows, and a grid is filled from cotipcom left-joined to cotipcom_usu. The tree is editable only
' after Aceptar switches to edit mode, and cmdSalir.Enabled serves as the view-mode flag
' throughout. Checking a node writes si_roles for that code prefix, cascades to its parent codes,
' then rebuilds the tree. nSwActivate is cleared around every programmatic rebuild so the events
' it raises do not write back.
Imports Npgsql

Public Class Se_Frm_Roles_Perfiles

    ''' <summary>
    ''' 0 while the tree or combos are being filled by code, 1 otherwise; AfterCheck and the module
    ''' combo handler exit while it is 0, because setting Checked in CargaArbol raises AfterCheck.
    ''' </summary>
    Dim nSwActivate = 0
    Dim nIndexTree = 0

    ''' <summary>
    ''' Combos are filled first because LlenaArbol reads CmbSistemas.SelectedValue and LlenaGrid
    ''' reads CmbAnio; setting TxtCodUsu.Text raises its TextChanged handler, which loads the user's
    ''' login and description.
    ''' </summary>
    Private Sub Se_Frm_Roles_Perfiles_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Bdd.Carga_Combo_Anios_Ejercicio_Fiscal(CmbAnio)
        CmbAnio.Text = vgAnio

        LlenComboModulos()
        TxtCodUsu.Text = vgCodUsu

        ' Binding the module combo raised SelectedIndexChanged while this was still 0, so no
        ' premature rebuild happened; it is set to 1 only after the tree is loaded.
        nSwActivate = 0
        LlenaArbol()
        nSwActivate = 1

        LlenaGrid()

    End Sub

    ''' <summary>
    ''' Clears the tree, adds an unlabelled-tag root named after the module, and loads children with
    ''' the module code as both parent code and numeric sistema; for a module value of "01" the
    ''' first query uses codigo_p = '01' and sistema = 1.
    ''' </summary>
    Private Sub LlenaArbol()
        Dim Sql
        Dim Rs As DataTable

        Try
            Dim sModSeleccionado As String = CmbSistemas.SelectedValue.ToString.Trim
            Dim nodeTmp As New TreeNode("Menú Principal - " + CmbSistemas.Text.Trim)
            nodeTmp.ForeColor = Color.Blue
            nodeTmp.NodeFont = New Font("Arial", 9, FontStyle.Bold)

            Me.TreeView01.Nodes.Clear()
            Me.TreeView01.Nodes.Add(nodeTmp)

            CargaArbol(nodeTmp, sModSeleccionado, CInt(Val(sModSeleccionado)))
        Catch ex As Exception
            Funciones.Mensajes(ex.Message, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Depth-first, one query per node: each matching si_menus row becomes a child whose Tag is its
    ''' codigo, and the method calls itself with that codigo as the next parent, stopping where no
    ''' row names it as parent.
    ''' </summary>
    Private Sub CargaArbol(ByVal nodo As System.Windows.Forms.TreeNode, ByVal sCodPadre As String, ByVal nCodMod As Integer)
        Dim vDatos As String
        Dim codigo As String
        Dim descri As String

        Try
            Dim newNodo As System.Windows.Forms.TreeNode
            Dim RrSql As DataTable
            Dim nCodUsu As Double = Val(TxtCodUsu.Text)

            ' A module code whose Val is 0 loads nothing below the root.
            If nCodMod = 0 Then Exit Sub
            ' The left join yields asignado 1 when the user has a si_roles row for the code, and
            ' consulta from that row or 0 when absent.
            sql = "select a.codigo, codigo_p, opcion, 
            case when b.codigo is null then 0 else 1 end as asignado, 
            case when b.consulta is null then 0 else b.consulta end as consulta
            from si_menus a
            left join si_roles b on a.codigo = b.codigo and b.cod_usu = " & nCodUsu & "
            where a.sistema = " & nCodMod & "
            and codigo_p = '" & Comillas(sCodPadre) & "'
            order by 1"

            rssql = retornaTabla(sql)
            If rssql.Rows.Count > 0 Then
                For Each row In rssql.Rows
                    codigo = row("codigo").ToString().Trim()
                    descri = row("opcion").ToString().Trim()
                    vDatos = codigo + " - " + descri
                    newNodo = nodo.Nodes.Add(vDatos)
                    newNodo.Tag = codigo
                    ' Blue means assigned with consulta 0, gray means assigned with a nonzero
                    ' consulta, red means not assigned; only assigned nodes are checked.
                    If Val(row("asignado")) = 1 Then
                        If Val(row("consulta")) = 0 Then
                            newNodo.ForeColor = Color.Blue
                        Else
                            newNodo.ForeColor = Color.Gray
                        End If

                        ' Raises AfterCheck, which is why callers clear nSwActivate before
                        ' rebuilding.
                        newNodo.Checked = True
                    Else
                        newNodo.ForeColor = Color.Red
                    End If
                    CargaArbol(newNodo, codigo, nCodMod)
                Next
            End If
            rssql.Dispose()

            ' Runs at every recursion level; in view mode checkboxes are hidden.
            If cmdSalir.Enabled Then Me.TreeView01.CheckBoxes = False
            Me.TreeView01.Nodes.Item(0).Expand()

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Top-level menu rows (empty codigo_p) are offered as modules; their codigo becomes the tree
    ''' root's parent code and the sistema filter for tree and grid.
    ''' </summary>
    Private Sub LlenComboModulos()
        Dim rs As DataTable
        cad = "select a.codigo, a.opcion
        From si_menus a   
        Where a.codigo_p = ''  
        order by  1"
        rsTmp = retornaTabla(cad)
        CmbSistemas.DataSource = rsTmp
        CmbSistemas.ValueMember = "codigo"
        CmbSistemas.DisplayMember = "opcion"
    End Sub

    Private Sub CmbSistemas_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbSistemas.SelectedIndexChanged
        ' Skips the binding-time event and any change raised during a rebuild; the grid is
        ' refreshed too because it is filtered by sistema.
        If nSwActivate = 0 Then Exit Sub
        nSwActivate = 0
        LlenaArbol()
        nSwActivate = 1
        LlenaGrid()
    End Sub

    Private Sub TxtBuscaPor_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscaPor.TextChanged

    End Sub

    ''' <summary>
    ''' The search dialog returns the chosen code in its Tag, with 0 meaning no choice; setting
    ''' TxtCodUsu.Text refreshes the name fields before tree and grid reload. The button is enabled
    ''' only in view mode, where AsignarQuitarOpciones returns at once.
    ''' </summary>
    Private Sub BtnBuscarUsuario_Click(sender As Object, e As EventArgs) Handles BtnBuscarUsuario.Click
        Se_Frm_Buscar_Usuarios.ShowDialog()
        Dim nCodUsu As Double = Val(Se_Frm_Buscar_Usuarios.Tag)
        Se_Frm_Buscar_Usuarios.Close()
        If nCodUsu = 0 Then Exit Sub
        TxtCodUsu.Text = nCodUsu
        LlenaArbol()
        LlenaGrid()
    End Sub

    ''' <summary>
    ''' Expects the code to match a usuarios row and reads the first one.
    ''' </summary>
    Private Sub TxtCodUsu_TextChanged(sender As Object, e As EventArgs) Handles TxtCodUsu.TextChanged
        Dim nCodUsu As Double = Val(TxtCodUsu.Text)
        sql = "select nomb_usu, descrip from usuarios where  cod_usu = " & nCodUsu & " "
        rsTmp = retornaTabla(sql)
        TxtUsuario.Text = rsTmp.Rows(0).Item("nomb_usu").ToString.Trim
        TxtNombreUsuario.Text = rsTmp.Rows(0).Item("descrip").ToString.Trim

        ChkCopiarRolesPerfiles.Enabled = True

        ' The ADMINISTRADOR login cannot receive copied roles, so the copy option is disabled,
        ' unchecked and its panel hidden.
        If TxtUsuario.Text.Trim().ToUpper = "ADMINISTRADOR" Then
            ChkCopiarRolesPerfiles.Enabled = False
            ChkCopiarRolesPerfiles.Checked = False
            PnlCodUsuOrigen.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Does nothing in view mode. Codes are dot-separated paths, so the prefix LIKE covers the node
    ''' and its descendants, e.g. "01.02" also matches "01.02.05"; after the change the parent chain
    ''' is adjusted.
    ''' </summary>
    Private Sub AsignarQuitarOpciones(ByVal sCodigoMenu As String, ByVal nAsignaQuita As Integer)
        If cmdSalir.Enabled Then Exit Sub
        Dim nCodUsu As Double = Val(TxtCodUsu.Text)
        Dim sCodSistema As String = sCodigoMenu.Substring(0, 2)

        ' 0 removes, any other value assigns.
        If nAsignaQuita = 0 Then
            ' Quita opciones
            cad = "delete from si_roles where cod_usu = " & nCodUsu & " and codigo like '" & Comillas(sCodigoMenu) & "%' "
            ejecutarCadena(cad, 0)
            AsignarQuitarOpcionesRecorre(sCodigoMenu, nAsignaQuita)
        Else
            ' Asigna Opciones
            cad = "insert into si_roles
        select " & nCodUsu & " as cod_usu, codigo 
        from si_menus
        where codigo like '" & Comillas(sCodigoMenu) & "%'"
            ejecutarCadena(cad, 0)
            AsignarQuitarOpcionesRecorre(sCodigoMenu, nAsignaQuita)
        End If
    End Sub

    ''' <summary>
    ''' Strips the last dot segment repeatedly, passing each ancestor nearest first; for "01.02.03",
    ''' InStrRev gives 6 and Substring(0, 5) yields "01.02", then "01", then the loop ends when no
    ''' dot remains.
    ''' </summary>
    Private Sub AsignarQuitarOpcionesRecorre(ByVal sCodigoMenu As String, ByVal nAsignaQuita As Integer)
        Dim bContinuar As Integer, sCodigoMenuP As String
        Dim nPos As Integer
        bContinuar = 1
        sCodigoMenuP = sCodigoMenu
        While bContinuar = 1
            nPos = InStrRev(sCodigoMenu, ".", , CompareMethod.Binary)
            If nPos > 0 Then
                sCodigoMenuP = sCodigoMenu.Substring(0, nPos - 1)
                sCodigoMenu = sCodigoMenuP
            Else
                ' An empty parent code stops the loop and is never passed on.
                sCodigoMenuP = ""
                bContinuar = 0
            End If
            If sCodigoMenuP.Trim.Length > 0 Then
                AsignarQuitarOpcionesPadres(sCodigoMenuP, nAsignaQuita)
            End If
        End While
    End Sub

    ''' <summary>
    ''' Counts whether the parent itself is assigned and how many other assigned codes start with
    ''' its prefix. Removal deletes the parent only when it has no assigned descendants left;
    ''' assignment inserts it only when missing and at least one descendant is assigned. Ancestors
    ''' are handled nearest first, so removing the last child under "01.02" deletes "01.02" before
    ''' "01" is counted.
    ''' </summary>
    Private Sub AsignarQuitarOpcionesPadres(ByVal sCodigoMenu As String, ByVal nAsignaQuita As Integer)
        Dim rs As DataTable
        Dim nCodUsu As Double = Val(TxtCodUsu.Text)
        Dim sCodigoMenuTm As String = Comillas(sCodigoMenu)
        cad = "select count(*) as existe, (select count(*) from si_roles where cod_usu = " & nCodUsu & " and codigo <> '" & sCodigoMenuTm & "' and codigo like '" & sCodigoMenuTm & "%') as t_hijos
        from si_roles
        where cod_usu = " & nCodUsu & " and codigo = '" & sCodigoMenuTm & "' "
        rs = retornaTabla(cad)
        Dim nExiste As Double = Val(rs.Rows(0).Item("existe"))
        Dim nTotalHijos As Double = Val(rs.Rows(0).Item("t_hijos"))

        If nAsignaQuita = 0 Then
            If nExiste > 0 And nTotalHijos = 0 Then
                cad = "delete from si_roles where cod_usu = " & nCodUsu & " and trim(codigo) = '" & sCodigoMenuTm & "' "
                ejecutarCadena(cad, 0)
            End If
        Else
            If nExiste = 0 And nTotalHijos > 0 Then
                ' Asigna Opciones
                cad = "insert into si_roles
            select " & nCodUsu & " as cod_usu, codigo 
            from si_menus
            where codigo = '" & sCodigoMenuTm & "' "
                ejecutarCadena(cad, 0)
            End If
        End If
    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click

    End Sub

    ''' <summary>
    ''' Toggles the mode by the button caption: "Asignar" enters edit mode (ss True), disabling
    ''' cmdSalir, user search and the copy option and showing checkboxes and the consulta box; the
    ''' tree is rebuilt under the guard so CargaArbol applies the matching CheckBoxes state.
    ''' </summary>
    Private Sub Aceptar()
        Dim ss As Boolean = True
        If BtnAceptarLocal.Text = "Asignar" Then
            BtnAceptarLocal.Text = "Regresar"
            ss = True
        Else
            BtnAceptarLocal.Text = "Asignar"
            ss = False
        End If
        cmdSalir.Enabled = Not (ss)
        BtnBuscarUsuario.Enabled = Not (ss)
        TreeView01.CheckBoxes = ss
        ChkOpcionConsulta.Visible = ss
        ChkCopiarRolesPerfiles.Enabled = Not (ss)
        nSwActivate = 0
        LlenaArbol()
        nSwActivate = 1
    End Sub

    Private Sub BtnAceptarLocal_Click(sender As Object, e As EventArgs) Handles BtnAceptarLocal.Click
        Aceptar()
    End Sub

    ''' <summary>
    ''' Stores the consulta flag for the code AfterSelect placed in TxtMnuId; skipped in view mode,
    ''' and it changes nothing when the user has no si_roles row for that code.
    ''' </summary>
    Private Sub ChkOpcionConsulta_CheckedChanged(sender As Object, e As EventArgs) Handles ChkOpcionConsulta.CheckedChanged
        Dim nAsigna As Integer = 0
        If cmdSalir.Enabled Then Exit Sub
        If ChkOpcionConsulta.Checked = True Then nAsigna = 1
        cad = "update si_roles set consulta = " & nAsigna & "  
        Where cod_usu = " & Val(TxtCodUsu.Text) & " 
        and codigo = '" & Comillas(TxtMnuId.Text) & "' "
        ejecutarCadena(cad, 0)
    End Sub

    ''' <summary>
    ''' Clearing the origin code to 0 also clears the login and stops before any lookup.
    ''' </summary>
    Private Sub TxtCodUsuOrigen_TextChanged(sender As Object, e As EventArgs) Handles TxtCodUsuOrigen.TextChanged
        Dim rs As DataTable
        Dim nCodUsu As Double = Val(TxtCodUsuOrigen.Text)

        TxtLoginOrigen.Text = ""
        If nCodUsu = 0 Then Exit Sub

        sql = "select nomb_usu, descrip from usuarios where cod_usu = " & nCodUsu & " "
        rsTmp = retornaTabla(sql)
        TxtLoginOrigen.Text = rsTmp.Rows(0).Item("nomb_usu").ToString.Trim
        Dim sLoginOrig As String = TxtLoginOrigen.Text.ToString.Trim().ToUpper()
        Dim sLoginDest As String = TxtUsuario.Text.ToUpper()
        ' Validciones para el Origen y destino
        If sLoginOrig = sLoginDest Then
            Funciones.Mensajes("Debe seleccionar un usuario diferente", 0)
            TxtLoginOrigen.Text = ""
            TxtCodUsuOrigen.Text = 0
        Else

        End If
    End Sub

    ''' <summary>
    ''' Replaces rather than merges: all destination si_roles rows are deleted before the origin's
    ''' rows are copied.
    ''' </summary>
    Private Sub BtnCopiar_Click(sender As Object, e As EventArgs) Handles BtnCopiar.Click
        Dim res As Object, rs As DataTable

        res = Funciones.Mensajes("Se copiará los Roles y Perfiles de <<" & TxtLoginOrigen.Text & ">> a <<" & TxtNombreUsuario.Text & ">>, desea cotinuar?", 1)
        ' Funciones.Mensajes with mode 1 returns the user's answer, compared with vbNo.
        If res = vbNo Then Exit Sub

        Dim nCodUsuDest As Double = Val(TxtCodUsu.Text)
        Dim nCodUsuOrig As Double = Val(TxtCodUsuOrigen.Text)

        ' Eliminamos todos los registros del usuario destino
        cad = "delete from si_roles where cod_usu = " & nCodUsuDest & "  "
        ejecutarCadena(cad, 0)
        ' Copies codigo and consulta only; approve and disapprove rights in cotipcom_usu are left
        ' as they were.
        cad = "insert into si_roles
        SELECT " & nCodUsuDest & " as cod_usu, codigo, consulta 
        FROM si_roles
        where cod_usu = " & nCodUsuOrig & "
        order by codigo"
        ejecutarCadena(cad, 0)

        BtnCopiar.Enabled = False
        ChkCopiarRolesPerfiles.Checked = False
        PnlCodUsuOrigen.Visible = False
        LlenaArbol()
    End Sub

    Private Sub ChkCopiarRolesPerfiles_CheckedChanged(sender As Object, e As EventArgs) Handles ChkCopiarRolesPerfiles.CheckedChanged
        PnlCodUsuOrigen.Visible = ChkCopiarRolesPerfiles.Checked
    End Sub

    ''' <summary>
    ''' Same dialog pattern as the destination search; setting the text first runs the origin
    ''' validation, which may reset it to 0, so the copy button is enabled only when a distinct user
    ''' remains.
    ''' </summary>
    Private Sub BtnBuscarUsuarioOrigen_Click(sender As Object, e As EventArgs) Handles BtnBuscarUsuarioOrigen.Click
        Se_Frm_Buscar_Usuarios.ShowDialog()
        Dim nCodUsu As Double = Val(Se_Frm_Buscar_Usuarios.Tag)
        Se_Frm_Buscar_Usuarios.Close()
        If nCodUsu = 0 Then Exit Sub
        TxtCodUsuOrigen.Text = nCodUsu
        If Val(TxtCodUsuOrigen.Text) > 0 Then BtnCopiar.Enabled = True
    End Sub

    Private Sub BtnExpandir_Click(sender As Object, e As EventArgs) Handles BtnExpandir.Click
        Me.TreeView01.ExpandAll()
    End Sub

    ''' <summary>
    ''' The root node has no Tag, so selecting it leaves TxtMnuId empty and the consulta box
    ''' unchanged.
    ''' </summary>
    Private Sub TreeView01_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeView01.AfterSelect
        Try
            TxtMnuId.Text = ""
            If e.Node.Tag = Nothing Then Exit Sub

            TxtMnuId.Text = e.Node.Tag.ToString.Trim
            cad = "select count(*) as retorna from si_menus where trim(forma) <> '' and codigo = '" & Comillas(TxtMnuId.Text) & "' "
            Dim nExiste = retornaUnValor(cad)

            ' Reset first so a previous selection's state never lingers.
            Me.ChkOpcionConsulta.Enabled = False
            Me.ChkOpcionConsulta.Checked = False
            ' The consulta box is enabled only for a checked node whose si_menus row has a
            ' non-empty forma, and then shows the stored value; errors here are ignored.
            If nExiste > 0 And e.Node.Checked Then
                Me.ChkOpcionConsulta.Enabled = True
                cad = "select consulta as retorna from si_roles where cod_usu = " & Val(TxtCodUsu.Text) & " and codigo = '" & Comillas(TxtMnuId.Text) & "' "
                Dim nConsulta = retornaUnValor(cad)
                Me.ChkOpcionConsulta.Checked = IIf(nConsulta = 1, True, False)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TreeView01_AfterCheck(sender As Object, e As TreeViewEventArgs) Handles TreeView01.AfterCheck
        ' Ignores events raised during rebuilds and for the root, which has no Tag.
        If nSwActivate = 0 Or e.Node.Tag = Nothing Then Exit Sub
        Dim nAsigna As Integer = 0
        If e.Node.Checked Then
            nAsigna = 1
        Else
            nAsigna = 0
        End If

        AsignarQuitarOpciones(e.Node.Tag.ToString.Trim, nAsigna)

        ' The rebuild shows parent and descendant changes made by the cascade, not just the
        ' clicked node.
        nSwActivate = 0
        LlenaArbol()
        nSwActivate = 1
    End Sub

    Private Sub TabControl1_Selecting(sender As Object, e As TabControlCancelEventArgs) Handles TabControl1.Selecting
        ' The grid is refreshed whenever the second tab is about to be shown.
        If e.TabPageIndex = 1 Then
            LlenaGrid()
        End If
    End Sub

    ''' <summary>
    ''' One row per cotipcom type for the chosen year and sistema, with the user's flags from
    ''' cotipcom_usu; a type with no such row shows both flags false. The table is kept in
    ''' VariablesGlobales.RsDet as the grid's data source.
    ''' </summary>
    Private Sub LlenaGrid()
        Dim xPos As Integer
        Dim sItem, sDesc As String
        Dim nTotImporte As Double = 0.0

        Grid1.DataSource = Nothing
        Dim nUsuId As Double = Val(TxtCodUsu.Text)
        Dim nPerId As Double = Val(CmbAnio.Text)
        Dim nSisId As Double = Val(CmbSistemas.SelectedValue)

        ' A blank or non-numeric year leaves the grid empty.
        If nPerId = 0 Then Exit Sub

        cad = "select a.sig_tip, a.des_tip, 
        CAST(cast(case when b.aprueba is null then 0 else b.aprueba end as integer) as boolean) as aprueba, 
        CAST(cast(case when b.desaprueba is null then 0 else b.desaprueba end as integer) as boolean) as desaprueba  
        from cotipcom a  
        left join cotipcom_usu b on trim(a.codemp) = trim(b.codemp) and a.anio = b.anio and a.sistema = b.sistema and trim(a.sig_tip) = trim(b.sig_tip)  and b.cod_usu = " & nUsuId & "  
        Where a.anio = " & nPerId & "
        and a.sistema = " & nSisId & "
        order by 1"
        VariablesGlobales.RsDet = Bdd.RetornaTabla(cad)

        If VariablesGlobales.RsDet.Rows.Count > 0 Then
            Grid1.DataSource = VariablesGlobales.RsDet
            InitGrid(Grid1)
            ' Columns 2 and 3 are aprueba and desaprueba by their position in the select list;
            ' only these are editable.
            Grid1.Columns(2).ReadOnly = False
            Grid1.Columns(3).ReadOnly = False
        End If

        For Each row As DataGridViewRow In Grid1.Rows
            If row.Cells("aprueba").Value = True Then
                row.Cells(2).Style.BackColor = Color.Blue
            Else
                row.Cells(2).Style.BackColor = Color.Red
            End If
            If row.Cells("desaprueba").Value = True Then
                row.Cells(3).Style.BackColor = Color.Blue
            Else
                row.Cells(3).Style.BackColor = Color.Red
            End If
        Next
        Grid1.Refresh()
    End Sub

    ''' <summary>
    ''' Each entry gives width, header text and a third setting passed unchanged to
    ''' Funciones.InitGrid; entries must follow the select list's column order.
    ''' </summary>
    Private Sub InitGrid(ObjGrid As DataGridView)
        '100,TIPO,"S",
        '300,DESCRIPCION,"S",
        '120,APROBAR,"S",
        '120,DESAPROBAR,"S",
        vgHeader = {
            {100, "TIPO", "S"},
            {300, "DESCRIPCION", "S"},
            {120, "APROBAR", "S"},
            {120, "DESAPROBAR", "S"}
        }
        Funciones.InitGrid(ObjGrid, vgHeader, 0, 0, 0, 0)
    End Sub

    Private Sub CmbAnio_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbAnio.SelectedIndexChanged
        LlenaGrid()
    End Sub

    ''' <summary>
    ''' Header clicks (row -1) are ignored. The row comes from the first selected cell; a
    ''' cotipcom_usu row is created with zero flags if missing so the update that follows has a row
    ''' to change.
    ''' </summary>
    Private Sub Grid1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.CellContentClick
        If e.RowIndex < 0 Then Exit Sub
        Dim bEstado As Boolean
        Dim nEstado As Integer
        Dim nRowId As Integer = Grid1.SelectedCells(0).RowIndex
        Dim sigTipSel, sSigTipSel

        Dim nUsuId As Double = Val(TxtCodUsu.Text)
        Dim nPerId As Double = Val(CmbAnio.Text)
        Dim nSisId As Double = Val(CmbSistemas.SelectedValue)


        If Grid1.Columns(e.ColumnIndex).Name.ToUpper = "APRUEBA" Then
            If Grid1.SelectedCells.Count <> 0 Then
                ' The value is read before the toggle, so False is stored as 1 and True as 0, and
                ' the cell colour follows.
                bEstado = Grid1.Rows(nRowId).Cells("aprueba").Value
                sigTipSel = Grid1.Rows(nRowId).Cells("sig_tip").Value
                VerificaUsuarioAprobarDesaprobar(sigTipSel)
                If bEstado = False Then
                    nEstado = 1
                    Grid1.Rows(nRowId).Cells("aprueba").Value = True
                    Grid1.Rows(nRowId).Cells("aprueba").Style.BackColor = Color.Blue
                Else
                    nEstado = 0
                    Grid1.Rows(nRowId).Cells("aprueba").Value = False
                    Grid1.Rows(nRowId).Cells("aprueba").Style.BackColor = Color.Red
                End If
                cad = "update cotipcom_usu set aprueba = " & nEstado & " 
                where codemp = '" & Comillas(VariablesGlobales.vgEmpresa) & "'
                and anio = " & nPerId & "
                and sistema  = " & nSisId & "
                and cod_usu = " & nUsuId & "
                and sig_tip = '" & Comillas(sigTipSel) & "' "
                ejecutarCadena(cad, 0)
            End If
        End If

        If Grid1.Columns(e.ColumnIndex).Name.ToUpper = "DESAPRUEBA" Then
            If Grid1.SelectedCells.Count <> 0 Then
                bEstado = Grid1.Rows(nRowId).Cells("desaprueba").Value
                sSigTipSel = Grid1.Rows(nRowId).Cells("sig_tip").Value
                VerificaUsuarioAprobarDesaprobar(sSigTipSel)
                If bEstado = False Then
                    nEstado = 1
                    Grid1.Rows(nRowId).Cells("desaprueba").Value = True
                    Grid1.Rows(nRowId).Cells("desaprueba").Style.BackColor = Color.Blue
                Else
                    nEstado = 0
                    Grid1.Rows(nRowId).Cells("desaprueba").Value = False
                    Grid1.Rows(nRowId).Cells("desaprueba").Style.BackColor = Color.Red
                End If
                cad = "update cotipcom_usu set desaprueba = " & nEstado & " 
                where codemp = '" & Comillas(VariablesGlobales.vgEmpresa) & "'
                and anio = " & nPerId & "
                and sistema  = " & nSisId & "
                and cod_usu = " & nUsuId & "
                and sig_tip = '" & Comillas(sSigTipSel) & "' "
                ejecutarCadena(cad, 0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Counts existing rows for the type using Funciones.GetEmp for the company and year filter,
    ''' and inserts one with both flags 0 when none exists.
    ''' </summary>
    Private Sub VerificaUsuarioAprobarDesaprobar(ByVal sSigTipSel As String)
        Dim nRetornoIdent
        Dim nUsuId As Double = Val(TxtCodUsu.Text)
        Dim nPerId As Double = Val(CmbAnio.Text)
        Dim nSisId As Double = Val(CmbSistemas.SelectedValue)
        cad = "select count(*) as retorna from cotipcom_usu where " & Funciones.GetEmp("", 0, nPerId, "") & " " &
            "and sistema = " & nSisId & " " &
            "and cod_usu = " & nUsuId & " " &
            "and sig_tip = '" & Comillas(sSigTipSel) & "'"
        nRetornoIdent = retornaUnValor(cad)

        If nRetornoIdent = 0 Then
            cad = "INSERT INTO cotipcom_usu(codemp, anio, sistema, cod_usu, sig_tip, aprueba, desaprueba) values('" & Comillas(VariablesGlobales.vgEmpresa) & "', " & nPerId & " , " & nSisId & " , " & nUsuId & ", '" & Comillas(sSigTipSel) & "', 0,0 )"
            ejecutarCadena(cad, 0)
        End If

    End Sub

    ''' <summary>
    ''' Doubles single quotes so a value fits inside a quoted SQL literal, e.g. a'b becomes a''b;
    ''' Nothing becomes an empty string.
    ''' </summary>
    Private Function Comillas(ByVal sValor As Object) As String
        Return Convert.ToString(sValor).Replace("'", "''")
    End Function

End Class
