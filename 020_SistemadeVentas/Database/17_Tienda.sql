-- Web-shop orders (FrmMenuPrincipal.EcommerceEstacionamiento Jumpseller, .ConvertidasWooCommerce WooCommerce) and the Klap terminal settings: the look-ups of an order already
-- imported under its shop id, and of the article a shop line names (InvArticulos.idJumpSeller, which both
-- shops' lines are matched on). The shops are off in the demo; README says how to turn them on.
USE Prixus_76123456
GO
-- The order stored under a Jumpseller id (ClsPedido.LeerPedidoJumpseller).
CREATE PROCEDURE sp_cotNotaPedidoJumpseller_Sel @coddoc int, @idjumpseller bigint
AS
SELECT n.*, '' AS cod_articulo, 0 AS cantidad FROM cotNotaPedido AS n WHERE n.coddoc = @coddoc AND n.idjumpseller = @idjumpseller
GO
-- The order stored under a WooCommerce id (ClsPedido.LeerPedidoWooCommerce).
CREATE PROCEDURE sp_cotNotaPedidoWoocommerce_Sel @coddoc int, @idwoocommerce bigint
AS
SELECT n.*, '' AS cod_articulo, 0 AS cantidad FROM cotNotaPedido AS n WHERE n.coddoc = @coddoc AND n.idWoocommerce = @idwoocommerce
GO
-- The article of a shop line (Articulos.LeerJumpseller), with the columns sp_invArticulo_Leer adds.
CREATE PROCEDURE sp_invArticulo_LeerJumpseller @idjumpseller varchar(30), @stock int
AS
SELECT a.*, ISNULL(u.abruni, '') AS abruni, a.exentoArt AS exento, ISNULL(f.controlstock, 1) AS controlstock,
    ISNULL(f.validastock, 0) AS validastock, ISNULL(f.validastockNP, 0) AS validastocknp, a.stogen AS saldo, NULL AS fechacosto
FROM InvArticulos AS a
    LEFT JOIN InvUnidadMedida AS u ON u.coduni = a.coduni
    LEFT JOIN InvFamilia AS f ON f.codfam = a.codfam
WHERE a.idJumpSeller = @idjumpseller
GO
-- The shops' ids of two demo articles.
UPDATE InvArticulos SET idJumpSeller = 1001 WHERE codbus = '0101001'
UPDATE InvArticulos SET idJumpSeller = 1002 WHERE codbus = '0101002'
GO
-- The Klap terminal settings that FrmKlapConf saves beside config.ini's [KLAP CONF] (KlapConf.Leer/Grabar).
CREATE TABLE priKlapConf (
    idTerminal varchar(50) NOT NULL PRIMARY KEY,
    token varchar(500) NULL,
    origen int NOT NULL DEFAULT 0,
    supplierKey varchar(200) NULL
)
GO
