-- Point of sale and parking, second part of the demo company 76123456: the parking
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
-- The self-service kiosk (FrmIngresoAutoServicio): 1 when the order of the type exists, else 0.
CREATE PROCEDURE sp_cotNotaPedidoExiste @coddoc int, @numdoc bigint
AS
SELECT CASE WHEN EXISTS (SELECT 1 FROM cotNotaPedido WHERE coddoc = @coddoc AND numdoc = @numdoc) THEN 1 ELSE 0 END
GO
-- The lines of a point-of-sale document shown again; @tipo 2: the lines of the voucher's order (cotNotaPedido
-- coddoc 2, number @numinv) at their prices and discounts with VAT.
CREATE PROCEDURE sp_venDetallePuntoVenta @tipo int, @coddoc int, @numinv bigint, @origendoc int, @grudoc int, @referencia bigint
AS
SELECT d.numlin, d.nomart, ISNULL(u.abruni, '') AS abruni, d.cantidad,
    ROUND(d.precio * (100 + p.moniva) / 100, 0) AS preuni, ROUND(d.descuento * (100 + p.moniva) / 100, 0) AS descuento,
    ROUND((d.cantidad * d.precio - d.descuento) * (100 + p.moniva) / 100, 0) AS pretot, d.numdoc, d.coddoc
FROM cotNotaPedidoDetalle AS d
    CROSS JOIN (SELECT TOP 1 moniva FROM VenParametros) AS p
    LEFT JOIN InvArticulos AS a ON a.codbus = d.cod_articulo
    LEFT JOIN InvUnidadMedida AS u ON u.coduni = a.coduni
WHERE @tipo = 2 AND d.coddoc = 2 AND d.numdoc = @numinv
ORDER BY d.numlin
GO
