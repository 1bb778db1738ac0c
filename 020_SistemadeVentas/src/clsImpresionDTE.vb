' Renders sales documents from Stimulsoft templates stored as binary rows in VenFormatos, filled
' with a DataSet built from several stored procedures for one document key (grudoc, coddoc,
' codsii, numinv). An INI entry keyed by codsii picks the printer and the template set, and the
' MODALIDAD setting decides whether output is skipped, previewed on screen or sent straight to a
' printer. ImprimirDocumento does the whole job in one synchronous pass and also resolves the
' PDF417 barcode image through a chain of fallback sources. PrepararDatosDeImpresionAsync followed
' by EjecutarImpresion splits the same work into a loading step and a rendering step, and the
' second reads the printer name that the first stores on the instance. Template bytes are cached
' in a dictionary shared by every instance and guarded by a lock.
Imports Stimulsoft
Imports Stimulsoft.Report
Imports System.Data
Imports PRIBETRO.AccesoDatos
Imports System.Data.SqlClient
Imports System.IO
Imports System.Drawing.Printing
Imports Impresion


''' <summary>
''' Each instance is bound to one document key fixed at construction; copias and modalidad are read
''' once in the constructor and apply to every later call on the instance.
''' </summary>
Public Class clsImpresionDTE
    ''' <summary>
    ''' Source of the MODALIDAD setting and of the CONFIG_PRINTER entries that choose printer and
    ''' template set.
    ''' </summary>
    Private Ini As CIniClass = New CIniClass(dirini)
    ''' <summary>
    ''' Number of print jobs ImprimeManual sends per report; stays 0 when the venDocumentos value is
    ''' missing, NULL or outside 0–255, and then the print loop runs zero times.
    ''' </summary>
    Private copias As Byte
    Dim bd As New BD(StrCon)
    Dim grudoc As String
    Dim coddoc As String
    Dim codsii As String
    Dim numinv As String
    ''' <summary>
    ''' Written only by PrepararDatosDeImpresionAsync and read only by EjecutarImpresion;
    ''' ImprimirDocumento and VerDocumento declare their own local of the same name and leave this
    ''' field untouched.
    ''' </summary>
    Dim impresora As String
    ''' <summary>
    ''' Filled by SetPdf417FromBase64; ImprimirDocumento uses it as the second barcode source when
    ''' the loaded DataSet carries none.
    ''' </summary>
    Public pdf417Bytes As Byte()
    ''' <summary>
    ''' 0 shows a preview, 1 skips output entirely, 2 prints directly; any other value still renders
    ''' but neither previews nor prints.
    ''' </summary>
    Private modalidad As Integer = 0
    ''' <summary>
    ''' Keyed by template file name and shared across instances and threads for the life of the
    ''' process; names with no row in VenFormatos are never stored, so they are queried again on
    ''' each call.
    ''' </summary>
    Private Shared _cacheFormatos As New Dictionary(Of String, Byte())
    Private Shared _cacheLock As New Object()

    ''' <summary>
    ''' Selects which half of the CONFIG_PRINTER entry applies; PrepararDatosDeImpresionAsync stores
    ''' it as an Integer in its result tuple and EjecutarImpresion compares that number back against
    ''' these values.
    ''' </summary>
    Public Enum enumOrigen
        puntoVenta = 0
        ingresoDocumentos = 1
    End Enum


    ''' <summary>
    ''' Reads MODALIDAD with CInt, so a non-numeric INI value throws here and the instance is never
    ''' built.
    ''' </summary>
    Public Sub New(grudoc As String, coddoc As String, codsii As String, numinv As String)
        Me.grudoc = grudoc
        Me.coddoc = coddoc
        Me.codsii = codsii
        Me.numinv = numinv
        modalidad = CInt(Ini.LeeIni("DTE_PELDAREX", "MODALIDAD", "0"))
        Using cn As New SqlConnection(StrCon)
            cn.Open()
            Using cmd As New SqlCommand("SELECT copias FROM venDocumentos WHERE grudoc = @grudoc And coddoc= @coddoc", cn)
                cmd.Parameters.AddWithValue("@grudoc", grudoc)
                cmd.Parameters.AddWithValue("@coddoc", coddoc)
                ' No matching row or a NULL value turns into an empty string here, TryParse fails,
                ' and copias keeps 0.
                Byte.TryParse(Convert.ToString(cmd.ExecuteScalar()), copias)
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Returns True without doing anything when modalidad is 1, False when the required template is
    ''' missing or any step throws (the exception is logged), and True after rendering otherwise;
    ''' vuelto is written into each template's Vuelto variable.
    ''' </summary>
    Public Function ImprimirDocumento(origen As enumOrigen, Optional dteBytes() As Byte = Nothing, Optional vuelto As Integer = 0) As Boolean

        'POS - No imprimir facturas normal
        If modalidad = 1 Then
            Return True
        End If

        Dim success As Boolean = False

        Try
            Dim impresora, Formato, Secciones As String
            Dim Seccion() As String
            Dim info() As String
            Dim formatos As Integer = 1

            ' ReDim info(4) creates five elements and the last stays Nothing, so the default entry
            ' is "<imp_doc_elec>@1@<imp_doc_elec>@1@" with an empty fifth field.
            ReDim info(4)
            info(0) = imp_doc_elec
            info(1) = "1"
            info(2) = imp_doc_elec
            info(3) = "1"
            Formato = Join(info, "@")


            ' The entry holds printer and format for document entry in fields 0 and 1 and for
            ' point of sale in fields 2 and 3; for example "PRN_A@1@PRN_B@2" read from point of
            ' sale gives printer PRN_B and formatos 2.
            Secciones = Ini.LeeIni("CONFIG_PRINTER", codsii, Formato)
            Seccion = Split(Secciones, "@")


            ' Missing fields fall back to imp_doc_elec and the initial 1; a field that is present
            ' but not numeric makes TryParse set formatos to 0.
            If origen = enumOrigen.puntoVenta Then
                impresora = If(Seccion.Length > 2, Seccion(2), imp_doc_elec)
                If Seccion.Length > 3 Then int32.TryParse(Seccion(3), formatos)
            Else
                impresora = If(Seccion.Length > 0, Seccion(0), imp_doc_elec)
                If Seccion.Length > 1 Then int32.TryParse(Seccion(1), formatos)
            End If

            ' Turns both an explicit "0" and unparsable text into 1; any value other than 1 or 2
            ' makes CargarFormatosReporte report an error and the method returns False.
            If formatos = 0 Then formatos = 1

            ' With codsii "33" the names are DocVen33-1, DocVen33-2 and DocVen33-3; formatos 1
            ' uses the -1 template and formatos 2 uses the -2 and -3 templates.
            Dim nombrearchivo1 = "DocVen" & codsii & "-1"
            Dim nombrearchivo2 = "DocVen" & codsii & "-2"
            Dim nombrearchivo3 = "DocVen" & codsii & "-3"

            Dim reportA4, reportPOS50, reportPOS80 As StiReport
            Dim resultadoCarga = CargarFormatosReporte(formatos, nombrearchivo1, nombrearchivo2, nombrearchivo3)
            reportA4 = resultadoCarga.Item1
            reportPOS50 = resultadoCarga.Item2
            reportPOS80 = resultadoCarga.Item3
            ' Item4 is True when the templates that formatos requires were not found, so nothing
            ' is rendered.
            If resultadoCarga.Item4 Then
                Alerta_Msgbox("Sin formato definido", "Alerta")
                Return False
            End If
            ' The data is loaded before the barcode lookup because the first barcode source is the
            ' Encabezado table of this DataSet.
            Dim dataSet As DataSet = Ds_Plantilla()

            ' Keys that fail to parse stay 0, so the barcode lookups below then search with 0.
            Dim codsiiInt As Integer = 0
            Dim numinvLong As Long = 0
            Dim grudocInt As Integer = 0
            Dim coddocInt As Integer = 0
            Integer.TryParse(codsii, codsiiInt)
            Long.TryParse(numinv, numinvLong)
            Integer.TryParse(grudoc, grudocInt)
            Integer.TryParse(coddoc, coddocInt)

            ' Sources are tried in order (the DataSet, the value from SetPdf417FromBase64, the
            ' venDTE row, then a download from a stored URL), each only when the previous ones
            ' gave nothing or an empty array; this local shadows the field, hence the Me.
            ' qualifier below.
            Dim pdf417Bytes As Byte() = TryGetPdf417FromDS(dataSet, "Encabezado", "pdf417")
            If (pdf417Bytes Is Nothing OrElse pdf417Bytes.Length = 0) AndAlso (Me.pdf417Bytes IsNot Nothing AndAlso Me.pdf417Bytes.Length > 0) Then
                pdf417Bytes = Me.pdf417Bytes
            End If
            If pdf417Bytes Is Nothing OrElse pdf417Bytes.Length = 0 Then
                pdf417Bytes = TryGetPdf417FromVenDTE(StrCon, codsiiInt, numinvLong)
            End If
            If pdf417Bytes Is Nothing OrElse pdf417Bytes.Length = 0 Then
                ' This lookup does not catch its own database errors, so a failure here reaches
                ' the Catch below and the method returns False.
                Dim urlAwsPdf417 As String = TryGetUrlAwsPdf417(StrCon, codsiiInt, numinvLong, grudocInt, coddocInt)
                If Not String.IsNullOrWhiteSpace(urlAwsPdf417) Then
                    pdf417Bytes = TryDownload(urlAwsPdf417)
                End If
            End If

            ' When every source failed an empty array is passed, EnsureAndFillPdf417 exits early,
            ' and the DataSet keeps whatever Encabezado already held.
            EnsureAndFillPdf417(dataSet, "Encabezado", If(pdf417Bytes, Array.Empty(Of Byte)()))

            ' Asignar vuelto y renderizar A4/PVT1 (solo cuando formatos = 1)
            If reportA4 IsNot Nothing AndAlso formatos = 1 Then
                ' ReportName is set on CompiledReport because VistaPrevia reads it for the window
                ' title and ImprimeManual for the print file name; the flag passed to Render is
                ' True only for document entry.
                reportA4.RegData(dataSet)
                AsignarVuelto(reportA4, vuelto)
                reportA4.Render(origen = enumOrigen.ingresoDocumentos)
                reportA4.CompiledReport.ReportName = "Facturación"
                Select Case modalidad
                    Case 0
                        VistaPrevia(reportA4)
                    Case 2
                        ImprimeManual(reportA4, impresora)
                End Select
            End If

            ' Asignar vuelto y renderizar POS1
            If formatos = 2 Then
                If reportPOS50 IsNot Nothing Then
                    reportPOS50.RegData(dataSet)
                    reportPOS50.CacheAllData = True
                    AsignarVuelto(reportPOS50, vuelto)
                    reportPOS50.Render(False)
                    If modalidad = 2 Then ImprimeManual(reportPOS50, impresora)
                    If reportPOS80 Is Nothing AndAlso modalidad = 0 Then VistaPrevia(reportPOS50)
                End If

                ' List order sets page order in the merged preview: pages from -2 come first, then
                ' pages from -3.
                Dim listReport As New List(Of StiReport)
                If reportPOS50 IsNot Nothing Then listReport.Add(reportPOS50)


                ' Asignar vuelto y renderizar POS2
                If reportPOS80 IsNot Nothing Then
                    reportPOS80.RegData(dataSet)
                    reportPOS80.CacheAllData = True
                    AsignarVuelto(reportPOS80, vuelto)
                    reportPOS80.Render(False)
                    reportPOS80.CompiledReport.ReportName = "Facturación"
                    listReport.Add(reportPOS80)
                    Select Case modalidad
                        Case 0
                            VistaPrevia(listReport)
                        Case 2
                            ImprimeManual(reportPOS80, impresora)
                    End Select
                End If
            End If
            ' Reached only after every render, preview and print call above has returned without
            ' throwing.
            success = True

        Catch ex As Exception
            Log(dirdellog, String.Format("Error – ‘{0}’", "Al Imprimir Documentos") & ex.Message, ex.StackTrace, True, MessageBoxIcon.Exclamation, "Error", False)
        End Try
        Return success
    End Function

    ''' <summary>
    ''' Returns bytes only when the table, the column, a first row and a non-empty Byte() value all
    ''' exist; rows after the first are ignored, a value of another type becomes Nothing through
    ''' TryCast, and any exception also yields Nothing.
    ''' </summary>
    Private Shared Function TryGetPdf417FromDS(ByVal ds As DataSet, ByVal tabla As String, ByVal campo As String) As Byte()
        Try
            If ds Is Nothing OrElse Not ds.Tables.Contains(tabla) Then Return Nothing
            Dim dt As DataTable = ds.Tables(tabla)
            If Not dt.Columns.Contains(campo) Then Return Nothing
            If dt.Rows.Count = 0 Then Return Nothing
            Dim obj As Object = dt.Rows(0)(campo)
            If obj Is DBNull.Value OrElse obj Is Nothing Then Return Nothing
            Dim bytes As Byte() = TryCast(obj, Byte())
            If bytes Is Nothing OrElse bytes.Length = 0 Then Return Nothing
            Return bytes
        Catch
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Yields Nothing when there is no row, the value is NULL, the connection fails, or the value
    ''' is not a Byte() (DirectCast throws and the empty Catch swallows it).
    ''' </summary>
    Private Shared Function TryGetPdf417FromVenDTE(ByVal connectionString As String, ByVal codsii As Integer, ByVal numinv As Long) As Byte()
        Try
            Using cn As New SqlConnection(connectionString)
                cn.Open()
                Using cmd As New SqlCommand("SELECT pdf417 FROM venDTE WHERE codsii = @codsii AND numinv = @numinv", cn)
                    cmd.Parameters.Add(New SqlParameter("@codsii", SqlDbType.Int) With {.Value = codsii})
                    cmd.Parameters.Add(New SqlParameter("@numinv", SqlDbType.BigInt) With {.Value = numinv})

                    Dim res = cmd.ExecuteScalar()
                    If res IsNot Nothing AndAlso res IsNot DBNull.Value Then
                        Return DirectCast(res, Byte())
                    End If
                End Using
            End Using
        Catch
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' For codsii 46 the URL comes from cyvEncabezado by tipo_documento and num_documento, ignoring
    ''' grudoc and coddoc; other codes first try an exact four-key match on venEncabezado and then
    ''' codsii plus numinv alone. TryCast makes non-string results Nothing, and blank or whitespace
    ''' results count as missing, so the next query runs.
    ''' </summary>
    Private Shared Function TryGetUrlAwsPdf417(ByVal connectionString As String, ByVal codsii As Integer, ByVal numinv As Long, ByVal grudoc As Integer, ByVal coddoc As Integer) As String
        Using cn As New SqlConnection(connectionString)
            cn.Open()

            Dim res As String
            If codsii = 46 Then
                Using cmd As New SqlCommand("SELECT TOP(1) urlAwsPdf417 FROM dbo.cyvEncabezado WHERE tipo_documento = @codsii AND num_documento = @numinv", cn)
                    cmd.Parameters.Add(New SqlParameter("@codsii", SqlDbType.Int) With {.Value = codsii})
                    cmd.Parameters.Add(New SqlParameter("@numinv", SqlDbType.BigInt) With {.Value = numinv})
                    res = TryCast(cmd.ExecuteScalar(), String)
                    If Not String.IsNullOrWhiteSpace(res) Then Return res
                End Using
            Else
                Using cmd As New SqlCommand("SELECT TOP(1) urlAwsPdf417 FROM dbo.venEncabezado WHERE codsii = @codsii AND numinv = @numinv AND grudoc = @grudoc AND coddoc = @coddoc", cn)
                    cmd.Parameters.Add(New SqlParameter("@codsii", SqlDbType.Int) With {.Value = codsii})
                    cmd.Parameters.Add(New SqlParameter("@numinv", SqlDbType.BigInt) With {.Value = numinv})
                    cmd.Parameters.Add(New SqlParameter("@grudoc", SqlDbType.Int) With {.Value = grudoc})
                    cmd.Parameters.Add(New SqlParameter("@coddoc", SqlDbType.Int) With {.Value = coddoc})
                    res = TryCast(cmd.ExecuteScalar(), String)
                    If Not String.IsNullOrWhiteSpace(res) Then Return res
                End Using

                ' TOP(1) without ORDER BY leaves the choice to the server when several headers
                ' share codsii and numinv.
                Using cmd As New SqlCommand("SELECT TOP(1) urlAwsPdf417 FROM dbo.venEncabezado WHERE codsii = @codsii AND numinv = @numinv", cn)
                    cmd.Parameters.Add(New SqlParameter("@codsii", SqlDbType.Int) With {.Value = codsii})
                    cmd.Parameters.Add(New SqlParameter("@numinv", SqlDbType.BigInt) With {.Value = numinv})
                    res = TryCast(cmd.ExecuteScalar(), String)
                    If Not String.IsNullOrWhiteSpace(res) Then Return res
                End Using
            End If
        End Using
        ' String.Empty means no query found a usable URL; ImprimirDocumento then skips the
        ' download.
        Return String.Empty
    End Function

    ''' <summary>
    ''' A blank URL returns Nothing without a request; any download failure also returns Nothing
    ''' instead of throwing.
    ''' </summary>
    Private Shared Function TryDownload(ByVal url As String) As Byte()
        If String.IsNullOrWhiteSpace(url) Then Return Nothing
        Try
            Using wc As New Net.WebClient()
                Return wc.DownloadData(url)
            End Using
        Catch
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the -1, -2 and -3 templates plus an error flag. Cached bytes are read under the
    ''' lock, the missing names are fetched with one IN query, and a new StiReport is built from the
    ''' cached bytes on every call, so callers do not share report objects. It may run on a
    ''' thread-pool thread when called from PrepararDatosDeImpresionAsync.
    ''' </summary>
    Private Function CargarFormatosReporte(ByVal formato As Integer, ByVal nombrearchivo1 As String, ByVal nombrearchivo2 As String, ByVal nombrearchivo3 As String) As Tuple(Of StiReport, StiReport, StiReport, Boolean)
        Dim formatoRePortA4 As StiReport = Nothing
        Dim formatoRePortA50 As StiReport = Nothing
        Dim formatoRePortA80 As StiReport = Nothing
        Dim errorCarga As Boolean = False

        Dim listaArchivos As New List(Of String)
        ' A formato other than 1 or 2 leaves the list empty and returns the error tuple at once.
        Select Case formato
            Case 1
                listaArchivos.Add(nombrearchivo1)
            Case 2
                listaArchivos.Add(nombrearchivo2)
                listaArchivos.Add(nombrearchivo3)
        End Select

        If listaArchivos.Count = 0 Then
            Return New Tuple(Of StiReport, StiReport, StiReport, Boolean)(Nothing, Nothing, Nothing, True)
        End If

        'filtro caché los faltantes
        Dim archivosFaltantes As New List(Of String)
        ' The lock is held only while checking the dictionary, so the database query below runs
        ' without blocking other callers.
        SyncLock _cacheLock
            For Each a In listaArchivos
                If Not _cacheFormatos.ContainsKey(a) Then archivosFaltantes.Add(a)
            Next
        End SyncLock

        If archivosFaltantes.Count > 0 Then
            Using cn As New SqlConnection(StrCon)
                cn.Open()

                ' With two missing names this gives "@p0,@p1", so the SQL reads "... IN (@p0,@p1)"
                ' and the loop below binds each name to its placeholder.
                Dim placeholders = String.Join(",", archivosFaltantes.Select(Function(x, i) "@p" & i))
                Dim q = $"SELECT nombre_archivo as nombre, archivo FROM VenFormatos WHERE nombre_archivo IN ({placeholders})"

                Using cmd As New SqlCommand(q, cn)
                    For i As Integer = 0 To archivosFaltantes.Count - 1
                        cmd.Parameters.AddWithValue("@p" & i, archivosFaltantes(i))
                    Next

                    Using dr = cmd.ExecuteReader()
                        While dr.Read()
                            Dim nombre As String = dr.GetString(0)
                            ' A NULL archivo value makes this cast throw, and the exception leaves
                            ' this function and reaches the caller's handler.
                            Dim bytes As Byte() = DirectCast(dr("archivo"), Byte())
                            SyncLock _cacheLock
                                ' Checked again because another thread may have stored the same
                                ' name since the first check; the first stored value is kept.
                                If Not _cacheFormatos.ContainsKey(nombre) Then _cacheFormatos(nombre) = bytes
                            End SyncLock
                        End While
                    End Using
                End Using
            End Using
        End If

        'CARGO DESDE LA CACHE
        SyncLock _cacheLock
            ' All three names are checked whatever formato is, so a template cached by an earlier
            ' call with another formato is loaded too; callers use only the reports their formatos
            ' selects.
            If _cacheFormatos.ContainsKey(nombrearchivo1) Then
                formatoRePortA4 = New StiReport
                formatoRePortA4.Load(_cacheFormatos(nombrearchivo1))
            End If
            If _cacheFormatos.ContainsKey(nombrearchivo2) Then
                formatoRePortA50 = New StiReport
                formatoRePortA50.Load(_cacheFormatos(nombrearchivo2))
            End If
            If _cacheFormatos.ContainsKey(nombrearchivo3) Then
                formatoRePortA80 = New StiReport
                formatoRePortA80.Load(_cacheFormatos(nombrearchivo3))
            End If
        End SyncLock

        ' Formato 1 needs the -1 template; formato 2 counts as loaded when at least one of -2 and
        ' -3 exists.
        Select Case formato
            Case 1
                errorCarga = (formatoRePortA4 Is Nothing)
            Case 2
                errorCarga = (formatoRePortA50 Is Nothing AndAlso formatoRePortA80 Is Nothing)
        End Select

        Return New Tuple(Of StiReport, StiReport, StiReport, Boolean)(formatoRePortA4, formatoRePortA50, formatoRePortA80, errorCarga)
    End Function

    ''' <summary>
    ''' Blank input clears the value; malformed Base64 makes Convert.FromBase64String throw a
    ''' FormatException to the caller.
    ''' </summary>
    Public Sub SetPdf417FromBase64(ByVal base64 As String)
        If String.IsNullOrWhiteSpace(base64) Then
            pdf417Bytes = Nothing
        Else
            pdf417Bytes = Convert.FromBase64String(base64)
        End If
    End Sub

    ''' <summary>
    ''' Does nothing for a null DataSet, null or empty bytes, or a DataSet with no tables. When the
    ''' named table is absent the first table receives the column. An empty table gets a new row
    ''' that carries only the barcode, and otherwise only row 0 is overwritten.
    ''' </summary>
    Public Sub EnsureAndFillPdf417(ByVal ds As DataSet, ByVal tableName As String, ByVal pdfBytes As Byte())
        If ds Is Nothing OrElse pdfBytes Is Nothing OrElse pdfBytes.Length = 0 Then Exit Sub
        Dim dt As DataTable = Nothing
        If ds.Tables.Contains(tableName) Then
            dt = ds.Tables(tableName)
        ElseIf ds.Tables.Count > 0 Then
            dt = ds.Tables(0)
        End If
        If dt Is Nothing Then Exit Sub
        If Not dt.Columns.Contains("pdf417") Then
            dt.Columns.Add("pdf417", GetType(Byte()))
        End If
        If dt.Rows.Count = 0 Then
            Dim r = dt.NewRow()
            r("pdf417") = pdfBytes
            dt.Rows.Add(r)
        Else
            dt.Rows(0)("pdf417") = pdfBytes
        End If
    End Sub

    ''' <summary>
    ''' Templates without a Vuelto variable get one created with 0 before it is set, so any template
    ''' accepts the change amount; a Nothing report is ignored.
    ''' </summary>
    Private Sub AsignarVuelto(ByVal report As StiReport, ByVal vuelto As Integer)
        If report Is Nothing Then Exit Sub
        If Not report.Dictionary.Variables.Contains("Vuelto") Then
            report.Dictionary.Variables.Add("Vuelto", 0)
        End If
        report.Dictionary.Variables("Vuelto").ValueObject = vuelto
    End Sub

    ''' <summary>
    ''' Consumes the tuple from PrepararDatosDeImpresionAsync: Item1 formatos, Items 2–4 the
    ''' templates, Item5 the data, Item6 the origin as Integer, Item7 the modalidad. It must run on
    ''' the same instance after that method finished, because the printer name comes from the field
    ''' it sets. A Nothing tuple (skip mode, missing templates, or a preparation error) is only
    ''' logged.
    ''' </summary>
    Public Sub EjecutarImpresion(ByVal datosPreparados As Tuple(Of Integer, StiReport, StiReport, StiReport, DataSet, Integer, Integer), ByVal vuelto As Integer)
        Try
            If datosPreparados Is Nothing Then
                Log(dirdellog, "EjecutarImpresion: datosPreparados es Nothing", "", True, MessageBoxIcon.Exclamation, "Error", False)
                Return
            End If

            Dim formato As Integer = datosPreparados.Item1
            Dim reportA4 As StiReport = datosPreparados.Item2
            Dim reportPOS50 As StiReport = datosPreparados.Item3
            Dim reportPOS80 As StiReport = datosPreparados.Item4
            Dim dataSet As DataSet = datosPreparados.Item5
            Dim origen As Integer = datosPreparados.Item6
            Dim modalidadLocal As Integer = datosPreparados.Item7
            Dim impresoraLocal As String = Me.impresora

            Log(dirdellog, $"EjecutarImpresion: formato={formato}, modalidad={modalidadLocal}, impresora={impresoraLocal}, report1={reportA4 IsNot Nothing}, report2={reportPOS50 IsNot Nothing}, report3={reportPOS80 IsNot Nothing}", "", False, MessageBoxIcon.Information, "Info", False)

            ' Unlike the receipt paths, the A4 path calls Dictionary.Synchronize after registering
            ' the data and before setting Vuelto.
            If Not IsNothing(reportA4) And formato = 1 Then
                reportA4.RegData(dataSet)
                reportA4.Dictionary.Synchronize()
                If Not reportA4.Dictionary.Variables.Contains("Vuelto") Then
                    reportA4.Dictionary.Variables.Add("Vuelto", 0)
                End If
                reportA4.Dictionary.Variables("Vuelto").ValueObject = vuelto
                ' Item6 holds the origin as a number, so this comparison is True only for
                ' ingresoDocumentos (1).
                reportA4.Render(origen = enumOrigen.ingresoDocumentos)
                reportA4.CompiledReport.ReportName = "Facturación"
                Select Case modalidadLocal
                    Case 0
                        VistaPrevia(reportA4)
                    Case 2
                        ImprimeManual(reportA4, impresoraLocal)
                End Select
            End If

            ' Same order as in ImprimirDocumento: -2 prints first in modalidad 2, and in modalidad
            ' 0 it is previewed alone only when -3 is missing, otherwise merged with -3.
            If formato = 2 Then
                If Not IsNothing(reportPOS50) Then
                    reportPOS50.RegData(dataSet)
                    If Not reportPOS50.Dictionary.Variables.Contains("Vuelto") Then
                        reportPOS50.Dictionary.Variables.Add("Vuelto", 0)
                    End If
                    reportPOS50.Dictionary.Variables("Vuelto").ValueObject = vuelto
                    reportPOS50.CacheAllData = True
                    reportPOS50.Render(False)
                    If modalidadLocal = 2 Then ImprimeManual(reportPOS50, impresoraLocal)
                    If IsNothing(reportPOS80) And modalidadLocal = 0 Then VistaPrevia(reportPOS50)
                End If
                Dim listReport As New List(Of StiReport)
                If Not IsNothing(reportPOS50) Then listReport.Add(reportPOS50)
                If Not IsNothing(reportPOS80) Then
                    reportPOS80.RegData(dataSet)
                    If Not reportPOS80.Dictionary.Variables.Contains("Vuelto") Then
                        reportPOS80.Dictionary.Variables.Add("Vuelto", 0)
                    End If
                    reportPOS80.Dictionary.Variables("Vuelto").ValueObject = vuelto
                    reportPOS80.CacheAllData = True
                    reportPOS80.Render(False)
                    reportPOS80.CompiledReport.ReportName = "Facturación"
                    listReport.Add(reportPOS80)
                    Select Case modalidadLocal
                        Case 0
                            VistaPrevia(listReport)
                        Case 2
                            ImprimeManual(reportPOS80, impresoraLocal)
                    End Select
                End If
            End If

        Catch ex As Exception
            Log(dirdellog, $"Error en EjecutarImpresion: {ex.Message}", ex.StackTrace, True, MessageBoxIcon.Error, "Error", False)
        End Try
    End Sub

    ''' <summary>
    ''' Always previews and never prints, whatever modalidad is. The configured format is shifted by
    ''' one: "0" becomes 1 (templates -1 and -2), "1" becomes 2 (-1 only), "2" becomes 3 (-2 and
    ''' -3), and unparsable text also ends up as 1. Entries with fewer than four fields, or values
    ''' that give formatos above 3, throw inside the Try, so the error is logged and False is
    ''' returned.
    ''' </summary>
    Public Function VerDocumento(origen As enumOrigen) As Boolean

        Dim success As Boolean = False

        Try
            Dim impresora, Formato, Secciones As String
            Dim Seccion() As String
            Dim info() As String
            Dim formatos As Integer

            ReDim info(4)
            info(0) = imp_doc_elec
            info(1) = "1"
            info(2) = imp_doc_elec
            info(3) = "1"
            Formato = Join(info, "@")
            Secciones = Ini.LeeIni("CONFIG_PRINTER", codsii, Formato)
            Seccion = Split(Secciones, "@")

            If origen = enumOrigen.puntoVenta Then
                impresora = Seccion(2)
                Integer.TryParse(Seccion(3), formatos)
                formatos += 1
            Else
                impresora = Seccion(0)
                Integer.TryParse(Seccion(1), formatos)
                formatos += 1
            End If

            Dim nombrearchivo1 As String = "DocVen" & codsii & "-1"
            Dim nombrearchivo2 As String = "DocVen" & codsii & "-2"
            Dim nombrearchivo3 As String = "DocVen" & codsii & "-3"
            Dim reportA4 As StiReport = Nothing
            Dim reportPOS50 As StiReport = Nothing
            Dim reportPOS80 As StiReport = Nothing
            Dim ms As MemoryStream
            Dim sqlcon As SqlConnection
            Dim sqldat As SqlDataAdapter
            Dim sqlstr As String
            Dim dataSet As DataSet
            Dim bytesFormato() As Byte

            sqlcon = New SqlConnection(StrCon)
            dataSet = New DataSet
            sqldat = Nothing

            Select Case formatos
                Case 1
                    sqlstr = "Select nombre_archivo as nombre,archivo FROM VenFormatos WHERE nombre_archivo= @nombrearchivo1 or nombre_archivo= @nombrearchivo2"
                    sqldat = New SqlDataAdapter(sqlstr, sqlcon)
                    sqldat.SelectCommand.Parameters.Add(New SqlParameter("@nombrearchivo1", nombrearchivo1))
                    sqldat.SelectCommand.Parameters.Add(New SqlParameter("@nombrearchivo2", nombrearchivo2))
                Case 2
                    sqlstr = "Select nombre_archivo as nombre,archivo FROM VenFormatos WHERE nombre_archivo= @nombrearchivo1"
                    sqldat = New SqlDataAdapter(sqlstr, sqlcon)
                    sqldat.SelectCommand.Parameters.Add(New SqlParameter("@nombrearchivo1", nombrearchivo1))
                Case 3
                    sqlstr = "Select nombre_archivo as nombre,archivo FROM VenFormatos WHERE nombre_archivo= @nombrearchivo2 or nombre_archivo = @nombrearchivo3"
                    sqldat = New SqlDataAdapter(sqlstr, sqlcon)
                    sqldat.SelectCommand.Parameters.Add(New SqlParameter("@nombrearchivo2", nombrearchivo2))
                    sqldat.SelectCommand.Parameters.Add(New SqlParameter("@nombrearchivo3", nombrearchivo3))
            End Select

            ' The DataSet is new at this point, so Tables(0) is the "Archivos" table just filled.
            sqldat.Fill(dataSet, "Archivos")
            If dataSet.Tables(0).Rows.Count > 0 Then
                For Each dr As DataRow In dataSet.Tables(0).Rows
                    ' Each row is matched by name to its slot; a template whose name does not come
                    ' back from the query stays Nothing.
                    If dr("nombre").ToString = nombrearchivo1 Then
                        bytesFormato = DirectCast(dr("archivo"), Byte())
                        ms = New MemoryStream(bytesFormato)
                        reportA4 = New StiReport
                        reportA4.Load(bytesFormato)
                    End If
                    If dr("nombre").ToString = nombrearchivo2 Then
                        bytesFormato = DirectCast(dr("archivo"), Byte())
                        ms = New MemoryStream(bytesFormato)
                        reportPOS50 = New StiReport
                        reportPOS50.Load(bytesFormato)
                    End If
                    If dr("nombre").ToString = nombrearchivo3 Then
                        bytesFormato = DirectCast(dr("archivo"), Byte())
                        ms = New MemoryStream(bytesFormato)
                        reportPOS80 = New StiReport
                        reportPOS80.Load(bytesFormato)
                    End If
                Next
            Else
                ' No template rows at all gives an alert and False before any data is loaded.
                Alerta_Msgbox("Sin formato definido", "Alerta")
                Return False
            End If
            ' The DataSet that held the template rows is replaced by the document data.
            dataSet = New DataSet
            dataSet = Ds_Plantilla()

            ' The -1 template shows for formatos 1 or 2 and -2 for formatos 1 or 3; -3 is handled
            ' only inside the -2 branch, so it appears only when -2 also loaded.
            If Not IsNothing(reportA4) And (formatos = 1 Or formatos = 2) Then
                reportA4.RegData(dataSet)
                reportA4.Render()
                reportA4.CompiledReport.ReportName = "Facturación"
                VistaPrevia(reportA4)
            End If

            If Not IsNothing(reportPOS50) And (formatos = 1 Or formatos = 3) Then
                reportPOS50.RegData(dataSet)
                reportPOS50.Render()
                reportPOS50.CompiledReport.ReportName = "Facturación"
                If IsNothing(reportPOS80) Then VistaPrevia(reportPOS50)
                Dim listReport As New List(Of StiReport)
                listReport.Add(reportPOS50)
                If Not IsNothing(reportPOS80) Then
                    reportPOS80.RegData(dataSet)
                    reportPOS80.CacheAllData = True
                    reportPOS80.Render(False)
                    reportPOS80.CompiledReport.ReportName = "Facturación"
                    listReport.Add(reportPOS80)
                    VistaPrevia(listReport)
                End If
            End If
            success = True
        Catch ex As Exception
            Log(dirdellog, String.Format("Error – ‘{0}’", "Al Imprimir Documentos") & ex.Message, ex.StackTrace, True, MessageBoxIcon.Exclamation, "Error", False)
        End Try
        Return success
    End Function

    ''' <summary>
    ''' Opens a non-modal viewer with editing and file opening hidden at 0.91 zoom; the report must
    ''' already be rendered, because the title reads CompiledReport.ReportName.
    ''' </summary>
    Private Sub VistaPrevia(ByVal report As StiReport)
        Dim frm As New FrmVisorStimulsoft
        frm.Text = "VISTA PREVIA " & report.CompiledReport.ReportName
        frm.StiViewerControl1.Localize()
        frm.StiViewerControl1.ShowEditor = False
        frm.StiViewerControl1.IsEditorActivated = False
        frm.StiViewerControl1.ShowOpen = False
        frm.StiViewerControl1.Show()
        frm.StiViewerControl1.Zoom = 0.91
        frm.StiViewerControl1.Report = report
        frm.Show()
    End Sub

    ''' <summary>
    ''' Merges the rendered pages of every listed report into one report so a single viewer shows
    ''' them all; the title comes from the first report, so the list must not be empty.
    ''' </summary>
    Private Sub VistaPrevia(ByVal listReport As List(Of StiReport))
        Dim rep As StiReport = New StiReport
        ' The merged report is marked as rendered and not needing compilation, so the viewer shows
        ' the copied pages as they are instead of running a report.
        rep.NeedsCompiling = False
        rep.IsRendered = True
        Dim unit As Units.StiUnit = Units.StiUnit.GetUnitFromReportUnit(rep.ReportUnit)
        rep.RenderedPages.Clear()

        For Each addedReport As StiReport In listReport
            For Each page As Components.StiPage In addedReport.CompiledReport.RenderedPages
                ' Each page is reattached to the merged report and given a new GUID so that pages
                ' taken from different reports get distinct identities.
                page.Report = rep
                page.NewGuid()
                Dim pageUnit As Units.StiUnit = Units.StiUnit.GetUnitFromReportUnit(addedReport.ReportUnit)
                ' Pages are converted only when their source report's unit differs from the merged
                ' report's unit.
                If rep.ReportUnit <> addedReport.ReportUnit Then
                    page.Convert(pageUnit, unit)
                End If
                rep.RenderedPages.Add(page)
            Next
        Next

        Dim frm As New FrmVisorStimulsoft
        frm.Text = "VISTA PREVIA " & listReport(0).CompiledReport.ReportName
        frm.StiViewerControl1.Localize()
        frm.StiViewerControl1.ShowEditor = False
        frm.StiViewerControl1.IsEditorActivated = False
        frm.StiViewerControl1.ShowOpen = False
        frm.StiViewerControl1.Show()
        frm.StiViewerControl1.Zoom = 0.91
        frm.StiViewerControl1.Report = rep
        frm.Show()
    End Sub

    ''' <summary>
    ''' Sizes the printer paper from the first template page. Stimulsoft units are converted to
    ''' hundredths of an inch, the unit PaperSize takes: an 80 mm wide page gives 314.96, rounded to
    ''' 315. Non-positive sizes leave the settings unchanged. Margins are set to zero and every
    ''' template and rendered page is marked Custom. Failures are only logged, and printing goes on.
    ''' </summary>
    Private Sub AjustarTamanoPapel(ByVal report As StiReport, ByVal ps As PrinterSettings)
        Try
            If IsNothing(report) OrElse IsNothing(report.Pages) OrElse report.Pages.Count = 0 Then Return
            Dim page As Components.StiPage = report.Pages(0)
            Dim unitOrigen As Units.StiUnit = Units.StiUnit.GetUnitFromReportUnit(report.ReportUnit)
            Dim widthHInches As Integer = CInt(unitOrigen.ConvertToHInches(page.PageWidth))
            Dim heightHInches As Integer = CInt(unitOrigen.ConvertToHInches(page.PageHeight))
            If widthHInches <= 0 OrElse heightHInches <= 0 Then Return

            Dim paperSize As New PaperSize("Formato documento", widthHInches, heightHInches) With {
                .RawKind = 0
            }
            ps.DefaultPageSettings.PaperSize = paperSize
            ps.DefaultPageSettings.Margins = New Margins(0, 0, 0, 0)

            For Each p As Components.StiPage In report.Pages
                p.PaperSize = PaperKind.Custom
            Next

            If Not IsNothing(report.CompiledReport) AndAlso Not IsNothing(report.CompiledReport.RenderedPages) Then
                For Each p As Components.StiPage In report.CompiledReport.RenderedPages
                    p.PaperSize = PaperKind.Custom
                Next
            End If
        Catch ex As Exception
            Log(dirdellog, $"No se pudo fijar el tamaño de papel de la plantilla. {ex.Message}", ex.StackTrace, False, MessageBoxIcon.Warning, "Alerta", False)
        End Try
    End Sub

    ''' <summary>
    ''' Loops until the printer name is valid: each refusal or empty choice from the selection
    ''' dialog ends the method without printing. The selection form returns the chosen name through
    ''' its Tag and is disposed after each use. Then one print job is sent per copy (copias 3 sends
    ''' three, copias 0 sends none); errors are shown as an alert.
    ''' </summary>
    Private Sub ImprimeManual(ByVal report As StiReport, ByVal impresora As String)
        Try
            Dim printer As New PrinterSettings With {
                .PrinterName = impresora
            }

            While Not printer.IsValid
                If PreguntaSimple_Msgbox("Impresora No disponible ¿Desea Seleccionar una?", "Confirmación", MessageBoxIcon.Warning) = DialogResult.Yes Then
                    FrmImpresoras.Owner = FrmMenuPrincipal
                    FrmImpresoras.StartPosition = FormStartPosition.CenterParent
                    FrmImpresoras.ShowDialog()
                    printer.PrinterName = IIf(IsNothing(FrmImpresoras.Tag), "", FrmImpresoras.Tag.ToString)
                    FrmImpresoras.Dispose()
                    If printer.PrinterName = "" Then Exit Sub
                Else
                    Exit Sub
                End If
            End While
            printer.PrintFileName = report.CompiledReport.ReportName

            ' Called only once the printer is valid, because it writes the paper size into these
            ' same settings.
            AjustarTamanoPapel(report, printer)

            For i As Byte = 1 To copias
                report.Print(False, printer)
            Next
        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")
        End Try
    End Sub

    ''' <summary>
    ''' Public entry point that returns the DataSet built by CargarDatosPlantilla.
    ''' </summary>
    Public Function Ds_Plantilla(Optional validarPdf As Boolean = False) As DataSet
        Return CargarDatosPlantilla()
    End Function

    ''' <summary>
    ''' Runs four fills on one connection and one adapter, then names the tables by position. On any
    ''' exception it logs the error and returns the DataSet as filled so far, possibly empty, and
    ''' each step is also traced to a file in the temp folder.
    ''' </summary>
    Private Function CargarDatosPlantilla() As DataSet
        Dim dataSet As New DataSet
        dataSet.DataSetName = "Datos"

        Dim rutaLog As String = Path.Combine(Path.GetTempPath(), "peldarex_debug_plantilla.txt")

        Try
            DebugLog(rutaLog, $"=== INICIO CargarDatosPlantilla === {DateTime.Now}")
            DebugLog(rutaLog, $"Parámetros: grudoc={grudoc}, coddoc={coddoc}, codsii={codsii}, numinv={numinv}")

            Using conexion As New SqlConnection(StrCon)
                conexion.Open()
                DebugLog(rutaLog, "Conexión abierta OK")

                Dim sqlDat As New SqlDataAdapter("", conexion)

                DebugLog(rutaLog, $"Ejecutando: sp_Registro_Sel 0{rutempresa}")
                ' This first fill puts its result at index 0, which the renaming below calls
                ' "Datos Empresa".
                sqlDat.SelectCommand.CommandText = "sp_Registro_Sel 0" & rutempresa
                sqlDat.Fill(dataSet, "empresa")
                DebugLog(rutaLog, $"sp_Registro_Sel OK - Tablas: {dataSet.Tables.Count}")

                Dim sqlPlantilla As String = $"sp_VenPlantillaDocumentos 0, {grudoc}, {coddoc}, {codsii}, {numinv}"
                DebugLog(rutaLog, $"Ejecutando: {sqlPlantilla}")
                ' Parameters added here stay on SelectCommand, so the two later EXEC statements
                ' reuse @codsii and @numinv without adding them again; all four values are passed
                ' as strings.
                sqlDat.SelectCommand.CommandText = "EXEC sp_VenPlantillaDocumentos 0, @grudoc, @coddoc, @codsii, @numinv"
                sqlDat.SelectCommand.Parameters.AddWithValue("@grudoc", grudoc)
                sqlDat.SelectCommand.Parameters.AddWithValue("@coddoc", coddoc)
                sqlDat.SelectCommand.Parameters.AddWithValue("@codsii", codsii)
                sqlDat.SelectCommand.Parameters.AddWithValue("@numinv", numinv)
                sqlDat.Fill(dataSet, "Datos")
                DebugLog(rutaLog, $"sp_VenPlantillaDocumentos OK - Tablas: {dataSet.Tables.Count}")

                DebugLog(rutaLog, $"Ejecutando: sp_venExportacionPlantilla {codsii}, {numinv}")
                sqlDat.SelectCommand.CommandText = "EXEC sp_venExportacionPlantilla @codsii, @numinv"
                sqlDat.Fill(dataSet, "Datos Exportación")
                DebugLog(rutaLog, $"sp_venExportacionPlantilla OK - Tablas: {dataSet.Tables.Count}")

                DebugLog(rutaLog, $"Ejecutando: sp_venPagosPvtPlanilla {codsii}, {numinv}")
                sqlDat.SelectCommand.CommandText = "EXEC sp_venPagosPvtPlanilla @codsii, @numinv"
                sqlDat.Fill(dataSet, "Pagos")
                DebugLog(rutaLog, $"sp_venPagosPvtPlanilla OK - Tablas: {dataSet.Tables.Count}")

                ' Fill names extra result sets "Datos", "Datos1" and so on, so the renaming
                ' assumes the positions 0 to 7 come out in exactly this order. With fewer than
                ' eight tables the names are left as they are, "Encabezado" is not found, and
                ' EnsureAndFillPdf417 falls back to table 0.
                If dataSet.Tables.Count >= 8 Then
                    dataSet.Tables(0).TableName = "Datos Empresa"
                    dataSet.Tables(1).TableName = "Encabezado"
                    dataSet.Tables(2).TableName = "Detalle"
                    dataSet.Tables(3).TableName = "Datos Cliente"
                    dataSet.Tables(4).TableName = "Documentos Referencia"
                    dataSet.Tables(5).TableName = "Impuestos Adicionales"
                    dataSet.Tables(6).TableName = "Datos Exportación"
                    dataSet.Tables(7).TableName = "Pagos"
                    DebugLog(rutaLog, "Tablas renombradas OK")
                End If
            End Using

            DebugLog(rutaLog, "=== FIN CargarDatosPlantilla OK ===")

        Catch ex As Exception
            DebugLog(rutaLog, $"ERROR: {ex.Message}")
            DebugLog(rutaLog, $"StackTrace: {ex.StackTrace}")
            Log(dirdellog, $"Error en CargarDatosPlantilla: grudoc={grudoc}, coddoc={coddoc}, codsii={codsii}, numinv={numinv} - {ex.Message}", ex.StackTrace, True, MessageBoxIcon.Error, "Error", False)
        End Try

        Return dataSet
    End Function

    ''' <summary>
    ''' Appends one timestamped line and ignores any file error, so tracing never interrupts loading
    ''' the data.
    ''' </summary>
    Private Sub DebugLog(filePath As String, message As String)
        Try
            File.AppendAllText(filePath, $"{DateTime.Now:HH:mm:ss.fff} - {message}{Environment.NewLine}")
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Prepara datos de impresión. En punto de venta carga formatos y DataSet en paralelo.
    ''' </summary>
    Public Async Function PrepararDatosDeImpresionAsync(origen As enumOrigen) As Task(Of Tuple(Of Integer, StiReport, StiReport, StiReport, DataSet, Integer, Integer))
        ' In skip mode (modalidad 1) no work is done and Nothing is returned, which
        ' EjecutarImpresion only logs.
        If modalidad = 1 Then Return Nothing
        Try
            ' Reads the printer and format from the INI entry with the same rules as
            ' ImprimirDocumento: missing fields fall back to defaults, and 0 or unparsable text
            ' becomes 1.
            Dim _formatos As Integer = 1
            Dim _infoFallback() As String
            ReDim _infoFallback(4)
            _infoFallback(0) = imp_doc_elec
            _infoFallback(1) = "1"
            _infoFallback(2) = imp_doc_elec
            _infoFallback(3) = "1"
            Dim _formatoStr As String = Join(_infoFallback, "@")
            Dim _secciones As String = Ini.LeeIni("CONFIG_PRINTER", codsii, _formatoStr)
            Dim _seccion() As String = Split(_secciones, "@")
            Dim _impresora As String
            If origen = enumOrigen.puntoVenta Then
                _impresora = If(_seccion.Length > 2, _seccion(2), imp_doc_elec)
                If _seccion.Length > 3 Then Integer.TryParse(_seccion(3), _formatos)
            Else
                _impresora = If(_seccion.Length > 0, _seccion(0), imp_doc_elec)
                If _seccion.Length > 1 Then Integer.TryParse(_seccion(1), _formatos)
            End If
            If _formatos = 0 Then _formatos = 1
            Dim _f1 As String = "DocVen" & codsii & "-1"
            Dim _f2 As String = "DocVen" & codsii & "-2"
            Dim _f3 As String = "DocVen" & codsii & "-3"
            Dim _reportA4 As StiReport = Nothing
            Dim _reportPOS50 As StiReport = Nothing
            Dim _reportPOS80 As StiReport = Nothing
            Dim _dataSet As DataSet = Nothing
            Dim resultado As Tuple(Of StiReport, StiReport, StiReport, Boolean)
            ' At point of sale the template and data loads run at the same time on pool threads,
            ' each with its own connection; they share only the locked template cache. Document
            ' entry runs them one after the other.
            If origen = enumOrigen.puntoVenta Then
                ' Ejecutar carga de formatos y consulta paralela
                Dim _formatosTarea = Task.Run(Function()
                                                  Return CargarFormatosReporte(_formatos, _f1, _f2, _f3)
                                              End Function)
                Dim _datosTarea = Task.Run(Function() CargarDatosPlantilla())
                ' ConfigureAwait(False) lets the rest of the method resume on a pool thread
                ' instead of the caller's thread; an exception from either task is rethrown here
                ' and handled by the Catch.
                Await Task.WhenAll(_formatosTarea, _datosTarea).ConfigureAwait(False)
                ' Result does not block here because WhenAll has already completed both tasks.
                resultado = _formatosTarea.Result
                _dataSet = _datosTarea.Result

            Else
                resultado = CargarFormatosReporte(_formatos, _f1, _f2, _f3)
                _dataSet = CargarDatosPlantilla()
            End If
            _reportA4 = resultado.Item1
            _reportPOS50 = resultado.Item2
            _reportPOS80 = resultado.Item3

            If resultado.Item4 Then
                Alerta_Msgbox("Sin formato definido", "Alerta")
                Return Nothing
            End If
            ' The printer name is stored only on this success path, and EjecutarImpresion reads it
            ' from the field.
            impresora = _impresora
            Return New Tuple(Of Integer, StiReport, StiReport, StiReport, DataSet, Integer, Integer)(
                _formatos, _reportA4, _reportPOS50, _reportPOS80, _dataSet, CInt(origen), modalidad)

        Catch ex As Exception
            ' Any failure is logged and Nothing is returned, so EjecutarImpresion logs the Nothing
            ' and stops.
            Log(dirdellog, String.Format("Error – '{0}'", "Al Imprimir Documentos") & ex.Message, ex.StackTrace, True, MessageBoxIcon.Exclamation, "Error", False)
            Return Nothing
        End Try
    End Function

End Class
