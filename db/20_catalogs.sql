-- Catalogs: the lookup tables that the program loads at login (003 Catalogs/Catalogos.vb RefreshCatalogs),
-- the financing conditions of payments, the postal codes, their procedures and seed rows.
-- The branch table Sucursales is created and seeded in 10_configuration.sql.

CREATE TABLE Almacenes (
    Almacen VARCHAR(10) NOT NULL PRIMARY KEY,
    Nombre VARCHAR(100) NOT NULL,
    Sucursal INT NOT NULL
);
CREATE TABLE Categorias (Categoria VARCHAR(50) NOT NULL PRIMARY KEY);
CREATE TABLE CategoriasCliente (Categoria VARCHAR(50) NOT NULL PRIMARY KEY);
CREATE TABLE Comisiones (
    Comision VARCHAR(50) NOT NULL PRIMARY KEY,
    Porcentaje DOUBLE NOT NULL DEFAULT 0
);
CREATE TABLE Conceptos (
    Modulo VARCHAR(20) NOT NULL,
    Concepto VARCHAR(50) NOT NULL,
    PRIMARY KEY (Modulo, Concepto)
);
CREATE TABLE Estados (Estado VARCHAR(50) NOT NULL PRIMARY KEY);
CREATE TABLE Estatus (
    Estatus VARCHAR(15) NOT NULL PRIMARY KEY,
    Descripcion VARCHAR(50) NOT NULL
);
CREATE TABLE EstatusCliente (Estatus VARCHAR(15) NOT NULL PRIMARY KEY);
CREATE TABLE EstatusProducto (Estatus VARCHAR(15) NOT NULL PRIMARY KEY);
CREATE TABLE Fabricantes (Fabricante VARCHAR(50) NOT NULL PRIMARY KEY);
CREATE TABLE Familias (Familia VARCHAR(50) NOT NULL PRIMARY KEY);
CREATE TABLE FiscalRegimen (
    FiscalRegimen VARCHAR(3) NOT NULL PRIMARY KEY,
    Descripcion VARCHAR(100) NOT NULL
);
-- Tipo holds the TipoFormaPago value; PermiteCambio: the payment may exceed the amount due and give change.
CREATE TABLE FormasPago (
    FormaPago VARCHAR(50) NOT NULL PRIMARY KEY,
    Tipo INT NOT NULL,
    PermiteCambio TINYINT(1) NOT NULL DEFAULT 0
);
CREATE TABLE Lineas (Linea VARCHAR(50) NOT NULL PRIMARY KEY);
CREATE TABLE PaqueteriasEnvio (Paqueteria VARCHAR(50) NOT NULL PRIMARY KEY);
CREATE TABLE TiposEtiqueta (
    TipoEtiqueta INT NOT NULL PRIMARY KEY,
    Etiqueta VARCHAR(50) NOT NULL
);
-- tipo_movimiento is the Mov name the movements carry; modulo VTAS, INVENTARIOS or COMS; sucursal and
-- franquicia say which kind of point of sale offers it.
CREATE TABLE TiposMovimiento (
    clv_tipomovimiento INT NOT NULL PRIMARY KEY,
    tipo_movimiento VARCHAR(50) NOT NULL,
    descripcion VARCHAR(100) NOT NULL,
    modulo VARCHAR(20) NOT NULL,
    sucursal TINYINT(1) NOT NULL DEFAULT 1,
    franquicia TINYINT(1) NOT NULL DEFAULT 1
);
CREATE TABLE UsoCFDI (
    UsoCFDI VARCHAR(3) NOT NULL PRIMARY KEY,
    Descripcion VARCHAR(100) NOT NULL
);
CREATE TABLE Anaqueles (Anaquel VARCHAR(20) NOT NULL PRIMARY KEY);
CREATE TABLE MarcasTradeIn (Marca VARCHAR(50) NOT NULL PRIMARY KEY);
CREATE TABLE DepartamentosPersonal (Departamento VARCHAR(50) NOT NULL PRIMARY KEY);
-- Interest-free months a branch offers on credit cards; the payment screen reads the row with ID 1.
CREATE TABLE CondicionesFinanciamiento (
    ID INT NOT NULL PRIMARY KEY,
    Sucursal INT NOT NULL,
    Financiamiento TINYINT(1) NOT NULL DEFAULT 0,
    Meses3 TINYINT(1) NOT NULL DEFAULT 0,
    Meses6 TINYINT(1) NOT NULL DEFAULT 0,
    Meses12 TINYINT(1) NOT NULL DEFAULT 0
);
-- One row per settlement (Colonia) of a postal code.
CREATE TABLE CodigosPostales (
    CodigoPostal VARCHAR(5) NOT NULL,
    Colonia VARCHAR(100) NOT NULL,
    Delegacion VARCHAR(100) NOT NULL,
    Poblacion VARCHAR(100) NOT NULL,
    Estado VARCHAR(50) NOT NULL,
    PRIMARY KEY (CodigoPostal, Colonia)
);

