-- Sales grids of the main window (demo company 76123456): quotes (BtnCotEmitidas, ButtonItem88,
-- BtnCotPendientes), point-of-sale quotes (BtnCotiEmitidas/Pendientes/Cerradas), orders
-- (BtnPedidosEmitidos/Pendientes/Entregados), CRM opportunities, activities and converted
-- opportunities, contracts (BtnContratosEmitidos/Pendientes/Facturados) and contracts to invoice
-- (BtnContSinFacturar). The demo rows are dated from the day the scripts are loaded (GETDATE()),
-- because the grids open filtered to today or to the current month.
USE Prixus_76123456
GO
-- Quotes (coddoc 1) and orders (coddoc 2). estado: 0 pending, 1 accepted (quote with an order) or
-- delivered (order), 2 closed (motivo says why). cotizacion = the quote an order comes from.
CREATE TABLE cotNotaPedido (
    coddoc int NOT NULL,
    numdoc bigint NOT NULL,
    fecha_ingreso datetime NOT NULL,
    fecha_Validez datetime NULL,
    cliente int NOT NULL DEFAULT 0,
    nomcte varchar(100) NULL,
    vendedor int NOT NULL DEFAULT 0,
    codloc int NOT NULL DEFAULT 1,
    unineg int NOT NULL DEFAULT 0,
    analisis int NOT NULL DEFAULT 0,
    login varchar(100) NULL,
    estado int NOT NULL DEFAULT 0,
    motivo varchar(200) NULL,
    cotizacion bigint NOT NULL DEFAULT 0,
    orden_compra varchar(50) NULL,
    plazo_entrega varchar(50) NULL,
    referencias varchar(200) NULL,
    tipoVenta int NOT NULL DEFAULT 0,
    vale bigint NOT NULL DEFAULT 0,
    fechavale datetime NULL,
    balanza int NOT NULL DEFAULT 0,
    subtotal decimal(18,2) NOT NULL DEFAULT 0,
    pordescuento decimal(18,2) NOT NULL DEFAULT 0,
    descuento decimal(18,2) NOT NULL DEFAULT 0,
    mon_exento decimal(18,2) NOT NULL DEFAULT 0,
    neto decimal(18,2) NOT NULL DEFAULT 0,
    mon_iva decimal(18,2) NOT NULL DEFAULT 0,
    totimpadi decimal(18,2) NOT NULL DEFAULT 0,
    precio decimal(18,2) NOT NULL DEFAULT 0,
    url varchar(300) NULL,
    sucursal int NOT NULL DEFAULT 0,
    contacto int NOT NULL DEFAULT 0,
    dir_des varchar(200) NULL,
    comentarios varchar(500) NULL,
    listaprecio int NOT NULL DEFAULT 0,
    forma_pago int NOT NULL DEFAULT 0,
    poriva decimal(18,2) NOT NULL DEFAULT 19,
    impreso varchar(1) NULL,
    oportunidad int NOT NULL DEFAULT 0,
    loging varchar(100) NULL,
    fecing datetime NULL,
    com_des varchar(100) NULL,
    ciu_des varchar(100) NULL,
    moneda int NOT NULL DEFAULT 0,
    tasa decimal(18,4) NOT NULL DEFAULT 0,
    costo decimal(18,2) NOT NULL DEFAULT 0,
    cantidad_dias int NOT NULL DEFAULT 0,
    codbod int NOT NULL DEFAULT 0,
    exento int NOT NULL DEFAULT 0,
    fecha_termino datetime NULL,
    utm decimal(18,2) NOT NULL DEFAULT 0,
    desde_cotizacion int NOT NULL DEFAULT 0,
    origen int NOT NULL DEFAULT 0,
    coditem int NOT NULL DEFAULT 0,
    idjumpseller bigint NOT NULL DEFAULT 0,
    idWoocommerce bigint NOT NULL DEFAULT 0,
    facturaAnticipada int NOT NULL DEFAULT 0,
    numdocAnticipado int NOT NULL DEFAULT 0,
    tipdocAnticipado int NOT NULL DEFAULT 0,
    numTraspaso int NOT NULL DEFAULT 0,
    destinoBoleta int NOT NULL DEFAULT 0,
    logmod varchar(100) NULL,
    fecmod datetime NULL,
    PRIMARY KEY (coddoc, numdoc)
)
INSERT INTO cotNotaPedido (coddoc, numdoc, fecha_ingreso, fecha_Validez, cliente, nomcte, vendedor, login, estado, plazo_entrega, subtotal, neto, mon_iva, precio)
VALUES (1, 101, GETDATE(), DATEADD(day, 15, GETDATE()), 12345678, 'CLIENTE UNO LTDA', 1, 'DEMO', 0, '5 DIAS', 100000, 100000, 19000, 119000)
INSERT INTO cotNotaPedido (coddoc, numdoc, fecha_ingreso, fecha_Validez, cliente, nomcte, vendedor, login, estado, plazo_entrega, subtotal, neto, mon_iva, precio)
VALUES (1, 102, GETDATE(), DATEADD(day, 15, GETDATE()), 11111111, 'FERRETERIA DOS SPA', 2, 'DEMO', 1, 'INMEDIATO', 50000, 50000, 9500, 59500)
INSERT INTO cotNotaPedido (coddoc, numdoc, fecha_ingreso, fecha_Validez, cliente, nomcte, vendedor, login, estado, motivo, plazo_entrega, subtotal, neto, mon_iva, precio)
VALUES (1, 103, GETDATE(), GETDATE(), 12345678, 'CLIENTE UNO LTDA', 1, 'DEMO', 2, 'PRECIO ALTO', '10 DIAS', 30000, 30000, 5700, 35700)
INSERT INTO cotNotaPedido (coddoc, numdoc, fecha_ingreso, fecha_Validez, cliente, nomcte, vendedor, login, estado, plazo_entrega, subtotal, neto, mon_iva, precio)
VALUES (1, 104, GETDATE(), DATEADD(day, -1, GETDATE()), 11111111, 'FERRETERIA DOS SPA', 2, 'DEMO', 0, '5 DIAS', 20000, 20000, 3800, 23800)
INSERT INTO cotNotaPedido (coddoc, numdoc, fecha_ingreso, fecha_Validez, cliente, nomcte, vendedor, login, estado, cotizacion, orden_compra, plazo_entrega, referencias, tipoVenta, subtotal, neto, mon_iva, precio)
VALUES (2, 201, GETDATE(), DATEADD(day, 5, GETDATE()), 11111111, 'FERRETERIA DOS SPA', 2, 'DEMO', 0, 102, 'OC-4501', 'INMEDIATO', 'SEGUN COTIZACION 102', 2, 50000, 50000, 9500, 59500)
INSERT INTO cotNotaPedido (coddoc, numdoc, fecha_ingreso, fecha_Validez, cliente, nomcte, vendedor, login, estado, orden_compra, plazo_entrega, tipoVenta, subtotal, neto, mon_iva, precio)
VALUES (2, 202, GETDATE(), DATEADD(day, 5, GETDATE()), 12345678, 'CLIENTE UNO LTDA', 1, 'DEMO', 1, 'OC-778', '2 DIAS', 2, 15000, 15000, 2850, 17850)
GO
-- Quotes (coddoc 1) between two dates with the grid's filters. estado is the tab: 1 issued (the
-- status combo, estadoFiltro 1..3, picks estado 0..2), 2 accepted, 3 overdue (valid until before
-- fecha_validez, still pending). 0, '', '*' and -1 mean all.
CREATE PROCEDURE sp_cotListadoCotizaciones @coddoc int, @fecini datetime, @fecfin datetime, @rut int, @estado int,
    @fecha_validez varchar(30), @analisis int, @unineg int, @codloc int, @tipoVenta int, @login_id varchar(100),
    @login varchar(100), @numCotizacion varchar(20), @numPedido varchar(20), @vendedor varchar(20), @estadoFiltro int
