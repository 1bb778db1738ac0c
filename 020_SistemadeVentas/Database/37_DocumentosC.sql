-- Sales documents, part C: the demo folio authorisation of the export invoice (110), that of 33 with
-- its type (same range and key), as 18_PuntoVenta.sql gives the receipt (39) its own.
USE Prixus_76123456
GO
IF NOT EXISTS (SELECT 1 FROM VENcaf WHERE codsii = 110)
    INSERT INTO VENcaf (codsii, folini, folfin, caf)
    SELECT 110, folini, folfin, CAST(REPLACE(CAST(caf AS varchar(max)), '<TD>33</TD>', '<TD>110</TD>') AS varbinary(max)) FROM VENcaf WHERE codsii = 33
GO
