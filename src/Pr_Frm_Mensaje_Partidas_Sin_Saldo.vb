' Handles the base class's Load event with a handler that runs no code.
Option Strict On
Option Explicit On

Public Class Pr_Frm_Mensaje_Partidas_Sin_Saldo
    Private Sub Pr_Frm_Mensaje_Partidas_Sin_Saldo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
End Class
