-- PrilaTor database schema (PostgreSQL 15).
-- Conventions of the program: character(n) default '', numeric(p,s) default 0, dates as character(10) 'yyyy-mm-dd'.
-- Left out on purpose (the program creates them at start-up): si_menus, si_roles, ob_planillas and the columns added by
-- Mod_Verifica_Cambios_BDD_Campos (obobras, grgaran, grparametros, ro_distributivo_cab).

-- Sistema
CREATE TABLE coempre (
  codemp character(4) default '',
  nom_emp character(150) default '',
  ruc_emp character(13) default '',
  ciudad character(60) default '',
  provincia character(2) default '',
  pathlogo character(100) default '',
  path_docum character(200) default '',
  autoret character(50) default '',
  dir_emp character(200) default '',
  tel1_emp character(30) default '',
  dir_pagina_web character(150) default '',
  PRIMARY KEY (codemp)
);

CREATE TABLE menus (
  forma character(100) default '',
  consulta numeric(1) default 0
);

CREATE TABLE meses (
  mes numeric(2) default 0,
  nmes character(20) default '',
  PRIMARY KEY (mes)
);

CREATE TABLE si_valida_datos_sri (
  cod_usu numeric(8) default 0,
  tipo numeric(1) default 0,
  nro_registro numeric(8) default 0,
  anio numeric(4) default 0,
  mes numeric(2) default 0,
  errores character(250) default '',
  ruc_emisor character(13) default '',
  razon_social_emisor character(300) default '',
  tipo_comprobante character(60) default '',
  serie_comprobante character(20) default '',
  clave_acceso character(49) default '',
  fecha_autorizacion character(30) default '',
  fecha_emision character(30) default '',
  identificacion_receptor character(13) default '',
  valor_sin_impuestos numeric(14,2) default 0,
  iva numeric(14,2) default 0,
  importe_total numeric(14,2) default 0,
  numero_documento_modificado character(20) default ''
);

CREATE TABLE siaud_aprob (
  anio numeric(4) default 0,
  modulo numeric(2) default 0,
  cod_usu numeric(8) default 0,
  sig_tip character(2) default '',
  acu_tip numeric(10) default 0,
  secuen numeric(6) default 0,
  fecha character(19) default '',
  estado numeric(1) default 0,
  reg_valido numeric(1) default 0
);

CREATE TABLE siaudito (
  codemp character(4) default '',
  anio numeric(4) default 0,
  cod_usu numeric(8) default 0,
  fecha character(19) default '',
  tipo character(1) default '',
  tabla character(30) default '',
  sig_tip character(2) default '',
  acu_tip numeric(10) default 0,
  estado numeric(1) default 0
);

CREATE TABLE siaudito_rpt (
  cod_usu numeric(8) default 0,
  fecha character(10) default '',
  reporte character(150) default '',
  maquina character(100) default '',
  hora_1 character(8) default '',
  hora_2 character(8) default '',
  gen_archivo numeric(1) default 0,
  nro_impresion numeric(6) default 0
);

CREATE TABLE siconsedocc (
  cns_codemp character(4) default '',
  cns_id numeric(10) default 0,
  cns_numero character(80) default '',
  cns_intext numeric(1) default 0,
  PRIMARY KEY (cns_codemp, cns_id)
);

CREATE TABLE siconsedocd (
  cns_codemp character(4) default '',
  cns_id numeric(10) default 0,
  cnd_anio numeric(4) default 0,
  cnd_sig_tip character(2) default '',
  cnd_acu_tip numeric(10) default 0,
  cnd_modulo numeric(2) default 0,
  cnd_asociado character(80) default '',
  PRIMARY KEY (cns_codemp, cns_id, cnd_anio, cnd_sig_tip, cnd_acu_tip, cnd_modulo)
);

CREATE TABLE siprocan (
  codigo character(10) default '',
  codigo_p character(10) default '',
  nombre character(100) default '',
  nivel numeric(1) default 0,
  PRIMARY KEY (codigo)
);

CREATE TABLE siuniges (
  ugs_id character(10) default '',
  ugs_nombre character(100) default '',
  PRIMARY KEY (ugs_id)
);

CREATE TABLE tablas (
  codemp character(4) default '',
  codtab numeric(4) default 0,
  codigo numeric(8) default 0,
  ucodemp character(4) default '',
  descrip character(200) default '',
  cedruc character(13) default '',
  direcci character(100) default '',
  telefon1 character(30) default '',
  telefon2 character(30) default '',
  fax1 character(30) default '',
  sector numeric(6) default 0,
  secuenc numeric(8) default 0,
  estado numeric(1) default 0,
  vendedor character(20) default '',
  cupocre1 numeric(14,4) default 0,
  cupocre2 numeric(14,4) default 0,
  tipocli numeric(2) default 0,
  tipocta numeric(2) default 0,
  cuentadb character varying(50) default '',
  cuentacr character varying(50) default '',
  mod_por character(6) default '',
  fec_mod character(10) default '',
  PRIMARY KEY (codemp, codtab, codigo)
);

CREATE TABLE usuarios (
  cod_usu numeric(8) default 0,
  nomb_usu character(20) default '',
  descrip character(60) default '',
  clave character(100) default '',
  password character(100) default '',
  estado numeric(1) default 0,
  sistema numeric(1) default 0,
  usu_serie character(7) default '',
  ctrol_bi numeric(1) default 0,
  usr_web numeric(1) default 0,
  cedruc character(13) default '',
  departamento numeric(6) default 0,
  correo_origen character(100) default '',
  pass_origen character(200) default '',
  PRIMARY KEY (cod_usu)
);

-- CIU (personas)
CREATE TABLE ciu (
  codemp character(4) default '',
  codtab numeric(4) default 0,
  codigo numeric(8) default 0,
  ucodemp character(4) default '',
  cedruc character(13) default '',
  descrip character(200) default '',
  secuenc numeric(8) default 0,
  direcci character(200) default '',
  telefon1 character(30) default '',
  telefon2 character(30) default '',
  fax1 character(30) default '',
  fax2 character(30) default '',
  email1 character(100) default '',
  email2 character(100) default '',
  ciudad numeric(6) default 0,
  contacto character(100) default '',
  titulo numeric(6) default 0,
  contribespe numeric(1) default 0,
  rucoced numeric(1) default 0,
  banco character(13) default '',
  nrocta character(30) default '',
  tipocta numeric(3) default 0,
  fecemi character(10) default '',
  fecval character(10) default '',
  placa3 numeric(1) default 0,
  vendedor numeric(8) default 0,
  cre_por character(6) default '',
  fec_cre character(10) default '',
  mod_por character(6) default '',
  fec_mod character(10) default '',
  PRIMARY KEY (codemp, codtab, codigo)
);

CREATE TABLE ciu_adi (
  codemp character(4) default '',
  cedruc character(13) default '',
  numero_iden character(20) default '',
  nombre_iden character(200) default '',
  fechanac character(10) default '',
  discapacidad numeric(1) default 0,
  porcen_disca numeric(6,2) default 0,
  contesp_nrores character(50) default '',
  obligado_conta numeric(1) default 0,
  clave character(100) default '',
  ret100iva numeric(1) default 0,
  hiscli numeric(10) default 0,
  PRIMARY KEY (codemp, cedruc)
);

CREATE TABLE ciub (
  codemp character(4) default '',
  codtab numeric(4) default 0,
  codigo numeric(8) default 0,
  ucodemp character(4) default '',
  cedruc character(13) default '',
  descrip character(200) default '',
  secuenc numeric(8) default 0,
  direcci character(200) default '',
  telefon1 character(30) default '',
  telefon2 character(30) default '',
  fax1 character(30) default '',
  fax2 character(30) default '',
  email1 character(100) default '',
  email2 character(100) default '',
  ciudad numeric(6) default 0,
  contacto character(100) default '',
  titulo numeric(6) default 0,
  contribespe numeric(1) default 0,
  rucoced numeric(1) default 0,
  banco character(13) default '',
  nrocta character(30) default '',
  tipocta numeric(3) default 0,
  fecemi character(10) default '',
  fecval character(10) default '',
  placa3 numeric(1) default 0,
  vendedor numeric(8) default 0,
  cre_por character(6) default '',
  fec_cre character(10) default '',
  mod_por character(6) default '',
  fec_mod character(10) default '',
  cedrucnue character(14) default '',
  usu_cambio numeric(8) default 0,
  fec_cambio character(30) default ''
);

-- Contabilidad
CREATE TABLE coantpro (
  codemp character(4) default '',
  anio numeric(4) default 0,
  sig_tip character(2) default '',
  acu_tip numeric(10) default 0,
  cuenta character(50) default '',
  partida character(50) default ''
);

CREATE TABLE coasicom (
  codemp character(4) default '',
  anio numeric(4) default 0,
  acu_tip_pr numeric(10) default 0,
  partida character(50) default '',
  valor numeric(14,2) default 0
);

CREATE TABLE cocabmov (
  codemp character(4) default '',
  anio numeric(4) default 0,
  sig_tip character(2) default '',
  acu_tip numeric(10) default 0,
  ucodemp character(4) default '',
  uanio numeric(4) default 0,
  num_com character(30) default '',
  des_cab character(500) default '',
  tot_deb numeric(14,2) default 0,
  tot_cre numeric(14,2) default 0,
  fec_asi character(10) default '',
  fec_apr character(10) default '',
  estado numeric(1) default 0,
  periodo numeric(2) default 0,
  comprom numeric(14,2) default 0,
  cur character(20) default '',
  cedruc character(13) default '',
  nroproceso character(50) default '',
  establecimiento character(3) default '',
  puntoemision character(3) default '',
  secuencial numeric(10) default 0,
  cre_por character(6) default '',
  fec_cre character(10) default '',
  mod_por character(6) default '',
  fec_mod character(10) default '',
  PRIMARY KEY (codemp, anio, sig_tip, acu_tip)
);

CREATE TABLE cocabspi (
  codemp character(4) default '',
  anio numeric(4) default 0,
  sig_tip character(2) default '',
  acu_tip numeric(10) default 0,
  num_com character(30) default '',
  fec_asi character(10) default '',
  cue_cab character(50) default '',
  des_cab character(500) default '',
  estado numeric(1) default 0,
  cre_por character(6) default '',
  fec_cre character(10) default '',
  mod_por character(6) default '',
  fec_mod character(10) default '',
  PRIMARY KEY (codemp, anio, sig_tip, acu_tip)
);

CREATE TABLE cocatalogo_mef (
  anio numeric(4) default 0,
  cuenta character(50) default '',
  asocia_deb character(20) default '',
  asocia_cre character(20) default ''
);

CREATE TABLE coctabal (
  cuenta character(50) default '',
  nom_cue character(200) default '',
  PRIMARY KEY (cuenta)
);

