''' <summary>
''' Base form that the maintenance screens build on. Load reads TxtvgSeEjecutaDesdeV1 from
''' SiFrmMain, runs InicializaObjetosForm over PnlControles, copies LblTitulo into the caption and
''' starts in browse mode. HabilitarClass is the one switch between browse and edit: Grabar and
''' Cancelar are enabled exactly when the other buttons, the navigation panel and the ABC search are
''' disabled. Nuevo and Editar set ChkNuevoEditar (False for new, True for edit) and then enter edit
''' mode, while Grabar and Cancelar return to browse mode. Handlers that a derived form declares for
''' the same buttons run in addition to these ones.
''' </summary>
Public Class FrmClase
    Public bAprueba As Boolean
    Public bDesaprueba As Boolean

    Private Sub FrmClase_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        TxtSeEjecutaV1.Text = Val(SiFrmMain.TxtvgSeEjecutaDesdeV1.Text)

        InicializaObjetosForm(Me, PnlControles)

        Me.Text = LblTitulo.Text
        HabilitarClass(False)

    End Sub

    Private Sub FrmClase_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' The subclasses assign bAprueba / bDesaprueba in their own Load, after this class's:
        ' Aprobar / Desaprobar are shown to whom they allow it, and hidden again for read-only users.
        If bAprueba Then CmdAprobar.Visible = True
        If bDesaprueba Then CmdDesaprobar.Visible = True
        InicializaObjetosForm(Me, PnlControles)
    End Sub

    Public Sub HabilitarClass(ByVal bValor As Boolean)

        ' True: a record is being created or edited; False: browsing.
        CmdNuevo.Enabled = Not bValor
        CmdEditar.Enabled = Not bValor
        CmdBuscar.Enabled = Not bValor
        CmdImprimir.Enabled = Not bValor
        CmdEliminar.Enabled = Not bValor
        CmdAprobar.Enabled = Not bValor
        CmdDesaprobar.Enabled = Not bValor
        CmdGrabar.Enabled = bValor
        CmdCancelar.Enabled = bValor
        PnlNavegacion.Enabled = Not bValor
        CntBuscarPorAbc.Enabled = Not bValor
        CmdSalir.Enabled = Not bValor

    End Sub

    Public Sub RepresentaNroRegistros(Optional ByVal nNroRegistros As Double = 0)

        LblNroRegistrosABC.Text = nNroRegistros & " Registros Encontrados"

    End Sub

    Private Sub CmdNuevo_Click(sender As Object, e As EventArgs) Handles CmdNuevo.Click
        ChkNuevoEditar.Checked = False
        HabilitarClass(True)
    End Sub

    Private Sub CmdEditar_Click(sender As Object, e As EventArgs) Handles CmdEditar.Click
        ChkNuevoEditar.Checked = True
        HabilitarClass(True)
    End Sub

    Private Sub CmdGrabar_Click(sender As Object, e As EventArgs) Handles CmdGrabar.Click
        HabilitarClass(False)
    End Sub

    Private Sub CmdCancelar_Click(sender As Object, e As EventArgs) Handles CmdCancelar.Click
        HabilitarClass(False)
    End Sub

    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        Me.Close()
    End Sub

    Private Sub TxtBuscarPorAbc_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscarPorAbc.TextChanged

        EsNumerico(TxtBuscarPorAbc.Text.Trim, ChkBuscarPorAbc)

    End Sub

End Class
