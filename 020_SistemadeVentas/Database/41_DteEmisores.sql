-- The documents' data as the DTE writers that the demo's in-house DTE (dteHab = 1) does not take read it:
-- DBNet (VenParametros.doctoelectronico 'D', ClsDBNetDocto) and Signature ('S', ClsSignatureDocto, through
-- ClsEncabezado.LeerSignature).
USE Prixus_76123456
GO
-- Header of one document with its issuer and receiver (ClsDBNetDocto's A, A1 and D records).
CREATE PROCEDURE sp_invDBNet_Tabla_A @grudoc int, @coddoc int, @numinv bigint
AS
SELECT e.codsii, '1.0' AS version, e.numinv, e.fecdoc, e.fecven, m.rut AS rutemp, m.digemp, m.empresa, m.giremp, m.diremp,
    ISNULL(p.descripcion, '') AS Comuna, m.ciudad AS Ciudad, e.rutcte, c.digcte, c.nomcte, c.gircte, c.emacte, c.dircte,
    ISNULL(q.descripcion, '') AS comuna_rec, c.ciucte AS ciudad_rec, '' AS pattra, 0 AS ruttra, '' AS digtra, '' AS dirdes, '' AS comdes,
    '' AS ciudes, e.neto, e.exento, e.poriva, e.iva, 0 AS no_facturable, e.total, m.codigo_actividad AS codact,
    e.tipref1, e.docref1, e.fecref1, e.tipref2, e.docref2, e.fecref2, e.tipref3, e.docref3, e.fecref3, e.motivo
FROM venEncabezado e
    INNER JOIN conCtacte c ON c.rutcte = e.rutcte
    INNER JOIN Prixus.dbo.Empresas m ON m.rut = 76123456
    LEFT JOIN PriComuna p ON p.idComuna = m.comuna
    LEFT JOIN PriComuna q ON q.idComuna = c.comcte
WHERE e.grudoc = @grudoc AND e.coddoc = @coddoc AND e.numinv = @numinv
GO
-- Lines of one document (ClsDBNetDocto's B records).
CREATE PROCEDURE sp_invDBNet_Tabla_B @grudoc int, @coddoc int, @numinv bigint
AS
SELECT d.numlin, d.codbus, d.nomart, 0 AS canalt, '' AS unialt, 0 AS preuniadi, d.cantidad, ISNULL(u.abruni, '') AS abruni,
    d.preuni, d.pretot
FROM venDetalle d
    LEFT JOIN InvArticulos a ON a.codbus = d.codbus
    LEFT JOIN InvUnidadMedida u ON u.coduni = a.coduni
WHERE d.grudoc = @grudoc AND d.coddoc = @coddoc AND d.numinv = @numinv
ORDER BY d.numlin
GO
-- Header of one document for the Signature file; dirsuc is the issuing branch's address.
CREATE PROCEDURE sp_Vendocumento_signature_enc @coddoc int, @grudoc int, @numinv bigint
AS
SELECT e.codsii, e.fecdoc, e.codpag, e.fecven, e.rutcte, c.digcte, c.nomcte, c.gircte, ISNULL(s.dirsuc, '') AS dirsuc,
    e.subtotal, e.exento, e.descuentos, e.total, e.iva, e.coment, e.tipref1, e.docref1, e.fecref1, e.tipref2, e.docref2,
    e.fecref2, e.tipref3, e.docref3, e.fecref3, 0 AS maniva, e.motivo, e.neto
FROM venEncabezado e
    INNER JOIN conCtacte c ON c.rutcte = e.rutcte
    LEFT JOIN PriSucursales s ON s.codsuc = e.codloc
WHERE e.grudoc = @grudoc AND e.coddoc = @coddoc AND e.numinv = @numinv
GO