CREATE TABLE codetmov (
  codemp character(4) default '',
  anio numeric(4) default 0,
  sig_tip character(2) default '',
  acu_tip numeric(10) default 0,
  sec_det numeric(5) default 0,
  vcodemp character(4) default '',
  vanio numeric(4) default 0,
  vsig_tip character(2) default '',
  vacu_tip numeric(10) default 0,
  cuenta character(50) default '',
  val_deb numeric(14,2) default 0,
  val_cre numeric(14,2) default 0,
  fec_det character(10) default '',
  fechafac character(10) default '',
  cod_cli character(13) default '',
  fec_pos character(10) default '',
  tip_com numeric(1) default 0,
  des_det character(500) default '',
  estado numeric(1) default 0,
  periodo numeric(2) default 0,
  asociac numeric(1) default 0,
  secuuni numeric(5) default 0,
  partida character(50) default '',
  factura character(20) default '',
  nroctac character(30) default '',
  cre_por character(6) default '',
  fec_cre character(10) default '',
  PRIMARY KEY (codemp, anio, sig_tip, acu_tip, sec_det)
);

CREATE TABLE codetspi (
  codemp character(4) default '',
  anio numeric(4) default 0,
  sig_tip character(2) default '',
  acu_tip numeric(10) default 0,
  sec_mov numeric(6) default 0,
  cedruc character(13) default '',
  concepto character(300) default '',
  descrip_cpbte character(300) default '',
  valor numeric(14,2) default 0,
  estado numeric(1) default 0,
  fecspi character(10) default '',
  sig_tip1 character(2) default '',
  acu_tip1 numeric(10) default 0,
  PRIMARY KEY (codemp, anio, sig_tip, acu_tip, sec_mov)
);

CREATE TABLE codetspi_correos (
  codemp character(4) default '',
  anio numeric(4) default 0,
  sig_tip character(2) default '',
  acu_tip numeric(10) default 0,
  secuen numeric(6) default 0,
  fecha_envia character(10) default '',
  fecha_informa character(10) default '',
  cedruc_para character(13) default '',
  correo_para character(200) default '',
  cedruc_cc character(500) default '',
  correo_cc character(500) default '',
  asunto character(200) default '',
  mensaje text default '',
  cedruc_de character(13) default '',
  correo_de character(200) default '',
  grupo_confirma character(200) default '',
  PRIMARY KEY (codemp, anio, sig_tip, acu_tip, secuen)
);

CREATE TABLE codetspi_correos_adjunto (
  codemp character(4) default '',
  anio numeric(4) default 0,
  sig_tip character(2) default '',
  acu_tip numeric(10) default 0,
  secuen numeric(6) default 0,
  adjunto character(200) default '',
  path_adjunto character(500) default ''
);

CREATE TABLE coejefis (
  codemp character(4) default '',
  anio numeric(4) default 0,
  niv_aso numeric(2) default 0,
  PRIMARY KEY (codemp, anio)
);

CREATE TABLE coestcta (
  codemp character(4) default '',
  anio numeric(4) default 0,
  niv_est numeric(2) default 0,
  des_est character(50) default '',
  lon_est numeric(2) default 0,
  niv_aso numeric(1) default 0,
  PRIMARY KEY (codemp, anio, niv_est)
);

CREATE TABLE copercon (
  codemp character(4) default '',
  anio numeric(4) default 0,
  id_per numeric(2) default 0,
  fec_ini character(10) default '',
  fec_fin character(10) default '',
  estado numeric(1) default 0,
  PRIMARY KEY (codemp, anio, id_per)
);

CREATE TABLE coplacta (
  codemp character(4) default '',
  anio numeric(4) default 0,
  cuenta character(50) default '',
  cuenta_p character(50) default '',
  ucodemp character(4) default '',
  uanio numeric(4) default 0,
  nom_cue character(200) default '',
  niv_cue numeric(2) default 0,
  ult_cue character(1) default '',
  aux_cue character(1) default '',
  ban_cue character(1) default '',
  auxiliar character(30) default '',
  nivbal numeric(1) default 0,
  estado numeric(1) default 0,
  tipo_cue numeric(1) default 0,
  por_iva numeric(6,2) default 0,
  por_ret numeric(6,2) default 0,
  renta numeric(1) default 0,
  ruc character(13) default '',
  ctapeaje numeric(1) default 0,
  ctatrans numeric(1) default 0,
  ctapago numeric(1) default 0,
  ctapasateso numeric(1) default 0,
  cta_evol numeric(1) default 0,
  cta_repcom numeric(1) default 0,
  cta_iess numeric(8) default 0,
  sal_inid numeric(14,2) default 0,
  sal_inic numeric(14,2) default 0,
  sal_deb numeric(14,2) default 0,
  sal_cre numeric(14,2) default 0,
  cre_por character(6) default '',
  fec_cre character(10) default '',
  mod_por character(6) default '',
  fec_mod character(10) default '',
  PRIMARY KEY (codemp, anio, cuenta)
);

CREATE TABLE cotipcom (
  codemp character(4) default '',
  anio numeric(4) default 0,
  sistema numeric(2) default 0,
  sig_tip character(2) default '',
  des_tip character(50) default '',
  acu_tip numeric(10) default 0,
  op_pagado numeric(2) default 0,
  tipcomrol numeric(2) default 0,
  reiniciasec numeric(1) default 0,
  descrip character(100) default '',
  tpo_cpbte_grn numeric(1) default 0,
  mod_por character(6) default '',
  fec_mod character(10) default '',
  PRIMARY KEY (codemp, anio, sistema, sig_tip)
);

CREATE TABLE cotipcom_c (
  usu_cambio numeric(8) default 0,
  fec_cambio character(30) default '',
  codemp character(4) default '',
  anio numeric(4) default 0,
  sistema numeric(2) default 0,
  sig_tip character(2) default '',
  des_tip character(50) default '',
  acu_tip numeric(10) default 0,
  op_pagado numeric(2) default 0,
  tipcomrol numeric(2) default 0,
  reiniciasec numeric(1) default 0,
  descrip character(100) default '',
  tpo_cpbte_grn numeric(1) default 0,
  mod_por character(6) default '',
  fec_mod character(10) default ''
);

CREATE TABLE cotipcom_usu (
  codemp character(4) default '',
  anio numeric(4) default 0,
  sistema numeric(2) default 0,
  cod_usu numeric(8) default 0,
  sig_tip character(2) default '',
  aprueba numeric(1) default 0,
  desaprueba numeric(1) default 0,
  PRIMARY KEY (codemp, anio, sistema, cod_usu, sig_tip)
);

CREATE TABLE coticket (
  codemp character(4) default '',
  anio numeric(4) default 0,
  tkt_sig_tip character(2) default '',
  tkt_acu_tip numeric(10) default 0,
  cedruc character(13) default ''
);

CREATE TABLE cuentaco (
  codemp character(4) default '',
  cuenta character(50) default '',
  nrocuent character(30) default '',
  ucodemp character(4) default '',
  descrip character(200) default '',
  tipocuen numeric(1) default 0,
  secuench numeric(10) default 0,
  saldodb numeric(14,2) default 0,
  saldocr numeric(14,2) default 0,
  saldbme numeric(14,2) default 0,
  salcrme numeric(14,2) default 0,
  cre_por character(6) default '',
  fec_cre character(10) default '',
  mod_por character(6) default '',
  fec_mod character(10) default '',
  moneda numeric(2) default 0,
  estado numeric(1) default 0,
  formatch numeric(2) default 0,
  ctapag numeric(1) default 0,
  PRIMARY KEY (codemp, cuenta)
);

CREATE TABLE tipo_cta_iess (
  tci_id numeric(8) default 0,
  tci_nombre character(50) default '',
  PRIMARY KEY (tci_id)
);

-- Tesoreria
CREATE TABLE cocert_tesoreria (
  crt_codemp character(4) default '',
  crt_id numeric(10) default 0,
  crt_nro_certificacion numeric(10) default 0,
  crt_anio numeric(4) default 0,
  crt_fecha character(10) default '',
  cedruc character(13) default '',
  crt_texto text default '',
  crt_nro_dias numeric(4) default 0,
  cedruc_tesorero character(13) default '',
  crg_id_tesorero numeric(6) default 0,
  crt_costo numeric(14,2) default 0,
  crt_saldo numeric(14,2) default 0,
  crt_estado numeric(1) default 0,
  cre_por character(6) default '',
  fec_cre character(10) default '',
  mod_por character(6) default '',
  fec_mod character(10) default '',
  PRIMARY KEY (crt_codemp, crt_id)
);

CREATE TABLE cocert_tesoreria_param (
  prm_anio numeric(4) default 0,
  prm_secuen numeric(10) default 0,
  prm_nro_dias numeric(4) default 0,
  prm_costo numeric(14,2) default 0,
  PRIMARY KEY (prm_anio)
);

-- Tesoreria (schema viaticos)
CREATE SCHEMA viaticos;

CREATE TABLE viaticos.viatico (
  num_solicitud_autorizacion character(20) default '',
  empleado_id character(13) default '',
  fecha_registro_solicitud date,
  descripcion_actividades text default '',
  anticipo_viatico numeric(14,2) default 0,
  fecha_salida date,
  fecha_llegada date,
  sig_tipcp character(2) default '',
  acu_tipcp numeric(10) default 0,
  PRIMARY KEY (num_solicitud_autorizacion)
);

CREATE TABLE viaticos.viatico_destino (
  num_solicitud_autorizacion character(20) default '',
  ciudad_servicio_id character(10) default ''
);

-- Presupuesto
CREATE TABLE prasocia (
  codemp character(4) default '',
  anio numeric(4) default 0,
  cuentac character(50) default '',
  cuentap character(50) default '',
  ucodemp character(4) default '',
  uanio numeric(4) default 0,
  identifi numeric(1) default 0,
  nom_cue character(200) default '',
  ult_cue character(1) default '',
  niv_cue numeric(2) default 0,
  con_mov numeric(1) default 0,
  sal_deb numeric(14,2) default 0,
  sal_cre numeric(14,2) default 0,
  sal_inid numeric(14,2) default 0,
  sal_inic numeric(14,2) default 0,
  cod_p character(50) default '',
  fec_mod character(10) default '',
  mod_por character(6) default '',
  fec_cre character(10) default '',
  cre_por character(6) default '',
  aux_cue character(1) default '',
  ban_cue character(1) default '',
  estado numeric(1) default 0,
  contradb character(50) default '',
  contracr character(50) default '',
  PRIMARY KEY (codemp, anio, cuentac, cuentap)
);

CREATE TABLE prcabmov (
  codemp character(4) default '',
  anio numeric(4) default 0,
  sig_tip character(2) default '',
  acu_tip numeric(10) default 0,
  ucodemp character(4) default '',
  uanio numeric(4) default 0,
  num_com character(100) default '',
  des_cab character(500) default '',
  tot_deb numeric(14,2) default 0,
  tot_cre numeric(14,2) default 0,
  totinid numeric(14,2) default 0,
  totinic numeric(14,2) default 0,
  fec_asi character(10) default '',
  fec_apr character(10) default '',
  fec_anu character(10) default '',
  cre_por character(6) default '',
  fec_cre character(10) default '',
  fec_mod character(10) default '',
  mod_por character(6) default '',
  estado numeric(1) default 0,
  periodo numeric(2) default 0,
  nropagos numeric(4) default 0,
  pagosre numeric(10) default 0,
  incremen numeric(1) default 0,
  comprom numeric(14,2) default 0,
  sig_tip1 character(2) default '',
  acu_tip1 numeric(10) default 0,
  estadono numeric(1) default 0,
  liquida numeric(1) default 0,
  departam numeric(6) default 0,
  solicita numeric(6) default 0,
  cedruc character(13) default '',
  tipopro numeric(2) default 0,
  retfte numeric(14,2) default 0,
  retiva numeric(14,2) default 0,
  cur character(20) default '',
  pagado numeric(14,2) default 0,
  recaudad numeric(14,2) default 0,
  sig_tipce character(2) default '',
  acu_tipce numeric(10) default 0,
  desagrupar numeric(1) default 0,
  cod_proceso character(50) default '',
  tipo_contrato numeric(6) default 0,
  admin_contrato character(13) default '',
  valor_contrato numeric(14,2) default 0,
  arrastre numeric(1) default 0,
  observacion character(500) default '',
  PRIMARY KEY (codemp, anio, sig_tip, acu_tip)
);

