''' <summary>
''' Lists the collection records for the chosen date, company (vgEmpresa) and user (vgCodUsu),
''' splitting each record's amount into non-summing, cash, document and total columns, and compares
''' the grid total with the cash count reported for that day. Loading the form or pressing
''' CmdEjecutar runs Ejecutar, which reads the day's cash-count state, sets the status label and the
''' print button, then calls LlenaGrid. The status radio buttons call LlenaGrid again with a
''' different state filter. Reporting a cash count opens another form modally and then refreshes
''' everything. Printing sends a '#'-separated parameter string to Funciones.Imprimir.
''' </summary>
Public Class Re_Frm_Informe_Recaudacion
    Private Sub Re_Frm_Informe_Recaudacion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Ejecutar()

    End Sub
    ''' <summary>
    ''' Returns 1 when the day's recuadrecaja row has acu_tip greater than zero, and 0 otherwise. A
    ''' missing row or a null acu_tip also gives 0. Ejecutar passes a Date into the String
    ''' parameter, so it is converted implicitly before formatting.
    ''' </summary>
    Private Function VerficaCajaContabilidada(fFechaBusca As String)
        Dim cFecha As Object

        cFecha = Funciones.FormatoFecha(fFechaBusca)
        Dim idx As Integer = 0
        ' Only the first returned row is read, so several rows for the same day do not change the
        ' result.
        cad = "Select sig_tip, acu_tip 
        From recuadrecaja
        Where ccj_codemp = '" & vgEmpresa & "'
        And cod_usu = " & CStr(vgCodUsu) & "
        And ccj_fecha = '" & cFecha & "'"

        RsTmp = Bdd.RetornaTabla(cad)
        If RsTmp.Rows.Count > 0 Then
            idx = Funciones.Nvl(RsTmp.Rows(0)("acu_tip"), 0)
        End If
        Dim estadoCaja As Integer = 0
        If idx > 0 Then
            estadoCaja = 1
        End If
        Return estadoCaja
    End Function
    Private Sub DateTimePicker1_ValueChanged(sender As Object, e As EventArgs) Handles DttFecha.ValueChanged

    End Sub
    ''' <summary>
    ''' RetornaEstadoCaja's result is written to TxtcajaCerrada and read back with Val, so a
    ''' non-numeric value becomes 0 and is shown as open.
    ''' </summary>
    Private Sub Ejecutar()
        Dim fFechaBusca As Date
        fFechaBusca = DttFecha.Value
        Me.chkyaContabilidada.Checked = IIf(VerficaCajaContabilidada(fFechaBusca) = 0, False, True)
        Me.TxtcajaCerrada.Text = Funciones.RetornaEstadoCaja(fFechaBusca) 'Cerrada = 3

        Dim nCerrada As Double = Val(Me.TxtcajaCerrada.Text)
        ' Resets the label and disables printing on every run, so switching from a closed day to
        ' an open one does not keep the previous closed state.
        lblCajaCerrada.Text = "Caja Abierta"
        lblCajaCerrada.ForeColor = Color.Blue
        CmdAceptar.Enabled = False
        If nCerrada = 3 Then 'esta cerrada la Caja de esa fecha
            Dim bContab As String = ""
            ' For a closed, accounted day the label reads "Caja Cerrada , Contabilizada".
            If Me.chkyaContabilidada.Checked Then bContab = ", Contabilizada"
            lblCajaCerrada.Text = "Caja Cerrada " & bContab
            lblCajaCerrada.ForeColor = Color.DarkRed
            CmdAceptar.Enabled = True
        End If
        ' The grid is refreshed whatever the cash-count state is.
        LlenaGrid()

    End Sub
    Private Sub TxtBuscaPor_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscaPor.TextChanged

    End Sub
    Private Sub CmdEjecutar_Click(sender As Object, e As EventArgs) Handles CmdEjecutar.Click
        Ejecutar()
    End Sub
    ''' <summary>
    ''' Builds each amount column as an SQL expression string. Unless the day's state is 3, all four
    ''' amount columns stay literal zeros and nTotalCaja stays 0, so records are listed with zero
    ''' amounts.
    ''' </summary>
    Private Sub LlenaGrid()
        RepresentaNroRegistros(0)
        Dim Var As String = Trim(UCase(Me.TxtBuscaPor.Text))
        Grid1.DataSource = Nothing
        Dim cFecha As Object = Funciones.FormatoFecha(Me.DttFecha.Value)
        Dim cFactura As Object = Funciones.retorna_cadena_nro_factura("b")
        Dim cEstadoBusqueda As String = ""

        Dim estado_caja As Object = Funciones.RetornaEstadoCaja(cFecha)
        Dim nTotalCaja As Double = 0
        Dim SumanoSuma As String = " CAST(0 as numeric(14,2)) "
        Dim SumaEfectivo As String = " CAST(0 as numeric(14,2)) "
        Dim SumaDocumentos As String = " CAST(0 as numeric(14,2)) "

        Dim SumaTotalDocumentos As String = " CAST(0 as numeric(14,2)) "
        Dim SumaTotalConceptos As String = " CAST(0 as numeric(14,2)) "
        Dim SumaTotal As String = " CAST(0 as numeric(14,2)) "
        If estado_caja = 3 Then
            cad = "SELECT ccj_tot_che + ccj_tot_tar + ccj_tot_tra + ccj_total as retorna
	        FROM recuadrecaja
	        where ccj_codemp = '" & vgEmpresa & "'
	        and cod_usu = " & CStr(vgCodUsu) & "
	        and ccj_fecha = '" & cFecha & "'"
            nTotalCaja = Bdd.RetornaUnValor(cad)

            ' Each detail line's amount: with a VAT rate above zero, base plus base*rate/100 (100
            ' at 12 gives 112); otherwise base plus the non-object and exempt amounts. The sum is
            ' rounded to 2 decimals for each group.
            SumaTotalDocumentos = " (cast(round(sum(case when a.rdd_porcen_iva > 0 then
		        a.rdd_total_siniva + (a.rdd_total_siniva * (a.rdd_porcen_iva / 100))  
	        ELSE
			    a.rdd_total_siniva + a.rdd_valor_noobjiva + a.rdd_valor_exentoiva 
            end),2) as numeric(14,2))) "

            ' When max(rdd_nosuma) is 0 the group's amount counts here; when it is 1 the amount
            ' goes to valor_nosuma instead, so it stays out of the total.
            SumaTotalConceptos = " case when  max(a.rdd_nosuma) = 0 then (cast(round(sum(case when a.rdd_porcen_iva > 0 then
               a.rdd_total_siniva + (a.rdd_total_siniva * (a.rdd_porcen_iva / 100))  
              ELSE
            a.rdd_total_siniva + a.rdd_valor_noobjiva + a.rdd_valor_exentoiva 
                 end),2) as numeric(14,2))) else 0 end "

            SumanoSuma = "case when max(a.rdd_nosuma) = 1 then " & SumaTotalDocumentos & " else 0 end  "
            ' Correlated subquery: the sum of the record's payment-form values, or 0 when it has
            ' none.
            SumaDocumentos = "  ((select case when SUM(fpg_valor) is null then 0 else SUM(fpg_valor) end from reformapago where fpg_codemp = '" & vgEmpresa & "' and rcd_id = a.rcd_id)) "

            ' Cash is the counted total minus documents, so a 112 total with 50 in documents shows
            ' 62 cash.
            SumaEfectivo = " " & SumaTotalConceptos & " -  " & SumaDocumentos & " "

            ' valor excludes non-summing amounts, so they also stay out of the comparison with the
            ' reported total.
            SumaTotal = SumaTotalConceptos
        End If

        ' Approved filters state 3, voided state 6 and typed states below 3. If no button is
        ' checked, no state filter applies. The reported-total and difference controls show only
        ' for approved or unfiltered views.
        Dim bMuestraReportado As Boolean = True
        If Me.RdbAprobadas.Checked Then cEstadoBusqueda = " and b.rcd_estado = 3 "
        If Me.RdbAnuladas.Checked Then
            cEstadoBusqueda = " and b.rcd_estado = 6 "
            bMuestraReportado = False
        End If
        If Me.RdbDigitadas.Checked Then
            cEstadoBusqueda = " and b.rcd_estado < 3 "
            bMuestraReportado = False
        End If
        Label2.Visible = bMuestraReportado
        TxtTotalReportado.Visible = bMuestraReportado
        LblDiferencia.Visible = bMuestraReportado
        TxtDiferencia.Visible = bMuestraReportado
        BtnReportarCaja.Visible = bMuestraReportado

        ' Grouping by positions 2–5 (record id, invoice, id number, client) gives one row per
        ' record. Ordering by 1, 2, 8 uses row number, record id and then cash.
        cad = "select CAST(ROW_NUMBER() OVER (ORDER BY a.rcd_id) as numeric(10))  AS nro_fila, a.rcd_id, 
	    " & cFactura & " as factura, 
	    (CAST(case when c.rucoced = 1 then substring(b.cedruc,1,10) else b.cedruc end as character(13))) as cedruc, 
	    c.descrip  as cliente, 
	    CAST(MAX(d.rbr_nombre) AS CHARACTER(150)) as rbr_nombre, 
	    " & SumanoSuma & " as valor_nosuma,
	    " & SumaEfectivo & " as efectivo,
	    " & SumaDocumentos & " as documentos,
	    " & SumaTotal & " as valor 
	    from rerecauda_det a
	    left join rerecauda b on a.rcd_codemp = b.rcd_codemp and a.rcd_id = b.rcd_id
	    left join ciu c on a.rcd_codemp = c.codemp and b.cedruc = c.cedruc
	    left join rerubros d on a.rcd_codemp = d.rbr_codemp and cast(a.rbr_id as numeric(10)) = d.rbr_id
	    where a.rcd_codemp = '" & vgEmpresa & "' 
	    and b.cod_usu =  " & vgCodUsu & "
	    and b.rcd_fecha = '" & cFecha & "'
	    " & cEstadoBusqueda & "
	    group by  2, 3, 4, 5
	    order by 1, 2, 8;"


        RsSql = Bdd.RetornaTabla(cad)

        ' With no rows, DataSource stays Nothing and the record count stays at the 0 set at the
        ' start.
        If RsSql.Rows.Count > 0 Then
            Grid1.DataSource = RsSql
            RepresentaNroRegistros(RsSql.Rows.Count)
        End If
        ' The grid is formatted even when empty.
        InitGrid(Grid1)

        Dim nSumaNoSuma As Double = 0
        Dim nSumaEfectivo As Double = 0
        Dim nSumaDocumentos As Double = 0
        Dim nSumaTotal As Double = 0
        Dim diferencia As Double
        ' Totals are added up from the grid cells, with nulls taken as 0. Rows with any document
        ' payment are shown in blue.
        For Each Fila As DataGridViewRow In Grid1.Rows
            nSumaNoSuma = nSumaNoSuma + Val(Funciones.Nvl(Fila.Cells.Item("valor_nosuma").Value, 0))
            nSumaEfectivo = nSumaEfectivo + Val(Funciones.Nvl(Fila.Cells.Item("efectivo").Value, 0))
            nSumaDocumentos = nSumaDocumentos + Val(Funciones.Nvl(Fila.Cells.Item("documentos").Value, 0))
            nSumaTotal = nSumaTotal + Val(Funciones.Nvl(Fila.Cells.Item("valor").Value, 0))
            If Val(Funciones.Nvl(Fila.Cells.Item("documentos").Value, 0)) > 0 Then
                Fila.DefaultCellStyle.ForeColor = Color.Blue
            End If

        Next
        TxtTotalNoSuma.Text = Funciones.FormatoNumeroSepara(nSumaNoSuma, 0)
        TxtTotalEfectivo.Text = Funciones.FormatoNumeroSepara(nSumaEfectivo, 0)
        TxtTotalDocumentos.Text = Funciones.FormatoNumeroSepara(nSumaDocumentos, 0)
        TxtTotal.Text = Funciones.FormatoNumeroSepara(nSumaTotal, 0)
        TxtTotalReportado.Text = Funciones.FormatoNumeroSepara(nTotalCaja, 0)

        ' Reported minus grid total: reported 500 against a 520 grid gives -20, labelled FALTANTE,
        ' while a positive value is labelled SOBRANTE.
        diferencia = nTotalCaja - nSumaTotal
        TxtDiferencia.Text = Funciones.FormatoNumeroSepara(diferencia, 0)
        ' Hidden first, overriding the earlier visibility, and shown again only for a nonzero
        ' difference when reported totals are shown.
        TxtDiferencia.Visible = False
        LblDiferencia.Visible = False
        If Not diferencia = 0 And bMuestraReportado Then
            TxtDiferencia.Visible = True
            LblDiferencia.Visible = True
            If diferencia < 0 Then
                LblDiferencia.Text = "FALTANTE"
            Else
                LblDiferencia.Text = "SOBRANTE"
            End If
        End If

    End Sub
    Private Sub InitGrid(ObjGrid As DataGridView)
        ' Each entry is width, caption and format, in the same order as the ten query columns.
        vgHeader = {
                     {0, "ITEM", "N0"} _
                    , {0, "TITULO", "N0"} _
                    , {115, "NRO. FACTURA", "S"} _
                    , {90, "CEDULA", "S"} _
                    , {350, "NOMBRE", "S"} _
                    , {0, "CONCEPTO", "S"} _
                    , {100, "NO SUMA", "N2"} _
                    , {100, "EFECTIVO", "N2"} _
                    , {100, "DOCUMET.", "N2"} _
                    , {100, "TOTAL", "N2"}
                    }
        Call Funciones.InitGrid(ObjGrid, vgHeader, 7, 0, 0, 0)

    End Sub

    ''' <summary>
    ''' CheckedChanged fires on the button being unchecked and on the one being checked, so
    ''' switching filters runs LlenaGrid twice.
    ''' </summary>
    Private Sub RdbAprobadas_CheckedChanged(sender As Object, e As EventArgs) Handles RdbAprobadas.CheckedChanged
        LlenaGrid()
    End Sub

    Private Sub RdbAnuladas_CheckedChanged(sender As Object, e As EventArgs) Handles RdbAnuladas.CheckedChanged
        LlenaGrid()
    End Sub

    Private Sub RdbDigitadas_CheckedChanged(sender As Object, e As EventArgs) Handles RdbDigitadas.CheckedChanged
        LlenaGrid()
    End Sub

    ''' <summary>
    ''' After the modal dialog closes, Ejecutar reloads the state and grid so the new reported total
    ''' appears.
    ''' </summary>
    Private Sub BtnReportarCaja_Click(sender As Object, e As EventArgs) Handles BtnReportarCaja.Click
        Re_Frm_Ingreso_Cuadre_Caja.TxtFecha.Text = Funciones.FormatoFecha(Me.DttFecha.Value)
        Re_Frm_Ingreso_Cuadre_Caja.TxtNombreUsuario.Text = vgNombreUsuario
        Re_Frm_Ingreso_Cuadre_Caja.ShowDialog()
        Ejecutar()

    End Sub
    ''' <summary>
    ''' The state code follows the selected filter: 6 for voided, 2 for typed, otherwise 3.
    ''' </summary>
    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        Dim estado As Integer = 3
        If Me.RdbAnuladas.Checked Then estado = 6
        If Me.RdbDigitadas.Checked Then estado = 2
        ' The parameters are "707#user#date#state", with the date parsed from the picker's text by
        ' CDate.
        vgParametrosRep = "707#" & CStr(vgCodUsu) & "#" & Funciones.FormatoFecha(CDate(Me.DttFecha.Text.Trim)) & "#" & estado
        Funciones.Imprimir(vgParametrosRep)

    End Sub

End Class
