-- Articles and price lists (article master, equivalents, bulk load, labels, price lists with ranges): units
-- of measure, equivalent articles and the procedures that Articulos and ClsListaPrecio call. The article,
-- family, warehouse, stock and price-list tables are in 04_Documentos.sql and 05_PuntoVenta.sql.
USE Prixus_76123456
GO
-- Equivalent articles: codbus may replace codequivalente (AyuConsultaArtEquivalente lists them by codequivalente).
CREATE TABLE invArticuloEquivalente (
    numero int NOT NULL,
    codbus varchar(30) NOT NULL,
    codequivalente varchar(30) NOT NULL,
    fecha datetime NULL,
    codfam varchar(10) NULL,
    codsub varchar(10) NULL,
    codart varchar(20) NULL,
    nomart varchar(200) NULL,
    nomart2 varchar(200) NULL,
    costo decimal(18,4) NOT NULL DEFAULT 0,
    login varchar(100) NULL,
    PRIMARY KEY (codequivalente, codbus)
)
GO
CREATE PROCEDURE sp_invArticuloEquivalente_Ins @numero int, @codbus varchar(30), @codequivalente varchar(30),
    @fecha varchar(30), @codfam varchar(10), @codsub varchar(10), @codart varchar(20), @nomart varchar(200),
    @nomart2 varchar(200), @costo decimal(18,4), @login varchar(100)
AS
DELETE FROM invArticuloEquivalente WHERE codequivalente = @codequivalente AND codbus = @codbus
INSERT INTO invArticuloEquivalente (numero, codbus, codequivalente, fecha, codfam, codsub, codart, nomart, nomart2, costo, login)
VALUES (@numero, @codbus, @codequivalente, GETDATE(), @codfam, @codsub, @codart, @nomart, @nomart2, @costo, @login)
GO
-- One article (Articulos.Leer: @tipo 0 by codbus; LeerBus: @tipo 1 also by barcode or alternative code unless
-- @nobusquedaalt is 1), with the unit abbreviation and the stock flags of its family.
CREATE PROCEDURE sp_invArticulo_Leer @tipo int, @codigo varchar(30), @stock int, @bodega int = 0, @nobusquedaalt int = 0
AS
SELECT a.*, ISNULL(u.abruni, '') AS abruni, a.exentoArt AS exento, ISNULL(f.controlstock, 1) AS controlstock,
    ISNULL(f.validastock, 0) AS validastock, ISNULL(f.validastockNP, 0) AS validastocknp, a.stogen AS saldo, NULL AS fechacosto
FROM InvArticulos AS a
    LEFT JOIN InvUnidadMedida AS u ON u.coduni = a.coduni
    LEFT JOIN InvFamilia AS f ON f.codfam = a.codfam
WHERE a.codbus = @codigo OR (@tipo = 1 AND @nobusquedaalt = 0 AND (a.codbar = @codigo OR a.codalt = @codigo))
GO
-- An article is in use (Articulos.ArtEnUso) when a sales document line names it or a warehouse holds stock of it.
CREATE PROCEDURE sp_invBusca_Articulo @codbus varchar(30)
AS
SELECT codbus FROM venDetalle WHERE codbus = @codbus
UNION
SELECT codbus FROM InvStock WHERE codbus = @codbus AND saltot <> 0
GO
-- Price lists with ranges (ClsListaPrecio): header, lines (rfN = from quantity, valorN = net price of that
-- range, valorBrutoN = gross), the single-price view of the lines, and the price of a quantity. Each price
-- written is also kept in venListaPrecioHistorico with its date and user (FrmListaPrecioHistorico).
CREATE TABLE venListaPrecioHistorico (
    id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    codlis int NOT NULL,
    codbus varchar(30) NOT NULL,
    valor1 decimal(18,4) NOT NULL,
    valorBruto1 decimal(18,4) NOT NULL,
    fecha datetime NOT NULL,
    login varchar(100) NULL
)
INSERT INTO venListaPrecioHistorico (codlis, codbus, valor1, valorBruto1, fecha, login)
SELECT codlis, codbus, valor1, valorBruto1, DATEADD(month, -1, GETDATE()), 'DEMO' FROM venListaDetalleRango
UPDATE venListaEncabezadoRango SET fecini = '2026-01-01', fecfin = '2026-12-31' WHERE codlis = 1
GO
CREATE PROCEDURE Sp_VenListaEncabezadoRango_Sel @codlis int
AS
SELECT * FROM venListaEncabezadoRango WHERE codlis = @codlis
GO
CREATE PROCEDURE Sp_VenListaEncabezado_Sel @codlis int
AS
SELECT * FROM venListaEncabezadoRango WHERE codlis = @codlis
GO
CREATE PROCEDURE Sp_venListaEncabezadoRango_Ins @codlis int, @nomlis varchar(100), @fecini datetime, @fecfin datetime,
    @activa int, @tipo int, @tipomargen int, @login varchar(100)
