' Shows, for a chosen ledger account, each item's balance grouped by a source code cut out of its
' partida, and sends the same selection to a printed report. On load, NivelFuente finds where that
' code sits inside a partida and the default dates are set. A report-type option then calls
' LlenaCuentas, which fills the account choices and stores the type in TxtQueReporte. BtnEjecutar
' builds the query through RetornaSelect, loads DTableG and writes grouped rows, subtotals and a
' grand total into Grid1; that run enables printing, and any later type or account change disables
' it again.
Imports Npgsql

Public Class Pr_Frm_Reporte_CxC_CxP_Por_FF

    ''' <summary>
    ''' Result of the last query run by LlenaGrid; its saldo column is rewritten there before rows
    ''' are copied to the grid.
    ''' </summary>
    Dim DTableG As DataTable

    Private Sub Pr_Frm_Reporte_CxC_CxP_Por_FF_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' NivelFuente must run before any query, because RetornaSelect reads the substring start
        ' and length it writes into TxtInicio, TxtLongitud and their Ing counterparts.
        Call NivelFuente()
        Me.DttDesde.Value = CStr(vgAnio) + "-01-01"
        Me.DttHasta.Value = FUNCIONES.RetornaFechaReportes(2, 0)
    End Sub

    Private Sub RdbTipo01_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RdbTipo01.CheckedChanged
        Call LlenaCuentas(0)
    End Sub

    Private Sub RdbTipo02_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RdbTipo02.CheckedChanged
        Call LlenaCuentas(1)
    End Sub

    Private Sub RdbTipo03_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RdbTipo03.CheckedChanged
        Call LlenaCuentas(2)
    End Sub

    Private Sub RdbCuenta01_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RdbCuenta01.CheckedChanged
        ' Changing the account makes the shown result stale, so the grid is emptied and printing
        ' stays off until the report is run again.
        Me.TxtNombreCuenta.Text = Bdd.RetornaNombreCuentaContable(Me.RdbCuenta01.Text, 0)
        Me.Grid1.Rows.Clear()
        Me.CmdAceptar.Enabled = False
    End Sub

    Private Sub RdbCuenta02_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RdbCuenta02.CheckedChanged
        Me.TxtNombreCuenta.Text = Bdd.RetornaNombreCuentaContable(Me.RdbCuenta02.Text, 0)
        Me.Grid1.Rows.Clear()
        Me.CmdAceptar.Enabled = False
    End Sub

    Private Sub LlenaCuentas(ByVal nQueCtas As Integer)
        ' TxtQueReporte carries the report type (0, 1 or 2) to RetornaSelect and to the print
        ' parameters in CmdAceptar.
        Me.TxtQueReporte.Text = nQueCtas.ToString()
        RdbCuenta02.Visible = True

        If nQueCtas = 0 Then
            Me.RdbCuenta01.Text = "1.1.2.03"
            Me.RdbCuenta02.Text = "1.1.2.05"
        End If

        If nQueCtas = 1 Then
            Me.RdbCuenta01.Text = "1.2.4.97.07"
            Me.RdbCuenta02.Text = "1.2.4.97.08"
        End If

        If nQueCtas = 2 Then
            ' Type 2 has a single account, so the first option is forced on before the second is
            ' hidden; a hidden but still checked second option would otherwise win in
            ' RetornaSelect, which tests it last.
            Me.RdbCuenta01.Checked = True
            Me.RdbCuenta01.Text = "2.2.4.98.01"
            Me.RdbCuenta02.Text = ""
            RdbCuenta02.Visible = False
        End If

        ' Setting the Text of an option does not raise CheckedChanged, so the account name is
        ' refreshed here for whichever option is already checked.
        If Me.RdbCuenta01.Checked = True Then
            Me.TxtNombreCuenta.Text = Bdd.RetornaNombreCuentaContable(Me.RdbCuenta01.Text, 0)
        End If

        If Me.RdbCuenta02.Checked = True Then
            Me.TxtNombreCuenta.Text = Bdd.RetornaNombreCuentaContable(Me.RdbCuenta02.Text, 0)
        End If

        Me.Grid1.Rows.Clear()
        Me.CmdAceptar.Enabled = False
    End Sub

    Private Sub LlenaNombreCuentas()
    End Sub

    Private Sub ChkFiltarPorFecha_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkFiltarPorFecha.CheckedChanged
        PnlFiltrarFechas.Enabled = ChkFiltarPorFecha.Checked
        ' The start date stays disabled whatever the check box says; only the end date can be
        ' edited, and the query itself reads only DttHasta.
        DttDesde.Enabled = False
    End Sub

    Private Sub BtnEjecutar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEjecutar.Click
        Call LlenaGrid()
    End Sub

    Private Sub LlenaGrid()
        ' The grid is unbound first because rows are added one by one below, which a DataGridView
        ' refuses while a DataSource is set.
        Me.Grid1.DataSource = Nothing
        Dim Fuente As String = ""
        Call AddColumnas(Me.Grid1)
        Call RepresentaNroRegistros(0)

        Dim TotalDeb As Double
        Dim TotalHab As Double

        Dim cFi As String = ""
        Dim cFf As String = ""

        If ChkFiltarPorFecha.Checked = True Then
            cFi = FUNCIONES.FormatoFecha(DttDesde.Value)
            cFf = FUNCIONES.FormatoFecha(DttHasta.Value)

        End If
        ' Val of an empty TxtQueReporte gives 0, so the first report type is used when none has
        ' been picked.
        cad = RetornaSelect(Val(TxtQueReporte.Text))
        Dim pl As Integer = 1
        Dim j As Integer = 0

        DTableG = Bdd.RetornaTabla(cad)

        ' The query returns saldo as 0 and the real balance in saldo_ori. For each row, the first
        ' row with the same cuenta, sig_tip and acu_tip key receives saldo_ori, so a balance
        ' repeated across duplicate rows is counted once and the duplicates keep 0.
        If DTableG.Rows.Count > 0 Then
            For i = 0 To DTableG.Rows.Count - 1
                Dim xClave As String
                xClave = DTableG.Rows(i)("cuenta").ToString().Trim() + DTableG.Rows(i)("sig_tip").ToString.Trim() + DTableG.Rows(i)("acu_tip").ToString.Trim()
                ' The scan stops at j = i at the latest, because a row matches its own key, so j
                ' never runs past the table.
                For j = 0 To DTableG.Rows.Count - 1
                    Dim xClave2 As String
                    xClave2 = DTableG.Rows(j)("cuenta").ToString().Trim() + DTableG.Rows(j)("sig_tip").ToString.Trim() + DTableG.Rows(j)("acu_tip").ToString.Trim()
                    If xClave = xClave2 Then
                        DTableG.Rows(j)("saldo") = DTableG.Rows(j)("saldo_ori")
                        Exit For
                    End If
                Next
                ' When row i duplicates an earlier row j, both providers get a run of asterisks
                ' that grows with each duplicate found; with three rows sharing a key, rows 1 and
                ' 2 get * and ** and row 0 ends with ***.
                If i <> j Then
                    DTableG.Rows(j)("proveedor") = DTableG.Rows(j)("proveedor").ToString().Trim() + "".PadRight(pl, "*")
                    DTableG.Rows(i)("proveedor") = DTableG.Rows(i)("proveedor").ToString().Trim() + "".PadRight(pl, "*")
                    pl = pl + 1
                End If


            Next
        End If


        ' Rows arrive ordered by fuente and partida, so a group is a run of equal fuente values;
        ' TotalDeb is the running group total and TotalHab the grand total, which is never reset.
        If DTableG.Rows.Count > 0 Then
            Dim nPos2 As Integer
            For i = 0 To DTableG.Rows.Count - 1
                If Fuente <> DTableG.Rows(i)("fuente").ToString.Trim Then
                    ' At a source change, a subtotal row is added for the previous group only when
                    ' its running total is zero or more. A group summing below zero gets none here.
                    If i > 0 AndAlso TotalDeb >= 0 Then
                        Dim nPos1 As Integer = Me.Grid1.Rows.Add
                        Me.Grid1.Rows(nPos1).Cells("proveedor").Value = "SUBTOTAL " + Fuente
                        Me.Grid1.Rows(nPos1).Cells("saldo").Value = TotalDeb
                        Call PoneEstiloLinea(nPos1)
                    End If
                    Fuente = DTableG.Rows(i)("fuente").ToString.Trim
                    TotalDeb = 0
                End If
                nPos2 = Me.Grid1.Rows.Add
                Me.Grid1.Rows(nPos2).Cells("partida").Value = DTableG.Rows(i)("partida").ToString.Trim
                Me.Grid1.Rows(nPos2).Cells("fuente").Value = DTableG.Rows(i)("fuente").ToString.Trim
                Me.Grid1.Rows(nPos2).Cells("ruc").Value = DTableG.Rows(i)("ruc").ToString.Trim
                Me.Grid1.Rows(nPos2).Cells("proveedor").Value = DTableG.Rows(i)("proveedor").ToString.Trim
                ' The grid shows the adjusted saldo, so duplicate rows show 0 while the first row
                ' of each key shows the full balance.
                Me.Grid1.Rows(nPos2).Cells("saldo").Value = Double.Parse(DTableG.Rows(i)("saldo").ToString.Trim)
                TotalDeb += Val(DTableG.Rows(i)("saldo"))
                TotalHab += Val(DTableG.Rows(i)("saldo"))
            Next
            ' This closes the last group, using the same >= 0 test as above.
            If TotalDeb >= 0 Then
                Dim nPos1 As Integer = Me.Grid1.Rows.Add
                Me.Grid1.Rows(nPos1).Cells("proveedor").Value = "SUBTOTAL " + Fuente
                Me.Grid1.Rows(nPos1).Cells("saldo").Value = TotalDeb
                Call PoneEstiloLinea(nPos1)
            End If

            ' The grand total sums every data row, including groups whose subtotal line was
            ' skipped.
            Dim nPos As Object
            nPos = Me.Grid1.Rows.Add
            Me.Grid1.Rows(nPos).Cells("partida").Value = ""
            Me.Grid1.Rows(nPos).Cells("fuente").Value = ""
            Me.Grid1.Rows(nPos).Cells("ruc").Value = ""
            Me.Grid1.Rows(nPos).Cells("proveedor").Value = "TOTAL GENERAL"
            Me.Grid1.Rows(nPos).Cells("saldo").Value = TotalHab

            Call PoneEstiloLinea(nPos)

            ' The count shown is that of query rows, not of grid lines, which also hold subtotals
            ' and the total.
            Call RepresentaNroRegistros(DTableG.Rows.Count)

        End If
        ' Headers, widths and formats are applied after the rows exist; each vgHeader entry gives
        ' width, caption and a format code, with N2 for the balance.
        Call InitGrid(Me.Grid1)

    End Sub

    Private Sub InitGrid(ByVal ObjGrid As DataGridView)
        vgHeader = {
               {380, "PARTIDA", "S"},
               {60, "FUENTE", "S"},
               {90, "RUC", "S"},
               {250, "PROVEEDOR", "S"},
               {100, "SALDO", "N2"}}
        Call FUNCIONES.InitGrid(ObjGrid, vgHeader, 7, 0, 0, 0)


    End Sub

    ''' <summary>
    ''' Rebuilds the five unbound columns whose names are the keys used by LlenaGrid and
    ''' PoneEstiloLinea. Sorting is turned off so subtotal and total lines stay after the rows they
    ''' sum.
    ''' </summary>
    Private Sub AddColumnas(ByVal ObjGrid As DataGridView)
        'Formatear el grid
        ObjGrid.Rows.Clear()
        ObjGrid.Columns.Clear()

        'Declaro mis columnas

        Dim codigo As New DataGridViewTextBoxColumn
        codigo.Name = "partida"
        codigo.SortMode = DataGridViewColumnSortMode.NotSortable

        Dim TipoCta As New DataGridViewTextBoxColumn
        TipoCta.Name = "fuente"
        TipoCta.SortMode = DataGridViewColumnSortMode.NotSortable

        Dim nombre As New DataGridViewTextBoxColumn
        nombre.Name = "ruc"
        nombre.SortMode = DataGridViewColumnSortMode.NotSortable

        Dim proveedor As New DataGridViewTextBoxColumn
        proveedor.Name = "proveedor"
        proveedor.SortMode = DataGridViewColumnSortMode.NotSortable

        Dim Saldo As New DataGridViewTextBoxColumn
        Saldo.Name = "saldo"
        Saldo.SortMode = DataGridViewColumnSortMode.NotSortable

        ObjGrid.Columns.Add(codigo)
        ObjGrid.Columns.Add(TipoCta)
        ObjGrid.Columns.Add(nombre)
        ObjGrid.Columns.Add(proveedor)
        ObjGrid.Columns.Add(Saldo)
    End Sub

    ''' <summary>
    ''' Marks a subtotal or total line by giving each of its five cells a bold, blue style built on
    ''' the grid's own font.
    ''' </summary>
    Private Sub PoneEstiloLinea(ByVal nNroLinea As Object)
        Dim Fuente As DataGridViewCellStyle
        Fuente = New DataGridViewCellStyle
        Fuente.Font = New Font(Me.Grid1.Font.Name, Me.Grid1.Font.Size, FontStyle.Bold)
        Fuente.ForeColor = Color.Blue

        Me.Grid1.Rows(nNroLinea).Cells("partida").Style = Fuente
        Me.Grid1.Rows(nNroLinea).Cells("fuente").Style = Fuente
        Me.Grid1.Rows(nNroLinea).Cells("ruc").Style = Fuente
        Me.Grid1.Rows(nNroLinea).Cells("proveedor").Style = Fuente
        Me.Grid1.Rows(nNroLinea).Cells("saldo").Style = Fuente
    End Sub

    ''' <summary>
    ''' Builds the balance query for the chosen type and account. It also copies the chosen account
    ''' into TxtCuenta and enables printing, so CmdAceptar prints the account of the last run.
    ''' </summary>
    Private Function RetornaSelect(ByVal nIndex As Integer)
        Dim FechaCierreAnterior As String

        Dim Cuenta As String

        FechaCierreAnterior = vgAnio & "-12-31"
        ' The balance cut-off passed to balancecomprobacion is the DttHasta date; the year-end
        ' value above is overwritten.
        FechaCierreAnterior = FUNCIONES.FormatoFecha(DttHasta.Value)
        Cuenta = ""

        If Me.RdbCuenta01.Checked = True Then
            Cuenta = Me.RdbCuenta01.Text
        End If

        If Me.RdbCuenta02.Checked = True Then
            Cuenta = Me.RdbCuenta02.Text
        End If
        Me.TxtCuenta.Text = Cuenta
        Me.CmdAceptar.Enabled = True


        ' Start and length pick the source code inside partida with the 1-based SQL substring;
        ' start 4 and length 3 on 01.234.56 give 234. Types 0 and 2 use the identifi 1 positions,
        ' type 1 the identifi 2 ones.
        Dim vlInicio As Double = Val(Me.TxtInicio.Text)
        Dim vlLongitud As Double = Val(Me.TxtLongitud.Text)
        Dim cCta As String = " a.cuenta "

        Dim strSQL As String = ""


        ' Type 0 reads items from coantpro and the debit closing balance fin_deb. The column list
        ' after the alias names and types the function's result columns; LIKE with a trailing %
        ' keeps the account and every code starting with it. Grouping by the first seven columns
        ' collapses repeats, taking the greatest sig_tip and acu_tip of each.
        If nIndex = 0 Then
            strSQL = "select cast(substring(b.partida," & vlInicio & "," & vlLongitud & ") as character(20)) as fuente, b.partida, c.cedruc as ruc, cast(d.descrip as character(200)) as proveedor, " & cCta & " as cuenta,
            cast(0 as numeric(14,2)) as saldo, a.fin_deb as saldo_ori,
            max(b.sig_Tip) as sig_Tip, max(b.acu_tip) as acu_tip from balancecomprobacion('" & vgEmpresa & "'," & vgAnio & ",'" & FechaCierreAnterior & "', 0) as a( ult_cue character(1), niv_cue  integer , nivbal  integer , cuenta character varying(80), cuenta_p character varying(80), nom_cue character varying, ini_deb double precision, ini_cre double precision, flu_deb double precision, flu_cre double precision, sum_deb double precision, sum_cre double precision, fin_deb double precision, fin_cre double precision) left join coantpro b on b.codemp = '" & vgEmpresa & "' and b.anio = " & vgAnio & " and a.cuenta = b.cuenta left join cocabmov c on b.codemp = c.codemp and b.anio = c.anio and b.sig_tip = c.sig_tip and b.acu_tip = c.acu_tip left join ciu d on c.cedruc = d.cedruc where a.ult_cue = 'S' and a.cuenta like '" & Cuenta & "%' group by 1, 2, 3, 4, 5, 6, 7 order by 1, 2 ;"
        End If

        ' Type 1 reads items from codetmov, drops rows with an empty partida and uses the identifi
        ' 2 positions.
        If nIndex = 1 Then
            vlInicio = Val(Me.TxtInicioIng.Text)
            vlLongitud = Val(Me.TxtLongitudIng.Text)

            strSQL = "select cast(substring(b.partida," & vlInicio & "," & vlLongitud & ") as character(20)) as fuente, b.partida, c.cedruc as ruc, cast(d.descrip as character(200)) as proveedor, " & cCta & " as cuenta , 
            cast(0 as numeric(14,2)) as saldo, a.fin_deb as saldo_ori, 
            max(b.sig_Tip) as sig_Tip, max(b.acu_tip) as acu_tip from balancecomprobacion('" & vgEmpresa & "'," & vgAnio & ",'" & FechaCierreAnterior & "', 0) as a( ult_cue character(1), niv_cue  integer , nivbal  integer , cuenta character varying(80), cuenta_p character varying(80), nom_cue character varying, ini_deb double precision, ini_cre double precision, flu_deb double precision, flu_cre double precision, sum_deb double precision, sum_cre double precision, fin_deb double precision, fin_cre double precision) left join codetmov b on b.codemp = '" & vgEmpresa & "' and b.anio = " & vgAnio & " and a.cuenta = b.cuenta left join cocabmov c on b.codemp = c.codemp and b.anio = c.anio and b.sig_tip = c.sig_tip and b.acu_tip = c.acu_tip left join ciu d on c.cedruc = d.cedruc where a.ult_cue = 'S' and b.partida <> '' and a.cuenta like '" & Cuenta & "%' group by 1, 2, 3, 4, 5, 6, 7   order by 1, 2 ;"

        End If

        ' Type 2 returns the credit closing balance fin_cre, and its source code is not cast to a
        ' fixed width.
        If nIndex = 2 Then

            strSQL = "select substring(b.partida," & vlInicio & "," & vlLongitud & ") as fuente, b.partida, c.cedruc as ruc, cast(d.descrip as character(200)) as proveedor, " & cCta & " as cuenta, 
            cast(0 as numeric(14,2))  as saldo, a.fin_cre as saldo_ori, 
            max(b.sig_Tip) as sig_Tip, max(b.acu_tip) as acu_tip from balancecomprobacion('" & vgEmpresa & "'," & vgAnio & ",'" & FechaCierreAnterior & "', 0) as a( ult_cue character(1), niv_cue  integer , nivbal  integer , cuenta character varying(80), cuenta_p character varying(80), nom_cue character varying, ini_deb double precision, ini_cre double precision, flu_deb double precision, flu_cre double precision, sum_deb double precision, sum_cre double precision, fin_deb double precision, fin_cre double precision) left join codetmov b on b.codemp = '" & vgEmpresa & "' and b.anio = " & vgAnio & " and a.cuenta = b.cuenta left join cocabmov c on b.codemp = c.codemp and b.anio = c.anio and b.sig_tip = c.sig_tip and b.acu_tip = c.acu_tip left join ciu d on c.cedruc = d.cedruc where a.ult_cue = 'S' and b.partida <> '' and a.cuenta like '" & Cuenta & "%' group by 1, 2, 3, 4, 5, 6, 7  order by 1, 2 ;"
        End If
        Return strSQL
    End Function

    ''' <summary>
    ''' Finds where the source level sits inside a partida for structures identifi 1 and 2. The
    ''' start is the count of earlier levels, one separator each, plus their total length, plus 1;
    ''' earlier levels of length 2 and 3 give 2 + 5 + 1 = 8.
    ''' </summary>
    Private Sub NivelFuente()
        Dim Dta As New DataTable
        Dim vlLong As Integer = 0
        Dim vlInicio As Integer = 0
        cad = "select  (count(*) + sum(lon_est))  as retorna From prestcta Where " & GetEmp("", 0, 0, "") & " " & _
              "and identifi = 1 " & _
              "and niv_est < ( " & _
              "    select niv_est " & _
              "    From prestcta " & _
              "    Where " & GetEmp("", 0, 0, "") & " " & _
              "    and identifi = 1 " & _
              "    and item_aso = 91 " & _
              ")"

        vlInicio = Val(Bdd.RetornaUnValor(cad)) + 1

        cad = "select lon_est as retorna From prestcta Where " & GetEmp("", 0, 0, "") & " and identifi = 1 and item_aso = 91"
        ' The length is the width of the level whose item_aso is 91, the same level that bounds
        ' the earlier ones above.
        vlLong = Val(Bdd.RetornaUnValor(cad))

        TxtInicio.Text = vlInicio
        TxtLongitud.Text = vlLong

        cad = "select (count(*) + sum(lon_est)) as retorna  From prestcta Where " & GetEmp("", 0, 0, "") & " " & _
              "and identifi = 2 " & _
              "and niv_est < ( " & _
              "    select niv_est " & _
              "    From prestcta " & _
              "    Where " & GetEmp("", 0, 0, "") & " " & _
              "    and identifi = 2 " & _
              "    and item_aso = 91 " & _
              ")"
        vlInicio = Val(Bdd.RetornaUnValor(cad)) + 1

        cad = "select lon_est retorna From prestcta Where " & GetEmp("", 0, 0, "") & " and identifi = 2 and item_aso = 91"
        vlLong = Val(Bdd.RetornaUnValor(cad))

        TxtInicioIng.Text = vlInicio
        TxtLongitudIng.Text = vlLong


    End Sub
    Private Sub CmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAceptar.Click

        Dim FiltroCta As String = Me.TxtCuenta.Text.Trim

        Dim cFi As String = ""
        Dim cFf As String = ""

        If ChkFiltarPorFecha.Checked = True Then
            cFi = FUNCIONES.FormatoFecha(DttDesde.Value)
            cFf = FUNCIONES.FormatoFecha(DttHasta.Value)
        End If
        ' The print request is a #-separated text: a report number, the account, the report type
        ' and the two dates, which stay empty when the date filter is off.
        vgParametrosRep = "242#" & FiltroCta & "#" & Val(TxtQueReporte.Text) & "#" & cFi & "#" & cFf

        FUNCIONES.Imprimir(vgParametrosRep)

    End Sub


End Class
