USE Prixus_76123456
GO
-- Other sales-document screens: guide invoicing, (de)centralization, receipts register, ledger file,
-- balances and payments; the tables and procedures their classes (ClsEncabezado, Clscancelaciones,
-- Clscentralizacion, ClsLibroVenta) call.
-- The documents each document references (its tipref/docref columns), as sp_venActualiza_Referencias
-- writes them: codsii/numinv the document, codsiiref/numinvref the one referenced.
CREATE TABLE venReferencias (
    grudoc int NOT NULL,
    coddoc int NOT NULL,
    codsii int NOT NULL,
    numinv bigint NOT NULL,
    codsiiref int NOT NULL,
    numinvref varchar(20) NOT NULL,
    fecref varchar(30) NULL,
    tiprefOrigen int NOT NULL DEFAULT 0,
    numrefOrigen bigint NOT NULL DEFAULT 0,
    login varchar(100) NULL
)
GO
-- ClsEncabezado.ActualizaReferencias: the document's references (tipref1..5) rewritten in venReferencias.
CREATE PROCEDURE sp_venActualiza_Referencias @grudoc int, @coddoc int, @codsii int, @numinv bigint,
    @tiprefOrigen int, @numrefOrigen bigint, @login varchar(100)
AS
BEGIN
    DELETE FROM venReferencias WHERE grudoc = @grudoc AND coddoc = @coddoc AND numinv = @numinv
    INSERT INTO venReferencias (grudoc, coddoc, codsii, numinv, codsiiref, numinvref, fecref, tiprefOrigen, numrefOrigen, login)
    SELECT grudoc, coddoc, codsii, numinv, tipref1, docref1, fecref1, @tiprefOrigen, @numrefOrigen, @login FROM venEncabezado
    WHERE grudoc = @grudoc AND coddoc = @coddoc AND numinv = @numinv AND tipref1 <> 0
    UNION ALL SELECT grudoc, coddoc, codsii, numinv, tipref2, docref2, fecref2, @tiprefOrigen, @numrefOrigen, @login FROM venEncabezado
    WHERE grudoc = @grudoc AND coddoc = @coddoc AND numinv = @numinv AND tipref2 <> 0
    UNION ALL SELECT grudoc, coddoc, codsii, numinv, tipref3, docref3, fecref3, @tiprefOrigen, @numrefOrigen, @login FROM venEncabezado
    WHERE grudoc = @grudoc AND coddoc = @coddoc AND numinv = @numinv AND tipref3 <> 0
    UNION ALL SELECT grudoc, coddoc, codsii, numinv, tipref4, docref4, fecref4, @tiprefOrigen, @numrefOrigen, @login FROM venEncabezado
    WHERE grudoc = @grudoc AND coddoc = @coddoc AND numinv = @numinv AND tipref4 <> 0
    UNION ALL SELECT grudoc, coddoc, codsii, numinv, tipref5, docref5, fecref5, @tiprefOrigen, @numrefOrigen, @login FROM venEncabezado
    WHERE grudoc = @grudoc AND coddoc = @coddoc AND numinv = @numinv AND tipref5 <> 0
END
GO
-- ClsEncabezado.VenActualizaGuiasRef: the guides the document references are marked invoiced by it
-- (tip_con/doc_con, which sp_venListadoGuias reads).
CREATE PROCEDURE sp_venActualizaGuiasRef @grudoc int, @coddoc int, @codsii int, @numinv bigint
AS
UPDATE venEncabezado SET tip_con = @coddoc, doc_con = @numinv
WHERE grudoc = 50 AND EXISTS (SELECT 1 FROM venReferencias r WHERE r.grudoc = @grudoc AND r.coddoc = @coddoc
    AND r.numinv = @numinv AND r.codsiiref = venEncabezado.codsii AND r.numinvref = venEncabezado.numinv)
