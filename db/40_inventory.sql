-- Stock movements and their lines (002 Inventory/Inventarios.vb, DetalleInventario.vb), cyclic counts and their
-- lines (InventariosCiclicos.vb, DetalleInventarioCiclico.vb) and the minimum and maximum stock of each article
-- per warehouse (MaximosMinimos.vb). The stock and the kardex are those of 31_products.sql: every change goes
-- through POSSPExistenciasAfectar, as the postings of sales do (module 'INV' for movements, 'INVC' for counts).
-- Posting a movement (POSSPInventariosAfectar):
--   Entrada Diversa            its lines enter Almacen.
--   Salida Diversa, Garantia   its lines leave Almacen.
--   Transferencia              its lines leave Almacen and enter AlmacenDestino.
--   Salida Traspaso            its lines leave Almacen; a Transito to AlmacenDestino is generated, pending.
--   Recibo Traspaso            its lines enter AlmacenDestino.
--   Orden Traspaso             no stock; it stays pending.
-- Each ends CONCLUIDO but the Orden Traspaso. A pending movement posted again generates the next one unposted
-- (Orden Traspaso -> Salida Traspaso, Transito -> Recibo Traspaso, with the quantities to apply where given) and
-- ends CONCLUIDO. Cancelling undoes the stock a movement moved, once the movement it generated is cancelled.
-- Processing a cyclic count makes each counted quantity the stock of its article in the warehouse.

CREATE TABLE Inventarios (
    ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    Mov VARCHAR(30) NOT NULL,
    MovID VARCHAR(20) NULL,
    FechaEmision DATETIME NOT NULL,
    Estatus VARCHAR(15) NOT NULL DEFAULT 'SINAFECTAR',
    Almacen VARCHAR(10) NULL,
    AlmacenDestino VARCHAR(10) NULL,
    Observaciones VARCHAR(500) NULL,
    Sucursal INT NOT NULL,
    Origen INT NULL,
    CanceladoPor BIGINT NULL,
    MotivoCancelacion VARCHAR(255) NULL
);

CREATE TABLE DetalleInventario (
    ID INT NOT NULL,
    Renglon DOUBLE NOT NULL,
    RenglonID INT NULL,
    Cantidad DOUBLE NOT NULL,
    CantidadA DOUBLE NULL,
    Articulo VARCHAR(20) NOT NULL,
    PRIMARY KEY (ID, Renglon)
);

CREATE TABLE InventariosCiclicos (
    ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    FechaEmision DATETIME NOT NULL,
    Estatus VARCHAR(15) NOT NULL DEFAULT 'SINAFECTAR',
    Almacen VARCHAR(10) NOT NULL,
    Observaciones VARCHAR(500) NULL,
    Sucursal INT NOT NULL
);

-- Existencia is the stock when the count was made; Conteo what was counted.
CREATE TABLE DetalleInventarioCiclico (
    ClaveDetalle INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    ID INT NOT NULL,
    Articulo VARCHAR(20) NOT NULL,
    Existencia DOUBLE NOT NULL DEFAULT 0,
    Conteo DOUBLE NULL,
    UNIQUE KEY uxDetalleInventarioCiclico (ID, Articulo)
);

CREATE TABLE MaximosMinimos (
    Almacen VARCHAR(10) NOT NULL,
    Articulo VARCHAR(20) NOT NULL,
    Minimo DOUBLE NOT NULL DEFAULT 0,
    Maximo DOUBLE NOT NULL DEFAULT 0,
    PRIMARY KEY (Almacen, Articulo)
);

DELIMITER //

-- The movements of a branch (all when none is given); WhereCondition is the filter the grids build.
CREATE PROCEDURE POSSPInventariosSelectDynamic(IN Sucursal INT, IN WhereCondition TEXT)
BEGIN
    SET @sql = CONCAT('SELECT * FROM (SELECT i.ID, i.Mov, i.MovID, i.FechaEmision, i.Estatus, i.Almacen, a.Nombre AS AlmacenNombre, ',
        'i.AlmacenDestino, d.Nombre AS AlmacenDestinoNombre, i.Observaciones, i.Sucursal, i.Origen FROM Inventarios i ',
        'LEFT JOIN Almacenes a ON a.Almacen = i.Almacen LEFT JOIN Almacenes d ON d.Almacen = i.AlmacenDestino) Inventarios ',
        'WHERE (IFNULL(?, 0) = 0 OR Sucursal = ?)', IF(IFNULL(WhereCondition, '') = '', '', CONCAT(' AND (', WhereCondition, ')')),
        ' ORDER BY ID DESC');
    SET @sucursal = Sucursal;
    PREPARE stmt FROM @sql;
    EXECUTE stmt USING @sucursal, @sucursal;
    DEALLOCATE PREPARE stmt;
