-- Loyalty program: the procedures behind the loyalty web service (004 policies.loyalty, served by stubs/PosServer
-- through 002 Logistics/Clientes.vb and Ventas.vb) over the customers' card columns (30_customers.sql): Tarjeta,
-- TarjetaActiva, FechaAfiliacion, EmailStatus, SaldoPuntos, SucursalAfiliacion.
-- A card handed out is the article 'KN CFR' that frmLealtad takes out of the branch's stock; while the branch has
-- cards, enrolling needs a valid card number, and without cards the membership is virtual (card 'V' + customer).
-- A new card waits for its activation e-mail (MailVIP), whose link activates it (ActivaMembresia); only an active
-- card earns points. Every change of a balance is a row of LealtadTransacciones, the customer's points kardex.

CREATE TABLE LealtadTransacciones (
    ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    Fecha DATETIME NOT NULL,
    BasedeDatosOriginal VARCHAR(50) NULL,
    Sucursal INT NULL,
    Modulo VARCHAR(10) NOT NULL,
    ModuloID INT NULL,
    Mov VARCHAR(30) NULL,
    MovID VARCHAR(20) NULL,
    Estatus VARCHAR(15) NULL,
    Cliente VARCHAR(32) NOT NULL,
    Importe DECIMAL(19,4) NOT NULL DEFAULT 0,
    Tipo VARCHAR(10) NOT NULL,
    Puntos DOUBLE NOT NULL,
    KEY ixLealtadCliente (Cliente)
);

INSERT INTO Articulos (Articulo, Codigo, Descripcion, Familia, Categoria, Impuesto, Puntos, Servicio) VALUES
    ('KN CFR', 'KN CFR', 'Tarjeta de cliente frecuente', 'Lealtad', 'Lealtad', 16, 0, 0);
INSERT INTO Precios (Articulo, ListaPrecios, Precio) VALUES ('KN CFR', 0, 0), ('KN CFR', 1, 0), ('KN CFR', 2, 0), ('KN CFR', 3, 0), ('KN CFR', 4, 0);
INSERT INTO Existencias (Almacen, Articulo, Existencia) VALUES ('ALM01', 'KN CFR', 20);

DELIMITER //

-- Cards the branch holds.
CREATE FUNCTION fnTarjetasDisponibles(pSucursal INT) RETURNS INT READS SQL DATA
RETURN (SELECT IFNULL(FLOOR(SUM(e.Existencia)), 0) FROM Existencias e JOIN Almacenes a ON a.Almacen = e.Almacen
         WHERE a.Sucursal = pSucursal AND e.Articulo = 'KN CFR') //

CREATE PROCEDURE POSSPClientesSaldo(IN Cliente VARCHAR(32), IN Sucursal INT)
BEGIN
    IF NOT EXISTS (SELECT 1 FROM Clientes c WHERE c.Cliente = Cliente AND IFNULL(c.Tarjeta, '') <> '') THEN
        SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'El cliente no pertenece al programa de lealtad';
    END IF;
    SELECT c.Cliente, c.Tarjeta, c.TarjetaActiva, c.SaldoPuntos, IFNULL(c.SucursalAfiliacion, '') AS SucursalAfiliacion
      FROM Clientes c WHERE c.Cliente = Cliente;
END //

-- The customer as the loyalty program holds it, with every column that POSSPClientesSaveLocal copies.
CREATE PROCEDURE POSSPClientesGetRemoto(IN Cliente VARCHAR(32))
SELECT c.* FROM Clientes c WHERE c.Cliente = Cliente //

CREATE PROCEDURE POSSPClientesValidaDisponible(IN Sucursal INT, OUT Disponible INT)
SET Disponible = fnTarjetasDisponibles(Sucursal) //

