''' <summary>
''' The Tag carries the date both ways: the caller sets it before showing, then reads the formatted
''' choice from it after closing.
''' </summary>
Public Class Si_Frm_Fecha_Aprobacion
    Private Sub Si_Frm_Fecha_Aprobacion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        '********************************************************************************
        'NOMBRE:            Si_Frm_Fecha_Aprobacion_Load
        'DESCRIPCION:       Se cargan los datos Iniciales
        'PARAMETROS:        
        'RETORNA:           
        'FECHA MOD:         25/Febrero/2008
        'VERSION:           00001
        '********************************************************************************
        Dim Fecha As Object

        Fecha = Me.Tag
        ' A blank Tag falls back to vgFecha; text that CDate cannot read as a date raises an
        ' error.
        If Fecha.ToString.Trim.Length = 0 Then
            Fecha = vgFecha
        End If
        ClnFechaAprobacion.SelectionStart = CDate(Fecha)
        ClnFechaAprobacion.SelectionEnd = CDate(Fecha)
        ' Cleared so that closing without Aceptar leaves the Tag empty rather than holding the
        ' preset date.
        Me.Tag = ""
    End Sub

    Private Sub CmdAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdAceptar.Click
        '********************************************************************************
        'NOMBRE:            CmdAceptar_Click
        'DESCRIPCION:       Cierra la ventana actual almacenando la fecha seleccionada en el tag de la misma
        'PARAMETROS:        
        'RETORNA:           
        'FECHA MOD:         25/Febrero/2008
        'VERSION:           00001
        '********************************************************************************
        Me.Tag = Funciones.FormatoFecha(ClnFechaAprobacion.SelectionEnd)
        Me.Close()
    End Sub
End Class
