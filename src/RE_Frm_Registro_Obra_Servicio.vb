' Edits the work/service text and number of one rerecauda record. On load it reads both fields for
' the current company and the id in TxtRcd_id. Aceptar writes them back and closes the form.
Option Explicit On

Public Class Re_Frm_Registro_Obra_Servicio

    Private Sub Re_Frm_Registro_Obra_Servicio_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CargaDatos()
    End Sub
    Private Sub CargaDatos()
        ' TxtRcd_id must already hold the id when the form loads. Val turns empty or non-numeric
        ' text into 0.
        cad = "select rcd_obra_servicio, rcd_nro_cp from rerecauda where rcd_codemp = '" & vgEmpresa & "' and rcd_id = " & Val(TxtRcd_id.Text) & " "
        RsTmp = Bdd.RetornaTabla(cad)
        Txtdireccion.Text = RsTmp.Rows(0)!rcd_obra_servicio
        Txtsector.Text = RsTmp.Rows(0)!rcd_nro_cp

    End Sub
    Private Sub Guardar()
        Dim Id As Double = Val(Me.TxtRcd_id.Text)
        Dim direccion As String = Me.Txtdireccion.Text
        Dim sector As String = Me.Txtsector.Text

        'Actualiza
        cad = "Update rerecauda SET rcd_obra_servicio  = '" & Replace(direccion, "'", "''") & "', 
        rcd_nro_cp  = " & Val(sector) & "      
        where rcd_id = " & Id & " "
        Call Bdd.EjecutarCadena(cad, 0)
    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        Guardar()
        Me.Close()
    End Sub
End Class