END //

CREATE PROCEDURE POSSPInventariosSelect(IN ID INT)
BEGIN
    SET @InventariosID = IFNULL(ID, -1);
    CALL POSSPInventariosSelectDynamic(NULL, 'ID = @InventariosID');
END //

-- Key -1 (or none) inserts an unposted movement; returns its ID.
CREATE PROCEDURE POSSPInventariosInsertUpdate(IN ID INT, IN Mov VARCHAR(30), IN Almacen VARCHAR(10), IN AlmacenDestino VARCHAR(10),
    IN Observaciones VARCHAR(500), IN Sucursal INT)
BEGIN
    DECLARE clave INT DEFAULT IFNULL(ID, -1);
    IF clave <= 0 THEN
        INSERT INTO Inventarios (Mov, FechaEmision, Almacen, AlmacenDestino, Observaciones, Sucursal)
            VALUES (Mov, NOW(), Almacen, AlmacenDestino, Observaciones, Sucursal);
        SET clave = LAST_INSERT_ID();
    ELSE
        UPDATE Inventarios i SET i.Almacen = Almacen, i.AlmacenDestino = AlmacenDestino, i.Observaciones = Observaciones
         WHERE i.ID = clave;
    END IF;
    SELECT clave AS ID;
END //

CREATE PROCEDURE POSSPDetalleInventarioSelect(IN ID INT)
SELECT d.ID, d.Renglon, d.RenglonID, d.Cantidad, d.CantidadA, d.Articulo, a.Descripcion
  FROM DetalleInventario d LEFT JOIN Articulos a ON a.Articulo = d.Articulo
 WHERE d.ID = ID
 ORDER BY d.Renglon //

CREATE PROCEDURE POSSPDetalleInventarioInsertUpdate(IN ID INT, IN Renglon DOUBLE, IN RenglonID INT, IN Cantidad DOUBLE, IN CantidadA DOUBLE,
    IN Articulo VARCHAR(20))
INSERT INTO DetalleInventario (ID, Renglon, RenglonID, Cantidad, CantidadA, Articulo) VALUES (ID, Renglon, RenglonID, Cantidad, CantidadA, Articulo)
    ON DUPLICATE KEY UPDATE RenglonID = VALUES(RenglonID), Cantidad = VALUES(Cantidad), CantidadA = VALUES(CantidadA), Articulo = VALUES(Articulo) //

CREATE PROCEDURE POSSPDetalleInventarioDelete(IN ID INT, IN Renglon DOUBLE)
DELETE FROM DetalleInventario WHERE DetalleInventario.ID = ID AND DetalleInventario.Renglon = Renglon //

-- Why the movement cannot be posted (NULL when it can): a pending one only needs to exist and be of the branch.
CREATE FUNCTION fnInventarioError(pID INT, pSucursal INT) RETURNS VARCHAR(255) READS SQL DATA
BEGIN
    DECLARE vMov, vEstatus VARCHAR(30);
    DECLARE vAlmacen, vDestino VARCHAR(10);
    DECLARE vSucursal INT;
    DECLARE vArticulo VARCHAR(20);
    DECLARE CONTINUE HANDLER FOR NOT FOUND BEGIN END;
    SELECT i.Mov, i.Estatus, i.Almacen, i.AlmacenDestino, i.Sucursal INTO vMov, vEstatus, vAlmacen, vDestino, vSucursal
      FROM Inventarios i WHERE i.ID = pID;
    IF vMov IS NULL THEN
        RETURN 'El movimiento no existe';
    ELSEIF IFNULL(pSucursal, 0) <> 0 AND pSucursal <> vSucursal THEN
        RETURN 'El movimiento es de otra sucursal';
    ELSEIF vEstatus = 'PENDIENTE' THEN
        RETURN NULL;
    ELSEIF vEstatus <> 'SINAFECTAR' THEN
        RETURN CONCAT('El movimiento esta ', vEstatus);
    ELSEIF vAlmacen IS NULL THEN
        RETURN 'Indique el almacen';
    ELSEIF vMov IN ('Orden Traspaso', 'Salida Traspaso', 'Transito', 'Recibo Traspaso', 'Transferencia')
           AND IFNULL(vDestino, vAlmacen) = vAlmacen THEN
        RETURN 'Indique un almacen destino distinto al almacen';
    ELSEIF NOT EXISTS (SELECT 1 FROM DetalleInventario d WHERE d.ID = pID) THEN
        RETURN 'El movimiento no tiene partidas';
    ELSEIF EXISTS (SELECT 1 FROM DetalleInventario d WHERE d.ID = pID AND d.Cantidad <= 0) THEN
        RETURN 'Las cantidades de las partidas deben ser mayores a cero';
    END IF;
    SET vArticulo = (SELECT d.Articulo FROM DetalleInventario d LEFT JOIN Articulos a ON a.Articulo = d.Articulo
                      WHERE d.ID = pID AND a.Articulo IS NULL LIMIT 1);
    IF vArticulo IS NOT NULL THEN
        RETURN CONCAT('No existe el articulo ', vArticulo);
    END IF;
    IF vMov IN ('Salida Diversa', 'Garantia', 'Salida Traspaso', 'Transferencia') THEN
        SET vArticulo = (SELECT d.Articulo FROM DetalleInventario d
                           JOIN Articulos a ON a.Articulo = d.Articulo AND a.Servicio = 0
                           LEFT JOIN Existencias e ON e.Almacen = vAlmacen AND e.Articulo = d.Articulo
                          WHERE d.ID = pID
                          GROUP BY d.Articulo, e.Existencia
                         HAVING SUM(d.Cantidad) > IFNULL(e.Existencia, 0)
                          LIMIT 1);
        IF vArticulo IS NOT NULL THEN
            RETURN CONCAT('Existencia insuficiente del articulo ', vArticulo, ' en el almacen ', vAlmacen);
        END IF;
    END IF;
    RETURN NULL;
