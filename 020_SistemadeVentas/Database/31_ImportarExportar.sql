-- Import and export of clients and documents (FrmImportar_Cli, FrmExportar_Cli, FrmImportar_Doc,
-- FrmExportar_Doc). The files are on the database server, in the folders bcp\input (to import),
-- bcp\backup (imported) and bcp\output (exported) of the drive that config.ini [BCP] names; they are
-- written and read by bcp through xp_cmdshell, in character form with ';' between fields, and each
-- procedure returns the command's lines in the column output.
USE Prixus_76123456
GO
CREATE PROCEDURE sp_solCrear_Directorios @unidad_importacion varchar(5), @unidad_exportacion varchar(5), @directorio int
AS
DECLARE @cmd varchar(300)
SET @cmd = 'mkdir "' + CASE @directorio WHEN 1 THEN @unidad_importacion + ':\bcp\input'
    WHEN 2 THEN @unidad_importacion + ':\bcp\backup' ELSE @unidad_exportacion + ':\bcp\output' END + '"'
EXEC master..xp_cmdshell @cmd
GO
CREATE PROCEDURE sp_solMover_Archivo @archivo varchar(200), @unidad varchar(5)
AS
DECLARE @cmd varchar(500)
SET @cmd = 'move "' + @unidad + ':\bcp\input\' + @archivo + '" "' + @unidad + ':\bcp\backup"'
EXEC master..xp_cmdshell @cmd
GO
CREATE PROCEDURE sp_VenExportacion_Clientes_CC @hora varchar(20), @unidad varchar(5), @servidor varchar(100)
AS
DECLARE @cmd varchar(1000)
SET @cmd = 'bcp "SELECT rutcte, digcte, codcte, nomcte, fantasia, gircte, dircte, comcte, ciudad, foncte1, emacte, codpag, codven, codlis, tipo, pais FROM Prixus_76123456..conCtacte ORDER BY rutcte" queryout "'
    + @unidad + ':\bcp\output\Clientes_CC_' + @hora + '.txt" -c -t; -S ' + @servidor
EXEC master..xp_cmdshell @cmd
GO
CREATE PROCEDURE sp_VenExportacion_Clientes_CON @hora varchar(20), @unidad varchar(5), @servidor varchar(100)
AS
DECLARE @cmd varchar(1000)
SET @cmd = 'bcp "SELECT * FROM Prixus_76123456..conContactos ORDER BY rutcte, codcon" queryout "'
    + @unidad + ':\bcp\output\Clientes_CON_' + @hora + '.txt" -c -t; -S ' + @servidor
EXEC master..xp_cmdshell @cmd
GO
CREATE PROCEDURE sp_VenExportacion_Clientes_DES @hora varchar(20), @unidad varchar(5), @servidor varchar(100)
AS
DECLARE @cmd varchar(1000)
SET @cmd = 'bcp "SELECT * FROM Prixus_76123456..conDirecciones ORDER BY rutcte, coddes" queryout "'
    + @unidad + ':\bcp\output\Clientes_DES_' + @hora + '.txt" -c -t; -S ' + @servidor
EXEC master..xp_cmdshell @cmd
GO
CREATE PROCEDURE sp_VenExportacion_Clientes_SUC @hora varchar(20), @unidad varchar(5), @servidor varchar(100)
AS
DECLARE @cmd varchar(1000)
SET @cmd = 'bcp "SELECT * FROM Prixus_76123456..ConSucursales ORDER BY rutcte, codsuc" queryout "'
    + @unidad + ':\bcp\output\Clientes_SUC_' + @hora + '.txt" -c -t; -S ' + @servidor
EXEC master..xp_cmdshell @cmd
GO
-- cual 0: documents dated from @inicial to @final; otherwise numbers @inicial to @final.
CREATE PROCEDURE sp_VenExportacion_DoctosE @hora varchar(20), @inicial varchar(30), @final varchar(30), @cual int,
    @unidad varchar(5), @servidor varchar(100)
AS
DECLARE @cmd varchar(1000)
SET @cmd = 'bcp "SELECT * FROM Prixus_76123456..venEncabezado WHERE '
    + CASE WHEN @cual = 0 THEN 'fecdoc BETWEEN ''' + CONVERT(varchar(10), CONVERT(datetime, @inicial), 120)
        + ''' AND ''' + CONVERT(varchar(10), CONVERT(datetime, @final), 120) + ' 23:59:59'''
      ELSE 'numinv BETWEEN ' + CAST(CAST(@inicial AS bigint) AS varchar(20)) + ' AND ' + CAST(CAST(@final AS bigint) AS varchar(20)) END
    + ' ORDER BY grudoc, coddoc, numinv" queryout "' + @unidad + ':\bcp\output\Documentos_E_' + @hora + '.txt" -c -t; -S ' + @servidor
