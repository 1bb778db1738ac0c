-- Central database of the sales program, as the start-up reads it (the code names it both PELDAREX
-- and PRIXUS: one database under two names). Demo company 76123456-0, demo user DEMO with the
-- launcher session 'demo'. The ObusToken row of the session is written by the start command,
-- because it must name this machine.
CREATE DATABASE PELDAREX
GO
USE PELDAREX
GO
-- Sessions opened by the launcher: the first start argument names the row (sp_AutSistemasLeer).
CREATE TABLE AutSistemas (
    tabla varchar(100) NOT NULL PRIMARY KEY,
    rutempresa varchar(10) NOT NULL,
    login varchar(100) NOT NULL
)
GO
CREATE PROCEDURE sp_AutSistemasLeer @tabla varchar(100)
AS
SELECT rutempresa, login FROM AutSistemas WHERE tabla = @tabla
GO
-- Registered companies: contract ids for the DTE services, owner client and the data
-- sp_Registro_Sel returns.
CREATE TABLE Empresas (
    rut int NOT NULL PRIMARY KEY,
    digemp varchar(1) NOT NULL,
    empresa varchar(100) NOT NULL,
    nombre_fantasia varchar(100) NULL,
    diremp varchar(100) NULL,
    comuna int NOT NULL,
    ciudad varchar(50) NULL,
    fonemp1 varchar(20) NULL,
    faxemp1 varchar(20) NULL,
    emaemp varchar(100) NULL,
    giremp varchar(100) NULL,
    giro varchar(100) NULL,
    codigo_postal varchar(10) NULL,
    codigo_actividad int NULL,
    nombre_rep varchar(100) NULL,
    rut_rep int NULL,
    dv_rep varchar(1) NULL,
    oficina_sii varchar(50) NULL,
    fecha_resol datetime NULL,
    numero_resol int NULL,
    fecha_resol_bol datetime NULL,
    numero_resol_bol int NULL,
    rut_firmante varchar(12) NULL,
    nombre_Acepta varchar(100) NULL,
    observaciones varchar(200) NULL,
    pais varchar(5) NOT NULL DEFAULT '56',
    num_legal varchar(20) NULL,
    id_contrato int NOT NULL,
    id_empresa int NOT NULL,
    rut_cliente int NOT NULL
)
GO
INSERT INTO Empresas (rut, digemp, empresa, nombre_fantasia, diremp, comuna, ciudad, fonemp1, emaemp, giremp, giro,
    codigo_actividad, nombre_rep, rut_rep, dv_rep, oficina_sii, fecha_resol, numero_resol, fecha_resol_bol, numero_resol_bol,
    rut_firmante, pais, num_legal, id_contrato, id_empresa, rut_cliente)
VALUES (76123456, '0', 'Comercial Demo SpA', 'Demo', 'Av. Providencia 1234', 13123, 'Santiago', '+56 2 2345 6789',
    'contacto@demo.example', 'Venta al por menor', 'Comercio', 479100, 'Juan Pérez', 12345678, '5', 'Santiago Oriente',
    '2020-01-01', 0, '2020-01-01', 0, '12345678-5', '56', '76123456-0', 1, 1, 76123456)
GO
-- Users of the client that owns the licence: perfilVen is the sales profile (venPerfiles) in
-- the company database.
CREATE TABLE Usuarios (
    login varchar(100) NOT NULL PRIMARY KEY,
    nombre varchar(100) NULL,
    rutCliente int NOT NULL,
    ADMIN int NOT NULL DEFAULT 0,
    superADM int NOT NULL DEFAULT 0,
    perfilVen varchar(20) NULL,
    cargo varchar(100) NOT NULL DEFAULT '',
    cajeropvt int NOT NULL DEFAULT 0,
    idContrato int NOT NULL DEFAULT 1,
    codcen int NULL,
    clave varchar(100) NULL,
    perfilPostventa int NOT NULL DEFAULT 0
)
GO
INSERT INTO Usuarios (login, nombre, rutCliente, ADMIN, superADM, perfilVen) VALUES ('DEMO', 'Usuario Demo', 76123456, 1, 0, '1')
GO
-- Session of a user on a PC (contrato = Empresas.id_contrato): the program closes when its row
-- is gone or names another host.
CREATE TABLE ObusToken (
    contrato int NOT NULL,
    usuario varchar(100) NOT NULL,
    token varchar(200) NULL,
    host varchar(100) NULL,
    PRIMARY KEY (contrato, usuario)
)
GO
-- Open programs (remote commands: estado 1 = close, 2 = show msg) and their start history.
CREATE TABLE [Log] (
    id_log int IDENTITY(1,1) PRIMARY KEY,
    empresa varchar(20) NULL,
    sistema varchar(50) NULL,
    hostname varchar(100) NULL,
    hostprocess int NULL,
    login_id varchar(100) NULL,
    estado int NOT NULL DEFAULT 0,
    msg varchar(500) NULL
)
GO
CREATE TABLE LogSistema (
    id int IDENTITY(1,1) PRIMARY KEY,
    empresa varchar(20) NULL,
    sistema varchar(50) NULL,
    hostname varchar(100) NULL,
    hostprocess int NULL,
    login_id varchar(100) NULL,
    fecha datetime NULL DEFAULT GETDATE()
)
GO
-- Locks on folios and documents held by open programs (removed at start-up for this host).
CREATE TABLE BloqueoFoliosCot (
    id_log int IDENTITY(1,1) PRIMARY KEY,
    empresa varchar(20) NULL,
    hostname varchar(100) NULL,
    hostprocess int NULL,
    login_id varchar(100) NULL,
    origen varchar(50) NULL
)
GO
CREATE TABLE BloqueoFoliosVen (
    id_log int IDENTITY(1,1) PRIMARY KEY,
    empresa varchar(20) NULL,
    hostname varchar(100) NULL,
    hostprocess int NULL,
    login_id varchar(100) NULL,
    origen varchar(50) NULL
)
GO
CREATE TABLE bloqueos (
    id_log int IDENTITY(1,1) PRIMARY KEY,
    empresa varchar(20) NULL,
    sistema varchar(50) NULL,
    hostname varchar(100) NULL,
    hostprocess int NULL,
    login_id varchar(100) NULL,
    pantalla int NULL,
    periodo int NULL,
    coddoc int NULL,
    numdoc int NULL
)
GO
INSERT INTO AutSistemas (tabla, rutempresa, login) VALUES ('demo', '76123456', 'DEMO')
GO
