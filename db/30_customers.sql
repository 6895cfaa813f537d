-- Customers, their delivery addresses and associates (002 Logistics/Clientes.vb, DireccionesEntrega.vb), and the
-- sales agents (002 Logistics/Agentes.vb).

CREATE TABLE Clientes (
    Cliente VARCHAR(32) NOT NULL PRIMARY KEY,
    Nombre VARCHAR(150) NOT NULL,
    Estatus VARCHAR(15) NOT NULL DEFAULT 'ALTA',
    RFC VARCHAR(20) NULL,
    CURP VARCHAR(20) NULL,
    Condicion VARCHAR(50) NULL,
    Descuento VARCHAR(50) NULL,
    Porcentaje DOUBLE NOT NULL DEFAULT 0,
    Categoria VARCHAR(30) NOT NULL DEFAULT 'Usuario',
    Tarjeta VARCHAR(30) NULL,
    TarjetaActiva TINYINT(1) NOT NULL DEFAULT 0,
    FechaAfiliacion DATETIME NULL,
    PersonasAutorizadas INT NOT NULL DEFAULT 0,
    Contacto VARCHAR(100) NULL,
    Email VARCHAR(100) NULL,
    EmailStatus VARCHAR(20) NULL,
    PermissionBase TINYINT(1) NOT NULL DEFAULT 0,
    Direccion VARCHAR(150) NULL,
    CodigoPostal VARCHAR(10) NULL,
    Delegacion VARCHAR(100) NULL,
    Colonia VARCHAR(100) NULL,
    Poblacion VARCHAR(100) NULL,
    Estado VARCHAR(50) NULL,
    Pais VARCHAR(50) NULL,
    Telefonos VARCHAR(100) NULL,
    Celular VARCHAR(50) NULL,
    Fax VARCHAR(50) NULL,
    PedirTono TINYINT(1) NOT NULL DEFAULT 0,
    UsoCFDI VARCHAR(10) NULL,
    Agente VARCHAR(10) NULL,
    UltimoCambio DATETIME NULL,
    DocumentacionConfirmada TINYINT(1) NOT NULL DEFAULT 0,
    RequiereInversionInicial TINYINT(1) NOT NULL DEFAULT 0,
    SaldoPuntos DOUBLE NOT NULL DEFAULT 0,
    SucursalAfiliacion VARCHAR(50) NULL
);

CREATE TABLE DireccionesEntrega (
    Cliente VARCHAR(32) NOT NULL,
    ID INT NOT NULL,
    Nombre VARCHAR(150) NULL,
    Direccion VARCHAR(150) NULL,
    EntreCalles VARCHAR(150) NULL,
    Colonia VARCHAR(100) NULL,
    Delegacion VARCHAR(100) NULL,
    Poblacion VARCHAR(100) NULL,
    Estado VARCHAR(50) NULL,
    CodigoPostal VARCHAR(10) NULL,
    Pais VARCHAR(50) NULL,
    Telefonos VARCHAR(100) NULL,
    Fax VARCHAR(50) NULL,
    PedirTono TINYINT(1) NOT NULL DEFAULT 0,
    PRIMARY KEY (Cliente, ID)
);

CREATE TABLE Asociados (
    clv_fingerprint BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    cliente VARCHAR(32) NOT NULL,
    nombre VARCHAR(150) NULL,
    fingerprint MEDIUMTEXT NULL,
    clv_usuario BIGINT NULL,
    fecha DATETIME NOT NULL
);

CREATE TABLE Agentes (
    Agente VARCHAR(10) NOT NULL PRIMARY KEY,
    Nombre VARCHAR(150) NOT NULL,
    Estatus VARCHAR(15) NOT NULL DEFAULT 'ALTA',
    RFC VARCHAR(20) NULL,
    CURP VARCHAR(20) NULL,
    eMail VARCHAR(100) NULL,
    Direccion VARCHAR(150) NULL,
    CodigoPostal VARCHAR(10) NULL,
    Colonia VARCHAR(100) NULL,
    Poblacion VARCHAR(100) NULL,
    Estado VARCHAR(50) NULL,
    Pais VARCHAR(50) NULL,
    Telefonos VARCHAR(100) NULL,
    Extencion VARCHAR(10) NULL,
    Sucursal INT NULL
);

