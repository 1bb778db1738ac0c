-- Sales reports (demo company 76123456): the procedures the report screens' compiled reports
-- (Informes folder) and the Informe options read, over the sales documents of 04 (venEncabezado /
-- venDetalle, group 10 = sales documents, estado 9 = void) and the orders of 03.
USE Prixus_76123456
GO
-- The demo invoices' sellers, so the reports by seller have rows.
UPDATE venEncabezado SET codven = 1 WHERE grudoc = 10 AND numinv IN (1001, 1002)
UPDATE venEncabezado SET codven = 2 WHERE grudoc = 10 AND numinv = 501
GO
-- Matriz de ventas (report 043): @tipo 1 = one row per year from @periodo on, 2 = one row per seller
-- of year @periodo; columns 1..12 = net sales of each month, months after @mes left at 0 (0 = the whole year).
-- 0 means any branch, business unit, customer and (as the end of the range) any seller. @pedidos 1 sums the
-- orders (cotNotaPedido coddoc 2, by their date and local) instead: report 042, Resumen Anual de Pedidos.
CREATE PROCEDURE sp_venVentasAcumuladas @tipo int, @periodo int, @mes int, @sucursal int, @unineg int,
    @analisis int, @cliente int, @vendedorIni int, @vendedorFin int, @pedidos int = 0
AS
SELECT CASE WHEN @tipo = 1 THEN CONVERT(varchar, YEAR(e.fecdoc)) ELSE CONVERT(varchar, @periodo) END AS periodo,
    CONVERT(varchar, @mes) AS mes,
    CASE WHEN @tipo = 1 THEN '' ELSE CONVERT(varchar, e.codven) + ' - ' + ISNULL(v.nomven, 'SIN VENDEDOR') END AS nomven,
    SUM(CASE WHEN MONTH(e.fecdoc) = 1 THEN e.neto + e.exento ELSE 0 END) AS [1],
    SUM(CASE WHEN MONTH(e.fecdoc) = 2 THEN e.neto + e.exento ELSE 0 END) AS [2],
    SUM(CASE WHEN MONTH(e.fecdoc) = 3 THEN e.neto + e.exento ELSE 0 END) AS [3],
    SUM(CASE WHEN MONTH(e.fecdoc) = 4 THEN e.neto + e.exento ELSE 0 END) AS [4],
    SUM(CASE WHEN MONTH(e.fecdoc) = 5 THEN e.neto + e.exento ELSE 0 END) AS [5],
    SUM(CASE WHEN MONTH(e.fecdoc) = 6 THEN e.neto + e.exento ELSE 0 END) AS [6],
    SUM(CASE WHEN MONTH(e.fecdoc) = 7 THEN e.neto + e.exento ELSE 0 END) AS [7],
    SUM(CASE WHEN MONTH(e.fecdoc) = 8 THEN e.neto + e.exento ELSE 0 END) AS [8],
    SUM(CASE WHEN MONTH(e.fecdoc) = 9 THEN e.neto + e.exento ELSE 0 END) AS [9],
    SUM(CASE WHEN MONTH(e.fecdoc) = 10 THEN e.neto + e.exento ELSE 0 END) AS [10],
    SUM(CASE WHEN MONTH(e.fecdoc) = 11 THEN e.neto + e.exento ELSE 0 END) AS [11],
    SUM(CASE WHEN MONTH(e.fecdoc) = 12 THEN e.neto + e.exento ELSE 0 END) AS [12]
FROM (SELECT fecdoc, neto, exento, codven, codsuc, unineg, rutcte FROM venEncabezado WHERE @pedidos = 0 AND grudoc = 10 AND estado <> 9
    UNION ALL SELECT fecha_ingreso, neto, mon_exento, vendedor, codloc, unineg, cliente FROM cotNotaPedido WHERE @pedidos = 1 AND coddoc = 2) e
    LEFT JOIN venVendedores v ON v.codven = e.codven
