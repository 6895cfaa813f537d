-- Payments of a sale (002 Logistics/VentaCobro.vb), promotions and their coupons (Cupones.vb), and the card
-- terminal transactions (FirstData.vb, Bancomer.vb).

CREATE TABLE VentaCobro (
    ID INT NOT NULL PRIMARY KEY,
    Importe1 DECIMAL(19,4) NULL, FormaCobro1 VARCHAR(50) NULL, Referencia1 VARCHAR(100) NULL,
    Importe2 DECIMAL(19,4) NULL, FormaCobro2 VARCHAR(50) NULL, Referencia2 VARCHAR(100) NULL,
    Importe3 DECIMAL(19,4) NULL, FormaCobro3 VARCHAR(50) NULL, Referencia3 VARCHAR(100) NULL,
    Importe4 DECIMAL(19,4) NULL, FormaCobro4 VARCHAR(50) NULL, Referencia4 VARCHAR(100) NULL,
    Importe5 DECIMAL(19,4) NULL, FormaCobro5 VARCHAR(50) NULL, Referencia5 VARCHAR(100) NULL,
    Cajero VARCHAR(10) NULL,
    CtaDinero VARCHAR(20) NULL,
    Fecha DATETIME NOT NULL
);

CREATE TABLE Promociones (
    clv_promocion BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    descripcion VARCHAR(200) NOT NULL,
    inicio DATETIME NOT NULL,
    fin DATETIME NOT NULL,
    sp_validacion VARCHAR(100) NULL,
    sp_aplicacion VARCHAR(100) NULL
);

-- A coupon is the code (GUID) a cashier types; applying it ties it to one unposted sale (ID).
CREATE TABLE Cupones (
    clv_cupon BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    clv_promocion BIGINT NOT NULL,
    GUID VARCHAR(50) NOT NULL,
    cliente VARCHAR(32) NULL,
    aplicado TINYINT(1) NOT NULL DEFAULT 0,
    fecha_aplicacion DATETIME NULL,
    ID INT NULL,
    KEY ixCuponesGUID (GUID)
);

CREATE TABLE FirstData (
    clv_firstdata BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    id BIGINT NULL,
    sucursal INT NULL,
    clv_usuario BIGINT NULL,
    clv_tipotransaccion BIGINT NULL,
    fecha DATETIME NOT NULL,
    request TEXT NULL, response TEXT NULL,
    Operacion VARCHAR(100) NULL, Resultado VARCHAR(100) NULL, InfoTransaccion VARCHAR(255) NULL, ModoIngreso VARCHAR(50) NULL,
    Banco VARCHAR(100) NULL, Afiliacion VARCHAR(50) NULL, TerminalID VARCHAR(50) NULL, Pan VARCHAR(50) NULL, InfoEmisor VARCHAR(255) NULL,
    TarjetaHabiente VARCHAR(150) NULL, NumAutorizacion VARCHAR(50) NULL, NumOperacion VARCHAR(50) NULL, NumReferencia VARCHAR(50) NULL,
    MontoTotal VARCHAR(50) NULL, Promocion VARCHAR(100) NULL, EMV_AID VARCHAR(100) NULL, EMV_AppLabel VARCHAR(100) NULL,
    EMV_ARQC VARCHAR(100) NULL, EMV_TC VARCHAR(100) NULL, EMV_TSI VARCHAR(100) NULL, InfoAdquiriente VARCHAR(255) NULL,
    AppName VARCHAR(100) NULL, PinpadSN VARCHAR(100) NULL, Prosa_BDU VARCHAR(100) NULL, MerchID VARCHAR(100) NULL, ErrHost VARCHAR(255) NULL
);

