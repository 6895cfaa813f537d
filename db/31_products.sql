-- Products as sales use them: articles, their prices in each price list, the stock per warehouse and the
-- stock movements (kardex) that postings write. Procedures of 002 Inventory/Articulos.vb.

CREATE TABLE Articulos (
    Articulo VARCHAR(20) NOT NULL PRIMARY KEY,
    Codigo VARCHAR(30) NULL,
    CodigoBarras VARCHAR(30) NULL,
    Descripcion VARCHAR(200) NOT NULL,
    Familia VARCHAR(50) NULL,
    Linea VARCHAR(50) NULL,
    Categoria VARCHAR(50) NULL,
    Fabricante VARCHAR(50) NULL,
    Peso DOUBLE NOT NULL DEFAULT 0,
    Impuesto DOUBLE NOT NULL DEFAULT 16,
    DescuentoLinea DOUBLE NULL,
    PermiteDescuento TINYINT(1) NOT NULL DEFAULT 0,
    CambiaPrecio TINYINT(1) NOT NULL DEFAULT 0,
    Puntos DOUBLE NOT NULL DEFAULT 0,
    DescuentoTradeIn DOUBLE NOT NULL DEFAULT 0,
    Servicio TINYINT(1) NOT NULL DEFAULT 0,
    Estatus VARCHAR(15) NOT NULL DEFAULT 'ALTA',
    url VARCHAR(255) NULL
);

-- One price per article and price list (the values of the enum ListaPrecios: 0 PrecioLista, 1 Precio3,
-- 2 Precio5, 3 Precio4, 4 PrecioFrontera), before tax; PrecioAsociado is the associates' price (NULL: Precio).
CREATE TABLE Precios (
    Articulo VARCHAR(20) NOT NULL,
    ListaPrecios INT NOT NULL,
    Precio DECIMAL(19,4) NOT NULL,
    PrecioAsociado DECIMAL(19,4) NULL,
    PRIMARY KEY (Articulo, ListaPrecios)
);

-- Stock per warehouse: the quantity that postings of sales and stock movements change.
CREATE TABLE Existencias (
    Almacen VARCHAR(10) NOT NULL,
    Articulo VARCHAR(20) NOT NULL,
    Existencia DOUBLE NOT NULL DEFAULT 0,
    PRIMARY KEY (Almacen, Articulo)
);

-- Every change of stock: CargoU enters the warehouse, AbonoU leaves it.
CREATE TABLE Kardex (
    ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    Fecha DATETIME NOT NULL,
    Almacen VARCHAR(10) NOT NULL,
    Articulo VARCHAR(20) NOT NULL,
    Modulo VARCHAR(10) NOT NULL,
    ModuloID INT NOT NULL,
    Mov VARCHAR(30) NULL,
    MovID VARCHAR(20) NULL,
    CargoU DOUBLE NOT NULL DEFAULT 0,
    AbonoU DOUBLE NOT NULL DEFAULT 0,
    KEY ixKardex (Articulo, Almacen)
);

INSERT INTO Articulos (Articulo, Codigo, CodigoBarras, Descripcion, Familia, Linea, Categoria, Fabricante, Peso, Impuesto, DescuentoLinea, PermiteDescuento, Puntos, DescuentoTradeIn, Servicio, url) VALUES
    ('TAL-001', 'TP-12', '7500000000011', 'Taladro percutor 1/2 pulg. 650 W', 'Herramienta electrica', 'Taladros', 'Herramienta', 'Garnevik', 2.1, 16, 5, 1, 2, 10, 0, ''),
    ('SIE-001', 'SC-714', '7500000000028', 'Sierra circular 7 1/4 pulg. 1400 W', 'Herramienta electrica', 'Sierras', 'Herramienta', 'Garnevik', 4.5, 16, NULL, 0, 2, 10, 0, ''),
    ('DES-001', 'DP-14', '7500000000035', 'Desarmador plano 1/4 pulg.', 'Herramienta manual', 'Desarmadores', 'Herramienta', 'Garnevik', 0.1, 16, NULL, 0, 1, 0, 0, ''),
    ('LIJ-001', 'LO-5', '7500000000042', 'Lijadora orbital 5 pulg. 300 W', 'Herramienta electrica', 'Lijadoras', 'Herramienta', 'Garnevik', 1.6, 16, NULL, 0, 2, 10, 0, ''),
    ('FLETE', 'FLETE', NULL, 'Flete por kilogramo', 'FLETE', NULL, 'Servicio', NULL, 0, 16, NULL, 0, 0, 0, 1, '');

