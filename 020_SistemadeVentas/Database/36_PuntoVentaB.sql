-- Point of sale and parking, second part (issues 27 and 28) of the demo company 76123456: the parking
-- article that the exit and the kiosk charge (VenParametros.estArticulo) at its gross price per minute
-- in the general price list.
USE Prixus_76123456
GO
INSERT INTO InvFamilia (codfam, nomfam) VALUES ('90', 'SERVICIOS')
INSERT INTO InvSubFamilia (codfam, codsub, nomsub) VALUES ('90', '01', 'ESTACIONAMIENTO')
INSERT INTO InvArticulos (codbus, codfam, codsub, codart, codbar, codalt, nomart, precio, costo, stogen) VALUES ('EST', '90', '01', '001', 'EST', 'EST', 'ESTACIONAMIENTO MINUTO', 25, 0, 0)
INSERT INTO venListaDetalleRango (codlis, codbus, valor1, valorBruto1) VALUES (1, 'EST', 25, 30)
UPDATE VenParametros SET estArticulo = 'EST'
GO
