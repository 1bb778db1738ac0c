-- Orders (nota de pedido, cotNotaPedido coddoc 2): their lines, the documents that dispatch them
-- (cotReferencias), the picking of their lines (CotNpPicking) and the procedures ClsPedido,
-- ClsPicking and the order reports call, in the order of their arguments.
USE Prixus_76123456
GO
-- The order lines and references of the demo orders (tables in 13_Cotizaciones.sql).
INSERT INTO cotNotaPedidoDetalle (coddoc, numdoc, numlin, cod_articulo, nomart, cantidad, precio, idlinea, total, fecha_entrega, codcen, codana)
VALUES (2, 201, 1, '0101001', 'MARTILLO CARPINTERO 16 OZ', 5, 10000, '2-201-1', 50000, GETDATE(), 1, 1)
INSERT INTO cotNotaPedidoDetalle (coddoc, numdoc, numlin, cod_articulo, nomart, cantidad, precio, idlinea, total, fecha_entrega, codcen, codana)
VALUES (2, 202, 1, '0101002', 'DESTORNILLADOR PALETA 6 MM', 6, 2500, '2-202-1', 15000, GETDATE(), 2, 1)
UPDATE cotNotaPedidoDetalle SET idlinea = '1-101-1', total = 100000, fecha_entrega = GETDATE() WHERE coddoc = 1 AND numdoc = 101 AND numlin = 1
INSERT INTO cotReferencias (Num_NP, Cod_bus, Tip_ref, Num_ref, Cantidad, fecha_entrega, login, fecha)
VALUES (202, '0101002', 1, 5001, 6, GETDATE(), 'DEMO', GETDATE())
GO
-- One quote or order with its lines (one row per line, the header's columns on each): what
-- ClsPedido.Leer reads from the first row and the order form lists.
CREATE PROCEDURE sp_CotNotaPedido_Sel @coddoc int, @numdoc bigint, @cliente int = 0, @p4 int = 0, @p5 int = 0,
    @p6 varchar(50) = '', @modo int = 0, @estado int = 0
AS
SELECT n.cotizacion, n.fecha_ingreso, n.orden_compra, n.cliente, n.nomcte, n.sucursal, n.contacto, n.dir_des,
    n.plazo_entrega, n.vendedor, n.analisis, n.comentarios, d.numlin, d.cod_articulo, d.nomart, d.cantidad,
    d.precio AS preuni, d.porcdescuento, d.descuento AS det_descuento, d.porcadicional, d.adicional,
    d.tip_impadi, d.imp_base, d.imp_variable, d.canalt, d.codcen, d.codana, d.fecha_entrega,
    d.fecha_termino AS det_fecha_termino, d.dirdes, d.glosa, d.idlinea, d.tipoexento, d.total,
    n.moneda, n.tasa, n.precio, n.costo, n.forma_pago, n.cantidad_dias, n.estado, n.impreso, n.listaprecio,
    n.descuento, n.pordescuento, n.fecha_Validez, n.poriva, n.codloc, n.codbod, n.exento, n.mon_exento, n.mon_iva,
    n.totimpadi, n.subtotal, n.neto, n.fecha_termino, n.motivo, n.tipoVenta, n.utm, n.desde_cotizacion,
    n.login AS loging, n.fecha_ingreso AS fecing, n.logmod, n.fecmod, n.idjumpseller, n.coditem,
    n.facturaAnticipada, n.numdocAnticipado, n.tipdocAnticipado, n.numTraspaso, n.oportunidad, n.destinoBoleta
FROM cotNotaPedido AS n
    LEFT JOIN cotNotaPedidoDetalle AS d ON d.coddoc = n.coddoc AND d.numdoc = n.numdoc
WHERE n.coddoc = @coddoc AND n.numdoc = @numdoc AND (@estado = 0 OR n.estado = @estado)
ORDER BY d.numlin
GO
-- The last number of a quote (1) or order (2).
CREATE PROCEDURE sp_CotUltimo_Docto @coddoc int
AS
SELECT ISNULL(MAX(numdoc), 0) AS numdoc FROM cotNotaPedido WHERE coddoc = @coddoc
GO
-- Saves a header: @nuevo 1 inserts (a number in use fails on the key), 0 updates the one there.
-- Either way its lines are dropped, for ClsPedido.Grabar_Detalle writes them all again.
CREATE PROCEDURE sp_CotGraba_NotaPedido @coddoc int, @numdoc bigint, @cotizacion bigint, @fecha_ingreso datetime,
    @orden_compra varchar(50), @cliente int, @sucursal int, @contacto int, @dir_des varchar(200),
    @plazo_entrega varchar(50), @vendedor int, @analisis int, @comentarios varchar(500), @cod_articulo varchar(30),
    @cantidad decimal(18,4), @moneda int, @tasa decimal(18,4), @precio decimal(18,2), @forma_pago int,
    @cantidad_dias int, @listaprecio int, @descuento decimal(18,2), @poriva decimal(18,2), @estado int,
    @fecha_validez datetime, @login varchar(100), @codloc int, @costo decimal(18,2), @codbod int,
    @com_des varchar(100), @ciu_des varchar(100), @exento int, @mon_iva decimal(18,2), @mon_exento decimal(18,2),
    @totimpadi decimal(18,2), @fecha_termino varchar(30), @tipoVenta int, @desde_cotizacion int, @origen int, @nuevo int,
    @utm decimal(18,2), @pordescuento decimal(18,2), @idjumpseller bigint, @coditem int, @facturaAnticipada int,
    @numdocAnticipado int, @tipdocAnticipado int, @idWoocommerce bigint, @oportunidad int, @url varchar(300),
    @destinoBoleta int
AS
IF @nuevo = 1
    INSERT INTO cotNotaPedido (coddoc, numdoc, fecha_ingreso, login)
    VALUES (@coddoc, @numdoc, @fecha_ingreso, @login)
UPDATE cotNotaPedido SET cotizacion = @cotizacion, fecha_ingreso = @fecha_ingreso, orden_compra = @orden_compra,
    cliente = @cliente, nomcte = (SELECT c.nomcte FROM conCtacte AS c WHERE c.rutcte = @cliente),
    sucursal = @sucursal, contacto = @contacto, dir_des = @dir_des, plazo_entrega = @plazo_entrega,
    vendedor = @vendedor, analisis = @analisis, comentarios = @comentarios, moneda = @moneda, tasa = @tasa,
    precio = @precio, forma_pago = @forma_pago, cantidad_dias = @cantidad_dias, listaprecio = @listaprecio,
    descuento = @descuento, poriva = @poriva, estado = @estado, fecha_Validez = @fecha_validez, codloc = @codloc,
    costo = @costo, codbod = @codbod, com_des = @com_des, ciu_des = @ciu_des, exento = @exento, mon_iva = @mon_iva,
    mon_exento = @mon_exento, totimpadi = @totimpadi, fecha_termino = CONVERT(datetime, NULLIF(@fecha_termino, '')), tipoVenta = @tipoVenta,
    desde_cotizacion = @desde_cotizacion, origen = @origen, utm = @utm, pordescuento = @pordescuento,
    neto = @precio - @mon_iva - @totimpadi - @mon_exento, subtotal = @precio - @mon_iva - @totimpadi + @descuento,
    idjumpseller = @idjumpseller, coditem = @coditem, facturaAnticipada = @facturaAnticipada,
    numdocAnticipado = @numdocAnticipado, tipdocAnticipado = @tipdocAnticipado, idWoocommerce = @idWoocommerce,
    oportunidad = @oportunidad, url = @url, destinoBoleta = @destinoBoleta, logmod = @login, fecmod = GETDATE()
WHERE coddoc = @coddoc AND numdoc = @numdoc
DELETE FROM cotNotaPedidoDetalle WHERE coddoc = @coddoc AND numdoc = @numdoc
IF @coddoc = 1 AND @oportunidad > 0
    UPDATE crmOportunidad SET idCotizacion = @numdoc WHERE id = @oportunidad
GO
-- One line; a line with no idlinea gets "coddoc-numdoc-numlin".
CREATE PROCEDURE sp_CotGraba_NotaPedido_Detalle @coddoc int, @numdoc bigint, @numlin int, @cod_articulo varchar(30),
    @cantidad decimal(18,4), @precio decimal(18,4), @porcdescuento decimal(18,4), @descuento decimal(18,2),
    @prelis decimal(18,4), @glosa varchar(1000), @canalt decimal(18,4), @porcadicional decimal(18,4),
    @adicional decimal(18,2), @codcen int, @codana int, @tip_impadi int, @fecha_entrega varchar(30),
    @fecha_termino varchar(30), @dirdes varchar(200), @nomart varchar(200), @preunibruto decimal(18,4),
    @idlinea varchar(60), @imp_base decimal(18,4), @imp_variable decimal(18,4), @listaprecio int,
    @preciovar decimal(18,4), @tipoexento int, @descuentolinealneto decimal(18,2), @descuentoglobal decimal(18,2),
    @promocion int, @pos_item varchar(20), @codbod int
AS
INSERT INTO cotNotaPedidoDetalle (coddoc, numdoc, numlin, cod_articulo, nomart, cantidad, precio, porcdescuento,
    descuento, prelis, glosa, canalt, porcadicional, adicional, codcen, codana, tip_impadi, fecha_entrega,
    fecha_termino, dirdes, preunibruto, idlinea, imp_base, imp_variable, listaprecio, preciovar, tipoexento,
    descuentolinealneto, descuentoglobal, promocion, pos_item, codbod, total)
VALUES (@coddoc, @numdoc, @numlin, @cod_articulo, @nomart, @cantidad, @precio, @porcdescuento, @descuento, @prelis,
    @glosa, @canalt, @porcadicional, @adicional, @codcen, @codana, @tip_impadi, CONVERT(datetime, NULLIF(@fecha_entrega, '')), CONVERT(datetime, NULLIF(@fecha_termino, '')),
    @dirdes, @preunibruto,
    CASE WHEN @idlinea = '' THEN CAST(@coddoc AS varchar(10)) + '-' + CAST(@numdoc AS varchar(20)) + '-' + CAST(@numlin AS varchar(10)) ELSE @idlinea END,
    @imp_base, @imp_variable, @listaprecio, @preciovar, @tipoexento, @descuentolinealneto, @descuentoglobal,
    @promocion, @pos_item, @codbod, @cantidad * @precio - @descuento)
GO
-- Deletes a quote or order with its lines and references.
CREATE PROCEDURE sp_CotNotaPedido_Del @coddoc int, @numdoc bigint, @login varchar(100), @tipo_eliminacion int
AS
DELETE FROM cotNotaPedidoDetalle WHERE coddoc = @coddoc AND numdoc = @numdoc
IF @coddoc = 2
    DELETE FROM cotReferencias WHERE Num_NP = @numdoc
DELETE FROM cotNotaPedido WHERE coddoc = @coddoc AND numdoc = @numdoc
GO
CREATE PROCEDURE sp_CotGraba_Estado @coddoc int, @numdoc bigint, @estado int
AS
UPDATE cotNotaPedido SET estado = @estado WHERE coddoc = @coddoc AND numdoc = @numdoc
GO
-- The pending quotes (coddoc 1) of a client for ayuDoctosCliente with Tag 1, whatever document the first
-- argument names: number, date, client, name, the order that took it and the purchase order; 0 or '' = all.
CREATE PROCEDURE sp_cotNotaPedido_Sel_All_Cot @coddoc int, @numdoc bigint, @cliente int, @cotizacion bigint,
    @orden_compra varchar(50), @nomcte varchar(100), @modo int = 0
AS
SELECT n.numdoc, n.fecha_ingreso, n.cliente, n.nomcte,
    ISNULL((SELECT MAX(p.numdoc) FROM cotNotaPedido AS p WHERE p.coddoc = 2 AND p.cotizacion = n.numdoc), 0) AS cotizacion, n.orden_compra
FROM cotNotaPedido AS n
WHERE n.coddoc = 1 AND n.estado = 0 AND (@numdoc = 0 OR n.numdoc = @numdoc) AND (@cliente = 0 OR n.cliente = @cliente)
    AND (@orden_compra = '' OR @orden_compra = '0' OR n.orden_compra = @orden_compra)
    AND (@nomcte = '' OR n.nomcte LIKE @nomcte)
ORDER BY n.numdoc DESC
GO
-- A document that dispatches @cantidad of an order's article.
CREATE PROCEDURE sp_cotGraba_Referencia @numnp bigint, @codbus varchar(30), @tip_ref int, @num_ref bigint,
    @cantidad decimal(18,4), @fecha_entrega datetime, @dirdes varchar(200), @login varchar(100)
AS
INSERT INTO cotReferencias (Num_NP, Cod_bus, Tip_ref, Num_ref, Cantidad, fecha_entrega, dirdes, login, fecha)
VALUES (@numnp, @codbus, @tip_ref, @num_ref, @cantidad, @fecha_entrega, @dirdes, @login, GETDATE())
GO
-- An order is delivered (estado 1) once its references cover every line; returns the state.
CREATE PROCEDURE sp_cotActualiza_EstadoNP @numdoc bigint
AS
UPDATE cotNotaPedido SET estado = CASE WHEN EXISTS (SELECT 1 FROM cotNotaPedidoDetalle AS d
        WHERE d.coddoc = 2 AND d.numdoc = @numdoc AND d.cantidad > ISNULL((SELECT SUM(r.Cantidad) FROM cotReferencias AS r
            WHERE r.Num_NP = @numdoc AND r.Cod_bus = d.cod_articulo), 0)) THEN 0 ELSE 1 END
WHERE coddoc = 2 AND numdoc = @numdoc AND estado IN (0, 1)
SELECT estado FROM cotNotaPedido WHERE coddoc = 2 AND numdoc = @numdoc
GO
-- Quantities picked from an order line for the next dispatch; despachado 1 once dispatched.
CREATE TABLE CotNpPicking (
    id int NOT NULL,
    idlinea varchar(60) NOT NULL,
    codbus varchar(30) NOT NULL,
    cantidad decimal(18,4) NOT NULL DEFAULT 0,
    fecha datetime NULL,
    login varchar(100) NULL,
    despachado int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE sp_cotPicking_Ins @id int, @idlinea varchar(60), @codbus varchar(30), @cantidad decimal(18,4),
    @fecha datetime, @login varchar(100)
AS
INSERT INTO CotNpPicking (id, idlinea, codbus, cantidad, fecha, login) VALUES (@id, @idlinea, @codbus, @cantidad, @fecha, @login)
GO
-- The last number of a sales document type (group, code), as ClsEncabezado.UltimoDocto reads it: a range of
-- receipts registered as one row (FrmRegistroBoletas) ends at numinvfin.
CREATE PROCEDURE sp_VenUltimo_Docto @coddoc int, @grudoc int, @codloc int = 0, @caja int = 0
AS
SELECT ISNULL(MAX(CASE WHEN numinvfin > numinv THEN numinvfin ELSE numinv END), 0) AS numinv FROM venEncabezado
WHERE grudoc = @grudoc AND coddoc = @coddoc
GO
-- Pending order lines (report 018): what is left to dispatch of each line of the pending orders
-- (estado 0) of a period; 0 means all for a number range end, the client, branch, seller and analysis.
CREATE PROCEDURE sp_cotDespachosPendientes @npini bigint, @npfin bigint, @cliente int, @codsuc int, @fecini datetime,
    @fecfin datetime, @vendedor int, @analisis int
AS
SELECT n.numdoc AS NP, n.fecha_ingreso, n.orden_compra AS Orden_de_Compra, CAST(n.cliente AS varchar(12)) AS RutCliente,
    n.nomcte AS Cliente, v.nomven AS Vendedor, d.cod_articulo AS Articulo, d.nomart, d.fecha_entrega AS Fecha_Entrega,
    d.precio AS Precio,
    d.cantidad - ISNULL((SELECT SUM(r.Cantidad) FROM cotReferencias AS r WHERE r.Num_NP = n.numdoc AND r.Cod_bus = d.cod_articulo), 0) AS Saldo,
    (d.cantidad - ISNULL((SELECT SUM(r.Cantidad) FROM cotReferencias AS r WHERE r.Num_NP = n.numdoc AND r.Cod_bus = d.cod_articulo), 0)) * d.precio AS Total
FROM cotNotaPedido AS n
    INNER JOIN cotNotaPedidoDetalle AS d ON d.coddoc = n.coddoc AND d.numdoc = n.numdoc
    LEFT JOIN venVendedores AS v ON v.codven = n.vendedor
WHERE n.coddoc = 2 AND n.estado = 0
    AND CONVERT(date, n.fecha_ingreso) BETWEEN CONVERT(date, @fecini) AND CONVERT(date, @fecfin)
    AND n.numdoc >= @npini AND (@npfin = 0 OR n.numdoc <= @npfin)
    AND (@cliente = 0 OR n.cliente = @cliente) AND (@codsuc = 0 OR n.codloc = @codsuc)
    AND (@vendedor = 0 OR n.vendedor = @vendedor) AND (@analisis = 0 OR n.analisis = @analisis)
ORDER BY n.numdoc, d.numlin
GO
-- Order (@coddoc 2) or quote (1) lines by article (report 039) between two dates; '' or 0 means all.
CREATE PROCEDURE sp_venPedidosporArticulo @fecini datetime, @fecfin datetime, @rutcte int, @codfam varchar(10),
    @codsub varchar(10), @artini varchar(30), @artfin varchar(30), @codloc int, @coddoc int, @unineg int, @codana int,
    @codven int, @totcodfam int, @Totcodsub int, @Totcodart int, @tipo int
AS
SELECT n.numdoc, n.cliente, c.digcte, n.nomcte, n.orden_compra, n.fecha_ingreso, d.cod_articulo, d.nomart, d.codcen,
    d.codana AS analisis, d.fecha_entrega, d.cantidad, d.precio, d.porcdescuento AS pordescuento, d.descuento,
    n.vendedor AS codven, v.nomven, d.total, n.unineg, a.descripcion AS nomana, n.codloc, s.nomsuc, i.codalt
FROM cotNotaPedido AS n
    INNER JOIN cotNotaPedidoDetalle AS d ON d.coddoc = n.coddoc AND d.numdoc = n.numdoc
    LEFT JOIN conCtacte AS c ON c.rutcte = n.cliente
    LEFT JOIN venVendedores AS v ON v.codven = n.vendedor
    LEFT JOIN conAnalisis AS a ON a.codigoAnalisis = d.codana
    LEFT JOIN PriSucursales AS s ON s.codsuc = n.codloc
    LEFT JOIN InvArticulos AS i ON i.codbus = d.cod_articulo
WHERE n.coddoc = @coddoc AND CONVERT(date, n.fecha_ingreso) BETWEEN CONVERT(date, @fecini) AND CONVERT(date, @fecfin)
    AND (@rutcte = 0 OR n.cliente = @rutcte)
    AND (@codfam = '' OR @codfam = '0' OR i.codfam = @codfam) AND (@codsub = '' OR @codsub = '0' OR i.codsub = @codsub)
    AND (@artini = '' OR d.cod_articulo >= @artini) AND (@artfin = '' OR d.cod_articulo <= @artfin)
    AND (@codloc = 0 OR n.codloc = @codloc) AND (@unineg = 0 OR n.unineg = @unineg)
    AND (@codana = 0 OR d.codana = @codana) AND (@codven = 0 OR n.vendedor = @codven)
ORDER BY d.cod_articulo, n.numdoc
GO
-- Order trace (report 003 and its Excel export): each line of the orders of a period with each document
-- that dispatched it (cotReferencias) in a dispatch period; @cliente '' or 0 and @codsuc 0 mean all.
CREATE PROCEDURE sp_venTrazaNP_Des_Detalle @fecini datetime, @fecfin datetime, @fecinides datetime, @fecfindes datetime,
    @cliente varchar(12), @codsuc int
AS
SELECT n.numdoc, n.fecha_ingreso, n.cliente AS rutcte, c.digcte, n.nomcte, v.nomven, d.cod_articulo AS codbus, d.nomart,
    d.cantidad, d.total AS pretot, d.fecha_entrega, ISNULL(doc.nomdoc, '') AS alias_doc, r.Num_ref AS numdocref,
    r.fecha AS fecdocref, ISNULL(r.Cantidad, 0) AS cantidadref, ISNULL(n.motivo, '') AS motivodesc
FROM cotNotaPedido AS n
    INNER JOIN cotNotaPedidoDetalle AS d ON d.coddoc = n.coddoc AND d.numdoc = n.numdoc
    LEFT JOIN cotReferencias AS r ON r.Num_NP = n.numdoc AND r.Cod_bus = d.cod_articulo
        AND CONVERT(date, r.fecha) BETWEEN CONVERT(date, @fecinides) AND CONVERT(date, @fecfindes)
    LEFT JOIN VenDocumentos AS doc ON doc.grudoc = 50 AND doc.coddoc = r.Tip_ref
    LEFT JOIN conCtacte AS c ON c.rutcte = n.cliente
    LEFT JOIN venVendedores AS v ON v.codven = n.vendedor
WHERE n.coddoc = 2 AND CONVERT(date, n.fecha_ingreso) BETWEEN CONVERT(date, @fecini) AND CONVERT(date, @fecfin)
    AND (@cliente = '' OR @cliente = '0' OR n.cliente = @cliente) AND (@codsuc = 0 OR n.codloc = @codsuc)
ORDER BY n.numdoc, d.numlin
GO
-- Order lines by business unit and analysis (reports 036-041 and the orders report): @tipo 1 every order of
-- the period, 2 only what is left to dispatch of the pending ones; 0 means all for the other filters, and an
-- empty family, subfamily or article bound (Informe 19) any.
CREATE PROCEDURE sp_cotDespachosPendientesUniNegAnalisis @npini bigint, @npfin bigint, @cliente int, @codsuc int,
    @fecini datetime, @fecfin datetime, @vendedor int, @analisis int, @unineg int, @tipo int,
    @codfam varchar(10) = '', @codsub varchar(10) = '', @codbusini varchar(30) = '', @codbusfin varchar(30) = ''
AS
SELECT n.numdoc AS NP, n.orden_compra AS Orden_de_Compra, v.nomven AS Vendedor, CAST(n.cliente AS varchar(12)) AS RutCliente,
    n.nomcte AS Cliente, d.cod_articulo AS Articulo, ISNULL(a.descripcion, '') AS Analisis, d.fecha_entrega AS Fecha_Entrega,
    n.fecha_ingreso, d.cantidad AS Cantidad_Solicitada,
    ISNULL((SELECT SUM(r.Cantidad) FROM cotReferencias AS r WHERE r.Num_NP = n.numdoc AND r.Cod_bus = d.cod_articulo), 0) AS Cantidad_Despachada,
    d.cantidad - ISNULL((SELECT SUM(r.Cantidad) FROM cotReferencias AS r WHERE r.Num_NP = n.numdoc AND r.Cod_bus = d.cod_articulo), 0) AS Saldo,
    d.precio AS Precio, d.total AS Total, d.nomart, d.codana AS codanadetalle, ISNULL(a.descripcion, '') AS analisisdetalle,
    d.codcen AS coduninegdetalle, ISNULL(u.descripcion, '') AS uninegdetalle
FROM cotNotaPedido AS n
    INNER JOIN cotNotaPedidoDetalle AS d ON d.coddoc = n.coddoc AND d.numdoc = n.numdoc
    LEFT JOIN venVendedores AS v ON v.codven = n.vendedor
    LEFT JOIN conAnalisis AS a ON a.codigoAnalisis = d.codana
    LEFT JOIN conUnidadNegocio AS u ON u.idUniNeg = d.codcen
    LEFT JOIN InvArticulos AS i ON i.codbus = d.cod_articulo
WHERE n.coddoc = 2 AND CONVERT(date, n.fecha_ingreso) BETWEEN CONVERT(date, @fecini) AND CONVERT(date, @fecfin)
    AND (@codfam = '' OR i.codfam = @codfam) AND (@codsub = '' OR i.codsub = @codsub)
    AND (@codbusini = '' OR d.cod_articulo >= @codbusini) AND (@codbusfin = '' OR d.cod_articulo <= @codbusfin)
    AND n.numdoc >= @npini AND (@npfin = 0 OR n.numdoc <= @npfin)
    AND (@cliente = 0 OR n.cliente = @cliente) AND (@codsuc = 0 OR n.codloc = @codsuc)
    AND (@vendedor = 0 OR n.vendedor = @vendedor) AND (@analisis = 0 OR d.codana = @analisis)
    AND (@unineg = 0 OR d.codcen = @unineg) AND (@tipo <> 2 OR n.estado = 0)
ORDER BY n.numdoc, d.numlin
GO
-- Quote lines by article (report 029) delivered between @entregai and @entregaf: what each quote asked, what
-- its orders took (Cantidad_Despachada) and the rest; @tipo 1 every quote, 3 the pending ones; 0 or '' = all.
CREATE PROCEDURE sp_cotCotizacionArticulos @numdoci bigint, @numdocf bigint, @cliente int, @codsuc int, @entregai datetime,
    @entregaf datetime, @codven int, @codana int, @coduni int, @tipo int, @codfam varchar(10), @codsub varchar(10),
    @codbusini varchar(30), @codbusfin varchar(30)
AS
SELECT n.numdoc AS N_Cotizacion, n.orden_compra AS Orden_de_Compra, v.nomven AS Vendedor, d.cod_articulo AS Articulo,
    d.nomart AS Descripcion_Articulo, d.fecha_entrega AS Fecha_Entrega, n.fecha_ingreso, d.cantidad AS Cantidad_Solicitada,
    ISNULL((SELECT SUM(p.cantidad) FROM cotNotaPedidoDetalle AS p INNER JOIN cotNotaPedido AS o ON o.coddoc = p.coddoc AND o.numdoc = p.numdoc
        WHERE o.coddoc = 2 AND o.cotizacion = n.numdoc AND p.cod_articulo = d.cod_articulo), 0) AS Cantidad_Despachada,
    d.cantidad - ISNULL((SELECT SUM(p.cantidad) FROM cotNotaPedidoDetalle AS p INNER JOIN cotNotaPedido AS o ON o.coddoc = p.coddoc AND o.numdoc = p.numdoc
        WHERE o.coddoc = 2 AND o.cotizacion = n.numdoc AND p.cod_articulo = d.cod_articulo), 0) AS Saldo,
    d.codana AS codanalisis, i.codfam AS CodFamilia, i.codsub AS CodsubFamilia, f.nomfam AS NombreFamilia, s.nomsub AS NombreSubFamilia,
    d.precio, d.total, CAST(n.cliente AS varchar(12)) + '-' + ISNULL(c.digcte, '') AS RutDVCliente, n.nomcte AS Cliente,
    CASE n.estado WHEN 0 THEN 'PENDIENTE' WHEN 1 THEN 'CON PEDIDO' ELSE 'CERRADA' END AS estado, n.fecha_Validez AS Fecha_Vencimiento,
    ISNULL(u.descripcion, '') AS UNegocio, d.codcen AS idUniNeg, ISNULL(u.descripcion, '') AS descripcion,
    ISNULL(a.descripcion, '') AS Analisis, n.vendedor AS codven
FROM cotNotaPedido AS n
    INNER JOIN cotNotaPedidoDetalle AS d ON d.coddoc = n.coddoc AND d.numdoc = n.numdoc
    LEFT JOIN conCtacte AS c ON c.rutcte = n.cliente
    LEFT JOIN venVendedores AS v ON v.codven = n.vendedor
    LEFT JOIN InvArticulos AS i ON i.codbus = d.cod_articulo
    LEFT JOIN InvFamilia AS f ON f.codfam = i.codfam
    LEFT JOIN InvSubFamilia AS s ON s.codfam = i.codfam AND s.codsub = i.codsub
    LEFT JOIN conUnidadNegocio AS u ON u.idUniNeg = d.codcen
    LEFT JOIN conAnalisis AS a ON a.codigoAnalisis = d.codana
WHERE n.coddoc = 1 AND CONVERT(date, d.fecha_entrega) BETWEEN CONVERT(date, @entregai) AND CONVERT(date, @entregaf)
    AND n.numdoc >= @numdoci AND (@numdocf = 0 OR n.numdoc <= @numdocf)
    AND (@cliente = 0 OR n.cliente = @cliente) AND (@codsuc = 0 OR n.codloc = @codsuc)
    AND (@codven = 0 OR n.vendedor = @codven) AND (@codana = 0 OR d.codana = @codana) AND (@coduni = 0 OR d.codcen = @coduni)
    AND (@tipo <> 3 OR n.estado = 0)
    AND (@codfam = '' OR @codfam = '0' OR i.codfam = @codfam) AND (@codsub = '' OR @codsub = '0' OR i.codsub = @codsub)
    AND (@codbusini = '' OR d.cod_articulo >= @codbusini) AND (@codbusfin = '' OR d.cod_articulo <= @codbusfin)
ORDER BY d.cod_articulo, n.numdoc
GO
-- The documents that answer an order (FrmReferencias): each document of cotReferencias for order @numdoc
-- (its type, number and date) with the order's voucher; @tipo only chooses the columns the form shows.
CREATE PROCEDURE sp_venReferencias @tipo int, @coddoc int, @numdoc bigint
AS
SELECT DISTINCT ISNULL(d.nomdoc, '') AS nomdoc, r.Num_ref AS numdocref, r.fecha AS fecdocref, n.vale, n.fechavale
FROM cotReferencias AS r
    INNER JOIN cotNotaPedido AS n ON n.coddoc = @coddoc AND n.numdoc = r.Num_NP
    LEFT JOIN VenDocumentos AS d ON d.grudoc = 50 AND d.coddoc = r.Tip_ref
WHERE r.Num_NP = @numdoc
ORDER BY r.Num_ref
GO
