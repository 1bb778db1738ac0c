-- Parking: the white and black lists and the price list of plates (ClsEstacionamiento,
-- FrmEstacionamientoGrillas), the entry and exit of a stay (FrmEstacionamientoEntrada / -Salida), the
-- discount rules by purchase amount (ClsDescuentoEstacionamiento) and the closing report
-- (FrmCierreEstacionamiento -> VenEstComplementario). venEstacionamiento is in 05_PuntoVenta.sql.
USE Prixus_76123456
GO
CREATE TABLE venEstacionamientoListaBlanca (
    patente varchar(10) NOT NULL PRIMARY KEY,
    descripcion varchar(100) NULL,
    fecing datetime NULL,
    login varchar(100) NULL
)
GO
CREATE TABLE venEstacionamientoListaNegra (
    patente varchar(10) NOT NULL PRIMARY KEY,
    descripcion varchar(100) NULL,
    fecing datetime NULL,
    login varchar(100) NULL
)
INSERT INTO venEstacionamientoListaNegra (patente, descripcion, fecing, login) VALUES ('BBBB99', 'DEUDA IMPAGA', GETDATE(), 'DEMO')
GO
-- The price list (codlis of venListaDetalleRango) and the cap of one plate's stay; topePago 0 takes the
-- list's topepagoest.
CREATE TABLE venEstacionamientoListaPrecios (
    patente varchar(10) NOT NULL PRIMARY KEY,
    descripcion varchar(100) NULL,
    listaPrecios int NOT NULL,
    topePago int NOT NULL DEFAULT 0,
    fecing datetime NULL,
    login varchar(100) NULL
)
GO
CREATE PROCEDURE sp_venEstInsertaListaBlanca @patente varchar(10), @fecing datetime, @login varchar(100)
AS
INSERT INTO venEstacionamientoListaBlanca (patente, descripcion, fecing, login) VALUES (UPPER(@patente), '', @fecing, @login)
GO
CREATE PROCEDURE sp_venEstInsertaListaNegra @patente varchar(10), @fecing datetime, @login varchar(100)
AS
INSERT INTO venEstacionamientoListaNegra (patente, descripcion, fecing, login) VALUES (UPPER(@patente), '', @fecing, @login)
GO
CREATE PROCEDURE sp_VenEstEliminaListaBlanca @patente varchar(10)
AS
DELETE FROM venEstacionamientoListaBlanca WHERE patente = @patente
GO
CREATE PROCEDURE sp_VenEstEliminaListanegra @patente varchar(10)
AS
DELETE FROM venEstacionamientoListaNegra WHERE patente = @patente
GO
CREATE PROCEDURE sp_venEstInsertaListaPrecios @patente varchar(10), @descripcion varchar(100), @listaPrecios int,
    @topePago int, @fecing datetime, @login varchar(100)
AS
INSERT INTO venEstacionamientoListaPrecios (patente, descripcion, listaPrecios, topePago, fecing, login)
VALUES (@patente, @descripcion, @listaPrecios, @topePago, @fecing, @login)
GO
-- A stay begins: tipo 1 marks a plate of the white list; the ticket's bar code is its number in 12 digits.
CREATE PROCEDURE sp_venEstacionamientoEntrada @patente varchar(10), @tipo int, @usuario varchar(100)
AS
INSERT INTO venEstacionamiento (codbar, patente, entrada, usuarioEnt, tipo) VALUES ('', @patente, GETDATE(), @usuario, @tipo)
UPDATE venEstacionamiento SET codbar = RIGHT('000000000000' + CAST(codEstacionamiento AS varchar(12)), 12) WHERE codbar = ''
SELECT codbar FROM venEstacionamiento WHERE codEstacionamiento = SCOPE_IDENTITY()
GO
-- A stay ends: its minutes, the amount to charge and the discount applied to it.
CREATE PROCEDURE sp_venEstacionamientoSalida @codEstacionamiento int, @salida datetime, @usuario varchar(100), @estadia int,
    @monto decimal(18,2), @idDescuento bigint, @codDocDescuento varchar(255), @montoDescuento decimal(18,2)
