-- The main window's grids of sales documents and guides (Documentos Emitidos / por Emitir, Guías
-- Emitidas / Pendientes / Facturadas, Guías Detalladas, Doctos Detallados, Facturas Pagadas, Cesión)
-- in the company database, and the DTE grids that read the central invoicing databases (documentos
-- recibidos: facturas.dbo.xmlcompras_<rut> joined with documentos_sii; RCOF: spListarRcof on the
-- certification database facturasCert, which ConexionFacturaGlobal names while VenParametros.dtePro = 0).
-- The procedures take the arguments ClsEncabezado and FrmMenuPrincipal pass, in that order, and return
-- the columns the grids read by name. The demo documents are dated the day the database is built, so
-- the default periods (today, this month) list them.
USE Prixus_76123456
GO
CREATE TABLE conUnidadNegocio (
    idUniNeg int NOT NULL PRIMARY KEY,
    descripcion varchar(100) NOT NULL,
    activo bit NOT NULL DEFAULT 1,
    comentario varchar(200) NULL,
    ctacontable int NULL,
    loging varchar(100) NULL,
    logmod varchar(100) NULL,
    fecmod datetime NULL
)
INSERT INTO conUnidadNegocio (idUniNeg, descripcion, activo) VALUES (1, 'VENTAS', 1)
INSERT INTO conUnidadNegocio (idUniNeg, descripcion, activo) VALUES (2, 'SERVICIOS', 1)
GO
-- The business units as the line dialog (FrmAdicional_LineaDetalle) lists them for a line's unit (venDetalle.codcen).
CREATE VIEW CentroCosto AS SELECT idUniNeg AS codcen, descripcion AS nomcen FROM conUnidadNegocio
GO
CREATE TABLE conitem (
    codigo int NOT NULL PRIMARY KEY,
    descripcion varchar(100) NOT NULL
)
INSERT INTO conitem (codigo, descripcion) VALUES (1, 'VENTAS NACIONALES')
INSERT INTO conitem (codigo, descripcion) VALUES (2, 'ARRIENDOS')
GO
-- Payment terms; candia (days) = 0 is a cash term (contado), more days a credit term (plazo).
CREATE TABLE venCondicionPago (
    codpag int NOT NULL PRIMARY KEY,
    nompag varchar(100) NOT NULL,
    candia int NOT NULL DEFAULT 0,
    tippag varchar(10) NULL,
    coment varchar(200) NULL,
    loging varchar(100) NULL,
    fecing datetime NULL,
    logmod varchar(100) NULL,
    fecmod datetime NULL,
    cuentacontable varchar(50) NULL,
    depositable int NULL,
    ctacomisionbancaria varchar(50) NULL,
    ctagastosfactoring varchar(50) NULL,
    dctoaFecha int NULL,
    conceptoCartola varchar(50) NULL
)
INSERT INTO venCondicionPago (codpag, nompag, candia) VALUES (1, 'CONTADO', 0)
INSERT INTO venCondicionPago (codpag, nompag, candia) VALUES (2, 'CREDITO 30 DIAS', 30)
GO
-- The SII document types; marcaventas = 1 for the ones issued by sales, marcapvt = 1 for the point of
-- sale's.
CREATE TABLE venDocumentosSii (
    codsii int NOT NULL PRIMARY KEY,
    Desdocsii varchar(100) NOT NULL,
    nomsii varchar(100) NULL,
    alias_doc varchar(10) NOT NULL,
    marcaventas bit NOT NULL DEFAULT 0,
    marcapvt int NOT NULL DEFAULT 0
)
INSERT INTO venDocumentosSii (codsii, Desdocsii, nomsii, alias_doc, marcaventas, marcapvt) VALUES (33, 'Factura Electrónica', 'FACTURA ELECTRONICA', 'FE', 1, 1)
INSERT INTO venDocumentosSii (codsii, Desdocsii, nomsii, alias_doc, marcaventas, marcapvt) VALUES (34, 'Factura Exenta Electrónica', 'FACTURA EXENTA ELECTRONICA', 'FEE', 1, 0)
INSERT INTO venDocumentosSii (codsii, Desdocsii, nomsii, alias_doc, marcaventas, marcapvt) VALUES (39, 'Boleta Electrónica', 'BOLETA ELECTRONICA', 'BEL', 0, 1)
INSERT INTO venDocumentosSii (codsii, Desdocsii, nomsii, alias_doc, marcaventas, marcapvt) VALUES (46, 'Factura de Compra Electrónica', 'FACTURA DE COMPRA ELECTRONICA', 'FCE', 0, 0)
INSERT INTO venDocumentosSii (codsii, Desdocsii, nomsii, alias_doc, marcaventas, marcapvt) VALUES (52, 'Guía de Despacho Electrónica', 'GUIA DE DESPACHO ELECTRONICA', 'GDE', 1, 0)
INSERT INTO venDocumentosSii (codsii, Desdocsii, nomsii, alias_doc, marcaventas, marcapvt) VALUES (61, 'Nota de Crédito Electrónica', 'NOTA DE CREDITO ELECTRONICA', 'NCE', 1, 0)
GO
-- Group 50: the dispatch guides (cargarDocumentos(50)).
IF NOT EXISTS (SELECT 1 FROM VenDocumentos WHERE grudoc = 50)
    INSERT INTO VenDocumentos (grudoc, coddoc, nomdoc, codsii) VALUES (50, 1, 'GUIA DE DESPACHO ELECTRONICA', 52)