AS
SELECT n.numdoc, CASE n.estado WHEN 0 THEN 'PENDIENTE' WHEN 1 THEN 'CON PEDIDO' ELSE 'CERRADA' END AS EstadoCot,
    (SELECT MAX(p.numdoc) FROM cotNotaPedido AS p WHERE p.coddoc = 2 AND p.cotizacion = n.numdoc) AS numdocNP,
    n.fecha_ingreso, n.fecha_Validez, n.cliente AS RutCliente, n.nomcte, n.plazo_entrega, n.subtotal, n.descuento,
    n.mon_exento, n.neto AS Neto, n.mon_iva, n.totimpadi, n.precio, n.motivo AS descmot, v.nomven, n.login, n.url
FROM cotNotaPedido AS n
    LEFT JOIN venVendedores AS v ON v.codven = n.vendedor
WHERE n.coddoc = @coddoc AND CONVERT(date, n.fecha_ingreso) BETWEEN CONVERT(date, @fecini) AND CONVERT(date, @fecfin)
    AND (@rut = 0 OR n.cliente = @rut)
    AND (@estado <> 1 OR @estadoFiltro = 0 OR n.estado = @estadoFiltro - 1)
    AND (@estado <> 2 OR n.estado = 1)
    AND (@estado <> 3 OR (n.estado = 0 AND n.fecha_Validez < CONVERT(date, @fecha_validez)))
    AND (@unineg = 0 OR n.unineg = @unineg) AND (@codloc = 0 OR n.codloc = @codloc)
    AND (@tipoVenta = -1 OR n.tipoVenta = @tipoVenta)
    AND (@login = '*' OR @login = '' OR n.login = @login)
    AND (@numCotizacion = '' OR @numCotizacion = '0' OR n.numdoc = @numCotizacion)
    AND (@numPedido = '' OR @numPedido = '0' OR n.numdoc IN (SELECT p.cotizacion FROM cotNotaPedido AS p WHERE p.coddoc = 2 AND p.numdoc = @numPedido))
    AND (@vendedor = '' OR @vendedor = '0' OR n.vendedor = @vendedor)