CREATE TABLE Bancomer (
    clv_bancomer BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    Secuencia INT NOT NULL,
    fecha DATETIME NOT NULL,
    sucursal INT NULL,
    clv_usuario BIGINT NULL,
    clv_tipotransaccion INT NULL,
    Afiliacion VARCHAR(50) NOT NULL DEFAULT '',
    Referencia VARCHAR(50) NULL,
    Referencia_financiera VARCHAR(50) NULL,
    Autorizacion VARCHAR(50) NULL,
    id INT NULL,
    codigo VARCHAR(10) NULL,
    leyenda VARCHAR(255) NULL,
    request TEXT NULL, response TEXT NULL,
    terminal VARCHAR(50) NULL,
    importe DECIMAL(19,4) NULL,
    modoingreso VARCHAR(10) NULL,
    tarjeta VARCHAR(50) NULL,
    AID VARCHAR(100) NULL, criptograma VARCHAR(255) NULL, firma_autografa VARCHAR(10) NULL, firma_electronica VARCHAR(10) NULL,
    Firma_qps VARCHAR(10) NULL, emisor VARCHAR(100) NULL, nombre VARCHAR(150) NULL, tipo_promocion INT NULL
);

INSERT INTO Promociones (descripcion, inicio, fin) VALUES ('10% de descuento en herramienta electrica', '2020-01-01', '2099-12-31');
INSERT INTO Cupones (clv_promocion, GUID, cliente) VALUES (1, 'CUPON-0001', NULL);

DELIMITER //

-- The payment of a sale (one row per sale, also before anything was paid), with the type of each form of payment.
CREATE PROCEDURE POSSPVentaCobroSelect(IN ID INT)
SELECT v.ID, v.Cliente, v.Importe * (1 - v.DescuentoGlobal / 100) + v.Impuestos AS Total,
       c.Importe1, c.FormaCobro1, c.Referencia1, (SELECT f.Tipo FROM FormasPago f WHERE f.FormaPago = c.FormaCobro1) AS Tipo1,
       c.Importe2, c.FormaCobro2, c.Referencia2, (SELECT f.Tipo FROM FormasPago f WHERE f.FormaPago = c.FormaCobro2) AS Tipo2,
       c.Importe3, c.FormaCobro3, c.Referencia3, (SELECT f.Tipo FROM FormasPago f WHERE f.FormaPago = c.FormaCobro3) AS Tipo3,
       c.Importe4, c.FormaCobro4, c.Referencia4, (SELECT f.Tipo FROM FormasPago f WHERE f.FormaPago = c.FormaCobro4) AS Tipo4,
       c.Importe5, c.FormaCobro5, c.Referencia5, (SELECT f.Tipo FROM FormasPago f WHERE f.FormaPago = c.FormaCobro5) AS Tipo5,
       IFNULL(c.Importe1, 0) + IFNULL(c.Importe2, 0) + IFNULL(c.Importe3, 0) + IFNULL(c.Importe4, 0) + IFNULL(c.Importe5, 0) AS TotalCobrado,
       c.Cajero, c.CtaDinero, cu.clv_cupon, fnBool(cu.clv_cupon IS NOT NULL) AS Aplicado, fnBool(cu.clv_cupon IS NULL) AS PorAplicar
  FROM Ventas v
  LEFT JOIN VentaCobro c ON c.ID = v.ID
  LEFT JOIN Cupones cu ON cu.ID = v.ID AND cu.aplicado = 1
 WHERE v.ID = ID //

CREATE PROCEDURE POSSPVentaCobroInsertUpdate(IN ID INT,
    IN Importe1 DECIMAL(19,4), IN FormaCobro1 VARCHAR(50), IN Referencia1 VARCHAR(100), IN Importe2 DECIMAL(19,4), IN FormaCobro2 VARCHAR(50),
    IN Referencia2 VARCHAR(100), IN Importe3 DECIMAL(19,4), IN FormaCobro3 VARCHAR(50), IN Referencia3 VARCHAR(100),
    IN Importe4 DECIMAL(19,4), IN FormaCobro4 VARCHAR(50), IN Referencia4 VARCHAR(100), IN Importe5 DECIMAL(19,4),
    IN FormaCobro5 VARCHAR(50), IN Referencia5 VARCHAR(100), IN Cajero VARCHAR(10), IN CtaDinero VARCHAR(20))
BEGIN
    REPLACE INTO VentaCobro (ID, Importe1, FormaCobro1, Referencia1, Importe2, FormaCobro2, Referencia2, Importe3, FormaCobro3, Referencia3,
            Importe4, FormaCobro4, Referencia4, Importe5, FormaCobro5, Referencia5, Cajero, CtaDinero, Fecha)
        VALUES (ID, Importe1, FormaCobro1, Referencia1, Importe2, FormaCobro2, Referencia2, Importe3, FormaCobro3, Referencia3,
            Importe4, FormaCobro4, Referencia4, Importe5, FormaCobro5, Referencia5, Cajero, CtaDinero, NOW());
    SELECT ID AS ID;
