-- Esquema de la base de datos local (SQLite) del módulo de gastos.
-- ConexionBD lo ejecuta al crear un fichero nuevo.
CREATE TABLE usuarios (codUsuario INTEGER, niveles TEXT, codCliente INTEGER, CodTienda INTEGER);
CREATE TABLE GastoFijo (IVA REAL, idcliente INTEGER, Tienda INTEGER);
CREATE TABLE ProveedorGasto (idProveedorGasto INTEGER PRIMARY KEY AUTOINCREMENT, ProveedorGasto TEXT, activoProveedorGasto INTEGER DEFAULT 1, idcliente INTEGER, Tienda INTEGER);
CREATE TABLE gastos_fijos (id INTEGER PRIMARY KEY AUTOINCREMENT, nombre TEXT, cantidad REAL, cantidad_sin_impuestos REAL, impuesto REAL);
CREATE TABLE TblMovimientos (idGasto INTEGER, cantidad REAL, fecha TEXT, tipo TEXT, estado TEXT, total REAL, pendiente REAL, usuario TEXT, borrado INTEGER DEFAULT 0);
CREATE TABLE Proveedores (IdProveedor INTEGER PRIMARY KEY AUTOINCREMENT, Nombre TEXT, Estado TEXT DEFAULT 'A', idCliente INTEGER, Tienda INTEGER,
  cod_proveedor INTEGER, nombre_proveedor TEXT, nombre_registro_err TEXT, id_cliente INTEGER, id_tienda INTEGER);
CREATE TABLE Conceptos (IdConceptos INTEGER PRIMARY KEY AUTOINCREMENT, Nombre TEXT, Estado TEXT DEFAULT 'A', idCliente INTEGER, Tienda INTEGER);
CREATE TABLE impuestos (tipoImpuesto REAL, impuesto TEXT, idGasto TEXT, idcliente INTEGER, tienda INTEGER);
CREATE TABLE EQUIVALENCIAS_VISTAS (IdCliente INTEGER, Tienda INTEGER, BD_BancoIncorrecto TEXT, N_Incorrecto TEXT, N_Unificado TEXT, Id_Unificado INTEGER);
CREATE TABLE Heroe (Cliente INTEGER, Tienda INTEGER, ID_Tienda INTEGER, Nom_paquete TEXT, Ref_Instrucciones TEXT, Nom_Ayuda TEXT);
CREATE TABLE clientes (codigo INTEGER, presSoloNombre TEXT, nombre TEXT, ape1 TEXT, ape2 TEXT, tienda INTEGER);
CREATE TABLE gastos (id INTEGER PRIMARY KEY AUTOINCREMENT, total REAL, totalImpuesto REAL, pagadoEnMetalico REAL, pagadoConTarjeta REAL, cliente INTEGER, tienda INTEGER,
  nombreCliente TEXT, pagado INTEGER DEFAULT 0, idCliente INTEGER, id_Concepto INTEGER, Concepto TEXT, id_Empresa INTEGER, Campo_Proveedor INTEGER, Base_Imp REAL,
  Nombre_foto TEXT, Precio REAL, Tarifa1 REAL, PrcTarifa1 REAL, Fecha TEXT, id_FPago INTEGER, Img_foto TEXT, Campo_Empleado INTEGER, Campo_Devolucion INTEGER,
  Precio_Coste REAL, Fecha_Vto TEXT);
CREATE TABLE gastosimp (id INTEGER, id_Concepto INTEGER, Concepto TEXT, Impuestos REAL, Base_Imponible REAL, Impuesto1 REAL, Prc_Impuesto1 REAL, Fecha_ped TEXT,
  codEmpleado INTEGER, Impuesto2 REAL, Prc_Impuesto2 REAL);
CREATE TABLE caja (id_Gasto INTEGER, Saldo REAL, Fecha TEXT, id_FPago INTEGER, Precio REAL, Campo_Empleado INTEGER, Terminal TEXT, Tipo TEXT);
CREATE TABLE formasPago (idFPago INTEGER PRIMARY KEY AUTOINCREMENT, nombre TEXT, idCliente INTEGER, idTienda INTEGER);
CREATE TABLE dBGastos (idPadre INTEGER, fecha TEXT, numPago INTEGER, FormaPago TEXT, ImportePago REAL, codEmpleado INTEGER, Empleado TEXT);
CREATE TABLE pagoGastos (id INTEGER, importe REAL, idCliente INTEGER, tienda INTEGER);
CREATE TABLE movCaja (idFPago INTEGER, nombre TEXT, fecha TEXT);
CREATE TABLE Gastos_Detalles (IdGasto INTEGER, TipoImpuesto REAL, PBase REAL, BaseIvaIncluido REAL, ImporteIva REAL, BaseIRPF REAL, PIRPF REAL, Credito REAL, ImporteIrpf REAL);
CREATE TABLE gastosVar (id INTEGER PRIMARY KEY AUTOINCREMENT, fecha TEXT, codProveedor INTEGER, codTipoImpuesto REAL, esfijo INTEGER DEFAULT 0, pagado INTEGER DEFAULT 0,
  idCliente INTEGER, codTienda INTEGER, baseImponible REAL, Impuesto1 REAL, Impuesto2 REAL, Neto REAL, importe REAL,
  concepto TEXT, origen TEXT, cliente TEXT, tipoGasto TEXT, idLitGasto INTEGER DEFAULT 0, codEmpleado INTEGER DEFAULT 0, fechaVto TEXT);
CREATE TABLE grgastoscargos (idgasto INTEGER, fecha TEXT, idpago INTEGER PRIMARY KEY AUTOINCREMENT, identificador_oculto TEXT,
  saldo REAL, idFormaPago INTEGER, importe REAL, codEmpleado INTEGER, terminal TEXT, origen TEXT, estado TEXT);
CREATE TABLE grgastos (idgasto INTEGER, idproveedor INTEGER, Finicio TEXT);
CREATE TABLE proveedoresgastos (idproveedor INTEGER, nombre TEXT);
CREATE TABLE tblImpuestosGasto (idgasto INTEGER, idimpuesto INTEGER, concepto TEXT, importe REAL, ibase REAL, porcentaje REAL, fecha TEXT);
CREATE TABLE tblgastos (idgasto INTEGER PRIMARY KEY AUTOINCREMENT, idpago INTEGER, idproveedor INTEGER, concepto TEXT, importe REAL, fecha TEXT, fechapago TEXT,
  ibase REAL, factura TEXT);

-- Tablas de frmAltaGastoFijo (constantes TablaGastos y TablaLogSistema)
CREATE TABLE gastosPeriodicos (id INTEGER PRIMARY KEY AUTOINCREMENT, idProveedor INTEGER, concepto TEXT, importe REAL, valorImpuesto REAL, tipoImpuesto REAL,
  enviadoGestoria INTEGER, nombreFichero TEXT, pagado INTEGER, anulado INTEGER, ambito TEXT, fechaInicio TEXT, periodico INTEGER, frecuencia INTEGER,
  fecha TEXT, idApunte INTEGER);
CREATE TABLE LogSistema (id INTEGER PRIMARY KEY AUTOINCREMENT, fecha TEXT, hora TEXT, texto TEXT, ambito TEXT);
-- Datos maestros sin los que no abre ninguna ventana
INSERT INTO GastoFijo (IVA) VALUES (21);
INSERT INTO impuestos (tipoImpuesto, impuesto) VALUES (21, 'general');
INSERT INTO formasPago (nombre) VALUES ('Efectivo');
INSERT INTO Conceptos (Nombre) VALUES ('General');
