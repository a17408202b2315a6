Imports Npgsql

''' <summary>
''' The institution's row of coempre (codemp = vgEmpresa). The values are read again at the next
''' start by CargaDatosInstitucion and the functions of Funciones that read coempre.
''' </summary>
Public Class SiFrmEmpresa

    ''' <summary>
    ''' Loading only fills the fields, so the panel's enabled state on entry is whatever the
    ''' designer set.
    ''' </summary>
    Private Sub SiFrmEmpresa_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Representa()
    End Sub

    ''' <summary>
    ''' Representa is the single refresh step, run on load, after saving and on cancel, so the
    ''' fields always match the stored row.
    ''' </summary>
    Private Sub Representa()
        cad = "select * from coempre where codemp = @codemp"
        ' vgEmpresa is passed as a query parameter, and only the first returned row is read.
        RsCad = RetornaTablaParametros(cad, New NpgsqlParameter("@codemp", vgEmpresa))

        ' TxtPk is cleared first so it stays empty when no row exists. CmdEditar_Click reads that
        ' as nothing to edit, while the other text boxes keep their previous contents.
        TxtPk.Text = ""
        If RsCad.Rows.Count = 0 Then Exit Sub

        ' TxtPk holds the key that Grabar uses in its where clause, apart from the displayed
        ' Txtcodemp, which is never written back.
        TxtPk.Text = RsCad.Rows(0)("codemp").ToString.Trim
        Txtcodemp.Text = RsCad.Rows(0)("codemp").ToString.Trim
        Txtnom_emp.Text = RsCad.Rows(0)("nom_emp").ToString.Trim
        Txtruc_emp.Text = RsCad.Rows(0)("ruc_emp").ToString.Trim
        Txtciudad.Text = RsCad.Rows(0)("ciudad").ToString.Trim
        Txtprovincia.Text = RsCad.Rows(0)("provincia").ToString.Trim
        Txtdir_emp.Text = RsCad.Rows(0)("dir_emp").ToString.Trim
        Txttel1_emp.Text = RsCad.Rows(0)("tel1_emp").ToString.Trim
        Txtdir_pagina_web.Text = RsCad.Rows(0)("dir_pagina_web").ToString.Trim
        Txtautoret.Text = RsCad.Rows(0)("autoret").ToString.Trim
        Txtpathlogo.Text = RsCad.Rows(0)("pathlogo").ToString.Trim
        Txtpath_docum.Text = RsCad.Rows(0)("path_docum").ToString.Trim
    End Sub

    ''' <summary>
    ''' Enabling or disabling PnlDatos is what switches the form between viewing and editing.
    ''' </summary>
    Private Sub HabilitarLocal(bValor As Boolean)
        PnlDatos.Enabled = bValor
    End Sub

    Private Sub CmdEditar_Click(sender As Object, e As EventArgs) Handles CmdEditar.Click
        ' Without the row there is nothing to edit.
        If TxtPk.Text.Trim.Length = 0 Then
            HabilitarClass(False)
            Exit Sub
        End If
        HabilitarLocal(True)
        Txtnom_emp.Select()
    End Sub

    Private Sub CmdGrabar_Click(sender As Object, e As EventArgs) Handles CmdGrabar.Click
        ' The panel is locked before saving, and Representa then reloads the row so the fields
        ' show the trimmed, stored values.
        HabilitarLocal(False)
        Grabar()
        Representa()
    End Sub

    Private Sub CmdCancelar_Click(sender As Object, e As EventArgs) Handles CmdCancelar.Click
        HabilitarLocal(False)
        ' Cancelling throws away typed changes by reading the row again from the database.
        Representa()
    End Sub

    Private Sub Grabar()
        ' Each editable column is overwritten from its trimmed text box. codemp is never changed,
        ' because it appears only in the where clause.
        cad = "update coempre set nom_emp = @nom_emp, 
        ruc_emp = @ruc_emp, 
        ciudad = @ciudad, 
        provincia = @provincia, 
        dir_emp = @dir_emp, 
        tel1_emp = @tel1_emp, 
        dir_pagina_web = @dir_pagina_web, 
        autoret = @autoret, 
        pathlogo = @pathlogo, 
        path_docum = @path_docum 
        where codemp = @codemp"

        EjecutarCadenaParametros(cad,
            New NpgsqlParameter("@nom_emp", Txtnom_emp.Text.Trim),
            New NpgsqlParameter("@ruc_emp", Txtruc_emp.Text.Trim),
            New NpgsqlParameter("@ciudad", Txtciudad.Text.Trim),
            New NpgsqlParameter("@provincia", Txtprovincia.Text.Trim),
            New NpgsqlParameter("@dir_emp", Txtdir_emp.Text.Trim),
            New NpgsqlParameter("@tel1_emp", Txttel1_emp.Text.Trim),
            New NpgsqlParameter("@dir_pagina_web", Txtdir_pagina_web.Text.Trim),
            New NpgsqlParameter("@autoret", Txtautoret.Text.Trim),
            New NpgsqlParameter("@pathlogo", Txtpathlogo.Text.Trim),
            New NpgsqlParameter("@path_docum", Txtpath_docum.Text.Trim),
            New NpgsqlParameter("@codemp", TxtPk.Text.Trim))
    End Sub

End Class
