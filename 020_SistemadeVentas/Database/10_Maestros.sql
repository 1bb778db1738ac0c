-- The master tables of the Inventario / Ventas screens (FrmFamilia, FrmSubFamilia, FrmUniMedida,
-- FrmCentroCosto, FrmAnalisis, FrmImpAdicional, FrmBodegas, FrmMonedas, FrmMotivos, FrmZonas,
-- FrmVendedores, FrmCobradores, FrmCondicionesDePago) that 01-05 do not create, with a few demo rows,
-- and the procedures their classes call. A *_uso / *Busca_* procedure answers whether a code is still
-- used by other tables; the screens refuse to delete it then.
USE Prixus_76123456
GO
-- Any row means the family has articles (Familias.FamEnUso).
CREATE PROCEDURE sp_InvBusca_Familia @codfam varchar(10)
AS
SELECT TOP 1 codbus FROM InvArticulos WHERE codfam = @codfam
GO
