-- Stand-in for the ERP's SQL Server database (on MariaDB): the tables and the stored procedures
-- that the program calls through ODBC. Each procedure stores what it is given and answers with the
-- columns its caller reads; a missing GUID or record answers with an error number above 0.
DELIMITER //

CREATE TABLE IF NOT EXISTS cliente (
  id VARCHAR(20) PRIMARY KEY,
  ruc VARCHAR(20) NOT NULL UNIQUE,
  nombre VARCHAR(255)
)//

INSERT IGNORE INTO cliente (id, ruc, nombre) VALUES ('CLI-0001', '0992345678001', 'Importadora Andina S.A.')//

CREATE TABLE IF NOT EXISTS bitacora (
  id INT AUTO_INCREMENT PRIMARY KEY,
  id_tramite VARCHAR(255),
  numero_magaya VARCHAR(255),
  guid_magaya VARCHAR(255),
  mensaje_exito VARCHAR(1000),
  bit_error INT,
  numero_error INT,
  mensaje_error VARCHAR(1000),
  creado DATETIME DEFAULT CURRENT_TIMESTAMP
)//

CREATE TABLE IF NOT EXISTS tramite_seguro (
  orden INT AUTO_INCREMENT PRIMARY KEY,
  guid_reserva VARCHAR(255),
  id_cliente VARCHAR(20),
  usuario VARCHAR(50),
  sucursal VARCHAR(10),
  id_pc VARCHAR(50)
)//

CREATE TABLE IF NOT EXISTS tramite (
  id INT AUTO_INCREMENT PRIMARY KEY,
  guid_magaya VARCHAR(255),
  numero_magaya VARCHAR(255),
  tipo_transacccion VARCHAR(255),
  ruc_cliente VARCHAR(255),
  nombre_oficial VARCHAR(255),
  pedido VARCHAR(255),
  producto VARCHAR(255),
  fecha DATETIME,
  fecha_embarque_plan DATETIME,
  fecha_llegada_plan DATETIME,
  fecha_embarque_real DATETIME,
  fecha_llegada_real DATETIME,
  via_embarque VARCHAR(255),
  codigo_incoterms VARCHAR(255),
  codigo_etapa VARCHAR(255),
  bit_revisionTarifas VARCHAR(255),
  expedidor VARCHAR(255),
  puerto_embarque VARCHAR(255),
  puerto_destino VARCHAR(255),
  numero_guia VARCHAR(255),
  contenedor VARCHAR(255),
  bultos DECIMAL(18,4),
  volumen DECIMAL(18,4),
  peso_bruto DECIMAL(18,4),
  numero_reserva VARCHAR(255),
  numero_cotizacion VARCHAR(255),
  numero_embarque_master VARCHAR(255),
  tipo_carga VARCHAR(255),
  gasto_embarque_master DECIMAL(18,4),
  numero_blguia_master VARCHAR(255),
  bit_opcionFree VARCHAR(255),
  dias_libres VARCHAR(255),
  exoneracion_garantia VARCHAR(255),
  forma_pago VARCHAR(255),
  directo VARCHAR(255),
  mrn VARCHAR(255),
  modo_transportacion VARCHAR(255),
  vendedor VARCHAR(255),
  doc_completa VARCHAR(255),
  fecha_colocacionreal_reserva DATETIME,
  nombre_agente_carga VARCHAR(255),
  nombre_agente_destino VARCHAR(255),
  peso DECIMAL(18,4),
  transportista VARCHAR(255),
  emitidoPor VARCHAR(255),
  categoria_Valraria VARCHAR(255),
  customer_service VARCHAR(255),
  agilidad VARCHAR(255),
  comunicacion VARCHAR(255),
  resolucion VARCHAR(255),
  anulado INT NOT NULL DEFAULT 0,
  fecha_anulacion DATETIME,
  id_facturado INT NOT NULL DEFAULT 0,
  UNIQUE KEY (guid_magaya)
)//

