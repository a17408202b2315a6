-- PrilaTor seed data: one fictitious institution (codemp 0004, RUC 9900000000001, not on the program's licence list),
-- fiscal year of the run (the year of current_date) with its open periods, catalogue rows and document counters.
-- Users (usuarios.clave holds md5 of the password, as Funciones.RetornaClaveEncriptada computes it):
--   cod_usu 2  ADMINISTRADOR  password admin123    (ActualizaMenus grants every menu entry to cod_usu 2)
--   cod_usu 3  USUARIO1       password usuario123  (ordinary user, no menu entries until granted)

-- Institution
INSERT INTO coempre (codemp, nom_emp, ruc_emp, ciudad, provincia, pathlogo, path_docum, autoret, dir_emp, tel1_emp, dir_pagina_web)
VALUES ('0004', 'INSTITUCION PUBLICA DE PRUEBA', '9900000000001', 'CIUDAD DE PRUEBA', '01', '', 'documentos+', '',
  'AV. PRINCIPAL S/N', '000000000', '');

-- Fiscal year and periods: the year of the run, read once (db/load.sh feeds this file to psql)
SELECT extract(year from current_date)::int AS anio \gset
INSERT INTO coejefis (codemp, anio, niv_aso) VALUES ('0004', :anio, 0);

-- Chart of accounts structure (coestcta: level, name, digits; no form creates these rows, CoFrmEstructuraCtaContable
-- only edits them; SiModCreaCuentas cuts account codes by lon_est, e.g. 1.1.2.01.05.01)
INSERT INTO coestcta (codemp, anio, niv_est, des_est, lon_est, niv_aso) VALUES
  ('0004', :anio, 1, 'GRUPO', 1, 0),
  ('0004', :anio, 2, 'SUBGRUPO', 1, 0),
  ('0004', :anio, 3, 'RUBRO', 1, 0),
  ('0004', :anio, 4, 'CUENTA', 2, 0),
  ('0004', :anio, 5, 'SUBCUENTA', 2, 0),
  ('0004', :anio, 6, 'AUXILIAR', 2, 0);

INSERT INTO copercon (codemp, anio, id_per, fec_ini, fec_fin, estado)
SELECT '0004', :anio, m, to_char(make_date(:anio, m, 1), 'YYYY-MM-DD'),
  to_char(make_date(:anio, m, 1) + interval '1 month' - interval '1 day', 'YYYY-MM-DD'), 1
FROM generate_series(1, 12) AS m;

INSERT INTO meses (mes, nmes) VALUES
  (1, 'ENERO'), (2, 'FEBRERO'), (3, 'MARZO'), (4, 'ABRIL'), (5, 'MAYO'), (6, 'JUNIO'),
  (7, 'JULIO'), (8, 'AGOSTO'), (9, 'SEPTIEMBRE'), (10, 'OCTUBRE'), (11, 'NOVIEMBRE'), (12, 'DICIEMBRE');

-- Users
INSERT INTO usuarios (cod_usu, nomb_usu, descrip, clave, password, estado, sistema, usu_serie, ctrol_bi, usr_web,
  cedruc, departamento, correo_origen, pass_origen) VALUES
  (2, 'ADMINISTRADOR', 'ADMINISTRADOR DEL SISTEMA', '0192023a7bbd73250516f069df18b500', '0192023a7bbd73250516f069df18b500',
   1, 2, '001-001', 0, 0, '', 0, '', ''),
  (3, 'USUARIO1', 'USUARIO DE PRUEBA', '401cec94d3ed586d8cb895c10c0f7db6', '401cec94d3ed586d8cb895c10c0f7db6',
   1, 2, '001-002', 0, 0, '', 0, '', '');

-- Catalogues (tablas): header row codigo 0 per catalogue, then the rows the code reads by codtab/codigo
INSERT INTO tablas (codemp, codtab, codigo, ucodemp, descrip) VALUES
  ('0004', 2, 0, '0004', 'ESTADOS DE DOCUMENTOS'),
  ('0004', 5, 0, '0004', 'CIUDADES'),
  ('0004', 9, 0, '0004', 'TIPOS DE CUENTA BANCARIA'),
  ('0004', 15, 0, '0004', 'PARAMETROS DEL SISTEMA'),
  ('0004', 19, 0, '0004', 'DEPARTAMENTOS'),
  ('0004', 31, 0, '0004', 'UNIDADES DE MEDIDA'),
  ('0004', 37, 0, '0004', 'PORCENTAJE DE IVA'),
  ('0004', 40, 0, '0004', 'ESTADOS DE OBRA'),
  ('0004', 41, 0, '0004', 'CATEGORIAS DE VEHICULOS'),
  ('0004', 54, 0, '0004', 'RESPONSABLES Y ADMINISTRADORES'),
  ('0004', 57, 0, '0004', 'TIPOS DE CONTRATO'),
  ('0004', 60, 0, '0004', 'CONCEPTOS DE RETENCION'),
  ('0004', 63, 0, '0004', 'TIPOS DE COMPROBANTE'),
  ('0004', 80, 0, '0004', 'BANCOS'),
  ('0004', 88, 0, '0004', 'REGIMENES LABORALES'),
  ('0004', 94, 0, '0004', 'PARAMETROS DE PRESUPUESTO'),
  ('0004', 107, 0, '0004', 'TITULOS'),
  ('0004', 108, 0, '0004', 'MARCAS DE VEHICULOS'),
  ('0004', 113, 0, '0004', 'FORMAS DE PAGO'),
  ('0004', 115, 0, '0004', 'GRUPOS OCUPACIONALES'),
  ('0004', 116, 0, '0004', 'GRADOS'),
  ('0004', 123, 0, '0004', 'TIPOS DE GARANTIA'),
  ('0004', 124, 0, '0004', 'CLASES DE GARANTIA'),
  ('0004', 134, 0, '0004', 'SERIES DE FACTURACION'),
  ('0004', 138, 0, '0004', 'TIPOS DE DOCUMENTO DE INVENTARIO'),
  ('0004', 141, 0, '0004', 'COLORES'),
  ('0004', 143, 0, '0004', 'CLASES DE VEHICULO'),
  ('0004', 144, 0, '0004', 'TIPOS DE VEHICULO'),
  ('0004', 161, 0, '0004', 'NIVELES DE PROCESO'),
  ('0004', 162, 0, '0004', 'TIPOS DE ROL'),
  ('0004', 163, 0, '0004', 'MODALIDADES DE PARTIDA'),
  ('0004', 164, 0, '0004', 'POLIZAS');

INSERT INTO tablas (codemp, codtab, codigo, ucodemp, descrip) VALUES
  ('0004', 2, 2, '0004', 'ELABORADO'),
  ('0004', 2, 3, '0004', 'APROBADO'),
  ('0004', 2, 6, '0004', 'ANULADO');

INSERT INTO tablas (codemp, codtab, codigo, ucodemp, descrip, telefon1, telefon2) VALUES
  ('0004', 15, 34, '0004', 'SERVICIOS BASICOS EN FACTURACION', '0', ''),
  ('0004', 15, 36, '0004', 'DIAS PARA GARANTIAS POR VENCER', '0', '15'),
  ('0004', 15, 54, '0004', 'HISTORIA CLINICA EN CIU', '0', ''),
  ('0004', 37, 1, '0004', 'IVA', '15', ''),
  ('0004', 94, 1, '0004', 'VALIDAR SUFICIENCIA EN CERTIFICACIONES SIN AFECTACION', '0', '');

INSERT INTO tablas (codemp, codtab, codigo, ucodemp, descrip, telefon2, vendedor) VALUES
  ('0004', 134, 1, '0004', '001-001', '0', '0'),
  ('0004', 134, 2, '0004', '001-002', '0', '');

-- CIU groups (header rows codigo 0; 118 is where FrmValidaFacturasRecibidas adds suppliers)
INSERT INTO ciu (codemp, codtab, codigo, ucodemp, cedruc, descrip) VALUES
  ('0004', 1, 0, '0004', '', 'CLIENTES'),
  ('0004', 118, 0, '0004', '', 'PROVEEDORES');

-- Provinces
INSERT INTO siprocan (codigo, codigo_p, nombre, nivel) VALUES
  ('01', '', 'AZUAY', 1), ('02', '', 'BOLIVAR', 1), ('03', '', 'CAÑAR', 1), ('04', '', 'CARCHI', 1),
  ('05', '', 'COTOPAXI', 1), ('06', '', 'CHIMBORAZO', 1), ('07', '', 'EL ORO', 1), ('08', '', 'ESMERALDAS', 1),
  ('09', '', 'GUAYAS', 1), ('10', '', 'IMBABURA', 1), ('11', '', 'LOJA', 1), ('12', '', 'LOS RIOS', 1),
  ('13', '', 'MANABI', 1), ('14', '', 'MORONA SANTIAGO', 1), ('15', '', 'NAPO', 1), ('16', '', 'PASTAZA', 1),
  ('17', '', 'PICHINCHA', 1), ('18', '', 'TUNGURAHUA', 1), ('19', '', 'ZAMORA CHINCHIPE', 1), ('20', '', 'GALAPAGOS', 1),
  ('21', '', 'SUCUMBIOS', 1), ('22', '', 'ORELLANA', 1), ('23', '', 'SANTO DOMINGO DE LOS TSACHILAS', 1),
  ('24', '', 'SANTA ELENA', 1);

-- Budget reform types
INSERT INTO tipo_reforma (tre_id, tre_nombre) VALUES
  (0, 'TRASPASO (AUMENTO / DISMINUCION)'),
  (1, 'INCREMENTO DE INGRESOS Y GASTOS'),
  (2, 'DISMINUCION DE INGRESOS Y GASTOS'),
  (3, 'TRASPASO CON CONTROL DE SALDO');

-- Budget classifier (prclasif: the program reads it for the year 2012, no form creates its rows): one row per level
-- (1 TIPO .. 4 ITEM), codes in the dotted form of the budget plan. 5.01 is a C.S.A.P. group: the item search of
-- 02.003.006 offers the plan's items whose code contains it (5.01.001, ...).
INSERT INTO prclasif (codemp, anio, cuenta, cuenta_p, descrip, nivel, grp_sap) VALUES
  ('0004', 2012, '5', '', 'GASTOS CORRIENTES', 1, 0),
  ('0004', 2012, '5.01', '5', 'GASTOS EN PERSONAL', 2, 1),
  ('0004', 2012, '5.01.01', '5.01', 'REMUNERACIONES BASICAS', 3, 0),
  ('0004', 2012, '5.01.01.05', '5.01.01', 'REMUNERACIONES UNIFICADAS', 4, 0);

-- Document counters (acu_tip = last number used)
INSERT INTO cotipcom (codemp, anio, sistema, sig_tip, des_tip, acu_tip, op_pagado, tpo_cpbte_grn) VALUES
  ('0004', :anio, 1, 'CP', 'COMPROBANTE DE PAGO', 0, 1, 0),
  ('0004', :anio, 1, 'CD', 'COMPROBANTE DIARIO', 0, 0, 1),
  ('0004', :anio, 1, 'CR', 'COMPROBANTE DE RETENCION', 0, 0, 0),
  ('0004', :anio, 1, 'SP', 'TRANSFERENCIAS SPI', 0, 0, 0),
  ('0004', :anio, 2, 'PR', 'PROFORMA PRESUPUESTARIA', 0, 0, 0),
  ('0004', :anio, 2, 'RE', 'REFORMA PRESUPUESTARIA', 0, 0, 0),
  ('0004', :anio, 2, 'CE', 'CERTIFICACION PRESUPUESTARIA', 0, 0, 0),
  ('0004', :anio, 2, 'CO', 'COMPROMISO PRESUPUESTARIO', 0, 0, 0),
  ('0004', :anio, 2, 'CT', 'CERTIFICACION SIN AFECTACION PRESUPUESTARIA', 0, 0, 0),
  ('0004', :anio, 2, 'CL', 'CERTIFICACION PARA CONTRATACION DE PERSONAL', 0, 0, 0);

-- Approve / disapprove rights of ADMINISTRADOR on every document type
INSERT INTO cotipcom_usu (codemp, anio, sistema, cod_usu, sig_tip, aprueba, desaprueba) VALUES
  ('0004', :anio, 1, 2, 'CP', 1, 1),
  ('0004', :anio, 1, 2, 'CD', 1, 1),
  ('0004', :anio, 1, 2, 'CR', 1, 1),
  ('0004', :anio, 1, 2, 'SP', 1, 1),
  ('0004', :anio, 2, 2, 'PR', 1, 1),
  ('0004', :anio, 2, 2, 'RE', 1, 1),
  ('0004', :anio, 2, 2, 'CE', 1, 1),
  ('0004', :anio, 2, 2, 'CO', 1, 1),
  ('0004', :anio, 2, 2, 'CT', 1, 1),
  ('0004', :anio, 2, 2, 'CL', 1, 1);

-- Warehouse entries (IB, IA_Frm_Ingreso_Bodega) of Inventarios (3) and Activos Fijos (5): counters and rights
INSERT INTO cotipcom (codemp, anio, sistema, sig_tip, des_tip, acu_tip) VALUES
  ('0004', :anio, 3, 'IB', 'INGRESO A BODEGA', 0),
  ('0004', :anio, 5, 'IB', 'INGRESO A BODEGA', 0);
INSERT INTO cotipcom_usu (codemp, anio, sistema, cod_usu, sig_tip, aprueba, desaprueba) VALUES
  ('0004', :anio, 3, 2, 'IB', 1, 1),
  ('0004', :anio, 5, 2, 'IB', 1, 1);

-- Payroll formula parameters (roformulas: one row per flag; read by TH_Frm_Ingreso_Distributivo, no form enters them)
INSERT INTO roformulas (valor, sbu, es_fr, dias_habiles, valor_transporte, valor_alimentacion, porcen_sub_famil, porcen_sub_antig) VALUES
  (482, 1, 0, 0, 0, 0, 0, 0),
  (0.0833, 0, 1, 0, 0, 0, 0, 0),
  (22, 0, 0, 1, 0, 0, 0, 0),
  (1, 0, 0, 0, 1, 0, 0, 0),
  (2, 0, 0, 0, 0, 1, 0, 0),
  (0.04, 0, 0, 0, 0, 0, 1, 0),
  (0.02, 0, 0, 0, 0, 0, 0, 1);