INSERT INTO Precios (Articulo, ListaPrecios, Precio, PrecioAsociado) VALUES
    ('TAL-001', 0, 1500, NULL), ('TAL-001', 1, 1350, 1250), ('TAL-001', 2, 1200, 1150), ('TAL-001', 3, 1300, 1200), ('TAL-001', 4, 1400, NULL),
    ('SIE-001', 0, 2400, NULL), ('SIE-001', 1, 2200, 2050), ('SIE-001', 2, 2000, 1900), ('SIE-001', 3, 2100, 2000), ('SIE-001', 4, 2300, NULL),
    ('DES-001', 0, 60, NULL), ('DES-001', 1, 50, 45), ('DES-001', 2, 45, 40), ('DES-001', 3, 48, 44), ('DES-001', 4, 55, NULL),
    ('LIJ-001', 0, 900, NULL), ('LIJ-001', 1, 800, 750), ('LIJ-001', 2, 700, 680), ('LIJ-001', 3, 750, 700), ('LIJ-001', 4, 850, NULL),
    ('FLETE', 0, 20, NULL), ('FLETE', 1, 20, NULL), ('FLETE', 2, 20, NULL), ('FLETE', 3, 20, NULL), ('FLETE', 4, 20, NULL);

INSERT INTO Existencias (Almacen, Articulo, Existencia) VALUES
    ('ALM01', 'TAL-001', 10), ('ALM02', 'TAL-001', 5), ('01', 'TAL-001', 5),
    ('ALM01', 'SIE-001', 8), ('ALM02', 'SIE-001', 4), ('01', 'SIE-001', 4),
    ('ALM01', 'DES-001', 50), ('ALM02', 'DES-001', 20), ('01', 'DES-001', 20),
    ('ALM01', 'LIJ-001', 6), ('ALM02', 'LIJ-001', 3), ('01', 'LIJ-001', 3);

DELIMITER //

-- Moves the stock of one article in one warehouse (Cantidad > 0 enters, < 0 leaves) and writes its kardex
-- line. Service articles keep no stock. Shared by the postings of sales and of stock movements.
CREATE PROCEDURE POSSPExistenciasAfectar(IN pAlmacen VARCHAR(10), IN pArticulo VARCHAR(20), IN pCantidad DOUBLE,
    IN pModulo VARCHAR(10), IN pModuloID INT, IN pMov VARCHAR(30), IN pMovID VARCHAR(20))
BEGIN
    IF pCantidad <> 0 AND NOT EXISTS (SELECT 1 FROM Articulos a WHERE a.Articulo = pArticulo AND a.Servicio = 1) THEN
        INSERT INTO Existencias (Almacen, Articulo, Existencia) VALUES (pAlmacen, pArticulo, pCantidad)
            ON DUPLICATE KEY UPDATE Existencia = Existencia + pCantidad;
        INSERT INTO Kardex (Fecha, Almacen, Articulo, Modulo, ModuloID, Mov, MovID, CargoU, AbonoU)
            VALUES (NOW(), pAlmacen, pArticulo, pModulo, pModuloID, pMov, pMovID, GREATEST(pCantidad, 0), GREATEST(-pCantidad, 0));
    END IF;
END //

-- The article with its prices for the sale's price list and customer category, and its stock in the warehouse.
CREATE PROCEDURE POSSPArticulosSelect(IN Articulo VARCHAR(50), IN Categoria VARCHAR(50), IN ListaPrecios INT,
    IN Sucursal INT, IN Almacen VARCHAR(10), IN Total DOUBLE)
SELECT a.Articulo, a.Codigo, a.Descripcion, a.Familia, a.Categoria, a.Peso, IFNULL(e.Existencia, 0) AS Disponible,
       Sucursal AS Sucursal, al.Sucursal AS SucursalAlmacen,
       p0.Precio AS PrecioLista, ROUND(p0.Precio * (1 + a.Impuesto / 100), 2) AS PrecioListaNeto,
       IF(Categoria = 'Asociado', IFNULL(pl.PrecioAsociado, pl.Precio), pl.Precio) AS Precio,
       ROUND(IF(Categoria = 'Asociado', IFNULL(pl.PrecioAsociado, pl.Precio), pl.Precio) * (1 + a.Impuesto / 100), 2) AS PrecioNeto,
       pl.Precio AS PrecioUsuario, ROUND(pl.Precio * (1 + a.Impuesto / 100), 2) AS PrecioUsuarioNeto,
       IFNULL(pl.PrecioAsociado, pl.Precio) AS PrecioAsociado, ROUND(IFNULL(pl.PrecioAsociado, pl.Precio) * (1 + a.Impuesto / 100), 2) AS PrecioAsociadoNeto,
       p1.Precio AS Precio3, ROUND(p1.Precio * (1 + a.Impuesto / 100), 2) AS Precio3Neto,
       p3.Precio AS Precio4, ROUND(p3.Precio * (1 + a.Impuesto / 100), 2) AS Precio4Neto,
       p2.Precio AS Precio5, ROUND(p2.Precio * (1 + a.Impuesto / 100), 2) AS Precio5Neto,
       CAST(NULL AS DECIMAL(19,4)) AS PrecioPromoUsuario, CAST(NULL AS DECIMAL(19,4)) AS PrecioPromoAsociado,
       a.DescuentoLinea, a.PermiteDescuento, a.Puntos AS PuntosUsuario, a.Puntos AS PuntosAsociado, a.Impuesto,
       a.CambiaPrecio, a.url
  FROM Articulos a
  LEFT JOIN Precios p0 ON p0.Articulo = a.Articulo AND p0.ListaPrecios = 0
  LEFT JOIN Precios p1 ON p1.Articulo = a.Articulo AND p1.ListaPrecios = 1
  LEFT JOIN Precios p2 ON p2.Articulo = a.Articulo AND p2.ListaPrecios = 2
  LEFT JOIN Precios p3 ON p3.Articulo = a.Articulo AND p3.ListaPrecios = 3
  LEFT JOIN Precios pl ON pl.Articulo = a.Articulo AND pl.ListaPrecios = IFNULL(ListaPrecios, 1)
  LEFT JOIN Existencias e ON e.Articulo = a.Articulo AND e.Almacen = Almacen
  LEFT JOIN Almacenes al ON al.Almacen = Almacen
 WHERE a.Articulo = Articulo //

