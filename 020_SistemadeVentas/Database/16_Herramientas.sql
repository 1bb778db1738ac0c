-- Tools and security of the sales program: the inventory, quote and accounting parameters that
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
-- Accounting parameters (ClsParametrosCon): current period and month, account code lengths and
-- the default accounts of purchases and sales.
CREATE TABLE conParametros (
    largo_Cla int NOT NULL DEFAULT 0,
    largo_Sub int NOT NULL DEFAULT 0,
    largo_Cta int NOT NULL DEFAULT 0,
    largo_Cla_IFRS int NOT NULL DEFAULT 0,
    largo_Sub_IFRS int NOT NULL DEFAULT 0,
    largo_Cta_IFRS int NOT NULL DEFAULT 0,
    foliacion int NOT NULL DEFAULT 0,
    fechaFija int NOT NULL DEFAULT 0,
    periodo int NOT NULL DEFAULT 0,
    mes int NOT NULL DEFAULT 0,
    fecha varchar(20) NULL,
    version varchar(20) NULL,
    Afedefcompra varchar(20) NULL,
    exedefcompra varchar(20) NULL,
    ivadefcompra varchar(20) NULL,
    adidefcompra varchar(20) NULL,
    espdefcompra varchar(20) NULL,
    retdefcompra varchar(20) NULL,
    recdefcompra varchar(20) NULL,
    totdefcompra varchar(20) NULL,
    Afedefventa varchar(20) NULL,
    exedefventa varchar(20) NULL,
    ivadefventa varchar(20) NULL,
    adidefventa varchar(20) NULL,
    espdefventa varchar(20) NULL,
    retdefventa varchar(20) NULL,
    recdefventa varchar(20) NULL,
    totdefventa varchar(20) NULL,
    cyvconiva varchar(20) NULL,
    ctacentralizacion varchar(20) NULL,
    cred_proporcional varchar(20) NULL
)
GO
INSERT INTO conParametros (largo_Cla, largo_Sub, largo_Cta, periodo, mes) VALUES (1, 3, 7, YEAR(GETDATE()), MONTH(GETDATE()))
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
-- Profiles, options and permissions (ClsPerfilesModulos). A profile's permissions are written
-- again whole: sp_venPermisos_Del drops them, sp_venPermisos_Ins adds one option.
CREATE PROCEDURE sp_venPerfiles_Sel @codigo varchar(20)
AS
SELECT Codigo, Nombre FROM venPerfiles WHERE Codigo = @codigo
GO
CREATE PROCEDURE sp_venPerfiles_Ins @codigo varchar(20), @nombre varchar(100)
AS
INSERT INTO venPerfiles (Codigo, Nombre) VALUES (@codigo, @nombre)
GO
CREATE PROCEDURE sp_venPerfiles_Up @codigo varchar(20), @nombre varchar(100)
AS
UPDATE venPerfiles SET Nombre = @nombre WHERE Codigo = @codigo
GO
CREATE PROCEDURE sp_venPerfiles_Del @codigo varchar(20)
AS
DELETE FROM venPermisos WHERE CodPerfil = @codigo
DELETE FROM venPerfiles WHERE Codigo = @codigo
GO
CREATE PROCEDURE sp_venPermisos_Sel @codperfil varchar(20)
AS
SELECT CodPerfil, CodModulo, Lectura, Graba, Elimina FROM venPermisos WHERE CodPerfil = @codperfil ORDER BY CodModulo
GO
CREATE PROCEDURE sp_venPermisos_Ins @codperfil varchar(20), @codmodulo varchar(20), @lectura varchar(1), @graba varchar(1),
    @elimina varchar(1)
AS
DELETE FROM venPermisos WHERE CodPerfil = @codperfil AND CodModulo = @codmodulo
INSERT INTO venPermisos (CodPerfil, CodModulo, Lectura, Graba, Elimina) VALUES (@codperfil, @codmodulo, @lectura, @graba, @elimina)
GO
CREATE PROCEDURE sp_venPermisos_Del @codperfil varchar(20)
AS
DELETE FROM venPermisos WHERE CodPerfil = @codperfil
GO
