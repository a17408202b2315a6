''' <summary>
''' Shows one budget certificate (movement type CE) and the commitments charged against it, with its
''' certified, used and remaining value. The certificate number comes from the form's Tag or from
''' the search dialog. Either way it is written into Txtacu_tip, and then LlenaGrid is called, which
''' reads that box. LlenaGrid runs two queries, binds the commitment rows to Grid1, sums those rows
''' and then formats the grid columns.
''' </summary>
Public Class Pr_Frm_Consulta_Certificados_Compromisos

    Private Sub Pr_Frm_Consulta_Certificados_Compromisos_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' A positive Tag means the caller already chose the certificate, so searching and
        ' accepting are hidden and the data loads at once; an empty or non-numeric Tag gives 0 and
        ' leaves the form idle.
        If Val(Me.Tag) > 0 Then
            BtnBuscar.Visible = False
            CmdAceptar.Visible = False
            TxtSigAcuTip.Text = "CE-" & Me.Tag
            Txtacu_tip.Text = Me.Tag
            LlenaGrid()
        End If
    End Sub

    Private Sub LlenaGrid()

        Dim Dt As DataTable
        Dim SigTip As String
        Dim AcuTip As Double
        Dim Valor As Double
        Dim Suma_valor As Double

        Grid1.DataSource = Nothing
        SigTip = "CE"
        AcuTip = Val(Txtacu_tip.Text)


        Valor = 0

        ' The certified amount is the sum of val_cert over this certificate's CE detail lines
        ' within the company filter.
        cad = "select cast(sum(val_cert) as double precision) as  retorna from prdetmov a " &
              "Where " & GetEmp("a", 0, 0, "") & " " &
              "and a.sig_tip = '" & SigTip & "' " &
              "and a.acu_tip = " & AcuTip

        Valor = RetornaUnValor(cad)

        cad = "select d.fec_det, " &
              "'CO-'||a.acu_tip_co as acu_tip_co, " &
              "a.partida, " &
              "c.nom_cue, " &
              "e.des_cab, " &
              " a.valor " &
              "from prcercom a " &
              "left join prplacta c on a.codemp = c.codemp and a.anio = c.anio and a.partida = c.cuenta " &
              "left join prdetmov d on a.codemp = d.codemp and a.anio = d.anio and d.sig_tip = '" & "CO" & "' and a.acu_tip_co = d.acu_tip and a.partida = d.cuenta " &
              "left join prcabmov e on a.codemp = e.codemp and a.anio = e.anio and d.sig_tip = e.sig_tip and d.acu_tip = e.acu_tip  " &
              "Where " & GetEmp("a", 0, 0, "") & " " &
              "and a.acu_tip = " & AcuTip & " " &
              "order by 1"

        Dt = RetornaTabla(cad)

        ' With no rows the grid stays unbound, so the loop below adds nothing and the used total
        ' is 0.
        If Dt.Rows.Count > 0 Then Grid1.DataSource = Dt
        Suma_valor = 0
        For Each Row As DataGridViewRow In Grid1.Rows
            ' Nvl turns a null value into 0.
            Suma_valor += Val(Nvl(Row.Cells("valor").Value, 0))
        Next

        TxtTotalCertificado.Text = FormatoNumeroSepara(Suma_valor, 0)
        TxtValorCertificado.Text = FormatoNumeroSepara(Valor, 0)
        TxtValorUtilizado.Text = FormatoNumeroSepara(Suma_valor, 0)
        ' For example, 1000 certified with commitments of 300 and 200 leaves 500 to use.
        TxtValorPorUtilizar.Text = FormatoNumeroSepara(Valor - Suma_valor, 0)
        InitGrid(Grid1)

    End Sub

    Private Sub InitGrid(ObjGrid As DataGridView)
        Dim Width5 As String = "310"
        Dim Width6 As String = "0"
        'Inicializa el grid de detalle
        vgHeader = New String(,) {{70, "FECHA", "S"}, {70, "COMPROM.", "S"}, {370, "PARTIDA", "S"}, {Width5, "DESCRIPCION", "S"},
                                   {Width6, "DESCRIPCION COMPROM.", "S"}, {80, "VALOR", "N2"}}
        Call Funciones.InitGrid(ObjGrid, vgHeader, 7, 0, 0, 0)

    End Sub

    Private Sub BtnBuscar_Click(sender As Object, e As EventArgs) Handles BtnBuscar.Click

        Dim Clave As Double

        Pr_Frm_Buscar_Movimiento_Presupuestario.TxtSig_Tip.Text = "CE"
        Pr_Frm_Buscar_Movimiento_Presupuestario.ShowDialog()
        Clave = Val(Pr_Frm_Buscar_Movimiento_Presupuestario.Tag)
        Pr_Frm_Buscar_Movimiento_Presupuestario.Close()
        ' Val gives 0 when the dialog's Tag is empty, so nothing is loaded.
        If Clave = 0 Then
            Exit Sub
        End If
        TxtSigAcuTip.Text = "CE-" & Clave
        Txtacu_tip.Text = Clave
        LlenaGrid()
    End Sub
End Class
