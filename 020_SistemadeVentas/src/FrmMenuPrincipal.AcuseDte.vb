' Runs three operations of the main menu form over electronic tax documents. The PDF download
' handler copies the paid-invoices grid into a DataTable and runs a background loop. For each
' folio, the loop looks the document up on the DTE service, asks for its PDF and writes the file
' to a dated backup folder. The same button doubles as a cancel switch through the shared
' cancellationTokenSource field. The two acknowledgement functions walk the received-documents
' grid, send one accept or claim request per checked row through ClsAcuseReclamoSii, store each
' success with ActualizarAcuseAsync, mark the row, and report every outcome in one message box.
#Region "Imports"
Imports Sistema_de_Ventas.My.DTE
Imports System.Data.SqlClient
Imports System.Xml.XPath
Imports System.Text
Imports System.Security.Cryptography.Xml
Imports System.IO
Imports System.Threading
Imports CrystalDecisions.CrystalReports.Engine
Imports ClosedXML.Excel
Imports CifraSol
Imports SEmpresas = Sistema_de_Ventas.My.DTE.Estructuras.Empresa.mdlEmpresa
Imports System.ComponentModel.DataAnnotations
Imports Sistema_de_Ventas.My.DTE.Estructuras
Imports Sistema_de_Ventas.LibreDte.Rest
Imports Sistema_de_Ventas.LibreDte.Rest.Model
Imports PrixusControles
Imports System.Net.Http
Imports System.Web.Script.Serialization
Imports System.Net.Http.Headers
Imports Sistema_de_Ventas.SRVHaciendaPrixus
Imports ZXing
Imports ZXing.QrCode
Imports System.Drawing.Imaging
Imports ZXing.Common
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports Sistema_de_Ventas.Ayudante
Imports Sistema_de_Ventas.APIRest
Imports Microsoft.Ajax.Utilities
Imports Sistema_de_Ventas.ClsManejarArchivo
Imports Microsoft.Office.Interop
Imports PosTbkCs
Imports DevComponents.DotNetBar
Imports DevComponents.Schedule.Model
Imports System.Net.Mail
Imports Sistema_de_Ventas.ClsReemplazoVales
Imports Sistema_de_Ventas.ProcesosNegocios
Imports Prixus.Aws.Buckets
Imports Microsoft.PointOfService
Imports System.Runtime
Imports System.Threading.Thread
Imports System.IO.Ports