CREATE TABLE prcercab (
  codemp character(4) default '',
  anio numeric(4) default 0,
  acu_tip numeric(10) default 0,
  des_cab character(500) default '',
  fec_asi character(10) default '',
  fec_apr character(10) default '',
  departam numeric(6) default 0,
  solicita numeric(6) default 0,
  estado numeric(1) default 0,
  tipo_doc numeric(2) default 0,
  ctrl_saldo numeric(1) default 0,
  valor_total numeric(14,2) default 0,
  cre_por character(6) default '',
  fec_cre character(10) default '',
  mod_por character(6) default '',
  fec_mod character(10) default '',
  PRIMARY KEY (codemp, anio, acu_tip)
);

CREATE TABLE prcercom (
  codemp character(4) default '',
  anio numeric(4) default 0,
  acu_tip numeric(10) default 0,
  acu_tip_co numeric(10) default 0,
  partida character(50) default '',
  valor numeric(14,2) default 0
);

CREATE TABLE prcerconpercab (
  codemp character(4) default '',
  anio numeric(4) default 0,
  sig_tip character(2) default '',
  acu_tip numeric(10) default 0,
  des_cab character(500) default '',
  fec_asi character(10) default '',
  fec_apr character(10) default '',
  departam numeric(6) default 0,
  solicita numeric(6) default 0,
  valor_total numeric(14,2) default 0,
  estado numeric(1) default 0,
  sig_tip_ce character(2) default '',
  acu_tip_ce numeric(10) default 0,
  cre_por character(6) default '',
  fec_cre character(10) default '',
  mod_por character(6) default '',
  fec_mod character(10) default '',
  PRIMARY KEY (codemp, anio, sig_tip, acu_tip)
);

CREATE TABLE prcerconperdet (
  codemp character(4) default '',
  anio numeric(4) default 0,
  sig_tip character(2) default '',
  acu_tip numeric(10) default 0,
  sec_det numeric(5) default 0,
  partida character(50) default '',
  valor numeric(14,2) default 0,
  PRIMARY KEY (codemp, anio, sig_tip, acu_tip, sec_det)
);

CREATE TABLE prcerdet (
  codemp character(4) default '',
  anio numeric(4) default 0,
  acu_tip numeric(10) default 0,
  sec_det numeric(5) default 0,
  partida character(50) default '',
  valor numeric(14,2) default 0,
  PRIMARY KEY (codemp, anio, acu_tip, sec_det)
);

CREATE TABLE prclasif (
  codemp character(4) default '',
  anio numeric(4) default 0,
  cuenta character(50) default '',
  cuenta_p character(50) default '',
  descrip character(300) default '',
  nivel numeric(2) default 0,
  grp_sap numeric(1) default 0,
  PRIMARY KEY (anio, cuenta)
);

CREATE TABLE prcomcer (
  codemp character(4) default '',
  anio numeric(4) default 0,
  acu_tip_co numeric(10) default 0,
  acu_tip_ce numeric(10) default 0,
  valor numeric(14,2) default 0,
  PRIMARY KEY (codemp, anio, acu_tip_co, acu_tip_ce)
);

CREATE TABLE prdetmov (
  codemp character(4) default '',
  anio numeric(4) default 0,
  sig_tip character(2) default '',
  acu_tip numeric(10) default 0,
  sec_det numeric(5) default 0,
  ycodemp character(4) default '',
  yanio numeric(4) default 0,
  ysig_tip character(2) default '',
  yacu_tip numeric(10) default 0,
  cuenta character(50) default '',
  val_deb numeric(14,2) default 0,
  val_cre numeric(14,2) default 0,
  fec_det character(10) default '',
  cod_cli character(13) default '',
  fec_pos character(10) default '',
  nroctac character(30) default '',
  nro_che numeric(10) default 0,
  tip_com numeric(1) default 0,
  cre_por character(6) default '',
  fec_cre character(10) default '',
  mod_por character(6) default '',
  fec_mod character(10) default '',
  des_det character(500) default '',
  estado numeric(1) default 0,
  periodo numeric(2) default 0,
  factura character(20) default '',
  asociac numeric(1) default 0,
  devengad numeric(14,2) default 0,
  saldo numeric(14,2) default 0,
  pagado numeric(14,2) default 0,
  recaudad numeric(14,2) default 0,
  val_cert numeric(14,2) default 0,
  sig_tipce character(2) default '',
  acu_tipce numeric(10) default 0,
  PRIMARY KEY (codemp, anio, sig_tip, acu_tip, sec_det)
);

CREATE TABLE prdispar (
  codemp character(4) default '',
  anio numeric(4) default 0,
  dpr_sig_tip character(2) default '',
  dpr_acu_tip numeric(10) default 0,
  dpr_partida character(50) default '',
  dpr_valor numeric(14,2) default 0
);

CREATE TABLE prestcta (
  codemp character(4) default '',
  anio numeric(4) default 0,
  niv_est numeric(2) default 0,
  identifi numeric(1) default 0,
  ucodemp character(4) default '',
  uanio numeric(4) default 0,
  des_est character(50) default '',
  lon_est numeric(2) default 0,
  cre_por character(6) default '',
  fec_cre character(10) default '',
  con_est numeric(1) default 0,
  estado numeric(1) default 0,
  item_aso numeric(2) default 0,
  foce numeric(1) default 0,
  orienta_gas numeric(1) default 0,
  niv_ug numeric(1) default 0,
  niv_proy numeric(1) default 0,
  PRIMARY KEY (codemp, anio, identifi, niv_est)
);

CREATE TABLE prplacta (
  codemp character(4) default '',
  anio numeric(4) default 0,
  cuenta character(50) default '',
  identifi numeric(1) default 0,
  ucodemp character(4) default '',
  uanio numeric(4) default 0,
  nom_cue character(200) default '',
  ult_cue character(1) default '',
  niv_cue numeric(2) default 0,
  con_mov numeric(1) default 0,
  sal_deb numeric(14,2) default 0,
  sal_cre numeric(14,2) default 0,
  sal_inid numeric(14,2) default 0,
  sal_inic numeric(14,2) default 0,
  cod_p character(50) default '',
  fec_mod character(10) default '',
  mod_por character(6) default '',
  fec_cre character(10) default '',
  cre_por character(6) default '',
  aux_cue character(1) default '',
  ban_cue character(1) default '',
  cuenta_p character(50) default '',
  niv_ug character(10) default '',
  prt_tthh numeric(1) default 0,
  estado numeric(1) default 0,
  PRIMARY KEY (codemp, anio, cuenta)
);

CREATE TABLE tipo_reforma (
  tre_id numeric(1) default 0,
  tre_nombre character(50) default '',
  PRIMARY KEY (tre_id)
);

-- Inventario
CREATE TABLE incabmov (
  codemp character(4) default '',
  anio numeric(4) default 0,
  sig_tip character(2) default '',
  acu_tip numeric(10) default 0,
  nropagos numeric(4) default 0,
  codcli02 character(13) default '',
  estado numeric(1) default 0,
  fec_asi character(10) default '',
  serie1 character(3) default '',
  serie2 character(3) default '',
  factura character(20) default '',
  sig_tip1 character(2) default '',
  acu_tip1 numeric(10) default 0,
  total numeric(14,2) default 0,
  bodrec02 numeric(6) default 0,
  tipodoc numeric(6) default 0,
  observa character(500) default '',
  cre_por character(6) default '',
  PRIMARY KEY (codemp, anio, sig_tip, acu_tip)
);

CREATE TABLE incaduc_cabe (
  codemp character(4) default '',
  anio numeric(4) default 0,
  sig_tip character(2) default '',
  acu_tip numeric(10) default 0,
  fecha character(10) default '',
  cre_por character(6) default '',
  PRIMARY KEY (codemp, anio, sig_tip, acu_tip)
);

CREATE TABLE incaduc_detall (
  codemp character(4) default '',
  anio numeric(4) default 0,
  sig_tip character(2) default '',
  acu_tip numeric(10) default 0,
  coditem character(50) default '',
  num_item numeric(6) default 0,
  cantidad numeric(14,4) default 0,
  caducidad character(10) default '',
  fec_elabora character(10) default '',
  lote_comercial character(50) default '',
  codtabla numeric(6) default 0,
  PRIMARY KEY (codemp, anio, sig_tip, acu_tip, coditem, num_item)
);

CREATE TABLE indetmov (
  codemp character(4) default '',
  anio numeric(4) default 0,
  sig_tip character(2) default '',
  acu_tip numeric(10) default 0,
  sec_det numeric(5) default 0,
  cuenta character(50) default '',
  cantidad numeric(14,4) default 0,
  costo numeric(14,4) default 0,
  total numeric(14,2) default 0,
  estado numeric(1) default 0,
  PRIMARY KEY (codemp, anio, sig_tip, acu_tip, sec_det)
);

CREATE TABLE inestcta (
  codemp character(4) default '',
  anio numeric(4) default 0,
  niv_est numeric(2) default 0,
  des_est character(50) default '',
  lon_est numeric(2) default 0,
  PRIMARY KEY (codemp, anio, niv_est)
);

CREATE TABLE initedep (
  codemp character(4) default '',
  anio numeric(4) default 0,
  cuenta character(50) default '',
  cod_dep numeric(6) default 0,
  costo numeric(14,4) default 0,
  costo_ant numeric(14,4) default 0,
  PRIMARY KEY (codemp, anio, cuenta, cod_dep)
);

CREATE TABLE inplacta (
  codemp character(4) default '',
  anio numeric(4) default 0,
  cuenta character(50) default '',
  cuenta_p character(50) default '',
  ucodemp character(4) default '',
  uanio numeric(4) default 0,
  nom_cue character(200) default '',
  niv_cue numeric(2) default 0,
  ult_cue character(1) default '',
  estado numeric(1) default 0,
  cre_por character(6) default '',
  fec_cre character(10) default '',
  mod_por character(6) default '',
  fec_mod character(10) default '',
  cuentaco character(50) default '',
  contracta character(50) default '',
  ivanosi numeric(1) default 0,
  embalaje numeric(6) default 0,
  precio04 numeric(1) default 0,
  PRIMARY KEY (codemp, anio, cuenta)
);

CREATE TABLE inusucta (
  cod_usu numeric(8) default 0,
  anio numeric(4) default 0,
  cuenta character(50) default ''
);

