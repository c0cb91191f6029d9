-- FentaTec main data (SAA.mdb) as plain SQL. The build runs it through sqlite3 into SAA.mdb beside the exe
-- when that file is missing: the OleDb stand-in (stubs/OleDb) opens the .mdb files as SQLite databases.
-- Text columns compare without regard to case, as Jet's do; money and quantities are DECIMAL; IDs the
-- program never writes but sorts on are autoincrement keys; images are blobs.

CREATE TABLE ADBDATA (ID TEXT COLLATE NOCASE, Version TEXT COLLATE NOCASE);
CREATE TABLE CFIDCONFI (IDAUTO TEXT COLLATE NOCASE, CFIDFolios TEXT COLLATE NOCASE,
  SendEmail TEXT COLLATE NOCASE, ReciveEmail TEXT COLLATE NOCASE, EmailAdress TEXT COLLATE NOCASE,
  RFCEmisor TEXT COLLATE NOCASE, CuentaEmisor TEXT COLLATE NOCASE, PasswordEmisor TEXT COLLATE NOCASE,
  NombreEMP TEXT COLLATE NOCASE, CPEMP TEXT COLLATE NOCASE, PaisEMP TEXT COLLATE NOCASE,
  EstadoEMP TEXT COLLATE NOCASE, MunicipioEMP TEXT COLLATE NOCASE, ColoniaEMP TEXT COLLATE NOCASE,
  NoIntEMP TEXT COLLATE NOCASE, NoExtEMP TEXT COLLATE NOCASE, CalleEMP TEXT COLLATE NOCASE,
  PathCertificado TEXT COLLATE NOCASE, PathKEY TEXT COLLATE NOCASE, PassSAT TEXT COLLATE NOCASE,
  SerieA TEXT COLLATE NOCASE, FolioA TEXT COLLATE NOCASE, RegimenA TEXT COLLATE NOCASE,
  ID_Cliente TEXT COLLATE NOCASE, PassPFX TEXT COLLATE NOCASE, PathGuardarArchivos TEXT COLLATE NOCASE,
  PathPFX TEXT COLLATE NOCASE);
CREATE TABLE CFIDFACTURAS (AUTOID INTEGER PRIMARY KEY AUTOINCREMENT, IDFacturaCE TEXT COLLATE NOCASE,
  SerieCFID TEXT COLLATE NOCASE, FolioCFID TEXT COLLATE NOCASE, FechaCFID TEXT COLLATE NOCASE,
  LeyendaImpresaCFID TEXT COLLATE NOCASE, XMLCFID TEXT COLLATE NOCASE, VersionTimbradoCFID TEXT COLLATE NOCASE,
  UUID TEXT COLLATE NOCASE, FechaTimbradoCFID TEXT COLLATE NOCASE, SelloCFID TEXT COLLATE NOCASE,
  NumCertSATCFID TEXT COLLATE NOCASE, SelloSATCFID TEXT COLLATE NOCASE,
  CadenaOriginalTimbreCFID TEXT COLLATE NOCASE, CanceladaCFID TEXT COLLATE NOCASE, NamePDF TEXT COLLATE NOCASE,
  NameXML TEXT COLLATE NOCASE, CodigoQR BLOB, NumCertCFID TEXT COLLATE NOCASE,
  AcuseCancelacionCFID TEXT COLLATE NOCASE);
CREATE TABLE t_abonos (Caja TEXT COLLATE NOCASE, IDventa TEXT COLLATE NOCASE, IDRem TEXT COLLATE NOCASE,
  IDFact TEXT COLLATE NOCASE, Abono DECIMAL, Fecha TEXT COLLATE NOCASE);
CREATE TABLE t_apartadosAbonos (AutoID INTEGER PRIMARY KEY AUTOINCREMENT, caja TEXT COLLATE NOCASE,
  IDApartado TEXT COLLATE NOCASE, Abono DECIMAL, Fecha TEXT COLLATE NOCASE, Cajero TEXT COLLATE NOCASE,
  CorteX TEXT COLLATE NOCASE, Cancelada TEXT COLLATE NOCASE, MontoSeparado INTEGER, IDComi INTEGER);
CREATE TABLE t_apartadosDetalle (Caja TEXT COLLATE NOCASE, IDApartado TEXT COLLATE NOCASE,
  Fecha TEXT COLLATE NOCASE, IDVentaApartado TEXT COLLATE NOCASE, ClienteApartado TEXT COLLATE NOCASE,
  TelefonoApartado TEXT COLLATE NOCASE, ArticulosApartados DECIMAL, Abonado DECIMAL, Total DECIMAL,
  Saldada TEXT COLLATE NOCASE, IDSucursal TEXT COLLATE NOCASE, Descuentos DECIMAL, Subtotal DECIMAL,
  Impuesto DECIMAL, FechaVencimiento TEXT COLLATE NOCASE, Cancelada TEXT COLLATE NOCASE,
  IDCorte_Inicial TEXT COLLATE NOCASE, Cajero TEXT COLLATE NOCASE);
CREATE TABLE t_apartadosREG (Caja TEXT COLLATE NOCASE, ID TEXT COLLATE NOCASE, codigoart TEXT COLLATE NOCASE,
  tipo TEXT COLLATE NOCASE, cantidad DECIMAL, precio DECIMAL, subtotal DECIMAL, descuento DECIMAL,
  subdescuento DECIMAL, iva TEXT COLLATE NOCASE, neto DECIMAL, descliente TEXT COLLATE NOCASE,
  desglobal TEXT COLLATE NOCASE, Cancelada TEXT COLLATE NOCASE, CorteX TEXT COLLATE NOCASE,
  IDVenta TEXT COLLATE NOCASE, Saldada TEXT COLLATE NOCASE);
CREATE TABLE t_bancos (ID TEXT COLLATE NOCASE, Banco TEXT COLLATE NOCASE, IDCheque TEXT COLLATE NOCASE,
  Moneda TEXT COLLATE NOCASE, Activo TEXT COLLATE NOCASE);
CREATE TABLE t_camionetasVR (IDCamioneta TEXT COLLATE NOCASE, NombreCamioneta TEXT COLLATE NOCASE,
  ConductorCamioneta TEXT COLLATE NOCASE, PlacaCamioneta TEXT COLLATE NOCASE, OpenInv TEXT COLLATE NOCASE);
CREATE TABLE t_categorias (ID INTEGER, nombre TEXT COLLATE NOCASE, ImagenWeb TEXT COLLATE NOCASE,
  IDMaster TEXT COLLATE NOCASE, WorkingName TEXT COLLATE NOCASE, DescripcionCat TEXT COLLATE NOCASE,
  CatActivoWeb TEXT COLLATE NOCASE, TipoCat INTEGER, ImagenCat BLOB);