END //

CREATE PROCEDURE POSSPInventariosValidacion(IN ID INT, IN Sucursal INT, IN clv_usuario BIGINT, OUT Mensaje VARCHAR(255),
    OUT Validacion TINYINT(1))
BEGIN
    SET Mensaje = fnInventarioError(ID, Sucursal);
    SET Validacion = Mensaje IS NULL;
END //

-- An unposted movement is posted (AFECTAR); a pending one generates the movement that follows it (GENERAR).
CREATE PROCEDURE POSSPInventariosOpcionesAfectar(IN ID INT)
SELECT IF(i.Estatus = 'PENDIENTE', 'GENERAR', 'AFECTAR') AS Accion, 'TODO' AS Base, i.Estatus <> 'PENDIENTE' AS HasToPrint,
       i.Estatus = 'PENDIENTE' OR i.Mov = 'Salida Traspaso' AS GeneraMovimiento,
       CASE WHEN i.Estatus <> 'PENDIENTE' THEN NULL WHEN i.Mov = 'Orden Traspaso' THEN 'Salida Traspaso'
            WHEN i.Mov = 'Transito' THEN 'Recibo Traspaso' END AS GeneraMov
  FROM Inventarios i
 WHERE i.ID = ID //

-- The next folio of a movement in a branch.
CREATE FUNCTION fnInventarioMovID(pMov VARCHAR(30), pSucursal INT) RETURNS VARCHAR(20) READS SQL DATA
RETURN (SELECT CAST(IFNULL(MAX(CAST(i.MovID AS UNSIGNED)), 0) + 1 AS CHAR) FROM Inventarios i
         WHERE i.Mov = pMov AND i.Sucursal = pSucursal AND i.MovID IS NOT NULL) //

-- Moves the stock of every line of the movement in one warehouse: Signo -1 takes it out, 1 puts it in.
CREATE PROCEDURE POSSPInventariosMueveExistencias(IN pID INT, IN pAlmacen VARCHAR(10), IN pSigno INT)
BEGIN
    DECLARE fin INT DEFAULT 0;
    DECLARE vMov VARCHAR(30);
    DECLARE vMovID VARCHAR(20);
    DECLARE vArticulo VARCHAR(20);
    DECLARE vCantidad DOUBLE;
    DECLARE lineas CURSOR FOR SELECT d.Articulo, SUM(d.Cantidad) FROM DetalleInventario d WHERE d.ID = pID GROUP BY d.Articulo;
    DECLARE CONTINUE HANDLER FOR NOT FOUND SET fin = 1;
    SELECT i.Mov, i.MovID INTO vMov, vMovID FROM Inventarios i WHERE i.ID = pID;
    OPEN lineas;
    leer: LOOP
        FETCH lineas INTO vArticulo, vCantidad;
        IF fin THEN LEAVE leer; END IF;
        CALL POSSPExistenciasAfectar(pAlmacen, vArticulo, pSigno * vCantidad, 'INV', pID, vMov, vMovID);
    END LOOP;
    CLOSE lineas;
END //