CREATE TABLE saldo_act_in (
  codemp character(4) default '',
  anio numeric(4) default 0,
  bodega numeric(6) default 0,
  cuenta character(50) default '',
  saldo numeric(14,4) default 0,
  costo numeric(14,6) default 0,
  PRIMARY KEY (codemp, anio, bodega, cuenta)
);

-- Activos fijos
CREATE TABLE accabmov (
  codemp character(4) default '',
  anio numeric(4) default 0,
  sig_tip character(2) default '',
  acu_tip numeric(10) default 0,
  nropagos numeric(4) default 0,
  codcli02 character(13) default '',
  estado numeric(1) default 0,
  fec_asi character(10) default '',
  serie1 character(3) default '',
  serie2 character(3) default '',
  factura character(20) default '',
  sig_tip1 character(2) default '',
  acu_tip1 numeric(10) default 0,
  total numeric(14,2) default 0,
  bodrec02 numeric(6) default 0,
  tipodoc numeric(6) default 0,
  observa character(500) default '',
  cre_por character(6) default '',
  PRIMARY KEY (codemp, anio, sig_tip, acu_tip)
);

CREATE TABLE acdetmov (
  codemp character(4) default '',
  anio numeric(4) default 0,
  sig_tip character(2) default '',
  acu_tip numeric(10) default 0,
  sec_det numeric(5) default 0,
  cuenta character(50) default '',
  cantidad numeric(14,4) default 0,
  costo numeric(14,4) default 0,
  total numeric(14,2) default 0,
  estado numeric(1) default 0,
  PRIMARY KEY (codemp, anio, sig_tip, acu_tip, sec_det)
);

CREATE TABLE acestcta (
  codemp character(4) default '',
  anio numeric(4) default 0,
  niv_est numeric(2) default 0,
  des_est character(50) default '',
  lon_est numeric(2) default 0,
  PRIMARY KEY (codemp, anio, niv_est)
);

CREATE TABLE acplacta (
  codemp character(4) default '',
  anio numeric(4) default 0,
  cuenta character(50) default '',
  cuenta_p character(50) default '',
  ucodemp character(4) default '',
  uanio numeric(4) default 0,
  nom_cue character(200) default '',
  niv_cue numeric(2) default 0,
  ult_cue character(1) default '',
  estado numeric(1) default 0,
  cre_por character(6) default '',
  fec_cre character(10) default '',
  mod_por character(6) default '',
  fec_mod character(10) default '',
  cuentaco character(50) default '',
  cuentacr character(50) default '',
  vidautil numeric(4) default 0,
  deprecia numeric(6,2) default 0,
  vidautilalter numeric(4) default 0,
  ivanosi numeric(1) default 0,
  activosino numeric(1) default 0,
  idmarca numeric(6) default 0,
  modelo character(100) default '',
  estadoac numeric(2) default 0,
  embalaje numeric(6) default 0,
  PRIMARY KEY (codemp, anio, cuenta)
);

CREATE TABLE saldo_act_ac (
  codemp character(4) default '',
  anio numeric(4) default 0,
  bodega numeric(6) default 0,
  cuenta character(50) default '',
  saldo numeric(14,4) default 0,
  costo numeric(14,6) default 0,
  PRIMARY KEY (codemp, anio, bodega, cuenta)
);

-- Nomina
CREATE TABLE ro_distributivo (
  codigo_dist numeric(10) default 0,
  anio numeric(4) default 0,
  crg_id numeric(6) default 0,
  departamento character(50) default '',
  u_gestion character(200) default '',
  cedruc character(13) default '',
  cod_regimen numeric(3) default 0,
  regimen character(200) default '',
  partida character(50) default '',
  nro_meses numeric(2) default 0,
  suelunif numeric(14,2) default 0,
  remunera_anual numeric(14,2) default 0,
  decimo13 numeric(14,2) default 0,
  decimo14 numeric(14,2) default 0,
  porcen_ap numeric(8,4) default 0,
  aporte_pat numeric(14,2) default 0,
  porcen_fr numeric(8,4) default 0,
  valor_fr numeric(14,2) default 0,
  dias_habiles numeric(14,2) default 0,
  valor_transporte numeric(14,2) default 0,
  transporte numeric(14,2) default 0,
  valor_alimentacion numeric(14,2) default 0,
  alimentacion numeric(14,2) default 0,
  sbu numeric(14,2) default 0,
  porcen_sub_famil numeric(14,4) default 0,
  nro_cargas numeric(3) default 0,
  nro_cargas_d numeric(3) default 0,
  subs_familiar numeric(14,2) default 0,
  nro_anios numeric(3) default 0,
  porcen_sub_antig numeric(14,4) default 0,
  subs_antiguedad numeric(14,2) default 0,
  jubilacion numeric(14,2) default 0,
  subrogacion numeric(14,2) default 0,
  total numeric(14,2) default 0,
  codigo_trabajo numeric(1) default 0,
  cedruc_ori character(13) default '',
  departamento_ori character(50) default '',
  partida_ori character(50) default '',
  suelunif_ori numeric(14,2) default 0,
  PRIMARY KEY (codigo_dist, anio, crg_id)
);

CREATE TABLE ro_distributivo_cab (
  codigo_dist numeric(10) default 0,
  anio numeric(4) default 0,
  fecha character(10) default '',
  sbu numeric(14,2) default 0,
  observacion character(500) default '',
  aprobado numeric(1) default 0,
  cerrado_tthh numeric(1) default 0,
  cerrado_presu numeric(1) default 0,
  cre_por character(6) default '',
  fec_cre character(10) default '',
  mod_por character(6) default '',
  fec_mod character(10) default '',
  PRIMARY KEY (codigo_dist)
);

CREATE TABLE ro_distributivo_crg_prt (
  codigo_dist numeric(10) default 0,
  anio numeric(4) default 0,
  crg_id numeric(6) default 0,
  clasificador character(50) default '',
  partida character(50) default '',
  valor_total numeric(14,2) default 0,
  tipo numeric(2) default 0
);

CREATE TABLE rocargos (
  codemp character(4) default '',
  crg_id numeric(6) default 0,
  nombre character(200) default '',
  departamento character(50) default '',
  sueldo numeric(14,2) default 0,
  sueldoiess numeric(14,2) default 0,
  regimen numeric(3) default 0,
  partida character(50) default '',
  inactivo numeric(1) default 0,
  estado numeric(1) default 0,
  max_autoridad numeric(1) default 0,
  PRIMARY KEY (codemp, crg_id)
);

CREATE TABLE rodatper (
  codemp character(4) default '',
  cedruc character(13) default '',
  descrip character(200) default '',
  estado numeric(1) default 0,
  crg_id numeric(6) default 0,
  regimen numeric(3) default 0,
  suelunif numeric(14,2) default 0,
  partida character(50) default '',
  grupo numeric(3) default 0,
  grado numeric(3) default 0,
  fec_ini character(10) default '',
  fec_fin character(10) default '',
  clave character(100) default '',
  banco character(13) default '',
  tipocta numeric(3) default 0,
  cuentaco character(30) default '',
  email1 character(100) default '',
  telefon1 character(30) default '',
  fax1 character(30) default '',
  cargas_famil numeric(3) default 0,
  cargas_famil2 numeric(3) default 0,
  PRIMARY KEY (codemp, cedruc)
);

CREATE TABLE rodatper_adi (
  a_codemp character(4) default '',
  a_cedruc character(13) default '',
  reg_asist integer default 0,
  nivel_proceso numeric(6) default 0,
  tipo_rol numeric(6) default 0,
  modalidad_partida numeric(6) default 0,
  origen character(100) default '',
  partida_general character(100) default '',
  PRIMARY KEY (a_codemp, a_cedruc)
);

CREATE TABLE rodatper_adi_his (
  a_codemp character(4) default '',
  a_cedruc character(13) default '',
  secu_cambio numeric(6) default 0,
  u_gestion_his character(200) default '',
  nivel_proceso_his character(100) default '',
  tipo_rol_his character(100) default '',
  modalidad_partida_his character(100) default '',
  origen character(100) default '',
  partida_general character(100) default ''
);

CREATE TABLE rodatper_his (
  codemp character(4) default '',
  cedruc character(13) default '',
  secu_cambio numeric(6) default 0,
  fec_cambio character(19) default '',
  regimen_his character(200) default '',
  fec_ini character(10) default '',
  fec_fin character(10) default '',
  cargo_his character(200) default '',
  suelunif numeric(14,2) default 0,
  grupo numeric(3) default 0,
  grado numeric(3) default 0,
  partida character(50) default ''
);

CREATE TABLE rodatrol (
  id numeric(10) default 0,
  fec_ini character(10) default '',
  fec_fin character(10) default '',
  PRIMARY KEY (id)
);

CREATE TABLE rodetmov (
  codemp character(4) default '',
  anio numeric(4) default 0,
  cuenta character(50) default '',
  estado numeric(1) default 0
);

CREATE TABLE roestcta (
  codemp character(4) default '',
  anio numeric(4) default 0,
  niv_est numeric(2) default 0,
  des_est character(50) default '',
  lon_est numeric(2) default 0,
  PRIMARY KEY (codemp, anio, niv_est)
);

CREATE TABLE roformulas (
  valor numeric(14,4) default 0,
  sbu numeric(1) default 0,
  es_fr numeric(1) default 0,
  dias_habiles numeric(1) default 0,
  valor_transporte numeric(1) default 0,
  valor_alimentacion numeric(1) default 0,
  porcen_sub_famil numeric(1) default 0,
  porcen_sub_antig numeric(1) default 0
);

CREATE TABLE rohorext (
  idrol numeric(10) default 0,
  cedruc character(13) default ''
);

CREATE TABLE roingdes (
  tipo numeric(1) default 0,
  secuen numeric(6) default 0,
  valor numeric(1) default 0
);

CREATE TABLE roliquidacion (
  cedruc character(13) default '',
  lqd_estado numeric(1) default 0,
  lqd_periodo character(10) default '',
  ing_remuneracion_valor numeric(14,2) default 0,
  lqd_dias_proce numeric(4) default 0,
  lqd_porcen_fr numeric(8,4) default 0,
  vacaciones_valor numeric(14,2) default 0,
  lqd_dias_vacaciones numeric(4) default 0,
  dec3er_meses numeric(4) default 0,
  lqd_valor_decimo13 numeric(14,2) default 0,
  lqd_valor_decimo14 numeric(14,2) default 0,
  dec4to_dias numeric(4) default 0,
  lqd_porcen_apat numeric(8,4) default 0
);

CREATE TABLE ropagos (
  cedruc character(13) default '',
  idrol numeric(10) default 0,
  i_d numeric(1) default 0,
  rubro numeric(6) default 0,
  valor numeric(14,2) default 0
);

CREATE TABLE roplacta (
  codemp character(4) default '',
  anio numeric(4) default 0,
  cuenta character(50) default '',
  cuenta_p character(50) default '',
  ucodemp character(4) default '',
  uanio numeric(4) default 0,
  nom_cue character(200) default '',
  niv_cue numeric(2) default 0,
  ult_cue character(1) default '',
  estado numeric(1) default 0,
  cre_por character(6) default '',
  fec_cre character(10) default '',
  mod_por character(6) default '',
  fec_mod character(10) default '',
  PRIMARY KEY (codemp, anio, cuenta)
);

