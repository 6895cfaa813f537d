-- Configuration area: branch, users, user groups, permissions per user and per group (the folder tree),
-- reports and their parameters, reports per user and per group. Tables, the procedures that 002
-- Configuration/*.vb calls (names and parameters as 002 passes them) and the seed rows.

-- ---------------------------------------------------------------------------------------------------
-- Tables
-- ---------------------------------------------------------------------------------------------------

-- Tipo is the StoreType of the branch (0 Tienda, 1 Mayoreo, 3 CentroComercial, 4 CentroServicio);
-- MinimoInventarios the cyclic counts it must make in a month.
CREATE TABLE Sucursales (
    Sucursal INT NOT NULL PRIMARY KEY,
    Nombre VARCHAR(100) NOT NULL,
    Tipo INT NOT NULL DEFAULT 0,
    MinimoInventarios INT NOT NULL DEFAULT 0
);

CREATE TABLE GruposUsuario (
    clv_grupousuario BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    grupousuario VARCHAR(100) NOT NULL,
    modifica_descuentolinea TINYINT(1) DEFAULT 0,
    monto_descuentolinea DOUBLE DEFAULT 0,
    imprime_facturas TINYINT(1) DEFAULT 0,
    genera_pedidos TINYINT(1) DEFAULT 0,
    aplica_devoluciones TINYINT(1) DEFAULT 0,
    aplica_notas TINYINT(1) DEFAULT 0,
    aplica_facturas TINYINT(1) DEFAULT 0,
    aplica_pedidos TINYINT(1) DEFAULT 0,
    aplica_cotizaciones TINYINT(1) DEFAULT 0,
    autoriza_fletes TINYINT(1) DEFAULT 0,
    selector_precios TINYINT(1) DEFAULT 0
);

CREATE TABLE Usuarios (
    clv_usuario BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    nombre VARCHAR(100) NOT NULL,
    login VARCHAR(50) NOT NULL UNIQUE,
    password VARCHAR(100) NOT NULL,
    clv_grupousuario BIGINT NOT NULL,
    foto LONGBLOB,
    cambia_password TINYINT(1) DEFAULT 0,
    requiere_cambiarpassword TINYINT(1) DEFAULT 0,
    habilitado TINYINT(1) DEFAULT 0,
    Agente VARCHAR(10),
    modifica_descuentolinea TINYINT(1) DEFAULT 0,
    monto_descuentolinea DOUBLE DEFAULT 0,
    imprime_facturas TINYINT(1) DEFAULT 0,
    genera_pedidos TINYINT(1) DEFAULT 0,
    aplica_devoluciones TINYINT(1) DEFAULT 0,
    aplica_notas TINYINT(1) DEFAULT 0,
    aplica_facturas TINYINT(1) DEFAULT 0,
    aplica_pedidos TINYINT(1) DEFAULT 0,
    aplica_cotizaciones TINYINT(1) DEFAULT 0,
    autoriza_fletes TINYINT(1) DEFAULT 0,
    selector_precios TINYINT(1) DEFAULT 0
);

-- One row per folder class of 004: assembly_name is its full type name, assembly_parent the full name
-- of the folder that holds it (ApplicationFolder.AddChildFolders), parent = 1 for the four top folders
-- that RootFolder adds through the user's Can*Folder flags.
CREATE TABLE Modulos (
    clv_modulo BIGINT NOT NULL PRIMARY KEY,
    modulo VARCHAR(100) NOT NULL,
    assembly_name VARCHAR(200) NOT NULL UNIQUE,
    assembly_parent VARCHAR(200) NOT NULL,
    parent INT NOT NULL DEFAULT 0
);

CREATE TABLE PermisosXUsuario (
    clv_permiso BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    clv_usuario BIGINT NOT NULL,
    clv_modulo BIGINT NOT NULL,
    permiso TINYINT(1) NOT NULL DEFAULT 1,
    agregar TINYINT(1) DEFAULT 0,
    eliminar TINYINT(1) DEFAULT 0,
    modificar TINYINT(1) DEFAULT 0,
    imprimir TINYINT(1) DEFAULT 0,
    UNIQUE (clv_usuario, clv_modulo)
);

CREATE TABLE PermisosXGrupoUsuario (
    clv_permiso BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    clv_grupousuario BIGINT NOT NULL,
    clv_modulo BIGINT NOT NULL,
    permiso TINYINT(1) NOT NULL DEFAULT 1,
    agregar TINYINT(1) DEFAULT 0,
    eliminar TINYINT(1) DEFAULT 0,
    modificar TINYINT(1) DEFAULT 0,
    imprimir TINYINT(1) DEFAULT 0,
    UNIQUE (clv_grupousuario, clv_modulo)
);

-- clv_tiporeporte: 1 report, 2 chart. clv_modulo places the report on the dashboard of that folder.
CREATE TABLE Reportes (
    clv_reporte BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    reporte VARCHAR(100) NOT NULL,
    descripcion VARCHAR(255),
    ruta VARCHAR(255),
    stored_procedure VARCHAR(100) NOT NULL,
    nombre_tabla VARCHAR(100) NOT NULL,
    clv_modulo BIGINT,
    clv_tiporeporte BIGINT NOT NULL DEFAULT 1,
    to_printer TINYINT(1) DEFAULT 0
);

-- The columns that 001 DynamicPanel reads, in the order it builds the controls (orden).
CREATE TABLE ReporteParametros (
    clv_parametro BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    clv_reporte BIGINT NOT NULL,
    orden INT NOT NULL DEFAULT 0,
    tipo_control VARCHAR(255) NOT NULL,
    nombre_control VARCHAR(100) NOT NULL,
    clase_inicializacion VARCHAR(255),
    tag VARCHAR(255),
    label_control VARCHAR(100) NOT NULL,
    propiedad_retorno VARCHAR(100) NOT NULL,
    nombre_parametro_sql VARCHAR(100) NOT NULL,
    tipo_parametro_sql VARCHAR(50) NOT NULL,
    clase_propiedad VARCHAR(255)
);

CREATE TABLE ReportesXUsuario (
    clv_permiso BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    clv_usuario BIGINT NOT NULL,
    clv_reporte BIGINT NOT NULL,
    permiso TINYINT(1) NOT NULL DEFAULT 1,
    UNIQUE (clv_usuario, clv_reporte)
);

CREATE TABLE ReportesXGrupoUsuario (
    clv_permiso BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    clv_grupousuario BIGINT NOT NULL,
    clv_reporte BIGINT NOT NULL,
    permiso TINYINT(1) NOT NULL DEFAULT 1,
    UNIQUE (clv_grupousuario, clv_reporte)
);

-- The log of POSSPUsuariosAutorizacion: who authorised which operation on which document.
CREATE TABLE Autorizaciones (
    clv_autorizacion BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    clv_usuario BIGINT NOT NULL,
    id INT,
    clv_tipooperacion BIGINT,
    sucursal INT,
    motivo VARCHAR(255),
    fecha DATETIME NOT NULL
);

DELIMITER //

-- ---------------------------------------------------------------------------------------------------
-- Users (002 Configuration/Usuarios.vb)
-- ---------------------------------------------------------------------------------------------------

CREATE PROCEDURE POSSPUsuariosSelect(IN clv_usuario BIGINT)
BEGIN
    SELECT u.*, g.grupousuario
    FROM Usuarios u LEFT JOIN GruposUsuario g ON g.clv_grupousuario = u.clv_grupousuario
    WHERE u.clv_usuario = clv_usuario;
END //

CREATE PROCEDURE POSSPUsuariosSelectDynamic(IN WhereCondition TEXT)
BEGIN
    EXECUTE IMMEDIATE CONCAT(
        'SELECT * FROM (SELECT u.*, g.grupousuario FROM Usuarios u ',
        'LEFT JOIN GruposUsuario g ON g.clv_grupousuario = u.clv_grupousuario) Usuarios WHERE ',
        IF(COALESCE(WhereCondition, '') = '', '1=1', WhereCondition), ' ORDER BY nombre');
END //

-- SaveRecord: -1 inserts; the scalar is the user's key.
CREATE PROCEDURE POSSPUsuariosInsertUpdate(
    IN clv_usuario BIGINT, IN nombre VARCHAR(100), IN login VARCHAR(50), IN password VARCHAR(100),
    IN clv_grupousuario BIGINT, IN foto LONGBLOB, IN cambia_password TINYINT(1),
    IN requiere_cambiarpassword TINYINT(1), IN habilitado TINYINT(1), IN Agente VARCHAR(10),
    IN modifica_descuentolinea TINYINT(1), IN monto_descuentolinea DOUBLE, IN imprime_facturas TINYINT(1),
    IN genera_pedidos TINYINT(1), IN aplica_devoluciones TINYINT(1), IN aplica_notas TINYINT(1),
    IN aplica_facturas TINYINT(1), IN aplica_pedidos TINYINT(1), IN aplica_cotizaciones TINYINT(1),
    IN autoriza_fletes TINYINT(1), IN selector_precios TINYINT(1))
BEGIN
    IF EXISTS (SELECT 1 FROM Usuarios u WHERE u.clv_usuario = clv_usuario) THEN
        UPDATE Usuarios u SET u.nombre = nombre, u.login = login, u.password = password,
            u.clv_grupousuario = clv_grupousuario, u.foto = foto, u.cambia_password = cambia_password,
            u.requiere_cambiarpassword = requiere_cambiarpassword, u.habilitado = habilitado, u.Agente = Agente,
            u.modifica_descuentolinea = modifica_descuentolinea, u.monto_descuentolinea = monto_descuentolinea,
            u.imprime_facturas = imprime_facturas, u.genera_pedidos = genera_pedidos,
            u.aplica_devoluciones = aplica_devoluciones, u.aplica_notas = aplica_notas,
            u.aplica_facturas = aplica_facturas, u.aplica_pedidos = aplica_pedidos,
            u.aplica_cotizaciones = aplica_cotizaciones, u.autoriza_fletes = autoriza_fletes,
            u.selector_precios = selector_precios
        WHERE u.clv_usuario = clv_usuario;
        SELECT clv_usuario;
    ELSE
        INSERT INTO Usuarios (nombre, login, password, clv_grupousuario, foto, cambia_password,
            requiere_cambiarpassword, habilitado, Agente, modifica_descuentolinea, monto_descuentolinea,
            imprime_facturas, genera_pedidos, aplica_devoluciones, aplica_notas, aplica_facturas, aplica_pedidos,
            aplica_cotizaciones, autoriza_fletes, selector_precios)
        VALUES (nombre, login, password, clv_grupousuario, foto, cambia_password, requiere_cambiarpassword,
            habilitado, Agente, modifica_descuentolinea, monto_descuentolinea, imprime_facturas, genera_pedidos,
            aplica_devoluciones, aplica_notas, aplica_facturas, aplica_pedidos, aplica_cotizaciones,
            autoriza_fletes, selector_precios);
        SELECT LAST_INSERT_ID();
    END IF;
END //

-- Save: the insert, update and delete commands of Usuarios.Save.
CREATE PROCEDURE KNSPUsuariosInsert(
    IN nombre VARCHAR(100), IN login VARCHAR(50), IN password VARCHAR(100),
    IN clv_grupousuario BIGINT, IN foto LONGBLOB, IN cambia_password TINYINT(1),
    IN requiere_cambiarpassword TINYINT(1), IN habilitado TINYINT(1), IN Agente VARCHAR(10),
    IN modifica_descuentolinea TINYINT(1), IN monto_descuentolinea DOUBLE, IN imprime_facturas TINYINT(1),
    IN genera_pedidos TINYINT(1), IN aplica_devoluciones TINYINT(1), IN aplica_notas TINYINT(1),
    IN aplica_facturas TINYINT(1), IN aplica_pedidos TINYINT(1), IN aplica_cotizaciones TINYINT(1),
    IN autoriza_fletes TINYINT(1), IN selector_precios TINYINT(1), OUT clv_usuario BIGINT)
BEGIN
    INSERT INTO Usuarios (nombre, login, password, clv_grupousuario, foto, cambia_password,
        requiere_cambiarpassword, habilitado, Agente, modifica_descuentolinea, monto_descuentolinea,
        imprime_facturas, genera_pedidos, aplica_devoluciones, aplica_notas, aplica_facturas, aplica_pedidos,
        aplica_cotizaciones, autoriza_fletes, selector_precios)
    VALUES (nombre, login, password, clv_grupousuario, foto, cambia_password, requiere_cambiarpassword,
        habilitado, Agente, modifica_descuentolinea, monto_descuentolinea, imprime_facturas, genera_pedidos,
        aplica_devoluciones, aplica_notas, aplica_facturas, aplica_pedidos, aplica_cotizaciones,
        autoriza_fletes, selector_precios);
    SET clv_usuario = LAST_INSERT_ID();
END //

CREATE PROCEDURE KNSPUsuariosInsertUpdate(
    IN clv_usuario BIGINT, IN nombre VARCHAR(100), IN login VARCHAR(50), IN password VARCHAR(100),
    IN clv_grupousuario BIGINT, IN foto LONGBLOB, IN cambia_password TINYINT(1),
    IN requiere_cambiarpassword TINYINT(1), IN habilitado TINYINT(1), IN Agente VARCHAR(10),
    IN modifica_descuentolinea TINYINT(1), IN monto_descuentolinea DOUBLE, IN imprime_facturas TINYINT(1),
    IN genera_pedidos TINYINT(1), IN aplica_devoluciones TINYINT(1), IN aplica_notas TINYINT(1),
    IN aplica_facturas TINYINT(1), IN aplica_pedidos TINYINT(1), IN aplica_cotizaciones TINYINT(1),
    IN autoriza_fletes TINYINT(1), IN selector_precios TINYINT(1))
BEGIN
    UPDATE Usuarios u SET u.nombre = nombre, u.login = login, u.password = password,
        u.clv_grupousuario = clv_grupousuario, u.foto = foto, u.cambia_password = cambia_password,
        u.requiere_cambiarpassword = requiere_cambiarpassword, u.habilitado = habilitado, u.Agente = Agente,
        u.modifica_descuentolinea = modifica_descuentolinea, u.monto_descuentolinea = monto_descuentolinea,
        u.imprime_facturas = imprime_facturas, u.genera_pedidos = genera_pedidos,
        u.aplica_devoluciones = aplica_devoluciones, u.aplica_notas = aplica_notas,
        u.aplica_facturas = aplica_facturas, u.aplica_pedidos = aplica_pedidos,
        u.aplica_cotizaciones = aplica_cotizaciones, u.autoriza_fletes = autoriza_fletes,
        u.selector_precios = selector_precios
    WHERE u.clv_usuario = clv_usuario;
END //

CREATE PROCEDURE KNSPUsuariosDelete(IN clv_usuario BIGINT)
BEGIN
    DELETE FROM PermisosXUsuario WHERE PermisosXUsuario.clv_usuario = clv_usuario;
    DELETE FROM ReportesXUsuario WHERE ReportesXUsuario.clv_usuario = clv_usuario;
    DELETE FROM Usuarios WHERE Usuarios.clv_usuario = clv_usuario;
END //

-- Both passwords come hashed; the scalar is the ChangePasswordResult (0 ChangeSucced, 1 WrongPassword).
CREATE PROCEDURE POSSPUsuariosCambiaPassword(IN clv_usuario BIGINT, IN old_password VARCHAR(100), IN new_password VARCHAR(100))
BEGIN
    IF EXISTS (SELECT 1 FROM Usuarios u WHERE u.clv_usuario = clv_usuario AND BINARY u.password = BINARY old_password) THEN
        UPDATE Usuarios u SET u.password = new_password WHERE u.clv_usuario = clv_usuario;
        SELECT 0;
    ELSE
        SELECT 1;
    END IF;
END //

-- The password comes hashed; the scalar is the ValidateUserResult (0 LoginSucceed, 1 IncorrectLogin,
-- 2 IncorrectPassword, 4 NoPermission for a user who is not enabled). clv_usuario is set on success.
CREATE PROCEDURE POSSPUsuariosValidate(IN login VARCHAR(50), IN password VARCHAR(100), OUT clv_usuario INT)
BEGIN
    DECLARE stored_password VARCHAR(100);
    DECLARE enabled TINYINT(1);
    DECLARE id BIGINT;
    SELECT u.clv_usuario, u.password, COALESCE(u.habilitado, 0) INTO id, stored_password, enabled
    FROM Usuarios u WHERE u.login = login;
    SET clv_usuario = NULL;
    IF id IS NULL THEN
        SELECT 1;
    ELSEIF BINARY stored_password <> BINARY password THEN
        SELECT 2;
    ELSEIF enabled = 0 THEN
        SELECT 4;
    ELSE
        SET clv_usuario = id;
        SELECT 0;
    END IF;
END //

CREATE PROCEDURE POSSPUsuariosGetGrupoUsuario(IN clv_usuario INT)
BEGIN
    SELECT u.clv_grupousuario FROM Usuarios u WHERE u.clv_usuario = clv_usuario;
END //

-- An operation is authorised by an enabled user; the authorisation is logged. A refusal is an error
-- whose message the caller shows.
CREATE PROCEDURE POSSPUsuariosAutorizacion(IN clv_usuario BIGINT, IN id INT, IN clv_tipooperacion BIGINT,
    IN sucursal INT, IN motivo VARCHAR(255))
BEGIN
    IF NOT EXISTS (SELECT 1 FROM Usuarios u WHERE u.clv_usuario = clv_usuario AND u.habilitado = 1) THEN
        SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'El usuario no puede autorizar esta operación.';
    END IF;
    INSERT INTO Autorizaciones (clv_usuario, id, clv_tipooperacion, sucursal, motivo, fecha)
    VALUES (clv_usuario, id, clv_tipooperacion, sucursal, motivo, NOW());
END //

-- ---------------------------------------------------------------------------------------------------
-- User groups (002 Configuration/GruposUsuario.vb)
-- ---------------------------------------------------------------------------------------------------

CREATE PROCEDURE POSSPGruposUsuarioSelect(IN clv_grupousuario BIGINT)
BEGIN
    SELECT g.* FROM GruposUsuario g WHERE g.clv_grupousuario = clv_grupousuario;
END //

CREATE PROCEDURE POSSPGruposUsuarioSelectDynamic(IN WhereCondition TEXT)
BEGIN
    EXECUTE IMMEDIATE CONCAT('SELECT * FROM GruposUsuario WHERE ',
        IF(COALESCE(WhereCondition, '') = '', '1=1', WhereCondition), ' ORDER BY grupousuario');
END //

-- SaveRecord: -1 inserts; the scalar is the group's key.
CREATE PROCEDURE POSSPGruposUsuarioInsertUpdate(
    IN clv_grupousuario BIGINT, IN grupousuario VARCHAR(100),
    IN modifica_descuentolinea TINYINT(1), IN monto_descuentolinea DOUBLE, IN imprime_facturas TINYINT(1),
    IN genera_pedidos TINYINT(1), IN aplica_devoluciones TINYINT(1), IN aplica_notas TINYINT(1),
    IN aplica_facturas TINYINT(1), IN aplica_pedidos TINYINT(1), IN aplica_cotizaciones TINYINT(1),
    IN autoriza_fletes TINYINT(1), IN selector_precios TINYINT(1))
BEGIN
    IF EXISTS (SELECT 1 FROM GruposUsuario g WHERE g.clv_grupousuario = clv_grupousuario) THEN
        CALL POSSPGruposUsuarioUpdate(clv_grupousuario, grupousuario, modifica_descuentolinea,
            monto_descuentolinea, imprime_facturas, genera_pedidos, aplica_devoluciones, aplica_notas,
            aplica_facturas, aplica_pedidos, aplica_cotizaciones, autoriza_fletes, selector_precios);
        SELECT clv_grupousuario;
    ELSE
        CALL POSSPGruposUsuarioInsert(grupousuario, modifica_descuentolinea, monto_descuentolinea,
            imprime_facturas, genera_pedidos, aplica_devoluciones, aplica_notas, aplica_facturas,
            aplica_pedidos, aplica_cotizaciones, autoriza_fletes, selector_precios, clv_grupousuario);
        SELECT clv_grupousuario;
    END IF;
END //

CREATE PROCEDURE POSSPGruposUsuarioInsert(
    IN grupousuario VARCHAR(100),
    IN modifica_descuentolinea TINYINT(1), IN monto_descuentolinea DOUBLE, IN imprime_facturas TINYINT(1),
    IN genera_pedidos TINYINT(1), IN aplica_devoluciones TINYINT(1), IN aplica_notas TINYINT(1),
    IN aplica_facturas TINYINT(1), IN aplica_pedidos TINYINT(1), IN aplica_cotizaciones TINYINT(1),
    IN autoriza_fletes TINYINT(1), IN selector_precios TINYINT(1), OUT clv_grupousuario BIGINT)
BEGIN
    INSERT INTO GruposUsuario (grupousuario, modifica_descuentolinea, monto_descuentolinea, imprime_facturas,
        genera_pedidos, aplica_devoluciones, aplica_notas, aplica_facturas, aplica_pedidos, aplica_cotizaciones,
        autoriza_fletes, selector_precios)
    VALUES (grupousuario, modifica_descuentolinea, monto_descuentolinea, imprime_facturas, genera_pedidos,
        aplica_devoluciones, aplica_notas, aplica_facturas, aplica_pedidos, aplica_cotizaciones,
        autoriza_fletes, selector_precios);
    SET clv_grupousuario = LAST_INSERT_ID();
END //

CREATE PROCEDURE POSSPGruposUsuarioUpdate(
    IN clv_grupousuario BIGINT, IN grupousuario VARCHAR(100),
    IN modifica_descuentolinea TINYINT(1), IN monto_descuentolinea DOUBLE, IN imprime_facturas TINYINT(1),
    IN genera_pedidos TINYINT(1), IN aplica_devoluciones TINYINT(1), IN aplica_notas TINYINT(1),
    IN aplica_facturas TINYINT(1), IN aplica_pedidos TINYINT(1), IN aplica_cotizaciones TINYINT(1),
    IN autoriza_fletes TINYINT(1), IN selector_precios TINYINT(1))
BEGIN
    UPDATE GruposUsuario g SET g.grupousuario = grupousuario,
        g.modifica_descuentolinea = modifica_descuentolinea, g.monto_descuentolinea = monto_descuentolinea,
        g.imprime_facturas = imprime_facturas, g.genera_pedidos = genera_pedidos,
        g.aplica_devoluciones = aplica_devoluciones, g.aplica_notas = aplica_notas,
        g.aplica_facturas = aplica_facturas, g.aplica_pedidos = aplica_pedidos,
        g.aplica_cotizaciones = aplica_cotizaciones, g.autoriza_fletes = autoriza_fletes,
        g.selector_precios = selector_precios
    WHERE g.clv_grupousuario = clv_grupousuario;
END //

CREATE PROCEDURE POSSPGruposUsuarioDelete(IN clv_grupousuario BIGINT)
BEGIN
    DELETE FROM PermisosXGrupoUsuario WHERE PermisosXGrupoUsuario.clv_grupousuario = clv_grupousuario;
    DELETE FROM ReportesXGrupoUsuario WHERE ReportesXGrupoUsuario.clv_grupousuario = clv_grupousuario;
    DELETE FROM GruposUsuario WHERE GruposUsuario.clv_grupousuario = clv_grupousuario;
END //

-- ---------------------------------------------------------------------------------------------------
-- Permissions (002 Configuration/PermisosXUsuario.vb, PermisosXGrupoUsuario.vb). The edit grids list
-- every module; permiso is NULL where the user or group has no row, and the key column is -1 there, as
-- the data controls write it when a row is unticked. Saving a row with permiso set keeps it, with its
-- flags; saving it without removes it.
-- ---------------------------------------------------------------------------------------------------

CREATE PROCEDURE POSSPPermisosXUsuarioGet(IN clv_usuario BIGINT)
BEGIN
    SELECT p.clv_permiso, IF(p.clv_permiso IS NULL, -1, p.clv_usuario) AS clv_usuario, m.clv_modulo, m.modulo,
        m.assembly_name, m.assembly_parent, m.parent, p.permiso, p.agregar, p.eliminar, p.modificar, p.imprimir
    FROM Modulos m LEFT JOIN PermisosXUsuario p ON p.clv_modulo = m.clv_modulo AND p.clv_usuario = clv_usuario
    ORDER BY m.clv_modulo;
END //

CREATE PROCEDURE POSSPUsuariosPermisosSave(IN clv_permiso BIGINT, IN clv_usuario BIGINT, IN clv_modulo BIGINT,
    IN permiso TINYINT(1), IN agregar TINYINT(1), IN eliminar TINYINT(1), IN modificar TINYINT(1), IN imprimir TINYINT(1))
BEGIN
    IF COALESCE(permiso, 0) = 1 AND clv_usuario > 0 THEN
        INSERT INTO PermisosXUsuario (clv_usuario, clv_modulo, permiso, agregar, eliminar, modificar, imprimir)
        VALUES (clv_usuario, clv_modulo, 1, agregar, eliminar, modificar, imprimir)
        ON DUPLICATE KEY UPDATE agregar = VALUES(agregar), eliminar = VALUES(eliminar),
            modificar = VALUES(modificar), imprimir = VALUES(imprimir);
    ELSE
        DELETE FROM PermisosXUsuario WHERE PermisosXUsuario.clv_permiso = clv_permiso
            OR (PermisosXUsuario.clv_usuario = clv_usuario AND PermisosXUsuario.clv_modulo = clv_modulo);
    END IF;
END //

CREATE PROCEDURE POSSPPermisosXGrupoUsuarioGet(IN clv_grupousuario BIGINT)
BEGIN
    SELECT p.clv_permiso, IF(p.clv_permiso IS NULL, -1, p.clv_grupousuario) AS clv_grupousuario, m.clv_modulo,
        m.modulo, m.assembly_name, m.assembly_parent, m.parent, p.permiso, p.agregar, p.eliminar, p.modificar,
        p.imprimir
    FROM Modulos m LEFT JOIN PermisosXGrupoUsuario p ON p.clv_modulo = m.clv_modulo
        AND p.clv_grupousuario = clv_grupousuario
    ORDER BY m.clv_modulo;
END //

CREATE PROCEDURE POSSPGruposUsuarioPermisosSave(IN clv_permiso BIGINT, IN clv_grupousuario BIGINT,
    IN clv_modulo BIGINT, IN permiso TINYINT(1), IN agregar TINYINT(1), IN eliminar TINYINT(1),
    IN modificar TINYINT(1), IN imprimir TINYINT(1))
BEGIN
    IF COALESCE(permiso, 0) = 1 AND clv_grupousuario > 0 THEN
        INSERT INTO PermisosXGrupoUsuario (clv_grupousuario, clv_modulo, permiso, agregar, eliminar, modificar, imprimir)
        VALUES (clv_grupousuario, clv_modulo, 1, agregar, eliminar, modificar, imprimir)
        ON DUPLICATE KEY UPDATE agregar = VALUES(agregar), eliminar = VALUES(eliminar),
            modificar = VALUES(modificar), imprimir = VALUES(imprimir);
    ELSE
        DELETE FROM PermisosXGrupoUsuario WHERE PermisosXGrupoUsuario.clv_permiso = clv_permiso
            OR (PermisosXGrupoUsuario.clv_grupousuario = clv_grupousuario
                AND PermisosXGrupoUsuario.clv_modulo = clv_modulo);
    END IF;
END //

-- The permissions a user has at login: the user's rows and the group's, one row per module (the folder
-- code and CanModuleByAssembly want exactly one), a flag set where either sets it.
CREATE PROCEDURE POSSPPermisosXUsuarioCompleto(IN clv_usuario INT, IN clv_grupousuario BIGINT)
BEGIN
    SELECT m.clv_modulo, m.modulo, m.assembly_name, m.assembly_parent, m.parent, MAX(p.permiso) AS permiso,
        MAX(p.agregar) AS agregar, MAX(p.eliminar) AS eliminar, MAX(p.modificar) AS modificar,
        MAX(p.imprimir) AS imprimir
    FROM Modulos m JOIN (
        SELECT x.clv_modulo, x.permiso, x.agregar, x.eliminar, x.modificar, x.imprimir
        FROM PermisosXUsuario x WHERE x.clv_usuario = clv_usuario
        UNION ALL
        SELECT y.clv_modulo, y.permiso, y.agregar, y.eliminar, y.modificar, y.imprimir
        FROM PermisosXGrupoUsuario y WHERE y.clv_grupousuario = clv_grupousuario) p ON p.clv_modulo = m.clv_modulo
    GROUP BY m.clv_modulo, m.modulo, m.assembly_name, m.assembly_parent, m.parent
    ORDER BY m.clv_modulo;
END //

-- ---------------------------------------------------------------------------------------------------
-- Reports (002 Configuration/Reportes.vb, ReporteParametros.vb, ReportesXUsuario.vb, ReportesXGrupoUsuario.vb)
-- ---------------------------------------------------------------------------------------------------

CREATE PROCEDURE POSSPReportesSelectDynamic(IN WhereCondition TEXT)
BEGIN
    EXECUTE IMMEDIATE CONCAT('SELECT * FROM Reportes WHERE ',
        IF(COALESCE(WhereCondition, '') = '', '1=1', WhereCondition), ' ORDER BY reporte');
END //

CREATE PROCEDURE POSSPReportesInsert(IN reporte VARCHAR(100), IN descripcion VARCHAR(255), IN ruta VARCHAR(255),
    IN stored_procedure VARCHAR(100), IN nombre_tabla VARCHAR(100), IN clv_modulo BIGINT,
    IN clv_tiporeporte BIGINT, OUT clv_reporte BIGINT)
BEGIN
    INSERT INTO Reportes (reporte, descripcion, ruta, stored_procedure, nombre_tabla, clv_modulo, clv_tiporeporte)
    VALUES (reporte, descripcion, ruta, stored_procedure, nombre_tabla, clv_modulo, clv_tiporeporte);
    SET clv_reporte = LAST_INSERT_ID();
END //

CREATE PROCEDURE POSSPReportesInsertUpdate(IN clv_reporte BIGINT, IN reporte VARCHAR(100),
    IN descripcion VARCHAR(255), IN ruta VARCHAR(255), IN stored_procedure VARCHAR(100),
    IN nombre_tabla VARCHAR(100), IN clv_modulo BIGINT, IN clv_tiporeporte BIGINT)
BEGIN
    UPDATE Reportes r SET r.reporte = reporte, r.descripcion = descripcion, r.ruta = ruta,
        r.stored_procedure = stored_procedure, r.nombre_tabla = nombre_tabla, r.clv_modulo = clv_modulo,
        r.clv_tiporeporte = clv_tiporeporte
    WHERE r.clv_reporte = clv_reporte;
END //

CREATE PROCEDURE POSSPReportesDelete(IN clv_reporte BIGINT)
BEGIN
    DELETE FROM ReporteParametros WHERE ReporteParametros.clv_reporte = clv_reporte;
    DELETE FROM ReportesXUsuario WHERE ReportesXUsuario.clv_reporte = clv_reporte;
    DELETE FROM ReportesXGrupoUsuario WHERE ReportesXGrupoUsuario.clv_reporte = clv_reporte;
    DELETE FROM Reportes WHERE Reportes.clv_reporte = clv_reporte;
END //

CREATE PROCEDURE POSSPReporteParametrosSelect(IN clv_reporte BIGINT)
BEGIN
    SELECT p.clv_parametro, p.clv_reporte, p.tipo_control, p.nombre_control, p.clase_inicializacion, p.tag,
        p.label_control, p.propiedad_retorno, p.nombre_parametro_sql, p.tipo_parametro_sql, p.clase_propiedad
    FROM ReporteParametros p WHERE p.clv_reporte = clv_reporte
    ORDER BY p.orden, p.clv_parametro;
END //

CREATE PROCEDURE POSSPReportesXUsuarioGet(IN clv_usuario BIGINT)
BEGIN
    SELECT p.clv_permiso, IF(p.clv_permiso IS NULL, -1, p.clv_usuario) AS clv_usuario, r.clv_reporte, r.reporte,
        r.descripcion, p.permiso
    FROM Reportes r LEFT JOIN ReportesXUsuario p ON p.clv_reporte = r.clv_reporte AND p.clv_usuario = clv_usuario
    ORDER BY r.reporte;
END //

CREATE PROCEDURE POSSPUsuariosReportesSave(IN clv_permiso BIGINT, IN clv_usuario BIGINT, IN clv_reporte VARCHAR(20),
    IN permiso TINYINT(1))
BEGIN
    IF COALESCE(permiso, 0) = 1 AND clv_usuario > 0 THEN
        INSERT IGNORE INTO ReportesXUsuario (clv_usuario, clv_reporte, permiso) VALUES (clv_usuario, clv_reporte, 1);
    ELSE
        DELETE FROM ReportesXUsuario WHERE ReportesXUsuario.clv_permiso = clv_permiso
            OR (ReportesXUsuario.clv_usuario = clv_usuario AND ReportesXUsuario.clv_reporte = clv_reporte);
    END IF;
END //

CREATE PROCEDURE POSSPReportesXGrupoUsuarioGet(IN clv_grupousuario BIGINT)
BEGIN
    SELECT p.clv_permiso, IF(p.clv_permiso IS NULL, -1, p.clv_grupousuario) AS clv_grupousuario, r.clv_reporte,
        r.reporte, r.descripcion, p.permiso
    FROM Reportes r LEFT JOIN ReportesXGrupoUsuario p ON p.clv_reporte = r.clv_reporte
        AND p.clv_grupousuario = clv_grupousuario
    ORDER BY r.reporte;
END //

CREATE PROCEDURE POSSPGruposUsuarioReportesSave(IN clv_permiso BIGINT, IN clv_grupousuario BIGINT,
    IN clv_reporte VARCHAR(20), IN permiso TINYINT(1))
BEGIN
    IF COALESCE(permiso, 0) = 1 AND clv_grupousuario > 0 THEN
        INSERT IGNORE INTO ReportesXGrupoUsuario (clv_grupousuario, clv_reporte, permiso)
        VALUES (clv_grupousuario, clv_reporte, 1);
    ELSE
        DELETE FROM ReportesXGrupoUsuario WHERE ReportesXGrupoUsuario.clv_permiso = clv_permiso
            OR (ReportesXGrupoUsuario.clv_grupousuario = clv_grupousuario
                AND ReportesXGrupoUsuario.clv_reporte = clv_reporte);
    END IF;
END //

-- The report menu at login: the user's reports and the group's, once each. The dashboard of a folder
-- lists the rows whose assembly_parent and assembly_name are both that folder (LogisticsDashboardView).
CREATE PROCEDURE POSSPReportesXUsuarioCompleto(IN clv_usuario INT, IN clv_grupousuario BIGINT)
BEGIN
    SELECT r.clv_reporte, r.reporte, r.descripcion, r.clv_tiporeporte, m.assembly_name AS assembly_parent,
        m.assembly_name
    FROM Reportes r LEFT JOIN Modulos m ON m.clv_modulo = r.clv_modulo
    WHERE r.clv_reporte IN (SELECT x.clv_reporte FROM ReportesXUsuario x WHERE x.clv_usuario = clv_usuario)
        OR r.clv_reporte IN (SELECT y.clv_reporte FROM ReportesXGrupoUsuario y WHERE y.clv_grupousuario = clv_grupousuario)
    ORDER BY r.reporte;
END //

-- The seed report (Reportes row 1): the users of the groups whose name holds the text given.
CREATE PROCEDURE POSSPReporteUsuarios(IN grupousuario VARCHAR(100))
BEGIN
    SELECT u.clv_usuario, u.nombre, u.login, g.grupousuario, u.habilitado
    FROM Usuarios u JOIN GruposUsuario g ON g.clv_grupousuario = u.clv_grupousuario
    WHERE COALESCE(grupousuario, '') = '' OR g.grupousuario LIKE CONCAT('%', grupousuario, '%')
    ORDER BY g.grupousuario, u.nombre;
END //

DELIMITER ;

-- ---------------------------------------------------------------------------------------------------
-- Seed: the branch, the administrators' group and its administrator (login admin, password admin),
-- the folder tree, and one report with one parameter.
-- ---------------------------------------------------------------------------------------------------

INSERT INTO Sucursales (Sucursal, Nombre, Tipo, MinimoInventarios) VALUES (1, 'Matriz', 0, 2);

INSERT INTO GruposUsuario (clv_grupousuario, grupousuario, modifica_descuentolinea, monto_descuentolinea,
    imprime_facturas, genera_pedidos, aplica_devoluciones, aplica_notas, aplica_facturas, aplica_pedidos,
    aplica_cotizaciones, autoriza_fletes, selector_precios)
VALUES (1, 'Administradores', 1, 100, 1, 1, 1, 1, 1, 1, 1, 1, 1);

-- password = Cryptographer.CreateHash("SHA1Managed", "admin")
INSERT INTO Usuarios (clv_usuario, nombre, login, password, clv_grupousuario, cambia_password,
    requiere_cambiarpassword, habilitado, modifica_descuentolinea, monto_descuentolinea, imprime_facturas,
    genera_pedidos, aplica_devoluciones, aplica_notas, aplica_facturas, aplica_pedidos, aplica_cotizaciones,
    autoriza_fletes, selector_precios)
VALUES (1, 'Administrador', 'admin', 'fIdUH9Pz71AW4S1BGQDIemBGqOg=', 1, 1, 0, 1, 1, 100, 1, 1, 1, 1, 1, 1, 1, 1, 1);

INSERT INTO Modulos (clv_modulo, modulo, assembly_name, assembly_parent, parent) VALUES
    (1, 'Logística', 'Garnevik.PuntoVenta.Win.LogisticsFolder', 'Garnevik.PuntoVenta.Win.RootFolder', 1),
    (2, 'Inventario', 'Garnevik.PuntoVenta.Win.InventoryFolder', 'Garnevik.PuntoVenta.Win.RootFolder', 1),
    (3, 'Catálogos', 'Garnevik.PuntoVenta.Win.CatalogsFolder', 'Garnevik.PuntoVenta.Win.RootFolder', 1),
    (4, 'Configuración', 'Garnevik.PuntoVenta.Win.ConfigurationFolder', 'Garnevik.PuntoVenta.Win.RootFolder', 1),
    (5, 'Punto de venta', 'Garnevik.PuntoVenta.Win.PuntoVentaFolder', 'Garnevik.PuntoVenta.Win.LogisticsFolder', 0),
    (6, 'Clientes', 'Garnevik.PuntoVenta.Win.ClientesFolder', 'Garnevik.PuntoVenta.Win.LogisticsFolder', 0),
    (7, 'Compras', 'Garnevik.PuntoVenta.Win.ComprasFolder', 'Garnevik.PuntoVenta.Win.LogisticsFolder', 0),
    (8, 'Inventarios', 'Garnevik.PuntoVenta.Win.InventariosFolder', 'Garnevik.PuntoVenta.Win.InventoryFolder', 0),
    (9, 'Máximos y mínimos', 'Garnevik.PuntoVenta.Win.ArticulosFolder', 'Garnevik.PuntoVenta.Win.InventoryFolder', 0),
    (10, 'Sugerido', 'Garnevik.PuntoVenta.Win.SugeridoFolder', 'Garnevik.PuntoVenta.Win.InventoryFolder', 0),
    (11, 'Almacenes', 'Garnevik.PuntoVenta.Win.AlmacenesFolder', 'Garnevik.PuntoVenta.Win.CatalogsFolder', 0),
    (12, 'Agentes', 'Garnevik.PuntoVenta.Win.AgentesFolder', 'Garnevik.PuntoVenta.Win.CatalogsFolder', 0),
    (13, 'Incidencias', 'Garnevik.PuntoVenta.Win.IncidenciasFolder', 'Garnevik.PuntoVenta.Win.CatalogsFolder', 0),
    (14, 'Jornadas', 'Garnevik.PuntoVenta.Win.JornadasFolder', 'Garnevik.PuntoVenta.Win.CatalogsFolder', 0),
    (15, 'Usuarios', 'Garnevik.PuntoVenta.Win.UsuariosFolder', 'Garnevik.PuntoVenta.Win.ConfigurationFolder', 0),
    (16, 'Grupos de usuario', 'Garnevik.PuntoVenta.Win.GruposUsuarioFolder', 'Garnevik.PuntoVenta.Win.ConfigurationFolder', 0);

INSERT INTO PermisosXGrupoUsuario (clv_grupousuario, clv_modulo, permiso, agregar, eliminar, modificar, imprimir)
SELECT 1, clv_modulo, 1, 1, 1, 1, 1 FROM Modulos;

INSERT INTO Reportes (clv_reporte, reporte, descripcion, ruta, stored_procedure, nombre_tabla, clv_modulo,
    clv_tiporeporte, to_printer)
VALUES (1, 'Usuarios', 'Usuarios por grupo de usuario', 'crUsuarios.rpt', 'POSSPReporteUsuarios', 'Usuarios', 1, 1, 0);

INSERT INTO ReporteParametros (clv_reporte, orden, tipo_control, nombre_control, clase_inicializacion, tag,
    label_control, propiedad_retorno, nombre_parametro_sql, tipo_parametro_sql, clase_propiedad)
VALUES (1, 1, 'System.Windows.Forms.TextBox, System.Windows.Forms, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089',
    'txtGrupoUsuario', NULL, NULL, 'Grupo de usuario', 'Text', '@grupousuario', 'String', NULL);

INSERT INTO ReportesXGrupoUsuario (clv_grupousuario, clv_reporte, permiso) VALUES (1, 1, 1);