-- First step of an enrolment or renewal in a branch: the cards it holds; without any, the customer's membership
-- is virtual (a card of its own key, unless it holds one). The branch becomes the customer's first branch.
CREATE PROCEDURE POSSPClienteVirtualValidacion(IN Sucursal INT, IN Cliente VARCHAR(32), OUT Disponible INT)
BEGIN
    SET Disponible = fnTarjetasDisponibles(Sucursal);
    UPDATE Clientes c
       SET c.SucursalAfiliacion = IFNULL(c.SucursalAfiliacion, (SELECT s.Nombre FROM Sucursales s WHERE s.Sucursal = Sucursal)),
           c.Tarjeta = IF(Disponible = 0 AND IFNULL(c.Tarjeta, '') = '', CONCAT('V', c.Cliente), c.Tarjeta),
           c.FechaAfiliacion = IF(Disponible = 0, IFNULL(c.FechaAfiliacion, NOW()), c.FechaAfiliacion)
     WHERE c.Cliente = Cliente;
END //

CREATE PROCEDURE POSSPClientesValidaTarjeta(IN Cliente VARCHAR(32), IN Tarjeta VARCHAR(30))
BEGIN
    DECLARE otro VARCHAR(32);
    DECLARE mensaje VARCHAR(255);
    SELECT c.Cliente INTO otro FROM Clientes c WHERE c.Tarjeta = Tarjeta AND c.Cliente <> Cliente LIMIT 1;
    IF IFNULL(Tarjeta, '') NOT REGEXP '^[0-9]{16}$' THEN
        SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'El numero de tarjeta debe tener 16 digitos';
    ELSEIF otro IS NOT NULL THEN
        SET mensaje = CONCAT('La tarjeta ya esta asignada al cliente ', otro);
        SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = mensaje;
    END IF;
    SELECT TRUE AS Valida;
END //

-- The card handed out: a new member's card earns points once its activation e-mail is answered.
CREATE PROCEDURE POSSPClientesSetTarjeta(IN Cliente VARCHAR(32), IN Tarjeta VARCHAR(30))
UPDATE Clientes c SET c.Tarjeta = Tarjeta, c.FechaAfiliacion = NOW(), c.UltimoCambio = NOW()
 WHERE c.Cliente = Cliente //

-- The activation e-mail of the customer's card is sent (to the address on record).
CREATE PROCEDURE POSSPClientesMailVIP(IN Cliente VARCHAR(32), IN Tarjeta VARCHAR(30))
BEGIN
    IF NOT EXISTS (SELECT 1 FROM Clientes c WHERE c.Cliente = Cliente AND c.Tarjeta = Tarjeta) THEN
        SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'La tarjeta no pertenece al cliente';
    ELSEIF NOT EXISTS (SELECT 1 FROM Clientes c WHERE c.Cliente = Cliente AND IFNULL(c.Email, '') <> '') THEN
        SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'El cliente no tiene correo electronico';
    END IF;
    UPDATE Clientes c SET c.EmailStatus = 'ENVIADO' WHERE c.Cliente = Cliente;
END //

-- The link of the activation e-mail: the card's membership becomes active.
CREATE PROCEDURE POSSPClientesActivaMembresia(IN Tarjeta VARCHAR(30), OUT Nombre VARCHAR(100), OUT Email VARCHAR(100))
BEGIN
    SELECT c.Nombre, c.Email INTO Nombre, Email FROM Clientes c WHERE c.Tarjeta = Tarjeta LIMIT 1;
    IF Nombre IS NULL THEN
        SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'La tarjeta no esta asignada';
    END IF;
    UPDATE Clientes c SET c.TarjetaActiva = 1, c.EmailStatus = 'CONFIRMADO', c.UltimoCambio = NOW() WHERE c.Tarjeta = Tarjeta;
    SELECT 'La membresia quedo activa' AS Mensaje;
END //

-- One movement of points: Acumular adds them, Deducir takes them; a cancelled movement gives them back.
CREATE PROCEDURE POSSPLealtadRegistraTxn(IN BasedeDatosOriginal VARCHAR(50), IN Sucursal INT, IN Mov VARCHAR(30), IN MovID VARCHAR(20),
    IN Estatus VARCHAR(15), IN Modulo VARCHAR(10), IN Cliente VARCHAR(32), IN Importe DECIMAL(19,4), IN Puntos DECIMAL(19,4),
    IN ModuloID INT, IN Tipo VARCHAR(10))
