Imports System.Drawing.Printing

Imports iTextSharp.text.pdf
Imports iTextSharp.text
Partial Public Class Re_Frm_Facturar
	Inherits FrmClase

	''' <summary>
	''' Runs only while CmdSalir is disabled. Double-clicking a cell in the CANTIDAD column asks for
	''' a new quantity. It rewrites that detail row's totals in the database, mirrors the change
	''' into the bound row and recomputes the header totals.
	''' </summary>
	Private Sub Grid1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.CellDoubleClick
		If CmdSalir.Enabled = True Then Exit Sub
		Dim nIdRecauda = CDbl(Val(TxtPk.Text))
		Dim nRbr_id As String = Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("rbr_id").ToString.Trim
		Dim nCantidad As Double = CDbl(Val(Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("rdd_cantidad").ToString))
		Dim nVUnit As Double = Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("rdd_valor_uni")
		' The column is chosen by its header text, so renaming the CANTIDAD header would stop this
		' branch from running.
		Dim cCampo As String = Grid1.Columns(e.ColumnIndex).HeaderText
		If cCampo = "CANTIDAD" Then
			' Val reads only a leading number with "." as the decimal separator. Cancel, an empty
			' answer or text gives 0, which the next check rejects.
			Dim nNuevoValor As Double = Val(InputBox("PRIRATIXProcv V2", "Digite la Cantidad", nCantidad))
			If nNuevoValor <= 0 Then
				Mensajes("Debe Ingresar una cantidad válida", 0)
				Exit Sub
			End If
			' Invariant culture keeps "." in the SQL literal whatever the regional settings. For
			' example, 2.5 becomes "2.5" and not "2,5", which the statement would read as two
			' values.
			Dim sNuevoValor As String = nNuevoValor.ToString(System.Globalization.CultureInfo.InvariantCulture)

			' The three updates are split by the rdd_noobjiva and rdd_exentoiva flags, so each row
			' matches at most one of them. Each update puts unit price times quantity into the
			' column of its own kind and zeroes the other two. rdd_total_pagar adds VAT when
			' rdd_porcen_iva is not 0. Example: unit 10, quantity 3, VAT 12 gives 30 * 1.12 =
			' 33.60.
			cad = "update  rerecauda_det set rdd_cantidad = " & sNuevoValor & ", rdd_valor_noobjiva = 0, rdd_valor_exentoiva = 0, rdd_total_siniva = rdd_valor_uni * " & sNuevoValor & ", 
	        rdd_total_pagar =  case when rdd_porcen_iva = 0 then rdd_valor_uni * " & sNuevoValor & " else (rdd_valor_uni * " & sNuevoValor & ") * ((rdd_porcen_iva/100) + 1) end 
	        where rcd_codemp = '" & vgEmpresa & "'
	        and rdd_noobjiva = 0
	        and rdd_exentoiva = 0
	        and rcd_id = " & nIdRecauda & "
	        and rbr_id = " & nRbr_id & " "
			EjecutarCadena(cad, 0)

			' Rows marked "no objeto" (noobjiva 1, exentoiva 0) store the amount in
			' rdd_valor_noobjiva.
			cad = "update rerecauda_det set rdd_cantidad = " & sNuevoValor & ", rdd_total_siniva  = 0, rdd_valor_exentoiva = 0, rdd_valor_noobjiva = rdd_valor_uni * " & sNuevoValor & ", 
	        rdd_total_pagar =  case when rdd_porcen_iva = 0 then rdd_valor_uni * " & sNuevoValor & " else (rdd_valor_uni * " & sNuevoValor & ") * ((rdd_porcen_iva/100) + 1) end 
	        where rcd_codemp = '" & vgEmpresa & "'
	        and rdd_noobjiva = 1
	        and rdd_exentoiva = 0
	        and rcd_id = " & nIdRecauda & "
	        and rbr_id = " & nRbr_id & " "
			EjecutarCadena(cad, 0)


			' Exempt rows (noobjiva 0, exentoiva 1) store the amount in rdd_valor_exentoiva.
			cad = "update rerecauda_det set rdd_cantidad = " & sNuevoValor & ", rdd_total_siniva  = 0, rdd_valor_noobjiva  = 0, rdd_valor_exentoiva = rdd_valor_uni * " & sNuevoValor & ", 
	        rdd_total_pagar =  case when rdd_porcen_iva = 0 then rdd_valor_uni * " & sNuevoValor & " else (rdd_valor_uni * " & sNuevoValor & ") * ((rdd_porcen_iva/100) + 1) end 
	        where rcd_codemp = '" & vgEmpresa & "'
	        and rdd_noobjiva = 0
	        and rdd_exentoiva = 1
	        and rcd_id = " & nIdRecauda & "
	        and rbr_id = " & nRbr_id & " "
			EjecutarCadena(cad, 0)
			' Only quantity and rdd_total_siniva are copied into the bound row, so the grid shows
			' the change without a reload. The other columns keep their loaded values until the
			' grid is refilled.
			Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("rdd_cantidad") = nNuevoValor
			Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("rdd_total_siniva") = nNuevoValor * nVUnit

			Grid1.Refresh()

			' ActualizaTotales sums again from the database, so the header totals pick up the
			' updated row.
			ActualizaTotales()
		End If
	End Sub


	Private Sub Grid1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.CellContentClick

	End Sub

	''' <summary>
	''' Needs a saved invoice key. The payment form gets the key and, once it closes, the cash and
	''' document split is recomputed.
	''' </summary>
	Private Sub BtnFormaPago_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFormaPago.Click
		If Val(TxtPk.Text) = 0 Then Exit Sub
		Re_Frm_FormasDePago.TxtRcdId.Text = TxtPk.Text
		Re_Frm_FormasDePago.ShowDialog()
		RepresentaFormaPago()
	End Sub

	Private Sub RepresentaFormaPago()
		' Adds up the detail totals and, in a subquery, the payment amounts cast to vgDecimales
		' decimals. Each sum is null when there are no rows, which Nvl turns into 0.
		cad = "select sum(rdd_total_pagar) as recaudacion ,  
	    (
            select CAST(sum(fpg_valor) as numeric(14," & vgDecimales & ")) as valor 
            from reformapago 
            where rcd_id = " & Val(TxtPk.Text) & "
        ) as forma_pago 
	    from rerecauda_det a
	    where a.rcd_id = " & Val(TxtPk.Text) & ";"
		RsTmp = RetornaTabla(cad)

		Dim nTotFac = Nvl(RsTmp.Rows(0)("recaudacion"), 0)
		Dim nFormasP = Nvl(RsTmp.Rows(0)("forma_pago"), 0)

		PnlEfecDocum.Visible = False
		' The split is shown only when payment forms exist, and cash is the total minus the
		' documented amount. Example: total 100 and forms 30 show 70 cash and 30 in documents.
		' VerificaEstado reads this panel's visibility, so this method should run before it.
		If nFormasP > 0 Then
			TxtTotalEfect.Text = FormatoNumeroSepara(nTotFac - nFormasP, 0)
			TxtTotalDocum.Text = FormatoNumeroSepara(nFormasP, 0)
			PnlEfecDocum.Visible = True
		End If
	End Sub

	''' <summary>
	''' Sets the buttons from the state in TxtEstado and does nothing when CmdSalir is disabled.
	''' State 3 locks editing and enables printing and XML. State 6 disables almost everything.
	''' </summary>
	Private Sub VerificaEstado()
		If CmdSalir.Enabled = False Then Exit Sub
		CmdAprobar.Enabled = True
		CmdDesaprobar.Visible = False
		Dim nEstadoRcd As Double = Val(TxtEstado.Text)
		BtnFormaPago.Enabled = True
		CmdImprimir.Enabled = False
		Dim bOpc As Boolean = True
		If nEstadoRcd = 3 Then
			CmdImprimir.Enabled = True
			bOpc = False
			' In state 3 the payment forms can still be opened only if some were already recorded.
			If PnlEfecDocum.Visible = False Then BtnFormaPago.Enabled = False
		End If
		CmdEditar.Enabled = bOpc
		CmdEliminar.Enabled = bOpc
		BtnRegisDireccion.Enabled = bOpc
		BtnRegisObraServi.Enabled = bOpc
		' The XML button is visible exactly when editing is locked.
		BtnGenerarXML.Visible = Not (bOpc)
		CmdAprobar.Visible = bOpc
		CmdDesaprobar.Visible = False
		' Unapproving is offered only for state 3 when the cash status for the invoice date is
		' below 3. Aprobar treats 3 as a closed cash box.
		If RetornaEstadoCaja(Dttrcd_fecha.Value) < 3 And nEstadoRcd = 3 Then
			CmdDesaprobar.Visible = True
		End If

		' This block runs last, so for state 6 it overrides everything set above.
		If nEstadoRcd = 6 Then
			CmdImprimir.Enabled = False
			CmdEditar.Enabled = False
			CmdAprobar.Enabled = False
			CmdDesaprobar.Visible = False
			CmdEliminar.Enabled = False
			BtnRegisDireccion.Enabled = False
			BtnRegisObraServi.Enabled = False
			If PnlEfecDocum.Visible = False Then BtnFormaPago.Enabled = False
		End If
	End Sub

	''' <summary>
	''' Both boxes are cleared and hidden first, so an invoice without this data shows nothing left
	''' over from a previous invoice.
	''' </summary>
	Private Sub RepresentaDireccion()
		Dim nIdRecauda As Double = Val(TxtPk.Text)
		Dim cDireccion As String = ""
		TxtDireccionFact.Text = ""
		TxtObraServicio.Text = ""

		TxtDireccionFact.Visible = False
		TxtObraServicio.Visible = False
		' Left joins on siprocan turn canton and parish codes into names. A code with no match
		' gives null, and ToString turns that into an empty string.
		cad = "select b.nombre as rcd_canton, c.nombre as rcd_parroquia, a.rcd_direccion, a.rcd_sector, a.rcd_lote,
        a.rcd_obra_servicio, a.rcd_nro_cp
	    from rerecauda a
	    left join siprocan b on a.rcd_canton = b.codigo
	    left join siprocan c on a.rcd_parroquia = c.codigo
	    where rcd_id = " & nIdRecauda & " "
		RsTmp = RetornaTabla(cad)
		If RsTmp.Rows.Count = 0 Then Exit Sub
		cDireccion = ""
		' The address block appears only when a canton name is found. The other address fields are
		' not checked.
		If RsTmp.Rows(0)("rcd_canton").ToString.Trim.Length > 0 Then
			cDireccion = cDireccion & "CANTON: " & RsTmp.Rows(0)("rcd_canton").ToString.Trim & vbCrLf
			cDireccion = cDireccion & "PARROQUIA: " & RsTmp.Rows(0)("rcd_parroquia").ToString.Trim & vbCrLf
			cDireccion = cDireccion & "DIRECCION: " & RsTmp.Rows(0)("rcd_direccion").ToString.Trim & vbCrLf
			cDireccion = cDireccion & "SECTOR: " & RsTmp.Rows(0)("rcd_sector").ToString.Trim & vbCrLf
			cDireccion = cDireccion & "LOTE: " & RsTmp.Rows(0)("rcd_lote").ToString.Trim
			TxtDireccionFact.Text = cDireccion
			TxtDireccionFact.Visible = True
		End If
		cDireccion = ""
		' The work/service block depends only on rcd_obra_servicio being non-empty.
		If RsTmp.Rows(0)("rcd_obra_servicio").ToString.Trim.Length > 0 Then
			cDireccion = cDireccion & "OBRA/SERVICIO: " & RsTmp.Rows(0)("rcd_obra_servicio").ToString.Trim & vbCrLf
			cDireccion = cDireccion & "CP Nro.: " & RsTmp.Rows(0)("rcd_nro_cp").ToString.Trim
			TxtObraServicio.Text = cDireccion
			TxtObraServicio.Visible = True
		End If
	End Sub

	''' <summary>
	''' The same query fills both boxes, so RepresentaDireccion is called again after the dialog
	''' closes.
	''' </summary>
	Private Sub BtnRegisDireccion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRegisDireccion.Click
		If Val(TxtPk.Text) = 0 Then Exit Sub
		Re_Frm_Registro_Direccion.TxtRcd_id.Text = TxtPk.Text
		Re_Frm_Registro_Direccion.ShowDialog()
		RepresentaDireccion()
	End Sub

	''' <summary>
	''' The same reload follows this dialog, since the query fills both boxes.
	''' </summary>
	Private Sub BtnRegisObraServi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRegisObraServi.Click
		If Val(TxtPk.Text) = 0 Then Exit Sub
		Re_Frm_Registro_Obra_Servicio.TxtRcd_id.Text = TxtPk.Text
		Re_Frm_Registro_Obra_Servicio.ShowDialog()
		RepresentaDireccion()
	End Sub

	Private Sub Label9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label9.Click

	End Sub

	''' <summary>
	''' Unlocks the discount box for typing, only while CmdSalir is disabled.
	''' </summary>
	Private Sub Label9_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label9.DoubleClick
		If CmdSalir.Enabled = True Then Exit Sub
		' While it is typed the box holds only the user's discount; ActualizaTotales adds the rows' part back.
		Txtrcd_Descuento.Text = Val(Replace(Txtrcd_Descuento.Text, ",", "")) - nDescuentoFilas
		' Setting nDescuentoFilas to zero makes ActualizaTotales take the typed value as it
		' stands. Example: the box holds 15, 11 of it from rows, so it shows 4. The user types 6,
		' and ActualizaTotales shows 6 + 11 = 17.
		nDescuentoFilas = 0
		Txtrcd_Descuento.ReadOnly = False
		Txtrcd_Descuento.Select()
	End Sub

	''' <summary>
	''' Commas are dropped as thousands separators. A discount below 0 or above the subtotal
	''' (TxtRcd_valor_def) is reset to "0" and the box stays editable. For example, 60 is rejected
	''' against a subtotal of 50.
	''' </summary>
	Private Sub Txtrcd_Descuento_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txtrcd_Descuento.Leave
		If CmdSalir.Enabled = True Then Exit Sub
		Dim nValDef As Double = Val(Replace(TxtRcd_valor_def.Text, ",", ""))
		Dim nDesc As Double = Val(Replace(Txtrcd_Descuento.Text, ",", ""))
		If nDesc > nValDef Or nDesc < 0 Then
			Mensajes("El descuento ingresado no es válido", 0)
			Txtrcd_Descuento.Text = "0"
		Else
			Txtrcd_Descuento.ReadOnly = True
			ActualizaTotales()
		End If
	End Sub

	Private Sub Txtrcd_Descuento_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txtrcd_Descuento.TextChanged

	End Sub

	Private Sub Aprobar()
		' Stops only when both the key and the ID text are empty.
		If TxtPk.Text.Trim.Length = 0 And Txtcedruc.Text.Length = 0 Then Exit Sub
		If Grid1.Rows.Count = 0 Then
			Mensajes("No hay datos en el detalle de la factura, no se puede aprobar", 0)
		Else
			Dim dFecha As Date = Dttrcd_fecha.Value
			Dim nEstadoCaja = RetornaEstadoCaja(dFecha)
			Dim nEstado As Integer = 3
			Dim cTexto = "Aprobar"

			' A cash status of 3 for the invoice date blocks approval.
			If nEstadoCaja = 3 Then
				Mensajes("Caja Cerrada, no puede " & cTexto, 0)
			Else
				' 7 is the No answer of the confirmation.
				If Mensajes("Desea Aprobar el Registro?", 1) = 7 Then Exit Sub

				Dim nIdRecauda = CDbl(Val(TxtPk.Text))
				' The XML is generated and the annex is written before the state changes.
				' Pasa_anexo gets state 3, so its state-6 guard never stops it here.
				Mdl_Genera_XML_Factura.GeneraXMLFactura(nIdRecauda, 0)
				Pasa_anexo(nIdRecauda, nEstado)

				' With a plate, the vehicle record stores the payment year and the invoice number
				' as establishment, point and a nine-digit number, for example
				' "001-001-000000045".
				If TxtPlaca.Text.Trim.Length > 0 Then
					Dim nAnioPago As Integer = Dttrcd_fecha.Value.Year()
					Dim nUltFactura As String = Txtrcd_establecimiento.Text.Trim & "-" & Txtrcd_puntoemision.Text.Trim & "-" & Txtrcd_nro_factura.Text.Trim.PadLeft(9, "0"c)

					cad = "update revehiculos set vhc_ult_anio_pago = " & nAnioPago & ", vhc_ult_factura = '" & nUltFactura.Replace("'", "''") & "' 
            where vhc_placa = '" & TxtPlaca.Text.Trim().Replace("'", "''") & "' "
					EjecutarCadena(cad, 0)
				End If

				' Setting state 3 comes last, and the header is redisplayed from the database
				' afterwards.
				cad = "Update rerecauda SET rcd_estado = " & nEstado & "  
        where rcd_codemp = '" & vgEmpresa & "'
        And rcd_id =  " & nIdRecauda & " "
				EjecutarCadena(cad, 0)
				representa_datos_Cabecera(nIdRecauda)
			End If
		End If
	End Sub

	''' <summary>
	''' Keeps one srdetmovv row per invoice, creating it the first time and overwriting its fields
	''' on every call. State 6 skips it.
	''' </summary>
	Private Sub Pasa_anexo(ByVal nIdRecauda As Decimal, ByVal nEstadoAsig As Long)
		If nEstadoAsig = 6 Then Exit Sub
		Dim RsDetMov As DataTable
		Dim nSecuen As Integer = 0
		Dim nOpc As Integer = 0
		' Counts detail rows whose rubro has rbr_nosuma = 1. Any such row changes formapago from
		' "01" to "20".
		cad = "Select count(*) As retorna 
        From rerecauda_det 
        Where rcd_id = " & nIdRecauda & " 
        And rbr_id In(Select rbr_id From rerubros Where rbr_nosuma = 1)"
		Dim nCuantosRubs As Object = RetornaUnValor(cad)

		' Requires the header row to exist, because Rows(0) is read below without a check.
		cad = "Select b.rucoced, a.* 
        From rerecauda a 
        Left Join ciu b on a.rcd_codemp = b.codemp And a.cedruc = b.cedruc 
        where a.rcd_codemp = '" & vgEmpresa & "' 
        And a.rcd_id = " & nIdRecauda & " "
		Dim RsRecauda As DataTable = RetornaTabla(cad)

		' The year and month of the invoice date choose the period in which the sequence is
		' numbered.
		Dim nAnio As Integer = Date.Parse(RsRecauda.Rows(0)("rcd_fecha")).Year()
		Dim nMes As Integer = Date.Parse(RsRecauda.Rows(0)("rcd_fecha")).Month()
		' Later cut with Substring(0,3) and Substring(4,3), so both parts must be exactly three
		' characters.
		Dim cEstabPtoEmi As String = RsRecauda.Rows(0)("rcd_establecimiento") & "-" & RsRecauda.Rows(0)("rcd_puntoemision")
		Dim nValBsTar0 As Object = RsRecauda.Rows(0)("rcd_valor_siniva")
		Dim nValBsTar12 As Object = RsRecauda.Rows(0)("rcd_valor_coniva")
		Dim cNomXML As Object = RsRecauda.Rows(0)("nombre_xml")
		Dim cFormasP As String = "01"
		If nCuantosRubs > 0 Then cFormasP = "20"

		cad = "Select * From srdetmovv Where codemp = '" & vgEmpresa & "'  And nro_recaudacion = " & nIdRecauda & " "
		RsDetMov = RetornaTabla(cad)

		Dim nFilas As Integer = RsDetMov.Rows.Count
		' A new row gets the highest secuen for the company's year and month plus 1, for example
		' 57 gives 58. It is inserted with its keys, then the same row is filled and written
		' through Actualizar.
		If RsDetMov.Rows.Count = 0 Then
			cad = "Select MAX(secuen) As retorna
                From srdetmovv
                Where codemp = '" & vgEmpresa & "'
                And anio = " & nAnio & "
                And mes = " & nMes & "  "
			nSecuen = Val(RetornaUnValor(cad)) + 1
			RsDetMov.Rows.Add()
			RsDetMov.Rows(0)("codemp") = vgEmpresa
			RsDetMov.Rows(0)("anio") = nAnio
			RsDetMov.Rows(0)("mes") = nMes
			RsDetMov.Rows(0)("secuen") = nSecuen
			RsDetMov.Rows(0)("nro_recaudacion") = nIdRecauda
			Insertar(RsDetMov, "srdetmovv")
		Else
			' An existing row keeps its secuen.
			nOpc = 1
			nSecuen = Val(RsDetMov.Rows(0)("secuen"))
		End If


		' Every field is set again on each call, so approving again refreshes the annex from the
		' current header.
		RsDetMov.Rows(0)("fechaemision") = RsRecauda.Rows(0)("rcd_fecha")
		RsDetMov.Rows(0)("fecharegistro") = RsRecauda.Rows(0)("rcd_fecha")
		' rucoced 1 gives ID type "05"; any other value gives "04".
		RsDetMov.Rows(0)("tpidcliente") = IIf(RsRecauda.Rows(0)("rucoced") = 1, "05", "04")
		RsDetMov.Rows(0)("idcliente") = RsRecauda.Rows(0)("cedruc")
		RsDetMov.Rows(0)("tipocomprobante") = "18"
		RsDetMov.Rows(0)("comp_emitido") = 1
		RsDetMov.Rows(0)("tipo_venta") = "01"
		RsDetMov.Rows(0)("establecimiento") = cEstabPtoEmi.Substring(0, 3)
		RsDetMov.Rows(0)("puntoemision") = cEstabPtoEmi.Substring(4, 3)
		RsDetMov.Rows(0)("secuencial") = RsRecauda.Rows(0)("rcd_nro_factura")
		RsDetMov.Rows(0)("formapago") = cFormasP
		RsDetMov.Rows(0)("baseexentoiva") = RsRecauda.Rows(0)("rcd_valor_exentoiva")
		RsDetMov.Rows(0)("baseimpnoiva") = 0
		RsDetMov.Rows(0)("baseimptarifa0") = nValBsTar0
		RsDetMov.Rows(0)("baseimpgrabada") = nValBsTar12
		RsDetMov.Rows(0)("PorcentajeIva") = RsRecauda.Rows(0)("rcd_porceniva")
		RsDetMov.Rows(0)("valoriva") = RsRecauda.Rows(0)("rcd_valor_iva")
		RsDetMov.Rows(0)("ret_renta") = 0
		RsDetMov.Rows(0)("ret_iva") = 0
		RsDetMov.Rows(0)("fecha_ret") = RsRecauda.Rows(0)("rcd_fecha")
		RsDetMov.Rows(0)("establecimiento_ret") = ""
		RsDetMov.Rows(0)("puntoemision_ret") = ""
		RsDetMov.Rows(0)("secuencial_ret") = ""
		RsDetMov.Rows(0)("estado") = 1
		RsDetMov.Rows(0)("autorizacion") = ""
		RsDetMov.Rows(0)("reg_nfacturas") = ""
		RsDetMov.Rows(0)("monto_ice") = 0
		RsDetMov.Rows(0)("cpbtefactelec") = 0
		RsDetMov.Rows(0)("leysolidaridad") = 0
		RsDetMov.Rows(0)("medioselectronicos") = 0
		RsDetMov.Rows(0)("tipoprov") = 0
		RsDetMov.Rows(0)("denoprov") = ""
		RsDetMov.Rows(0)("cpbteelec") = RsRecauda.Rows(0)("rcd_nro_factura")
		RsDetMov.Rows(0)("claveacceso") = RsRecauda.Rows(0)("claveacceso")
		RsDetMov.Rows(0)("fecha_autoriza") = RsRecauda.Rows(0)("fecha_autoriza")
		RsDetMov.Rows(0)("nombre_xml") = cNomXML
		' The update matches on company and invoice number, the same keys used to look the row up.
		Actualizar(RsDetMov, "srdetmovv", " where codemp = '" & vgEmpresa & "' and nro_recaudacion = " & nIdRecauda & " ")
	End Sub

	Private Sub AnulaRegistro(ByVal nIdRecauda As Decimal)

	End Sub

	Private Sub CmdAprobar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAprobar.Click
		If Val(TxtPk.Text) = 0 Then Exit Sub
		Aprobar()
	End Sub


	''' <summary>
	''' Regenerates the XML with mode 1. The button is visible only once editing is locked.
	''' </summary>
	Private Sub BtnGenerarXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGenerarXML.Click
		If Val(TxtPk.Text) = 0 Then Exit Sub
		Dim nIdRecauda As Double = Val(TxtPk.Text)
		Mdl_Genera_XML_Factura.GeneraXMLFactura(nIdRecauda, 1)
	End Sub

	''' <summary>
	''' Opens the valuation form for the rubro and reads its Tag as two 15-character numbers
	''' separated by one character. The first is the base and the second is the tax value. A base of
	''' 0 inserts nothing.
	''' </summary>
	Private Sub CalculaAvalo(ByVal nRbrId As Decimal, ByVal RsRubro As DataTable)
		Re_Frm_Calculo_Avaluo.TxtrbrId.Text = nRbrId
		Re_Frm_Calculo_Avaluo.ShowDialog()
		Dim cRetorno As String = Re_Frm_Calculo_Avaluo.Tag.ToString.Trim()
		Re_Frm_Calculo_Avaluo.Close()
		Dim nBaseImpo As Double = Val(cRetorno.Substring(0, 15))
		Dim nValImp As Double = Val(cRetorno.Substring(16, 15))
		If nBaseImpo = 0 Then Exit Sub
		Dim cIdRcd As String = TxtPk.Text
		Dim nRbr_id As Decimal = nRbrId

		' The new detail row takes the invoice's highest rdd_secuen plus 1.
		cad = "SELECT MAX(rdd_secuen) as retorna FROM rerecauda_det WHERE rcd_codemp  = '" & vgEmpresa & "' AND rcd_id  = " & Val(cIdRcd) & " "
		Dim nDdSecuen = Val(RetornaUnValor(cad)) + 1

		cad = "Select * From rerecauda_det limit 0"
		RsAdd = RetornaTabla(cad)

		' The row has quantity 1 and no VAT. Its unit price and both totals are the tax value, and
		' rdd_avaluo holds the base.
		RsAdd.Rows.Add()
		RsAdd.Rows(0)("rcd_codemp") = vgEmpresa
		RsAdd.Rows(0)("rcd_id") = cIdRcd
		RsAdd.Rows(0)("rbr_id") = nRbr_id
		RsAdd.Rows(0)("rdd_secuen") = nDdSecuen
		RsAdd.Rows(0)("rdd_avaluo") = nBaseImpo
		RsAdd.Rows(0)("rdd_tasa") = RsRubro.Rows(0)("rbr_tasa")
		RsAdd.Rows(0)("rdd_cantidad") = 1
		RsAdd.Rows(0)("rdd_valor_uni") = nValImp
		RsAdd.Rows(0)("rdd_porcen_iva") = 0
		RsAdd.Rows(0)("rdd_subsidio") = 0
		RsAdd.Rows(0)("rdd_val_sin_sub") = 0
		RsAdd.Rows(0)("rdd_pre_sin_sub") = 0
		RsAdd.Rows(0)("rdd_descuento") = 0
		RsAdd.Rows(0)("rdd_total_siniva") = nValImp
		RsAdd.Rows(0)("rdd_total_pagar") = nValImp
		RsAdd.Rows(0)("rdd_noobjiva") = 0
		RsAdd.Rows(0)("rdd_exentoiva") = 0
		RsAdd.Rows(0)("rdd_nosuma") = RsRubro.Rows(0)("rbr_nosuma")

		Insertar(RsAdd, "rerecauda_det")


		' Example: base 1000 and rate 0.5 give "AVALUO = 1000: TASA = 0.5".
		Dim nTasa As Decimal = CDec(RsRubro.Rows(0)("rbr_tasa").ToString.Trim())
		Dim cDetalle As String = "AVALUO = " & nBaseImpo & ": TASA = " & nTasa
		Txtrcd_detalle1.Text = cDetalle
	End Sub

	Private Sub CmdImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdImprimir.Click
		If Val(TxtPk.Text) = 0 Then Exit Sub
		' Report 705 gets the invoice key, joined to it with "#".
		vgParametrosRep = "705" & "#" & Val(TxtPk.Text)
		Imprimir(vgParametrosRep)
	End Sub

	Private Sub CmdEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEliminar.Click
		If Val(TxtPk.Text) = 0 Then Exit Sub
		' Needs a saved key and a Yes answer. The form controls are cleared after the delete.
		If Mensajes("Desea Eliminar la Factura?", 1) = 7 Then Exit Sub
		Eliminar()
		LimpiaObjetosFormulario(Me)
	End Sub

	Private Sub CmdDesaprobar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDesaprobar.Click
		' Unapproval runs without asking for confirmation here.
		Anular()
	End Sub

End Class