CREATE OR REPLACE PROCEDURE SIS_REPLICACION_MAGAYA_WELNOFEN(IN p_guid_magaya VARCHAR(255), IN p_numero_magaya VARCHAR(255), IN p_tipo_transacccion VARCHAR(255), IN p_ruc_cliente VARCHAR(255), IN p_nombre_oficial VARCHAR(255), IN p_pedido VARCHAR(255), IN p_producto VARCHAR(255), IN p_fecha DATETIME, IN p_fecha_embarque_plan DATETIME, IN p_fecha_llegada_plan DATETIME, IN p_fecha_embarque_real DATETIME, IN p_fecha_llegada_real DATETIME, IN p_via_embarque VARCHAR(255), IN p_codigo_incoterms VARCHAR(255), IN p_codigo_etapa VARCHAR(255), IN p_bit_revisionTarifas VARCHAR(255), IN p_expedidor VARCHAR(255), IN p_puerto_embarque VARCHAR(255), IN p_puerto_destino VARCHAR(255), IN p_numero_guia VARCHAR(255), IN p_contenedor VARCHAR(255), IN p_bultos DECIMAL(18,4), IN p_volumen DECIMAL(18,4), IN p_peso_bruto DECIMAL(18,4), IN p_numero_reserva VARCHAR(255), IN p_numero_cotizacion VARCHAR(255), IN p_numero_embarque_master VARCHAR(255), IN p_tipo_carga VARCHAR(255), IN p_gasto_embarque_master DECIMAL(18,4), IN p_numero_blguia_master VARCHAR(255), IN p_bit_opcionFree VARCHAR(255), IN p_dias_libres VARCHAR(255), IN p_exoneracion_garantia VARCHAR(255), IN p_forma_pago VARCHAR(255), IN p_directo VARCHAR(255), IN p_mrn VARCHAR(255), IN p_modo_transportacion VARCHAR(255), IN p_vendedor VARCHAR(255), IN p_doc_completa VARCHAR(255), IN p_fecha_colocacionreal_reserva DATETIME, IN p_nombre_agente_carga VARCHAR(255), IN p_nombre_agente_destino VARCHAR(255), IN p_peso DECIMAL(18,4), IN p_transportista VARCHAR(255), IN p_emitidoPor VARCHAR(255), IN p_categoria_Valraria VARCHAR(255), IN p_customer_service VARCHAR(255), IN p_agilidad VARCHAR(255), IN p_comunicacion VARCHAR(255), IN p_resolucion VARCHAR(255))
BEGIN
  IF p_guid_magaya IS NULL OR p_guid_magaya = '' THEN
    SELECT 1, 'GUID requerido', NULL, 0;
  ELSE
    INSERT INTO tramite (guid_magaya, numero_magaya, tipo_transacccion, ruc_cliente, nombre_oficial, pedido, producto, fecha, fecha_embarque_plan, fecha_llegada_plan, fecha_embarque_real, fecha_llegada_real, via_embarque, codigo_incoterms, codigo_etapa, bit_revisionTarifas, expedidor, puerto_embarque, puerto_destino, numero_guia, contenedor, bultos, volumen, peso_bruto, numero_reserva, numero_cotizacion, numero_embarque_master, tipo_carga, gasto_embarque_master, numero_blguia_master, bit_opcionFree, dias_libres, exoneracion_garantia, forma_pago, directo, mrn, modo_transportacion, vendedor, doc_completa, fecha_colocacionreal_reserva, nombre_agente_carga, nombre_agente_destino, peso, transportista, emitidoPor, categoria_Valraria, customer_service, agilidad, comunicacion, resolucion) VALUES (p_guid_magaya, p_numero_magaya, p_tipo_transacccion, p_ruc_cliente, p_nombre_oficial, p_pedido, p_producto, p_fecha, p_fecha_embarque_plan, p_fecha_llegada_plan, p_fecha_embarque_real, p_fecha_llegada_real, p_via_embarque, p_codigo_incoterms, p_codigo_etapa, p_bit_revisionTarifas, p_expedidor, p_puerto_embarque, p_puerto_destino, p_numero_guia, p_contenedor, p_bultos, p_volumen, p_peso_bruto, p_numero_reserva, p_numero_cotizacion, p_numero_embarque_master, p_tipo_carga, p_gasto_embarque_master, p_numero_blguia_master, p_bit_opcionFree, p_dias_libres, p_exoneracion_garantia, p_forma_pago, p_directo, p_mrn, p_modo_transportacion, p_vendedor, p_doc_completa, p_fecha_colocacionreal_reserva, p_nombre_agente_carga, p_nombre_agente_destino, p_peso, p_transportista, p_emitidoPor, p_categoria_Valraria, p_customer_service, p_agilidad, p_comunicacion, p_resolucion)
      ON DUPLICATE KEY UPDATE numero_magaya = VALUES(numero_magaya), tipo_transacccion = VALUES(tipo_transacccion), ruc_cliente = VALUES(ruc_cliente), nombre_oficial = VALUES(nombre_oficial), pedido = VALUES(pedido), producto = VALUES(producto), fecha = VALUES(fecha), fecha_embarque_plan = VALUES(fecha_embarque_plan), fecha_llegada_plan = VALUES(fecha_llegada_plan), fecha_embarque_real = VALUES(fecha_embarque_real), fecha_llegada_real = VALUES(fecha_llegada_real), via_embarque = VALUES(via_embarque), codigo_incoterms = VALUES(codigo_incoterms), codigo_etapa = VALUES(codigo_etapa), bit_revisionTarifas = VALUES(bit_revisionTarifas), expedidor = VALUES(expedidor), puerto_embarque = VALUES(puerto_embarque), puerto_destino = VALUES(puerto_destino), numero_guia = VALUES(numero_guia), contenedor = VALUES(contenedor), bultos = VALUES(bultos), volumen = VALUES(volumen), peso_bruto = VALUES(peso_bruto), numero_reserva = VALUES(numero_reserva), numero_cotizacion = VALUES(numero_cotizacion), numero_embarque_master = VALUES(numero_embarque_master), tipo_carga = VALUES(tipo_carga), gasto_embarque_master = VALUES(gasto_embarque_master), numero_blguia_master = VALUES(numero_blguia_master), bit_opcionFree = VALUES(bit_opcionFree), dias_libres = VALUES(dias_libres), exoneracion_garantia = VALUES(exoneracion_garantia), forma_pago = VALUES(forma_pago), directo = VALUES(directo), mrn = VALUES(mrn), modo_transportacion = VALUES(modo_transportacion), vendedor = VALUES(vendedor), doc_completa = VALUES(doc_completa), fecha_colocacionreal_reserva = VALUES(fecha_colocacionreal_reserva), nombre_agente_carga = VALUES(nombre_agente_carga), nombre_agente_destino = VALUES(nombre_agente_destino), peso = VALUES(peso), transportista = VALUES(transportista), emitidoPor = VALUES(emitidoPor), categoria_Valraria = VALUES(categoria_Valraria), customer_service = VALUES(customer_service), agilidad = VALUES(agilidad), comunicacion = VALUES(comunicacion), resolucion = VALUES(resolucion);
    SELECT 0, 'Trámite guardado', CAST(id AS CHAR), id_facturado FROM tramite WHERE guid_magaya = p_guid_magaya;
  END IF;
END//

