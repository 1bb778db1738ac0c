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
    tip_impadi int NOT NULL DEFAULT 0,
    fecha_entrega datetime NULL,
    fecha_termino datetime NULL,
    total decimal(18,2) NOT NULL DEFAULT 0,
    PRIMARY KEY (coddoc, numdoc, numlin)
)
INSERT INTO cotNotaPedidoDetalle (coddoc, numdoc, numlin, cod_articulo, cantidad, precio, prelis, nomart)
VALUES (1, 101, 1, '0101001', 10, 10000, 10000, 'MARTILLO CARPINTERO 16 OZ')
GO
-- The order lines that serve a document (Num_NP = order, Tip_ref/Num_ref = the document).
CREATE TABLE cotReferencias (
    id int IDENTITY(1,1) PRIMARY KEY,
    Num_NP bigint NOT NULL,
    Cod_bus varchar(30) NOT NULL,
    Tip_ref int NOT NULL,
    Num_ref varchar(30) NOT NULL,
    Cant_des decimal(18,4) NOT NULL DEFAULT 0,
    Fec_ent datetime NULL,
    Dir_des varchar(200) NULL,
    login varchar(100) NULL,
    Cantidad decimal(18,4) NOT NULL DEFAULT 0,
    fecha_entrega datetime NULL,
    dirdes varchar(200) NULL,
    fecha datetime NULL
)
GO
-- One row: the quote and order settings (ClsParamCot.Leer/Grabar) and the texts of the printed quote.
CREATE TABLE CotParametros (
    año int NOT NULL DEFAULT 0,
    mes int NOT NULL DEFAULT 0,
    coninven int NOT NULL DEFAULT 0,
    conventa int NOT NULL DEFAULT 0,
    acero int NOT NULL DEFAULT 0,
    zincado int NOT NULL DEFAULT 0,
    galvanizado int NOT NULL DEFAULT 0,
    manoobra int NOT NULL DEFAULT 0,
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
CREATE PROCEDURE sp_CotMarca_Impreso @coddoc int, @numdoc bigint, @impreso varchar(1)
AS
UPDATE cotNotaPedido SET impreso = @impreso WHERE coddoc = @coddoc AND numdoc = @numdoc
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
    0 AS controlstock, a.costo, ISNULL(l.valor1, 0) AS precio,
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