INSERT INTO Agentes (Agente, Nombre, Estatus, Email, Pais, Sucursal) VALUES ('A001', 'Agente de mostrador', 'ALTA', NULL, 'Mexico', 1);

INSERT INTO Clientes (Cliente, Nombre, Estatus, RFC, Condicion, Categoria, Direccion, CodigoPostal, Poblacion, Estado, Pais, UsoCFDI) VALUES
    ('2087', 'Publico en general', 'ALTA', 'XAXX010101000', 'Contado', 'Usuario', 'Mostrador', '06000', 'Ciudad de Mexico', 'Ciudad de Mexico', 'Mexico', 'G01');
INSERT INTO Clientes (Cliente, Nombre, Estatus, RFC, Condicion, Categoria, Tarjeta, TarjetaActiva, FechaAfiliacion, PersonasAutorizadas,
        Email, EmailStatus, Direccion, CodigoPostal, Colonia, Poblacion, Estado, Pais, Telefonos, UsoCFDI, Agente, SaldoPuntos, SucursalAfiliacion) VALUES
    ('1001', 'Cliente VIP de prueba', 'ALTA', 'VIPX800101AB1', 'Contado', 'VIP', '5000000000000001', 1, '2024-01-15', 2,
        'vip@example.com', 'CONFIRMADO', 'Av. Reforma 100', '06600', 'Juarez', 'Ciudad de Mexico', 'Ciudad de Mexico', 'Mexico', '5555555555', 'G03', 'A001', 500, 'Matriz');
INSERT INTO DireccionesEntrega (Cliente, ID, Nombre, Direccion, Colonia, Poblacion, Estado, CodigoPostal, Pais) VALUES
    ('1001', 1, 'Taller', 'Calle 5 de Mayo 20', 'Centro', 'Ciudad de Mexico', 'Ciudad de Mexico', '06600', 'Mexico');

DELIMITER //

-- A condition as a TINYINT(1) column, which the program reads as a Boolean.
CREATE FUNCTION fnBool(p INT) RETURNS TINYINT(1) DETERMINISTIC RETURN p <> 0 //

CREATE PROCEDURE POSSPClientesSelect(IN Cliente VARCHAR(32), IN Sucursal INT)
SELECT c.* FROM Clientes c WHERE c.Cliente = Cliente //

CREATE PROCEDURE POSSPClientesSelectDynamic(IN Sucursal INT, IN WhereCondition TEXT)
BEGIN
    SET @sql = CONCAT('SELECT * FROM Clientes WHERE ', IF(IFNULL(WhereCondition, '') = '', '1=1', WhereCondition), ' ORDER BY Nombre');
    PREPARE stmt FROM @sql;
    EXECUTE stmt;
    DEALLOCATE PREPARE stmt;
END //

CREATE PROCEDURE POSSPClientesSearch(IN Sucursal INT, IN Criteria VARCHAR(150))
SELECT c.* FROM Clientes c
 WHERE CONCAT_WS('|', c.Cliente, c.Nombre, c.RFC, c.Tarjeta, c.Telefonos, c.Email) LIKE CONCAT('%', IFNULL(Criteria, ''), '%')
 ORDER BY c.Nombre //

-- False (with the customer found) when another customer already holds the RFC.
CREATE PROCEDURE POSSPClientesValidacion(IN Criteria VARCHAR(20), IN Cliente VARCHAR(32), OUT Mensaje VARCHAR(255),
    OUT Validacion TINYINT(1), OUT ClienteEncontrado VARCHAR(255))
