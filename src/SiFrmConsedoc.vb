' Lets the user view or set a number stored in siconsedocc and linked, through siconsedocd, to the
' key formed by TxtSigTip, TxtAcuTip, vgEmpresa, vgAnio and vgCodSistema. On load, DatosConsedoc
' fetches the number. If several come back joined by "#", it lists each with its Int/Ext label and
' hides editing. Accept checks that the number is unique, then creates or updates the header row
' and ensures the detail link exists. The radio handlers fill TxtCns_IntExt, which Accept saves.
' Every query is built in the shared cad variable.
Imports System.Math
Public Class SiFrmConsedoc
    Private Sub SiFrmConsedoc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DatosConsedoc()
    End Sub
    Private Sub DatosConsedoc()
        Dim sNumero As String
        sNumero = Bdd.RetornaNumeroConsedoc(Trim(TxtSigTip.Text), Val(TxtAcuTip.Text), 1)
        Dim nIntExt As Double
        Dim sNumeroParcial As String
        ' The whole returned text is looked up. When no row matches it, or it is empty, the
        ' default "1" selects the first option.
        nIntExt = Val(RetornaConsedocIntExt(sNumero, 0))
        ' Checking a radio button fires its CheckedChanged handler, which sets TxtCns_IntExt to 1
        ' or 2 for CmdAceptar_Click to save.
        If nIntExt = 1 Then
            OptIntExt00.Checked = True
        Else
            OptIntExt01.Checked = True
        End If
        Dim sIntExt As String
        sIntExt = "" : TxtCns_numero.Visible = True : OptIntExt00.Visible = True : OptIntExt00.Visible = True
        CmdAceptar.Visible = True
        Dim nEstado As Object
        ' A "#" means several numbers are linked to this key. They are shown read-only, and the
        ' edit and accept controls are hidden.
        If InStr(sNumero, "#") <> 0 Then
            Dim sCadenaFinal As String
            sCadenaFinal = ""
            ' Peels off one "#"-terminated piece per pass, with the remainder handled last. For
            ' example, "A1#B2" gives "A1 (Int)" then "B2 (Ext)", joined by vbCr, when lookups
            ' return those labels.
            Do While Len(Trim(sNumero)) > 0
                Dim nNro As Integer
                nNro = InStr(sNumero, "#")
                If nNro > 0 Then
                    sNumeroParcial = Mid(sNumero, 1, nNro - 1)
                    sIntExt = RetornaConsedocIntExt(sNumeroParcial, 1)
                    sCadenaFinal = sCadenaFinal & sNumeroParcial & " (" & sIntExt & ")" & vbCr
                    sNumero = Mid(sNumero, nNro + 1, Len(sNumero))
                Else
                    sIntExt = RetornaConsedocIntExt(sNumero, 1)
                    sCadenaFinal = sCadenaFinal & sNumero & " (" & sIntExt & ")"
                    sNumero = ""
                End If
            Loop
            CmdAceptar.Visible = False : TxtCns_numero.Visible = False : OptIntExt00.Visible = False : OptIntExt01.Visible = False
            Mensajes(sCadenaFinal, 0)
        Else
            TxtCns_numero.Text = sNumero
        End If

        cad = "select obr_estado as retorna From obobras Where obr_codemp = '" & vgEmpresa & "' and obr_id = " & Val(TxtAcuTip.Text) & " "
        nEstado = Bdd.RetornaUnValor(cad)
        ' A state of 3 on the matching obobras row makes the form read-only.
        If nEstado = 3 Then
            TxtCns_numero.Enabled = False : CmdAceptar.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Returns "1" for blank input or when no row matches. Otherwise, nQueRet 0 gives cns_intext as
    ''' text, and any other value gives the three-character label "Int" when cns_intext is 1 and
    ''' "Ext" otherwise.
    ''' </summary>
    Private Function RetornaConsedocIntExt(ByVal sNroConsedoc As String, Optional ByVal nQueRet As Integer = 0) As Object
        RetornaConsedocIntExt = "1"
        If Len(Trim(sNroConsedoc)) = 0 Then Exit Function
        Dim rrConsedoc As DataTable
        ' The match ignores case and surrounding spaces on both sides.
        cad = "select cns_intext, cast(case when cns_intext = 1 then 'Int' else 'Ext' end as character(3)) as tipo From siconsedocc where ltrim(rtrim(upper(cns_numero))) = '" & Trim(UCase(Replace(sNroConsedoc, "'", "''"))) & "'"
        rrConsedoc = Bdd.RetornaTabla(cad)

        If rrConsedoc.Rows.Count > 0 Then
            If nQueRet = 0 Then
                RetornaConsedocIntExt = CStr(rrConsedoc.Rows(0)("cns_intext"))
            Else
                RetornaConsedocIntExt = CStr(rrConsedoc.Rows(0)("tipo"))
            End If
        End If
    End Function
    Private Sub CmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAceptar.Click
        If VerificaNroConsedocUnico(Trim(TxtCns_numero.Text)) > 0 Then Mensajes("El Número ingresado ya existe, verifique por favor ", 0) : Exit Sub
        Dim sSigTip As String = Trim(TxtSigTip.Text), nAcuTip As Double = Val(TxtAcuTip.Text), rrConsedoc As DataTable, nId As Integer = 0
        ' Finds the header id already linked to this key, or 0 when none is linked.
        cad = "select case when max(cns_id) is null then 0 else  max(cns_id) end as retorna From siconsedocd where cns_codemp = '" & vgEmpresa & "' and cnd_anio = " & vgAnio & " and cnd_sig_tip = '" & Replace(sSigTip, "'", "''") & "' and cnd_acu_tip = " & nAcuTip & " and cnd_modulo = " & vgCodSistema & " "
        nId = Bdd.RetornaUnValor(cad)

        cad = "select * From siconsedocc Where cns_codemp = '" & vgEmpresa & "' and cns_id = " & nId & " "
        rrConsedoc = Bdd.RetornaTabla(cad)
        ' With no linked header, a new id is taken as the company's highest cns_id plus one. A row
        ' carrying only the company and id is inserted, and the update below fills in the rest.
        If rrConsedoc.Rows.Count = 0 Then
            cad = "select max(cns_id) as retorna From siconsedocc where cns_codemp = '" & vgEmpresa & "' "
            nId = Val(Bdd.RetornaUnValor(cad)) + 1
            rrConsedoc.Rows.Add()
            rrConsedoc.Rows(0)("cns_codemp") = vgEmpresa
            rrConsedoc.Rows(0)("cns_id") = nId
            Bdd.Insertar(rrConsedoc, "siconsedocc")
        End If
        ' Both the new and the existing paths write the number and the Int/Ext value through the
        ' same update, keyed by the company and nId.
        rrConsedoc.Rows(0)("cns_numero") = Trim(TxtCns_numero.Text)
        rrConsedoc.Rows(0)("cns_intext") = Val(TxtCns_IntExt.Text)
        Bdd.Actualizar(rrConsedoc, "siconsedocc", "where cns_codemp = '" & vgEmpresa & "' and cns_id = " & nId & " ")

        cad = "select * From siconsedocd Where cns_codemp = '" & vgEmpresa & "' and cns_id = " & nId & " and cnd_anio = " & vgAnio & " and cnd_sig_tip = '" & Replace(sSigTip, "'", "''") & "' and cnd_acu_tip = " & nAcuTip & " and cnd_modulo = " & vgCodSistema & " "
        rrConsedoc = Bdd.RetornaTabla(cad)
        ' The detail row is added only if missing, so saving the same key again does not duplicate
        ' the link.
        If rrConsedoc.Rows.Count = 0 Then
            rrConsedoc.Rows.Add()
            rrConsedoc.Rows(0)("cns_codemp") = vgEmpresa
            rrConsedoc.Rows(0)("cns_id") = nId
            rrConsedoc.Rows(0)("cnd_anio") = vgAnio
            rrConsedoc.Rows(0)("cnd_sig_tip") = sSigTip
            rrConsedoc.Rows(0)("cnd_acu_tip") = nAcuTip
            rrConsedoc.Rows(0)("cnd_modulo") = vgCodSistema
            Bdd.Insertar(rrConsedoc, "siconsedocd")
        End If
        Close()
    End Sub
    Private Function VerificaNroConsedocUnico(ByVal sNroConsedoc As String) As Object
        Dim sSigTip As String = Trim(TxtSigTip.Text), nAcuTip As Double = Val(TxtAcuTip.Text)
        ' The subquery leaves out the header already linked to this key. Resaving an unchanged
        ' number therefore counts 0, while the same number on any other header of the company
        ' counts above 0.
        cad = "select count(*) as retorna From siconsedocc Where cns_codemp = '" & vgEmpresa & "' and cns_numero = '" & Replace(sNroConsedoc, "'", "''") & "' " & "and cns_id <> (select case when max(cns_id) is null then 0 else max(cns_id) end 
                        from siconsedocd 
                        where cns_codemp = '" & vgEmpresa & "' 
                        and cnd_anio = " & vgAnio & " 
                        and cnd_sig_tip = '" & Replace(sSigTip, "'", "''") & "' 
                        and cnd_acu_tip = " & nAcuTip & " 
                        and cnd_modulo = " & vgCodSistema & "
        )"
        VerificaNroConsedocUnico = Bdd.RetornaUnValor(cad)
    End Function

    Private Sub OptIntExt00_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptIntExt00.CheckedChanged
        TxtCns_IntExt.Text = "1"
    End Sub

    Private Sub OptIntExt01_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptIntExt01.CheckedChanged
        TxtCns_IntExt.Text = "2"
    End Sub
End Class
