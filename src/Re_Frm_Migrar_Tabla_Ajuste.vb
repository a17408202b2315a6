Imports VB = Microsoft.VisualBasic
Imports System.io

Public Class Re_Frm_Migrar_Tabla_Ajuste

    ''' <summary>
    ''' Empty handler; this form's own controls are built in InitializeComponent.
    ''' </summary>
    Private Sub Re_Frm_Migrar_Tabla_Ajuste_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

End Class
