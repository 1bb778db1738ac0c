-- Tools and security of the sales program (issue 26): the inventory and quote parameters that
-- FrmParametros keeps beside VenParametros, the months that FrmAbreCierraMes opens and closes
-- (mesNN = 1: month closed) and the procedures of profiles, options and permissions
-- (ClsPerfilesModulos) that FrmPerfiles calls.
USE Prixus_76123456
GO
-- The demo row of VenParametros gets the values that ParametrosVen.Grabar writes unquoted.
UPDATE VenParametros SET año = YEAR(GETDATE()), conconta = 0, coninven = 0, conventa = 0, cenxdetalle = 0,
    modfecha = 0, validaoc = 0, doctoelectronico = 1, ctaclientes = 0, ctaiva = 0, ctadescuentos = 0,
    ctaimpadic = 0, ctaexento = 0, ctaafecto = 0, default_docto = 1, periodo = YEAR(GETDATE()), folio_suc = 0,
    a_tiempo = 0, a_uso = 0, a_formato = 0, despmayorsaldo = 0, ctaclientesexport = 0, ctaexentoexport = 0,
    ctaivaretenido = 0, ctaafectoBoleta = 0, ctaClientesBoleta = 0, preciocosto = 0, cuentacosto = 0,
    cuentaexistencia = 0, venderbajocosto = 0
GO
-- Inventory parameters (ParametrosInv): lengths of the family, subfamily and article codes.
CREATE TABLE InvParametros (
    larfam varchar(10) NULL,
    larsub varchar(10) NULL,
    larart varchar(10) NULL,
    manejaItem varchar(10) NULL,
    coninven varchar(10) NULL,
    conpedido varchar(10) NULL,
    conventa varchar(10) NULL,
    moniva int NULL,
    cenxdetalle varchar(10) NULL,
    modfecha varchar(10) NULL,
    validaoc varchar(10) NULL,
    año varchar(10) NULL,
    fecha varchar(20) NULL,
    coment varchar(200) NULL,
    version varchar(20) NULL,
    manejaSerie int NOT NULL DEFAULT 0
)
GO
INSERT INTO InvParametros (larfam, larsub, larart, manejaItem, coninven, conpedido, conventa, moniva, cenxdetalle,
    modfecha, validaoc, año, fecha, coment)
VALUES ('2', '2', '10', '0', '0', '0', '0', 19, '0', '0', '0', '', '', '')
GO
-- Quote and order parameters (ClsParamCot, CotParametros of 13_Cotizaciones.sql).
UPDATE CotParametros SET dias_val = '15', largodescripcioncot = '60', largoglosacot = '200', lineasglosacot = '5'
GO
-- Months of sales (ParametrosVen), inventory (ParametrosInv) and accounting (ClsParametrosCon).
CREATE TABLE VenPeriodos (
    año int NOT NULL PRIMARY KEY,
    mes01 int NOT NULL DEFAULT 0,
    mes02 int NOT NULL DEFAULT 0,
    mes03 int NOT NULL DEFAULT 0,
    mes04 int NOT NULL DEFAULT 0,
    mes05 int NOT NULL DEFAULT 0,
    mes06 int NOT NULL DEFAULT 0,
    mes07 int NOT NULL DEFAULT 0,
    mes08 int NOT NULL DEFAULT 0,
    mes09 int NOT NULL DEFAULT 0,
    mes10 int NOT NULL DEFAULT 0,
    mes11 int NOT NULL DEFAULT 0,
    mes12 int NOT NULL DEFAULT 0,
    loging varchar(100) NULL,
    fecing varchar(20) NULL,
    logmod varchar(100) NULL,
    fecmod varchar(20) NULL
)
GO
CREATE TABLE InvPeriodos (
    año varchar(10) NOT NULL PRIMARY KEY,
    mes01 int NOT NULL DEFAULT 0,
    mes02 int NOT NULL DEFAULT 0,
    mes03 int NOT NULL DEFAULT 0,
    mes04 int NOT NULL DEFAULT 0,
    mes05 int NOT NULL DEFAULT 0,
    mes06 int NOT NULL DEFAULT 0,
    mes07 int NOT NULL DEFAULT 0,
    mes08 int NOT NULL DEFAULT 0,
    mes09 int NOT NULL DEFAULT 0,
    mes10 int NOT NULL DEFAULT 0,
    mes11 int NOT NULL DEFAULT 0,
    mes12 int NOT NULL DEFAULT 0,
    loging varchar(100) NULL,
    fecing varchar(20) NULL,
    logmod varchar(100) NULL,
    fecmod varchar(20) NULL
)
GO
CREATE TABLE ConPeriodos (
    año varchar(10) NOT NULL PRIMARY KEY,
    mes01 int NOT NULL DEFAULT 0,
    mes02 int NOT NULL DEFAULT 0,
    mes03 int NOT NULL DEFAULT 0,
    mes04 int NOT NULL DEFAULT 0,
    mes05 int NOT NULL DEFAULT 0,
    mes06 int NOT NULL DEFAULT 0,
    mes07 int NOT NULL DEFAULT 0,
    mes08 int NOT NULL DEFAULT 0,
    mes09 int NOT NULL DEFAULT 0,
    mes10 int NOT NULL DEFAULT 0,
    mes11 int NOT NULL DEFAULT 0,
    mes12 int NOT NULL DEFAULT 0,
    loging varchar(100) NULL,
    fecing varchar(20) NULL,
    logmod varchar(100) NULL,
    fecmod varchar(20) NULL
)
GO
