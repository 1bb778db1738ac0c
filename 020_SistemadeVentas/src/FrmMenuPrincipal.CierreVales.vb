' Handles several ribbon actions of the main menu form: exporting the parking grid to a new Excel
' workbook through COM interop, batch-updating or closing the rows listed in DgvListaPedidos, and
' opening and closing the received-documents tab. The batch handlers share the form-level
' unEncabezadoCot object, set its fields for each row before each database call, and then reload
' the list with Filtrar_Cot(2). The received-documents tab attaches FiltrarDocumentosRecibidos to
' its filter controls when it is first shown and detaches the same handlers when it is closed.
' Because opening exits early when the tab is already visible, the handlers are never attached
' twice. The combos on that tab are filled from a database query and from a fixed in-memory table.
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.IO.Compression
Imports Impresion.Vistas
Imports PrixusUtiles.Mensajes
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls

Partial Public Class FrmMenuPrincipal
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    ''' <summary>
    ''' Copies every visible column of dgvEstacionamiento into a new worksheet, placing each value
    ''' by the column's DisplayIndex so the sheet follows the on-screen order rather than the grid's
    ''' internal index. Headers go in row 1 in upper case. For example, a visible column with Index
    ''' 4 and DisplayIndex 0 lands in sheet column 1.
    ''' </summary>
    Private Sub btnEstExportar_Click(sender As Object, e As EventArgs) Handles btnEstExportar.Click

        ' Processes pending window messages before the slow COM startup.
        Application.DoEvents()

        ' Creamos el libro de Microsoft Excel a través de una interface COM
        Dim oXL As New Microsoft.Office.Interop.Excel.Application
        Dim oWB As Microsoft.Office.Interop.Excel.Workbook
        Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet

        ' Columnas, Filas y Recorridos
        Dim col As Integer
        Dim row As Integer
        Dim i As Long
        Try
            ' Creamos el libro de trabajo
            oWB = oXL.Workbooks.Add()
            ' Le agregamos una hoja al libro
            oSheet = oWB.Worksheets.Add()

            ' Obtenemos el número de columnas y lo indico con Col
            col = dgvEstacionamiento.ColumnCount
            ' Obtenemos el número de filas y lo indico con Fil
            row = dgvEstacionamiento.RowCount

            ' Primero pasamos las cabeceras
            For Each columna As DataGridViewColumn In dgvEstacionamiento.Columns
                ' Hidden columns are skipped, so the sheet column matching their DisplayIndex
                ' stays empty.
                If columna.Visible Then
                    i = columna.DisplayIndex
                    oSheet.Cells(1, i + 1) = dgvEstacionamiento.Columns(columna.Index).HeaderText.ToUpper
                End If
            Next

            ' Pasamos también los datos
            For Each fila As DataGridViewRow In dgvEstacionamiento.Rows
                ' fil walks column indexes from 0 to col - 1, not rows, and col was captured
                ' before the loops.
                For fil As Integer = 0 To col - 1 Step 1
                    If dgvEstacionamiento.Columns(fil).Visible Then
                        i = dgvEstacionamiento.Columns(fil).DisplayIndex
                        ' The offset of 2 leaves row 1 for the headers, so grid row 0 becomes
                        ' sheet row 2.
                        oSheet.Cells(fila.Index + 2, i + 1) = dgvEstacionamiento.Rows(fila.Index).Cells(fil).Value
                    End If
                Next
            Next

            ' Ponemos en negrita y centramos la cabecera
            oSheet.Rows(1).Font.Bold = 1
            oSheet.Rows(1).HorizontalAlignment = 3

            ' Auto ajustamos el ancho de las columnas
            oSheet.Columns.AutoFit()

            ' Hacemos visible el libro de trabajo
            oXL.Application.Visible = True

        Catch ex As Exception

            ' Errors are shown to the user, and the Finally block below still releases the COM
            ' references.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error al exportar a Excel")

        Finally

            ' Collecting and waiting for finalizers first clears wrappers held by temporaries such
            ' as Cells(...) and Rows(1). Each named reference is then released fully, so none of
            ' them still holds the Excel instance.
            Try
                ' Releases del objeto Microsoft Excel
                GC.Collect()
                GC.WaitForPendingFinalizers()

                System.Runtime.InteropServices.Marshal.FinalReleaseComObject(oWB)
                System.Runtime.InteropServices.Marshal.FinalReleaseComObject(oSheet)
                System.Runtime.InteropServices.Marshal.FinalReleaseComObject(oXL)

            Catch ex As Exception

                MsgBox(ex)

            End Try

        End Try

    End Sub

    ''' <summary>
    ''' Shows the sales-margin report form through its default instance and brings it to the front.
    ''' </summary>
    Private Sub ButtonItem83_Click(sender As Object, e As EventArgs)
        'REPORTE DE MARGENES DE VENTAS
        FrmMargenVentas.Show()
        FrmMargenVentas.Activate()
    End Sub

    ''' <summary>
    ''' Applies a new destination to every checked row of DgvListaPedidos. After FrmCambioDestino
    ''' closes, the form-level cambioDestinoNP decides whether to proceed, and codigoDestinoNP
    ''' supplies the new value.
    ''' </summary>
    Private Sub bntCambioDestino_Click(sender As Object, e As EventArgs) Handles bntCambioDestino.Click
        Dim registrosActualizados As Integer = 0
        Dim ok1 As Boolean = False
        Dim registrosFallidos As Integer = 0

        FrmCambioDestino.ShowDialog()
        If cambioDestinoNP Then
            For Each fila As DataGridViewRow In DgvListaPedidos.Rows
                ' CBool treats an unset (Nothing) checkbox cell as False, so such rows are
                ' skipped.
                If CBool(fila.Cells("CheckBox").Value) = True Then

                    ' unEncabezadoCot is shared across rows, so tipoVenta and numdoc are both
                    ' reassigned before each ActualizaDestinoNP call.
                    unEncabezadoCot.tipoVenta = codigoDestinoNP
                    unEncabezadoCot.numdoc = fila.Cells("numdoc").Value
                    If unEncabezadoCot.ActualizaDestinoNP = True Then
                        registrosActualizados += 1
                        ok1 = True
                    Else
                        registrosFallidos += 1
                    End If
                End If

            Next

            ' ok1 is True when any checked row was updated, and registrosFallidos counts the rows
            ' that failed. With no checked rows ok1 stays False and the error message is shown,
            ' while registrosActualizados still counts every success.
            If ok1 AndAlso registrosFallidos = 0 Then
                MessageBoxEx.Show("Se cambiaron " & registrosActualizados & " documentos correctamente", "Guardar", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Filtrar_Cot(2)
            Else
                MessageBoxEx.Show("Error al guardar", "Guardar", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' A partial success still reloads the list so the updated rows show their new
                ' destination.
                If registrosActualizados > 0 Then Filtrar_Cot(2)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Collects the numdoc of each row whose estado is 1 and whose referencias cell is empty, then
    ''' asks for confirmation and a closing reason. Each voucher is closed through
    ''' unEncabezadoCot.Cerrar, and successes and failures are counted separately so one failing
    ''' voucher does not stop the rest.
    ''' </summary>
    Private Sub btnCerrarValesPendientes_Click(sender As Object, e As EventArgs) Handles btnCerrarValesPendientes.Click

        ' Seleccionar los vales que están pendientes y sin referencias ingresadas
        '-------------------------------------------------------------------------
        Dim valesPendientes As New List(Of Long)()
        For Each fila As DataGridViewRow In DgvListaPedidos.Rows
            Dim estado = fila.Cells("estado").Value
            Dim referencias = fila.Cells("referencias").Value
            ' DBNull and Nothing are tested before ToString, so Trim only runs on a real value; a
            ' cell holding only spaces counts as having no references.
            Dim sinReferencias As Boolean = (IsDBNull(referencias) OrElse IsNothing(referencias)) OrElse referencias.ToString().Trim() = ""
            ' Val accepts text or numbers, so both "1" and 1 pass, while DBNull or any other value
            ' such as 0 or 2 skips the row.
            If (IsDBNull(estado) OrElse Val(estado) <> 1) Then Continue For
            If sinReferencias = False Then Continue For

            ' Only the document number is kept, so the close loop below no longer reads the grid.
            valesPendientes.Add(fila.Cells("numdoc").Value)
        Next

        ' No hay vales pendientes; mostrar mensaje
        '-------------------------------------------------------------------------
        If valesPendientes.Count = 0 Then

            MessageBoxEx.Show("No hay vales pendientes sin referencias para cerrar", "Cerrar Vales", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' Se seleccionaron vales; pedir confirmación 
            '-------------------------------------------------------------------------
        Else
            If (MessageBoxEx.Show("Se cerrarán " & valesPendientes.Count & " vales pendientes sin referencias. ¿Desea continuar?", "Cerrar Vales", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes) Then Exit Sub

            ' Ingresar el motivo del cierre
            '-------------------------------------------------------------------------
            FrmCerrarNP.TextBoxX1.Text = ""
            ' Tag is cleared before the dialog. Afterwards a Nothing Tag abandons the batch, and
            ' any other value becomes the closing reason, so a reason left in Tag by an earlier
            ' use cannot carry over.
            FrmCerrarNP.Tag = ""
            FrmCerrarNP.ShowDialog()
            If (IsNothing(FrmCerrarNP.Tag)) Then Exit Sub
            Dim motivoCierre = FrmCerrarNP.Tag.ToString()

            ' Resultados
            '-------------------------------------------------------------------------
            Dim resultados_exitoso As Integer = 0
            Dim resultados_omitido As Integer = 0

            ' Cerrar cada vale
            '-------------------------------------------------------------------------
            For Each nd As Long In valesPendientes
                Try
                    ' Cerrar
                    unEncabezadoCot.coddoc = 2
                    unEncabezadoCot.numdoc = nd
                    unEncabezadoCot.estado = 4
                    unEncabezadoCot.motivo = motivoCierre
                    If (unEncabezadoCot.Cerrar()) Then
                        resultados_exitoso += 1
                    Else
                        resultados_omitido += 1
                    End If

                Catch ex As Exception
                    ' An exception counts as omitted, just like a False result, and is logged with
                    ' the document number instead of ending the batch.
                    resultados_omitido += 1
                    Sistema_de_Ventas.MdlVariables.Log(dirdellog, String.Format("ERROR – ‘{0}’", "Cerrar vale " & nd & ": " & ex.Message), Nothing, False, MessageBoxIcon.Error, "", False)
                End Try
            Next

            ' Notificar al usuario
            '-------------------------------------------------------------------------
            If (resultados_omitido = 0) Then
                MessageBoxEx.Show("Se cerraron " & resultados_exitoso & " vales correctamente", "Cerrar Vales", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBoxEx.Show("Se cerraron " & resultados_exitoso & " vales; " & resultados_omitido & " no se pudieron cerrar", "Cerrar Vales", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

            ' Recargar relación
            '-------------------------------------------------------------------------
            Filtrar_Cot(2)

        End If

    End Sub

    Private Sub chxDocumRecibPerioActua_CheckedChanged(sender As Object, e As EventArgs) Handles chxDocumRecibPerioActua.CheckedChanged

    End Sub

    Private Sub DocumRecibExento_TextChanged(sender As Object, e As EventArgs) Handles txtDocumRecibTotalExento.TextChanged

    End Sub

    ''' <summary>
    ''' Refreshes the parking grid only while its tab is visible, by simulating a click on its
    ''' filter button.
    ''' </summary>
    Friend Sub EstActualizarGrilla()
        If stiEstacionamiento.Visible Then
            btnEstFiltrar.PerformClick()
        End If
    End Sub

    Private Sub btnEstacionamientoVistasGrillas_Click(sender As Object, e As EventArgs) Handles btnEstacionamientoVistasGrillas.Click
        FrmEstacionamientoGrillas.Show()
        FrmEstacionamientoGrillas.Activate()
    End Sub


    ''' <summary>
    ''' If the tab is already visible it is only selected, which keeps the setup and handler
    ''' registration below from running a second time.
    ''' </summary>
    Private Sub BtnDocumentosRecibidos_Click(sender As Object, e As EventArgs) Handles btnDocumRecib.Click
        If stiDocumentosRecibidos.Visible Then

            SuperTabControl1.SelectedTab = stiDocumentosRecibidos
            Exit Sub
        End If

        stiDocumentosRecibidos.Visible = True
        SuperTabControl1.SelectedTab = stiDocumentosRecibidos

        ' With auto-generation off, only the grid's predefined columns are shown when a data
        ' source is bound.
        dgvDocumRecib.AutoGenerateColumns = False
        dgvDocumRecib.DefaultCellStyle.Font = New Font("Arial", 8)
        dgvDocumRecib.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 8)

        ' The combos are filled and the grid loaded once before the handlers are attached, so
        ' binding the combo data does not fire extra filter runs.
        CargaCombosDocumRecib()
        CargarEstadosAcuse()
        FiltrarDocumentosRecibidos(New Object, New EventArgs)

        AddHandler chxDocumRecibHoy.CheckedChanged, AddressOf FiltrarDocumentosRecibidos
        AddHandler chxDocumRecibMesActua.CheckedChanged, AddressOf FiltrarDocumentosRecibidos
        AddHandler chxDocumRecibMesAnter.CheckedChanged, AddressOf FiltrarDocumentosRecibidos
        AddHandler chxDocumRecibPerioActua.CheckedChanged, AddressOf FiltrarDocumentosRecibidos
        AddHandler chxDocumRecibPerioAnter.CheckedChanged, AddressOf FiltrarDocumentosRecibidos
        AddHandler cmbDocumRecibCodsii.SelectedValueChanged, AddressOf FiltrarDocumentosRecibidos
        AddHandler btnDocumRecibFiltrar.Click, AddressOf FiltrarDocumentosRecibidos
        AddHandler txtDocumRecibDv.ButtonCustomClick, AddressOf FiltrarDocumentosRecibidos
    End Sub

    ''' <summary>
    ''' Hides the tab and removes exactly the handlers added when it was opened, so reopening
    ''' attaches each one once again.
    ''' </summary>
    Private Sub btnDocumRecibCerrar_Click(sender As Object, e As EventArgs) Handles btnDocumRecibCerrar.Click
        stiDocumentosRecibidos.Visible = False

        RemoveHandler chxDocumRecibHoy.CheckedChanged, AddressOf FiltrarDocumentosRecibidos
        RemoveHandler chxDocumRecibMesActua.CheckedChanged, AddressOf FiltrarDocumentosRecibidos
        RemoveHandler chxDocumRecibMesAnter.CheckedChanged, AddressOf FiltrarDocumentosRecibidos
        RemoveHandler chxDocumRecibPerioActua.CheckedChanged, AddressOf FiltrarDocumentosRecibidos
        RemoveHandler chxDocumRecibPerioAnter.CheckedChanged, AddressOf FiltrarDocumentosRecibidos
        RemoveHandler cmbDocumRecibCodsii.SelectedValueChanged, AddressOf FiltrarDocumentosRecibidos
        RemoveHandler btnDocumRecibFiltrar.Click, AddressOf FiltrarDocumentosRecibidos
        RemoveHandler txtDocumRecibDv.ButtonCustomClick, AddressOf FiltrarDocumentosRecibidos
    End Sub

    Private Sub CargaCombosDocumRecib()
        Try
            Dim select1 = "SELECT coddoc,nomdoc,codsii FROM VenDocumentos WHERE grudoc = 10"
            select1 += " UNION "
            select1 += " SELECT 0 as coddoc, 'TODOS' as nomdoc ,0 as codsii ORDER BY coddoc"

            Using cn As New SqlConnection(StrCon)
                cn.Open()
                Dim da As New SqlDataAdapter(select1, cn)
                Dim dt As New DataTable("nomdoc")
                da.Fill(dt)
                With cmbDocumRecibCodsii
                    .DataSource = dt
                    .DisplayMember = "nomdoc"
                    ' The combo's SelectedValue is the codsii column, not coddoc.
                    .ValueMember = "codsii"
                End With
            End Using
        Catch ex As Exception
            ' On failure the combo stays unbound, and the error is logged together with the stack
            ' trace.
            Log(dirdellog, String.Format("ERROR – ‘{0}’", "al cargar combo" & ex.Message), Name & " " & ex.StackTrace.ToString, True, MessageBoxIcon.Exclamation, "Alerta", False)
        End Try
    End Sub

    Private Sub CargarEstadosAcuse()
        cmbEstadoAcuse.DataSource = Nothing
        ' DataSource is cleared first because Items cannot be cleared while a data source is
        ' bound.
        cmbEstadoAcuse.Items.Clear()

        Dim dt As New DataTable
        dt.Columns.Add("Value", GetType(String))
        dt.Columns.Add("Text", GetType(String))

        dt.Rows.Add("TODOS", "TODOS")
        dt.Rows.Add("15", "ACEPTADOS")
        dt.Rows.Add("16", "PENDIENTES")
        dt.Rows.Add("RECLAMA", "RECHAZADOS")

        cmbEstadoAcuse.DataSource = dt
        cmbEstadoAcuse.ValueMember = "Value"
        cmbEstadoAcuse.DisplayMember = "Text"

        cmbEstadoAcuse.SelectedIndex = 0
    End Sub
End Class
