''' <summary>
''' Exposes Procesa_Campos.ProcesarCampos through the public entry point b.
''' </summary>
Module ProcesaCambiosBDD

    Public Sub b()

        Call Procesa_Campos.ProcesarCampos()

    End Sub

End Module
