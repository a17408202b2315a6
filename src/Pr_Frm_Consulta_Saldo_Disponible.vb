' Shows the budget breakdown for one account. On load, the account code comes from the form's Tag
' and its name is looked up. LlenaDatos then queries a database function for the current company
' and the server date, and turns the first result row into ten labelled amounts. It binds them to
' Grid1, styles the rows by a type column, and locks the row order. InitGrid sets up the columns
' through the shared vgHeader array.
Imports Npgsql
Imports System.Data
Imports System.Data.Common

Public Class Pr_Frm_Consulta_Saldo_Disponible

    Private Sub Pr_Frm_Consulta_Saldo_Disponible_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The caller must set Tag to the account code before the form loads, because everything
        ' below is keyed on it.
        TxtPartida.Text = Me.Tag
        TxtPartidaNombre.Text = Bdd.RetornaNombrePartida(TxtPartida.Text.Trim)
        LlenaDatos()
    End Sub
    Private Sub LlenaDatos()
        Dim Tabla As New DataTable("Tabla_saldo")
        Dim Tabla_resul As DataTable
        Dim cuenta As String = TxtPartida.Text.Trim
        Dim fecha = Bdd.RetornaFechaServer(0)

        ' Single quotes in the company and account are doubled so they stay inside the SQL string
        ' literals. The date is inserted as text, and the result is filtered to rows with ult_cue
        ' 'S' for this account.
        cad = "select * from ced_presupuestaria_new('" & Replace(vgEmpresa, "'", "''") & "','" & fecha & "', 1, 0)  
         where ult_cue = 'S' " &
            "and cuenta = '" & cuenta.Replace("'", "''") & "' " & _
            "order by 1"


        Tabla_resul = Bdd.RetornaTabla(cad)
        ' If nothing matches, the method returns before binding, so the grid keeps whatever it
        ' showed before.
        If Tabla_resul.Rows.Count = 0 Then
            Exit Sub
        End If

        ' These columns are added by name only, so they hold strings: monto keeps formatted text
        ' and tipo keeps the code as text.
        Tabla.Columns.Add("Descripcion")
        Tabla.Columns.Add("monto")
        Tabla.Columns.Add("tipo")

        Dim fila As DataRow = Tabla.NewRow
        fila.Item("Descripcion") = "ASIGNACION INICIAL"
        fila.Item("monto") = FormatoNumeroSepara(CDbl(Tabla_resul.Rows(0).Item("asig_ini")), 0)

        ' The tipo codes drive the styling loop below: 0 stays plain, 1 turns bold blue and 2 gets
        ' a dark grey background.
        fila.Item("tipo") = 0
        Tabla.Rows.Add(fila)

        fila = Tabla.NewRow
        fila.Item("Descripcion") = "REFORMAS"
        fila.Item("monto") = FormatoNumeroSepara(CDbl(Tabla_resul.Rows(0).Item("reformas")), 0)

        fila.Item("tipo") = 0
        Tabla.Rows.Add(fila)

        fila = Tabla.NewRow
        fila.Item("Descripcion") = "CODIFICADO"
        fila.Item("monto") = FormatoNumeroSepara(CDbl(Tabla_resul.Rows(0).Item("codificado")), 0)
        fila.Item("tipo") = 0
        Tabla.Rows.Add(fila)

        fila = Tabla.NewRow
        fila.Item("Descripcion") = " CERTIFICADO"
        fila.Item("monto") = FormatoNumeroSepara(CDbl(Tabla_resul.Rows(0).Item("certificado")), 0)
        fila.Item("tipo") = 2
        Tabla.Rows.Add(fila)

        fila = Tabla.NewRow
        fila.Item("Descripcion") = "CERTIFICADO UTILIZADO"
        fila.Item("monto") = FormatoNumeroSepara(CDbl(Tabla_resul.Rows(0).Item("certificado_real")), 0)
        fila.Item("tipo") = 2
        Tabla.Rows.Add(fila)

        ' Subtracts the raw database values before any formatting. For example, a certificado of
        ' 1000 and a certificado_real of 750 give 250 to certify.
        Dim auxiliar = Tabla_resul.Rows(0).Item("certificado") - Tabla_resul.Rows(0).Item("certificado_real")
        fila = Tabla.NewRow
        fila.Item("Descripcion") = "POR CERTIFICAR"
        fila.Item("monto") = FormatoNumeroSepara(CDbl(auxiliar), 0)
        fila.Item("tipo") = 2
        Tabla.Rows.Add(fila)


        fila = Tabla.NewRow
        fila.Item("Descripcion") = "COMPROMETIDO"
        fila.Item("monto") = FormatoNumeroSepara(CDbl(Tabla_resul.Rows(0).Item("comprometido")), 0)
        fila.Item("tipo") = 0
        Tabla.Rows.Add(fila)

        fila = Tabla.NewRow
        fila.Item("Descripcion") = " DEVENGADO"
        fila.Item("monto") = FormatoNumeroSepara(CDbl(Tabla_resul.Rows(0).Item("devengado")), 0)
        fila.Item("tipo") = 0
        Tabla.Rows.Add(fila)

        fila = Tabla.NewRow
        fila.Item("Descripcion") = "POR COMPROMETER"
        fila.Item("monto") = FormatoNumeroSepara(CDbl(Tabla_resul.Rows(0).Item("por_comprometer")), 0)
        fila.Item("tipo") = 0
        Tabla.Rows.Add(fila)

        fila = Tabla.NewRow
        fila.Item("Descripcion") = "POR COMPROMETER REAL"
        fila.Item("monto") = FormatoNumeroSepara(CDbl(Tabla_resul.Rows(0).Item("por_comprometer_real")), 0)
        fila.Item("tipo") = 1
        Tabla.Rows.Add(fila)

        fila = Tabla.NewRow
        fila.Item("Descripcion") = "POR DEVENGAR"
        fila.Item("monto") = FormatoNumeroSepara(CDbl(Tabla_resul.Rows(0).Item("por_devengar")), 0)
        fila.Item("tipo") = 0
        Tabla.Rows.Add(fila)


        ' The table is bound first so the grid has columns and rows for InitGrid and the styling
        ' loops to act on.
        Grid1.DataSource = Tabla
        InitGrid(Grid1)

        For Each row As DataGridViewRow In Grid1.Rows
            If row.Cells("tipo").Value = 1 Then
                row.DefaultCellStyle.ForeColor = Color.Blue
                row.DefaultCellStyle.Font = New System.Drawing.Font(Me.Font, System.Drawing.FontStyle.Bold)
            End If
            If row.Cells("tipo").Value = 2 Then
                row.DefaultCellStyle.BackColor = Color.DarkGray
            End If
        Next

        ' Sorting is turned off so the fixed order of the breakdown rows cannot be changed by
        ' clicking a header.
        For Each column In Grid1.Columns
            column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
    End Sub

    Private Sub InitGrid(ObjGrid As DataGridView)

        ' Each triple gives a width, a header and a format code, one per bound column in order;
        ' the tipo column gets width 0.
        vgHeader = New String(,) {{370, "PARTIDA", "S"},
                                  {100, "MONTO", "N2"},
                                  {0, "MONTO", "N0"}}
        'Inicializo el Grid
        Call Funciones.InitGrid(ObjGrid, vgHeader, 7, 0, 0, 0)

    End Sub
End Class