CREATE TABLE IF NOT EXISTS comision (
  id INT AUTO_INCREMENT PRIMARY KEY,
  id_tramite VARCHAR(255),
  comision DECIMAL(18,4),
  coloader_cliente VARCHAR(255)
)//

CREATE OR REPLACE PROCEDURE SIS_REPLICACION_MAGAYA_WELNOFEN_SERVICIOS_COMISION(IN p_id_tramite VARCHAR(255), IN p_comision DECIMAL(18,4), IN p_coloader_cliente VARCHAR(255))
BEGIN
  IF NOT EXISTS (SELECT 1 FROM tramite WHERE id = p_id_tramite) THEN
    SELECT 1, CONCAT('No existe el registro ', IFNULL(p_id_tramite, ''));
  ELSE
    INSERT INTO comision (id_tramite, comision, coloader_cliente) VALUES (p_id_tramite, p_comision, p_coloader_cliente);
    SELECT 0, 'Guardado';
  END IF;
END//

CREATE TABLE IF NOT EXISTS servicio (
  id INT AUTO_INCREMENT PRIMARY KEY,
  id_tramite VARCHAR(255),
  codigo_producto VARCHAR(255),
  tipo_cargo VARCHAR(255),
  ruc_cliente VARCHAR(255),
  nombre_oficial VARCHAR(255),
  cantidad DECIMAL(18,4),
  costo DECIMAL(18,4),
  precio DECIMAL(18,4),
  costo_minimo DECIMAL(18,4),
  precio_minimo DECIMAL(18,4),
  codigo_divisa VARCHAR(255),
  cambio_divisa DECIMAL(18,4),
  mostrar_doc VARCHAR(255),
  bit_transmision VARCHAR(255),
  bit_prepagado VARCHAR(255),
  nota VARCHAR(255),
  ordenar VARCHAR(255),
  id_pc VARCHAR(255),
  bit_iva VARCHAR(255)
)//

CREATE OR REPLACE PROCEDURE SIS_REPLICACION_MAGAYA_WELNOFEN_CREAR_SERVICIOS(IN p_id_tramite VARCHAR(255), IN p_codigo_producto VARCHAR(255), IN p_tipo_cargo VARCHAR(255), IN p_ruc_cliente VARCHAR(255), IN p_nombre_oficial VARCHAR(255), IN p_cantidad DECIMAL(18,4), IN p_costo DECIMAL(18,4), IN p_precio DECIMAL(18,4), IN p_costo_minimo DECIMAL(18,4), IN p_precio_minimo DECIMAL(18,4), IN p_codigo_divisa VARCHAR(255), IN p_cambio_divisa DECIMAL(18,4), IN p_mostrar_doc VARCHAR(255), IN p_bit_transmision VARCHAR(255), IN p_bit_prepagado VARCHAR(255), IN p_nota VARCHAR(255), IN p_ordenar VARCHAR(255), IN p_id_pc VARCHAR(255), IN p_bit_iva VARCHAR(255))
BEGIN
  IF NOT EXISTS (SELECT 1 FROM tramite WHERE id = p_id_tramite) THEN
    SELECT 1, CONCAT('No existe el registro ', IFNULL(p_id_tramite, ''));
  ELSE
    INSERT INTO servicio (id_tramite, codigo_producto, tipo_cargo, ruc_cliente, nombre_oficial, cantidad, costo, precio, costo_minimo, precio_minimo, codigo_divisa, cambio_divisa, mostrar_doc, bit_transmision, bit_prepagado, nota, ordenar, id_pc, bit_iva) VALUES (p_id_tramite, p_codigo_producto, p_tipo_cargo, p_ruc_cliente, p_nombre_oficial, p_cantidad, p_costo, p_precio, p_costo_minimo, p_precio_minimo, p_codigo_divisa, p_cambio_divisa, p_mostrar_doc, p_bit_transmision, p_bit_prepagado, p_nota, p_ordenar, p_id_pc, p_bit_iva);
    SELECT 0, 'Guardado';
  END IF;
END//

CREATE TABLE IF NOT EXISTS observacion (
  id INT AUTO_INCREMENT PRIMARY KEY,
  id_tramite VARCHAR(255),
  fecha_observacion DATETIME,
  id_tipo_observacion VARCHAR(255),
  nombre VARCHAR(255),
  observacion VARCHAR(255),
  nombre_usuario VARCHAR(255),
  id_pc VARCHAR(255),
  incluir_seguimiento VARCHAR(255)
)//

CREATE OR REPLACE PROCEDURE SIS_REPLICACION_MAGAYA_WELNOFEN_CREAR_OBSERVACIONES(IN p_id_tramite VARCHAR(255), IN p_fecha_observacion DATETIME, IN p_id_tipo_observacion VARCHAR(255), IN p_nombre VARCHAR(255), IN p_observacion VARCHAR(255), IN p_nombre_usuario VARCHAR(255), IN p_id_pc VARCHAR(255), IN p_incluir_seguimiento VARCHAR(255))
BEGIN
  IF NOT EXISTS (SELECT 1 FROM tramite WHERE id = p_id_tramite) THEN
    SELECT 1, CONCAT('No existe el registro ', IFNULL(p_id_tramite, ''));
  ELSE
    INSERT INTO observacion (id_tramite, fecha_observacion, id_tipo_observacion, nombre, observacion, nombre_usuario, id_pc, incluir_seguimiento) VALUES (p_id_tramite, p_fecha_observacion, p_id_tipo_observacion, p_nombre, p_observacion, p_nombre_usuario, p_id_pc, p_incluir_seguimiento);
    SELECT 0, 'Guardado';
  END IF;
END//

