USE PRIXUS_76123456
GO
-- Print layouts of the documents (clsImpresionDTE; FrmDiseñadorDocumentos saves them): DocVen<codsii>-1 A4, -2 POS
-- 50 mm, -3 POS 80 mm, archivo the Stimulsoft layout (.mrt). The demo's A4 layouts of the electronic types are
-- empty reports.
CREATE TABLE VenFormatos (
    nombre_archivo varchar(100) NOT NULL PRIMARY KEY,
    archivo varbinary(max) NULL,
    loging varchar(100) NULL,
    fecing datetime NULL,
    logmod varchar(100) NULL,
    fecmod datetime NULL
)
INSERT INTO VenFormatos (nombre_archivo, archivo) VALUES ('DocVen33-1', 0x3C3F786D6C2076657273696F6E3D22312E302220656E636F64696E673D227574662D3822207374616E64616C6F6E653D22796573223F3E3C53746953657269616C697A65722076657273696F6E3D22312E30322220747970653D224E657422206170706C69636174696F6E3D225374695265706F7274223E3C5265706F72744E616D653E446F6356656E3C2F5265706F72744E616D653E3C2F53746953657269616C697A65723E)
INSERT INTO VenFormatos (nombre_archivo, archivo) VALUES ('DocVen34-1', 0x3C3F786D6C2076657273696F6E3D22312E302220656E636F64696E673D227574662D3822207374616E64616C6F6E653D22796573223F3E3C53746953657269616C697A65722076657273696F6E3D22312E30322220747970653D224E657422206170706C69636174696F6E3D225374695265706F7274223E3C5265706F72744E616D653E446F6356656E3C2F5265706F72744E616D653E3C2F53746953657269616C697A65723E)
INSERT INTO VenFormatos (nombre_archivo, archivo) VALUES ('DocVen39-1', 0x3C3F786D6C2076657273696F6E3D22312E302220656E636F64696E673D227574662D3822207374616E64616C6F6E653D22796573223F3E3C53746953657269616C697A65722076657273696F6E3D22312E30322220747970653D224E657422206170706C69636174696F6E3D225374695265706F7274223E3C5265706F72744E616D653E446F6356656E3C2F5265706F72744E616D653E3C2F53746953657269616C697A65723E)
INSERT INTO VenFormatos (nombre_archivo, archivo) VALUES ('DocVen46-1', 0x3C3F786D6C2076657273696F6E3D22312E302220656E636F64696E673D227574662D3822207374616E64616C6F6E653D22796573223F3E3C53746953657269616C697A65722076657273696F6E3D22312E30322220747970653D224E657422206170706C69636174696F6E3D225374695265706F7274223E3C5265706F72744E616D653E446F6356656E3C2F5265706F72744E616D653E3C2F53746953657269616C697A65723E)
INSERT INTO VenFormatos (nombre_archivo, archivo) VALUES ('DocVen52-1', 0x3C3F786D6C2076657273696F6E3D22312E302220656E636F64696E673D227574662D3822207374616E64616C6F6E653D22796573223F3E3C53746953657269616C697A65722076657273696F6E3D22312E30322220747970653D224E657422206170706C69636174696F6E3D225374695265706F7274223E3C5265706F72744E616D653E446F6356656E3C2F5265706F72744E616D653E3C2F53746953657269616C697A65723E)
INSERT INTO VenFormatos (nombre_archivo, archivo) VALUES ('DocVen61-1', 0x3C3F786D6C2076657273696F6E3D22312E302220656E636F64696E673D227574662D3822207374616E64616C6F6E653D22796573223F3E3C53746953657269616C697A65722076657273696F6E3D22312E30322220747970653D224E657422206170706C69636174696F6E3D225374695265706F7274223E3C5265706F72744E616D653E446F6356656E3C2F5265706F72744E616D653E3C2F53746953657269616C697A65723E)
INSERT INTO VenFormatos (nombre_archivo, archivo) VALUES ('DocVen110-1', 0x3C3F786D6C2076657273696F6E3D22312E302220656E636F64696E673D227574662D3822207374616E64616C6F6E653D22796573223F3E3C53746953657269616C697A65722076657273696F6E3D22312E30322220747970653D224E657422206170706C69636174696F6E3D225374695265706F7274223E3C5265706F72744E616D653E446F6356656E3C2F5265706F72744E616D653E3C2F53746953657269616C697A65723E)
GO
-- The data of a document's layout (clsImpresionDTE.Ds_Plantilla, ClsEncabezado.Ds_Plantilla): header, lines, client,
-- referenced documents and additional taxes.
CREATE PROCEDURE sp_VenPlantillaDocumentos @diseno int, @grudoc int, @coddoc int, @codsii int, @numinv bigint
AS
SELECT e.grudoc, e.coddoc, e.codsii, t.nomdoc, e.numinv, e.fecdoc, e.fecven, e.rutcte, g.nompag, v.nomven, e.coment,
    e.subtotal, e.descuentos, e.exento, e.neto, e.poriva, e.iva, e.totimpadi, e.total
