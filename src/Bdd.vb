Imports Npgsql

''' <summary>
''' Wraps the program's PostgreSQL access through Npgsql. RetornaTabla returns a query's rows as an
''' editable DataTable, and RetornaUnValor returns the first row's "retorna" column; nearly every
''' other function builds a SQL string by concatenation, doubling single quotes in text arguments,
''' and passes it to one of them. Insertar and Actualizar turn the first row of a DataTable into an
''' INSERT or UPDATE, with GetTipoDato formatting each value, and EjecutarCadena runs statements
''' that return no rows. The module fields and the shared globals cad, sql, RsTmp and RsSql are
''' overwritten on each call, so callers must read results before the next helper runs. Document
''' numbering reads and increments cotipcom between BEGIN WORK and COMMIT WORK while holding an
''' exclusive table lock.
''' </summary>
Module Bdd
    ''' <summary>
    ''' sCampos and sDatos collect the comma-joined column list and value list while Insertar,
    ''' Actualizar and RetornaCamposTabla build SQL; each of those resets them before its loop.
    ''' </summary>
    Private sCampos As String
    Private sDatos As String
    Dim sCadenaSql As String
    ''' <summary>
    ''' Holds the last column index (count minus one), so the loops run 0 To nNroColumnas inclusive.
    ''' </summary>
    Dim nNroColumnas As Integer
    Dim sNomCampo As String
    Dim sTipoDato As String
    Dim sDato As Object
    ''' <summary>
    ''' Replaced with a new command by RetornaTabla and RetornaUnValor on every call; EjecutarCadena
    ''' uses its own local command instead.
    ''' </summary>
    Dim command As New NpgsqlCommand
    ''' <summary>
    ''' Returns how many ciu rows have this cedruc, with no company filter, or 0 for a blank
    ''' argument without querying; callers can treat any value above 0 as "exists".
    ''' </summary>
    Function VerificaExisteCiu(sCedulaRucBusca As String)
        Dim nExisteCiu As Integer = 0
        If sCedulaRucBusca.Trim.Length = 0 Then Return 0
        ' Doubling quotes keeps a value like O'Neil inside the literal as 'O''Neil'.
        sql = "select count(*) as con from ciu where cedruc = '" & Replace(sCedulaRucBusca, "'", "''") & "'"
        RsTmp = RetornaTabla(sql)
        If RsTmp.Rows.Count > 0 Then
            nExisteCiu = Nvl(RsTmp.Rows(0).Item("con"), 0)
        End If
        RsTmp.Dispose()
        Return nExisteCiu
    End Function
    ''' <summary>
    ''' Binds the combo to ciu rows with codigo = 0, showing the trimmed descrip and using codtab as
    ''' the selected value; order by 1 sorts by the description.
    ''' </summary>
    Sub LlenaCmbGrupos(ObjCombo As ComboBox)
        sql = "select TRIM(descrip) as descrip, codtab
        from ciu
        where codigo = 0
        order by 1"
        ' The combo keeps this DataTable as its DataSource, so reassigning the global RsSql later
        ' does not change what the combo shows.
        RsSql = RetornaTabla(sql)
        With ObjCombo
            .DataSource = RsSql
            .ValueMember = "codtab"
            .DisplayMember = "descrip"
        End With
    End Sub
    ''' <summary>
    ''' Reads estado from the current system's obras table, for example coobras when vgCodSistema is
    ''' 1, for one sig_tip/acu_tip pair inside the GetEmp company filter; no matching row gives 0.
    ''' </summary>
    Function EstadoDocumento(sSigTip As String, nAcutip As Double)
        Dim tbl_Estado As DataTable
        Dim nEstado As Integer = 0
        Dim cTabla As Object = RetornaTablaModulo(4)
        cad = "select estado as retorna" &
            " From " & cTabla & " " &
            "Where " & GetEmp() & " " &
            "and sig_tip = '" & Replace(Trim(sSigTip), "'", "''") & "' " &
            "and acu_tip = " & Val(nAcutip)
        tbl_Estado = RetornaTabla(cad)
        If tbl_Estado.Rows.Count > 0 Then
            nEstado = Val(Nvl(tbl_Estado.Rows(0).Item("retorna"), 0))
        End If
        Return nEstado
    End Function
    ''' <summary>
    ''' Joins a base name chosen by nQueTabla (1 placta, 2 cabmov, 3 detmov, 4 obras) to a prefix
    ''' chosen by vgCodSistema; nQueTabla 2 with vgCodSistema 3 gives "incabmov". An unmapped system
    ''' code returns "", and an unmapped nQueTabla returns only the prefix, such as "co".
    ''' </summary>
    Function RetornaTablaModulo(nQueTabla As Integer)
        Dim sNombreTabla As String = ""
        Select Case nQueTabla
            Case 1 : sNombreTabla = "placta"
            Case 2 : sNombreTabla = "cabmov"
            Case 3 : sNombreTabla = "detmov"
            Case 4 : sNombreTabla = "obras"
        End Select
        Dim sNombreTablaSistema As String = ""
        Select Case vgCodSistema
            Case 1 : sNombreTablaSistema = "co" & sNombreTabla
            Case 2 : sNombreTablaSistema = "pr" & sNombreTabla
            Case 3 : sNombreTablaSistema = "in" & sNombreTabla
            Case 4 : sNombreTablaSistema = "ro" & sNombreTabla
            Case 5 : sNombreTablaSistema = "ac" & sNombreTabla
            Case 8 : sNombreTablaSistema = "ob" & sNombreTabla
        End Select
        Return sNombreTablaSistema
    End Function
    ''' <summary>
    ''' Looks up the cns_numero values linked to a document type for the current company, year and
    ''' system. With one match it returns that number. With nRetNomConse 1 it appends "#" when
    ''' cnd_asociado is nonblank. With several matches, nRetNomConse 1 returns them joined by "#",
    ''' and nRetNomConse 0 returns only "...+". No match gives "".
    ''' </summary>
    Function RetornaNumeroConsedoc(sSigTip As String, nAcutip As Double, Optional nRetNomConse As Integer = 0)
        Dim cRetorna As String = ""
        cad = "select b.cns_numero, a.cnd_asociado From siconsedocd a " &
            "left join siconsedocc b on a.cns_codemp = b.cns_codemp and a.cns_id = b.cns_id " &
            "Where a.cns_codemp = '" & vgEmpresa & "' and a.cnd_anio = " & vgAnio & " " &
            "and a.cnd_sig_tip = '" & Replace(sSigTip, "'", "''") & "' and a.cnd_acu_tip = " & nAcutip & " " &
            "and a.cnd_modulo = " & vgCodSistema & ";"
        Dim tbl_Retorna As DataTable = RetornaTabla(cad)
        Dim nReg As Integer = tbl_Retorna.Rows.Count
        Dim cSigla As String = ""
        ' The "...+" marker is appended at the end only when a single number was requested but
        ' several rows matched.
        If nRetNomConse = 0 And nReg > 1 Then cSigla = "...+"
        If nReg <= 1 Then
            If nReg = 1 Then
                cRetorna = Trim(tbl_Retorna.Rows(0).Item("cns_numero"))
                If Len(Trim(tbl_Retorna.Rows(0).Item("cnd_asociado"))) > 0 And nRetNomConse = 1 Then cRetorna = cRetorna & "#"
            End If
        Else
            If nRetNomConse = 0 Then
                If nReg = 1 Then
                    cRetorna = Trim(tbl_Retorna.Rows(0).Item("cns_numero"))
                End If
            Else
                cSigla = ""
                ' Rows 101 and 205 build "101#205#", and the Mid then drops the last character to
                ' give "101#205".
                For i = 0 To nReg - 1
                    cRetorna = cRetorna & Trim(tbl_Retorna.Rows(i).Item("cns_numero")) & "#"
                Next
                cRetorna = Mid(cRetorna, 1, Len(cRetorna) - 1)
            End If
        End If
        Return cRetorna & cSigla
    End Function
    ''' <summary>
    ''' Returns tablas.descrip for one codtab and code, with no company filter; RetornaUnValor gives
    ''' "" when nothing matches.
    ''' </summary>
    Function RetornaDescripTabla(nCodigo As Double, nCodTabla As Double)
        Dim sDescrip As String = ""
        cad = "select descrip as retorna from tablas where codigo > 0 and codtab = " &
            nCodTabla & " and codigo = " & nCodigo
        sDescrip = RetornaUnValor(cad)
        Return sDescrip
    End Function
    ''' <summary>
    ''' Does the same lookup as RetornaNombreCiu, but returns the name without trimming.
    ''' </summary>
    Function RetornaNobreCiu(sCedulaRuc As String)
        Dim sNombreRetorna As String = ""
        If Len(Trim(sCedulaRuc)) = 0 Then Return sNombreRetorna
        cad = "select descrip as retorna from ciu where codemp = '" & vgEmpresa & "' and cedruc = '" & Replace(sCedulaRuc, "'", "''") & "'"
        sNombreRetorna = RetornaUnValor(cad)
        Return sNombreRetorna
    End Function
    ''' <summary>
    ''' Reads nom_cue from roplacta for the company and year, matching cuenta as text; a blank
    ''' argument returns "" without querying.
    ''' </summary>
    Function RetornaNombreUnidadG(nUnidadGID As String)
        Dim sNombreRetorna As String = ""
        If nUnidadGID.ToString.Trim.Length = 0 Then Return sNombreRetorna
        sql = "select nom_cue as retorna from roplacta where codemp = '" & vgEmpresa & "' " &
        "and anio = " & vgAnio & " and cuenta = '" & Replace(nUnidadGID, "'", "''") & "' "
        sNombreRetorna = RetornaUnValor(sql)
        Return sNombreRetorna.Trim
    End Function
    ''' <summary>
    ''' Builds "select c1,c2,... from table " listing every column, which it learns by running the
    ''' table with limit 0 so only the schema comes back. Any exception here returns ""; query
    ''' errors are caught first inside RetornaTabla, which shows a message box.
    ''' </summary>
    Function RetornaCamposTabla(sNombreTabla As String)
        Try
            cad = "select * from " & sNombreTabla & " limit 0"
            Dim rs_Retorna As DataTable
            rs_Retorna = RetornaTabla(cad)
            sCampos = ""
            sDatos = ""
            nNroColumnas = rs_Retorna.Columns.Count - 1
            Dim cCadenaSql As String
            cCadenaSql = ""
            For i As Integer = 0 To nNroColumnas
                sNomCampo = rs_Retorna.Columns(i).ColumnName.Trim
                sTipoDato = rs_Retorna.Columns(i).DataType.Name.Trim
                sCampos = sCampos & sNomCampo & ","
            Next
            sCampos = Mid(sCampos, 1, Len(sCampos) - 1)
            cCadenaSql = "select " & sCampos & " from " & sNombreTabla & " "
            Return cCadenaSql
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Returns the next acu_tip for a document type from cotipcom and adds one to the stored
    ''' counter. The ACCESS EXCLUSIVE lock taken after BEGIN WORK lasts until COMMIT WORK, so
    ''' concurrent callers wait instead of reading the same value. This depends on the read, the
    ''' update and the commit all running in the same session on cn.
    ''' </summary>
    Function GetSecuenciaComprobante(ByVal sSigTip_Parametro As String, Optional ByVal nCodSistemaSecuen As Integer = 0)
        Dim nValor As Object
        ' Trims the type code, upper-cases it and doubles its quotes once; the result is reused in
        ' both the SELECT and the UPDATE.
        Dim sSigTip As String = Replace(sSigTip_Parametro.Trim.ToUpper, "'", "''")
        If nCodSistemaSecuen = 0 Then nCodSistemaSecuen = vgCodSistema
        nCodSistemaSecuen = 1
        cad = "BEGIN WORK; LOCK TABLE cotipcom IN  ACCESS EXCLUSIVE MODE;" : Call EjecutarCadena(cad)
        cad = "Select acu_tip as retorna
		From cotipcom
        Where codemp = '" & vgEmpresa & "' 
        And anio = " & vgAnio & "
        And sistema = " & nCodSistemaSecuen & "
    	And sig_tip = '" & sSigTip & "' "
        ' When no row exists, RetornaUnValor gives "" and Val("") is 0, so the number returned is
        ' 1, while the UPDATE that follows matches no row.
        nValor = Val(RetornaUnValor(cad))
        nValor += 1
        cad = "update cotipcom set acu_tip = acu_tip + 1 
		where codemp = '" & vgEmpresa & "' 
        And anio = " & vgAnio & "
        And sig_tip = '" & sSigTip & "' 
        And sistema = " & nCodSistemaSecuen & " "
        Call EjecutarCadena(cad)
        ' If a statement fails, EjecutarCadena only shows the message and returns 0, so the
        ' sequence still reaches COMMIT.
        cad = "COMMIT WORK;" : Call EjecutarCadena(cad)
        Return nValor
    End Function

    ''' <summary>
    ''' Finds character positions inside a budget code from prestcta level lengths, counting lon_est
    ''' characters per level plus one separator each. nPosiIni is the level count plus the summed
    ''' lengths of the levels below the item_aso = 1 level, plus 1; two lower levels of lengths 1
    ''' and 2 give 2+3+1 = 6. nPosiFin is the count plus the lengths of levels with item_aso 1 to 3,
    ''' minus 1; lengths 2, 2 and 3 give 3+7-1 = 9.
    ''' </summary>
    Function RetornaPosicionClasificadorNew(ByVal nQueBusca As Integer, ByRef nPosiIni As Integer, ByRef nPosiFin As Integer)
        Dim rs_Retorna As New DataTable
        Dim nRetorna As Integer
        Dim nTipo As Object
        nRetorna = 0
        ' nQueBusca 1 searches identifi 2, and any other value searches identifi 1.
        If nQueBusca = 1 Then nTipo = 2 Else nTipo = 1
        ' The subquery must return exactly one niv_est, so only one level per year and identifi
        ' may have item_aso = 1.
        VariablesGlobales.cad = "select count(*) as puntos, sum(lon_est) as longitud From prestcta Where anio = " & vgAnio & " and identifi = " & nTipo & " " &
            "and niv_est <( " &
            "select niv_est " &
            "From prestcta " &
            "Where anio = " & vgAnio & " " &
            "and identifi = " & nTipo & " " &
            "and item_aso = 1 " &
            ")"
        rs_Retorna = RetornaTabla(VariablesGlobales.cad)
        If rs_Retorna.Rows.Count > 0 Then
            nPosiIni = Val(rs_Retorna.Rows(0).Item("puntos")) + Val(rs_Retorna.Rows(0).Item("longitud")) + 1
            nRetorna = 1
        End If
        cad = "select count(*) as puntos, sum(lon_est) as longitud From prestcta Where anio = " & vgAnio & " and identifi = " & nTipo & " " &
            "and item_aso >= 1 " &
            "and item_aso <= 3 "
        rs_Retorna = RetornaTabla(cad)
        If rs_Retorna.Rows.Count > 0 Then
            nPosiFin = Val(rs_Retorna.Rows(0).Item("puntos")) + Val(rs_Retorna.Rows(0).Item("longitud")) - 1
            nRetorna = 2
        End If
        Return nRetorna
    End Function

    ''' <summary>
    ''' Reads telefon1 of tablas codtab 94 for the given code and assigns the returned value to an
    ''' Integer.
    ''' </summary>
    Function RetornaParametroGeneralPresupuesto(nNroParametro As Integer)
        Dim nParametro As Integer = 0
        cad = "select telefon1 as retorna from tablas where codtab = 94 and codigo = " & nNroParametro & " "
        nParametro = RetornaUnValor(cad)
        Return nParametro
    End Function
    Function RetornaParametroSistema(nNroParametro As Integer)
        Dim nParametro As Integer = 0
        ' A null or empty telefon1 becomes '0' in the SQL and Val parses the text, so a missing or
        ' blank parameter yields 0.
        cad = "select case when telefon1 is null or telefon1 = '' then '0' else telefon1 end  as retorna from tablas where codtab = 15 and codigo = " & nNroParametro & " "
        nParametro = Val(RetornaUnValor(cad))
        Return nParametro
    End Function
    ''' <summary>
    ''' Puts the min and max of an id column into vgRegistroMin and vgRegistroMax, limited to one
    ''' year only when nCodAnio is positive. Aggregates always return one row, so Rows(0) exists; on
    ''' an empty table both values are null and go through Nvl with 0.
    ''' </summary>
    Sub MinMaxTablaOtr(sTabCabMov As String, sCampoId As String, Optional nCodAnio As Integer = 0)
        Dim tbl_MinMax As DataTable
        Dim sFiltro As String = ""
        If nCodAnio > 0 Then sFiltro = " where anio = " & nCodAnio & "  "
        cad = "select min(" & sCampoId & ") as minimo, max(" & sCampoId & ") as maximo From " &
            sTabCabMov & " " & sFiltro
        tbl_MinMax = RetornaTabla(cad)
        vgRegistroMin = Nvl(tbl_MinMax.Rows(0).Item("minimo"), 0)
        vgRegistroMax = Nvl(tbl_MinMax.Rows(0).Item("maximo"), 0)
    End Sub
    ''' <summary>
    ''' Works like MinMaxTablaOtr but filters by the GetEmp company condition and sig_tip, with no
    ''' year filter.
    ''' </summary>
    Sub MinMaxTabla(sTabCabMov As String, sCampoMinMax As String, ByVal sSigTipMM As String)
        Dim tbl_MinMax As DataTable
        cad = "select min(" & sCampoMinMax & ") as minimo, 
        max(" & sCampoMinMax & ") as maximo  
        From " & sTabCabMov & " 
        Where " & GetEmp() & " 
        and sig_tip = '" & Replace(sSigTipMM, "'", "''") & "'"
        tbl_MinMax = RetornaTabla(cad)
        vgRegistroMin = Nvl(tbl_MinMax.Rows(0).Item("minimo"), 0)
        vgRegistroMax = Nvl(tbl_MinMax.Rows(0).Item("maximo"), 0)
    End Sub
    ''' <summary>
    ''' Returns the user's nomb_usu in upper case; an unknown code gives "".
    ''' </summary>
    Function RetornaNombreUsuarioCreaModifica(nCodigoUsuarioBusca As Integer)
        cad = "select nomb_usu as retorna from usuarios where cod_usu = " & nCodigoUsuarioBusca & " "
        Dim nomb_usu As String = RetornaUnValor(cad).ToString.ToUpper
        Return nomb_usu
    End Function
    'permite obtener la secuencia del sig_tip enviado por parametro
    Function RetornaSecuencia(ByVal sSigTipBusca As String)
        ' Uses the same lock, read, increment and commit sequence as GetSecuenciaComprobante, but
        ' filters only by GetEmp, sig_tip and vgCodSistema; a missing row gives 1 after Nvl and
        ' Val.
        Dim nRetorna As Integer = 0
        cad = "BEGIN WORK; LOCK TABLE cotipcom IN  ACCESS EXCLUSIVE MODE;" : Call EjecutarCadena(cad)
        cad = "Select acu_tip as retorna from cotipcom where " & GetEmp() & " " &
        "and sig_tip = '" & Replace(sSigTipBusca, "'", "''") & "' " &
        "and sistema = " & vgCodSistema
        nRetorna = Val(Nvl(RetornaUnValor(cad), 0)) + 1
        cad = "update cotipcom set acu_tip = acu_tip + 1 where " & GetEmp() & " " &
        "and sig_tip = '" & Replace(sSigTipBusca, "'", "''") & "' " &
        "and sistema = " & vgCodSistema : Call EjecutarCadena(cad)
        cad = "COMMIT WORK;" : Call EjecutarCadena(cad)
        Return nRetorna
    End Function

    '..................permisos sobre documentos aprobados.....................
    Function RetornaPerimiteAprobDesaprob(sTipoSigTip As String, nQueRetorna As Integer, Optional sNombreFormulario As String = "")
        'RetornaPerimiteAprobDesaprob(Menu , 1:aprueba , 2:desaprueba, Nombre del formulario), retorna true:si puede aprobar, false:no puede aprobar
        Dim nFormConsulta As Integer = 0
        ' The Menus flag is only queried when a form name is passed; otherwise nFormConsulta stays
        ' 0.
        If Len(Trim(sNombreFormulario)) > 0 Then nFormConsulta = RetornaSiEsFormularioConsulta(sNombreFormulario)
        ' Any of these three conditions returns False before cotipcom_usu is read.
        If vgEsUsuarioConsulta = 3 Or nFormConsulta = 1 Or vgFormConsultaUser = 1 Then Return False
        'vgEsUsuarioConsulta = 3 => usuario del sistema de consultas de roles
        Dim sCampoSql As String = "aprueba"
        ' nQueRetorna 2 reads the desaprueba column, and any other value reads aprueba.
        If nQueRetorna = 2 Then sCampoSql = "desaprueba"
        Dim nAprueba As Integer = 0
        cad = "Select " & sCampoSql & " as retorna from cotipcom_usu where " & GetEmp & " " &
            "and sistema = " & vgCodSistema & " " &
            "and cod_usu = " & vgCodUsu & " " &
            "and sig_tip = '" & Replace(sTipoSigTip, "'", "''") & "'"
        ' A missing permission row gives "", and Val turns it into 0, which means False; any
        ' nonzero flag means True.
        nAprueba = Val(RetornaUnValor(cad))
        Dim bRetorna As Boolean = True
        If nAprueba = 0 Then bRetorna = False
        Return bRetorna
    End Function

    ''' <summary>
    ''' Compares the form name trimmed and upper-cased on both sides, so "frmX " matches a stored
    ''' "FRMX"; when no row matches, Val("") gives 0.
    ''' </summary>
    Function RetornaSiEsFormularioConsulta(sNombreFormulario As String)
        Dim nEsFormularioConsulta As Integer = 0
        cad = "select consulta as retorna From Menus where upper(trim(forma)) = '" & Replace(sNombreFormulario.Trim.ToUpper, "'", "''") & "'"
        nEsFormularioConsulta = Val(RetornaUnValor(cad))
        Return nEsFormularioConsulta
    End Function
    ''' <summary>
    ''' Returns the highest id_per among open (estado 1) copercon periods whose date range contains
    ''' the date. When none exists it shows a message and returns 0; the count aggregate always
    ''' returns a row, and its null id_per is replaced by 0.
    ''' </summary>
    Function VerificaPeriodoAbierto(ByVal sFechaVerifica As Date)
        Dim nEstadoPeriodo As Object
        Dim nIdPeriodo As Object
        Dim dFechaSel As Object = FormatoFecha(sFechaVerifica)
        cad = "Select max(id_per) as id_per, count(*) as con From copercon where " & GetEmp() & "  " &
                "and estado = 1 " &
                "and '" & dFechaSel & "' between fec_ini and fec_fin"
        RsTmp = RetornaTabla(cad)
        nEstadoPeriodo = RsTmp.Rows(0).Item("con")
        nIdPeriodo = RsTmp.Rows(0).Item("id_per")
        If nEstadoPeriodo = 0 Then
            Mensajes("Período Contable Cerrado, No puede Realizar la Transacción")
            nIdPeriodo = 0
        End If
        Return nIdPeriodo
    End Function
    ''' <summary>
    ''' Appends one siaudito row for a document. tipo is "A" when no earlier "A" row exists for this
    ''' table, type and number, and "C" when one does; nEstadoRegis 99 instead gives "R" and forces
    ''' estado 2. The row is built on an empty "limit 0" table so its columns match siaudito, and
    ''' Insertar renders columns that are not set by their column type.
    ''' </summary>
    Sub RegistraAuditoria(sTablaRegis As String, sSigTipRegis As String, nAcuTipRegis As Double, Optional ByVal nEstadoRegis As Integer = 0, Optional ByVal nRegistraAprob As Integer = 0)
        'nEstadoRegis(parametro) se usa para cuando se modifican las cabeceras e independiente de con el dato que llegue al campo estado se insertar un valor pre definido
        Dim nExisteReg As Object
        cad = "select count(*) as retorna from siaudito where " & GetEmp() & " " &
        "and tabla = '" & Replace(sTablaRegis, "'", "''") & "' " &
        "and sig_tip = '" & Replace(Trim(sSigTipRegis), "'", "''") & "' " &
        "and acu_tip = " & nAcuTipRegis & " " &
        "and tipo = 'A'"
        nExisteReg = RetornaUnValor(cad)
        ' RsAdd is a shared global and is rebuilt empty on every call, so row 0 is always the new
        ' row.
        RsAdd = RetornaTabla("select * from siaudito limit 0")
        Dim nTipo As String = "A"
        If nExisteReg > 0 Then nTipo = "C" 'cuando es modificar 
        If nEstadoRegis = 99 Then
            nTipo = "R"
            nEstadoRegis = 2
        End If
        ' Mode 2 returns the database clock as a "yyyy-MM-dd HH:mm:ss" text.
        Dim dFechaServer As Object = RetornaFechaServer(2)
        RsAdd.Rows.Add()
        RsAdd.Rows(0).Item("cod_usu") = vgCodUsu
        RsAdd.Rows(0).Item("fecha") = dFechaServer
        RsAdd.Rows(0).Item("tipo") = nTipo
        RsAdd.Rows(0).Item("tabla") = sTablaRegis
        RsAdd.Rows(0).Item("codemp") = vgEmpresa
        RsAdd.Rows(0).Item("anio") = vgAnio
        RsAdd.Rows(0).Item("sig_tip") = Trim(sSigTipRegis)
        RsAdd.Rows(0).Item("acu_tip") = nAcuTipRegis
        RsAdd.Rows(0).Item("estado") = nEstadoRegis
        Insertar(RsAdd, "siaudito")
        ' Passes nEstadoRegis after the 99 case has changed it, so an "R" entry records estado 2
        ' in the approval trail as well.
        If nRegistraAprob = 1 Then Call RegistraAuditoriaAprobarDesaprobar(sSigTipRegis, nAcuTipRegis, nEstadoRegis)
    End Sub
    ''' <summary>
    ''' Sets reg_valido to 0 on the document's current valid siaud_aprob rows, then appends a new
    ''' valid row whose secuen is the existing row count plus 1; three earlier rows give secuen 4.
    ''' Because the count includes invalidated rows, secuen keeps growing. Errors are shown with a "
    ''' - siaud_aprob" suffix and are not rethrown.
    ''' </summary>
    Sub RegistraAuditoriaAprobarDesaprobar(sSigTipRegis As String, nAcuTipRegis As Double, nEstadoReg As Integer)
        Try
            cad = "update siaud_aprob set reg_valido = 0 " &
                "where anio = " & vgAnio & " " &
                "and modulo = '" & vgCodSistema & "' " &
                "and sig_tip = '" & Replace(sSigTipRegis.Trim, "'", "''") & "' " &
                "and acu_tip = " & nAcuTipRegis & " " &
                "and reg_valido = 1" : Call EjecutarCadena(cad)
            cad = "select count(*) as retorna from siaud_aprob where anio = " & vgAnio & " " &
                "and modulo = '" & vgCodSistema & "' " &
                "and sig_tip = '" & Replace(Trim(sSigTipRegis), "'", "''") & "' " &
                "and acu_tip = " & nAcuTipRegis & " "
            Dim nSecuen As Double = Val(Nvl(RetornaUnValor(cad), 0)) + 1
            Dim rs_AudAprob As DataTable
            rs_AudAprob = RetornaTabla("select * from siaud_aprob limit 0")
            Dim dFechaServer As Object = RetornaFechaServer(2)
            rs_AudAprob.Rows.Add()
            rs_AudAprob.Rows(0).Item("anio") = vgAnio
            rs_AudAprob.Rows(0).Item("modulo") = vgCodSistema
            rs_AudAprob.Rows(0).Item("cod_usu") = vgCodUsu
            rs_AudAprob.Rows(0).Item("sig_tip") = sSigTipRegis
            rs_AudAprob.Rows(0).Item("acu_tip") = nAcuTipRegis
            rs_AudAprob.Rows(0).Item("secuen") = nSecuen
            rs_AudAprob.Rows(0).Item("fecha") = Trim(dFechaServer)
            rs_AudAprob.Rows(0).Item("estado") = nEstadoReg
            rs_AudAprob.Rows(0).Item("reg_valido") = 1
            Insertar(rs_AudAprob, "siaud_aprob")
        Catch ex As Exception
            Mensajes(ex.Message & " - siaud_aprob")
        End Try
    End Sub

    ''' <summary>
    ''' Returns usuarios.descrip trimmed; an unknown code gives "".
    ''' </summary>
    Function RetornaNombreUsuario(nUsuCod As Integer)
        Dim cDescrip As String = ""
        sql = "select descrip as retorna from usuarios where  cod_usu = " & nUsuCod & " "
        cDescrip = RetornaUnValor(sql)
        Return cDescrip.Trim
    End Function
    ''' <summary>
    ''' Fills the combo with the meses table ordered by mes, using mes as the value and the trimmed
    ''' nmes as the text.
    ''' </summary>
    Sub Carga_Combo_Meses(ObjCombo As ComboBox)
        cad = "select mes, trim(nmes) as nmes from meses order by 1"
        RsSql = RetornaTabla(cad)
        With ObjCombo
            .DataSource = RsSql
            .ValueMember = "mes"
            .DisplayMember = "nmes"
        End With
    End Sub
    ''' <summary>
    ''' Lists the fiscal years newest first, using anio as both value and text.
    ''' </summary>
    Sub Carga_Combo_Anios_Ejercicio_Fiscal(ObjCombo As ComboBox)
        cad = "select anio as anio from coejefis order by 1 desc"
        RsSql = RetornaTabla(cad)
        With ObjCombo
            .DataSource = RsSql
            .ValueMember = "anio"
            .DisplayMember = "anio"
        End With
    End Sub

    ''' <summary>
    ''' Reads telefon2 of tablas codtab 15, code 36, for the company, cast to numeric(2). With no
    ''' row, max is null and the CASE supplies 15; a value too big for two digits makes the query
    ''' fail, and RetornaUnValor then returns 0.
    ''' </summary>
    Function RetornaNroDiasGarantias()
        cad = "Select cast(case when max(telefon2) is null then '15' else max(telefon2) end as numeric(2)) as retorna 
	    from tablas 
	    where codemp = '" & vgEmpresa & "'
	    and codtab = 15 
	    and codigo = 36;"
        Dim nDiasGaran As Object = RetornaUnValor(cad)
        Return nDiasGaran
    End Function
    'RETORNA Estado del periodo
    Function RetornaEstadoPeriodo(fFecha As String)
        ' Returns -1 when no monthly period (id_per 1 to 12) covers the date, 0 when the first
        ' covering period has estado 2, and otherwise that period's id_per.
        Dim nEstado As Integer = 0
        cad = "Select estado, id_per From copercon Where " & GetEmp() &
            "and id_per between 1 and 12 " &
            "and '" & Replace(fFecha, "'", "''") & "' between fec_ini and fec_fin " &
            "order by id_per"
        Dim rs_EstaPer As DataTable = RetornaTabla(cad)
        If rs_EstaPer.Rows.Count = 0 Then
            nEstado = -1
        Else
            If rs_EstaPer.Rows(0).Item("estado") = 2 Then
                nEstado = 0
            Else
                nEstado = rs_EstaPer.Rows(0).Item("id_per")
            End If
        End If
        Return nEstado
    End Function
    ''' <summary>
    ''' Mode 0 returns the server date as "yyyy-MM-dd", mode 1 the time as "HH:MM:SS", and mode 2
    ''' both joined by a space; any other value returns "".
    ''' </summary>
    Function RetornaFechaServer(Optional ByVal nQueRetorna As Integer = 0)
        Dim cRetorna As String = ""
        If nQueRetorna = 0 Then
            ' lpad pads month and day to two digits, so month 3 becomes "03" and the date keeps
            ' its fixed 10 characters.
            cad = "select cast(date_part('year',now()) ||'-'||lpad(cast(date_part('month',now()) as character(2)),2,'0') ||'-'||lpad(cast(date_part('day',now()) as character(2)),2,'0') as character(10)) as retorna "
            cRetorna = RetornaUnValor(cad)
        End If
        If nQueRetorna = 1 Then
            cad = "SELECT cast(current_time as character(8))  as retorna "
            cRetorna = RetornaUnValor(cad)
        End If
        If nQueRetorna = 2 Then
            cad = "select cast(date_part('year',now()) ||'-'||lpad(cast(date_part('month',now()) as character(2)),2,'0') ||'-'||lpad(cast(date_part('day',now()) as character(2)),2,'0') as character(10)) as retorna "
            Dim dFecha As Object = RetornaUnValor(cad)
            cad = "SELECT cast(current_time as character(8))  as retorna "
            Dim cHora As Object = RetornaUnValor(cad)
            ' Substring(0, 8) needs at least eight characters, which the character(8) cast
            ' guarantees when the query succeeds.
            cRetorna = dFecha & " " & cHora.ToString.Substring(0, 8).Trim
        End If
        Return cRetorna
    End Function
    ''' <summary>
    ''' Builds "insert into t(c1,c2) values(v1,v2)" from every column of the table's first row,
    ''' formats each value through GetTipoDato, runs it on cn and returns the SQL text. The table
    ''' must have at least one row. On error it shows the message and returns "".
    ''' </summary>
    Function Insertar(ByVal RsBdd As DataTable, ByVal sNombreTabla As String)
        Try
            sCampos = ""
            sDatos = ""
            nNroColumnas = RsBdd.Columns.Count - 1
            Dim cInserta As String = "insert into " & sNombreTabla & "("
            Dim oCmd As NpgsqlCommand
            For i As Integer = 0 To nNroColumnas
                sNomCampo = RsBdd.Columns(i).ColumnName.Trim
                sTipoDato = RsBdd.Columns(i).DataType.Name.Trim
                sDato = RsBdd.Rows(0).Item(sNomCampo)
                ' Nothing becomes "" before formatting; DBNull is not Nothing and reaches
                ' GetTipoDato unchanged.
                sDato = GetTipoDato(sTipoDato, IIf(IsNothing(sDato), "", sDato))
                sCampos = sCampos & sNomCampo & ","
                sDatos = sDatos & sDato & ","
            Next
            sCampos = Mid(sCampos, 1, Len(sCampos) - 1) & ") values("
            sDatos = Mid(sDatos, 1, Len(sDatos) - 1) & ")"
            cInserta = cInserta & sCampos & sDatos
            oCmd = New NpgsqlCommand(cInserta, cn)
            oCmd.ExecuteNonQuery()
            Return cInserta
        Catch ex As Exception
            Insertar = ""
            MessageBox.Show(Err.Description)
            Exit Function
        End Try
    End Function
    ''' <summary>
    ''' Builds "col = value" pairs the same way as Insertar and appends sWhere as given, so the
    ''' caller must include the WHERE keyword; an empty sWhere updates every row of the table.
    ''' </summary>
    Function Actualizar(ByVal RsBdd As DataTable, ByVal sNombreTabla As String, ByVal sWhere As String)
        Try
            sCampos = ""
            sDatos = ""
            sCadenaSql = "update " & sNombreTabla & " set "
            nNroColumnas = RsBdd.Columns.Count - 1
            For i As Integer = 0 To nNroColumnas
                sNomCampo = RsBdd.Columns(i).ColumnName.Trim
                sTipoDato = RsBdd.Columns(i).DataType.Name.Trim
                sDato = RsBdd.Rows(0).Item(sNomCampo)
                sDato = GetTipoDato(sTipoDato, IIf(IsNothing(sDato), "", sDato))
                sCampos = sCampos & sNomCampo & " = " & sDato & ","
            Next
            sCampos = Mid(sCampos, 1, Len(sCampos) - 1) & " "
            Dim oCmd As NpgsqlCommand
            sCadenaSql = sCadenaSql & sCampos & " " & sWhere
            oCmd = New NpgsqlCommand(sCadenaSql, cn)
            oCmd.ExecuteNonQuery()
            Actualizar = sCadenaSql
        Catch ex As Exception
            Actualizar = ""
            MessageBox.Show(Err.Description)
        End Try
    End Function
    ''' <summary>
    ''' Turns a value into a SQL literal, choosing the format by the value's runtime VarType.
    ''' Numbers use invariant culture, so 1234.5 becomes 1234.5 and not 1234,5. Booleans become true
    ''' or false. Dates are quoted as 'yyyy-MM-dd HH:mm:ss'. Strings are trimmed, quote-doubled and
    ''' quoted, so "O'Neil " becomes 'O''Neil'. Values not matched, such as DBNull, fall back on the
    ''' column type name: String gives '', the numeric types give 0, DateTime gives NULL, and any
    ''' other type gives "".
    ''' </summary>
    Private Function GetTipoDato(ByVal cTipo As String, ByVal dDato As Object) As String
        GetTipoDato = ""
        Select Case VarType(dDato)
            Case VariantType.Short, VariantType.Long
                GetTipoDato = IIf(IsNothing(dDato), 0, Val(dDato))
            Case VariantType.Integer
                GetTipoDato = IIf(IsNothing(dDato), 0, Val(dDato))
            Case VariantType.Double
                GetTipoDato = Convert.ToString(IIf(IsNothing(dDato), 0, Val(dDato)), System.Globalization.CultureInfo.InvariantCulture)
            Case VariantType.Boolean
                ' Nothing or a value that converts to False gives false; anything else gives true.
                Dim byKter As Integer = IIf(IsNothing(dDato) OrElse Not CBool(dDato), 0, 1)
                GetTipoDato = IIf(byKter = 0, "false", "true")
            Case VariantType.Decimal, 131
                GetTipoDato = Convert.ToString(IIf(IsNothing(dDato), 0, Val(dDato)), System.Globalization.CultureInfo.InvariantCulture)
            Case VariantType.Date
                GetTipoDato = "'" & CDate(dDato).ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "'"
            Case VariantType.String
                GetTipoDato = "'" & Replace(dDato.ToString.Trim, "'", "''") & "'"
            Case 129
                GetTipoDato = "'" & Replace(dDato.ToString.Trim, "'", "''") & "'"
            Case 130
                GetTipoDato = "'" & Replace(dDato.ToString.Trim, "'", "''") & "'"
            Case 200
                GetTipoDato = "'" & Replace(dDato.ToString.Trim, "'", "''") & "'"
            Case 201
                GetTipoDato = "'" & Replace(dDato.ToString.Trim, "'", "''") & "'"
            Case 202
                GetTipoDato = "'" & Replace(dDato.ToString.Trim, "'", "''") & "'"
            Case Else
                Select Case cTipo.ToUpper
                    Case "STRING"
                        GetTipoDato = "'" & Replace(dDato.ToString.Trim, "'", "''") & "'"
                    Case "INT16", "INT32", "DECIMAL", "DOUBLE"
                        If IsNothing(dDato) Or IsDBNull(dDato) Then GetTipoDato = 0 Else GetTipoDato = Val(dDato)
                    Case "DATETIME"
                        GetTipoDato = "NULL"
                End Select
        End Select
    End Function

    ''' <summary>
    ''' Runs a statement that returns no rows, and returns 1 on success or 0 on failure; a nonzero
    ''' nRepresentaMensaje suppresses the error message. A single string may hold several statements
    ''' separated by semicolons, as the numbering functions do.
    ''' </summary>
    Function EjecutarCadena(ByVal sCadenaSql As String, Optional ByVal nRepresentaMensaje As Integer = 0)
        Try
            Dim command As New NpgsqlCommand(sCadenaSql, cn)
            command.ExecuteNonQuery()
            EjecutarCadena = 1
        Catch ex As Exception
            EjecutarCadena = 0
            If nRepresentaMensaje = 0 Then Mensajes(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Calls Cnex.RealizaConexion, loads every row into a new DataTable and clears ReadOnly on each
    ''' column, so callers can edit values or add rows, as RegistraAuditoria does with empty "limit
    ''' 0" results. An empty result still returns a table with its columns and zero rows. On error
    ''' it shows the message and returns the global vgDataTable.
    ''' </summary>
    Function RetornaTabla(ByVal Sql As String) As DataTable
        Try
            Dim lbHaydatos = 0
            Cnex.RealizaConexion()
            command = New NpgsqlCommand(Sql, cn)
            Dim dtrDatosCmbLn01 As NpgsqlDataReader = command.ExecuteReader(CommandBehavior.Default)
            Dim sTablaRec As New DataTable
            sTablaRec.Load(dtrDatosCmbLn01)
            If Not IsNothing(sTablaRec) Then If sTablaRec.Rows.Count > 0 Then lbHaydatos = 1
            Dim columnas As Integer = sTablaRec.Columns.Count
            For ncol = 0 To columnas - 1
                sTablaRec.Columns(ncol).ReadOnly = False
            Next
            If lbHaydatos = 1 Then
                Return sTablaRec
            Else
                Return sTablaRec
            End If
        Catch ex As Exception
            MessageBox.Show(Err.Description)
            Return vgDataTable
        End Try
    End Function
    ''' <summary>
    ''' Returns the first row's column named "retorna", so every query passed in must alias its
    ''' value as retorna. No rows or a DBNull value give "", and an exception shows the message and
    ''' returns 0. Numeric types not listed in the cases, such as the bigint from count(*), are
    ''' returned unchanged by the Case Else branch.
    ''' </summary>
    Function RetornaUnValor(ByVal Sql As String)
        Try
            Cnex.RealizaConexion()
            command = New NpgsqlCommand(Sql, cn)
            Dim dtrDatosCmbLn01 As NpgsqlDataReader = command.ExecuteReader(CommandBehavior.Default)
            Dim RsTmp As New DataTable
            RsTmp.Load(dtrDatosCmbLn01)
            Dim nTMP As Object = ""
            If Not IsNothing(RsTmp) Then If RsTmp.Rows.Count > 0 Then nTMP = RsTmp.Rows(0).Item("retorna")
            RsTmp.Dispose()
            Select Case VarType(nTMP)
                Case vbString
                    Dim EnTMP As String = IIf(IsDBNull(nTMP), "", nTMP)
                    Return EnTMP
                Case vbDouble, vbInteger
                    Dim EnTMP As Double = IIf(IsDBNull(nTMP), "", nTMP)
                    Return EnTMP
                Case vbDecimal
                    Dim EnTMP As Decimal = IIf(IsDBNull(nTMP), "", nTMP)
                    Return EnTMP
                Case Else
                    Dim EnTMP = IIf(IsDBNull(nTMP), "", nTMP)
                    Return EnTMP
            End Select
        Catch ex As Exception
            MessageBox.Show(Err.Description)
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Returns 1 when the current user's cod_usu equals that of the user whose trimmed, upper-cased
    ''' name is ADMINISTRADOR, and 0 otherwise; both codes are compared as trimmed text.
    ''' </summary>
    Function RetornaEsAdministrador()
        Dim nEsAdmin As Integer = 1
        Dim cClaveUsuario As String = ""
        Dim cClaveAdmi As String = ""
        sql = "select cod_usu from usuarios where UPPER(trim(nomb_usu)) = 'ADMINISTRADOR'"
        RsSql = RetornaTabla(sql)
        If RsSql.Rows.Count > 0 Then cClaveAdmi = RsSql.Rows(0).Item("cod_usu").ToString.Trim
        sql = "select cod_usu from usuarios where cod_usu = " & vgCodUsu & " "
        RsSql = RetornaTabla(sql)
        If RsSql.Rows.Count > 0 Then cClaveUsuario = RsSql.Rows(0).Item("cod_usu").ToString.Trim
        If cClaveUsuario <> cClaveAdmi Then nEsAdmin = 0
        Return nEsAdmin
    End Function
    ''' <summary>
    ''' Returns usuarios.sistema for the current user, or 0 when the user has no row.
    ''' </summary>
    Function RetornaUsuarioConsulta()
        Dim nEsUsuarioConsulta As Integer = 0
        sql = "select sistema from usuarios where cod_usu = " & vgCodUsu & " "
        RsSql = RetornaTabla(sql)
        If RsSql.Rows.Count > 0 Then
            nEsUsuarioConsulta = RsSql.Rows(0).Item("sistema")
        End If
        Return nEsUsuarioConsulta
    End Function
    ''' <summary>
    ''' Reads si_roles.consulta for the current user and menu code; a blank menu id returns 0
    ''' without querying.
    ''' </summary>
    Public Function VerificaFormularioConsultaPorUsuario(ByVal mnuId As String)
        Dim nConsulta As Integer
        If mnuId.Trim.Length = 0 Then Return 0
        cad = "select consulta as retorna from si_roles where cod_usu = " & vgCodUsu & " and codigo = '" & Replace(mnuId, "'", "''") & "' "
        nConsulta = RetornaUnValor(cad)
        Return nConsulta
    End Function


    ''' <summary>
    ''' Returns the trimmed descrip from tablas for the company and codtab. It matches by codigo
    ''' unless sCampoCedRuc has more than one non-blank character, in which case it matches by
    ''' cedruc instead; a one-character value is ignored. No match gives "".
    ''' </summary>
    Function RetornaNombreTablas(nCodTabBusca As Integer, nCodigoBusca As Integer, Optional ByVal sCampoCedRuc As String = "")
        Dim sNombre As String = ""
        Dim cFiltroCed As String = " codigo = " & nCodigoBusca & " "
        If sCampoCedRuc.Trim.Length > 1 Then cFiltroCed = " cedruc = '" & Replace(sCampoCedRuc, "'", "''") & "' "
        sql = "select descrip From tablas Where codemp = '" & vgEmpresa & "' and codigo > 0 " &
            "and codtab = " & nCodTabBusca & " and " & cFiltroCed
        RsTmp = RetornaTabla(sql)
        If RsTmp.Rows.Count > 0 Then sNombre = RsTmp.Rows(0).Item("descrip").ToString.Trim
        RsTmp.Dispose()
        Return sNombre
    End Function
    ''' <summary>
    ''' Copies the ciu rows of one cedula into ciub with three added columns: the new cedula, the
    ''' user code and a change timestamp. This relies on ciub having ciu's columns in the same order
    ''' followed by those three. The timestamp joins vgFecha's date with the local clock time and is
    ''' cut to 30 characters.
    ''' </summary>
    Sub InsertaHistoricoCiu(sCedulaCambia As String, Optional sCedulaNueva As String = "")
        Dim cHora As String = Now.ToString("HH:mm:ss")
        Dim sFechaHora As String = Mid(FormatoFecha(CDate(vgFecha)) & " " & cHora, 1, 30)
        sql = "insert into ciub" &
            " select *, '" & Replace(sCedulaNueva, "'", "''") & " ' as cedrucnue" &
            ", " & vgCodUsu & " as usu_cambio" &
            ", '" & sFechaHora & "' as fec_cambio" &
            " From ciu where cedruc = '" & Replace(sCedulaCambia, "'", "''") & "'"
        Call EjecutarCadena(sql)
    End Sub
    ''' <summary>
    ''' Returns niv_aso of the company's coejefis row, or 0 when there is none.
    ''' </summary>
    Function RetornaNivelAsociacion()
        Dim nNivAso As Integer = 0
        sql = "Select niv_aso from coejefis where " & GetEmp() & " "
        RsSql = RetornaTabla(sql)
        If RsSql.Rows.Count > 0 Then nNivAso = RsSql.Rows(0).Item("niv_aso")
        RsSql.Dispose()
        Return nNivAso
    End Function
    ''' <summary>
    ''' A zero id returns "" without querying; otherwise it returns rbr_nombre trimmed.
    ''' </summary>
    Function RetornaNombreRubroRecaudacion(nRbrId As Integer)
        Dim sNombreRetorna As String = ""
        If nRbrId = 0 Then Return sNombreRetorna
        sql = "select rbr_nombre as retorna from rerubros where rbr_codemp = '" & vgEmpresa & "' and rbr_id = " & nRbrId & " "
        sNombreRetorna = RetornaUnValor(sql)
        Return sNombreRetorna.Trim
    End Function
    ''' <summary>
    ''' A zero id returns "" without querying; otherwise it returns the rocargos nombre trimmed.
    ''' </summary>
    Function RetornaNombreCargo(nCrgID As Integer)
        Dim sRetorna As String = ""
        If nCrgID = 0 Then Return sRetorna
        sql = "select nombre as retorna from rocargos where codemp = '" & vgEmpresa & "' and crg_id = " & nCrgID & " "
        sRetorna = RetornaUnValor(sql)
        Return sRetorna.Trim
    End Function

    ''' <summary>
    ''' Returns the trimmed rodatper descrip for the company and cedula; a blank cedula returns ""
    ''' without querying.
    ''' </summary>
    Function RetornaNombreEmpleado(sCedulaRuc As String)
        Dim sNombreRetorna As String = ""
        If sCedulaRuc.Trim.Length = 0 Then Return sNombreRetorna
        sql = "select descrip as retorna from rodatper where codemp = '" & vgEmpresa & "' and cedruc = '" & Replace(sCedulaRuc, "'", "''") & "'"
        sNombreRetorna = RetornaUnValor(sql)
        Return sNombreRetorna.Trim
    End Function
    ''' <summary>
    ''' Returns the trimmed ciu descrip for the company and cedula; a blank cedula returns ""
    ''' without querying.
    ''' </summary>
    Function RetornaNombreCiu(sCedulaRuc As String)
        Dim sNombreRetorna As String = ""
        If sCedulaRuc.Trim.Length = 0 Then Return sNombreRetorna
        sql = "select descrip as retorna from ciu where codemp = '" & vgEmpresa & "' and cedruc = '" & Replace(sCedulaRuc, "'", "''") & "'"
        sNombreRetorna = RetornaUnValor(sql)
        Return sNombreRetorna.Trim
    End Function
    ''' <summary>
    ''' Looks up the coplacta account name in nAnioBusca when it is positive, otherwise in vgAnio;
    ''' the local RsTmp string hides the global of the same name.
    ''' </summary>
    Function RetornaNombreCuentaContable(sCuentaContable As String, Optional ByVal nAnioBusca As Integer = 0)
        Dim nAniBus As Double = vgAnio
        If nAnioBusca > 0 Then nAniBus = nAnioBusca
        sql = "select nom_cue as retorna from coplacta where " &
            "codemp = '" & vgEmpresa & "'" &
            " and anio = " & nAniBus &
            " and cuenta = '" & Replace(Trim(sCuentaContable), "'", "''") & "'"
        Dim RsTmp As String = RetornaUnValor(sql)
        Return RsTmp
    End Function
    ''' <summary>
    ''' Looks up the prplacta budget item name, always in the current year vgAnio.
    ''' </summary>
    Function RetornaNombrePartida(sPartidaPre As String)
        Dim nAnioBusca As Double = vgAnio
        sql = "select nom_cue as retorna from prplacta where " &
            "codemp = '" & vgEmpresa & "'" &
            " and anio = " & nAnioBusca &
            " and cuenta = '" & Replace(Trim(sPartidaPre), "'", "''") & "'"
        Dim RsTmp As String = RetornaUnValor(sql)
        Return RsTmp
    End Function
End Module