-- Gives back, through the kardex, all the stock the movement has moved.
CREATE PROCEDURE POSSPInventariosDeshace(IN pID INT)
BEGIN
    DECLARE fin INT DEFAULT 0;
    DECLARE vMov VARCHAR(30);
    DECLARE vMovID VARCHAR(20);
    DECLARE vAlmacen VARCHAR(10);
    DECLARE vArticulo VARCHAR(20);
    DECLARE vNeto DOUBLE;
    DECLARE lineas CURSOR FOR SELECT k.Almacen, k.Articulo, SUM(k.CargoU - k.AbonoU) FROM Kardex k
                               WHERE k.Modulo = 'INV' AND k.ModuloID = pID GROUP BY k.Almacen, k.Articulo;
    DECLARE CONTINUE HANDLER FOR NOT FOUND SET fin = 1;
    SELECT i.Mov, i.MovID INTO vMov, vMovID FROM Inventarios i WHERE i.ID = pID;
    OPEN lineas;
    leer: LOOP
        FETCH lineas INTO vAlmacen, vArticulo, vNeto;
        IF fin THEN LEAVE leer; END IF;
        CALL POSSPExistenciasAfectar(vAlmacen, vArticulo, -vNeto, 'INV', pID, vMov, vMovID);
    END LOOP;
    CLOSE lineas;
END //

-- A new movement Mov from pID with its warehouses and lines; unposted ones take the quantities to apply
-- (CantidadA) where given. A Transito belongs to the branch of the warehouse it goes to.
CREATE PROCEDURE POSSPInventariosGenera(IN pID INT, IN pMov VARCHAR(30), IN pEstatus VARCHAR(15), OUT pNewID INT)
BEGIN
    DECLARE vSucursal INT;
    DECLARE vMovID VARCHAR(20);
    SELECT IF(pMov = 'Transito', IFNULL(a.Sucursal, i.Sucursal), i.Sucursal) INTO vSucursal
      FROM Inventarios i LEFT JOIN Almacenes a ON a.Almacen = i.AlmacenDestino WHERE i.ID = pID;
    SET vMovID = IF(pEstatus = 'SINAFECTAR', NULL, fnInventarioMovID(pMov, vSucursal));
    INSERT INTO Inventarios (Mov, MovID, FechaEmision, Estatus, Almacen, AlmacenDestino, Observaciones, Sucursal, Origen)
        SELECT pMov, vMovID, NOW(), pEstatus, i.Almacen, i.AlmacenDestino, i.Observaciones, vSucursal, pID FROM Inventarios i WHERE i.ID = pID;
    SET pNewID = LAST_INSERT_ID();
    INSERT INTO DetalleInventario (ID, Renglon, RenglonID, Cantidad, CantidadA, Articulo)
        SELECT pNewID, d.Renglon, d.RenglonID, IF(pEstatus = 'SINAFECTAR' AND d.CantidadA > 0, d.CantidadA, d.Cantidad), NULL, d.Articulo
          FROM DetalleInventario d WHERE d.ID = pID;
END //

-- Posts the movement; the "Resultado" row says how: Tipo 'INFO' is success, anything else a refusal (OkRef tells why).
CREATE PROCEDURE POSSPInventariosAfectar(IN ID INT, IN Accion VARCHAR(20), IN Base VARCHAR(20), IN GenerarMov VARCHAR(30))
BEGIN
    DECLARE vMov, vEstatus, vGenerado VARCHAR(30);
    DECLARE vMovID VARCHAR(20);
    DECLARE vAlmacen, vDestino VARCHAR(10);
    DECLARE vSucursal, nuevo INT;
    DECLARE error VARCHAR(255);
    DECLARE EXIT HANDLER FOR SQLEXCEPTION BEGIN ROLLBACK; RESIGNAL; END;
    START TRANSACTION;
    SELECT i.Mov, i.MovID, i.Estatus, i.Almacen, i.AlmacenDestino, i.Sucursal INTO vMov, vMovID, vEstatus, vAlmacen, vDestino, vSucursal
      FROM Inventarios i WHERE i.ID = ID FOR UPDATE;
    SET error = fnInventarioError(ID, NULL);
    IF error IS NULL AND (IFNULL(Accion, '') = 'GENERAR') <> (vEstatus = 'PENDIENTE') THEN
        SET error = CONCAT('El movimiento esta ', vEstatus);
    ELSEIF error IS NULL AND vEstatus = 'PENDIENTE' AND IFNULL(GenerarMov, '') = '' THEN
        SET error = 'Indique el movimiento a generar';
    END IF;
    IF error IS NOT NULL THEN
        ROLLBACK;
        SELECT 1 AS Ok, error AS OkRef, 'ERROR' AS Tipo, CONCAT(IFNULL(vMov, ''), ' ', ID) AS Referencia;
    ELSE
        IF vEstatus = 'PENDIENTE' THEN
            SET vGenerado = GenerarMov;
            CALL POSSPInventariosGenera(ID, vGenerado, 'SINAFECTAR', nuevo);
            UPDATE Inventarios i SET i.Estatus = 'CONCLUIDO' WHERE i.ID = ID;
        ELSE
            SET vMovID = fnInventarioMovID(vMov, vSucursal);
            UPDATE Inventarios i SET i.MovID = vMovID, i.FechaEmision = NOW(), i.Estatus = IF(vMov = 'Orden Traspaso', 'PENDIENTE', 'CONCLUIDO')
             WHERE i.ID = ID;
            IF vMov IN ('Salida Diversa', 'Garantia', 'Salida Traspaso', 'Transferencia') THEN
                CALL POSSPInventariosMueveExistencias(ID, vAlmacen, -1);
            ELSEIF vMov = 'Entrada Diversa' THEN
                CALL POSSPInventariosMueveExistencias(ID, vAlmacen, 1);
            END IF;
            IF vMov IN ('Transferencia', 'Recibo Traspaso') THEN
                CALL POSSPInventariosMueveExistencias(ID, vDestino, 1);
            ELSEIF vMov = 'Salida Traspaso' THEN
                SET vGenerado = 'Transito';
                CALL POSSPInventariosGenera(ID, vGenerado, 'PENDIENTE', nuevo);
            END IF;
        END IF;
        COMMIT;
        SELECT 0 AS Ok, CONCAT(vMov, ' ', IFNULL(vMovID, ID), IF(nuevo IS NULL, ' afectado', CONCAT(' genero ', vGenerado, ' ', nuevo))) AS OkRef,
               'INFO' AS Tipo, ID AS Referencia;
    END IF;