ORDER BY n.numdoc DESC
GO
-- Orders (coddoc 2) between two dates with the grid's filters. estado is the tab: 0 issued (all),
-- 3 pending (estado 0), 2 delivered (estado 1). 0, '', '*' and -1 mean all.
CREATE PROCEDURE sp_cotListadoPedidos @coddoc int, @fecini datetime, @fecfin datetime, @rut int, @estado int,
    @fecha_validez varchar(30), @analisis int, @unineg int, @codloc int, @tipoVenta int, @login_id varchar(100),
    @login varchar(100), @vendedor int, @numPedido bigint, @numOrdenCompra varchar(50)
AS
SELECT n.numdoc, n.vale AS Vale, n.tipoVenta, n.referencias,
    CASE n.estado WHEN 0 THEN 'PENDIENTE' WHEN 1 THEN 'ENTREGADO' ELSE 'CERRADO' END AS Estadoped,
    n.cotizacion AS Cotizacion, n.orden_compra, n.fecha_ingreso, n.fecha_Validez, n.cliente AS RutCliente, n.nomcte,
    n.plazo_entrega, n.subtotal, n.descuento, n.mon_exento, n.neto AS Neto, n.mon_iva, n.totimpadi, n.precio, v.nomven, n.login, n.url, n.origen
FROM cotNotaPedido AS n
    LEFT JOIN venVendedores AS v ON v.codven = n.vendedor
WHERE n.coddoc = @coddoc AND CONVERT(date, n.fecha_ingreso) BETWEEN CONVERT(date, @fecini) AND CONVERT(date, @fecfin)
    AND (@rut = 0 OR n.cliente = @rut)
    AND (@estado <> 3 OR n.estado = 0)
    AND (@estado <> 2 OR n.estado = 1)
    AND (@unineg = 0 OR n.unineg = @unineg) AND (@codloc = 0 OR n.codloc = @codloc)
    AND (@tipoVenta = -1 OR n.tipoVenta = @tipoVenta)
    AND (@login = '*' OR @login = '' OR n.login = @login)
    AND (@vendedor = 0 OR n.vendedor = @vendedor)
    AND (@numPedido = 0 OR n.numdoc = @numPedido)
    AND (@numOrdenCompra = '' OR n.orden_compra = @numOrdenCompra)
ORDER BY n.numdoc DESC
GO
-- Point-of-sale quotes: the quotes (coddoc 1) in the columns of the orders list. estado is the
-- tab: 0 issued (all), 3 pending (estado 0), 2 closed (accepted or closed).
CREATE PROCEDURE sp_cotListadoCotizacionPVT @coddoc int, @fecini datetime, @fecfin datetime, @rut int, @estado int,
    @fecha_validez varchar(30), @analisis int, @unineg int, @codloc int, @tipoVenta int, @login_id varchar(100),
    @login varchar(100), @vendedor int, @numPedido bigint, @numOrdenCompra varchar(50)
AS
SELECT n.numdoc, CASE n.estado WHEN 0 THEN 'PENDIENTE' WHEN 1 THEN 'CON PEDIDO' ELSE 'CERRADA' END AS Estadoped,
    n.orden_compra, n.referencias, n.fecha_ingreso, n.fecha_Validez, n.cliente AS RutCliente, n.nomcte,
    n.subtotal, n.descuento, n.mon_exento, n.neto AS Neto, n.mon_iva, n.totimpadi, n.precio, v.nomven, n.login, n.origen
FROM cotNotaPedido AS n
    LEFT JOIN venVendedores AS v ON v.codven = n.vendedor
WHERE n.coddoc = @coddoc AND CONVERT(date, n.fecha_ingreso) BETWEEN CONVERT(date, @fecini) AND CONVERT(date, @fecfin)
    AND (@rut = 0 OR n.cliente = @rut)
    AND (@estado <> 3 OR n.estado = 0)
    AND (@estado <> 2 OR n.estado <> 0)
    AND (@unineg = 0 OR n.unineg = @unineg) AND (@codloc = 0 OR n.codloc = @codloc)
    AND (@login = '*' OR @login = '' OR n.login = @login)
    AND (@vendedor = 0 OR n.vendedor = @vendedor)
    AND (@numPedido = 0 OR n.numdoc = @numPedido)
