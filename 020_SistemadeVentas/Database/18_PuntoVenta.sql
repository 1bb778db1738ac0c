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
