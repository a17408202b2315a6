Imports VB = Microsoft.VisualBasic
Imports System.io

Public Class Re_Frm_Migrar_Tabla_Ajuste

    ''' <summary>
    ''' Empty handler; this form's own controls are built in InitializeComponent.
    ''' </summary>
    Private Sub Re_Frm_Migrar_Tabla_Ajuste_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub CmdBuscar_Click(sender As Object, e As EventArgs) Handles CmdBuscar.Click
        ' ShowDialog blocks until the search form is hidden, and the chosen code is then read from
        ' its Tag.
        Re_Frm_Migrar_Tabla_Ajuste_Buscar.ShowDialog()
        ' Val turns an empty or non-numeric Tag into 0, so 0 means nothing was chosen.
        Dim nCodigo As Double = Val(Re_Frm_Migrar_Tabla_Ajuste_Buscar.Tag)
        Re_Frm_Migrar_Tabla_Ajuste_Buscar.Close()
        If nCodigo = 0 Then Exit Sub
        TxtCodigo.Text = nCodigo
        ' Contabilizar is enabled only after a nonzero code has been loaded.
        BtnContabilizar.Enabled = True
    End Sub

    Private Sub BtnContabilizar_Click(sender As Object, e As EventArgs) Handles BtnContabilizar.Click
        ' The code is copied before the modal dialog opens, so the receiving form already holds it
        ' when shown.
        Re_Frm_Genera_Cpbte_Ajuste.TxtCodigo.Text = TxtCodigo.Text
        Re_Frm_Genera_Cpbte_Ajuste.ShowDialog()
        Re_Frm_Genera_Cpbte_Ajuste.Close()
    End Sub

End Class
