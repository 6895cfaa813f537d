-- Sales documents and their lines (002 Logistics/Ventas.vb, DetalleVenta.vb): saving, validation, posting,
-- cancelling, copying, kardex and shipments, report data, credit notes, dashboard, freight and loyalty points.
-- Posting a Nota, Factura or Factura Electronica takes its lines out of the stock of its warehouse, a
-- Devolucion Venta or Dev Electronica puts them back (each with its kardex lines); both end CONCLUIDO. A Pedido,
-- Cotizacion or Servicio ends PENDIENTE, and posting it again generates the movement it names (GenerarMov) as a
-- new unposted sale, closing the origin. Cancelling a concluded sale gives its stock back.
-- FechaEmision is the document's date (the sales list filters on it); FechaRegistro the moment it was saved.

CREATE TABLE Ventas (
    ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    Mov VARCHAR(30) NOT NULL,
    MovID VARCHAR(20) NULL,
    Estatus VARCHAR(15) NOT NULL DEFAULT 'SINAFECTAR',
    FechaEmision DATE NOT NULL,
    FechaRegistro DATETIME NOT NULL,
    FechaRequerida DATETIME NULL,
    Cliente VARCHAR(32) NOT NULL,
    EnviarA INT NULL,
    Almacen VARCHAR(10) NULL,
    Agente VARCHAR(10) NULL,
    Observaciones VARCHAR(500) NULL,
    Concepto VARCHAR(50) NULL,
    Sobreprecio VARCHAR(50) NULL,
    FacturaDevolucion VARCHAR(50) NULL,
    UsoCFDI VARCHAR(10) NULL,
    ListaPrecios INT NULL,
    Sucursal INT NOT NULL,
    Condicion VARCHAR(50) NULL,
    Descuento VARCHAR(50) NULL,
    DescuentoGlobal DOUBLE NOT NULL DEFAULT 0,
    Importe DECIMAL(19,4) NOT NULL DEFAULT 0,
    Impuestos DECIMAL(19,4) NOT NULL DEFAULT 0,
    Autorizado BIGINT NULL,
    Origen INT NULL,
    PuntosOtorgados DOUBLE NULL,
    PuntosRedimidos DOUBLE NULL,
    ServicioArticulo VARCHAR(20) NULL,
    FleteAutorizadoPor VARCHAR(100) NULL,
    FleteMotivo VARCHAR(255) NULL,
    CanceladoPor BIGINT NULL,
    MotivoCancelacion VARCHAR(255) NULL,
    FechaCancelacion DATETIME NULL
);

CREATE TABLE DetalleVenta (
    ID INT NOT NULL,
    Renglon DOUBLE NOT NULL,
    RenglonID INT NOT NULL,
    Cantidad DOUBLE NOT NULL,
    CantidadA DOUBLE NULL,
    Articulo VARCHAR(20) NOT NULL,
    Precio DECIMAL(19,4) NOT NULL,
    Impuesto DOUBLE NOT NULL DEFAULT 0,
    DescuentoLinea DECIMAL(9,4) NULL,
    DescuentoRenueva DOUBLE NULL,
    ArticuloRenueva VARCHAR(20) NULL,
    trd_Cantidad INT NULL,
    trd_Marca VARCHAR(50) NULL,
    trd_SKU VARCHAR(50) NULL,
    PRIMARY KEY (ID, Renglon)
);

-- Shipments of a sale, with the carrier's tracking link.
CREATE TABLE Embarques (
    ID INT NOT NULL,
    Paqueteria VARCHAR(50) NOT NULL,
    Guia VARCHAR(50) NOT NULL,
    FechaEmbarque DATETIME NOT NULL,
    LinkRastreo VARCHAR(255) NULL,
    PRIMARY KEY (ID, Guia)
);

DELIMITER //

-- The header as the program reads it; WhereCondition is the filter the grids build (raw SQL on these columns).
-- PinPad is worked out over the filtered rows, where it stays a Boolean column (the list compares it as "False").
CREATE PROCEDURE POSSPVentasSelectDynamic(IN Sucursal INT, IN WhereCondition TEXT)
BEGIN
    SET @sql = CONCAT('SELECT Ventas.*, fnBool(EXISTS (SELECT 1 FROM VentaCobro vc JOIN FormasPago f ON f.FormaPago IN (vc.FormaCobro1, ',
        'vc.FormaCobro2, vc.FormaCobro3, vc.FormaCobro4, vc.FormaCobro5) WHERE vc.ID = Ventas.ID AND f.Tipo = 4)) AS PinPad ',
        'FROM (SELECT v.ID, v.Mov, v.MovID, ',
        '(SELECT t.descripcion FROM TiposMovimiento t WHERE t.tipo_movimiento = v.Mov AND t.modulo = ''VTAS'' LIMIT 1) AS MovDesc, ',
        'v.Estatus, (SELECT e.Descripcion FROM Estatus e WHERE e.Estatus = v.Estatus) AS EstatusDesc, v.FechaEmision, v.FechaRegistro, ',
        'v.FechaRequerida, v.Cliente, c.Nombre, v.Almacen, (SELECT a.Nombre FROM Almacenes a WHERE a.Almacen = v.Almacen) AS NombreAlmacen, ',
        'v.EnviarA, v.Agente, v.Observaciones, v.Concepto, v.Sobreprecio, v.FacturaDevolucion, v.UsoCFDI, v.ListaPrecios, v.Sucursal, ',
        'v.Condicion, v.Descuento, v.DescuentoGlobal, v.Importe, v.Impuestos, v.Importe * (1 - v.DescuentoGlobal / 100) AS Subtotal, ',
        'v.Impuestos AS TotalImpuestos, v.Importe * (1 - v.DescuentoGlobal / 100) + v.Impuestos AS Total, v.Autorizado, v.Origen, ',
        'cu.clv_cupon AS CuponAplicado, cu.GUID AS CuponNo, p.descripcion AS Promocion, v.PuntosOtorgados, v.PuntosRedimidos, ',
        'v.ServicioArticulo FROM Ventas v LEFT JOIN Clientes c ON c.Cliente = v.Cliente ',
        'LEFT JOIN Cupones cu ON cu.ID = v.ID AND cu.aplicado = 1 LEFT JOIN Promociones p ON p.clv_promocion = cu.clv_promocion) Ventas ',
        'WHERE (? IS NULL OR Sucursal = ?) AND (', IF(IFNULL(WhereCondition, '') = '', '1=1', WhereCondition), ') ORDER BY ID DESC');
    SET @suc = IF(Sucursal > 0, Sucursal, NULL);
    PREPARE stmt FROM @sql;
    EXECUTE stmt USING @suc, @suc;
    DEALLOCATE PREPARE stmt;