END //

CREATE PROCEDURE POSSPVentaCobroDelete(IN ID INT)
DELETE FROM VentaCobro WHERE VentaCobro.ID = ID //

-- The payment is valid when it covers the sale's total.
CREATE PROCEDURE POSSPVentaCobroValidacion(IN ID INT, OUT Mensaje VARCHAR(255), OUT Validacion TINYINT(1))
BEGIN
    DECLARE total, cobrado DECIMAL(19,4);
    SELECT ROUND(v.Importe * (1 - v.DescuentoGlobal / 100) + v.Impuestos, 2),
           ROUND(IFNULL(c.Importe1, 0) + IFNULL(c.Importe2, 0) + IFNULL(c.Importe3, 0) + IFNULL(c.Importe4, 0) + IFNULL(c.Importe5, 0), 2)
      INTO total, cobrado
      FROM Ventas v LEFT JOIN VentaCobro c ON c.ID = v.ID WHERE v.ID = ID;
    IF total IS NULL THEN
        SET Mensaje = 'El movimiento no existe';
    ELSEIF cobrado < total THEN
        SET Mensaje = CONCAT('El cobro (', FORMAT(cobrado, 2), ') no cubre el total del movimiento (', FORMAT(total, 2), ')');
    END IF;
    SET Validacion = Mensaje IS NULL;
END //

CREATE PROCEDURE POSSPCuponesSelect(IN cupon BIGINT)
SELECT c.* FROM Cupones c WHERE c.clv_cupon = cupon //

CREATE PROCEDURE POSSPCuponesSelectDynamic(IN WhereCondition TEXT)
BEGIN
    SET @sql = CONCAT('SELECT * FROM Cupones WHERE ', IF(IFNULL(WhereCondition, '') = '', '1=1', WhereCondition), ' ORDER BY clv_cupon');
    PREPARE stmt FROM @sql;
    EXECUTE stmt;
    DEALLOCATE PREPARE stmt;
END //

CREATE PROCEDURE POSSPCuponesInsert(IN clv_promocion BIGINT, IN GUID VARCHAR(50), IN cliente VARCHAR(32), IN aplicado TINYINT(1),
    IN fecha_aplicacion DATETIME, OUT clv_cupon BIGINT)
BEGIN
    INSERT INTO Cupones (clv_promocion, GUID, cliente, aplicado, fecha_aplicacion) VALUES (clv_promocion, GUID, cliente, IFNULL(aplicado, 0), fecha_aplicacion);
    SET clv_cupon = LAST_INSERT_ID();
END //

CREATE PROCEDURE POSSPCuponesInsertUpdate(IN clv_cupon BIGINT, IN clv_promocion BIGINT, IN GUID VARCHAR(50), IN cliente VARCHAR(32),
    IN aplicado TINYINT(1), IN fecha_aplicacion DATETIME)
UPDATE Cupones c SET c.clv_promocion = clv_promocion, c.GUID = GUID, c.cliente = cliente, c.aplicado = IFNULL(aplicado, 0),
       c.fecha_aplicacion = fecha_aplicacion
 WHERE c.clv_cupon = clv_cupon //

CREATE PROCEDURE POSSPCuponesDelete(IN clv_cupon BIGINT)
DELETE FROM Cupones WHERE Cupones.clv_cupon = clv_cupon //

-- The coupons with the typed code, whether their promotion is current and whether they were used.
CREATE PROCEDURE POSSPCuponesSearch(IN criteria VARCHAR(50))
SELECT c.clv_cupon, fnBool(NOW() BETWEEN p.inicio AND p.fin) AS vigente, c.aplicado, c.GUID AS texto, p.descripcion, p.inicio, p.fin
  FROM Cupones c JOIN Promociones p ON p.clv_promocion = c.clv_promocion
 WHERE c.GUID = criteria //