GO
-- Customers (tipo 1) and their check digit.
CREATE TABLE conCtacte (
    rutcte int NOT NULL PRIMARY KEY,
    codcte varchar(20) NULL,
    nomcte varchar(100) NOT NULL,
    digcte varchar(1) NOT NULL,
    dircte varchar(100) NULL,
    gircte varchar(100) NULL,
    comcte int NULL,
    emacte varchar(100) NULL,
    codpag int NULL,
    tipo int NOT NULL DEFAULT 1,
    status int NOT NULL DEFAULT 0,
    exento int NOT NULL DEFAULT 0,
    ciucte int NULL,
    regcte int NULL,
    foncte1 varchar(30) NULL,
    foncte2 varchar(30) NULL,
    faxcte1 varchar(30) NULL,
    coment varchar(500) NULL,
    plapag int NULL,
    cuentapago varchar(30) NULL,
    cuentaclientes bigint NULL,
    fecsta varchar(30) NULL,
    motivo varchar(100) NULL,
    maxcred decimal(18,2) NULL,
    uticred decimal(18,2) NULL,
    discred decimal(18,2) NULL,
    ingcte varchar(30) NULL,
    codlis int NULL,
    codcen int NULL,
    codven int NULL,
    cobrador int NULL,
    medpag int NULL,
    ciudad varchar(100) NULL,
    fantasia varchar(100) NULL,
    retenedor int NULL,
    loging varchar(100) NULL,
    fecing datetime NULL,
    logmod varchar(100) NULL,
    fecmod datetime NULL,
    logmodestado varchar(100) NULL,
    fecmodestado varchar(30) NULL,
    pais int NOT NULL DEFAULT 1,
    postResponsable varchar(100) NOT NULL DEFAULT '',
    porcentajedcto decimal(18,2) NULL,
    tipoPersona int NULL
)
INSERT INTO conCtacte (rutcte, codcte, nomcte, digcte, dircte, comcte, codpag, gircte, ciudad) VALUES (77111222, 'C001', 'FERRETERIA LOS ANDES LTDA', '6', 'Av. Matta 456', 13101, 2, 'FERRETERIA', 'SANTIAGO')
INSERT INTO conCtacte (rutcte, codcte, nomcte, digcte, dircte, comcte, codpag, gircte, ciudad) VALUES (96555444, 'C002', 'DISTRIBUIDORA SUR S.A.', '0', 'Los Leones 789', 13123, 1, 'DISTRIBUCION', 'SANTIAGO')
-- The clients of the demo quotes, orders, contracts and opportunities (03_Ventas.sql).
INSERT INTO conCtacte (rutcte, codcte, nomcte, digcte, dircte, comcte, codpag, ciudad, pais, codven, gircte) VALUES (12345678, 'C003', 'CLIENTE UNO LTDA', '5', 'Huerfanos 1010', 13101, 1, 'SANTIAGO', 1, 1, 'SERVICIOS')
INSERT INTO conCtacte (rutcte, codcte, nomcte, digcte, dircte, comcte, codpag, ciudad, pais, codven, emacte, gircte) VALUES (11111111, 'C004', 'FERRETERIA DOS SPA', '1', 'Providencia 2020', 13123, 2, 'SANTIAGO', 1, 2, 'ventas@dos.cl', 'FERRETERIA')
-- The generic client of point-of-sale receipts and of the Jumpseller orders (FrmMenuPrincipal.EcommerceEstacionamiento).
INSERT INTO conCtacte (rutcte, codcte, nomcte, digcte, dircte, comcte, codpag, ciudad, pais, codven, gircte) VALUES (66666666, 'C005', 'CLIENTE BOLETA', '6', 'S/D', 13101, 1, 'SANTIAGO', 1, 1, 'PARTICULAR')
GO
CREATE TABLE InvFamilia (
    codfam varchar(10) NOT NULL PRIMARY KEY,
    nomfam varchar(100) NOT NULL,
    facturable int NOT NULL DEFAULT 1,
    controlstock int NOT NULL DEFAULT 1,
    validastock int NOT NULL DEFAULT 0,
    validastockNP int NOT NULL DEFAULT 0,
    exento int NOT NULL DEFAULT 0,
    materiaprima int NULL,
    productoterminado int NULL,
    departamento int NULL,
    merma int NULL,
    ctaproductoterminado varchar(50) NULL,
    idcategoria_Jumpseller int NULL,
    idcategoria_WooCommerce int NULL,
    activaWooCommerce int NULL,
    activaJumpSeller int NULL
)
INSERT INTO InvFamilia (codfam, nomfam) VALUES ('01', 'HERRAMIENTAS')
GO
CREATE TABLE InvSubFamilia (
    codfam varchar(10) NOT NULL,
    codsub varchar(10) NOT NULL,
    nomsub varchar(100) NOT NULL,
    ctacontable varchar(50) NULL,
    codgrupo int NULL,
    ctaproductoterminado varchar(50) NULL,
    ctamateriaprima varchar(50) NULL,
    idWooCommerce int NULL,
    activaWooCommerce int NULL,
    PRIMARY KEY (codfam, codsub)
)
INSERT INTO InvSubFamilia (codfam, codsub, nomsub) VALUES ('01', '01', 'MANUALES')
GO
-- Articles by search code (codbus); stogen is the general stock. Articulos.Grabar inserts by family,
-- subfamily and code without codbus: the article master writes codbus right after (FrmMaestroArticulos).
CREATE TABLE InvArticulos (
    codbus varchar(30) NULL UNIQUE,
    codfam varchar(10) NOT NULL,
    codsub varchar(10) NOT NULL,
    codart varchar(20) NOT NULL,
    codbar varchar(30) NULL,
    codalt varchar(30) NULL,
    nomart varchar(200) NOT NULL,
    precio decimal(18,4) NOT NULL DEFAULT 0,
    costo decimal(18,4) NOT NULL DEFAULT 0,
    stogen decimal(18,4) NOT NULL DEFAULT 0,
    nomart2 varchar(200) NULL,
    coment varchar(500) NULL,
    monori int NOT NULL DEFAULT 0,
    coduni int NOT NULL DEFAULT 1,
    codunipro int NOT NULL DEFAULT 1,
    comision decimal(18,2) NOT NULL DEFAULT 0,
    medalt int NOT NULL DEFAULT 1,
    faccon decimal(18,4) NOT NULL DEFAULT 1,
    stomin decimal(18,4) NOT NULL DEFAULT 0,
    stomax decimal(18,4) NOT NULL DEFAULT 0,
    salini decimal(18,4) NOT NULL DEFAULT 0,
    proced int NOT NULL DEFAULT 0,
    ubiinv1 varchar(30) NULL,
    ubiinv2 varchar(30) NULL,
    ubiinv3 varchar(30) NULL,
    ubiinv4 varchar(30) NULL,
    ubiinv5 varchar(30) NULL,
    ubiinv6 varchar(30) NULL,
    loging varchar(100) NULL,
    fecing datetime NULL,
    logmod varchar(100) NULL,
    fecmod datetime NULL,
    imp_adi int NOT NULL DEFAULT 0,
    preciovar int NOT NULL DEFAULT 0,
    balanza int NOT NULL DEFAULT 0,
    compuesto int NOT NULL DEFAULT 0,
    activo int NOT NULL DEFAULT 1,
    fechaing varchar(30) NULL,
    editadesc int NOT NULL DEFAULT 0,
    impvariable int NOT NULL DEFAULT 0,
    impbase int NOT NULL DEFAULT 0,
    idJumpSeller int NOT NULL DEFAULT 0,
    peso decimal(18,4) NOT NULL DEFAULT 0,
    ancho decimal(18,4) NOT NULL DEFAULT 0,
    alto decimal(18,4) NOT NULL DEFAULT 0,
    largo decimal(18,4) NOT NULL DEFAULT 0,
    marca varchar(100) NULL,
    sistema varchar(10) NOT NULL DEFAULT '0',
    talla varchar(30) NULL,
    color varchar(30) NULL,
    restringido varchar(10) NULL,
    preferente varchar(10) NULL,
    estadorestringido varchar(10) NULL,
    idWooCommerce int NOT NULL DEFAULT 0,
    activaWooCommerce int NOT NULL DEFAULT 0,
    activaJumpSeller int NOT NULL DEFAULT 0,
    codbarType int NOT NULL DEFAULT 0,
    exentoArt int NOT NULL DEFAULT 0,
    selExento int NOT NULL DEFAULT 0,
    unidadesEnvase decimal(18,4) NOT NULL DEFAULT 0,
    pesoEnvase decimal(18,4) NOT NULL DEFAULT 0,
    unidadesCaja decimal(18,4) NOT NULL DEFAULT 0,
    pesoCaja decimal(18,4) NOT NULL DEFAULT 0,
    ultimoPrecioCompra decimal(18,4) NOT NULL DEFAULT 0,
    idZonaImpresion int NOT NULL DEFAULT 0,
    caracteristica int NOT NULL DEFAULT 0,
    PRIMARY KEY (codfam, codsub, codart)
)
INSERT INTO InvArticulos (codbus, codfam, codsub, codart, codbar, codalt, nomart, precio, costo, stogen) VALUES ('0101001', '01', '01', '001', '7800000000016', 'MART-16', 'MARTILLO CARPINTERO 16 OZ', 10000, 6000, 40)
INSERT INTO InvArticulos (codbus, codfam, codsub, codart, codbar, codalt, nomart, precio, costo, stogen) VALUES ('0101002', '01', '01', '002', '7800000000023', 'DEST-6', 'DESTORNILLADOR PALETA 6 MM', 2500, 1200, 120)
GO
CREATE TABLE InvBodega (
    codbod int NOT NULL PRIMARY KEY,
    nombod varchar(100) NOT NULL,
    tipo int NULL,
    codSuc int NULL,
    loging varchar(100) NULL,
    fecing varchar(30) NULL,
    logmod varchar(100) NULL,
    fecmod varchar(30) NULL
)
INSERT INTO InvBodega (codbod, nombod, tipo, codSuc) VALUES (1, 'BODEGA CENTRAL', 1, 1)
GO
-- Sales document headers: group 10 documents, group 50 dispatch guides. flgimp 'S' = issued, 'N' = still
-- to issue; estado 9 = void; estado_sii / estado_com are the SII and customer states the grids paint;
-- tip_con / doc_con = the invoice a guide was billed in; indtraslado 1 = the guide is a sale, any other
-- value a transfer; saldodocumento = what is still unpaid.
CREATE TABLE venEncabezado (
    grudoc int NOT NULL,
    coddoc int NOT NULL,
    codsii int NOT NULL,
    numinv bigint NOT NULL,
    numinvfin bigint NOT NULL DEFAULT 0,
    fecdoc datetime NOT NULL,
    fecven datetime NULL,
    rutcte int NOT NULL,
    codloc int NOT NULL DEFAULT 1,
    codsuc int NOT NULL DEFAULT 1,
    codpag int NOT NULL DEFAULT 1,
    unineg int NOT NULL DEFAULT 0,
    item int NOT NULL DEFAULT 0,
    login varchar(100) NULL,
    codven int NOT NULL DEFAULT 0,
    codcen int NOT NULL DEFAULT 0,
    cajero int NOT NULL DEFAULT 0,
    puntoventa int NOT NULL DEFAULT 0,
    subtotal decimal(18,2) NOT NULL DEFAULT 0,
    descuentos decimal(18,2) NOT NULL DEFAULT 0,
    exento decimal(18,2) NOT NULL DEFAULT 0,
    neto decimal(18,2) NOT NULL DEFAULT 0,
    iva decimal(18,2) NOT NULL DEFAULT 0,
    totimpadi decimal(18,2) NOT NULL DEFAULT 0,
    redondeo decimal(18,2) NOT NULL DEFAULT 0,
    total decimal(18,2) NOT NULL DEFAULT 0,
    total_lineas int NOT NULL DEFAULT 0,
    multiPago int NOT NULL DEFAULT 0,
    saldodocumento decimal(18,2) NOT NULL DEFAULT 0,
    flgimp varchar(1) NOT NULL DEFAULT 'N',
    estado int NOT NULL DEFAULT 1,
    comprobante int NOT NULL DEFAULT 0,
    origen int NOT NULL DEFAULT 1,
    estado_sii int NOT NULL DEFAULT 0,
    estado_com int NOT NULL DEFAULT 0,
    url varchar(500) NOT NULL DEFAULT '',
    urlAwsPdf417 varchar(500) NULL,
    tip_con int NOT NULL DEFAULT 0,
    doc_con bigint NOT NULL DEFAULT 0,
    indtraslado int NOT NULL DEFAULT 1,
    fecmod datetime NULL,
    tipref1 int NOT NULL DEFAULT 0,
    docref1 varchar(20) NOT NULL DEFAULT '',
    fecref1 varchar(30) NOT NULL DEFAULT '',
    tipref2 int NOT NULL DEFAULT 0,
    docref2 varchar(20) NOT NULL DEFAULT '',
    fecref2 varchar(30) NOT NULL DEFAULT '',
    tipref3 int NOT NULL DEFAULT 0,
    docref3 varchar(20) NOT NULL DEFAULT '',
    fecref3 varchar(30) NOT NULL DEFAULT '',
    tipref4 int NOT NULL DEFAULT 0,
    docref4 varchar(20) NOT NULL DEFAULT '',
    fecref4 varchar(30) NOT NULL DEFAULT '',
    tipref5 int NOT NULL DEFAULT 0,
    docref5 varchar(20) NOT NULL DEFAULT '',
    fecref5 varchar(30) NOT NULL DEFAULT '',
    glosa varchar(200) NOT NULL DEFAULT '',
    coment varchar(500) NOT NULL DEFAULT '',
    codlis int NOT NULL DEFAULT 0,
    codbod int NOT NULL DEFAULT 0,
    boddes int NOT NULL DEFAULT 0,
    plapag int NOT NULL DEFAULT 0,
    motivo int NOT NULL DEFAULT 0,
    poriva decimal(18,2) NOT NULL DEFAULT 0,
    codmon int NOT NULL DEFAULT 0,
    monpar decimal(18,4) NOT NULL DEFAULT 0,
    loging varchar(100) NULL,
    logmod varchar(100) NULL,
    timestamp datetime NULL,
    PRIMARY KEY (grudoc, coddoc, numinv)
)
INSERT INTO venEncabezado (grudoc, coddoc, codsii, numinv, fecdoc, fecven, rutcte, codpag, unineg, item, login, subtotal, neto, iva, total, saldodocumento, flgimp, estado_sii, estado_com)
VALUES (10, 1, 33, 1001, GETDATE(), DATEADD(day, 30, GETDATE()), 77111222, 2, 1, 1, 'DEMO', 100000, 100000, 19000, 119000, 0, 'S', 3, 10)
INSERT INTO venEncabezado (grudoc, coddoc, codsii, numinv, fecdoc, fecven, rutcte, codpag, unineg, item, login, subtotal, exento, total, saldodocumento, flgimp, estado_sii, estado_com)
VALUES (10, 2, 34, 501, GETDATE(), DATEADD(day, 30, GETDATE()), 96555444, 2, 2, 2, 'DEMO', 50000, 50000, 50000, 20000, 'S', 2, 0)
INSERT INTO venEncabezado (grudoc, coddoc, codsii, numinv, fecdoc, fecven, rutcte, codpag, unineg, item, login, subtotal, neto, iva, total, saldodocumento, flgimp)
VALUES (10, 1, 33, 1002, GETDATE(), GETDATE(), 96555444, 1, 1, 1, 'DEMO', 25000, 25000, 4750, 29750, 29750, 'N')
INSERT INTO venEncabezado (grudoc, coddoc, codsii, numinv, fecdoc, fecven, rutcte, unineg, item, login, subtotal, neto, iva, total, flgimp, estado_sii, tip_con, doc_con)
VALUES (50, 1, 52, 2001, GETDATE(), GETDATE(), 77111222, 1, 1, 'DEMO', 100000, 100000, 19000, 119000, 'S', 3, 1, 1001)
INSERT INTO venEncabezado (grudoc, coddoc, codsii, numinv, fecdoc, fecven, rutcte, unineg, item, login, subtotal, neto, iva, total, flgimp, estado_sii)
VALUES (50, 1, 52, 2002, GETDATE(), GETDATE(), 96555444, 1, 1, 'DEMO', 20000, 20000, 3800, 23800, 'S', 2)
INSERT INTO venEncabezado (grudoc, coddoc, codsii, numinv, fecdoc, fecven, rutcte, unineg, item, login, flgimp, estado_sii, indtraslado)
VALUES (50, 1, 52, 2003, GETDATE(), GETDATE(), 77111222, 1, 1, 'DEMO', 'S', 3, 5)
GO
-- Document lines: codbus names the article, nomart is the text printed on the line, codana its sales analysis (conAnalisis),
-- codcen its business unit (conUnidadNegocio).
CREATE TABLE venDetalle (
    grudoc int NOT NULL,
    coddoc int NOT NULL,
    numinv bigint NOT NULL,
    numlin int NOT NULL,
    codbus varchar(30) NOT NULL,
    nomart varchar(200) NOT NULL,
    codbod int NOT NULL DEFAULT 1,
    cantidad decimal(18,4) NOT NULL DEFAULT 0,
    preuni decimal(18,4) NOT NULL DEFAULT 0,
    pretot decimal(18,2) NOT NULL DEFAULT 0,
    costo decimal(18,4) NOT NULL DEFAULT 0,
    np bigint NOT NULL DEFAULT 0,
    codfam varchar(10) NOT NULL DEFAULT '',
    codsub varchar(10) NOT NULL DEFAULT '',
    glolin varchar(200) NOT NULL DEFAULT '',
    descuento decimal(18,2) NOT NULL DEFAULT 0,
    porcadicional decimal(18,2) NOT NULL DEFAULT 0,
    adicional decimal(18,2) NOT NULL DEFAULT 0,
    tip_impadi int NOT NULL DEFAULT 0,
    exento int NOT NULL DEFAULT 0,
    codana int NOT NULL DEFAULT 0,
    codcen int NOT NULL DEFAULT 0,
    PRIMARY KEY (grudoc, coddoc, numinv, numlin)
)
INSERT INTO venDetalle (grudoc, coddoc, numinv, numlin, codbus, nomart, cantidad, preuni, pretot, costo, codcen) VALUES (10, 1, 1001, 1, '0101001', 'MARTILLO CARPINTERO 16 OZ', 8, 10000, 80000, 6000, 1)
INSERT INTO venDetalle (grudoc, coddoc, numinv, numlin, codbus, nomart, cantidad, preuni, pretot, costo, codcen) VALUES (10, 1, 1001, 2, '0101002', 'DESTORNILLADOR PALETA 6 MM', 8, 2500, 20000, 1200, 1)
INSERT INTO venDetalle (grudoc, coddoc, numinv, numlin, codbus, nomart, cantidad, preuni, pretot, costo, codcen) VALUES (10, 2, 501, 1, '0101001', 'MARTILLO CARPINTERO 16 OZ', 5, 10000, 50000, 6000, 2)
INSERT INTO venDetalle (grudoc, coddoc, numinv, numlin, codbus, nomart, cantidad, preuni, pretot, costo, codcen) VALUES (10, 1, 1002, 1, '0101002', 'DESTORNILLADOR PALETA 6 MM', 10, 2500, 25000, 1200, 1)
INSERT INTO venDetalle (grudoc, coddoc, numinv, numlin, codbus, nomart, cantidad, preuni, pretot, costo) VALUES (50, 1, 2001, 1, '0101001', 'MARTILLO CARPINTERO 16 OZ', 8, 10000, 80000, 6000)
INSERT INTO venDetalle (grudoc, coddoc, numinv, numlin, codbus, nomart, cantidad, preuni, pretot, costo) VALUES (50, 1, 2001, 2, '0101002', 'DESTORNILLADOR PALETA 6 MM', 8, 2500, 20000, 1200)
INSERT INTO venDetalle (grudoc, coddoc, numinv, numlin, codbus, nomart, cantidad, preuni, pretot, costo) VALUES (50, 1, 2002, 1, '0101002', 'DESTORNILLADOR PALETA 6 MM', 8, 2500, 20000, 1200)
INSERT INTO venDetalle (grudoc, coddoc, numinv, numlin, codbus, nomart, cantidad, preuni, pretot, costo) VALUES (50, 1, 2003, 1, '0101001', 'MARTILLO CARPINTERO 16 OZ', 2, 0, 0, 6000)
GO
-- Documentos Emitidos (@flgimp 'S') / por Emitir ('N') of one group (ClsEncabezado.Lista_DocumentoS).
-- 0 or '' (or '*' for the user, -1 for contab and origen) means any; contab 0 = not yet in an accounting
-- voucher, 1 = in one; @muestraCompra 0 leaves out purchase invoices (codsii 46).
CREATE PROCEDURE sp_venListadoDocumentos @grudoc int, @coddoc int, @fecini datetime, @fecfin datetime, @rut int,
    @flgimp varchar(1), @codloc int, @contab int, @puntoventa int, @codpag int, @login_id varchar(100),
    @login varchar(100), @vendedor int, @cajero int, @unineg varchar(20), @numdoc varchar(20), @origen int, @muestraCompra int