BEGIN
    SELECT c.Cliente, CONCAT('El RFC ', c.RFC, ' ya pertenece al cliente ', c.Cliente, ' ', c.Nombre)
      INTO ClienteEncontrado, Mensaje
      FROM Clientes c
     WHERE IFNULL(Criteria, '') <> '' AND c.RFC = Criteria AND c.Cliente <> IFNULL(Cliente, '')
     LIMIT 1;
    SET Validacion = ClienteEncontrado IS NULL;
END //

-- Key '-1' (or none) inserts with the next number; returns the customer's key.
CREATE PROCEDURE POSSPClientesInsertUpdate(IN Cliente VARCHAR(32), IN Nombre VARCHAR(150), IN RFC VARCHAR(20), IN CURP VARCHAR(20),
    IN Contacto VARCHAR(100), IN Email VARCHAR(100), IN Direccion VARCHAR(150), IN CodigoPostal VARCHAR(10), IN Delegacion VARCHAR(100),
    IN Colonia VARCHAR(100), IN Poblacion VARCHAR(100), IN Estado VARCHAR(50), IN Telefonos VARCHAR(100), IN Fax VARCHAR(50),
    IN PedirTono TINYINT(1), IN PermissionBase TINYINT(1), IN Celular VARCHAR(50))
BEGIN
    DECLARE clave VARCHAR(32) DEFAULT TRIM(Cliente);
    IF IFNULL(clave, '-1') IN ('-1', '', 'NEW') THEN
        SELECT CAST(IFNULL(MAX(CAST(c.Cliente AS UNSIGNED)), 0) + 1 AS CHAR) INTO clave FROM Clientes c WHERE c.Cliente REGEXP '^[0-9]+$' FOR UPDATE;
        INSERT INTO Clientes (Cliente, Nombre, Estatus, RFC, CURP, Contacto, Email, Direccion, CodigoPostal, Delegacion, Colonia, Poblacion,
                Estado, Pais, Telefonos, Fax, PedirTono, PermissionBase, Celular, Condicion, Categoria, UltimoCambio)
            VALUES (clave, Nombre, 'ALTA', RFC, CURP, Contacto, Email, Direccion, CodigoPostal, Delegacion, Colonia, Poblacion,
                Estado, 'Mexico', Telefonos, Fax, IFNULL(PedirTono, 0), IFNULL(PermissionBase, 0), Celular, 'Contado', 'Usuario', NOW());
    ELSE
        UPDATE Clientes c SET c.Nombre = Nombre, c.RFC = RFC, c.CURP = CURP, c.Contacto = Contacto, c.Email = Email, c.Direccion = Direccion,
               c.CodigoPostal = CodigoPostal, c.Delegacion = Delegacion, c.Colonia = Colonia, c.Poblacion = Poblacion, c.Estado = Estado,
               c.Telefonos = Telefonos, c.Fax = Fax, c.PedirTono = IFNULL(PedirTono, 0), c.PermissionBase = IFNULL(PermissionBase, 0),
               c.Celular = Celular, c.UltimoCambio = NOW()
         WHERE c.Cliente = clave;
    END IF;
    SELECT clave AS Cliente;
END //

CREATE PROCEDURE POSSPClientesInsert(IN Nombre VARCHAR(150), IN RFC VARCHAR(20), IN CURP VARCHAR(20), IN Contacto VARCHAR(100),
    IN Email VARCHAR(100), IN Direccion VARCHAR(150), IN CodigoPostal VARCHAR(10), IN Delegacion VARCHAR(100), IN Colonia VARCHAR(100),
    IN Poblacion VARCHAR(100), IN Estado VARCHAR(50), IN Telefonos VARCHAR(100), IN Fax VARCHAR(50), IN PedirTono TINYINT(1),
    IN PermissionBase TINYINT(1), IN Celular VARCHAR(50), OUT Cliente VARCHAR(32))