ORDER BY n.numdoc DESC
GO
-- CRM: opportunity statuses, channels (id and descripcion only: the channel combo reads
-- SELECT * FROM crmCanales) and activity types.
CREATE TABLE crmEstado (
    id int NOT NULL PRIMARY KEY,
    descripcion varchar(100) NOT NULL
)
INSERT INTO crmEstado (id, descripcion) VALUES (1, 'EN SEGUIMIENTO')
INSERT INTO crmEstado (id, descripcion) VALUES (2, 'GANADA')
INSERT INTO crmEstado (id, descripcion) VALUES (3, 'PERDIDA')
GO
CREATE TABLE crmCanales (
    id int NOT NULL PRIMARY KEY,
    descripcion varchar(100) NOT NULL
)
INSERT INTO crmCanales (id, descripcion) VALUES (1, 'TELEFONO')
INSERT INTO crmCanales (id, descripcion) VALUES (2, 'SITIO WEB')
GO
CREATE TABLE crmTipoActividad (
    id int NOT NULL PRIMARY KEY,
    descripcion varchar(100) NOT NULL
)
INSERT INTO crmTipoActividad (id, descripcion) VALUES (1, 'LLAMADA')
INSERT INTO crmTipoActividad (id, descripcion) VALUES (2, 'REUNION')
GO
-- Opportunities: a prospect with its expected income; idCotizacion > 0 once it became a quote
-- (converted).
CREATE TABLE crmOportunidad (
    id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    nombreContacto varchar(100) NOT NULL,
    rut varchar(12) NULL,
    codsuc int NOT NULL DEFAULT 1,
    correo varchar(100) NULL,
    telefono varchar(30) NULL,
    canal int NOT NULL DEFAULT 0,
    ingreso decimal(18,2) NOT NULL DEFAULT 0,
    probabilidad decimal(18,2) NOT NULL DEFAULT 0,
    oportunidad varchar(200) NULL,
    fecIngreso datetime NOT NULL,
    codven int NOT NULL DEFAULT 0,
    estadoSeguimiento int NOT NULL DEFAULT 1,
    idCotizacion bigint NOT NULL DEFAULT 0,
    login varchar(100) NULL
)
INSERT INTO crmOportunidad (nombreContacto, rut, correo, telefono, canal, ingreso, probabilidad, oportunidad, fecIngreso, codven, estadoSeguimiento, login)
VALUES ('CONSTRUCTORA TRES SPA', '22222222-2', 'compras@tres.cl', '+56 2 2345 6789', 1, 800000, 50, 'MATERIALES OBRA LAS CONDES', GETDATE(), 1, 1, 'DEMO')
INSERT INTO crmOportunidad (nombreContacto, rut, correo, telefono, canal, ingreso, probabilidad, oportunidad, fecIngreso, codven, estadoSeguimiento, idCotizacion, login)
VALUES ('FERRETERIA DOS SPA', '11111111-1', 'ventas@dos.cl', '+56 9 8765 4321', 2, 59500, 90, 'REPOSICION HERRAMIENTAS', GETDATE(), 2, 2, 102, 'DEMO')
GO
-- Activities of an opportunity. estado: 1 pending, 2 done.
CREATE TABLE crmActividad (
    id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    idOportunidad int NOT NULL,
    tipo int NOT NULL,
    vencimiento datetime NOT NULL,
    resumen varchar(200) NULL,
    comentario varchar(500) NULL,
    estado int NOT NULL DEFAULT 1,
    codven int NOT NULL DEFAULT 0,
    login varchar(100) NULL
)
INSERT INTO crmActividad (idOportunidad, tipo, vencimiento, resumen, comentario, estado, codven, login)
VALUES (1, 1, GETDATE(), 'LLAMAR A COMPRAS', 'CONFIRMAR CANTIDADES', 1, 1, 'DEMO')
INSERT INTO crmActividad (idOportunidad, tipo, vencimiento, resumen, comentario, estado, codven, login)
VALUES (2, 2, GETDATE(), 'VISITA EN TERRENO', 'ENTREGAR COTIZACION 102', 2, 2, 'DEMO')
GO
-- Opportunities entered between two dates (mes > 0: of that month). estado, canal and codven 0
-- mean all; actividad 1 = with a pending activity, 2 = without one; login '' = every user's.
CREATE PROCEDURE sp_crmListarOportunidades @fechaIni datetime, @fechaFin datetime, @periodo int, @mes int, @estado int,
    @canal int, @actividad int, @codven int, @login varchar(100)
AS
SELECT o.id, o.nombreContacto, o.rut, s.nomsuc, o.correo, o.telefono, c.descripcion AS canal, o.ingreso, o.probabilidad,
    o.oportunidad, o.fecIngreso, v.nomven, e.descripcion AS estado, o.codven, o.codsuc
FROM crmOportunidad AS o
    LEFT JOIN PriSucursales AS s ON s.codsuc = o.codsuc
    LEFT JOIN crmCanales AS c ON c.id = o.canal
    LEFT JOIN crmEstado AS e ON e.id = o.estadoSeguimiento
    LEFT JOIN venVendedores AS v ON v.codven = o.codven
WHERE CONVERT(date, o.fecIngreso) BETWEEN CONVERT(date, @fechaIni) AND CONVERT(date, @fechaFin)
    AND (@periodo = 0 OR YEAR(o.fecIngreso) = @periodo) AND (@mes = 0 OR MONTH(o.fecIngreso) = @mes)
    AND (@estado = 0 OR o.estadoSeguimiento = @estado) AND (@canal = 0 OR o.canal = @canal)
    AND (@actividad <> 1 OR o.id IN (SELECT a.idOportunidad FROM crmActividad AS a WHERE a.estado = 1))
    AND (@actividad <> 2 OR o.id NOT IN (SELECT a.idOportunidad FROM crmActividad AS a WHERE a.estado = 1))
    AND (@codven = 0 OR o.codven = @codven) AND (@login = '' OR o.login = @login)
ORDER BY o.fecIngreso DESC
GO
-- Activities due between two dates (mes > 0: of that month). estado, tipo and vendedor 0 mean all;
-- login '' = every user's.
CREATE PROCEDURE sp_crmListarActividades @fechaIni datetime, @fechaFin datetime, @periodo int, @mes int, @estado int,
    @tipo int, @vendedor int, @login varchar(100)