EXEC master..xp_cmdshell @cmd
GO
CREATE PROCEDURE sp_VenExportacion_DoctosD @hora varchar(20), @inicial varchar(30), @final varchar(30), @cual int,
    @unidad varchar(5), @servidor varchar(100)
AS
DECLARE @cmd varchar(1000)
SET @cmd = 'bcp "SELECT d.* FROM Prixus_76123456..venDetalle d INNER JOIN Prixus_76123456..venEncabezado e'
    + ' ON e.grudoc = d.grudoc AND e.coddoc = d.coddoc AND e.numinv = d.numinv WHERE '
    + CASE WHEN @cual = 0 THEN 'e.fecdoc BETWEEN ''' + CONVERT(varchar(10), CONVERT(datetime, @inicial), 120)
        + ''' AND ''' + CONVERT(varchar(10), CONVERT(datetime, @final), 120) + ' 23:59:59'''
      ELSE 'e.numinv BETWEEN ' + CAST(CAST(@inicial AS bigint) AS varchar(20)) + ' AND ' + CAST(CAST(@final AS bigint) AS varchar(20)) END
    + ' ORDER BY d.grudoc, d.coddoc, d.numinv, d.numlin" queryout "' + @unidad + ':\bcp\output\Documentos_D_' + @hora + '.txt" -c -t; -S ' + @servidor
EXEC master..xp_cmdshell @cmd
GO
-- tipo 0: a file of headers (Documentos_E_...), 1: a file of lines (Documentos_D_...). A document or
-- line already there is left as it is (bcp reports its key violation).
CREATE PROCEDURE sp_VenImportacion_Doctos @archivo varchar(200), @tipo int, @unidad varchar(5), @servidor varchar(100)
AS
DECLARE @cmd varchar(1000)
SET @cmd = 'bcp Prixus_76123456..' + CASE WHEN @tipo = 0 THEN 'venEncabezado' ELSE 'venDetalle' END
    + ' in "' + @unidad + ':\bcp\input\' + @archivo + '" -c -t; -S ' + @servidor
EXEC master..xp_cmdshell @cmd
GO
CREATE DATABASE Contabilidad
GO
USE Contabilidad
GO
-- The lines of the clients' file (Clientes_CC_...) while they are imported.
CREATE TABLE conCtacteImportacion (
    rutcte int NOT NULL,
    digcte varchar(1) NOT NULL,
    codcte varchar(20) NULL,
    nomcte varchar(100) NOT NULL,
    fantasia varchar(100) NULL,
    gircte varchar(100) NULL,
    dircte varchar(100) NULL,
    comcte int NULL,
    ciudad varchar(100) NULL,
    foncte1 varchar(30) NULL,
    emacte varchar(100) NULL,
    codpag int NULL,
    codven int NULL,
    codlis int NULL,
    tipo int NOT NULL,
    pais int NOT NULL
)
GO
-- Into the demo company's clients (Prixus_76123456): tipo 0 imports the file's national clients
-- (country 1), 1 its export clients; a client already there is left as it is.
CREATE PROCEDURE sp_Importacion_Clientes @archivo varchar(200), @tipo int, @unidad varchar(5), @servidor varchar(100)
AS
SET NOCOUNT ON
DECLARE @cmd varchar(1000), @rc int, @antes int, @leidos int, @despues int
DELETE FROM conCtacteImportacion
SET @cmd = 'bcp Contabilidad..conCtacteImportacion in "' + @unidad + ':\bcp\input\' + @archivo + '" -c -t; -S ' + @servidor
EXEC @rc = master..xp_cmdshell @cmd, no_output
IF @rc <> 0
    SELECT 'No se pudo leer el archivo ' + @unidad + ':\bcp\input\' + @archivo AS output
ELSE
BEGIN
    SELECT @antes = COUNT(*) FROM Prixus_76123456..conCtacte
    SELECT @leidos = COUNT(*) FROM conCtacteImportacion
    INSERT INTO Prixus_76123456..conCtacte (rutcte, digcte, codcte, nomcte, fantasia, gircte, dircte, comcte, ciudad,
        foncte1, emacte, codpag, codven, codlis, tipo, pais, loging, fecing)
    SELECT rutcte, digcte, codcte, nomcte, fantasia, gircte, dircte, comcte, ciudad, foncte1, emacte, codpag, codven,
        codlis, tipo, pais, 'IMPORTACION', GETDATE()
    FROM conCtacteImportacion i
    WHERE CASE WHEN i.pais = 1 THEN 0 ELSE 1 END = @tipo
    AND NOT EXISTS (SELECT 1 FROM Prixus_76123456..conCtacte c WHERE c.rutcte = i.rutcte);
    SELECT @despues = COUNT(*) FROM Prixus_76123456..conCtacte
    SELECT CAST(@leidos AS varchar(10)) + ' clientes en el archivo, ' + CAST(@despues - @antes AS varchar(10))
        + ' importados' AS output
END
GO
