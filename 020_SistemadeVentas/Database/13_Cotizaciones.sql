-- Quotes (coddoc 1) and orders (coddoc 2) as ClsPedido reads and writes them: the lines, the
-- references of an order's lines, the quote parameters (ClsParamCot) and the procedures behind
-- Leer/LeerCotizacion, Grabar, Grabar_Detalle, Borrar, UltimoDocto, Graba_Estado and Ds_Plantilla
-- (report 002 Cotizacion); and the list of the CRM masters (AyuMaestrosCRM).
USE Prixus_76123456
GO
CREATE TABLE cotNotaPedidoDetalle (
    coddoc int NOT NULL,
    numdoc bigint NOT NULL,
    numlin int NOT NULL,
    cod_articulo varchar(30) NOT NULL,
    cantidad decimal(18,4) NOT NULL DEFAULT 0,
    precio decimal(18,4) NOT NULL DEFAULT 0,
    porcdescuento decimal(18,4) NOT NULL DEFAULT 0,
    descuento decimal(18,4) NOT NULL DEFAULT 0,
    prelis decimal(18,4) NOT NULL DEFAULT 0,
    glosa varchar(500) NULL,
    canalt decimal(18,4) NOT NULL DEFAULT 0,
    porcadicional decimal(18,4) NOT NULL DEFAULT 0,
    adicional decimal(18,4) NOT NULL DEFAULT 0,
    codcen int NOT NULL DEFAULT 0,
    codana int NOT NULL DEFAULT 0,
    tip_adicional int NOT NULL DEFAULT 0,
    fechaentrega datetime NULL,
    fechatermino datetime NULL,
    dirdes varchar(200) NULL,
    nomart varchar(200) NULL,
    preunibruto decimal(18,4) NOT NULL DEFAULT 0,
    idlinea varchar(50) NULL,
    imp_base decimal(18,4) NOT NULL DEFAULT 0,
    imp_variable decimal(18,4) NOT NULL DEFAULT 0,
    listaprecio int NOT NULL DEFAULT 0,
    preciovar decimal(18,4) NOT NULL DEFAULT 0,
    tipoexento int NOT NULL DEFAULT 0,
    descuentolinealneto decimal(18,4) NOT NULL DEFAULT 0,
    descuentoglobal decimal(18,4) NOT NULL DEFAULT 0,
    promocion int NOT NULL DEFAULT 0,
    pos_item varchar(50) NULL,
    codbod int NOT NULL DEFAULT 0,
    PRIMARY KEY (coddoc, numdoc, numlin)
)
INSERT INTO cotNotaPedidoDetalle (coddoc, numdoc, numlin, cod_articulo, cantidad, precio, prelis, nomart)
VALUES (1, 101, 1, '0101001', 10, 10000, 10000, 'MARTILLO CARPINTERO 16 OZ')
GO
-- The order lines that serve a document (Num_NP = order, Tip_ref/Num_ref = the document).
CREATE TABLE cotReferencias (
    Num_NP bigint NOT NULL,
    Cod_bus varchar(30) NOT NULL,
    Tip_ref int NOT NULL,
    Num_ref varchar(30) NOT NULL,
    Cant_des decimal(18,4) NOT NULL DEFAULT 0,
    Fec_ent datetime NULL,
    Dir_des varchar(200) NULL,
    login varchar(100) NULL
)
GO
-- One row: the quote and order settings (ClsParamCot.Leer/Grabar) and the texts of the printed quote.
CREATE TABLE CotParametros (
    año int NOT NULL DEFAULT 0,
    mes int NOT NULL DEFAULT 0,
    coninven int NOT NULL DEFAULT 0,
    conventa int NOT NULL DEFAULT 0,
    acero decimal(18,4) NOT NULL DEFAULT 0,
    zincado decimal(18,4) NOT NULL DEFAULT 0,
    galvanizado decimal(18,4) NOT NULL DEFAULT 0,
    manoobra decimal(18,4) NOT NULL DEFAULT 0,
    margen decimal(18,4) NOT NULL DEFAULT 0,
    maxdesclin decimal(18,4) NOT NULL DEFAULT 100,
    version varchar(20) NULL,
    cambiaprecio int NOT NULL DEFAULT 1,
    maxdescuento decimal(18,4) NOT NULL DEFAULT 100,
    coment varchar(500) NULL,
    ultactualizacion varchar(50) NULL,
    dias_val int NOT NULL DEFAULT 15,
    cot_obli int NOT NULL DEFAULT 0,
    mod_nven int NOT NULL DEFAULT 0,
    nombre_iso_cot varchar(100) NULL,
    version_iso_cot varchar(50) NULL,
    emailfaltaexistencia varchar(200) NULL,
    emailfaltaexistenciaactivo int NOT NULL DEFAULT 0,
    cambiafechaemisionped int NOT NULL DEFAULT 0,
    cambiacorrelativoped int NOT NULL DEFAULT 1,
    stocknp int NOT NULL DEFAULT 0,
    largodescripcioncot int NOT NULL DEFAULT 100,
    largoglosacot int NOT NULL DEFAULT 500,
    lineasglosacot int NOT NULL DEFAULT 5,
    largoglosadetcot int NOT NULL DEFAULT 500,
    lineasglosadetcot int NOT NULL DEFAULT 5,
    largodescripcionped int NOT NULL DEFAULT 100,
    largoglosaped int NOT NULL DEFAULT 500,
    lineasglosaped int NOT NULL DEFAULT 5,
    largoglosadetped int NOT NULL DEFAULT 500,
    lineasglosadetped int NOT NULL DEFAULT 5,
    diasEntrega int NOT NULL DEFAULT 0,
    chkActivo int NOT NULL DEFAULT 0,
    destinodefecto int NOT NULL DEFAULT 0,
    conceptoFecha int NOT NULL DEFAULT 0,
    canaltNotaPedido int NOT NULL DEFAULT 0,
    series_lotes int NOT NULL DEFAULT 0
)
INSERT INTO CotParametros (año, mes, coment, ultactualizacion, nombre_iso_cot, version_iso_cot)
VALUES (2026, 1, 'PRECIOS NETOS, VALIDOS SEGUN FECHA DE VALIDEZ', '01-01-2026', 'COTIZACION', '1')
GO
-- A quote or order by number (@cliente > 0: of that customer; @estado > 0: in that state), with the
-- columns that ClsPedido.Leer reads.
CREATE PROCEDURE sp_CotNotaPedido_Sel @coddoc int, @numdoc bigint, @cliente int, @cotizacion bigint, @orden bigint,
    @texto varchar(100), @modo int, @estado int = 0