AS
SELECT e.grudoc, e.coddoc, v.nomdoc, e.codsii, s.alias_doc, e.numinv, e.numinv AS numinvini, e.numinvfin, e.numinv AS orden,
    e.fecdoc, e.fecven, CONVERT(varchar, e.rutcte) + '-' + c.digcte AS RutCliente, c.nomcte, e.comprobante, e.unineg,
    (SELECT COUNT(*) FROM venDetalle d WHERE d.grudoc = e.grudoc AND d.coddoc = e.coddoc AND d.numinv = e.numinv) AS Total_Lineas,
    e.subtotal, e.descuentos, e.exento, e.neto, e.iva, e.totimpadi, e.total AS Total, e.estado, e.estado_sii, e.estado_com,
    e.url, e.origen, e.login
FROM venEncabezado e
    LEFT JOIN conCtacte c ON c.rutcte = e.rutcte
    LEFT JOIN venDocumentosSii s ON s.codsii = e.codsii
    LEFT JOIN VenDocumentos v ON v.grudoc = e.grudoc AND v.coddoc = e.coddoc
WHERE e.grudoc = @grudoc
    AND (@coddoc = 0 OR e.coddoc = @coddoc)
    AND CONVERT(date, e.fecdoc) BETWEEN CONVERT(date, @fecini) AND CONVERT(date, @fecfin)
    AND (@rut = 0 OR e.rutcte = @rut)
    AND e.flgimp = @flgimp
    AND (@codloc = 0 OR e.codloc = @codloc)
    AND (@contab = -1 OR (@contab = 0 AND e.comprobante = 0) OR (@contab = 1 AND e.comprobante <> 0))
    AND (@puntoventa = 0 OR e.puntoventa = @puntoventa)
    AND (@codpag = 0 OR e.codpag = @codpag)
    AND (@login = '*' OR @login = '' OR e.login = @login)
    AND (@vendedor = 0 OR e.codven = @vendedor)
    AND (@cajero = 0 OR e.cajero = @cajero)
    AND (@unineg IN ('', '0') OR e.unineg = @unineg)
    AND (@numdoc IN ('', '0') OR e.numinv = @numdoc)
    AND (@origen = -1 OR e.origen = @origen)
    AND (@muestraCompra = 1 OR e.codsii <> 46)