CREATE TABLE t_clientes (IDMAT INTEGER PRIMARY KEY AUTOINCREMENT, ID TEXT COLLATE NOCASE,
  Nombre TEXT COLLATE NOCASE, Rfc TEXT COLLATE NOCASE, Colonia TEXT COLLATE NOCASE, CP TEXT COLLATE NOCASE,
  Ciudad TEXT COLLATE NOCASE, Estado TEXT COLLATE NOCASE, Pais TEXT COLLATE NOCASE,
  Contacto TEXT COLLATE NOCASE, Telefono TEXT COLLATE NOCASE, Email TEXT COLLATE NOCASE,
  Fax TEXT COLLATE NOCASE, NDescuento TEXT COLLATE NOCASE, LimiteCredito DECIMAL, Balance DECIMAL,
  Terminos TEXT COLLATE NOCASE, activo TEXT COLLATE NOCASE, NombreComercial TEXT COLLATE NOCASE,
  Calle TEXT COLLATE NOCASE, NoExterior TEXT COLLATE NOCASE, NoInterior TEXT COLLATE NOCASE,
  Referencia TEXT COLLATE NOCASE, NumCuentaCliente TEXT COLLATE NOCASE, IDTERMINAL TEXT COLLATE NOCASE,
  Direccion TEXT COLLATE NOCASE);
CREATE TABLE t_COMIREP (IDCOMIS TEXT COLLATE NOCASE, CodArti TEXT COLLATE NOCASE, Cantidad DECIMAL);
CREATE TABLE t_comisionistas (IDCOM INTEGER, Nombre TEXT COLLATE NOCASE, Comision DECIMAL);
CREATE TABLE t_cortex (Caja TEXT COLLATE NOCASE, NumCorteX TEXT COLLATE NOCASE, Fondo DECIMAL,
  InicioFecha TEXT COLLATE NOCASE, ConteoCajero DECIMAL, ConteoEfectivo DECIMAL, Diferencia DECIMAL,
  FinalFecha TEXT COLLATE NOCASE, FinalFecha2 TEXT COLLATE NOCASE);
CREATE TABLE t_corteXDetalle (Maquina TEXT COLLATE NOCASE, ID TEXT COLLATE NOCASE, Cantidad DECIMAL,
  Codigo TEXT COLLATE NOCASE);
CREATE TABLE t_corteZDetalle (Maquina TEXT COLLATE NOCASE, ID TEXT COLLATE NOCASE, Cantidad DECIMAL,
  Codigo TEXT COLLATE NOCASE);
CREATE TABLE t_creditoDetalle (IDAUTO INTEGER PRIMARY KEY AUTOINCREMENT, Caja TEXT COLLATE NOCASE,
  IDcliente TEXT COLLATE NOCASE, IDRem TEXT COLLATE NOCASE, Monto DECIMAL, fecha TEXT COLLATE NOCASE,
  estado TEXT COLLATE NOCASE, ventatip TEXT COLLATE NOCASE, cancelada TEXT COLLATE NOCASE, Abonos DECIMAL,
  IDFact TEXT COLLATE NOCASE, IDventa TEXT COLLATE NOCASE);
CREATE TABLE t_embarquesCamioneta (Caja TEXT COLLATE NOCASE, ID TEXT COLLATE NOCASE,
  Codigo TEXT COLLATE NOCASE, Cantidad_Embarcada TEXT COLLATE NOCASE, Cantidad_Recibida TEXT COLLATE NOCASE);
CREATE TABLE t_embarquesCamioneta_detalle (Caja TEXT COLLATE NOCASE, ID TEXT COLLATE NOCASE,
  Embarco TEXT COLLATE NOCASE, Fecha_Salida TEXT COLLATE NOCASE, Verificado TEXT COLLATE NOCASE,
  IDCamionetaE TEXT COLLATE NOCASE, NombreCamioneta TEXT COLLATE NOCASE, Fecha_Entrada TEXT COLLATE NOCASE,
  Recibio TEXT COLLATE NOCASE);
CREATE TABLE t_embarquesCamionetaTEMP (Caja TEXT COLLATE NOCASE, ID TEXT COLLATE NOCASE,
  Codigo TEXT COLLATE NOCASE, Cantidad_Embarcada TEXT COLLATE NOCASE, Cantidad_Recibida TEXT COLLATE NOCASE);
CREATE TABLE t_embarquesTEMP (ID TEXT COLLATE NOCASE, Caja TEXT COLLATE NOCASE);
CREATE TABLE t_empresa (ID TEXT COLLATE NOCASE, ciudad TEXT COLLATE NOCASE, Colonia TEXT COLLATE NOCASE,
  ComDebito TEXT COLLATE NOCASE, comisionistas TEXT COLLATE NOCASE, ComTCredito TEXT COLLATE NOCASE,
  cp TEXT COLLATE NOCASE, Direccion TEXT COLLATE NOCASE, estado TEXT COLLATE NOCASE, IMAGEN BLOB,
  moneporc TEXT COLLATE NOCASE, Nombre TEXT COLLATE NOCASE, RFC TEXT COLLATE NOCASE, Tel TEXT COLLATE NOCASE,
  terminal DECIMAL);
CREATE TABLE t_graficas (ID TEXT COLLATE NOCASE, MONEDA TEXT COLLATE NOCASE, P1 TEXT COLLATE NOCASE,
  P2 TEXT COLLATE NOCASE, P3 TEXT COLLATE NOCASE, P4 TEXT COLLATE NOCASE, P5 TEXT COLLATE NOCASE,
  P6 TEXT COLLATE NOCASE, P7 TEXT COLLATE NOCASE, P8 TEXT COLLATE NOCASE, P9 TEXT COLLATE NOCASE,
  P10 TEXT COLLATE NOCASE, P11 TEXT COLLATE NOCASE, P12 TEXT COLLATE NOCASE, SUMACOMPRAS DECIMAL,
  SUMAVENTAS DECIMAL);
CREATE TABLE t_graficas1 (ID INTEGER, COMPRAS DECIMAL, VENTAS DECIMAL);
CREATE TABLE t_ids (ID TEXT COLLATE NOCASE, Num INTEGER);
CREATE TABLE t_impuestos (IDMOV INTEGER PRIMARY KEY AUTOINCREMENT, Impuesto DECIMAL);
CREATE TABLE t_invFisicoDetalle (IDMAT INTEGER PRIMARY KEY AUTOINCREMENT, ID TEXT COLLATE NOCASE,
  Usuario TEXT COLLATE NOCASE, Actualizado TEXT COLLATE NOCASE, Cancelado TEXT COLLATE NOCASE,
  FechaActualizado TEXT COLLATE NOCASE, Fechainicio TEXT COLLATE NOCASE, Fechatermino TEXT COLLATE NOCASE,
  IDSucursal TEXT COLLATE NOCASE, NombreSucursal TEXT COLLATE NOCASE, TipoInv TEXT COLLATE NOCASE,
  Verificado TEXT COLLATE NOCASE);