AS
UPDATE venEstacionamiento SET salida = @salida, usuarioSal = @usuario, estadia = @estadia, monto = @monto,
    idDescuento = @idDescuento, codDocDescuento = @codDocDescuento, montoDescuento = @montoDescuento
WHERE codEstacionamiento = @codEstacionamiento
GO
-- Discount rules of a branch: a purchase between desde and hasta (NULL: no top) takes valor minutes or pesos off
-- the stay; branch 0 lists them all.
CREATE TABLE venEstacionamientoDescuentos (
    id_descuento bigint IDENTITY(1,1) PRIMARY KEY,
    id_sucursal int NOT NULL DEFAULT 0,
    tipo varchar(10) NOT NULL,
    desde decimal(18,2) NOT NULL DEFAULT 0,
    hasta decimal(18,2) NULL,
    tipo_descuento varchar(10) NOT NULL,
    valor decimal(18,2) NOT NULL DEFAULT 0,
    activo bit NOT NULL DEFAULT 1,
    orden int NOT NULL DEFAULT 0,
    fecing datetime NULL,
    fecmod datetime NULL,
    loging varchar(50) NULL,
    logmod varchar(50) NULL
)
INSERT INTO venEstacionamientoDescuentos (id_sucursal, tipo, desde, hasta, tipo_descuento, valor, activo, orden, fecing, loging)
VALUES (1, 'rango', 10000, NULL, 'minutos', 30, 1, 1, GETDATE(), 'DEMO')
GO
CREATE PROCEDURE sp_Dalrizo_venEstacionamientoDescuentos_listar @id_sucursal int, @soloActivos bit
AS
SELECT * FROM venEstacionamientoDescuentos
WHERE (@id_sucursal = 0 OR id_sucursal = @id_sucursal) AND (@soloActivos = 0 OR activo = 1)
ORDER BY orden, id_descuento
GO
CREATE PROCEDURE sp_Dalrizo_venEstacionamientoDescuentos_read @id_descuento bigint
AS
SELECT * FROM venEstacionamientoDescuentos WHERE id_descuento = @id_descuento
GO
CREATE PROCEDURE sp_Dalrizo_venEstacionamientoDescuentos_create @id_sucursal int, @tipo varchar(10), @desde decimal(18,2),
    @hasta decimal(18,2), @tipo_descuento varchar(10), @valor decimal(18,2), @activo bit, @orden int, @loging varchar(50)
AS
INSERT INTO venEstacionamientoDescuentos (id_sucursal, tipo, desde, hasta, tipo_descuento, valor, activo, orden, fecing, loging)
VALUES (@id_sucursal, @tipo, @desde, @hasta, @tipo_descuento, @valor, @activo, @orden, GETDATE(), @loging)
SELECT SCOPE_IDENTITY()
GO
CREATE PROCEDURE sp_Dalrizo_venEstacionamientoDescuentos_update @id_descuento bigint, @id_sucursal int, @tipo varchar(10),
    @desde decimal(18,2), @hasta decimal(18,2), @tipo_descuento varchar(10), @valor decimal(18,2), @activo bit, @orden int,
    @logmod varchar(50)
AS
UPDATE venEstacionamientoDescuentos SET id_sucursal = @id_sucursal, tipo = @tipo, desde = @desde, hasta = @hasta,
    tipo_descuento = @tipo_descuento, valor = @valor, activo = @activo, orden = @orden, fecmod = GETDATE(), logmod = @logmod