ORDER BY e.fecdoc, e.numinv
GO
-- Guías Emitidas (@filtro 1), Pendientes (2: not billed yet) and Facturadas (3: billed, docref = the
-- invoice); @solotraslado 1 = transfers only, 2 = sales only (ClsEncabezado.Lista_Guias).
CREATE PROCEDURE sp_venListadoGuias @grudoc int, @coddoc int, @fecini datetime, @fecfin datetime, @rut int,
    @filtro int, @codloc int, @solotraslado int, @numguia bigint
AS
SELECT e.grudoc, e.coddoc, e.codsii, v.nomdoc, e.numinv, e.doc_con AS docref, e.fecdoc, e.fecven,
    CONVERT(varchar, e.rutcte) + '-' + c.digcte AS RutCliente, c.nomcte,
    (SELECT COUNT(*) FROM venDetalle d WHERE d.grudoc = e.grudoc AND d.coddoc = e.coddoc AND d.numinv = e.numinv) AS Total_Lineas,
    e.subtotal, e.descuentos, e.exento, e.neto, e.iva, e.totimpadi, e.total AS Total, e.estado, e.estado_sii, e.url
FROM venEncabezado e
    LEFT JOIN conCtacte c ON c.rutcte = e.rutcte
    LEFT JOIN VenDocumentos v ON v.grudoc = e.grudoc AND v.coddoc = e.coddoc
