Imports Npgsql

''' <summary>
''' Address of an invoice: canton and parish (siprocan codes), dirección, sector and lote of
''' rerecauda. The caller fills TxtRcd_id before showing it; Aceptar saves the five fields on that
''' row and closes.
''' </summary>
Public Class Re_Frm_Registro_Direccion

    Private Sub Re_Frm_Registro_Direccion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CargaDatos()
    End Sub

    Private Sub CargaDatos()
        ' The cantons are those of the institution's province (coempre.provincia); the parishes
        ' are those of the chosen canton.
        CargarCombosCantonParroquia(CmbCanton, vgCodigoProv)

        ' TxtRcd_id must be set before Load, and Rows(0) expects that record to exist.
        cad = "select rcd_canton, rcd_parroquia, rcd_direccion, rcd_sector, rcd_lote from rerecauda where rcd_codemp = @codemp and rcd_id = @rcd_id "
        RsTmp = RetornaTablaParametros(cad, New NpgsqlParameter("@codemp", vgEmpresa), New NpgsqlParameter("@rcd_id", CDec(Val(TxtRcd_id.Text))))

        ' A code that is not in the list leaves the combo with no selection.
        CmbCanton.SelectedValue = RsTmp.Rows(0)!rcd_canton.ToString.Trim
        CargarCombosCantonParroquia(CmbParroquia, RsTmp.Rows(0)!rcd_canton.ToString.Trim)
        CmbParroquia.SelectedValue = RsTmp.Rows(0)!rcd_parroquia.ToString.Trim
        Txtdireccion.Text = RsTmp.Rows(0)!rcd_direccion.ToString.Trim
        Txtsector.Text = RsTmp.Rows(0)!rcd_sector.ToString.Trim
        Txtlote.Text = RsTmp.Rows(0)!rcd_lote.ToString.Trim

    End Sub

    Private Sub Guardar()
        Dim Id As Double = Val(Me.TxtRcd_id.Text)
        ' No selection saves an empty code.
        Dim sCanton As String = If(CmbCanton.SelectedValue, "").ToString.Trim
        Dim sParroquia As String = If(CmbParroquia.SelectedValue, "").ToString.Trim

        'Actualiza
        cad = "update rerecauda set rcd_canton = @canton,
        rcd_parroquia = @parroquia,
        rcd_direccion = @direccion,
        rcd_sector = @sector,
        rcd_lote = @lote
        where rcd_codemp = @codemp
        and rcd_id = @rcd_id "
        EjecutarCadenaParametros(cad,
            New NpgsqlParameter("@canton", sCanton),
            New NpgsqlParameter("@parroquia", sParroquia),
            New NpgsqlParameter("@direccion", Txtdireccion.Text.Trim),
            New NpgsqlParameter("@sector", Txtsector.Text.Trim),
            New NpgsqlParameter("@lote", Txtlote.Text.Trim),
            New NpgsqlParameter("@codemp", vgEmpresa),
            New NpgsqlParameter("@rcd_id", CDec(Id)))
    End Sub

    ''' <summary>
    ''' Only a choice made by the user reloads the parishes; loading the canton list does not.
    ''' </summary>
    Private Sub CmbCanton_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbCanton.SelectionChangeCommitted
        CargarCombosCantonParroquia(CmbParroquia, If(CmbCanton.SelectedValue, "").ToString)
    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        Guardar()
        Me.Close()
    End Sub
End Class