FROM venEncabezado AS e
    INNER JOIN VenDocumentos AS t ON t.grudoc = e.grudoc AND t.coddoc = e.coddoc
    LEFT JOIN venCondicionPago AS g ON g.codpag = e.codpag
    LEFT JOIN venVendedores AS v ON v.codven = e.codven
WHERE e.grudoc = @grudoc AND e.coddoc = @coddoc AND e.numinv = @numinv
SELECT d.numlin, d.codbus, d.nomart, d.glolin, d.cantidad, d.preuni, d.descuento, d.pretot, d.exento
FROM venDetalle AS d
WHERE d.grudoc = @grudoc AND d.coddoc = @coddoc AND d.numinv = @numinv
ORDER BY d.numlin
SELECT c.rutcte, c.digcte, c.nomcte, c.gircte, c.dircte, c.ciudad, p.descripcion AS comuna, c.emacte
FROM venEncabezado AS e
    INNER JOIN conCtacte AS c ON c.rutcte = e.rutcte
    LEFT JOIN PriComuna AS p ON p.idComuna = c.comcte
WHERE e.grudoc = @grudoc AND e.coddoc = @coddoc AND e.numinv = @numinv
SELECT r.nomsii, e.docref1 AS docref, e.fecref1 AS fecref
FROM venEncabezado AS e
    INNER JOIN venDocumentosSii AS r ON r.codsii = e.tipref1
WHERE e.grudoc = @grudoc AND e.coddoc = @coddoc AND e.numinv = @numinv
SELECT d.tip_impadi AS codigo, i.descripcion, d.porcadicional AS porcentaje, SUM(d.adicional) AS monto
FROM venDetalle AS d
    LEFT JOIN VenImpuestos AS i ON i.codigo = d.tip_impadi
WHERE d.grudoc = @grudoc AND d.coddoc = @coddoc AND d.numinv = @numinv AND d.tip_impadi > 0
GROUP BY d.tip_impadi, i.descripcion, d.porcadicional
GO
-- The point-of-sale payments of a document, for its layout.
CREATE PROCEDURE sp_venPagosPvtPlanilla @codsii int, @numinv bigint
AS
SELECT p.linea, f.nompag AS formapago, p.monto, p.montopago, p.vuelto
FROM pvtPagos AS p
    LEFT JOIN cobFormasPago AS f ON f.codpag = p.tipopago