END //

CREATE PROCEDURE POSSPVentasSelect(IN ID INT)
BEGIN
    SET @VentasID = IFNULL(ID, -1);
    CALL POSSPVentasSelectDynamic(NULL, 'ID = @VentasID');
END //

-- Key -1 (or none) inserts an unposted sale; returns the sale's ID. The global discount is the customer's.
CREATE PROCEDURE POSSPVentasInsertUpdate(IN ID INT, IN Mov VARCHAR(30), IN Cliente VARCHAR(32), IN EnviarA INT, IN Almacen VARCHAR(10),
    IN Agente VARCHAR(10), IN Condicion VARCHAR(50), IN Descuento VARCHAR(50), IN Importe DECIMAL(19,4), IN Impuestos DECIMAL(19,4),
    IN Observaciones VARCHAR(500), IN Sucursal INT, IN Concepto VARCHAR(50), IN Sobreprecio VARCHAR(50), IN Autorizado BIGINT,
    IN FacturaDevolucion VARCHAR(50), IN ClaveUsoCFDI VARCHAR(10), IN ListaPrecios INT)
BEGIN
    DECLARE clave INT DEFAULT IFNULL(ID, -1);
    DECLARE porcentaje DOUBLE DEFAULT IF(Descuento IS NULL, 0, IFNULL((SELECT c.Porcentaje FROM Clientes c WHERE c.Cliente = Cliente), 0));
    IF clave <= 0 THEN
        INSERT INTO Ventas (Mov, Estatus, FechaEmision, FechaRegistro, Cliente, EnviarA, Almacen, Agente, Condicion, Descuento, DescuentoGlobal,
                Importe, Impuestos, Observaciones, Sucursal, Concepto, Sobreprecio, Autorizado, FacturaDevolucion, UsoCFDI, ListaPrecios)
            VALUES (Mov, 'SINAFECTAR', CURDATE(), NOW(), Cliente, EnviarA, Almacen, Agente, Condicion, Descuento, porcentaje,
                IFNULL(Importe, 0), IFNULL(Impuestos, 0), Observaciones, Sucursal, Concepto, Sobreprecio, Autorizado, FacturaDevolucion,
                ClaveUsoCFDI, ListaPrecios);
        SET clave = LAST_INSERT_ID();
    ELSE
        UPDATE Ventas v SET v.Cliente = Cliente, v.EnviarA = EnviarA, v.Almacen = Almacen, v.Agente = Agente, v.Condicion = Condicion,
               v.Descuento = Descuento, v.DescuentoGlobal = porcentaje, v.Importe = IFNULL(Importe, 0), v.Impuestos = IFNULL(Impuestos, 0),
               v.Observaciones = Observaciones, v.Concepto = Concepto, v.Sobreprecio = Sobreprecio,
               v.Autorizado = IFNULL(Autorizado, v.Autorizado), v.FacturaDevolucion = FacturaDevolucion, v.UsoCFDI = ClaveUsoCFDI,
               v.ListaPrecios = IFNULL(ListaPrecios, v.ListaPrecios)
         WHERE v.ID = clave;
    END IF;
    SELECT clave AS ID;
END //

