' Declares the controls and working fields of a data-entry form derived from FrmClase, and handles
' its construction and disposal. Each control field is declared WithEvents, so its events can be
' bound with Handles clauses. The components container is released only on explicit disposal,
' before control passes to the base class.
Imports Npgsql
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class TH_Frm_Ingreso_Distributivo
    Inherits FrmClase

    'Descripción: Formulario para el ingreso de la información del Distributivo.
    'Utiliza la tabla temporal Fw_Tmp_Tab_Distrib. 
    'Grabar el distributivo, copiar a la tabla presupuesto_cargos
    'Grabar datos de cabecera en Tab_Presupuesto_Distributivo y en Tab_Presupuesto_Distributivo_2 

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Friend access makes these controls reachable from any code in the same assembly, not just
    ''' from this form.
    ''' </summary>
    Friend WithEvents Txtcodigo_dist As System.Windows.Forms.TextBox
    Friend WithEvents Txtanio As System.Windows.Forms.TextBox
    Friend WithEvents Dttfecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtObservacion As System.Windows.Forms.TextBox
    Friend WithEvents BtnProcesar As System.Windows.Forms.Button
    Friend WithEvents GridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ChkFiltraUG As System.Windows.Forms.CheckBox
    Friend WithEvents ChkFiltraRegimen As System.Windows.Forms.CheckBox
    Friend WithEvents CmbFiltraUG As System.Windows.Forms.ComboBox
    Friend WithEvents CmbFiltraRegimen As System.Windows.Forms.ComboBox
    Friend WithEvents ChkInmoviliza As System.Windows.Forms.CheckBox
    Friend WithEvents BtnCerrarDistributivo As System.Windows.Forms.Button
    Friend WithEvents TxtSBU As System.Windows.Forms.TextBox
    Friend WithEvents BtnCambiarCargo As System.Windows.Forms.Button
    Friend WithEvents ChkCerradoTTHH As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCerradoPresu As System.Windows.Forms.CheckBox
    Friend WithEvents TxtParametro As System.Windows.Forms.TextBox
    Friend WithEvents BtnBuscarPresu As System.Windows.Forms.Button
    Friend WithEvents BtnBuscarPartida As System.Windows.Forms.Button
    Friend WithEvents BtnDevolverTTHH As System.Windows.Forms.Button
    Friend WithEvents BtnDevolverPresu As System.Windows.Forms.Button
    Friend WithEvents BtnAprobar As System.Windows.Forms.Button
    Friend WithEvents BtnVerDetallePrt As System.Windows.Forms.Button
    Friend WithEvents BtnIngresarCargo As System.Windows.Forms.Button
    Friend WithEvents BtnCambiaUnidad As System.Windows.Forms.Button
    Friend WithEvents Txtnro_reforma As System.Windows.Forms.TextBox
    Friend WithEvents ChkReforma As System.Windows.Forms.CheckBox
    Friend WithEvents TxtAprobado_ref As System.Windows.Forms.TextBox
    Friend WithEvents LblActualizaReforma As System.Windows.Forms.Label
    Friend WithEvents Pb01 As System.Windows.Forms.ProgressBar

    ''' <summary>
    ''' Holds Nothing until a DataTable is assigned, so code reading it must not assume it is
    ''' filled.
    ''' </summary>
    Dim DTableG As DataTable
    ''' <summary>
    ''' With no As clause, this field is Integer when Option Infer is on and Object otherwise; the
    ''' same applies to nParametro.
    ''' </summary>
    Dim nEditDist = 0
    Dim nParametro = 0

    ''' <summary>
    ''' The constructor only calls InitializeComponent; the control fields stay Nothing until they
    ''' are assigned.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False (the finalizer path), managed objects are left alone; components
        ' may also be Nothing when no container was created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Dispose runs in every case, so the form's own resources are released even when
        ' components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

End Class