AS
SELECT a.id, o.oportunidad, o.probabilidad, t.descripcion AS actividad, a.vencimiento, a.resumen, a.comentario,
    CASE a.estado WHEN 1 THEN 'PENDIENTE' ELSE 'REALIZADA' END AS estado, v.nomven, a.codven
FROM crmActividad AS a
    INNER JOIN crmOportunidad AS o ON o.id = a.idOportunidad
    LEFT JOIN crmTipoActividad AS t ON t.id = a.tipo
    LEFT JOIN venVendedores AS v ON v.codven = a.codven
WHERE CONVERT(date, a.vencimiento) BETWEEN CONVERT(date, @fechaIni) AND CONVERT(date, @fechaFin)
    AND (@periodo = 0 OR YEAR(a.vencimiento) = @periodo) AND (@mes = 0 OR MONTH(a.vencimiento) = @mes)
    AND (@estado = 0 OR a.estado = @estado) AND (@tipo = 0 OR a.tipo = @tipo)
    AND (@vendedor = 0 OR a.codven = @vendedor) AND (@login = '' OR a.login = @login)
ORDER BY a.vencimiento
GO
-- Opportunities that became a quote, with the quote's total. idCotizacion and codven 0 mean all;
-- login '' = every user's.
CREATE PROCEDURE sp_crmListarConvertidas @fechaIni datetime, @fechaFin datetime, @periodo int, @mes int,
    @idCotizacion bigint, @codven int, @login varchar(100)
AS
SELECT o.id, o.nombreContacto, o.rut, o.correo, o.telefono, c.descripcion AS canal, o.ingreso, o.probabilidad,
    o.oportunidad, o.fecIngreso, v.nomven, e.descripcion AS estado, o.codven, o.idCotizacion, n.precio AS total
FROM crmOportunidad AS o
    INNER JOIN cotNotaPedido AS n ON n.coddoc = 1 AND n.numdoc = o.idCotizacion
    LEFT JOIN crmCanales AS c ON c.id = o.canal
    LEFT JOIN crmEstado AS e ON e.id = o.estadoSeguimiento
    LEFT JOIN venVendedores AS v ON v.codven = o.codven
WHERE CONVERT(date, o.fecIngreso) BETWEEN CONVERT(date, @fechaIni) AND CONVERT(date, @fechaFin)
    AND (@periodo = 0 OR YEAR(o.fecIngreso) = @periodo) AND (@mes = 0 OR MONTH(o.fecIngreso) = @mes)
    AND (@idCotizacion = 0 OR o.idCotizacion = @idCotizacion)
    AND (@codven = 0 OR o.codven = @codven) AND (@login = '' OR o.login = @login)
ORDER BY o.fecIngreso DESC
GO
-- Currencies (codmon 1 = pesos) and their daily values (Monedas.vb).
CREATE TABLE ConMonedas (
    codmon int NOT NULL PRIMARY KEY,
    nommon varchar(50) NOT NULL
)
INSERT INTO ConMonedas (codmon, nommon) VALUES (1, 'PESO')
INSERT INTO ConMonedas (codmon, nommon) VALUES (2, 'UF')
GO
CREATE TABLE ConParidades (
    codmon int NOT NULL,
    fecpar datetime NOT NULL,
    monpar decimal(18,4) NOT NULL,
    PRIMARY KEY (codmon, fecpar)
)
INSERT INTO ConParidades (codmon, fecpar, monpar) VALUES (2, CONVERT(date, GETDATE()), 39500)
GO
-- Contracts: a customer billed every issue day (dia, 0 = last day of the month) of the months
-- flagged mes01..mes12. tipocontrato 1 monthly, 2 quarterly, 3 half-yearly, 4 yearly; tipoemision
-- 1 same month, 2 previous month, 3 next month; indefinido 1 = no end date.
CREATE TABLE cotContrato (
    coddoc int NOT NULL DEFAULT 1,
    numdoc bigint NOT NULL,
    fecha datetime NOT NULL,
    fecha_validez datetime NULL,
    fecha_termino datetime NULL,
    indefinido int NOT NULL DEFAULT 0,
    rut int NOT NULL,
    nomcte varchar(100) NULL,
    tipocontrato int NOT NULL DEFAULT 1,
    tipoemision int NOT NULL DEFAULT 1,
    dia int NOT NULL DEFAULT 0,
    unineg int NOT NULL DEFAULT 0,
    codmon int NOT NULL DEFAULT 1,
    grupo varchar(50) NULL,
    login varchar(100) NULL,
    inhabilitado int NOT NULL DEFAULT 0,
    mes01 int NOT NULL DEFAULT 0, mes02 int NOT NULL DEFAULT 0, mes03 int NOT NULL DEFAULT 0,
    mes04 int NOT NULL DEFAULT 0, mes05 int NOT NULL DEFAULT 0, mes06 int NOT NULL DEFAULT 0,
    mes07 int NOT NULL DEFAULT 0, mes08 int NOT NULL DEFAULT 0, mes09 int NOT NULL DEFAULT 0,
    mes10 int NOT NULL DEFAULT 0, mes11 int NOT NULL DEFAULT 0, mes12 int NOT NULL DEFAULT 0,
    PRIMARY KEY (coddoc, numdoc)
)
INSERT INTO cotContrato (numdoc, fecha, fecha_validez, fecha_termino, indefinido, rut, nomcte, tipocontrato, tipoemision, dia, unineg, grupo, login,
    mes01, mes02, mes03, mes04, mes05, mes06, mes07, mes08, mes09, mes10, mes11, mes12)
