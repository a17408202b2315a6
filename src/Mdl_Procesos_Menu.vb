Module Mdl_Procesos_Menu

    ''' <summary>
    ''' Entry point for the whole refresh. The order matters: tables first, then root entries, then
    ''' each system's tree, and role grants last so that options added in this same pass are
    ''' included.
    ''' </summary>
    Public Sub ActualizaMenus()

        ' Any exception inside this call is swallowed there, so the steps below run even if table
        ' creation fails.
        CrearTablaMenus()

        CreaMenuSistemas()

        ' Each routine below passes a fixed Sistema number and two-digit Modulo code that match
        ' the root entries created just above, for example 1 and "01" for CONTABILIDAD.
        ActualizaMenusContabilidad()
        ActualizaMenusPresupuesto()
        ActualizaMenusInventarios()
        ActualizaMenusActivosFijos()
        ActualizaMenusRoles()
        ActualizaMenusTesoreria()
        ActualizaMenusRecaudacion()
        ActualizaMenusControlDeObras()
        ActualizaMenusGarantias()

        ' Gives user 2 one si_roles row for each si_menus code that user does not yet hold, with
        ' consulta left at its default of 0. The NOT IN filter keeps a re-run from hitting the
        ' (cod_usu, codigo) primary key.
        cad = "insert into si_roles 
        select 2, codigo
        from si_menus
        where codigo not in(select codigo from si_roles where cod_usu = 2)"
        ' The 0 mode is used wherever the statement's result is not read; CrearTablaMenus uses
        ' mode 1 and compares the value it gets back.
        EjecutarCadena(cad, 0)
    End Sub

    ''' <summary>
    ''' Creates the level-1 roots, with an empty parent and no form. The fourth argument is the
    ''' sistema column, not the order, and no order is passed. So a root's orden is one more than
    ''' the highest orden among the roots already stored when it is inserted.
    ''' </summary>
    Public Sub CreaMenuSistemas()

        CrearMenuPrinicipal("01", "", "CONTABILIDAD", 1, "", 1)
        CrearMenuPrinicipal("02", "", "PRESUPUESTO", 2, "", 1)
        CrearMenuPrinicipal("03", "", "INVENTARIOS", 3, "", 1)
        CrearMenuPrinicipal("04", "", "NÓMINA", 4, "", 1)
        CrearMenuPrinicipal("05", "", "ACTIVOS FIJOS", 5, "", 1)
        CrearMenuPrinicipal("06", "", "TESORERÍA", 6, "", 1)
        CrearMenuPrinicipal("07", "", "RECAUDACIÓN", 7, "", 1)
        CrearMenuPrinicipal("08", "", "CONTROL DE OBRAS", 8, "", 1)
        CrearMenuPrinicipal("09", "", "GARANTÍAS", 9, "", 1)

    End Sub

    ''' <summary>
    ''' Adds the accounting tree under "01". Level-2 groups have no form; level-3 and level-4 rows
    ''' name the form the menu opens. Forma is assigned but never passed. Sistema and Modulo are
    ''' Object, and they reach string and Integer parameters through implicit conversion.
    ''' </summary>
    Public Sub ActualizaMenusContabilidad()
        Dim Codigo, Forma As String
        Dim Sistema As Object = 1
        Dim Modulo As Object = "01"
        Forma = ""

        ' Codigo is reassigned per group and children append a suffix. For example, "01" & ".001"
        ' gives "01.001", and its third child is "01.001.003" with parent "01.001".
        Codigo = Modulo & ".001"
        CrearMenuPrinicipal(Codigo, Modulo, "Parametrización", Sistema, "", 2)
        CrearMenuPrinicipal(Codigo & ".001", Codigo, "Datos de la Empresa", Sistema, "SiFrmEmpresa", 3)
        CrearMenuPrinicipal(Codigo & ".002", Codigo, "Ejercicio Fiscal", Sistema, "CoFrmEjercicioFiscal", 3)
        CrearMenuPrinicipal(Codigo & ".003", Codigo, "Estructura Plan de Cuentas", Sistema, "CoFrmEstructuraCtaContable", 3)
        CrearMenuPrinicipal(Codigo & ".004", Codigo, "Tipos de Comprobantes", Sistema, "Si_Frm_Tipos_Comprobantes", 3)
        CrearMenuPrinicipal(Codigo & ".005", Codigo, "Tablas Generales", Sistema, "SiFrmTablasGenerales", 3)
        CrearMenuPrinicipal(Codigo & ".006", Codigo, "Definir Ctas. pasan a Tesorería", Sistema, "CoFrmCtasPasanTesoreria", 3)
        CrearMenuPrinicipal(Codigo & ".007", Codigo, "Cambio de Secuencia de Comprobantes", Sistema, "SiFrmTiposComprobantes", 3)

        Codigo = Modulo & ".002"
        CrearMenuPrinicipal(Codigo, Modulo, "Catálogos", Sistema, "", 2)
        CrearMenuPrinicipal(Codigo & ".001", Codigo, "Plan de Cuentas", Sistema, "CoFrmPlanDeCuentas", 3)
        CrearMenuPrinicipal(Codigo & ".002", Codigo, "Código de Identificación Única", Sistema, "SiFrmCiu", 3)
        CrearMenuPrinicipal(Codigo & ".003", Codigo, "Cuentas Bancarias", Sistema, "CoFrmCuentasBancarias", 3)

        Codigo = Modulo & ".003"
        CrearMenuPrinicipal(Codigo, Modulo, "Movimientos", Sistema, "", 2)
        CrearMenuPrinicipal(Codigo & ".001", Codigo, "Movimientos Contables", Sistema, "CoFrmMovimientosContables", 3)

        Codigo = Modulo & ".004"
        CrearMenuPrinicipal(Codigo, Modulo, "Reportes", Sistema, "", 2)
        CrearMenuPrinicipal(Codigo & ".005", Codigo, "Estados Financieros", Sistema, "", 3)
        CrearMenuPrinicipal(Codigo & ".005.005", Codigo & ".005", "Estado de Cambios en el Patrimonio", Sistema, "Co_Frm_Estado_Cambios_Patrimonio", 4)
        CrearMenuPrinicipal(Codigo & ".006", Codigo, "Información para SENPLADES", Sistema, "", 3)
        CrearMenuPrinicipal(Codigo & ".006.005", Codigo & ".006", "Estado de Cambios en el Patrimonio", Sistema, "Co_Frm_Estado_Cambios_Patrimonio_Trimestral", 4)
        CrearMenuPrinicipal(Codigo & ".007", Codigo, "Consultar Movimientos", Sistema, "Co_Frm_Consulta_de_Movimientos", 3)

        ' The group code jumps to ".008". Sibling order comes from the orden column, not from the
        ' code text.
        Codigo = Modulo & ".008"
        CrearMenuPrinicipal(Codigo, Modulo, "SRI", Sistema, "", 2)
        CrearMenuPrinicipal(Codigo & ".006", Codigo, "Validar Facturas Recibidas", Sistema, "FrmValidaFacturasRecibidas", 3)
        CrearMenuPrinicipal(Codigo & ".007", Codigo, "Validar Facturas Emitidas", Sistema, "FrmValidaFacturasEmitidas", 3)
    End Sub

    ''' <summary>
    ''' Adds the budget tree under "02". Unlike the accounting routine, it uses the optional
    ''' arguments: the seventh is stored in parametro, and the ninth fixes orden.
    ''' </summary>
    Public Sub ActualizaMenusPresupuesto()
        Dim Codigo, Forma As String
        Dim Sistema As Object
        Dim Modulo As Object = "02"
        Forma = ""
        Sistema = 2

        Codigo = Modulo & ".001"
        CrearMenuPrinicipal(Codigo, Modulo, "Parametrización", Sistema, "", 2)
        CrearMenuPrinicipal(Codigo & ".001", Codigo, "Estructura Partida de Gastos", Sistema, "Pr_Frm_Estructura_Presu", 3)
        CrearMenuPrinicipal(Codigo & ".002", Codigo, "Estructura Partida de Ingresos", Sistema, "Pr_Frm_Estructura_Presu_Ing", 3)
        CrearMenuPrinicipal(Codigo & ".003", Codigo, "Tipos de Movimientos", Sistema, "Si_Frm_Tipos_Comprobantes", 3)
        CrearMenuPrinicipal(Codigo & ".004", Codigo, "Tablas Generales", Sistema, "SiFrmTablasGenerales", 3)
        ' The value 94 goes into the parametro column of this option; the same form name can
        ' appear elsewhere with a different parametro.
        CrearMenuPrinicipal(Codigo & ".005", Codigo, "Parámetros de Presupuesto", Sistema, "Si_Frm_Parametros_Generales", 3, 94)

        Codigo = Modulo & ".002"
        CrearMenuPrinicipal(Codigo, Modulo, "Catálogos", Sistema, "", 2)
        ' Two options open the same form and differ only by parametro, 1 or 2. CrearMenuPrinicipal
        ' also raises an existing "02.002.001" row from parametro 0 to 1.
        CrearMenuPrinicipal(Codigo & ".001", Codigo, "Plan Presupuestario de Gastos", Sistema, "Pr_Frm_Plan_Presupuestario", 3, 1)
        CrearMenuPrinicipal(Codigo & ".002", Codigo, "Plan Presupuestario de Ingresos", Sistema, "Pr_Frm_Plan_Presupuestario", 3, 2)
        CrearMenuPrinicipal(Codigo & ".003", Codigo, "Clasificador Presupuestario", Sistema, "Pr_Frm_ClasificadorPresupuestario", 3, 2)

        Codigo = Modulo & ".003"
        CrearMenuPrinicipal(Codigo, Modulo, "Movimientos", Sistema, "", 2)
        CrearMenuPrinicipal(Codigo & ".001", Codigo, "Proforma Presupuestaria", Sistema, "Pr_Frm_Proforma_Presupuestaria", 3)
        CrearMenuPrinicipal(Codigo & ".002", Codigo, "Reformas Presupuestaria", Sistema, "Pr_Frm_Reformas_Presupuestarias", 3)
        CrearMenuPrinicipal(Codigo & ".003", Codigo, "Certificaciones Presupuestarias", Sistema, "Pr_Frm_Certificaciones_Presupuestarias", 3)
        CrearMenuPrinicipal(Codigo & ".004", Codigo, "Compromisos Presupuestarios", Sistema, "Pr_Frm_Compromisos", 3)
        ' The trailing 0, 0, 6 mean parametro 0, opcion_ext 0 and orden 6. Because the order is
        ' non-zero, it is written on insert and forced back to 6 on every later run.
        CrearMenuPrinicipal(Codigo & ".005", Codigo, "Certificación para Contratación de Personal", Sistema, "Pr_Frm_Certificacion_Temporal_Contratacion", 3, 0, 0, 6)
        CrearMenuPrinicipal(Codigo & ".006", Codigo, "Certificación Sin Afectación Presupuestaria", Sistema, "Pr_Frm_Certificacion_Sin_Afectacion", 3, 0, 0, 5)

        Codigo = Modulo & ".004"
        CrearMenuPrinicipal(Codigo, Modulo, "Reportes", Sistema, "", 2)
        ' The explicit orders 1, 21 and 23 match the code suffixes .001, .021 and .023, so these
        ' reports keep fixed positions whatever else exists under "02.004".
        CrearMenuPrinicipal(Codigo & ".001", Codigo, "Cédula Presupuestaria", Sistema, "Pr_Frm_Cedula_Presupuestaria", 3, 0, 0, 1)
        CrearMenuPrinicipal(Codigo & ".021", Codigo, "Compromisos / Certificaciones de Arrastre", Sistema, "Pr_Frm_Compromisos_Certificaciones_Arrastre", 3, 0, 0, 21)
        CrearMenuPrinicipal(Codigo & ".023", Codigo, "CxC / CxP por Fuente de Financiamiento", Sistema, "Pr_Frm_Reporte_CxC_CxP_Por_FF", 3, 0, 0, 23)

        Codigo = Modulo & ".005"
        CrearMenuPrinicipal(Codigo, Modulo, "Procesos", Sistema, "", 2)
        ' This budget option opens the same form as payroll option "04.003.001", but with
        ' parametro 1.
        CrearMenuPrinicipal(Codigo & ".001", Codigo, "Asignar Partidas Presupuestarias a Distributivo", Sistema, "TH_Frm_Ingreso_Distributivo", 3, 1)
    End Sub

    ''' <summary>
    ''' Codigo is set to ".001" and ".002" without any call, so those assignments add nothing; only
    ''' the ".003" group and its one child are created here.
    ''' </summary>
    Public Sub ActualizaMenusInventarios()
        Dim Codigo, Forma As String
        Dim Sistema As Object = 3
        Dim Modulo As Object = "03"
        Forma = ""

        Codigo = Modulo & ".001"

        Codigo = Modulo & ".002"

        Codigo = Modulo & ".003"
        CrearMenuPrinicipal(Codigo, Modulo, "Movimientos", Sistema, "", 2)
        CrearMenuPrinicipal(Codigo & ".002", Codigo, "Ingreso a Bodega (%)", Sistema, "IA_Frm_Ingreso_Bodega", 3)
    End Sub

    ''' <summary>
    ''' Payroll options are filed under root "04", the NÓMINA entry created by CreaMenuSistemas.
    ''' </summary>
    Public Sub ActualizaMenusRoles()
        Dim Codigo, Forma As String
        Dim Sistema As Object
        Dim Modulo As Object = "04"
        Forma = ""
        Sistema = 4

        Codigo = Modulo & ".003"
        CrearMenuPrinicipal(Codigo, Modulo, "Movimientos", Sistema, "", 2)
        CrearMenuPrinicipal(Codigo & ".001", Codigo, "Ingreso de Distributivos", Sistema, "TH_Frm_Ingreso_Distributivo", 3)
        ' This row shares its form with the previous one; parametro 2 is the only stored value
        ' that tells them apart.
        CrearMenuPrinicipal(Codigo & ".002", Codigo, "Ingreso de Reformas al Distributivo", Sistema, "TH_Frm_Ingreso_Distributivo", 3, 2)

        Codigo = Modulo & ".004"
        CrearMenuPrinicipal(Codigo, Modulo, "Reportes", Sistema, "", 2)
        CrearMenuPrinicipal(Codigo & ".015", Codigo, "Reporte de Liquidaciones", Sistema, "Ro_Frm_Reporte_Liquidaciones", 3)
        CrearMenuPrinicipal(Codigo & ".016", Codigo, "Histórico de Empleados", Sistema, "TH_Frm_Lista_Historico", 3)
        CrearMenuPrinicipal(Codigo & ".017", Codigo, "Reporte Pago de Horas Extras por Empleado", Sistema, "Ro_Frm_Reporte_Empleado_Horas_Extras", 3)

        Codigo = Modulo & ".005"
        CrearMenuPrinicipal(Codigo, Modulo, "Procesos", Sistema, "", 2)
        CrearMenuPrinicipal(Codigo & ".001", Codigo, "Activar / Desactivar Registro de Asistencia (WEB)", Sistema, "Ro_Frm_Activar_Desativar_Asistencia", 3)
    End Sub

    ''' <summary>
    ''' Follows the same pattern as the inventory routine, under "05". The assignments to ".001" and
    ''' ".002" create nothing.
    ''' </summary>
    Public Sub ActualizaMenusActivosFijos()
        Dim Codigo, Forma As String
        Dim Sistema As Object = 5
        Dim Modulo As Object = "05"
        Forma = ""

        Codigo = Modulo & ".001"

        Codigo = Modulo & ".002"

        Codigo = Modulo & ".003"
        CrearMenuPrinicipal(Codigo, Modulo, "Movimientos", Sistema, "", 2)
        ' Opens the same form as inventory option "03.003.002" but is filed under the fixed-assets
        ' tree, with sistema 5.
        CrearMenuPrinicipal(Codigo & ".002", Codigo, "Ingreso a Bodega", Sistema, "IA_Frm_Ingreso_Bodega", 3)
    End Sub

    ''' <summary>
    ''' Only the ".003" and ".005" groups receive rows; the ".001", ".002" and ".004" assignments
    ''' are overwritten before use.
    ''' </summary>
    Public Sub ActualizaMenusTesoreria()
        Dim Codigo, Forma As String
        Dim Sistema As Object
        Dim Modulo As Object = "06"
        Forma = ""
        Sistema = 6

        Codigo = Modulo & ".001"

        Codigo = Modulo & ".002"

        Codigo = Modulo & ".003"
        CrearMenuPrinicipal(Codigo, Modulo, "Movimientos", Sistema, "", 2)
        CrearMenuPrinicipal(Codigo & ".001", Codigo, "Comprobante de Anticipo de Viáticos", Sistema, "Te_Frm_Comprobante_Anticipo_Viaticos", 3)

        Codigo = Modulo & ".004"

        Codigo = Modulo & ".005"
        CrearMenuPrinicipal(Codigo, Modulo, "Procesos", Sistema, "", 2)
        CrearMenuPrinicipal(Codigo & ".001", Codigo, "Confirmación de Pago", Sistema, "Te_Frm_Confirmaciones_de_Pago", 3)
        CrearMenuPrinicipal(Codigo & ".004", Codigo, "Certificado de NO Adeudar", Sistema, "Te_Frm_Certificado_No_Adeudar", 3)
    End Sub

    ''' <summary>
    ''' Adds the revenue-collection tree under "07", including a level-4 branch beneath a level-3
    ''' grouping node.
    ''' </summary>
    Public Sub ActualizaMenusRecaudacion()
        Dim Codigo, Forma As String
        Dim Sistema As Object
        Dim Modulo As Object = "07"
        Forma = ""
        Sistema = 7

        Codigo = Modulo & ".001"
        CrearMenuPrinicipal(Codigo, Modulo, "Parametrización", Sistema, "", 2)
        CrearMenuPrinicipal(Codigo & ".001", Codigo, "Secuencias de Facturas", Sistema, "Re_Frm_Secuencias", 3)
        CrearMenuPrinicipal(Codigo & ".002", Codigo, "Secuencias de Recibos", Sistema, "Re_Frm_Secuencias_Recibos", 3)

        Codigo = Modulo & ".002"
        CrearMenuPrinicipal(Codigo, Modulo, "Catálogos", Sistema, "", 2)
        CrearMenuPrinicipal(Codigo & ".001", Codigo, "Ingreso Rubros de Recaudación", Sistema, "Re_Frm_Ingreso_Rubros", 3)
        CrearMenuPrinicipal(Codigo & ".002", Codigo, "Ingreso Rubros de Recibos", Sistema, "Re_Frm_Ingreso_Rubros_Recibos", 3)
        CrearMenuPrinicipal(Codigo & ".003", Codigo, "Ingresar/Modificar CIU", Sistema, "Si_Frm_Ingreso_Modifica_Ciu", 3)
        CrearMenuPrinicipal(Codigo & ".004", Codigo, "Datos de Vehículos", Sistema, "Re_Frm_Buscar_Vehiculo", 3)

        Codigo = Modulo & ".003"
        CrearMenuPrinicipal(Codigo, Modulo, "Movimientos", Sistema, "", 2)
        CrearMenuPrinicipal(Codigo & ".001", Codigo, "Facturar", Sistema, "Re_Frm_Facturar", 3)
        CrearMenuPrinicipal(Codigo & ".002", Codigo, "Recibos", Sistema, "Re_Frm_Ingreso_Recibos", 3)

        Codigo = Modulo & ".004"
        CrearMenuPrinicipal(Codigo, Modulo, "Reportes", Sistema, "", 2)
        CrearMenuPrinicipal(Codigo & ".001", Codigo, "Recaudación por Rubro", Sistema, "Re_Frm_Recaudacion_Rubro", 3)
        CrearMenuPrinicipal(Codigo & ".002", Codigo, "Informe de Recaudación", Sistema, "Re_Frm_Informe_Recaudacion", 3)
        CrearMenuPrinicipal(Codigo & ".003", Codigo, "Reporte de Recaudación", Sistema, "Re_Frm_Reporte_Recaudacion", 3)
        ' A level-3 node with an empty form that acts as the parent of the four level-4 reports
        ' below.
        CrearMenuPrinicipal(Codigo & ".004", Codigo, "Reportes Generales", Sistema, "", 3)
        ' No order is passed for these four, so on first insert each gets one more than the
        ' highest sibling orden. On any run where the row already exists, CrearMenuPrinicipal
        ' forces .001 to 2, .002 to 1 and .003 to 3.
        CrearMenuPrinicipal(Codigo & ".004.001", Codigo & ".004", "Reporte de Recaudación por Usuario", Sistema, "Re_Frm_Reporte_Recaudacion_Usuarios", 4)
        CrearMenuPrinicipal(Codigo & ".004.002", Codigo & ".004", "Arqueo de Caja", Sistema, "Re_Frm_Arqueo_Caja", 4)
        CrearMenuPrinicipal(Codigo & ".004.003", Codigo & ".004", "Reporte por Placa Vehicular", Sistema, "Re_Frm_Reporte_Por_Placa", 4)
        CrearMenuPrinicipal(Codigo & ".004.004", Codigo & ".004", "Reporte por Concepto", Sistema, "Re_Frm_Reporte_por_Concepto", 4)

        Codigo = Modulo & ".005"
        CrearMenuPrinicipal(Codigo, Modulo, "Procesos", Sistema, "", 2)
        CrearMenuPrinicipal(Codigo & ".001", Codigo, "Migrar Datos de Ajustes", Sistema, "Re_Frm_Migrar_Tabla_Ajuste", 3)
    End Sub

    ''' <summary>
    ''' Forma is assigned but unused. No rows are added under ".001"; only the ".003" and ".004"
    ''' groups are created.
    ''' </summary>
    Public Sub ActualizaMenusControlDeObras()
        Dim Codigo, Forma As String
        Dim Sistema As Object = 8
        Dim Modulo As Object = "08"

        Codigo = Modulo & ".001"
        Forma = ""

        Codigo = Modulo & ".003"
        CrearMenuPrinicipal(Codigo, Modulo, "Movimientos", Sistema, "", 2)
        CrearMenuPrinicipal(Codigo & ".001", Codigo, "Ingreso de Obras", Sistema, "Ob_Frm_Ingreso_Obras", 3)
        CrearMenuPrinicipal(Codigo & ".002", Codigo, "Ingreso de Planillas", Sistema, "Ob_Frm_Ingreso_Planillas", 3)

        Codigo = Modulo & ".004"
        CrearMenuPrinicipal(Codigo, Modulo, "Reportes", Sistema, "", 2)
        CrearMenuPrinicipal(Codigo & ".001", Codigo, "Reportes de obras", Sistema, "Ob_Frm_Consulta_Obras", 3)
    End Sub

    ''' <summary>
    ''' Adds the guarantees tree under "09". Several options share one form and differ only in
    ''' parametro.
    ''' </summary>
    Public Sub ActualizaMenusGarantias()
        Dim Codigo, Forma As String
        Dim Sistema As Object = 9
        Dim Modulo As Object = "09"

        Codigo = Modulo & ".001"
        Forma = ""

        Codigo = Modulo & ".002"
        CrearMenuPrinicipal(Codigo, Modulo, "Catálogos", Sistema, "", 2)
        ' Three catalogue options open SiFrmTablasGeneralesDetalle, stored with parametro 123, 124
        ' and 80 respectively.
        CrearMenuPrinicipal(Codigo & ".001", Codigo, "Tipos de Garantías", Sistema, "SiFrmTablasGeneralesDetalle", 3, 123)
        CrearMenuPrinicipal(Codigo & ".002", Codigo, "Clases de Garantías", Sistema, "SiFrmTablasGeneralesDetalle", 3, 124)
        CrearMenuPrinicipal(Codigo & ".003", Codigo, "Emisor de Garantías", Sistema, "SiFrmTablasGeneralesDetalle", 3, 80)

        Codigo = Modulo & ".003"
        CrearMenuPrinicipal(Codigo, Modulo, "Movimientos", Sistema, "", 2)
        CrearMenuPrinicipal(Codigo & ".001", Codigo, "Ingreso de Garantias", Sistema, "Gr_Frm_Ingreso_Garantias", 3)

        Codigo = Modulo & ".004"
        CrearMenuPrinicipal(Codigo, Modulo, "Reportes", Sistema, "", 2)
        ' Parametro 2 is stored for this report; no order is passed, so it takes the next free
        ' sibling position.
        CrearMenuPrinicipal(Codigo & ".001", Codigo, "Reportes de Garantías", Sistema, "Gr_Frm_Consulta_Garantias", 3, 2)

        Codigo = Modulo & ".005"
        CrearMenuPrinicipal(Codigo, Modulo, "Procesos", Sistema, "", 2)
        ' Renewal and return open the same listing form with parametro 1 and 2.
        CrearMenuPrinicipal(Codigo & ".001", Codigo, "Renovación", Sistema, "Gr_Frm_Listado_Garantias", 3, 1)
        CrearMenuPrinicipal(Codigo & ".002", Codigo, "Devolución", Sistema, "Gr_Frm_Listado_Garantias", 3, 2)
        CrearMenuPrinicipal(Codigo & ".003", Codigo, "Enviar Correos Electrónicos", Sistema, "Gr_Frm_Enviar_Correos", 3)
    End Sub

    '
    'Cuando se crean nuevas opciones y no existen en los menus de los usuarios
    '
    '
    Private Sub CrearMenuPrinicipal(ByVal sCodigo As String, ByVal sCodigo_p As String, ByVal sOpcion As String, ByVal nSistema As Integer, ByVal sForma As String,
                                    ByVal nNivel As Integer, Optional ByVal nParametro As Integer = 0,
                                    Optional ByVal nOpcionExt As Integer = 0, Optional nOrdenMenu As Integer = 0)

        ' Inserts a menu row when its codigo is absent, building the row on an empty DataTable
        ' shaped like si_menus. When the row exists, it updates only orden, and only when an order
        ' was passed, plus the fixed corrections below. Existing opcion, forma and nivel values
        ' are otherwise left as they are.
        Dim tabla As New DataTable
        Dim Retorno As Object

        ' Counts rows with this code. Since codigo is the primary key of si_menus, the result is 0
        ' or 1.
        cad = "select case when count(*) is null then 0 else count(*) end as retorna from si_menus where codigo = '" & sCodigo & "'"
        Retorno = RetornaUnValor(cad)

        Dim Orden As Integer
        Orden = nOrdenMenu

        ' A count of 0 means the code is new and takes the insert path; any other value takes the
        ' update path.
        If Retorno = 0 Then

            'Mantiene el orden, de lo contrario verifica cual es el último orden y pone el siguente
            If Orden = 0 Then
                ' Finds the highest orden among rows sharing the same parent. With siblings
                ' ordered 1, 2 and 3, the new row gets 4.
                cad = "select max(orden) as retorna from si_menus where codigo_p = '" & sCodigo_p & "'"
                ' Val turns the returned value into a number before adding 1. The column is
                ' numeric(2), so orden values stay in the range that two digits allow.
                Orden = Val(RetornaUnValor(cad)) + 1
            End If

            ' LIMIT 0 returns no rows, but it gives a DataTable with every si_menus column, so the
            ' named column assignments below match the schema.
            cad = "select * from si_menus limit 0"
            tabla = RetornaTabla(cad)

            ' The table is empty, so the added row is always at index 0.
            tabla.Rows.Add()
            tabla.Rows(0)("codigo") = sCodigo
            tabla.Rows(0)("codigo_p") = sCodigo_p
            tabla.Rows(0)("opcion") = sOpcion
            tabla.Rows(0)("sistema") = nSistema
            tabla.Rows(0)("forma") = sForma
            tabla.Rows(0)("orden") = Orden
            tabla.Rows(0)("consulta") = 0
            tabla.Rows(0)("nivel") = nNivel
            tabla.Rows(0)("parametro") = nParametro
            tabla.Rows(0)("opcion_ext") = nOpcionExt
            ' Insertar receives the single-row table and the target table name, and its return
            ' value is kept in cad.
            cad = Insertar(tabla, "si_menus")
        Else


            ' An explicit order is re-applied on every run, so a changed orden for such a code
            ' returns to the coded value.
            If Orden <> 0 Then
                cad = "update si_menus set orden = " & Orden & " where codigo = '" & sCodigo & "'"
                EjecutarCadena(cad, 0)
            End If

            ' Rewrites this group's label to 'Movimientos' only where the stored text is exactly
            ' 'Movimietos'; other labels are left as they are.
            If sCodigo = "07.003" Then
                cad = "update si_menus set opcion = 'Movimientos' where codigo = '" & sCodigo & "' and opcion = 'Movimietos' "
                EjecutarCadena(cad, 0)
            End If

            If sCodigo = "01.002.001" Then
                cad = "update si_menus set forma = 'CoFrmPlanDeCuentas' where codigo = '" & sCodigo & "' and forma = 'CoFrmPlanCuentas' "
                EjecutarCadena(cad, 0)
            End If

            ' Changes parametro only when it is still 0, so a row already set to 1 or edited to
            ' another value is not touched.
            If sCodigo = "02.002.001" Then
                cad = "update si_menus set parametro = 1 where codigo = '" & sCodigo & "' and parametro = 0"
                EjecutarCadena(cad, 0)
            End If

            ' These three updates run unconditionally on every pass for existing rows. They set
            ' the order under "07.004.004" so that .002 comes first, then .001, then .003.
            If sCodigo = "07.004.001" Then
                cad = "update si_menus set orden = 2 where codigo = '" & sCodigo & "' "
                EjecutarCadena(cad, 0)
            End If

            If sCodigo = "07.004.002" Then
                cad = "update si_menus set orden = 1 where codigo = '" & sCodigo & "' "
                EjecutarCadena(cad, 0)
            End If

            If sCodigo = "07.004.003" Then
                cad = "update si_menus set orden = 3 where codigo = '" & sCodigo & "' "
                EjecutarCadena(cad, 0)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Creates si_menus and si_roles when the count query's result equals 0. Any exception inside
    ''' the block is caught and dropped, so the caller always continues.
    ''' </summary>
    Private Sub CrearTablaMenus()
        Try

            cad = "select count(*) from si_menus"
            ' Mode 1 is the call whose return value is compared here, unlike the mode 0 calls that
            ' run statements without reading a result.
            If EjecutarCadena(cad, 1) = 0 Then

                cad = "CREATE TABLE public.si_menus 
                (
                  codigo character(20) not null,
                  codigo_p character(20) default '',
                  opcion character(60) default '',
                  sistema numeric(2) default 0,
                  forma character(100) DEFAULT '',
                  orden numeric(2) DEFAULT 0,
                  consulta numeric(1) DEFAULT 0,
                  nivel numeric(1) DEFAULT 0,
                  parametro numeric(3) DEFAULT 0,
                  opcion_ext numeric(1) default 0,
                  CONSTRAINT pk_si_menus PRIMARY KEY (codigo)
                );"

                EjecutarCadena(cad, 0)

                ' The primary key (cod_usu, codigo) allows only one grant per user per option.
                ' ActualizaMenus filters with NOT IN before inserting to respect it.
                cad = "CREATE TABLE public.si_roles 
                (
                  cod_usu numeric(8) not null,
                  codigo character(20) not null,
                  consulta numeric(1) default 0, 
                  CONSTRAINT pk_si_roles PRIMARY KEY (cod_usu, codigo)
                );"

                EjecutarCadena(cad, 0)

            End If


        Catch ex As Exception

        End Try
    End Sub


End Module