GO
-- Paper receipts, registered by day as ranges of folios (FrmRegistroBoletas).
INSERT INTO VenDocumentos (grudoc, coddoc, nomdoc, codsii) VALUES (10, 7, 'BOLETA', 35)
GO
-- ClsEncabezado.Grabar_Registro_Boletas: one header for folios @numinv to @numinvfin (a range saved again
-- is replaced).
CREATE PROCEDURE sp_VenGrabar_Registro_Boletas @grudoc int, @coddoc int, @codsii int, @numinv bigint, @numleg bigint,
    @fecdoc datetime, @fecven varchar(30), @rutcte int, @tipref1 int, @docref1 varchar(20), @tipref2 int, @docref2 varchar(20),
    @tipref3 int, @docref3 varchar(20), @codmon int, @monpar decimal(18,4), @codbod int, @boddes int, @codcen int,
    @flgimp varchar(1), @glosa varchar(200), @gloser varchar(200), @subtotal decimal(18,2), @descuentos decimal(18,2),
    @recargos decimal(18,2), @neto decimal(18,2), @iva decimal(18,2), @total decimal(18,2), @codpag int, @plapag int,
    @codlis int, @codloc int, @codcon int, @codsuc int, @exento decimal(18,2), @codven int, @pattra varchar(20), @ruttra int,
    @digtra varchar(1), @nomtra varchar(100), @dirdes varchar(100), @regdes varchar(100), @ciudes varchar(100),
    @comdes varchar(100), @coment varchar(500), @motivo int, @codana int, @loging varchar(100), @fecing varchar(30),
    @logmod varchar(100), @fecmod varchar(30), @fecref1 varchar(30), @fecref2 varchar(30), @fecref3 varchar(30),
    @reservado int, @numinvfin bigint
AS
BEGIN
    DELETE FROM venEncabezado WHERE grudoc = @grudoc AND coddoc = @coddoc AND numinv = @numinv
    INSERT INTO venEncabezado (grudoc, coddoc, codsii, numinv, numinvfin, fecdoc, fecven, rutcte, codloc, codsuc, codcen,
        subtotal, descuentos, exento, neto, iva, total, saldodocumento, flgimp, glosa, coment, login, loging, logmod, timestamp)
    VALUES (@grudoc, @coddoc, @codsii, @numinv, @numinvfin, @fecdoc, @fecdoc, @rutcte, @codloc, @codsuc, @codcen,
        @subtotal, @descuentos, @exento, @neto, @iva, @total, 0, @flgimp, @glosa, @coment, @loging, @loging, @logmod, GETDATE())
END
GO
CREATE PROCEDURE sp_VenBorrar_Registro_Boletas @grudoc int, @coddoc int, @numinv bigint
AS
DELETE FROM venEncabezado WHERE grudoc = @grudoc AND coddoc = @coddoc AND numinv = @numinv
GO
-- The electronic sales ledger of month @Mes of year @Anio (ClsLibroVenta): the month's documents, the
-- totals by type, the additional taxes by document and by type, in that order.
CREATE PROCEDURE sp_VenLibro_Electronico @Mes int, @Anio int
AS
BEGIN
    SELECT e.codsii, e.numinv, e.poriva, e.fecdoc, e.rutcte, c.digcte, c.nomcte, e.motivo, e.tipref1, e.docref1,
        e.subtotal, e.exento, e.neto, e.iva, e.total, 0 AS ivaret
    FROM venEncabezado e LEFT JOIN conCtacte c ON c.rutcte = e.rutcte
    WHERE e.grudoc = 10 AND MONTH(e.fecdoc) = @Mes AND YEAR(e.fecdoc) = @Anio
    ORDER BY e.codsii, e.numinv
    SELECT codsii, COUNT(*) AS cantidad, SUM(exento) AS exento, SUM(neto) AS neto, SUM(iva) AS iva, SUM(total) AS total, 0 AS ivaret
    FROM venEncabezado WHERE grudoc = 10 AND MONTH(fecdoc) = @Mes AND YEAR(fecdoc) = @Anio
    GROUP BY codsii ORDER BY codsii
    SELECT e.codsii, e.numinv, d.tip_impadi AS codigo, d.porcadicional, SUM(d.adicional) AS adicional
    FROM venEncabezado e INNER JOIN venDetalle d ON d.grudoc = e.grudoc AND d.coddoc = e.coddoc AND d.numinv = e.numinv
    WHERE e.grudoc = 10 AND MONTH(e.fecdoc) = @Mes AND YEAR(e.fecdoc) = @Anio AND d.tip_impadi <> 0
    GROUP BY e.codsii, e.numinv, d.tip_impadi, d.porcadicional
    SELECT e.codsii, d.tip_impadi AS codigo, SUM(d.adicional) AS adicional
    FROM venEncabezado e INNER JOIN venDetalle d ON d.grudoc = e.grudoc AND d.coddoc = e.coddoc AND d.numinv = e.numinv
    WHERE e.grudoc = 10 AND MONTH(e.fecdoc) = @Mes AND YEAR(e.fecdoc) = @Anio AND d.tip_impadi <> 0
    GROUP BY e.codsii, d.tip_impadi