END //

-- Without the requesting branch (Inventarios.Save) an unposted movement is deleted; with it (Cancelar, 0 = any
-- branch) the movement is cancelled and the stock it moved comes back.
CREATE PROCEDURE POSSPInventariosDelete(IN ID INT, IN SucursalPeticion INT, IN clv_usuario BIGINT, IN Motivo VARCHAR(255))
BEGIN
    DECLARE vEstatus VARCHAR(15);
    DECLARE vSucursal INT;
    DECLARE error VARCHAR(255);
    SELECT i.Estatus, i.Sucursal INTO vEstatus, vSucursal FROM Inventarios i WHERE i.ID = ID;
    SET error = (SELECT CONCAT('Cancele primero ', g.Mov, ' ', IFNULL(g.MovID, g.ID)) FROM Inventarios g
                  WHERE g.Origen = ID AND g.Estatus <> 'CANCELADO' LIMIT 1);
    IF vEstatus IS NULL THEN
        SET error = 'El movimiento no existe';
    ELSEIF SucursalPeticion IS NULL THEN
        SET error = IF(vEstatus = 'SINAFECTAR', NULL, 'Solo se eliminan movimientos sin afectar');
    ELSEIF vEstatus = 'CANCELADO' THEN
        SET error = 'El movimiento ya esta cancelado';
    ELSEIF SucursalPeticion <> 0 AND SucursalPeticion <> vSucursal THEN
        SET error = 'El movimiento es de otra sucursal';
    END IF;
    IF error IS NOT NULL THEN
        SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = error;
    ELSEIF SucursalPeticion IS NULL THEN
        DELETE FROM DetalleInventario WHERE DetalleInventario.ID = ID;
        DELETE FROM Inventarios WHERE Inventarios.ID = ID;
    ELSE
        BEGIN
            DECLARE EXIT HANDLER FOR SQLEXCEPTION BEGIN ROLLBACK; RESIGNAL; END;
            START TRANSACTION;
            CALL POSSPInventariosDeshace(ID);
            UPDATE Inventarios i SET i.Estatus = 'CANCELADO', i.CanceladoPor = clv_usuario, i.MotivoCancelacion = Motivo WHERE i.ID = ID;
            COMMIT;
        END;
    END IF;
END //

CREATE PROCEDURE POSSPInventariosGetFromOrigen(IN ID INT)
SELECT (SELECT MAX(i.ID) FROM Inventarios i WHERE i.Origen = ID) AS ID //

-- The shipment a movement belongs to: the chain of movements from the first origin to the last one generated.
CREATE PROCEDURE POSSPInventariosEmbarque(IN ID INT)
WITH RECURSIVE origenes AS (
    SELECT i.ID, i.Origen FROM Inventarios i WHERE i.ID = ID
    UNION ALL SELECT i.ID, i.Origen FROM Inventarios i JOIN origenes o ON i.ID = o.Origen),
cadena AS (
    SELECT o.ID FROM origenes o WHERE o.Origen IS NULL
    UNION ALL SELECT i.ID FROM Inventarios i JOIN cadena c ON i.Origen = c.ID)
SELECT i.ID, i.Mov, i.MovID, i.FechaEmision, i.Estatus, i.Almacen, i.AlmacenDestino,
       (SELECT SUM(d.Cantidad) FROM DetalleInventario d WHERE d.ID = i.ID) AS Piezas
  FROM cadena c JOIN Inventarios i ON i.ID = c.ID
 ORDER BY i.ID //

