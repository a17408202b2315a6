''' <summary>
''' Runs the schema checks, tables first and then columns, and runs SQL text as a non-query on the
''' shared Npgsql connection cn, returning 1 or letting any exception reach the caller.
''' </summary>
Module Mod_Procesos_BDD

    Sub VerificaCambiosBaseDatos()
        EjecutaCambiosBaseDatos()
    End Sub

    Private Sub EjecutaCambiosBaseDatos()
        Verifica_BDD_Tablas()
        Verifica_BDD_Campos()
    End Sub

    Function EjecutarCadenaRevisionBDD(ByVal sCadenaSql As String, Optional ByVal nRepresentaMensaje As Integer = 0) As Object
        Dim Datos As New Npgsql.NpgsqlCommand(sCadenaSql, cn)

        Datos.ExecuteNonQuery()
        Return 1
    End Function

End Module
