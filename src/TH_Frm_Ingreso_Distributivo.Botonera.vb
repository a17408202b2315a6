' Drives a payroll-distribution entry form whose behaviour depends on the numeric Tag it is opened
' with: 1 sets up the budget subprocess buttons, 2 retitles it as a reform of the distribution.
' Load stores that mode in nParametro and may set nEditDist, and Habilitar later reads both to
' decide which grid columns unlock. The toolbar handlers move the form between browse and edit
' state through Habilitar, then persist with Grabar and reload with ConsultarDatos, or search with
' Buscar.
Partial Public Class TH_Frm_Ingreso_Distributivo
    Inherits PrilaTor.FrmClase

    Public WithEvents CntBuscaPor As System.Windows.Forms.Panel
    Public WithEvents ChkLimite50 As System.Windows.Forms.CheckBox
    Public WithEvents ChkBuscaPor As System.Windows.Forms.CheckBox
    Public WithEvents LblNroRegistros As System.Windows.Forms.Label
    Public WithEvents LblBuscaPor As System.Windows.Forms.Label
    Public WithEvents TxtBuscaPor As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label

    Private Sub TH_Frm_Ingreso_Distributivo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim nRuc_Cia As Object
        nRuc_Cia = RetornaRucEmpresa()
        ' nEditDist is only assigned here; when it is 1, Habilitar unlocks the wide set of amount
        ' columns instead of just two.
        If nRuc_Cia = "0799999999001" Then nEditDist = 1

        ' The buttons get fixed screen positions on every load, overriding wherever they sit in
        ' the designer layout.
        BtnBuscarPresu.Location = New Point(18, 498)
        BtnDevolverTTHH.Location = New Point(125, 498)
        BtnVerDetallePrt.Location = New Point(446, 508)

        bAprueba = True
        bDesaprueba = True
        MinMaxTablaOtr("ro_distributivo_cab", "codigo_dist", 0)

        ' Val turns the Tag into a number: a Tag of "2" gives 2, while an empty or non-numeric Tag
        ' gives 0, which matches neither mode below and leaves the designer layout untouched.
        TxtParametro.Text = Val(Me.Tag)
        nParametro = Val(TxtParametro.Text)

        LlenaComboUGestion()
        '1-subproceso presupuestario

        LlenaComboRegimen()
        ' Mode 1 hides the editing and navigation controls, shows the budget search and return
        ' buttons, and makes the grid select whole rows.
        If nParametro = 1 Then

            BtnCambiarCargo.Visible = False
            BtnCambiaUnidad.Visible = False
            BtnProcesar.Visible = False
            PnlControles.Visible = False
            PnlNavegacion.Visible = False
            BtnBuscarPresu.Visible = True
            BtnBuscarPartida.Visible = True
            BtnDevolverTTHH.Visible = True
            BtnAprobar.Visible = False
            BtnDevolverPresu.Visible = False
            GridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect

            BtnIngresarCargo.Visible = False

        End If
        '2-subproceso reforma al presupuesto
        If nParametro = 2 Then

            ' Mode 2 shows the reform number box in place of the distribution code and offers
            ' processing and approval instead of the budget buttons.
            LblTitulo.Text = "REFORMA DEL DISTRIBUTIVO"
            Label1.Text = "Nro. Reforma:"

            PnlNavegacion.Visible = False
            BtnCerrarDistributivo.Visible = False
            BtnCambiarCargo.Visible = False
            BtnCambiaUnidad.Visible = False
            BtnProcesar.Visible = True
            BtnIngresarCargo.Visible = False
            BtnBuscarPresu.Visible = False
            BtnBuscarPartida.Visible = False
            BtnDevolverTTHH.Visible = False
            BtnAprobar.Visible = True
            BtnDevolverPresu.Visible = False
            Txtcodigo_dist.Visible = False
            Txtnro_reforma.Visible = True
            BtnVerDetallePrt.Visible = True
            BtnIngresarCargo.Visible = False

        End If

    End Sub

    Private Sub CmdNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdNuevo.Click

        Dim nOpcion As Object

        Dim cMsg As String

        cMsg = "Desea crear un Distributivo?"
        ' The prompt wording follows the mode so a reform is not confused with a new distribution.
        If nParametro = 2 Then cMsg = "Desea crear la Reforma al Distributivo?"
        nOpcion = (Mensajes(cMsg, 1))

        ' A reply of 7 abandons creation: the form returns to browse state and reloads the record
        ' whose key is in TxtPk.
        If Val(nOpcion) = 7 Then
            Habilitar(False)
            HabilitarClass(False)
            ConsultarDatos(TxtPk.Text)
            Exit Sub
        End If

        Habilitar(True)
        ' The form is cleared first, then the date and SBU are filled, so those two values survive
        ' the reset.
        LimpiaObjetosFormulario(Me)

        Dttfecha.Value = vgFechaServer

        cad = "select valor as retorna from roformulas where sbu = 1"
        Dim sbu As String

        ' RetornaUnValor reads the value of the roformulas row flagged sbu = 1 through the query's
        ' "retorna" alias.
        sbu = RetornaUnValor(cad)
        TxtSBU.Text = sbu

        ' Both rows and columns are removed before Grabar, so the new record is saved with an
        ' empty grid; with zero rows, Habilitar skips its by-name column lookups.
        Me.GridView1.Rows.Clear()
        Me.GridView1.Columns.Clear()

        Grabar()

    End Sub

    ''' <summary>
    ''' True puts the form in edit state. The search, filter and close controls always get the
    ''' opposite value, so they stay usable only while browsing.
    ''' </summary>
    Private Sub Habilitar(ByVal bValorBoolean As Boolean)

        Dttfecha.Enabled = bValorBoolean
        TxtObservacion.Enabled = bValorBoolean
        BtnProcesar.Enabled = bValorBoolean
        TxtSBU.Enabled = bValorBoolean
        ChkFiltraUG.Enabled = Not bValorBoolean
        ChkFiltraRegimen.Enabled = Not bValorBoolean
        ChkInmoviliza.Enabled = Not bValorBoolean

        BtnCambiarCargo.Enabled = bValorBoolean

        BtnCerrarDistributivo.Enabled = Not bValorBoolean

        CntBuscaPor.Enabled = Not bValorBoolean
        BtnIngresarCargo.Enabled = bValorBoolean
        BtnCambiaUnidad.Enabled = bValorBoolean

        ' Column locks are only touched when the grid has rows, because each column is looked up
        ' by name.
        If nEditDist = 0 Then

            If GridView1.Rows.Count > 0 Then

                If nParametro = 2 Then

                    ' Outside the wider edit setting, a reform allows decimo14 and suelunif, while
                    ' a normal distribution allows nro_meses and suelunif.
                    GridView1.Columns("decimo14").ReadOnly = Not bValorBoolean
                    GridView1.Columns("suelunif").ReadOnly = Not bValorBoolean

                Else

                    GridView1.Columns("nro_meses").ReadOnly = Not bValorBoolean
                    GridView1.Columns("suelunif").ReadOnly = Not bValorBoolean

                End If


            End If

        Else

            If Me.GridView1.Rows.Count > 0 Then

                If nParametro = 2 Then

                    GridView1.Columns("suelunif").ReadOnly = Not bValorBoolean
                    GridView1.Columns("remunera_anual").ReadOnly = Not bValorBoolean
                    GridView1.Columns("decimo13").ReadOnly = Not bValorBoolean
                    GridView1.Columns("decimo14").ReadOnly = Not bValorBoolean
                    GridView1.Columns("aporte_pat").ReadOnly = Not bValorBoolean
                    GridView1.Columns("valor_fr").ReadOnly = Not bValorBoolean
                    GridView1.Columns("transporte").ReadOnly = Not bValorBoolean
                    GridView1.Columns("alimentacion").ReadOnly = Not bValorBoolean
                    GridView1.Columns("subs_antiguedad").ReadOnly = Not bValorBoolean
                    GridView1.Columns("subs_familiar").ReadOnly = Not bValorBoolean

                Else

                    GridView1.Columns("nro_meses").ReadOnly = Not bValorBoolean
                    GridView1.Columns("suelunif").ReadOnly = Not bValorBoolean
                    GridView1.Columns("remunera_anual").ReadOnly = Not bValorBoolean
                    GridView1.Columns("decimo13").ReadOnly = Not bValorBoolean
                    GridView1.Columns("decimo14").ReadOnly = Not bValorBoolean
                    GridView1.Columns("aporte_pat").ReadOnly = Not bValorBoolean
                    GridView1.Columns("valor_fr").ReadOnly = Not bValorBoolean
                    GridView1.Columns("transporte").ReadOnly = Not bValorBoolean
                    GridView1.Columns("alimentacion").ReadOnly = Not bValorBoolean
                    GridView1.Columns("subs_familiar").ReadOnly = Not bValorBoolean
                    GridView1.Columns("subs_antiguedad").ReadOnly = Not bValorBoolean

                    ' Only the non-reform branch also unlocks jubilacion and subrogacion.
                    GridView1.Columns("jubilacion").ReadOnly = Not bValorBoolean
                    GridView1.Columns("subrogacion").ReadOnly = Not bValorBoolean

                End If

            End If

        End If

        If nParametro = 2 Then


            ' Approval exists only for reforms and is enabled only in browse state, so unsaved
            ' edits cannot be approved.
            BtnAprobar.Enabled = Not bValorBoolean

        End If

    End Sub

    Private Sub CmdEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEditar.Click

        ' A key of 0 means no record is loaded, and Val of an empty box is also 0, so there is
        ' nothing to edit.
        If Val(TxtPk.Text) = 0 Then Exit Sub
        Habilitar(True)

    End Sub

    Private Sub CmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancelar.Click

        Habilitar(False)
        ' Cancelling discards screen changes by reloading the stored record.
        ConsultarDatos(Val(TxtPk.Text))
    End Sub

    Private Sub CmdGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGrabar.Click

        ' The controls are locked before saving, then ConsultarDatos reloads the saved record so
        ' the grid shows stored values.
        Habilitar(False)
        Grabar()
        ConsultarDatos(TxtPk.Text)
    End Sub

    Private Sub CmdBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdBuscar.Click

        Buscar()
        ' After a search the budget, return and detail buttons are enabled whatever Buscar found.
        BtnBuscarPresu.Enabled = True
        BtnBuscarPartida.Enabled = True
        BtnDevolverTTHH.Enabled = True
        BtnVerDetallePrt.Enabled = True
    End Sub

End Class
