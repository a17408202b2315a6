''' <summary>
''' A vehicle lookup dialog that lists vehicles matching a typed prefix of either the plate or the
''' brand description, re-querying the database on every keystroke. LlenaGrid builds the SQL, loads
''' the rows through RetornaTabla and binds them to Grid1, and InitGrid then formats the columns.
''' When the form is opened with TxtRetornar set to 1, the chosen plate is written to Me.Tag before
''' closing, so the caller must read Tag after the dialog returns. New and Edit open
''' Re_Frm_Ingreso_Vehiculos modally and reload the grid afterwards.
''' </summary>
Public Class Re_Frm_Buscar_Vehiculo

    Private Sub Re_Frm_Buscar_Vehiculo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Accept is shown only in return mode, and its visibility also gates Enter-to-accept in
        ' both KeyDown handlers.
        If Val(TxtRetornar.Text) = 1 Then
            CmdAceptar.Visible = True
        End If
        ' Clearing Tag keeps a plate from an earlier selection out of this session's result.
        Tag = ""
        LlenaGrid()
        TxtBuscaPor.Select()
    End Sub
    Private Sub LlenaGrid()
        RepresentaNroRegistros(0)
        Dim Fil As String
        Dim lmt As String
        ' Input is uppercased and single quotes are doubled, so a value like O'BRIEN stays inside
        ' the SQL literal as O''BRIEN.
        Fil = TxtBuscaPor.Text.Trim.ToUpper.Replace("'", "''")
        Grid1.DataSource = Nothing
        Dim filtro As String
        ' This is a prefix match: typing abc becomes ABC and matches plates or brand descriptions
        ' that start with ABC.
        filtro = " and (a.vhc_placa like '" & Fil & "%' OR b.descrip like '" & Fil & "%') "
        lmt = ""
        ' When the check box is ticked, at most 500 rows are returned; the limit follows order by
        ' 1, so the rows kept are the lowest plates.
        If ChkLimite50.Checked Then lmt = " limit 500 "
        ' All lookups use the same tablas table, separated by codtab; the second colour is
        ' appended after " / " only when vhc_color02 is above zero.
        cad = "SELECT a.vhc_placa, a.vhc_anio_fabrica, g.descrip as categoria, b.descrip as marca, c.descrip as clase, d.descrip as tipo,
        e.descrip||case when a.vhc_color02 > 0 then ' / '||f.descrip else '' end  as color, 
        a.vhc_ult_anio_pago, a.vhc_ult_factura, a.vhc_nro_cambios 
        FROM revehiculos a 
        left join tablas b on b.codtab = 108 and b.codigo > 0 and a.vhc_marca = b.codigo
        left join tablas c on c.codtab = 143 and c.codigo > 0 and a.vhc_clase = c.codigo
        left join tablas d on d.codtab = 144 and d.codigo > 0 and a.vhc_tipo = d.codigo
        left join tablas e on e.codtab = 141 and e.codigo > 0 and a.vhc_color01 = e.codigo
        left join tablas f on f.codtab = 141 and f.codigo > 0 and a.vhc_color02 = f.codigo
        left join tablas g on g.codtab =  41 and g.codigo > 0 and a.vhc_categoria = g.codigo
        where vhc_placa <> '' " + filtro + "
        order by 1 " & lmt & ";"
        RsSql = RetornaTabla(cad)
        ' Accept is enabled only when the query returned rows.
        CmdAceptar.Enabled = False
        If RsSql.Rows.Count > 0 Then
            CmdAceptar.Enabled = True
            Grid1.DataSource = RsSql
            RepresentaNroRegistros(RsSql.Rows.Count)
        End If
        InitGrid(Grid1)
    End Sub

    Private Sub InitGrid(ByVal ObjGrid As DataGridView)
        ' Each entry gives width, caption and format; the change-count column gets width 0 but
        ' stays bound so RowEnter can read it.
        vgHeader = New String(,) {{80, "PLACA", "S"}, {50, "AÑO", "S"}, {125, "CATEGORIA", "S"}, {170, "MARCA", "S"}, {100, "CLASE", "S"}, {100, "TIPO", "S"},
                                  {100, "COLOR", "S"}, {60, "ULT. PAGO", "S"}, {115, "NRO. FACT.", "S"}, {0, "NRO. CAMBIOS.", "N0"}}
        Call Funciones.InitGrid(ObjGrid, vgHeader, 0, 0, 0, 0)
    End Sub

    Private Sub TxtBuscaPor_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscaPor.TextChanged
        LlenaGrid()
    End Sub
    Private Sub BtnNuevo_Click(sender As Object, e As EventArgs) Handles BtnNuevo.Click
        ' ShowDialog blocks until the entry form closes, so the grid reload afterwards picks up
        ' the newly saved vehicle.
        Re_Frm_Ingreso_Vehiculos.ShowDialog()
        Re_Frm_Ingreso_Vehiculos.Close()
        LlenaGrid()
    End Sub

    Private Sub CmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAceptar.Click
        Aceptar()
    End Sub
    Private Sub Aceptar()
        Dim UnFil As Integer
        ' With no selected cell the index stays 0, so the first row is taken.
        If Grid1.SelectedCells.Count > 0 Then UnFil = Grid1.SelectedCells(0).RowIndex
        If UnFil < 0 Then UnFil = 0
        Me.Tag = Grid1.Rows(CInt(Val(UnFil))).DataBoundItem("vhc_placa").ToString.Trim
        Me.Close()
    End Sub
    Private Sub BtnEditar_Click(sender As Object, e As EventArgs) Handles BtnEditar.Click
        Dim UnFil As Integer
        If Grid1.SelectedCells.Count = 0 Then Exit Sub
        UnFil = Grid1.SelectedCells(0).RowIndex
        If UnFil < 0 Then UnFil = 0
        Re_Frm_Ingreso_Vehiculos.Txtvhc_placa.Text = Grid1.Rows(CInt(Val(UnFil))).DataBoundItem("vhc_placa").ToString.Trim
        ' TxtEditar set to 1 tells the entry form to load the existing plate.
        Re_Frm_Ingreso_Vehiculos.TxtEditar.Text = "1"
        Re_Frm_Ingreso_Vehiculos.ShowDialog()
        Re_Frm_Ingreso_Vehiculos.Close()
        LlenaGrid()
    End Sub

    Private Sub Grid1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.RowEnter
        Try
            Dim cambios As Object
            cambios = Grid1.Rows(e.RowIndex).Cells("vhc_nro_cambios").Value
            BtnEditar.Enabled = True
            ' Rows with a change count of exactly 2 cannot be edited; any failure reading the cell
            ' is ignored and leaves the button as it was.
            If Val(cambios) = 2 Then BtnEditar.Enabled = False
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TxtBuscaPor_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBuscaPor.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' With one row and Accept shown, Enter returns it at once; with several, focus moves to the grid, where
            ' Enter accepts.
            If Grid1.Rows.Count = 1 AndAlso CmdAceptar.Visible Then
                Aceptar()
            ElseIf Grid1.Rows.Count > 1 Then
                Grid1.Rows(0).Selected = True
                Grid1.Select()
            End If
        End If
    End Sub

    Private Sub Grid1_KeyDown(sender As Object, e As KeyEventArgs) Handles Grid1.KeyDown
        If CmdAceptar.Visible = False Then Exit Sub
        If e.KeyCode = Keys.Enter Then Aceptar()
    End Sub
End Class