CREATE PROCEDURE POSSPCuponesAplicar(IN clv_cupon BIGINT, IN ID INT)
BEGIN
    DECLARE vGUID VARCHAR(50);
    DECLARE vCliente VARCHAR(32);
    DECLARE vAplicado, vVigente INT;
    DECLARE vDescripcion VARCHAR(200);
    SELECT c.GUID, c.cliente, c.aplicado, NOW() BETWEEN p.inicio AND p.fin, p.descripcion INTO vGUID, vCliente, vAplicado, vVigente, vDescripcion
      FROM Cupones c JOIN Promociones p ON p.clv_promocion = c.clv_promocion WHERE c.clv_cupon = clv_cupon;
    IF vGUID IS NULL THEN
        SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'El cupon no existe';
    ELSEIF vAplicado THEN
        SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'El cupon ya fue aplicado';
    ELSEIF NOT vVigente THEN
        SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'El cupon no esta vigente';
    ELSEIF NOT EXISTS (SELECT 1 FROM Ventas v WHERE v.ID = ID AND v.Estatus = 'SINAFECTAR' AND v.Cliente = IFNULL(vCliente, v.Cliente)) THEN
        SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'El cupon no aplica a este movimiento';
    ELSEIF EXISTS (SELECT 1 FROM Cupones c WHERE c.ID = ID AND c.aplicado = 1) THEN
        SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'El movimiento ya tiene un cupon aplicado';
    END IF;
    UPDATE Cupones c SET c.aplicado = 1, c.fecha_aplicacion = NOW(), c.ID = ID WHERE c.clv_cupon = clv_cupon;
    SELECT CONCAT('Cupon ', vGUID, ' aplicado: ', vDescripcion) AS Mensaje;
END //

CREATE PROCEDURE POSSPCuponesCancelar(IN clv_cupon BIGINT, IN ID INT)
BEGIN
    IF NOT EXISTS (SELECT 1 FROM Cupones c JOIN Ventas v ON v.ID = c.ID WHERE c.clv_cupon = clv_cupon AND c.ID = ID AND c.aplicado = 1
                      AND v.Estatus = 'SINAFECTAR') THEN
        SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'El cupon no esta aplicado a un movimiento sin afectar';
    END IF;
    UPDATE Cupones c SET c.aplicado = 0, c.fecha_aplicacion = NULL, c.ID = NULL WHERE c.clv_cupon = clv_cupon;
    SELECT CONCAT('Cupon ', (SELECT c.GUID FROM Cupones c WHERE c.clv_cupon = clv_cupon), ' cancelado') AS Mensaje;
END //

-- Key -1 opens a new transaction record; an existing key gives that record back.
CREATE PROCEDURE POSSPFirstDataCreateRecord(IN clv_firstdata BIGINT, IN sucursal INT, IN clv_usuario BIGINT, IN clv_tipotransaccion BIGINT)
BEGIN
    IF IFNULL(clv_firstdata, -1) <= 0 THEN
        INSERT INTO FirstData (sucursal, clv_usuario, clv_tipotransaccion, fecha) VALUES (sucursal, clv_usuario, clv_tipotransaccion, NOW());
        SELECT LAST_INSERT_ID() AS clv_firstdata;
    ELSE
        SELECT f.clv_firstdata FROM FirstData f WHERE f.clv_firstdata = clv_firstdata;
    END IF;
END //

CREATE PROCEDURE POSSPFirstDataSelect(IN clv_firstdata BIGINT)
SELECT f.* FROM FirstData f WHERE f.clv_firstdata = clv_firstdata //

CREATE PROCEDURE POSSPFirstDataInsert(IN id BIGINT, IN sucursal INT, IN clv_usuario BIGINT, IN request TEXT, IN response TEXT,
    IN Operacion VARCHAR(100), IN Resultado VARCHAR(100), IN InfoTrasnsaccion VARCHAR(255), IN ModoIngreso VARCHAR(50), IN Banco VARCHAR(100),
    IN Afiliacion VARCHAR(50), IN TerminalID VARCHAR(50), IN Pan VARCHAR(50), IN InfoEmisor VARCHAR(255), IN TarjetaHabiente VARCHAR(150),
    IN NumAutorizacion VARCHAR(50), IN NumOperacion VARCHAR(50), IN NumReferencia VARCHAR(50), IN MontoTotal VARCHAR(50),
    IN Promocion VARCHAR(100), IN EMV_AID VARCHAR(100), IN EMV_AppLabel VARCHAR(100), IN EMV_ARQC VARCHAR(100), IN EMV_TC VARCHAR(100),
    IN EMV_TSI VARCHAR(100), IN InfoAdquiriente VARCHAR(255), IN AppName VARCHAR(100), IN PinpadSN VARCHAR(100), IN Prosa_BDU VARCHAR(100),
    IN MerchID VARCHAR(100), IN ErrHost VARCHAR(255), OUT clv_firstdata BIGINT)