WHERE ((@tipo = 1 AND YEAR(e.fecdoc) >= @periodo) OR (@tipo <> 1 AND YEAR(e.fecdoc) = @periodo))
    AND (@mes = 0 OR MONTH(e.fecdoc) <= @mes)
    AND (@sucursal = 0 OR e.codsuc = @sucursal)
    AND (@unineg = 0 OR e.unineg = @unineg)
    AND (@cliente = 0 OR e.rutcte = @cliente)
    AND (@vendedorFin = 0 OR e.codven BETWEEN @vendedorIni AND @vendedorFin)
GROUP BY CASE WHEN @tipo = 1 THEN CONVERT(varchar, YEAR(e.fecdoc)) ELSE CONVERT(varchar, @periodo) END,
    CASE WHEN @tipo = 1 THEN '' ELSE CONVERT(varchar, e.codven) + ' - ' + ISNULL(v.nomven, 'SIN VENDEDOR') END
ORDER BY 1, 3
GO
-- Ventas por vendedor / artículo (reports 048, 049, 050): one row per sales document line between two
-- dates, for the sellers codvenini..codvenfin (0..0 = all) and customers ctaini..ctafin; 0 or '' means any branch,
-- family, subfamily, article. No article carries a commission, so @incluirComisionesCero 0 leaves none.
CREATE PROCEDURE sp_venVentasPorVendedorArticulos @fecini datetime, @fecfin datetime, @codvenini int, @codvenfin int,
    @codsuc int, @ctaini int, @ctafin int, @codfam varchar(10), @codsub varchar(10), @codbus varchar(30),
    @incluirComisionesCero bit
AS
SELECT e.codven, ISNULL(v.nomven, 'SIN VENDEDOR') AS nomven, CONVERT(varchar, e.rutcte) + '-' + c.digcte AS rutcliente,
    c.nomcte, CONVERT(varchar, e.numinv) AS numinv, e.numinv AS numinvini, e.fecdoc, e.fecven, e.grudoc, e.coddoc, e.codsii,
    s.alias_doc, e.neto, e.iva, e.exento, e.total, e.subtotal, e.codloc, e.codsuc, d.numlin AS Identificador,
    d.cantidad AS DetallesCantidad, a.codfam AS DetallesCodFam, a.codsub AS DetallesCodSub, d.codbus AS DetallesCodbus,
    d.nomart AS DetallesNombArt, f.nomfam AS DetallesNombFam, sf.nomsub AS DetallesNombSub,
    d.pretot AS DetallePrecioTotal, d.pretot AS DetallesSubTotal, d.pretot AS DetallesNeto, 0 AS DetallesDescuentoGlobal,
    0 AS DetallesComisionArticulo, 0 AS DetallesTotalComision
FROM venEncabezado e
    INNER JOIN venDetalle d ON d.grudoc = e.grudoc AND d.coddoc = e.coddoc AND d.numinv = e.numinv
    LEFT JOIN InvArticulos a ON a.codbus = d.codbus
    LEFT JOIN InvFamilia f ON f.codfam = a.codfam
    LEFT JOIN InvSubFamilia sf ON sf.codfam = a.codfam AND sf.codsub = a.codsub
    LEFT JOIN venVendedores v ON v.codven = e.codven
    LEFT JOIN conCtacte c ON c.rutcte = e.rutcte
    LEFT JOIN venDocumentosSii s ON s.codsii = e.codsii
WHERE e.grudoc = 10 AND e.estado <> 9
    AND CONVERT(date, e.fecdoc) BETWEEN CONVERT(date, @fecini) AND CONVERT(date, @fecfin)
    AND (@codvenfin = 0 OR e.codven BETWEEN @codvenini AND @codvenfin)
    AND (@codsuc = 0 OR e.codsuc = @codsuc)
    AND e.rutcte BETWEEN @ctaini AND @ctafin
    AND (ISNULL(@codfam, '') IN ('', '0') OR a.codfam = @codfam)
    AND (ISNULL(@codsub, '') IN ('', '0') OR a.codsub = @codsub)
    AND (ISNULL(@codbus, '') IN ('', '0') OR d.codbus = @codbus)
    AND @incluirComisionesCero = 1
