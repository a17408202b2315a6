''' <summary>
''' Shows and edits the parameters row in cocert_tesoreria_param for the year vgAnio. Loading reads
''' that row, or inserts a default one if none exists. Editar unlocks the fields, Grabar locks them
''' and writes an UPDATE keyed on the year kept in TxtPk, and Cancelar locks them and reloads from
''' the database, discarding unsaved edits.
''' </summary>
Public Class Te_Frm_Certificado_No_Adeudar_Parametros

    Private Sub Te_Frm_Certificado_No_Adeudar_Parametros_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Buscar()
    End Sub
    Private Sub Buscar()
        cad = "select * from cocert_tesoreria_param where prm_anio = " & vgAnio & ""
        RsSql = RetornaTabla(cad)
        ' If the year has no row, one is inserted with sequence 0, 30 days and cost 1, so row 0
        ' always exists for the lines below.
        If RsSql.Rows.Count = 0 Then
            RsSql.Rows.Add()
            RsSql.Rows(0)("prm_anio") = vgAnio
            RsSql.Rows(0)("prm_secuen") = 0
            RsSql.Rows(0)("prm_nro_dias") = 30
            RsSql.Rows(0)("prm_costo") = 1
            Insertar(RsSql, "cocert_tesoreria_param")
        End If

        ' TxtPk keeps the loaded year, and Grabar uses it in the WHERE clause.
        Me.TxtPk.Text = RsSql.Rows(0)("prm_anio")

        Me.Txtprm_anio.Text = RsSql.Rows(0)("prm_anio")
        Me.Txtprm_secuen.Text = RsSql.Rows(0)("prm_secuen")
        Me.Txtprm_nro_dias.Text = RsSql.Rows(0)("prm_nro_dias")
        Me.Txtprm_costo.Text = RsSql.Rows(0)("prm_costo")

    End Sub
    Private Sub Habilitar_local(ByVal bValorBoolean As Boolean)
        Me.Txtprm_secuen.Enabled = bValorBoolean
        Me.Txtprm_nro_dias.Enabled = bValorBoolean
        Me.Txtprm_costo.Enabled = bValorBoolean

    End Sub
    Private Sub CmdGrabar_Click(sender As Object, e As EventArgs) Handles CmdGrabar.Click
        Habilitar_local(False)

        ' Val keeps only the leading number of each box: "12abc" gives 12, and "abc" gives 0.
        cad = "update cocert_tesoreria_param set 
        prm_secuen = " & Val(Txtprm_secuen.Text) & " , 
        prm_nro_dias = " & Val(Txtprm_nro_dias.Text) & ", 
        prm_costo = " & Val(Txtprm_costo.Text) & " 
        where prm_anio = " & Val(TxtPk.Text) & " "
        EjecutarCadena(cad, 0)
    End Sub

    Private Sub CmdEditar_Click(sender As Object, e As EventArgs) Handles CmdEditar.Click
        Habilitar_local(True)
    End Sub

    Private Sub CmdCancelar_Click(sender As Object, e As EventArgs) Handles CmdCancelar.Click
        Habilitar_local(False)
        Buscar()
    End Sub
End Class
