-- Mail server of the central database (ParametrosPrixus.Leer / GrabarSmtp on FrmParametros; the password is
-- stored with ENCRYPTBYPASSPHRASE), the Panama parameters (ClsPanama, frmInformeDGI) and the export data of
-- an export invoice (DatosExportacion: VenExportacionDatos and the code lists of sp_venExportacionCombos).
USE PELDAREX
GO
CREATE TABLE Parametros (
    version varchar(20) NULL,
    Smtp_servidor varchar(100) NULL,
    Smtp_puerto varchar(10) NULL,
    Smtp_usuario varchar(100) NULL,
    Smtp_clave varbinary(256) NULL
)
INSERT INTO Parametros (version, Smtp_servidor, Smtp_puerto, Smtp_usuario) VALUES ('1', 'localhost', '25', 'ventas@demo.cl')
GO
USE Prixus_76123456
GO
-- Names of the person and company identifiers and of the sales tax, for a company of Panama (507).
CREATE TABLE priParametros (
    identificadorUnicoPer varchar(50) NULL,
    identificadorUnicoEmp varchar(50) NULL,
    nombreImpuesto varchar(50) NULL
)
INSERT INTO priParametros (identificadorUnicoPer, identificadorUnicoEmp, nombreImpuesto) VALUES ('CÉDULA', 'RUC', 'ITBMS')
GO
-- An export invoice (SII 110) among the documents entered by hand.
INSERT INTO venDocumentosSii (codsii, Desdocsii, nomsii, alias_doc, marcaventas, marcapvt) VALUES (110, 'Factura de Exportación Electrónica', 'FACTURA DE EXPORTACION ELECTRONICA', 'FEXE', 1, 0)
INSERT INTO VenDocumentos (grudoc, coddoc, nomdoc, codsii, afecto) VALUES (10, 11, 'FACTURA DE EXPORTACION ELECTRONICA', 110, 'E')
GO
-- The export data of one export document (DatosExportacion.Carga_Datos / Guardar; the DTE writers read
-- them under the same names).
CREATE TABLE VenExportacionDatos (
    codsii int NOT NULL,
    numinv bigint NOT NULL,
    CodModVenta int NULL,
    CodClauVenta int NULL,
    TotClauVenta decimal(18, 2) NULL,
    CodViaTransp int NULL,
    NombreTransp varchar(100) NULL,
    RUTCiaTransp varchar(12) NULL,
    NombCiaTransp varchar(100) NULL,
    CodPtoEmbarque int NULL,
    IdAdicPtoEmb varchar(50) NULL,
    CodPtodesemb int NULL,
    IdAdicPtoDesemb varchar(50) NULL,
    Tara int NULL,
    CodUnidMedTara int NULL,
    PesoBruto decimal(18, 2) NULL,
    CodUnidPesoBruto int NULL,
    PesoNeto decimal(18, 2) NULL,
    CodUnidPesoNeto int NULL,
    CodPaisRecep int NULL,
    CodPaisDestin int NULL,
    TotBultos int NULL,
    TipoBultos varchar(50) NULL,
    CodTpoBultos int NULL,
    CantBultos int NULL,
    Marcas varchar(100) NULL,
    IdContainer varchar(50) NULL,
    Sello varchar(50) NULL,
    PRIMARY KEY (codsii, numinv)
)
GO
-- The customs code lists of the export data, by list: 0 sale mode, 1 sale clause, 2 transport route,
-- 3 ports, 4 units, 5 package types, 6 countries (a few demo codes of each).
CREATE TABLE venExportacionCodigos (
    tabla int NOT NULL,
    codigo int NOT NULL,
    descripcion varchar(100) NOT NULL,
    PRIMARY KEY (tabla, codigo)
)
INSERT INTO venExportacionCodigos (tabla, codigo, descripcion) VALUES (0, 1, 'A FIRME')
INSERT INTO venExportacionCodigos (tabla, codigo, descripcion) VALUES (0, 2, 'BAJO CONDICIÓN')
INSERT INTO venExportacionCodigos (tabla, codigo, descripcion) VALUES (0, 3, 'EN CONSIGNACIÓN LIBRE')
INSERT INTO venExportacionCodigos (tabla, codigo, descripcion) VALUES (1, 1, 'CIF')
INSERT INTO venExportacionCodigos (tabla, codigo, descripcion) VALUES (1, 2, 'CFR')
INSERT INTO venExportacionCodigos (tabla, codigo, descripcion) VALUES (1, 3, 'EXW')
INSERT INTO venExportacionCodigos (tabla, codigo, descripcion) VALUES (1, 5, 'FOB')
INSERT INTO venExportacionCodigos (tabla, codigo, descripcion) VALUES (2, 1, 'MARÍTIMA, FLUVIAL Y LACUSTRE')
INSERT INTO venExportacionCodigos (tabla, codigo, descripcion) VALUES (2, 4, 'AÉREO')
INSERT INTO venExportacionCodigos (tabla, codigo, descripcion) VALUES (2, 7, 'CARRETERO/TERRESTRE')
INSERT INTO venExportacionCodigos (tabla, codigo, descripcion) VALUES (3, 906, 'VALPARAÍSO')
INSERT INTO venExportacionCodigos (tabla, codigo, descripcion) VALUES (3, 907, 'SAN ANTONIO')
INSERT INTO venExportacionCodigos (tabla, codigo, descripcion) VALUES (3, 213, 'CALLAO')
INSERT INTO venExportacionCodigos (tabla, codigo, descripcion) VALUES (4, 6, 'KN (KILO NETO)')
INSERT INTO venExportacionCodigos (tabla, codigo, descripcion) VALUES (4, 7, 'KB (KILO BRUTO)')
INSERT INTO venExportacionCodigos (tabla, codigo, descripcion) VALUES (4, 10, 'U (UNIDAD)')
INSERT INTO venExportacionCodigos (tabla, codigo, descripcion) VALUES (5, 74, 'CAJA')
INSERT INTO venExportacionCodigos (tabla, codigo, descripcion) VALUES (5, 78, 'PALLET')
INSERT INTO venExportacionCodigos (tabla, codigo, descripcion) VALUES (6, 219, 'PERÚ')
INSERT INTO venExportacionCodigos (tabla, codigo, descripcion) VALUES (6, 224, 'ARGENTINA')
INSERT INTO venExportacionCodigos (tabla, codigo, descripcion) VALUES (6, 225, 'ESTADOS UNIDOS')
GO
CREATE PROCEDURE sp_venExportacionCombos
AS
SELECT codigo, descripcion FROM venExportacionCodigos WHERE tabla = 0 ORDER BY codigo
SELECT codigo, descripcion FROM venExportacionCodigos WHERE tabla = 1 ORDER BY codigo
SELECT codigo, descripcion FROM venExportacionCodigos WHERE tabla = 2 ORDER BY codigo
SELECT codigo, descripcion FROM venExportacionCodigos WHERE tabla = 3 ORDER BY codigo
SELECT codigo, descripcion FROM venExportacionCodigos WHERE tabla = 4 ORDER BY codigo
SELECT codigo, descripcion FROM venExportacionCodigos WHERE tabla = 5 ORDER BY codigo
SELECT codigo, descripcion FROM venExportacionCodigos WHERE tabla = 6 ORDER BY codigo
GO
-- The export data of one document for its print template (ClsEncabezado.Ds_Plantilla, clsImpresionDTE).
CREATE PROCEDURE sp_venExportacionPlantilla @codsii int, @numinv bigint
AS
SELECT * FROM VenExportacionDatos WHERE codsii = @codsii AND numinv = @numinv
GO