WHERE id_descuento = @id_descuento
GO
CREATE PROCEDURE sp_Dalrizo_venEstacionamientoDescuentos_cambiarEstado @id_descuento bigint, @activo bit, @logmod varchar(50)
AS
UPDATE venEstacionamientoDescuentos SET activo = @activo, fecmod = GETDATE(), logmod = @logmod WHERE id_descuento = @id_descuento
GO
CREATE PROCEDURE sp_Dalrizo_venEstacionamientoDescuentos_delete @id_descuento bigint
AS
DELETE FROM venEstacionamientoDescuentos WHERE id_descuento = @id_descuento
GO
-- The stay that already used a purchase document for its discount.
CREATE PROCEDURE sp_Dalrizo_venEstacionamientoDescuentos_validarDoc @id_sucursal int, @codDoc varchar(255)
AS
SELECT patente, salida AS fecha FROM venEstacionamiento WHERE codDocDescuento = @codDoc
GO
-- The closing of a day's parking (tipo 2 summary, 3 operations, 4 voided stays) by the exit operator.
CREATE PROCEDURE sp_VenCierreEstacionamiento @fecha datetime, @horaDesde varchar(8), @horaHasta varchar(8),
    @id_unidad_negocio int, @id_sucursal int, @caja varchar(10), @operador varchar(100), @tipo int
AS
IF @tipo = 2
    SELECT 1 AS Orden, 'Tickets cobrados' AS Indicador, COUNT(*) AS Cantidad, ISNULL(SUM(monto), 0) AS Monto,
        '$' + CAST(CAST(ISNULL(SUM(monto), 0) AS int) AS varchar(20)) AS MontoTexto, CAST(0 AS bit) AS Destacado
    FROM venEstacionamiento
    WHERE salida >= @fecha AND salida < DATEADD(DAY, 1, @fecha) AND monto > 0
        AND (@operador = 'TODOS' OR usuarioSal = @operador)
    UNION ALL
    SELECT 2, 'Descuentos', COUNT(*), ISNULL(SUM(montoDescuento), 0),
        '$' + CAST(CAST(ISNULL(SUM(montoDescuento), 0) AS int) AS varchar(20)), CAST(0 AS bit)
    FROM venEstacionamiento
    WHERE salida >= @fecha AND salida < DATEADD(DAY, 1, @fecha) AND montoDescuento > 0
        AND (@operador = 'TODOS' OR usuarioSal = @operador)
    UNION ALL
    SELECT 3, 'Total recaudado', COUNT(*), ISNULL(SUM(monto), 0),
        '$' + CAST(CAST(ISNULL(SUM(monto), 0) AS int) AS varchar(20)), CAST(1 AS bit)
    FROM venEstacionamiento
    WHERE salida >= @fecha AND salida < DATEADD(DAY, 1, @fecha) AND monto > 0
        AND (@operador = 'TODOS' OR usuarioSal = @operador)
ELSE IF @tipo = 3
    SELECT 1 AS Orden, 'Entradas' AS Indicador, COUNT(*) AS Cantidad FROM venEstacionamiento
    WHERE entrada >= @fecha AND entrada < DATEADD(DAY, 1, @fecha) AND (@operador = 'TODOS' OR usuarioEnt = @operador)
    UNION ALL
    SELECT 2, 'Salidas', COUNT(*) FROM venEstacionamiento
    WHERE salida >= @fecha AND salida < DATEADD(DAY, 1, @fecha) AND (@operador = 'TODOS' OR usuarioSal = @operador)
    UNION ALL
    SELECT 3, 'Deudas', COUNT(*) FROM VenEstacionamientoDeuda
    WHERE salida >= @fecha AND salida < DATEADD(DAY, 1, @fecha) AND (@operador = 'TODOS' OR usuarioSal = @operador)
ELSE
    SELECT CONVERT(varchar(5), salida, 108) AS Hora, codbar AS Ticket, patente AS PatenteFmt, patente AS Patente,
        'Sin cobro' AS Motivo, ISNULL(monto, 0) AS Valor, '$' + CAST(CAST(ISNULL(monto, 0) AS int) AS varchar(20)) AS ValorTexto
    FROM venEstacionamiento
    WHERE salida >= @fecha AND salida < DATEADD(DAY, 1, @fecha) AND ISNULL(monto, 0) = 0
        AND (@operador = 'TODOS' OR usuarioSal = @operador)
GO
