-- Point of sale grids of the main window (demo company 76123456): documents of the point of sale
-- (BtnItemPosListadoDoc), cash openings and closings (BtnItemPosCierres), payments by cash closing
-- (btnMovimientoFormasDePago), parking tickets (btnGrillaEstacionamiento) and the article list
-- (BtnListarArticulos), with the filter combos they load. A few demo rows each, dated the day the
-- database is built (GETDATE()), because the grids open filtered to today.
USE Prixus_76123456
GO
-- Profile 0: Usuarios.Leer_Perfil_Simple and Leer_CRM read the profile by number, and a profile
-- code that is not a number, or none, is read as 0. nivel 1 = sees every user of the company.
IF NOT EXISTS (SELECT 1 FROM venPerfiles WHERE Codigo = '0')
    INSERT INTO venPerfiles (Codigo, Nombre, nivel, maestro) VALUES ('0', 'ADMINISTRADOR', 1, 1)
GO
-- Profiles below a profile (users' filter of level 2).
CREATE TABLE venPerfilesHijos (
    CodigoPer varchar(20) NOT NULL,
    CodperHijo varchar(20) NOT NULL,
    PRIMARY KEY (CodigoPer, CodperHijo)
)
GO
CREATE TABLE venVendedores (
    codven int NOT NULL PRIMARY KEY,
    nomven varchar(100) NOT NULL,
    codloc int NULL,
    cajero int NOT NULL DEFAULT 0,
    deshabilitado int NOT NULL DEFAULT 0,
    comision varchar(20) NOT NULL DEFAULT '0',
    cargo varchar(50) NULL,
    fono1 varchar(30) NULL,
    fono2 varchar(30) NULL,
    celu varchar(30) NULL,
    fax varchar(30) NULL,
    email varchar(100) NULL,
    supervisor int NOT NULL DEFAULT 0
)
INSERT INTO venVendedores (codven, nomven, codloc, cajero) VALUES (1, 'ANA ROJAS', 1, 1)
INSERT INTO venVendedores (codven, nomven, codloc, cajero) VALUES (2, 'PEDRO SOTO', 1, 0)
GO
CREATE TABLE cobFormasPago (
    codpag int NOT NULL PRIMARY KEY,
    nompag varchar(100) NOT NULL,
    tippag varchar(10) NULL,
    tipo int NOT NULL DEFAULT 0,
    ctacontable varchar(50) NULL,
    activo int NOT NULL DEFAULT 1,
    notaCredito int NOT NULL DEFAULT 0,
    loging varchar(100) NULL,
    fecing datetime NULL,
    logmod varchar(100) NULL,
    fecmod datetime NULL
)
INSERT INTO cobFormasPago (codpag, nompag, tippag) VALUES (1, 'EFECTIVO', 'E')
INSERT INTO cobFormasPago (codpag, nompag, tippag) VALUES (2, 'TARJETA DEBITO', 'T')
GO
-- The boleta of the point of sale (group 10; venDocumentosSii 39 has marcapvt = 1).
IF NOT EXISTS (SELECT 1 FROM VenDocumentos WHERE grudoc = 10 AND coddoc = 4)
    INSERT INTO VenDocumentos (grudoc, coddoc, nomdoc, codsii) VALUES (10, 4, 'BOLETA ELECTRONICA', 39)
GO
-- Documents entered at the point of sale (puntoventa 1, origen 2), dated the day the database is
-- built, as the list opens on today.
IF NOT EXISTS (SELECT 1 FROM venEncabezado WHERE grudoc = 10 AND numinv IN (3001, 3002, 1003))
BEGIN
    INSERT INTO venEncabezado (grudoc, coddoc, codsii, numinv, numinvfin, fecdoc, fecven, rutcte, codpag, unineg, item, login, codven, cajero, puntoventa,
        subtotal, neto, iva, total, total_lineas, flgimp, origen)
    VALUES (10, 4, 39, 3001, 3001, GETDATE(), GETDATE(), 66666666, 1, 1, 1, 'DEMO', 1, 1, 1, 11900, 10000, 1900, 11900, 2, 'S', 2)
    INSERT INTO venEncabezado (grudoc, coddoc, codsii, numinv, numinvfin, fecdoc, fecven, rutcte, codpag, unineg, item, login, codven, cajero, puntoventa,
        subtotal, neto, iva, total, total_lineas, flgimp, origen, multiPago)
    VALUES (10, 4, 39, 3002, 3002, GETDATE(), GETDATE(), 66666666, 2, 1, 1, 'DEMO', 1, 1, 1, 5950, 5000, 950, 5950, 1, 'S', 2, 1)
    INSERT INTO venEncabezado (grudoc, coddoc, codsii, numinv, numinvfin, fecdoc, fecven, rutcte, codpag, unineg, item, login, codven, cajero, puntoventa,
        subtotal, neto, iva, total, total_lineas, flgimp, origen)
    VALUES (10, 1, 33, 1003, 1003, GETDATE(), DATEADD(day, 30, GETDATE()), 77111222, 1, 1, 1, 'DEMO', 2, 1, 1, 23800, 20000, 3800, 23800, 1, 'S', 2)
END
GO
-- Documents of the point of sale (ClsEncabezado.Lista_DocumentosPV) between two dates, with the
-- filters of the list: 0, '' and '*' mean all, -1 for contab and origen; @flgimp '' = printed or
-- not; @muestraCompra 0 leaves out purchase invoices (codsii 46).
CREATE PROCEDURE sp_venListadoDocumentosPV @grudoc int, @coddoc int, @fecini datetime, @fecfin datetime, @rut int,
    @flgimp varchar(1), @codloc int, @contab int, @puntoventa int, @codpag int, @login_id varchar(100),
    @login varchar(100), @vendedor int, @cajero int, @unineg int, @numdoc varchar(20), @origen int, @muestraCompra int
AS
SELECT e.grudoc, e.coddoc, d.nomdoc, e.codsii, s.alias_doc, e.numinv, e.numinv AS numinvini, e.numinvfin, e.fecdoc, e.fecven,
    CONVERT(varchar, e.rutcte) + '-' + ISNULL(c.digcte, '') AS RutCliente, ISNULL(c.nomcte, '') AS nomcte, e.flgimp,
    e.total_lineas AS Total_Lineas, e.subtotal, e.descuentos, e.exento, e.neto, e.iva, e.totimpadi, e.redondeo, e.total AS Total,
    u.descripcion AS unineg, p.nompag AS operacion, e.multiPago, e.estado, e.estado_sii, e.url, e.origen, e.login
FROM venEncabezado AS e
    INNER JOIN VenDocumentos AS d ON d.grudoc = e.grudoc AND d.coddoc = e.coddoc
    LEFT JOIN venDocumentosSii AS s ON s.codsii = e.codsii
    LEFT JOIN conCtacte AS c ON c.rutcte = e.rutcte
    LEFT JOIN conUnidadNegocio AS u ON u.idUniNeg = e.unineg
    LEFT JOIN cobFormasPago AS p ON p.codpag = e.codpag
WHERE e.grudoc = @grudoc
    AND (@coddoc = 0 OR e.coddoc = @coddoc)
    AND CONVERT(date, e.fecdoc) BETWEEN CONVERT(date, @fecini) AND CONVERT(date, @fecfin)
    AND (@rut = 0 OR e.rutcte = @rut)
    AND (@flgimp = '' OR e.flgimp = @flgimp)
    AND (@codloc = 0 OR e.codloc = @codloc)
    AND (@contab = -1 OR (@contab = 0 AND e.comprobante = 0) OR (@contab = 1 AND e.comprobante <> 0))
    AND (@puntoventa = 0 OR e.puntoventa = @puntoventa)
    AND (@codpag = 0 OR e.codpag = @codpag)
    AND (@login = '*' OR @login = '' OR e.login = @login)
    AND (@vendedor = 0 OR e.codven = @vendedor)
    AND (@cajero = 0 OR e.cajero = @cajero)
    AND (@unineg = 0 OR e.unineg = @unineg)
    AND (@numdoc = '' OR @numdoc = '0' OR e.numinv = @numdoc)
    AND (@origen = -1 OR e.origen = @origen)
    AND (@muestraCompra = 1 OR e.codsii <> 46)
ORDER BY e.fecdoc, e.numinv
GO
-- Cash registers of each branch, and their openings (tipo 1) with the closing (estado 1 = closed).
CREATE TABLE pvtCajas (
    sucursal int NOT NULL,
    codigo int NOT NULL,
    descripcion varchar(100) NOT NULL,
    ultimaoperacion bigint NOT NULL DEFAULT 0,
    cajero int NULL,
    host varchar(100) NULL,
    cierre int NOT NULL DEFAULT 0,
    loging varchar(100) NULL,
    fecing datetime NULL,
    logmod varchar(100) NULL,
    fecmod datetime NULL,
    PRIMARY KEY (sucursal, codigo)
)
INSERT INTO pvtCajas (sucursal, codigo, descripcion, cajero) VALUES (1, 1, 'CAJA 1', 1)
INSERT INTO pvtCajas (sucursal, codigo, descripcion, cajero) VALUES (1, 2, 'CAJA 2', 0)
GO
CREATE TABLE pvtMovCajaEnc (
    correlativo bigint IDENTITY(1,1) PRIMARY KEY,
    tipo int NOT NULL DEFAULT 1,
    tipomovimiento int NOT NULL DEFAULT 0,
    caja int NOT NULL,
    sucursal int NOT NULL,
    cajero int NOT NULL,
    cajerocierre int NULL,
    fechainicio datetime NOT NULL,
    fechacierre datetime NULL,
    montocaja decimal(18,2) NOT NULL DEFAULT 0,
    monto decimal(18,2) NOT NULL DEFAULT 0,
    totalventas decimal(18,2) NOT NULL DEFAULT 0,
    totalentradas decimal(18,2) NOT NULL DEFAULT 0,
    totalsalidas decimal(18,2) NOT NULL DEFAULT 0,
    efectivocaja decimal(18,2) NOT NULL DEFAULT 0,
    efectivo decimal(18,2) NOT NULL DEFAULT 0,
    diferencia decimal(18,2) NOT NULL DEFAULT 0,
    correlativocierre bigint NULL,
    comentario varchar(500) NULL,
    tipocomprobante int NULL,
    numerocomprobante bigint NULL,
    estado int NOT NULL DEFAULT 0,
    login_id varchar(100) NULL
)
INSERT INTO pvtMovCajaEnc (tipo, caja, sucursal, cajero, cajerocierre, fechainicio, fechacierre, monto, totalventas, totalentradas, totalsalidas, efectivocaja, efectivo, diferencia, comentario, estado, login_id, correlativocierre)
VALUES (1, 1, 1, 1, 1, GETDATE(), GETDATE(), 50000, 11900, 0, 2000, 59900, 59900, 0, 'SIN NOVEDAD', 1, 'DEMO', 1)
INSERT INTO pvtMovCajaEnc (tipo, caja, sucursal, cajero, fechainicio, monto, totalventas, efectivocaja, estado, login_id, correlativocierre)
VALUES (1, 1, 1, 1, GETDATE(), 50000, 23800, 73800, 0, 'DEMO', 2)
INSERT INTO pvtMovCajaEnc (tipo, tipomovimiento, caja, sucursal, cajero, fechainicio, monto, comentario, estado, login_id, correlativocierre)
VALUES (3, 2, 1, 1, 1, GETDATE(), 2000, 'RETIRO', 1, 'DEMO', 1)
GO
-- Openings and closings between two dates (the whole days); estado -1, caja 0, codloc 0 and
-- cajero 0 mean all.
CREATE PROCEDURE Sp_pvtListadoMovimientos @tipo int, @fecini datetime, @fecfin datetime, @estado int, @caja int, @codloc int, @cajero int
AS
SELECT m.correlativo, s.nomsuc, c.descripcion AS nomcaja, m.cajero, v.nomven AS nomcajero, m.fechainicio, m.fechacierre,
    CASE m.estado WHEN 1 THEN 'CERRADA' ELSE 'ABIERTA' END AS estado, m.monto, m.totalventas, m.totalentradas, m.totalsalidas,
    m.efectivocaja, m.efectivo, m.diferencia, m.comentario, CASE WHEN m.tipocomprobante IS NULL THEN '' ELSE 'COMPROBANTE' END AS destipocomprobante,
    m.numerocomprobante
FROM pvtMovCajaEnc AS m
    LEFT JOIN PriSucursales AS s ON s.codsuc = m.sucursal
    LEFT JOIN pvtCajas AS c ON c.sucursal = m.sucursal AND c.codigo = m.caja
    LEFT JOIN venVendedores AS v ON v.codven = m.cajero
WHERE m.tipo = 1 AND m.fechainicio >= CONVERT(date, @fecini) AND m.fechainicio < DATEADD(day, 1, CONVERT(date, @fecfin))
    AND (@estado = -1 OR m.estado = @estado) AND (@caja = 0 OR m.caja = @caja) AND (@codloc = 0 OR m.sucursal = @codloc)
    AND (@cajero = 0 OR m.cajero = @cajero)
ORDER BY m.correlativo
GO
-- Payments received at the point of sale, one row per document and payment line, with the
-- cash closing (idcierre) they belong to.
CREATE TABLE pvtPagos (
    idoperacion bigint IDENTITY(1,1) PRIMARY KEY,
    tipdoc int NOT NULL,
    numdoc bigint NOT NULL,
    rut int NOT NULL DEFAULT 0,
    linea int NOT NULL DEFAULT 1,
    tipopago int NOT NULL,
    monto decimal(18,2) NOT NULL DEFAULT 0,
    montopago decimal(18,2) NOT NULL DEFAULT 0,
    totalcancelado decimal(18,2) NOT NULL DEFAULT 0,
    vuelto decimal(18,2) NOT NULL DEFAULT 0,
    redondeo decimal(18,2) NOT NULL DEFAULT 0,
    sucursal int NOT NULL,
    caja int NOT NULL,
    idcierre int NOT NULL DEFAULT 0,
    tbktipopagotbk varchar(20) NULL,
    tbktipotarjeta varchar(20) NULL,
    tbk varchar(200) NULL,
    glosa varchar(200) NULL,
    loging varchar(100) NULL,
    fecing datetime NULL DEFAULT GETDATE()
)
INSERT INTO pvtPagos (tipdoc, numdoc, rut, linea, tipopago, monto, montopago, totalcancelado, sucursal, caja, idcierre, loging, fecing)
VALUES (39, 3001, 66666666, 1, 1, 11900, 11900, 11900, 1, 1, 1, 'DEMO', GETDATE())
INSERT INTO pvtPagos (tipdoc, numdoc, rut, linea, tipopago, monto, montopago, totalcancelado, sucursal, caja, idcierre, loging, fecing)
VALUES (39, 3002, 66666666, 1, 2, 5950, 5950, 5950, 1, 1, 2, 'DEMO', GETDATE())
GO
CREATE PROCEDURE sp_venCargaTiposDePagos
AS
SELECT p.idcierre, p.linea, s.nomsuc AS sucursal, c.descripcion AS caja, p.tipopago, f.nompag, p.rut, p.tipdoc, p.numdoc, p.montopago
FROM pvtPagos AS p
    LEFT JOIN PriSucursales AS s ON s.codsuc = p.sucursal
    LEFT JOIN pvtCajas AS c ON c.sucursal = p.sucursal AND c.codigo = p.caja
    LEFT JOIN cobFormasPago AS f ON f.codpag = p.tipopago
ORDER BY p.idcierre, p.tipdoc, p.numdoc, p.linea
GO
-- Parking tickets: entry, exit (NULL while the car is inside), minutes and amount charged, the
-- receipt; and the tickets closed as debt.
CREATE TABLE venEstacionamiento (
    codEstacionamiento int IDENTITY(1,1) PRIMARY KEY,
    codbar varchar(50) NOT NULL,
    patente varchar(10) NOT NULL,
    entrada datetime NOT NULL,
    usuarioEnt varchar(100) NULL,
    salida datetime NULL,
    usuarioSal varchar(100) NULL,
    lprin varchar(10) NULL,
    lprout varchar(10) NULL,
    salidaok int NOT NULL DEFAULT 0,
    tipo int NOT NULL DEFAULT 0,
    estadia int NULL,
    numBoleta bigint NULL,
    monto decimal(18,2) NULL,
    idDescuento bigint NULL,
    codDocDescuento varchar(255) NULL,
    montoDescuento decimal(18,2) NULL
)
INSERT INTO venEstacionamiento (codbar, patente, entrada, usuarioEnt, salida, usuarioSal, salidaok, estadia, numBoleta, monto)
VALUES ('000000000001', 'ABCD12', GETDATE(), 'DEMO', GETDATE(), 'DEMO', 1, 100, 3001, 2500)
INSERT INTO venEstacionamiento (codbar, patente, entrada, usuarioEnt)
VALUES ('000000000002', 'WXYZ34', GETDATE(), 'DEMO')
GO
CREATE TABLE VenEstacionamientoDeuda (
    id int IDENTITY(1,1) PRIMARY KEY,
    codEstacionamiento int NOT NULL,
    codBar varchar(50) NULL,
    patente varchar(10) NULL,
    entrada datetime NULL,
    salida datetime NULL,
    usuarioSal varchar(100) NULL,
    estadia int NULL,
    monto decimal(18,2) NULL
)
GO
-- Tickets that entered between two moments; tipo 0 all, 1 still inside, 2 closed, 3 closed as
-- debt. Plate and ticket number filter when given.
CREATE PROCEDURE sp_venEstacionamientoListar @fecini datetime, @fecfin datetime, @tipo int, @patente varchar(10), @vale varchar(20)
AS
SELECT e.codEstacionamiento AS cod, e.codbar AS codbarra, e.patente, e.entrada, e.usuarioEnt AS usuarioent, e.salida,
    e.usuarioSal AS usuariosal, e.lprin, e.lprout, e.salidaok, e.tipo, e.estadia, e.numBoleta AS numboleta, e.monto
FROM venEstacionamiento AS e
WHERE e.entrada >= @fecini AND e.entrada <= @fecfin
    AND (@tipo = 0 OR (@tipo = 1 AND e.salida IS NULL) OR (@tipo = 2 AND e.salida IS NOT NULL)
        OR (@tipo = 3 AND e.codEstacionamiento IN (SELECT codEstacionamiento FROM VenEstacionamientoDeuda)))
    AND (@patente = '' OR e.patente LIKE '%' + @patente + '%') AND (@vale = '' OR e.codbar LIKE '%' + @vale + '%')
ORDER BY e.entrada DESC
GO
-- Article characteristics, price lists (valor1 net and valorBruto1 gross price of each article),
-- and the stock of each article in each warehouse (the articles, families and warehouses are in
-- 04_Documentos.sql).
CREATE TABLE invCaracteristicas (
    codigo int NOT NULL PRIMARY KEY,
    descripcion varchar(100) NOT NULL
)
INSERT INTO invCaracteristicas (codigo, descripcion) VALUES (1, 'NACIONAL')
GO
CREATE TABLE venListaEncabezadoRango (
    codlis int NOT NULL PRIMARY KEY,
    nomlis varchar(100) NOT NULL,
    topepagoest decimal(18,2) NOT NULL DEFAULT 0,
    fecini datetime NULL,
    fecfin datetime NULL,
    activa int NOT NULL DEFAULT 1,
    tipo int NOT NULL DEFAULT 1,
    tipomargen int NOT NULL DEFAULT 0,
    loging varchar(100) NULL,
    fecing datetime NULL,
    logmod varchar(100) NULL,
    fecmod datetime NULL
)
INSERT INTO venListaEncabezadoRango (codlis, nomlis) VALUES (1, 'LISTA GENERAL')
GO
CREATE TABLE venListaDetalleRango (
    codlis int NOT NULL,
    codbus varchar(30) NOT NULL,
    rf1 decimal(18,4) NOT NULL DEFAULT 0,
    valor1 decimal(18,4) NOT NULL DEFAULT 0,
    valorBruto1 decimal(18,4) NOT NULL DEFAULT 0,
    rf2 int NOT NULL DEFAULT 0,
    valor2 decimal(18,4) NOT NULL DEFAULT 0,
    valorBruto2 decimal(18,4) NOT NULL DEFAULT 0,
    rf3 int NOT NULL DEFAULT 0,
    valor3 decimal(18,4) NOT NULL DEFAULT 0,
    valorBruto3 decimal(18,4) NOT NULL DEFAULT 0,
    rf4 int NOT NULL DEFAULT 0,
    valor4 decimal(18,4) NOT NULL DEFAULT 0,
    valorBruto4 decimal(18,4) NOT NULL DEFAULT 0,
    rf5 int NOT NULL DEFAULT 0,
    valor5 decimal(18,4) NOT NULL DEFAULT 0,
    valorBruto5 decimal(18,4) NOT NULL DEFAULT 0,
    rf6 int NOT NULL DEFAULT 0,
    valor6 decimal(18,4) NOT NULL DEFAULT 0,
    valorBruto6 decimal(18,4) NOT NULL DEFAULT 0,
    rf7 int NOT NULL DEFAULT 0,
    valor7 decimal(18,4) NOT NULL DEFAULT 0,
    valorBruto7 decimal(18,4) NOT NULL DEFAULT 0,
    margen decimal(18,4) NOT NULL DEFAULT 0,
    logmod varchar(100) NULL,
    fecmod datetime NULL,
    PRIMARY KEY (codlis, codbus)
)
INSERT INTO venListaDetalleRango (codlis, codbus, valor1, valorBruto1) VALUES (1, '0101001', 10000, 11900)
INSERT INTO venListaDetalleRango (codlis, codbus, valor1, valorBruto1) VALUES (1, '0101002', 2500, 2975)
GO
CREATE TABLE InvStock (
    codbod int NOT NULL,
    codbus varchar(30) NOT NULL,
    saltot decimal(18,4) NOT NULL DEFAULT 0,
    PRIMARY KEY (codbod, codbus)
)
INSERT INTO InvStock (codbod, codbus, saltot) VALUES (1, '0101001', 40)
INSERT INTO InvStock (codbod, codbus, saltot) VALUES (1, '0101002', 120)
GO
-- The article list (Articulos.grilla_Articulos): price of @listaprecio and stock of @bodega (0 = all
-- warehouses); family and subfamily '(TODAS)' or '0' = all; @tipo 1 = no text search, 0 = search by
-- the one text given (code, barcode, name or alternative code, which match when they contain it).
CREATE PROCEDURE sp_ven_grillaArticulos @bodega int, @listaprecio int, @caracteristica int, @familia varchar(10),
    @subfamilia varchar(10), @codbus varchar(30), @codbar varchar(30), @nomart varchar(200), @tipo int, @comercio int,
    @estado int, @codalt varchar(30)
AS
SELECT a.codbus, a.codbar, a.codalt, a.nomart, a.codfam, f.nomfam, a.codsub, s.nomsub, ISNULL(u.nomuni, '') AS nomuni, '' AS marca,
    0 AS caracteristica, '' AS nomCaracteristica, a.costo, ISNULL(l.valor1, 0) AS valor, ISNULL(l.valorBruto1, 0) AS precioVenta,
    CASE WHEN ISNULL(l.valor1, 0) = 0 THEN 0 ELSE (l.valor1 - a.costo) * 100 / l.valor1 END AS margenVenta,
    ISNULL(l.valor1, 0) AS UltimoPrecio, a.imp_adi,
    ISNULL((SELECT SUM(k.saltot) FROM InvStock AS k WHERE k.codbus = a.codbus AND (@bodega = 0 OR k.codbod = @bodega)), 0) AS stogen,
    0 AS stomin, 0 AS stomax, 'ACTIVO' AS estado, NULL AS idJumpSeller, NULL AS idWooCommerce
FROM InvArticulos AS a
    LEFT JOIN InvFamilia AS f ON f.codfam = a.codfam
    LEFT JOIN InvSubFamilia AS s ON s.codfam = a.codfam AND s.codsub = a.codsub
    LEFT JOIN InvUnidadMedida AS u ON u.coduni = a.coduni
    LEFT JOIN venListaDetalleRango AS l ON l.codlis = @listaprecio AND l.codbus = a.codbus
WHERE (@familia = '(TODAS)' OR @familia = '0' OR a.codfam = @familia)
    AND (@subfamilia = '(TODAS)' OR @subfamilia = '0' OR a.codsub = @subfamilia)
    AND (@tipo = 1 OR (a.codbus LIKE '%' + @codbus + '%' AND ISNULL(a.codbar, '') LIKE '%' + @codbar + '%'
        AND a.nomart LIKE '%' + @nomart + '%' AND ISNULL(a.codalt, '') LIKE '%' + @codalt + '%'))
ORDER BY a.nomart
GO