CREATE TABLE IF NOT EXISTS costo (
  id INT AUTO_INCREMENT PRIMARY KEY,
  id_tramite VARCHAR(255),
  codigo_producto VARCHAR(255),
  desc_producto VARCHAR(255),
  rubro_relacionado VARCHAR(255),
  cantidad DECIMAL(18,4),
  precio DECIMAL(18,4),
  porcentaje_iva DECIMAL(18,4),
  valor_iva DECIMAL(18,4),
  codigo_divisa VARCHAR(255),
  cambio_divisa DECIMAL(18,4),
  nombre_usuario VARCHAR(255),
  nota VARCHAR(255),
  bit_transmision VARCHAR(255),
  aplicar_a VARCHAR(255)
)//

CREATE OR REPLACE PROCEDURE SIS_REPLICACION_MAGAYA_WELNOFEN_CREAR_COSTOS(IN p_id_tramite VARCHAR(255), IN p_codigo_producto VARCHAR(255), IN p_desc_producto VARCHAR(255), IN p_rubro_relacionado VARCHAR(255), IN p_cantidad DECIMAL(18,4), IN p_precio DECIMAL(18,4), IN p_porcentaje_iva DECIMAL(18,4), IN p_valor_iva DECIMAL(18,4), IN p_codigo_divisa VARCHAR(255), IN p_cambio_divisa DECIMAL(18,4), IN p_nombre_usuario VARCHAR(255), IN p_nota VARCHAR(255), IN p_bit_transmision VARCHAR(255), IN p_aplicar_a VARCHAR(255))
BEGIN
  IF NOT EXISTS (SELECT 1 FROM tramite WHERE id = p_id_tramite) THEN
    SELECT 1, CONCAT('No existe el registro ', IFNULL(p_id_tramite, ''));
  ELSE
    INSERT INTO costo (id_tramite, codigo_producto, desc_producto, rubro_relacionado, cantidad, precio, porcentaje_iva, valor_iva, codigo_divisa, cambio_divisa, nombre_usuario, nota, bit_transmision, aplicar_a) VALUES (p_id_tramite, p_codigo_producto, p_desc_producto, p_rubro_relacionado, p_cantidad, p_precio, p_porcentaje_iva, p_valor_iva, p_codigo_divisa, p_cambio_divisa, p_nombre_usuario, p_nota, p_bit_transmision, p_aplicar_a);
    SELECT 0, 'Guardado';
  END IF;
END//

CREATE TABLE IF NOT EXISTS cotizacion (
  id INT AUTO_INCREMENT PRIMARY KEY,
  guid_magaya VARCHAR(255),
  numero_magaya VARCHAR(255),
  tipo_query VARCHAR(255),
  tipo VARCHAR(255),
  estado VARCHAR(255),
  fecha DATETIME,
  nombre_cliente VARCHAR(255),
  metodo_transporte VARCHAR(255),
  tipo_servicio VARCHAR(255),
  frecuencia VARCHAR(255),
  pais_origen VARCHAR(255),
  pais_destino VARCHAR(255),
  empleado VARCHAR(255),
  vendedor VARCHAR(255),
  ingreso DECIMAL(18,4),
  gasto DECIMAL(18,4),
  balance DECIMAL(18,4),
  emitidoPor VARCHAR(255),
  modo_transporte VARCHAR(255),
  puerto_origen VARCHAR(255),
  puerto_destino VARCHAR(255),
  pieza DECIMAL(18,4),
  volumen DECIMAL(18,4),
  peso DECIMAL(18,4),
  dia_libre VARCHAR(255),
  tInternacional VARCHAR(255),
  codigo_incoterms VARCHAR(255),
  minimos VARCHAR(255),
  mercancia VARCHAR(255),
  fechaVencimiento DATETIME,
  tipoEmbarque VARCHAR(255),
  agenteExterior VARCHAR(255),
  descContenedores VARCHAR(255),
  cantidadContenedor20 VARCHAR(255),
  cantidadContenedor40 VARCHAR(255),
  pricing VARCHAR(255),
  exoneracionGarantia VARCHAR(255),
  tinterno VARCHAR(255),
  transbordo VARCHAR(255),
  lineaNaviera VARCHAR(255),
  VendedorLiveTrack VARCHAR(255),
  SoporteBackup VARCHAR(255),
  Proveedor VARCHAR(255),
  TransportistaPrincipal VARCHAR(255),
  Agilidad VARCHAR(255),
  Comunicacion VARCHAR(255),
  Conocimiento VARCHAR(255),
  CompetitividadPrecio VARCHAR(255),
  CompetitividadCondiciones VARCHAR(255),
  anulado INT NOT NULL DEFAULT 0,
  fecha_anulacion DATETIME,
  UNIQUE KEY (guid_magaya)
)//

