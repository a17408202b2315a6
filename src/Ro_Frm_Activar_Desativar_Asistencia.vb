''' <summary>
''' Edits the single attendance-settings row (codigo 1) in thasistencias_parametros and each active
''' employee's reg_asist flag. Every settings control's change handler first saves the whole form
''' through ActualizaParametrosAsistencia, then reloads it through RefrescaDatos, which also fills
''' or clears the employee grid. ChkActualiza works as a save switch: Load clears it while
''' RefrescaDatos pushes stored values into the controls, so the change events those assignments
''' raise do not write back, then sets it again. Clicking a reg_asist cell in the grid toggles that
''' employee's flag and writes it at once. Each query overwrites the shared cad and record-set
''' variables.
''' </summary>
Public Class Ro_Frm_Activar_Desativar_Asistencia

    Private Sub Ro_Frm_Activar_Desativar_Asistencia_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' LlenaGrid runs before the stored settings are read, and RefrescaDatos then refills or
        ' clears the grid according to the activo flag.
        Call LlenaGrid()

        Me.ChkActualiza.Checked = False
        Call RefrescaDatos()
        Me.ChkActualiza.Checked = True
    End Sub

    Private Sub ChkActiva_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkActiva.CheckedChanged
        Call ActualizaParametrosAsistencia()
        Call RefrescaDatos()
    End Sub

    ''' <summary>
    ''' Copies row codigo 1 into the controls. Any failure, including a missing row when Rows(0) is
    ''' read, is swallowed: the method stops at the failing step and the rest of the form is left as
    ''' it was.
    ''' </summary>
    Private Sub RefrescaDatos()
        Dim Codigo As Integer

        Try
            Codigo = 1

            cad = "select * from thasistencias_parametros where codigo = " & Codigo & " "
            RsDet = RetornaTabla(cad)

            Me.ChkActiva.Checked = IIf(RsDet.Rows(0).Item("activo") = 0, False, True)
            ' A tipo of 0 selects ActivaTodos and a tipo of 1 selects ActivaPorEmpleado; any other
            ' value clears both.
            Me.ActivaTodos.Checked = IIf(RsDet.Rows(0).Item("tipo") = 0, True, False)
            Me.ActivaPorEmpleado.Checked = IIf(RsDet.Rows(0).Item("tipo") = 1, True, False)

            ' An empty stored date, such as the '' written by the insert default, falls back to
            ' the server date vgFechaServer.
            Me.FechaDesde.Value = IIf(RsDet.Rows(0).Item("fecha_desde").ToString.Trim.Length = 0, vgFechaServer, RsDet.Rows(0).Item("fecha_desde"))
            Me.FechaHasta.Value = IIf(RsDet.Rows(0).Item("fecha_hasta").ToString.Trim.Length = 0, vgFechaServer, RsDet.Rows(0).Item("fecha_hasta"))

            ' When attendance is inactive, the panel and date inputs are disabled, the search box
            ' is hidden and the grid is emptied.
            Dim Stat = Me.ChkActiva.Checked

            Me.Panel1.Enabled = Stat
            Me.FechaDesde.Enabled = Stat
            Me.FechaHasta.Enabled = Stat

            Me.CntBuscaPor.Visible = Stat

            If Stat Then
                Call LlenaGrid()
            Else
                Me.Grid1.DataSource = Nothing
            End If


        Catch ex As Exception

        End Try
       
    End Sub

    ''' <summary>
    ''' Saves the form to row codigo 1, first creating that row with zero flags and empty dates when
    ''' it is absent. RsAdd keeps the row as it was read before the update, so the later tipo
    ''' comparison sees the previously stored value.
    ''' </summary>
    Private Sub ActualizaParametrosAsistencia()
        Dim Codigo As Integer

        If Me.ChkActualiza.Checked = False Then Exit Sub

        Codigo = 1

        cad = "select * from thasistencias_parametros where codigo = " & Codigo & " "
        RsAdd = RetornaTabla(cad)
        If RsAdd.Rows.Count = 0 Then
            cad = "insert into thasistencias_parametros (codigo, activo, tipo, fecha_desde, fecha_hasta) 
            values(" & Codigo & ", 0, 0, '', '')"
            EjecutarCadena(cad, 0)
        End If

        Dim Act, Todos, Fech_desde, Fech_hasta

        Act = IIf(Me.ChkActiva.Checked, 1, 0)
        Todos = IIf(Me.ActivaTodos.Checked, 0, 1)
        Fech_desde = FormatoFecha(Me.FechaDesde.Value)
        Fech_hasta = FormatoFecha(Me.FechaHasta.Value)


        cad = "update thasistencias_parametros set activo = " & Act & ", tipo = " & Todos & ", fecha_desde = '" & Fech_desde & "', fecha_hasta = '" & Fech_hasta & "' 
        where codigo = " & Codigo & " "
        Call EjecutarCadena(cad, 0)

        ' With tipo 0 every save sets reg_asist to 1 for all active employees; with tipo 1 it is
        ' reset to 0 only when the stored tipo was not already 1, so individual choices are kept.
        If Todos = 0 Then
            cad = "update rodatper_adi set reg_asist = 1 where a_cedruc in(select cedruc from rodatper where estado = 1)"
            Call EjecutarCadena(cad, 0)
        ElseIf RsAdd.Rows.Count = 0 OrElse RsAdd.Rows(0).Item("tipo").ToString.Trim <> "1" Then
            cad = "update rodatper_adi set reg_asist = 0 where a_cedruc in(select cedruc from rodatper where estado = 1)"
            Call EjecutarCadena(cad, 0)
        End If

    End Sub

    Private Sub ActivaTodos_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActivaTodos.CheckedChanged
        Call ActualizaParametrosAsistencia()
        Call RefrescaDatos()
    End Sub

    Private Sub ActivaPorEmpleado_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActivaPorEmpleado.CheckedChanged
        Call ActualizaParametrosAsistencia()
        Call RefrescaDatos()
    End Sub

    Private Sub FechaDesde_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FechaDesde.ValueChanged
        Call ActualizaParametrosAsistencia()
        Call RefrescaDatos()
    End Sub

    Private Sub FechaHasta_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FechaHasta.ValueChanged
        Call ActualizaParametrosAsistencia()
        Call RefrescaDatos()
    End Sub

    ''' <summary>
    ''' Lists active employees (estado 1) with their reg_asist flag; the left join gives a null flag
    ''' to employees without a rodatper_adi row. Flagged employees come first (column 3 descending),
    ''' then rows are ordered by name.
    ''' </summary>
    Private Sub LlenaGrid()

        Me.Grid1.DataSource = Nothing
        RepresentaNroRegistros(0)

        ' By default the search text is matched anywhere in the upper-cased name; with ChkBuscaPor
        ' checked it is matched against the cedula instead. Single quotes are doubled to keep the
        ' text inside the SQL literal.
        Dim FiltraPor As String = " and upper(a.descrip) like '%" & Me.TxtBuscaPor.Text.Trim.ToUpper.Replace("'", "''") & "%' "
        If Me.ChkBuscaPor.Checked Then FiltraPor = " and a.cedruc like '%" & Me.TxtBuscaPor.Text.Trim.Replace("'", "''") & "%' "

        cad = "select a.cedruc, a.descrip, cast(b.reg_asist as boolean) as reg_asist
		from rodatper a
        left join rodatper_adi b on a.cedruc = b.a_cedruc
		where a.estado = 1 " & FiltraPor & "
		order by 3 desc, 2"
        RsCad = RetornaTabla(cad)

        Me.CmdAceptar.Enabled = False

        If RsCad.Rows.Count > 0 Then
            RepresentaNroRegistros(RsCad.Rows.Count)
            Me.Grid1.DataSource = RsCad
        End If
        
        Call InitGrid(Me.Grid1)

        ' Flagged rows are shown in blue; null or false flags keep the default color. Colors are
        ' set only here, so a toggle in Grid1_CellClick is not recolored until the next reload.
        For Each rows As DataGridViewRow In Grid1.Rows
            If Not IsDBNull(rows.Cells("reg_asist").Value) AndAlso rows.Cells("reg_asist").Value = True Then
                rows.DefaultCellStyle.ForeColor = Color.Blue
            End If
        Next

    End Sub

    Private Sub InitGrid(ByVal ObjGrid As Windows.Forms.DataGridView)
        ' Each entry gives a column width, the header text and a third "S" field, all passed on to
        ' Funciones.InitGrid.
        vgHeader = {{100, "CÉDULA", "S"}, {480, "NOMBRE", "S"}, {100, "ACTIVA R.A.", "S"}}

        Call Funciones.InitGrid(ObjGrid, vgHeader, 0, 0, 0, 0)
        If ObjGrid.Rows.Count > 0 Then
            ' Only the third column, reg_asist, is made editable, and only when the grid has rows.
            ObjGrid.Columns(2).ReadOnly = False
        End If

    End Sub

    Private Sub TxtBuscaPor_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBuscaPor.TextChanged
        Call LlenaGrid()

    End Sub

    Private Sub Grid1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.CellContentClick

    End Sub

    Private Sub Grid1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.CellClick
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub

        Dim Fila As Integer = Me.Grid1.SelectedCells(0).RowIndex

        If Grid1.Columns(e.ColumnIndex).Name = "reg_asist" Then
            If Me.Grid1.SelectedCells.Count = 0 Then Exit Sub

            Dim vlr As Integer
            Dim Cte As String = Me.Grid1.Rows(Fila).DataBoundItem("cedruc").ToString
            ' A null flag counts as inactive, so the first click on an employee with no stored
            ' flag sets it to 1. Both the cell and the database are changed, the database row
            ' being found by the cedula of the bound row.
            Dim Activa As Boolean = Not IsDBNull(Me.Grid1.Rows(Fila).Cells("reg_asist").Value) AndAlso Me.Grid1.Rows(Fila).Cells("reg_asist").Value
            If Activa = False Then
                vlr = 1
                Me.Grid1.Rows(Fila).Cells("reg_asist").Value = True
            Else
                vlr = 0
                Me.Grid1.Rows(Fila).Cells("reg_asist").Value = False
            End If
            cad = "update rodatper_adi set reg_asist = " & vlr & "
                where a_cedruc = '" & Cte.Replace("'", "''") & "' "
            Call EjecutarCadena(cad, 0)

        End If

    End Sub


#Region "Métodos heredados de la clase base"
    Private Sub CmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAceptar.Click

    End Sub


#End Region

    
End Class
