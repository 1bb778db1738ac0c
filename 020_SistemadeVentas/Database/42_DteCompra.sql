-- The purchase ledger as the integrated programs' pipe line DTE@COMPRA@<periodo>@<mes>@<tipo>@<correlativo>@<numero>
-- reads it (FrmMenuPrincipal.GeneraDTEFACTURACOMPRA): the header through ClscyvEncabezado (tipo_ingreso 1 = purchase),
-- its lines through sp_cyvDocumento_Detalle (concepto 1 lines become the DTE's lines); and the purchase invoice
-- (46) as a document with its demo folio authorisation, as 37_DocumentosC.sql gives the export invoice (110).
USE Prixus_76123456
GO
CREATE TABLE cyvEncabezado (
    tipo_ingreso int NOT NULL, mes int NOT NULL, periodo int NOT NULL, tipo_documento int NOT NULL, correlativo int NOT NULL,
    num_documento bigint NULL, num_documento_fin bigint NULL, rut int NULL, ag_ret int NULL, Activo_Fijo int NULL,
    sucursal int NULL, fecha_ing datetime NULL, fecha_rec datetime NULL, fecha_vto datetime NULL, orden_compra bigint NULL,
    doc_ref int NULL, num_doc_ref bigint NULL, glosa varchar(200) NULL, unidad_negocio int NULL, monto_afecto decimal(18, 2) NULL,
    monto_exento decimal(18, 2) NULL, iva decimal(18, 2) NULL, monto_iva decimal(18, 2) NULL, imp_especifico decimal(18, 2) NULL,
    iva_ret decimal(18, 2) NULL, iva_rec decimal(18, 2) NULL, monto_adicional decimal(18, 2) NULL, monto_total decimal(18, 2) NULL,
    creditoproporcional int NULL, SinDerechoCredito int NULL, tc int NULL, num_compro int NULL, agno_compro int NULL,
    loging varchar(20) NULL, fecing datetime NULL, logmod varchar(20) NULL, fecmod datetime NULL, url varchar(500) NULL,
    urlAwsPdf417 varchar(500) NULL,
    PRIMARY KEY (tipo_ingreso, mes, periodo, tipo_documento, correlativo)
)
CREATE TABLE cyvDetalle (
    tipo_ingreso int NOT NULL, mes int NOT NULL, periodo int NOT NULL, tipo_documento int NOT NULL, correlativo int NOT NULL,
    concepto int NOT NULL, descripcionfactura varchar(200) NOT NULL, monto decimal(18, 2) NOT NULL
)
GO
-- Two purchases of December 2026 from FERRETERIA LOS ANDES LTDA, to be issued as purchase invoices 1 and 2.
INSERT INTO cyvEncabezado (tipo_ingreso, mes, periodo, tipo_documento, correlativo, num_documento, rut, sucursal, fecha_ing, glosa,
    monto_afecto, iva, monto_iva, monto_total, url)
VALUES (1, 12, 2026, 46, 1, 1, 77111222, 0, '2026-12-01', 'COMPRA DE CHATARRA', 100000, 19, 19000, 119000, '')
INSERT INTO cyvEncabezado (tipo_ingreso, mes, periodo, tipo_documento, correlativo, num_documento, rut, sucursal, fecha_ing, glosa,
    monto_afecto, iva, monto_iva, monto_total, url)
VALUES (1, 12, 2026, 46, 2, 2, 77111222, 0, '2026-12-02', 'COMPRA DE LENA', 50000, 19, 9500, 59500, '')
INSERT INTO cyvDetalle (tipo_ingreso, mes, periodo, tipo_documento, correlativo, concepto, descripcionfactura, monto)
VALUES (1, 12, 2026, 46, 1, 1, 'CHATARRA DE FIERRO', 100000)
INSERT INTO cyvDetalle (tipo_ingreso, mes, periodo, tipo_documento, correlativo, concepto, descripcionfactura, monto)
VALUES (1, 12, 2026, 46, 2, 1, 'LENA DE EUCALIPTO', 50000)
GO
-- The lines of one ledger entry; the caller passes 0 for the last two (@num_documento and @linea, which
-- sp_cyvGrabar_Detalle takes after the same five keys).
CREATE PROCEDURE sp_cyvDocumento_Detalle @tipo_ingreso int, @mes int, @periodo int, @tipo_documento int, @correlativo int,
    @num_documento bigint, @linea int
AS
SELECT concepto, descripcionfactura, monto FROM cyvDetalle
WHERE tipo_ingreso = @tipo_ingreso AND mes = @mes AND periodo = @periodo AND tipo_documento = @tipo_documento AND correlativo = @correlativo
GO
INSERT INTO VenDocumentos (grudoc, coddoc, nomdoc, codsii) VALUES (10, 9, 'FACTURA DE COMPRA ELECTRONICA', 46)
INSERT INTO VENcaf (codsii, folini, folfin, caf)
SELECT 46, folini, folfin, CAST(REPLACE(CAST(caf AS varchar(max)), '<TD>33</TD>', '<TD>46</TD>') AS varbinary(max)) FROM VENcaf WHERE codsii = 33
GO
