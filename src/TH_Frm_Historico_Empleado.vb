''' <summary>
''' Shows one employee's header data and a grid of their current and past job records, looked up by
''' the ID typed in TxtCedRuc. On load, the ID is escaped once into sCedRuc, then
''' RepresentaDatosEmpleado fills the header text boxes and LlenaGrid fills and colours the grid.
''' Both methods pass their results through the shared VariablesGlobales tables and cad string, and
''' both rely on sCedRuc being set first. Button1 reruns LlenaGrid with the ID captured at load, not
''' the text box's current value.
''' </summary>
Public Class TH_Frm_Historico_Empleado
    ''' <summary>
    ''' Set only in the Load handler, so later grid refreshes keep querying the ID that was present
    ''' when the form opened.
    ''' </summary>
    Dim sCedRuc As String

    Private Sub TH_Frm_Historico_Empleado_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Doubling quotes keeps the value inside the SQL string literals it is concatenated into,
        ' e.g. O'Neil becomes O''Neil.
        sCedRuc = TxtCedRuc.Text.Trim.Replace("'", "''")

        RepresentaDatosEmpleado()
        LlenaGrid()

    End Sub

    Private Sub Label4_Click(sender As Object, e As EventArgs) Handles Label4.Click

    End Sub

    Private Sub RepresentaDatosEmpleado()
        VariablesGlobales.RsDet = Nothing
        ' Left joins keep the employee row even when no position or unit matches; those columns
        ' then come back null, and ToString turns them into empty text.
        VariablesGlobales.cad = "select b.nombre as cargo, c.nom_cue as ugestion , cedruc, a.descrip as empleado 
        from rodatper a
        left join rocargos b on a.codemp = b.codemp and a.crg_id = b.crg_id
        left join roplacta c on a.codemp = c.codemp and c.anio = 2023 and b.departamento = c.cuenta
        where a.cedruc =  '" + sCedRuc + "'"
        VariablesGlobales.RsDet = Bdd.RetornaTabla(VariablesGlobales.cad)

        If VariablesGlobales.RsDet.Rows.Count > 0 Then
            ' Only the first 10 characters of the trimmed ID are shown, and Substring needs at
            ' least 10 characters to be present.
            TxtCedula.Text = VariablesGlobales.RsDet.Rows(0).Item("cedruc").ToString.Trim.Substring(0, 10)
            TxtNomEmpleado.Text = VariablesGlobales.RsDet.Rows(0).Item("empleado").ToString
            TxtCargo.Text = VariablesGlobales.RsDet.Rows(0).Item("cargo").ToString
            TxtUnidaGestion.Text = VariablesGlobales.RsDet.Rows(0).Item("ugestion").ToString
        End If

        ' Releases the shared table so no later reader sees this query's result.
        VariablesGlobales.RsDet = Nothing

    End Sub

    Private Sub LlenaGrid()
        VariablesGlobales.RsSql = Nothing
        Grid1.DataSource = Nothing

        ' Grid and counter are reset before querying, so an empty result leaves both empty.
        RepresentaNroRegistros(0)

        ' Current record branch: a blank change date and orden 0 mark it as the live row; each
        ' code-table join only matches codes above zero.
        Dim cadCambioF1 As String = "select '' as fec_cambio,
        e.descrip as regimen_his, 
        a.fec_ini, 
        a.fec_fin, 
        f.nombre as cargo_his, 
        a.suelunif, 
        g.nom_cue as u_gestion_his,
        h.descrip as nivel_proceso_his,
        c.descrip as grupo_ocupacional,
        i.descrip as tipo_rol_his,
        d.descrip as grado,
        b.origen ,
        j.descrip as modalidad_partida_his,
        b.partida_general , 
        a.partida,
        0 as orden 
        from rodatper a
        left join rodatper_adi b on a.codemp = b.a_codemp and a.cedruc = b.a_cedruc
        left join tablas c on c.codtab = 115 and c.codigo > 0 and a.grupo = c.codigo
        left join tablas d on d.codtab = 116 and d.codigo > 0 and a.grado = d.codigo
        left join tablas e on e.codtab = 88 and e.codigo > 0 and a.regimen = e.codigo
        left join rocargos f on a.crg_id = f.crg_id
        left join roplacta g on g.codemp = '0004' and g.anio = 2023 and f.departamento = g.cuenta
        left join tablas h on h.codtab = 161 and h.codigo > 0 and b.nivel_proceso = h.codigo
        left join tablas i on i.codtab = 162 and i.codigo > 0 and b.tipo_rol = i.codigo
        left join tablas j on j.codtab = 163 and j.codigo > 0 and b.modalidad_partida = j.codigo
        where a.cedruc = '" + sCedRuc + "' "

        ' History branch with orden 1; its 16 columns must line up in type and order with the
        ' first branch for the UNION ALL to run.
        Dim cadCambioF2 As String =
            "select fec_cambio,
        regimen_his, 
        fec_ini, 
        fec_fin, 
        cargo_his, 
        suelunif, 
        b.u_gestion_his,
        b.nivel_proceso_his,
        c.descrip as grupo_ocupacional,
        b.tipo_rol_his,
        d.descrip as grado,
        b.origen ,
        b.modalidad_partida_his,
        b.partida_general , 
        a.partida,
        1 as orden
        from rodatper_his a
        left join rodatper_adi_his b on a.secu_cambio = b.secu_cambio and a.codemp = b."&"a_codemp and a.cedruc = b."&"a_cedruc
        left join tablas c on c.codtab = 115 and c.codigo > 0 and a.grupo = c.codigo
        left join tablas d on d.codtab = 116 and d.codigo > 0 and a.grado = d.codigo
        where a.cedruc = '" + sCedRuc + "'
        order by  16, 1 desc ;"

        VariablesGlobales.cad = cadCambioF1 + " union all " + cadCambioF2

        VariablesGlobales.RsSql = Bdd.RetornaTabla(VariablesGlobales.cad)

        If VariablesGlobales.RsSql.Rows.Count > 0 Then
            RepresentaNroRegistros(VariablesGlobales.RsSql.Rows.Count)
            Grid1.DataSource = VariablesGlobales.RsSql

        End If

        ' Runs even with no rows, so headers are formatted either way.
        InitGrid(Grid1)

        For Each fila As DataGridViewRow In Grid1.Rows
            ' Null end dates become empty text. The current record with no end date is blue, and
            ' any row with an end date is red, e.g. a closed current record. A history row without
            ' an end date keeps the default colour.
            If fila.Cells("orden").Value = 0 And fila.Cells("fec_fin").Value.ToString.Trim.Length = 0 Then
                fila.DefaultCellStyle.ForeColor = Color.Blue
            Else
                If fila.Cells("fec_fin").Value.ToString.Trim.Length > 0 Then
                    fila.DefaultCellStyle.ForeColor = Color.Red
                End If
            End If
        Next
    End Sub


    Private Sub InitGrid(ObjGrid As DataGridView)
        ' Each entry is width, caption and format, listed in the order of the query's 16 columns;
        ' orden gets width 0.
        VariablesGlobales.vgHeader = {{120, "FECHA CAMBIO", "S"}, {250, "REGIMEN", "S"}, {80, "FEC. INI", "S"}, {80, "FEC. FIN", "S"},
        {150, "CARGO", "S"}, {70, "SUELDO", "N2"}, {150, "DEPARTAMENTO", "S"}, {150, "NIVEL", "S"}, {150, "GRUPO", "S"},
        {200, "DESCRIP.", "S"}, {150, "GRADO", "S"}, {150, "ORIGEN", "S"},
        {150, "MODALIDAD", "S"}, {150, "PARTIDA GENERAL", "S"}, {200, "PARTIDA ESPECIFICA", "S"}, {0, "orden", "N0"}}

        Funciones.InitGrid(ObjGrid, VariablesGlobales.vgHeader, 0, 0, 0, 0)

    End Sub

    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        LlenaGrid()

    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click

    End Sub
End Class