ORDER BY e.codven, e.fecdoc, e.numinv, d.numlin
GO
-- Márgenes de venta (report 032): each sales document line between two dates with its sale, cost and
-- margin, within the branch, seller, article, family, subfamily and customer ranges; codVenVale is the
-- seller of the voucher (the order in cotNotaPedido that has one) whose article the line invoiced
-- (cotReferencias), else the document's seller.
CREATE PROCEDURE sp_venMargenVentas @fecini datetime, @fecfin datetime, @codloci int, @codlocf int, @codveni int,
    @codvenf int, @codbusi varchar(30), @codbusf varchar(30), @famini varchar(10), @famfin varchar(10),
    @subini varchar(10), @subfin varchar(10), @ctaini int, @ctafin int
AS
SELECT e.coddoc, e.grudoc, e.numinv, e.fecdoc, d.numlin, a.codfam, a.codsub, a.codart, d.codbus, d.nomart, d.cantidad,
    d.preuni, d.pretot, d.costo, e.codloc, f.nomfam, sf.nomsub, s.nomsii AS nomdoc, s.alias_doc, a.codbar,
    CONVERT(varchar, e.codven) AS codven, v.nomven, d.pretot AS precioventa, d.cantidad * d.costo AS totalcosto,
    d.pretot - d.cantidad * d.costo AS MARGEN,
    CASE WHEN d.pretot = 0 THEN 0 ELSE (d.pretot - d.cantidad * d.costo) * 100 / d.pretot END AS porcMargen1,
    CASE WHEN d.costo = 0 THEN 0 ELSE (d.pretot - d.cantidad * d.costo) * 100 / (d.cantidad * d.costo) END AS porcMargen2,
    d.descuento, ISNULL(vale.vendedor, e.codven) AS codVenVale, vv.nomven AS nomVenVale
FROM venEncabezado e
    INNER JOIN venDetalle d ON d.grudoc = e.grudoc AND d.coddoc = e.coddoc AND d.numinv = e.numinv
    LEFT JOIN InvArticulos a ON a.codbus = d.codbus
    LEFT JOIN InvFamilia f ON f.codfam = a.codfam
    LEFT JOIN InvSubFamilia sf ON sf.codfam = a.codfam AND sf.codsub = a.codsub
    LEFT JOIN venVendedores v ON v.codven = e.codven
    LEFT JOIN venDocumentosSii s ON s.codsii = e.codsii
    LEFT JOIN (SELECT r.Tip_ref, r.Num_ref, r.Cod_bus, MIN(n.vendedor) AS vendedor FROM cotReferencias r
        INNER JOIN cotNotaPedido n ON n.coddoc = 2 AND n.numdoc = r.Num_NP AND n.vale <> 0
        GROUP BY r.Tip_ref, r.Num_ref, r.Cod_bus) vale ON vale.Tip_ref = e.codsii AND vale.Num_ref = CONVERT(varchar, e.numinv) AND vale.Cod_bus = d.codbus
    LEFT JOIN venVendedores vv ON vv.codven = ISNULL(vale.vendedor, e.codven)
WHERE e.grudoc = 10 AND e.estado <> 9
    AND CONVERT(date, e.fecdoc) BETWEEN CONVERT(date, @fecini) AND CONVERT(date, @fecfin)
    AND e.codloc BETWEEN @codloci AND @codlocf
    AND e.codven BETWEEN @codveni AND @codvenf
    AND d.codbus BETWEEN @codbusi AND @codbusf
    AND a.codfam BETWEEN @famini AND @famfin
    AND a.codsub BETWEEN @subini AND @subfin
    AND e.rutcte BETWEEN @ctaini AND @ctafin
ORDER BY a.codfam, a.codsub, d.codbus, e.fecdoc
GO
-- Lista de precios (report 026): the articles of price list @Lista with their net and gross price;
-- '0' (or 'Todas') means every list, family and subfamily.
CREATE PROCEDURE sp_venInformeListaPrecios @Lista varchar(20), @Familia varchar(10), @SubFamilia varchar(10)
AS
SELECT a.codbus, a.codbar, a.nomart, l.rf1, l.valor1, l.valorBruto1, l.valorBruto1 - l.valor1 AS IVA
FROM venListaDetalleRango l
    INNER JOIN InvArticulos a ON a.codbus = l.codbus