VALUES (1, GETDATE(), GETDATE(), NULL, 1, 96555444, 'DISTRIBUIDORA SUR S.A.', 1, 1, 5, 1, 'MANTENCION', 'DEMO', 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1)
INSERT INTO cotContrato (numdoc, fecha, fecha_validez, fecha_termino, indefinido, rut, nomcte, tipocontrato, tipoemision, dia, unineg, grupo, login,
    mes01, mes02, mes03, mes04, mes05, mes06, mes07, mes08, mes09, mes10, mes11, mes12)
VALUES (2, GETDATE(), GETDATE(), DATEADD(day, 365, GETDATE()), 0, 77111222, 'FERRETERIA LOS ANDES LTDA', 2, 2, 0, 1, 'ARRIENDO', 'DEMO', 1, 0, 0, 1, 0, 0, 1, 0, 0, 1, 0, 0)
GO
-- Lines of a contract (afecto 1 = taxed).
CREATE TABLE cotContratoDetalle (
    numdoc bigint NOT NULL,
    linea int NOT NULL,
    codbus varchar(50) NOT NULL DEFAULT '',
    nomart varchar(200) NOT NULL,
    cantidad decimal(18,2) NOT NULL,
    precio decimal(18,2) NOT NULL,
    afecto int NOT NULL DEFAULT 1,
    PRIMARY KEY (numdoc, linea)
)
INSERT INTO cotContratoDetalle (numdoc, linea, nomart, cantidad, precio) VALUES (1, 1, 'MANTENCION MENSUAL EQUIPOS', 1, 45000)
INSERT INTO cotContratoDetalle (numdoc, linea, nomart, cantidad, precio) VALUES (1, 2, 'VISITA TECNICA', 2, 10000)
INSERT INTO cotContratoDetalle (numdoc, linea, nomart, cantidad, precio, afecto) VALUES (2, 1, 'ARRIENDO BODEGA', 1, 300000, 0)
GO
-- Documents issued for a contract (coddoc: the sales document type), one per contract, month and year.
CREATE TABLE cotContratoFacturas (
    numdoc bigint NOT NULL,
    mes int NOT NULL,
    anio int NOT NULL,
    coddoc int NOT NULL DEFAULT 1,
    tipodocumento varchar(50) NOT NULL,
    numinv bigint NOT NULL,
    fecdoc datetime NOT NULL,
    exento decimal(18,2) NOT NULL DEFAULT 0,
    neto decimal(18,2) NOT NULL DEFAULT 0,
    iva decimal(18,2) NOT NULL DEFAULT 0,
    total decimal(18,2) NOT NULL DEFAULT 0,
    PRIMARY KEY (numdoc, mes, anio)
)
INSERT INTO cotContratoFacturas (numdoc, mes, anio, tipodocumento, numinv, fecdoc, exento, neto, iva, total)
VALUES (2, MONTH(GETDATE()), YEAR(GETDATE()), 'FACTURA EXENTA ELECTRONICA', 3001, GETDATE(), 300000, 0, 0, 300000)
GO
-- The contracts list. tipo 1 and 2: contracts entered between two dates; 3: their lines; 4: the
-- documents issued for them between two dates. unineg, Rut, tipoContrato 0, inhabilitado -1 and
-- login '', '0', '*' mean all; fechaTerminoMayorA / fechaTerminoMenorIgualA in a year other than 1900
-- keep the contracts in force after / ended by that day. Called without arguments, it lists all.
CREATE PROCEDURE sp_cotContrato_Listado @CodDoc int = 0, @FecIni datetime = '1900-01-01', @FecFin datetime = '9999-12-31',
    @Estado int = 0, @Fecha_Validez varchar(30) = '', @analisis int = 0, @unineg int = 0, @codloc int = 0,
    @login varchar(100) = '', @Rut int = 0, @Filtro int = 1, @puntoventa int = 1, @tipo int = 1, @inhabilitado int = -1,
    @fechaTerminoMenorIgualA datetime = '1900-01-01', @fechaTerminoMayorA datetime = '1900-01-01', @tipoContrato int = 0,
    @orden varchar(50) = ''