CREATE TABLE thasistencias_parametros (
  codigo numeric(4) default 0,
  activo numeric(1) default 0,
  tipo numeric(1) default 0,
  fecha_desde character(10) default '',
  fecha_hasta character(10) default '',
  PRIMARY KEY (codigo)
);

-- Recaudacion
CREATE TABLE re_tabla_ajuste_cab (
  codigo numeric(10) default 0,
  fecha_ing character(10) default '',
  anio numeric(4) default 0,
  mes numeric(2) default 0,
  estado numeric(1) default 0,
  descrip character(200) default '',
  PRIMARY KEY (codigo)
);

CREATE TABLE re_tabla_ajuste_det (
  codigo numeric(10) default 0,
  codigo_proy character(20) default '',
  proyecto character(200) default '',
  sig_tip character(2) default '',
  acu_tip numeric(10) default 0,
  anio_cpbte numeric(4) default 0,
  valor_capital numeric(14,2) default 0,
  seguro_desgravamen numeric(14,2) default 0,
  interes_ganado numeric(14,2) default 0,
  mora numeric(14,2) default 0,
  cta_recaudado_capital character(50) default '',
  cta_recaudado_desgravamen character(50) default '',
  cta_recaudado_interes character(50) default '',
  cta_recaudado_mora character(50) default '',
  cta_devengado_capital character(50) default '',
  cta_devengado_desgravamen character(50) default '',
  cta_devengado_interes character(50) default '',
  cta_devengado_mora character(50) default '',
  partida_capital character(50) default '',
  partida_desgravamen character(50) default '',
  partida_interes character(50) default '',
  partida_mora character(50) default ''
);

CREATE TABLE reciuexonera (
  cedruc character(13) default '',
  ingresos numeric(14,2) default 0,
  porcen_exonera numeric(6,2) default 0,
  PRIMARY KEY (cedruc)
);

CREATE TABLE recuadrecaja (
  ccj_codemp character(4) default '',
  cod_usu numeric(8) default 0,
  ccj_fecha character(10) default '',
  ccj_estado numeric(1) default 0,
  ccj_m1 numeric(14,2) default 0,
  ccj_m5 numeric(14,2) default 0,
  ccj_m10 numeric(14,2) default 0,
  ccj_m25 numeric(14,2) default 0,
  ccj_m50 numeric(14,2) default 0,
  ccj_m100 numeric(14,2) default 0,
  ccj_b1 numeric(14,2) default 0,
  ccj_b5 numeric(14,2) default 0,
  ccj_b10 numeric(14,2) default 0,
  ccj_b20 numeric(14,2) default 0,
  ccj_b50 numeric(14,2) default 0,
  ccj_b100 numeric(14,2) default 0,
  ccj_tot_che numeric(14,2) default 0,
  ccj_tot_tar numeric(14,2) default 0,
  ccj_tot_tra numeric(14,2) default 0,
  ccj_total numeric(14,2) default 0,
  sig_tip character(2) default '',
  acu_tip numeric(10) default 0,
  PRIMARY KEY (ccj_codemp, cod_usu, ccj_fecha)
);

CREATE TABLE reformapago (
  fpg_codemp character(4) default '',
  rcd_id numeric(10) default 0,
  fpg_secu numeric(4) default 0,
  fpg_tipo numeric(6) default 0,
  fpg_insti numeric(6) default 0,
  fpg_fecha character(10) default '',
  fpg_cuenta character(30) default '',
  fpg_numero character(30) default '',
  fpg_valor numeric(14,2) default 0,
  fpg_nro_oficina numeric(6) default 0,
  PRIMARY KEY (fpg_codemp, rcd_id, fpg_secu)
);

CREATE TABLE rerecauda (
  rcd_codemp character(4) default '',
  rcd_id numeric(10) default 0,
  rcd_fecha character(10) default '',
  rcd_estado numeric(1) default 0,
  cod_usu numeric(8) default 0,
  cedruc character(13) default '',
  rcd_establecimiento character(3) default '',
  rcd_puntoemision character(3) default '',
  rcd_nro_factura numeric(10) default 0,
  rcd_porceniva numeric(6,2) default 0,
  nombre_xml character(100) default '',
  rcd_valor_def numeric(14,2) default 0,
  rcd_valor_coniva numeric(14,2) default 0,
  rcd_valor_iva numeric(14,2) default 0,
  rcd_valor_siniva numeric(14,2) default 0,
  rcd_valor_noobjiva numeric(14,2) default 0,
  rcd_valor_exentoiva numeric(14,2) default 0,
  rcd_valor numeric(14,2) default 0,
  rcd_descuento numeric(14,2) default 0,
  rcd_placa character(10) default '',
  rcd_detalle1 character(500) default '',
  rcd_obser_anula character(300) default '',
  rcd_fec_anula character(10) default '',
  rcd_canton character(10) default '',
  rcd_parroquia character(10) default '',
  rcd_direccion character(200) default '',
  rcd_sector character(100) default '',
  rcd_lote character(50) default '',
  rcd_obra_servicio character(200) default '',
  rcd_nro_cp numeric(10) default 0,
  claveacceso character(49) default '',
  fecha_autoriza character(30) default '',
  PRIMARY KEY (rcd_codemp, rcd_id)
);

CREATE TABLE rerecauda_det (
  rcd_codemp character(4) default '',
  rcd_id numeric(10) default 0,
  rdd_secuen numeric(5) default 0,
  rbr_id numeric(10) default 0,
  rdd_avaluo numeric(14,2) default 0,
  rdd_tasa numeric(14,6) default 0,
  rdd_valor numeric(14,4) default 0,
  rdd_cantidad numeric(14,2) default 0,
  rdd_valor_uni numeric(14,4) default 0,
  rdd_porcen_iva numeric(6,2) default 0,
  rdd_subsidio numeric(14,4) default 0,
  rdd_val_sin_sub numeric(14,4) default 0,
  rdd_pre_sin_sub numeric(14,4) default 0,
  rdd_noobjiva numeric(1) default 0,
  rdd_exentoiva numeric(1) default 0,
  rdd_total_pagar numeric(14,4) default 0,
  rdd_total_siniva numeric(14,4) default 0,
  rdd_valor_noobjiva numeric(14,4) default 0,
  rdd_valor_exentoiva numeric(14,4) default 0,
  rdd_nosuma numeric(1) default 0,
  rdd_descuento numeric(14,4) default 0,
  rdd_porcen_desc numeric(6,2) default 0,
  PRIMARY KEY (rcd_codemp, rcd_id, rdd_secuen)
);

CREATE TABLE rerecibovarios (
  rcb_codemp character(4) default '',
  rcb_id numeric(10) default 0,
  rcb_nro numeric(10) default 0,
  rcb_fecha character(10) default '',
  rcb_estado numeric(1) default 0,
  cod_usu numeric(8) default 0,
  cedruc character(13) default '',
  rcb_direccion character(200) default '',
  rcb_monto numeric(14,2) default 0,
  rcb_descripcion character(500) default '',
  rcb_obser_anula character(300) default '',
  orden_pago character(50) default '',
  PRIMARY KEY (rcb_codemp, rcb_id)
);

CREATE TABLE rerecibovarios_det (
  rcb_codemp character(4) default '',
  rcb_id numeric(10) default 0,
  rbd_secuen numeric(5) default 0,
  rbr_id numeric(10) default 0,
  rrb_id character(20) default '',
  rbd_descripcion character(200) default '',
  rbd_cantidad numeric(14,2) default 0,
  rbd_valor_uni numeric(14,4) default 0,
  rbd_total numeric(14,2) default 0,
  PRIMARY KEY (rcb_codemp, rcb_id, rbd_secuen)
);

CREATE TABLE rerubros (
  rbr_codemp character(4) default '',
  rbr_id numeric(10) default 0,
  rbr_nombre character(200) default '',
  rbr_valor numeric(14,4) default 0,
  rbr_tasa numeric(14,6) default 0,
  rbr_inf_adi numeric(1) default 0,
  rbr_valida_td numeric(1) default 0,
  rbr_valida_sp numeric(1) default 0,
  rbr_iva numeric(1) default 0,
  rbr_imp_certifica numeric(1) default 0,
  rbr_noanexo numeric(1) default 0,
  rbr_noobjiva numeric(1) default 0,
  rbr_exentoiva numeric(1) default 0,
  rbr_cambia_val numeric(1) default 0,
  rbr_pide_placa numeric(1) default 0,
  rbr_nosuma numeric(1) default 0,
  rbr_cuenta character(50) default '',
  rbr_contra_cta character(50) default '',
  rbr_cuenta_tasa character(50) default '',
  rbr_contra_cta_tasa character(50) default '',
  exonera_valor numeric(1) default 0,
  rbr_ing_observa numeric(1) default 0,
  id_rubtasa numeric(10) default 0,
  id_rubprin numeric(10) default 0,
  rbr_activo numeric(1) default 0,
  PRIMARY KEY (rbr_codemp, rbr_id)
);

CREATE TABLE rerubros_recibo (
  rrb_codemp character(4) default '',
  rrb_id character(20) default '',
  rrb_idp character(20) default '',
  rrb_nivel numeric(2) default 0,
  rrb_nombre character(200) default '',
  rrb_cuenta character(50) default '',
  rrb_contra_cta character(50) default '',
  PRIMARY KEY (rrb_id)
);

CREATE TABLE revehiculos (
  vhc_placa character(10) default '',
  vhc_anio_fabrica numeric(4) default 0,
  vhc_categoria numeric(6) default 0,
  vhc_marca numeric(6) default 0,
  vhc_clase numeric(6) default 0,
  vhc_tipo numeric(6) default 0,
  vhc_color01 numeric(6) default 0,
  vhc_color02 numeric(6) default 0,
  vhc_nro_motor character(50) default '',
  vhc_nro_chasis character(50) default '',
  vhc_observacion character(300) default '',
  vhc_ult_anio_pago numeric(4) default 0,
  vhc_ult_factura character(20) default '',
  vhc_nro_cambios numeric(4) default 0,
  PRIMARY KEY (vhc_placa)
);

-- SRI (anexos)
CREATE TABLE srdetmov (
  codemp character(4) default '',
  anio numeric(4) default 0,
  mes numeric(2) default 0,
  secuen numeric(10) default 0,
  numeroruc character(13) default '',
  sig_tip character(2) default '',
  acu_tip numeric(10) default 0,
  codsustento character(2) default '',
  deviva character(1) default '',
  tpidprov character(2) default '',
  idprov character(13) default '',
  tipocomprobante character(3) default '',
  fecharegistro character(10) default '',
  establecimiento character(3) default '',
  puntoemision character(3) default '',
  secuencial character(9) default '',
  fechaemision character(10) default '',
  autorizacion character(49) default '',
  baseimponible numeric(14,2) default 0,
  baseimpgrav numeric(14,2) default 0,
  baseimpgrav_2 numeric(14,2) default 0,
  montoiva numeric(14,2) default 0,
  montoiva_2 numeric(14,2) default 0,
  montoivaservicios numeric(14,2) default 0,
  baseimpair numeric(14,2) default 0,
  fechaemiret1 character(10) default '',
  codretair character(10) default '',
  porcentajeiva numeric(6,2) default 0,
  estabretencion1 character(3) default '',
  ptoemiretencion1 character(3) default '',
  secretencion1 character(9) default '',
  autretencion1 character(49) default '',
  guarda_clavea numeric(1) default 0,
  estado numeric(1) default 0,
  PRIMARY KEY (codemp, anio, mes, secuen)
);

