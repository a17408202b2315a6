' Partial form class deriving from FrmClase that declares five event-bound text boxes and two
' string fields, and frees its component container when disposed.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Re_Frm_Facturar
    Inherits FrmClase

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Txtemail1 As System.Windows.Forms.TextBox
    Friend WithEvents Txttelefon1 As System.Windows.Forms.TextBox
    Friend WithEvents Txtdirecci As System.Windows.Forms.TextBox
    Friend WithEvents Txtporcen_exonera As System.Windows.Forms.TextBox
    Friend WithEvents TxtPlaca As TextBox

    ''' <summary>
    ''' Both strings start as Nothing until assigned.
    ''' </summary>
    Dim sRcdEstablecimiento As String
    Dim sRcdPuntoEmision As String

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Frees the container only on explicit disposal, not from a finalizer, and skips it when
        ' it is Nothing.
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

End Class