CREATE TABLE t_invFisicoREG (ID TEXT COLLATE NOCASE, Cantidad DECIMAL, Codigo TEXT COLLATE NOCASE,
  IDsucursal TEXT COLLATE NOCASE, StockActual DECIMAL);
CREATE TABLE t_invFisicoREGTEMP (ID TEXT COLLATE NOCASE, Cantidad TEXT COLLATE NOCASE,
  Codigo TEXT COLLATE NOCASE, IDSucursal TEXT COLLATE NOCASE, StockActual TEXT COLLATE NOCASE);
CREATE TABLE t_LICENCIAS (ID INTEGER PRIMARY KEY AUTOINCREMENT, Fecha TEXT COLLATE NOCASE,
  Software TEXT COLLATE NOCASE, Referencia TEXT COLLATE NOCASE, Contacto TEXT COLLATE NOCASE,
  CodigoSistema TEXT COLLATE NOCASE, CodigoLiberacion TEXT COLLATE NOCASE,
  LicenciaGarantia TEXT COLLATE NOCASE, Email TEXT COLLATE NOCASE);
CREATE TABLE t_maquinas (NumMaquina TEXT COLLATE NOCASE, idticket INTEGER, idremisiones INTEGER,
  idnotacredito INTEGER, ImpresoraPOS TEXT COLLATE NOCASE, ImpresoraEtiqueta TEXT COLLATE NOCASE,
  ImpresoraLaser TEXT COLLATE NOCASE, ImpresoraCrede TEXT COLLATE NOCASE, Nombre TEXT COLLATE NOCASE,
  Sucursal TEXT COLLATE NOCASE, CorteX INTEGER, IDcamionetasEMB TEXT COLLATE NOCASE, IDApartados INTEGER,
  Lastuser TEXT COLLATE NOCASE, Ligada TEXT COLLATE NOCASE, Terminal INTEGER);
CREATE TABLE t_medidas (IDMOV INTEGER PRIMARY KEY AUTOINCREMENT, Medida TEXT COLLATE NOCASE);
CREATE TABLE t_monedero (Codigo TEXT COLLATE NOCASE, Nombre TEXT COLLATE NOCASE, Telefono TEXT COLLATE NOCASE,
  Saldo DECIMAL, SaldoAcu DECIMAL, SaldoAbo DECIMAL, RegistradaPor TEXT COLLATE NOCASE,
  Activa TEXT COLLATE NOCASE, FechaRegistrada TEXT COLLATE NOCASE);
CREATE TABLE t_monederoFIJO (IDMOV INTEGER PRIMARY KEY AUTOINCREMENT, Caja TEXT COLLATE NOCASE,
  Codigo TEXT COLLATE NOCASE, Nombre TEXT COLLATE NOCASE, Cajero TEXT COLLATE NOCASE,
  Fecha TEXT COLLATE NOCASE, Monto DECIMAL, CORTEX TEXT COLLATE NOCASE);
CREATE TABLE t_notacredito (idauto INTEGER PRIMARY KEY AUTOINCREMENT, Caja TEXT COLLATE NOCASE,
  ID TEXT COLLATE NOCASE, NomCli TEXT COLLATE NOCASE, Cantidad DECIMAL, Fecha TEXT COLLATE NOCASE,
  Concepto TEXT COLLATE NOCASE, Observaciones TEXT COLLATE NOCASE, Estado TEXT COLLATE NOCASE);
CREATE TABLE t_notacreditoprov (Caja TEXT COLLATE NOCASE, ID TEXT COLLATE NOCASE, IDProv TEXT COLLATE NOCASE,
  NomProv TEXT COLLATE NOCASE, CantUtilizada DECIMAL, CantTotal DECIMAL, Fecha TEXT COLLATE NOCASE,
  Concepto TEXT COLLATE NOCASE, Observaciones TEXT COLLATE NOCASE, Estado TEXT COLLATE NOCASE,
  MonedaPago TEXT COLLATE NOCASE);
CREATE TABLE t_notacreditoprovDETALLE (Caja TEXT COLLATE NOCASE, ID TEXT COLLATE NOCASE,
  IDOrdenCompra TEXT COLLATE NOCASE, Monto DECIMAL, TipoCambio TEXT COLLATE NOCASE, Estado TEXT COLLATE NOCASE);
CREATE TABLE t_OCDetalle (IDAUTO INTEGER PRIMARY KEY AUTOINCREMENT, Caja TEXT COLLATE NOCASE,
  ID TEXT COLLATE NOCASE, IDProv TEXT COLLATE NOCASE, Usuario TEXT COLLATE NOCASE,
  IDSucursal TEXT COLLATE NOCASE, Observaciones TEXT COLLATE NOCASE, FechaCompra TEXT COLLATE NOCASE,
  CantArticulos DECIMAL, Subtotal DECIMAL, Impuesto DECIMAL, Neto DECIMAL, Monedapago TEXT COLLATE NOCASE,
  Mercrecibida TEXT COLLATE NOCASE, Pagada TEXT COLLATE NOCASE, Cancelada TEXT COLLATE NOCASE,
  ventaletra TEXT COLLATE NOCASE, GYO TEXT COLLATE NOCASE, Cheque DECIMAL, Creditoprov DECIMAL,
  Descuentos DECIMAL, Efectivo DECIMAL, FormaPago TEXT COLLATE NOCASE, Gramos DECIMAL, NCMonto DECIMAL,
  NotaCredito TEXT COLLATE NOCASE, NumAutoriza TEXT COLLATE NOCASE, NumTarjCredito TEXT COLLATE NOCASE,
  Poliza TEXT COLLATE NOCASE, Referencia TEXT COLLATE NOCASE, Tcredito DECIMAL,
  UsoNcredito TEXT COLLATE NOCASE);
CREATE TABLE t_OCREG (Caja TEXT COLLATE NOCASE, ID TEXT COLLATE NOCASE, codigoart TEXT COLLATE NOCASE,
  tipo TEXT COLLATE NOCASE, cantidad DECIMAL, precio DECIMAL, subtotal DECIMAL, descuento DECIMAL,
  subdescuento DECIMAL, iva TEXT COLLATE NOCASE, neto DECIMAL, descliente TEXT COLLATE NOCASE,
  desglobal TEXT COLLATE NOCASE, cancelada TEXT COLLATE NOCASE);
CREATE TABLE t_OCREGTemp (caja TEXT COLLATE NOCASE, ID TEXT COLLATE NOCASE, codigoart TEXT COLLATE NOCASE,
  cantidad TEXT COLLATE NOCASE, subtotal DECIMAL, iva TEXT COLLATE NOCASE, neto DECIMAL,
  cancelada TEXT COLLATE NOCASE, descliente TEXT COLLATE NOCASE, descuento DECIMAL,
  desglobal TEXT COLLATE NOCASE, precio DECIMAL, subdescuento DECIMAL, Tipo TEXT COLLATE NOCASE);