CREATE TABLE srdetmovv (
  codemp character(4) default '',
  anio numeric(4) default 0,
  mes numeric(2) default 0,
  secuen numeric(10) default 0,
  nro_recaudacion numeric(10) default 0,
  fechaemision character(10) default '',
  fecharegistro character(10) default '',
  tpidcliente character(2) default '',
  idcliente character(13) default '',
  tipocomprobante character(3) default '',
  comp_emitido numeric(1) default 0,
  tipo_venta character(2) default '',
  establecimiento character(3) default '',
  puntoemision character(3) default '',
  secuencial character(9) default '',
  formapago character(20) default '',
  baseexentoiva numeric(14,2) default 0,
  baseimpnoiva numeric(14,2) default 0,
  baseimptarifa0 numeric(14,2) default 0,
  baseimpgrabada numeric(14,2) default 0,
  porcentajeiva numeric(6,2) default 0,
  valoriva numeric(14,2) default 0,
  ret_renta numeric(14,2) default 0,
  ret_iva numeric(14,2) default 0,
  fecha_ret character(10) default '',
  establecimiento_ret character(3) default '',
  puntoemision_ret character(3) default '',
  secuencial_ret character(9) default '',
  estado numeric(1) default 0,
  autorizacion character(49) default '',
  reg_nfacturas character(20) default '',
  monto_ice numeric(14,2) default 0,
  cpbtefactelec numeric(1) default 0,
  leysolidaridad numeric(1) default 0,
  medioselectronicos numeric(1) default 0,
  tipoprov numeric(2) default 0,
  denoprov character(200) default '',
  cpbteelec numeric(10) default 0,
  claveacceso character(49) default '',
  fecha_autoriza character(30) default '',
  nombre_xml character(100) default '',
  PRIMARY KEY (codemp, anio, mes, secuen)
);

-- Control de obras
CREATE TABLE obobras (
  obr_codemp character(4) default '',
  obr_id numeric(4) default 0,
  obr_numero character(50) default '',
  cedruc character(13) default '',
  obr_detalle text default '',
  obr_valor numeric(14,2) default 0,
  obr_anticipo numeric(14,2) default 0,
  obr_plazo numeric(6) default 0,
  obr_partida character(50) default '',
  obr_compromiso numeric(10) default 0,
  obr_tipo_contratacion numeric(2) default 0,
  grn_id numeric(10) default 0,
  obr_actas numeric(2) default 0,
  obr_planillas numeric(3) default 0,
  obr_estado numeric(1) default 0,
  obr_fecha_anticipo character(10) default '',
  cre_por character(6) default '',
  fec_cre character(10) default '',
  mod_por character(6) default '',
  fec_mod character(10) default '',
  PRIMARY KEY (obr_codemp, obr_id)
);

-- Garantias
CREATE TABLE grgaran (
  grn_codemp character(4) default '',
  grn_id numeric(10) default 0,
  grn_numero character(50) default '',
  cedruc character(13) default '',
  grn_detalle text default '',
  grn_tipo numeric(6) default 0,
  grn_clase numeric(6) default 0,
  grn_emisor numeric(14) default 0,
  grn_valor numeric(14,2) default 0,
  grn_anticipo numeric(14,2) default 0,
  grn_porcen_ant numeric(6,2) default 0,
  grn_fecha_emi character(10) default '',
  grn_fecha_ven character(10) default '',
  grn_fecha_ing character(19) default '',
  grn_fecha_ren character(19) default '',
  grn_fecha_dev character(10) default '',
  grn_renova_a numeric(10) default 0,
  grn_renova_p numeric(10) default 0,
  grn_login_ing numeric(8) default 0,
  grn_login_ren numeric(8) default 0,
  grn_login_dev numeric(8) default 0,
  grn_nro_oficio character(80) default '',
  grn_nro_oficio_dev character(80) default '',
  grn_nro_oficio_file character(200) default '',
  grn_fec_enviado character(10) default '',
  grn_nro_oficio_imp character(80) default '',
  grn_fec_oficio_imp character(10) default '',
  grn_sigtip character(2) default '',
  grn_acutip numeric(10) default 0,
  grn_provincia character(10) default '',
  grn_secuen numeric(4) default 0,
  grn_det_vencida character(500) default '',
  grn_administra numeric(6) default 0,
  grn_departa numeric(6) default 0,
  obr_id numeric(4) default 0,
  PRIMARY KEY (grn_codemp, grn_id)
);

CREATE TABLE grparametros (
  gpr_codemp character(4) default ''
);

-- Views
CREATE VIEW grestado_v AS
WITH g AS (
  SELECT CASE WHEN a.grn_fecha_ven ~ '^[0-9]{4}-[0-9]{2}-[0-9]{2}'
    THEN cast(a.grn_fecha_ven as date) - current_date END AS dias
  FROM grgaran a
  WHERE a.grn_renova_p = 0 AND (a.grn_fecha_dev = '' OR a.grn_fecha_dev IS NULL)
), d AS (
  SELECT cast(coalesce(nullif(trim(max(b.telefon2)), ''), '15') as integer) AS n
  FROM tablas b WHERE b.codtab = 15 AND b.codigo = 36
)
SELECT t.tipo, t.nro
FROM (
  SELECT 1 AS tipo, (SELECT count(*) FROM g WHERE g.dias < 0) AS nro
  UNION ALL
  SELECT 2, (SELECT count(*) FROM g WHERE g.dias = 0)
  UNION ALL
  SELECT 3, (SELECT count(*) FROM g, d WHERE g.dias BETWEEN 1 AND d.n)
) t
WHERE t.nro > 0;

CREATE VIEW rerubros_v AS
SELECT * FROM rerubros;

CREATE VIEW rodatper_v AS
SELECT a.codemp, a.cedruc,
  a.cargas_famil,
  a.cargas_famil2,
  CASE WHEN a.fec_ini ~ '^[0-9]{4}-[0-9]{2}-[0-9]{2}'
    THEN date_part('year', age(current_date, cast(a.fec_ini as date))) ELSE 0 END AS anios_antiguedad
FROM rodatper a;

-- Functions
CREATE FUNCTION balancecomprobacion(p_codemp character varying, p_anio integer, p_fecha character varying, p_cierre integer)
RETURNS SETOF record LANGUAGE sql STABLE AS $$
  WITH cta AS (
    SELECT trim(c.cuenta) AS cuenta, trim(c.cuenta_p) AS cuenta_p, trim(c.nom_cue) AS nom_cue,
      c.niv_cue, c.nivbal, c.ult_cue, c.sal_inid, c.sal_inic
    FROM coplacta c
    WHERE trim(c.codemp) = trim(p_codemp) AND c.anio = p_anio
  ), mov AS (
    SELECT trim(d.cuenta) AS cuenta, sum(d.val_deb) AS deb, sum(d.val_cre) AS cre
    FROM codetmov d
    JOIN cocabmov m ON m.codemp = d.codemp AND m.anio = d.anio AND m.sig_tip = d.sig_tip AND m.acu_tip = d.acu_tip
    WHERE trim(d.codemp) = trim(p_codemp) AND d.anio = p_anio
      AND m.estado = 3 AND m.fec_asi <= p_fecha AND (p_cierre = 1 OR m.periodo <> 13)
    GROUP BY 1
  ), hoja AS (
    SELECT c.cuenta, c.sal_inid AS ini_deb, c.sal_inic AS ini_cre,
      coalesce(m.deb, 0) AS flu_deb, coalesce(m.cre, 0) AS flu_cre
    FROM cta c LEFT JOIN mov m ON m.cuenta = c.cuenta
    WHERE c.ult_cue = 'S'
  )
  SELECT cast(c.ult_cue as character(1)), cast(c.niv_cue as integer), cast(c.nivbal as integer),
    cast(c.cuenta as character varying(80)), cast(c.cuenta_p as character varying(80)), cast(c.nom_cue as character varying),
    cast(s.ini_deb as double precision), cast(s.ini_cre as double precision),
    cast(s.flu_deb as double precision), cast(s.flu_cre as double precision),
    cast(s.ini_deb + s.flu_deb as double precision), cast(s.ini_cre + s.flu_cre as double precision),
    cast(greatest(s.ini_deb + s.flu_deb - s.ini_cre - s.flu_cre, 0) as double precision),
    cast(greatest(s.ini_cre + s.flu_cre - s.ini_deb - s.flu_deb, 0) as double precision)
  FROM cta c
  CROSS JOIN LATERAL (
    SELECT coalesce(sum(h.ini_deb), 0) AS ini_deb, coalesce(sum(h.ini_cre), 0) AS ini_cre,
      coalesce(sum(h.flu_deb), 0) AS flu_deb, coalesce(sum(h.flu_cre), 0) AS flu_cre
    FROM hoja h WHERE h.cuenta = c.cuenta OR h.cuenta LIKE c.cuenta || '.%') s
  ORDER BY c.cuenta
$$;

CREATE FUNCTION ced_presupuestaria_new(p_codemp character varying, p_fecha character varying, p_tipo integer, p_agrupado integer)
RETURNS TABLE (
  cuenta character varying, nom_cue character varying, ult_cue character(1), niv_cue integer, niv_ug character varying,
  asig_ini numeric(14,2), reformas numeric(14,2), codificado numeric(14,2), certificado numeric(14,2),
  certificado_real numeric(14,2), anticipo numeric(14,2), comprometido numeric(14,2), comprometido_mes numeric(14,2),
  devengado numeric(14,2), devengado_mes numeric(14,2), por_comprometer numeric(14,2), por_comprometer_real numeric(14,2),
  por_devengar numeric(14,2), pagado numeric(14,2), recaudado numeric(14,2),
  tot_asig_ini numeric(14,2), tot_reformas numeric(14,2), tot_codificado numeric(14,2), tot_certificado numeric(14,2),
  tot_anticipo numeric(14,2), tot_comprometido numeric(14,2), tot_comprometido_mes numeric(14,2), tot_devengado numeric(14,2),
  tot_devengado_mes numeric(14,2), tot_por_comprometer_real numeric(14,2), tot_por_devengar numeric(14,2),
  tot_pagado numeric(14,2), tot_recaudado numeric(14,2))