-- The typed code: an exact key, code or bar code gives that one article; otherwise every article whose key,
-- code or description holds the text.
CREATE PROCEDURE POSSPArticulosSelectDynamic(IN Criteria VARCHAR(200), IN Almacen VARCHAR(10), IN ListaPrecios INT)
BEGIN
    DECLARE exacto INT DEFAULT (SELECT COUNT(*) FROM Articulos a WHERE Criteria IN (a.Articulo, a.Codigo, a.CodigoBarras));
    SELECT a.Articulo, a.Codigo, a.CodigoBarras, a.Descripcion, a.Familia, a.Linea, a.Categoria, a.Fabricante,
           IFNULL(e.Existencia, 0) AS Disponible, p.Precio, ROUND(p.Precio * (1 + a.Impuesto / 100), 2) AS PrecioNeto
      FROM Articulos a
      LEFT JOIN Precios p ON p.Articulo = a.Articulo AND p.ListaPrecios = IFNULL(ListaPrecios, 1)
      LEFT JOIN Existencias e ON e.Articulo = a.Articulo AND e.Almacen = Almacen
     WHERE a.Estatus = 'ALTA'
       AND IF(exacto = 1, Criteria IN (a.Articulo, a.Codigo, a.CodigoBarras),
              IFNULL(Criteria, '') = '' OR CONCAT_WS('|', a.Articulo, a.Codigo, a.CodigoBarras, a.Descripcion) LIKE CONCAT('%', Criteria, '%'))
     ORDER BY a.Descripcion;
END //

-- Stock of the article in every warehouse that holds at least Cantidad, those of the branch first.
CREATE PROCEDURE POSSPArticulosExistencias(IN Articulo VARCHAR(20), IN Sucursal INT, IN Cantidad INT)
SELECT e.Almacen, al.Nombre, al.Sucursal, e.Articulo, e.Existencia
  FROM Existencias e
  LEFT JOIN Almacenes al ON al.Almacen = e.Almacen
 WHERE e.Articulo = Articulo AND e.Existencia >= IFNULL(Cantidad, 0)
 ORDER BY al.Sucursal <> Sucursal, e.Almacen //

CREATE PROCEDURE POSSPArticulosKardex(IN Articulo VARCHAR(20), IN Almacen VARCHAR(10))
SELECT k.Fecha, k.Modulo, k.ModuloID, k.Mov, k.MovID, k.CargoU, k.AbonoU
  FROM Kardex k
 WHERE k.Articulo = Articulo AND k.Almacen = Almacen
 ORDER BY k.ID //

-- The price of the article when an old tool is handed in: the list price less the article's trade-in discount.
CREATE PROCEDURE POSSPArticulosTradeIn(IN Articulo VARCHAR(20), IN Sucursal INT)
SELECT a.Articulo, a.Descripcion, p.Precio AS PrecioRegular, ROUND(p.Precio * a.DescuentoTradeIn / 100, 2) AS PrecioTradeIn,
       ROUND(p.Precio * (1 - a.DescuentoTradeIn / 100) * (1 + a.Impuesto / 100), 2) AS PrecioFinalNeto,
       ROUND(p.Precio * (1 - a.DescuentoTradeIn / 100), 2) AS PrecioFinal
  FROM Articulos a
  JOIN Precios p ON p.Articulo = a.Articulo AND p.ListaPrecios = 0
 WHERE a.Articulo = Articulo AND a.DescuentoTradeIn > 0 //

DELIMITER ;
