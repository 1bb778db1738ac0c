-- The client master of the demo company (FrmClientes, Clientes, ClsContactos): countries, collectors,
-- a client's branches, dispatch addresses and contacts, what a client's use counts, and the client
-- lists that FrmClientes exports to Excel.
USE Prixus_76123456
GO
-- Countries (conCtacte.pais); orden puts the usual ones first, codaduana is the customs code.
CREATE TABLE PriPaises (
    id int NOT NULL PRIMARY KEY,
    iso varchar(3) NOT NULL,
    descripcion varchar(100) NOT NULL,
    orden int NOT NULL DEFAULT 0,
    codaduana int NULL
)
INSERT INTO PriPaises (id, iso, descripcion, orden, codaduana) VALUES (1, 'CL', 'Chile', 1, 997)
INSERT INTO PriPaises (id, iso, descripcion, orden, codaduana) VALUES (2, 'AR', 'Argentina', 0, 224)
INSERT INTO PriPaises (id, iso, descripcion, orden, codaduana) VALUES (3, 'PE', 'Peru', 0, 219)
GO
-- A client's branches; codsuc 1 is the head office (CASA MATRIZ) that FrmClientes writes.
CREATE TABLE ConSucursales (
    rutcte int NOT NULL,
    codsuc int NOT NULL,
    nomsuc varchar(100) NOT NULL,
    dirdes varchar(100) NULL,
    dirsuc varchar(100) NULL,
    comsuc int NULL,
    ciusuc int NULL,
    regsuc int NULL,
    fonsuc varchar(30) NULL,
    faxsuc varchar(30) NULL,
    ciudad varchar(100) NULL,
    loging varchar(100) NULL,
    fecing datetime NULL,
    logmod varchar(100) NULL,
    fecmod datetime NULL,
    PRIMARY KEY (rutcte, codsuc)
)
INSERT INTO ConSucursales (rutcte, codsuc, nomsuc, dirdes, dirsuc, comsuc, ciusuc, regsuc, ciudad) VALUES (77111222, 2, 'SUCURSAL CENTRO', 'Av. Matta 456', 'San Diego 120', 13101, 0, 13, 'SANTIAGO')
GO
-- A client's dispatch addresses, numbered by coddes.
CREATE TABLE conDirecciones (
    coddes int IDENTITY(1,1) PRIMARY KEY,
    rutcte int NOT NULL,
    dirdes varchar(100) NOT NULL,
    comdes varchar(100) NULL,
    ciudes varchar(100) NULL,
    regdes varchar(100) NULL
)
INSERT INTO conDirecciones (rutcte, dirdes, comdes, ciudes, regdes) VALUES (77111222, 'Bodega Lo Espejo 55', 'SANTIAGO', 'SANTIAGO', 'Metropolitana de Santiago')
GO
-- Contacts of a client's branch; correodte receives the branch's DTE.
CREATE TABLE conContactos (
    rutcte int NOT NULL,
    codsuc int NOT NULL DEFAULT 0,
    codcon int NOT NULL,
    nomcon varchar(100) NOT NULL,
    dircon varchar(100) NULL,
    carcon varchar(100) NULL,
    emacon varchar(100) NULL,
    foncon1 varchar(30) NULL,
    foncon2 varchar(30) NULL,
    faxcon1 varchar(30) NULL,
    coment varchar(500) NULL,
    correodte varchar(100) NULL,
    tipocontacto varchar(30) NULL,
    loging varchar(100) NULL,
    fecing varchar(30) NULL,
    logmod varchar(100) NULL,
    fecmod varchar(30) NULL,
    PRIMARY KEY (rutcte, codsuc, codcon)
)
INSERT INTO conContactos (rutcte, codsuc, codcon, nomcon, carcon, emacon, correodte) VALUES (77111222, 2, 1, 'MARIA PAZ', 'COMPRAS', 'compras@losandes.cl', 'dte@losandes.cl')
GO
-- Where a client is used: documents, quotes and orders, inventory documents (Clientes.Cliente_Uso).
CREATE PROCEDURE sp_conCuentaCorriente_Uso @rutcte int
AS
SELECT (SELECT COUNT(*) FROM venEncabezado WHERE rutcte = @rutcte) AS TOTVEN,
       (SELECT COUNT(*) FROM cotNotaPedido WHERE cliente = @rutcte) AS TOTCOT,
       0 AS TOTINV
GO
-- Where a client's branch is used (Clientes.Sucursal_Uso).
CREATE PROCEDURE sp_conSucursal_uso @rutcte int, @codsuc int
AS
SELECT (SELECT COUNT(*) FROM venEncabezado WHERE rutcte = @rutcte AND codsuc = @codsuc) AS TOTVEN,
       0 AS TOTCOT,
       0 AS TOTINV
