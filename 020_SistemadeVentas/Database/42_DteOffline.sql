-- The company's issued DTEs in the global database facturas (xmlventas_<rut>): what ElraRa (023) stores for an
-- offline DTE and what the documents grid's XML button reads (FrmMenuPrincipal.18); created here only when no
-- other script has.
USE facturas
GO
IF OBJECT_ID('xmlventas_76123456') IS NULL
    CREATE TABLE xmlventas_76123456 (
        tipo_sii int NOT NULL,
        numdoc bigint NOT NULL,
        estado_sii int NOT NULL,
        dte_xml varbinary(max) NULL,
        dte_xml_url varchar(500) NULL,
        trackid varchar(50) NULL,
        dte_hash varchar(100) NULL,
        correo_com varchar(200) NULL,
        fecha_emision datetime NULL,
        nombre_formato_impresion varchar(100) NULL,
        PRIMARY KEY (tipo_sii, numdoc)
    )
GO
