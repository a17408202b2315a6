''' <summary>
''' Manages guarantee records in grgaran: warns about pending alerts, records a guarantee's return,
''' renews a guarantee as a new linked row, and posts its accounting voucher. Every method builds
''' SQL in the shared variable cad and runs it through helpers such as RetornaUnValor, RetornaTabla,
''' EjecutarCadena and Insertar, so each call overwrites whatever cad held before. RenovarGarantia
''' and GeneraCpbte also reuse the shared tables RsSql and RsAdd. Filters by company use vgEmpresa,
''' and voucher rows use vgAnio. GeneraCpbte depends on the private lookups for the voucher type and
''' the provider accounts, and it stops with a message before writing anything if any lookup comes
''' back blank.
''' </summary>
Module Mod_Procesos_Garantias
    ''' <summary>
    ''' Counts the rows in grestado_v and shows a single notice when there is at least one. The
    ''' count is returned so the caller can act on it, and zero means no warnings.
    ''' </summary>
    Public Function GeneraWarning()
        cad = "select count(*) as retorna from grestado_v"
        Dim nCont = RetornaUnValor(cad)
        If nCont > 0 Then Mensajes("Existen Advertencias en el Módulo de Garantías", 0)
        Return nCont
    End Function

    ''' <summary>
    ''' Stamps the return data onto one guarantee of the current company: the returning user, the
    ''' date, the office number, the final adjustment amount, its date and the file. The row is
    ''' updated in place and nothing new is inserted.
    ''' </summary>
    Public Sub DevolverGarantia(nIdGarantia As Decimal,
                                sNroOficio As String,
                                ffechaDevolucion As Date,
                                nGrnAjusteContFin As Double,
                                sGrnFechaAjusteFin As String,
                                sGrnArchivoDev As String)
        ' FormatoFecha turns the date into the text that is placed between quotes in the SQL.
        Dim sFechaDevolucion = FormatoFecha(ffechaDevolucion)
        ' Quotes in the text parameters are doubled so they stay inside their SQL literals. The
        ' office number is also trimmed, while the adjustment date and the file name are not.
        ' Numbers and the user code go in without quotes.
        cad = "update grgaran 
		 set grn_login_dev = " & vgCodUsu & ", 
		 grn_fecha_dev = '" & sFechaDevolucion & "', 
		 grn_nro_oficio_dev = '" & sNroOficio.Trim.Replace("'", "''") & "',
		 grn_ajuste_cont_fin = " & nGrnAjusteContFin & ",
		 grn_fecha_ajuste_fin = '" & Replace(sGrnFechaAjusteFin, "'", "''") & "',
		 grn_archivo_dev = '" & Replace(sGrnArchivoDev, "'", "''") & "'
		 where trim(grn_codemp) = '" & vgEmpresa & "'
		 and grn_id = " & nIdGarantia & " "
        EjecutarCadena(cad, 0)
    End Sub


    ''' <summary>
    ''' Renewal keeps the old row and inserts a new one with a new id that copies most fields. The
    ''' two rows are linked both ways: the new row's grn_renova_a holds the old id, and the old
    ''' row's grn_renova_p is then set to the new id.
    ''' </summary>
    Public Sub RenovarGarantia(nIdGarantia As Decimal, sNroOficio As String, fFechaConsecion As Date, ffechaRenova As Date, nValorGrn As Double, nValorAnticipo As Double, nGrnPoliza As Integer)
        Dim sFechaConcesion = FormatoFecha(fFechaConsecion)
        Dim sFechaRenova = FormatoFecha(ffechaRenova)
        sNroOficio = sNroOficio.ToString.Trim
        Dim nIdGarantiaRenova As Decimal = nIdGarantia
        ' The new id is the table's highest grn_id plus one, read before the insert.
        Dim nId = RetornaSecuencia()
        Dim dGrnFechaRen = RetornaFechaServer(2)
        ' Counts every row that shares the renewed guarantee's number, ignoring case and spaces.
        ' If the original and two earlier renewals exist (3 rows), the new grn_secuen is 4.
        cad = "Select CAST(count(*) As NUMERIC(10)) As retorna 
				From grgaran
				Where UPPER(trim(grn_numero)) =
				(
					Select UPPER(trim(grn_numero))
					From grgaran
		            Where grn_id = " & nIdGarantiaRenova & "
				)"
        Dim nGrnSecuen = Nvl(RetornaUnValor(cad), 0) + 1
        Dim nValor As Double = nValorGrn
        Dim nAnticipo As Double = nValorAnticipo

        Dim nAntPor = 0

        ' The source row must exist for the current company, because Rows(0) is read below without
        ' a check.
        cad = "Select * from grgaran Where trim(grn_codemp) = '" & vgEmpresa & "' and grn_id = " & nIdGarantiaRenova & " "
        RsSql = RetornaTabla(cad)

        ' limit 0 returns an empty table with grgaran's columns, which serves as the template for
        ' the one new row.
        cad = "Select * From grgaran limit 0 "
        RsAdd = RetornaTabla(cad)
        RsAdd.Rows.Add()
        RsAdd.Rows(0)("grn_codemp") = RsSql.Rows(0)("grn_codemp")
        RsAdd.Rows(0)("grn_id") = nId
        RsAdd.Rows(0)("grn_numero") = RsSql.Rows(0)("grn_numero")
        RsAdd.Rows(0)("cedruc") = RsSql.Rows(0)("cedruc")
        RsAdd.Rows(0)("grn_detalle") = RsSql.Rows(0)("grn_detalle")
        RsAdd.Rows(0)("grn_tipo") = RsSql.Rows(0)("grn_tipo")
        RsAdd.Rows(0)("grn_clase") = RsSql.Rows(0)("grn_clase")
        RsAdd.Rows(0)("grn_emisor") = RsSql.Rows(0)("grn_emisor")
        RsAdd.Rows(0)("grn_valor") = nValor
        RsAdd.Rows(0)("grn_anticipo") = nAnticipo
        RsAdd.Rows(0)("grn_fecha_emi") = sFechaConcesion
        RsAdd.Rows(0)("grn_fecha_ven") = sFechaRenova
        ' The new row points back to the guarantee it renews. grn_renova_p is copied unchanged
        ' from the original.
        RsAdd.Rows(0)("grn_renova_a") = RsSql.Rows(0)("grn_id")
        RsAdd.Rows(0)("grn_renova_p") = RsSql.Rows(0)("grn_renova_p")
        RsAdd.Rows(0)("grn_login_ing") = RsSql.Rows(0)("grn_login_ing")
        RsAdd.Rows(0)("grn_fecha_ing") = RsSql.Rows(0)("grn_fecha_ing")
        ' Only the renewal user and the server date are new. The entry and return audit fields
        ' carry over from the original.
        RsAdd.Rows(0)("grn_login_ren") = vgCodUsu
        RsAdd.Rows(0)("grn_fecha_ren") = dGrnFechaRen
        RsAdd.Rows(0)("grn_login_dev") = RsSql.Rows(0)("grn_login_dev")
        RsAdd.Rows(0)("grn_fecha_dev") = RsSql.Rows(0)("grn_fecha_dev")
        RsAdd.Rows(0)("grn_nro_oficio") = sNroOficio
        ' Voucher, import and expiry fields start blank or zero, so the renewal has no accounting
        ' voucher until GeneraCpbte runs for it.
        RsAdd.Rows(0)("grn_sigtip") = ""
        RsAdd.Rows(0)("grn_acutip") = 0
        RsAdd.Rows(0)("grn_nro_oficio_imp") = ""
        RsAdd.Rows(0)("grn_fec_oficio_imp") = ""
        RsAdd.Rows(0)("grn_provincia") = RsSql.Rows(0)("grn_provincia")
        RsAdd.Rows(0)("grn_secuen") = nGrnSecuen
        RsAdd.Rows(0)("grn_porcen_ant") = nAntPor
        RsAdd.Rows(0)("grn_det_vencida") = ""
        RsAdd.Rows(0)("grn_administra") = RsSql.Rows(0)("grn_administra")
        RsAdd.Rows(0)("grn_departa") = RsSql.Rows(0)("grn_departa")
        RsAdd.Rows(0)("grn_fecha_ajuste") = RsSql.Rows(0)("grn_fecha_ajuste")
        RsAdd.Rows(0)("grn_poliza") = nGrnPoliza
        Insertar(RsAdd, "grgaran")

        ' This runs after the insert so the forward link always names a row that already exists.
        cad = "UPDATE grgaran  
		SET grn_renova_p = " & nId & "
		where trim(grn_codemp) = '" & vgEmpresa & "'
		And grn_id = " & nIdGarantiaRenova & " "
        EjecutarCadena(cad, 0)
    End Sub

    ''' <summary>
    ''' Posts a two-line accounting entry for the guarantee's advance. It debits the provider
    ''' account found from the type's debit account and credits the provider account found from the
    ''' type's credit account, then stores the voucher type and number back on the guarantee.
    ''' </summary>
    Public Sub GeneraCpbte(nIdGarantia)
        Dim sigtip = VerificaTipoCpbteGarantias()
        If sigtip.ToString.Trim.Length = 0 Then
            Mensajes("No existe un Tipo para generar los Cpbte. de Garantías, seleccione en Contabilidad/Tipos de Comprobantes", 0)
            Exit Sub
        End If

        ' Tables catalog 123 gives the guarantee type's name and its debit/credit accounts, and
        ' catalog 124 gives the class name. Thanks to the left joins, a missing catalog entry
        ' yields blank accounts, which the checks below catch.
        cad = "SELECT b.descrip as contratista,
		c.descrip as tipo,
		c.cuentadb, c.cuentacr,
		d.descrip as clase,
		a.* 
		FROM grgaran a
		left join ciu b on a.grn_codemp = b.codemp and a.cedruc = b.cedruc
		LEFT JOIN TABLAS C ON a.grn_codemp = c.codemp and c.codtab = 123 and c.codigo > 0 and a.grn_tipo = c.codigo
		LEFT JOIN TABLAS d ON a.grn_codemp = d.codemp and d.codtab = 124 and d.codigo > 0 and a.grn_clase = d.codigo
		where LTRIM(RTRIM(a.grn_codemp)) = '" & vgEmpresa & "'
		and a.grn_id =  " & nIdGarantia & "  "
        RsSql = RetornaTabla(cad)

        Dim grn_fecha_emi = RsSql.Rows(0)("grn_fecha_emi")
        Dim cedruc = RsSql.Rows(0)("cedruc")
        Dim cuentadb = RsSql.Rows(0)("cuentadb").ToString
        Dim cuentacr = RsSql.Rows(0)("cuentacr").ToString
        Dim anticipo = RsSql.Rows(0)("grn_anticipo")
        Dim obr_id = RsSql.Rows(0)("obr_id")                    ' Id de la primera obra, segun la base 
        ' Looks up the provider's own account whose plain digits contain the type's debit account.
        ' This account receives the debit line.
        Dim cuentacr2 = RetornaCuentaContableGR(cedruc, cuentadb)
        If cuentacr2.ToString.Trim.Length = 0 Then
            Mensajes("No existe la Cuenta Contable del Proveedor", 0)
            Exit Sub
        End If

        If cuentadb.ToString.Trim.Length = 0 Then
            Dim mens = "No está definida la cuenta contable débito para el tipo de garantia<<" & RsSql.Rows(0)("tipo") & ">>, verifique por favor en el catalogo 123"
            Mensajes(mens, 0)
            Exit Sub
        End If

        If cuentacr.ToString.Trim.Length = 0 Then
            Dim mens = "No está definida la cuenta contable crédito para el tipo de garantia<<" & RsSql.Rows(0)("tipo") & ">>, verifique por favor en el catalogo 123"
            Mensajes(mens, 0)
            Exit Sub
        End If
        ' The same lookup against the credit account gives the account for the credit line.
        Dim cuentaProveedorCr = RetornaCuentaContableGR(cedruc, cuentacr)
        If cuentaProveedorCr.ToString.Trim.Length = 0 Then
            Mensajes("No existe la Cuenta Contable del Proveedor", 0)
            Exit Sub
        End If

        Dim sigtipCpbteCont = sigtip
        Dim periodo = RetornaEstadoPeriodo(FormatoFecha(grn_fecha_emi))
        ' RetornaEstadoPeriodo gives 0 for a closed period (copercon.estado 2) and the month otherwise.
        If periodo = 0 Then
            Mensajes("Periodo contable Cerrado, verifique por favor", 0)
            Exit Sub
        End If

        ' The user is asked only after every check passes. Response 7 ends here, before the
        ' voucher number is taken or any row is written.
        Dim resp = Mensajes("Desea Generar el Comprobante Contable?", 1)
        If resp = 7 Then Exit Sub
        Dim desCpbte = RsSql.Rows(0)("contratista").ToString.Trim & ", REGISTRO DE GARANTIA DE " & RsSql.Rows(0)("tipo").ToString.Trim & ", " & RsSql.Rows(0)("clase").ToString.Trim & " Nro. " & RsSql.Rows(0)("grn_numero").ToString.Trim & " A PARTIR DEL " & RsSql.Rows(0)("grn_fecha_emi").ToString.Trim & " AL " & RsSql.Rows(0)("grn_fecha_ven").ToString.Trim & " DEL CONTRATO PARA " & RsSql.Rows(0)("GRN_DETALLE").ToString.Trim
        ' The voucher number is taken here, before the header insert, and the same sig_tip/acu_tip
        ' pair keys the header, the detail lines and the update of grgaran.
        Dim acutipCpbteCont = Bdd.GetSecuenciaComprobante(sigtipCpbteCont, 0)
        ' Insertar Cabecera de asiento
        Dim fecha = FormatoFecha(grn_fecha_emi)
        If fecha.ToString.Trim.Length = 0 Then
            Mensajes("Error en la fecha", 0)
            Exit Sub
        End If

        Dim sigtip_fin = sigtipCpbteCont
        ' The header totals both equal the advance, so the entry is balanced. With an advance of
        ' 1500, tot_deb and tot_cre are both 1500.
        Dim val_deb = anticipo
        Dim val_cre = anticipo
        cad = "select * from cocabmov  limit 0 "
        RsAdd = RetornaTabla(cad)
        RsAdd.Rows.Add()
        RsAdd.Rows(0)("codemp") = vgEmpresa
        RsAdd.Rows(0)("anio") = vgAnio
        RsAdd.Rows(0)("sig_tip") = sigtip_fin
        RsAdd.Rows(0)("acu_tip") = acutipCpbteCont
        RsAdd.Rows(0)("ucodemp") = vgEmpresa
        RsAdd.Rows(0)("uanio") = vgAnio
        RsAdd.Rows(0)("des_cab") = desCpbte
        RsAdd.Rows(0)("num_com") = "0"
        RsAdd.Rows(0)("tot_deb") = val_deb
        RsAdd.Rows(0)("tot_cre") = val_cre
        RsAdd.Rows(0)("fec_asi") = fecha
        RsAdd.Rows(0)("cre_por") = vgCodUsu
        RsAdd.Rows(0)("fec_cre") = FormatoFecha(vgFechaServer)
        ' The header is written with estado 2 and the open month from RetornaEstadoPeriodo, and
        ' both detail lines get the same values.
        RsAdd.Rows(0)("estado") = 2
        RsAdd.Rows(0)("periodo") = periodo
        RsAdd.Rows(0)("comprom") = 0
        RsAdd.Rows(0)("cur") = ""
        Bdd.Insertar(RsAdd, "cocabmov")

        ' Clears any detail lines already stored under this voucher key so that only the lines
        ' below remain.
        cad = "delete from codetmov 
		where codemp = '" & vgEmpresa & "' 
		and anio = " & vgAnio & "
		and sig_tip = '" & sigtipCpbteCont.ToString.Replace("'", "''") & "' 
		and acu_tip = " & acutipCpbteCont & " "
        EjecutarCadena(cad, 0)

        Dim val_det = anticipo
        Dim isec_det As Double = 0
        Dim particip = ""

        If cuentacr2.ToString.Trim.Length = 0 Then
            Mensajes("Error al generar el asiento", 0)
            Exit Sub
        End If

        'ANTICIPO
        If val_det > 0 Then
            cad = "select * from codetmov  limit 0 "
            RsAdd = RetornaTabla(cad)
            RsAdd.Rows.Add()
            RsAdd.Rows(0)("codemp") = vgEmpresa
            RsAdd.Rows(0)("anio") = vgAnio
            RsAdd.Rows(0)("sig_tip") = sigtipCpbteCont
            RsAdd.Rows(0)("acu_tip") = acutipCpbteCont
            RsAdd.Rows(0)("sec_det") = 1
            RsAdd.Rows(0)("vcodemp") = vgEmpresa
            RsAdd.Rows(0)("vanio") = vgAnio
            RsAdd.Rows(0)("vsig_tip") = sigtipCpbteCont
            RsAdd.Rows(0)("vacu_tip") = acutipCpbteCont
            RsAdd.Rows(0)("cuenta") = cuentacr2
            RsAdd.Rows(0)("val_deb") = val_det
            RsAdd.Rows(0)("val_cre") = isec_det
            RsAdd.Rows(0)("fec_det") = fecha
            RsAdd.Rows(0)("fechafac") = fecha
            RsAdd.Rows(0)("cod_cli") = cedruc
            RsAdd.Rows(0)("fec_pos") = fecha
            RsAdd.Rows(0)("tip_com") = 1
            RsAdd.Rows(0)("cre_por") = vgCodUsu
            RsAdd.Rows(0)("fec_cre") = vgFechaServer
            RsAdd.Rows(0)("des_det") = desCpbte
            RsAdd.Rows(0)("estado") = 2
            RsAdd.Rows(0)("periodo") = periodo
            RsAdd.Rows(0)("asociac") = 1
            RsAdd.Rows(0)("secuuni") = 1
            RsAdd.Rows(0)("partida") = particip
            RsAdd.Rows(0)("factura") = ""
            Bdd.Insertar(RsAdd, "codetmov")

            ' The shared variables are reassigned for the second line: the account switches to the
            ' provider credit account, and the amounts flip to a debit of 0 and a credit of the
            ' advance.
            cuentacr2 = cuentaProveedorCr
            val_det = 0
            isec_det = anticipo

            cad = "select * from codetmov  limit 0 "
            RsAdd = RetornaTabla(cad)
            RsAdd.Rows.Add()
            RsAdd.Rows(0)("codemp") = vgEmpresa
            RsAdd.Rows(0)("anio") = vgAnio
            RsAdd.Rows(0)("sig_tip") = sigtipCpbteCont
            RsAdd.Rows(0)("acu_tip") = acutipCpbteCont
            RsAdd.Rows(0)("sec_det") = 2
            RsAdd.Rows(0)("vcodemp") = vgEmpresa
            RsAdd.Rows(0)("vanio") = vgAnio
            RsAdd.Rows(0)("vsig_tip") = sigtipCpbteCont
            RsAdd.Rows(0)("vacu_tip") = acutipCpbteCont
            RsAdd.Rows(0)("cuenta") = cuentacr2
            RsAdd.Rows(0)("val_deb") = val_det
            RsAdd.Rows(0)("val_cre") = isec_det
            RsAdd.Rows(0)("fec_det") = fecha
            RsAdd.Rows(0)("fechafac") = fecha
            RsAdd.Rows(0)("cod_cli") = cedruc
            RsAdd.Rows(0)("fec_pos") = fecha
            RsAdd.Rows(0)("tip_com") = 1
            RsAdd.Rows(0)("cre_por") = vgCodUsu
            RsAdd.Rows(0)("fec_cre") = vgFechaServer
            RsAdd.Rows(0)("des_det") = desCpbte
            RsAdd.Rows(0)("estado") = 2
            RsAdd.Rows(0)("periodo") = periodo
            RsAdd.Rows(0)("asociac") = 1
            RsAdd.Rows(0)("secuuni") = 2
            RsAdd.Rows(0)("partida") = particip
            RsAdd.Rows(0)("factura") = ""
            Bdd.Insertar(RsAdd, "codetmov")
        End If

        'UPDATE NUMERO DE SECUENCIA DE COMPROBANTE CONTABLE EN LA BASE DE GRGARAN
        cad = "update grgaran SET grn_sigtip = '" & sigtipCpbteCont.ToString.Replace("'", "''") & "', grn_acutip = " & acutipCpbteCont & "
			where TRIM(grn_codemp) = '" & vgEmpresa & "'
			and grn_id = " & nIdGarantia & "  "
        EjecutarCadena(cad, 0)
        Mensajes("Se generó el comprobante Nro. " & sigtipCpbteCont & "-" & acutipCpbteCont, 0)

    End Sub

    ''' <summary>
    ''' Returns the first value found by RetornaUnValor, or an empty string when none is found.
    ''' </summary>
    Private Function RetornaCuentaContableGR(sCedrucContratista As String, sCtaContableDebCre As String)
        ' Retorna la cuenta contable del proveedor, con respecto de la cuenta débito o crédito definido 
        ' en el catalogo 123
        Dim cuentacr As String = sCtaContableDebCre.Replace(".", "")
        cad = "Select cuenta as retorna 
		From coplacta
        Where Trim(codemp) = '" & vgEmpresa & "'
        And anio = " & vgAnio & "
        And cuenta Like '%" & Replace(sCedrucContratista, "'", "''") & "%'
        And Replace(cuenta,'.','') like '%" & Replace(cuentacr, "'", "''") & "%'"
        Dim valor = RetornaUnValor(cad)
        If valor.ToString.Trim.Length = 0 Then valor = ""
        Return valor
    End Function

    ''' <summary>
    ''' The voucher type is the sig_tip in cotipcom for the current year that has sistema = 1 and
    ''' tpo_cpbte_grn = 1. GeneraCpbte stops if it is blank.
    ''' </summary>
    Private Function VerificaTipoCpbteGarantias()
        ' Verifica si ya existe un tipo definido para la generación de comprobantes de garantías
        cad = "Select sig_tip as retorna From cotipcom Where anio = " & vgAnio & " And sistema = 1 and tpo_cpbte_grn = 1"
        Dim sigtip = RetornaUnValor(cad)
        Return sigtip
    End Function

    ''' <summary>
    ''' The next id is the highest grn_id across all companies plus one. An empty table gives
    ''' Nvl(null, 0) + 1 = 1, and a highest id of 41 gives 42.
    ''' </summary>
    Private Function RetornaSecuencia()
        cad = "Select CAST(max(grn_id) As numeric(14)) As retorna From grgaran "
        Dim nId = RetornaUnValor(cad)
        nId = Nvl(nId, 0) + 1
        Return nId
    End Function

End Module
