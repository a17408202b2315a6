''' <summary>
''' Lists active users or employees matching the search text and resets the selected one's password
''' to an encrypted value built from its login or ID number. The two radio buttons choose the source
''' table, and both the radio buttons and the search box reload the grid. The filler methods share
''' the query string and result table kept in cad and RsDet, and the accept button relies on the
''' grid columns they return. Rows are coloured red when the stored password equals the MD5 of the
''' trimmed identifier, and blue otherwise.
''' </summary>
Public Class Se_Frm_Resetear_Claves
    Private Sub Se_Frm_Resetear_Claves_Load(sender As Object, e As EventArgs) Handles Me.Load
        LlenaGridUsuarios()
    End Sub
    Private Sub LlenaGridUsuarios()
        ' The accept button stays disabled until the query returns at least one row, so it is
        ' never clicked on an empty grid.
        CmdAceptar.Enabled = False
        Grid1.DataSource = Nothing
        RepresentaNroRegistros(0)
        Dim it As String
        ' Single quotes are doubled so a search such as O'NEIL still forms a valid SQL literal,
        ' and upper-casing matches the UPPER() applied to the columns.
        it = TxtBuscaPor.Text.Trim.ToUpper.Replace("'", "''")
        Dim Cmd As String = " and (upper(nomb_usu) like '%" & it & "%' OR UPPER(DESCRIP) LIKE '%" & it & "%') "
        ' Aliasing the identifier as datoPrincipal gives both lists the same column names, so the
        ' colouring loop and the accept handler work unchanged for either source.
        cad = "select nomb_usu as datoPrincipal, descrip, clave, md5(trim(nomb_usu)) as clave_ori, cod_usu
        from usuarios
        where estado = 1
        " & Cmd & "
        order by 1;"
        RsDet = RetornaTabla(cad)
        If RsDet.Rows.Count > 0 Then
            CmdAceptar.Enabled = True
            Grid1.DataSource = RsDet
            RepresentaNroRegistros(RsDet.Rows.Count)
            InitGridUsuarios(Grid1)
            ' PINTO LAS FILAS
            For Each row As DataGridViewRow In Grid1.Rows
                Dim clave_ori As String = row.Cells("clave_ori").Value.ToString.Trim
                Dim clave As String = row.Cells("clave").Value.ToString.Trim
                ' Both sides are trimmed before comparing, so trailing padding in the stored clave
                ' does not turn a match blue.
                If clave = clave_ori Then
                    row.Cells(0).Style.ForeColor = Color.Red
                    row.Cells(1).Style.ForeColor = Color.Red
                Else
                    row.Cells(0).Style.ForeColor = Color.Blue
                    row.Cells(1).Style.ForeColor = Color.Blue
                End If
            Next
        End If
    End Sub
    Private Sub InitGridUsuarios(ByVal ObjGrid As DataGridView)
        ' Zero widths hide the password, hash and code columns, which must still stay bound
        ' because the colouring loop and the accept handler read them.
        vgHeader = {{200, "LOGIN", "S"},
                    {500, "DESCRIPCION", "S"},
                    {0, "CLAVE", "S"},
                    {0, "CALVE_ORI", "S"},
                    {0, "COD_USU", "N0"}}
        InitGrid(ObjGrid, vgHeader, 0, 0, 0, 0)
    End Sub
    Private Sub TxtBuscaPor_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscaPor.TextChanged
        ' Only the list whose radio button is checked is reloaded, so every keystroke runs a fresh
        ' query.
        If RbtUsuariosEmpleados1.Checked = True Then LlenaGridUsuarios()
        If RbtUsuariosEmpleados2.Checked = True Then LlenaGridEmpleados()
    End Sub
    Private Sub LlenaGridEmpleados()
        Grid1.DataSource = Nothing
        RepresentaNroRegistros(0)
        CmdAceptar.Enabled = False
        Dim it As String
        it = TxtBuscaPor.Text.Trim.ToUpper.Replace("'", "''")
        ' Employees are also restricted to the current company in vgEmpresa, which the update
        ' further down requires as well.
        Dim Cmd As String = " and codemp = '" & vgEmpresa & "' and (upper(cedruc) like '%" & it & "%' OR UPPER(DESCRIP) LIKE '%" & it & "%') "
        ' Employees have no numeric code, so a constant 0 keeps the column layout the same as the
        ' users list.
        cad = "select cedruc as datoPrincipal, descrip, clave , md5(trim(cedruc)) as clave_ori, 0 as cod_usu
        from rodatper
        where estado = 1
        " & Cmd & "
        order by 2;"
        RsDet = RetornaTabla(cad)
        If RsDet.Rows.Count > 0 Then
            CmdAceptar.Enabled = True
            Grid1.DataSource = RsDet
            RepresentaNroRegistros(RsDet.Rows.Count)
            InitGridEmpleados(Grid1)
            ' PINTO LAS FILAS
            For Each row As DataGridViewRow In Grid1.Rows
                Dim clave_ori As String = row.Cells("clave_ori").Value.ToString.Trim
                Dim clave As String = row.Cells("clave").Value.ToString.Trim
                If clave = clave_ori Then
                    row.Cells(0).Style.ForeColor = Color.Red
                    row.Cells(1).Style.ForeColor = Color.Red
                Else
                    row.Cells(0).Style.ForeColor = Color.Blue
                    row.Cells(1).Style.ForeColor = Color.Blue
                End If
            Next
        End If
    End Sub
    Private Sub InitGridEmpleados(ByVal ObjGrid As DataGridView)
        vgHeader = {{200, "CEDULA", "S"},
                    {500, "DESCRIPCION", "S"},
                    {0, "CLAVE", "S"},
                    {0, "CALVE_ORI", "S"},
                    {0, "COD_USU", "N0"}}
        InitGrid(ObjGrid, vgHeader, 0, 0, 0, 0)
    End Sub

    Private Sub RbtUsuariosEmpleados2_CheckedChanged(sender As Object, e As EventArgs) Handles RbtUsuariosEmpleados2.CheckedChanged
        ' CheckedChanged fires on both the button being cleared and the one being set, and the
        ' Checked test lets only the newly selected one reload.
        If RbtUsuariosEmpleados2.Checked = True Then LlenaGridEmpleados()
    End Sub

    Private Sub RbtUsuariosEmpleados1_CheckedChanged(sender As Object, e As EventArgs) Handles RbtUsuariosEmpleados1.CheckedChanged
        If RbtUsuariosEmpleados1.Checked = True Then LlenaGridUsuarios()
    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        Dim nroRowGrid As Integer = Grid1.CurrentRow.Index
        Dim datoPrincipal As String = Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("datoPrincipal").ToString.Trim
        ' Val turns the bound code into a number. For employees it reads the constant 0, which
        ' only the users update uses.
        Dim cod_usu As Double = Val(Grid1.Rows(Grid1.CurrentRow.Index).DataBoundItem("cod_usu").ToString.Trim)
        Dim nuevaClave As Object
        ' ENCRIPTADO DE CADENA 
        nuevaClave = RetornaClaveEncriptada(datoPrincipal)
        ' ACTUALIZACION
        If RbtUsuariosEmpleados1.Checked = True Then
            ' Users are matched by their numeric code, and the grid is reloaded afterwards so the
            ' row colour reflects the new password.
            cad = "update usuarios set clave = '" & nuevaClave & "' where cod_usu = '" & cod_usu & "' "
            EjecutarCadena(cad, 0)
            Mensajes("La clave se acceso ha sido modificada con el mismo login de acceso", 0)
            LlenaGridUsuarios()
        End If
        If RbtUsuariosEmpleados2.Checked = True Then
            ' Employees are matched by company and ID number, and the quotes are doubled again
            ' because datoPrincipal comes straight from the grid.
            cad = "update rodatper set clave = '" & nuevaClave & "' where codemp = '" & vgEmpresa & "' and cedruc = '" & datoPrincipal.Replace("'", "''") & "' "
            EjecutarCadena(cad, 0)
            Mensajes("La clave de acceso para el sistema WEB, ha sido modificada con el número de cédula + 001", 0)
            LlenaGridEmpleados()
        End If
    End Sub
End Class
