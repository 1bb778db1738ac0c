-- The master tables of the Inventario / Ventas screens (FrmFamilia, FrmSubFamilia, FrmUniMedida,
-- FrmCentroCosto, FrmAnalisis, FrmImpAdicional, FrmBodegas, FrmMonedas, FrmMotivos, FrmZonas,
-- FrmVendedores, FrmCobradores, FrmCondicionesDePago) that 01-05 do not create, with a few demo rows,
-- and the procedures their classes call. A *_uso / *Busca_* procedure answers whether a code is still
-- used by other tables; the screens refuse to delete it then.
USE Prixus_76123456
GO
-- Any row means the family has articles (Familias.FamEnUso).
CREATE PROCEDURE sp_InvBusca_Familia @codfam varchar(10)
AS
SELECT TOP 1 codbus FROM InvArticulos WHERE codfam = @codfam
GO
-- Any row means the sub-family has articles (SubFamilias.SubEnUso).
CREATE PROCEDURE sp_invBusca_SubFamilia @codfam varchar(10), @codsub varchar(10)
AS
SELECT TOP 1 codbus FROM InvArticulos WHERE codfam = @codfam AND codsub = @codsub
GO
-- Units of measure; decimal = 1 when quantities take decimals.
CREATE TABLE InvUnidadMedida (
    coduni int NOT NULL PRIMARY KEY,
    nomuni varchar(50) NOT NULL,
    abruni varchar(10) NULL,
    [decimal] int NOT NULL DEFAULT 0
)
INSERT INTO InvUnidadMedida (coduni, nomuni, abruni, [decimal]) VALUES (1, 'UNIDAD', 'UN', 0)
INSERT INTO InvUnidadMedida (coduni, nomuni, abruni, [decimal]) VALUES (2, 'KILOGRAMO', 'KG', 1)
GO
-- The *_uso procedures count where a code is used: TOTVEN sales documents, TOTCOT quotes and orders,
-- TOTINV inventory (articles, stock).
CREATE PROCEDURE sp_InvUnidad_uso @coduni int
AS
SELECT 0 AS TOTVEN, 0 AS TOTCOT, (SELECT COUNT(*) FROM InvArticulos WHERE coduni = @coduni) AS TOTINV
GO
CREATE PROCEDURE sp_conUnidadNegocio_uso @unineg int
AS
SELECT (SELECT COUNT(*) FROM venEncabezado WHERE unineg = @unineg) AS TOTVEN,
    (SELECT COUNT(*) FROM cotNotaPedido WHERE unineg = @unineg) AS TOTCOT, 0 AS TOTINV
GO
CREATE PROCEDURE sp_InvBodega_uso @codbod int
AS
SELECT (SELECT COUNT(*) FROM venDetalle WHERE codbod = @codbod) AS TOTVEN, 0 AS TOTCOT,
    (SELECT COUNT(*) FROM InvStock WHERE codbod = @codbod) AS TOTINV
