' Adds nested exporter classes to FrmMenuPrincipal for bulk output to a folder.
' ExportadorXmlCompras groups rows of Documentos into SELECT batches and writes each returned
' document's stored or downloaded XML as a file. ExportadorCotizaciones and ExportadorDocumentos
' load a Stimulsoft template from VenFormatos for each row and fill it from stored procedures.
' They render it through Formulario.Invoke and export a PDF, checking Formulario.cancellationToken
' between steps. Callers must set the public fields, including Formulario, before calling the
' export method. The copy constructors carry over only the table and the path.
Imports System.IO
Imports System.Threading
Imports DevComponents.DotNetBar
Imports Peldarex.SolicitudFolio
Imports PeldarexClases
Imports PeldarexOfflineDte
Imports Newtonsoft.Json
Imports System.Net.Http
Imports PeldarexControles
Imports Peldarex.Aws
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports Stimulsoft

Partial Public Class FrmMenuPrincipal
    Inherits Office2007RibbonForm

    Private Delegate Sub miFirma()

    Partial Friend NotInheritable Class ExportadorXmlCompras

        ''' <summary>
        ''' Folder that receives the XML files; it is created if missing.
        ''' </summary>
        Public RutaDestino As String
        ''' <summary>
        ''' Rows must carry codsii, numinv and id, and id values decide where batches end.
        ''' </summary>
        Public Documentos As DataTable


        ''' <summary>
        ''' Writes one XML file per row of Documentos into folder RutaDestino, querying in batches of rows
        ''' joined with OR. Rows need codsii, numinv and an id that runs from 0 up to Rows.Count - 1.
        ''' </summary>
        Friend Sub DescargarXmlCompras()
            Dim sql = String.Empty
            ' True means the next row starts a new SELECT rather than appending an OR clause.
            Dim Incrementa = True
            IO.Directory.CreateDirectory(RutaDestino)

            For Each fl As DataRow In Documentos.Rows
                If Incrementa = True Then
                    ' The table name takes rutempresa as a suffix, and the row values are
                    ' formatted straight into the SQL text.
                    sql = String.Format("Select dte_xml, dte_xml_url, tipo_sii, numdoc FROM xmlcompras_{0} WHERE (tipo_sii={1} And numdoc={2})", rutempresa, fl("codsii"), fl("numinv"))
                    Incrementa = False
                Else
                    sql = sql + String.Format(" Or (tipo_sii={0} And numdoc={1})", fl("codsii"), fl("numinv"))
                End If

                ' A batch runs when id is a multiple of 20 or is the last index. Example with 45
                ' rows (ids 0 to 44): id 0 runs alone, then ids 1 to 20, 21 to 40, and finally 41
                ' to 44 at id 44.
                If Convert.ToInt32(fl("id")) = (Documentos.Rows.Count - 1) OrElse Convert.ToInt32(fl("id")) Mod 20 = 0 Then
                    Dim obtenerbd = New BD(cnxGlobalProducion)
                    Dim dr = obtenerbd.obtenerDatos(sql, 180)

                    ' Each returned row becomes one file; reads are guarded by HasColumn, so an
                    ' absent column leaves the bytes Nothing or the name part empty.
                    While dr.Read()
                        Dim xmlbasename As Byte() = Nothing
                        Dim documento = String.Empty
                        Dim tpdte = String.Empty

                        If dr.HasColumn("dte_xml") Then
                            ' TryCast yields Nothing when the column holds DBNull instead of a
                            ' byte array.
                            xmlbasename = TryCast(dr("dte_xml"), Byte())
                        End If

                        If dr.HasColumn("numdoc") Then
                            documento = dr("numdoc")
                        End If

                        If dr.HasColumn("tipo_sii") Then
                            tpdte = dr("tipo_sii")
                        End If

                        Dim urlxml As String = Nothing

                        ' GetOrdinal throws if the column is absent; the empty Catch leaves urlxml
                        ' as Nothing in that case.
                        Try
                            Dim ordinalurlxml = dr.GetOrdinal("dte_xml_url")

                            If Not dr.IsDBNull(ordinalurlxml) Then
                                urlxml = dr.GetString(ordinalurlxml)
                            End If
                        Catch
                        End Try

                        ' A non-empty URL takes precedence: the downloaded bytes replace whatever
                        ' dte_xml held.
                        If Not String.IsNullOrEmpty(urlxml) Then

                            Using wcf As Net.WebClient = New Net.WebClient()

                                xmlbasename = wcf.DownloadData(urlxml)
                            End Using
                        End If

                        ' Example: tipo_sii 5 and numdoc 120 give 5_120.xml. Rows sharing both
                        ' values overwrite the same file.
                        Dim nombrexml = Path.Combine(RutaDestino, String.Format("{0}_{1}.xml", tpdte, documento))

                        File.WriteAllBytes(nombrexml, xmlbasename)
                    End While

                    ' Resets so that the row after a flushed batch opens a fresh SELECT.
                    Incrementa = True
                End If
            Next

        End Sub
    End Class

    Friend NotInheritable Class ExportadorCotizaciones
        Public Cotizaciones As DataTable
        Public RutaDestino As String
        ''' <summary>
        ''' Supplies the cancellation token, ParametrosVen and the control that Invoke runs
        ''' rendering on; the copy constructor does not copy it.
        ''' </summary>
        Public Formulario As FrmMenuPrincipal



        ''' <summary>
        ''' Copies only Cotizaciones and RutaDestino from a previous exporter, so Formulario must be
        ''' assigned again.
        ''' </summary>
        Public Sub New(anterior As ExportadorCotizaciones)
            If anterior IsNot Nothing Then
                Cotizaciones = anterior.Cotizaciones
                RutaDestino = anterior.RutaDestino
            End If
        End Sub
        Friend Sub ExportarCotizaciones()
            Dim ini As New CIniClass(dirini)
            Dim render As RenderCotizacion = Nothing

            For Each fl As DataRow In Cotizaciones.Rows
                Try
                    ' The new holder starts with the previous row's Reporte reference, which is
                    ' replaced once a template loads.
                    render = New RenderCotizacion(render)

                    If Formulario.cancellationToken.IsCancellationRequested Then
                        Exit For
                    End If

                    If Formulario.cancellationToken.IsCancellationRequested Then
                        Exit For
                    End If

                    Dim ds As New DataSet

                    Using cn As New SqlConnection(StrCon)
                        cn.Open()
                        Dim dta As SqlDataAdapter = Nothing
                        ' The same fixed template is fetched again for every row. If it is
                        ' missing, the row is skipped.
                        Dim SentenciaSQL = "Select nombre_archivo as nombre,archivo FROM VenFormatos WHERE nombre_archivo= 'plantillacot'"
                        dta = New SqlDataAdapter(SentenciaSQL, cn)
                        dta.Fill(ds, "Archivos")
                    End Using

                    If ds.Tables(0).Rows.Count <= 0 Then
                        Continue For
                    End If

                    render.Reporte = New Stimulsoft.Report.StiReport()

                    render.Reporte.Load(CType(ds.Tables(0).Rows(0).Item("archivo"), Byte()))
                    ' A fresh DataSet ensures the data tables filled next occupy indexes 0 onward.
                    ds = New DataSet

                    If Formulario.cancellationToken.IsCancellationRequested Then
                        Exit For
                    End If

                    Using cn As New SqlConnection(StrCon)
                        cn.Open()
                        Dim dta As New SqlDataAdapter("", cn)

                        ds.DataSetName = "Datos"
                        dta.SelectCommand.CommandText = "select coment as Observaciones,nombre_iso_cot as Nombre_ISO ,version_iso_cot as Version_ISO,ultactualizacion as ULTIMA_ACTUALIZACION FROM cotParametros"
                        dta.Fill(ds, "Parametros")
                        ' The literal 0 is prefixed to rutempresa as text; for example rutempresa
                        ' 123 produces "sp_Registro_Sel 0123".
                        dta.SelectCommand.CommandText = String.Format("sp_Registro_Sel 0{0}", rutempresa)
                        dta.Fill(ds, "Empresa")
                        ' Two printed decimals only when PermitirDecimales is set, otherwise zero.
                        Dim decimalesimpresion = 0

                        If Formulario.ParametrosVen.PermitirDecimales Then
                            decimalesimpresion = 2
                        End If

                        dta.SelectCommand.CommandText = "EXEC sp_cotPlantillaCotizacion 1, @numinv, 0, @decimales "
                        dta.SelectCommand.Parameters.AddWithValue("@numinv", fl("numinv"))
                        dta.SelectCommand.Parameters.AddWithValue("@decimales", decimalesimpresion)
                        ' Fill names extra result sets Encabezado1 and so on. The procedure must
                        ' return at least two sets, or Tables(3) throws and the row is skipped by
                        ' the Catch below.
                        dta.Fill(ds, "Encabezado")
                        ' Renaming by position relies on the fill order: Parametros, Empresa, then
                        ' the procedure's result sets.
                        ds.Tables(0).TableName = "Parametros"
                        ds.Tables(1).TableName = "Empresa"
                        ds.Tables(2).TableName = "Encabezado"
                        ds.Tables(3).TableName = "Detalle"
                    End Using

                    If Formulario.cancellationToken.IsCancellationRequested Then
                        Exit For
                    End If

                    If (render.Reporte IsNot Nothing) Then
                        render.Reporte.RegData(ds)
                        render.Reporte.ReportName = String.Format("COTIZACIÓN N° {0}", fl("numinv"))

                        If Formulario.cancellationToken.IsCancellationRequested Then
                            Exit For
                        End If

                        ' Invoke blocks the calling thread until Renderizar has run on the thread
                        ' that owns Formulario, so the export below sees a rendered report.
                        Dim res = Formulario.Invoke(New MethodInvoker(AddressOf render.Renderizar))
                        ' Example: numinv 57 is written as "Cotizacion 57.pdf" in RutaDestino.
                        render.Reporte.ExportDocument(Stimulsoft.Report.StiExportFormat.Pdf, Path.Combine(RutaDestino, String.Format("Cotizacion {0}.pdf", fl("numinv"))))
                    End If

                    ' The report is released after each row's export.
                    render.Reporte.Dispose()
                Catch ex As Exception
                End Try
            Next
        End Sub

    End Class

    ''' <summary>
    ''' Holder class so that render can be passed to Invoke as a parameterless MethodInvoker.
    ''' </summary>
    Friend NotInheritable Class RenderCotizacion
        ''' <summary>
        ''' Report that Renderizar acts on; set by the exporter before Invoke.
        ''' </summary>
        Public Reporte As Stimulsoft.Report.StiReport

        ''' <summary>
        ''' Carries over the previous holder's report so the field is never unset between rows.
        ''' </summary>
        Public Sub New(anterior As RenderCotizacion)
            If anterior IsNot Nothing Then
                Reporte = anterior.Reporte
            End If
        End Sub

        ''' <summary>
        ''' Passing False to render skips the progress window.
        ''' </summary>
        Friend Sub Renderizar()
            Reporte.render(False)
        End Sub
    End Class

    Friend NotInheritable Class ExportadorDocumentos
        Public Documentos As DataTable
        Public RutaDestino As String
        ''' <summary>
        ''' Used for cancellation checks and as the Invoke target; the copy constructor does not
        ''' copy it.
        ''' </summary>
        Public Formulario As FrmMenuPrincipal



        ''' <summary>
        ''' Copies only Documentos and RutaDestino, leaving Formulario for the caller to assign.
        ''' </summary>
        Public Sub New(anterior As ExportadorDocumentos)
            If anterior IsNot Nothing Then
                Documentos = anterior.Documentos
                RutaDestino = anterior.RutaDestino
            End If
        End Sub
        Friend Sub ExportarDocumentos()
            Dim ini As New CIniClass(dirini)
            Dim Indice As Integer
            Dim render As RenderDocumento = Nothing

            For Each fl As DataRow In Documentos.Rows

                Try
                    render = New RenderDocumento(render)

                    If Formulario.cancellationToken.IsCancellationRequested Then
                        Exit For
                    End If

                    ' Reads the CONFIG_PRINTER entry for this codsii, defaulting to "@1@@1".
                    ' Splitting the default on @ gives "", "1", "", "1", so both positions used
                    ' below yield 1.
                    Dim spli() = Split(ini.LeeIni("CONFIG_PRINTER", fl("codsii").ToString, "@1@@1"), "@")

                    ' Rows with origen "2" take the fourth part, others the second. A value with
                    ' fewer parts throws and is caught, skipping the row, and a non-numeric part
                    ' makes TryParse set Indice to 0.
                    If fl("origen").ToString = "2" Then
                        Integer.TryParse(spli(3), Indice)
                    Else
                        Integer.TryParse(spli(1), Indice)
                    End If
                    If Formulario.cancellationToken.IsCancellationRequested Then
                        Exit For
                    End If

                    Dim ds As New DataSet

                    Using cn As New SqlConnection(StrCon)
                        cn.Open()
                        Dim dta As SqlDataAdapter = Nothing
                        Dim consulta = "Select nombre_archivo as nombre,archivo FROM VenFormatos WHERE nombre_archivo= @nombre"
                        dta = New SqlDataAdapter(consulta, cn)
                        ' Example: codsii 33 with Indice 1 looks up the template "DocVen33-1".
                        dta.SelectCommand.Parameters.AddWithValue("@nombre", String.Format("DocVen{0}-{1}", fl("codsii"), Indice))
                        dta.Fill(ds, "Archivos")
                    End Using

                    If ds.Tables(0).Rows.Count <= 0 Then
                        Continue For
                    End If

                    render.Reporte = New Stimulsoft.Report.StiReport()
                    render.Reporte.Load(CType(ds.Tables(0).Rows(0).Item("archivo"), Byte()))
                    ds = New DataSet

                    If Formulario.cancellationToken.IsCancellationRequested Then
                        Exit For
                    End If

                    Using cn As New SqlConnection(StrCon)
                        cn.Open()
                        Dim dta As New SqlDataAdapter("", cn)
                        ds.DataSetName = "Datos"
                        dta.SelectCommand.CommandText = String.Format("sp_Registro_Sel 0{0}", rutempresa)
                        dta.Fill(ds, "empresa")
                        dta.SelectCommand.CommandText = "EXEC sp_VenPlantillaDocumentosWeb @codsii, @numinv"
                        dta.SelectCommand.Parameters.AddWithValue("@codsii", fl("codsii"))
                        dta.SelectCommand.Parameters.AddWithValue("@numinv", fl("numinv"))
                        ' The procedure's result sets arrive as Datos, Datos1 and so on. The
                        ' renames below need at least four sets after the company table.
                        dta.Fill(ds, "Datos")
                        ' Renaming by position assumes the company table filled first, followed by
                        ' the procedure's sets in order.
                        ds.Tables(0).TableName = "Datos Empresa"
                        ds.Tables(1).TableName = "Encabezado"
                        ds.Tables(2).TableName = "Detalle"
                        ds.Tables(3).TableName = "Datos Cliente"
                        ds.Tables(4).TableName = "Documentos Referencia"
                    End Using

                    If Formulario.cancellationToken.IsCancellationRequested Then
                        Exit For
                    End If

                    If (render.Reporte IsNot Nothing) Then
                        render.Reporte.RegData(ds)
                        render.Reporte.ReportName = String.Format("DTE-{0}-{1}", fl("codsii"), fl("numinv"))

                        If Formulario.cancellationToken.IsCancellationRequested Then
                            Exit For
                        End If

                        ' Rendering runs on Formulario's thread through Invoke, and this call
                        ' waits for it to finish before exporting.
                        Dim res = Formulario.Invoke(New MethodInvoker(AddressOf render.Renderizar))
                        ' Example: codsii 33 and numinv 1500 are written as T33F1500.pdf.
                        render.Reporte.ExportDocument(Stimulsoft.Report.StiExportFormat.Pdf, Path.Combine(RutaDestino, String.Format("T{0}F{1}.pdf", fl("codsii"), fl("numinv"))))
                    End If

                    render.Reporte.Dispose()
                Catch ex As Exception
                End Try
            Next
        End Sub

    End Class

    ''' <summary>
    ''' Same role as RenderCotizacion for sales documents: a parameterless Renderizar that Invoke
    ''' can call on the form's thread.
    ''' </summary>
    Friend NotInheritable Class RenderDocumento
        Public Reporte As Stimulsoft.Report.StiReport

        Public Sub New(anterior As RenderDocumento)
            If anterior IsNot Nothing Then
                Reporte = anterior.Reporte
            End If
        End Sub

        Friend Sub Renderizar()
            ' False suppresses the progress window while rendering.
            Reporte.render(False)
        End Sub
    End Class

End Class
