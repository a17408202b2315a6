' Runs the main window of a desktop program backed by PostgreSQL. On load it reads an optional
' launch argument, shows a login dialog, checks an authorization code (ending the program if it is
' missing) and fills the year and module combos. Each module chosen in CmbSistemas rebuilds the
' menu strip from si_menus rows the user has si_roles entries for, plus fixed Security and System
' entries. Every submenu click goes to EjecutarFormulario with the item's Tag code. For module 9
' the main screen also shows counts of expired and expiring guarantees, which are refreshed after
' each listing is closed.
Imports Npgsql


Public Class SiFrmMain
    ''' <summary>
    ''' Name of the current module, set by LlamaGenerarMenu and reused in the status bar when the
    ''' fiscal year changes.
    ''' </summary>
    Dim sModuloSelec As String
    ''' <summary>
    ''' Declared without a type, so it is late-bound; LlamaGenerarMenu disposes it and replaces it
    ''' with a new MenuStrip on each module change.
    ''' </summary>
    Dim mnuMenuUsuario = New MenuStrip
    ''' <summary>
    ''' Shared scratch item that GeneraMenu reuses for each top-level entry it builds.
    ''' </summary>
    Dim mnuOpcion As System.Windows.Forms.ToolStripMenuItem


    Private Sub SiFrmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' CAPTURAR PARAMETROS DE CODIGO DE USUARIO, CLAVE DE BDD, PRIMERA FORMA A EJECUTAR TODO DESDE V1
        Dim Args As String() = Environment.GetCommandLineArgs()
        Dim i As Byte
        Dim Parametros = ""
        ' Only index 1, the first argument after the executable path, is kept, with a trailing
        ' vbCrLf.
        For i = LBound(Args) To UBound(Args)
            If i = 1 Then
                Parametros = Parametros & Args(i) & vbCrLf
            End If
        Next
        ' The globals are reset first so that a launch without arguments leaves no launch form,
        ' year 0 and the flag at 0.
        vgCodUsuParametro = ""
        vgClaveParametro = ""
        vgCodFormaParametro = ""
        vgAnioParametro = 0
        vgSeEjecutaDesdeV1 = 0
        If Parametros.Trim.Length > 0 Then
            ' REMPLAZAR LAS COMILLAS A NADA
            Parametros = Parametros.Replace("'", "")

            '  "'02#priratix#10#2016'")
            Dim nCorte = InStr(Parametros, "#")
            ' Walk-through for "02#priratix#10#2016" plus the trailing vbCrLf. InStr gives 3, so the
            ' user is "02". Substring(3, 14 - 3) leaves "priratix#10#2016", because Trim.Length drops
            ' the CRLF. The password is then "priratix", the form "10" and the year Val("2016").
            vgCodUsuParametro = Parametros.Substring(0, nCorte - 1)
            Parametros = Parametros.Substring(nCorte, Parametros.Trim.Length - nCorte)
            nCorte = InStr(Parametros, "#")
            vgClaveParametro = Parametros.Substring(0, nCorte - 1)
            Parametros = Parametros.Substring(nCorte, Parametros.Trim.Length - nCorte)
            nCorte = InStr(Parametros, "#")
            vgCodFormaParametro = Parametros.Substring(0, nCorte - 1)
            ' The last segment is passed through Val, so a non-numeric year becomes 0.
            vgAnioParametro = Val(Parametros.Substring(nCorte, Parametros.Trim.Length - nCorte))
            ' Marks that all four values came from the launch argument.
            vgSeEjecutaDesdeV1 = 1
        End If

        ' Shows the launch flag as 0 or 1.
        TxtvgSeEjecutaDesdeV1.Text = Val(vgSeEjecutaDesdeV1)

        ' Layout runs before the login dialog, so the window is arranged with the form's width at
        ' load time.
        InicializaObjetos()

        ' LOGIN 
        Dim frm As New SiFrmLogin
        frm.ShowDialog()

        ' The user name shown in the status bar is only read after the login dialog has closed and
        ' AsignacionDeVariables has run.
        AsignacionDeVariables()

        brrUsuario.Text = "USUARIO: " & vgNombreUsuario


        Dim sRuta As String = vgPathPrilaTorV2 & "PrilaTor_V2.exe"
        ' The date shown beside the version is the last write time of the program file in
        ' vgPathPrilaTorV2, not a build date.
        Dim dInf As Date = System.IO.File.GetLastWriteTime(sRuta)
        Dim dSup As Date = dInf
        Dim sVersion As String = My.Application.Info.Version.ToString
        brrVersion.Text = "VERSIÓN: " & sVersion & "  (" & dSup & ")"


        ' Without an authorization code the user sees a message and End stops the whole process,
        ' so no menu or module is ever built.
        If RetornaCodigoAutorizacionPrilaTor() = "" Then
            Mensajes("El Sistema no tiene el Código de Acceso para la Institución, Comuníquese con el Área de Sistemas del LANVEVIA (02)3-555-0100 Ext. 100", 0)
            End
        End If

        ' Verificar Si existen cambios en la estructura de BASE DE DATOS
        VerificaCambiosBaseDatos()

        ' ACTUALIZA MENUS 
        ActualizaMenus()

        'FUNCIONES GENERALES
        DatosInstitucionGenerales()

        ' CARGAR EL MENU PRINCIPAL DEL SISTEMA 
        CrearAccesoModulos()

        'SETEA AÑO Y CODIGO DE MÓDULO, Y EJECUTA EL FORMULARIO DE ADMIN GENRAL USUARIOS Y ROLES
        If vgCodFormaParametro.Trim.Length > 0 Then
            ' The first two characters of the form code select the module. For example, form code
            ' "05" gives Val 5, which is padded back to "05" for the menu lookup. The code
            ' therefore needs at least two characters or Substring throws.
            CmbAnio.Text = vgAnioParametro
            vgAnio = vgAnioParametro
            vgCodSistema = Val(vgCodFormaParametro.Substring(0, 2))
            Me.LlamaGenerarMenu(vgCodSistema.ToString.PadLeft(2, "0"c))

            ' vgNombreSistema was just set by LlamaGenerarMenu, so the combo text matches the
            ' module whose menu was built.
            CmbSistemas.Text = vgNombreSistema.Trim
            EjecutarFormulario(vgCodFormaParametro)
            ' Cleared once the form has opened, so the launch form runs only once.
            vgCodFormaParametro = ""
        End If


    End Sub
    ''' <summary>
    ''' Lays out the title panel, logo and guarantee panels over the background picture; it does not
    ''' read any data.
    ''' </summary>
    Private Sub InicializaObjetos()

        'Centrar titulos utilizando el ancho de la ventana
        Dim nAncho As Integer = Me.Width
        Me.LblTitulo.Width = nAncho
        Me.LblModulo.Width = nAncho
        Me.LblEjercicioFiscal.Width = nAncho

        'Centrar Logotipo 
        Me.ImgLogotipo.Parent = Me.PctFondoPrincipal
        ' Making PctFondoPrincipal the parent is what lets the Transparent back colors show the
        ' background image rather than the form.
        Me.ImgLogotipo.BackColor = Color.Transparent
        Me.LblMensajeGarantias.Parent = Me.PctFondoPrincipal

        'Centrar Titulos
        Me.PnlTitulos.Parent = Me.PctFondoPrincipal
        Me.PnlTitulos.BackColor = Color.Transparent

        'Centrar Logotipo
        Dim nCentro As Integer = (Me.Width / 2) - (Me.ImgLogotipo.Width / 2)
        Me.ImgLogotipo.Location = New Point(nCentro, 140)

        'Alubicar TItulos
        Me.PnlTitulos.Location = New Point(5, 5)
        Me.PnlTitulos.Width = nAncho - 30
        Me.LblTitulo.Width = Me.PnlTitulos.Width
        Me.LblModulo.Width = Me.PnlTitulos.Width

        ' Centers the year label within the title panel, which is 30 pixels narrower than the
        ' form, and puts the year combo just to its right on the same row at y 88.
        nCentro = ((Me.PnlTitulos.Width) / 2) - (Me.LblEjercicioFiscal.Width / 2)
        Me.LblEjercicioFiscal.Location = New Point(nCentro, 88)
        Me.CmbAnio.Location = New Point(nCentro + Me.LblEjercicioFiscal.Width, 88)


        Me.PnlVencidas.Parent = Me.PctFondoPrincipal
        Me.PnlVencidas.BackColor = Color.Transparent
        Me.PnlVencidas.BringToFront()

        Me.PnlVencen.Parent = Me.PctFondoPrincipal
        Me.PnlVencen.BackColor = Color.Transparent
        Me.PnlVencen.BringToFront()

        Me.PnlPorVencer.Parent = Me.PctFondoPrincipal
        Me.PnlPorVencer.BackColor = Color.Transparent
        Me.PnlPorVencer.BringToFront()

    End Sub
    ''' <summary>
    ''' Builds the menu strip for one module. Each level-2 row becomes a top-level item whose
    ''' children are added recursively. Administrator also gets fixed Security entries, and every
    ''' user gets System entries. The strip is added to the form at the end.
    ''' </summary>
    Private Sub GeneraMenu(ByVal nCodigoSistema As Integer)
        '-----------------------------------------------------------------------------
        ' Aquí se crean los menús y submenús
        ' para el sistema
        '------------------------------------------------------------------------------

        vgCodSistema = nCodigoSistema
        ' The condition on b.cod_usu drops menu rows with no matching role, so only options
        ' granted to the current user appear. t_hijos counts each row's children.
        cad = "Select a.*,  (Select count(*) As con From si_menus Where si_menus.sistema = a.sistema And si_menus.codigo_p = a.codigo) As t_hijos  
        From si_menus a   
        left join si_roles b On a.codigo = b.codigo
        Where a.nivel = 2  
        and b.cod_usu = " & vgCodUsu.ToString & "
        And a.sistema = " & vgCodSistema.ToString & "
        order by  1"
        Dim rtfRsTmp As DataTable = RetornaTabla(cad)
        Dim nItems As Boolean
        If Not IsNothing(rtfRsTmp) Then
            nItems = rtfRsTmp.Rows.Count > 0
            If nItems Then
                For i = 0 To rtfRsTmp.Rows.Count - 1
                    mnuOpcion = New System.Windows.Forms.ToolStripMenuItem(rtfRsTmp.Rows(i).Item("opcion").ToString.Trim)
                    mnuOpcion.Tag = rtfRsTmp.Rows(i).Item("codigo").ToString.Trim
                    mnuOpcion.Image = RetornaIconoMenuPrinicpal(mnuOpcion.Tag.ToString)
                    ' Top-level items get no Click handler; only the submenus added by
                    ' CrearSubopciones open forms.
                    mnuMenuUsuario.Items.Add(mnuOpcion)
                    ' Crear los submenús si es menú hoja 
                    CrearSubopciones(mnuOpcion)
                Next
            End If
        End If

        ' Compared trimmed and uppercased, so any casing of the administrator name gets the
        ' security menu.
        If vgNombreUsuario.Trim.ToUpper = "ADMINISTRADOR" Then
            mnuOpcion = New System.Windows.Forms.ToolStripMenuItem("Seguridad")
            mnuOpcion.Tag = "888"
            mnuMenuUsuario.Items.Add(mnuOpcion)
            CrearSubopciones(mnuOpcion)

        End If

        mnuOpcion = New System.Windows.Forms.ToolStripMenuItem("Sistema")
        mnuOpcion.Tag = "999"
        mnuMenuUsuario.Items.Add(mnuOpcion)
        CrearSubopciones(mnuOpcion)

        Me.Controls.Add(mnuMenuUsuario)
    End Sub
    ''' <summary>
    ''' Adds child items under mnuOpcion, depth first. For database menus it queries rows whose
    ''' codigo_p equals the parent's Tag and recurses on each child; recursion ends at rows with no
    ''' children. Tags 888 and 999 instead get fixed items, and any query result for them is
    ''' ignored.
    ''' </summary>
    Private Sub CrearSubopciones(ByVal mnuOpcion As System.Windows.Forms.ToolStripMenuItem)
        Dim Rs As DataTable
        Dim mnuSubOpcion As System.Windows.Forms.ToolStripMenuItem

        cad = "select a.*,  (select count(*) as con From si_menus Where si_menus.sistema = a.sistema and si_menus.codigo_p = a.codigo) as t_hijos  
        From si_menus a   
        left join si_roles b On a.codigo = b.codigo
        Where a.codigo_p = '" & mnuOpcion.Tag & "'  
        and b.cod_usu = " & vgCodUsu.ToString & "
        And a.sistema = " & vgCodSistema.ToString & "
        order by  a.orden, a.codigo  "

        Rs = RetornaTabla(cad)
        ' Si no es un menu padre, sino de autenticación, crear los submenús perennes 

        If mnuOpcion.Tag.ToString.Trim <> "999" And mnuOpcion.Tag.ToString.Trim <> "888" Then
            If Not IsNothing(Rs) Then
                If Rs.Rows.Count > 0 Then
                    For i = 0 To Rs.Rows.Count - 1
                        mnuSubOpcion = New System.Windows.Forms.ToolStripMenuItem(Rs.Rows(i).Item("opcion").ToString.Trim)
                        With mnuSubOpcion
                            .Image = My.Resources.mnu_abrir
                            .Tag = Rs.Rows(i).Item("codigo").ToString.Trim
                        End With
                        mnuOpcion.DropDownItems.Add(mnuSubOpcion)
                        ' Items that also have children get the handler too, so a click on any
                        ' submenu level passes its codigo to EjecutarFormulario.
                        AddHandler mnuSubOpcion.Click, AddressOf MnuSubOpcion_click
                        ' Crear los submenús de esta opción
                        CrearSubopciones(mnuSubOpcion)
                    Next
                End If
            End If
        Else
            If mnuOpcion.Tag.ToString.Trim = "888" Then
                mnuSubOpcion = New System.Windows.Forms.ToolStripMenuItem("Configuración Acceso al Sistema")
                ' The fixed codes 888.00x and 999.00x are what EjecutarFormulario receives for the
                ' built-in security and system options.
                mnuSubOpcion.Tag = "888.001"
                mnuOpcion.DropDownItems.Add(mnuSubOpcion)
                AddHandler mnuSubOpcion.Click, AddressOf MnuSubOpcion_click
                mnuSubOpcion = New System.Windows.Forms.ToolStripMenuItem("Crear / Modificar Usuarios")
                mnuSubOpcion.Tag = "888.002"
                mnuOpcion.DropDownItems.Add(mnuSubOpcion)
                AddHandler mnuSubOpcion.Click, AddressOf MnuSubOpcion_click
                mnuSubOpcion = New System.Windows.Forms.ToolStripMenuItem("Roles y Perfiles de Usuario")
                mnuSubOpcion.Tag = "888.003"
                mnuOpcion.DropDownItems.Add(mnuSubOpcion)
                AddHandler mnuSubOpcion.Click, AddressOf MnuSubOpcion_click
                mnuSubOpcion = New System.Windows.Forms.ToolStripMenuItem("Resetear Claves")
                mnuSubOpcion.Tag = "888.004"
                mnuOpcion.DropDownItems.Add(mnuSubOpcion)
                AddHandler mnuSubOpcion.Click, AddressOf MnuSubOpcion_click
            End If

            If mnuOpcion.Tag.ToString.Trim = "999" Then
                mnuSubOpcion = New System.Windows.Forms.ToolStripMenuItem("Cambiar Contraseña")
                mnuSubOpcion.Tag = "999.001"
                mnuOpcion.DropDownItems.Add(mnuSubOpcion)
                AddHandler mnuSubOpcion.Click, AddressOf MnuSubOpcion_click
                mnuSubOpcion = New System.Windows.Forms.ToolStripMenuItem("Salir")
                mnuSubOpcion.Tag = "999.004"
                mnuOpcion.DropDownItems.Add(mnuSubOpcion)
                AddHandler mnuSubOpcion.Click, AddressOf MnuSubOpcion_click
            End If
        End If
    End Sub
    Private Sub MnuSubOpcion_click(sender As Object, e As System.EventArgs)

        Dim item As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        ' The Tag set while building the menu is the form code passed on.
        EjecutaForm(item.Tag)

    End Sub
    Private Sub EjecutaForm(ByVal mnuId As String)
        EjecutarFormulario(mnuId)
    End Sub
    ''' <summary>
    ''' Switches to a module. It removes and disposes the old strip first, so menus are replaced
    ''' rather than stacked. It then reads the module name, updates the labels, rebuilds the menu
    ''' and refreshes the guarantee panels.
    ''' </summary>
    Private Sub LlamaGenerarMenu(ByVal nCodSis As String)
        ' Debitar módulos anteriores 
        Me.Controls.Remove(mnuMenuUsuario)
        mnuMenuUsuario.Dispose()
        mnuMenuUsuario = New MenuStrip

        cad = "select a.opcion as retorna
        From si_menus a   
        Where a.codigo = '" & nCodSis & "' "
        ' The module name is looked up by the padded code string, so "09" matches while 9 would
        ' not.
        sModuloSelec = RetornaUnValor(cad).ToString.Trim
        vgNombreSistema = sModuloSelec
        LblModulo.Text = "MÓDULO DE: " & sModuloSelec
        BrrModulo.Text = "MÓDULO DE: " & sModuloSelec & " - EJERCICIO FISCAL: " & vgAnio & "     "
        ' The string code is converted implicitly to the Integer parameter of GeneraMenu.
        GeneraMenu(nCodSis)
        LlenaEstadoGarantias(Val(nCodSis))


    End Sub

    ''' <summary>
    ''' Any exception here is shown to the user; year, logo or title may remain unset.
    ''' </summary>
    Private Sub DatosInstitucionGenerales()
        Try

            '' AÑO PARA EL QUE TRABAJA 
            Carga_Combo_Anios_Ejercicio_Fiscal(CmbAnio)
            ' The working year is parsed from the text of the selected item; Val turns an empty
            ' selection into 0.
            vgAnio = Val(CmbAnio.GetItemText(CmbAnio.SelectedItem))

            'REVISAR SI ES QUE TIENE SISTEMA DE PLANIFICACIÓN O NO
            nTieneSistemaPlanPresu = VerificaUsuarioPlanPresupuesto()

            ' LOGOTIPO DE LA INSTITUCION 
            If vgLogotipoEmpresa.Length > 0 Then
                If System.IO.File.Exists(vgLogotipoEmpresa) Then
                    Dim imgMap As Bitmap = New Bitmap(vgLogotipoEmpresa)
                    ImgLogotipo.Image = imgMap
                End If
                ' The logo is made visible whenever a path is configured, even if the file does
                ' not exist.
                ImgLogotipo.Visible = True
            End If

            ' LOGO TITULOS DE  LA INSTITUCION
            LblTitulo.Text = vgNombreEmpresa
            PnlTitulos.Visible = True

        Catch ex As Exception
            Mensajes(ex.Message, 0)
        End Try
    End Sub

    Private Sub CmbAnio_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbAnio.SelectedIndexChanged
        ' The handler reads SelectedValue rather than the item text, then rechecks the planning
        ' flag for the new year.
        vgAnio = Val(CmbAnio.SelectedValue.ToString)
        BrrModulo.Text = "MODULO DE: " & sModuloSelec & " - EJERCICIO FISCAL: " & vgAnio
        nTieneSistemaPlanPresu = VerificaUsuarioPlanPresupuesto()
    End Sub
    Private Sub CrearAccesoModulos()

        ' CREAR OPCIONES PARA CADA MODULO DEL SISTEMA  QUE ES USUARIO 
        cad = "select trim(a.codigo) as codigo, trim(a.opcion) as opcion
        From si_menus a   
        left join si_roles b On a.codigo = b.codigo
        Where a.codigo_p = ''  
        and b.cod_usu = " & vgCodUsu.ToString & "
        order by  1"
        RsTmp = RetornaTabla(cad)
        If RsTmp.Rows.Count > 0 Then
            ' ValueMember is set before DataSource so that the SelectedValue read by
            ' CmbSistemas_SelectedIndexChanged is the codigo column.
            CmbSistemas.ValueMember = "codigo"
            CmbSistemas.DisplayMember = "opcion"
            CmbSistemas.DataSource = RsTmp
        Else
            ' With no modules granted, code 0 is still passed so a menu strip with the fixed
            ' entries is built.
            LlamaGenerarMenu(0)
        End If

        ' Verificar si llega el menú a la opcion de Garantías
        cad = "select count(*) as retorna
        From si_menus a   
        left join si_roles b On a.codigo = b.codigo
        Where b.cod_usu = " & vgCodUsu.ToString & "
        and a.codigo = '09'"

        Dim nVariableVerificaAccesoMenu As Object = RetornaUnValor(cad)

        ' The warning label only appears when the user may reach menu code 09 and GeneraWarning
        ' reports more than zero.
        If nVariableVerificaAccesoMenu > 0 Then
            If GeneraWarning() > 0 Then
                LblMensajeGarantias.Visible = True
            End If
        End If

    End Sub

    Private Sub PctFondoPrincipal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub CmbSistemas_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbSistemas.SelectedIndexChanged
        ' ASIGNA EL MODULO AL USUARIO
        Try

            ' The trimmed codigo is passed as a string so LlamaGenerarMenu can match
            ' si_menus.codigo exactly.
            Me.LlamaGenerarMenu(CmbSistemas.SelectedValue.ToString.Trim)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Resets the three guarantee panels and shows the logo; only for module 9 does it read
    ''' grestado_v and show the counts. Each row's tipo (1 expired, 2 due today, 3 due soon) picks a
    ''' panel and nro gives the count. A later row with the same tipo overwrites an earlier one, and
    ''' other tipo values are ignored.
    ''' </summary>
    Private Sub LlenaEstadoGarantias(ByVal nCodSis As Integer)
        PnlVencidas.Visible = False
        PnlVencen.Visible = False
        PnlPorVencer.Visible = False
        ImgLogotipo.Visible = True

        ' SI NO ES EL MODULO DE GARANTÍAS, SALIR 
        If nCodSis <> 9 Then
            Exit Sub
        End If
        LblMensajeGarantias.Visible = False
        Dim nDiasPorVencer As Object = RetornaNroDiasGarantias()
        cad = "Select * From grestado_v "

        RsSql = RetornaTabla(cad)
        Dim nTipo = 0
        Dim nNro = 0
        Dim nTieneInfo As Integer = 0
        If RsSql.Rows.Count > 0 Then
            For i = 0 To RsSql.Rows.Count - 1
                nTipo = Val(RsSql.Rows(i).Item("tipo").ToString.Trim)
                nNro = Val(RsSql.Rows(i).Item("nro").ToString.Trim)
                If nTipo = 1 Then
                    PnlVencidas.Visible = True
                    LblVencidas.Text = nNro & " GARANTIAS VENCIDAS"
                    nTieneInfo = 1

                End If
                If nTipo = 2 Then
                    PnlVencen.Visible = True
                    LblVencen.Text = nNro & " GARANTIAS QUE VENCEN HOY"
                    nTieneInfo = 1
                End If
                If nTipo = 3 Then
                    PnlPorVencer.Visible = True
                    ' For example, rows (1, 4) and (3, 2) with 15 days set show "4 GARANTIAS
                    ' VENCIDAS" and "2 GARANTIAS POR VENCER EN MENOS DE 15 DIAS", and the logo is
                    ' hidden.
                    LblPorVencer.Text = (nNro) & " GARANTIAS POR VENCER EN MENOS DE " & nDiasPorVencer & " DIAS"
                    nTieneInfo = 1
                End If
            Next
        End If

        ' The logo is hidden whenever any panel is shown, so the two do not overlap.
        If nTieneInfo = 1 Then
            ImgLogotipo.Visible = False
        End If

    End Sub

    Private Sub LblVencidas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblVencidas.Click
        ' The filter text tells the listing which tipo to show: 1 here, 2 and 3 in the next two
        ' handlers. After the modal listing closes, the counts are reloaded for module 9.
        Gr_Frm_Listado_Garantias.TxtFiltro.Text = "1"
        Gr_Frm_Listado_Garantias.ShowDialog()
        Gr_Frm_Listado_Garantias.Close()
        LlenaEstadoGarantias(9)

    End Sub

    Private Sub LblVencen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblVencen.Click
        Gr_Frm_Listado_Garantias.TxtFiltro.Text = "2"
        Gr_Frm_Listado_Garantias.ShowDialog()
        Gr_Frm_Listado_Garantias.Close()
        LlenaEstadoGarantias(9)
    End Sub

    Private Sub LblPorVencer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblPorVencer.Click
        Gr_Frm_Listado_Garantias.TxtFiltro.Text = "3"
        Gr_Frm_Listado_Garantias.ShowDialog()
        Gr_Frm_Listado_Garantias.Close()
        LlenaEstadoGarantias(9)
    End Sub

    Private Sub PctFondoPrincipal_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PctFondoPrincipal.Click

    End Sub
    ''' <summary>
    ''' Returns the same mnu_libro image whatever code is passed.
    ''' </summary>
    Private Function RetornaIconoMenuPrinicpal(ByVal sMnuCodigo As String)

        Dim IconoVariable As Bitmap
        IconoVariable = My.Resources.mnu_libro

        Return IconoVariable
    End Function

End Class