AS
SELECT c.numdoc, c.fecha AS fecha_ingreso, c.fecha_validez, c.fecha_termino, c.indefinido, c.rut AS RutCliente, c.nomcte,
    CASE c.tipocontrato WHEN 1 THEN 'MENSUAL' WHEN 2 THEN 'TRIMESTRAL' WHEN 3 THEN 'SEMESTRAL' ELSE 'ANUAL' END AS tipocontratodesc,
    c.tipoemision, '' AS comentarios, u.descripcion AS unineg, m.nommon, 1 AS tasa, c.dia AS diaemision, c.grupo,
    CASE WHEN @tipo = 3 THEN d.nomart ELSE '' END AS nomart,
    CASE WHEN @tipo = 3 THEN d.cantidad ELSE ISNULL((SELECT SUM(x.cantidad) FROM cotContratoDetalle AS x WHERE x.numdoc = c.numdoc), 0) END AS cantidad,
    CASE WHEN @tipo = 3 THEN d.precio ELSE 0 END AS Precio,
    CASE WHEN @tipo = 3 THEN d.cantidad * d.precio ELSE 0 END AS PrecioTotal,
    (SELECT COUNT(*) FROM cotContratoDetalle AS x WHERE x.numdoc = c.numdoc) AS Total_Lineas,
    f.coddoc, 1 AS origen, f.tipodocumento, f.numinv, f.fecdoc,
    CASE WHEN @tipo = 4 THEN f.exento ELSE ISNULL((SELECT SUM(x.cantidad * x.precio) FROM cotContratoDetalle AS x WHERE x.numdoc = c.numdoc AND x.afecto = 0), 0) END AS exento,
    CASE WHEN @tipo = 4 THEN f.neto ELSE ISNULL((SELECT SUM(x.cantidad * x.precio) FROM cotContratoDetalle AS x WHERE x.numdoc = c.numdoc AND x.afecto = 1), 0) END AS neto,
    CASE WHEN @tipo = 4 THEN f.iva ELSE ISNULL((SELECT SUM(x.cantidad * x.precio) * 0.19 FROM cotContratoDetalle AS x WHERE x.numdoc = c.numdoc AND x.afecto = 1), 0) END AS iva,
    CASE WHEN @tipo = 4 THEN f.total ELSE ISNULL((SELECT SUM(x.cantidad * x.precio * (1 + 0.19 * x.afecto)) FROM cotContratoDetalle AS x WHERE x.numdoc = c.numdoc), 0) END AS Total
FROM cotContrato AS c
    LEFT JOIN conUnidadNegocio AS u ON u.idUniNeg = c.unineg
    LEFT JOIN ConMonedas AS m ON m.codmon = c.codmon
    LEFT JOIN cotContratoDetalle AS d ON @tipo = 3 AND d.numdoc = c.numdoc
    LEFT JOIN cotContratoFacturas AS f ON @tipo = 4 AND f.numdoc = c.numdoc
WHERE (@tipo = 3 OR (@tipo = 4 AND CONVERT(date, f.fecdoc) BETWEEN CONVERT(date, @FecIni) AND CONVERT(date, @FecFin))
        OR (@tipo IN (1, 2) AND CONVERT(date, c.fecha) BETWEEN CONVERT(date, @FecIni) AND CONVERT(date, @FecFin)))
    AND (@tipo <> 3 OR d.numdoc IS NOT NULL)
    AND (@unineg = 0 OR c.unineg = @unineg) AND (@Rut = 0 OR c.rut = @Rut)
    AND (@login = '' OR @login = '0' OR @login = '*' OR c.login = @login)
    AND (@inhabilitado = -1 OR c.inhabilitado = @inhabilitado) AND (@tipoContrato = 0 OR c.tipocontrato = @tipoContrato)
    AND (YEAR(@fechaTerminoMayorA) = 1900 OR c.indefinido = 1 OR c.fecha_termino > @fechaTerminoMayorA)
    AND (YEAR(@fechaTerminoMenorIgualA) = 1900 OR (c.indefinido = 0 AND c.fecha_termino <= @fechaTerminoMenorIgualA))
ORDER BY c.numdoc
GO
-- Contracts to invoice in a month: those flagged for the month (mesNN), not yet invoiced for it,
-- with the amounts of their lines. Tables: the contracts, their lines, the currency values of
-- the month (dia, codmon, año, valor). codcte, unineg, tipocontrato 0 and dia -2 mean all.
CREATE PROCEDURE sp_cotContratoFacturar @modo int, @numdoc bigint, @codcte int, @mes int, @dia int, @opcion int,
    @anio int, @unineg int, @estadodeuda int, @tipocontrato int
AS
SELECT c.numdoc, CASE c.tipocontrato WHEN 1 THEN 'MENSUAL' WHEN 2 THEN 'TRIMESTRAL' WHEN 3 THEN 'SEMESTRAL' ELSE 'ANUAL' END AS tipocontratodesc,
    c.rut, c.nomcte, 1 AS tasa, c.fecha AS fecha_ingreso, c.fecha AS fechaemision, c.fecha_termino AS fechatermino,
    u.descripcion AS descUnineg, c.dia, (SELECT COUNT(*) FROM cotContratoDetalle AS x WHERE x.numdoc = c.numdoc) AS Lineas,
    c.grupo, m.nommon, CAST(0 AS decimal(18,4)) AS tasa2, c.codmon AS moneda,
    ISNULL((SELECT SUM(x.cantidad * x.precio) FROM cotContratoDetalle AS x WHERE x.numdoc = c.numdoc AND x.afecto = 0), 0) AS montoexento,
    ISNULL((SELECT SUM(x.cantidad * x.precio) FROM cotContratoDetalle AS x WHERE x.numdoc = c.numdoc AND x.afecto = 1), 0) AS montoafecto,
    CAST(0 AS decimal(18,2)) AS montoneto, CAST(0 AS decimal(18,2)) AS montoiva,
    ISNULL((SELECT SUM(x.cantidad * x.precio) FROM cotContratoDetalle AS x WHERE x.numdoc = c.numdoc), 0) AS montofacturar