AS
SELECT n.*, 0 AS analisis, '' AS cod_articulo, 0 AS cantidad, 0 AS moneda, 0 AS tasa, 0 AS costo, 0 AS cantidad_dias,
    0 AS codbod, 0 AS exento, NULL AS fecha_termino, 0 AS utm, n.cotizacion AS desde_Cotizacion, NULL AS idjumpseller,
    0 AS coditem, 0 AS facturaAnticipada, 0 AS numdocAnticipado, 0 AS tipdocAnticipado, 0 AS numTraspaso, 0 AS destinoBoleta
FROM cotNotaPedido AS n
WHERE n.coddoc = @coddoc AND n.numdoc = @numdoc
    AND (@cliente = 0 OR n.cliente = @cliente)
    AND (@estado = 0 OR n.estado = @estado)
GO
-- Writes the header (@nuevo = 1: a new number, which fails when it is taken) and clears its lines,
-- which Grabar_Detalle then writes one by one. A quote made from an opportunity converts it.
CREATE PROCEDURE sp_CotGraba_NotaPedido @coddoc int, @numdoc bigint, @cotizacion bigint, @fecha_ingreso datetime,
    @orden_compra varchar(50), @cliente int, @sucursal int, @contacto int, @dir_des varchar(200), @plazo_entrega varchar(50),
    @vendedor int, @analisis int, @comentarios varchar(500), @cod_articulo varchar(30), @cantidad decimal(18,4),
    @moneda int, @tasa decimal(18,4), @precio decimal(18,2), @forma_pago int, @cantidad_dias int, @listaprecio int,
    @descuento decimal(18,2), @poriva decimal(18,2), @estado int, @fecha_validez datetime, @login varchar(100),
    @codloc int, @costo decimal(18,4), @codbod int, @com_des varchar(100), @ciu_des varchar(100), @exento int,
    @mon_iva decimal(18,2), @mon_exento decimal(18,2), @totimpadi decimal(18,2), @fecha_termino varchar(30),
    @tipoVenta int, @desde_cotizacion bigint, @origen int, @nuevo int, @utm decimal(18,2), @pordescuento decimal(18,2),
    @idjumpseller bigint, @coditem int, @facturaAnticipada int, @numdocAnticipado int, @tipdocAnticipado int,
    @idwoocommerce bigint, @oportunidad int, @url varchar(300), @destinoBoleta int
