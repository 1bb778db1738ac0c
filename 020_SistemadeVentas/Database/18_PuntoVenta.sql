-- Point of sale of the demo company 76123456: the receipt (FrmIngresoBoleta), cash movements and
-- closes, payment forms, settings and promotions. Tables that 05_PuntoVenta.sql creates are not
-- created again here.
USE Prixus_76123456
GO
-- The demo folio authorisation of the electronic receipt (39): that of 33 with its type (same range and key).
IF NOT EXISTS (SELECT 1 FROM VENcaf WHERE codsii = 39)
    INSERT INTO VENcaf (codsii, folini, folfin, caf)
    SELECT 39, folini, folfin, CAST(REPLACE(CAST(caf AS varchar(max)), '<TD>33</TD>', '<TD>39</TD>') AS varbinary(max)) FROM VENcaf WHERE codsii = 33
GO
-- Concepts of cash movements (ClsConceptos; ayuConceptosCaja): classification rows by tipo (2 entrada,
-- 3 salida) and codigo; the concept columns (periodo, mes, tipoConcepto, idConcepto ...) of the same table.
CREATE TABLE pvtMovimientosCajas (
    id int IDENTITY(1,1) PRIMARY KEY,
    tipo int NULL,
    codigo int NULL,
    descripcion varchar(200) NULL,
    ctacontable varchar(50) NULL,
    activa_tipodoc int NOT NULL DEFAULT 0,
    tipodoc int NOT NULL DEFAULT 0,
    movPorDevNC int NOT NULL DEFAULT 0,
    periodo int NOT NULL DEFAULT 0,
    mes int NOT NULL DEFAULT 0,
    tipoConcepto varchar(20) NULL,
    idConcepto int NOT NULL DEFAULT 0,
    idResultado int NOT NULL DEFAULT 0,
    libroDetalle int NOT NULL DEFAULT 0,
    tributableRebaja int NOT NULL DEFAULT 0,
    imponible int NOT NULL DEFAULT 0,
    aLiquidacion int NOT NULL DEFAULT 0,
    conCero int NOT NULL DEFAULT 0,
    idclasificacion int NOT NULL DEFAULT 0,
    tipodato int NOT NULL DEFAULT 0,
    desde varchar(50) NULL,
    hasta varchar(50) NULL,
    tablavariable int NOT NULL DEFAULT 0,
    tipoarastre int NOT NULL DEFAULT 0,
    decimales int NOT NULL DEFAULT 0,
    loging varchar(100) NULL,
    fecing datetime NULL DEFAULT GETDATE(),
    logmod varchar(100) NULL,
    fecmod datetime NULL
)
INSERT INTO pvtMovimientosCajas (tipo, codigo, descripcion, ctacontable) VALUES (2, 1, 'APORTE DE CAJA', '')
INSERT INTO pvtMovimientosCajas (tipo, codigo, descripcion, ctacontable) VALUES (3, 1, 'PAGO A PROVEEDORES', '')
INSERT INTO pvtMovimientosCajas (tipo, codigo, descripcion, ctacontable) VALUES (3, 2, 'RETIRO DE EFECTIVO', '')
GO
-- The cash counted at a close (FrmIgresoefectivo), by denomination: tipo 2 bills, 1 coins.
CREATE TABLE pvtDetalleEfectivo (
    correlativo bigint NOT NULL,
    tipo int NOT NULL,
    valor int NOT NULL,
    cantidad int NOT NULL DEFAULT 0,
    total decimal(18,2) NOT NULL DEFAULT 0,
    PRIMARY KEY (correlativo, valor)
)
GO
-- Payments of a cash session (report 013): by payment form, or with @detalle 1 by document type.
CREATE PROCEDURE sp_pvtpagos @sucursal int, @fecha datetime, @caja int, @correlativo bigint, @detalle int = 0
AS
SELECT CASE WHEN @detalle = 1 THEN '' ELSE ISNULL(f.nompag, '') END AS nompag, CASE WHEN @detalle = 1 THEN ISNULL(s.nomsii, '') ELSE '' END AS nomdoc,
    COUNT(*) AS cantidad, SUM(p.monto) AS monto
FROM pvtPagos AS p
    LEFT JOIN cobFormasPago AS f ON f.codpag = p.tipopago
    LEFT JOIN venDocumentosSii AS s ON s.codsii = p.tipdoc