BEGIN
    INSERT INTO FirstData (id, sucursal, clv_usuario, fecha, request, response, Operacion, Resultado, InfoTransaccion, ModoIngreso, Banco,
            Afiliacion, TerminalID, Pan, InfoEmisor, TarjetaHabiente, NumAutorizacion, NumOperacion, NumReferencia, MontoTotal, Promocion,
            EMV_AID, EMV_AppLabel, EMV_ARQC, EMV_TC, EMV_TSI, InfoAdquiriente, AppName, PinpadSN, Prosa_BDU, MerchID, ErrHost)
        VALUES (id, sucursal, clv_usuario, NOW(), request, response, Operacion, Resultado, InfoTrasnsaccion, ModoIngreso, Banco,
            Afiliacion, TerminalID, Pan, InfoEmisor, TarjetaHabiente, NumAutorizacion, NumOperacion, NumReferencia, MontoTotal, Promocion,
            EMV_AID, EMV_AppLabel, EMV_ARQC, EMV_TC, EMV_TSI, InfoAdquiriente, AppName, PinpadSN, Prosa_BDU, MerchID, ErrHost);
    SET clv_firstdata = LAST_INSERT_ID();
END //

-- The response arrives as the program read it: the whole receive buffer, the frame followed by NUL padding.
CREATE PROCEDURE POSSPFirstDataInsertUpdate(IN clv_firstdata BIGINT, IN id BIGINT, IN sucursal INT, IN clv_usuario BIGINT, IN request TEXT,
    IN response MEDIUMTEXT, IN Operacion VARCHAR(100), IN Resultado VARCHAR(100), IN InfoTransaccion VARCHAR(255), IN ModoIngreso VARCHAR(50),
    IN Banco VARCHAR(100), IN Afiliacion VARCHAR(50), IN TerminalID VARCHAR(50), IN Pan VARCHAR(50), IN InfoEmisor VARCHAR(255),
    IN TarjetaHabiente VARCHAR(150), IN NumAutorizacion VARCHAR(50), IN NumOperacion VARCHAR(50), IN NumReferencia VARCHAR(50),
    IN MontoTotal VARCHAR(50), IN Promocion VARCHAR(100), IN EMV_AID VARCHAR(100), IN EMV_AppLabel VARCHAR(100), IN EMV_ARQC VARCHAR(100),
    IN EMV_TC VARCHAR(100), IN EMV_TSI VARCHAR(100), IN InfoAdquiriente VARCHAR(255), IN AppName VARCHAR(100), IN PinpadSN VARCHAR(100),
    IN Prosa_BDU VARCHAR(100), IN MerchID VARCHAR(100), IN ErrHost VARCHAR(255))
UPDATE FirstData f SET f.id = id, f.sucursal = sucursal, f.clv_usuario = clv_usuario, f.request = request, f.response = TRIM(TRAILING CHAR(0) FROM response),
       f.Operacion = Operacion, f.Resultado = Resultado, f.InfoTransaccion = InfoTransaccion, f.ModoIngreso = ModoIngreso, f.Banco = Banco,
       f.Afiliacion = Afiliacion, f.TerminalID = TerminalID, f.Pan = Pan, f.InfoEmisor = InfoEmisor, f.TarjetaHabiente = TarjetaHabiente,
       f.NumAutorizacion = NumAutorizacion, f.NumOperacion = NumOperacion, f.NumReferencia = NumReferencia, f.MontoTotal = MontoTotal,
       f.Promocion = Promocion, f.EMV_AID = EMV_AID, f.EMV_AppLabel = EMV_AppLabel, f.EMV_ARQC = EMV_ARQC, f.EMV_TC = EMV_TC,
       f.EMV_TSI = EMV_TSI, f.InfoAdquiriente = InfoAdquiriente, f.AppName = AppName, f.PinpadSN = PinpadSN, f.Prosa_BDU = Prosa_BDU,
       f.MerchID = MerchID, f.ErrHost = ErrHost
 WHERE f.clv_firstdata = clv_firstdata //

