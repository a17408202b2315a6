Module Procesa_Campos
    ''' <summary>
    ''' Public entry point; its only step is calling CAMBIOS_BASE01.
    ''' </summary>
    Public Sub ProcesarCampos()
        CAMBIOS_BASE01()
    End Sub

    Private Sub CAMBIOS_BASE01()

    End Sub

End Module