WHERE p.idcierre = @correlativo
GROUP BY CASE WHEN @detalle = 1 THEN '' ELSE ISNULL(f.nompag, '') END, CASE WHEN @detalle = 1 THEN ISNULL(s.nomsii, '') ELSE '' END
GO
-- Credit notes taken as payment in a cash session (report 013).
CREATE PROCEDURE sp_pvtDetalleCierreNC @sucursal int, @fecha datetime, @caja int, @correlativo bigint
AS
SELECT ISNULL(s.nomsii, '') AS nomdoc, p.numdoc AS numinv, p.monto, p.tipdoc AS tipDocUsadoPago, p.numdoc AS numDocUsadoPago
FROM pvtPagos AS p
    INNER JOIN cobFormasPago AS f ON f.codpag = p.tipopago AND f.notaCredito = 1
    LEFT JOIN venDocumentosSii AS s ON s.codsii = p.tipdoc
WHERE p.idcierre = @correlativo
GO
-- Settings of the point of sale (ParamPuntoVenta; FrmParametrosPuntoVenta): one row.
CREATE TABLE PvtParametros (
    detallevale1 int NOT NULL DEFAULT 1,
    detallevale2 int NOT NULL DEFAULT 0,
    claveadmin varchar(50) NULL,
    logoticket varchar(200) NULL,
    version varchar(20) NULL,
    conlogo int NOT NULL DEFAULT 0,
    encabezado varchar(500) NULL,
    maxdescuento decimal(18,2) NOT NULL DEFAULT 0,
    pie varchar(500) NULL,
    stock_real int NOT NULL DEFAULT 0,
    apertura int NOT NULL DEFAULT 1,
    tipoventa int NOT NULL DEFAULT 0,
    autosuper int NOT NULL DEFAULT 1,
    nobusquedaalt int NOT NULL DEFAULT 0,
    preciosautomaticos int NOT NULL DEFAULT 0,
    alertaprecio int NOT NULL DEFAULT 0,
    alertaarticulo int NOT NULL DEFAULT 0,
    busquedacompleta int NOT NULL DEFAULT 0,
    cambioPrecioPromocion int NOT NULL DEFAULT 0,
    ctadiferenciacaja varchar(50) NOT NULL DEFAULT '0',
    multiBodegas int NOT NULL DEFAULT 0,
    documentosNVPVT int NOT NULL DEFAULT 0,
    soloBodAutorizadas int NOT NULL DEFAULT 0,
    maxDescuentoLineal decimal(18,2) NOT NULL DEFAULT 0,
    validaStockVale int NOT NULL DEFAULT 0,
    permitirDevolucionDinero int NOT NULL DEFAULT 0,
    ocultarFamilias int NOT NULL DEFAULT 0,
    digitosValidaCantidad int NOT NULL DEFAULT 13
)
INSERT INTO PvtParametros (maxdescuento, maxDescuentoLineal) VALUES (10, 5)
GO
-- A demo promotion (FrmPromociones, ayuPromociones; pvtPromociones is in 02): tipo 1 coupon, 2 discount, 6 pack,
-- 7 pack of several; the articles, families or subfamilies they apply to (tipofiltro 3, 1, 2), and their use in sales.
INSERT INTO pvtPromociones (tipo, idpromocion, descripcion, fecini, fecfin, activo, cantidad, porcentaje) VALUES (2, 'VERANO', 'DESCUENTO DE VERANO', GETDATE(), DATEADD(day, 30, GETDATE()), 1, 2, 10)
GO
CREATE TABLE pvtPromocionesFiltro (
    tipo int NOT NULL,
    idpromocion varchar(30) NOT NULL,
    tipofiltro int NOT NULL,
    codfam varchar(10) NULL,
    codsub varchar(10) NULL,
    codbus varchar(30) NULL,
    cantidad decimal(18,2) NOT NULL DEFAULT 0
)
INSERT INTO pvtPromocionesFiltro (tipo, idpromocion, tipofiltro, codbus, cantidad) VALUES (2, 'VERANO', 3, '0101002', 2)
GO
CREATE TABLE pvtDetallePromociones (
    tipopromocion int NOT NULL,
    idpromocion varchar(30) NOT NULL,
    tipdoc int NOT NULL,
    numdoc bigint NOT NULL,
    monto decimal(18,2) NOT NULL DEFAULT 0
)
GO