END
GO
-- The ledger's totals by type, with how many documents of each are exempt.
CREATE PROCEDURE sp_VenLibro_Electronico_Resumen @Mes int, @Anio int
AS
SELECT codsii, COUNT(*) AS cantidad, SUM(CASE WHEN exento <> 0 THEN 1 ELSE 0 END) AS cantidadexe, SUM(exento) AS exento,
    SUM(neto) AS neto, SUM(iva) AS iva, SUM(total) AS total
FROM venEncabezado WHERE grudoc = 10 AND MONTH(fecdoc) = @Mes AND YEAR(fecdoc) = @Anio
GROUP BY codsii ORDER BY codsii
GO
-- The folder the ledger files are written to (beside the program).
UPDATE VenParametros SET directorio3 = 'LibroVentas'
GO
-- Payments of documents (Clscancelaciones): one row per document paid (ndcto of SII type tipondcto), its
-- form of payment, deposit and the accounting vouchers it went to (c, cexcedente, cdeposito: 's' once
-- centralized).
CREATE TABLE pagodocumentos (
    id int NOT NULL,
    ndcto bigint NOT NULL,
    fpago int NOT NULL DEFAULT 0,
    monto decimal(18,2) NOT NULL DEFAULT 0,
    serie varchar(50) NULL,
    fecha datetime NULL,
    rut int NOT NULL DEFAULT 0,
    dv varchar(1) NULL,
    tippag int NOT NULL DEFAULT 1,
    banco varchar(20) NULL,
    tipondcto int NOT NULL DEFAULT 0,
    fechamov datetime NULL,
    fechapago datetime NULL,
    totpag decimal(18,2) NOT NULL DEFAULT 0,
    bancodep int NOT NULL DEFAULT 0,
    numerodep varchar(50) NULL,
    fechadep datetime NULL,
    cdeposito varchar(1) NOT NULL DEFAULT 'n',
    foliodep int NOT NULL DEFAULT 0,
    fechavenc datetime NULL,
    c varchar(1) NOT NULL DEFAULT 'n',
    cexcedente varchar(1) NOT NULL DEFAULT 'n',
    tipocontable int NOT NULL DEFAULT 0,
    comprocontable int NOT NULL DEFAULT 0,
    fechacontable datetime NULL,
    tipocontable2 int NOT NULL DEFAULT 0,
    comprocontable2 int NOT NULL DEFAULT 0,
    fechacontable2 datetime NULL,
    tipocontable3 int NOT NULL DEFAULT 0,
    comprocontable3 int NOT NULL DEFAULT 0,
    fechacontable3 datetime NULL
)
GO
-- The payments themselves (id as ObtenerUltimoId counts them), with their voucher once centralized.
CREATE TABLE cobPagoDocumentos (
    id int NOT NULL PRIMARY KEY,
    idPago int NOT NULL DEFAULT 0,
    fpago int NOT NULL DEFAULT 0,
    monto decimal(18,2) NOT NULL DEFAULT 0,
    rut int NOT NULL DEFAULT 0,
    fecha datetime NULL,
    tipocontable int NOT NULL DEFAULT 0,
    comprocontable int NOT NULL DEFAULT 0,
    fechacontable datetime NULL,
    depositado varchar(1) NOT NULL DEFAULT 'n'
)
GO
CREATE PROCEDURE sp_Venpagodocumentos_ins @id int, @ndcto bigint, @fpago int, @monto decimal(18,2), @serie varchar(50),
    @fecha datetime, @rut int, @dv varchar(1), @tippag int, @banco varchar(20), @tipondcto int, @fechamov datetime,
    @totpag decimal(18,2), @bancodep int, @numerodep varchar(50), @fechadep datetime, @cdeposito varchar(1), @foliodep int,
    @fechavenc datetime