CREATE OR REPLACE PROCEDURE SIS_REPLICACION_MAGAYA_WELNOFEN_COTIZACION(IN p_guid_magaya VARCHAR(255), IN p_numero_magaya VARCHAR(255), IN p_tipo_query VARCHAR(255), IN p_tipo VARCHAR(255), IN p_estado VARCHAR(255), IN p_fecha DATETIME, IN p_nombre_cliente VARCHAR(255), IN p_metodo_transporte VARCHAR(255), IN p_tipo_servicio VARCHAR(255), IN p_frecuencia VARCHAR(255), IN p_pais_origen VARCHAR(255), IN p_pais_destino VARCHAR(255), IN p_empleado VARCHAR(255), IN p_vendedor VARCHAR(255), IN p_ingreso DECIMAL(18,4), IN p_gasto DECIMAL(18,4), IN p_balance DECIMAL(18,4), IN p_emitidoPor VARCHAR(255), IN p_modo_transporte VARCHAR(255), IN p_puerto_origen VARCHAR(255), IN p_puerto_destino VARCHAR(255), IN p_pieza DECIMAL(18,4), IN p_volumen DECIMAL(18,4), IN p_peso DECIMAL(18,4), IN p_dia_libre VARCHAR(255), IN p_tInternacional VARCHAR(255), IN p_codigo_incoterms VARCHAR(255), IN p_minimos VARCHAR(255), IN p_mercancia VARCHAR(255), IN p_fechaVencimiento DATETIME, IN p_tipoEmbarque VARCHAR(255), IN p_agenteExterior VARCHAR(255), IN p_descContenedores VARCHAR(255), IN p_cantidadContenedor20 VARCHAR(255), IN p_cantidadContenedor40 VARCHAR(255), IN p_pricing VARCHAR(255), IN p_exoneracionGarantia VARCHAR(255), IN p_tinterno VARCHAR(255), IN p_transbordo VARCHAR(255), IN p_lineaNaviera VARCHAR(255), IN p_VendedorLiveTrack VARCHAR(255), IN p_SoporteBackup VARCHAR(255), IN p_Proveedor VARCHAR(255), IN p_TransportistaPrincipal VARCHAR(255), IN p_Agilidad VARCHAR(255), IN p_Comunicacion VARCHAR(255), IN p_Conocimiento VARCHAR(255), IN p_CompetitividadPrecio VARCHAR(255), IN p_CompetitividadCondiciones VARCHAR(255))
BEGIN
  IF p_guid_magaya IS NULL OR p_guid_magaya = '' THEN
    SELECT 1, 'GUID requerido', NULL;
  ELSE
    INSERT INTO cotizacion (guid_magaya, numero_magaya, tipo_query, tipo, estado, fecha, nombre_cliente, metodo_transporte, tipo_servicio, frecuencia, pais_origen, pais_destino, empleado, vendedor, ingreso, gasto, balance, emitidoPor, modo_transporte, puerto_origen, puerto_destino, pieza, volumen, peso, dia_libre, tInternacional, codigo_incoterms, minimos, mercancia, fechaVencimiento, tipoEmbarque, agenteExterior, descContenedores, cantidadContenedor20, cantidadContenedor40, pricing, exoneracionGarantia, tinterno, transbordo, lineaNaviera, VendedorLiveTrack, SoporteBackup, Proveedor, TransportistaPrincipal, Agilidad, Comunicacion, Conocimiento, CompetitividadPrecio, CompetitividadCondiciones) VALUES (p_guid_magaya, p_numero_magaya, p_tipo_query, p_tipo, p_estado, p_fecha, p_nombre_cliente, p_metodo_transporte, p_tipo_servicio, p_frecuencia, p_pais_origen, p_pais_destino, p_empleado, p_vendedor, p_ingreso, p_gasto, p_balance, p_emitidoPor, p_modo_transporte, p_puerto_origen, p_puerto_destino, p_pieza, p_volumen, p_peso, p_dia_libre, p_tInternacional, p_codigo_incoterms, p_minimos, p_mercancia, p_fechaVencimiento, p_tipoEmbarque, p_agenteExterior, p_descContenedores, p_cantidadContenedor20, p_cantidadContenedor40, p_pricing, p_exoneracionGarantia, p_tinterno, p_transbordo, p_lineaNaviera, p_VendedorLiveTrack, p_SoporteBackup, p_Proveedor, p_TransportistaPrincipal, p_Agilidad, p_Comunicacion, p_Conocimiento, p_CompetitividadPrecio, p_CompetitividadCondiciones)
      ON DUPLICATE KEY UPDATE numero_magaya = VALUES(numero_magaya), tipo_query = VALUES(tipo_query), tipo = VALUES(tipo), estado = VALUES(estado), fecha = VALUES(fecha), nombre_cliente = VALUES(nombre_cliente), metodo_transporte = VALUES(metodo_transporte), tipo_servicio = VALUES(tipo_servicio), frecuencia = VALUES(frecuencia), pais_origen = VALUES(pais_origen), pais_destino = VALUES(pais_destino), empleado = VALUES(empleado), vendedor = VALUES(vendedor), ingreso = VALUES(ingreso), gasto = VALUES(gasto), balance = VALUES(balance), emitidoPor = VALUES(emitidoPor), modo_transporte = VALUES(modo_transporte), puerto_origen = VALUES(puerto_origen), puerto_destino = VALUES(puerto_destino), pieza = VALUES(pieza), volumen = VALUES(volumen), peso = VALUES(peso), dia_libre = VALUES(dia_libre), tInternacional = VALUES(tInternacional), codigo_incoterms = VALUES(codigo_incoterms), minimos = VALUES(minimos), mercancia = VALUES(mercancia), fechaVencimiento = VALUES(fechaVencimiento), tipoEmbarque = VALUES(tipoEmbarque), agenteExterior = VALUES(agenteExterior), descContenedores = VALUES(descContenedores), cantidadContenedor20 = VALUES(cantidadContenedor20), cantidadContenedor40 = VALUES(cantidadContenedor40), pricing = VALUES(pricing), exoneracionGarantia = VALUES(exoneracionGarantia), tinterno = VALUES(tinterno), transbordo = VALUES(transbordo), lineaNaviera = VALUES(lineaNaviera), VendedorLiveTrack = VALUES(VendedorLiveTrack), SoporteBackup = VALUES(SoporteBackup), Proveedor = VALUES(Proveedor), TransportistaPrincipal = VALUES(TransportistaPrincipal), Agilidad = VALUES(Agilidad), Comunicacion = VALUES(Comunicacion), Conocimiento = VALUES(Conocimiento), CompetitividadPrecio = VALUES(CompetitividadPrecio), CompetitividadCondiciones = VALUES(CompetitividadCondiciones);
    SELECT 0, 'Cotización guardada', id FROM cotizacion WHERE guid_magaya = p_guid_magaya;
  END IF;