CREATE TABLE t_polizas (IDAUTO INTEGER PRIMARY KEY AUTOINCREMENT, PolizaNum TEXT COLLATE NOCASE,
  IDOC TEXT COLLATE NOCASE, ChequeNum TEXT COLLATE NOCASE, Chequebanco TEXT COLLATE NOCASE,
  Afavor TEXT COLLATE NOCASE, TipoMoneda TEXT COLLATE NOCASE, Fechahecho TEXT COLLATE NOCASE,
  Fechavence TEXT COLLATE NOCASE, Monto DECIMAL, Letra TEXT COLLATE NOCASE, RealizadoPor TEXT COLLATE NOCASE,
  Concepto TEXT COLLATE NOCASE, Observaciones TEXT COLLATE NOCASE, cancelada TEXT COLLATE NOCASE,
  rebotado TEXT COLLATE NOCASE, cobrado TEXT COLLATE NOCASE);
CREATE TABLE t_productos (codigo TEXT COLLATE NOCASE, Descripcion TEXT COLLATE NOCASE,
  Tipo TEXT COLLATE NOCASE, categoria TEXT COLLATE NOCASE, Medida TEXT COLLATE NOCASE,
  costo DECIMAL, pre_venta DECIMAL, pre_ventaDOLLAR DECIMAL, impuesto DECIMAL, comision DECIMAL,
  proveedor TEXT COLLATE NOCASE, punto_reorden TEXT COLLATE NOCASE, activo TEXT COLLATE NOCASE, IMAGEN BLOB,
  ActivoWeb TEXT COLLATE NOCASE, PrecioMayoreo TEXT COLLATE NOCASE, DescripcionWeb TEXT COLLATE NOCASE,
  PrecioOfertaWeb TEXT COLLATE NOCASE, OfertaWeb TEXT COLLATE NOCASE, ImagenChica TEXT COLLATE NOCASE,
  ImagenGrande TEXT COLLATE NOCASE, ImagenAmpliada TEXT COLLATE NOCASE, NombreProducto TEXT COLLATE NOCASE,
  CatalogoWeb TEXT COLLATE NOCASE, DescargaWeb TEXT COLLATE NOCASE, suc1 DECIMAL, suc2 DECIMAL, suc3 DECIMAL,
  suc4 DECIMAL, suc5 DECIMAL, suc6 DECIMAL, suc7 DECIMAL, suc8 DECIMAL, suc9 DECIMAL, suc10 DECIMAL);
CREATE TABLE t_productosLINK (CodigoMaster TEXT COLLATE NOCASE, CodigoLINK TEXT COLLATE NOCASE,
  CantidadLINK DECIMAL);
CREATE TABLE t_proveedores (ID TEXT COLLATE NOCASE, Nombre TEXT COLLATE NOCASE, Rfc TEXT COLLATE NOCASE,
  Direccion TEXT COLLATE NOCASE, Colonia TEXT COLLATE NOCASE, CP TEXT COLLATE NOCASE,
  Ciudad TEXT COLLATE NOCASE, Estado TEXT COLLATE NOCASE, Pais TEXT COLLATE NOCASE,
  Contacto TEXT COLLATE NOCASE, Telefono TEXT COLLATE NOCASE, Email TEXT COLLATE NOCASE,
  Fax TEXT COLLATE NOCASE, Credito DECIMAL, Balance DECIMAL, Terminos TEXT COLLATE NOCASE,
  NDescuento TEXT COLLATE NOCASE, Activo TEXT COLLATE NOCASE);
CREATE TABLE t_regiones (IDMOV INTEGER PRIMARY KEY AUTOINCREMENT, ID TEXT COLLATE NOCASE,
  Region TEXT COLLATE NOCASE);
CREATE TABLE t_Rep1_0 (Fecha TEXT COLLATE NOCASE, Total DECIMAL);
CREATE TABLE t_Rep1_1 (Fecha TEXT COLLATE NOCASE, Subtotales DECIMAL, Impuestos DECIMAL, Totales DECIMAL);
CREATE TABLE t_Rep2_0 (Codigo TEXT COLLATE NOCASE, Vendidos DECIMAL);
CREATE TABLE t_Rep2_1 (FechaIn TEXT COLLATE NOCASE, FechaFin TEXT COLLATE NOCASE, Sucursal TEXT COLLATE NOCASE);
CREATE TABLE t_RepDif (Maquina TEXT COLLATE NOCASE, Codigo TEXT COLLATE NOCASE, Cantidad DECIMAL,
  CostoProvTOT DECIMAL, CostoVentaTOT DECIMAL, DiferenciaTOT DECIMAL);
CREATE TABLE t_sucursales (IDMAT INTEGER PRIMARY KEY AUTOINCREMENT, ID TEXT COLLATE NOCASE,
  activo TEXT COLLATE NOCASE, email TEXT COLLATE NOCASE, Encargado TEXT COLLATE NOCASE, Idinventario DECIMAL,
  Nombre TEXT COLLATE NOCASE, Telefono TEXT COLLATE NOCASE);
CREATE TABLE t_toparticulo (TOPCAJA TEXT COLLATE NOCASE, TOPCODIGO TEXT COLLATE NOCASE, TOPCONTEO DECIMAL);
CREATE TABLE t_user (Usuario TEXT COLLATE NOCASE, c1 TEXT COLLATE NOCASE, c2 TEXT COLLATE NOCASE,
  c3 TEXT COLLATE NOCASE, c4 TEXT COLLATE NOCASE, c5 TEXT COLLATE NOCASE, c6 TEXT COLLATE NOCASE,
  c7 TEXT COLLATE NOCASE, c8 TEXT COLLATE NOCASE, c9 TEXT COLLATE NOCASE, c10 TEXT COLLATE NOCASE,
  c11 TEXT COLLATE NOCASE, c12 TEXT COLLATE NOCASE, c13 TEXT COLLATE NOCASE, c14 TEXT COLLATE NOCASE,
  c15 TEXT COLLATE NOCASE, ConexionSSL TEXT COLLATE NOCASE, Contra TEXT COLLATE NOCASE,
  Email TEXT COLLATE NOCASE, EnvioSMTP TEXT COLLATE NOCASE, Nombre TEXT COLLATE NOCASE,
  PassSMTP TEXT COLLATE NOCASE, PuertoSMTP TEXT COLLATE NOCASE, ServSMTP TEXT COLLATE NOCASE);
CREATE TABLE t_ventasCOTDetalle (IDMOV INTEGER PRIMARY KEY AUTOINCREMENT, Caja TEXT COLLATE NOCASE,
  Cajero TEXT COLLATE NOCASE, ID TEXT COLLATE NOCASE, IDSucursal TEXT COLLATE NOCASE,
  Fechaventa TEXT COLLATE NOCASE, CantArticulos DECIMAL, Gramos DECIMAL, Descuentos DECIMAL, Subtotal DECIMAL,
  Impuesto DECIMAL, Neto DECIMAL, Monedapago TEXT COLLATE NOCASE, Cancelada TEXT COLLATE NOCASE,
  NombreCli TEXT COLLATE NOCASE, TelefonoCli TEXT COLLATE NOCASE, EmailCli TEXT COLLATE NOCASE,
  Garantia TEXT COLLATE NOCASE, ventaletra TEXT COLLATE NOCASE);