AS
IF EXISTS (SELECT 1 FROM venListaEncabezadoRango WHERE codlis = @codlis)
    UPDATE venListaEncabezadoRango SET nomlis = @nomlis, fecini = @fecini, fecfin = @fecfin, activa = @activa, tipo = @tipo,
        tipomargen = @tipomargen, logmod = @login, fecmod = GETDATE() WHERE codlis = @codlis
ELSE
    INSERT INTO venListaEncabezadoRango (codlis, nomlis, fecini, fecfin, activa, tipo, tipomargen, loging, fecing, logmod, fecmod)
    VALUES (@codlis, @nomlis, @fecini, @fecfin, @activa, @tipo, @tipomargen, @login, GETDATE(), @login, GETDATE())
GO
CREATE PROCEDURE Sp_VenListaDetalleRango_Ins @codlis int, @codbus varchar(30), @rf1 decimal(18,4), @valor1 decimal(18,4),
    @rf2 int, @valor2 decimal(18,4), @rf3 int, @valor3 decimal(18,4), @rf4 int, @valor4 decimal(18,4), @rf5 int,
    @valor5 decimal(18,4), @rf6 int, @valor6 decimal(18,4), @rf7 int, @valor7 decimal(18,4), @valorBruto1 decimal(18,4),
    @valorBruto2 decimal(18,4), @valorBruto3 decimal(18,4), @valorBruto4 decimal(18,4), @valorBruto5 decimal(18,4),
    @valorBruto6 decimal(18,4), @valorBruto7 decimal(18,4), @margen decimal(18,4), @login varchar(100)
AS
DELETE FROM venListaDetalleRango WHERE codlis = @codlis AND codbus = @codbus
INSERT INTO venListaDetalleRango (codlis, codbus, rf1, valor1, rf2, valor2, rf3, valor3, rf4, valor4, rf5, valor5, rf6, valor6,
    rf7, valor7, valorBruto1, valorBruto2, valorBruto3, valorBruto4, valorBruto5, valorBruto6, valorBruto7, margen, logmod, fecmod)
VALUES (@codlis, @codbus, @rf1, @valor1, @rf2, @valor2, @rf3, @valor3, @rf4, @valor4, @rf5, @valor5, @rf6, @valor6,
    @rf7, @valor7, @valorBruto1, @valorBruto2, @valorBruto3, @valorBruto4, @valorBruto5, @valorBruto6, @valorBruto7, @margen, @login, GETDATE())
INSERT INTO venListaPrecioHistorico (codlis, codbus, valor1, valorBruto1, fecha, login) VALUES (@codlis, @codbus, @valor1, @valorBruto1, GETDATE(), @login)
GO
CREATE PROCEDURE Sp_VenListaEncabezado_Del @codlis int
AS
DELETE FROM venListaDetalleRango WHERE codlis = @codlis
DELETE FROM venListaEncabezadoRango WHERE codlis = @codlis
GO
CREATE PROCEDURE Sp_VenListaDetalle_Sel @codlis int, @codbus varchar(30)
AS
SELECT a.nomart, d.valor1 AS prelis FROM venListaDetalleRango AS d INNER JOIN InvArticulos AS a ON a.codbus = d.codbus
WHERE d.codlis = @codlis AND d.codbus = @codbus
GO
CREATE PROCEDURE Sp_VenActualiza_Precio @codlis int, @codbus varchar(30), @precio decimal(18,4)
AS
IF EXISTS (SELECT 1 FROM venListaDetalleRango WHERE codlis = @codlis AND codbus = @codbus)
BEGIN
    UPDATE venListaDetalleRango SET valor1 = @precio, valorBruto1 = ROUND(@precio * 1.19, 0) WHERE codlis = @codlis AND codbus = @codbus