AS
IF @nuevo = 1 OR NOT EXISTS (SELECT 1 FROM cotNotaPedido WHERE coddoc = @coddoc AND numdoc = @numdoc)
    INSERT INTO cotNotaPedido (coddoc, numdoc, fecha_ingreso, loging, fecing)
    VALUES (@coddoc, @numdoc, @fecha_ingreso, @login, GETDATE())
ELSE
    UPDATE cotNotaPedido SET logmod = @login, fecmod = GETDATE() WHERE coddoc = @coddoc AND numdoc = @numdoc
UPDATE cotNotaPedido SET fecha_ingreso = @fecha_ingreso, fecha_Validez = @fecha_validez, cliente = @cliente,
    nomcte = (SELECT c.nomcte FROM conCtacte AS c WHERE c.rutcte = @cliente), vendedor = @vendedor, codloc = @codloc,
    login = @login, estado = @estado, cotizacion = @cotizacion, orden_compra = @orden_compra, plazo_entrega = @plazo_entrega,
    tipoVenta = @tipoVenta, sucursal = @sucursal, contacto = @contacto, dir_des = @dir_des, comentarios = @comentarios,
    listaprecio = @listaprecio, forma_pago = @forma_pago, poriva = @poriva, oportunidad = @oportunidad, url = @url,
    pordescuento = @pordescuento, descuento = @descuento, mon_exento = @mon_exento, mon_iva = @mon_iva,
    totimpadi = @totimpadi, precio = @precio, neto = @precio - @mon_iva - @mon_exento - @totimpadi,
    subtotal = @precio - @mon_iva - @totimpadi + @descuento
WHERE coddoc = @coddoc AND numdoc = @numdoc
DELETE FROM cotNotaPedidoDetalle WHERE coddoc = @coddoc AND numdoc = @numdoc
IF @coddoc = 1 AND @oportunidad > 0
    UPDATE crmOportunidad SET idCotizacion = @numdoc WHERE id = @oportunidad
GO
CREATE PROCEDURE sp_CotGraba_NotaPedido_Detalle @coddoc int, @numdoc bigint, @numlin int, @cod_articulo varchar(30),
    @cantidad decimal(18,4), @precio decimal(18,4), @porcdescuento decimal(18,4), @descuento decimal(18,4),
    @prelis decimal(18,4), @glosa varchar(500), @canalt decimal(18,4), @porcadicional decimal(18,4),
    @adicional decimal(18,4), @codcen int, @codana int, @tip_adicional int, @fechaentrega varchar(30),
    @fechatermino varchar(30), @dirdes varchar(200), @nomart varchar(200), @preunibruto decimal(18,4), @idlinea varchar(50),
    @imp_base decimal(18,4), @imp_variable decimal(18,4), @listaprecio int, @preciovar decimal(18,4), @tipoexento int,
    @descuentolinealneto decimal(18,4), @descuentoglobal decimal(18,4), @promocion int, @pos_item varchar(50), @codbod int
AS
INSERT INTO cotNotaPedidoDetalle (coddoc, numdoc, numlin, cod_articulo, cantidad, precio, porcdescuento, descuento, prelis,
    glosa, canalt, porcadicional, adicional, codcen, codana, tip_adicional, fechaentrega, fechatermino, dirdes, nomart,
    preunibruto, idlinea, imp_base, imp_variable, listaprecio, preciovar, tipoexento, descuentolinealneto, descuentoglobal,
    promocion, pos_item, codbod)
VALUES (@coddoc, @numdoc, @numlin, @cod_articulo, @cantidad, @precio, @porcdescuento, @descuento, @prelis, @glosa, @canalt,
    @porcadicional, @adicional, @codcen, @codana, @tip_adicional, NULLIF(@fechaentrega, ''), NULLIF(@fechatermino, ''),
    @dirdes, @nomart, @preunibruto, @idlinea, @imp_base, @imp_variable, @listaprecio, @preciovar, @tipoexento,
    @descuentolinealneto, @descuentoglobal, @promocion, @pos_item, @codbod)