DELIMITER //

-- A branch of 0 or NULL lists the warehouses of every branch.
CREATE PROCEDURE POSSPAlmacenesGet(IN Sucursal INT)
BEGIN
    SELECT a.Almacen, a.Nombre, a.Sucursal FROM Almacenes a
    WHERE COALESCE(Sucursal, 0) = 0 OR a.Sucursal = Sucursal ORDER BY a.Almacen;
END //

CREATE PROCEDURE POSSPCategoriasGet()
BEGIN
    SELECT Categoria FROM Categorias ORDER BY Categoria;
END //

CREATE PROCEDURE POSSPCategoriasClienteGet()
BEGIN
    SELECT Categoria FROM CategoriasCliente ORDER BY Categoria;
END //

CREATE PROCEDURE POSSPComisionesGet()
BEGIN
    SELECT Comision, Porcentaje FROM Comisiones ORDER BY Porcentaje;
END //

-- Modulo '' or NULL lists the concepts of every module.
CREATE PROCEDURE POSSPConceptosGet(IN Modulo VARCHAR(20))
BEGIN
    SELECT c.Concepto, c.Modulo FROM Conceptos c
    WHERE COALESCE(Modulo, '') = '' OR c.Modulo = Modulo ORDER BY c.Concepto;
END //

CREATE PROCEDURE POSSPEstadosGet()
BEGIN
    SELECT Estado FROM Estados ORDER BY Estado;
END //

CREATE PROCEDURE POSSPEstatusGet()
BEGIN
    SELECT Estatus, Descripcion FROM Estatus ORDER BY Descripcion;
END //

CREATE PROCEDURE POSSPEstatusClienteGet()
BEGIN
    SELECT Estatus FROM EstatusCliente ORDER BY Estatus;
END //

CREATE PROCEDURE POSSPEstatusProductoGet()
BEGIN
    SELECT Estatus FROM EstatusProducto ORDER BY Estatus;
END //

CREATE PROCEDURE POSSPFabricantesGet()
BEGIN
    SELECT Fabricante FROM Fabricantes ORDER BY Fabricante;
END //

CREATE PROCEDURE POSSPFamiliasGet()
BEGIN
    SELECT Familia FROM Familias ORDER BY Familia;
END //

CREATE PROCEDURE POSSPFiscalRegimenGet()
BEGIN
    SELECT FiscalRegimen, Descripcion FROM FiscalRegimen ORDER BY FiscalRegimen;
END //

CREATE PROCEDURE POSSPFormasPagoGet()
BEGIN
    SELECT FormaPago, Tipo, PermiteCambio FROM FormasPago ORDER BY FormaPago;
END //

CREATE PROCEDURE POSSPLineasGet()
BEGIN
    SELECT Linea FROM Lineas ORDER BY Linea;
END //

CREATE PROCEDURE POSSPPaqueteriasEnvioGet()
BEGIN
    SELECT Paqueteria FROM PaqueteriasEnvio ORDER BY Paqueteria;
END //

-- Every employee can be the one another reports to.
CREATE PROCEDURE POSSPPersonalReportAGet()
BEGIN
    SELECT Personal AS ReportaA, NombreCompleto AS Nombre FROM Personal ORDER BY NombreCompleto;
END //

CREATE PROCEDURE POSSPSucursalesGet()
BEGIN
    SELECT * FROM Sucursales ORDER BY Sucursal;
END //

-- The StoreType of a branch: 0 Tienda, 1 Mayoreo, 3 CentroComercial, 4 CentroServicio.
CREATE PROCEDURE POSSPSucursalesGetTipo(IN Sucursal INT)
BEGIN
    SELECT s.Tipo FROM Sucursales s WHERE s.Sucursal = Sucursal;