BEGIN
    SELECT CAST(IFNULL(MAX(CAST(c.Cliente AS UNSIGNED)), 0) + 1 AS CHAR) INTO Cliente FROM Clientes c WHERE c.Cliente REGEXP '^[0-9]+$' FOR UPDATE;
    INSERT INTO Clientes (Cliente, Nombre, Estatus, RFC, CURP, Contacto, Email, Direccion, CodigoPostal, Delegacion, Colonia, Poblacion,
            Estado, Pais, Telefonos, Fax, PedirTono, PermissionBase, Celular, Condicion, Categoria, UltimoCambio)
        VALUES (Cliente, Nombre, 'ALTA', RFC, CURP, Contacto, Email, Direccion, CodigoPostal, Delegacion, Colonia, Poblacion,
            Estado, 'Mexico', Telefonos, Fax, IFNULL(PedirTono, 0), IFNULL(PermissionBase, 0), Celular, 'Contado', 'Usuario', NOW());
END //

CREATE PROCEDURE POSSPClientesDelete(IN Cliente VARCHAR(32))
BEGIN
    DELETE FROM DireccionesEntrega WHERE DireccionesEntrega.Cliente = Cliente;
    DELETE FROM Clientes WHERE Clientes.Cliente = Cliente;
END //

CREATE PROCEDURE POSSPClientesExiste(IN Cliente VARCHAR(32))
SELECT EXISTS (SELECT 1 FROM Clientes c WHERE c.Cliente = Cliente) AS Existe //

-- Copies a customer of the loyalty program into this branch's database.
CREATE PROCEDURE POSSPClientesSaveLocal(IN Cliente VARCHAR(32), IN Estatus VARCHAR(15), IN Nombre VARCHAR(150), IN RFC VARCHAR(20),
    IN CURP VARCHAR(20), IN Categoria VARCHAR(30), IN Tarjeta VARCHAR(30), IN TarjetaActiva TINYINT(1), IN FechaAfiliacion DATETIME,
    IN Contacto VARCHAR(100), IN Email VARCHAR(100), IN Direccion VARCHAR(150), IN CodigoPostal VARCHAR(10), IN Colonia VARCHAR(100),
    IN Delegacion VARCHAR(100), IN Poblacion VARCHAR(100), IN Estado VARCHAR(50), IN Pais VARCHAR(50), IN Telefonos VARCHAR(100),
    IN Fax VARCHAR(50), IN PedirTono TINYINT(1), IN PermissionBase TINYINT(1), IN Agente VARCHAR(10), IN UltimoCambio DATETIME,
    IN DocumentacionConfirmada TINYINT(1), IN RequiereInversionInicial TINYINT(1), IN EmailStatus VARCHAR(20), IN Condicion VARCHAR(50))
BEGIN
    REPLACE INTO Clientes (Cliente, Estatus, Nombre, RFC, CURP, Categoria, Tarjeta, TarjetaActiva, FechaAfiliacion, Contacto, Email,
            Direccion, CodigoPostal, Colonia, Delegacion, Poblacion, Estado, Pais, Telefonos, Fax, PedirTono, PermissionBase, Agente,
            UltimoCambio, DocumentacionConfirmada, RequiereInversionInicial, EmailStatus, Condicion)
        VALUES (Cliente, IFNULL(Estatus, 'ALTA'), Nombre, RFC, CURP, IFNULL(Categoria, 'Usuario'), Tarjeta, IFNULL(TarjetaActiva, 0),
            FechaAfiliacion, Contacto, Email, Direccion, CodigoPostal, Colonia, Delegacion, Poblacion, Estado, Pais, Telefonos, Fax,
            IFNULL(PedirTono, 0), IFNULL(PermissionBase, 0), Agente, UltimoCambio, IFNULL(DocumentacionConfirmada, 0),
            IFNULL(RequiereInversionInicial, 0), EmailStatus, Condicion);
    SELECT TRUE AS Guardado;
END //

