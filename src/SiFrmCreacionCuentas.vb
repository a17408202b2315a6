''' <summary>
''' Builds one row of controls for each level of an account structure, pre-filled from the account
''' in TxtCuentaBase, and on Accept creates the account for each level from the first up to the
''' checked one. GeneraObjetos fills four parallel control arrays indexed by level. CrearCuentas and
''' CrearCuentaContable read those arrays back by index and by the number at the end of each
''' control's name. Load clears Tag and success writes the created code into it, so the caller finds
''' it empty unless creation succeeded.
''' </summary>
Public Class SiFrmCreacionCuentas

    Private LblDato() As Label
    Private TxtDato() As TextBox
    Private RbtDato() As RadioButton
    Private TxtNomb() As TextBox
    ''' <summary>
    ''' Fallback name for levels left blank, set in CrearCuentas to the last name typed before the
    ''' first blank level.
    ''' </summary>
    Dim sNombreDefaultCtaNew As String

    Private Sub SiFrmCreacionCuentas_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        ' Activated fires every time the form regains focus, so the checked box keeps the rows
        ' from being built a second time.
        If ChkActivate.Checked = True Then
            Exit Sub
        End If

        GeneraObjetos()
        ChkActivate.Checked = True
    End Sub
    Private Sub SiFrmCreacionCuentas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Tag = ""
    End Sub
    Private Sub GeneraObjetos()

        Dim cValor As String
        Dim cCuentaOut As String
        Dim sTablaCt As String = ""
        cCuentaOut = ""

        Dim nLongCta As Integer
        Dim nUltimoNivel As Integer

        Dim cCtaVistClear As String

        ' Dots are stripped so the code can be cut by level lengths, for example "1.01.003"
        ' becomes "101003".
        cCtaVistClear = Replace(Trim(TxtCuentaBase.Text), ".", "", 1, -1)
        ' A nonzero value limits the structure rows to that identifi.
        nLongCta = Val(TxtTipoDato.Text)

        ' The system code picks the account and structure tables; only the structure table
        ' sTablaCt is queried here.
        Select Case vgCodSistema
            Case 1
                cCuentaOut = "coplacta"
                sTablaCt = "coestcta"
            Case 2
                cCuentaOut = "prplacta"
                sTablaCt = "prestcta"
                nLongCta = Val(TxtTipoDato.Text)
            Case 3
                cCuentaOut = "inplacta"
                sTablaCt = "inestcta"
            Case 4
                cCuentaOut = "roplacta"
                sTablaCt = "roestcta"
            Case 5
                cCuentaOut = "acplacta"
                sTablaCt = "acestcta"

        End Select

        Dim sCodigoIdenti As String = ""

        If nLongCta <> 0 Then
            sCodigoIdenti = " and identifi = " & nLongCta & " "
        End If

        Dim nLongCtaReal As Integer
        Dim cNivelCta As String = ""
        cValor = ""
        Dim cCtaFinal As Object
        Dim nPosScroll As Integer = 40
        nUltimoNivel = 0


        sql = "select * from " & sTablaCt & " where " & GetEmp("", 0, 0, "") & sCodigoIdenti & "  order by niv_est"
        RsSql = Bdd.RetornaTabla(sql)

        If RsSql.Rows.Count() > 0 Then

            For I As Integer = 0 To RsSql.Rows.Count() - 1

                nLongCtaReal = CInt(Val(RsSql.Rows(I).Item("lon_est")))
                ' With lon_est 1, 2 and 3 and base "101003", the loop takes "1", then "01", then
                ' "003", because the remainder is cut at the end of each pass.
                cCtaFinal = Mid(cCtaVistClear, 1, nLongCtaReal)
                cValor &= cCtaFinal
                Dim bEnabled = True
                ' Levels up to Txtnivel are locked; Txtnivel 2 disables the first two rows.
                If (I + 1) <= Val(Txtnivel.Text) Then
                    bEnabled = False
                End If

                'Etiqueta Mostrar Desc Nivel
                ReDim Preserve LblDato(I)
                LblDato(I) = New System.Windows.Forms.Label
                With LblDato(I)
                    .Top = nPosScroll
                    .Left = 25
                    .Name = "LblDato" & I
                    .Text = RsSql.Rows(I).Item("des_est").ToString.ToUpper.Trim() & " - " & (I + 1).ToString.Trim()
                    .TextAlign = System.Drawing.ContentAlignment.MiddleRight
                    .AutoSize = False
                    .Width = 220
                    .Font = New Font(Font, FontStyle.Bold)
                End With
                Me.Controls.Add(LblDato(I))

                'Texto Para Ingresar Cada Nivel 
                ReDim Preserve TxtDato(I)
                TxtDato(I) = New System.Windows.Forms.TextBox
                With TxtDato(I)
                    .Top = LblDato(I).Top
                    .Left = LblDato(I).Left + 250
                    .Name = "TxtDato" & I
                    .Width = 100
                    .MaxLength = nLongCtaReal
                    ' A level the base account doesn't reach is shown as zeros, for example "000"
                    ' for length 3.
                    .Text = cCtaFinal.ToString.PadLeft(nLongCtaReal, "0").Trim
                    .Enabled = bEnabled
                End With
                AddHandler TxtDato(I).LostFocus, AddressOf TxtDato_LostFocus
                Me.Controls.Add(TxtDato(I))

                'Boton Radio Para activar el botononde Escoger Nombre
                ReDim Preserve RbtDato(I)
                RbtDato(I) = New System.Windows.Forms.RadioButton
                With RbtDato(I)
                    .Top = TxtDato(I).Top
                    .Left = TxtDato(I).Left + 120
                    .Name = "RbtDato" & I
                    .Width = 100
                    .Text = ""
                    .AutoSize = True
                    ' For system 2 every radio button is disabled.
                    .Enabled = IIf(vgCodSistema = 2, False, bEnabled)
                End With
                AddHandler RbtDato(I).Click, AddressOf RbtDato_Click
                Me.Controls.Add(RbtDato(I))
                ' Radio buttons in the same container uncheck each other, so after the loop only
                ' the deepest level remains checked and is the default target.
                RbtDato(I).Checked = True

                'Texto Para Ingresar el Nombre Arditrario 
                ReDim Preserve TxtNomb(I)
                TxtNomb(I) = New System.Windows.Forms.TextBox
                With TxtNomb(I)
                    .Top = RbtDato(I).Top
                    .Left = RbtDato(I).Left + 50
                    .Name = "TxtNom" & I
                    .Width = 300
                    ' The name is looked up with the dotted path built so far, for example "1.01"
                    ' on the second level.
                    If vgCodSistema = 1 Then
                        .Text = Bdd.RetornaNombreCuentaContable(cValor, 0)
                    End If
                    If vgCodSistema = 2 Then
                        .Text = Bdd.RetornaNombrePartida(cValor)
                    End If
                    .ReadOnly = Not bEnabled
                End With
                Me.Controls.Add(TxtNomb(I))

                nPosScroll = nPosScroll + 25
                cCtaVistClear = Mid(cCtaVistClear, nLongCtaReal + 1, Len(cCtaVistClear))

                ' A dot is added only when this level took characters, so an exhausted base adds
                ' no empty segments.
                If cCtaFinal.ToString.Trim.Length > 0 Then
                    cValor = cValor & "."
                End If

                'Mostrar Boton Para los Nivles  
                CmdBuscaCiu.Visible = False
                If vgCodSistema = 1 Then
                    CmdBuscaCiu.Top = RbtDato(I).Top
                    CmdBuscaCiu.Left = RbtDato(I).Left + 20
                    CmdBuscaCiu.Visible = True
                End If

                nUltimoNivel = I


            Next
        End If

        RsSql.Dispose()
        ' Holds the index of the last row, which CmdBuscaCiu_Click writes into; it is 0 both for
        ' one row and for none.
        TxtUltimoNivel.Text = nUltimoNivel

    End Sub

    Private Sub CmdBuscaCiu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdBuscaCiu.Click
        ' The arrays stay Nothing until GeneraObjetos has built at least one row.
        If TxtDato Is Nothing OrElse TxtNomb Is Nothing Then Exit Sub
        SiFrmCiuBuscar.ShowDialog()
        ' The picker returns its code through Tag, and an empty code means nothing was chosen.
        Dim xCod As String = SiFrmCiuBuscar.Tag
        SiFrmCiuBuscar.Close()

        If xCod.ToString.Length = 0 Then Exit Sub

        TxtDato(CInt(TxtUltimoNivel.Text)).Text = xCod
        TxtNomb(CInt(TxtUltimoNivel.Text)).Text = Bdd.RetornaNombreCiu(xCod)
    End Sub
    Private Sub TxtDato_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim xTexto As String
        Dim nLenMax As Integer

        xTexto = CType(sender, System.Windows.Forms.TextBox).Text.Trim
        nLenMax = CType(sender, System.Windows.Forms.TextBox).MaxLength
        ' Pads to the level length, for example "7" with MaxLength 3 becomes "007".
        CType(sender, System.Windows.Forms.TextBox).Text = xTexto.PadLeft(nLenMax, "0")

    End Sub
    Private Sub RbtDato_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim xEstado As Boolean
        xEstado = CType(sender, System.Windows.Forms.RadioButton).Checked
        CType(sender, System.Windows.Forms.RadioButton).Checked = xEstado

    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        Call CrearCuentas()
    End Sub
    Private Sub CrearCuentas()
        Dim cValor As String
        Dim nNumeNiveles As Integer
        Dim nLevelsizeN As Integer = 0
        Dim txtBoxlevel As TextBox
        Dim rbtBoxlevel As RadioButton
        Dim RootLevel As Integer
        Dim nUltimoNivel As Integer = 0
        cValor = ""
        sNombreDefaultCtaNew = ""
        Dim nTbIndex As Integer
        Dim bError As Integer

        ' Finds the checked level. For "RbtDato12", Mid from character 8 gives "12".
        For Each ctProp In Controls
            rbtBoxlevel = Nothing
            If TypeOf ctProp Is RadioButton Then
                rbtBoxlevel = DirectCast(ctProp, RadioButton)
                If rbtBoxlevel.Checked Then
                    nUltimoNivel = Val(Mid(rbtBoxlevel.Name.Trim, 8, 6))
                    Exit For
                End If
            End If
        Next

        ' TxtDato rows were added in index order, so this walk builds the dotted code up to the
        ' checked level. Name boxes are called "TxtNom", so they don't match the "TXTDATO" prefix.
        For Each ctProp In Controls
            txtBoxlevel = Nothing
            rbtBoxlevel = Nothing
            If TypeOf ctProp Is TextBox Then
                txtBoxlevel = DirectCast(ctProp, TextBox)
                If Mid(txtBoxlevel.Name.ToUpper, 1, 7) = "TXTDATO" Then
                    RootLevel = Val(Mid(txtBoxlevel.Name.Trim, 8, 6))
                    cValor = cValor & txtBoxlevel.Text & "."
                    ' Blank names are counted. Only names met before the first blank one become
                    ' the default name.
                    If TxtNomb(RootLevel).Text.ToString().Trim().Length = 0 Then
                        nLevelsizeN = nLevelsizeN + 1
                    Else
                        If nLevelsizeN = 0 Then
                            sNombreDefaultCtaNew = TxtNomb(RootLevel).Text.Trim
                        End If

                    End If

                    If nUltimoNivel = RootLevel Then Exit For
                End If
            End If

        Next

        ' Removes the trailing dot left by the loop.
        cValor = Mid(cValor, 1, Len(cValor) - 1)

        If nLevelsizeN > 0 Then
            If Mensajes(nLevelsizeN & " Niveles no tienen Nombre, el sistema pondrá un nombre automáticamente. Desea Continuar", 1) = vbNo Then
                Exit Sub
            End If
        End If
        If Mensajes("Se creará la cuenta " & cValor & ". Desea Continuar?", 1) = vbNo Then
            Exit Sub
        End If

        ' Returns 1 in the shown code, so the outer loop runs once.
        nNumeNiveles = RetornaNroSecuencias()

        For i As Integer = 1 To nNumeNiveles

            ' Creates each prefix level in order, parents before children. The loop stops at the
            ' first creation that returns 0.
            For nTbIndex = 0 To nUltimoNivel
                If CrearCuentaContable(nTbIndex, cValor, RbtDato(nTbIndex).Checked) = 0 Then
                    bError = 1
                    Exit For
                End If
            Next nTbIndex

        Next


        ' bError stays 0 only if every level's creation returned nonzero.
        If bError = 0 Then
            Funciones.Mensajes("La Cuenta se creó correctamente", 0)
            Me.Tag = cValor.ToString.Trim
            ' Close keeps Tag readable by the caller.
            Me.Close()
        Else
            Funciones.Mensajes("Error al tratar de crear la cuenta ", 0)
        End If

    End Sub
    Private Function RetornaNroSecuencias()

        Dim nNumeNiveles = 1


        If vgCodSistema = 5 Then
        End If

        Return nNumeNiveles

    End Function
    ''' <summary>
    ''' Joins the TxtDato values through nIndexProcesa into a dotted prefix, for example index 1
    ''' over "1", "01" and "003" gives "1.01". It returns 0 when CreaCuenta returns 0 and 1
    ''' otherwise.
    ''' </summary>
    Private Function CrearCuentaContable(nIndexProcesa As Integer, sCtaCrearFinal As String, Optional EsUltimoNiv As Boolean = False)

        Dim ctFinal As String
        Dim vrCteDato As String
        Dim sNombreFinal As String
        Dim SCod As String
        Dim i As Integer

        ctFinal = ""
        ' The name is upper-cased. A blank name falls back to sNombreDefaultCtaNew, which may
        ' itself be empty.
        sNombreFinal = TxtNomb(nIndexProcesa).Text.Trim.ToUpper

        If sNombreFinal.Trim.Length = 0 Then
            sNombreFinal = sNombreDefaultCtaNew
        End If

        For i = 0 To nIndexProcesa
            vrCteDato = TxtDato(i).Text.Trim
            ctFinal = ctFinal & vrCteDato & "."
        Next

        ctFinal = Mid(ctFinal, 1, Len(ctFinal) - 1)

        SCod = ""

        ' The full target code and the TxtTipoDato value go along with each prefix.
        If SiModCreaCuentas.CreaCuenta(ctFinal, sNombreFinal, Val(TxtTipoDato.Text), sCtaCrearFinal, SCod, 0) = 0 Then

            Return 0
        Else

            Return 1
        End If

    End Function

    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click

    End Sub

    Private Sub CmdBuscarPartida_Click(sender As Object, e As EventArgs) Handles CmdBuscarPartida.Click

    End Sub
End Class
