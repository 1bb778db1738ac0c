Imports DevComponents.DotNetBar

Partial Public Class FrmMenuPrincipal
    Inherits Office2007RibbonForm

    ''' <summary>
    ''' Runs for the whole session on the worker thread and does nothing unless cargaLoad is True.
    ''' Each pass first retries ConexionOK every second until it succeeds, counting attempts in lvl.
    ''' It then checks the user token: a token held by another host, or no token at all, shows a
    ''' balloon on the UI thread and exits the application. Otherwise it waits 3 seconds and checks
    ''' again, so a session taken over elsewhere is noticed within a few seconds.
    ''' </summary>
    Private Sub BackgroundWorkerSensorUsuario_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorkerSensorUsuario.DoWork
        While True
            Dim lvl As Integer = 0

            ' The form's Tag is a flag that is reset to True on every outer pass, so the exit
            ' prompt below appears once per outage and not on every one-second retry.
            Tag = True
            If cargaLoad Then
                While ConexionOK(False) = False
                    lvl = lvl + 1
                    If Tag = True Then
                        ' lvl is 1 only on the first failed probe, so the log gets one entry per
                        ' outage, not one per retry.
                        If lvl < 2 Then Log(dirdellog, String.Format("ERROR– ‘{0}’", "No se puede iniciar " & Me.Name.ToString), Nothing, False, MessageBoxIcon.Exclamation, "Error al Conectar", False)
                        Dim opcMsgB As String = MessageBoxEx.Show("Verifique Conexión a  " + mi_Servidor + " ¿Desea Salir?", "Error de Conexión",
                                MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                        Select Case opcMsgB
                            Case vbYes
                                ' salir is set before Application.Exit, and End then stops the
                                ' process at once instead of waiting for the message loop to
                                ' unwind.
                                salir = True
                                Application.Exit()
                                End
                        End Select
                    End If

                    ' Later failures in the same outage skip the log and the prompt and only wait
                    ' one second before probing again.
                    Tag = False
                    Threading.Thread.Sleep(1000)
                    ' lvl keeps growing while the server is down, so this second notice appears
                    ' exactly once, on the fourth consecutive failure.
                    If lvl = 4 Then
                        MessageBoxEx.Show("Verifique Conexión " + mi_Servidor, "Error de Conexión",
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                End While

                ' A False result is treated as the user having been logged out, which closes the
                ' module in the Else branch.
                If unusuario.LeerUsuarioObusToken = True Then

                    ' Matching hostObus against the local machine name detects that the same user
                    ' has logged in from another computer.
                    If unusuario.hostObus <> My.Computer.Name Then
                        ' Invoke is needed because DoWork runs off the UI thread, and the balloon
                        ' touches the form.
                        Invoke(Sub() Mensaje_Balloom(Me, "Sistema de Ventas", "Usuario conectado en otro equipo. Se cerrará modulo actual", 5, 2))
                        Application.DoEvents()
                        Threading.Thread.Sleep(3000)
                        ' modoexit records the exit reason as 1 before the application closes.
                        modoexit = 1
                        Application.Exit()
                        ' Leaving the loop ends the worker, so no further checks run while the
                        ' application shuts down.
                        Exit While
                    End If
                Else
                    Invoke(Sub() Mensaje_Balloom(Me, "Sistema de Ventas", "Usuario desconectado. Se cerrará modulo actual", 5, 2))
                    Application.DoEvents()
                    Threading.Thread.Sleep(3000)
                    modoexit = 1
                    Application.Exit()
                    Exit While
                End If

                ' This is the interval between session checks while the connection and token are
                ' fine.
                Threading.Thread.Sleep(3000)
            End If

        End While


    End Sub

    ''----------------------------------------------------------------------------------
    ''--------------------------- ESTACIONAMIENTO --------------------------------------
    ''----------------------------------------------------------------------------------
    Private Sub dgvEstacionamiento_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvEstacionamiento.CellClick
        ' Sets the parking buttons from the selected row. A row with an exit time is closed, so
        ' charging and debt are off. It can still get a receipt or be reopened while numBoleta is
        ' NULL. An open row can only be charged or turned into debt.
        If dgvEstacionamiento.CurrentRow IsNot Nothing AndAlso dgvEstacionamiento.CurrentRow.Index <> -1 Then
            If Not IsDBNull(dgvEstacionamiento.CurrentRow.Cells(dgvEstacionamientoSalida.Index).Value) Then
                BtnCobrarEst.Enabled = False
                BtnGenerarDeuda.Enabled = False
                If IsDBNull(dgvEstacionamiento.CurrentRow.Cells(dgvEstacionamientoNumBoleta.Index).Value) Then
                    BtnEmitirBoleta.Enabled = True
                    BtnAbrirVale.Enabled = True
                Else
                    BtnEmitirBoleta.Enabled = False
                    BtnAbrirVale.Enabled = False
                End If

            Else
                BtnEmitirBoleta.Enabled = False
                BtnAbrirVale.Enabled = False
                BtnCobrarEst.Enabled = True
                BtnGenerarDeuda.Enabled = True
            End If
        End If
    End Sub

    Private Sub BtnEmitirBoleta_Click(sender As Object, e As EventArgs) Handles BtnEmitirBoleta.Click
        ' Nothing happens unless Cargar_valorBruto succeeds. The per-minute price used in the sale
        ' line is valorBruto1.
        If Not Cargar_valorBruto() Then Exit Sub

        Dim Cn As New BD(StrCon)
        Dim salida As String = dgvEstacionamiento.CurrentRow.Cells(dgvEstacionamientoSalida.Index).Value.ToString
        ' The stay length is read as text and converted implicitly to the Integer parameter of
        ' AbrirIngresoBoleta.
        Dim cantidad As String = dgvEstacionamiento.CurrentRow.Cells(dgvEstacionamientoEstadia.Index).Value.ToString

        ' codestacionamiento is a form-level field rather than a local because AbrirIngresoBoleta
        ' reads it when it adds the sale line.
        codestacionamiento = dgvEstacionamiento.CurrentRow.Cells(dgvEstacionamientoCod.Index).Value.ToString

        Call AbrirIngresoBoleta(codbus, cantidad, valorBruto1)

        ' The sale form opens non-modally, so this refresh runs right after it appears, not after
        ' the receipt is saved.
        Call EstActualizarGrilla()
        Cn.Dispose()
    End Sub

    ''' <summary>
    ''' Builds a sale form prefilled with one parking line and shows it. The order matters:
    ''' frmVale_Load is run by hand to build the grid, then the customer is loaded, then the line is
    ''' added. The Load handler is removed so Show does not run it again over the added line. Any
    ''' exception is only logged through Elog.
    ''' </summary>
    Private Sub AbrirIngresoBoleta(codbus As String, cantidad As Integer, valorBruto As Decimal)
        Try
            Dim ingresoBoleta As New FrmIngresoBoleta


            ingresoBoleta.frmVale_Load(ingresoBoleta, New EventArgs)        ' Carga esturcutra Dgv del Formulario de Ventas
            ' codigobus is a shared value that is set before AgregaLinea runs.
            codigobus = codbus
            ' Every parking receipt uses this fixed customer RUT, and ConsultaCliente loads that
            ' customer's data.
            ingresoBoleta.TxtRutCliente.Text = "66666666"
            ingresoBoleta.ConsultaCliente()
            ' The parking code is passed with the line so the sale stays tied to the parking
            ' record. A False result leaves the form unshown.
            If ingresoBoleta.AgregaLinea(codigobus, cantidad, valorBruto, codestacionamiento) Then
                ingresoBoleta.Mensajes("(1) Articulos Agregados", 0)
                ingresoBoleta.FocoUltimaLinea()
                ' The form's Load logic has already run by hand, so removing the handler keeps
                ' Show from resetting the grid.
                RemoveHandler ingresoBoleta.Load, AddressOf ingresoBoleta.frmVale_Load
                ingresoBoleta.Text = " NUEVO INGRESO - - " & ingresoBoleta.idventa
                ' Manual start position is needed for Location to take effect, which pins the form
                ' to the top-left corner.
                ingresoBoleta.StartPosition = FormStartPosition.Manual
                ingresoBoleta.Location = New Point(0, 0)
                ingresoBoleta.Show()
            Else
                MsgBox("FrmEstacionamientoSalida(136): Estimado usuario ha ocurrido un error al crear boleta. Por favor, comunique al administrador.")
            End If
        Catch ex As Exception

            Elog("Error al abrir ingreso boleta: " + ex.Message)
        End Try

    End Sub

    Private Sub BtnAbrirVale_Click(sender As Object, e As EventArgs) Handles BtnAbrirVale.Click
        ' Reopening is confirmed first because it erases the exit data of a closed ticket.
        Dim opcAviso As String = MessageBoxEx.Show("¿Desea Abrir el vale?", "Confirmación", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
        If opcAviso = vbYes Then
            Dim Cn As New BD(StrCon)
            codestacionamiento = dgvEstacionamiento.CurrentRow.Cells(dgvEstacionamientoCod.Index).Value.ToString

            ' Clears exit time, stay, exit user and amount, which puts the record back in the open
            ' state that dgvEstacionamiento_CellClick treats as chargeable. The code is inserted
            ' unquoted, so it must be numeric.
            If Cn.EjecutarSQL($"UPDATE venEstacionamiento SET salida = NULL, estadia = NULL, usuarioSal = NULL, monto = NULL WHERE codEstacionamiento={codestacionamiento}", False, True) Then
                MsgBox("Vale abirto con exito")
            Else
                MsgBox("Error al abrir el vale")
            End If
            Cn.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Turns every row in the parking grid into a debt at a date and time the user picks. Each stay
    ''' in minutes is clamped to the INI limits and multiplied by valorBruto1. For example, with
    ''' valorBruto1 = 20, a 5-minute stay rises to 14 minutes and costs 280, and a 540-minute stay
    ''' falls to 420 minutes and costs 8400. Each row is updated and logged in its own transaction.
    ''' </summary>
    Private Sub BtnGenerarDeuda_Click(sender As Object, e As EventArgs) Handles BtnGenerarDeuda.Click

        If dgvEstacionamiento.Rows.Count = 0 Then
            Alerta_Msgbox("No existen registros en la grilla de estacionamiento", "Alerta")
        ElseIf Cargar_valorBruto() Then
            If FrmFechaHoraDeuda.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The date part comes from fechaGenerarDeuda and the time of day from
                ' horaGenerarDeuda, so both dialog fields are combined into one moment.
                Dim fechadeuda As Date = fechaGenerarDeuda.Date.Add(horaGenerarDeuda.TimeOfDay)
                Dim Cn As New BD(StrCon)
                Dim cant_errores As Integer = 0
                Dim iniclass = New CIniClass With {
                        .Archivo = dirini
                    }
                ' LeeIni returns text that is converted to Integer. The limits default to 14 and
                ' 420 minutes when the INI has no entry.
                Dim tminimo As Integer = iniclass.LeeIni("ESTACIONAMIENTO", "TIEMPO_MINIMO", "14")
                Dim tmaximo As Integer = iniclass.LeeIni("ESTACIONAMIENTO", "TIEMPO_MAXIMO", "420")
                ' Single quotes are doubled because this value is placed inside a quoted SQL
                ' literal.
                Dim usuarioSal As String = login_id.ToString.Replace("'", "''")

                For Each row As DataGridViewRow In dgvEstacionamiento.Rows
                    Dim codestacionamiento As String = row.Cells(dgvEstacionamientoCod.Index).Value.ToString
                    Dim codBarra As String = row.Cells(dgvEstacionamientoCodBarra.Index).Value.ToString.Replace("'", "''")
                    Dim patente As String = row.Cells(dgvEstacionamientoPatente.Index).Value.ToString.Replace("'", "''")
                    Dim entrada As Date = row.Cells(dgvEstacionamientoEntrada.Index).Value
                    ' If the chosen debt time is earlier than the entry, the result is negative
                    ' and the minimum clamp below raises it to tminimo.
                    Dim estadia As Long = DateDiff(DateInterval.Minute, entrada, fechadeuda)
                    If estadia < tminimo Then estadia = tminimo
                    If estadia > tmaximo Then estadia = tmaximo
                    ' The amount owed is the clamped minutes multiplied by valorBruto1.
                    Dim montodeuda As Decimal = CDec(estadia) * valorBruto1
                    ' Invariant culture keeps a dot as the decimal separator, because the number
                    ' goes unquoted into the SQL text.
                    Dim monto As String = montodeuda.ToString(System.Globalization.CultureInfo.InvariantCulture)
                    ' The yyyyMMdd HH:mm:ss form is read by SQL Server the same way whatever the
                    ' server's language or date settings.
                    Dim fechaSalida As String = fechadeuda.ToString("yyyyMMdd HH:mm:ss")
                    Dim fechaEntrada As String = entrada.ToString("yyyyMMdd HH:mm:ss")
                    ' The parking row is closed with monto 0 because the amount owed is stored
                    ' only in VenEstacionamientoDeuda. numBoleta 0 is no longer NULL, so
                    ' dgvEstacionamiento_CellClick then blocks a receipt or a reopen for that row.
                    Dim updateEst As String = $"UPDATE venEstacionamiento SET salida = '{fechaSalida}', usuarioSal = '{usuarioSal}', estadia = {estadia}, monto = 0, numBoleta = 0 WHERE codEstacionamiento = {codestacionamiento}"
                    Dim insertDeuda As String = $"INSERT INTO VenEstacionamientoDeuda (codEstacionamiento, codBar, patente, entrada, salida, usuarioSal, estadia, monto) VALUES ({codestacionamiento}, '{codBarra}', '{patente}', '{fechaEntrada}', '{fechaSalida}', '{usuarioSal}', {estadia}, {monto})"
                    ' With XACT_ABORT ON, an error in either statement rolls back both, so a row
                    ' is never closed without its debt record. A failed row is counted and the
                    ' loop moves on to the next one.
                    If Not Cn.EjecutarSQL($"SET XACT_ABORT ON; BEGIN TRAN; {updateEst}; {insertDeuda}; COMMIT TRAN; SET XACT_ABORT OFF;", False, True) Then cant_errores += 1
                Next

                Cn.Dispose()
                If cant_errores = 0 Then
                    ' The count shown is the number of grid rows, and this message appears only
                    ' when no row failed.
                    Info_Msgbox("Deuda generada correctamente para " & dgvEstacionamiento.Rows.Count & " registros", "Información")
                    ' The grid is re-filtered only on full success. After any error the old rows
                    ' stay on screen.
                    FiltrarEstacionamiento(New Object, New EventArgs)
                Else
                    Alerta_Msgbox("Se produjeron " & cant_errores & " errores al generar la deuda", "Alerta")
                End If

            End If
        End If
    End Sub

    Private Sub DgvListadoArt_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvListadoArt.CellDoubleClick
        ' Opens the article master for the double-clicked row, but only if the user has the
        ' nodo034 permission.
        If DgvListadoArt.CurrentRow.Index >= 0 Then
            Dim clsPermisos = New ClsIngModulos(StrCon)
            clsPermisos.LeerPermisos()
            If CBool(clsPermisos.nodo034) = False Then
                MsgBox("Estimado usuario usted no tiene los permisos suficientes para ejecutar esta acción.")
                Exit Sub
            End If

            If Not IsDBNull(DgvListadoArt.CurrentRow.Cells("codbus").Value) Then
                Dim maestroArticulos As New FrmMaestroArticulos
                Dim art = New Articulos(StrCon)
                art.codbus = DgvListadoArt.CurrentRow.Cells("codbus").Value.ToString
                ' The shared codigo values are set before the form is shown. The text boxes are
                ' filled and the Consulta calls run after Show, in family, subfamily, article
                ' order.
                If art.Leer(False) Then
                    codigoart = art.codart
                    codigofam = art.codfam
                    codigosub = art.codsub
                    codigobus = DgvListadoArt.CurrentRow.Cells("codbus").Value.ToString
                    maestroArticulos.Show()
                    maestroArticulos.TxtCodSub.Text = art.codsub
                    maestroArticulos.TxtCodFam.Text = art.codfam
                    maestroArticulos.TxtCodArt.Text = art.codart
                    maestroArticulos.ConsultaFam()
                    maestroArticulos.ConsultaSub()
                    maestroArticulos.Consulta("", False)
                Else
                    MsgBox("Estimado usuario ha ocurrido un error para mostrar el articulo. Por favor, ingrese desde el maestro Articulos.")
                End If
            End If
        End If
    End Sub

    Private Sub BtnInfSaldoDoc_Click(sender As Object, e As EventArgs) Handles BtnInfSaldoDoc.Click
        ' These handlers use the default form instance, so Show followed by Activate brings an
        ' already open window to the front instead of opening a second one.
        FrmSaldoDocumentos.Show()
        FrmSaldoDocumentos.Activate()
    End Sub


    Private Sub BtnValesFacturados_Click(sender As Object, e As EventArgs) Handles BtnValesFacturados.Click
        FrmValesFacturados.Show()
        FrmValesFacturados.Activate()
    End Sub

    Private Sub ButtonItem72_Click(sender As Object, e As EventArgs) Handles ButtonItem72.Click
        FrmMargenVentas.Show()
        FrmMargenVentas.Activate()
    End Sub

    Private Sub ButtonItem87_Click(sender As Object, e As EventArgs) Handles ButtonItem87.Click
        FrmInformePedidos.Show()
        FrmInformePedidos.Activate()
    End Sub

    Private Sub dgvDocumRecib_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dgvDocumRecib.CurrentCellDirtyStateChanged
        If dgvDocumRecib.IsCurrentCellDirty Then
            ' Committing the edit right away makes a checkbox click raise CellValueChanged at
            ' once, instead of only when the cell loses focus.
            dgvDocumRecib.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    ''' <summary>
    ''' A checkbox cell counts as checked when it holds Boolean True or the text "1". BtnAceptar
    ''' shows when at least one row is checked. Rechazar shows only when exactly one row is checked.
    ''' </summary>
    Private Sub ActualizarVisibilidadBoton()
        Dim hayChequeados As Boolean = dgvDocumRecib.Rows.Cast(Of DataGridViewRow)().Any(Function(r) _
            Not r.IsNewRow AndAlso r.Cells("CheckBoxAcuse").Value IsNot Nothing AndAlso
            If(TypeOf r.Cells("CheckBoxAcuse").Value Is Boolean,
               CBool(r.Cells("CheckBoxAcuse").Value),
               r.Cells("CheckBoxAcuse").Value.ToString() = "1"))

        BtnAceptar.Visible = hayChequeados

        Dim chequeados = dgvDocumRecib.Rows.Cast(Of DataGridViewRow)().
            Where(Function(r) Not r.IsNewRow AndAlso
            If(r.Cells("CheckBoxAcuse").Value Is Nothing, False,
               If(TypeOf r.Cells("CheckBoxAcuse").Value Is Boolean,
                  CBool(r.Cells("CheckBoxAcuse").Value),
                  r.Cells("CheckBoxAcuse").Value.ToString() = "1"))).ToList()

        Rechazar.Visible = chequeados.Count = 1
    End Sub

    Private Sub dgvDocumRecib_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDocumRecib.CellValueChanged
        Dim colCheck = dgvDocumRecib.Columns("CheckBoxAcuse")
        ' Only changes in the checkbox column affect the button visibility. The Nothing test
        ' covers a grid without that column.
        If colCheck IsNot Nothing AndAlso e.ColumnIndex = colCheck.Index Then
            ActualizarVisibilidadBoton()
        End If
    End Sub

    Private Sub DgvListaBoletas_MouseClick(sender As Object, e As MouseEventArgs) Handles DgvListaBoletas.MouseClick


    End Sub

    Private Sub dgvDocumRecib_MouseClick(sender As Object, e As MouseEventArgs) Handles dgvDocumRecib.MouseClick
        If e.Button = MouseButtons.Right Then
            ' The context menu opens only on a right-click over a data cell. Headers and empty
            ' space are ignored.
            Dim hit = dgvDocumRecib.HitTest(e.X, e.Y)
            If hit.Type = DataGridViewHitTestType.Cell Then
                ' The point is relative to the grid because the grid is passed as the menu's owner
                ' control.
                cmsSeleccionar.Show(dgvDocumRecib, New Point(e.X, e.Y))
            End If
        End If
    End Sub

    Private Sub SeleccionarTodosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SeleccionarTodosToolStripMenuItem.Click
        ' The placeholder new row is skipped so it is not marked, and the button visibility is
        ' recalculated once the loop ends.
        For Each row As DataGridViewRow In dgvDocumRecib.Rows
            If Not row.IsNewRow Then
                row.Cells("CheckBoxAcuse").Value = True
            End If
        Next
        ActualizarVisibilidadBoton()
    End Sub

    Private Sub DesmarcarTodosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DesmarcarTodosToolStripMenuItem.Click
        ' Same as the select-all loop, but it clears every real row, which hides both BtnAceptar
        ' and Rechazar.
        For Each row As DataGridViewRow In dgvDocumRecib.Rows
            If Not row.IsNewRow Then
                row.Cells("CheckBoxAcuse").Value = False
            End If
        Next
        ActualizarVisibilidadBoton()
    End Sub

    Private Sub cmbEstadoAcuse_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbEstadoAcuse.SelectionChangeCommitted
        ' A committed choice in the status combo refilters the received documents immediately.
        FiltrarDocumentosRecibidos(Nothing, EventArgs.Empty)
    End Sub

    Private Sub ButtonX26_Click(sender As Object, e As EventArgs)


    End Sub


    Private Sub btnActualizaEstadoDTEDoc_Click(sender As Object, e As EventArgs) Handles btnActualizaEstadoDTEDoc.Click
        Dim BD = New BD(StrCon)
        Dim params = New List(Of SqlClient.SqlParameter)
        params.Add(New SqlClient.SqlParameter("@rut", My.DTE.Estructuras.Empresa.mdlEmpresa.Rut))
        ' Runs the status-update procedure with the company RUT as a quoted literal, with quotes
        ' doubled, then reloads the document list.
        BD.EjecutaQuery($"EXEC sp_venActualizarEstadosVenDte '{My.DTE.Estructuras.Empresa.mdlEmpresa.Rut.ToString.Replace("'", "''")}'")
        BD.Dispose()

        Filtrar_Documentos()
    End Sub


    'DTE: DESPLEGAR COLECCIÓN - CLIENTE - DESPLEGAR LISTA DE DOCUMENTOS ASOCIADOS A UN PAGO SELECCIONADO EN EL MÓDULO DE PAGOS
    Private Sub dgvFacturasPagadas_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvFacturasPagadas.CellContentClick
        ' Ignores header clicks (row index -1) and responds only to the Detalle column. It copies
        ' the document's data into the shared values and FrmCancelaciones properties, then opens
        ' that form modally.
        If Not e.RowIndex < 0 Then
            If (dgvFacturasPagadas.Columns(e.ColumnIndex).Name = "Detalle") Then
                Dim codestacionamiento As String = dgvFacturasPagadas.Rows(e.RowIndex).Cells("numinv").Value.ToString
                Dim codsii As String = dgvFacturasPagadas.Rows(e.RowIndex).Cells("codsii").Value.ToString
                Dim nomcte As String = dgvFacturasPagadas.Rows(e.RowIndex).Cells("nomcte").Value.ToString
                ' RutCliente is split at the hyphen into the number and the check digit, so
                ' "12345678-9" gives "12345678" and "9".
                Dim rutcte As String = dgvFacturasPagadas.Rows(e.RowIndex).Cells("RutCliente").Value.ToString.Split("-")(0)
                Dim dv As String = dgvFacturasPagadas.Rows(e.RowIndex).Cells("RutCliente").Value.ToString.Split("-")(1)
                Dim saldo As Decimal = dgvFacturasPagadas.Rows(e.RowIndex).Cells("saldo").Value

                numerodoc = codestacionamiento
                codigodoc = codsii
                codDocu = codsii
                descripcion = codigodoc & "/" & numerodoc & " " & nomcte
                rut = rutcte
                dvrut = dv
                grupodoc = dgvFacturasPagadas.Rows(e.RowIndex).Cells("grudoc").Value
                montosugerido = dgvFacturasPagadas.Rows(e.RowIndex).Cells("total").Value
                fechaven = dgvFacturasPagadas.Rows(e.RowIndex).Cells("fecdoc").Value

                FrmCancelaciones.uninegDocto = dgvFacturasPagadas.Rows(e.RowIndex).Cells("codcen").Value

                ' Both branches pass the balance through unchanged. Only a negative balance sets
                ' ajusteSaldo to True.
                If saldo < 0 Then
                    FrmCancelaciones.saldoDocumento = saldo
                    FrmCancelaciones.ajusteSaldo = True
                Else
                    FrmCancelaciones.saldoDocumento = saldo
                    FrmCancelaciones.ajusteSaldo = False
                End If

                FrmCancelaciones.ShowDialog()
                ' Disposing the default instance after the modal dialog closes means the next
                ' click gets a fresh form without the previous document's values.
                FrmCancelaciones.Dispose()

            End If
        End If

    End Sub
    'FIN DTE

    Private Sub BtnKlapConf_Click(sender As Object, e As EventArgs) Handles BtnKlapConf.Click
        FrmKlapConf.Show()
        FrmKlapConf.Activate()
    End Sub

    Private Sub BtnUbicaciones_Click(sender As Object, e As EventArgs)
        FrmUbicaciones.Show()
        FrmUbicaciones.Activate()
    End Sub

    Private Sub rbEstValesPendientes_CheckedChanged(sender As Object, e As EventArgs) Handles rbEstValesPendientes.CheckedChanged
        ' The charge and debt buttons are enabled only while the pending-tickets filter is
        ' selected.
        If rbEstValesPendientes.Checked = True Then
            BtnGenerarDeuda.Enabled = True
            BtnCobrarEst.Enabled = True
        Else
            BtnGenerarDeuda.Enabled = False
            BtnCobrarEst.Enabled = False
        End If
    End Sub

    Private Sub rbEstValesDeuda_CheckedChanged(sender As Object, e As EventArgs) Handles rbEstValesDeuda.CheckedChanged
        ' In the debt view, the receipt and reopen buttons are hidden because those rows are
        ' already closed.
        If rbEstValesDeuda.Checked Then
            BtnEmitirBoleta.Visible = False
            BtnAbrirVale.Visible = False
        Else
            BtnEmitirBoleta.Visible = True
            BtnAbrirVale.Visible = True
        End If
    End Sub

    Private Sub ButtonX34_Click(sender As Object, e As EventArgs) Handles ButtonX34.Click
        SPIGuiasDetalladas.Visible = False
    End Sub

    Private Sub BtnExportarGD_Click(sender As Object, e As EventArgs) Handles BtnExportarGD.Click
        ' The clicked button is passed to ExportarGrilla along with the grid to export.
        ExportarGrilla(DgvGuiaDetallada, CType(sender, DevComponents.DotNetBar.ButtonX), False, "")
    End Sub

    Private Sub ButtonX29_Click(sender As Object, e As EventArgs) Handles ButtonX29.Click
        STIDoctoDetallado.Visible = False
    End Sub

    Private Sub BtnExpDocDet_Click(sender As Object, e As EventArgs) Handles BtnExpDocDet.Click
        ' The tab's caption is passed along with the detailed-document grid for the XLSX export.
        ExportarGrillaXlsx(DgvDocDetallado, STIDoctoDetallado.Text)
    End Sub
    Private Sub BtnPreciosHistoricos_Click(sender As Object, e As EventArgs) Handles BtnPreciosHistoricos.Click
        FrmListaPrecioHistorico.Show()
        FrmListaPrecioHistorico.Activate()
    End Sub
    Private Sub btnCesionExportar_Click(sender As Object, e As EventArgs) Handles btnCesionExportar.Click
        ExportarGrilla(dgvCesionDetalles, CType(sender, DevComponents.DotNetBar.ButtonX), False, "")
    End Sub
    Private Sub BtnSaldoPedidosPendientes_Click(sender As Object, e As EventArgs) Handles BtnSaldoPedidosPendientes.Click
        FrmInformeNPPendientes.Show()
        FrmInformeNPPendientes.Activate()
    End Sub
    Private Sub BtnZonas_Click(sender As Object, e As EventArgs) Handles BtnZonas.Click
        FrmZonas.Show()
        FrmZonas.Activate()
    End Sub
    Private Sub txtEstVales_Leave(sender As Object, e As EventArgs) Handles txtEstVales.Leave
        ' Leaving the ticket search box with text in it switches the filter to all tickets, so the
        ' search is not limited to pending or debt tickets.
        If Not IsNothing(txtEstVales.Text) And txtEstVales.Text <> "" Then
            rbEstValesTodos.Checked = True
        End If
    End Sub

    Private Sub txtEstVales_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtEstVales.KeyPress
        ' Enter moves focus to the filter button. Marking the key handled stops the text box from
        ' processing it further.
        If e.KeyChar = ChrW(Keys.Return) Then
            btnEstFiltrar.Select()
            e.Handled = True
        End If
    End Sub
End Class