GO
CREATE PROCEDURE sp_CotNotaPedido_Del @coddoc int, @numdoc bigint, @login varchar(100), @tipo int
AS
DELETE FROM cotNotaPedidoDetalle WHERE coddoc = @coddoc AND numdoc = @numdoc
DELETE FROM cotNotaPedido WHERE coddoc = @coddoc AND numdoc = @numdoc
GO
CREATE PROCEDURE sp_CotUltimo_Docto @coddoc int
AS
SELECT ISNULL(MAX(numdoc), 0) AS numdoc FROM cotNotaPedido WHERE coddoc = @coddoc
GO
CREATE PROCEDURE sp_CotGraba_Estado @coddoc int, @numdoc bigint, @estado int
AS
UPDATE cotNotaPedido SET estado = @estado WHERE coddoc = @coddoc AND numdoc = @numdoc
GO
CREATE PROCEDURE sp_CotMarca_Impreso @coddoc int, @numdoc bigint, @impreso varchar(1)
AS
UPDATE cotNotaPedido SET impreso = @impreso WHERE coddoc = @coddoc AND numdoc = @numdoc
GO
-- The price of an article in a price list (ClsListaPrecio.TraerPrecioRango).
CREATE PROCEDURE sp_venPreciorango @codlis int, @codbus varchar(30), @cantidad decimal(18,4), @origen int, @desdeCero int
AS
SELECT valor1 AS Precio FROM venListaDetalleRango WHERE codlis = @codlis AND codbus = @codbus
GO
-- The issuing company of a printed quote (Ds_Plantilla, table Empresa).
CREATE PROCEDURE sp_cotPlantilla_Empresa @rut int
AS
SELECT e.empresa AS EMPRESA, CONVERT(varchar, e.rut) + '-' + e.digemp AS [RUT EMPRESA], e.diremp AS DIRECCION_EMPRESA,
    c.descripcion AS COMUNA_EMPRESA, '' AS REGION_EMPRESA, e.ciudad AS CIUDAD_EMPRESA, e.fonemp1 AS FONO_EMPRESA,
    e.faxemp1 AS FAX_EMPRESA, e.emaemp AS EMAIL_EMPRESA, e.giremp AS GRIO_EMPRESA, e.codigo_postal AS CODIGO_POSTAL,
    e.codigo_actividad AS CODIGO_ACTIVIDAD, e.nombre_rep AS REPRESENTANTE_LEGAL,
    CONVERT(varchar, e.rut_rep) + '-' + e.dv_rep AS RUT_REPRESENTANTE, e.giro AS GIRO_EMPRESA, e.oficina_sii AS OFICINA_SII,
    e.fecha_resol, e.numero_resol, e.observaciones, NULL AS LOGO_EMPRESA
FROM Prixus.dbo.Empresas AS e LEFT JOIN PriComuna AS c ON c.idComuna = e.comuna
WHERE e.rut = @rut
GO
-- The printed quote or order (@tipo = coddoc): header, lines and additional taxes.
CREATE PROCEDURE sp_cotPlantillaCotizacion @tipo int, @numcot bigint, @diseno int, @decimales int
AS
SELECT n.numdoc AS FOLIO, n.fecha_ingreso AS [FECHA INGRESO], n.orden_compra,
    CONVERT(varchar, n.cliente) + '-' + ISNULL(c.digcte, '') AS [RUT CLIENTE], c.nomcte AS NOMBRE_CLIENTE,
    c.dircte AS DIRECCION_CLIENTE, '' AS FONO_CLIENTE, '' AS foncte2, '' AS faxcte1, '' AS nomsuc, '' AS COMUNA_CLIENTE,
    '' AS descripcion, '' AS ciudad, '' AS nomcon, '' AS carcon, '' AS emacon, c.emacte AS email, n.vendedor AS codven,
    v.nomven, 0 AS cantidad_dias, n.estado, n.impreso, n.comentarios, n.sucursal, n.contacto, n.forma_pago, n.listaprecio,
    n.plazo_entrega, n.fecha_Validez AS fecha_validez, p.nompag, '' AS cargo_ven, 0 AS moneda, 1 AS tasa, n.dir_des,
    '' AS com_des, '' AS ciu_des, n.poriva, n.subtotal AS Subtotal_Documento, n.descuento AS Descuento_Documento,
    n.neto AS Neto_Documento, n.mon_iva AS Monto_Iva_Documento, n.mon_exento AS Monto_Exento_Documento,
    n.precio AS Total_Documento, 'PESO' AS nommon, c.nomcte, c.dircte, '' AS foncte1, '' AS Comuna