-- The lines with the article's data and prices for the price list; the amounts as the program computes them.
CREATE PROCEDURE POSSPDetalleVentaSelect(IN ID INT, IN ListaPrecios INT, IN Sucursal INT)
SELECT d.ID, d.Renglon, d.RenglonID, d.Cantidad, d.CantidadA, IFNULL(e.Existencia, 0) AS Disponible, d.Articulo, a.Descripcion, a.Codigo,
       a.Familia, a.Peso, a.Categoria, v.Sucursal, al.Sucursal AS SucursalAlmacen,
       p0.Precio AS PrecioLista, ROUND(p0.Precio * (1 + a.Impuesto / 100), 2) AS PrecioListaNeto,
       d.Precio, ROUND(d.Precio * (1 + d.Impuesto / 100), 2) AS PrecioNeto,
       pl.Precio AS PrecioUsuario, ROUND(pl.Precio * (1 + a.Impuesto / 100), 2) AS PrecioUsuarioNeto,
       IFNULL(pl.PrecioAsociado, pl.Precio) AS PrecioAsociado, ROUND(IFNULL(pl.PrecioAsociado, pl.Precio) * (1 + a.Impuesto / 100), 2) AS PrecioAsociadoNeto,
       d.DescuentoLinea, a.PermiteDescuento, a.Puntos AS PuntosAsociado, a.Puntos AS PuntosUsuario, d.Impuesto, a.CambiaPrecio,
       d.Cantidad * a.Peso AS PesoTotal, d.Precio * d.Cantidad AS ImporteParcial,
       d.Precio * d.Cantidad * IFNULL(d.DescuentoLinea, 0) / 100 AS Descuento,
       d.Precio * d.Cantidad * (1 - IFNULL(d.DescuentoLinea, 0) / 100) AS Importe,
       d.Precio * d.Cantidad * (1 - IFNULL(d.DescuentoLinea, 0) / 100) * (1 - v.DescuentoGlobal / 100) * d.Impuesto / 100 AS Impuestos,
       d.DescuentoRenueva, d.ArticuloRenueva, d.trd_Cantidad, d.trd_Marca, d.trd_SKU
  FROM DetalleVenta d
  JOIN Ventas v ON v.ID = d.ID
  LEFT JOIN Articulos a ON a.Articulo = d.Articulo
  LEFT JOIN Precios p0 ON p0.Articulo = d.Articulo AND p0.ListaPrecios = 0
  LEFT JOIN Precios pl ON pl.Articulo = d.Articulo AND pl.ListaPrecios = IFNULL(ListaPrecios, IFNULL(v.ListaPrecios, 1))
  LEFT JOIN Existencias e ON e.Articulo = d.Articulo AND e.Almacen = v.Almacen
  LEFT JOIN Almacenes al ON al.Almacen = v.Almacen
 WHERE d.ID = ID
 ORDER BY d.Renglon //

CREATE PROCEDURE POSSPDetalleVentaInsertUpdate(IN ID INT, IN Renglon DOUBLE, IN RenglonID INT, IN Cantidad DOUBLE, IN CantidadA DOUBLE,
    IN Articulo VARCHAR(20), IN Precio DECIMAL(19,4), IN Impuesto DOUBLE, IN DescuentoLinea DECIMAL(9,4), IN DescuentoRenueva DOUBLE,
    IN ArticuloRenueva VARCHAR(20), IN trd_Cantidad INT, IN trd_Marca VARCHAR(50), IN trd_SKU VARCHAR(50))
INSERT INTO DetalleVenta (ID, Renglon, RenglonID, Cantidad, CantidadA, Articulo, Precio, Impuesto, DescuentoLinea, DescuentoRenueva,
        ArticuloRenueva, trd_Cantidad, trd_Marca, trd_SKU)
    VALUES (ID, Renglon, RenglonID, Cantidad, CantidadA, Articulo, Precio, IFNULL(Impuesto, 0), DescuentoLinea, DescuentoRenueva,
        ArticuloRenueva, trd_Cantidad, trd_Marca, trd_SKU)
    ON DUPLICATE KEY UPDATE RenglonID = VALUES(RenglonID), Cantidad = VALUES(Cantidad), CantidadA = VALUES(CantidadA),
        Articulo = VALUES(Articulo), Precio = VALUES(Precio), Impuesto = VALUES(Impuesto), DescuentoLinea = VALUES(DescuentoLinea),
        DescuentoRenueva = VALUES(DescuentoRenueva), ArticuloRenueva = VALUES(ArticuloRenueva), trd_Cantidad = VALUES(trd_Cantidad),
        trd_Marca = VALUES(trd_Marca), trd_SKU = VALUES(trd_SKU) //

CREATE PROCEDURE POSSPDetalleVentaDelete(IN ID INT, IN Renglon DOUBLE)
DELETE FROM DetalleVenta WHERE DetalleVenta.ID = ID AND DetalleVenta.Renglon = Renglon //

-- The first article whose stock in the warehouse does not cover the sale's quantity (NULL when all do).
CREATE FUNCTION fnVentaFaltante(pID INT) RETURNS VARCHAR(20) READS SQL DATA
RETURN (SELECT d.Articulo FROM DetalleVenta d
          JOIN Ventas v ON v.ID = d.ID
          JOIN Articulos a ON a.Articulo = d.Articulo AND a.Servicio = 0
          LEFT JOIN Existencias e ON e.Almacen = v.Almacen AND e.Articulo = d.Articulo
         WHERE d.ID = pID
         GROUP BY d.Articulo, e.Existencia
        HAVING SUM(d.Cantidad) > IFNULL(e.Existencia, 0)
         LIMIT 1) //

CREATE PROCEDURE POSSPVentasValidacion(IN ID INT, OUT Mensaje VARCHAR(255), OUT Validacion TINYINT(1))
BEGIN
    DECLARE vMov, vEstatus VARCHAR(30);
    DECLARE falta VARCHAR(20);
    SELECT v.Mov, v.Estatus INTO vMov, vEstatus FROM Ventas v WHERE v.ID = ID;
    IF vMov IS NULL THEN
        SET Mensaje = 'El movimiento no existe';
    ELSEIF vEstatus IN ('CONCLUIDO', 'CANCELADO') THEN
        SET Mensaje = CONCAT('El movimiento ya esta ', vEstatus);
    ELSEIF NOT EXISTS (SELECT 1 FROM DetalleVenta d WHERE d.ID = ID) THEN
        SET Mensaje = 'El movimiento no tiene partidas';
    ELSEIF EXISTS (SELECT 1 FROM DetalleVenta d WHERE d.ID = ID AND d.Cantidad <= 0) THEN
        SET Mensaje = 'Las cantidades de las partidas deben ser mayores a cero';
    ELSEIF vEstatus = 'SINAFECTAR' AND vMov IN ('Nota', 'Factura', 'Factura Electronica') THEN
        SET falta = fnVentaFaltante(ID);
        IF falta IS NOT NULL THEN
            SET Mensaje = CONCAT('Existencia insuficiente del articulo ', falta);
        END IF;
    END IF;
    SET Validacion = Mensaje IS NULL;