AS
BEGIN
    INSERT INTO pagodocumentos (id, ndcto, fpago, monto, serie, fecha, rut, dv, tippag, banco, tipondcto, fechamov, fechapago,
        totpag, bancodep, numerodep, fechadep, cdeposito, foliodep, fechavenc)
    VALUES (@id, @ndcto, @fpago, @monto, @serie, @fecha, @rut, @dv, @tippag, @banco, @tipondcto, @fechamov, @fechamov,
        @totpag, @bancodep, @numerodep, @fechadep, @cdeposito, @foliodep, @fechavenc)
    IF NOT EXISTS (SELECT 1 FROM cobPagoDocumentos WHERE id = @id)
        INSERT INTO cobPagoDocumentos (id, idPago, fpago, monto, rut, fecha) VALUES (@id, @id, @fpago, @totpag, @rut, @fecha)
END
GO
CREATE PROCEDURE sp_Venpagodocumentos_del @id int, @banco varchar(20), @rut int, @fecha datetime
AS
BEGIN
    DELETE FROM pagodocumentos WHERE id = @id AND rut = @rut
    DELETE FROM cobPagoDocumentos WHERE id = @id AND rut = @rut
END
GO
-- ClsEncabezado.Grabar_saldo_documentos: the document's balance after a payment of @saldodoc.
CREATE PROCEDURE sp_venSaldoDocumentos_ins @codsii int, @numinv bigint, @saldodoc decimal(18,2), @nuevosaldo decimal(18,2),
    @origen int, @tipopago int
AS
UPDATE venEncabezado SET saldodocumento = @nuevosaldo WHERE grudoc = 10 AND codsii = @codsii AND numinv = @numinv
GO
-- ClsEncabezado.Elimina_saldoDocumento: the document owes its total again.
CREATE PROCEDURE sp_venSaldoDocumentos_Del @codsii int, @numinv bigint
AS
UPDATE venEncabezado SET saldodocumento = total WHERE grudoc = 10 AND codsii = @codsii AND numinv = @numinv
GO
-- Accounting vouchers, one row per line (ClsComprobante); sistema 'VEN' for those sales writes.
CREATE TABLE conComprobantes (
    periodo int NOT NULL DEFAULT 0,
    mes int NOT NULL DEFAULT 0,
    tipo int NOT NULL,
    clasificacion int NOT NULL DEFAULT 0,
    numero int NOT NULL,
    fecha datetime NOT NULL,
    glosa varchar(200) NULL,
    linea int NOT NULL,
    cuenta bigint NOT NULL DEFAULT 0,
    debe decimal(18,2) NOT NULL DEFAULT 0,
    haber decimal(18,2) NOT NULL DEFAULT 0,
    glosa_linea varchar(200) NULL,
    ctacte bigint NOT NULL DEFAULT 0,
    item int NOT NULL DEFAULT 0,
    tipo_docto int NOT NULL DEFAULT 0,
    num_docto bigint NOT NULL DEFAULT 0,
    vencimiento varchar(30) NULL,
    analisis int NOT NULL DEFAULT 0,
    uni_negocio int NOT NULL DEFAULT 0,
    moneda int NOT NULL DEFAULT 0,
    tasa_cambio decimal(18,4) NOT NULL DEFAULT 1,
    grupo int NOT NULL DEFAULT 0,
    flujo int NOT NULL DEFAULT 0,
    sistema varchar(10) NULL,
    loging varchar(100) NULL,
    fecing datetime NULL,
    logmod varchar(100) NULL,
    fecmod datetime NULL
)
GO
-- ClsComprobante.GrabarComprobante / GrabarComprobanteCaja: one line of voucher @tipo/@numero.
CREATE PROCEDURE sp_conComprobante_Ins @tipo int, @clasificacion int, @numero int, @fecha datetime, @glosa varchar(200),
    @linea int, @cuenta bigint, @debe decimal(18,2), @haber decimal(18,2), @glosa_linea varchar(200), @ctacte bigint,
    @item int, @tipo_docto int, @num_docto bigint, @vencimiento varchar(30), @analisis int, @uni_negocio int, @moneda int,
    @tasa_cambio decimal(18,4), @grupo int, @flujo int, @login varchar(100), @loging varchar(100), @fecing varchar(30),
    @sistema varchar(10), @nuevo int = 0, @encabezado int = 0, @idinsert varchar(50) = ''