END //

CREATE PROCEDURE POSSPTiposEtiquetaGet()
BEGIN
    SELECT TipoEtiqueta, Etiqueta FROM TiposEtiqueta ORDER BY TipoEtiqueta;
END //

CREATE PROCEDURE POSSPTiposMovimientoGet()
BEGIN
    SELECT clv_tipomovimiento, tipo_movimiento, descripcion, modulo, sucursal, franquicia
    FROM TiposMovimiento ORDER BY clv_tipomovimiento;
END //

CREATE PROCEDURE POSSPUsoCFDIGet()
BEGIN
    SELECT UsoCFDI, Descripcion FROM UsoCFDI ORDER BY UsoCFDI;
END //

CREATE PROCEDURE POSSPAnaquelesGet()
BEGIN
    SELECT Anaquel FROM Anaqueles ORDER BY Anaquel;
END //

CREATE PROCEDURE POSSPMarcasTradeInGet()
BEGIN
    SELECT Marca FROM MarcasTradeIn ORDER BY Marca;
END //

CREATE PROCEDURE POSSPDepartamentosPersonalGet()
BEGIN
    SELECT Departamento FROM DepartamentosPersonal ORDER BY Departamento;
END //

-- A branch of 0 or NULL lists the conditions of every branch.
CREATE PROCEDURE POSSPVentaCobroCondicionesFinanciamiento(IN Sucursal INT)
BEGIN
    SELECT f.ID, f.Sucursal, f.Financiamiento, f.Meses3, f.Meses6, f.Meses12 FROM CondicionesFinanciamiento f
    WHERE COALESCE(Sucursal, 0) = 0 OR f.Sucursal = Sucursal ORDER BY f.ID;
END //

-- The settlements of a postal code with their town and state; an unknown code gives no rows.
CREATE PROCEDURE POSSPCodigoPostalGet(IN CodigoPostal VARCHAR(10))
BEGIN
    SELECT c.CodigoPostal, c.Colonia, c.Delegacion, c.Poblacion, c.Estado FROM CodigosPostales c
    WHERE c.CodigoPostal = TRIM(CodigoPostal) ORDER BY c.Colonia;
END //

DELIMITER ;

-- A sale from warehouse '01' may go to a delivery address of the customer (VentasDataControl.SetWarehouseData).
INSERT INTO Almacenes (Almacen, Nombre, Sucursal) VALUES
    ('ALM01', 'Almacen General', 1),
    ('ALM02', 'Almacen Exhibicion', 1),
    ('01', 'Almacen de envios', 1);
INSERT INTO Categorias (Categoria) VALUES ('Herramienta'), ('Maquinaria'), ('Refacciones');
INSERT INTO CategoriasCliente (Categoria) VALUES ('Usuario'), ('Asociado'), ('VIP');
INSERT INTO Comisiones (Comision, Porcentaje) VALUES ('Sin comision', 0), ('Comision 5%', 5), ('Comision 10%', 10);
INSERT INTO Conceptos (Modulo, Concepto) VALUES
    ('VTAS', 'Venta mostrador'), ('VTAS', 'Venta telefonica'), ('VTAS', 'Venta a domicilio'),
    ('ASIS', 'Enfermedad'), ('ASIS', 'Permiso personal'), ('ASIS', 'Vacaciones');
INSERT INTO Estados (Estado) VALUES
    ('Ciudad de Mexico'), ('Estado de Mexico'), ('Jalisco'), ('Nuevo Leon'), ('Puebla'), ('Queretaro');
INSERT INTO Estatus (Estatus, Descripcion) VALUES
    ('SINAFECTAR', 'Sin afectar'), ('PENDIENTE', 'Pendiente'), ('CONFIRMAR', 'Por confirmar'),
    ('PROCESAR', 'Por procesar'), ('CONCLUIDO', 'Concluido'), ('CANCELADO', 'Cancelado');
INSERT INTO EstatusCliente (Estatus) VALUES ('ALTA'), ('BAJA'), ('BLOQUEADO');
INSERT INTO EstatusProducto (Estatus) VALUES ('ALTA'), ('BAJA'), ('DESCONTINUADO');
INSERT INTO Fabricantes (Fabricante) VALUES ('Garnevik'), ('Generico');
INSERT INTO Familias (Familia) VALUES ('Electrica'), ('Manual'), ('Neumatica');
INSERT INTO FiscalRegimen (FiscalRegimen, Descripcion) VALUES
    ('601', 'General de Ley Personas Morales'),
    ('612', 'Personas Fisicas con Actividades Empresariales y Profesionales'),
    ('616', 'Sin obligaciones fiscales');
