''' <summary>
''' Brings existing databases up to the current column layout by probing one column per change group
''' with a zero-row SELECT through EjecutarCadenaRevisionBDD. That helper does not catch errors, so
''' a missing column makes the probe throw and the Catch block runs that group's ALTER TABLE
''' statements instead. Any exception from the probe leads to the ALTER path, not only a missing
''' column. The SQL is built in the shared variable cad, which every check overwrites before use. An
''' exception raised inside a Catch block is not handled here, so it stops the remaining checks and
''' reaches the caller.
''' </summary>
Module Mod_Verifica_Cambios_BDD_Campos
    ''' <summary>
    ''' Each call below probes and alters only its own columns, so no check depends on another's
    ''' result, though a failing ALTER ends the sequence early.
    ''' </summary>
    Sub Verifica_BDD_Campos()
        ' Sección de campos modificados en versiones iguales o superiores a FECHA 
        '   ENERO 20 2024
        Verifica_Campos_obr_porcen_anti_obobras()

        ' Sección de campos modificados en versiones mayores al 10 DE ENERO DE 2024
        '   FECHA ENERO 19 2024
        Verifica_Campos_obr_cod_proceso_obobras()

        ' Sección de campos modificados en versiones mayores al 13 DE NOVIEMBRE DE 2023
        '   FECHA NOVIEMBRE 20 2023
        Verifica_Campos_grgaran_nro_contrato()

        ' Sección de campos modificados en versiones mayores al 11 DE JULIO DE 2023
        '   FECHA JULIO 25 2023
        Verifica_Campos_grparametros_correo_origen()

        ' Sección de campos modificados en versiones mayores al 11 DE JULIO DE 2023
        '   FECHA JULIO 18 2023
        Verifica_Campos_reforma_ro_distributivo_cab()

        ' Sección de campos modificados en versiones mayores al 22 de JULIO DE 2025
        '   FECHA JULIO 23 2025
        Verifica_Campos_obr_fec_noti_anti_obobras()

    End Sub

    ''' <summary>
    ''' Called last in Verifica_BDD_Campos, so the order of the calls there does not follow the
    ''' dates in its comments.
    ''' </summary>
    Private Sub Verifica_Campos_obr_fec_noti_anti_obobras()

        Try
            ' LIMIT 0 returns no rows, so the query only tests that the column exists; if it does
            ' not, PostgreSQL reports an error and Npgsql throws.
            cad = "SELECT obr_fec_noti_anti FROM obobras limit 0"

            EjecutarCadenaRevisionBDD(cad)

        Catch ex As Exception

            ' Reached only when the probe failed; a failure of the ALTER itself is not caught and
            ' leaves this method.
            cad = ""
            cad += "ALTER TABLE public.obobras ADD COLUMN obr_fec_noti_anti character(10) default '';"

            EjecutarCadenaRevisionBDD(cad)
        End Try

    End Sub

    Private Sub Verifica_Campos_reforma_ro_distributivo_cab()
        Try

            cad = "SELECT reforma FROM ro_distributivo_cab limit 0"
            EjecutarCadenaRevisionBDD(cad)

        Catch ex As Exception
            ' All three statements go out in one command text, and only reforma is probed, so this
            ' assumes none of the three columns exist yet; an ADD COLUMN for a column already
            ' present fails and throws.
            cad = ""
            cad += "ALTER TABLE public.ro_distributivo_cab ADD COLUMN reforma numeric(1) default 0 ;"
            cad += "ALTER TABLE public.ro_distributivo_cab ADD COLUMN nro_reforma numeric(10) default 0 ;"
            cad += "ALTER TABLE public.ro_distributivo_cab ADD COLUMN aprobado_ref numeric(1) default 0 ;"

            EjecutarCadenaRevisionBDD(cad)
        End Try
    End Sub

    Private Sub Verifica_Campos_grparametros_correo_origen()
        Try

            ' The probe on the mail column also stands for the password column, and both are added
            ' together.
            cad = "SELECT gpr_correo_origen FROM grparametros limit 0"
            EjecutarCadenaRevisionBDD(cad)

        Catch ex As Exception
            cad = ""
            cad += "ALTER TABLE public.grparametros ADD COLUMN gpr_correo_origen character(100) default '' ;"
            cad += "ALTER TABLE public.grparametros ADD COLUMN gpr_password_origen character(100) default '' ;"

            EjecutarCadenaRevisionBDD(cad)
        End Try
    End Sub

    Private Sub Verifica_Campos_grgaran_nro_contrato()
        Try
            cad = "SELECT grn_nro_contrato FROM grgaran limit 0"
            EjecutarCadenaRevisionBDD(cad)

        Catch ex As Exception
            ' Seven grgaran columns depend on the single probe of grn_nro_contrato.
            cad = ""
            cad += "ALTER TABLE public.grgaran ADD COLUMN grn_nro_contrato character(80) default '' ;"
            cad += "ALTER TABLE public.grgaran ADD COLUMN grn_nro_ajuste_cont numeric(10) default 0;"
            cad += "ALTER TABLE public.grgaran ADD COLUMN grn_fecha_ajuste character(10) default '';"
            cad += "ALTER TABLE public.grgaran ADD COLUMN grn_poliza numeric(3) default 0;"
            cad += "ALTER TABLE public.grgaran ADD COLUMN grn_ajuste_cont_fin numeric(10) default 0;"
            cad += "ALTER TABLE public.grgaran ADD COLUMN grn_fecha_ajuste_fin character(10) default '';"
            cad += "ALTER TABLE public.grgaran ADD COLUMN grn_archivo_dev character(150) default '';"

            EjecutarCadenaRevisionBDD(cad)

        End Try

    End Sub

    Private Sub Verifica_Campos_obr_cod_proceso_obobras()
        Try
            cad = "SELECT obr_cod_proceso FROM obobras limit 0"
            EjecutarCadenaRevisionBDD(cad)

        Catch ex As Exception
            cad = ""
            ' The type change to obr_numero runs only when obr_cod_proceso is missing, so it
            ' happens once, together with the new columns.
            cad += "ALTER TABLE public.obobras ALTER COLUMN obr_numero TYPE character(80);"
            cad += "ALTER TABLE public.obobras ADD COLUMN obr_cod_proceso character(50) DEFAULT '';"
            cad += "ALTER TABLE public.obobras ADD COLUMN obr_administrador character(13) DEFAULT '';"
            cad += "ALTER TABLE public.obobras ADD COLUMN obr_tipo_fiscaliza numeric(1) DEFAULT 0;"
            cad += "ALTER TABLE public.obobras ADD COLUMN obr_fiscalizador character(13) DEFAULT '';"
            cad += "ALTER TABLE public.obobras ADD COLUMN obr_acta_ini character(10) DEFAULT '';"
            cad += "ALTER TABLE public.obobras ADD COLUMN obr_ini_obra character(10) DEFAULT '';"
            cad += "ALTER TABLE public.obobras ADD COLUMN obr_termino_contractual character(13) DEFAULT '';"

            EjecutarCadenaRevisionBDD(cad)

        End Try
    End Sub

    Private Sub Verifica_Campos_obr_porcen_anti_obobras()
        Try
            cad = "SELECT obr_porcen_anti FROM obobras limit 0"
            EjecutarCadenaRevisionBDD(cad)

        Catch ex As Exception
            cad = ""
            ' Unquoted identifiers fold to lower case in PostgreSQL, so Public.obobras names the
            ' same table as public.obobras.
            cad += "ALTER TABLE public.obobras ADD COLUMN obr_porcen_anti numeric(6,2) DEFAULT 0;"
            cad += "ALTER TABLE Public.obobras ADD COLUMN obr_fecha_contrato character(10) Default '';"

            EjecutarCadenaRevisionBDD(cad)

        End Try
    End Sub

End Module