FROM cotContrato AS c
    LEFT JOIN conUnidadNegocio AS u ON u.idUniNeg = c.unineg
    LEFT JOIN ConMonedas AS m ON m.codmon = c.codmon
WHERE c.inhabilitado = 0
    AND CASE @mes WHEN 1 THEN c.mes01 WHEN 2 THEN c.mes02 WHEN 3 THEN c.mes03 WHEN 4 THEN c.mes04 WHEN 5 THEN c.mes05 WHEN 6 THEN c.mes06
        WHEN 7 THEN c.mes07 WHEN 8 THEN c.mes08 WHEN 9 THEN c.mes09 WHEN 10 THEN c.mes10 WHEN 11 THEN c.mes11 ELSE c.mes12 END = 1
    AND c.numdoc NOT IN (SELECT f.numdoc FROM cotContratoFacturas AS f WHERE f.mes = @mes AND f.anio = @anio)
    AND (@codcte = 0 OR c.rut = @codcte) AND (@dia = -2 OR c.dia = @dia)
    AND (@unineg = 0 OR c.unineg = @unineg) AND (@tipocontrato = 0 OR c.tipocontrato = @tipocontrato)
ORDER BY c.numdoc
SELECT d.numdoc, d.linea, d.nomart, d.cantidad, d.precio, d.afecto
FROM cotContratoDetalle AS d INNER JOIN cotContrato AS c ON c.numdoc = d.numdoc
WHERE (@codcte = 0 OR c.rut = @codcte)
ORDER BY d.numdoc, d.linea
SELECT DAY(fecpar) AS dia, codmon, YEAR(fecpar) AS [año], monpar AS valor
FROM ConParidades
WHERE MONTH(fecpar) = @mes AND YEAR(fecpar) = @anio
GO
-- Quotes (tipo 1) or orders (tipo 2) of one business unit (0: all) between two dates (Informe 2 and 6).
CREATE PROCEDURE sp_cotInformeporUnidad @fecini datetime, @fecfin datetime, @codigo int, @tipo int
AS
SELECT p.numdoc, p.fecha_ingreso, p.unineg AS idUniNeg, u.descripcion, p.subtotal, p.descuento, p.mon_exento,
    p.mon_exento AS exento, p.mon_iva, p.totimpadi, p.precio
FROM cotNotaPedido p
LEFT JOIN conUnidadNegocio u ON u.idUniNeg = p.unineg
WHERE p.coddoc = @tipo AND (@codigo = 0 OR p.unineg = @codigo)
    AND p.fecha_ingreso >= @fecini AND p.fecha_ingreso < DATEADD(day, 1, @fecfin)
ORDER BY p.unineg, p.numdoc
GO
-- Sales lines by analysis and business unit (Informe 21): the lines of the sales documents between two
-- dates with their client and the line's analysis and business unit; analysis, business unit, branch and client 0 mean all.
-- libro '+' adds a line to the report's totals, '-' (credit notes) subtracts it.
CREATE PROCEDURE sp_venEstadisticas @analisis int, @unineg int, @codsuc int, @fecini datetime, @fecfin datetime, @cliente int,
    @codloc int = 0, @codfam varchar(10) = '', @codsub varchar(10) = '', @codbus varchar(30) = ''
AS
SELECT e.fecdoc, e.coddoc, d.nomdoc AS alias_doc, e.numinv, e.rutcte, CAST(e.rutcte AS varchar(12)) + '-' + c.digcte AS rut,
    c.nomcte, l.codbus, l.nomart, l.cantidad, l.preuni, l.pretot, CASE WHEN e.codsii = 61 THEN '-' ELSE '+' END AS libro,
    l.codana AS codanalisisdet, ISNULL(a.descripcion, '') AS analisisdet, l.codcen, l.codcen AS coduninegdet, u.descripcion AS uninegdet
FROM venEncabezado e
INNER JOIN venDetalle l ON l.grudoc = e.grudoc AND l.coddoc = e.coddoc AND l.numinv = e.numinv
INNER JOIN VenDocumentos d ON d.grudoc = e.grudoc AND d.coddoc = e.coddoc
LEFT JOIN conCtacte c ON c.rutcte = e.rutcte
LEFT JOIN conUnidadNegocio u ON u.idUniNeg = l.codcen
LEFT JOIN conAnalisis a ON a.tipoAnalisis = '1' AND a.codigoAnalisis = l.codana
WHERE e.grudoc = 10 AND (@unineg = 0 OR l.codcen = @unineg) AND (@codsuc = 0 OR e.codsuc = @codsuc)
    AND (@analisis = 0 OR l.codana = @analisis) AND (@cliente = 0 OR e.rutcte = @cliente) AND e.fecdoc >= @fecini AND e.fecdoc < DATEADD(day, 1, @fecfin)
ORDER BY l.codcen, e.rutcte, e.numinv, l.numlin
GO
