''' <summary>
''' Creates a chart-of-accounts entry level by level in the table pair that vgCodSistema selects,
''' adding missing parent accounts along the way. CreaCuenta reads the level lengths from the
''' structure table, cuts the dotted code into segments and calls InsertaCtaNueva once per
''' cumulative prefix. For each prefix, InsertaCtaNueva inserts a row, resets an existing row to not
''' final, or refuses when the account has detail movements. CreaCuenta sets the module-level sTabla
''' before InsertaCtaNueva reads it, and both overwrite the shared global sql. At the end, the
''' formed account that matches sCtaFinal is marked as the final, last-level account.
''' </summary>
Module SiModCreaCuentas
    Dim sTabla As String
    Dim sTabEstCta As String
    ''' <summary>
    ''' These item fields are read only by CreaCuenta, when it marks the final account for inventory
    ''' or assets, to fill ivanosi, embalaje or idmarca, modelo and estadoac.
    ''' </summary>
    Dim nItem_TieneIva As Integer
    Dim nItem_Marca As Integer
    Dim nItem_Modelo As String
    Dim nItem_Estado As Integer

    ''' <summary>
    ''' Returns 1 when every level was accepted and 0 when a level was refused or the nVerificaTmp
    ''' check found accounts beneath the result. sCtaCreada receives the dotted code actually
    ''' formed. Digits beyond the last defined level are dropped.
    ''' </summary>
    Public Function CreaCuenta(sCtaACrear As String, sNombreACrear As String, Optional nTipoPresu As Integer = 0, Optional sCtaFinal As String = "", Optional ByRef sCtaCreada As String = "", Optional nVerificaTmp As Integer = 0)
        Dim sCuentaFormada As String
        Dim sCuentaNivel As Integer
        Dim nCreadaCuenta As Integer = 1

        Select Case vgCodSistema
            Case 1 'Contabilidad
                sTabla = "coplacta"
                sTabEstCta = "coestcta"
            Case 2 'Proveedores y Clientes
                sTabla = "prplacta"
                sTabEstCta = "prestcta"
            Case 3 'Inventario
                sTabla = "inplacta"
                sTabEstCta = "inestcta"
            Case 4 'Roles
                sTabla = "roplacta"
                sTabEstCta = "roestcta"
            Case 5 'Activos
                sTabla = "acplacta"
                sTabEstCta = "acestcta"
        End Select

        ' Dots are removed so the code is cut only by the level lengths, e.g. "1.01.002" becomes
        ' "101002".
        Dim sCuenta As String = Replace(sCtaACrear.Trim, ".", "")
        Dim sGuardaCuenta As String
        Dim TmpLong As Integer
        Dim sUltima As String
        Dim sModi As String
        Dim sFiltro As String = ""

        ' A nonzero nTipoPresu limits both the level structure and the final update to rows with
        ' that identifi.
        If nTipoPresu <> 0 Then
            sFiltro = " and identifi = " & nTipoPresu & " "
        End If

        Dim bPermiteCrear As Integer = 1
        sCuentaFormada = ""

        ' Levels come back in niv_est order, and each row's lon_est is how many digits that level
        ' takes from the front of the remaining code.
        sql = "select * from " & sTabEstCta & " where " & GetEmp("", 0, 0, "") & sFiltro & "  order by niv_est"
        RsSql = RetornaTabla(sql)

        If RsSql.Rows.Count > 0 Then
            For niv As Integer = 0 To RsSql.Rows.Count - 1
                If bPermiteCrear = 1 Then
                    sCuentaNivel = RsSql.Rows(niv).Item("lon_est")
                    ' Worked example with lon_est 1, 2 and 3 and input "101002": the prefixes
                    ' passed on are "1", "1.01" and "1.01.002", each built from the previous one
                    ' plus a dot.
                    sCuentaFormada = sCuentaFormada & Mid(sCuenta, 1, sCuentaNivel)

                    ' InsertaCtaNueva reassigns the global sql but not RsSql, so the rows this
                    ' loop walks stay valid across the call.
                    TmpLong = InsertaCtaNueva(sCuentaFormada, sNombreACrear, nTipoPresu)

                    If TmpLong <> -99 Then  'permite añadir la cuenta
                        If TmpLong = -1 Then  'la cuenta ya existe en la parte de detalle
                            nCreadaCuenta = 0
                            sCuenta = "" 'la cuenta ya existe en la parte de detalle
                        End If

                        sCuentaFormada = sCuentaFormada & "."
                        ' The consumed digits are cut from the front, e.g. "101002" leaves "01002"
                        ' after a one-digit level.
                        sCuenta = Mid(sCuenta, sCuentaNivel + 1, Len(sCuenta))

                        ' When no digits remain, niv is pushed to the row count so the For loop
                        ' ends even if more levels are defined.
                        If sCuenta.Trim.Length = 0 Then
                            niv = RsSql.Rows.Count
                        End If
                    Else  'no existe niveles
                        ' A refused level skips all remaining levels, and the function returns 0
                        ' below without marking any account as final.
                        bPermiteCrear = 0
                        nCreadaCuenta = 0
                    End If
                End If
            Next
        End If
        RsSql.Dispose()

        If nVerificaTmp = 1 Then
            ' The formed code still ends with a dot here, so the LIKE matches only accounts
            ' beneath it. This check queries coplacta whatever vgCodSistema is.
            sql = "select count(*) as retorna from coplacta where " & GetEmp("", 0, 0, "") & " and cuenta like '" & TextoSql(sCuentaFormada) & "%'"
            Dim nCtaExiste As Integer = RetornaUnValor(sql)  'valida si la cuenta leida hasta el último nivel, no existe en las cabeceras

            If nCtaExiste > 0 Then
                bPermiteCrear = 0
                nCreadaCuenta = 0
            End If
        End If

        If bPermiteCrear = 0 Then
            Return nCreadaCuenta
        End If

        ' Strips the trailing dot left by the last loop pass, e.g. "1.01.002." becomes "1.01.002".
        sCuentaFormada = Mid(sCuentaFormada, 1, Len(sCuentaFormada) - 1)

        ' The comparison ignores dots and outer spaces, so "1.01.002" and "101002" match. With the
        ' default empty sCtaFinal, no account is marked final.
        If Trim(Replace(sCtaFinal, ".", "")) = Trim(Replace(sCuentaFormada, ".", "")) Then
            sModi = ""
            If vgCodSistema = 3 Then  'inventario
                sModi = " , ivanosi = " & Val(nItem_TieneIva) & ", embalaje = " & Val(nItem_Marca) & " "
            End If
            If vgCodSistema = 5 Then  'activos
                sModi = " , ivanosi = " & Val(nItem_TieneIva) & ", activosino = 1, idmarca = " & Val(nItem_Marca) & ", modelo = '" & TextoSql(nItem_Modelo) & "', estadoac = " & Val(nItem_Estado) & " "
            End If

            sUltima = "S"
            ' The update reuses sFiltro, so for a typed budget account only the row with that
            ' identifi is marked.
            sql = "update " & sTabla & " set ult_cue = '" & sUltima & "' " & sModi & " where " & GetEmp("", 0, 0, "") & sFiltro & " " & " and cuenta = '" & TextoSql(sCuentaFormada) & "'"
            EjecutarCadena(sql, 0)
        End If

        sCtaCreada = sCuentaFormada.Trim
        Return nCreadaCuenta
    End Function

    ''' <summary>
    ''' Returns -99 when the movement detail table holds rows for the account with estado 1, 2 or 3.
    ''' Returns 0 when the account row already exists; that row is reset to ult_cue 'N' so it can
    ''' act as a parent. Returns 1 after inserting a new row. The existence count ignores identifi,
    ''' but the reset applies it.
    ''' </summary>
    Private Function InsertaCtaNueva(sCuentaNueva As String, nNomCuentaNueva As String, nIdentifi As Integer)
        Dim sTablaDet As String = ""
        Dim sTablaCead As String = ""
        Select Case vgCodSistema
            Case 1 'Contabilidad
                sTablaDet = "codetmov"
                sTablaCead = "coplacta"
            Case 2 'Proveedores y Clientes
                sTablaDet = "prdetmov"
                sTablaCead = "prplacta"
            Case 3 'Inventario
                sTablaDet = "indetmov"
                sTablaCead = "inplacta"
            Case 4 'Roles
                sTablaDet = "rodetmov"
                sTablaCead = "roplacta"
            Case 5 'Activos
                sTablaDet = "acdetmov"
                sTablaCead = "acplacta"
        End Select

        sql = "Select count(*) as retorna from " & sTablaDet & " where " & GetEmp("", 0, 0, "") & " and cuenta = '" & TextoSql(sCuentaNueva) & "' and estado in(1,2,3) "
        Dim nCuantasCon As Integer = RetornaUnValor(sql)

        If nCuantasCon > 0 Then
            Return -99
        End If

        Dim sFiltro As String = ""
        If nIdentifi <> 0 Then
            sFiltro = " and identifi = " & nIdentifi & " "
        End If

        sql = "select count(*) as retorna from " & sTablaCead & " where " & GetEmp("", 0, 0, "") & " and cuenta = '" & TextoSql(sCuentaNueva) & "' "
        Dim nCuantasCab As Integer = RetornaUnValor(sql)

        If nCuantasCab > 0 And nCuantasCon = 0 Then
            sql = "update " & sTablaCead & " set ult_cue = 'N' where " & GetEmp("", 0, 0, "") & sFiltro & "  and cuenta = '" & TextoSql(sCuentaNueva) & "'"
            EjecutarCadena(sql, 0)
            Return 0
        End If

        Dim nLongCta As Integer
        ' The parent code is everything before the last dot: "1.01.002" gives "1.01". A top-level
        ' "1" has no dot, so InStrRev returns 0 and the parent is empty.
        nLongCta = InStrRev(sCuentaNueva, ".") - 1

        Dim sQuitaNivel As String
        If nLongCta < 0 Then
            sQuitaNivel = ""
        Else
            sQuitaNivel = Mid(sCuentaNueva, 1, nLongCta)
        End If


        Dim nIva As Integer = 0
        Dim sCuentaCo As String = ""
        Dim sContraCta As String = ""
        Dim nVidaAct As Integer = 0
        Dim nDeprecia As Integer = 0
        Dim nVidaAlter As Integer = 0

        'Si es inventario ó activos debe recuperar informacion de la cuenta  padre para heredar la configuracion
        If vgCodSistema = 3 And sQuitaNivel.Trim.Length > 0 Then
            ' A null ivanosi on the parent becomes 0 through Nvl. When no parent row is found, the
            ' empty strings and zeros declared above are written.
            sql = "select * from inplacta where " & GetEmp("", 0, 0, "") & " and cuenta = '" & TextoSql(sQuitaNivel) & "' "
            Dim RsPadre = RetornaTabla(sql)
            If RsPadre.Rows.Count > 0 Then
                sCuentaCo = RsPadre.Rows(0).Item("cuentaco").ToString.Trim
                sContraCta = RsPadre.Rows(0).Item("contracta").ToString.Trim
                nIva = Nvl(RsPadre.Rows(0).Item("ivanosi"), 0)
            End If
            RsPadre.Dispose()
        End If
        If vgCodSistema = 5 And sQuitaNivel.Trim.Length > 0 Then
            sql = "select * from acplacta where " & GetEmp("", 0, 0, "") & " and cuenta = '" & TextoSql(sQuitaNivel) & "' "
            ' Assets keep the contra account in cuentacr and also take vidautil, deprecia and
            ' vidautilalter from the parent. These three are read without a null default.
            Dim RsPadre = RetornaTabla(sql)
            If RsPadre.Rows.Count > 0 Then
                sCuentaCo = RsPadre.Rows(0).Item("cuentaco").ToString.Trim
                sContraCta = RsPadre.Rows(0).Item("cuentacr").ToString.Trim
                nVidaAct = RsPadre.Rows(0).Item("vidautil")
                nDeprecia = RsPadre.Rows(0).Item("deprecia")
                nVidaAlter = RsPadre.Rows(0).Item("vidautilalter")
                nIva = Nvl(RsPadre.Rows(0).Item("ivanosi"), 0)
            End If
            RsPadre.Dispose()
        End If

        ' The new level is the parent's niv_cue plus one, so a child of a level-2 account gets 3.
        ' It is read from sTabla, which CreaCuenta set beforehand.
        sql = "select niv_cue as retorna from " & sTabla & " where " & GetEmp("", 0, 0, "") & " and cuenta = '" & TextoSql(sQuitaNivel) & "'"
        Dim nNivelCue As Object = Val(RetornaUnValor(sql)) + 1
        Dim sUltima As String = "N"

        ' Selecting with limit 0 returns an empty table with the column layout, so the single
        ' added row is Rows(0), and that table is passed to Insertar with sTabla.
        RsAdd = RetornaTabla("select * from " & sTabla & " limit 0")
        RsAdd.Rows.Add()
        RsAdd.Rows(0).Item("codemp") = vgEmpresa
        RsAdd.Rows(0).Item("codemp") = vgEmpresa
        RsAdd.Rows(0).Item("anio") = vgAnio

        RsAdd.Rows(0).Item("cuenta") = sCuentaNueva
        ' Only the customers and suppliers table gets identifi, aux_cue and ban_cue.
        If vgCodSistema = 2 Then 'Proveedores y Clientes
            RsAdd.Rows(0).Item("identifi") = nIdentifi
            RsAdd.Rows(0).Item("aux_cue") = "N"
            RsAdd.Rows(0).Item("ban_cue") = "N"
        End If

        RsAdd.Rows(0).Item("ucodemp") = vgEmpresa
        RsAdd.Rows(0).Item("uanio") = vgAnio

        RsAdd.Rows(0).Item("nom_cue") = nNomCuentaNueva
        ' New rows start as not final; CreaCuenta later sets ult_cue 'S' on the account that
        ' matches sCtaFinal.
        RsAdd.Rows(0).Item("ult_cue") = sUltima
        RsAdd.Rows(0).Item("niv_cue") = nNivelCue
        RsAdd.Rows(0).Item("mod_por") = ""
        RsAdd.Rows(0).Item("fec_cre") = FormatoFecha(vgFecha)
        RsAdd.Rows(0).Item("cre_por") = vgCodUsu

        ' cuenta_p stores the parent code, which is empty for a top-level account.
        RsAdd.Rows(0).Item("cuenta_p") = sQuitaNivel
        RsAdd.Rows(0).Item("estado") = 1
        If vgCodSistema = 3 Then  'inventario
            RsAdd.Rows(0).Item("Cuentaco") = sCuentaCo
            RsAdd.Rows(0).Item("contracta") = sContraCta
            RsAdd.Rows(0).Item("ivanosi") = nIva
        End If
        If vgCodSistema = 5 Then  'activos
            RsAdd.Rows(0).Item("Cuentaco") = sCuentaCo
            RsAdd.Rows(0).Item("Cuentacr") = sContraCta
            RsAdd.Rows(0).Item("Vidautil") = nVidaAct
            RsAdd.Rows(0).Item("Deprecia") = nDeprecia
            RsAdd.Rows(0).Item("vidautilalter") = nVidaAlter
            RsAdd.Rows(0).Item("ivanosi") = nIva
        End If

        Insertar(RsAdd, sTabla)
        Return 1
    End Function

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal, e.g. a'b becomes
    ''' a''b. Nothing yields an empty string.
    ''' </summary>
    Private Function TextoSql(sValor As String) As String
        If sValor Is Nothing Then
            Return ""
        End If
        Return sValor.Replace("'", "''")
    End Function

End Module
