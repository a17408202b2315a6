Imports System.Reflection
Imports Npgsql

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
<Assembly: TestCollectionOrderer("PrilaTor.Tests.OrdenPorNombre", "PrilaTor.Tests")>

''' <summary>Las clases de prueba corren siempre en el mismo orden (por nombre).</summary>
Public Class OrdenPorNombre
    Implements ITestCollectionOrderer
    Public Function OrderTestCollections(colecciones As IEnumerable(Of Xunit.Abstractions.ITestCollection)) As IEnumerable(Of Xunit.Abstractions.ITestCollection) Implements ITestCollectionOrderer.OrderTestCollections
        Return colecciones.OrderBy(Function(c) c.DisplayName)
    End Function
End Class

''' <summary>
''' Lo que SiFrmMain_Load hace después del login y de la verificación del código de acceso, para
''' el usuario sembrado, y lo que un usuario hace con el teclado: contestar los mensajes y los
''' diálogos modales que el programa abre.
''' </summary>
Public Module Entorno
    Public Const ClaveAdministrador As String = "admin123"
    Private bIniciado As Boolean
    Public MensajesVistos As New List(Of String)
    Private Respuestas As New Queue(Of DialogResult)
    Private Dialogos As New List(Of KeyValuePair(Of String, Action(Of Form)))
    Private Atendiendo As New HashSet(Of Form)
    <ThreadStatic> Private Reloj As Timer

    Public Sub Inicia(Optional sUsuario As String = "ADMINISTRADOR", Optional sClave As String = ClaveAdministrador)
        Vigila()
        MensajesVistos.Clear()
        Respuestas.Clear()
        Dialogos.Clear()
        If bIniciado And vgNombreUsuario = sUsuario Then Exit Sub
        ' Arranque sin parámetros de línea de comandos, como SiFrmMain_Load.
        vgCodUsuParametro = "" : vgClaveParametro = "" : vgCodFormaParametro = ""
        VariablesDeConexion()
        Assert.Equal(1, Cnex.ValidaUsuario(sUsuario, sClave, vgConexBDD))
        AsignacionDeVariables()
        VerificaCambiosBaseDatos()
        ActualizaMenus()
        vgAnio = Year(Now)
        bIniciado = True
    End Sub

    ''' <summary>Abre una opción del menú como EjecutarFormulario: forma por nombre, Tag = parametro.</summary>
    Public Function AbreMenu(sCodigo As String) As Form
        Dim Rs As DataTable = Consulta("select forma, parametro from si_menus where codigo = @p0", sCodigo)
        vgCodSistema = Val(Left(sCodigo, 2))
        vgCodigoMenuPrinSeleccionado = sCodigo
        vgFormConsultaUser = VerificaFormularioConsultaPorUsuario(sCodigo)
        Dim frm As Form = Activator.CreateInstance(GetType(SiFrmMain).Assembly.GetType("PrilaTor." & Rs.Rows(0)("forma").ToString.Trim))
        frm.Tag = Rs.Rows(0)("parametro")
        frm.Show()
        Return frm
    End Function

    ''' <summary>La próxima caja de mensaje se contesta con esta respuesta (las demás con Sí/Aceptar).</summary>
    Public Sub Responde(ParamArray r() As DialogResult)
        For Each x In r : Respuestas.Enqueue(x) : Next
    End Sub

    ''' <summary>Cuando el programa abra modalmente la forma sNombre, se ejecuta la acción sobre ella.</summary>
    Public Sub AlAbrir(sNombre As String, accion As Action(Of Form))
        Dialogos.Add(New KeyValuePair(Of String, Action(Of Form))(sNombre, accion))
    End Sub

    ''' <summary>El diálogo de búsqueda sNombre, cuando se abra: escribe sTexto en TxtBuscaPor y Aceptar.</summary>
    Public Sub AlBuscar(sNombre As String, sTexto As String)
        AlAbrir(sNombre, Sub(f)
                             Ctl(Of TextBox)(f, "TxtBuscaPor").Text = sTexto
                             Ctl(Of Button)(f, "CmdAceptar").PerformClick()
                         End Sub)
    End Sub

    ''' <summary>El diálogo sNombre, cuando se abra: elige en Grid1 la fila con ese valor y Aceptar.</summary>
    Public Sub AlElegir(sNombre As String, sColumna As String, sValor As String)
        AlAbrir(sNombre, Sub(f)
                             EligeFila(Ctl(Of DataGridView)(f, "Grid1"), sColumna, sValor)
                             Ctl(Of Button)(f, "CmdAceptar").PerformClick()
                         End Sub)
    End Sub

    Private Sub Vigila()
        If Reloj IsNot Nothing Then Exit Sub
        Reloj = New Timer With {.Interval = 100}
        AddHandler Reloj.Tick, AddressOf Reloj_Tick
        Reloj.Start()
    End Sub

    Private Sub Reloj_Tick(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            If f.GetType.Name = "MessageBoxForm" Then
                MensajesVistos.Add(f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                ' Mono no libera la caja: sin dueño, su finalizador no toca una forma ya finalizada.
                f.Owner = Nothing
                f.DialogResult = If(Respuestas.Count > 0, Respuestas.Dequeue, DialogResult.Yes)
            ElseIf f.Modal Then
                If Atendiendo.Contains(f) Then Continue For
                Dim i = Dialogos.FindIndex(Function(d) d.Key = f.GetType.Name)
                If i >= 0 Then
                    Dim accion = Dialogos(i).Value
                    Dialogos.RemoveAt(i)
                    ' La acción corre fuera del tic del reloj (Mono no repite un tic mientras otro
                    ' corre), así puede abrir otro diálogo o un mensaje que el reloj conteste.
                    Dim dlg = f
                    Atendiendo.Add(dlg)
                    dlg.BeginInvoke(New Action(Sub()
                                                   Try
                                                       accion(dlg)
                                                   Finally
                                                       Atendiendo.Remove(dlg)
                                                   End Try
                                               End Sub))
                Else
                    ' Un diálogo que la prueba no esperaba: se anota y se cierra.
                    MensajesVistos.Add("forma: " & f.GetType.Name)
                    f.Close()
                End If
            End If
        Next
    End Sub

    Public Function Consulta(sSql As String, ParamArray valores() As Object) As DataTable
        Cnex.RealizaConexion()
        Using cmd As New NpgsqlCommand(sSql, cn)
            For i = 0 To valores.Length - 1
                cmd.Parameters.AddWithValue("p" & i, valores(i))
            Next
            Dim t As New DataTable
            Using dr = cmd.ExecuteReader
                t.Load(dr)
            End Using
            Return t
        End Using
    End Function

    Public Function Valor(sSql As String, ParamArray valores() As Object) As Object
        Dim t = Consulta(sSql, valores)
        Return If(t.Rows.Count = 0, Nothing, t.Rows(0)(0))
    End Function

    Public Sub Ejecuta(sSql As String, ParamArray valores() As Object)
        Cnex.RealizaConexion()
        Using cmd As New NpgsqlCommand(sSql, cn)
            For i = 0 To valores.Length - 1
                cmd.Parameters.AddWithValue("p" & i, valores(i))
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Control de una forma por nombre, donde esté (los de la clase base son Friend o Public).</summary>
    Public Function Ctl(Of T As Control)(frm As Form, sNombre As String) As T
        Return CType(frm.Controls.Find(sNombre, True)(0), T)
    End Function

    ''' <summary>Llama un método privado de la forma, como lo hacen sus propios eventos.</summary>
    Public Function Llama(obj As Object, sMetodo As String, ParamArray args() As Object) As Object
        Return obj.GetType.GetMethod(sMetodo, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.Static).Invoke(obj, args)
    End Function

    ''' <summary>
    ''' Hace lo que imprime y devuelve la línea nueva que reportes.exe (que corre aparte) anotó para
    ''' esta base en su registro, o "" si no llega.
    ''' </summary>
    Public Function Imprime(accion As Action) As String
        Dim sLog = IO.Path.Combine(vgDirectorioReporteExe.Replace("\", "/"), "reportes.log")
        Dim nAntes = If(IO.File.Exists(sLog), IO.File.ReadAllLines(sLog).Length, 0)
        accion()
        For i = 1 To 100
            Dim sLinea = If(IO.File.Exists(sLog), IO.File.ReadAllLines(sLog).Skip(nAntes).LastOrDefault(Function(l) l.Contains(" " & vgConexODBC & "#")), Nothing)
            If sLinea IsNot Nothing Then Return sLinea.Replace("'", "").Trim
            Threading.Thread.Sleep(100)
        Next
        Return ""
    End Function

    ''' <summary>La acción corre con la configuración regional de Ecuador (coma decimal), y luego vuelve la de antes.</summary>
    Public Sub ConComaDecimal(accion As Action)
        Dim Cultura = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-EC")
        Try
            accion()
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = Cultura
        End Try
    End Sub

    ''' <summary>El usuario escribe en el campo y pasa al siguiente (Leave, LostFocus).</summary>
    Public Sub Escribe(txt As Control, sTexto As String)
        txt.Focus()
        Application.DoEvents()
        txt.Text = sTexto
        txt.FindForm.SelectNextControl(txt, True, True, True, True)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' El usuario llega a la caja con Tab desde la anterior, que selecciona lo que tiene, y teclea
    ''' el texto: cada tecla llega a la caja como el mensaje WM_CHAR que Windows le envía.
    ''' </summary>
    Public Sub Teclea(txt As TextBox, sTexto As String)
        Dim f = txt.FindForm
        f.SelectNextControl(txt, False, True, True, True)
        f.SelectNextControl(f.ActiveControl, True, True, True, True)
        Assert.Same(txt, f.ActiveControl)
        txt.SelectAll()
        For Each c In sTexto
            Llama(txt, "WndProc", Message.Create(txt.Handle, &H102, New IntPtr(AscW(c)), IntPtr.Zero))
        Next
    End Sub

    ''' <summary>El usuario pone el cursor en la fila cuya columna tiene ese valor.</summary>
    Public Sub EligeFila(g As DataGridView, sColumna As String, sValor As String)
        For Each r As DataGridViewRow In g.Rows
            If r.Cells(sColumna).Value.ToString.Trim = sValor Then
                g.CurrentCell = r.Cells(r.Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible).ColumnIndex)
                Exit Sub
            End If
        Next
        Throw New Exception("No está " & sValor & " en " & sColumna)
    End Sub

    Public Function Imprime(boton As Button) As String
        Return Imprime(Sub() boton.PerformClick())
    End Function
End Module
