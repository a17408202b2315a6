''' <summary>
''' Creates the ob_planillas table when it does not exist yet. A zero-row select on the table acts
''' as the probe, and an exception from it means the table is created in the Catch block. Like the
''' column checks, this relies on EjecutarCadenaRevisionBDD letting database errors propagate. A
''' failing CREATE is not caught and reaches the caller.
''' </summary>
Module Mod_Verifica_Cambios_BDD_Tablas

    Sub Verifica_BDD_Tablas()
        Verifica_Tabla_ob_planillas()
    End Sub


    Private Sub Verifica_Tabla_ob_planillas()
        Try

            ' Selecting all columns with LIMIT 0 only checks that the table exists and reads no
            ' data.
            cad = "select * from ob_planillas limit 0"
            EjecutarCadenaRevisionBDD(cad)

        Catch ex As Exception

            ' Only the three key columns are NOT NULL. Every other column defaults to an empty
            ' string or 0. The primary key allows one row per pln_secuencia within each
            ' (obr_codemp, obr_id) pair, and numeric(3) caps that sequence at 999.
            cad = "CREATE TABLE public.ob_planillas	
			(  
			obr_codemp character(4) NOT NULL,  
			obr_id numeric(4) NOT NULL,
			pln_secuencia numeric(3) NOT NULL,
			pln_consedoc character(80) default '',
			pln_tipo_planilla numeric (10) default 0,	
			pln_descripcion character (25) default '',
			pln_establecimientos character (3) default '',
			pln_punto_emision character (3) default '',
			pln_factura numeric (10) default 0,
			pln_periodo_desde character (10) default '',
			pln_periodo_hasta character (10) default '',
			pln_nro_dias numeric(6) default 0,
			pln_orden_pago character(80) default '',
			pln_fec_orden_pago character(10) default '',
			pln_valor_planilla numeric (14,2) default 0,
			pln_porcentaje_iva numeric (6,2) default 0,
			pln_valor_iva numeric (14,2) default 0,
			pln_valor_total_planilla numeric (14,2) default 0,
			pln_anticipo_devengado numeric (14,2) default 0,
			pln_multas numeric (14,2) default 0,
			pln_total_planilla numeric (14,2) default 0,
			pln_reajuste_anti numeric (14,2) default 0,
			pln_reajuste_planilla numeric (14,2) default 0,
			pln_valor_pagar numeric (14,2) default 0,
			pln_iva_retenido numeric (14,2) default 0,
			pln_iva_pagado numeric (14,2) default 0,
			pln_amortizacion numeric (14,2) default 0,
			pln_porcentaje_ir numeric (6,2) default 0,
			pln_imp_renta numeric (14,2) default 0,
			pln_tasa_servicios numeric (14,2) default 0,
			pln_descuentos numeric (14,2) default 0,
			pln_valor_por_devengar numeric (14,2) default 0,
			sig_tip_as character(2) default '',  
			acu_tip_as numeric(10) default 0, 
			fecha_as character(10) default '',
			sig_tip_cp character(2) default '',  
			acu_tip_cp numeric(10) default 0, 
			fecha_cp character(10) default '',
			fecha_acredita character(10) default '',
			CONSTRAINT pk_ob_planillas PRIMARY KEY (obr_codemp, obr_id, pln_secuencia) 
			);"

            EjecutarCadenaRevisionBDD(cad)

        End Try

    End Sub

End Module