END//

CREATE TABLE IF NOT EXISTS cotizacion_evento (
  id INT AUTO_INCREMENT PRIMARY KEY,
  id_cotizacion VARCHAR(255),
  fecha DATETIME,
  nombre_evento VARCHAR(255),
  incluir_seguimiento VARCHAR(255),
  detalle VARCHAR(255)
)//

CREATE OR REPLACE PROCEDURE SIS_REPLICACION_MAGAYA_WELNOFEN_COTIZACION_EVENTOS(IN p_id_cotizacion VARCHAR(255), IN p_fecha DATETIME, IN p_nombre_evento VARCHAR(255), IN p_incluir_seguimiento VARCHAR(255), IN p_detalle VARCHAR(255))
BEGIN
  IF NOT EXISTS (SELECT 1 FROM cotizacion WHERE id = p_id_cotizacion) THEN
    SELECT 1, CONCAT('No existe el registro ', IFNULL(p_id_cotizacion, ''));
  ELSE
    INSERT INTO cotizacion_evento (id_cotizacion, fecha, nombre_evento, incluir_seguimiento, detalle) VALUES (p_id_cotizacion, p_fecha, p_nombre_evento, p_incluir_seguimiento, p_detalle);
    SELECT 0, 'Guardado';
  END IF;
END//

CREATE TABLE IF NOT EXISTS reserva (
  id INT AUTO_INCREMENT PRIMARY KEY,
  guid VARCHAR(255),
  numero_reserva VARCHAR(255),
  tipo_urgente_normal VARCHAR(255),
  comision DECIMAL(18,4),
  cliente VARCHAR(255),
  proveedor VARCHAR(255),
  piezas VARCHAR(255),
  tipo_de_contenedor VARCHAR(255),
  peso DECIMAL(18,4),
  volumen DECIMAL(18,4),
  tipo_transporte VARCHAR(255),
  tipo_import_export VARCHAR(255),
  fechas_estimadas_de_arribo DATETIME,
  fechas_estimadas_de_embarque DATETIME,
  numero_de_cotizacion VARCHAR(255),
  estado VARCHAR(255),
  paisOrigen VARCHAR(255),
  puertoOrigen VARCHAR(255),
  paisDestino VARCHAR(255),
  puertoDestino VARCHAR(255),
  codigo_incoterms VARCHAR(255),
  ruc_cliente VARCHAR(255),
  usuarioCreacion VARCHAR(255),
  fecha_creacion_reserva DATETIME,
  numero_pedido VARCHAR(255),
  nombre_agente_carga VARCHAR(255),
  nombre_agente_destino VARCHAR(255),
  categoriaValraria_reserva VARCHAR(255),
  customer_service VARCHAR(255),
  agilidad VARCHAR(255),
  comunicacion VARCHAR(255),
  resolucion VARCHAR(255),
  anulado INT NOT NULL DEFAULT 0,
  fecha_anulacion DATETIME,
  UNIQUE KEY (guid)
)//

