''' <summary>
''' Opens application screens chosen by menu code and adjusts form controls to the current user's
''' access level. EjecutarFormulario first calls VerificaCambioFechaSistema, which compares the PC
''' date with the server date and stops everything when they differ. Codes beginning with 888 or 999
''' open fixed system forms. Any other code is looked up in si_menus, which gives either a report to
''' print or a form class name to create by reflection. InicializaObjetosForm reads
''' vgFormConsultaUser, which EjecutarFormulario sets before opening the form, so a form calling it
''' sees the flag for the menu that opened it.
''' </summary>
Module Mdl_EjeForm

    Public Sub EjecutarFormulario(mnuId As String)
        Try
            Dim load As String
            Dim nroArgs As Integer

            ' A nonzero date difference returns 0 here, so no form or report opens until the clock
            ' matches the server.
            If VerificaCambioFechaSistema() = 0 Then
                Exit Sub
            End If

            load = ""
            nroArgs = 0

            If Mid(mnuId, 1, 3) <> "999" And Mid(mnuId, 1, 3) <> "888" Then
                vgCodigoMenuPrinSeleccionado = mnuId

                vgFormConsultaUser = VerificaFormularioConsultaPorUsuario(vgCodigoMenuPrinSeleccionado)

                ' Single quotes in mnuId are doubled so the code stays inside its SQL literal;
                ' rows with an empty forma are excluded, so load stays empty when nothing is
                ' configured.
                sql = "select forma, parametro, opcion_ext from si_menus where sistema = " & vgCodSistema & " and forma <> '' and codigo = '" & Replace(mnuId, "'", "''") & "'"
                RsSql = RetornaTabla(sql)
                Dim opcionEsRep As Integer

                If Not IsNothing(RsSql) Then
                    If RsSql.Rows.Count > 0 Then

                        load = RsSql.Rows(0).Item("forma").ToString().Trim
                        nroArgs = RsSql.Rows(0).Item("parametro")
                        opcionEsRep = Nvl(RsSql.Rows(0).Item("opcion_ext"), 0)
                    End If
                End If

                ' opcionEsRep stays 0 when no row is found; load is then empty and nothing opens.
                If opcionEsRep = 1 Then
                    ' The report name and a zero are joined by '#', so a forma of RptVentas gives
                    ' RptVentas#0.
                    vgParametrosRep = $"{load}#{0}"

                    Call Imprimir(vgParametrosRep)

                Else
                    If load.Trim.Length > 0 Then
                        ' Menu form names are stored without the namespace, so it is prefixed
                        ' before the type is looked up in the entry assembly.
                        load = "PrilaTor." & load
                        Dim abrirArc As System.Reflection.Assembly
                        Dim tipoArc As Type

                        'instancia al ensamblado
                        abrirArc = Reflection.Assembly.GetEntryAssembly

                        'tipo que corresponde a formulario
                        tipoArc = abrirArc.GetType(load)

                        'abre el formulario
                        Dim frm1 As System.Windows.Forms.Form = CType(Activator.CreateInstance(tipoArc), System.Windows.Forms.Form)
                        ' Tag hands the menu's parametro value to the new form, which can read it
                        ' when it loads.
                        frm1.Tag = nroArgs

                        ' The form is modal, so it is closed and disposed only after the user
                        ' leaves it.
                        frm1.ShowDialog()
                        frm1.Close()
                        frm1.Dispose()
                    End If
                End If
            Else
                If Mid(mnuId, 1, 3) = "888" Then '------------------ Config. del Sistema
                    Select Case mnuId
                        Case "888.001" 'Configurar acceso se
                            Se_Frm_Configuracion_Acceso.ShowDialog()
                            Se_Frm_Configuracion_Acceso.Close()
                        Case "888.002" 'Usuarios
                            Se_Frm_Usuarios.ShowDialog()
                            Se_Frm_Usuarios.Close()
                        Case "888.003" 'Roles y perfiles
                            Se_Frm_Roles_Perfiles.ShowDialog()
                            Se_Frm_Roles_Perfiles.Close()
                        Case "888.004" 'Resetear Claves
                            Se_Frm_Resetear_Claves.ShowDialog()
                            Se_Frm_Resetear_Claves.Close()
                        ' This code matches but runs nothing.
                        Case "888.005" 'Config. Adm.Usuarios  
                    End Select
                End If

                If Mid(mnuId, 1, 3) = "999" Then '------------------ Herramientas
                    Select Case mnuId
                        Case "999.001" 'Cambiar Contraseña
                            Se_Frm_Cambiar_Contrasena.ShowDialog()
                            Se_Frm_Cambiar_Contrasena.Close()
                        Case "999.002" 'Acerca de...PrilaTor
                            Si_frm_Acerca_de.ShowDialog()
                        Case "999.004" 'SALIR
                            ' Closing the main form is followed by End, which ends the whole
                            ' process.
                            SiFrmMain.Close()
                            End
                    End Select
                End If

            End If

        Catch ex As Exception
            ' Err.Description carries the caught exception's message, such as a failed type lookup
            ' or form creation.
            MessageBox.Show(Err.Description)
        End Try
    End Sub

    Public Sub InicializaObjetosForm(frmFormulario As Form, ObjGrpBox As Panel)

        Dim opcTest As Integer
        Dim objPru As String
        Dim cntr As Object
        Dim opcCtrl As Integer

        'Control
        Dim cmdCtr1 As Button
        Dim chkCtr1 As CheckBox

        ' When the flag is nonzero, the listed controls are always hidden; when it is zero, they
        ' are hidden only if vgEsUsuarioConsulta is 3.
        opcCtrl = vgFormConsultaUser

        'Primera Revision
        For Each cntr In frmFormulario.Controls

            opcTest = 0

            ' Trimming and upper-casing make the name match case-insensitive.
            objPru = cntr.Name.Trim.ToUpper

            'Control
            cmdCtr1 = Nothing
            chkCtr1 = Nothing

            If TypeOf (cntr) Is Button Then
                cmdCtr1 = cntr
            End If

            If TypeOf (cntr) Is CheckBox Then
                chkCtr1 = cntr
            End If

            Select Case objPru
                Case "CHKABRIRCERRAR"
                    'checkbox supervisor
                    opcTest = 1
            End Select

            ' The form named Se_Frm_Usuarios keeps all its controls visible.
            If opcTest = 1 And frmFormulario.Name <> "Se_Frm_Usuarios" Then

                If TypeOf (cntr) Is Button Then

                    If opcCtrl = 0 Then
                        If vgEsUsuarioConsulta = 3 Then cmdCtr1.Visible = False
                    Else
                        cmdCtr1.Visible = False
                    End If

                End If

                If TypeOf (cntr) Is CheckBox Then

                    If opcCtrl = 0 Then
                        If vgEsUsuarioConsulta = 3 Then chkCtr1.Visible = False
                    Else
                        chkCtr1.Visible = False
                    End If
                End If
            End If

        Next

        ' The panel's direct children are checked for the edit and approval buttons named below;
        ' other controls keep their visibility.
        For Each cntr In ObjGrpBox.Controls

            opcTest = 0

            objPru = cntr.Name.Trim.ToUpper

            'Control
            cmdCtr1 = Nothing

            If TypeOf (cntr) Is Button Then
                cmdCtr1 = cntr
            End If

            Select Case objPru
                Case "CMDNUEVO", "CMDEDITAR", "CMDCANCELAR", "CMDGRABAR", "CMDAPROBAR", "CMDDESAPROBAR", "CMDELIMINAR"
                    opcTest = 1
            End Select

            If opcTest = 1 And frmFormulario.Name <> "Se_Frm_Usuarios" Then

                If TypeOf (cntr) Is Button Then

                    If opcCtrl = 0 Then
                        If vgEsUsuarioConsulta = 3 Then cmdCtr1.Visible = False
                    Else
                        cmdCtr1.Visible = False
                    End If
                End If

            End If

        Next

    End Sub

    ''' <summary>
    ''' Returns 1 when the PC date matches the server date, otherwise shows a warning and returns 0.
    ''' The result is untyped.
    ''' </summary>
    Public Function VerificaCambioFechaSistema()
        Dim datFechaServidor
        Dim datFechaSistema

        datFechaServidor = RetornaFechaServer(0)
        datFechaSistema = FormatoFecha(Date.Now)

        ' The database performs the date subtraction, so any nonzero day count fails the check,
        ' whether the PC clock is ahead or behind.
        cad = "select date('" & datFechaServidor & "') - date('" & datFechaSistema & "') as retorna "

        Dim diferFecha = RetornaUnValor(cad)


        If diferFecha <> 0 Then
            ' The message shows the server date so the user can correct the PC clock.
            Call Mensajes("Se ha detectado el cambio de fecha del Computador, la fecha debe ser " & datFechaServidor & Chr(13) & "", 0)
            VerificaCambioFechaSistema = 0
            Exit Function
        End If

        VerificaCambioFechaSistema = 1

    End Function

End Module
