Imports Npgsql

''' <summary>
''' Same work as RetornaTabla and EjecutarCadena in Bdd, on the shared connection cn, but the
''' values go in as Npgsql parameters (@nombre) instead of being pasted into the SQL text.
''' </summary>
Module Mdl_Bdd_Parametros

    Function RetornaTablaParametros(ByVal Sql As String, ByVal ParamArray aParametros() As NpgsqlParameter) As DataTable
        Try
            Cnex.RealizaConexion()
            Dim oCmd As New NpgsqlCommand(Sql, cn)
            oCmd.Parameters.AddRange(aParametros)
            Dim dtrDatos As NpgsqlDataReader = oCmd.ExecuteReader(CommandBehavior.Default)
            Dim sTablaRec As New DataTable
            sTablaRec.Load(dtrDatos)
            For ncol = 0 To sTablaRec.Columns.Count - 1
                sTablaRec.Columns(ncol).ReadOnly = False
            Next
            Return sTablaRec
        Catch ex As Exception
            MessageBox.Show(Err.Description)
            Return New DataTable
        End Try
    End Function

    Function EjecutarCadenaParametros(ByVal sCadenaSql As String, ByVal ParamArray aParametros() As NpgsqlParameter)
        Try
            Cnex.RealizaConexion()
            Dim oCmd As New NpgsqlCommand(sCadenaSql, cn)
            oCmd.Parameters.AddRange(aParametros)
            oCmd.ExecuteNonQuery()
            EjecutarCadenaParametros = 1
        Catch ex As Exception
            EjecutarCadenaParametros = 0
            Mensajes(ex.Message)
        End Try
    End Function

End Module