CREATE OR REPLACE PROCEDURE pa_ireplica_magayadobr_reserva(IN p_e_guid VARCHAR(255), IN p_e_numero_reserva VARCHAR(255), IN p_e_tipo_urgente_normal VARCHAR(255), IN p_e_comision DECIMAL(18,4), IN p_e_cliente VARCHAR(255), IN p_e_proveedor VARCHAR(255), IN p_e_piezas VARCHAR(255), IN p_e_tipo_de_contenedor VARCHAR(255), IN p_e_peso DECIMAL(18,4), IN p_e_volumen DECIMAL(18,4), IN p_e_tipo_transporte VARCHAR(255), IN p_e_tipo_import_export VARCHAR(255), IN p_e_fechas_estimadas_de_arribo DATETIME, IN p_e_fechas_estimadas_de_embarque DATETIME, IN p_e_numero_de_cotizacion VARCHAR(255), IN p_e_estado VARCHAR(255), IN p_e_paisOrigen VARCHAR(255), IN p_e_puertoOrigen VARCHAR(255), IN p_e_paisDestino VARCHAR(255), IN p_e_puertoDestino VARCHAR(255), IN p_e_codigo_incoterms VARCHAR(255), IN p_e_ruc_cliente VARCHAR(255), IN p_e_usuarioCreacion VARCHAR(255), IN p_e_fecha_creacion_reserva DATETIME, IN p_e_numero_pedido VARCHAR(255), IN p_e_nombre_agente_carga VARCHAR(255), IN p_e_nombre_agente_destino VARCHAR(255), IN p_e_categoriaValraria_reserva VARCHAR(255), IN p_e_customer_service VARCHAR(255), IN p_e_agilidad VARCHAR(255), IN p_e_comunicacion VARCHAR(255), IN p_e_resolucion VARCHAR(255))
BEGIN
  IF p_e_guid IS NULL OR p_e_guid = '' THEN
    SELECT '', 1, 'GUID requerido';
  ELSE
    INSERT INTO reserva (guid, numero_reserva, tipo_urgente_normal, comision, cliente, proveedor, piezas, tipo_de_contenedor, peso, volumen, tipo_transporte, tipo_import_export, fechas_estimadas_de_arribo, fechas_estimadas_de_embarque, numero_de_cotizacion, estado, paisOrigen, puertoOrigen, paisDestino, puertoDestino, codigo_incoterms, ruc_cliente, usuarioCreacion, fecha_creacion_reserva, numero_pedido, nombre_agente_carga, nombre_agente_destino, categoriaValraria_reserva, customer_service, agilidad, comunicacion, resolucion) VALUES (p_e_guid, p_e_numero_reserva, p_e_tipo_urgente_normal, p_e_comision, p_e_cliente, p_e_proveedor, p_e_piezas, p_e_tipo_de_contenedor, p_e_peso, p_e_volumen, p_e_tipo_transporte, p_e_tipo_import_export, p_e_fechas_estimadas_de_arribo, p_e_fechas_estimadas_de_embarque, p_e_numero_de_cotizacion, p_e_estado, p_e_paisOrigen, p_e_puertoOrigen, p_e_paisDestino, p_e_puertoDestino, p_e_codigo_incoterms, p_e_ruc_cliente, p_e_usuarioCreacion, p_e_fecha_creacion_reserva, p_e_numero_pedido, p_e_nombre_agente_carga, p_e_nombre_agente_destino, p_e_categoriaValraria_reserva, p_e_customer_service, p_e_agilidad, p_e_comunicacion, p_e_resolucion)
      ON DUPLICATE KEY UPDATE numero_reserva = VALUES(numero_reserva), tipo_urgente_normal = VALUES(tipo_urgente_normal), comision = VALUES(comision), cliente = VALUES(cliente), proveedor = VALUES(proveedor), piezas = VALUES(piezas), tipo_de_contenedor = VALUES(tipo_de_contenedor), peso = VALUES(peso), volumen = VALUES(volumen), tipo_transporte = VALUES(tipo_transporte), tipo_import_export = VALUES(tipo_import_export), fechas_estimadas_de_arribo = VALUES(fechas_estimadas_de_arribo), fechas_estimadas_de_embarque = VALUES(fechas_estimadas_de_embarque), numero_de_cotizacion = VALUES(numero_de_cotizacion), estado = VALUES(estado), paisOrigen = VALUES(paisOrigen), puertoOrigen = VALUES(puertoOrigen), paisDestino = VALUES(paisDestino), puertoDestino = VALUES(puertoDestino), codigo_incoterms = VALUES(codigo_incoterms), ruc_cliente = VALUES(ruc_cliente), usuarioCreacion = VALUES(usuarioCreacion), fecha_creacion_reserva = VALUES(fecha_creacion_reserva), numero_pedido = VALUES(numero_pedido), nombre_agente_carga = VALUES(nombre_agente_carga), nombre_agente_destino = VALUES(nombre_agente_destino), categoriaValraria_reserva = VALUES(categoriaValraria_reserva), customer_service = VALUES(customer_service), agilidad = VALUES(agilidad), comunicacion = VALUES(comunicacion), resolucion = VALUES(resolucion);
    SELECT numero_reserva, 0, 'Reserva guardada' FROM reserva WHERE guid = p_e_guid;
  END IF;
END//

CREATE TABLE IF NOT EXISTS evento_reserva (
  id INT AUTO_INCREMENT PRIMARY KEY,
  id_reserva VARCHAR(255),
  fecha DATETIME,
  nombre VARCHAR(255),
  incluye_tracking VARCHAR(255),
  detalle VARCHAR(255)
)//

CREATE OR REPLACE PROCEDURE pa_ievento_magaya_dobr_reserva(IN p_e_id_reserva VARCHAR(255), IN p_e_fecha DATETIME, IN p_e_nombre VARCHAR(255), IN p_e_incluye_tracking VARCHAR(255), IN p_e_detalle VARCHAR(255))
BEGIN
  IF p_e_id_reserva IS NULL OR p_e_id_reserva = '' THEN
    SELECT '', 1, 'Número de reserva requerido';
  ELSE
    INSERT INTO evento_reserva (id_reserva, fecha, nombre, incluye_tracking, detalle) VALUES (p_e_id_reserva, p_e_fecha, p_e_nombre, p_e_incluye_tracking, p_e_detalle);
    SELECT p_e_id_reserva, 0, 'Guardado';
  END IF;
END//

CREATE OR REPLACE PROCEDURE SIS_REPLICACION_MAGAYA_WELNOFEN_ELIMINAR_COSTOS(IN p_id_tramite VARCHAR(255))
BEGIN
  DELETE FROM costo WHERE id_tramite = p_id_tramite;
END//

CREATE OR REPLACE PROCEDURE SIS_REPLICACION_MAGAYA_WELNOFEN_CREAR_BITACORA(IN p_id_tramite VARCHAR(255), IN p_numero_magaya VARCHAR(255), IN p_guid_magaya VARCHAR(255), IN p_mensaje_exito VARCHAR(1000), IN p_bit_error INT, IN p_numero_error INT, IN p_mensaje_error VARCHAR(1000))
BEGIN
  INSERT INTO bitacora (id_tramite, numero_magaya, guid_magaya, mensaje_exito, bit_error, numero_error, mensaje_error)
  VALUES (p_id_tramite, p_numero_magaya, p_guid_magaya, p_mensaje_exito, p_bit_error, p_numero_error, p_mensaje_error);
END//

CREATE OR REPLACE PROCEDURE SIS_REPLICACION_MAGAYA_WELNOFEN_ANULAR_TRAMITE(IN p_guid_magaya VARCHAR(255), IN p_fecha DATETIME)
BEGIN
  IF NOT EXISTS (SELECT 1 FROM tramite WHERE guid_magaya = p_guid_magaya) THEN
    SELECT 1, CONCAT('No existe el trámite ', IFNULL(p_guid_magaya, '')), '';
  ELSE
    UPDATE tramite SET anulado = 1, fecha_anulacion = p_fecha WHERE guid_magaya = p_guid_magaya;
    SELECT 0, 'Trámite anulado', CAST(id AS CHAR) FROM tramite WHERE guid_magaya = p_guid_magaya;
  END IF;