GO
-- Reasons a quote is closed (cotNotaPedido.motivo).
CREATE TABLE CotMotivos (
    codmot int NOT NULL PRIMARY KEY,
    descripcion varchar(100) NOT NULL
)
INSERT INTO CotMotivos (codmot, descripcion) VALUES (1, 'PRECIO')
INSERT INTO CotMotivos (codmot, descripcion) VALUES (2, 'PLAZO DE ENTREGA')
GO
-- Zones (restaurant areas, delivery zones).
CREATE TABLE RestZonas (
    id int NOT NULL PRIMARY KEY,
    nombre varchar(100) NOT NULL,
    activo int NOT NULL DEFAULT 1
)
INSERT INTO RestZonas (id, nombre, activo) VALUES (1, 'SALON', 1)
INSERT INTO RestZonas (id, nombre, activo) VALUES (2, 'TERRAZA', 1)
GO
CREATE TABLE CobCobradores (
    codcob int NOT NULL PRIMARY KEY,
    nomcob varchar(100) NOT NULL
)
INSERT INTO CobCobradores (codcob, nomcob) VALUES (1, 'JUAN PEREZ')
GO
-- Additional taxes; valor is the rate in percent, written as typed on an es-CL system (decimal comma).
CREATE TABLE VenImpuestos (
    codigo varchar(10) NOT NULL PRIMARY KEY,
    descripcion varchar(100) NOT NULL,
    valor varchar(20) NULL
)
INSERT INTO VenImpuestos (codigo, descripcion, valor) VALUES ('27', 'BEBIDAS ANALCOHOLICAS', '10')
INSERT INTO VenImpuestos (codigo, descripcion, valor) VALUES ('24', 'LICORES', '31,5')
GO
-- Sales analysis codes (conAnalisis) grouped by type (conTipoAnalisis); cotNotaPedido.analisis uses them.
CREATE TABLE conTipoAnalisis (
    tipoanalisis varchar(10) NOT NULL PRIMARY KEY,
    descripcion varchar(100) NOT NULL
)
INSERT INTO conTipoAnalisis (tipoanalisis, descripcion) VALUES ('1', 'VENTAS')
GO
CREATE TABLE conAnalisis (
    tipoAnalisis varchar(10) NOT NULL,
    codigoAnalisis varchar(10) NOT NULL,
    descripcion varchar(100) NOT NULL,
    ctacontable varchar(50) NULL,
    item varchar(10) NULL,
    PRIMARY KEY (tipoAnalisis, codigoAnalisis)
)
INSERT INTO conAnalisis (tipoAnalisis, codigoAnalisis, descripcion, ctacontable) VALUES ('1', '1', 'MESON', '0')
INSERT INTO conAnalisis (tipoAnalisis, codigoAnalisis, descripcion, ctacontable) VALUES ('1', '2', 'TERRENO', '0')
GO
CREATE PROCEDURE sp_ConAnalisis_uso @codigo int
AS
SELECT 0 AS TOTVEN, (SELECT COUNT(*) FROM cotNotaPedido WHERE analisis = @codigo) AS TOTCOT, 0 AS TOTINV
GO
-- The sync role of this database (ClsSyncMaestros): EsMaestro = 1 publishes the masters saved here.
CREATE TABLE PriSyncConfig (
    Id int NOT NULL PRIMARY KEY,
    EsMaestro int NOT NULL DEFAULT 0
)
INSERT INTO PriSyncConfig (Id, EsMaestro) VALUES (1, 1)
GO
-- Sellers, cashiers (cajero = 1) and supervisors (supervisor = 1) of venVendedores, as ClsLocales and
-- ClsVendedores call them; ClsVendedores sends only code, name and commission, the rest keep defaults.
CREATE PROCEDURE sp_VenVendedores_Sel @codven int
AS
SELECT * FROM venVendedores WHERE codven = @codven
GO
CREATE PROCEDURE sp_Venvendedores_Ins @codven int, @nomven varchar(100), @comision varchar(20), @codloc int = 0,
    @cargo varchar(50) = '', @fono1 varchar(30) = '', @fono2 varchar(30) = '', @celu varchar(30) = '', @fax varchar(30) = '',
    @email varchar(100) = '', @cajero int = 0, @supervisor int = 0, @deshabilitado int = 0
AS
INSERT INTO venVendedores (codven, nomven, comision, codloc, cargo, fono1, fono2, celu, fax, email, cajero, supervisor, deshabilitado)
VALUES (@codven, @nomven, @comision, @codloc, @cargo, @fono1, @fono2, @celu, @fax, @email, @cajero, @supervisor, @deshabilitado)
GO
CREATE PROCEDURE sp_Venvendedores_Up @codven int, @nomven varchar(100), @comision varchar(20), @codloc int = NULL,
    @cargo varchar(50) = NULL, @fono1 varchar(30) = NULL, @fono2 varchar(30) = NULL, @celu varchar(30) = NULL, @fax varchar(30) = NULL,
    @email varchar(100) = NULL, @cajero int = NULL, @supervisor int = NULL, @deshabilitado int = NULL
AS
UPDATE venVendedores SET nomven = @nomven, comision = @comision, codloc = ISNULL(@codloc, codloc), cargo = ISNULL(@cargo, cargo),
    fono1 = ISNULL(@fono1, fono1), fono2 = ISNULL(@fono2, fono2), celu = ISNULL(@celu, celu), fax = ISNULL(@fax, fax),
    email = ISNULL(@email, email), cajero = ISNULL(@cajero, cajero), supervisor = ISNULL(@supervisor, supervisor),
    deshabilitado = ISNULL(@deshabilitado, deshabilitado)
WHERE codven = @codven
GO
CREATE PROCEDURE sp_Venvendedores_Del @codven int
AS
DELETE FROM venVendedores WHERE codven = @codven
GO
CREATE PROCEDURE sp_venVendedores_uso @codven int
AS
SELECT (SELECT COUNT(*) FROM venEncabezado WHERE codven = @codven) AS TOTVEN,
    (SELECT COUNT(*) FROM cotNotaPedido WHERE vendedor = @codven) AS TOTCOT, 0 AS TOTINV
GO
