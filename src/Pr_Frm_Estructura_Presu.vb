''' <summary>
''' Shows and edits the levels of the budget account structure kept in prestcta for the working year
''' (rows with identifi = 1), drawing one row of controls for each level. On load, the level count
''' and the year's prdetmov movement count are read first, and then the rows are built from the
''' table ordered by niv_est. Nuevo inserts the next level and rebuilds; Editar unlocks the
''' controls; Cancelar rebuilds from the table; Grabar writes the controls back before rebuilding. A
''' control is tied to its level only through its name suffix: the control built for row w carries w
''' in its name and is saved to niv_est w + 1. Three panels hold one radio button per level, and
''' these feed niv_ug, con_est and niv_proy.
''' </summary>
Public Class Pr_Frm_Estructura_Presu
    ''' <summary>
    ''' Per-level control arrays, indexed by the row position w of the query in GeneraObjetos and
    ''' grown by one slot per row with ReDim Preserve; Grabar and HabilitarLocal find the controls
    ''' by walking Me.Controls and the panels by name, not through these arrays.
    ''' </summary>
    Private ChkDato() As CheckBox
    Private TxtDatoDes() As TextBox
    Private TxtDatoLon() As TextBox
    Private CmbDatoAso() As ComboBox
    Private CmbDatoFOCE() As ComboBox
    Private CmbDatoOri() As ComboBox
    Private RbtDatoUG() As RadioButton
    Private RbtDatoCom() As RadioButton
    Private RbtDatoProy() As RadioButton
    Private LblDato() As Label
    ''' <summary>
    ''' Level cap: VerificaDatosEstructura disables Nuevo once the stored level count equals this
    ''' value, so with 20 levels stored no further level can be added from this form.
    ''' </summary>
    Dim nNroNivelesPermite = 20

    ''' <summary>
    ''' Counts are refreshed before the rows are built, so TxtNiveles and TxtTieneMov already hold
    ''' current values when the user first presses Editar.
    ''' </summary>
    Private Sub Pr_Frm_Estructura_Presu_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        VerificaDatosEstructura()

        GeneraObjetos()

    End Sub

    ''' <summary>
    ''' Rebuilds every level row from prestcta; it runs on load and after Nuevo, Cancelar and
    ''' Grabar, so whatever the table holds always replaces what was on screen.
    ''' </summary>
    Private Sub GeneraObjetos()

        Dim nLong As Integer
        Dim sNombre As String = ""
        Dim nTop As Integer = 60
        Dim nNumCont As Integer = 5
        Dim nLeft As Integer
        Dim nTieneSeleccion As Integer = 0
        Dim nTieneSeleccionComp As Integer = 0
        Dim nTieneSeleccionProy As Integer = 0

        ' The rows of an earlier build are removed first, so Grabar reads only the rows shown.
        Dim ObjAnteriores As New List(Of Control)
        For Each ObjControl As Control In Me.Controls
            If ObjControl.Name.StartsWith("LblDato") OrElse ObjControl.Name.StartsWith("TxtDato") OrElse ObjControl.Name.StartsWith("CmbDato") Then ObjAnteriores.Add(ObjControl)
        Next
        For Each ObjControl As Control In ObjAnteriores
            Me.Controls.Remove(ObjControl)
            ObjControl.Dispose()
        Next
        ' The radio buttons sit inside the three panels rather than on the form, so the prefix
        ' scan above does not reach them and the panels are emptied here instead.
        PnlUG.Controls.Clear()
        PnlComp.Controls.Clear()
        PnlProy.Controls.Clear()

        ' Ordering by niv_est makes row position w line up with level w + 1, which is the mapping
        ' Grabar uses when it parses control names; this holds while the levels run 1..n without
        ' gaps, as Nuevo inserts them.
        sql = "select *
        from prestcta
        where anio = " & vgAnio & "
        and identifi = 1
        order by niv_est "

        RsSql = RetornaTabla(sql)
        If RsSql.Rows.Count > 0 Then
            ' Each pass places one row 20 pixels below the previous one, starting at top 60 (row 0
            ' at 60, row 1 at 80); horizontally the columns land at left 80 for the description
            ' (after the 30-wide label plus 50), then 285 for the length, 315 for the association,
            ' 420 for FOCE and 525 for the orienting combo.
            For w = 0 To RsSql.Rows.Count - 1
                nLong = Val(RsSql.Rows(w).Item("lon_est"))
                nLeft = 0

                ReDim Preserve LblDato(w)
                LblDato(w) = New Label()
                With LblDato(w)
                    .Top = nTop
                    .Left = 25
                    ' The name suffix w is what Grabar parses back into the level number, so these
                    ' prefixes must stay in step with the Mid prefix checks in HabilitarLocal and
                    ' Grabar.
                    .Name = "LblDato" & w
                    .TextAlign = System.Drawing.ContentAlignment.MiddleRight
                    .Text = RsSql.Rows(w).Item("niv_est").ToString.Trim
                    .AutoSize = False
                    .Width = 30
                    .Font = New Font(Me.Font, FontStyle.Bold)
                End With
                Me.Controls.Add(LblDato(w))

                nLeft = nLeft + LblDato(w).Width + 50

                ReDim Preserve TxtDatoDes(w)
                TxtDatoDes(w) = New TextBox()
                With TxtDatoDes(w)
                    .Top = nTop
                    .Left = nLeft
                    .Name = "TxtDatoDes" & w
                    .Width = 200
                    .Text = RsSql.Rows(w).Item("des_est").ToString.Trim
                    ' Rows are always built read-only; only HabilitarLocal(True) enables them, and
                    ' only when the lock rule there allows it.
                    .Enabled = False
                End With
                Me.Controls.Add(TxtDatoDes(w))

                nLeft = nLeft + TxtDatoDes(w).Width + 5

                ReDim Preserve TxtDatoLon(w)
                TxtDatoLon(w) = New TextBox()
                With TxtDatoLon(w)
                    .Top = nTop
                    .Left = nLeft
                    .Name = "TxtDatoLon" & w
                    .Width = 25
                    .Text = RsSql.Rows(w).Item("lon_est").ToString.Trim
                    .Enabled = False
                End With
                Me.Controls.Add(TxtDatoLon(w))

                nLeft = nLeft + TxtDatoLon(w).Width + 5

                ReDim Preserve CmbDatoAso(w)
                CmbDatoAso(w) = New ComboBox()
                ' The combo is bound to its fixed list before it joins the form; its Text is set
                ' only after Controls.Add, when the bound items are available.
                LlenaComboItemAsociado(CmbDatoAso(w))
                With CmbDatoAso(w)
                    .Top = nTop
                    .Left = nLeft
                    .Name = "CmbDatoAso" & w
                    .Width = 100
                    .DropDownStyle = ComboBoxStyle.DropDownList
                    .Enabled = False
                End With
                Me.Controls.Add(CmbDatoAso(w))
                ' On a DropDownList, setting Text selects the item whose display text matches; a
                ' stored code with no match maps to "...", which selects the placeholder item with
                ' code 0.
                CmbDatoAso(w).Text = RetornaNombreAsociacion(RsSql.Rows(w).Item("item_aso"))

                nLeft = nLeft + CmbDatoAso(w).Width + 5

                ReDim Preserve CmbDatoFOCE(w)
                CmbDatoFOCE(w) = New ComboBox()
                LlenaComboFOCE(CmbDatoFOCE(w))
                With CmbDatoFOCE(w)
                    .Top = nTop
                    .Left = nLeft
                    .Name = "CmbDatoFOCE" & w
                    .Width = 100
                    .DropDownStyle = ComboBoxStyle.DropDownList
                    .Enabled = False
                End With
                Me.Controls.Add(CmbDatoFOCE(w))
                CmbDatoFOCE(w).Text = RetornaNombreFOCE(RsSql.Rows(w).Item("foce"))

                nLeft = nLeft + CmbDatoFOCE(w).Width + 5

                ReDim Preserve CmbDatoOri(w)
                CmbDatoOri(w) = New ComboBox()
                LlenaComboOrientadorGasto(CmbDatoOri(w))
                With CmbDatoOri(w)
                    .Top = nTop
                    .Left = nLeft
                    .Name = "CmbDatoOri" & w
                    .Width = 100
                    .DropDownStyle = ComboBoxStyle.DropDownList
                    .Enabled = False
                End With
                Me.Controls.Add(CmbDatoOri(w))
                CmbDatoOri(w).Text = RetornaNombreOrientadorGasto(RsSql.Rows(w).Item("orienta_gas"))

                nLeft = nLeft + CmbDatoOri(w).Width + 50

                ReDim Preserve RbtDatoUG(w)
                RbtDatoUG(w) = New RadioButton()
                With RbtDatoUG(w)
                    ' Radio tops are relative to their panel, not the form: nTop - 60 gives 0, 20
                    ' and 40 for rows 0, 1 and 2, so each radio lines up with its form row.
                    .Top = nTop - 60
                    .Left = 10
                    .Name = "RbtDatoUG" & w
                    .Width = 60
                    ' The caption is w + 1, the same level number that Grabar will save this
                    ' button under.
                    .Text = CStr(w + 1) & ""
                    .AutoSize = False
                    .Enabled = False
                    ' A stored niv_ug of 1 starts this level checked; any other value leaves it
                    ' unchecked.
                    nTieneSeleccion = Val(RsSql.Rows(w).Item("niv_ug"))
                    If nTieneSeleccion = 1 Then
                        RbtDatoUG(w).Checked = True
                    End If
                End With
                ' Being siblings in PnlUG, the UG radios are mutually exclusive when the user
                ' clicks them, so while editing only one level can be picked per panel.
                PnlUG.Controls.Add(RbtDatoUG(w))

                nLeft = nLeft + RbtDatoUG(w).Width + 5

                ReDim Preserve RbtDatoCom(w)
                RbtDatoCom(w) = New RadioButton()
                With RbtDatoCom(w)
                    .Top = nTop - 60
                    .Left = 10
                    .Name = "RbtDatoCom" & w
                    .Width = 60
                    .Text = CStr(w + 1) & ""
                    .AutoSize = False
                    .Enabled = False
                    ' con_est goes through Nvl with 0, so a null reads as unchecked; niv_ug and
                    ' niv_proy are read straight from the row.
                    nTieneSeleccionComp = Val(Nvl(RsSql.Rows(w).Item("con_est"), 0))
                    If nTieneSeleccionComp = 1 Then
                        RbtDatoCom(w).Checked = True
                    End If
                End With
                PnlComp.Controls.Add(RbtDatoCom(w))

                nLeft = nLeft + RbtDatoUG(w).Width + 5

                ReDim Preserve RbtDatoProy(w)
                RbtDatoProy(w) = New RadioButton()
                With RbtDatoProy(w)
                    .Top = nTop - 60
                    .Left = 10
                    .Name = "RbtDatoProy" & w
                    .Width = 60
                    .Text = CStr(w + 1) & ""
                    .AutoSize = False
                    .Enabled = False
                    nTieneSeleccionProy = Val(RsSql.Rows(w).Item("niv_proy"))
                    If nTieneSeleccionProy = 1 Then
                        RbtDatoProy(w).Checked = True
                    End If
                End With
                PnlProy.Controls.Add(RbtDatoProy(w))

                nLeft = nLeft + RbtDatoUG(w).Width + 5

                nTop = nTop + 20
                nNumCont = nNumCont + 30
            Next w
        End If
        ' Reached whether or not any rows came back; with zero rows no level controls are added
        ' and the panels stay empty.
        RsSql.Dispose()
    End Sub


    ''' <summary>
    ''' Binds a fixed code/description list; Codigo becomes the combo's SelectedValue, which Grabar
    ''' writes unquoted into item_aso, and code 0 with "..." is the empty choice.
    ''' </summary>
    Private Sub LlenaComboItemAsociado(ObjCombo As ComboBox)

        Dim TablaValores As New DataTable("Tabla")
        TablaValores.Columns.Add("Codigo")
        TablaValores.Columns.Add("Descripcion")

        Dim Fila1 As DataRow = TablaValores.NewRow()

        Fila1("Codigo") = "0"
        Fila1("Descripcion") = "..."
        TablaValores.Rows.Add(Fila1)

        Fila1 = TablaValores.NewRow()
        Fila1("Codigo") = "1"
        Fila1("Descripcion") = "GRUPO"
        TablaValores.Rows.Add(Fila1)

        Fila1 = TablaValores.NewRow()
        Fila1("Codigo") = "2"
        Fila1("Descripcion") = "SUBGRUPO"
        TablaValores.Rows.Add(Fila1)

        Fila1 = TablaValores.NewRow()
        Fila1("Codigo") = "3"
        Fila1("Descripcion") = "ITEM"
        TablaValores.Rows.Add(Fila1)

        Fila1 = TablaValores.NewRow()
        Fila1("Codigo") = "80"
        Fila1("Descripcion") = "ACT.PRESUP."
        TablaValores.Rows.Add(Fila1)

        Fila1 = TablaValores.NewRow()
        Fila1("Codigo") = "91"
        Fila1("Descripcion") = "FTE.FINAN."
        TablaValores.Rows.Add(Fila1)

        ObjCombo.DataSource = TablaValores
        ObjCombo.ValueMember = "Codigo"
        ObjCombo.DisplayMember = "Descripcion"

    End Sub

    ''' <summary>
    ''' Maps a stored item_aso code to the same text LlenaComboItemAsociado displays, so the combo
    ''' can be selected by Text; for example 91 gives "FTE.FINAN.", and any unlisted code, 0
    ''' included, gives "...".
    ''' </summary>
    Private Function RetornaNombreAsociacion(nCodigoAso As Integer)
        Dim Nombre As String = "..."
        Select Case nCodigoAso
            Case Is = 1
                Nombre = "GRUPO"
            Case Is = 2
                Nombre = "SUBGRUPO"
            Case Is = 3
                Nombre = "ITEM"
            Case Is = 80
                Nombre = "ACT.PRESUP."
            Case Is = 91
                Nombre = "FTE.FINAN."
        End Select
        Return Nombre.Trim
    End Function

    ''' <summary>
    ''' Same pattern for foce: code 0 is the "..." placeholder and codes 1–4 are the real choices;
    ''' the untyped columns hold the codes as strings even where an integer is assigned.
    ''' </summary>
    Private Sub LlenaComboFOCE(ObjCombo As ComboBox)

        Dim TablaValores As New DataTable("Tabla")
        TablaValores.Columns.Add("Codigo")
        TablaValores.Columns.Add("Descripcion")

        Dim Fila1 As DataRow = TablaValores.NewRow()

        Fila1("Codigo") = "0"
        Fila1("Descripcion") = "..."
        TablaValores.Rows.Add(Fila1)

        Fila1 = TablaValores.NewRow()
        Fila1("Codigo") = 1
        Fila1("Descripcion") = "FUENTE"
        TablaValores.Rows.Add(Fila1)

        Fila1 = TablaValores.NewRow()
        Fila1("Codigo") = 2
        Fila1("Descripcion") = "ORGANISMO"
        TablaValores.Rows.Add(Fila1)

        Fila1 = TablaValores.NewRow()
        Fila1("Codigo") = 3
        Fila1("Descripcion") = "CORRELATIVO"
        TablaValores.Rows.Add(Fila1)

        Fila1 = TablaValores.NewRow()
        Fila1("Codigo") = 4
        Fila1("Descripcion") = "ECONOMICO"
        TablaValores.Rows.Add(Fila1)

        ObjCombo.DataSource = TablaValores
        ObjCombo.ValueMember = "Codigo"
        ObjCombo.DisplayMember = "Descripcion"

    End Sub

    ''' <summary>
    ''' Must stay in step with LlenaComboFOCE's descriptions so that setting Text finds the item;
    ''' codes outside 1–4 give "...".
    ''' </summary>
    Private Function RetornaNombreFOCE(nCodigoAso As Integer)
        Dim Nombre As String = "..."
        Select Case nCodigoAso
            Case Is = 1
                Nombre = "FUENTE"
            Case Is = 2
                Nombre = "ORGANISMO"
            Case Is = 3
                Nombre = "CORRELATIVO"
            Case Is = 4
                Nombre = "ECONOMICO"
        End Select
        Return Nombre.Trim
    End Function

    ''' <summary>
    ''' Same pattern for orienta_gas, with codes 1–4 and the "..." placeholder at 0.
    ''' </summary>
    Private Sub LlenaComboOrientadorGasto(ObjCombo As ComboBox)

        Dim TablaValores As New DataTable("Tabla")
        TablaValores.Columns.Add("Codigo")
        TablaValores.Columns.Add("Descripcion")

        Dim Fila1 As DataRow = TablaValores.NewRow()

        Fila1("Codigo") = "0"
        Fila1("Descripcion") = "..."
        TablaValores.Rows.Add(Fila1)

        Fila1 = TablaValores.NewRow()
        Fila1("Codigo") = 1
        Fila1("Descripcion") = "ORIENTACION DEL GASTO"
        TablaValores.Rows.Add(Fila1)

        Fila1 = TablaValores.NewRow()
        Fila1("Codigo") = 2
        Fila1("Descripcion") = "DIRECCIONAMIENTO DEL GASTO"
        TablaValores.Rows.Add(Fila1)

        Fila1 = TablaValores.NewRow()
        Fila1("Codigo") = 3
        Fila1("Descripcion") = "CATEGORIA"
        TablaValores.Rows.Add(Fila1)

        Fila1 = TablaValores.NewRow()
        Fila1("Codigo") = 4
        Fila1("Descripcion") = "SUBCATEGORIA"
        TablaValores.Rows.Add(Fila1)
        ObjCombo.DataSource = TablaValores
        ObjCombo.ValueMember = "Codigo"
        ObjCombo.DisplayMember = "Descripcion"

    End Sub
    ''' <summary>
    ''' Must match LlenaComboOrientadorGasto's descriptions exactly; for example 3 gives
    ''' "CATEGORIA", and codes outside 1–4 give "...".
    ''' </summary>
    Private Function RetornaNombreOrientadorGasto(nCodigoAso As Integer)
        Dim Nombre As String = "..."
        Select Case nCodigoAso
            Case Is = 1
                Nombre = "ORIENTACION DEL GASTO"
            Case Is = 2
                Nombre = "DIRECCIONAMIENTO DEL GASTO"
            Case Is = 3
                Nombre = "CATEGORIA"
            Case Is = 4
                Nombre = "SUBCATEGORIA"
        End Select
        Return Nombre.Trim
    End Function

    ''' <summary>
    ''' Caption for header column codes 1–4; any other code gives "...".
    ''' </summary>
    Private Function RetornaNombreCabecera(nCodigoCab As Integer)
        Dim Nombre As String = "..."
        Select Case nCodigoCab
            Case Is = 1
                Nombre = "NIVEL"
            Case Is = 2
                Nombre = "DESCRIPCION"
            Case Is = 3
                Nombre = "LOGITUD"
            Case Is = 4
                Nombre = "ASOCIA."
        End Select
        Return Nombre.Trim
    End Function

    ''' <summary>
    ''' Switches between view and edit mode: True shows Grabar and Cancelar, hides Editar and Nuevo
    ''' and blocks Salir; False does the reverse. It then walks the form and the three panels,
    ''' matching controls by a case-insensitive name prefix.
    ''' </summary>
    Private Sub HabilitarLocal(bValBoolean As Boolean)
        CmdEditar.Visible = Not (bValBoolean)
        CmdGrabar.Visible = bValBoolean
        CmdCancelar.Visible = bValBoolean
        CmdNuevo.Visible = Not (bValBoolean)
        CmdSalir.Enabled = Not (bValBoolean)
        Dim objTxtDatoDes As TextBox
        Dim objTxtDatoLon As TextBox
        Dim ObjCmbDatoAso As ComboBox
        Dim ObjCmbDatoFOCE As ComboBox
        Dim ObjCmbDatoOri As ComboBox
        Dim nTieneMov As Double
        Dim nNombreCaso As String = ""

        nTieneMov = Val(TxtTieneMov.Text)

        For Each cControl In Me.Controls
            ' Description and length unlock only when nTieneSistemaPlanPresu is 0 and the year has
            ' no prdetmov movements (TxtTieneMov is 0); the three combos and the radios follow
            ' bValBoolean in every case.
            If nTieneSistemaPlanPresu = 0 And nTieneMov = 0 Then

                objTxtDatoDes = Nothing
                If TypeOf cControl Is TextBox Then
                    ' Crear un objeto textbox para poder acceder a sus propiedades
                    objTxtDatoDes = cControl
                    If Mid(objTxtDatoDes.Name.ToUpper, 1, 10) = "TXTDATODES" Then objTxtDatoDes.Enabled = bValBoolean
                End If

                objTxtDatoLon = Nothing
                If TypeOf cControl Is TextBox Then
                    ' Crear un objeto textbox para poder acceder a sus propiedades
                    objTxtDatoLon = cControl
                    If Mid(objTxtDatoLon.Name.ToUpper, 1, 10) = "TXTDATOLON" Then objTxtDatoLon.Enabled = bValBoolean
                End If
            End If

            ObjCmbDatoAso = Nothing
            If TypeOf cControl Is ComboBox Then
                ' Crear un objeto dropdown para poder acceder a sus propiedades
                ObjCmbDatoAso = cControl
                If Mid(ObjCmbDatoAso.Name.ToUpper, 1, 10) = "CMBDATOASO" Then ObjCmbDatoAso.Enabled = bValBoolean
            End If

            ObjCmbDatoFOCE = Nothing
            If TypeOf cControl Is ComboBox Then
                ' Crear un objeto dropdown para poder acceder a sus propiedades
                ObjCmbDatoFOCE = cControl
                ' The FOCE prefix is 11 characters long, so this check takes 11 characters where
                ' the other combo prefixes take 10.
                If Mid(ObjCmbDatoFOCE.Name.ToUpper, 1, 11) = "CMBDATOFOCE" Then ObjCmbDatoFOCE.Enabled = bValBoolean
            End If

            ObjCmbDatoOri = Nothing
            If TypeOf cControl Is ComboBox Then
                ' Crear un objeto dropdown para poder acceder a sus propiedades
                ObjCmbDatoOri = cControl
                If Mid(ObjCmbDatoOri.Name.ToUpper, 1, 10) = "CMBDATOORI" Then ObjCmbDatoOri.Enabled = bValBoolean
            End If

        Next

        Dim objRbtDatoUG As RadioButton

        ' The radios live in the panels rather than in Me.Controls, so each panel is walked on its
        ' own; the prefix lengths are 9, 10 and 11 for UG, Com and Proy.
        For Each Radio In PnlUG.Controls
            objRbtDatoUG = Nothing
            If TypeOf Radio Is RadioButton Then
                objRbtDatoUG = Radio
                If Mid(objRbtDatoUG.Name.ToUpper, 1, 9) = "RBTDATOUG" Then objRbtDatoUG.Enabled = bValBoolean
            End If
        Next

        Dim objRbtDatoCom As RadioButton

        For Each Radio In PnlComp.Controls
            objRbtDatoCom = Nothing
            If TypeOf Radio Is RadioButton Then
                objRbtDatoCom = Radio
                If Mid(objRbtDatoCom.Name.ToUpper, 1, 10) = "RBTDATOCOM" Then objRbtDatoCom.Enabled = bValBoolean
            End If
        Next

        Dim objRbtDatoProy As RadioButton

        For Each Radio In PnlProy.Controls
            objRbtDatoProy = Nothing
            If TypeOf Radio Is RadioButton Then
                objRbtDatoProy = Radio
                If Mid(objRbtDatoProy.Name.ToUpper, 1, 11) = "RBTDATOPROY" Then objRbtDatoProy.Enabled = bValBoolean
            End If
        Next
    End Sub


    Private Sub CmdEditar_Click(sender As Object, e As EventArgs) Handles CmdEditar.Click
        ' With no levels stored (TxtNiveles is 0) there is nothing to edit, so the form stays in
        ' view mode.
        If Val(TxtNiveles.Text) = 0 Then Exit Sub
        HabilitarLocal(True)
    End Sub

    Private Sub CmdNuevo_Click(sender As Object, e As EventArgs) Handles CmdNuevo.Click

        Dim nKey As Double

        ' The next level number is the current count plus one; with 3 levels stored, nKey is 4.
        cad = "select count(*) as retorna
        from prestcta 
        where anio = " & vgAnio & "
        and identifi = 1 "

        nKey = Val(RetornaUnValor(cad)) + 1

        ' The new row gets niv_est nKey, the description "NIVEL " followed by nKey (for example
        ' "NIVEL 4"), length 1, and 0 for every flag and code. Numbering by count + 1 keeps the
        ' levels contiguous, so row order keeps matching the w + 1 mapping in Grabar.
        cad = "insert into prestcta(codemp, anio, niv_est, identifi, ucodemp, uanio, des_est, lon_est, cre_por, fec_cre, con_est, estado, item_aso, foce, orienta_gas, niv_ug, niv_proy) 
        values('" & vgEmpresa & "', " & vgAnio & "," & nKey & ", 1,'" & vgEmpresa & "'," & vgAnio & ",'NIVEL " & nKey & "', 1,'" & vgCodUsu & "','" & vgFecha & "', 0, 0, 0, 0, 0, 0, 0 )"

        EjecutarCadena(cad, 0)
        ' Recounts before rebuilding, so TxtNiveles and the Nuevo cap reflect the row just added.
        VerificaDatosEstructura()
        GeneraObjetos()
    End Sub

    ''' <summary>
    ''' Writes every level control back to prestcta, one UPDATE per control, recovering each
    ''' control's level from its name suffix rather than from the arrays.
    ''' </summary>
    Private Sub Grabar()

        Dim nNiveles As Integer
        Dim sCadLocalUpd As String = ""
        Dim sCadLocalCond As String = ""
        Dim sDatoGrabar As String = ""
        Dim sCampoGrabar As String = ""

        Dim ObjLbl As Label
        Dim objTxtDatoDes As TextBox
        Dim objTxtDatoLon As TextBox
        Dim ObjCmbDatoAso As ComboBox
        Dim ObjCmbDatoFOCE As ComboBox
        Dim ObjCmbDatoOri As ComboBox
        Dim objRbtDatoUG As RadioButton
        Dim objRbtDatoCom As RadioButton
        Dim objRbtDatoProy As RadioButton
        Dim nTieneMov As Double

        nTieneMov = Val(TxtTieneMov.Text)
        For Each cControl In Me.Controls

            sCadLocalUpd = ""
            ObjLbl = Nothing
            ' Same lock rule as HabilitarLocal: description and length are written only when there
            ' is no plan system flag and no movements, so locked values are not rewritten.
            If nTieneSistemaPlanPresu = 0 And nTieneMov = 0 Then
                objTxtDatoDes = Nothing
                If TypeOf cControl Is TextBox Then
                    objTxtDatoDes = cControl
                    If Mid(objTxtDatoDes.Name.ToUpper, 1, 10) = "TXTDATODES" Then
                        ' The suffix starts after the 10-character prefix: for "TxtDatoDes3", Mid
                        ' from position 11 gives "3", and adding 1 gives niv_est 4.
                        nNiveles = Val(Mid(objTxtDatoDes.Name.Trim, 11, 6)) + 1
                        ' Upper-cased, with each single quote doubled so that the text stays
                        ' inside the quoted SQL literal.
                        sDatoGrabar = objTxtDatoDes.Text.ToUpper.Trim.Replace("'", "''")
                        sCampoGrabar = "des_est"

                        sCadLocalUpd = "update prestcta set " & sCampoGrabar & " = '" & sDatoGrabar & "'" &
                            " where anio = " & vgAnio & " and identifi = 1 and niv_est = " & nNiveles & " "
                        EjecutarCadena(sCadLocalUpd, 0)
                    End If
                End If

                objTxtDatoLon = Nothing
                If TypeOf cControl Is TextBox Then
                    objTxtDatoLon = cControl
                    If Mid(objTxtDatoLon.Name.ToUpper, 1, 10) = "TXTDATOLON" Then
                        nNiveles = Val(Mid(objTxtDatoLon.Name.Trim, 11, 6)) + 1
                        ' Val reads the leading number from the text ("12a" gives 12, non-numeric
                        ' text gives 0), and the invariant culture keeps a '.' decimal separator
                        ' in the SQL whatever the regional settings.
                        sDatoGrabar = Val(objTxtDatoLon.Text.ToUpper.Trim).ToString(Globalization.CultureInfo.InvariantCulture)
                        sCampoGrabar = "lon_est"

                        sCadLocalUpd = "update prestcta set " & sCampoGrabar & " = " & sDatoGrabar & "" &
                            " where anio = " & vgAnio & " and identifi = 1 and niv_est = " & nNiveles & " "
                        EjecutarCadena(sCadLocalUpd, 0)
                    End If
                End If
            End If

            ObjCmbDatoAso = Nothing
            If TypeOf cControl Is ComboBox Then
                ObjCmbDatoAso = cControl
                If Mid(ObjCmbDatoAso.Name.ToUpper, 1, 10) = "CMBDATOASO" Then
                    nNiveles = Val(Mid(ObjCmbDatoAso.Name.Trim, 11, 6)) + 1
                    ' SelectedValue is the chosen item's Codigo, for example "80" for ACT.PRESUP.,
                    ' and it is concatenated unquoted into the statement.
                    sDatoGrabar = ObjCmbDatoAso.SelectedValue
                    sCampoGrabar = "item_aso"

                    sCadLocalUpd = "update prestcta set " & sCampoGrabar & " = " & sDatoGrabar & "" &
                            " where anio = " & vgAnio & " and identifi = 1 and niv_est = " & nNiveles & " "
                    EjecutarCadena(sCadLocalUpd, 0)
                End If

            End If

            ObjCmbDatoFOCE = Nothing
            If TypeOf cControl Is ComboBox Then
                ObjCmbDatoFOCE = cControl
                If Mid(ObjCmbDatoFOCE.Name.ToUpper, 1, 11) = "CMBDATOFOCE" Then
                    ' The FOCE prefix has 11 characters, so the suffix begins at position 12:
                    ' "CmbDatoFOCE0" gives level 1.
                    nNiveles = Val(Mid(ObjCmbDatoFOCE.Name.Trim, 12, 6)) + 1
                    sDatoGrabar = ObjCmbDatoFOCE.SelectedValue
                    sCampoGrabar = "foce"

                    sCadLocalUpd = "update prestcta set " & sCampoGrabar & " = " & sDatoGrabar & "" &
                            " where anio = " & vgAnio & " and identifi = 1 and niv_est = " & nNiveles & " "
                    EjecutarCadena(sCadLocalUpd, 0)
                End If

            End If

            ObjCmbDatoOri = Nothing
            If TypeOf cControl Is ComboBox Then
                ObjCmbDatoOri = cControl
                If Mid(ObjCmbDatoOri.Name.ToUpper, 1, 10) = "CMBDATOORI" Then
                    nNiveles = Val(Mid(ObjCmbDatoOri.Name.Trim, 11, 6)) + 1
                    sDatoGrabar = ObjCmbDatoOri.SelectedValue
                    sCampoGrabar = "orienta_gas"

                    sCadLocalUpd = "update prestcta set " & sCampoGrabar & " = " & sDatoGrabar & "" &
                            " where anio = " & vgAnio & " and identifi = 1 and niv_est = " & nNiveles & " "
                    EjecutarCadena(sCadLocalUpd, 0)
                End If

            End If

        Next

        ' Every radio is written, 1 if checked and 0 otherwise, so moving the selection also
        ' clears the flag on the level that held it before.
        For Each Radio In PnlUG.Controls

            objRbtDatoUG = Nothing
            If TypeOf Radio Is RadioButton Then
                objRbtDatoUG = Radio

                If Mid(objRbtDatoUG.Name.ToUpper, 1, 9) = "RBTDATOUG" Then
                    ' RbtDatoUG has a 9-character prefix, so the suffix starts at position 10:
                    ' "RbtDatoUG2" gives level 3.
                    nNiveles = Val(Mid(objRbtDatoUG.Name.Trim, 10, 6)) + 1
                    sDatoGrabar = IIf(objRbtDatoUG.Checked, 1, 0)
                    sCampoGrabar = "niv_ug"
                    sCadLocalUpd = "update prestcta set " & sCampoGrabar & " = " & sDatoGrabar & "" &
                            " where anio = " & vgAnio & " and identifi = 1 and niv_est = " & nNiveles & " "
                    EjecutarCadena(sCadLocalUpd, 0)
                End If
            End If
        Next

        For Each Radio In PnlComp.Controls

            objRbtDatoCom = Nothing
            If TypeOf Radio Is RadioButton Then
                objRbtDatoCom = Radio

                If Mid(objRbtDatoCom.Name.ToUpper, 1, 10) = "RBTDATOCOM" Then
                    ' RbtDatoCom has a 10-character prefix, so the suffix starts at position 11.
                    nNiveles = Val(Mid(objRbtDatoCom.Name.Trim, 11, 6)) + 1
                    sDatoGrabar = IIf(objRbtDatoCom.Checked, 1, 0)
                    sCampoGrabar = "con_est"
                    sCadLocalUpd = "update prestcta set " & sCampoGrabar & " = " & sDatoGrabar & "" &
                            " where anio = " & vgAnio & " and identifi = 1 and niv_est = " & nNiveles & " "
                    EjecutarCadena(sCadLocalUpd, 0)
                End If
            End If
        Next

        For Each Radio In PnlProy.Controls

            objRbtDatoProy = Nothing
            If TypeOf Radio Is RadioButton Then
                objRbtDatoProy = Radio

                If Mid(objRbtDatoProy.Name.ToUpper, 1, 11) = "RBTDATOPROY" Then
                    ' RbtDatoProy has an 11-character prefix, so the suffix starts at position 12.
                    nNiveles = Val(Mid(objRbtDatoProy.Name.Trim, 12, 6)) + 1
                    sDatoGrabar = IIf(objRbtDatoProy.Checked, 1, 0)
                    sCampoGrabar = "niv_proy"
                    sCadLocalUpd = "update prestcta set " & sCampoGrabar & " = " & sDatoGrabar & "" &
                            " where anio = " & vgAnio & " and identifi = 1 and niv_est = " & nNiveles & " "
                    EjecutarCadena(sCadLocalUpd, 0)
                End If
            End If
        Next

    End Sub


    ''' <summary>
    ''' Discards edits by rebuilding from prestcta, which restores the stored values and leaves
    ''' every row disabled.
    ''' </summary>
    Private Sub CmdCancelar_Click(sender As Object, e As EventArgs) Handles CmdCancelar.Click
        HabilitarLocal(False)
        GeneraObjetos()
    End Sub

    ''' <summary>
    ''' Edit mode is switched off first; disabling a control does not change its value, so Grabar
    ''' still reads the edits, and GeneraObjetos then reloads what was actually stored.
    ''' </summary>
    Private Sub CmdGrabar_Click(sender As Object, e As EventArgs) Handles CmdGrabar.Click
        HabilitarLocal(False)
        Grabar()
        GeneraObjetos()
    End Sub

    ''' <summary>
    ''' Puts the year's level count into TxtNiveles and its prdetmov movement count into
    ''' TxtTieneMov; CmdEditar reads the first, and HabilitarLocal and Grabar read the second for
    ''' the lock rule.
    ''' </summary>
    Private Sub VerificaDatosEstructura()

        cad = "select count(*) as retorna
        from prestcta 
        where anio = " & vgAnio & "
        and identifi = 1 "

        Dim nValorRetorno As Object = RetornaUnValor(cad)


        TxtNiveles.Text = nValorRetorno

        cad = "select count(*) as retorna
        from prdetmov
        where anio = " & vgAnio & ""

        Dim nValorRetorno2 As Object = RetornaUnValor(cad)


        TxtTieneMov.Text = Val(nValorRetorno2)

        ' Nuevo is disabled when the plan system flag is set, the level count has reached
        ' nNroNivelesPermite, or the year has movements; this routine only ever disables the
        ' button and never sets it back to enabled.
        If nTieneSistemaPlanPresu > 0 Or nNroNivelesPermite = nValorRetorno Or nValorRetorno2 > 0 Then
            CmdNuevo.Enabled = False
        End If

    End Sub

End Class