END //

CREATE PROCEDURE POSSPVentasOpcionesAfectar(IN ID INT)
SELECT fnBool(v.Mov IN ('Factura Electronica', 'Dev Electronica')) AS GeneraCFD,
       IF(v.Estatus IN ('PENDIENTE', 'CONFIRMAR'), 'GENERAR', 'AFECTAR') AS Accion, 'TODO' AS Base, fnBool(TRUE) AS HasToPrint,
       fnBool(v.Mov IN ('Nota', 'Factura', 'Factura Electronica') AND IFNULL(c.TarjetaActiva, 0) = 1) AS OtorgaPuntos,
       fnBool(v.Estatus IN ('PENDIENTE', 'CONFIRMAR')) AS GeneraMovimiento
  FROM Ventas v LEFT JOIN Clientes c ON c.Cliente = v.Cliente
 WHERE v.ID = ID //

-- Moves the stock of every line of a posted sale: Signo -1 takes it out of the warehouse, 1 puts it back.
CREATE PROCEDURE POSSPVentasMueveExistencias(IN pID INT, IN pSigno INT)
BEGIN
    DECLARE fin INT DEFAULT 0;
    DECLARE vAlmacen VARCHAR(10);
    DECLARE vMov VARCHAR(30);
    DECLARE vMovID VARCHAR(20);
    DECLARE vArticulo VARCHAR(20);
    DECLARE vCantidad DOUBLE;
    DECLARE lineas CURSOR FOR SELECT d.Articulo, SUM(d.Cantidad) FROM DetalleVenta d WHERE d.ID = pID GROUP BY d.Articulo;
    DECLARE CONTINUE HANDLER FOR NOT FOUND SET fin = 1;
    SELECT v.Almacen, v.Mov, v.MovID INTO vAlmacen, vMov, vMovID FROM Ventas v WHERE v.ID = pID;
    OPEN lineas;
    leer: LOOP
        FETCH lineas INTO vArticulo, vCantidad;
        IF fin THEN LEAVE leer; END IF;
        CALL POSSPExistenciasAfectar(vAlmacen, vArticulo, pSigno * vCantidad, 'VTAS', pID, vMov, vMovID);
    END LOOP;
    CLOSE lineas;
END //

-- A new unposted sale with the header and lines of pID; with an origin, it is generated from a pending
-- document and takes the quantities to apply (CantidadA) where they are given.
CREATE PROCEDURE POSSPVentasGenera(IN pID INT, IN pMov VARCHAR(30), IN pOrigen INT, OUT pNewID INT)
BEGIN
    INSERT INTO Ventas (Mov, Estatus, FechaEmision, FechaRegistro, Cliente, EnviarA, Almacen, Agente, Observaciones, Concepto, Sobreprecio,
            FacturaDevolucion, UsoCFDI, ListaPrecios, Sucursal, Condicion, Descuento, DescuentoGlobal, Importe, Impuestos, Origen)
        SELECT pMov, 'SINAFECTAR', CURDATE(), NOW(), v.Cliente, v.EnviarA, v.Almacen, v.Agente, v.Observaciones, v.Concepto, v.Sobreprecio,
               v.FacturaDevolucion, v.UsoCFDI, v.ListaPrecios, v.Sucursal, v.Condicion, v.Descuento, v.DescuentoGlobal, v.Importe,
               v.Impuestos, pOrigen
          FROM Ventas v WHERE v.ID = pID;
    SET pNewID = LAST_INSERT_ID();
    INSERT INTO DetalleVenta (ID, Renglon, RenglonID, Cantidad, CantidadA, Articulo, Precio, Impuesto, DescuentoLinea, DescuentoRenueva,
            ArticuloRenueva, trd_Cantidad, trd_Marca, trd_SKU)
        SELECT pNewID, d.Renglon, d.RenglonID, IF(pOrigen IS NOT NULL AND d.CantidadA > 0, d.CantidadA, d.Cantidad), NULL, d.Articulo,
               d.Precio, d.Impuesto, d.DescuentoLinea, d.DescuentoRenueva, d.ArticuloRenueva, d.trd_Cantidad, d.trd_Marca, d.trd_SKU
          FROM DetalleVenta d WHERE d.ID = pID;
END //