-- A customer may join the loyalty program when it is active and holds no active card yet.
CREATE PROCEDURE POSSPClientesValidaMembresia(IN Cliente VARCHAR(32))
BEGIN
    DECLARE activa, existe INT DEFAULT 0;
    SELECT 1, c.TarjetaActiva AND c.Estatus = 'ALTA' AND IFNULL(c.Tarjeta, '') <> '' INTO existe, activa FROM Clientes c WHERE c.Cliente = Cliente;
    IF existe = 0 THEN
        SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'El cliente no existe';
    ELSEIF activa THEN
        SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'El cliente ya cuenta con una membresia activa';
    END IF;
    SELECT TRUE AS Valida;
END //

-- A VIP customer with an active card changes its e-mail, which then waits for confirmation again.
CREATE PROCEDURE POSSPClientesReactivaMembresia(IN ClienteVIP VARCHAR(32), IN NewEmail VARCHAR(100))
BEGIN
    IF NOT EXISTS (SELECT 1 FROM Clientes c WHERE c.Cliente = ClienteVIP AND c.TarjetaActiva = 1) THEN
        SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'El cliente no tiene una membresia activa';
    END IF;
    UPDATE Clientes c SET c.Email = NewEmail, c.EmailStatus = 'PENDIENTE', c.UltimoCambio = NOW() WHERE c.Cliente = ClienteVIP;
    SELECT TRUE AS Reactivada;
END //

CREATE PROCEDURE POSSPDireccionesEntregaSelect(IN Cliente VARCHAR(32))
SELECT d.* FROM DireccionesEntrega d WHERE d.Cliente = Cliente ORDER BY d.ID //

CREATE PROCEDURE POSSPDireccionesEntregaInsertUpdate(IN Cliente VARCHAR(32), IN ID INT, IN Nombre VARCHAR(150), IN Direccion VARCHAR(150),
    IN EntreCalles VARCHAR(150), IN Colonia VARCHAR(100), IN Delegacion VARCHAR(100), IN Poblacion VARCHAR(100), IN Estado VARCHAR(50),
    IN CodigoPostal VARCHAR(10), IN Telefonos VARCHAR(100), IN Fax VARCHAR(50), IN PedirTono TINYINT(1))
INSERT INTO DireccionesEntrega (Cliente, ID, Nombre, Direccion, EntreCalles, Colonia, Delegacion, Poblacion, Estado, CodigoPostal, Pais,
        Telefonos, Fax, PedirTono)
    VALUES (Cliente, ID, Nombre, Direccion, EntreCalles, Colonia, Delegacion, Poblacion, Estado, CodigoPostal, 'Mexico', Telefonos, Fax,
        IFNULL(PedirTono, 0))
    ON DUPLICATE KEY UPDATE Nombre = VALUES(Nombre), Direccion = VALUES(Direccion), EntreCalles = VALUES(EntreCalles),
        Colonia = VALUES(Colonia), Delegacion = VALUES(Delegacion), Poblacion = VALUES(Poblacion), Estado = VALUES(Estado),
        CodigoPostal = VALUES(CodigoPostal), Telefonos = VALUES(Telefonos), Fax = VALUES(Fax), PedirTono = VALUES(PedirTono) //

CREATE PROCEDURE POSSPDireccionesEntregaDelete(IN Cliente VARCHAR(32), IN ID INT)
DELETE FROM DireccionesEntrega WHERE DireccionesEntrega.Cliente = Cliente AND DireccionesEntrega.ID = ID //

CREATE PROCEDURE POSSPAsociadosSelect(IN Cliente VARCHAR(32))
SELECT a.clv_fingerprint, a.cliente, a.nombre, a.fingerprint, a.clv_usuario, a.fecha FROM Asociados a WHERE a.cliente = Cliente //

CREATE PROCEDURE POSSPAsociadosInsertUpdate(IN clv_fingerprint BIGINT, IN Cliente VARCHAR(32), IN Nombre VARCHAR(150), IN FingerPrint MEDIUMTEXT,
    IN clv_usuario BIGINT)
IF IFNULL(clv_fingerprint, -1) <= 0 THEN
    INSERT INTO Asociados (cliente, nombre, fingerprint, clv_usuario, fecha) VALUES (Cliente, Nombre, FingerPrint, clv_usuario, NOW());
