' Lists issued sales vouchers ("Vales") and opens their electronic documents, alongside the main
' menu's report, lookup and window-opening buttons. Filtrar_Boletas turns the date check boxes and
' the filter combos into a parameter dictionary and passes it to unEncabezado.Lista_DocumentosPV.
' It binds the first returned table to DgvListaBoletas and appends DTE, SII and XML button
' columns. DgvListaDoc_CellContentClick serves this grid and the document and guide grids,
' choosing an action by the name of the clicked column. The XML action looks for a download URL in
' two tables before falling back to the stored XML bytes.
Imports System.Net
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Web
Imports System.Web.Script.Serialization
Imports System.Text
Imports System.IO
Imports PrixusUtiles
Imports PrixusControles
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar.SuperGrid
Imports System.Drawing.Text
Imports System.Data.SqlClient
Imports PrixusUtilesCSharp
Imports Prixus.Offline.DTE
Imports Prixus.Offline.DTE.Services.Implementation
Imports DevComponents.Editors
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Design
Imports PrixusCentralizacionPrixus
Imports ClosedXML.Excel
Imports System.Xml
Imports Microsoft.PointOfService
Imports ObleVo
Imports Newtonsoft.Json
Imports System.Runtime.InteropServices
Imports System.ValueTuple
Imports System.ComponentModel.DataAnnotations
Imports Prixus.Aws
Imports Amazon.S3
Imports Amazon.S3.Model
Imports Prixus.Tbk