CREATE TABLE t_ventasCOTREG (Caja TEXT COLLATE NOCASE, ID TEXT COLLATE NOCASE, CorteX TEXT COLLATE NOCASE,
  codigoart TEXT COLLATE NOCASE, Tipo TEXT COLLATE NOCASE, cantidad DECIMAL, precio DECIMAL, subtotal DECIMAL,
  descuento DECIMAL, subdescuento DECIMAL, iva TEXT COLLATE NOCASE, neto DECIMAL,
  descliente TEXT COLLATE NOCASE, desglobal TEXT COLLATE NOCASE, IDFact TEXT COLLATE NOCASE,
  IDRem TEXT COLLATE NOCASE);
CREATE TABLE t_ventasCOTTEMP (caja TEXT COLLATE NOCASE, IDRem TEXT COLLATE NOCASE, ID TEXT COLLATE NOCASE,
  CorteX TEXT COLLATE NOCASE, codigoart TEXT COLLATE NOCASE, Tipo TEXT COLLATE NOCASE, cantidad DECIMAL,
  precio DECIMAL, subtotal DECIMAL, descuento TEXT COLLATE NOCASE, subdescuento DECIMAL,
  iva TEXT COLLATE NOCASE, neto DECIMAL, descliente TEXT COLLATE NOCASE, desglobal TEXT COLLATE NOCASE,
  IDFact TEXT COLLATE NOCASE);
CREATE TABLE t_ventasDetalle (IDMOV INTEGER PRIMARY KEY AUTOINCREMENT, Caja TEXT COLLATE NOCASE,
  ID TEXT COLLATE NOCASE, IDRem TEXT COLLATE NOCASE, IDFact TEXT COLLATE NOCASE, Cajero TEXT COLLATE NOCASE,
  IDComi TEXT COLLATE NOCASE, CorteX TEXT COLLATE NOCASE, IDCliente TEXT COLLATE NOCASE,
  IDSucursal TEXT COLLATE NOCASE, IDMonedero TEXT COLLATE NOCASE, Fechaventa TEXT COLLATE NOCASE,
  CantArticulos DECIMAL, Gramos DECIMAL, Descuentos DECIMAL, Subtotal DECIMAL, Impuesto DECIMAL, Neto DECIMAL,
  FormaPago TEXT COLLATE NOCASE, MonedaPago TEXT COLLATE NOCASE, Efectivo DECIMAL, Tcredito DECIMAL,
  Creditocli DECIMAL, Transferencia DECIMAL, Cheque DECIMAL, Monedero DECIMAL, Cambio DECIMAL,
  TipoTarjeta TEXT COLLATE NOCASE, MonederoAcu TEXT COLLATE NOCASE, MonederoAbo TEXT COLLATE NOCASE,
  PuntosRegalo DECIMAL, IDPuntosregalo TEXT COLLATE NOCASE, NumtarjCredito TEXT COLLATE NOCASE,
  NumAutoriza TEXT COLLATE NOCASE, ComisionCobra DECIMAL, NumCheque TEXT COLLATE NOCASE,
  BancoCheque TEXT COLLATE NOCASE, CuentaCheque TEXT COLLATE NOCASE, TransferenciaCuenta TEXT COLLATE NOCASE,
  Pagada TEXT COLLATE NOCASE, Cancelada TEXT COLLATE NOCASE, Ticket TEXT COLLATE NOCASE,
  Remision TEXT COLLATE NOCASE, Facturada TEXT COLLATE NOCASE, RemIVA TEXT COLLATE NOCASE,
  FechaRem TEXT COLLATE NOCASE, FechaFact TEXT COLLATE NOCASE, NombreCli TEXT COLLATE NOCASE,
  RfcCli TEXT COLLATE NOCASE, DireccionCli TEXT COLLATE NOCASE, NumExtCli TEXT COLLATE NOCASE,
  NumIntCli TEXT COLLATE NOCASE, ReferenciaCli TEXT COLLATE NOCASE, ColoniaCli TEXT COLLATE NOCASE,
  CPCli TEXT COLLATE NOCASE, CiudadCli TEXT COLLATE NOCASE, EstadoCli TEXT COLLATE NOCASE,
  PaisCli TEXT COLLATE NOCASE, OCCli TEXT COLLATE NOCASE, Garantia TEXT COLLATE NOCASE,
  ventaletra TEXT COLLATE NOCASE, FacturadaCFID TEXT COLLATE NOCASE, FormaPagoCFID TEXT COLLATE NOCASE,
  TipoCambio TEXT COLLATE NOCASE);
CREATE TABLE t_ventasREG (Caja TEXT COLLATE NOCASE, ID TEXT COLLATE NOCASE, CorteX TEXT COLLATE NOCASE,
  codigoart TEXT COLLATE NOCASE, Tipo TEXT COLLATE NOCASE, cantidad DECIMAL, precio DECIMAL, subtotal DECIMAL,
  descuento DECIMAL, subdescuento DECIMAL, iva TEXT COLLATE NOCASE, neto DECIMAL,
  descliente TEXT COLLATE NOCASE, desglobal TEXT COLLATE NOCASE, Cancelada TEXT COLLATE NOCASE,
  IDFact TEXT COLLATE NOCASE, IDRem TEXT COLLATE NOCASE);
CREATE TABLE t_ventasTEMP (caja TEXT COLLATE NOCASE, IDRem TEXT COLLATE NOCASE, IDFact TEXT COLLATE NOCASE,
  CorteX TEXT COLLATE NOCASE, codigoart TEXT COLLATE NOCASE, Tipo TEXT COLLATE NOCASE, cantidad DECIMAL,
  precio DECIMAL, subtotal DECIMAL, descuento TEXT COLLATE NOCASE, subdescuento DECIMAL,
  iva TEXT COLLATE NOCASE, neto DECIMAL, descliente TEXT COLLATE NOCASE, desglobal TEXT COLLATE NOCASE,
  id TEXT COLLATE NOCASE, TEMPVent TEXT COLLATE NOCASE);
CREATE TABLE t_ventasTEMPSAVE (CajaTemp TEXT COLLATE NOCASE, ID TEXT COLLATE NOCASE,
  ClienteID TEXT COLLATE NOCASE, NombreCliente TEXT COLLATE NOCASE, DescuentoGlobal TEXT COLLATE NOCASE);