END//

CREATE OR REPLACE PROCEDURE SIS_REPLICACION_MAGAYA_WELNOFEN_ANULAR_COTIZACION(IN p_guid_magaya VARCHAR(255), IN p_fecha DATETIME)
BEGIN
  IF NOT EXISTS (SELECT 1 FROM cotizacion WHERE guid_magaya = p_guid_magaya) THEN
    SELECT 1, CONCAT('No existe la cotización ', IFNULL(p_guid_magaya, '')), '';
  ELSE
    UPDATE cotizacion SET anulado = 1, fecha_anulacion = p_fecha WHERE guid_magaya = p_guid_magaya;
    SELECT 0, 'Cotización anulada', CAST(id AS CHAR) FROM cotizacion WHERE guid_magaya = p_guid_magaya;
  END IF;
END//

CREATE OR REPLACE PROCEDURE SIS_REPLICACION_MAGAYA_WELNOFEN_ANULAR_RESERVA(IN p_guid_magaya VARCHAR(255), IN p_fecha DATETIME)
BEGIN
  IF NOT EXISTS (SELECT 1 FROM reserva WHERE guid = p_guid_magaya) THEN
    SELECT 1, CONCAT('No existe la reserva ', IFNULL(p_guid_magaya, '')), '';
  ELSE
    UPDATE reserva SET anulado = 1, fecha_anulacion = p_fecha WHERE guid = p_guid_magaya;
    SELECT 0, 'Reserva anulada', IFNULL(numero_reserva, '') FROM reserva WHERE guid = p_guid_magaya;
  END IF;
END//

CREATE OR REPLACE PROCEDURE SIS_REPLICACION_MAGAYA_WELNOFEN_ACTUALIZAR_ESTATUS_COTIZACION(IN p_guid_magaya VARCHAR(255), IN p_estado VARCHAR(255))
BEGIN
  IF NOT EXISTS (SELECT 1 FROM cotizacion WHERE guid_magaya = p_guid_magaya) THEN
    SELECT 1, CONCAT('No existe la cotización ', IFNULL(p_guid_magaya, ''));
  ELSE
    UPDATE cotizacion SET estado = p_estado WHERE guid_magaya = p_guid_magaya;
    SELECT 0, 'Estatus actualizado';
  END IF;
END//

CREATE OR REPLACE PROCEDURE SIS_REPLICACION_MAGAYA_WELNOFEN_ACTUALIZAR_ESTATUS_RESERVA(IN p_guid_magaya VARCHAR(255), IN p_estado VARCHAR(255))
BEGIN
  IF NOT EXISTS (SELECT 1 FROM reserva WHERE guid = p_guid_magaya) THEN
    SELECT 1, CONCAT('No existe la reserva ', IFNULL(p_guid_magaya, ''));
  ELSE
    UPDATE reserva SET estado = p_estado WHERE guid = p_guid_magaya;
    SELECT 0, 'Estatus actualizado';
  END IF;
END//

-- Quotations and bookings whose status is not yet final: none, open or in process.
CREATE OR REPLACE PROCEDURE SIS_REPLICACION_MAGAYA_WELNOFEN_COTIZACION_ESTATUS_BD()
BEGIN
  SELECT 0, 'Cotización por revisar', guid_magaya FROM cotizacion
  WHERE anulado = 0 AND (estado IS NULL OR estado IN ('', 'Open'));
END//

CREATE OR REPLACE PROCEDURE SIS_REPLICACION_MAGAYA_WELNOFEN_RESERVACION_ESTATUS_BD()
BEGIN
  SELECT 0, 'Reserva por revisar', guid FROM reserva
  WHERE anulado = 0 AND (estado IS NULL OR estado IN ('', 'Open', 'Abierto', 'InProcess'));
END//

CREATE OR REPLACE PROCEDURE fn_creplica_magayadobr_reserva_clientetyt_por_ruc(IN p_e_ruc_cliente VARCHAR(20))
BEGIN
  IF NOT EXISTS (SELECT 1 FROM cliente WHERE ruc = p_e_ruc_cliente) THEN
    SELECT 1, CONCAT('No existe el cliente con RUC ', IFNULL(p_e_ruc_cliente, '')), '';
  ELSE
    SELECT 0, 'Cliente encontrado', id FROM cliente WHERE ruc = p_e_ruc_cliente;
  END IF;
END//

CREATE OR REPLACE PROCEDURE RESERVA_TOLEPU_CREATE_TRAMITE_PA(IN p_e_guid VARCHAR(255), IN p_e_clienteid VARCHAR(20), IN p_e_userCode VARCHAR(50), IN p_e_SucursalID VARCHAR(10), IN p_e_PCID VARCHAR(50))
BEGIN
  IF NOT EXISTS (SELECT 1 FROM reserva WHERE guid = p_e_guid) THEN
    SELECT '', CONCAT('No existe la reserva ', IFNULL(p_e_guid, '')), 1;
  ELSE
    INSERT INTO tramite_seguro (guid_reserva, id_cliente, usuario, sucursal, id_pc)
    VALUES (p_e_guid, p_e_clienteid, p_e_userCode, p_e_SucursalID, p_e_PCID);
    SELECT CAST(LAST_INSERT_ID() AS CHAR), 'Trámite de seguro creado', 0;
  END IF;
END//

DELIMITER ;