WHERE e.grudoc = @grudoc
    AND (@coddoc = 0 OR e.coddoc = @coddoc)
    AND CONVERT(date, e.fecdoc) BETWEEN CONVERT(date, @fecini) AND CONVERT(date, @fecfin)
    AND (@rut = 0 OR e.rutcte = @rut)
    AND (@filtro = 1 OR (@filtro = 2 AND e.doc_con = 0 AND e.estado <> 9) OR (@filtro = 3 AND e.doc_con <> 0))
    AND (@codloc = 0 OR e.codloc = @codloc)
    AND (@solotraslado = 0 OR (@solotraslado = 1 AND e.indtraslado <> 1) OR (@solotraslado = 2 AND e.indtraslado = 1))
    AND (@numguia = 0 OR e.numinv = @numguia)
ORDER BY e.fecdoc, e.numinv
GO
-- Guías Detalladas: one row per guide line (ClsEncabezado.Lista_Guias_Detallada).
CREATE PROCEDURE sp_venListadoGuiasDetallada @grudoc int, @coddoc int, @fecini datetime, @fecfin datetime, @rut int,
    @filtro int, @codloc int, @solotraslado int, @numguia bigint, @unineg int, @item int
AS
SELECT e.grudoc, e.coddoc, v.nomdoc, e.numinv, e.fecdoc, CONVERT(varchar, e.rutcte) + '-' + c.digcte AS rutcliente, c.nomcte,
    u.descripcion AS uniDesc, i.descripcion AS itemDesc, d.numlin, d.codbus, a.codalt, d.nomart, d.cantidad, d.preuni,
    d.pretot, e.estado
FROM venEncabezado e
    INNER JOIN venDetalle d ON d.grudoc = e.grudoc AND d.coddoc = e.coddoc AND d.numinv = e.numinv
    LEFT JOIN conCtacte c ON c.rutcte = e.rutcte
    LEFT JOIN VenDocumentos v ON v.grudoc = e.grudoc AND v.coddoc = e.coddoc
    LEFT JOIN conUnidadNegocio u ON u.idUniNeg = e.unineg
    LEFT JOIN conitem i ON i.codigo = e.item
    LEFT JOIN InvArticulos a ON a.codbus = d.codbus
WHERE e.grudoc = @grudoc
    AND (@coddoc = 0 OR e.coddoc = @coddoc)
    AND CONVERT(date, e.fecdoc) BETWEEN CONVERT(date, @fecini) AND CONVERT(date, @fecfin)
    AND (@rut = 0 OR e.rutcte = @rut)
    AND (@filtro = 1 OR (@filtro = 2 AND e.doc_con = 0 AND e.estado <> 9) OR (@filtro = 3 AND e.doc_con <> 0))
    AND (@codloc = 0 OR e.codloc = @codloc)
    AND (@solotraslado = 0 OR (@solotraslado = 1 AND e.indtraslado <> 1) OR (@solotraslado = 2 AND e.indtraslado = 1))
    AND (@numguia = 0 OR e.numinv = @numguia)
    AND (@unineg = 0 OR e.unineg = @unineg)
    AND (@item = 0 OR e.item = @item)
ORDER BY e.fecdoc, e.numinv, d.numlin
GO
-- Doctos Detallados: one row per document line with its article, family, warehouse and margin
-- (ClsEncabezado.Lista_Documentos_Detallados); preuniBruto adds the VAT rate of VenParametros.
CREATE PROCEDURE sp_venListadoDocumentosDetallados @grudoc int, @codsii int, @fecini datetime, @fecfin datetime,
    @rut int, @codloc int, @numdoc bigint, @unineg int, @item int
AS
SELECT e.grudoc, e.coddoc, e.codsii, s.alias_doc, s.Desdocsii, e.numinv, YEAR(e.fecdoc) AS periodo, MONTH(e.fecdoc) AS mes,
    e.fecdoc, d.numlin, CONVERT(varchar, e.rutcte) + '-' + c.digcte AS rutcliente, c.nomcte, u.descripcion AS uniDesc,
    i.descripcion AS itemDesc, a.codfam, f.nomfam, a.codsub, sf.nomsub, a.codart, d.codbus, a.codalt, d.nomart,
    d.codbod, b.nombod, d.cantidad, d.preuni,
    CASE WHEN e.iva = 0 THEN d.preuni ELSE d.preuni * (100 + (SELECT TOP 1 moniva FROM VenParametros)) / 100 END AS preuniBruto,
    d.pretot, d.costo, d.pretot - d.costo * d.cantidad AS margenPesos,
    CASE WHEN d.pretot = 0 THEN NULL ELSE (d.pretot - d.costo * d.cantidad) * 100 / d.pretot END AS margenPorc,
    a.stogen AS stockGral, d.np, e.estado
