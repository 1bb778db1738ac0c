' Exports a DataGridView's visible columns, in display order, either to a typed .xlsx workbook
' through ClosedXML or to a semicolon-separated UTF-8 file that is then opened in Excel. The xlsx
' path decides a text, number or date type per column once, then writes each cell through
' ValorDecimal, DecimalesDeFormatoGrilla, MascaraNumericaExcel and EscribirCeldaTexto. The CSV
' path is ToCsV, started by GridAExcel, which reports progress codes 1, 3 and 2 through bw. The
' ProgressChanged handler turns those codes into label and button text. Code 1 must come before 2,
' because 1 saves each label's text in its Tag and 2 restores it from there.
Imports System.IO
Imports ClosedXML.Excel

Partial Public Class FrmMenuPrincipal
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    Public rutcliente As String
    ''' <summary>
    ''' Written by ToCsV before each progress report 3 and read by the ProgressChanged handler,
    ''' which appends it to the active label; progress 1 clears it.
    ''' </summary>
    Private textprogreso As String

    ''' <summary>
    ''' Exporta la grilla con datos a Excel, respetando visibilidad/orden de columnas
    ''' y escribiendo números y fechas con su tipo.
    ''' </summary>
    Private Sub ExportarGrillaXlsx(ByVal migrid As System.Windows.Forms.DataGridView, ByVal nombreArchivo As String)
        ' Columnas de códigos que se exportan siempre como texto.
        Dim nombresOmitidos() As String = {
            "rutcliente", "codbar", "codart", "codbus", "codalt", "codfam",
            "codsub", "codbod", "alias_doc", "numinv", "periodo"
        }

        ' When IngModulos.nodo138 is True the export is refused with a permission alert before any
        ' dialog is shown.
        If IngModulos.nodo138 Then
            Alerta_Msgbox("No tiene Permisos para Exportar Información", "Alerta")
            Exit Sub
        End If

        If IsNothing(migrid) OrElse migrid.Columns.Count = 0 OrElse migrid.Rows.Count = 0 Then
            Info_Msgbox("No hay datos para exportar", "Información")
            Exit Sub
        End If

        Dim ruta As String
        Using sfd As New System.Windows.Forms.SaveFileDialog()
            sfd.Filter = "Excel (*.xlsx)|*.xlsx"
            sfd.Title = "Exportar grilla"
            ' Suggested name is the given base name, an underscore, today's date as yyyyMMdd and
            ' .xlsx; cancelling the dialog ends the export with nothing written.
            sfd.FileName = nombreArchivo & "_" & Now.ToString("yyyyMMdd") & ".xlsx"
            If sfd.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If
            ruta = sfd.FileName
        End Using

        ' The label text is kept so it can be put back after the export, on success or on error,
        ' since the row loop overwrites it with progress.
        Dim textoAnterior As String = LabelX190.Text
        Me.Cursor = Cursors.WaitCursor

        Try
            ' Only visible columns are exported, ordered by DisplayIndex so the sheet matches what
            ' the user sees; the chek column, "CHeckName" and "Dte" are always left out.
            Dim columnas = migrid.Columns.Cast(Of DataGridViewColumn)() _
                .Where(Function(c) c.Visible _
                       AndAlso c.Name <> chek.Name _
                       AndAlso c.Name <> "CHeckName" _
                       AndAlso c.Name <> "Dte") _
                .OrderBy(Function(c) c.DisplayIndex) _
                .ToList()

            ' Exit Sub inside the Try still runs Finally, so the wait cursor is reset.
            If columnas.Count = 0 Then
                Info_Msgbox("No hay columnas visibles para exportar", "Información")
                Exit Sub
            End If

            Using wb As New ClosedXML.Excel.XLWorkbook()
                Dim ws = wb.Worksheets.Add("Datos")

                For c As Integer = 0 To columnas.Count - 1
                    ws.Cell(1, c + 1).Value = columnas(c).HeaderText
                    ws.Cell(1, c + 1).Style.Font.Bold = True
                Next
                ' Freezes row 1 so the bold header row stays visible while scrolling.
                ws.SheetView.FreezeRows(1)

                ' Decide una vez por columna el tipo a exportar: texto, fecha o número.
                Dim tipos(columnas.Count - 1) As Integer
                ' Fixed decimals per column; -1 means the value is written without rounding.
                Dim decimalesPorColumna(columnas.Count - 1) As Integer
                Dim mascaras(columnas.Count - 1) As String
                For c0 As Integer = 0 To columnas.Count - 1
                    Dim colGrid = columnas(c0)
                    Dim formatoGrilla As String = colGrid.DefaultCellStyle.Format
                    Dim tipoColumna = colGrid.ValueType
                    Dim esEntero As Boolean
                    Dim esDecimal As Boolean
                    If Not IsNothing(tipoColumna) Then
                        ' A Nullable(Of T) column is treated as its underlying T, so Integer?
                        ' counts as an integer column.
                        Dim tipoBase As Type = Nullable.GetUnderlyingType(tipoColumna)
                        If Not IsNothing(tipoBase) Then tipoColumna = tipoBase
                    End If
                    esEntero = (tipoColumna Is GetType(Short)) OrElse (tipoColumna Is GetType(Integer)) _
                               OrElse (tipoColumna Is GetType(Long)) OrElse (tipoColumna Is GetType(Byte))
                    esDecimal = esEntero OrElse (tipoColumna Is GetType(Decimal)) OrElse (tipoColumna Is GetType(Double)) _
                                OrElse (tipoColumna Is GetType(Single))

                    ' Example: a grid format "N2" gives 2 decimals and makes the column numeric
                    ' even when its ValueType is String.
                    Dim decimalesFormato As Integer = DecimalesDeFormatoGrilla(formatoGrilla)
                    decimalesPorColumna(c0) = -1
                    ' The first matching case wins: a code column such as "codart" stays text even
                    ' when its type is Integer, and only then are dates and numbers checked.
                    Select Case True
                        ' Names are compared in lower case against the all-lowercase list, so
                        ' "CodBar" also matches.
                        Case nombresOmitidos.Contains(colGrid.Name.ToLower())
                            tipos(c0) = 0
                            mascaras(c0) = "@"
                        Case tipoColumna Is GetType(DateTime)
                            tipos(c0) = 2
                            mascaras(c0) = "dd/mm/yyyy"
                        Case esDecimal OrElse decimalesFormato >= 0
                            tipos(c0) = 1
                            ' Explicit format decimals win; with no format, integers get 0 and
                            ' Decimal/Double/Single get -1. Example: an Integer column with no
                            ' format gives 0 decimals and mask "#,##0", while a Double with no
                            ' format gives -1 and "General".
                            decimalesPorColumna(c0) = If(decimalesFormato >= 0, decimalesFormato, If(esEntero, 0, -1))
                            mascaras(c0) = MascaraNumericaExcel(formatoGrilla, decimalesPorColumna(c0), esEntero)
                        Case Else
                            tipos(c0) = 0
                            mascaras(c0) = "@"
                    End Select
                Next

                ' The count excludes the grid's new-row placeholder, matching the rows actually
                ' written; it is used only in the progress text.
                Dim total As Integer = migrid.Rows.Cast(Of DataGridViewRow)().Count(Function(r) Not r.IsNewRow)
                Dim fila As Integer = 1
                Dim numero As Decimal

                For Each dgRow As DataGridViewRow In migrid.Rows
                    If dgRow.IsNewRow Then Continue For
                    fila += 1
                    For c As Integer = 0 To columnas.Count - 1
                        ' Cells are read by the grid column's Index, not by c, because the export
                        ' order follows DisplayIndex.
                        Dim dgCell As DataGridViewCell = dgRow.Cells(columnas(c).Index)
                        Dim val As Object = dgCell.Value
                        Dim cell As ClosedXML.Excel.IXLCell = ws.Cell(fila, c + 1)

                        ' An empty value falls back to the column's NullValue, so the sheet shows
                        ' the same placeholder as the grid.
                        If IsNothing(val) OrElse IsDBNull(val) Then val = columnas(c).DefaultCellStyle.NullValue
                        ' Cells that are still empty, and every checkbox cell, are left blank with
                        ' text format.
                        If IsNothing(val) OrElse IsDBNull(val) OrElse TypeOf dgCell Is DataGridViewCheckBoxCell Then
                            cell.Style.NumberFormat.Format = "@"
                            Continue For
                        End If

                        Select Case tipos(c)
                            Case 1
                                If ValorDecimal(val, numero) Then
                                    If decimalesPorColumna(c) >= 0 Then
                                        ' Rounds half away from zero; with 2 decimals, 2.345
                                        ' becomes 2.35 and -2.345 becomes -2.35.
                                        numero = Math.Round(numero, decimalesPorColumna(c), MidpointRounding.AwayFromZero)
                                    End If
                                    cell.Value = numero
                                    cell.Style.NumberFormat.Format = mascaras(c)
                                Else
                                    ' A value in a numeric column that cannot be read as a number
                                    ' is written as text instead of failing the export.
                                    EscribirCeldaTexto(cell, val.ToString())
                                End If
                            Case 2
                                Dim f As Date
                                ' Dates are recovered by parsing their string form with the
                                ' current culture; unparsable values become text.
                                If Date.TryParse(val.ToString(), f) Then
                                    cell.Value = f
                                    cell.Style.NumberFormat.Format = mascaras(c)
                                Else
                                    EscribirCeldaTexto(cell, val.ToString())
                                End If
                            Case Else
                                EscribirCeldaTexto(cell, val.ToString())
                        End Select
                    Next
                    ' Every 250 data rows the label shows "Exportando n de total" and DoEvents
                    ' lets the form repaint during a long export.
                    If (fila - 1) Mod 250 = 0 Then
                        LabelX190.Text = "Exportando " & (fila - 1) & " de " & total
                        Application.DoEvents()
                    End If
                Next

                ' Column widths are fitted after all rows are written, so they account for the
                ' data as well as the headers.
                ws.Columns().AdjustToContents()
                wb.SaveAs(ruta)
            End Using

            LabelX190.Text = textoAnterior
            ' Opens the saved workbook with the program associated with .xlsx.
            Process.Start(ruta)
        Catch ex As Exception
            LabelX190.Text = textoAnterior
            ' Any error, including a save failure on a locked file, restores the label and shows
            ' the message with the chosen path as its title.
            Alerta_Msgbox(ex.Message, ruta)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Escribe el valor como texto; si parece número, agrega el prefijo de comilla para que Excel no lo convierta.
    ''' </summary>
    Private Sub EscribirCeldaTexto(ByVal celda As ClosedXML.Excel.IXLCell, ByVal texto As String)
        Dim numero As Double
        ' Line breaks become spaces so each value stays on one line in the cell; "\r\n" is
        ' replaced first so it yields one space, not two.
        texto = texto.Replace(vbCrLf, " ").Replace(vbCr, " ").Replace(vbLf, " ")
        celda.Style.NumberFormat.Format = "@"
        celda.Value = texto
        ' Text that parses as a number, such as "00123", gets the quote prefix so Excel keeps it
        ' as text and does not treat it as a number.
        If Double.TryParse(texto, numero) Then
            celda.Style.IncludeQuotePrefix = True
        End If
    End Sub

    Private Function ValorDecimal(ByVal contenido As Object, ByRef resultado As Decimal) As Boolean
        ' Boxed numeric types are converted directly; Convert.ToDecimal throws for a Double
        ' outside the Decimal range, and the caller's Try turns that into an alert.
        If TypeOf contenido Is Decimal OrElse TypeOf contenido Is Double OrElse
           TypeOf contenido Is Single OrElse TypeOf contenido Is Integer OrElse
           TypeOf contenido Is Long OrElse TypeOf contenido Is Short OrElse
           TypeOf contenido Is Byte Then
            resultado = Convert.ToDecimal(contenido)
            Return True
        End If
        ' Other values are parsed from their string form with NumberStyles.Any in the current
        ' culture, which accepts thousands separators, currency symbols and parentheses.
        Return Decimal.TryParse(contenido.ToString(), Globalization.NumberStyles.Any,
                                Globalization.CultureInfo.CurrentCulture, resultado)
    End Function

    ''' <summary>
    ''' Decimales que declara el formato propio de una grilla ("N2", "C0", "P1"); -1 si el
    ''' formato no indica decimales.
    ''' </summary>
    Private Function DecimalesDeFormatoGrilla(ByVal formatoGrilla As String) As Integer
        If String.IsNullOrWhiteSpace(formatoGrilla) Then Return -1
        Dim s As String = formatoGrilla.Trim()
        ' Only N, F, C and P formats (any case) carry decimals; "D5" or "dd/MM/yyyy" give -1.
        If "NFCP".IndexOf(Char.ToUpper(s(0))) < 0 Then Return -1
        ' A bare letter counts as zero decimals: "C" gives 0.
        If s.Length = 1 Then Return 0
        Dim d As Integer
        ' Anything after the letter must be an integer from 0 to 15: "N2" gives 2, while "N16" or
        ' "Nx" give -1.
        If Not Integer.TryParse(s.Substring(1), d) OrElse d < 0 OrElse d > 15 Then Return -1
        Return d
    End Function

    ''' <summary>
    ''' Máscara de formato numérico ClosedXML según formato propio de la columna.
    ''' </summary>
    Private Function MascaraNumericaExcel(ByVal formatoGrilla As String, ByVal decimales As Integer, ByVal esEntero As Boolean) As String
        ' With no fixed decimals, integer columns keep a thousands mask and other columns use
        ' Excel's General format.
        If decimales < 0 Then Return If(esEntero, "#,##0", "General")
        ' Example: 2 decimals give the suffix ".00", and 0 decimals give no suffix.
        Dim sufijo As String = If(decimales > 0, "." & New String("0"c, decimales), "")
        Dim tipo As String = "N"
        If Not String.IsNullOrWhiteSpace(formatoGrilla) Then tipo = Char.ToUpper(formatoGrilla.Trim()(0))
        Select Case tipo
            ' The formatoGrilla letter picks the mask: ("C0", 0) gives "$ #,##0", ("P1", 1) gives
            ' "0.0%", and ("N2", 2) or any other letter gives "#,##0.00".
            Case "C" : Return "$ #,##0" & sufijo
            Case "P" : Return "0" & sufijo & "%"
            Case Else : Return "#,##0" & sufijo
        End Select
    End Function

    Private Sub BackgroundWorkerExcel_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs)
        Try
            ' Progress 1 saves the current text of each info label in its Tag, then shows
            ' "Generando Archivo..." on the label chosen by reporteexport.
            If e.ProgressPercentage = 1 Then
                ' ''REPORTAJE 1
                LblInfoCot.Tag = LblInfoCot.Text
                LblInfoDoc.Tag = LblInfoDoc.Text
                LblInfoGuia.Tag = LblInfoGuia.Text
                LblInfoPedidos.Tag = LblInfoPedidos.Text
                LblInfoVal.Tag = LblInfoVal.Text
                LblInfoListadoCierre.Tag = LblInfoListadoCierre.Text
                ' ''REPORTAJE 3
                textprogreso = ""
                Select Case reporteexport
                    Case 1
                        LblInfoCot.Text = "Generando Archivo... "
                    Case 2
                        LblInfoDoc.Text = "Generando Archivo..."
                    Case 3
                        LblInfoGuia.Text = "Generando Archivo..."
                    Case 4
                        LblInfoPedidos.Text = "Generando Archivo..."
                    Case 5
                        LblInfoVal.Text = "Generando Archivo..."
                    Case 6
                        LblInfoListadoCierre.Text = "Generando Archivo..."
                End Select
            End If

            ' Progress 2 puts each label back from its Tag and resets the export buttons' text; it
            ' relies on progress 1 having filled the Tags.
            If e.ProgressPercentage = 2 Then
                ' ''REPORTAJE 2
                LblInfoCot.Text = LblInfoCot.Tag
                LblInfoDoc.Text = LblInfoDoc.Tag
                LblInfoGuia.Text = LblInfoGuia.Tag
                LblInfoPedidos.Text = LblInfoPedidos.Tag
                LblInfoVal.Text = LblInfoVal.Tag
                LblInfoListadoCierre.Text = LblInfoListadoCierre.Tag
                BtnExportarBoletas.Text = "Exportar"
                BtnExportarDocumentos.Text = "Exportar"
                BtnExportarGuias.Text = "Exportar"
                BtnExportarPedidos.Text = "Exportar"
                BtnexportarCotizaciones.Text = "Exportar"
                btnExportarGrillaMov.Text = "Exportar"
                ''FIN REPORTAJE 2
            End If

            ' Progress 3 adds textprogreso, such as "5 de 99", to the active label; only the
            ' documents label calls Update to force an immediate repaint.
            If e.ProgressPercentage = 3 Then
                Select Case reporteexport
                    Case 1
                        LblInfoCot.Text = "Generando Archivo... " + textprogreso
                    Case 2
                        LblInfoDoc.Text = "Generando Archivo..." + textprogreso
                        LblInfoDoc.Update()
                    Case 3
                        LblInfoGuia.Text = "Generando Archivo..." + textprogreso
                    Case 4
                        LblInfoPedidos.Text = "Generando Archivo..." + textprogreso
                    Case 5
                        LblInfoVal.Text = "Generando Archivo..." + textprogreso
                    Case 6
                        LblInfoListadoCierre.Text = "Generando Archivo..." + textprogreso
                End Select
            End If
        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")
        End Try
    End Sub

    ''' <summary>
    ''' When the background work ends, five info labels are restored from their Tags and five export
    ''' buttons go back to "Exportar".
    ''' </summary>
    Private Sub BackgroundWorkerExcel_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)

        LblInfoCot.Text = LblInfoCot.Tag
        LblInfoDoc.Text = LblInfoDoc.Tag
        LblInfoGuia.Text = LblInfoGuia.Tag
        LblInfoPedidos.Text = LblInfoPedidos.Tag
        LblInfoVal.Text = LblInfoVal.Tag
        BtnExportarBoletas.Text = "Exportar"
        BtnExportarDocumentos.Text = "Exportar"
        BtnExportarGuias.Text = "Exportar"
        BtnExportarPedidos.Text = "Exportar"
        BtnexportarCotizaciones.Text = "Exportar"

    End Sub

    Private Sub ToCsV(ByVal dGV As DataGridView)

        Dim stWriter As StreamWriter
        Dim sHeaders As String
        Dim sItems As String
        Dim contadorcol As Integer
        Dim filename As String

        ' The output path comes from fileexport using the grid's Name.
        filename = fileexport(dGV.Name)
        Try
            ' Progress reporting is enabled on bw before any of the ReportProgress calls below.
            bw.WorkerReportsProgress = True

            Dim listCols As New List(Of DataGridViewColumn)
            For Each cols As DataGridViewColumn In dGV.Columns
                If cols.Visible = True Then listCols.Add(cols)
            Next


            listCols = listCols.OrderBy(Function(c) c.DisplayIndex).ToList
            ' False overwrites any existing file; AutoFlush writes each line to disk as soon as it
            ' is written.
            stWriter = New StreamWriter(filename, False, System.Text.Encoding.UTF8)
            stWriter.AutoFlush = True

            Dim separador As String = ";"

            Dim maximoheader As Integer = dGV.Columns.Count - 1
            sHeaders = ""
            For Each column As DataGridViewColumn In listCols
                ' The header applies the same exclusions as the row loop (chek, "CHeckName",
                ' "Dte"), so each header matches its data column.
                If column.Name <> chek.Name AndAlso column.Name <> "CHeckName" Then
                    If column.Name = "Dte" Then Continue For
                    contadorcol += 1
                    If column.Visible = True Then
                        If contadorcol < listCols.Count Then
                            sHeaders += column.HeaderText & separador 'Concatena titulos con delimitador ;
                        Else
                            sHeaders += column.HeaderText
                        End If
                    End If

                End If
            Next
            stWriter.WriteLine(sHeaders)

            ' Body calculo y armado de contenido y encabezados de columnas
            Try
                Dim i As Integer
                For i = 0 To dGV.Rows.Count - 1
                    ' The row loop checks for cancellation before each row; lines already written
                    ' remain in the file.
                    If bw.CancellationPending Then Exit For
                    ' Example: with 100 rows, the first row reports "0 de 99".
                    textprogreso = i & " de " & (dGV.RowCount - 1)
                    bw.ReportProgress(3)
                    sItems = ""
                    ' contadorcol starts at 1 for every row, so the separator is added while the
                    ' column counter is below the number of listed columns, and the value at that
                    ' count closes the line with no trailing ";". Example: three listed columns,
                    ' none skipped, give "a;b;c".
                    contadorcol = 1
                    For Each column As DataGridViewColumn In listCols
                        If column.Name <> chek.Name AndAlso column.Name <> "CHeckName" Then
                            If column.Name = "Dte" Then Continue For
                            If Not bw.CancellationPending Then
                                If column.Visible = True Then
                                    Select Case True
                                        Case (IsNothing(dGV.Rows(i).Cells(column.Index).Value))
                                            valor = ""
                                        Case (IsDBNull(dGV.Rows(i).Cells(column.Index).Value))
                                            valor = ""
                                        Case (TypeOf dGV.Rows(i).Cells(column.Index) Is DataGridViewCheckBoxCell) = True
                                            valor = ""
                                        Case Else
                                            valor = dGV.Rows(i).Cells(column.Index).Value.ToString
                                    End Select

                                    ' Line breaks inside a value are turned into spaces so each
                                    ' grid row stays on one CSV line.
                                    valor = valor.Replace(vbCrLf, " ").Replace(vbCr, " ").Replace(vbLf, " ")
                                    If column.Name = "codbar" Then
                                        ' A tab is appended to barcode values, so the written text
                                        ' is no longer a plain digit string.
                                        valor &= vbTab
                                    End If


                                    ' These date columns are rewritten in the current culture's
                                    ' short date format; CDate throws on a value it cannot read,
                                    ' which the inner Catch reports.
                                    If (column.Name = "fecha_Ingreso" OrElse column.Name = "fecha_Validez") AndAlso valor <> "" Then
                                        Dim fech As Date = CDate(valor)
                                        valor = fech.ToShortDateString
                                    End If

                                    If (column.Name = "fecdoc" OrElse column.Name = "fecven") AndAlso valor <> "" Then
                                        Dim fech As Date = CDate(valor)
                                        valor = fech.ToShortDateString
                                    End If

                                    ' Amount columns take the sign from the row's "libro" cell:
                                    ' when it is "-", the value is multiplied by -1.
                                    If column.Name = "neto" OrElse column.Name = "iva" OrElse
                                       column.Name = "subtotal" OrElse column.Name = "descuentos" OrElse
                                       column.Name = "exento" OrElse column.Name = "total" OrElse
                                       column.Name = "toimpadi" OrElse column.Name = "totimpadi" Then
                                        If dGV.Columns.Contains("libro") Then
                                            If dGV.Rows(i).Cells("libro").Value = "-" Then
                                                valor *= -1
                                            End If
                                        End If
                                    End If

                                    If contadorcol < listCols.Count Then
                                        sItems &= valor.ToString & separador
                                    Else
                                        sItems &= valor.ToString
                                    End If
                                End If

                                contadorcol += 1
                            End If
                        End If
                    Next

                    ' One line is written per grid row, including the new-row placeholder if the
                    ' grid shows one.
                    stWriter.WriteLine(sItems)
                Next
            Catch ex As System.Exception
                ' An error while writing rows shows an alert and stops the loop; the partial file
                ' is still closed and opened below.
                Alerta_Msgbox(ex.Message, "Alerta")
            End Try
            stWriter.Close()
            ' The file is opened in Excel only when no cancellation was requested; the path is
            ' quoted so spaces in it work.
            If Not bw.CancellationPending Then Process.Start("EXCEL.EXE", """" & filename & """")

        Catch ex2 As Exception

            ' On a setup error, such as failing to create the file, bw is asked to cancel and the
            ' labels are restored before the alert.
            If bw.IsBusy Then
                bw.CancelAsync()
            End If
            bw.ReportProgress(2)
            Alerta_Msgbox(ex2.Message, filename)
        Finally
            Try
                ' Close runs again here so the file is released on every path; errors from it are
                ' ignored, including when the writer was never created.
                stWriter.Close()
            Catch ex As System.Exception
            End Try
            ' Progress 2 is always reported at the end, restoring the labels and button text
            ' whether the export ended normally or not.
            bw.ReportProgress(2)
        End Try

    End Sub

    Public Function GridAExcel(ByVal migrid As System.Windows.Forms.DataGridView) As Boolean
        ' Progress 1 is reported first so the labels' texts are stored in their Tags before ToCsV
        ' reports 3 and 2; the function returns False after ToCsV finishes.
        bw.ReportProgress(1)
        ToCsV(migrid)
        Return False
    End Function


    Private Sub BtnexportarCot_Click(sender As Object, e As EventArgs) Handles BtnexportarCotizaciones.Click
        ' The quotes button passes the quotes grid to ExportarGrilla with False and an empty
        ' string.
        ExportarGrilla(DgvListaCotizaciones, sender, False, "")
    End Sub

End Class
