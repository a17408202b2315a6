''' <summary>
''' Keeps the per-year list of levels stored as prestcta rows with identifi = 2, showing one row of
''' controls for each level and letting the user add a level or edit its description, length and
''' associated item. On load, VerificaDatosEstructura counts the levels into TxtNiveles and the
''' year's movements into TxtTieneMov, and GeneraObjetos then rebuilds the row controls from the
''' table. HabilitarLocal switches between view and edit mode. Grabar writes each row back by
''' walking the form's controls and reading the level number from the index at the end of each
''' control's name. Description and length can be edited and saved only while nTieneSistemaPlanPresu
''' and the movement count are both zero, but the association combo is handled in either case.
''' </summary>
Public Class Pr_Frm_Estructura_Presu_Ing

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
    ''' Upper limit on levels: when the stored count equals this value, VerificaDatosEstructura
    ''' disables CmdNuevo.
    ''' </summary>
    Private nNroNivelesPermite = 20

    ''' <summary>
    ''' The counts are loaded first so that CmdNuevo's state and TxtTieneMov are set before the rows
    ''' are built and before HabilitarLocal or Grabar read TxtTieneMov.
    ''' </summary>
    Private Sub Pr_Frm_Estructura_Presu_Ing_Load(sender As Object, e As EventArgs) Handles Me.Load
        VerificaDatosEstructura()
        GeneraObjetos()
    End Sub

    Private Sub VerificaDatosEstructura()

        cad = "select count(*) as retorna
        from prestcta 
        where anio = " & vgAnio & "
        and identifi = 2 "
        Dim ValorRetorno As Object = Bdd.RetornaUnValor(cad)

        ' CmdEditar reads this count back and refuses to enter edit mode when it is zero.
        TxtNiveles.Text = ValorRetorno

        cad = "select count(*) as retorna
        from prdetmov
        where anio = " & vgAnio & ""
        Dim ValorRetorno02 As Object = Bdd.RetornaUnValor(cad)

        ' HabilitarLocal and Grabar read this movement count back from the textbox to decide
        ' whether description and length are locked.
        TxtTieneMov.Text = Val(ValorRetorno02)

        ' Adding a level is blocked when the plan flag is set, when the count has reached
        ' nNroNivelesPermite, or when the year already has movements.
        If nTieneSistemaPlanPresu > 0 Or nNroNivelesPermite = ValorRetorno Or ValorRetorno02 > 0 Then
            CmdNuevo.Enabled = False
        End If

    End Sub

    Private Sub GeneraObjetos()

        Dim i As Integer
        Dim nLon As Integer
        Dim nCar As Integer
        Dim nCar0 As String = ""
        Dim nTop As Integer = 60
        Dim nTop0 As Integer = 5
        Dim nLeft As Integer
        Dim nLeft0 As Integer = 0
        Dim nLeftLab As Integer = 0
        Dim nLeftInt As Integer = 0

        'QUITA LOS OBJETOS GENERADOS ANTERIORMENTE
        Dim ObjAnteriores As New List(Of Control)
        ' Controls from the previous build are found by name prefix and removed, so rebuilding
        ' after add, save or cancel does not stack duplicate rows. They are gathered in a list
        ' first so Me.Controls is not changed while it is being enumerated.
        For Each ObjControl As Control In Me.Controls
            If ObjControl.Name.StartsWith("LblDato") OrElse ObjControl.Name.StartsWith("TxtDatoDes") OrElse ObjControl.Name.StartsWith("TxtDatoLon") OrElse ObjControl.Name.StartsWith("CmbDatoAso") Then ObjAnteriores.Add(ObjControl)
        Next
        For Each ObjControl As Control In ObjAnteriores
            Me.Controls.Remove(ObjControl)
            ObjControl.Dispose()
        Next

        ' Rows come ordered by niv_est, so row index i lines up with level i + 1. Grabar relies on
        ' this when it turns a control's name suffix back into niv_est.
        sql = "select *
        from prestcta
        where anio = " & vgAnio & "
        and identifi = 2
        order by niv_est "

        RsSql = Bdd.RetornaTabla(sql)

        If RsSql.Rows.Count > 0 Then

            For i = 0 To RsSql.Rows.Count - 1

                nLon = Val(RsSql.Rows(i)("lon_est"))
                nLeft = 0

                'LABEL DE LOS NIVELES
                ReDim Preserve LblDato(i)
                ' ReDim Preserve grows each array by one slot for every row and keeps the earlier
                ' entries.
                LblDato(i) = New Label

                With LblDato(i)
                    .Top = nTop
                    .Left = 25
                    ' The row index suffix in the name is what Grabar parses to find the level to
                    ' update.
                    .Name = "LblDato" & i
                    .TextAlign = ContentAlignment.MiddleRight
                    .Text = RsSql.Rows(i)("niv_est").ToString.Trim
                    .AutoSize = False
                    .Width = 30
                    .Font = New System.Drawing.Font(Me.Font, FontStyle.Bold)
                End With

                Me.Controls.Add(LblDato(i))

                ' Horizontal layout example: nLeft becomes 0 + 30 + 50 = 80. The description spans
                ' 80 to 280, the length box starts at 285, and the combo starts at 315 and ends at
                ' 415.
                nLeft = nLeft + LblDato(i).Width + 50

                'OBJETOS PARA EL DESCRIP DEL NIVEL
                ReDim Preserve TxtDatoDes(i)
                TxtDatoDes(i) = New TextBox

                With TxtDatoDes(i)
                    .Top = nTop
                    .Left = nLeft
                    .Name = "TxtDatoDes" & i
                    .Width = 200
                    .Text = RsSql.Rows(i)("des_est").ToString.Trim
                    .Enabled = False
                End With

                Me.Controls.Add(TxtDatoDes(i))

                nLeft = nLeft + TxtDatoDes(i).Width + 5

                'OBJETOS PARA LA LONGITUD DEL NIVEL
                ReDim Preserve TxtDatoLon(i)
                TxtDatoLon(i) = New TextBox

                With TxtDatoLon(i)
                    .Top = nTop
                    .Left = nLeft
                    .Name = "TxtDatoLon" & i
                    .Width = 25
                    .Text = RsSql.Rows(i)("lon_est").ToString.Trim
                    .Enabled = False
                End With

                Me.Controls.Add(TxtDatoLon(i))

                nLeft = nLeft + TxtDatoLon(i).Width + 5

                'OBJETOS PARA EL ITEM DE ASOCIACION
                ReDim Preserve CmbDatoAso(i)
                CmbDatoAso(i) = New ComboBox

                ' The combo is filled with its fixed code list before it is positioned and added
                ' to the form.
                LlenaComboItemAsociado(CmbDatoAso(i))

                With CmbDatoAso(i)
                    .Top = nTop
                    .Left = nLeft
                    .Name = "CmbDatoAso" & i
                    .Width = 100
                    .DropDownStyle = ComboBoxStyle.DropDownList
                    .Enabled = False
                End With

                Me.Controls.Add(CmbDatoAso(i))
                ' The Text is set once the combo is filled and on the form. With DropDownList,
                ' this selects the entry whose Descripcion matches the name returned for the
                ' stored item_aso code.
                CmbDatoAso(i).Text = RetornaNombreAsociacion(RsSql.Rows(i)("item_aso"))
                nLeft = nLeft + CmbDatoAso(i).Width + 5

                ' Each level row sits 20 pixels below the previous one, starting at 60.
                nTop = nTop + 20

                nTop0 = nTop0 + 30

            Next

        End If

        ' The table is disposed once all rows have been created, because the controls hold copies
        ' of its text.
        RsSql.Dispose()

    End Sub

    ''' <summary>
    ''' Codigo values are stored as strings. Grabar takes the selected Codigo and writes it straight
    ''' into item_aso.
    ''' </summary>
    Private Sub LlenaComboItemAsociado(ByVal ObjCombo As ComboBox)
        '<<<<<<<<<<<<<<<<<<----DETERMINA EL VALOR ASOCIADO AL SUBITEM
        Dim dt As New DataTable("Tabla")
        dt.Columns.Add("Codigo")
        dt.Columns.Add("Descripcion")

        Dim dr As DataRow = dt.NewRow()
        dr("Codigo") = "0"
        dr("Descripcion") = "..."
        dt.Rows.Add(dr)

        dr = dt.NewRow()
        dr("Codigo") = "1"
        dr("Descripcion") = "GRUPO"
        dt.Rows.Add(dr)

        dr = dt.NewRow()
        dr("Codigo") = "2"
        dr("Descripcion") = "SUBGRUPO"
        dt.Rows.Add(dr)

        dr = dt.NewRow()
        dr("Codigo") = "3"
        dr("Descripcion") = "ITEM"
        dt.Rows.Add(dr)

        dr = dt.NewRow()
        dr("Codigo") = "80"
        dr("Descripcion") = "ACT.PRESUP."
        dt.Rows.Add(dr)

        dr = dt.NewRow()
        dr("Codigo") = "91"
        dr("Descripcion") = "FTE.FINAN."
        dt.Rows.Add(dr)

        ObjCombo.DataSource = dt
        ObjCombo.ValueMember = "Codigo"
        ObjCombo.DisplayMember = "Descripcion"

    End Sub

    ''' <summary>
    ''' Maps a stored item_aso code to the display text used in the combo, for example 80 →
    ''' "ACT.PRESUP.". Code 0 and any code not listed fall through to "...".
    ''' </summary>
    Private Function RetornaNombreAsociacion(ByVal nCodigoAso As Integer)

        Dim sNombre As String = "..."

        Select Case nCodigoAso
            Case 1
                sNombre = "GRUPO"
            Case 2
                sNombre = "SUBGRUPO"
            Case 3
                sNombre = "ITEM"
            Case 80
                sNombre = "ACT.PRESUP."
            Case 91
                sNombre = "FTE.FINAN."
        End Select

        Return sNombre.Trim

    End Function

    Private Sub HabilitarLocal(ByVal bValBoolean As Boolean)
        ' In view mode, Editar and Nuevo are shown. In edit mode, Grabar and Cancelar are shown
        ' instead, and Salir is disabled until the user saves or cancels.
        CmdEditar.Visible = Not bValBoolean
        CmdGrabar.Visible = bValBoolean
        CmdCancelar.Visible = bValBoolean
        CmdNuevo.Visible = Not bValBoolean
        CmdSalir.Enabled = Not bValBoolean

        Dim objText1 As TextBox
        Dim objText2 As TextBox
        Dim objCombo1 As ComboBox
        Dim nMovimientos As Double = Val(TxtTieneMov.text)
        Dim sSql As String = ""

        For Each Ctrl In Me.Controls
            ' Description and length boxes are only unlocked when there is no plan flag and no
            ' movements. Otherwise they stay disabled even in edit mode.
            If nTieneSistemaPlanPresu = 0 And nMovimientos = 0 Then
                'ELSE PROTEGE LAS CAJAS 
                objText1 = Nothing
                If TypeOf Ctrl Is TextBox Then
                    objText1 = Ctrl
                    ' Mid takes the first 10 characters of the upper-cased name, which is exactly
                    ' the length of the "TXTDATODES" prefix.
                    If Mid(objText1.Name.ToUpper, 1, 10) = "TXTDATODES" Then
                        objText1.Enabled = bValBoolean
                    End If
                End If

                objText2 = Nothing
                If TypeOf Ctrl Is TextBox Then
                    objText2 = Ctrl
                    If Mid(objText2.Name.ToUpper, 1, 10) = "TXTDATOLON" Then
                        objText2.Enabled = bValBoolean
                    End If
                End If
            End If
            ' Association combos are toggled outside the protection check, so they are always
            ' editable in edit mode.
            objCombo1 = Nothing
            If TypeOf Ctrl Is ComboBox Then
                objCombo1 = Ctrl
                If Mid(objCombo1.Name.ToUpper, 1, 10) = "CMBDATOASO" Then
                    objCombo1.Enabled = bValBoolean
                End If
            End If
        Next

    End Sub

    Private Sub CmdEditar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdEditar.Click
        ' With no levels stored there are no rows to edit, so the form stays in view mode.
        If Val(TxtNiveles.Text) = 0 Then
            Exit Sub
        End If
        HabilitarLocal(True)
    End Sub

    Private Sub CmdNuevo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdNuevo.Click

        cad = "select count(*) as retorna
        from prestcta 
        where anio = " & vgAnio & "
        and identifi = 2 "

        ' The new level number is the current count plus one. For example, with 3 levels stored it
        ' inserts niv_est 4, described as "NIVEL 4", with length 1 and every flag and association
        ' set to 0.
        Dim nNuevoNivel = Val(Bdd.RetornaUnValor(cad)) + 1

        cad = "insert into prestcta(codemp, anio, niv_est, identifi, ucodemp, uanio, des_est, lon_est, cre_por, fec_cre, con_est, estado, item_aso, foce, orienta_gas, niv_ug, niv_proy) 
        values('" & vgEmpresa & "', " & vgAnio & "," & nNuevoNivel & ", 2,'" & vgEmpresa & "'," & vgAnio & ",'NIVEL " & nNuevoNivel & "', 1,'" & vgCodUsu & "','" & vgFecha & "', 0, 0, 0, 0, 0, 0, 0 )"

        Bdd.EjecutarCadena(cad, 0)

        ' The count, the CmdNuevo state and the rows are refreshed so the new level appears at
        ' once.
        VerificaDatosEstructura()

        GeneraObjetos()

    End Sub

    Private Sub Grabar()

        Dim i As Integer
        Dim objLabel As Label
        Dim objText1 As TextBox
        Dim objText2 As TextBox
        Dim objCombo1 As ComboBox
        Dim sSql As String = ""
        Dim sValorNuevo As String = ""
        Dim sColumna As String = ""
        Dim nMovimientos As Double = Val(TxtTieneMov.text)

        ' One UPDATE is issued for each matching control, keyed by year, identifi = 2 and the
        ' level derived from the control's name.
        For Each Ctrl In Me.Controls

            sSql = ""

            objLabel = Nothing

            If nTieneSistemaPlanPresu = 0 And nMovimientos = 0 Then

                objText1 = Nothing
                If TypeOf Ctrl Is TextBox Then
                    objText1 = Ctrl
                    'PROGRAMA DESCRIPCION
                    If Mid(objText1.Name.ToUpper, 1, 10) = "TXTDATODES" Then
                        ' Mid(name, 11, 6) takes the digits after the 10-character prefix. For
                        ' example, "TxtDatoDes2" gives 2 + 1, so level 3 is updated.
                        i = Val(Mid(objText1.Name.Trim, 11, 6)) + 1
                        ' The text is upper-cased and trimmed, and single quotes are doubled so
                        ' the value stays inside the SQL string literal.
                        sValorNuevo = objText1.Text.ToUpper.Trim.Replace("'", "''")
                        sColumna = "des_est"
                        sSql = "update prestcta set " & sColumna & " = '" & sValorNuevo & "' where anio = " & vgAnio & " and identifi = 2 and niv_est = " & i & " "
                        Bdd.EjecutarCadena(sSql, 0)
                        'PROGRAMA DESCRIPCION
                    End If

                End If

                objText2 = Nothing
                If TypeOf Ctrl Is TextBox Then
                    objText2 = Ctrl
                    'PROGRAMA LONGITUD
                    If Mid(objText2.Name.ToUpper, 1, 10) = "TXTDATOLON" Then
                        i = Val(Mid(objText2.Name.Trim, 11, 6)) + 1
                        ' Val turns non-numeric text into 0. Invariant-culture formatting makes
                        ' any decimal separator a dot in the SQL.
                        sValorNuevo = Val(objText2.Text.Trim).ToString(System.Globalization.CultureInfo.InvariantCulture)
                        sColumna = "lon_est"
                        sSql = "update prestcta set " & sColumna & " = " & sValorNuevo & " where anio = " & vgAnio & " and identifi = 2 and niv_est = " & i & " "
                        Bdd.EjecutarCadena(sSql, 0)
                    End If

                End If

            End If

            objCombo1 = Nothing
            If TypeOf Ctrl Is ComboBox Then
                objCombo1 = Ctrl
                'PROGRAMA ITEM DE ASOCIACION
                If Mid(objCombo1.Name.ToUpper, 1, 10) = "CMBDATOASO" Then
                    i = Val(Mid(objCombo1.Name.Trim, 11, 6)) + 1
                    ' SelectedValue is the Codigo of the chosen entry. For example, choosing
                    ' "ITEM" writes 3.
                    sValorNuevo = objCombo1.SelectedValue
                    sColumna = "item_aso"
                    sSql = "update prestcta set " & sColumna & " = " & sValorNuevo & " where anio = " & vgAnio & " and identifi = 2 and niv_est = " & i & " "
                    Bdd.EjecutarCadena(sSql, 0)
                End If
            End If

        Next

    End Sub

    Private Sub CmdGrabar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdGrabar.Click
        ' After saving, GeneraObjetos rebuilds the rows from the database, so the form shows the
        ' values actually stored.
        HabilitarLocal(False)
        Grabar()
        GeneraObjetos()
    End Sub

    Private Sub CmdCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdCancelar.Click
        ' Edit mode is left and the rows are rebuilt from the database, so edited values are
        ' reverted.
        HabilitarLocal(False)
        GeneraObjetos()
    End Sub

End Class