GO
-- The region of a comuna (Clientes.Region_PorComuna).
CREATE PROCEDURE sp_SolRegion_Sel_Por_Comuna @idcomuna int
AS
SELECT r.descripcion AS Region FROM PriComuna c INNER JOIN priRegion r ON r.idRegion = c.idRegion WHERE c.idComuna = @idcomuna
GO
-- The client lists of FrmClientes' "Generar Archivo" menu, for the RUTs desde..hasta: the clients with
-- their data (tipo 0: every account type; bloqueado 1: only the blocked ones, status 1), and the
-- contacts and dispatch addresses of the clients of account type tipo.
CREATE PROCEDURE sp_ConCuentaCorriente_Extendido @desde int, @hasta int, @tipo int, @bloqueado int
AS
SELECT c.rutcte AS rut, c.digcte AS dv, c.codcte AS codigo, c.nomcte AS razon_social, c.fantasia AS nombre_fantasia,
    c.gircte AS giro, c.dircte AS direccion, co.descripcion AS comuna, c.ciudad, c.foncte1 AS telefono, c.emacte AS email,
    p.nompag AS forma_pago, v.nomven AS vendedor, c.maxcred AS credito_maximo, c.status AS estado
FROM conCtacte c
LEFT JOIN PriComuna co ON co.idComuna = c.comcte
LEFT JOIN venCondicionPago p ON p.codpag = c.codpag
LEFT JOIN venVendedores v ON v.codven = c.codven
WHERE c.rutcte BETWEEN @desde AND @hasta AND (@tipo = 0 OR c.tipo = @tipo) AND (@bloqueado = 0 OR c.status = 1)
ORDER BY c.nomcte
GO
CREATE PROCEDURE sp_ConCuentaCorriente_Contactos @desde int, @hasta int, @tipo int
AS
SELECT c.rutcte AS rut, c.nomcte AS cliente, k.codsuc AS sucursal, k.codcon AS codigo, k.nomcon AS nombre, k.carcon AS cargo,
    k.emacon AS email, k.foncon1 AS telefono, k.correodte AS correo_dte
FROM conContactos k
INNER JOIN conCtacte c ON c.rutcte = k.rutcte
WHERE c.rutcte BETWEEN @desde AND @hasta AND c.tipo = @tipo
ORDER BY c.nomcte, k.codsuc, k.codcon
GO
CREATE PROCEDURE sp_ConCuentaCorriente_Despachos @desde int, @hasta int, @tipo int
AS
SELECT c.rutcte AS rut, c.nomcte AS cliente, d.coddes AS codigo, d.dirdes AS direccion, d.comdes AS comuna, d.ciudes AS ciudad,
    d.regdes AS region
FROM conDirecciones d
INNER JOIN conCtacte c ON c.rutcte = d.rutcte
WHERE c.rutcte BETWEEN @desde AND @hasta AND c.tipo = @tipo
ORDER BY c.nomcte, d.coddes
GO
-- Files attached to a client (FrmClientes, Documentación), in the company's own files database.
CREATE DATABASE Prixus_76123456_ARCHIVOS
GO
USE Prixus_76123456_ARCHIVOS
GO
CREATE TABLE VenClientesArchivos (
    id int IDENTITY(1,1) PRIMARY KEY,
    codigo varchar(20) NOT NULL,
    tipo int NULL,
    nombre_archivo varchar(200) NOT NULL,
    tipo_archivo varchar(20) NULL,
    fecha_creacion datetime NULL,
    size bigint NULL,
    archivo varbinary(max) NULL,
    glosa varchar(200) NULL,
    loging varchar(100) NULL,
    fecing datetime NULL,
    logmod varchar(100) NULL,
    fecmod datetime NULL
)
GO
USE Prixus_76123456
GO
-- The taxpayer registry that FrmClientes looks a new RUT up in (Clientes.Leer 1 to 3), in the central
-- database facturas: three tables of the same data, the RUT written with its check digit.
USE facturas
GO
CREATE TABLE contribuyentes (
    rut varchar(12) NOT NULL PRIMARY KEY,
    razon varchar(200) NOT NULL
)
INSERT INTO contribuyentes (rut, razon) VALUES ('15555555-6', 'COMERCIAL TRES LTDA')
GO
CREATE TABLE contribuyentes1 (
    rut varchar(12) NOT NULL PRIMARY KEY,
    [RAZON SOCIAL] varchar(200) NOT NULL
)
GO
CREATE TABLE contribuyentes2 (
    rut varchar(12) NOT NULL PRIMARY KEY,
    [RAZON SOCIAL] varchar(200) NOT NULL
)
GO