#End Region
Partial Public Class FrmMenuPrincipal
    Inherits Office2007RibbonForm

    ''' <summary>
    ''' Acts as a toggle: the first click starts the download and relabels the button, and a click
    ''' while it reads "Cancelar PDF" offers to cancel. Both branches decide by the button text, so
    ''' the label strings here and in the loop and reset below must stay identical.
    ''' </summary>
    Private Async Sub btnSaldoDocDescarPdf_Click(sender As Object, e As EventArgs) Handles btnSaldoDocDescarPdf.Click
        With Me

            Dim answer As DialogResult

            If .btnSaldoDocDescarPdf.Text = "Cancelar PDF" Then
                answer = MessageBox.Show("Esta operación esta ejecutandose. ¿Desea cancelar la operación?", "Asistente descarga masiva", MessageBoxButtons.YesNo)
                If answer = DialogResult.Yes Then
                    ' Only signals the token. The loop notices it after the document in progress
                    ' has been written, and the handler of the first click then shows the
                    ' cancellation message.
                    cancellationTokenSource.Cancel()
                End If
                Exit Sub
            End If

            If dgvFacturasPagadas IsNot Nothing AndAlso dgvFacturasPagadas.Rows.Count > 0 Then
                .btnSaldoDocDescarPdf.Text = "Cancelar PDF"
                ' Grid rows are copied into a DataTable so the background loop never reads grid
                ' cells. The id column holds the document's folio, which the loop looks up with
                ' ObtenerDte.
                Dim GrillaDocumemitidos As New DataTable
                GrillaDocumemitidos.Columns.Add("id")
                GrillaDocumemitidos.Columns.Add("codsii")
                GrillaDocumemitidos.Columns.Add("numinv")
                GrillaDocumemitidos.Columns.Add("origen")
                For Each row As DataGridViewRow In dgvFacturasPagadas.Rows
                    ' Both the id and numinv columns take the numinv cell: id feeds the service
                    ' lookup and numinv the file name.
                    GrillaDocumemitidos.Rows.Add(row.Cells("numinv").Value, row.Cells("codsii").Value, row.Cells("numinv").Value, row.Cells("origen").Value)
                Next
                ' One folder per company RUT and day, named with a yyyyMMdd stamp of the current
                ' date. CreateDirectory does nothing when the folder exists, so repeated runs on
                ' the same day write into the same folder.
                Dim carpetaBackup = IO.Path.Combine(carpetaDte, $"DteSaldosPdfBackup_{Estructuras.Empresa.mdlEmpresa.Rut}_{Now.ToString("yyyyMMdd")}")
                IO.Directory.CreateDirectory(carpetaBackup)
                If GrillaDocumemitidos.Rows.Count > 0 Then
                    ' Explorer is opened on the folder before downloading starts, so files appear
                    ' there as they are written.
                    ExecuteCommand($"explorer {FormatPathToDos(carpetaBackup)}")
                End If

                ' A fresh source is created for every run because a cancelled source cannot be
                ' reset. These fields are also read by the cancel branch above.
                cancellationTokenSource = New CancellationTokenSource()
                cancellationToken = cancellationTokenSource.Token
                Await Task.Run(Sub()
                                   For Each dr As DataRow In GrillaDocumemitidos.Rows
                                       ' The button text is read again on every iteration as a
                                       ' second stop condition besides the token; any label other
                                       ' than "Cancelar PDF" ends the loop.
                                       Select Case .btnSaldoDocDescarPdf.Text
                                           Case "Cancelar PDF"
                                               ' A document the service does not hold is left out, as in the emitted documents' download.
                                               Dim item = moServiceDTE.ObtenerDte(dr.Item("Id").ToString, "fact", infoToken:=MdlVariables.token).Items.FirstOrDefault()
                                               If item Is Nothing Then Continue For
                                               ' The service's internal Id, not the folio, is what
                                               ' the PDF request needs, so each folio costs two
                                               ' service calls.
                                               Dim IdDte As Integer = DataServiceDTE.Deserialize(Of Dte)(item).Id
                                               Dim DataDte = moServiceDTE.GenerarPdfDteAsync(IdDte, "fact", infoToken:=MdlVariables.token)
                                               ' For example, numinv "1520", codsii "33" and origen
                                               ' "E" give a file named "N°1520-33E.pdf" inside the
                                               ' backup folder.
                                               Dim pathEmitido As String = $"{carpetaBackup}/N°{dr.Item("numinv").ToString}-{dr.Item("codsii").ToString}{dr.Item("origen").ToString}.pdf"
                                               ObtenerDocPdf(pathEmitido, DataDte)
                                               ' Checked only after the current PDF is written, so
                                               ' a cancel never leaves a half-processed row.
                                               If cancellationToken.IsCancellationRequested Then
                                                   Exit For
                                               End If
                                           Case Else
                                               Exit For
                                       End Select
                                   Next

                               End Sub, cancellationToken)

                ' Runs after the background loop finishes, whether it stopped by cancellation, by
                ' the label check, or by reaching the last row.
                If cancellationToken.IsCancellationRequested Then
                    MsgBox("Proceso de descarga de DTE cancelado por el usuario.")
                Else
                    If GrillaDocumemitidos.Rows.Count > 0 Then
                        MsgBox($"Descarga de DTE completada exitosamente. Por favor, dirigirse a la siguiente ruta: {carpetaBackup}")
                    End If
                End If

                ' Restoring the label makes the next click start a new download instead of
                ' offering to cancel.
                Me.btnSaldoDocDescarPdf.Text = "Descargar PDF"

                Application.DoEvents()

            Else
                MsgBox("No se descargó ningun archivo debido a que no hay elementos en la grilla principal.")
            End If

        End With

    End Sub

    ''' <summary>
    ''' Sends an acceptance ("ERM") for every checked row of the received-documents grid, one
    ''' awaited request at a time. Rows with a disallowed document code or already in state 15 are
    ''' reported without calling the service. Successes and failures collect in two lists that
    ''' become a single report after all rows are cleared.
    ''' </summary>
    Private Async Function AcuseDteAceptacion() As Task
        ' Listas para almacenar éxitos y fallos con mensajes detallados
        Dim documentosAcusados As New List(Of String)
        Dim documentosNoAcusados As New List(Of String)

        ' Recorremos las filas del DataGridView
        For Each row As DataGridViewRow In dgvDocumRecib.Rows
            If row.IsNewRow Then Continue For

            ' Convertir valor de la celda a booleano de forma segura
            Dim checkBoxValue = row.Cells("CheckBoxAcuse").Value
            ' Si no hay valor real, intentar con FormattedValue
            If checkBoxValue Is Nothing Then
                ' Only this acceptance variant falls back to the displayed value; the claim
                ' variant reads Value alone.
                checkBoxValue = row.Cells("CheckBoxAcuse").FormattedValue
            End If
            Dim isChecked As Boolean = False

            ' Verificar si el valor es booleano o convertible a booleano
            If checkBoxValue IsNot Nothing Then
                If TypeOf checkBoxValue Is Boolean Then
                    isChecked = CBool(checkBoxValue)
                Else
                    ' Only the text "1" counts as checked here. Any other text, including "True",
                    ' leaves the row unchecked.
                    isChecked = (checkBoxValue.ToString() = "1") ' Convertir "1" en True
                End If
            End If

            ' Verificar el estado de la checkbox
            If isChecked Then
                Dim CodsiiVali As Integer = Convert.ToInt32(row.Cells("dgvDocumRecibCodsii").Value)
                ' Only codes 33, 34 and 43 go on to the service. An empty cell converts to 0 and
                ' is reported here with its folio, and the row is skipped.
                If CodsiiVali <> 33 And CodsiiVali <> 34 And CodsiiVali <> 43 Then
                    Dim folioDoc As Integer = Convert.ToInt32(row.Cells("dgvDocumRecibFolio").Value)
                    documentosNoAcusados.Add($"Documento (Folio: {folioDoc}) tiene un tipo de documento no permitido: {CodsiiVali}.")
                    Continue For
                End If
                Dim rutCompleto As String = row.Cells("dgvDocumRecibRut").Value.ToString()

                ' Separar el rut en rut y dv
                Dim partesRut As String() = rutCompleto.Split("-"c)
                Dim rutEmisor As String = ""
                Dim dvEmisor As String = ""

                If partesRut.Length >= 2 Then
                    rutEmisor = partesRut(0).Trim()
                    dvEmisor = partesRut(1).Trim()
                Else
                    rutEmisor = rutCompleto
                    dvEmisor = ""
                End If

                Dim idContrato As Integer = MdlVariables.idContrato
                Dim idEmpresa As Integer = MdlVariables.idEmpresa
                Dim rutReceptor As String = rutEmisor
                Dim dvReceptor As String = dvEmisor
                Dim folio As Integer = Convert.ToInt32(row.Cells("dgvDocumRecibFolio").Value)
                ' The acceptance always sends movement "ERM"; the claim variant sends the caller's
                ' code instead.
                Dim tipoMovimiento As String = "ERM"
                Dim token As String = MdlVariables.token

                ' --- Validación de estado ---
                Dim estadoDoc As Integer = CInt(row.Cells("dgvDocumRecibEstadoSii").Value)
                Dim motivoDoc As String = If(row.Cells("dgvDocumRecibMotivoSii").Value IsNot Nothing, row.Cells("dgvDocumRecibMotivoSii").Value.ToString(), "")
                ' The state check runs before any request, so a row already marked 15 is never
                ' sent again. Its message uses the stored reason when there is one.
                If estadoDoc = 15 Then ' Si el estado indica ya acusado o reclamado
                    If String.IsNullOrEmpty(motivoDoc) Then
                        documentosNoAcusados.Add($"Documento (Folio: {folio}) no puede ser procesado. Este documento ya fue procesado previamente.")
                    Else
                        ' For example, a reason of "Acepta Contenido del Documento" yields
                        ' "aceptado", while any reason without "Acepta" yields "reclamado".
                        documentosNoAcusados.Add($"Documento (Folio: {folio}) no puede ser procesado. Este documento ya fue {(If(motivoDoc.Contains("Acepta"), "aceptado", "reclamado"))} previamente ({motivoDoc}).")
                    End If
                    Continue For
                End If

                ' --- Registro del acuse ---
                Try
                    ' Awaited inside the loop, so requests go out strictly in grid order and an
                    ' exception only affects the current row.
                    Dim respuesta As String = Await ClsAcuseReclamoSii.RegistrarAcuseAsync(token, idContrato, idEmpresa,
                                                                                   rutReceptor, dvReceptor, CodsiiVali, folio,
                                                                                   tipoMovimiento)

                    ' Verificar si la respuesta indica éxito
                    If respuesta.Contains("Consulta realizada exitosamente") Then
                        Dim AcuseDte As String = "Acepta Contenido del Documento"
                        ' Acuse exitoso: registrar éxito
                        documentosAcusados.Add($"Documento (Folio: {folio}) acuse de recibo realizado exitosamente.")
                        ' The document already counts as acknowledged before the stored update. If
                        ' that update fails, the same folio also appears in the failure list with
                        ' the retry message.
                        Dim exitoActualizacion As Boolean = Await ActualizarAcuseAsync(rutempresa, 15, AcuseDte, CodsiiVali, folio)
                        If exitoActualizacion Then
                            ' The grid is marked only after the stored update succeeds. The
                            ' state-15 check then blocks resending this row in the same session.
                            row.Cells("dgvDocumRecibEstadoSii").Value = 15
                            row.Cells("dgvDocumRecibMotivoSii").Value = AcuseDte
                        Else
                            documentosNoAcusados.Add($"Documento (Folio: {folio}) fue acusado pero no actualizado reintente.")
                        End If
                    Else
                        ' El mensaje de respuesta no confirma éxito
                        documentosNoAcusados.Add($"Documento (Folio: {folio}) no fue acusado correctamente. Respuesta: {respuesta}")
                    End If

                Catch ex As Exception
                    ' Si hubo una excepción al invocar el acuse, registramos el error.
                    documentosNoAcusados.Add($"Documento (Folio: {folio}) no fue acusado correctamente. Error: {ex.Message}")
                End Try
            End If
        Next

        ' Generar un informe con los resultados
        Dim informe As New StringBuilder()

        ' When no row was checked, both lists stay empty and the message box shows empty text.
        If documentosAcusados.Count > 0 Then
            informe.AppendLine("Documentos Acusados:")
            For Each item In documentosAcusados
                informe.AppendLine(item)
            Next
        End If

        If documentosNoAcusados.Count > 0 Then
            informe.AppendLine(Environment.NewLine & "Documentos NO Acusados:")

            For Each item In documentosNoAcusados
                informe.AppendLine(item)
            Next
        End If

        ' Desmarcar las checkboxes en el DataGridView después de realizar el acuse
        For Each row As DataGridViewRow In dgvDocumRecib.Rows
            If Not row.IsNewRow Then
                ' Every row is unchecked, including failed ones, so retrying means checking them
                ' again.
                row.Cells("CheckBoxAcuse").Value = False ' Limpiar la casilla
            End If
        Next

        ' Actualizar la interfaz de usuario
        ActualizarVisibilidadBoton() ' Actualizar visibilidad del botón basado en el estado actual

        ' Forzar la actualización del DataGridView
        dgvDocumRecib.EndEdit()
        ' Invalidate followed by Update repaints the grid at once, so new states show before the
        ' modal report blocks the form.
        dgvDocumRecib.Invalidate()
        dgvDocumRecib.Update()

        ' Mostrar el informe al usuario
        MessageBox.Show(informe.ToString(), "Resultado del Acuse")

    End Function

    ''' <summary>
    ''' Same flow as the acceptance, but the movement code comes from Acuse and the stored reason
    ''' depends on it. The check cell is read from Value only, with no FormattedValue fallback.
    ''' </summary>
    Private Async Function AcuseDteRechazo(Acuse As String) As Task
        ' Listas para almacenar éxitos y fallos con mensajes detallados
        Dim documentosAcusados As New List(Of String)
        Dim documentosNoAcusados As New List(Of String)

        ' Recorremos las filas del DataGridView
        For Each row As DataGridViewRow In dgvDocumRecib.Rows
            If row.IsNewRow Then Continue For

            ' Convertir valor de la celda a booleano de forma segura
            Dim checkBoxValue = row.Cells("CheckBoxAcuse").Value
            ' With no fallback to FormattedValue, a cell whose Value is Nothing counts as
            ' unchecked.
            Dim isChecked As Boolean = False

            ' Verificar si el valor es booleano o convertible a booleano
            If checkBoxValue IsNot Nothing Then
                If TypeOf checkBoxValue Is Boolean Then
                    isChecked = CBool(checkBoxValue)
                Else
                    isChecked = (checkBoxValue.ToString() = "1")
                End If
            End If

            ' Verificar el estado de la checkbox
            If isChecked Then
                Dim CodsiiVali As Integer = Convert.ToInt32(row.Cells("dgvDocumRecibCodsii").Value)
                ' Same type filter as the acceptance: only codes 33, 34 and 43 are sent, and
                ' others are reported and skipped.
                If CodsiiVali <> 33 And CodsiiVali <> 34 And CodsiiVali <> 43 Then
                    Dim folioDoc As Integer = Convert.ToInt32(row.Cells("dgvDocumRecibFolio").Value)
                    documentosNoAcusados.Add($"Documento (Folio: {folioDoc}) tiene un tipo de documento no permitido: {CodsiiVali}.")
                    Continue For
                End If
                Dim rutCompleto As String = row.Cells("dgvDocumRecibRut").Value.ToString()

                ' Separar el rut en rut y dv
                Dim partesRut As String() = rutCompleto.Split("-"c)
                Dim rutEmisor As String = ""
                Dim dvEmisor As String = ""

                If partesRut.Length >= 2 Then
                    rutEmisor = partesRut(0).Trim()
                    dvEmisor = partesRut(1).Trim()
                Else
                    rutEmisor = rutCompleto
                    dvEmisor = ""
                End If

                Dim idContrato As Integer = MdlVariables.idContrato
                Dim idEmpresa As Integer = MdlVariables.idEmpresa
                Dim rutReceptor As String = rutEmisor
                Dim dvReceptor As String = dvEmisor
                Dim folio As Integer = Convert.ToInt32(row.Cells("dgvDocumRecibFolio").Value)
                ' The code sent to the service is uppercased, while the reason selection below
                ' compares Acuse exactly as given.
                Dim tipoMovimiento As String = Acuse.ToUpper()
                Dim token As String = MdlVariables.token

                ' --- Validación de estado ---
                Dim estadoDoc As Integer = CInt(row.Cells("dgvDocumRecibEstadoSii").Value)
                Dim motivoDoc As String = If(row.Cells("dgvDocumRecibMotivoSii").Value IsNot Nothing, row.Cells("dgvDocumRecibMotivoSii").Value.ToString(), "")
                ' As in the acceptance, a row already in state 15 is refused before any request,
                ' whatever claim code is asked for.
                If estadoDoc = 15 Then ' Si el estado indica ya acusado o reclamado
                    If String.IsNullOrEmpty(motivoDoc) Then
                        documentosNoAcusados.Add($"Documento (Folio: {folio}) no puede ser procesado. Este documento ya fue procesado previamente.")
                    Else
                        documentosNoAcusados.Add($"Documento (Folio: {folio}) no puede ser procesado. Este documento ya fue {(If(motivoDoc.Contains("Acepta"), "aceptado", "reclamado"))} previamente ({motivoDoc}).")
                    End If
                    Continue For
                End If
                ' --- Registro del acuse ---
                Try
                    Dim respuesta As String = Await ClsAcuseReclamoSii.RegistrarAcuseAsync(token, idContrato, idEmpresa,
                                                                                       rutReceptor, dvReceptor, CodsiiVali, folio,
                                                                                       tipoMovimiento)

                    ' Verificar si la respuesta indica éxito
                    If respuesta.Contains("Consulta realizada exitosamente") Then
                        Dim AcuseDte As String

                        ' Each claim code maps to the reason text stored with state 15 and shown
                        ' in the grid. None of the three texts contains "Acepta", so later
                        ' refusals describe these rows as "reclamado".
                        If Acuse = "RCD" Then
                            AcuseDte = "Reclama Contenido del Documento"
                        ElseIf Acuse = "RFP" Then
                            AcuseDte = "Reclamo por Falta Parcial de Mercaderías"
                        ElseIf Acuse = "RFT" Then
                            AcuseDte = "Reclamo por Falta Total de Mercaderías"
                        End If
                        ' Acuse exitoso: registrar éxito
                        documentosAcusados.Add($"Documento (Folio: {folio}) acuse de recibo realizado exitosamente.")
                        ' As in the acceptance, a failed stored update leaves the folio listed
                        ' both as acknowledged and as needing a retry.
                        Dim exitoActualizacion As Boolean = Await ActualizarAcuseAsync(rutempresa, 15, AcuseDte, CodsiiVali, folio)
                        If exitoActualizacion Then
                            row.Cells("dgvDocumRecibEstadoSii").Value = 15
                            row.Cells("dgvDocumRecibMotivoSii").Value = AcuseDte
                        Else
                            documentosNoAcusados.Add($"Documento (Folio: {folio}) fue acusado pero no actualizado reintente.")
                        End If
                    Else
                        ' El mensaje de respuesta no confirma éxito
                        documentosNoAcusados.Add($"Documento (Folio: {folio}) no fue acusado correctamente. Respuesta: {respuesta}")
                    End If

                Catch ex As Exception
                    ' Si hubo una excepción al invocar el acuse, registramos el error.
                    documentosNoAcusados.Add($"Documento (Folio: {folio}) no fue acusado correctamente. Error: {ex.Message}")
                End Try
            End If
        Next

        ' Generar un informe con los resultados
        Dim informe As New StringBuilder()

        ' The report is built the same way: acknowledged documents first, then refused ones after
        ' a blank line.
        If documentosAcusados.Count > 0 Then
            informe.AppendLine("Documentos Acusados:")
            For Each item In documentosAcusados
                informe.AppendLine(item)
            Next
        End If

        If documentosNoAcusados.Count > 0 Then
            informe.AppendLine(Environment.NewLine & "Documentos NO Acusados:")

            For Each item In documentosNoAcusados
                informe.AppendLine(item)
            Next
        End If

        ' Desmarcar las checkboxes en el DataGridView después de realizar el acuse
        For Each row As DataGridViewRow In dgvDocumRecib.Rows
            If Not row.IsNewRow Then
                ' Clearing all checks here also clears rows that failed, so a retry needs them
                ' checked again.
                row.Cells("CheckBoxAcuse").Value = False ' Limpiar la casilla
            End If
        Next
        ' Actualizar la interfaz de usuario
        ActualizarVisibilidadBoton() ' Actualizar visibilidad del botón basado en el estado actual

        ' Forzar la actualización del DataGridView
        dgvDocumRecib.EndEdit()
        ' Repaints immediately so updated states and reasons are visible behind the report box.
        dgvDocumRecib.Invalidate()
        dgvDocumRecib.Update()
        ' Mostrar el informe al usuario
        MessageBox.Show(informe.ToString(), "Resultado del Acuse")

    End Function

End Class