WHERE (@Lista IN ('', '0', 'Todas') OR CONVERT(varchar, l.codlis) = @Lista)
    AND (@Familia IN ('', '0') OR a.codfam = @Familia)
    AND (@SubFamilia IN ('', '0') OR a.codsub = @SubFamilia)
ORDER BY a.codbus, l.codlis
GO
-- Ranking de clientes (report 025): the first @cantidad customers by net sales between two dates
-- (@tipo 1 = the last ones), 0 = any branch, business unit.
CREATE PROCEDURE sp_venRankClientes @codsuc int, @fecini datetime, @fecfin datetime, @cantidad int, @tipo bit,
    @unineg int = 0, @analisis int = 0
AS
SELECT TOP (@cantidad) e.rutcte, c.nomcte, c.digcte,
    (SELECT COUNT(*) FROM venEncabezado x WHERE x.grudoc = 10 AND x.estado <> 9 AND x.rutcte = e.rutcte
        AND CONVERT(date, x.fecdoc) BETWEEN CONVERT(date, @fecini) AND CONVERT(date, @fecfin)
        AND (@codsuc = 0 OR x.codsuc = @codsuc) AND (@unineg = 0 OR x.unineg = @unineg)) AS totDoctos,
    (SELECT SUM(x.neto + x.exento) FROM venEncabezado x WHERE x.grudoc = 10 AND x.estado <> 9 AND x.rutcte = e.rutcte
        AND CONVERT(date, x.fecdoc) BETWEEN CONVERT(date, @fecini) AND CONVERT(date, @fecfin)
        AND (@codsuc = 0 OR x.codsuc = @codsuc) AND (@unineg = 0 OR x.unineg = @unineg)) AS ventaTotal,
    SUM(d.cantidad) AS unidadestotal, ISNULL((SELECT nomsuc FROM PriSucursales WHERE codsuc = @codsuc), 'TODAS') AS nomsuc
FROM venEncabezado e
    INNER JOIN venDetalle d ON d.grudoc = e.grudoc AND d.coddoc = e.coddoc AND d.numinv = e.numinv
    LEFT JOIN conCtacte c ON c.rutcte = e.rutcte
WHERE e.grudoc = 10 AND e.estado <> 9
    AND CONVERT(date, e.fecdoc) BETWEEN CONVERT(date, @fecini) AND CONVERT(date, @fecfin)
    AND (@codsuc = 0 OR e.codsuc = @codsuc)
    AND (@unineg = 0 OR e.unineg = @unineg)