INSERT INTO FormasPago (FormaPago, Tipo, PermiteCambio) VALUES
    ('Cheque', 1, 0), ('Efectivo', 2, 1), ('Nota de Credito', 3, 0), ('Tarjeta de Credito', 4, 0),
    ('Tarjeta de Debito', 5, 0), ('Puntos', 6, 0);
INSERT INTO Lineas (Linea) VALUES ('Carpinteria'), ('Construccion'), ('Jardineria');
INSERT INTO PaqueteriasEnvio (Paqueteria) VALUES ('Estafeta'), ('Paquete Express');
INSERT INTO TiposEtiqueta (TipoEtiqueta, Etiqueta) VALUES (1, 'Anaquel'), (2, 'Articulo');
INSERT INTO TiposMovimiento (clv_tipomovimiento, tipo_movimiento, descripcion, modulo) VALUES
    (1, 'Cotizacion', 'Cotizacion', 'VTAS'),
    (2, 'Devolucion Venta', 'Devolucion de venta', 'VTAS'),
    (3, 'Factura', 'Factura', 'VTAS'),
    (4, 'Factura Electronica', 'Factura electronica', 'VTAS'),
    (5, 'Nota', 'Nota de venta', 'VTAS'),
    (6, 'Pedido', 'Pedido', 'VTAS'),
    (7, 'Entrada Diversa', 'Entrada diversa', 'INVENTARIOS'),
    (8, 'Salida Diversa', 'Salida diversa', 'INVENTARIOS'),
    (9, 'Salida Traspaso', 'Salida por traspaso', 'INVENTARIOS'),
    (10, 'Recibo Traspaso', 'Recibo de traspaso', 'INVENTARIOS'),
    (11, 'Orden Traspaso', 'Orden de traspaso', 'INVENTARIOS'),
    (12, 'Transito', 'Transito', 'INVENTARIOS'),
    (13, 'Transferencia', 'Transferencia entre almacenes', 'INVENTARIOS'),
    (14, 'Orden Compra', 'Orden de compra', 'COMS'),
    (15, 'Entrada Compra', 'Entrada de compra', 'COMS'),
    (16, 'Devolucion Compra', 'Devolucion de compra', 'COMS'),
    (25, 'Dev Electronica', 'Devolucion electronica', 'VTAS'),
    (26, 'Servicio', 'Servicio', 'VTAS'),
    (27, 'Garantia', 'Garantia', 'INVENTARIOS');
INSERT INTO UsoCFDI (UsoCFDI, Descripcion) VALUES
    ('G01', 'Adquisicion de mercancias'), ('G02', 'Devoluciones, descuentos o bonificaciones'),
    ('G03', 'Gastos en general'), ('P01', 'Por definir');
INSERT INTO Anaqueles (Anaquel) VALUES ('A-01'), ('A-02');
INSERT INTO MarcasTradeIn (Marca) VALUES ('Garnevik'), ('Otra marca');
INSERT INTO DepartamentosPersonal (Departamento) VALUES ('Almacen'), ('Caja'), ('Ventas');
INSERT INTO CondicionesFinanciamiento (ID, Sucursal, Financiamiento, Meses3, Meses6, Meses12) VALUES (1, 1, 1, 1, 1, 0);
INSERT INTO CodigosPostales (CodigoPostal, Colonia, Delegacion, Poblacion, Estado) VALUES
    ('06600', 'Juarez', 'Cuauhtemoc', 'Ciudad de Mexico', 'Ciudad de Mexico'),
    ('06700', 'Roma Norte', 'Cuauhtemoc', 'Ciudad de Mexico', 'Ciudad de Mexico'),
    ('44100', 'Centro', 'Guadalajara', 'Guadalajara', 'Jalisco'),
    ('44100', 'Mexicaltzingo', 'Guadalajara', 'Guadalajara', 'Jalisco'),
    ('64000', 'Centro', 'Monterrey', 'Monterrey', 'Nuevo Leon');