-- Views the program reads but creates nowhere, each built from the columns its readers use.
-- A document line (t_ventasREG) belongs to the sale (t_ventasDetalle) of its register with the same
-- ticket (ID), delivery note (IDRem) or invoice (IDFact) number.
CREATE VIEW c_ventasrem AS SELECT r.Caja, r.ID, r.IDRem, r.IDFact, r.CorteX, r.codigoart AS codigo, p.descripcion, p.Medida, r.Tipo, r.cantidad, r.precio, r.subtotal, r.descuento, r.subdescuento, r.desglobal, r.descliente, r.iva, r.neto, r.Cancelada
  FROM t_ventasREG r LEFT JOIN t_productos p ON p.codigo = r.codigoart;
CREATE VIEW c_ventasREGREPORTE AS SELECT r.Caja, r.ID, r.IDRem, r.IDFact, r.CorteX, r.codigoart, p.descripcion, r.Tipo, r.cantidad, r.precio, r.subtotal, r.descuento, r.subdescuento, r.iva, r.neto, r.descliente, r.desglobal, r.Cancelada
  FROM t_ventasREG r LEFT JOIN t_productos p ON p.codigo = r.codigoart;
CREATE VIEW c_ventasREG AS SELECT r.Caja, r.codigoart, r.Tipo, r.cantidad, r.neto, d.Cancelada, d.Fechaventa
  FROM t_ventasREG r INNER JOIN t_ventasDetalle d ON d.Caja = r.Caja
    AND ((r.ID <> '' AND d.ID = r.ID) OR (r.IDRem <> '' AND d.IDRem = r.IDRem) OR (r.IDFact <> '' AND d.IDFact = r.IDFact));
CREATE VIEW c_Articulos_Ventas AS SELECT d.IDMOV, r.codigoart AS codigo, p.descripcion, d.Fechaventa, d.Cancelada, p.costo AS CostoProveedor, r.precio AS PrecioVenta,
  COALESCE(r.cantidad, 0) AS CantidadVendida, COALESCE(r.cantidad * p.costo, 0) AS CostoDeCompra, COALESCE(r.neto, 0) AS TotaldeVenta
  FROM t_ventasREG r INNER JOIN t_ventasDetalle d ON d.Caja = r.Caja
    AND ((r.ID <> '' AND d.ID = r.ID) OR (r.IDRem <> '' AND d.IDRem = r.IDRem) OR (r.IDFact <> '' AND d.IDFact = r.IDFact))
  LEFT JOIN t_productos p ON p.codigo = r.codigoart;
CREATE VIEW c_ventaTEMP AS SELECT t.caja, t.id, t.IDRem, t.IDFact, t.codigoart, p.descripcion, t.cantidad, t.precio, t.subtotal, t.descuento, t.desglobal, t.descliente, t.iva, t.neto
  FROM t_ventasTEMP t LEFT JOIN t_productos p ON p.codigo = t.codigoart;
CREATE VIEW c_ventaCOTTEMP AS SELECT t.ID, t.codigoart, p.descripcion, t.cantidad, t.precio, t.subtotal, t.descuento, t.descliente, t.iva, t.neto
  FROM t_ventasCOTTEMP t LEFT JOIN t_productos p ON p.codigo = t.codigoart;
CREATE VIEW c_ventasremCOT AS SELECT r.Caja, r.ID, r.IDRem, r.IDFact, r.codigoart AS codigo, p.descripcion, p.Medida, r.Tipo, r.cantidad, r.precio, r.subtotal, r.descuento, r.subdescuento, r.desglobal, r.descliente, r.iva, r.neto
  FROM t_ventasCOTREG r LEFT JOIN t_productos p ON p.codigo = r.codigoart;
CREATE VIEW c_ventas AS SELECT Caja, ID, Fechaventa, IDComi FROM t_ventasDetalle;
-- Commission per sale or layaway payment: the agent's Comision is a fraction (at most 1) of Neto.
CREATE VIEW c_ComisionesN AS SELECT c.IDCOM, d.CorteX, d.Fechaventa, d.Neto, d.Neto * c.Comision AS ComiPagar
  FROM t_ventasDetalle d INNER JOIN t_comisionistas c ON c.IDCOM = d.IDComi WHERE d.Cancelada = '0';
CREATE VIEW c_ComisionesNApartados AS SELECT c.IDCOM, a.CorteX, a.Fecha AS Fechaventa, a.Abono AS Neto, a.Abono * c.Comision AS ComiPagar
  FROM t_apartadosAbonos a INNER JOIN t_comisionistas c ON c.IDCOM = a.IDComi WHERE a.Cancelada = '0';
CREATE VIEW c_cortedetalle AS SELECT x.ID, x.Maquina, x.Codigo, p.descripcion, x.Cantidad FROM t_corteXDetalle x LEFT JOIN t_productos p ON p.codigo = x.Codigo;
CREATE VIEW c_corteZdetalle AS SELECT z.Maquina, z.Codigo, p.descripcion, z.Cantidad FROM t_corteZDetalle z LEFT JOIN t_productos p ON p.codigo = z.Codigo;
CREATE VIEW c_apartadosreg AS SELECT r.Caja, r.ID, r.codigoart AS Codigo, p.descripcion, r.tipo, r.cantidad, r.precio, r.subtotal, r.descuento, r.subdescuento, r.iva, r.neto
  FROM t_apartadosREG r LEFT JOIN t_productos p ON p.codigo = r.codigoart;
CREATE VIEW c_apartadosAbonos AS SELECT a.AutoID, a.Caja, a.IDApartado, a.Fecha, a.Abono, c.Nombre
  FROM t_apartadosAbonos a LEFT JOIN t_comisionistas c ON c.IDCOM = a.IDComi;
CREATE VIEW c_productos AS SELECT p.codigo, p.descripcion, p.costo, p.Medida, p.impuesto, p.pre_venta, p.pre_ventaDOLLAR, p.suc1, p.suc2, p.suc3, p.suc4, p.suc5, p.suc6, p.suc7, p.suc8, p.suc9, p.suc10, c.nombre
  FROM t_productos p LEFT JOIN t_categorias c ON c.ID = p.categoria;
-- ID is the article's category, which the export filters on.
CREATE VIEW c_exportararti AS SELECT p.categoria AS ID, p.codigo, p.descripcion, p.Tipo, c.Nombre AS [t_categorias.Nombre], p.Medida, p.costo, p.pre_venta, p.pre_ventaDOLLAR, p.impuesto, p.comision,
  v.Nombre AS [t_proveedores.Nombre], p.punto_reorden, p.suc1, p.suc2, p.suc3, p.suc4, p.suc5, p.suc6, p.suc7, p.suc8, p.suc9, p.suc10
  FROM (t_productos p LEFT JOIN t_categorias c ON c.ID = p.categoria) LEFT JOIN t_proveedores v ON v.ID = p.proveedor;
