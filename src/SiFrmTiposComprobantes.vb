' Lists the voucher types in table cotipcom for the current company filter and system code, and
' lets the user edit and save one row at a time. Load and cancel call LlenaGrid, which queries,
' binds the grid and reselects the row whose index is stored in TxtNroFila. CmdEditar locks every
' other row and writes the chosen index to TxtNroFila. CmdGrabar reads that index in Grabar, logs
' the row's state, updates it and reloads. The sql variable is overwritten by every query.
Imports Microsoft.VisualBasic

Public Class SiFrmTiposComprobantes


	Private Sub SiFrmTiposComprobantes_Load(ByVal sender As Object,
											ByVal e As System.EventArgs) _
											Handles MyBase.Load
		LlenaGrid()
	End Sub

	Private Sub Habilitar(ByVal bBoolean As Boolean)
		' Only columns 1, 3, 4 and 5 are toggled. In query order these are sequence, paid OP, role
		' voucher and restart flag. Sigla, which is the update key, and description are left as
		' they are.
		Grid1.Columns(1).ReadOnly = Not bBoolean
		Grid1.Columns(3).ReadOnly = Not bBoolean
		Grid1.Columns(4).ReadOnly = Not bBoolean
		Grid1.Columns(5).ReadOnly = Not bBoolean
		CmdNuevo.Visible = False
	End Sub

	Private Sub LlenaGrid()

		Grid1.DataSource = Nothing

		' reiniciasec is normalised to a boolean for the grid. editar is a constant 0 that
		' CmdEditar later sets per row as a lock flag.
		sql = "SELECT sig_tip, " &
				" acu_tip, " &
				" des_tip , " &
				" op_pagado, " &
				" tipcomrol,
        cast(case when reiniciasec = 0 then 0 else 1 end as boolean) as reiniciasec, cast(0 as integer) as editar 
        from cotipcom
        where " & GetEmp("", 0, 0, "") & "
        and sistema  = " & vgCodSistema & "
        order by 1"

		RsSql = RetornaTabla(sql)
		If RsSql.Rows.Count > 0 Then
			Grid1.DataSource = RsSql
		End If

		InitGrid(Grid1)

		TxtPk.Text = 1

		If Grid1.Rows.Count > 0 Then
			' Assumes TxtNroFila holds an index below the row count. It is set to 0 or to the row
			' last edited.
			Grid1.FirstDisplayedScrollingRowIndex = Val(TxtNroFila.Text)
			Grid1.Refresh()
			Grid1.CurrentCell = Grid1.Rows(Val(TxtNroFila.Text)).Cells(1)
			Grid1.Rows(Val(TxtNroFila.Text)).Selected = True
		End If

	End Sub

	Private Sub InitGrid(ByVal ObjGrid As DataGridView)

		' The paid OP and role voucher columns get width 100 only for system code 1, and width 0
		' for any other system.
		Dim nacuOpPagado As Integer = 100

		If vgCodSistema <> 1 Then
			nacuOpPagado = 0
		End If

		vgHeader = New String(,) {{100, "SIGLA", "S"},
								{100, "SECUENCIA", "S"},
								{100, "DESCRIPCION", "S"},
								{nacuOpPagado, "OP. PAGADO", "S"},
								{nacuOpPagado, "CPBTE. ROL", "S"},
								{100, "REINICIA SEC.", "S"},
								{0, "EDITAR", "N0"}}
		Funciones.InitGrid(ObjGrid, vgHeader, 0, 0, 1, 0) '//Grilla destino, Columnas, filas

	End Sub

	Private Sub CmdEditar_Click(sender As Object, _
								e As EventArgs) Handles CmdEditar.Click

		Dim i As Integer
		Dim nFilaActual As Integer

		If Grid1.Rows.Count = 0 Then
			HabilitarClass(False)
			Exit Sub
		End If
		Habilitar(True)

		nFilaActual = Grid1.SelectedCells(0).RowIndex

		' Every row except the selected one becomes read-only and gets editar = 1, so the next
		' loop can colour it.
		For i = 0 To Grid1.Rows.Count - 1
			If i <> nFilaActual Then
				Grid1.Rows(i).ReadOnly = True
				Grid1.Rows(i).Cells("editar").Value = 1
			End If
		Next

		' The editable row (editar 0) is shown in blue and the locked rows in silver.
		For Each Row As DataGridViewRow In Grid1.Rows
			If Row.Cells("editar").Value = 0 Then
				Row.DefaultCellStyle.ForeColor = Color.Blue
			Else
				Row.DefaultCellStyle.ForeColor = Color.Silver
			End If
		Next
		' Keeps the row index for Grabar and for reselecting the row after the reload.
		TxtNroFila.Text = nFilaActual
	End Sub

	Private Sub CmdGrabar_Click(sender As Object, _
								e As EventArgs) Handles CmdGrabar.Click
		Habilitar(False)
		Grabar()
		LlenaGrid()
	End Sub

	Private Sub Grabar()
		Try

			Dim nFilaActual As Integer
			nFilaActual = TxtNroFila.Text

			If Grid1.Rows.Count > 0 Then
				If Grid1.Rows(nFilaActual) IsNot Nothing Then
					Dim SigTip, AcuTip, OpPagado, TipComRol As Object
					Dim reiniciasec As Boolean
					Dim serv As Integer
					SigTip = Grid1.Rows(nFilaActual).Cells("sig_tip").Value
					AcuTip = Grid1.Rows(nFilaActual).Cells("acu_tip").Value
					OpPagado = Grid1.Rows(nFilaActual).Cells("op_pagado").Value
					reiniciasec = Grid1.Rows(nFilaActual).Cells("reiniciasec").Value
					TipComRol = Grid1.Rows(nFilaActual).Cells("tipcomrol").Value
					serv = 0
					' The checkbox value is stored as 0 or 1 in the update.
					If reiniciasec Then
						serv = 1
					End If


					' Runs before the update, so the history row copies the values as they were
					' before the save.
					InsertaCambiosCoTipCom(SigTip, AcuTip)

					Dim fecha As String
					fecha = FormatoFecha(Now)

					' Single quotes in text values are doubled so they stay inside the SQL
					' literals.
					sql = "update cotipcom set acu_tip = '" & Replace(Convert.ToString(AcuTip), "'", "''") & "', 
                    op_pagado = '" & Replace(Convert.ToString(OpPagado), "'", "''") & "', 
                    tipcomrol = '" & Replace(Convert.ToString(TipComRol), "'", "''") & "',
                    reiniciasec = " & serv & ",
                    fec_mod = '" & fecha & "',
                    mod_por = '" & vgCodUsu & "'
                    where " & GetEmp("", 0, 0, "") & " 
                    and sistema = " & vgCodSistema & "    
                    and sig_tip  = '" & Replace(Convert.ToString(SigTip), "'", "''") & "' "
					EjecutarCadena(sql, 0)
				End If
			End If
		Catch ex As Exception
			' Any error is only shown as a message, and CmdGrabar still reloads the grid
			' afterwards.
			Mensajes(ex.Message, 0)
		End Try
	End Sub

	Private Sub CmdCancelar_Click(sender As Object, _
									e As EventArgs) Handles CmdCancelar.Click
		Habilitar(False)
		LlenaGrid()
	End Sub

	Private Sub Grid1_CellContentClick(sender As System.Object, _
										e As System.Windows.Forms.DataGridViewCellEventArgs) _
										Handles Grid1.CellContentClick

	End Sub

	Private Sub CmdNuevo_Click(sender As Object, _
								e As EventArgs) Handles CmdNuevo.Click
	End Sub

	Private Sub InsertaCambiosCoTipCom(sSigTipOri As String,
			nAcuTipOri As Double)

		' Writes a note into descrip using the old column value and the edited one. For example,
		' 15 edited to 20 gives 'CAMBIO DE 15 A 20'. The parameter receives the grid's new value.
		sql = "update cotipcom set descrip = 'CAMBIO DE '||ACU_TIP||' A " & nAcuTipOri & "' where " & GetEmp("", 0, 0, "") & "  " &
				"and sig_tip = '" & Replace(sSigTipOri, "'", "''") & "' " &
				"and sistema = " & vgCodSistema
		EjecutarCadena(sql, 0)

		' Joins the date and time of day, keeps at most 30 characters and trims them.
		Dim asFecCambio As String = Mid(FormatoFecha(Now) & " " & TimeOfDay, 1, 30).ToString().Trim()

		' Copies the whole current row into cotipcom_c, with the user and the timestamp in front.
		sql = "insert into cotipcom_c select " & vgCodUsu & " as usu_cambio, '" & asFecCambio & "' as fec_cambio, * From cotipcom where " & GetEmp("", 0, 0, "") & "  " &
				"and sig_tip = '" & Replace(sSigTipOri, "'", "''") & "' " &
				"and sistema = " & vgCodSistema
		EjecutarCadena(sql, 0)
	End Sub


End Class