-- Posts the sale; the "Resultado" row says how: Tipo 'INFO' is success, anything else a refusal (OkRef tells why).
CREATE PROCEDURE POSSPVentasAfectar(IN ID INT, IN Accion VARCHAR(20), IN Base VARCHAR(20), IN GenerarMov VARCHAR(30))
BEGIN
    DECLARE vMov, vEstatus VARCHAR(30);
    DECLARE vMovID VARCHAR(20);
    DECLARE vSucursal, nuevo INT;
    DECLARE falta VARCHAR(20);
    DECLARE error VARCHAR(255);
    DECLARE EXIT HANDLER FOR SQLEXCEPTION BEGIN ROLLBACK; RESIGNAL; END;
    START TRANSACTION;
    SELECT v.Mov, v.Estatus, v.Sucursal INTO vMov, vEstatus, vSucursal FROM Ventas v WHERE v.ID = ID FOR UPDATE;
    IF vMov IS NULL THEN
        SET error = 'El movimiento no existe';
    ELSEIF Accion = 'GENERAR' AND vEstatus NOT IN ('PENDIENTE', 'CONFIRMAR') OR Accion = 'AFECTAR' AND vEstatus <> 'SINAFECTAR' THEN
        SET error = CONCAT('El movimiento esta ', vEstatus);
    ELSEIF Accion = 'GENERAR' AND IFNULL(GenerarMov, '') = '' THEN
        SET error = 'Indique el movimiento a generar';
    ELSEIF Accion = 'AFECTAR' AND vMov IN ('Nota', 'Factura', 'Factura Electronica') THEN
        SET falta = fnVentaFaltante(ID);
        IF falta IS NOT NULL THEN
            SET error = CONCAT('Existencia insuficiente<BR>Articulo ', falta);
        END IF;
    END IF;
    IF error IS NOT NULL THEN
        ROLLBACK;
        SELECT 1 AS Ok, error AS OkRef, 'ERROR' AS Tipo, CONCAT(IFNULL(vMov, ''), ' ', ID) AS Referencia;
    ELSE
        IF Accion = 'GENERAR' THEN
            CALL POSSPVentasGenera(ID, GenerarMov, ID, nuevo);
            UPDATE Ventas v SET v.Estatus = 'CONCLUIDO' WHERE v.ID = ID;
            SELECT v.MovID INTO vMovID FROM Ventas v WHERE v.ID = ID;
        ELSE
            SELECT CAST(IFNULL(MAX(CAST(v.MovID AS UNSIGNED)), 0) + 1 AS CHAR) INTO vMovID
              FROM Ventas v WHERE v.Mov = vMov AND v.Sucursal = vSucursal AND v.MovID IS NOT NULL FOR UPDATE;
            UPDATE Ventas v SET v.MovID = vMovID, v.FechaEmision = CURDATE(),
                   v.Estatus = IF(vMov IN ('Pedido', 'Cotizacion', 'Servicio'), 'PENDIENTE', 'CONCLUIDO')
             WHERE v.ID = ID;
            IF vMov IN ('Nota', 'Factura', 'Factura Electronica') THEN
                CALL POSSPVentasMueveExistencias(ID, -1);
            ELSEIF vMov IN ('Devolucion Venta', 'Dev Electronica') THEN
                CALL POSSPVentasMueveExistencias(ID, 1);
            END IF;
        END IF;
        COMMIT;
        SELECT 0 AS Ok, CONCAT(vMov, ' ', vMovID, IF(nuevo IS NULL, ' afectado', CONCAT(' genero ', GenerarMov, ' ', nuevo))) AS OkRef,
               'INFO' AS Tipo, ID AS Referencia;
    END IF;
END //

-- One parameter: deletes an unposted sale (Ventas.Save). Three: cancels it for the user, giving back the
-- stock of a concluded sale or return.
CREATE PROCEDURE POSSPVentasDelete(IN ID INT, IN clv_usuario BIGINT, IN Motivo VARCHAR(255))
BEGIN
    DECLARE vMov, vEstatus VARCHAR(30);
    DECLARE EXIT HANDLER FOR SQLEXCEPTION BEGIN ROLLBACK; RESIGNAL; END;
    START TRANSACTION;
    SELECT v.Mov, v.Estatus INTO vMov, vEstatus FROM Ventas v WHERE v.ID = ID FOR UPDATE;
    IF vEstatus IS NULL THEN
        SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'El movimiento no existe';
    ELSEIF vEstatus = 'CANCELADO' THEN
        SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'El movimiento ya esta cancelado';
    ELSEIF clv_usuario IS NULL THEN
        IF vEstatus <> 'SINAFECTAR' THEN
            SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'Solo se eliminan movimientos sin afectar';
        END IF;
        DELETE FROM DetalleVenta WHERE DetalleVenta.ID = ID;
        DELETE FROM VentaCobro WHERE VentaCobro.ID = ID;
        DELETE FROM Ventas WHERE Ventas.ID = ID;
    ELSE
        IF vEstatus = 'CONCLUIDO' AND vMov IN ('Nota', 'Factura', 'Factura Electronica') THEN
            CALL POSSPVentasMueveExistencias(ID, 1);
        ELSEIF vEstatus = 'CONCLUIDO' AND vMov IN ('Devolucion Venta', 'Dev Electronica') THEN
            CALL POSSPVentasMueveExistencias(ID, -1);
        END IF;
        UPDATE Ventas v SET v.Estatus = 'CANCELADO', v.CanceladoPor = clv_usuario, v.MotivoCancelacion = Motivo, v.FechaCancelacion = NOW()
         WHERE v.ID = ID;
    END IF;
    COMMIT;
END //

CREATE PROCEDURE POSSPVentasCopiarMovimiento(IN ID INT, OUT Mensaje VARCHAR(255), OUT NewID INT, OUT Validacion TINYINT(1))
BEGIN
    DECLARE vMov VARCHAR(30);
    SELECT v.Mov INTO vMov FROM Ventas v WHERE v.ID = ID;
    IF vMov IS NULL THEN
        SET Mensaje = 'El movimiento no existe', Validacion = FALSE;
    ELSE
        CALL POSSPVentasGenera(ID, vMov, NULL, NewID);
        SET Mensaje = CONCAT('Se genero ', vMov, ' ', NewID), Validacion = TRUE;
    END IF;
END //

CREATE PROCEDURE POSSPVentasGetFromOrigen(IN ID INT)
SELECT (SELECT MAX(v.ID) FROM Ventas v WHERE v.Origen = ID) AS ID //