CREATE VIEW c_productoLINK AS SELECT l.CodigoMaster, l.CodigoLINK, l.CantidadLINK, p.descripcion FROM t_productosLINK l LEFT JOIN t_productos p ON p.codigo = l.CodigoLINK;
CREATE VIEW c_toparticulo AS SELECT t.TOPCAJA, t.TOPCODIGO, t.TOPCONTEO, p.descripcion, p.Medida FROM t_toparticulo t LEFT JOIN t_productos p ON p.codigo = t.TOPCODIGO;
CREATE VIEW c_Rep2_0 AS SELECT r.Codigo, p.descripcion, r.Vendidos, p.suc1, p.suc2, p.suc3, p.suc4, p.suc5, p.suc6, p.suc7, p.suc8, p.suc9, p.suc10 FROM t_Rep2_0 r LEFT JOIN t_productos p ON p.codigo = r.Codigo;
CREATE VIEW c_RepDif AS SELECT r.Maquina, r.Codigo, p.descripcion, r.Cantidad, p.costo, r.CostoProvTOT, r.CostoVentaTOT, r.DiferenciaTOT FROM t_RepDif r LEFT JOIN t_productos p ON p.codigo = r.Codigo;
CREATE VIEW c_OC1 AS SELECT o.*, v.Nombre, v.Rfc, v.Direccion, v.Colonia, v.CP, v.Ciudad, v.Estado, v.Pais, v.Contacto FROM t_OCDetalle o LEFT JOIN t_proveedores v ON v.ID = o.IDProv;
CREATE VIEW c_OCREG AS SELECT r.Caja, r.ID, r.codigoart AS codigo, p.descripcion, p.Medida, r.tipo, r.cantidad, r.precio, r.subtotal, r.descuento, r.subdescuento, r.desglobal, r.descliente, r.iva, r.neto, r.cancelada
  FROM t_OCREG r LEFT JOIN t_productos p ON p.codigo = r.codigoart;
CREATE VIEW c_OCREGREPORTE AS SELECT r.Caja, r.ID, r.codigoart, p.descripcion, p.Medida, r.tipo, r.cantidad, r.precio, r.subtotal, r.descuento, r.subdescuento, r.desglobal, r.descliente, r.iva, r.neto, r.cancelada
  FROM t_OCREG r LEFT JOIN t_productos p ON p.codigo = r.codigoart;
CREATE VIEW q_inv AS SELECT i.ID, i.IDSucursal, i.Codigo, p.descripcion, p.Medida, i.Cantidad, i.StockActual, p.suc1, p.suc2, p.suc3, p.suc4, p.suc5, p.suc6, p.suc7, p.suc8, p.suc9, p.suc10
  FROM t_invFisicoREGTEMP i LEFT JOIN t_productos p ON p.codigo = i.Codigo;
CREATE VIEW q_invREG AS SELECT i.ID, i.IDsucursal, i.Codigo, p.descripcion, i.Cantidad, i.StockActual FROM t_invFisicoREG i LEFT JOIN t_productos p ON p.codigo = i.Codigo;
-- E-invoices (t_ventasDetalle rows with Facturada '1'). FacturadaCFID: 0 not sent, 1 to stamp, 2 stamped,
-- 3 stamping error, 4 to cancel, 5 cancelled, 6 cancelling error (EstatusCFID).
CREATE VIEW c_CFID_A_Timbrar AS SELECT d.IDFact, d.Caja, d.Cajero, d.FechaFact, d.Neto, d.FormaPago, d.Monedapago, c.Nombre, c.Contacto, c.Telefono, d.FacturadaCFID
  FROM t_ventasDetalle d LEFT JOIN t_clientes c ON c.ID = d.IDCliente
  WHERE d.Facturada = '1' AND d.Cancelada = '0' AND COALESCE(d.FacturadaCFID, '0') IN ('0', '');
CREATE VIEW c_CFDI_Facturas_Cancelacion AS SELECT d.IDFact, d.Caja, d.Cajero, d.FechaFact, d.Neto, d.FormaPago, d.Monedapago, c.Nombre, c.Contacto, c.Telefono, d.FacturadaCFID, f.UUID,
  CASE d.FacturadaCFID WHEN '2' THEN 'TIMBRADA' WHEN '5' THEN 'CANCELADA' ELSE '' END AS CFID_NombreTipo
  FROM t_ventasDetalle d LEFT JOIN t_clientes c ON c.ID = d.IDCliente LEFT JOIN CFIDFACTURAS f ON f.IDFacturaCE = d.IDFact
  WHERE d.Facturada = '1';
CREATE VIEW c_CFDI_FACTURAS_CONSOLA AS SELECT d.IDFact, d.Caja, d.Cajero, d.FechaFact, d.Neto, d.FormaPago, d.Monedapago, c.Nombre, c.Contacto, c.Telefono, d.FacturadaCFID, f.UUID,
  CASE d.FacturadaCFID WHEN '1' THEN 'POR TIMBRAR' WHEN '3' THEN 'ERROR DE TIMBRADO' WHEN '4' THEN 'POR CANCELAR' WHEN '6' THEN 'ERROR DE CANCELACION' END AS CFID_NombreTipo
  FROM t_ventasDetalle d LEFT JOIN t_clientes c ON c.ID = d.IDCliente LEFT JOIN CFIDFACTURAS f ON f.IDFacturaCE = d.IDFact
  WHERE d.Facturada = '1' AND d.FacturadaCFID IN ('1', '3', '4', '6');
CREATE VIEW CFIDFACTTIMBRADAS AS SELECT IDFacturaCE AS IDFact, * FROM CFIDFACTURAS;
CREATE VIEW REPVentasDetalleCFDI AS SELECT d.*, f.SerieCFID, f.FolioCFID, f.UUID, f.FechaTimbradoCFID, f.SelloCFID, f.NumCertSATCFID, f.SelloSATCFID, f.CadenaOriginalTimbreCFID, f.XMLCFID, f.CodigoQR, f.NumCertCFID
  FROM t_ventasDetalle d LEFT JOIN CFIDFACTURAS f ON f.IDFacturaCE = d.IDFact;

