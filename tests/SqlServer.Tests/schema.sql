CREATE DATABASE Tienda
GO
CREATE DATABASE Central
GO
USE Central
GO
CREATE TABLE dbo.Empresas (rut INT NOT NULL PRIMARY KEY, nombre VARCHAR(60) NOT NULL)
INSERT INTO Empresas (rut, nombre) VALUES (76123456, 'Comercial Uno')
GO
USE Tienda
GO
CREATE TABLE dbo.[Clientes] (
  id INT IDENTITY(1,1) NOT NULL,
  rut VARCHAR(12) NOT NULL,
  nombre NVARCHAR(100) NULL,
  saldo DECIMAL(18,2) DEFAULT ((0)),
  activo BIT DEFAULT 1,
  fecing DATETIME DEFAULT (getdate()),
  CONSTRAINT PK_Clientes PRIMARY KEY CLUSTERED (rut ASC)
) ON [PRIMARY]
GO
CREATE TABLE Ventas (numero INT NOT NULL PRIMARY KEY, rut VARCHAR(12), total MONEY, fecha DATETIME)
GO
INSERT INTO Clientes (rut, nombre, saldo) VALUES ('1-9', N'Ana', 10.5)
INSERT INTO Clientes (rut, nombre, saldo) VALUES ('2-7', N'Beto', 20)
INSERT INTO Ventas VALUES (1, '1-9', 1500, '2024-03-05 10:30:00')
INSERT INTO Ventas VALUES (2, '1-9', 2500, '20/03/2024')
INSERT INTO Ventas VALUES (3, '2-7', 900, '2024-04-01')
GO
CREATE VIEW vVentas AS SELECT v.numero, c.nombre, v.total FROM Ventas v JOIN Clientes c ON c.rut = v.rut
GO
CREATE PROCEDURE dbo.sp_VentasCliente @rut varchar(12), @desde datetime = NULL, @total money = 0 OUTPUT
AS
BEGIN
  SET NOCOUNT ON
  SELECT @total = ISNULL(SUM(total), 0) FROM Ventas WHERE rut = @rut
  IF @desde IS NULL
    SELECT numero, total, fecha FROM Ventas WHERE rut = @rut ORDER BY numero
  ELSE
    SELECT numero, total, fecha FROM Ventas WHERE rut = @rut AND fecha >= @desde ORDER BY numero
  RETURN 3
END
GO