FROM venEncabezado e
    INNER JOIN venDetalle d ON d.grudoc = e.grudoc AND d.coddoc = e.coddoc AND d.numinv = e.numinv
    LEFT JOIN conCtacte c ON c.rutcte = e.rutcte
    LEFT JOIN venDocumentosSii s ON s.codsii = e.codsii
    LEFT JOIN conUnidadNegocio u ON u.idUniNeg = e.unineg
    LEFT JOIN conitem i ON i.codigo = e.item
    LEFT JOIN InvArticulos a ON a.codbus = d.codbus
    LEFT JOIN InvFamilia f ON f.codfam = a.codfam
    LEFT JOIN InvSubFamilia sf ON sf.codfam = a.codfam AND sf.codsub = a.codsub
    LEFT JOIN InvBodega b ON b.codbod = d.codbod
WHERE e.grudoc = @grudoc
    AND (@codsii = 0 OR e.codsii = @codsii)
    AND CONVERT(date, e.fecdoc) BETWEEN CONVERT(date, @fecini) AND CONVERT(date, @fecfin)
    AND (@rut = 0 OR e.rutcte = @rut)
    AND (@codloc = 0 OR e.codloc = @codloc)
    AND (@numdoc = 0 OR e.numinv = @numdoc)
    AND (@unineg = 0 OR e.unineg = @unineg)
    AND (@item = 0 OR e.item = @item)
ORDER BY e.fecdoc, e.numinv, d.numlin
GO
-- Facturas Pagadas: issued invoices with part or all of their total paid (ClsEncabezado.Lista_FacturasPagadas);
-- @condicion 1 = cash terms only, 2 = credit terms only, any other value all.
CREATE PROCEDURE sp_venListadoFacturasPagadas @rut int, @tipodoc int, @codpag int, @fecini datetime, @fecfin datetime,
    @condicion int
AS
SELECT CONVERT(varchar, e.rutcte) + '-' + c.digcte AS RutCliente, c.nomcte, e.codsii, s.alias_doc, e.numinv, e.fecdoc,
    e.fecven, e.total, e.total - e.saldodocumento AS montoPagado, e.saldodocumento AS saldo,
    CASE WHEN e.saldodocumento = 0 THEN 'PAGADA' ELSE 'PAGO PARCIAL' END AS estado, e.grudoc, e.coddoc, e.origen,
    e.comprobante AS codcen
FROM venEncabezado e
    INNER JOIN venCondicionPago p ON p.codpag = e.codpag
    LEFT JOIN conCtacte c ON c.rutcte = e.rutcte
    LEFT JOIN venDocumentosSii s ON s.codsii = e.codsii
WHERE e.grudoc = 10 AND e.codsii IN (33, 34) AND e.flgimp = 'S' AND e.estado <> 9
    AND e.total - e.saldodocumento > 0
    AND (@rut = 0 OR e.rutcte = @rut)
    AND (@tipodoc = 0 OR e.codsii = @tipodoc)
    AND (@codpag = 0 OR e.codpag = @codpag)
    AND CONVERT(date, e.fecdoc) BETWEEN CONVERT(date, @fecini) AND CONVERT(date, @fecfin)
    AND (@condicion NOT IN (1, 2) OR (@condicion = 1 AND p.candia = 0) OR (@condicion = 2 AND p.candia > 0))
ORDER BY e.fecdoc, e.numinv
GO
-- Cesión (factoring) of issued invoices: the assignments sent for company @rut are in
-- facturas.dbo.xmlcesion_<rut> (the AEC files the grid downloads). Sin cesión = never assigned,
-- con cesión = assigned, todas = both. @rutdeudor, @codsii and @numdoc 0 = any.
CREATE PROCEDURE sp_venListarFacturasSinCesion @rut varchar(20), @fecini datetime, @fecfin datetime, @rutdeudor int,
    @codsii int, @numdoc bigint