LANGUAGE sql STABLE AS $$
  WITH par AS (
    SELECT trim(p_codemp) AS emp, cast(substring(p_fecha, 1, 4) as integer) AS anio, substring(p_fecha, 1, 7) AS mes
  ), pla AS (
    SELECT trim(a.cuenta) AS cta, trim(a.nom_cue) AS nom, a.ult_cue AS ult, a.niv_cue AS niv, trim(a.niv_ug) AS ug
    FROM prplacta a, par
    WHERE trim(a.codemp) = par.emp AND a.anio = par.anio AND a.identifi = p_tipo
  ), pre AS (
    SELECT trim(d.cuenta) AS cta,
      sum(CASE WHEN c.sig_tip = 'PR' THEN d.val_deb + d.val_cre ELSE 0 END) AS ini,
      sum(CASE WHEN c.sig_tip = 'RE' THEN d.val_deb - d.val_cre ELSE 0 END) AS ref,
      sum(CASE WHEN c.sig_tip = 'CE' THEN d.val_cert ELSE 0 END) AS cer,
      sum(CASE WHEN c.sig_tip = 'CE' THEN d.val_cert - d.val_cre ELSE 0 END) AS cer_real,
      sum(CASE WHEN c.sig_tip = 'CO' THEN d.val_cre ELSE 0 END) AS com,
      sum(CASE WHEN c.sig_tip = 'CO' AND substring(c.fec_apr, 1, 7) = par.mes THEN d.val_cre ELSE 0 END) AS com_mes
    FROM prdetmov d
    JOIN prcabmov c ON c.codemp = d.codemp AND c.anio = d.anio AND c.sig_tip = d.sig_tip AND c.acu_tip = d.acu_tip, par
    WHERE trim(c.codemp) = par.emp AND c.anio = par.anio AND c.estado = 3 AND c.fec_apr <= p_fecha
    GROUP BY 1
  ), dev AS (
    SELECT trim(a.partida) AS cta, sum(a.valor) AS dev,
      sum(CASE WHEN substring(c.fec_apr, 1, 7) = par.mes THEN a.valor ELSE 0 END) AS dev_mes
    FROM coasicom a
    JOIN prcabmov c ON c.codemp = a.codemp AND c.anio = a.anio AND c.sig_tip = 'CO' AND c.acu_tip = a.acu_tip_pr, par
    WHERE trim(a.codemp) = par.emp AND a.anio = par.anio AND c.estado = 3 AND c.fec_apr <= p_fecha
    GROUP BY 1
  ), con AS (
    SELECT trim(d.partida) AS cta, sum(d.val_cre) AS cre,
      sum(CASE WHEN substring(m.fec_asi, 1, 7) = par.mes THEN d.val_cre ELSE 0 END) AS cre_mes,
      sum(CASE WHEN bk.ban_deb THEN d.val_cre ELSE 0 END) AS rec,
      sum(CASE WHEN bk.ban_cre THEN d.val_deb ELSE 0 END) AS pag
    FROM codetmov d
    JOIN cocabmov m ON m.codemp = d.codemp AND m.anio = d.anio AND m.sig_tip = d.sig_tip AND m.acu_tip = d.acu_tip
    CROSS JOIN par
    CROSS JOIN LATERAL (
      SELECT coalesce(bool_or(b.val_deb > 0), false) AS ban_deb, coalesce(bool_or(b.val_cre > 0), false) AS ban_cre
      FROM codetmov b
      JOIN coplacta k ON k.codemp = b.codemp AND k.anio = b.anio AND k.cuenta = b.cuenta AND k.ban_cue = 'S'
      WHERE b.codemp = d.codemp AND b.anio = d.anio AND b.sig_tip = d.sig_tip AND b.acu_tip = d.acu_tip) bk
    WHERE trim(d.codemp) = par.emp AND d.anio = par.anio AND trim(d.partida) <> ''
      AND m.estado = 3 AND m.fec_asi <= p_fecha
    GROUP BY 1
  ), ant AS (
    SELECT trim(a.partida) AS cta, sum(d.val_deb) AS ant
    FROM coantpro a
    JOIN codetmov d ON d.codemp = a.codemp AND d.anio = a.anio AND d.sig_tip = a.sig_tip AND d.acu_tip = a.acu_tip AND d.cuenta = a.cuenta
    JOIN cocabmov m ON m.codemp = d.codemp AND m.anio = d.anio AND m.sig_tip = d.sig_tip AND m.acu_tip = d.acu_tip, par
    WHERE trim(a.codemp) = par.emp AND a.anio = par.anio AND m.estado = 3 AND m.fec_asi <= p_fecha
    GROUP BY 1
  ), hoja AS (
    SELECT l.cta,
      coalesce(pre.ini, 0) AS ini, coalesce(pre.ref, 0) AS ref, coalesce(pre.cer, 0) AS cer,
      coalesce(pre.cer_real, 0) AS cer_real, coalesce(ant.ant, 0) AS ant,
      coalesce(pre.com, 0) AS com, coalesce(pre.com_mes, 0) AS com_mes,
      CASE WHEN p_tipo = 1 THEN coalesce(dev.dev, 0) ELSE coalesce(con.cre, 0) END AS dev,
      CASE WHEN p_tipo = 1 THEN coalesce(dev.dev_mes, 0) ELSE coalesce(con.cre_mes, 0) END AS dev_mes,
      CASE WHEN p_tipo = 1 THEN coalesce(con.pag, 0) ELSE 0 END AS pag,
      CASE WHEN p_tipo = 2 THEN coalesce(con.rec, 0) ELSE 0 END AS rec
    FROM pla l
    LEFT JOIN pre ON pre.cta = l.cta
    LEFT JOIN dev ON dev.cta = l.cta
    LEFT JOIN con ON con.cta = l.cta
    LEFT JOIN ant ON ant.cta = l.cta
    WHERE l.ult = 'S'
  ), agr AS (
    SELECT l.cta, l.nom, l.ult, l.niv, l.ug, s.*
    FROM pla l
    CROSS JOIN LATERAL (
      SELECT coalesce(sum(h.ini), 0) AS ini, coalesce(sum(h.ref), 0) AS ref, coalesce(sum(h.cer), 0) AS cer,
        coalesce(sum(h.cer_real), 0) AS cer_real, coalesce(sum(h.ant), 0) AS ant, coalesce(sum(h.com), 0) AS com,
        coalesce(sum(h.com_mes), 0) AS com_mes, coalesce(sum(h.dev), 0) AS dev, coalesce(sum(h.dev_mes), 0) AS dev_mes,
        coalesce(sum(h.pag), 0) AS pag, coalesce(sum(h.rec), 0) AS rec
      FROM hoja h WHERE h.cta = l.cta OR h.cta LIKE l.cta || '.%') s
  ), res AS (
    SELECT a.*, a.ini + a.ref AS cod,
      a.ini + a.ref - (a.cer - a.cer_real) - a.com AS xcom,
      a.ini + a.ref - a.com AS xcom_real,
      CASE WHEN p_tipo = 1 THEN a.com - a.dev ELSE a.ini + a.ref - a.dev END AS xdev
    FROM agr a
  )
  SELECT cast(r.cta as character varying), cast(r.nom as character varying), cast(r.ult as character(1)),
    cast(r.niv as integer), cast(r.ug as character varying),
    round(r.ini, 2), round(r.ref, 2), round(r.cod, 2), round(r.cer, 2), round(r.cer_real, 2), round(r.ant, 2),
    round(r.com, 2), round(r.com_mes, 2), round(r.dev, 2), round(r.dev_mes, 2), round(r.xcom, 2), round(r.xcom_real, 2),
    round(r.xdev, 2), round(r.pag, 2), round(r.rec, 2),
    round(sum(CASE WHEN r.ult = 'S' THEN r.ini ELSE 0 END) OVER (), 2),
    round(sum(CASE WHEN r.ult = 'S' THEN r.ref ELSE 0 END) OVER (), 2),
    round(sum(CASE WHEN r.ult = 'S' THEN r.cod ELSE 0 END) OVER (), 2),
    round(sum(CASE WHEN r.ult = 'S' THEN r.cer ELSE 0 END) OVER (), 2),
    round(sum(CASE WHEN r.ult = 'S' THEN r.ant ELSE 0 END) OVER (), 2),
    round(sum(CASE WHEN r.ult = 'S' THEN r.com ELSE 0 END) OVER (), 2),
    round(sum(CASE WHEN r.ult = 'S' THEN r.com_mes ELSE 0 END) OVER (), 2),
    round(sum(CASE WHEN r.ult = 'S' THEN r.dev ELSE 0 END) OVER (), 2),
    round(sum(CASE WHEN r.ult = 'S' THEN r.dev_mes ELSE 0 END) OVER (), 2),
    round(sum(CASE WHEN r.ult = 'S' THEN r.xcom_real ELSE 0 END) OVER (), 2),
    round(sum(CASE WHEN r.ult = 'S' THEN r.xdev ELSE 0 END) OVER (), 2),
    round(sum(CASE WHEN r.ult = 'S' THEN r.pag ELSE 0 END) OVER (), 2),
    round(sum(CASE WHEN r.ult = 'S' THEN r.rec ELSE 0 END) OVER (), 2)
  FROM res r
  ORDER BY r.cta
$$;

CREATE FUNCTION co_estado_cambios_patrimonio(p_codemp character varying, p_desde character varying, p_hasta character varying)
RETURNS TABLE (
  descrip character varying, patrimonio_publico numeric(14,2), reservas numeric(14,2), resultado_anterior numeric(14,2),
  resultado_vigente numeric(14,2), disminucion numeric(14,2), total_patrimonio numeric(14,2))
LANGUAGE sql STABLE AS $$
  WITH cta AS (
    SELECT trim(c.cuenta) AS cta, replace(trim(c.cuenta), '.', '') AS dig, c.sal_inic - c.sal_inid AS ini
    FROM coplacta c
    WHERE trim(c.codemp) = trim(p_codemp) AND c.anio = cast(substring(p_desde, 1, 4) as integer)
      AND c.ult_cue = 'S' AND replace(c.cuenta, '.', '') LIKE '61%'
  ), mov AS (
    SELECT trim(d.cuenta) AS cta,
      sum(CASE WHEN m.fec_asi < p_desde THEN d.val_cre - d.val_deb ELSE 0 END) AS ant,
      sum(CASE WHEN m.fec_asi >= p_desde THEN d.val_cre ELSE 0 END) AS aum,
      sum(CASE WHEN m.fec_asi >= p_desde THEN d.val_deb ELSE 0 END) AS dis
    FROM codetmov d
    JOIN cocabmov m ON m.codemp = d.codemp AND m.anio = d.anio AND m.sig_tip = d.sig_tip AND m.acu_tip = d.acu_tip
    WHERE trim(d.codemp) = trim(p_codemp) AND d.anio = cast(substring(p_desde, 1, 4) as integer)
      AND m.estado = 3 AND m.fec_asi <= p_hasta
    GROUP BY 1
  ), fil AS (
    SELECT 1 AS orden, c.dig, c.ini + coalesce(m.ant, 0) AS valor FROM cta c LEFT JOIN mov m ON m.cta = c.cta
    UNION ALL
    SELECT 2, c.dig, coalesce(m.aum, 0) FROM cta c LEFT JOIN mov m ON m.cta = c.cta
    UNION ALL
    SELECT 3, c.dig, -coalesce(m.dis, 0) FROM cta c LEFT JOIN mov m ON m.cta = c.cta
  )
  SELECT cast(f.descrip as character varying),
    round(coalesce(sum(CASE WHEN x.dig LIKE '611%' THEN x.valor END), 0), 2),
    round(coalesce(sum(CASE WHEN x.dig LIKE '617%' THEN x.valor END), 0), 2),
    round(coalesce(sum(CASE WHEN x.dig LIKE '61801%' THEN x.valor END), 0), 2),
    round(coalesce(sum(CASE WHEN x.dig LIKE '61803%' THEN x.valor END), 0), 2),
    round(coalesce(sum(CASE WHEN x.dig LIKE '619%' THEN x.valor END), 0), 2),
    round(coalesce(sum(CASE WHEN x.dig LIKE '611%' OR x.dig LIKE '617%' OR x.dig LIKE '61801%'
      OR x.dig LIKE '61803%' OR x.dig LIKE '619%' THEN x.valor END), 0), 2)
  FROM (VALUES (1, 'SALDO INICIAL'), (2, 'AUMENTOS'), (3, 'DISMINUCIONES'), (4, 'TOTALES')) f(orden, descrip)
  LEFT JOIN fil x ON x.orden = f.orden OR f.orden = 4
  GROUP BY f.orden, f.descrip
  ORDER BY f.orden
