''' <summary>
''' Lists accounting movement headers from cocabmov in a grid, filtered by type, number, voucher,
''' status, date range, description, process number and beneficiary ID. Load fills the type combo
''' and sets the default dates. Each activation either enables the type combo, setting a default
''' type if none was given, or, when a beneficiary ID is present, sets the start date once; it then
''' rebuilds the grid. LlenaGrid builds SQL filter fragments from the controls, runs the query and
''' calls InitGrid to format the columns. Changing the type combo, the number box or ChkLimite50
''' runs the search again.
''' </summary>
Public Class CoFrmMovimientosContablesBuscar

    ''' <summary>
    ''' Set after the first activation with a beneficiary ID, so later activations keep a start date
    ''' the user has since changed.
    ''' </summary>
    Private FechaIniAsignada As Boolean

    Private Sub CoFrmMovimientosContablesBuscar_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated

        ' The type combo is enabled when no type was preset or ChkHabilitaTipo allows changing it;
        ' otherwise the preset type stays fixed.
        If TxtSigTip.Text.Trim.Length = 0 Or ChkHabilitaTipo.Checked Then
            If TxtSigTip.Text.Trim.Length = 0 Then TxtSigTip.Text = Trim(Funciones.RetornaSigTip(1))
            CmbSigTip.Enabled = True
        Else
            'Caso contrario proviene de reportes de cuentas por cobrar
            If TxtCedulaBeneficiario.Text.Trim.Length > 0 Then
                If Not FechaIniAsignada Then
                    DtmIni.Value = Funciones.RetornaFechaReportes(1, 0)
                    FechaIniAsignada = True
                End If
                LblRuta.Visible = True
            End If
        End If
        ' The label names the year one less than vgAnio.
        ChkAniosAnteriores.Text = "Ver Datos del Año " & VariablesGlobales.vgAnio - 1
        LlenaGrid()

    End Sub

    Private Sub CoFrmMovimientosContablesBuscar_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        LlenaComboTipo()
        DtmIni.Value = Funciones.RetornaFechaReportes(3, 1)
        DtmFin.Value = Funciones.RetornaFechaReportes(2, 0)

        Funciones.CargarCombos(CmbEstado, 2, 0, "", 1, 0)

    End Sub

    Private Sub LlenaComboTipo()

        ' group by 1 returns each distinct sig_tip once, for the current company filter, sorted.
        sql = "select sig_tip
        from cocabmov
        where " & GetEmp("", 0, 0, "") & "
        group by 1
        order by 1"
        RsSql = RetornaTabla(sql)
        CmbSigTip.DataSource = RsSql
        CmbSigTip.ValueMember = "sig_tip"
        CmbSigTip.DisplayMember = "sig_tip"
        ' Assigning the source and the text can raise SelectedValueChanged, which starts a search.
        CmbSigTip.Text = TxtSigTip.Text

    End Sub

    Private Sub CmbSigTip_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbSigTip.SelectedIndexChanged

    End Sub

    Private Sub LlenaGrid()

        Try

            Dim sigtipo As String
            Dim acutipo, comprob, estado, fini, ffin, proceso, descrip, limite, cedbene As String
            Dim AnioAnterior As Integer
            Dim consulta As String

            Grid1.Visible = False
            RepresentaNroRegistros(0)

            ' If no value is selected, the Trim below throws and the catch block only shows the
            ' grid again.
            sigtipo = CmbSigTip.SelectedValue

            ' Quotes are doubled so typed text stays inside the SQL literal; the same is done for
            ' the other text filters.
            If sigtipo.Trim.Length > 0 Then sigtipo = " and a.sig_tip = '" & sigtipo.Replace("'", "''") & "' " Else sigtipo = ""

            acutipo = ""
            ' Val of non-numeric text is 0, which adds no filter; "15" adds acu_tip = 15.
            If Val(TxtAcuTip.Text) <> 0 Then acutipo = " and a.acu_tip = " & Val(TxtAcuTip.Text) & " "

            'Comprobante
            comprob = ""
            ' Matches the text anywhere in the voucher number, while the description filter below
            ' is a case-insensitive prefix match.
            If TxtComprobante.Text.Trim.Length > 0 Then comprob = " and a.num_com like '%" & TxtComprobante.Text.Trim.Replace("'", "''") & "%' "

            'Estado
            estado = ""
            Dim vlr
            ' A nonzero TxtEstado overrides the combo; a combo value of 0 leaves all states.
            If Val(TxtEstado.Text) = 0 Then
                vlr = CmbEstado.SelectedValue
                If vlr > 0 Then estado = " and a.estado = " & vlr & " "
            Else
                estado = " and a.estado = " & Val(TxtEstado.Text) & " "
            End If

            'Fechas
            fini = " and a.fec_asi between '" & FormatoFecha(DtmIni.Value) & "' and '" & FormatoFecha(DtmFin.Value) & "' "

            'Descripcion
            descrip = ""
            If TxtDescripcion.Text.Trim.Length > 0 Then descrip = " and upper(a.des_cab) like '" & TxtDescripcion.Text.Trim.ToUpper.Replace("'", "''") & "%' "
            'Nro proceso
            proceso = ""
            If TxtNroProceso.Text.Trim.Length > 0 Then proceso = " and a.nroproceso like '%" & TxtNroProceso.Text.Trim.Replace("'", "''") & "%' "

            ' Returns at most 500 rows unless ChkVerTodos is checked.
            limite = " limit 500 "
            If ChkVerTodos.Checked Then limite = ""

            'Muestra movimientos desde el Ingreso del RUC Si Existe
            cedbene = ""

            If TxtCedulaBeneficiario.Text.Trim.Length > 0 Then

                ' Also drops movements whose type and number, concatenated as in 'CE' and 15
                ' giving 'CE15', appear in coticket for the same beneficiary.
                cedbene = " and a.cedruc = '" & Trim(TxtCedulaBeneficiario.Text).Replace("'", "''") & "' " &
                    " and a.sig_tip||a.acu_tip not in(select tkt_sig_tip||tkt_acu_tip from coticket where " & GetEmp("", 0, 0, "") & " and cedruc = '" & TxtCedulaBeneficiario.Text.Trim.Replace("'", "''") & "')"
            End If

            'Ver Datos del Año Anterior
            AnioAnterior = 0
            If ChkAniosAnteriores.Checked Then
                ' Stays 0 when unchecked; the value is passed to GetEmp.
                AnioAnterior = CInt(Val(TxtAnioAnterior.Text))
            End If

            consulta = ""
            If ChkBuscaMCRecaudacion.Checked Then
                ' Keeps only movements whose concatenated type and number appear in recuadrecaja
                ' with a positive number.
                consulta = " and a.sig_tip||a.acu_tip in(select cast(sig_tip||acu_tip as character(20)) as movimiento From recuadrecaja Where acu_tip > 0) "
            End If

            Grid1.DataSource = Nothing
            sql = "Select a.sig_tip||' '||a.acu_tip as docum, a.num_com, b.descrip as n_estado, 
        a.fec_asi, a.des_cab, a.tot_cre,  a.tot_deb, a.nroproceso, a.acu_tip
        from cocabmov a  
        left join tablas b on a.codemp = b.codemp and b.codtab = 2 and b.codigo > 0  and a.estado = b.codigo  
        where  " & GetEmp("a", 0, AnioAnterior, "") & " " & sigtipo & fini & acutipo & comprob & estado & descrip & proceso & cedbene & consulta &
        "order by a.sig_tip, a.acu_tip desc " & limite
            RsSql = RetornaTabla(sql)
            ' With zero rows the grid stays empty and CmdAceptar keeps its previous state.
            If RsSql.Rows.Count > 0 Then
                Grid1.DataSource = RsSql
                CmdAceptar.Enabled = True
                RepresentaNroRegistros(RsSql.Rows.Count)
            End If
            InitGrid(Grid1)
            Grid1.Visible = True

        Catch ex As Exception
            Grid1.Visible = True


        End Try


    End Sub
    Private Sub InitGrid(ObjGrid As DataGridView)

        ' One row per query column, in select order: width, header and an S or N type; ACU_TIP
        ' gets width 0.
        vgHeader = {{70, "DOCUM.", "S"},
                        {80, "COMPROM.", "S"},
                        {80, "ESTADO", "S"},
                        {70, "FECHA", "S"},
                        {380, "DESCRIPCION", "S"},
                        {90, "VALOR", "N"},
                        {90, "DEVENGADO", "N"},
                        {90, "# PROCESO", "S"},
                        {0, "ACU_TIP", "N"}}
        Funciones.InitGrid(ObjGrid, vgHeader, 0, 0, 0, 0)

    End Sub

    Private Sub ChkLimite50_CheckedChanged(sender As Object, e As EventArgs) Handles ChkLimite50.CheckedChanged

        LlenaGrid()

    End Sub

    Private Sub TxtAcuTip_TextChanged(sender As Object, e As EventArgs) Handles TxtAcuTip.TextChanged

        LlenaGrid()

    End Sub

    Private Sub CmbSigTip_SelectedValueChanged(sender As Object, e As EventArgs) Handles CmbSigTip.SelectedValueChanged

        TxtAcuTip.Select()
        ' SelectedIndex is -1 when nothing is selected, so no search runs then; focus moves to the
        ' number box either way.
        If Val(CmbSigTip.SelectedIndex) >= 0 Then LlenaGrid()

    End Sub
End Class