ELSE
    UPDATE Asociados a SET a.cliente = Cliente, a.nombre = Nombre, a.fingerprint = FingerPrint, a.clv_usuario = clv_usuario
     WHERE a.clv_fingerprint = clv_fingerprint;
END IF //

CREATE PROCEDURE POSSPAsociadosDelete(IN clv_fingerprint BIGINT)
DELETE FROM Asociados WHERE Asociados.clv_fingerprint = clv_fingerprint //

CREATE PROCEDURE POSSPAgentesSelect(IN Agente VARCHAR(10))
SELECT a.* FROM Agentes a WHERE a.Agente = Agente //

CREATE PROCEDURE POSSPAgentesSelectDynamic(IN Sucursal INT, IN WhereCondition TEXT)
BEGIN
    SET @sql = CONCAT('SELECT * FROM Agentes WHERE (Sucursal = ? OR ? IS NULL OR ? <= 0) AND (',
                      IF(IFNULL(WhereCondition, '') = '', '1=1', WhereCondition), ') ORDER BY Nombre');
    SET @suc = Sucursal;
    PREPARE stmt FROM @sql;
    EXECUTE stmt USING @suc, @suc, @suc;
    DEALLOCATE PREPARE stmt;
END //

CREATE PROCEDURE POSSPAgentesInsert(IN Nombre VARCHAR(150), IN Estatus VARCHAR(15), IN RFC VARCHAR(20), IN CURP VARCHAR(20),
    IN eMail VARCHAR(100), IN Direccion VARCHAR(150), IN CodigoPostal VARCHAR(10), IN Colonia VARCHAR(100), IN Poblacion VARCHAR(100),
    IN Estado VARCHAR(50), IN Pais VARCHAR(50), IN Telefonos VARCHAR(100), IN Extencion VARCHAR(10), IN Sucursal INT, OUT Agente VARCHAR(10))
BEGIN
    SELECT CONCAT('A', LPAD(IFNULL(MAX(CAST(SUBSTRING(a.Agente, 2) AS UNSIGNED)), 0) + 1, 3, '0')) INTO Agente
      FROM Agentes a WHERE a.Agente REGEXP '^A[0-9]+$' FOR UPDATE;
    INSERT INTO Agentes (Agente, Nombre, Estatus, RFC, CURP, eMail, Direccion, CodigoPostal, Colonia, Poblacion, Estado, Pais, Telefonos,
            Extencion, Sucursal)
        VALUES (Agente, Nombre, IFNULL(Estatus, 'ALTA'), RFC, CURP, eMail, Direccion, CodigoPostal, Colonia, Poblacion, Estado, Pais,
            Telefonos, Extencion, Sucursal);
END //

CREATE PROCEDURE POSSPAgentesUpdate(IN Agente VARCHAR(10), IN Nombre VARCHAR(150), IN Estatus VARCHAR(15), IN RFC VARCHAR(20),
    IN CURP VARCHAR(20), IN eMail VARCHAR(100), IN Direccion VARCHAR(150), IN CodigoPostal VARCHAR(10), IN Colonia VARCHAR(100),
    IN Poblacion VARCHAR(100), IN Estado VARCHAR(50), IN Pais VARCHAR(50), IN Telefonos VARCHAR(100), IN Extencion VARCHAR(10), IN Sucursal INT)
UPDATE Agentes a SET a.Nombre = Nombre, a.Estatus = Estatus, a.RFC = RFC, a.CURP = CURP, a.eMail = eMail, a.Direccion = Direccion,
       a.CodigoPostal = CodigoPostal, a.Colonia = Colonia, a.Poblacion = Poblacion, a.Estado = Estado, a.Pais = Pais,
       a.Telefonos = Telefonos, a.Extencion = Extencion, a.Sucursal = Sucursal
 WHERE a.Agente = Agente //

CREATE PROCEDURE POSSPAgentesDelete(IN Agente VARCHAR(10))
DELETE FROM Agentes WHERE Agentes.Agente = Agente //

DELIMITER ;