AS
EXEC('SELECT 0 AS seleccion, e.codsii, s.alias_doc AS tipo, e.numinv, p.nompag AS formapago, e.fecdoc AS fechaemision,
    e.fecven AS vencimiento, NULL AS aecfechaingreso, NULL AS fechatransferencia, '''' AS cesionario, c.nomcte AS deudor,
    e.iva, e.neto, e.total, e.estado_sii AS estadosii, 0 AS estadocesion
FROM venEncabezado e
    LEFT JOIN conCtacte c ON c.rutcte = e.rutcte
    LEFT JOIN venDocumentosSii s ON s.codsii = e.codsii
    LEFT JOIN venCondicionPago p ON p.codpag = e.codpag
WHERE e.grudoc = 10 AND e.flgimp = ''S'' AND e.codsii IN (33, 34)
    AND e.fecdoc BETWEEN ''' + CONVERT(varchar, @fecini, 120) + ''' AND ''' + CONVERT(varchar, @fecfin, 120) + '''
    AND (' + CONVERT(varchar, @rutdeudor) + ' = 0 OR e.rutcte = ' + CONVERT(varchar, @rutdeudor) + ')
    AND (' + CONVERT(varchar, @codsii) + ' = 0 OR e.codsii = ' + CONVERT(varchar, @codsii) + ')
    AND (' + CONVERT(varchar, @numdoc) + ' = 0 OR e.numinv = ' + CONVERT(varchar, @numdoc) + ')
    AND NOT EXISTS (SELECT 1 FROM facturas.dbo.xmlcesion_' + @rut + ' x WHERE x.tipo_sii = e.codsii AND x.numdoc = e.numinv)
ORDER BY e.fecdoc, e.numinv')
GO
CREATE PROCEDURE sp_venListarFacturasConCesion @rut varchar(20), @fecini datetime, @fecfin datetime, @rutdeudor int,
    @codsii int, @numdoc bigint
AS
EXEC('SELECT 0 AS seleccion, e.codsii, s.alias_doc AS tipo, e.numinv, p.nompag AS formapago, e.fecdoc AS fechaemision,
    e.fecven AS vencimiento, x.fecha_ingreso AS aecfechaingreso, x.fecha_transferencia AS fechatransferencia,
    x.cesionario, c.nomcte AS deudor, e.iva, e.neto, e.total, x.estado_sii AS estadosii, x.estado_cesion AS estadocesion
FROM venEncabezado e
    INNER JOIN facturas.dbo.xmlcesion_' + @rut + ' x ON x.tipo_sii = e.codsii AND x.numdoc = e.numinv
    LEFT JOIN conCtacte c ON c.rutcte = e.rutcte
    LEFT JOIN venDocumentosSii s ON s.codsii = e.codsii
    LEFT JOIN venCondicionPago p ON p.codpag = e.codpag
WHERE e.grudoc = 10 AND e.flgimp = ''S''
    AND e.fecdoc BETWEEN ''' + CONVERT(varchar, @fecini, 120) + ''' AND ''' + CONVERT(varchar, @fecfin, 120) + '''
    AND (' + CONVERT(varchar, @rutdeudor) + ' = 0 OR e.rutcte = ' + CONVERT(varchar, @rutdeudor) + ')
    AND (' + CONVERT(varchar, @codsii) + ' = 0 OR e.codsii = ' + CONVERT(varchar, @codsii) + ')
    AND (' + CONVERT(varchar, @numdoc) + ' = 0 OR e.numinv = ' + CONVERT(varchar, @numdoc) + ')
ORDER BY e.fecdoc, e.numinv')
GO
CREATE PROCEDURE sp_venListarFacturasTodas @rut varchar(20), @fecini datetime, @fecfin datetime, @rutdeudor int,
    @codsii int, @numdoc bigint
AS
EXEC('SELECT 0 AS seleccion, e.codsii, s.alias_doc AS tipo, e.numinv, p.nompag AS formapago, e.fecdoc AS fechaemision,
    e.fecven AS vencimiento, x.fecha_ingreso AS aecfechaingreso, x.fecha_transferencia AS fechatransferencia,
    ISNULL(x.cesionario, '''') AS cesionario, c.nomcte AS deudor, e.iva, e.neto, e.total,
    ISNULL(x.estado_sii, e.estado_sii) AS estadosii, ISNULL(x.estado_cesion, 0) AS estadocesion
FROM venEncabezado e
    LEFT JOIN facturas.dbo.xmlcesion_' + @rut + ' x ON x.tipo_sii = e.codsii AND x.numdoc = e.numinv
    LEFT JOIN conCtacte c ON c.rutcte = e.rutcte
    LEFT JOIN venDocumentosSii s ON s.codsii = e.codsii
    LEFT JOIN venCondicionPago p ON p.codpag = e.codpag
WHERE e.grudoc = 10 AND e.flgimp = ''S'' AND e.codsii IN (33, 34)
    AND e.fecdoc BETWEEN ''' + CONVERT(varchar, @fecini, 120) + ''' AND ''' + CONVERT(varchar, @fecfin, 120) + '''
    AND (' + CONVERT(varchar, @rutdeudor) + ' = 0 OR e.rutcte = ' + CONVERT(varchar, @rutdeudor) + ')
    AND (' + CONVERT(varchar, @codsii) + ' = 0 OR e.codsii = ' + CONVERT(varchar, @codsii) + ')
    AND (' + CONVERT(varchar, @numdoc) + ' = 0 OR e.numinv = ' + CONVERT(varchar, @numdoc) + ')
ORDER BY e.fecdoc, e.numinv')
GO
-- The central invoicing database (production): documents received from suppliers, as the SII's
-- registry gives them (estado_sii 15 = acknowledged, motivo_sii says how; 16 = waiting), and the
-- assignments (AEC) sent, estado_cesion as AyuDteEstadoCesion reads it.
CREATE DATABASE facturas
GO
USE facturas
GO
CREATE TABLE documentos_sii (
    codsii int NOT NULL PRIMARY KEY,
    alias_doc varchar(10) NOT NULL,
    descripcion varchar(100) NOT NULL
)
INSERT INTO documentos_sii (codsii, alias_doc, descripcion) VALUES (33, 'FE', 'Factura Electrónica')
INSERT INTO documentos_sii (codsii, alias_doc, descripcion) VALUES (34, 'FEE', 'Factura Exenta Electrónica')
INSERT INTO documentos_sii (codsii, alias_doc, descripcion) VALUES (61, 'NCE', 'Nota de Crédito Electrónica')
GO
CREATE TABLE xmlcompras_76123456 (
    rut_dv varchar(12) NOT NULL,
    tipo_sii int NOT NULL,
    numdoc bigint NOT NULL,
    fecha_emision datetime NOT NULL,
    fecha_vencimiento datetime NOT NULL DEFAULT '1900-01-01',
    fecha_recepcion_sii datetime NOT NULL DEFAULT '1900-01-01',
    razon_social varchar(200) NOT NULL,
    exento decimal(18,2) NOT NULL DEFAULT 0,
    neto decimal(18,2) NOT NULL DEFAULT 0,
    impto_adic decimal(18,2) NOT NULL DEFAULT 0,
    iva decimal(18,2) NOT NULL DEFAULT 0,
    total decimal(18,2) NOT NULL DEFAULT 0,
    descuento decimal(18,2) NULL,
    recargo decimal(18,2) NULL,
    cant_item int NULL,
    estado_sii int NOT NULL DEFAULT 16,
    motivo_sii varchar(200) NOT NULL DEFAULT '',
    dte_hash varchar(100) NOT NULL DEFAULT '',
    dte_xml varbinary(max) NULL,
    dte_xml_url varchar(500) NULL,
    fecha_acuse datetime NULL,
    PRIMARY KEY (rut_dv, tipo_sii, numdoc)
)
INSERT INTO xmlcompras_76123456 (rut_dv, tipo_sii, numdoc, fecha_emision, fecha_vencimiento, fecha_recepcion_sii, razon_social, neto, iva, total, cant_item, estado_sii, motivo_sii, dte_hash)
VALUES ('96555444-0', 33, 8001, GETDATE(), DATEADD(day, 30, GETDATE()), GETDATE(), 'Distribuidora Sur S.A.', 200000, 38000, 238000, 3, 15, 'Acepta Contenido del Documento', 'a1b2c3')
INSERT INTO xmlcompras_76123456 (rut_dv, tipo_sii, numdoc, fecha_emision, fecha_recepcion_sii, razon_social, exento, total, cant_item, estado_sii, dte_hash)
VALUES ('77111222-6', 34, 310, GETDATE(), GETDATE(), 'Ferreteria Los Andes Ltda', 45000, 45000, 1, 16, 'd4e5f6')
GO
-- The company's issued DTEs with the state the SII gave each (written by the SII's tracking and by 023 ElraRa for
-- an offline DTE): what sp_venActualizarEstadosVenDte copies and what the documents grid's XML button reads.
CREATE TABLE xmlventas_76123456 (
    tipo_sii int NOT NULL,
    numdoc bigint NOT NULL,
    estado_sii int NOT NULL,
    dte_xml varbinary(max) NULL,
    dte_xml_url varchar(500) NULL,
    trackid varchar(50) NULL,
    dte_hash varchar(100) NULL,
    correo_com varchar(200) NULL,
    fecha_emision datetime NULL,
    nombre_formato_impresion varchar(100) NULL,
    PRIMARY KEY (tipo_sii, numdoc)
)
GO
CREATE TABLE xmlcesion_76123456 (
    tipo_sii int NOT NULL,
    numdoc bigint NOT NULL,
    fecha_ingreso datetime NOT NULL,
    fecha_transferencia datetime NULL,
    cesionario varchar(200) NOT NULL,
    estado_sii int NOT NULL DEFAULT 0,
    estado_cesion int NOT NULL DEFAULT 0,
    aec_xml varbinary(max) NULL,
    PRIMARY KEY (tipo_sii, numdoc)
)
INSERT INTO xmlcesion_76123456 (tipo_sii, numdoc, fecha_ingreso, fecha_transferencia, cesionario, estado_sii, estado_cesion)
VALUES (34, 501, GETDATE(), GETDATE(), 'FACTORING DEMO S.A.', 3, 1)
GO
-- The certification invoicing database (facturasCert, where the demo's DTE grids run): the document
-- types for the received-documents join, and the daily sales summaries (RCOF) sent to the SII.
CREATE DATABASE facturasCert
GO
USE facturasCert
GO
CREATE TABLE documentos_sii (
    codsii int NOT NULL PRIMARY KEY,
    alias_doc varchar(10) NOT NULL,
    descripcion varchar(100) NOT NULL
)
INSERT INTO documentos_sii (codsii, alias_doc, descripcion) VALUES (33, 'FE', 'Factura Electrónica')
INSERT INTO documentos_sii (codsii, alias_doc, descripcion) VALUES (34, 'FEE', 'Factura Exenta Electrónica')
INSERT INTO documentos_sii (codsii, alias_doc, descripcion) VALUES (61, 'NCE', 'Nota de Crédito Electrónica')
GO
-- The received documents' states that the acceptance and claim (FrmMenuPrincipal.AcuseDteActualizar.vb ActualizarAcuseAsync,
-- on ConexionFacturaGlobal) record here too.
CREATE TABLE xmlcompras_76123456 (
    rut_dv varchar(12) NOT NULL,
    tipo_sii int NOT NULL,
    numdoc bigint NOT NULL,
    estado_sii int NOT NULL DEFAULT 16,
    motivo_sii varchar(200) NOT NULL DEFAULT '',
    fecha_acuse datetime NULL,
    PRIMARY KEY (rut_dv, tipo_sii, numdoc)
)
INSERT INTO xmlcompras_76123456 (rut_dv, tipo_sii, numdoc, estado_sii, motivo_sii)
SELECT rut_dv, tipo_sii, numdoc, estado_sii, motivo_sii FROM facturas.dbo.xmlcompras_76123456
GO
-- One row per RCOF sent: fecha_contable is the day it summarises, secuencia_envio its send number
-- that day; cantNN / totalNN the count and amount of documents of SII type NN (39 boleta, 41 boleta
-- exenta, 61 nota de crédito), total_rango39 the folio range of the boletas.
CREATE TABLE xmlrcof_76123456 (
    fecha_contable datetime NOT NULL,
    secuencia_envio int NOT NULL,
    fecha_creacion datetime NOT NULL,
    estado_sii int NOT NULL DEFAULT 0,
    desc_sii varchar(200) NOT NULL DEFAULT '',
    trackid varchar(30) NOT NULL DEFAULT '',
    cant39 int NOT NULL DEFAULT 0,
    total_rango39 varchar(100) NOT NULL DEFAULT '',
    total39 decimal(18,2) NOT NULL DEFAULT 0,
    cant41 int NOT NULL DEFAULT 0,
    total41 decimal(18,2) NOT NULL DEFAULT 0,
    cant61 int NOT NULL DEFAULT 0,
    total61 decimal(18,2) NOT NULL DEFAULT 0,
    rcof_xml varbinary(max) NULL,
    PRIMARY KEY (fecha_contable, secuencia_envio)
)
INSERT INTO xmlrcof_76123456 (fecha_contable, secuencia_envio, fecha_creacion, estado_sii, desc_sii, trackid, cant39, total_rango39, total39, cant61, total61)
VALUES (CONVERT(date, GETDATE()), 1, GETDATE(), 2, 'RECHAZADO', '1000001', 12, '1 - 12', 84000, 1, 5000)
INSERT INTO xmlrcof_76123456 (fecha_contable, secuencia_envio, fecha_creacion, estado_sii, desc_sii, trackid, cant39, total_rango39, total39, cant61, total61)
VALUES (CONVERT(date, GETDATE()), 2, GETDATE(), 1, 'ACEPTADO', '1000002', 12, '1 - 12', 84000, 1, 5000)
INSERT INTO xmlrcof_76123456 (fecha_contable, secuencia_envio, fecha_creacion, estado_sii, desc_sii, trackid, cant39, total_rango39, total39, cant41, total41)
VALUES (CONVERT(date, DATEADD(day, -1, GETDATE())), 1, DATEADD(day, -1, GETDATE()), 1, 'ACEPTADO', '999999', 20, '1 - 20', 150000, 2, 7000)
GO
-- The RCOF sent between @fecini and @fecfin from table @tabla ('xmlrcof_<rut>'); @estado is the state
-- combo's position + 1: 1 = all, any other value the RCOF whose estado_sii is @estado - 1.
CREATE PROCEDURE spListarRcof @fecini datetime, @fecfin datetime, @estado int, @tabla varchar(100)
AS
EXEC('SELECT estado_sii AS estadosii, fecha_contable AS fechacontable, secuencia_envio AS secuencia,
    fecha_creacion AS [fechacreación], cant39, total_rango39 AS totalrango39, cant41, cant61, trackid,
    desc_sii AS descsii, total39, total41, total61
FROM ' + @tabla + '
WHERE fecha_contable BETWEEN ''' + CONVERT(varchar, @fecini, 120) + ''' AND ''' + CONVERT(varchar, @fecfin, 120) + '''
    AND (' + CONVERT(varchar, @estado) + ' = 1 OR estado_sii = ' + CONVERT(varchar, @estado) + ' - 1)
ORDER BY fecha_contable, secuencia_envio')
GO
-- The same, keeping of each day only its last send.
CREATE PROCEDURE spListarRcofConSecuenciaMasAlta @fecini datetime, @fecfin datetime, @estado int, @tabla varchar(100)
AS
EXEC('SELECT estado_sii AS estadosii, fecha_contable AS fechacontable, secuencia_envio AS secuencia,
    fecha_creacion AS [fechacreación], cant39, total_rango39 AS totalrango39, cant41, cant61, trackid,
    desc_sii AS descsii, total39, total41, total61
FROM ' + @tabla + ' r
WHERE fecha_contable BETWEEN ''' + CONVERT(varchar, @fecini, 120) + ''' AND ''' + CONVERT(varchar, @fecfin, 120) + '''
    AND (' + CONVERT(varchar, @estado) + ' = 1 OR estado_sii = ' + CONVERT(varchar, @estado) + ' - 1)
    AND secuencia_envio = (SELECT MAX(m.secuencia_envio) FROM ' + @tabla + ' m WHERE m.fecha_contable = r.fecha_contable)
ORDER BY fecha_contable')
GO