CREATE PROCEDURE POSSPVentaEmbarque(IN ID INT)
SELECT e.ID, e.Paqueteria, e.Guia, e.FechaEmbarque, e.LinkRastreo FROM Embarques e WHERE e.ID = ID ORDER BY e.FechaEmbarque //

-- The payments of the sale, one row per form of payment.
CREATE PROCEDURE POSSPVentaDetalleCobro(IN ID INT)
SELECT * FROM (
    SELECT c.ID, 1 AS Renglon, c.FormaCobro1 AS FormaCobro, c.Importe1 AS Importe, c.Referencia1 AS Referencia, c.Cajero FROM VentaCobro c WHERE c.ID = ID
    UNION ALL SELECT c.ID, 2, c.FormaCobro2, c.Importe2, c.Referencia2, c.Cajero FROM VentaCobro c WHERE c.ID = ID
    UNION ALL SELECT c.ID, 3, c.FormaCobro3, c.Importe3, c.Referencia3, c.Cajero FROM VentaCobro c WHERE c.ID = ID
    UNION ALL SELECT c.ID, 4, c.FormaCobro4, c.Importe4, c.Referencia4, c.Cajero FROM VentaCobro c WHERE c.ID = ID
    UNION ALL SELECT c.ID, 5, c.FormaCobro5, c.Importe5, c.Referencia5, c.Cajero FROM VentaCobro c WHERE c.ID = ID) Cobro
 WHERE FormaCobro IS NOT NULL ORDER BY Renglon //

-- The printed document: the header with the customer's fiscal data and the text of its QR code.
CREATE PROCEDURE POSSPVentaReporte(IN ID INT)
SELECT v.ID, v.Mov, v.MovID, v.Estatus, v.FechaEmision, v.Cliente, c.Nombre, c.RFC, c.Direccion, c.Colonia, c.Delegacion, c.Poblacion,
       c.Estado, c.CodigoPostal, c.Telefonos, v.Almacen, v.Agente, v.Condicion, v.Observaciones, v.UsoCFDI, v.Sucursal,
       v.Importe * (1 - v.DescuentoGlobal / 100) AS Subtotal, v.Impuestos, v.Importe * (1 - v.DescuentoGlobal / 100) + v.Impuestos AS Total,
       CONCAT('?rr=', IFNULL(c.RFC, ''), '&tt=', CAST(v.Importe * (1 - v.DescuentoGlobal / 100) + v.Impuestos AS DECIMAL(19,6)),
              '&id=', v.Mov, ' ', IFNULL(v.MovID, v.ID)) AS TextoQRCode,
       CAST(NULL AS BINARY(1)) AS QRCode
  FROM Ventas v LEFT JOIN Clientes c ON c.Cliente = v.Cliente
 WHERE v.ID = ID //

-- Customs documents of the lines; this database keeps none, so the lines come with an empty one.
CREATE PROCEDURE POSSPVentaPedimentos(IN ID INT)
SELECT d.ID, d.Renglon, d.Articulo, d.Cantidad, CAST(NULL AS CHAR(30)) AS Pedimento FROM DetalleVenta d WHERE d.ID = ID //

-- The customer's concluded returns with the balance that payments in a credit-note form (type 3) have not used yet.
CREATE PROCEDURE POSSPVentasGetNotasCredito(IN Cliente VARCHAR(32))
SELECT * FROM (
    SELECT v.ID, v.Mov, v.MovID, v.FechaEmision, v.Cliente,
           v.Importe * (1 - v.DescuentoGlobal / 100) + v.Impuestos - IFNULL((SELECT SUM(IF(c.Referencia1 = v.MovID AND c.FormaCobro1 = f.FormaPago, c.Importe1, 0)
               + IF(c.Referencia2 = v.MovID AND c.FormaCobro2 = f.FormaPago, c.Importe2, 0) + IF(c.Referencia3 = v.MovID AND c.FormaCobro3 = f.FormaPago, c.Importe3, 0)
               + IF(c.Referencia4 = v.MovID AND c.FormaCobro4 = f.FormaPago, c.Importe4, 0) + IF(c.Referencia5 = v.MovID AND c.FormaCobro5 = f.FormaPago, c.Importe5, 0))
               FROM VentaCobro c JOIN FormasPago f ON f.Tipo = 3), 0) AS Total
      FROM Ventas v
     WHERE v.Cliente = Cliente AND v.Mov IN ('Devolucion Venta', 'Dev Electronica') AND v.Estatus = 'CONCLUIDO') NotasCredito
 WHERE Total > 0 //

-- A sale sent to a delivery address must charge freight (article FLETE, per kilogram of the goods) unless
-- someone authorized it without.
CREATE PROCEDURE POSSPVentaValidaFlete(IN ID INT)
SELECT fnBool(IFNULL(v.EnviarA, 0) <= 0 OR v.FleteAutorizadoPor IS NOT NULL OR cobrado.PrecioEnvio >= cobrado.MontoEnvio) AS Validacion,
       cobrado.MontoEnvio, cobrado.PrecioEnvio, fnBool(TRUE) AS RequiereAutorizacion
  FROM Ventas v
  JOIN (SELECT ROUND(IFNULL(SUM(IF(d.Articulo = 'FLETE', 0, d.Cantidad * a.Peso)), 0) * IFNULL(MAX(f.Precio), 0), 2) AS MontoEnvio,
               IFNULL(SUM(IF(d.Articulo = 'FLETE', d.Cantidad * d.Precio, 0)), 0) AS PrecioEnvio
          FROM Ventas x
          LEFT JOIN DetalleVenta d ON d.ID = x.ID
          LEFT JOIN Articulos a ON a.Articulo = d.Articulo
          LEFT JOIN Precios f ON f.Articulo = 'FLETE' AND f.ListaPrecios = IFNULL(x.ListaPrecios, 1)
         WHERE x.ID = ID) cobrado
 WHERE v.ID = ID //

