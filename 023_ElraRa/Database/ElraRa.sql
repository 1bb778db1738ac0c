-- What ElraRa writes to: the global database facturas (one xmlventas_<rut> table per company; here the
-- example company 76123456) and the company's own database (venDTE and sp_venActualizarEstadosVenDte).
USE facturas
GO
CREATE TABLE xmlventas_76123456 (
    tipo_sii int NOT NULL,
    numdoc bigint NOT NULL,
    estado_sii int NOT NULL,
    dte_xml varbinary(max) NULL,
    trackid varchar(50) NULL,
    dte_hash varchar(100) NULL,
    correo_com varchar(200) NULL,
    fecha_emision datetime NULL,
    nombre_formato_impresion varchar(100) NULL,
    PRIMARY KEY (tipo_sii, numdoc)
)
GO
USE Prixus_76123456
GO
CREATE TABLE venDTE (
    codsii int NOT NULL,
    numinv bigint NOT NULL,
    estado_sii int NOT NULL DEFAULT 0,
    PRIMARY KEY (codsii, numinv)
)
GO
-- Copies each document's state from the company's table in the global database.
CREATE PROCEDURE sp_venActualizarEstadosVenDte @rut varchar(20)
AS
EXEC ('UPDATE venDTE SET estado_sii = x.estado_sii FROM facturas.dbo.[xmlventas_' + REPLACE(@rut, ']', ']]') + '] x WHERE x.tipo_sii = venDTE.codsii AND x.numdoc = venDTE.numinv')
GO