END
ELSE
BEGIN
    INSERT INTO venListaDetalleRango (codlis, codbus, valor1, valorBruto1) VALUES (@codlis, @codbus, @precio, ROUND(@precio * 1.19, 0))
END
INSERT INTO venListaPrecioHistorico (codlis, codbus, valor1, valorBruto1, fecha) VALUES (@codlis, @codbus, @precio, ROUND(@precio * 1.19, 0), GETDATE())
GO
-- The net price of @cantidad units: the range with the highest "from" quantity not above it (@desdeCero 1 = only
-- the ranges from 0); @origen is the caller's screen, and 1 (the point of sale's price checkers) gets the gross price.
CREATE PROCEDURE sp_venPreciorango @codlis int, @codbus varchar(30), @cantidad decimal(18,4), @origen int, @desdeCero int
AS
SELECT TOP 1 p.Precio FROM (
    SELECT rf1 AS rf, CASE WHEN @origen = 1 THEN valorBruto1 ELSE valor1 END AS Precio FROM venListaDetalleRango WHERE codlis = @codlis AND codbus = @codbus
    UNION ALL SELECT rf2, CASE WHEN @origen = 1 THEN valorBruto2 ELSE valor2 END FROM venListaDetalleRango WHERE codlis = @codlis AND codbus = @codbus AND valor2 <> 0
    UNION ALL SELECT rf3, CASE WHEN @origen = 1 THEN valorBruto3 ELSE valor3 END FROM venListaDetalleRango WHERE codlis = @codlis AND codbus = @codbus AND valor3 <> 0
    UNION ALL SELECT rf4, CASE WHEN @origen = 1 THEN valorBruto4 ELSE valor4 END FROM venListaDetalleRango WHERE codlis = @codlis AND codbus = @codbus AND valor4 <> 0
    UNION ALL SELECT rf5, CASE WHEN @origen = 1 THEN valorBruto5 ELSE valor5 END FROM venListaDetalleRango WHERE codlis = @codlis AND codbus = @codbus AND valor5 <> 0
    UNION ALL SELECT rf6, CASE WHEN @origen = 1 THEN valorBruto6 ELSE valor6 END FROM venListaDetalleRango WHERE codlis = @codlis AND codbus = @codbus AND valor6 <> 0
    UNION ALL SELECT rf7, CASE WHEN @origen = 1 THEN valorBruto7 ELSE valor7 END FROM venListaDetalleRango WHERE codlis = @codlis AND codbus = @codbus AND valor7 <> 0
) AS p
WHERE p.rf <= @cantidad AND (@desdeCero = 0 OR p.rf = 0)
ORDER BY p.rf DESC
GO
-- Labels (reports 015 VenEtiquetaArticulo and 014 VenEtiquetaArticuloQR): the articles named in @codigo
-- (codes separated by commas) with their gross price in @codlis, @cantidad copies each (at most 10).
CREATE PROCEDURE sp_venEtiquetaArticulo @codigo varchar(4000), @codlis int, @cantidad int
AS
SELECT a.codbus, a.codart, a.codbar, a.codalt, a.nomart, ISNULL(a.nomart2, '') AS descripcion, ISNULL(l.valorBruto1, 0) AS precio,
    '$ ' + CAST(CAST(ISNULL(l.valorBruto1, 0) AS int) AS varchar(20)) AS precioTexto, ISNULL(u.nomuni, '') AS unidadTexto,
    a.codbus AS qrTexto, n.copia
FROM InvArticulos AS a
    LEFT JOIN venListaDetalleRango AS l ON l.codlis = @codlis AND l.codbus = a.codbus
    LEFT JOIN InvUnidadMedida AS u ON u.coduni = a.coduni
    CROSS JOIN (SELECT 1 AS copia UNION ALL SELECT 2 UNION ALL SELECT 3 UNION ALL SELECT 4 UNION ALL SELECT 5 UNION ALL SELECT 6
        UNION ALL SELECT 7 UNION ALL SELECT 8 UNION ALL SELECT 9 UNION ALL SELECT 10) AS n