FROM cotNotaPedido AS n
    LEFT JOIN conCtacte AS c ON c.rutcte = n.cliente
    LEFT JOIN venVendedores AS v ON v.codven = n.vendedor
    LEFT JOIN venCondicionPago AS p ON p.codpag = n.forma_pago
WHERE n.coddoc = @tipo AND n.numdoc = @numcot
SELECT d.numlin, d.cod_articulo AS Codigo_Articulo, d.nomart AS Descripcion_Articulo, '' AS Unidad, '' AS Abv_Unidad,
    d.cantidad AS Cantidad, d.precio AS Precio_unitario, d.porcdescuento AS Porcentaje_Descuento,
    d.descuento AS Descuento_Lineal, d.cantidad * d.precio - d.descuento AS total, d.glosa
FROM cotNotaPedidoDetalle AS d
WHERE d.coddoc = @tipo AND d.numdoc = @numcot
ORDER BY d.numlin
SELECT d.tip_adicional AS codigo, SUM(d.adicional) AS monto
FROM cotNotaPedidoDetalle AS d
WHERE d.coddoc = @tipo AND d.numdoc = @numcot AND d.tip_adicional > 0
GROUP BY d.tip_adicional
GO
-- A CRM master (AyuMaestrosCRM, FrmMaestroCRM): 0 states, 1 channels, 2 activity types.
CREATE PROCEDURE sp_crmListarMaestros @maestro int
AS
IF @maestro = 0
    SELECT id, descripcion FROM crmEstado ORDER BY id
ELSE IF @maestro = 1
    SELECT id, descripcion FROM crmCanales ORDER BY id
ELSE
    SELECT id, descripcion FROM crmTipoActividad ORDER BY id
GO
-- The article look-up (AyuConsultaArticulos.FILTRAR): code or alternative code, name, family and
-- subfamily (code or name) contain the texts given; the price of list @codlis and the stock.
CREATE PROCEDURE sp_invArticulos_5 @tipo int, @codbus varchar(30), @codalt varchar(30), @nomart varchar(200),
    @nomfam varchar(100), @nomsub varchar(100), @codfam varchar(10), @codsub varchar(10), @codbod varchar(10) = '',
    @exacta int, @compuestos int, @facturables int, @balanza int, @origen int, @sistema varchar(10), @activo int = 1,
    @nomart2 varchar(200), @marca varchar(100), @codlis int
AS
SELECT a.codbus, a.codalt, a.nomart, '' AS nomart2, '' AS marca, f.nomfam, s.nomsub, 'N/A' AS sistema, 0 AS kit,
    1 AS controlstock, a.costo, ISNULL(l.valor1, 0) AS precio,
    ISNULL((SELECT SUM(k.saltot) FROM InvStock AS k WHERE k.codbus = a.codbus), 0) AS saltot, a.stogen,
    a.codart, a.codfam, a.codsub, '' AS abruni, 0 AS exento, 0 AS coduni, 0 AS medalt
FROM InvArticulos AS a
    LEFT JOIN InvFamilia AS f ON f.codfam = a.codfam
    LEFT JOIN InvSubFamilia AS s ON s.codfam = a.codfam AND s.codsub = a.codsub
    LEFT JOIN venListaDetalleRango AS l ON l.codlis = @codlis AND l.codbus = a.codbus
WHERE (a.codbus LIKE '%' + @codbus + '%' OR ISNULL(a.codalt, '') LIKE '%' + @codalt + '%')
    AND a.nomart LIKE '%' + @nomart + '%'
    AND (a.codfam LIKE '%' + @codfam + '%' OR f.nomfam LIKE '%' + @nomfam + '%')
    AND (a.codsub LIKE '%' + @codsub + '%' OR s.nomsub LIKE '%' + @nomsub + '%')
ORDER BY a.nomart
GO