AS
INSERT INTO conComprobantes (periodo, mes, tipo, clasificacion, numero, fecha, glosa, linea, cuenta, debe, haber, glosa_linea,
    ctacte, item, tipo_docto, num_docto, vencimiento, analisis, uni_negocio, moneda, tasa_cambio, grupo, flujo, sistema,
    loging, fecing)
VALUES (YEAR(@fecha), MONTH(@fecha), @tipo, @clasificacion, @numero, @fecha, @glosa, @linea, @cuenta, @debe, @haber, @glosa_linea,
    @ctacte, @item, @tipo_docto, @num_docto, @vencimiento, @analisis, @uni_negocio, @moneda, @tasa_cambio, @grupo, @flujo, @sistema,
    @login, GETDATE())
GO
-- ClsComprobante.LeerComprobante: the lines of voucher @tipo/@numero of year @periodo.
CREATE PROCEDURE sp_conComprobantes_Sel @tipo int, @numero int, @periodo int
AS
SELECT * FROM conComprobantes WHERE tipo = @tipo AND numero = @numero AND YEAR(fecha) = @periodo ORDER BY linea
GO
-- ClsComprobante.Borrar: voucher @tipo/@numero of @fecha's year, written by system @sistema.
CREATE PROCEDURE sp_conComprobante_Del @tipo int, @numero int, @fecha datetime, @sistema varchar(10)
AS
DELETE FROM conComprobantes WHERE tipo = @tipo AND numero = @numero AND YEAR(fecha) = YEAR(@fecha) AND sistema = @sistema
GO
-- ClsEncabezado.MarcaCentralizacion: the period's documents that a sales voucher holds take its number.
CREATE PROCEDURE sp_VenMarca_Centralizacion @fecini datetime, @fecfin datetime
AS
UPDATE venEncabezado SET comprobante = (SELECT MAX(c.numero) FROM conComprobantes c
    WHERE c.sistema = 'VEN' AND c.tipo_docto = venEncabezado.codsii AND c.num_docto = venEncabezado.numinv)
WHERE grudoc = 10 AND comprobante = 0 AND CONVERT(date, fecdoc) BETWEEN CONVERT(date, @fecini) AND CONVERT(date, @fecfin)
    AND EXISTS (SELECT 1 FROM conComprobantes c WHERE c.sistema = 'VEN' AND c.tipo_docto = venEncabezado.codsii
        AND c.num_docto = venEncabezado.numinv)
GO
-- ClsEncabezado.MarcaDesCentralizacion: the period's documents no sales voucher holds any more.
CREATE PROCEDURE sp_VenDesMarca_Centralizacion @fecini datetime, @fecfin datetime
AS
UPDATE venEncabezado SET comprobante = 0
WHERE grudoc = 10 AND CONVERT(date, fecdoc) BETWEEN CONVERT(date, @fecini) AND CONVERT(date, @fecfin)
    AND NOT EXISTS (SELECT 1 FROM conComprobantes c WHERE c.sistema = 'VEN' AND c.tipo_docto = venEncabezado.codsii
        AND c.num_docto = venEncabezado.numinv)