-- The day's movements of the branch by movement and status.
CREATE PROCEDURE POSSPInventariosDashboardResumen(IN Fecha DATETIME, IN Sucursal INT)
SELECT i.Mov, i.Estatus, COUNT(*) AS Movimientos, SUM((SELECT IFNULL(SUM(d.Cantidad), 0) FROM DetalleInventario d WHERE d.ID = i.ID)) AS Piezas
  FROM Inventarios i
 WHERE i.Sucursal = Sucursal AND i.FechaEmision >= DATE(Fecha) AND i.FechaEmision < DATE(Fecha) + INTERVAL 1 DAY
 GROUP BY i.Mov, i.Estatus
 ORDER BY i.Mov, i.Estatus //

-- The transfers in transit to the branch in each month of the year up to the date, and how many are still pending.
CREATE PROCEDURE POSSPInventariosTransitosXMes(IN Fecha DATETIME, IN Sucursal INT)
SELECT MONTH(i.FechaEmision) AS Mes, COUNT(*) AS Transitos, SUM(i.Estatus = 'PENDIENTE') AS Pendientes,
       SUM((SELECT IFNULL(SUM(d.Cantidad), 0) FROM DetalleInventario d WHERE d.ID = i.ID)) AS Piezas
  FROM Inventarios i
 WHERE i.Mov = 'Transito' AND i.Estatus <> 'CANCELADO' AND i.Sucursal = Sucursal
   AND i.FechaEmision >= MAKEDATE(YEAR(Fecha), 1) AND i.FechaEmision < DATE(Fecha) + INTERVAL 1 DAY
 GROUP BY MONTH(i.FechaEmision)
 ORDER BY Mes //

-- Cyclic counts of a branch (all when none is given), with their number of lines and of lines that differ.
CREATE PROCEDURE POSSPInventariosCiclicosSelectDynamic(IN Sucursal INT, IN WhereCondition TEXT)
BEGIN
    SET @sql = CONCAT('SELECT * FROM (SELECT c.ID, c.FechaEmision, c.Estatus, c.Almacen, a.Nombre AS AlmacenNombre, c.Observaciones, ',
        'c.Sucursal, (SELECT COUNT(*) FROM DetalleInventarioCiclico d WHERE d.ID = c.ID) AS Partidas, ',
        '(SELECT COUNT(*) FROM DetalleInventarioCiclico d WHERE d.ID = c.ID AND d.Conteo <> d.Existencia) AS PartidasError ',
        'FROM InventariosCiclicos c LEFT JOIN Almacenes a ON a.Almacen = c.Almacen) InventariosCiclicos ',
        'WHERE (IFNULL(?, 0) = 0 OR Sucursal = ?)', IF(IFNULL(WhereCondition, '') = '', '', CONCAT(' AND (', WhereCondition, ')')),
        ' ORDER BY ID DESC');
    SET @sucursal = Sucursal;
    PREPARE stmt FROM @sql;
    EXECUTE stmt USING @sucursal, @sucursal;
    DEALLOCATE PREPARE stmt;
END //

CREATE PROCEDURE POSSPInventariosCiclicosSelect(IN ID INT)
BEGIN
    SET @InventariosCiclicosID = IFNULL(ID, -1);
    CALL POSSPInventariosCiclicosSelectDynamic(NULL, 'ID = @InventariosCiclicosID');
END //

CREATE PROCEDURE POSSPInventariosCiclicosInsertUpdate(IN ID INT, IN Almacen VARCHAR(10), IN Observaciones VARCHAR(500), IN Sucursal INT)
BEGIN
    DECLARE clave INT DEFAULT IFNULL(ID, -1);
    IF clave <= 0 THEN
        INSERT INTO InventariosCiclicos (FechaEmision, Almacen, Observaciones, Sucursal) VALUES (NOW(), Almacen, Observaciones, Sucursal);
        SET clave = LAST_INSERT_ID();
    ELSE
        UPDATE InventariosCiclicos c SET c.Observaciones = Observaciones WHERE c.ID = clave;
    END IF;
    SELECT clave AS ID;
END //

-- The lines of a count; for a count not saved yet, one line to count for each article the warehouse stocks.
CREATE PROCEDURE POSSPDetalleInventarioCiclicoSelect(IN ID INT, IN Almacen VARCHAR(10), IN Sucursal INT)
BEGIN
IF EXISTS (SELECT 1 FROM InventariosCiclicos c WHERE c.ID = ID) THEN
    SELECT d.ClaveDetalle, d.ID, d.Articulo, a.Descripcion, d.Existencia, d.Conteo, IF(d.Conteo <> d.Existencia, 1, 0) AS PartidaError
      FROM DetalleInventarioCiclico d LEFT JOIN Articulos a ON a.Articulo = d.Articulo
     WHERE d.ID = ID
     ORDER BY d.Articulo;