-- Views the program's schema upgrade (ActualizaSAALoop.vb, ACTUALIZASAA.vb) creates, in its own words.
CREATE VIEW c_embarques AS SELECT t_productos.descripcion, t_productos.Medida, t_embarquesCamioneta.Caja, t_embarquesCamioneta.ID, t_embarquesCamioneta.Codigo, t_embarquesCamioneta.Cantidad_Embarcada, t_embarquesCamioneta.Cantidad_Recibida FROM t_productos INNER JOIN t_embarquesCamioneta ON t_productos.codigo = t_embarquesCamioneta.Codigo;
CREATE VIEW c_embarquesCamioneta_detalle AS SELECT t_embarquesCamioneta_detalle.Caja, t_embarquesCamioneta_detalle.ID, t_embarquesCamioneta_detalle.Embarco, t_embarquesCamioneta_detalle.NombreCamioneta, t_camionetasVR.ConductorCamioneta, t_camionetasVR.PlacaCamioneta, t_embarquesCamioneta_detalle.Fecha_Salida, t_embarquesCamioneta_detalle.Fecha_Entrada, t_embarquesCamioneta_detalle.Recibio, t_embarquesCamioneta_detalle.Verificado FROM t_camionetasVR INNER JOIN t_embarquesCamioneta_detalle ON t_camionetasVR.IDCamioneta = t_embarquesCamioneta_detalle.IDCamionetaE;
CREATE VIEW c_embarquesrecepcionupdate AS SELECT t_productos.codigo, t_productos.suc1, t_productos.suc2, t_productos.suc3, t_productos.suc4, t_productos.suc5, t_productos.suc6, t_productos.suc7, t_productos.suc8, t_productos.suc9, t_productos.suc10, t_embarquesCamioneta.Caja, t_embarquesCamioneta.ID, t_embarquesCamioneta.Cantidad_Embarcada, t_embarquesCamioneta.Cantidad_Recibida, t_productos.descripcion, t_productos.Medida FROM t_embarquesCamioneta INNER JOIN t_productos ON t_embarquesCamioneta.Codigo = t_productos.codigo;
CREATE VIEW c_embarquesTEMP AS SELECT t_embarquesCamionetaTEMP.Caja, t_embarquesCamionetaTEMP.ID, t_embarquesCamionetaTEMP.Codigo, t_productos.descripcion, t_productos.Medida, t_embarquesCamionetaTEMP.Cantidad_Embarcada, t_productos.suc1, t_productos.suc2, t_productos.suc3, t_productos.suc4, t_productos.suc5, t_productos.suc6, t_productos.suc7, t_productos.suc8, t_productos.suc9, t_productos.suc10 FROM t_embarquesCamionetaTEMP INNER JOIN t_productos ON t_embarquesCamionetaTEMP.Codigo = t_productos.codigo;
CREATE VIEW c_ventas2 AS SELECT t_ventasDetalle.IDMOV, t_ventasDetalle.Caja, t_ventasDetalle.ID, t_ventasDetalle.IDRem, t_ventasDetalle.IDFact, t_ventasDetalle.Cajero, t_ventasDetalle.IDComi, t_ventasDetalle.CorteX, t_ventasDetalle.IDcliente, t_ventasDetalle.IDsucursal, t_ventasDetalle.IDMonedero, t_ventasDetalle.Fechaventa, t_ventasDetalle.CantArticulos, t_ventasDetalle.Gramos, t_ventasDetalle.Descuentos, t_ventasDetalle.Subtotal, t_ventasDetalle.Impuesto, t_ventasDetalle.Neto, t_ventasDetalle.FormaPago, t_ventasDetalle.Monedapago, t_ventasDetalle.Efectivo, t_ventasDetalle.Tcredito, t_ventasDetalle.Creditocli, t_ventasDetalle.Transferencia, t_ventasDetalle.Cheque, t_ventasDetalle.monedero, t_ventasDetalle.Cambio, t_ventasDetalle.TipoTarjeta, t_ventasDetalle.MonederoAcu, t_ventasDetalle.MonederoAbo, t_ventasDetalle.PuntosRegalo, t_ventasDetalle.IDPuntosregalo, t_ventasDetalle.NumTarjCredito, t_ventasDetalle.NumAutoriza, t_ventasDetalle.ComisionCobra, t_ventasDetalle.NumCheque, t_ventasDetalle.BancoCheque, t_ventasDetalle.CuentaCheque, t_ventasDetalle.TransferenciaCuenta, t_ventasDetalle.Pagada, t_ventasDetalle.Cancelada, t_ventasDetalle.Ticket, t_ventasDetalle.Remision, t_ventasDetalle.Facturada, t_ventasDetalle.RemIVA, t_ventasDetalle.FechaRem, t_ventasDetalle.FechaFact, t_ventasDetalle.NombreCli, t_ventasDetalle.RfcCli, t_ventasDetalle.DireccionCli, t_ventasDetalle.NumExtCli, t_ventasDetalle.NumIntCli, t_ventasDetalle.ReferenciaCli, t_ventasDetalle.ColoniaCli, t_ventasDetalle.CPCli, t_ventasDetalle.CiudadCli, t_ventasDetalle.EstadoCli, t_ventasDetalle.PaisCli, t_ventasDetalle.OCCli, t_ventasDetalle.Garantia, t_ventasDetalle.ventaletra, t_ventasDetalle.FacturadaCFID, t_ventasDetalle.FormaPagoCFID, t_ventasDetalle.TipoCambio, t_clientes.Nombre FROM t_clientes INNER JOIN t_ventasDetalle ON t_clientes.ID = t_ventasDetalle.IDcliente;

-- What a new installation holds.
INSERT INTO ADBDATA (ID, Version) VALUES ('1', '3.1');
-- The e-invoices' series (SerieA, which no screen sets) and its last folio (FolioA, which the stamping console takes).
INSERT INTO CFIDCONFI (IDAUTO, SendEmail, ReciveEmail, SerieA, FolioA) VALUES ('1', '0', '0', 'A', '0');
INSERT INTO t_ids (ID, Num) VALUES ('1', 0), ('2', 0), ('3', 0), ('7', 0), ('8', 0), ('9', 0), ('10', 2), ('11', 0);
-- The two system categories that deletecatPRIV keeps; a category made without a parent goes under 2.
INSERT INTO t_categorias (ID, nombre, IDMaster, TipoCat) VALUES (1, 'GENERAL', 'PRINCIPAL', 1), (2, 'OTROS', 'PRINCIPAL', 1);
INSERT INTO t_graficas (ID) VALUES ('1');
INSERT INTO t_graficas1 (ID) VALUES (1), (2), (3), (4), (5), (6), (7), (8), (9), (10), (11), (12);
INSERT INTO t_empresa (ID, Nombre, RFC, Direccion, Colonia, ciudad, estado, cp, Tel, terminal, moneporc, ComTCredito, ComDebito, comisionistas)
  VALUES ('1', '', '', '', '', '', '', '', '', 0, '0', '0', '0', '0');
INSERT INTO t_sucursales (ID, Nombre, Encargado, Telefono, email, activo, Idinventario) VALUES ('1', 'MATRIZ', '', '', '', '1', 0);
-- The customer of a sale made without one (the point of sale writes IDCliente '0'), which the sales views join and the
-- customer list leaves out.
INSERT INTO t_clientes (ID, Nombre, NDescuento, LimiteCredito, Balance) VALUES ('0', 'PUBLICO EN GENERAL', '0', 0, 0);
-- The administrator (password admin) with every permission.
INSERT INTO t_user (Usuario, Contra, Nombre, Email, c1, c2, c3, c4, c5, c6, c7, c8, c9, c10, c11, c12, c13, c14, c15)
  VALUES ('admin', 'admin', 'Administrador', '', '1', '1', '1', '1', '1', '1', '1', '1', '1', '1', '1', '1', '1', '1', '1');
