' A Windows form that creates, browses, approves and prints certificates stating whether a citizen
' owes the company money, stored per company in cocert_tesoreria. New writes the record header at
' once, with the next id and a per-year certificate number, and then reloads it with Buscar.
' BtnProcesar sums ledger balances for accounts containing the citizen's cedula and builds the
' certificate text. Save, approve and disapprove each write to the database and then reload
' through Buscar, which ends in ValidaEstado to set the buttons. The procedures share the
' module-level cad, RsTmp, RsAdd and RsSql, the vg globals, and TxtPk as the key of the loaded
' record.
Imports System.Data
Imports Npgsql
Imports PrilaTor.VariablesGlobales
Imports PrilaTor.Bdd
Imports PrilaTor.Funciones
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Public Class Te_Frm_Certificado_No_Adeudar
  ''' <summary>
  ''' RetornaTesorero returns the treasurer's cedula and fills nCargoTeso by reference. If the
  ''' cedula comes back empty, the controls, navigation and parameters button are hidden, so no
  ''' certificate can be made.
  ''' </summary>
  Private Sub Te_Frm_Certificado_No_Adeudar_Load(ByVal sender As System.Object, e As EventArgs) Handles Me.Load
    Dim nCargoTeso As Integer = 0
    Txtcedruc_tesorero.Text = RetornaTesorero(nCargoTeso)
    Txtcrg_id_tesorero.Text = nCargoTeso

    Me.bDesaprueba = True
    Me.bAprueba = True

    MinMaxTablaOtr("cocert_tesoreria", "crt_id", 0)

    If Txtcedruc_tesorero.Text.Trim().Length = 0 Then
      Funciones.Mensajes("No está definido un Tesorero en los cargos de Nómina, verifique por favor", 0)
      PnlControles.Visible = False
      PnlNavegacion.Visible = False
      Me.BtnParametros.Visible = False
      Me.LblMensaje.Text = "Pedir al responsable de Nómina Definir cargo de Tesorero"
      Me.LblMensaje.Visible = True
    End If
  End Sub

  ''' <summary>
  ''' The parameters button always gets the opposite state, so parameters can't be opened while a
  ''' certificate is being edited.
  ''' </summary>
  Private Sub Habilitar(ByVal bValorBoolean As Boolean)
    Dttcrt_fecha.Enabled = bValorBoolean
    BtnBuscarCiu.Enabled = bValorBoolean
    Me.BtnProcesar.Enabled = bValorBoolean

    BtnParametros.Enabled = Not bValorBoolean

  End Sub

  ''' <summary>
  ''' TxtPk is set to "0" so InsertaModificaCabecera takes its insert branch. The certificate is
  ''' then stored right away with the current year's days and cost, before the user fills in a
  ''' citizen.
  ''' </summary>
  Private Sub CmdNuevo_Click(sender As Object, e As EventArgs) Handles CmdNuevo.Click
    If Funciones.Mensajes("Desea crear una nueva Certificación de No Adeudar?", 1) = MsgBoxResult.No Then
      HabilitarClass(False)
      Exit Sub
    End If

    LimpiaObjetosFormulario(Me)
    Me.TxtPk.Text = "0"

    Dim nCargoTeso As Integer = 0
    Txtcedruc_tesorero.Text = RetornaTesorero(nCargoTeso)
    Txtcrg_id_tesorero.Text = nCargoTeso

    Me.Txtcrt_nro_dias.Text = RetornaParametrosCertificado(1)
    Me.Txtcrt_costo.Text = RetornaParametrosCertificado(2)
    Habilitar(True)

    InsertaModificaCabecera()
    Me.Buscar(Val(TxtPk.Text))
  End Sub

  Private Sub CmdEditar_Click(sender As Object, e As EventArgs) Handles CmdEditar.Click
    ' Editing needs a loaded record; a blank or zero TxtPk means none is loaded.
    If Val(Me.TxtPk.Text) = 0 Then Exit Sub
    Habilitar(True)
  End Sub

  ''' <summary>
  ''' TxtPk already holds the key here, so InsertaModificaCabecera updates, which also resets the
  ''' state to 2. Buscar then shows what was stored.
  ''' </summary>
  Private Sub CmdGrabar_Click(sender As Object, e As EventArgs) Handles CmdGrabar.Click
    Habilitar(False)
    InsertaModificaCabecera()
    Me.Buscar(Val(TxtPk.Text))
  End Sub

  Private Sub CmdCancelar_Click(sender As Object, e As EventArgs) Handles CmdCancelar.Click
    Habilitar(False)
  End Sub

  Private Sub CmdBuscar_Click(sender As Object, e As EventArgs) Handles CmdBuscar.Click
    Te_Frm_Certificado_No_Adeudar_Buscar.ShowDialog()
    Dim nCodPrin = Te_Frm_Certificado_No_Adeudar_Buscar.Tag
    Te_Frm_Certificado_No_Adeudar_Buscar.Close()

    ' The search dialog returns the chosen crt_id through its Tag; 0 means nothing was chosen.
    If nCodPrin = 0 Then Exit Sub
    Buscar(nCodPrin)
  End Sub

  Private Sub CmdImprimir_Click(sender As Object, e As EventArgs) Handles CmdImprimir.Click
    If Val(Txtcrt_id.Text) = 0 Then Exit Sub

    ' The report call is a fixed report number and the certificate id joined by "#"; for example,
    ' id 15 gives "631#15".
    vgParametrosRep = "631#" & (Val(Txtcrt_id.Text))
    Funciones.Imprimir(vgParametrosRep)
  End Sub


  Private Sub CmdAprobar_Click(sender As Object, e As EventArgs) Handles CmdAprobar.Click
    If Funciones.Mensajes("Se aprobará el certificado, desea continuar?", 1) = MsgBoxResult.No Then Exit Sub

    Dim nCodPrin = Val(Me.Txtcrt_id.Text)

    ' Approval writes state 3 straight to the database. The reload makes ValidaEstado lock editing
    ' and enable printing.
    cad = "update cocert_tesoreria set  crt_estado = 3 where crt_codemp = '" & vgEmpresa & "' and crt_id = " & nCodPrin & " "
    Bdd.EjecutarCadena(cad, 0)

    Buscar(nCodPrin)
  End Sub

  Private Sub CmdDesaprobar_Click(sender As Object, e As EventArgs) Handles CmdDesaprobar.Click
    If Funciones.Mensajes("Se desaprobará el certificado, desea continuar?", 1) = MsgBoxResult.No Then Exit Sub
    Dim nCodPrin = Val(Me.Txtcrt_id.Text)

    ' Disapproval writes state 2, the same state every save writes, so the reload unlocks editing
    ' again.
    cad = "update cocert_tesoreria set  crt_estado = 2 where crt_codemp = '" & vgEmpresa & "' and crt_id = " & nCodPrin & " "
    Bdd.EjecutarCadena(cad, 0)

    Buscar(nCodPrin)
  End Sub

  Private Sub CmdInicio_Click(sender As Object, e As EventArgs) Handles CmdInicio.Click
    Buscar(vgRegistroMin)
  End Sub

  Private Sub CmdIzquierda_Click(sender As Object, e As EventArgs) Handles CmdIzquierda.Click
    ' The id steps down by one and is clamped at vgRegistroMin: at 7 with a minimum of 5 it goes
    ' to 6, and at 5 it stays 5. An id with no row makes Buscar clear the form.
    Dim nCodPrin = Val(Me.Txtcrt_id.Text)
    nCodPrin -= 1
    If nCodPrin < vgRegistroMin Then
      nCodPrin = vgRegistroMin
    End If
    Buscar(nCodPrin)
  End Sub

  Private Sub CmdDerecha_Click(sender As Object, e As EventArgs) Handles CmdDerecha.Click
    ' The id steps up by one and is clamped at vgRegistroMax.
    Dim nCodPrin = Val(Me.Txtcrt_id.Text)
    nCodPrin += 1
    If (nCodPrin > vgRegistroMax) Then
      nCodPrin = vgRegistroMax
    End If
    Buscar(nCodPrin)
  End Sub

  Private Sub CmdFinal_Click(sender As Object, e As EventArgs) Handles CmdFinal.Click
    Buscar(vgRegistroMax)
  End Sub

  ''' <summary>
  ''' When no row matches TxtPk, a bare row is inserted with id max(crt_id)+1 (a max of 41 gives
  ''' 42), a certificate number and creation audit fields. An existing row gets modification audit
  ''' fields instead. In both cases the form values are then copied into the same row and written
  ''' with Actualizar.
  ''' </summary>
  Private Sub InsertaModificaCabecera()
    Try

      Dim nCodPrin = Val(Me.TxtPk.Text)
      Dim nResultado As String = ""

      cad = "select * from cocert_tesoreria where crt_codemp = '" & vgEmpresa & "' and crt_id = " & nCodPrin & "  "
      RsAdd = RetornaTabla(cad)

      If RsAdd.Rows.Count = 0 Then
        cad = "select max(crt_id) as retorna from cocert_tesoreria where crt_codemp = '" & vgEmpresa & "'"
        nCodPrin = Val(RetornaUnValor(cad)) + 1

        RsAdd.Rows.Add()
        RsAdd.Rows(0)("crt_codemp") = vgEmpresa
        RsAdd.Rows(0)("crt_id") = nCodPrin
        RsAdd.Rows(0)("crt_nro_certificacion") = RetornaNroCertificado()
        RsAdd.Rows(0)("crt_anio") = vgAnio

        RsAdd.Rows(0)("cre_por") = vgCodUsu
        RsAdd.Rows(0)("fec_cre") = vgFechaServer
        nResultado = Insertar(RsAdd, "cocert_tesoreria")
        ' An empty result from Insertar counts as failure; the id becomes 0, so editing is
        ' disabled and the update below is skipped.
        If nResultado.Trim().Length = 0 Then nCodPrin = 0

        TxtPk.Text = nCodPrin
      Else

        RsAdd.Rows(0)("fec_mod") = vgFechaServer
        RsAdd.Rows(0)("mod_por") = vgCodUsu
      End If

      If nCodPrin = 0 Then
        Habilitar(False)
        HabilitarClass(False)
        Exit Sub
      End If

      RsAdd.Rows(0)("crt_fecha") = FormatoFecha(Me.Dttcrt_fecha.Value)
      RsAdd.Rows(0)("cedruc") = Txtcedruc.Text.Trim()
      RsAdd.Rows(0)("crt_texto") = Txtcrt_Texto.Text.Trim()
      RsAdd.Rows(0)("crt_nro_dias") = Val(Txtcrt_nro_dias.Text)
      RsAdd.Rows(0)("cedruc_tesorero") = Txtcedruc_tesorero.Text.Trim()
      RsAdd.Rows(0)("crg_id_tesorero") = Val(Txtcrg_id_tesorero.Text)
      RsAdd.Rows(0)("crt_costo") = Val(Txtcrt_costo.Text)
      RsAdd.Rows(0)("crt_saldo") = Val(TxtTieneSaldo.Text)
      ' Each save writes state 2 whatever the prior state was; only CmdAprobar sets 3.
      RsAdd.Rows(0)("crt_estado") = 2 ' del estado 1 al 3 pendiente-aprobado

      Actualizar(RsAdd, "cocert_tesoreria", " where crt_codemp = '" & vgEmpresa & "' and crt_id = " & nCodPrin & " ")

    Catch ex As Exception
      ' Errors are only shown to the user. Nothing is rethrown, so the callers go on to reload.
      Mensajes(ex.Message, 0)
    End Try
  End Sub

  ''' <summary>
  ''' Loads one certificate by company and id into the controls. If no row exists, the whole form is
  ''' cleared, including TxtPk.
  ''' </summary>
  Private Sub Buscar(ByVal nCodPrin As Double)

    cad = "Select a.*  
        from cocert_tesoreria a 
        where crt_codemp = '" & vgEmpresa & "' 
        and a.crt_id = " & nCodPrin & " "

    Dim RsTmp As DataTable = RetornaTabla(cad)

    If RsTmp.Rows.Count = 0 Then
      LimpiaObjetosFormulario(Me)
      Exit Sub
    End If

    TxtPk.Text = Val(RsTmp.Rows(0)("crt_id"))
    Txtcrt_id.Text = Val(RsTmp.Rows(0)("crt_id"))  'Key / Foranea
    Txtcrt_nro_certificacion.Text = RsTmp.Rows(0)("crt_nro_certificacion").ToString.Trim()
    Txtcrt_anio.Text = RsTmp.Rows(0)("crt_anio").ToString.Trim()
    ' The number is left-padded to three digits and joined to the year: number 7 shows as "007-"
    ' followed by the year.
    Txtcrt_nro_certifica_anio.Text = Txtcrt_nro_certificacion.Text.Trim().PadLeft(3, "0") & "-" & Txtcrt_anio.Text
    Me.Dttcrt_fecha.Value = RsTmp.Rows(0)("crt_fecha").ToString.Trim()

    Txtcedruc.Text = (RsTmp.Rows(0)("cedruc")) 'Foranea
    TxtNombreCiu.Text = RetornaNombreCiu(Me.Txtcedruc.Text)
    Txtcedruc_tesorero.Text = Nvl(RsTmp.Rows(0)("cedruc_tesorero"), 0) 'Foranea
    Txtcrt_nro_dias.Text = Nvl(RsTmp.Rows(0)("crt_nro_dias"), 0)
    Txtcrt_costo.Text = Val(RsTmp.Rows(0)("crt_costo"))
    TxtTieneSaldo.Text = Val(RsTmp.Rows(0)("crt_saldo"))
    TxtEstado.Text = Val(RsTmp.Rows(0)("crt_estado"))

    If RsTmp.Rows(0)("crt_texto").ToString.Trim.Length > 0 Then
      Txtcrt_Texto.Text = (RsTmp.Rows(0)("crt_texto"))
    Else
      Txtcrt_Texto.Text = ""
    End If
    ValidaEstado()
  End Sub

  Private Sub ValidaEstado()
    ' Editing is on and printing is off unless the state is 3, which reverses both. Only approved
    ' certificates print, and they can't be edited.
    Me.CmdEditar.Enabled = True
    Me.CmdImprimir.Enabled = False
    If Val(TxtEstado.Text) = 3 Then
      Me.CmdEditar.Enabled = False
      Me.CmdImprimir.Enabled = True
    End If
  End Sub

  Private Sub BtnBuscarCiu_Click(sender As Object, e As EventArgs) Handles BtnBuscarCiu.Click
    ' The citizen dialog returns the cedula through its Tag; it is copied as is and used to look
    ' up the name.
    SiFrmCiuBuscar.ShowDialog()
    Dim nCiuFila = SiFrmCiuBuscar.Tag
    SiFrmCiuBuscar.Close()
    Txtcedruc.Text = nCiuFila
    TxtNombreCiu.Text = RetornaNombreCiu(CStr(nCiuFila))
  End Sub

  ''' <summary>
  ''' Certificate numbers come from a per-year counter in cocert_tesoreria_param. If the year has no
  ''' row, one is created with counter 0, 30 days and cost 1. The returned number is the stored
  ''' counter plus one, and the stored counter is then incremented, so the year's first certificate
  ''' gets 1. It is called only from the insert branch.
  ''' </summary>
  Private Function RetornaNroCertificado()

    cad = "select * from cocert_tesoreria_param where prm_anio = " & vgAnio & ""
    RsSql = RetornaTabla(cad)
    If RsSql.Rows.Count = 0 Then
      RsSql.Rows.Add()
      RsSql.Rows(0)("prm_anio") = vgAnio
      RsSql.Rows(0)("prm_secuen") = 0
      RsSql.Rows(0)("prm_nro_dias") = 30
      RsSql.Rows(0)("prm_costo") = 1

      Insertar(RsSql, "cocert_tesoreria_param")
    End If
    cad = "select prm_secuen as retorna 
        from cocert_tesoreria_param 
        where prm_anio = " & vgAnio & " "
    Dim nSecuencial As Double = Val(RetornaUnValor(cad)) + 1
    cad = "update cocert_tesoreria_param set prm_secuen = prm_secuen + 1 
        where prm_anio = " & vgAnio & " "
    EjecutarCadena(cad, 0)
    Return (nSecuencial)
  End Function

  ''' <summary>
  ''' Only the first row of the query is used. Because of the left join, a cargo with no person
  ''' gives an empty cedula, which the callers treat as no treasurer.
  ''' </summary>
  Private Function RetornaTesorero(ByRef nCargoTeso As Double)
    '4 = Tesorero
    Dim nCedulaTesorero As String = ""
    cad = "select a.crg_id, b.cedruc
        from rocargos a
        left join rodatper b on a.crg_id = b.crg_id 
        where max_autoridad = 4;"
    RsTmp = RetornaTabla(cad)
    If RsTmp.Rows.Count > 0 Then
      nCedulaTesorero = Nvl(RsTmp.Rows(0)("cedruc").ToString(), "")
      nCargoTeso = Nvl(RsTmp.Rows(0)("crg_id").ToString(), 0)
    End If
    Return (nCedulaTesorero)
  End Function

  ''' <summary>
  ''' Builds the certificate text from the current form values: the citizen's name and cedula, debt
  ''' status, validity days, city and long date, the treasurer's name and cargo, and a fee receipt
  ''' laid out with tabs. CInt requires Txtcrg_id_tesorero to hold a number.
  ''' </summary>
  Private Function RetornaTexto()
    Dim cQueSeImprime = " NO REGISTRA DEUDA ALGUNA "
    ' Any positive balance switches the phrase; a balance of 0 keeps "no debt", while 12.5 gives
    ' "debt".
    If Val(TxtTieneSaldo.Text) > 0 Then
      cQueSeImprime = " REGISTRA DEUDA "
    End If
    Dim cTexto As String = "A PETICIÓN VERBAL DE LA PARTE INTERESADA - " & TxtNombreCiu.Text & ", con número de CÉDULA DE CIUDADANIA Nro. "
    cTexto &= Txtcedruc.Text.Trim() & ", una vez revisado el auxiliar contable del sistema S.F.G.Prov. se evidencia que el mencionado Señor(ra),  "
    cTexto &= cQueSeImprime & "  con el " & vgNombreEmpresa & " " & vbCrLf & vbCrLf
    cTexto &= "Este documento tendrá una duración de " & Txtcrt_nro_dias.Text & "  días. " & vbCrLf & vbCrLf
    cTexto &= vgCiudadEmpresa & ", " & RetornaFechasLarga(Me.Dttcrt_fecha.Value) & "  " & vbCrLf & vbCrLf
    Dim cNombreTes = RetornaNombreEmpleado(Txtcedruc_tesorero.Text)
    cTexto &= cNombreTes & vbCrLf
    cTexto &= RetornaNombreCargo(CInt(Txtcrg_id_tesorero.Text)) & vbCrLf
    cTexto &= vgNombreEmpresa & vbCrLf & vbCrLf
    cTexto &= "NOTA: POR DISPOSICIÓN VERBAL DE " & cNombreTes & ", recibo directamente en la unidad de tesorería del " & vgNombreEmpresa & ", por el presente certificado la suma de $" & FormatoNumeroSepara(Txtcrt_costo.Text, 0) & " " & vbCrLf & vbCrLf
    Dim cVAlor = "$ " & FormatoNumeroSepara(Txtcrt_costo.Text, 0) & " "
    cTexto &= vgNombreCompletoUsuario & Chr(9) & Chr(9) & TxtNombreCiu.Text & vbCrLf
    cTexto &= "RECIBE " & cVAlor & Chr(9) & Chr(9) & Chr(9) & Chr(9) & Chr(9) & "PAGA: " & cVAlor

    Return (cTexto)
  End Function

  Private Function RetornaTextoTesorero()
    Return ("")
  End Function

  ''' <summary>
  ''' Refreshes the treasurer and the year's parameters, then totals the final balances from
  ''' balancecomprobacion for the company, year and server date.
  ''' </summary>
  Private Sub BtnProcesar_Click(sender As Object, e As EventArgs) Handles BtnProcesar.Click
    Dim nCargoTeso As Integer = 0
    Txtcedruc_tesorero.Text = RetornaTesorero(nCargoTeso)
    Txtcrg_id_tesorero.Text = nCargoTeso

    Me.Txtcrt_nro_dias.Text = RetornaParametrosCertificado(1)
    Me.Txtcrt_costo.Text = RetornaParametrosCertificado(2)

    Dim total_deb As Double = 0
    Dim total_cre As Double = 0

    cad = "Select sum(fin_deb) As fin_deb, sum(fin_cre) As fin_cre
        from balancecomprobacion('" & vgEmpresa & "'," & vgAnio & ",'" & vgFechaServer & "', 0) as " & RetornaCadenaFuncionBalanceComprobacion("") & " 
        where ult_cue = 'S' 
        and substring(replace(cuenta,'.',''),1,3) in('112', '113')
        and cuenta like '%" & Txtcedruc.Text.Trim().Replace("'", "''") & "%';"

    RsTmp = RetornaTabla(cad)
    If RsTmp.Rows.Count > 0 Then
      ' Nvl turns null sums, when no account matches, into 0.
      total_deb = Nvl(RsTmp.Rows(0)("fin_deb"), 0)
      total_cre = Nvl(RsTmp.Rows(0)("fin_cre"), 0)
    End If

    ' The debit total becomes the balance that RetornaTexto and later saves use.
    TxtTieneSaldo.Text = total_deb
    Txtcrt_Texto.Text = RetornaTexto()

  End Sub

  Private Function RetornaParametrosCertificado(nQueRetorna As Integer)
    ' A selector of 2 returns prm_costo and any other value returns prm_nro_dias, both for the
    ' current year, converted with Val.
    Dim cCampoARetornarElValor As String = "prm_nro_dias"
    If (nQueRetorna = 2) Then
      cCampoARetornarElValor = "prm_costo"
    End If
    cad = "select " & cCampoARetornarElValor & " as retorna 
        from cocert_tesoreria_param 
        where prm_anio = " & vgAnio & " "
    Dim nSecuencial As Double = Val(RetornaUnValor(cad))
    Return (nSecuencial)
  End Function

  Private Sub Button1_Click(sender As Object, e As EventArgs) Handles BtnParametros.Click
    ' The parameters dialog is modal, so the form waits until it closes.
    Te_Frm_Certificado_No_Adeudar_Parametros.ShowDialog()
  End Sub

End Class