$$;

CREATE FUNCTION co_estado_cambios_patrimonio(p_codemp character varying, p_fecha_fin character varying)
RETURNS TABLE (
  descrip character varying, patrimonio_publico numeric(14,2), reservas numeric(14,2), resultado_anterior numeric(14,2),
  resultado_vigente numeric(14,2), disminucion numeric(14,2), total_patrimonio numeric(14,2))
LANGUAGE sql STABLE AS $$
  SELECT * FROM co_estado_cambios_patrimonio(p_codemp, substring(p_fecha_fin, 1, 4) || '-01-01', p_fecha_fin)
$$;

CREATE FUNCTION co_estado_cambios_patrimonio_trimestral(p_codemp character varying, p_anio integer, p_trimestre integer)
RETURNS TABLE (
  descrip character varying, patrimonio_publico numeric(14,2), reservas numeric(14,2), resultado_anterior numeric(14,2),
  resultado_vigente numeric(14,2), disminucion numeric(14,2), total_patrimonio numeric(14,2))
LANGUAGE sql STABLE AS $$
  SELECT * FROM co_estado_cambios_patrimonio(p_codemp,
    CASE WHEN p_trimestre BETWEEN 1 AND 4
      THEN to_char(make_date(p_anio, p_trimestre * 3 - 2, 1), 'YYYY-MM-DD') ELSE p_anio || '-01-01' END,
    CASE WHEN p_trimestre BETWEEN 1 AND 4
      THEN to_char(make_date(p_anio, p_trimestre * 3, 1) + interval '1 month' - interval '1 day', 'YYYY-MM-DD')
      ELSE p_anio || '-12-31' END)
$$;

CREATE FUNCTION pr_lista_compromisos_certificaciones(p_codemp character varying, p_anio integer, p_comcer character varying,
  p_desde character varying, p_hasta character varying, p_departam integer, p_buscapor character varying,
  p_proceso integer, p_acu_tip numeric)
RETURNS SETOF record LANGUAGE sql STABLE AS $$
  SELECT cast(c.sig_tip as character(2)), cast(c.acu_tip as numeric), cast(trim(d.cuenta) as character varying),
    cast(trim(coalesce(p.nom_cue, '')) as character varying), cast(c.num_com as character(100)),
    cast(c.fec_apr as character(10)), cast(c.departam as numeric(10)), cast(coalesce(t.descrip, '') as character(80)),
    cast(trim(c.des_cab) as character varying),
    cast(v.comprometido as numeric(14,2)), cast(v.devengado as numeric(14,2)),
    cast(v.comprometido - v.devengado + v.liquidado as numeric(14,2)),
    cast(c.arrastre as numeric(1)), cast(coalesce(x.co_ce, '') as character(100)),
    cast(c.valor_contrato as numeric(14,2)), cast(trim(c.observacion) as character varying)
  FROM prcabmov c
  JOIN prdetmov d ON d.codemp = c.codemp AND d.anio = c.anio AND d.sig_tip = c.sig_tip AND d.acu_tip = c.acu_tip
  LEFT JOIN prplacta p ON p.codemp = d.codemp AND p.anio = d.anio AND p.cuenta = d.cuenta
  LEFT JOIN tablas t ON t.codemp = c.codemp AND t.codtab = 19 AND t.codigo > 0 AND t.codigo = c.departam
  CROSS JOIN LATERAL (
    SELECT CASE WHEN c.sig_tip = 'CE' THEN d.val_cert ELSE d.val_cre END AS comprometido,
      CASE WHEN c.sig_tip = 'CE'
        THEN (SELECT coalesce(sum(r.valor), 0) FROM prcercom r
              WHERE r.codemp = c.codemp AND r.anio = c.anio AND r.acu_tip = c.acu_tip AND r.partida = d.cuenta)
        ELSE (SELECT coalesce(sum(a.valor), 0) FROM coasicom a
              WHERE a.codemp = c.codemp AND a.anio = c.anio AND a.acu_tip_pr = c.acu_tip AND a.partida = d.cuenta)
      END AS devengado,
      (SELECT coalesce(sum(CASE WHEN c.sig_tip = 'CE' THEN l2.val_cert ELSE l2.val_cre END), 0)
       FROM prcabmov l
       JOIN prdetmov l2 ON l2.codemp = l.codemp AND l2.anio = l.anio AND l2.sig_tip = l.sig_tip AND l2.acu_tip = l.acu_tip
       WHERE l.codemp = c.codemp AND l.anio = c.anio AND l.sig_tip = c.sig_tip AND l.sig_tip1 = c.sig_tip
         AND l.acu_tip1 = c.acu_tip AND l.liquida IN (1, 2) AND l.estado = 3 AND l2.cuenta = d.cuenta) AS liquidado
  ) v
  LEFT JOIN LATERAL (
    SELECT string_agg(DISTINCT CASE WHEN c.sig_tip = 'CE' THEN 'CO ' || k.acu_tip_co ELSE 'CE ' || k.acu_tip_ce END, ', ') AS co_ce
    FROM prcomcer k
    WHERE k.codemp = c.codemp AND k.anio = c.anio
      AND CASE WHEN c.sig_tip = 'CE' THEN k.acu_tip_ce ELSE k.acu_tip_co END = c.acu_tip) x ON true
  WHERE trim(c.codemp) = trim(p_codemp) AND c.anio = p_anio AND c.sig_tip = p_comcer
    AND c.estado = 3 AND c.liquida = 0
    AND (p_desde = '' OR c.fec_apr >= p_desde) AND (p_hasta = '' OR c.fec_apr <= p_hasta)
    AND (p_departam = 0 OR c.departam = p_departam)
    AND (p_buscapor = '' OR upper(c.des_cab) LIKE '%' || p_buscapor || '%' OR upper(c.num_com) LIKE '%' || p_buscapor || '%'
      OR d.cuenta LIKE p_buscapor || '%')
    AND (p_proceso = 0 OR c.arrastre = 1)
    AND (p_acu_tip = 0 OR c.acu_tip = p_acu_tip)
  ORDER BY c.departam, c.acu_tip, d.cuenta
$$;

CREATE FUNCTION recaudacion_total(p_desde character varying, p_hasta character varying)
RETURNS SETOF record LANGUAGE sql STABLE AS $$
  WITH mov AS (
    SELECT b.rcd_fecha AS fecha, b.cod_usu,
      CASE WHEN a.rdd_nosuma = 1 THEN a.rdd_total_pagar ELSE 0 END AS nosuma,
      CASE WHEN a.rdd_nosuma = 0 THEN a.rdd_total_pagar ELSE 0 END
        - CASE WHEN f.doc THEN a.rdd_total_pagar ELSE 0 END AS efectivo,
      CASE WHEN f.doc THEN a.rdd_total_pagar ELSE 0 END AS documentos,
      0 AS recibos, 0 AS anulado, 0 AS recibos_anu
    FROM rerecauda_det a
    JOIN rerecauda b ON b.rcd_codemp = a.rcd_codemp AND b.rcd_id = a.rcd_id
    CROSS JOIN LATERAL (
      SELECT EXISTS (SELECT 1 FROM reformapago e WHERE e.fpg_codemp = b.rcd_codemp AND e.rcd_id = b.rcd_id) AS doc) f
    WHERE b.rcd_estado = 3 AND b.rcd_fecha BETWEEN p_desde AND p_hasta
    UNION ALL
    SELECT b.rcb_fecha, b.cod_usu, 0, 0, 0, a.rbd_total, 0, 0
    FROM rerecibovarios_det a
    JOIN rerecibovarios b ON b.rcb_codemp = a.rcb_codemp AND b.rcb_id = a.rcb_id
    WHERE b.rcb_estado = 3 AND b.rcb_fecha BETWEEN p_desde AND p_hasta
    UNION ALL
    SELECT b.rcd_fecha, b.cod_usu, 0, 0, 0, 0, b.rcd_valor, 0
    FROM rerecauda b
    WHERE b.rcd_estado = 6 AND b.rcd_fecha BETWEEN p_desde AND p_hasta
    UNION ALL
    SELECT b.rcb_fecha, b.cod_usu, 0, 0, 0, 0, 0, b.rcb_monto
    FROM rerecibovarios b
    WHERE b.rcb_estado = 6 AND b.rcb_fecha BETWEEN p_desde AND p_hasta
  )
  SELECT cast(m.fecha as character(10)), cast(m.cod_usu as numeric),
    cast(max(u.usu_serie) as character(7)), cast(max(u.nomb_usu) as character(20)), cast(max(u.descrip) as character(60)),
    cast(sum(m.nosuma) as numeric), cast(sum(m.efectivo) as numeric), cast(sum(m.documentos) as numeric),
    cast(sum(m.recibos) as numeric), cast(sum(m.nosuma + m.efectivo + m.documentos + m.recibos) as numeric),
    cast(sum(m.anulado) as numeric), cast(sum(m.recibos_anu) as numeric)
  FROM mov m
  LEFT JOIN usuarios u ON u.cod_usu = m.cod_usu
  GROUP BY m.fecha, m.cod_usu
  ORDER BY m.fecha, m.cod_usu
$$;

CREATE FUNCTION calculo_edad(p_fecha_ref character, p_fecha_nac character, p_tipo integer)
RETURNS numeric LANGUAGE sql STABLE AS $$
  SELECT cast(CASE p_tipo
    WHEN 1 THEN date_part('year', age(cast(p_fecha_ref as date), cast(p_fecha_nac as date)))
    WHEN 2 THEN date_part('year', age(cast(p_fecha_ref as date), cast(p_fecha_nac as date))) * 12
      + date_part('month', age(cast(p_fecha_ref as date), cast(p_fecha_nac as date)))
    ELSE cast(p_fecha_ref as date) - cast(p_fecha_nac as date) END as numeric)
$$;

CREATE FUNCTION itm_nombre(p_codemp character, p_anio integer, p_cuenta character)
RETURNS character varying LANGUAGE sql STABLE AS $$
  SELECT cast(trim(a.nom_cue) as character varying)
  FROM inplacta a
  WHERE a.codemp = p_codemp AND a.anio = p_anio AND a.cuenta = p_cuenta
$$;