Partial Public Class FrmMenuPrincipal
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    ''' <summary>
    ''' Saves one stored file, looked up by its ID in the company's _ARCHIVOS database, into the
    ''' temporary folder. Any failure, including an ID with no row, which makes Rows(0) throw, is
    ''' caught and shown as a message box.
    ''' </summary>
    Private Sub Leer_Archivo(id As Long)
        Try
            ' A short pause and a repaint of Bar1 let the status bar redraw before the blocking
            ' query runs.
            System.Threading.Thread.Sleep(10)
            Bar1.Refresh()

            Dim sql As String = ""
            sql += " SELECT ficha, BDARCHIVOS.nombre_archivo,BDARCHIVOS.size,BDARCHIVOS.archivo FROM "
            sql += bdempresa & "_ARCHIVOS.dbo.remArchivosFicha AS BDARCHIVOS"
            sql += " WHERE  BDARCHIVOS.ID=" & CStr(id)

            Dim Conexion As New SqlConnection(strCon)
            Dim Adaptador As New SqlDataAdapter(sql, Conexion)
            Dim data As New DataSet
            Adaptador.Fill(data, "Archivos")

            Dim Bytes As Byte() = CType(data.Tables("Archivos").Rows(0).Item("archivo"), Byte())
            ' Uses the "tmp" environment variable when it is set and not empty, and otherwise
            ' "temp".
            Dim Ruta = IIf(Environ("tmp") <> "", Environ("tmp"), Environ("temp"))
            ' The file name is nombre_archivo, an underscore, then ficha. Two files with the same
            ' name and ficha map to the same path.
            Dim Archivo = data.Tables("Archivos").Rows(0)("nombre_archivo") & "_" & data.Tables("Archivos").Rows(0)("ficha")
            Dim RutaArchivo As String = System.IO.Path.Combine(Ruta, Archivo)

            System.Threading.Thread.Sleep(10)
            Bar1.Refresh()

            ' FileMode.Create truncates and overwrites a file that already exists at that path.
            Dim Escribir As New FileStream(RutaArchivo, FileMode.Create)
            Escribir.Write(Bytes, 0, Bytes.Length)
            Escribir.Close()

        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try

    End Sub

    Private Sub Office2007StartButton2_Click(sender As Object, e As EventArgs) Handles Office2007StartButton1.Click
        Call FrmDigiExportaArticulos.Show()
    End Sub

    ''' <summary>
    ''' Turns off the report engine's built-in e-mail handling for this send event, so the standard
    ''' e-mail step does not run.
    ''' </summary>
    Private Sub GlobalEvents_SendEMailProcess(sender As Object, e As Events.StiSendEMailEventArgs)
        e.CallStandardHandler = False
    End Sub

    ''' <summary>
    ''' Each report button calls Informe with its own report code and 0 as the second argument. Only
    ''' the code differs between these handlers.
    ''' </summary>
    Private Sub BtnPedInfPorVendedor_Click(sender As Object, e As EventArgs) Handles BtnPedInfPorVendedor.Click
        Informe(5, 0)
    End Sub

    Private Sub BtnPedInfPorUniNeg_Click(sender As Object, e As EventArgs)
        Informe(6, 0)
    End Sub

    Private Sub BtnPedInfPorAnalisis_Click(sender As Object, e As EventArgs)
        Informe(7, 0)
    End Sub

    Private Sub ButtonItem56_Click(sender As Object, e As EventArgs) Handles ButtonItem56.Click
        Informe(9, 0)
    End Sub

    Private Sub ButtonItem58_Click_1(sender As Object, e As EventArgs) Handles ButtonItem58.Click
        Informe(10, 0)
    End Sub

    Private Sub ButtonItem57_Click(sender As Object, e As EventArgs) Handles ButtonItem57.Click
        Informe(11, 0)
    End Sub

    Private Sub ButtonItem24_Click(sender As Object, e As EventArgs)
        Informe(4, 0)
    End Sub

    ''' <summary>
    ''' Opens the client search dialog. Its result is the chosen client code, and 0 means nothing
    ''' was picked, so the fields stay unchanged. Tag = 1 marks the RUT box as filled from the
    ''' lookup before its text is set.
    ''' </summary>
    Private Sub TxtdigctePed_ButtonCustomClick(sender As Object, e As EventArgs) Handles TxtdigctePed.ButtonCustomClick
        codigocte = 0
        Dim BuscarCte As New PrixusAyudantes.AyuClientes(strCon, "", PrixusAyudantes.AyuClientes.enumTipoBusqueda.Ambos, "0", Nothing)
        codigocte = BuscarCte.ShowDialog()
        If codigocte = 0 Then Return
        TxtrutCteped.Tag = 1
        TxtrutCteped.Text = codigocte
        TxtdigctePed.Text = dv(TxtrutCteped.Text)
        TxtrutCteped.Focus()
    End Sub

    ''' <summary>
    ''' Same lookup flow as the order client button, but it fills the document filter's RUT and
    ''' digit boxes.
    ''' </summary>
    Private Sub TxtdigcteDoc_ButtonCustomClick(sender As Object, e As EventArgs) Handles TxtdigcteDoc.ButtonCustomClick
        codigocte = 0
        Dim BuscarCte As New PrixusAyudantes.AyuClientes(strCon, "", PrixusAyudantes.AyuClientes.enumTipoBusqueda.Ambos, "0", Nothing)
        codigocte = BuscarCte.ShowDialog()
        If codigocte = 0 Then Return
        TxtrutCteDoc.Tag = 1
        TxtrutCteDoc.Text = codigocte
        TxtdigcteDoc.Text = dv(TxtrutCteDoc.Text)
        TxtrutCteDoc.Focus()
    End Sub

    ''' <summary>
    ''' Same lookup flow again, writing into the guide filter's RUT and digit boxes.
    ''' </summary>
    Private Sub TxtDigCteGuia_ButtonCustomClick(sender As Object, e As EventArgs) Handles TxtDigCteGuia.ButtonCustomClick
        codigocte = 0
        Dim BuscarCte As New PrixusAyudantes.AyuClientes(strCon, "", PrixusAyudantes.AyuClientes.enumTipoBusqueda.Ambos, "0", Nothing)
        codigocte = BuscarCte.ShowDialog()
        If codigocte = 0 Then Return
        TxtrutcteGuia.Tag = 1
        TxtrutcteGuia.Text = codigocte
        TxtDigCteGuia.Text = dv(TxtrutcteGuia.Text)
        TxtrutcteGuia.Focus()
    End Sub

    Private Sub ButtonItem22_Click_1(sender As Object, e As EventArgs) Handles ButtonItem22.Click
        Informe(12, 0)
    End Sub

    Private Sub ButtonX3_Click(sender As Object, e As EventArgs) Handles ButtonX3.Click
        Me.SuperTabItemCotizaciones.Visible = False
    End Sub

    Private Sub ButtonItem26_Click(sender As Object, e As EventArgs) Handles ButtonItem26.Click
        Informe(15, 0)
    End Sub

    ''' <summary>
    ''' Clearing DgvListaBoletas.Tag marks the grid as not loaded until Filtrar_Boletas sets it back
    ''' to 1 at its end.
    ''' </summary>
    Private Sub ButtonItem27_Click(sender As Object, e As EventArgs)
        DgvListaBoletas.Tag = Nothing

        ' When the tab is already visible and its Tag reads "0", a previous load exists, so the
        ' handler only switches to the tab. Tag is stored as the integer 0 below, and its ToString
        ' gives "0" on later clicks.
        If Me.SuperTabItemBoletas.Visible = True AndAlso Me.SuperTabItemBoletas.Tag.ToString = "0" Then
            Me.SuperTabControl1.SelectedTab = Me.SuperTabItemBoletas
        Else
            CmbValeEstado.SelectedIndex = 0
            CargaComboListadoVales()

            CheckUltMesVal.Checked = True

            ' Sets the default range to the current month. Day 0 of the next month is the last day
            ' of this month, so month 4, day 0 resolves to the 31st of month 3.
            dtpFecIniVal.Value = DateSerial(Year(Date.Now), Month(Date.Now) + 0, 1)
            dtpFecFinVal.Value = DateSerial(Year(Date.Now), Month(Date.Now) + 1, 0)

            ' Code 5 identifies the vouchers grid. Filtrar_Boletas uses the same code when it
            ' calls CalculaTotales.
            Limpiar_filtro_Grillas(5)

            Me.SuperTabItemBoletas.Text = "Vales Emitidos"
            Me.SuperTabItemBoletas.Tag = 0
            ' CheckUltMesVal.Tag stays 1 while this load runs and is reset to 0 at the end of
            ' Filtrar_Boletas.
            CheckUltMesVal.Tag = 1
            Filtrar_Boletas()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the vouchers grid from the current filter controls. It can be called repeatedly,
    ''' because it clears the grid's columns before adding the button columns again.
    ''' </summary>
    Private Sub Filtrar_Boletas()
        Dim FechaIni, FechaFin As Date

        ' Explicit picker dates take priority over the quick-range check boxes. Among those, the
        ' first checked one wins, in the order Select Case True tests them.
        If CheckFechaVal.Checked Then
            FechaIni = dtpFecIniVal.Value
            FechaFin = dtpFecFinVal.Value
        Else
            Select Case True
                Case CheckUltMesVal.Checked
                    FechaIni = DateSerial(Year(Date.Now), Month(Date.Now) + 0, 1)
                    FechaFin = DateSerial(Year(Date.Now), Month(Date.Now) + 1, 0)
                Case ChecMesAntVal.Checked
                    ' Steps back one month before taking that month's first and last day. In month
                    ' 1 this becomes month 12 of the previous year, and FechaFin is day 31 of it.
                    FechaIni = Date.Now
                    FechaIni = DateAdd("m", -1, FechaIni)
                    FechaIni = DateSerial(Year(FechaIni), Month(FechaIni) + 0, 1)
                    FechaFin = DateSerial(Year(FechaIni), Month(FechaIni) + 1, 0)
                Case CheckHoyVal.Checked
                    FechaIni = Date.Now
                    FechaFin = Date.Now
                Case CheckAyerVal.Checked
                    FechaIni = Date.Now.AddDays(-1)
                    FechaFin = Date.Now.AddDays(-1)
            End Select
        End If

        Dim Parametros As New Dictionary(Of String, String)
        ' The dictionary holds strings, so the dates, 0 and 10 are converted to text with the
        ' current culture's formatting.
        Parametros("FecIni") = FechaIni
        Parametros("FecFin") = FechaFin
        Parametros("Rut") = 0
        ' GruDoc 10 is the same document group that cargarDocumentos loads into the new-document
        ' menu.
        Parametros("GruDoc") = 10
        Parametros("CodDoc") = Me.CmbTipoDocBoletas.SelectedValue
        Parametros("Filtro") = 0

        Parametros("codloc") = Me.CmbSucursalBoleta.SelectedValue
        Parametros("puntoventa") = 1
        Parametros("codpag") = Me.CmbValeFormaPago.SelectedValue
        Parametros("login") = Me.CmbUsuario.SelectedValue
        Parametros("unineg") = Me.CmbUniNegVales.SelectedValue

        If Not SuperTabItemBoletas.Visible Then CargaCodUniNegDic()
        ' Index 0 sends an empty FlgImp, 1 sends "S" and 2 sends "N". Any other index leaves the
        ' key out of the dictionary.
        Select Case CmbValeEstado.SelectedIndex
            Case 0
                Parametros("FlgImp") = ""
            Case 1
                Parametros("FlgImp") = "S"
            Case 2
                Parametros("FlgImp") = "N"
        End Select
        Parametros("vendedor") = Me.CmbValeVendedor.SelectedValue
        Parametros("cajero") = Me.cmbCajero.SelectedValue
        Parametros("Pago") = CmbValeFormaPago.SelectedValue
        Parametros("contab") = -1
        Parametros("Estado") = 0

        DgvListaBoletas.BackgroundColor = Color.White
        ' Unbinding and clearing the columns stops the grid from keeping old data or duplicated
        ' button columns between loads.
        DgvListaBoletas.DataSource = Nothing
        DgvListaBoletas.Columns.Clear()
        Me.LblInfoVal.Text = "Cargando Datos Espere un Momento ... "
        ' DoEvents lets the "loading" label repaint before the query blocks the UI thread.
        Application.DoEvents()
        Parametros("numdoc") = Me.txtBoletasNumDocFiltro.Text

        ParametrosVen.Leer()
        ' muestraCompra is sent as 1 or 0 from the mostrarFacturaCompra setting, which
        ' ParametrosVen.Leer reloads just before.
        Parametros("muestraCompra") = IIf(ParametrosVen.mostrarFacturaCompra, 1, 0)
        Dim Lista As DataSet = Me.unEncabezado.Lista_DocumentosPV(Parametros)
        '-- DTE
        Dim BtnDTE As DataGridViewButtonXColumn = New DataGridViewButtonXColumn
        BtnDTE.UseColumnTextForButtonValue = False
        BtnDTE.ImageFixedSize = New Size(19, 19)
        BtnDTE.Image = My.Resources.Invoice24
        BtnDTE.DisplayIndex = 0
        BtnDTE.ColorTable = eButtonColor.OrangeWithBackground
        BtnDTE.Width = 30
        BtnDTE.Name = "BotonWeb"
        BtnDTE.HeaderText = "DTE"
        AddHandler BtnDTE.BeforeCellPaint, AddressOf BtnBeforeCellPaint
        '-- FIN DTE
        '-- Estados
        Dim BtnSii As DataGridViewButtonXColumn = New DataGridViewButtonXColumn
        BtnSii.UseColumnTextForButtonValue = False
        BtnSii.DisplayIndex = 2
        BtnSii.ColorTable = eButtonColor.OrangeWithBackground
        BtnSii.Width = 30
        BtnSii.Name = "EstadoSii"
        BtnSii.HeaderText = "SII"
        AddHandler BtnSii.BeforeCellPaint, AddressOf BtnEstadoSii_BeforeCellPaint
        '-- Fin: Estados

        '-- XML
        Dim BtnXML As DataGridViewButtonXColumn = New DataGridViewButtonXColumn
        BtnXML.UseColumnTextForButtonValue = False
        BtnXML.Image = My.Resources.DocumentCodeXml24
        BtnXML.ImageFixedSize = New Size(19, 19)

        BtnXML.DisplayIndex = 1
        BtnXML.ColorTable = eButtonColor.OrangeWithBackground
        BtnXML.Width = 30
        BtnXML.Name = "DescargaXML"
        BtnXML.HeaderText = "XML"
        AddHandler BtnXML.BeforeCellPaint, AddressOf BtnXml_BeforeCellPaint

        '-- Fin: XML

        If Lista.Tables.Count > 0 Then
            ' The button columns are added after FormatGridBoletas, so that formatting runs while
            ' only the bound data columns are present.
            DgvListaBoletas.DataSource = Lista.Tables(0)
            SuperTabItemBoletas.Visible = True
            SuperTabControl1.SelectedTab = SuperTabItemBoletas
            FormatGridBoletas()
            DgvListaBoletas.Columns.Add(BtnDTE)
            DgvListaBoletas.Columns.Add(BtnSii)
            DgvListaBoletas.Columns.Add(BtnXML)
        End If

        ' With no table returned, the grid has already been cleared, so the label reports the
        ' resulting row count.
        Me.LblInfoVal.Text = Format(DgvListaBoletas.RowCount, "N0") & " Resultados"

        CheckUltMesVal.Tag = 0
        CalculaTotales(5)
        DgvListaBoletas.Tag = 1
    End Sub

    ''' <summary>
    ''' Enter triggers the search button. Every other key except digits and control characters is
    ''' swallowed, so the document number filter stays numeric.
    ''' </summary>
    Private Sub txtBoletasNumDocFiltro_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBoletasNumDocFiltro.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then ButtonX15.PerformClick()
        If Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub DgvListaGuias_Sorted(sender As Object, e As EventArgs) Handles DgvListaGuias.Sorted
    End Sub

    ''' <summary>
    ''' Works out a date range from the same controls, but the filter itself runs in
    ''' Filtrar_Boletas, which computes its own range.
    ''' </summary>
    Private Sub ButtonX15_Click(sender As Object, e As EventArgs) Handles ButtonX15.Click
        Dim Parametros As New Dictionary(Of String, String)
        Dim FechaIni, FechaFin As Date
        If CheckFechaVal.Checked Then 'si el check de fech está tikeado toma las fechas de los datetimepicker
            FechaIni = dtpFecIniVal.Value
            FechaFin = dtpFecFinVal.Value
        Else 'de lo contrario toma las fechas del check tileado
            Select Case True
                Case CheckUltMesVal.Checked
                    FechaIni = DateSerial(Year(Date.Now), Month(Date.Now) + 0, 1)
                    FechaFin = DateSerial(Year(Date.Now), Month(Date.Now) + 1, 0)
                Case ChecMesAntVal.Checked
                    FechaIni = Date.Now
                    FechaIni = DateAdd("m", -1, FechaIni)
                    FechaIni = DateSerial(Year(FechaIni), Month(FechaIni) + 0, 1)
                    FechaFin = DateSerial(Year(FechaIni), Month(FechaIni) + 1, 0)
                Case CheckHoyVal.Checked
                    FechaIni = Date.Now
                    FechaFin = Date.Now
                Case CheckAyerVal.Checked
                    FechaIni = Date.MinValue
                    FechaFin = Date.MaxValue
            End Select
        End If
        Filtrar_Boletas()
    End Sub


    Private Sub CheckUltMesVal_CheckedChanged(sender As Object, e As EventArgs) Handles CheckUltMesVal.CheckedChanged
        If Not IsNothing(Me.DgvListaBoletas.Tag) Then
            If sender.checked Then
            End If
        End If
    End Sub

    ''' <summary>
    ''' Tag = 1 is set on the centralization form before it is shown. Activate and the Normal window
    ''' state bring back an instance that is already open or minimized.
    ''' </summary>
    Private Sub ButtonItem2_Click(sender As Object, e As EventArgs) Handles ButtonItem2.Click
        FrmCentralizacion.Tag = 1
        FrmCentralizacion.Activate()
        FrmCentralizacion.WindowState = FormWindowState.Normal
        FrmCentralizacion.Show()
    End Sub

    ''' <summary>
    ''' Same show pattern for the other centralization form, but with Tag = 0.
    ''' </summary>
    Private Sub BtnCentralizar_Click(sender As Object, e As EventArgs) Handles BtnCentralizar.Click
        FrmCentralizacionPrixus.Tag = 0
        FrmCentralizacionPrixus.Activate()
        FrmCentralizacionPrixus.WindowState = FormWindowState.Normal
        FrmCentralizacionPrixus.Show()
    End Sub

    ''' <summary>
    ''' Adds one submenu item under BtnIngresoDocumentos for each document type in group 10. The
    ''' item's Tag holds its coddoc, and clicks go to NuevoDoc. Items are appended and not replaced,
    ''' so each call adds the full set again.
    ''' </summary>
    Private Sub cargarDocumentos()
        Try
            Dim sql As String
            sql = "SELECT coddoc,nomdoc,grudoc FROM VenDocumentos WHERE grudoc <> 1 and grudoc= 10"
            Using conn = New SqlConnection(strCon)
                conn.Open()
                Dim sda As New SqlDataAdapter(sql, conn)
                Dim tablaGrilla As New DataTable("nomdoc")
                sda.Fill(tablaGrilla)

                For Each row As DataRow In tablaGrilla.Rows
                    Dim subitem As New ButtonItem(row("nomdoc"), row("nomdoc"))
                    subitem.Tag = row("coddoc")
                    Me.BtnIngresoDocumentos.SubItems.Add(subitem)
                    AddHandler subitem.Click, AddressOf NuevoDoc
                Next
            End Using
        Catch ex As Exception
            ' A failure is logged and shown as an alert, and the menu keeps whatever items were
            ' added before the error.
            Log(dirdellog, String.Format("ERROR – ‘{0}’", "al cargar combo" & ex.Message), MyBase.Name & " " & ex.StackTrace.ToString, True, MessageBoxIcon.Exclamation, "Alerta", False)
        End Try

    End Sub

    ''' <summary>
    ''' Shared click handler for three grids. Clicks on the header row (index -1) are ignored.
    ''' </summary>
    Private Sub DgvListaDoc_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvListaDoc.CellContentClick, DgvListaGuias.CellContentClick, DgvListaBoletas.CellContentClick
        If e.RowIndex = -1 Then Return

        Dim dgv As DataGridViewX = TryCast(sender, DataGridViewX)
        ' Every content click reads numinv into CODSII and codsii into nomsii, so each grid wired
        ' here must have both columns.
        Dim CODSII = dgv("numinv", e.RowIndex).Value.ToString()
        Dim nomsii As String = dgv("codsii", e.RowIndex).Value.ToString()

        ' Each action runs only when the grid has a column with that name and the click landed in
        ' it. A grid without the column skips that action.
        If dgv.Columns("BotonWeb") IsNot Nothing AndAlso e.ColumnIndex = dgv.Columns("BotonWeb").Index Then
            ' The URL comes from CurrentRow, while the document name comes from the clicked row.
            AbrirDTE(dgv.Rows(e.RowIndex).Cells("nomdoc").Value, CLng(CODSII), CStr(dgv.CurrentRow.Cells("url").Value))
        End If

        If dgv.Columns("EstadoSii") IsNot Nothing AndAlso e.ColumnIndex = dgv.Columns("EstadoSii").Index Then
            AyuDTE.ShowDialog(nomsii, CODSII)
        End If

        If dgv.Columns.Contains("EstadoCom") AndAlso e.ColumnIndex = dgv.Columns("EstadoCom").Index Then
            AyuDteHistorialDocumentoSii.ShowDialog(nomsii, CODSII)
        End If

        If dgv.Columns.Contains("DescargaXML") AndAlso e.ColumnIndex = dgv.Columns("DescargaXML").Index Then
            Dim bdProduccion As New BD(cnxGlobalProducion)

            Try
                Dim urlXml As String = Nothing
                ' 1. Intentar obtener la URL desde venEncabezado
                Try
                    Dim bdPrincipal As New BD(StrCon)
                    ' Val followed by CLng turns the cell text into a number, so non-numeric text
                    ' becomes 0 and the query simply finds no row.
                    Dim sqlUrl As String = $"SELECT urlAwsXml FROM venEncabezado WHERE codsii = {CLng(Val(nomsii))} AND numinv = {CLng(Val(CODSII))}"
                    Dim rdr As SqlDataReader = bdPrincipal.obtenerDatos(sqlUrl, 180)
                    If rdr IsNot Nothing AndAlso rdr.Read() Then
                        If Not rdr.IsDBNull(0) Then
                            urlXml = rdr.GetString(0)

                        End If
                    End If
                    ' The reader is closed here, because the inner Catch quietly skips any error
                    ' and moves on to the next source.
                    If rdr IsNot Nothing Then rdr.Close()
                Catch
                    ' Si falla o no existe la columna, continuamos con el plan de blob
                End Try

                ' The XML table name includes the company RUT and is read through the production
                ' connection, not strCon.
                Dim sql As String = $"SELECT dte_xml, dte_xml_url FROM xmlventas_{rutempresa} WHERE tipo_sii = {CLng(Val(nomsii))} AND numdoc = {CLng(Val(CODSII))}"

                Using rdrXml As SqlDataReader = bdProduccion.obtenerDatos(sql, 180)

                ' When no row matches, nothing is downloaded or shown.
                If rdrXml IsNot Nothing AndAlso rdrXml.Read() Then
                    Dim xmlData As Byte() = TryCast(rdrXml("dte_xml"), Byte())
                    Dim bytesToSave As Byte()

                    ' URL priority is urlAwsXml from venEncabezado, then dte_xml_url from the XML
                    ' table, and otherwise the stored dte_xml bytes.
                    If String.IsNullOrEmpty(urlXml) Then
                        Try
                            Dim oridxUrl As Integer = rdrXml.GetOrdinal("dte_xml_url")
                            If Not rdrXml.IsDBNull(oridxUrl) Then urlXml = rdrXml.GetString(oridxUrl)
                        Catch
                        End Try
                    End If

                    If Not String.IsNullOrEmpty(urlXml) Then
                        Using client As New System.Net.WebClient()
                            ' When a URL is found, the file is always downloaded from it, even if
                            ' stored bytes also exist.
                            bytesToSave = client.DownloadData(urlXml)
                        End Using
                    Else
                        bytesToSave = xmlData
                    End If

                    ' Uses a fixed file name in the temporary folder, so each download overwrites
                    ' the previous one.
                    Dim rutaTemp As String = Path.Combine(Path.GetTempPath(), "DescargasXml.xml")
                    IO.File.WriteAllBytes(rutaTemp, bytesToSave)

                    ExecuteCommand($"start iexplore ""{rutaTemp}""")

                End If
                End Using

            Catch ex As Exception
                ' Any failure, whether in the query, the download or writing the file, ends in the
                ' same "not available" message.
                MsgBox("Estimado usuario el XML no esta disponible en este momento.")
            End Try
        End If

    End Sub


End Class