WHERE ',' + @codigo + ',' LIKE '%,' + a.codbus + ',%' AND n.copia <= @cantidad
ORDER BY a.codbus, n.copia
GO
-- Storage locations (Bodega.LeerUbicacion; an article names up to six in ubiinv1..6) and the series and lots
-- moved by documents (tipo 1 = in, 2 = out), with their balance per series and lot (sp_invLotesSeries).
CREATE TABLE invUbicaciones (
    codigo varchar(30) NOT NULL PRIMARY KEY,
    codbod int NOT NULL,
    ubicacion varchar(30) NOT NULL,
    descripcion varchar(100) NOT NULL
)
INSERT INTO invUbicaciones (codigo, codbod, ubicacion, descripcion) VALUES ('A-01', 1, 'A-01', 'PASILLO A ESTANTE 1')
INSERT INTO invUbicaciones (codigo, codbod, ubicacion, descripcion) VALUES ('B-02', 1, 'B-02', 'PASILLO B ESTANTE 2')
UPDATE InvArticulos SET ubiinv1 = 'A-01', ubiinv2 = 'B-02' WHERE codbus = '0101001'
GO
CREATE TABLE invDetalleLotes (
    tipo int NOT NULL,
    codbus varchar(30) NOT NULL,
    serie varchar(50) NULL,
    lote varchar(50) NULL,
    fechaVencimiento datetime NULL,
    idlinea varchar(50) NULL,
    cantidad decimal(18,4) NOT NULL DEFAULT 0,
    codDoc int NOT NULL,
    numDoc bigint NOT NULL,
    numlinDoc int NOT NULL DEFAULT 0,
    codBod int NOT NULL DEFAULT 1
)
INSERT INTO invDetalleLotes (tipo, codbus, lote, fechaVencimiento, cantidad, codDoc, numDoc) VALUES (1, '0101002', 'L-2026-01', '2027-06-30', 100, 1, 1)
INSERT INTO invDetalleLotes (tipo, codbus, lote, fechaVencimiento, cantidad, codDoc, numDoc) VALUES (2, '0101002', 'L-2026-01', '2027-06-30', 30, 1, 1001)
GO
CREATE PROCEDURE sp_invLotesSeries @codBus varchar(30)
AS
SELECT codbus, ISNULL(serie, '') AS serie, ISNULL(lote, '') AS lote, fechaVencimiento, codBod,
    SUM(CASE WHEN tipo = 2 THEN -cantidad ELSE cantidad END) AS saldo
FROM invDetalleLotes WHERE codbus = @codBus
GROUP BY codbus, serie, lote, fechaVencimiento, codBod
ORDER BY fechaVencimiento
GO
-- An article's pictures for the shop (invArticulosIMG: address of each stored picture) and, in the company's
-- file database <company>_ARCHIVOS, its pictures (FormImagenesArticulo; principal 1 = the one the article
-- master shows) and documents (FormDocumentosArticulo).
CREATE TABLE invArticulosIMG (
    id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    codbus varchar(30) NOT NULL,
    idorden int NOT NULL,
    ruta_aws varchar(500) NULL,
    url varchar(1000) NULL,
    fecexpiracion_url datetime NULL,
    loging varchar(100) NULL,
    fecing datetime NULL,
    logmod varchar(100) NULL,
    fecmod datetime NULL
)
GO
CREATE DATABASE Prixus_76123456_ARCHIVOS
GO
USE Prixus_76123456_ARCHIVOS
GO
CREATE TABLE invImagenesArticulo (
    id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    codbus varchar(30) NOT NULL,
    idorden int NOT NULL,
    principal int NOT NULL DEFAULT 0,
    nombre_archivo varchar(260) NULL,
    tipo_archivo varchar(100) NULL,
    fecha_creacion datetime NULL,
    size bigint NULL,
    archivo varbinary(max) NULL,
    descripcion varchar(260) NULL,
    loging varchar(100) NULL,
    fecing datetime NULL,
    logmod varchar(100) NULL,
    fecmod datetime NULL
)
GO
CREATE TABLE invArchivosArticulos (
    id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    codigo varchar(30) NOT NULL,
    nombre_archivo varchar(260) NULL,
    tipo_archivo varchar(100) NULL,
    fecha_creacion datetime NULL,
    size bigint NULL,
    archivo varbinary(max) NULL,
    glosa varchar(500) NULL,
    loging varchar(100) NULL,
    fecing datetime NULL,
    logmod varchar(100) NULL,
    fecmod datetime NULL
)
GO