ELSE
    SELECT CAST(NULL AS SIGNED) AS ClaveDetalle, ID AS ID, a.Articulo, a.Descripcion, e.Existencia, CAST(NULL AS DOUBLE) AS Conteo,
           0 AS PartidaError
      FROM Existencias e JOIN Articulos a ON a.Articulo = e.Articulo AND a.Servicio = 0 AND a.Estatus = 'ALTA'
     WHERE e.Almacen = Almacen
     ORDER BY a.Articulo;
END IF;
END //

CREATE PROCEDURE POSSPDetalleInventarioCiclicoInsertUpdate(IN ID INT, IN Articulo VARCHAR(20), IN Existencia DOUBLE, IN Conteo DOUBLE)
INSERT INTO DetalleInventarioCiclico (ID, Articulo, Existencia, Conteo) VALUES (ID, Articulo, IFNULL(Existencia, 0), Conteo)
    ON DUPLICATE KEY UPDATE Conteo = VALUES(Conteo) //

CREATE PROCEDURE POSSPInventariosCiclicosValidacion(IN ID INT, OUT Mensaje VARCHAR(255), OUT Validacion TINYINT(1))
BEGIN
    DECLARE vEstatus VARCHAR(15) DEFAULT (SELECT c.Estatus FROM InventariosCiclicos c WHERE c.ID = ID);
    DECLARE vArticulo VARCHAR(20) DEFAULT (SELECT d.Articulo FROM DetalleInventarioCiclico d
                                            WHERE d.ID = ID AND IFNULL(d.Conteo, -1) < 0 ORDER BY d.Articulo LIMIT 1);
    SET Mensaje = CASE WHEN vEstatus IS NULL THEN 'El inventario no existe'
                       WHEN vEstatus <> 'SINAFECTAR' THEN CONCAT('El inventario esta ', vEstatus)
                       WHEN NOT EXISTS (SELECT 1 FROM DetalleInventarioCiclico d WHERE d.ID = ID) THEN 'El inventario no tiene partidas'
                       WHEN vArticulo IS NOT NULL THEN CONCAT('Falta el conteo del articulo ', vArticulo) END;
    SET Validacion = Mensaje IS NULL;
END //

-- Each counted quantity becomes the stock of its article; the kardex keeps the difference.
CREATE PROCEDURE POSSPInventariosCiclicosAfectar(IN ID INT)
BEGIN
    DECLARE fin, valido INT DEFAULT 0;
    DECLARE mensaje VARCHAR(255);
    DECLARE vAlmacen VARCHAR(10);
    DECLARE vArticulo VARCHAR(20);
    DECLARE vConteo DOUBLE;
    DECLARE lineas CURSOR FOR SELECT d.Articulo, d.Conteo FROM DetalleInventarioCiclico d WHERE d.ID = ID;
    DECLARE CONTINUE HANDLER FOR NOT FOUND SET fin = 1;
    DECLARE EXIT HANDLER FOR SQLEXCEPTION BEGIN ROLLBACK; RESIGNAL; END;
    START TRANSACTION;
    CALL POSSPInventariosCiclicosValidacion(ID, mensaje, valido);
    IF NOT valido THEN
        SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = mensaje;
    END IF;
    SELECT c.Almacen INTO vAlmacen FROM InventariosCiclicos c WHERE c.ID = ID FOR UPDATE;
    OPEN lineas;
    leer: LOOP
        FETCH lineas INTO vArticulo, vConteo;
        IF fin THEN LEAVE leer; END IF;
        CALL POSSPExistenciasAfectar(vAlmacen, vArticulo,
            vConteo - IFNULL((SELECT e.Existencia FROM Existencias e WHERE e.Almacen = vAlmacen AND e.Articulo = vArticulo), 0),
            'INVC', ID, 'Inventario Ciclico', ID);
    END LOOP;
    CLOSE lineas;
    UPDATE InventariosCiclicos c SET c.Estatus = 'CONCLUIDO' WHERE c.ID = ID;
    COMMIT;
END //

-- Only a count not processed yet can be cancelled.
CREATE PROCEDURE POSSPInventariosCiclicosDelete(IN ID INT)
BEGIN
    DECLARE vEstatus VARCHAR(15) DEFAULT (SELECT c.Estatus FROM InventariosCiclicos c WHERE c.ID = ID);
    DECLARE error VARCHAR(255) DEFAULT CASE WHEN vEstatus IS NULL THEN 'El inventario no existe'
                                            WHEN vEstatus <> 'SINAFECTAR' THEN CONCAT('No se cancela un inventario ', vEstatus) END;
    IF error IS NOT NULL THEN
        SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = error;
    END IF;
    UPDATE InventariosCiclicos c SET c.Estatus = 'CANCELADO' WHERE c.ID = ID;
END //