WHERE p.tipdoc = @codsii AND p.numdoc = @numinv
ORDER BY p.linea
GO
-- Export invoices (codsii 110): the customs data of each one (DatosExportacion, keyed by codsii and numinv) and the
-- customs codes its lists offer (sp_venExportacionCombos: tipo 0 sale mode, 1 sale clause, 2 transport route,
-- 3 ports, 4 units, 5 package types; countries come from PriPaises).
INSERT INTO VenDocumentos (grudoc, coddoc, nomdoc, codsii, afecto) VALUES (10, 8, 'FACTURA DE EXPORTACION ELECTRONICA', 110, 'E')
INSERT INTO venDocumentosSii (codsii, Desdocsii, nomsii, alias_doc) VALUES (110, 'Factura de Exportación Electrónica', 'FACTURA DE EXPORTACION ELECTRONICA', 'FEX')
CREATE TABLE VenExportacionCodigos (
    tipo int NOT NULL,
    codigo int NOT NULL,
    descripcion varchar(100) NOT NULL,
    PRIMARY KEY (tipo, codigo)
)
INSERT INTO VenExportacionCodigos (tipo, codigo, descripcion) VALUES (0, 1, 'A FIRME')
INSERT INTO VenExportacionCodigos (tipo, codigo, descripcion) VALUES (0, 2, 'BAJO CONDICION')
INSERT INTO VenExportacionCodigos (tipo, codigo, descripcion) VALUES (1, 1, 'CIF')
INSERT INTO VenExportacionCodigos (tipo, codigo, descripcion) VALUES (1, 2, 'CFR')
INSERT INTO VenExportacionCodigos (tipo, codigo, descripcion) VALUES (1, 5, 'FOB')
INSERT INTO VenExportacionCodigos (tipo, codigo, descripcion) VALUES (2, 1, 'MARITIMA, FLUVIAL Y LACUSTRE')
INSERT INTO VenExportacionCodigos (tipo, codigo, descripcion) VALUES (2, 4, 'AEREO')
INSERT INTO VenExportacionCodigos (tipo, codigo, descripcion) VALUES (2, 7, 'CARRETERO/TERRESTRE')
INSERT INTO VenExportacionCodigos (tipo, codigo, descripcion) VALUES (3, 901, 'ARICA')
INSERT INTO VenExportacionCodigos (tipo, codigo, descripcion) VALUES (3, 906, 'VALPARAISO')
INSERT INTO VenExportacionCodigos (tipo, codigo, descripcion) VALUES (3, 907, 'SAN ANTONIO')
INSERT INTO VenExportacionCodigos (tipo, codigo, descripcion) VALUES (4, 6, 'KILOGRAMO')
INSERT INTO VenExportacionCodigos (tipo, codigo, descripcion) VALUES (4, 10, 'UNIDAD')
INSERT INTO VenExportacionCodigos (tipo, codigo, descripcion) VALUES (5, 4, 'CAJA')
INSERT INTO VenExportacionCodigos (tipo, codigo, descripcion) VALUES (5, 75, 'PALLET')
CREATE TABLE VenExportacionDatos (
    codsii int NOT NULL,
    numinv bigint NOT NULL,
    CodModVenta int NULL,
    CodClauVenta int NULL,
    TotClauVenta decimal(18,2) NOT NULL DEFAULT 0,
    CodViaTransp int NULL,
    NombreTransp varchar(100) NOT NULL DEFAULT '',
    RUTCiaTransp varchar(20) NOT NULL DEFAULT '',
    NombCiaTransp varchar(100) NOT NULL DEFAULT '',
    CodPtoEmbarque int NULL,
    IdAdicPtoEmb varchar(100) NOT NULL DEFAULT '',
    CodPtodesemb int NULL,
    IdAdicPtoDesemb varchar(100) NOT NULL DEFAULT '',
    Tara decimal(18,2) NOT NULL DEFAULT 0,
    CodUnidMedTara int NULL,
    PesoBruto decimal(18,2) NOT NULL DEFAULT 0,
    CodUnidPesoBruto int NULL,
    PesoNeto decimal(18,2) NOT NULL DEFAULT 0,
    CodUnidPesoNeto int NULL,
    CodPaisRecep int NULL,
    CodPaisDestin int NULL,
    TotBultos int NOT NULL DEFAULT 0,
    TipoBultos varchar(100) NOT NULL DEFAULT '',
    CodTpoBultos int NULL,
    CantBultos int NOT NULL DEFAULT 0,
    Marcas varchar(200) NOT NULL DEFAULT '',
    IdContainer varchar(100) NOT NULL DEFAULT '',
    Sello varchar(100) NOT NULL DEFAULT '',
    PRIMARY KEY (codsii, numinv)
)
GO
CREATE PROCEDURE sp_venExportacionCombos
AS
SELECT codigo, descripcion FROM VenExportacionCodigos WHERE tipo = 0 ORDER BY codigo
SELECT codigo, descripcion FROM VenExportacionCodigos WHERE tipo = 1 ORDER BY codigo
SELECT codigo, descripcion FROM VenExportacionCodigos WHERE tipo = 2 ORDER BY codigo
SELECT codigo, descripcion FROM VenExportacionCodigos WHERE tipo = 3 ORDER BY codigo
SELECT codigo, descripcion FROM VenExportacionCodigos WHERE tipo = 4 ORDER BY codigo
SELECT codigo, descripcion FROM VenExportacionCodigos WHERE tipo = 5 ORDER BY codigo
SELECT codaduana AS codigo, descripcion FROM PriPaises ORDER BY orden DESC, descripcion
GO
-- The customs data of a document, for its layout.
CREATE PROCEDURE sp_venExportacionPlantilla @codsii int, @numinv bigint
AS
SELECT * FROM VenExportacionDatos WHERE codsii = @codsii AND numinv = @numinv
GO
-- A series or lot moved by a document line (ClsLotes.Grabar_Lotes; tipo 1 in, 2 out).
CREATE PROCEDURE sp_invGrabarDetalleLotes @tipo int, @codBus varchar(30), @serie varchar(50), @lote varchar(50),
    @fechaVencimiento varchar(30), @idLinea varchar(50), @cantidad decimal(18,4), @codDoc int, @numDoc bigint,
    @numlinDoc int, @codBod int
AS
INSERT INTO invDetalleLotes (tipo, codbus, serie, lote, fechaVencimiento, idlinea, cantidad, codDoc, numDoc, numlinDoc, codBod)
VALUES (@tipo, @codBus, NULLIF(@serie, ''), NULLIF(@lote, ''), CASE WHEN @fechaVencimiento = '' THEN NULL ELSE CONVERT(datetime, @fechaVencimiento) END, @idLinea,
    @cantidad, @codDoc, @numDoc, @numlinDoc, @codBod)
GO
-- An article's balance in a warehouse (ClsDetalle.Busca_Articulo_Bodega, FrmSeleccionarBodegaMulti).
CREATE PROCEDURE sp_invSaldo_Art_Bodega @codbod int, @codbus varchar(30)
AS
SELECT saltot FROM InvStock WHERE codbod = @codbod AND codbus = @codbus
GO