GROUP BY e.rutcte, c.nomcte, c.digcte
ORDER BY CASE WHEN @tipo = 1 THEN ventaTotal ELSE -ventaTotal END
GO
-- Ventas por forma de pago (report 047, "Ventas del Día"): the sales documents between two dates with
-- their payment condition, what is paid and the balance; 0 means any customer, SII type, condition,
-- seller, with the date of the document's last payment (pagodocumentos, pvtPagos), and after them one row per
-- payment form (codpag -2, the report's "RESUMEN FORMAS DE PAGO") with what the documents' payments (pvtPagos) add up to in it.
CREATE PROCEDURE sp_venInformeVentasFPago @rut int, @tipodoc int, @formaPagDoc int, @condPag int, @vendedor int,
    @fecini datetime, @fecfin datetime, @condicion int
AS
SELECT e.rutcte, CONVERT(varchar, e.rutcte) + '-' + c.digcte AS RutCliente, c.nomcte, e.coddoc, e.codsii, s.alias_doc,
    e.numinv, e.fecdoc, e.fecven, e.total, p.nompag AS codpagFact, e.total - e.saldodocumento AS montoPagado,
    e.saldodocumento AS saldo, e.codpag, p.nompag, CASE WHEN e.saldodocumento = 0 THEN 'PAGADO' ELSE 'PENDIENTE' END AS estado,
    e.origen, (SELECT MAX(x.fecha) FROM (SELECT fechapago AS fecha FROM pagodocumentos WHERE tipondcto = e.codsii AND ndcto = e.numinv
        UNION ALL SELECT fecing FROM pvtPagos WHERE tipdoc = e.codsii AND numdoc = e.numinv) AS x) AS fechapago
FROM venEncabezado e
    LEFT JOIN conCtacte c ON c.rutcte = e.rutcte
    LEFT JOIN venDocumentosSii s ON s.codsii = e.codsii
    LEFT JOIN venCondicionPago p ON p.codpag = e.codpag
WHERE e.grudoc = 10 AND e.estado <> 9
    AND CONVERT(date, e.fecdoc) BETWEEN CONVERT(date, @fecini) AND CONVERT(date, @fecfin)
    AND (@rut = 0 OR e.rutcte = @rut)
    AND (@tipodoc = 0 OR e.codsii = @tipodoc)
    AND (@formaPagDoc = 0 OR e.codpag = @formaPagDoc)
    AND (@condPag = 0 OR e.codpag = @condPag)
    AND (@vendedor = 0 OR e.codven = @vendedor)
UNION ALL
-- the same documents (the stand-in has no WITH to name them once), their payments summed by form
SELECT NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, 0, NULL, SUM(g.monto), 0, -2, f.nompag, NULL, NULL, NULL
FROM pvtPagos g
    INNER JOIN venEncabezado e ON e.grudoc = 10 AND e.codsii = g.tipdoc AND e.numinv = g.numdoc
    INNER JOIN cobFormasPago f ON f.codpag = g.tipopago
WHERE e.estado <> 9 AND CONVERT(date, e.fecdoc) BETWEEN CONVERT(date, @fecini) AND CONVERT(date, @fecfin)
    AND (@rut = 0 OR e.rutcte = @rut) AND (@tipodoc = 0 OR e.codsii = @tipodoc)
    AND (@formaPagDoc = 0 OR e.codpag = @formaPagDoc) AND (@condPag = 0 OR e.codpag = @condPag)
    AND (@vendedor = 0 OR e.codven = @vendedor)
GROUP BY f.codpag, f.nompag
ORDER BY fecdoc, numinv
GO
-- Estadística por vendedor (report 001): per seller, the quotes (cotNotaPedido coddoc 1), orders (coddoc 2)
-- and sales documents between two dates, counted (tot*) and summed net (sum*); branch 0 = all.
CREATE PROCEDURE sp_venEstadisticasPorVendedor @codsuc int, @fecini datetime, @fecfin datetime
AS
SELECT v.codven, v.nomven, ISNULL(n.totcot, 0) AS totcot, ISNULL(n.sumcot, 0) AS sumcot, ISNULL(n.totped, 0) AS totped,
    ISNULL(n.sumped, 0) AS sumped, ISNULL(d.totven, 0) AS totven, ISNULL(d.sumven, 0) AS sumven
FROM venVendedores v
    LEFT JOIN (SELECT vendedor, SUM(CASE WHEN coddoc = 1 THEN 1 ELSE 0 END) AS totcot, SUM(CASE WHEN coddoc = 1 THEN neto ELSE 0 END) AS sumcot,
            SUM(CASE WHEN coddoc = 2 THEN 1 ELSE 0 END) AS totped, SUM(CASE WHEN coddoc = 2 THEN neto ELSE 0 END) AS sumped
        FROM cotNotaPedido
        WHERE (@codsuc = 0 OR codloc = @codsuc) AND CONVERT(date, fecha_ingreso) BETWEEN CONVERT(date, @fecini) AND CONVERT(date, @fecfin)
        GROUP BY vendedor) n ON n.vendedor = v.codven
    LEFT JOIN (SELECT codven, COUNT(*) AS totven, SUM(neto + exento) AS sumven
        FROM venEncabezado
        WHERE grudoc = 10 AND estado <> 9 AND (@codsuc = 0 OR codsuc = @codsuc)
            AND CONVERT(date, fecdoc) BETWEEN CONVERT(date, @fecini) AND CONVERT(date, @fecfin)
        GROUP BY codven) d ON d.codven = v.codven
ORDER BY v.codven
GO
-- Commission brackets (ClsComisiones): venTramos = order amount brackets with their commission %,
-- venTramosPorc = discount % brackets, venTramosFact = the factor applied to a bracket's commission for
-- a discount bracket (factor1).
CREATE TABLE venTramos (
    idtramos int IDENTITY(1,1) PRIMARY KEY,
    idtramosporc int NOT NULL DEFAULT 0,
    tipotramo varchar(20) NOT NULL,
    valortramoini decimal(18,2) NOT NULL DEFAULT 0,
    valortramofin decimal(18,2) NOT NULL DEFAULT 0,
    comision decimal(18,4) NOT NULL DEFAULT 0,
    loging varchar(100) NULL,
    fecing datetime NULL,
    logmod varchar(100) NULL,
    fecmod datetime NULL
)
INSERT INTO venTramos (tipotramo, valortramoini, valortramofin, comision, loging, fecing) VALUES ('TRAMO A', 0, 29999, 1, 'DEMO', GETDATE())
INSERT INTO venTramos (tipotramo, valortramoini, valortramofin, comision, loging, fecing) VALUES ('TRAMO B', 30000, 999999999, 2, 'DEMO', GETDATE())
GO
CREATE TABLE venTramosPorc (
    idtramosporc int IDENTITY(1,1) PRIMARY KEY,
    porcini decimal(18,2) NOT NULL DEFAULT 0,
    porcfin decimal(18,2) NOT NULL DEFAULT 0,
    loging varchar(100) NULL,
    fecing datetime NULL,
    logmod varchar(100) NULL,
    fecmod datetime NULL
)
INSERT INTO venTramosPorc (porcini, porcfin, loging, fecing) VALUES (0, 5, 'DEMO', GETDATE())
INSERT INTO venTramosPorc (porcini, porcfin, loging, fecing) VALUES (5.01, 100, 'DEMO', GETDATE())
GO
CREATE TABLE venTramosFact (
    idtramosfact int IDENTITY(1,1) PRIMARY KEY,
    idtramos int NOT NULL DEFAULT 0,
    tipotramo varchar(20) NULL,
    idtramosporc int NOT NULL DEFAULT 0,
    factor1 decimal(18,4) NOT NULL DEFAULT 1,
    factor2 decimal(18,4) NOT NULL DEFAULT 0,
    factor3 decimal(18,4) NOT NULL DEFAULT 0,
    factor4 decimal(18,4) NOT NULL DEFAULT 0,
    loging varchar(100) NULL,
    fecing datetime NULL,
    logmod varchar(100) NULL,
    fecmod datetime NULL
)
INSERT INTO venTramosFact (idtramos, tipotramo, idtramosporc, factor1, loging, fecing) VALUES (2, 'TRAMO B', 2, 0.5, 'DEMO', GETDATE())
GO
-- The commissions worked out on one PC (idpc) for report 028, one row per order.
CREATE TABLE venComisionesPaso (
    id int IDENTITY(1,1) PRIMARY KEY,
    idpc varchar(200) NOT NULL,
    vendedor int NOT NULL,
    numdoc int NOT NULL,
    fecha_ingreso datetime NULL,
    cod_articulo varchar(30) NULL,
    nomart varchar(200) NULL,
    cantventas int NOT NULL DEFAULT 0,
    totneto decimal(18,2) NOT NULL DEFAULT 0,
    totdescto decimal(18,2) NOT NULL DEFAULT 0,
    tramo varchar(20) NULL,
    comision decimal(18,4) NOT NULL DEFAULT 0,
    descto decimal(18,4) NOT NULL DEFAULT 0,
    factcom decimal(18,6) NOT NULL DEFAULT 0,
    totcom decimal(18,2) NOT NULL DEFAULT 0,
    loging varchar(100) NULL,
    fecing datetime NULL,
    logmod varchar(100) NULL,
    fecmod datetime NULL
)
GO
-- Comisiones por vendedor (report 028): the commissions worked out on PC @hostname, of one seller (0 = all)
-- between two dates, of one order (0 = all).
CREATE PROCEDURE sp_venComisionesVendedor @vendedor int, @hostname varchar(200), @fechaini datetime, @fechafin datetime,
    @documento int
AS
SELECT p.id, p.idpc, p.vendedor, v.nomven, p.numdoc, p.fecha_ingreso, p.cod_articulo, p.nomart, p.cantventas, p.totneto,
    p.totdescto, p.tramo, p.comision, p.descto, p.factcom, p.totcom, CONVERT(varchar, p.vendedor) + ' - ' + v.nomven AS codvennombre
FROM venComisionesPaso p
    LEFT JOIN venVendedores v ON v.codven = p.vendedor
WHERE p.idpc = @hostname
    AND (@vendedor = 0 OR p.vendedor = @vendedor)
    AND CONVERT(date, p.fecha_ingreso) BETWEEN CONVERT(date, @fechaini) AND CONVERT(date, @fechafin)
    AND (@documento = 0 OR p.numdoc = @documento)
ORDER BY p.vendedor, p.numdoc
GO
-- The point-of-sale vouchers (ClsPedido.Grabar_vALE, FrmRescateVales): one row per voucher of an order
-- (np); created here only when no other script has.
IF OBJECT_ID('PvtVales') IS NULL
    CREATE TABLE PvtVales (
        vale bigint NOT NULL,
        dtvale datetime NOT NULL,
        local int NOT NULL DEFAULT 1,
        np bigint NOT NULL,
        monto decimal(18,2) NOT NULL DEFAULT 0,
        idbalanza varchar(20) NULL,
        xml varchar(max) NULL,
        host varchar(200) NULL,
        codigobarras varchar(50) NULL,
        loging varchar(100) NULL,
        fecing datetime NULL DEFAULT GETDATE()
    )
GO
UPDATE cotNotaPedido SET vale = 7001, fechavale = GETDATE() WHERE coddoc = 2 AND numdoc = 201
UPDATE cotNotaPedido SET vale = 7002, fechavale = GETDATE() WHERE coddoc = 2 AND numdoc = 202
INSERT INTO PvtVales (vale, dtvale, local, np, monto, idbalanza, host, codigobarras, loging) VALUES (7001, GETDATE(), 1, 201, 59500, '1', 'CAJA1', '2000000070011', 'DEMO')
INSERT INTO PvtVales (vale, dtvale, local, np, monto, idbalanza, host, codigobarras, loging) VALUES (7002, GETDATE(), 1, 202, 17850, '1', 'CAJA1', '2000000070028', 'DEMO')
GO
-- Vouchers (ClsPedido.Lista_Vales) of the orders of type @coddoc between two dates with the order's
-- seller and state (estado of cotNotaPedido: 0 pending, 1 invoiced); -1 or '' means any state, 0 any
-- seller. @pago is not read.
CREATE PROCEDURE sp_venListadoVales @estado varchar(5), @coddoc varchar(5), @fecini datetime, @fecfin datetime,
    @vendedor varchar(10), @pago varchar(5)
AS
SELECT v.vale, v.dtvale, v.np, c.vendedor, ven.nomven, c.cliente, c.nomcte, v.monto, v.local, v.host,
    CASE WHEN c.estado = 1 THEN 'FACTURADO' ELSE 'PENDIENTE' END AS estado
FROM PvtVales v
    INNER JOIN cotNotaPedido c ON c.coddoc = @coddoc AND c.numdoc = v.np
    LEFT JOIN venVendedores ven ON ven.codven = c.vendedor
WHERE CONVERT(date, v.dtvale) BETWEEN CONVERT(date, @fecini) AND CONVERT(date, @fecfin)
    AND (@estado IN ('', '-1') OR c.estado = @estado)
    AND (@vendedor IN ('', '0') OR c.vendedor = @vendedor)
ORDER BY c.vendedor, v.dtvale, v.vale
GO
