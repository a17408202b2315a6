''' <summary>
''' A maintenance form for the rows of one catalog in the tablas table, where the catalog code sits
''' in TxtPk (taken from the form's Tag on load). Load fills the title from the catalog's header row
''' and binds the grid through LlenaGrid, which reruns on every search keystroke, filter toggle,
''' save, cancel and status change. Habilitar switches between the grid-and-search view and the edit
''' panel. New and Edit fill the panel, Grabar inserts or updates the row, and Eliminar only flips
''' the estado column. The methods pass data through the shared sql, RsSql and RsTmp variables, so
''' each query result is overwritten by the next.
''' </summary>
Public Class SiFrmTablasGeneralesDetalle
    Private Sub SiFrmTablasGeneralesDetalle_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A non-numeric Tag gives Val 0, so TxtPk keeps whatever it already held.
        If Val(Tag) <> 0 Then
            TxtPk.Text = Val(Tag)
        End If
        ' TxtPk must be set before these two calls, because both build their queries from it.
        DatosCatalogo()
        Call LlenaGrid()
        Me.TxtBuscarPorAbc.Select()
    End Sub
    Private Sub Habilitar(ByVal bBoolean As Boolean)
        Me.TxtBuscarPorAbc.Enabled = Not bBoolean
        Me.Grid1.Visible = Not bBoolean
        Me.CntTextos.Visible = bBoolean
        ' For catalog 123 only the address box follows bBoolean, and for 124 all four extra boxes
        ' stay disabled; for other catalogs this method leaves their Enabled state unchanged.
        If Val(TxtPk.Text) = 123 Then
            TxtTelefon1.Enabled = False
            TxtDirecci.Enabled = bBoolean
            TxtTelefon2.Enabled = False
            TxtFax1.Enabled = False
        End If
        If Val(TxtPk.Text) = 124 Then
            TxtTelefon1.Enabled = False
            TxtDirecci.Enabled = False
            TxtTelefon2.Enabled = False
            TxtFax1.Enabled = False
        End If
    End Sub
    Private Sub DatosCatalogo()
        Dim nCodTab As Integer

        nCodTab = Val(TxtPk.Text)
        ' The row with codigo = 0 serves as the catalog header; if it is missing, both labels keep
        ' their previous text.
        sql = "select codtab, descrip from tablas where" _
        & " codemp = '" & vgEmpresa & "' and codtab = " & nCodTab & " and codigo = 0"
        RsSql = RetornaTabla(sql)
        If RsSql.Rows.Count > 0 Then
            LblTitulo.Text = "CATALOGO Nro.: " & RsSql.Rows(0).Item("codtab")
            LblSubTitulo.Text = RsSql.Rows(0).Item("descrip").ToString.Trim
        End If
    End Sub

    Private Sub SiFrmTablasGeneralesDetalle_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated

    End Sub

    Private Sub LlenaGrid()
        Dim strBusca As String
        Dim sSqlWhere As String
        Dim sWhereEstado As String
        Dim StrCampo3Dao As String
        ' The count and the binding are cleared first, so an empty result leaves an empty grid.
        Call RepresentaNroRegistros(0)
        Me.Grid1.DataSource = Nothing

        strBusca = TxtBuscarPorAbc.Text.ToUpper.Trim
        ' Default prefix search on the uppercased description with quotes doubled, e.g. typing
        ' "ab" gives like 'AB%'.
        sSqlWhere = " and upper(descrip) like '" & strBusca.Replace("'", "''") & "%' "
        If ChkBuscarPorAbc.Checked = True Then
            ' Exact-code search instead: "12x" gives Val 12, and non-numeric text gives 0, which
            ' matches nothing because of codigo > 0 below.
            sSqlWhere = " and codigo = " & Val(strBusca) & " "
        End If
        ' By default only estado 0 or null rows show; with the checkbox ticked, only estado 1 rows
        ' show.
        sWhereEstado = " and (estado = 0 or estado is null) "
        If ChkVerInactivos.Checked = True Then
            sWhereEstado = " and estado = 1 "
        End If

        StrCampo3Dao = "telefon1"
        ' Catalogs 80 and 81 show cedruc as dato1 instead of telefon1; Grabar writes TxtTelefon1
        ' back to the same column.
        If Val(TxtPk.Text) = 80 Or Val(TxtPk.Text) = 81 Then
            StrCampo3Dao = "cedruc"
        End If

        ' codigo > 0 keeps the header row out of the list.
        sql = "select codigo, descrip, " & StrCampo3Dao & " as dato1, direcci as dato2, telefon2 as dato3, fax1 as dato4
        from tablas
        where " & GetEmp("", 1, 0, "") & "
        and codigo > 0
        " & sWhereEstado & "
        and codtab =  " & Val(TxtPk.Text) & "
        " & sSqlWhere & "
        order by codigo"

        RsSql = RetornaTabla(sql)
        If RsSql.Rows.Count > 0 Then
            Call RepresentaNroRegistros(RsSql.Rows.Count)
            Me.Grid1.DataSource = RsSql
        End If

        ' The column layout is applied even when no rows were bound.
        InitGrid(Me.Grid1)

    End Sub

    Private Sub InitGrid(ByVal ObjGrid As DataGridView)
        ' Six columns by three attributes (width, caption, "S" flag), in the same order as the
        ' select list in LlenaGrid.
        ReDim vgHeader(5, 2)
        vgHeader(0, 0) = 80
        vgHeader(0, 1) = "CÓDIGO"
        vgHeader(0, 2) = "S"

        vgHeader(1, 0) = 400
        vgHeader(1, 1) = "DESCRIPCIÓN"
        vgHeader(1, 2) = "S"

        vgHeader(2, 0) = 100
        vgHeader(2, 1) = "DATO 1"
        vgHeader(2, 2) = "S"

        vgHeader(3, 0) = 100
        vgHeader(3, 1) = "DATO 2"
        vgHeader(3, 2) = "S"

        vgHeader(4, 0) = 100
        vgHeader(4, 1) = "DATO 3"
        vgHeader(4, 2) = "S"

        vgHeader(5, 0) = 100
        vgHeader(5, 1) = "DATO 4"
        vgHeader(5, 2) = "S"

        Call Funciones.InitGrid(ObjGrid, vgHeader, 0, 0, 0, 0)
    End Sub

    Private Sub TxtBuscaPor_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub LimpiarObjetos()
        ' Grabar finds the row by this code, and a code with no matching row is saved as a new
        ' one.
        TxtCodigo.Text = 0
        TxtDescrip.Text = ""
        TxtDirecci.Text = ""
        TxtFax1.Text = ""
        TxtTelefon1.Text = ""
        TxtTelefon2.Text = ""
    End Sub
    Private Sub CmdNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdNuevo.Click
        LimpiarObjetos()
        Call Habilitar(True)
        TxtDescrip.Select()
    End Sub
    Private Sub CmdEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEditar.Click
        Dim nFila As Integer

        If Grid1.SelectedCells.Count = 0 Then
            HabilitarClass(False)
            Exit Sub
        End If

        Habilitar(True)

        ' Only the row of the first selected cell is loaded into the panel.
        nFila = Grid1.SelectedCells(0).RowIndex

        TxtCodigo.Text = Grid1.Rows(nFila).DataBoundItem("codigo")
        TxtDescrip.Text = Grid1.Rows(nFila).DataBoundItem("descrip").ToString.Trim
        ' dato1 holds cedruc for catalogs 80 and 81, so TxtTelefon1 shows that value there.
        TxtTelefon1.Text = Nvl(Grid1.Rows(nFila).DataBoundItem("dato1"), "").ToString.Trim
        TxtDirecci.Text = Nvl(Grid1.Rows(nFila).DataBoundItem("dato2"), "").ToString.Trim
        TxtTelefon2.Text = Nvl(Grid1.Rows(nFila).DataBoundItem("dato3"), "").ToString.Trim
        TxtFax1.Text = Nvl(Grid1.Rows(nFila).DataBoundItem("dato4"), "").ToString.Trim
    End Sub
    Private Sub CmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancelar.Click
        ' Reloading drops any unsaved panel edits from view; the text boxes keep their values
        ' until the next New or Edit.
        Call Habilitar(False)
        Call LlenaGrid()
    End Sub
    Private Sub CmdGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGrabar.Click
        ' Habilitar only changes visibility and Enabled, so Grabar can still read the panel's text
        ' after it runs.
        Call Habilitar(False)
        Call Grabar()
        Call LlenaGrid()
    End Sub
    Private Sub Grabar()
        Dim nCodTab As Double
        Dim nCodigo As Double
        Dim sCedRuc As String

        nCodTab = Val(TxtPk.Text)
        nCodigo = Val(TxtCodigo.Text)
        ' With ChkNuevoEditar unchecked, code 0 becomes -1 so the lookup below finds no row and
        ' takes the insert path.
        If ChkNuevoEditar.Checked = False And nCodigo = 0 Then
            nCodigo = -1
        End If


        sql = "select * from tablas " _
        & " where codemp = '" & vgEmpresa & "'" _
        & " and codtab = " & nCodTab & " and codigo = " & nCodigo & " "
        RsSql = RetornaTabla(sql)
        ' No existing row means a new code of max + 1, e.g. max 7 gives 8; with no rows, the 0
        ' fallback gives 1.
        If RsSql.Rows.Count = 0 Then
            sql = "select max(codigo) as codigo from tablas " _
            & " where codemp = '" & vgEmpresa & "'" _
            & " and codtab = " & nCodTab & " "
            RsTmp = RetornaTabla(sql)
            If RsTmp.Rows.Count > 0 Then
                nCodigo = Nvl(RsTmp.Rows(0).Item("codigo"), 0) + 1
            End If

            ' The new row goes into the empty result, so Rows(0) refers to it in both the insert
            ' and the update path.
            RsSql.Rows.Add()
            RsSql.Rows(0).Item("codemp") = vgEmpresa
            RsSql.Rows(0).Item("codtab") = nCodTab
            RsSql.Rows(0).Item("codigo") = nCodigo
            RsSql.Rows(0).Item("ucodemp") = vgEmpresa
            RsSql.Rows(0).Item("cedruc") = ""
            RsSql.Rows(0).Item("secuenc") = 0
            Call Insertar(RsSql, "tablas")
        End If

        sCedRuc = TxtTelefon1.Text.ToString

        RsSql.Rows(0).Item("descrip") = TxtDescrip.Text.ToString.ToUpper

        ' Matches LlenaGrid's dato1 choice, so a value edited in the panel returns to the column
        ' it was read from.
        If Val(nCodTab) = 80 Or Val(nCodTab) = 81 Then
            RsSql.Rows(0).Item("cedruc") = sCedRuc
        Else
            RsSql.Rows(0).Item("telefon1") = sCedRuc
        End If

        RsSql.Rows(0).Item("direcci") = TxtDirecci.Text.ToString
        RsSql.Rows(0).Item("telefon2") = TxtTelefon2.Text.ToString
        RsSql.Rows(0).Item("fax1") = TxtFax1.Text.ToString
        ' The update uses the same company, catalog and code key as the lookup, including a code
        ' just assigned by the insert path.
        Call Actualizar(RsSql, "tablas", " where codemp = '" & vgEmpresa & "'" _
        & " and codtab = " & nCodTab & " and codigo = " & nCodigo & " ")

    End Sub
    Private Sub CmdEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEliminar.Click
        Dim sTxtEliminar As String
        Dim nEstado As Integer
        Dim nFila As Integer
        Dim nCodTab As Double
        Dim nCodigo As Object

        sTxtEliminar = CmdEliminar.Text

        nEstado = 1
        ' The button caption decides the new estado: "Activar" gives 0, any other caption gives 1.
        If CmdEliminar.Text = "Activar" Then
            nEstado = 0
        End If

        ' Confirmation comes before the selection check, so the question appears even when no row
        ' is selected.
        If Mensajes("Desea " & sTxtEliminar & "  el registro seleccionado?", 1) = vbNo Then
            Exit Sub
        End If


        If Grid1.SelectedCells.Count = 0 Then
            Exit Sub
        End If
        nFila = Grid1.SelectedCells(0).RowIndex
        nCodTab = Val(TxtPk.Text)
        nCodigo = Grid1.Rows(nFila).DataBoundItem("codigo")

        sql = "update tablas set estado = " & nEstado & _
        " where codemp = '" & vgEmpresa & "'" & _
        " and codtab = " & nCodTab & _
        " and codigo = " & nCodigo & " "

        Call EjecutarCadena(sql, 0)

        Call LlenaGrid()

    End Sub
    Private Sub ChkVerInactivos_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkVerInactivos.CheckedChanged
        ' Showing inactive rows turns the button into "Activar" and disables New and Edit;
        ' unticking restores the defaults.
        Me.CmdEliminar.Text = "Desactivar"
        Me.CmdEditar.Enabled = True
        Me.CmdNuevo.Enabled = True

        If Me.ChkVerInactivos.Checked = True Then
            Me.CmdEliminar.Text = "Activar"
            Me.CmdEditar.Enabled = False
            Me.CmdNuevo.Enabled = False
        End If

        Call LlenaGrid()
    End Sub
    ''' <summary>
    ''' Returns the number of other rows in this catalog with the same trimmed, uppercased
    ''' description; codigo &gt; 0 skips the header row, and in edit mode the row being edited is
    ''' excluded.
    ''' </summary>
    Private Function VerificaNombreCatalogo()
        Dim nCodTab As Double
        Dim nCodigo As Integer
        Dim sDescrip As String
        Dim nExisten As Integer
        Dim intRow As Integer

        nExisten = 0
        nCodTab = Val(TxtPk.Text)
        nCodigo = 0
        ChkNoHabilitar.Checked = False

        If ChkNuevoEditar.Checked = True Then
            intRow = Grid1.SelectedCells(0).RowIndex
            nCodigo = Grid1.Rows(intRow).DataBoundItem("codigo")
        End If

        sDescrip = Me.TxtDescrip.Text.Trim.ToUpper

        sql = "select count(*) as con From tablas where" _
        & " codemp = '" & vgEmpresa & "' and codigo > 0 and codtab = " & _
        nCodTab & " and codigo <> " & nCodigo & " and upper(descrip) = '" & sDescrip.Replace("'", "''") & "' "
        RsTmp = RetornaTabla(sql)
        If RsTmp.Rows.Count > 0 Then
            nExisten = Nvl(RsTmp.Rows(0).Item("con"), 0)
        End If

        VerificaNombreCatalogo = nExisten

    End Function
    Private Sub ValidarDatosIngreso()
        Dim bOk As Boolean

        bOk = True

        If TxtDescrip.Text.Trim.Length = 0 Then
            bOk = False
        End If

        Me.CmdGrabar.Enabled = bOk
    End Sub
    Private Sub TxtDescrip_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDescrip.LostFocus
        ' A duplicate name is cleared and focus returns to the box; the check that follows then
        ' disables Grabar because the text is empty.
        If VerificaNombreCatalogo() > 0 Then
            Mensajes("El nombre ingresado ya existe, verifique", 0)
            TxtDescrip.Text = ""
            TxtDescrip.Select()
        End If

        Call ValidarDatosIngreso()
    End Sub

    Private Sub TxtDescrip_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDescrip.TextChanged

    End Sub

    Private Sub TxtDescrip_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtDescrip.Validating
        Dim txt As TextBox

        txt = CType(sender, TextBox)
        ' The error icon appears only for truly empty text, while ValidarDatosIngreso trims, so
        ' whitespace alone clears the icon but still disables Grabar.
        If txt.Text.Length > 0 Then
            Me.ErrValidarDatos.SetError(txt, "")

        Else
            Me.ErrValidarDatos.SetError(txt, "Debe digitar una Descripción / Nombre del Catálogo")
        End If

    End Sub
    Private Sub Grid1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.CellContentClick

    End Sub

    Private Sub TxtBuscarPorAbc_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TxtBuscarPorAbc.TextChanged
        ' Every keystroke runs a new query against the database.
        LlenaGrid()
    End Sub
End Class
