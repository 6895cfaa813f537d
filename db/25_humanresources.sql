-- Human resources: staff, their attendance, incidents and vacations, work shifts and their detail, the
-- procedures that 002 HumanResources/*.vb calls, and seed rows.

CREATE TABLE Personal (
    Personal INT NOT NULL PRIMARY KEY,
    NombreCompleto VARCHAR(150) NOT NULL,
    Sucursal INT NOT NULL,
    Jornada VARCHAR(20) NULL,
    Departamento VARCHAR(50) NULL,
    ReportaA INT NULL,
    Estatus VARCHAR(15) NOT NULL DEFAULT 'ALTA',
    FingerPrint TEXT NULL,
    Foto LONGBLOB NULL
);
-- Each check-in or check-out of an employee; the first of a day is the entry, the last the exit.
CREATE TABLE Asistencias (
    ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    Personal INT NOT NULL,
    Sucursal INT NOT NULL,
    FechaHora DATETIME NOT NULL,
    KEY (Personal, FechaHora)
);
-- Incidents and vacations (Mov 'Vacaciones', with FechaD and FechaA). Motivo is the reason given when
-- the incident was authorized or cancelled.
CREATE TABLE Incidencias (
    ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    Mov VARCHAR(50) NULL,
    FechaEmision DATE NULL,
    Personal INT NOT NULL,
    Concepto VARCHAR(50) NULL,
    Observaciones VARCHAR(255) NULL,
    Estatus VARCHAR(15) NOT NULL DEFAULT 'SINAFECTAR',
    Sucursal INT NULL,
    FechaD DATE NULL,
    FechaA DATE NULL,
    Motivo VARCHAR(255) NULL,
    FechaRegistro DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP
);
CREATE TABLE Jornadas (
    Jornada VARCHAR(20) NOT NULL PRIMARY KEY,
    Domingo TINYINT(1) NOT NULL DEFAULT 0,
    Lunes TINYINT(1) NOT NULL DEFAULT 0,
    Martes TINYINT(1) NOT NULL DEFAULT 0,
    Miercoles TINYINT(1) NOT NULL DEFAULT 0,
    Jueves TINYINT(1) NOT NULL DEFAULT 0,
    Viernes TINYINT(1) NOT NULL DEFAULT 0,
    Sabado TINYINT(1) NOT NULL DEFAULT 0,
    HorasComida INT NOT NULL DEFAULT 0
);
-- Dia 1 is Monday, 7 Sunday; Entrada and Salida are 'HH:MM'.
CREATE TABLE DetalleJornada (
    Jornada VARCHAR(20) NOT NULL,
    Dia INT NOT NULL,
    Entrada VARCHAR(5) NULL,
    Salida VARCHAR(5) NULL,
    KNComida TINYINT(1) NOT NULL DEFAULT 0,
    PRIMARY KEY (Jornada, Dia)
);

DELIMITER //

CREATE PROCEDURE POSSPPersonalSelect(IN Personal VARCHAR(20))
BEGIN
    SELECT p.Personal, p.NombreCompleto, p.Sucursal, p.Jornada, p.Departamento, p.ReportaA, p.Estatus,
        p.FingerPrint, p.Foto
    FROM Personal p WHERE p.Personal = Personal;
END //

-- Sucursal NULL means every branch.
CREATE PROCEDURE POSSPPersonalSelectDynamic(IN Sucursal INT, IN WhereCondition TEXT)
BEGIN
    DECLARE vSql TEXT DEFAULT CONCAT('SELECT * FROM (SELECT p.Personal, p.NombreCompleto, p.Sucursal, p.Jornada, ',
        'p.Departamento, p.ReportaA, p.Estatus, p.FingerPrint FROM Personal p) t WHERE (? IS NULL OR Sucursal = ?) AND (',
        IF(COALESCE(WhereCondition, '') = '', '1=1', WhereCondition), ') ORDER BY NombreCompleto');
    PREPARE stmt FROM vSql;
    EXECUTE stmt USING Sucursal, Sucursal;
    DEALLOCATE PREPARE stmt;
END //

CREATE PROCEDURE POSSPPersonalInsertUpdate(IN Personal VARCHAR(20), IN FingerPrint TEXT)
BEGIN
    UPDATE Personal p SET p.FingerPrint = FingerPrint WHERE p.Personal = Personal;
END //

CREATE PROCEDURE POSSPPersonalRegistraAsistencia(IN Personal VARCHAR(20), IN Sucursal INT, OUT Mensaje VARCHAR(200))
BEGIN
    DECLARE vNombre VARCHAR(150) DEFAULT (SELECT p.NombreCompleto FROM Personal p WHERE p.Personal = Personal);
    IF vNombre IS NULL THEN
        SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'El empleado no existe';
    END IF;
    INSERT INTO Asistencias (Personal, Sucursal, FechaHora) VALUES (Personal, Sucursal, NOW());
    SET Mensaje = CONCAT(vNombre, ': asistencia registrada a las ', DATE_FORMAT(NOW(), '%H:%i'));
END //

-- Today's check-ins at a branch, the latest first.
CREATE PROCEDURE POSSPPersonalBitacoraSelect(IN Sucursal INT)
BEGIN
    SELECT a.Personal, p.NombreCompleto, a.FechaHora FROM Asistencias a JOIN Personal p ON p.Personal = a.Personal
    WHERE a.Sucursal = Sucursal AND a.FechaHora >= CURDATE() ORDER BY a.FechaHora DESC;
END //

-- A NULL photo removes it.
CREATE PROCEDURE POSSPPersonalRegistraFoto(IN Personal VARCHAR(20), IN Foto LONGBLOB)
BEGIN
    UPDATE Personal p SET p.Foto = Foto WHERE p.Personal = Personal;
END //

-- Fills the temporary table tmpAsistencia with the attendance of one employee (all with 0 or NULL) on a
-- date: the day's status under the shift, the shift's hours, the first and last check-in, and the Mov an
-- incident can justify ('Falta', 'Retardo', 'Jornada Incompleta'; NULL when there is nothing to justify).
CREATE PROCEDURE POSSPAsistenciaCalcula(IN vFecha DATE, IN vPersonal INT)
BEGIN
    DROP TEMPORARY TABLE IF EXISTS tmpAsistencia;
    CREATE TEMPORARY TABLE tmpAsistencia AS
    SELECT x.Personal, x.NombreCompleto, vFecha AS Fecha, IF(x.Laborable, 'LABORABLE', 'DESCANSO') AS EstatusDia,
        x.HorarioEntrada, x.Entrada, x.HorarioSalida, x.Salida,
        IF(x.Falta, 'SI', 'NO') AS EsFalta, IF(x.Retardo, 'SI', 'NO') AS EsRetardo,
        IF(x.Incompleta, 'SI', 'NO') AS EsJornadaIncompleta,
        CASE WHEN x.Falta THEN 'Falta' WHEN x.Retardo THEN 'Retardo' WHEN x.Incompleta THEN 'Jornada Incompleta' END AS Mov
    FROM (
        SELECT p.Personal, p.NombreCompleto, j.Laborable, d.Entrada AS HorarioEntrada, a.Entrada,
            d.Salida AS HorarioSalida, a.Salida,
            j.Laborable AND a.Entrada IS NULL AS Falta,
            j.Laborable AND a.Entrada > d.Entrada AS Retardo,
            j.Laborable AND a.Entrada IS NOT NULL AND (a.Salida IS NULL OR a.Salida < d.Salida) AS Incompleta
        FROM Personal p
        LEFT JOIN (SELECT Jornada, ELT(WEEKDAY(vFecha) + 1, Lunes, Martes, Miercoles, Jueves, Viernes, Sabado, Domingo) = 1
                   AS Laborable FROM Jornadas) j ON j.Jornada = p.Jornada
        LEFT JOIN DetalleJornada d ON d.Jornada = p.Jornada AND d.Dia = WEEKDAY(vFecha) + 1
        LEFT JOIN (SELECT Personal, DATE_FORMAT(MIN(FechaHora), '%H:%i') AS Entrada,
                       IF(COUNT(*) > 1, DATE_FORMAT(MAX(FechaHora), '%H:%i'), NULL) AS Salida
                   FROM Asistencias WHERE FechaHora >= vFecha AND FechaHora < vFecha + INTERVAL 1 DAY
                   GROUP BY Personal) a ON a.Personal = p.Personal
        WHERE COALESCE(vPersonal, 0) = 0 OR p.Personal = vPersonal
    ) x;
END //

CREATE PROCEDURE POSSPPersonalGetAsistenciaXFecha(IN Fecha DATE, IN Personal INT)
BEGIN
    CALL POSSPAsistenciaCalcula(Fecha, Personal);
    SELECT * FROM tmpAsistencia ORDER BY NombreCompleto;
END //

-- The incident with the attendance of its employee on its date; SucursalTrabajo is the employee's branch.
CREATE PROCEDURE POSSPIncidenciaSelect(IN ID INT)
BEGIN
    DECLARE vPersonal INT DEFAULT (SELECT i.Personal FROM Incidencias i WHERE i.ID = ID);
    CALL POSSPAsistenciaCalcula((SELECT i.FechaEmision FROM Incidencias i WHERE i.ID = ID), COALESCE(vPersonal, -1));
    SELECT i.ID, i.Personal, i.FechaEmision, i.Mov, i.Concepto, i.Observaciones, i.Estatus, i.Sucursal,
        p.Sucursal AS SucursalTrabajo, IF(i.Mov = 'Vacaciones', 'Vacaciones', 'Incidencia') AS Movimiento,
        i.FechaD, i.FechaA, t.EstatusDia, t.HorarioEntrada, t.Entrada, t.HorarioSalida, t.Salida, t.EsFalta,
        t.EsRetardo, t.EsJornadaIncompleta
    FROM Incidencias i LEFT JOIN Personal p ON p.Personal = i.Personal LEFT JOIN tmpAsistencia t ON t.Personal = i.Personal
    WHERE i.ID = ID;
END //

CREATE PROCEDURE POSSPIncidenciasSelectDynamic(IN WhereCondition TEXT)
BEGIN
    DECLARE vSql TEXT DEFAULT CONCAT('SELECT * FROM (SELECT i.ID, i.Mov, IF(i.Mov = ''Vacaciones'', ''Vacaciones'', ',
        '''Incidencia'') AS Movimiento, i.FechaEmision, i.Personal, p.NombreCompleto, i.Concepto, i.Observaciones, ',
        'i.Estatus, i.Sucursal, i.FechaD, i.FechaA, i.Motivo FROM Incidencias i LEFT JOIN Personal p ',
        'ON p.Personal = i.Personal) t WHERE ', IF(COALESCE(WhereCondition, '') = '', '1=1', WhereCondition), ' ORDER BY ID');
    PREPARE stmt FROM vSql;
    EXECUTE stmt;
    DEALLOCATE PREPARE stmt;
END //

-- An id of -1 (or NULL) inserts a new incident, without effect yet.
CREATE PROCEDURE POSSPIncidenciaInsertUpdate(IN Mov VARCHAR(50), IN FechaEmision DATE, IN Observaciones VARCHAR(255),
    IN Concepto VARCHAR(50), IN Sucursal INT, IN Personal INT, IN id INT)
BEGIN
    IF COALESCE(id, -1) <= 0 THEN
        INSERT INTO Incidencias (Mov, FechaEmision, Observaciones, Concepto, Sucursal, Personal)
        VALUES (Mov, FechaEmision, Observaciones, Concepto, Sucursal, Personal);
    ELSE
        UPDATE Incidencias i SET i.Mov = Mov, i.FechaEmision = FechaEmision, i.Observaciones = Observaciones,
            i.Concepto = Concepto, i.Sucursal = Sucursal, i.Personal = Personal
        WHERE i.ID = id;
    END IF;
END //

-- A vacation is an incident with Mov 'Vacaciones' and its dates; an id of -1 (or NULL) inserts it.
CREATE PROCEDURE POSSPVacacionesInsertUpdate(IN FechaD DATE, IN FechaA DATE, IN Observaciones VARCHAR(255),
    IN Concepto VARCHAR(50), IN Sucursal INT, IN Personal INT, IN id INT)
BEGIN
    IF COALESCE(id, -1) <= 0 THEN
        INSERT INTO Incidencias (Mov, FechaEmision, FechaD, FechaA, Observaciones, Concepto, Sucursal, Personal)
        VALUES ('Vacaciones', CURDATE(), FechaD, FechaA, Observaciones, Concepto, Sucursal, Personal);
    ELSE
        UPDATE Incidencias i SET i.FechaD = FechaD, i.FechaA = FechaA, i.Observaciones = Observaciones,
            i.Concepto = Concepto, i.Sucursal = Sucursal, i.Personal = Personal
        WHERE i.ID = id;
    END IF;
END //

-- Only an incident without effect can be authorized, and a vacation needs its dates in order.
CREATE PROCEDURE POSSPIncidenciaValidacion(IN ID INT, OUT Mensaje VARCHAR(255), OUT Validacion TINYINT(1))
BEGIN
    DECLARE vEstatus VARCHAR(15) DEFAULT (SELECT i.Estatus FROM Incidencias i WHERE i.ID = ID);
    DECLARE vFechas TINYINT(1) DEFAULT (SELECT i.Mov <> 'Vacaciones' OR i.FechaD <= i.FechaA FROM Incidencias i WHERE i.ID = ID);
    SET Validacion = 0;
    IF vEstatus IS NULL THEN
        SET Mensaje = CONCAT('La incidencia ', ID, ' no existe');
    ELSEIF vEstatus <> 'SINAFECTAR' THEN
        SET Mensaje = CONCAT('La incidencia ', ID, ' no se puede autorizar: su estatus es ', vEstatus);
    ELSEIF NOT COALESCE(vFechas, 0) THEN
        SET Mensaje = CONCAT('Las fechas de las vacaciones ', ID, ' no son validas');
    ELSE
        SET Mensaje = '', Validacion = 1;
    END IF;
END //

-- Authorizes an incident without effect; Observaciones is the reason given.
CREATE PROCEDURE POSSPIncidenciaAfectar(IN ID INT, IN Observaciones VARCHAR(255))
BEGIN
    IF NOT EXISTS (SELECT 1 FROM Incidencias i WHERE i.ID = ID AND i.Estatus = 'SINAFECTAR') THEN
        SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'Solo se puede afectar una incidencia sin afectar';
    END IF;
    UPDATE Incidencias i SET i.Estatus = 'PROCESAR', i.Motivo = Observaciones WHERE i.ID = ID;
    SELECT i.ID, i.Estatus FROM Incidencias i WHERE i.ID = ID;
END //

-- Cancels an incident; Observaciones is the reason given.
CREATE PROCEDURE POSSPIncidenciaDelete(IN ID INT, IN Observaciones VARCHAR(255))
BEGIN
    IF NOT EXISTS (SELECT 1 FROM Incidencias i WHERE i.ID = ID AND i.Estatus <> 'CANCELADO') THEN
        SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'La incidencia no existe o ya esta cancelada';
    END IF;
    UPDATE Incidencias i SET i.Estatus = 'CANCELADO', i.Motivo = Observaciones WHERE i.ID = ID;
END //

CREATE PROCEDURE POSSPReporteFormatoVacaciones(IN ID INT)
BEGIN
    SELECT i.ID, i.Personal, p.NombreCompleto, p.Departamento, i.Sucursal, s.Nombre AS NombreSucursal,
        i.FechaEmision, i.FechaD, i.FechaA, DATEDIFF(i.FechaA, i.FechaD) + 1 AS Dias, i.Concepto, i.Observaciones,
        i.Estatus
    FROM Incidencias i LEFT JOIN Personal p ON p.Personal = i.Personal LEFT JOIN Sucursales s ON s.Sucursal = i.Sucursal
    WHERE i.ID = ID;
END //

CREATE PROCEDURE POSSPJornadasSelect(IN Jornada VARCHAR(20))
BEGIN
    SELECT j.Jornada, j.Domingo, j.Lunes, j.Martes, j.Miercoles, j.Jueves, j.Viernes, j.Sabado, j.HorasComida
    FROM Jornadas j WHERE j.Jornada = Jornada;
END //

CREATE PROCEDURE POSSPJornadasSelectDynamic(IN WhereCondition TEXT)
BEGIN
    DECLARE vSql TEXT DEFAULT CONCAT('SELECT Jornada, Domingo, Lunes, Martes, Miercoles, Jueves, Viernes, Sabado, ',
        'HorasComida FROM Jornadas WHERE ', IF(COALESCE(WhereCondition, '') = '', '1=1', WhereCondition), ' ORDER BY Jornada');
    PREPARE stmt FROM vSql;
    EXECUTE stmt;
    DEALLOCATE PREPARE stmt;
END //

CREATE PROCEDURE POSSPJornadasUpdate(IN Jornada VARCHAR(20), IN Domingo TINYINT(1), IN Lunes TINYINT(1),
    IN Martes TINYINT(1), IN Miercoles TINYINT(1), IN Jueves TINYINT(1), IN Viernes TINYINT(1), IN Sabado TINYINT(1),
    IN HorasComida INT)
BEGIN
    UPDATE Jornadas j SET j.Domingo = Domingo, j.Lunes = Lunes, j.Martes = Martes, j.Miercoles = Miercoles,
        j.Jueves = Jueves, j.Viernes = Viernes, j.Sabado = Sabado, j.HorasComida = HorasComida
    WHERE j.Jornada = Jornada;
END //

CREATE PROCEDURE POSSPDetalleJornadasSelect(IN Jornada VARCHAR(20))
BEGIN
    SELECT d.Jornada, d.Dia, d.Entrada, d.Salida, d.KNComida FROM DetalleJornada d WHERE d.Jornada = Jornada ORDER BY d.Dia;
END //

CREATE PROCEDURE POSSPDetalleJornadaInsertUpdate(IN Jornada VARCHAR(20), IN Dia INT, IN Entrada VARCHAR(5),
    IN Salida VARCHAR(5), IN KNComida TINYINT(1))
BEGIN
    IF EXISTS (SELECT 1 FROM DetalleJornada d WHERE d.Jornada = Jornada AND d.Dia = Dia) THEN
        UPDATE DetalleJornada d SET d.Entrada = Entrada, d.Salida = Salida, d.KNComida = COALESCE(KNComida, 0)
        WHERE d.Jornada = Jornada AND d.Dia = Dia;
    ELSE
        INSERT INTO DetalleJornada (Jornada, Dia, Entrada, Salida, KNComida)
        VALUES (Jornada, Dia, Entrada, Salida, COALESCE(KNComida, 0));
    END IF;
END //

CREATE PROCEDURE POSSPDetalleJornadaDelete(IN Jornada VARCHAR(20), IN Dia INT)
BEGIN
    DELETE d FROM DetalleJornada d WHERE d.Jornada = Jornada AND d.Dia = Dia;
END //

DELIMITER ;

INSERT INTO Jornadas (Jornada, Domingo, Lunes, Martes, Miercoles, Jueves, Viernes, Sabado, HorasComida) VALUES
    ('MATUTINO', 0, 1, 1, 1, 1, 1, 1, 1),
    ('VESPERTINO', 0, 1, 1, 1, 1, 1, 0, 1);
INSERT INTO DetalleJornada (Jornada, Dia, Entrada, Salida, KNComida) VALUES
    ('MATUTINO', 1, '09:00', '17:00', 1), ('MATUTINO', 2, '09:00', '17:00', 1), ('MATUTINO', 3, '09:00', '17:00', 1),
    ('MATUTINO', 4, '09:00', '17:00', 1), ('MATUTINO', 5, '09:00', '17:00', 1), ('MATUTINO', 6, '09:00', '14:00', 0),
    ('VESPERTINO', 1, '13:00', '21:00', 1), ('VESPERTINO', 2, '13:00', '21:00', 1), ('VESPERTINO', 3, '13:00', '21:00', 1),
    ('VESPERTINO', 4, '13:00', '21:00', 1), ('VESPERTINO', 5, '13:00', '21:00', 1);
-- The fingerprint is enrolled in the form the DPFP stand-in keeps a template: its header and the SHA-256 of the
-- finger's name in capitals (here 'Indice derecho'), in base 64.
INSERT INTO Personal (Personal, NombreCompleto, Sucursal, Jornada, Departamento, FingerPrint) VALUES
    (1, 'Juan Perez Lopez', 1, 'MATUTINO', 'Ventas', TO_BASE64(CONCAT('DPFPSTUB', UNHEX(SHA2('INDICE DERECHO', 256)))));