CREATE PROCEDURE POSSPFirstDataDelete(IN clv_firstdata BIGINT)
DELETE FROM FirstData WHERE FirstData.clv_firstdata = clv_firstdata //

-- The voucher: the transaction with the sale it paid.
CREATE PROCEDURE POSSPFirstDataGetReporte(IN clv_firstdata BIGINT)
SELECT f.*, v.Mov, v.MovID, v.Cliente FROM FirstData f LEFT JOIN Ventas v ON v.ID = f.id WHERE f.clv_firstdata = clv_firstdata //

-- Key -1 opens a new record with the branch's next sequence; an existing key gives it back.
CREATE PROCEDURE POSSPBancomerCreateRecord(IN clv_bancomer BIGINT, IN sucursal INT, IN clv_usuario BIGINT, IN clv_tipotransaccion INT)
BEGIN
    IF IFNULL(clv_bancomer, -1) <= 0 THEN
        INSERT INTO Bancomer (Secuencia, fecha, sucursal, clv_usuario, clv_tipotransaccion)
            SELECT IFNULL(MAX(b.Secuencia), 0) + 1, NOW(), sucursal, clv_usuario, clv_tipotransaccion FROM Bancomer b WHERE b.sucursal = sucursal;
        UPDATE Bancomer b SET b.Referencia = LPAD(b.clv_bancomer, 12, '0') WHERE b.clv_bancomer = LAST_INSERT_ID();
        SELECT LAST_INSERT_ID() AS clv_bancomer;
    ELSE
        SELECT b.clv_bancomer FROM Bancomer b WHERE b.clv_bancomer = clv_bancomer;
    END IF;
END //

CREATE PROCEDURE POSSPBancomerSelect(IN clv_bancomer BIGINT)
SELECT b.*, NOW() AS hoy FROM Bancomer b WHERE b.clv_bancomer = clv_bancomer //

CREATE PROCEDURE POSSPBancomerUpdate(IN clv_bancomer BIGINT, IN id INT, IN codigo VARCHAR(10), IN leyenda VARCHAR(255),
    IN clv_tipotransaccion INT, IN request TEXT, IN response TEXT, IN terminal VARCHAR(50), IN importe DECIMAL(19,4),
    IN Autorizacion VARCHAR(50), IN modoingreso VARCHAR(10), IN Referencia_financiera VARCHAR(50), IN tarjeta VARCHAR(50),
    IN AID VARCHAR(100), IN criptograma VARCHAR(255), IN firma_autografa VARCHAR(10), IN firma_electronica VARCHAR(10),
    IN Firma_qps VARCHAR(10), IN emisor VARCHAR(100), IN nombre VARCHAR(150), IN tipo_promocion INT)
UPDATE Bancomer b SET b.id = id, b.codigo = codigo, b.leyenda = leyenda, b.clv_tipotransaccion = clv_tipotransaccion, b.request = request,
       b.response = response, b.terminal = terminal, b.importe = importe, b.Autorizacion = Autorizacion, b.modoingreso = modoingreso,
       b.Referencia_financiera = Referencia_financiera, b.tarjeta = tarjeta, b.AID = AID, b.criptograma = criptograma,
       b.firma_autografa = firma_autografa, b.firma_electronica = firma_electronica, b.Firma_qps = Firma_qps, b.emisor = emisor,
       b.nombre = nombre, b.tipo_promocion = tipo_promocion
 WHERE b.clv_bancomer = clv_bancomer //

-- The voucher: the transaction with the sale it paid.
CREATE PROCEDURE POSSPBancomerGetReporte(IN clv_bancomer BIGINT)
SELECT b.*, v.Mov, v.MovID, v.Cliente FROM Bancomer b LEFT JOIN Ventas v ON v.ID = b.id WHERE b.clv_bancomer = clv_bancomer //

DELIMITER ;