-- One row per line with its differences valued at the list price before tax; power tools (family
-- 'Herramienta electrica') are the machine tools the summary keeps apart. Lines not counted show no difference;
-- a count with no remark gives it as empty text.
CREATE PROCEDURE POSSPInventariosCiclicosReporte(IN ID INT)
SELECT r.SucursalNombre, r.ID, r.FechaEmision, r.Estatus, r.Almacen, r.AlmacenNombre, r.Observaciones, r.NumeroSemana, r.ClaveDetalle,
       r.Articulo, r.Descripcion, r.Familia, r.Existencia, r.Conteo, r.PartidaError, r.Faltantes, r.Faltantes * r.Precio AS valorFaltante,
       r.Sobrantes, r.Sobrantes * r.Precio AS valorSobrante, r.Existencia * r.Precio AS totalValor,
       IF(r.MaquinaHerramienta, r.Faltantes, 0) AS FaltanteMaquinaHerramienta,
       IF(r.MaquinaHerramienta, r.Faltantes * r.Precio, 0) AS ValorFaltanteMaquinaHerramienta,
       IF(r.MaquinaHerramienta, r.Existencia * r.Precio, 0) AS valorMaquinaHerramienta
  FROM (SELECT s.Nombre AS SucursalNombre, c.ID, c.FechaEmision, c.Estatus, c.Almacen, al.Nombre AS AlmacenNombre,
               IFNULL(c.Observaciones, '') AS Observaciones,
               WEEK(c.FechaEmision, 3) AS NumeroSemana, d.ClaveDetalle, d.Articulo, a.Descripcion, a.Familia, d.Existencia, d.Conteo,
               IF(d.Conteo <> d.Existencia, 1, NULL) AS PartidaError,
               GREATEST(d.Existencia - IFNULL(d.Conteo, d.Existencia), 0) AS Faltantes,
               GREATEST(IFNULL(d.Conteo, d.Existencia) - d.Existencia, 0) AS Sobrantes,
               CAST(IFNULL(p.Precio, 0) AS DOUBLE) AS Precio, IFNULL(a.Familia = 'Herramienta electrica', 0) AS MaquinaHerramienta
          FROM InventariosCiclicos c
          JOIN DetalleInventarioCiclico d ON d.ID = c.ID
          LEFT JOIN Sucursales s ON s.Sucursal = c.Sucursal
          LEFT JOIN Almacenes al ON al.Almacen = c.Almacen
          LEFT JOIN Articulos a ON a.Articulo = d.Articulo
          LEFT JOIN Precios p ON p.Articulo = d.Articulo AND p.ListaPrecios = 0
         WHERE c.ID = ID) r
 ORDER BY r.Articulo //

-- Every article in stock keeping with its stock, minimum and maximum in the warehouse; WhereCondition filters them.
CREATE PROCEDURE POSSPMaximosMinimosSelectDynamic(IN WhereCondition TEXT, IN Almacen VARCHAR(10))
BEGIN
    SET @sql = CONCAT('SELECT * FROM (SELECT CAST(? AS CHAR(10)) AS Almacen, a.Articulo, a.Codigo, a.CodigoBarras, a.Descripcion, a.Linea, ',
        'a.Familia, a.Categoria, IFNULL(e.Existencia, 0) AS Existencia, IFNULL(m.Minimo, 0) AS Minimo, IFNULL(m.Maximo, 0) AS Maximo ',
        'FROM Articulos a LEFT JOIN Existencias e ON e.Almacen = ? AND e.Articulo = a.Articulo ',
        'LEFT JOIN MaximosMinimos m ON m.Almacen = ? AND m.Articulo = a.Articulo WHERE a.Servicio = 0) MaximosMinimos',
        IF(IFNULL(WhereCondition, '') = '', '', CONCAT(' WHERE ', WhereCondition)), ' ORDER BY Articulo');
    SET @almacen = Almacen;
    PREPARE stmt FROM @sql;
    EXECUTE stmt USING @almacen, @almacen, @almacen;
    DEALLOCATE PREPARE stmt;
END //

CREATE PROCEDURE POSSPMaximosMinimosInsertUpdate(IN Almacen VARCHAR(10), IN Articulo VARCHAR(20), IN Minimo DOUBLE, IN Maximo DOUBLE)
BEGIN
    IF IFNULL(Minimo, 0) > IFNULL(Maximo, 0) THEN
        SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'El minimo no puede ser mayor al maximo';
    END IF;
    INSERT INTO MaximosMinimos (Almacen, Articulo, Minimo, Maximo) VALUES (Almacen, Articulo, IFNULL(Minimo, 0), IFNULL(Maximo, 0))
        ON DUPLICATE KEY UPDATE Minimo = VALUES(Minimo), Maximo = VALUES(Maximo);
END //

DELIMITER ;