CREATE PROCEDURE POSSPVentaAutorizaFlete(IN ID INT, IN Nombre VARCHAR(100), IN Motivo VARCHAR(255))
UPDATE Ventas v SET v.FleteAutorizadoPor = Nombre, v.FleteMotivo = Motivo WHERE v.ID = ID //

-- Points the sale earns (each article's percentage of its amount, for customers with an active card) and
-- those it pays with (forms of payment of type 6, redemption).
CREATE PROCEDURE POSSPVentaLealtad(IN ID INT, OUT PuntosOtorgados DOUBLE, OUT PuntosRedimidos DOUBLE)
BEGIN
    SELECT ROUND(IFNULL(SUM(d.Cantidad * d.Precio * (1 - IFNULL(d.DescuentoLinea, 0) / 100) * a.Puntos / 100), 0), 2) INTO PuntosOtorgados
      FROM Ventas v
      JOIN Clientes c ON c.Cliente = v.Cliente AND c.TarjetaActiva = 1
      JOIN DetalleVenta d ON d.ID = v.ID
      JOIN Articulos a ON a.Articulo = d.Articulo
     WHERE v.ID = ID;
    SELECT IFNULL(SUM(IF(f.FormaPago = c.FormaCobro1, c.Importe1, 0) + IF(f.FormaPago = c.FormaCobro2, c.Importe2, 0)
               + IF(f.FormaPago = c.FormaCobro3, c.Importe3, 0) + IF(f.FormaPago = c.FormaCobro4, c.Importe4, 0)
               + IF(f.FormaPago = c.FormaCobro5, c.Importe5, 0)), 0) INTO PuntosRedimidos
      FROM VentaCobro c JOIN FormasPago f ON f.Tipo = 6
     WHERE c.ID = ID;
END //

CREATE PROCEDURE POSSPVentaRegistraLealtad(IN ID INT, IN PuntosOtorgados DOUBLE, IN PuntosRedimidos DOUBLE, IN Saldo DOUBLE)
BEGIN
    UPDATE Ventas v SET v.PuntosOtorgados = PuntosOtorgados, v.PuntosRedimidos = PuntosRedimidos WHERE v.ID = ID;
    UPDATE Clientes c JOIN Ventas v ON v.Cliente = c.Cliente SET c.SaldoPuntos = Saldo WHERE v.ID = ID;
END //

-- The day's documents of the branch by movement and status.
CREATE PROCEDURE POSSPVentasDashboardResumen(IN Fecha DATETIME, IN Sucursal INT)
SELECT v.Mov, v.Estatus, COUNT(*) AS Movimientos, SUM(v.Importe * (1 - v.DescuentoGlobal / 100)) AS Importe, SUM(v.Impuestos) AS Impuestos,
       SUM(v.Importe * (1 - v.DescuentoGlobal / 100) + v.Impuestos) AS Total
  FROM Ventas v
 WHERE v.Sucursal = Sucursal AND v.FechaEmision >= DATE(Fecha) AND v.FechaEmision < DATE(Fecha) + INTERVAL 1 DAY
 GROUP BY v.Mov, v.Estatus
 ORDER BY v.Mov, v.Estatus //

-- Concluded sales (amount before tax and pieces) of a branch between two dates.
CREATE FUNCTION fnVentasImporte(pSucursal INT, pDesde DATE, pHasta DATE) RETURNS DOUBLE READS SQL DATA
RETURN (SELECT IFNULL(SUM(v.Importe * (1 - v.DescuentoGlobal / 100)), 0) FROM Ventas v
         WHERE v.Sucursal = pSucursal AND v.Estatus = 'CONCLUIDO' AND v.Mov IN ('Nota', 'Factura', 'Factura Electronica')
           AND v.FechaEmision >= pDesde AND v.FechaEmision < pHasta) //

CREATE FUNCTION fnVentasPiezas(pSucursal INT, pDesde DATE, pHasta DATE) RETURNS DOUBLE READS SQL DATA
RETURN (SELECT IFNULL(SUM(d.Cantidad), 0) FROM Ventas v JOIN DetalleVenta d ON d.ID = v.ID
         WHERE v.Sucursal = pSucursal AND v.Estatus = 'CONCLUIDO' AND v.Mov IN ('Nota', 'Factura', 'Factura Electronica')
           AND v.FechaEmision >= pDesde AND v.FechaEmision < pHasta) //

-- Growth of a branch's month to date against the same days a year before.
CREATE FUNCTION fnVentasCrecimiento(pSucursal INT, pFecha DATE) RETURNS DOUBLE READS SQL DATA
BEGIN
    DECLARE desde DATE DEFAULT pFecha - INTERVAL DAYOFMONTH(pFecha) - 1 DAY;
    DECLARE historico DOUBLE DEFAULT fnVentasImporte(pSucursal, desde - INTERVAL 1 YEAR, pFecha + INTERVAL 1 DAY - INTERVAL 1 YEAR);
    RETURN IF(historico > 0, fnVentasImporte(pSucursal, desde, pFecha + INTERVAL 1 DAY) / historico - 1, 0);
END //

CREATE PROCEDURE POSSPVentasRankingXCrecimiento(IN Sucursal INT, IN Fecha DATETIME)
BEGIN
    DECLARE desde DATE DEFAULT DATE(Fecha) - INTERVAL DAYOFMONTH(Fecha) - 1 DAY;
    SELECT s.Sucursal, s.Nombre, fnVentasImporte(s.Sucursal, desde, DATE(Fecha) + INTERVAL 1 DAY) AS Importe,
           fnVentasImporte(s.Sucursal, desde - INTERVAL 1 YEAR, DATE(Fecha) + INTERVAL 1 DAY - INTERVAL 1 YEAR) AS Historico,
           fnVentasCrecimiento(s.Sucursal, DATE(Fecha)) AS Crecimiento, fnBool(s.Sucursal = Sucursal) AS Actual
      FROM Sucursales s
     ORDER BY Crecimiento DESC, Importe DESC;
END //

-- The branch's month: its goal is the same month of the year before (Base); the bonus is the growth over it,
-- shared among the branch's active agents. The cyclic counts processed in the month: their number against the
-- branch's minimum, the value of the pieces short and of all differences, at the prices of the count's report.
CREATE PROCEDURE POSSPVentasDashboardBonos(IN Sucursal INT, IN Fecha DATETIME)
BEGIN
    DECLARE desde DATE DEFAULT DATE(Fecha) - INTERVAL DAYOFMONTH(Fecha) - 1 DAY;
    DECLARE hoy DATE DEFAULT DATE(Fecha);
    DECLARE dias INT DEFAULT DAY(LAST_DAY(Fecha));
    DECLARE importe, importeHoy, piezas, piezasHoy, base, basePiezas, meta, metaPiezas, faltantes, diferencias DOUBLE;
    DECLARE agentes, ranking, ciclicos INT;
    SELECT COUNT(DISTINCT c.ID), IFNULL(SUM(GREATEST(d.Existencia - IFNULL(d.Conteo, d.Existencia), 0) * IFNULL(p.Precio, 0)), 0),
           IFNULL(SUM(ABS(IFNULL(d.Conteo, d.Existencia) - d.Existencia) * IFNULL(p.Precio, 0)), 0)
      INTO ciclicos, faltantes, diferencias
      FROM InventariosCiclicos c
      LEFT JOIN DetalleInventarioCiclico d ON d.ID = c.ID
      LEFT JOIN Precios p ON p.Articulo = d.Articulo AND p.ListaPrecios = 0
     WHERE c.Sucursal = Sucursal AND c.Estatus = 'CONCLUIDO' AND c.FechaEmision >= desde AND c.FechaEmision < hoy + INTERVAL 1 DAY;
    SET importe = fnVentasImporte(Sucursal, desde, hoy + INTERVAL 1 DAY), importeHoy = fnVentasImporte(Sucursal, hoy, hoy + INTERVAL 1 DAY),
        piezas = fnVentasPiezas(Sucursal, desde, hoy + INTERVAL 1 DAY), piezasHoy = fnVentasPiezas(Sucursal, hoy, hoy + INTERVAL 1 DAY),
        base = fnVentasImporte(Sucursal, desde - INTERVAL 1 YEAR, LAST_DAY(Fecha) + INTERVAL 1 DAY - INTERVAL 1 YEAR),
        basePiezas = fnVentasPiezas(Sucursal, desde - INTERVAL 1 YEAR, LAST_DAY(Fecha) + INTERVAL 1 DAY - INTERVAL 1 YEAR),
        meta = (base - (importe - importeHoy)) / (dias - DAY(Fecha) + 1),
        metaPiezas = (basePiezas - (piezas - piezasHoy)) / (dias - DAY(Fecha) + 1),
        agentes = (SELECT COUNT(*) FROM Agentes a WHERE a.Sucursal = Sucursal AND a.Estatus = 'ALTA'),
        ranking = 1 + (SELECT COUNT(*) FROM Sucursales s WHERE fnVentasCrecimiento(s.Sucursal, hoy) > fnVentasCrecimiento(Sucursal, hoy));
    SELECT Fecha AS Fecha, (SELECT s.Nombre FROM Sucursales s WHERE s.Sucursal = Sucursal) AS Nombre, dias - DAY(Fecha) AS DiasRestantes,
           agentes AS Agentes, importe AS ImporteTotal, base AS Base, base AS Historico, fnBool(importe >= base) AS BonosActivos,
           GREATEST(base - importe, 0) AS Activar, ciclicos AS InventariosCiclicos,
           (SELECT s.MinimoInventarios FROM Sucursales s WHERE s.Sucursal = Sucursal) AS MinimoInventarios,
           meta AS MetaDiariaImporte, importeHoy AS ImporteHoy, importeHoy - meta AS DiferenciaImporteHoy,
           importe AS Importe, base AS MetaMensualImporte, importe - base AS DiferenciaImporte,
           metaPiezas AS MetaDiariaPiezas, piezasHoy AS PiezasHoy, piezasHoy - metaPiezas AS DiferenciaPiezasHoy,
           piezas AS Piezas, basePiezas AS MetaMensualPiezas, piezas - basePiezas AS DiferenciaPiezas,
           ranking AS Ranking, fnVentasCrecimiento(Sucursal, hoy) AS Crecimiento,
           GREATEST(importe - base, 0) AS BonoXCrecimiento, GREATEST(importe - base, 0) / GREATEST(agentes, 1) AS BonoXCrecimientoXAgente,
           importe - base AS BonoXImporte, piezas - basePiezas AS BonoXPiezas,
           faltantes AS Faltantes, diferencias AS Diferencias, faltantes / GREATEST(agentes, 1) AS FaltantesXAgente,
           diferencias / GREATEST(agentes, 1) AS DiferenciasXAgente;
END //

DELIMITER ;