GO
-- Demo accounts of the sales vouchers: clients, taxed and exempt sales, VAT.
UPDATE VenParametros SET ctaclientes = '1104001', ctaafecto = '3101001', ctaexento = '3101002', ctaiva = '2104001'
GO
-- Report 031 (Informe 14, sales ledger): the documents issued from @fechai to @fechaf at branch @sucursal
-- (0 all), credit notes subtracting (libro '-'); with @impuestos 1 their additional taxes.
CREATE PROCEDURE sp_venLibro_Venta @fechai datetime, @fechaf datetime, @sucursal int, @check_seg bit, @periodo varchar(10),
    @mes varchar(10), @impuestos int = 0
AS
IF @impuestos = 1
    SELECT e.codsii, v.nomdoc, d.tip_impadi AS codigo, ISNULL(i.descripcion, '') AS descripcion, d.porcadicional,
        SUM(d.adicional) AS adicional
    FROM venEncabezado e
        INNER JOIN venDetalle d ON d.grudoc = e.grudoc AND d.coddoc = e.coddoc AND d.numinv = e.numinv
        LEFT JOIN VenDocumentos v ON v.grudoc = e.grudoc AND v.coddoc = e.coddoc
        LEFT JOIN venImpuestos i ON i.codigo = d.tip_impadi
    WHERE e.grudoc = 10 AND d.tip_impadi <> 0 AND CONVERT(date, e.fecdoc) BETWEEN CONVERT(date, @fechai) AND CONVERT(date, @fechaf)
        AND (@sucursal = 0 OR e.codloc = @sucursal)
    GROUP BY e.codsii, v.nomdoc, d.tip_impadi, i.descripcion, d.porcadicional
ELSE
    SELECT e.codsii, v.nomdoc, s.alias_doc, e.coddoc, e.numinv, e.numinv AS numdoc, e.fecdoc, e.rutcte, c.digcte, c.nomcte,
        e.exento, e.neto, e.iva, e.totimpadi, e.descuentos, e.total, 1 AS cantidaddoc,
        CASE WHEN e.codsii = 61 THEN '-' ELSE '+' END AS libro
    FROM venEncabezado e
        LEFT JOIN VenDocumentos v ON v.grudoc = e.grudoc AND v.coddoc = e.coddoc
        LEFT JOIN venDocumentosSii s ON s.codsii = e.codsii
        LEFT JOIN conCtacte c ON c.rutcte = e.rutcte
    WHERE e.grudoc = 10 AND e.estado <> 9 AND CONVERT(date, e.fecdoc) BETWEEN CONVERT(date, @fechai) AND CONVERT(date, @fechaf)
        AND (@sucursal = 0 OR e.codloc = @sucursal)
    ORDER BY e.codsii, e.numinv
GO
-- Clscentralizacion.updatepagos: the period's payments (not advances or credit notes) take their voucher.
CREATE PROCEDURE sp_Centralizacion_pagos_marca @fechaini datetime, @fechafin datetime, @tipo int, @ncompro int,
    @fcompro datetime, @tcompro int
AS
UPDATE pagodocumentos SET c = 's', comprocontable = @ncompro, tipocontable = @tcompro, fechacontable = @fcompro
WHERE c = 'n' AND tippag NOT IN (3, 4) AND CONVERT(date, fechamov) BETWEEN CONVERT(date, @fechaini) AND CONVERT(date, @fechafin)
GO
-- Demo accounts of the forms of payment (cash, debit card) for the payment vouchers.
UPDATE cobFormasPago SET ctacontable = '1101001' WHERE codpag = 1
UPDATE cobFormasPago SET ctacontable = '1101002' WHERE codpag = 2
GO