BEGIN
    DECLARE cambio DOUBLE DEFAULT CASE Tipo WHEN 'Acumular' THEN Puntos WHEN 'Deducir' THEN -Puntos END
        * IF(Estatus = 'CANCELADO', -1, 1);
    IF cambio IS NULL THEN
        SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'Tipo de transaccion desconocido';
    ELSEIF NOT EXISTS (SELECT 1 FROM Clientes c WHERE c.Cliente = Cliente) THEN
        SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'El cliente no existe';
    END IF;
    INSERT INTO LealtadTransacciones (Fecha, BasedeDatosOriginal, Sucursal, Modulo, ModuloID, Mov, MovID, Estatus, Cliente, Importe, Tipo, Puntos)
        VALUES (NOW(), BasedeDatosOriginal, Sucursal, Modulo, ModuloID, Mov, MovID, Estatus, Cliente, IFNULL(Importe, 0), Tipo, cambio);
    UPDATE Clientes c SET c.SaldoPuntos = c.SaldoPuntos + cambio WHERE c.Cliente = Cliente;
END //

-- The points a concluded sale earns, applied after the fact (with an authorisation) when they were not at posting.
CREATE PROCEDURE POSSPVentasAplicaPuntosValidacion(IN ID INT, IN clv_usuario INT, OUT Mensaje VARCHAR(5000), OUT Validacion TINYINT(1))
BEGIN
    DECLARE vEstatus VARCHAR(15);
    DECLARE vActiva TINYINT(1);
    SELECT v.Estatus, IFNULL(c.TarjetaActiva, 0) INTO vEstatus, vActiva FROM Ventas v LEFT JOIN Clientes c ON c.Cliente = v.Cliente WHERE v.ID = ID;
    IF vEstatus IS NULL THEN
        SET Mensaje = 'El movimiento no existe';
    ELSEIF vEstatus <> 'CONCLUIDO' THEN
        SET Mensaje = 'Solo se aplican puntos de movimientos concluidos';
    ELSEIF vActiva = 0 THEN
        SET Mensaje = 'El cliente no tiene una tarjeta activa';
    ELSEIF EXISTS (SELECT 1 FROM LealtadTransacciones t WHERE t.Modulo = 'VTAS' AND t.ModuloID = ID AND t.Tipo = 'Acumular') THEN
        SET Mensaje = 'Los puntos del movimiento ya fueron aplicados';
    ELSE
        CALL POSSPVentaLealtad(ID, @otorgados, @redimidos);
        INSERT INTO LealtadTransacciones (Fecha, Sucursal, Modulo, ModuloID, Mov, MovID, Estatus, Cliente, Importe, Tipo, Puntos)
            SELECT NOW(), v.Sucursal, 'VTAS', v.ID, v.Mov, v.MovID, v.Estatus, v.Cliente, v.Importe + v.Impuestos, 'Acumular', @otorgados
              FROM Ventas v WHERE v.ID = ID;
        UPDATE Ventas v SET v.PuntosOtorgados = @otorgados WHERE v.ID = ID;
        UPDATE Clientes c JOIN Ventas v ON v.Cliente = c.Cliente SET c.SaldoPuntos = c.SaldoPuntos + @otorgados WHERE v.ID = ID;
    END IF;
    SET Mensaje = IFNULL(Mensaje, ''), Validacion = Mensaje = '';
END //

CREATE PROCEDURE POSSPClientesKardexLealtad(IN Cliente VARCHAR(32))
SELECT t.Cliente, c.Nombre, c.Tarjeta, t.Fecha, t.Sucursal, t.Mov, t.MovID, t.Estatus, t.Tipo, t.Importe, t.Puntos
  FROM LealtadTransacciones t JOIN Clientes c ON c.Cliente = t.Cliente
 WHERE t.Cliente = Cliente
 ORDER BY t.ID //

DELIMITER ;
