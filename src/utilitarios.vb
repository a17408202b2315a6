''' <summary>
''' Shared helpers: one maps a VAT percentage to a numeric code, one reads the lowest and highest
''' acu_tip in a table for one sig_tip, and one flattens accented and special characters in text.
''' </summary>
Module Utilitarios


    ''' <summary>
    ''' Only exact matches count: 12 gives 2, 13 gives 10, and any other rate, such as 8, gives 0.
    ''' </summary>
    Public Function Retorna_Codigo_Porcentaje_IVA(ByVal nPorcentajeIVA As Decimal)
        Dim vrRetVal As Integer = 0

        If nPorcentajeIVA = 12 Then
            vrRetVal = 2
        End If
        If nPorcentajeIVA = 14 Then
            vrRetVal = 3
        End If
        If nPorcentajeIVA = 15 Then
            vrRetVal = 4
        End If
        If nPorcentajeIVA = 5 Then
            vrRetVal = 5
        End If
        If nPorcentajeIVA = 13 Then
            vrRetVal = 10
        End If
        Return vrRetVal
    End Function

    Public Sub SacaMinMaxTabla(ByVal sTabCabMov As String, ByVal sSigTipTab As String, ByRef nRegistroMin As Integer, ByRef nRegistroMax As Integer)
        ' Single quotes in sig_tip are doubled so the value stays inside its SQL literal.
        cad = "select min(acu_tip) as minimo, max(acu_tip) as maximo From " & sTabCabMov & " Where " & GetEmp("", 0, 0, "") & " " & "and sig_tip = '" & Replace(sSigTipTab, "'", "''") & "'"
        RsTmp = RetornaTabla(cad)
        ' An aggregate query returns one row even when nothing matches, so Rows(0) exists, and its
        ' null results pass through Nvl with a default of 0.
        nRegistroMin = Nvl(RsTmp.Rows(0)("minimo"), 0)
        nRegistroMax = Nvl(RsTmp.Rows(0)("maximo"), 0)
    End Sub

    Public Function QuitaCaracteresEspeciales(ByVal sCadenaAProcesar As String)
        ' Blank or whitespace-only input returns an empty string, while Nothing raises an
        ' exception at Trim.
        If sCadenaAProcesar.Trim.Length = 0 Then
            Return ""
        End If
        Dim vrRetVal As String = ""
        vrRetVal = sCadenaAProcesar.Trim
        vrRetVal = Replace(vrRetVal, "á", "a")
        vrRetVal = Replace(vrRetVal, "é", "e")
        vrRetVal = Replace(vrRetVal, "í", "i")
        vrRetVal = Replace(vrRetVal, "ó", "o")
        vrRetVal = Replace(vrRetVal, "ú", "u")

        vrRetVal = Replace(vrRetVal, "À", "A")
        vrRetVal = Replace(vrRetVal, "È", "E")
        vrRetVal = Replace(vrRetVal, "Ì", "I")
        vrRetVal = Replace(vrRetVal, "Ò", "O")
        vrRetVal = Replace(vrRetVal, "Ù", "U")


        vrRetVal = Replace(vrRetVal, "à", "a")
        vrRetVal = Replace(vrRetVal, "è", "e")
        vrRetVal = Replace(vrRetVal, "ì", "i")
        vrRetVal = Replace(vrRetVal, "ò", "o")
        vrRetVal = Replace(vrRetVal, "ù", "u")

        vrRetVal = Replace(vrRetVal, "Á", "A")
        vrRetVal = Replace(vrRetVal, "É", "E")
        vrRetVal = Replace(vrRetVal, "Í", "I")
        vrRetVal = Replace(vrRetVal, "Ó", "O")
        vrRetVal = Replace(vrRetVal, "Ú", "U")

        vrRetVal = Replace(vrRetVal, "ñ", "n")
        vrRetVal = Replace(vrRetVal, "Ñ", "N")


        ' Order matters here: dots and º first become hyphens, then every hyphen becomes a space,
        ' so "Nº.5" turns into "N  5". & becomes y, and carriage returns are removed while line
        ' feeds stay.
        vrRetVal = Replace(vrRetVal, ".", "-")
        vrRetVal = Replace(vrRetVal, "º", "-")
        vrRetVal = Replace(vrRetVal, "<", " ")
        vrRetVal = Replace(vrRetVal, ">", " ")
        vrRetVal = Replace(vrRetVal, "&", "y")
        vrRetVal = Replace(vrRetVal, "-", " ")
        vrRetVal = Replace(vrRetVal, vbCr, "")
        Return vrRetVal
    End Function

End Module
