' Drives the cash-movements listing on the main ribbon form and a set of ribbon shortcuts. Period
' check boxes, branch, cashier, cash-box and status combos all end in FiltrarFrmMovimientosCaja.
' They only do so once DgvListaMovimientosdeCaja.Tag is non-Nothing, which keeps filtering from
' running before the grid is ready. cargaCajeros and cargaCajas bind the cashier and cash-box
' combos from the database, each with a leading "all" row whose code is 0. F4 on several grids and
' combos opens the ayuCentroCosto picker, which hands its choice back through the shared codigocen
' field.
Imports System.Data.SqlClient

Partial Public Class FrmMenuPrincipal
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    ''' <summary>
    ''' Hides the closure-listing tab item; it is not removed, so it can be made visible again.
    ''' </summary>
    Private Sub ButtonX22_Click(sender As Object, e As EventArgs) Handles ButtonX22.Click
        SuperTabItemListadoCierre.Visible = False
    End Sub

    ''' <summary>
    ''' Only the box being checked triggers a refilter, so unchecking the previously selected period
    ''' does not run the filter a second time. The same pattern is used by the month, previous-month
    ''' and today boxes below.
    ''' </summary>
    Private Sub CheckTodasMovimientos_CheckedChanged(sender As Object, e As EventArgs)
        If Not IsNothing(DgvListaMovimientosdeCaja.Tag) Then
            If sender.checked Then
                FiltrarFrmMovimientosCaja()
            End If
        End If
    End Sub

    Private Sub CheckMesActualMovimientos_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMesActualMovimientos.CheckedChanged
        If Not IsNothing(DgvListaMovimientosdeCaja.Tag) Then
            If sender.checked Then
                FiltrarFrmMovimientosCaja()
            End If
        End If
    End Sub

    Private Sub CheckMesAnteriorMovimientos_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMesAnteriorMovimientos.CheckedChanged
        If Not IsNothing(DgvListaMovimientosdeCaja.Tag) Then
            If sender.checked Then
                FiltrarFrmMovimientosCaja()
            End If
        End If
    End Sub

    Private Sub CheckHoyMovimientos_CheckedChanged(sender As Object, e As EventArgs) Handles CheckHoyMovimientos.CheckedChanged
        If Not IsNothing(DgvListaMovimientosdeCaja.Tag) Then
            If sender.checked Then
                FiltrarFrmMovimientosCaja()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The ValueMember check skips the events raised while the combo is being bound, before
    ''' ValueMember has been assigned.
    ''' </summary>
    Private Sub CmbCodlocMovimientosCierre_SelectedIndexChanged(sender As Object, e As EventArgs)
        If CmbCodlocMovimientosCierre.ValueMember <> "" Then
            If Not IsNothing(DgvListaMovimientosdeCaja.Tag) Then
                FiltrarFrmMovimientosCaja()
            End If
        End If
    End Sub

    Private Sub cargaCajeros()
        Dim sql As String = " SELECT 0 AS codven, '(TODOS)' as nomven "
        sql += " UNION ALL "
        sql += " SELECT codven, UPPER(nomven) as nomven FROM venVendedores ORDER BY nomven ASC "

        Using con As New SqlConnection(StrCon)
            con.Open()
            Dim cajeros As New SqlDataAdapter(sql, con)

            Dim data As New DataTable("Vendedores")
            cajeros.Fill(data)

            ' DataSource is set before DisplayMember and ValueMember, so the combo's change events
            ' can fire while ValueMember is still empty; the handlers' ValueMember checks rely on
            ' this order.
            With CmbMovimientosCajeros
                .DataSource = data
                .DisplayMember = "nomven"
                .ValueMember = "codven"
            End With
        End Using
    End Sub

    ''' <summary>
    ''' Builds the cash-box list for the branch chosen in CmbCodlocMovimientosCierre. If no numeric
    ''' branch is selected, only the "(TODAS)" row with code 0 is returned.
    ''' </summary>
    Private Sub cargaCajas()
        Dim sql As String = " SELECT 0 AS sucursal, 0 AS codigo, '(TODAS)' as descripcion "
        ' The pvtCajas part of the query and its @sucursal parameter are added under the same
        ' IsNumeric test, so the SQL never references a parameter that was not supplied.
        If IsNumeric(CmbCodlocMovimientosCierre.SelectedValue) Then
            sql += " UNION ALL "
            sql += " SELECT sucursal, codigo, descripcion FROM pvtCajas "
            sql += " WHERE sucursal = @sucursal"
        End If
        sql += " ORDER BY descripcion ASC "

        Using con As New SqlConnection(StrCon)
            con.Open()
            Dim cajas As New SqlDataAdapter(sql, con)
            If IsNumeric(CmbCodlocMovimientosCierre.SelectedValue) Then
                cajas.SelectCommand.Parameters.AddWithValue("@sucursal", CmbCodlocMovimientosCierre.SelectedValue)
            End If

            Dim data As New DataTable("cajas")
            cajas.Fill(data)

            With CmbCajas
                .DataSource = data
                .DisplayMember = "descripcion"
                ' Only codigo becomes the value. Two branches' boxes with the same codigo would
                ' yield the same SelectedValue, but the WHERE clause limits the list to one
                ' branch.
                .ValueMember = "codigo"
            End With
        End Using
    End Sub

    ''' <summary>
    ''' Like the branch handler, this waits until the cashier combo has a ValueMember and the grid
    ''' Tag is set before refiltering.
    ''' </summary>
    Private Sub cmbCajeros_SelectedIndexChanged(sender As Object, e As EventArgs)
        If CmbMovimientosCajeros.ValueMember <> "" Then
            If Not IsNothing(DgvListaMovimientosdeCaja.Tag) Then
                FiltrarFrmMovimientosCaja()
            End If
        End If
    End Sub

    Private Sub CmbCajas_SelectedIndexChanged(sender As Object, e As EventArgs)
        If CmbCajas.ValueMember <> "" Then
            If Not IsNothing(DgvListaMovimientosdeCaja.Tag) Then
                FiltrarFrmMovimientosCaja()
            End If
        End If
    End Sub

    Private Sub CmbEstados_SelectedIndexChanged(sender As Object, e As EventArgs)
        If CmbMovimientoEstado.SelectedIndex <> 0 Or CmbMovimientoEstado.SelectedIndex = 0 Then
            If Not IsNothing(DgvListaMovimientosdeCaja.Tag) Then
                FiltrarFrmMovimientosCaja()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the total of one grid column into the matching text box. Codes 1 to 7 map to monto,
    ''' totalventas, totalentradas, totalsalidas, efectivocaja, efectivo and diferencia; any other
    ''' code leaves every box untouched.
    ''' </summary>
    Private Sub TotalesGrillaMovimientos(columna As Integer)
        Dim negativo As Long = 0
        Dim positivo As Long = 0

        ' Cell values are added into Long variables, so fractional amounts are rounded when
        ' converted. The text box is written twice and the second write wins, so it ends up
        ' showing the sum of all rows. Example: monto values 100, -30 and 50 give 120, shown with
        ' N0 grouping.
        If columna = 1 Then
            txtTotalAperturas.Text = 0
            For Each dr As DataGridViewRow In DgvListaMovimientosdeCaja.Rows
                If dr.Cells("monto").Value > 0 Then
                    negativo = negativo + dr.Cells("monto").Value
                End If

                positivo = positivo + dr.Cells("monto").Value
            Next
            txtTotalAperturas.Text = Format(negativo, "N0")
            txtTotalAperturas.Text = Format(positivo, "N0")
        End If

        If columna = 2 Then
            txtTotalDia.Text = 0
            For Each dr As DataGridViewRow In DgvListaMovimientosdeCaja.Rows
                If dr.Cells("totalventas").Value > 0 Then
                    negativo = negativo + dr.Cells("totalventas").Value
                End If

                positivo = positivo + dr.Cells("totalventas").Value
            Next
            txtTotalDia.Text = Format(negativo, "N0")
            txtTotalDia.Text = Format(positivo, "N0")
        End If

        If columna = 3 Then
            txtTotalEntradas.Text = 0
            For Each dr As DataGridViewRow In DgvListaMovimientosdeCaja.Rows
                If dr.Cells("totalentradas").Value > 0 Then
                    negativo = negativo + dr.Cells("totalentradas").Value
                End If

                positivo = positivo + dr.Cells("totalentradas").Value
            Next
            txtTotalEntradas.Text = Format(negativo, "N0")
            txtTotalEntradas.Text = Format(positivo, "N0")
        End If

        If columna = 4 Then
            txtTotalSalidas.Text = 0
            For Each dr As DataGridViewRow In DgvListaMovimientosdeCaja.Rows
                If dr.Cells("totalsalidas").Value > 0 Then
                    negativo = negativo + dr.Cells("totalsalidas").Value
                End If

                positivo = positivo + dr.Cells("totalsalidas").Value
            Next
            txtTotalSalidas.Text = Format(negativo, "N0")
            txtTotalSalidas.Text = Format(positivo, "N0")
        End If

        If columna = 5 Then
            txtTotalEfectivoCajas.Text = 0
            For Each dr As DataGridViewRow In DgvListaMovimientosdeCaja.Rows
                If dr.Cells("efectivocaja").Value > 0 Then
                    negativo = negativo + dr.Cells("efectivocaja").Value
                End If

                positivo = positivo + dr.Cells("efectivocaja").Value
            Next
            txtTotalEfectivoCajas.Text = Format(negativo, "N0")
            txtTotalEfectivoCajas.Text = Format(positivo, "N0")
        End If

        If columna = 6 Then
            txtTotalEfectivoSistema.Text = 0
            For Each dr As DataGridViewRow In DgvListaMovimientosdeCaja.Rows
                If dr.Cells("efectivo").Value > 0 Then
                    negativo = negativo + dr.Cells("efectivo").Value
                End If

                positivo = positivo + dr.Cells("efectivo").Value
            Next
            txtTotalEfectivoSistema.Text = Format(negativo, "N0")
            txtTotalEfectivoSistema.Text = Format(positivo, "N0")
        End If

        If columna = 7 Then
            txtTotalDifCajas.Text = 0
            For Each dr As DataGridViewRow In DgvListaMovimientosdeCaja.Rows
                If dr.Cells("diferencia").Value > 0 Then
                    negativo = negativo + dr.Cells("diferencia").Value
                End If

                positivo = positivo + dr.Cells("diferencia").Value
            Next
            txtTotalDifCajas.Text = Format(negativo, "N0")
            txtTotalDifCajas.Text = Format(positivo, "N0")
        End If
    End Sub

    ''' <summary>
    ''' Reloads the branch's cash boxes before refiltering, so the cash-box list matches the new
    ''' branch when FiltrarFrmMovimientosCaja runs. Nothing happens until the grid Tag has been set.
    ''' </summary>
    Private Sub CmbCodlocMovimientosCierre_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles CmbCodlocMovimientosCierre.SelectedIndexChanged
        If CmbMovimientoEstado.SelectedIndex <> 0 Or CmbMovimientoEstado.SelectedIndex = 0 Then
            If Not IsNothing(DgvListaMovimientosdeCaja.Tag) Then
                ' cargaCajas rebinds CmbCajas, so the cash-box selection returns to whatever row
                ' the new list selects first.
                cargaCajas()
                FiltrarFrmMovimientosCaja()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs the filter unconditionally, without the grid-Tag check the automatic handlers use.
    ''' </summary>
    Private Sub BtnFiltrarMovimientosdeCaja_Click(sender As Object, e As EventArgs) Handles BtnFiltrarMovimientosdeCaja.Click
        FiltrarFrmMovimientosCaja()
    End Sub

    Private Sub btnExportarGrillaMov_Click(sender As Object, e As EventArgs) Handles btnExportarGrillaMov.Click
        ExportarGrilla(Me.DgvListaMovimientosdeCaja, sender, False, "")
    End Sub

    ''' <summary>
    ''' These ribbon handlers use Visual Basic default form instances: Show opens the single shared
    ''' instance, or leaves it open, and Activate brings it to the front.
    ''' </summary>
    Private Sub ButtonItem66_Click_2(sender As Object, e As EventArgs) Handles ButtonItem66.Click
        FrmVentasAcumulasVendedor.Show()
        FrmVentasAcumulasVendedor.Activate()
    End Sub

    Private Sub ButtonItem69_Click(sender As Object, e As EventArgs) Handles ButtonItem69.Click
        FrmVentasAcumuladasAños.Show()
        FrmVentasAcumuladasAños.Activate()
    End Sub

    Private Sub ButtonItem71_Click_1(sender As Object, e As EventArgs) Handles ButtonItem71.Click

        FrmTramos.Show()
        FrmTramos.Activate()
    End Sub

    Private Sub ButtonItem70_Click_1(sender As Object, e As EventArgs) Handles ButtonItem70.Click
        FrmTramosFiltro.Show()
        FrmTramosFiltro.Activate()
    End Sub

    ''' <summary>
    ''' Reuses an open FrmPedidosporArticulo only if its tipo is 1; open instances with another tipo
    ''' are ignored, and a new one is created.
    ''' </summary>
    Private Sub ButtonItem23_Click(sender As Object, e As EventArgs)
        Dim f As New Form
        ' The loop variable f is reassigned to each open form, so the Form created on the previous
        ' line is never shown.
        For Each f In My.Application.OpenForms
            If f.Name = FrmPedidosporArticulo.Name Then
                If CType(f, FrmPedidosporArticulo).tipo = 1 Then
                    f.Activate()
                    Exit Sub
                End If
            End If
        Next
        ' tipo is set before Show so the new form already has its mode when its load logic runs.
        Dim ven As New FrmPedidosporArticulo
        ven.tipo = 1
        ven.Show()
    End Sub

    Private Sub ButtonItem73_Click(sender As Object, e As EventArgs)
        FrmResumenAnualPedidos.Show()
        FrmResumenAnualPedidos.Activate()
    End Sub

    Private Sub ButtonItem73_Click_1(sender As Object, e As EventArgs) Handles ButtonItem73.Click
        FrmResumenAnualPedidos.Show()
        FrmResumenAnualPedidos.Activate()
    End Sub

    Private Sub ButtonItem76_Click(sender As Object, e As EventArgs) Handles ButtonItem76.Click
        FrmPvtValesVendedor.Show()
        FrmPvtValesVendedor.Activate()
    End Sub

    Private Sub ButtonItem77_Click(sender As Object, e As EventArgs) Handles ButtonItem77.Click
        FrmTrazaPedidosExcel.Show()
        FrmTrazaPedidosExcel.Activate()
    End Sub

    Private Sub btnNuevoDTE_Click(sender As Object, e As EventArgs) Handles btnNuevoDTE.Click
        FrmVentasAcumuladasAños.Show()
        FrmVentasAcumuladasAños.Activate()
    End Sub

    ''' <summary>
    ''' Calls AbrirCajonDirecto on the FrmIngresoBoleta default instance without showing that form.
    ''' </summary>
    Private Sub ButtonItem78_Click(sender As Object, e As EventArgs) Handles ButtonItem78.Click
        FrmIngresoBoleta.AbrirCajonDirecto()
    End Sub

    ''' <summary>
    ''' F4 on the orders grid opens the cost-centre picker; its result is applied to
    ''' CmbUniNegPedidos, while the picker is placed using the documents combo's position.
    ''' </summary>
    Private Sub DgvListaPedidos_KeyDown(sender As Object, e As KeyEventArgs) Handles DgvListaPedidos.KeyDown
        If e.KeyCode = Keys.F4 Then
            ' codigocen is cleared first so that a value left from an earlier pick is not mistaken
            ' for a new choice when the dialog is closed without selecting.
            codigocen = Nothing
            Dim f As New ayuCentroCosto
            f.StartPosition = FormStartPosition.Manual
            f.Location = Me.cmbNegocioDocumentos.Location
            ' ShowDialog blocks until the picker closes, so codigocen is read only after the user
            ' has finished.
            f.ShowDialog()

            ' Marking the key handled stops the grid or combo from also processing F4 itself.
            e.Handled = True
            ' Lets pending window messages run before the combo selection is changed.
            Application.DoEvents()
            If codigocen <> Nothing Then
                Me.CmbUniNegPedidos.SelectedValue = codigocen
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same picker flow for the quotations combo, positioned at and writing back to that combo.
    ''' </summary>
    Private Sub CmbUniNegCotizaciones_KeyDown(sender As Object, e As KeyEventArgs) Handles CmbUniNegCotizaciones.KeyDown
        If e.KeyCode = Keys.F4 Then
            codigocen = Nothing
            Dim f As New ayuCentroCosto
            f.StartPosition = FormStartPosition.Manual
            f.Location = Me.CmbUniNegCotizaciones.Location
            f.ShowDialog()
            e.Handled = True
            Application.DoEvents()
            If codigocen <> Nothing Then
                Me.CmbUniNegCotizaciones.SelectedValue = codigocen
            End If
        End If
    End Sub

    ''' <summary>
    ''' F4 on the quotations grid feeds the same quotations combo as the handler above.
    ''' </summary>
    Private Sub DgvListaCotizaciones_KeyDown(sender As Object, e As KeyEventArgs) Handles DgvListaCotizaciones.KeyDown
        If e.KeyCode = Keys.F4 Then
            codigocen = Nothing
            Dim f As New ayuCentroCosto
            f.StartPosition = FormStartPosition.Manual
            f.Location = Me.CmbUniNegCotizaciones.Location
            f.ShowDialog()

            e.Handled = True
            Application.DoEvents()
            If codigocen <> Nothing Then
                Me.CmbUniNegCotizaciones.SelectedValue = codigocen
            End If
        End If
    End Sub

    Private Sub CmbUniNegVales_KeyDown(sender As Object, e As KeyEventArgs) Handles CmbUniNegVales.KeyDown
        If e.KeyCode = Keys.F4 Then
            codigocen = Nothing
            Dim f As New ayuCentroCosto
            f.StartPosition = FormStartPosition.Manual
            f.Location = Me.CmbUniNegVales.Location
            f.ShowDialog()

            e.Handled = True
            Application.DoEvents()
            If codigocen <> Nothing Then
                Me.CmbUniNegVales.SelectedValue = codigocen
            End If
        End If
    End Sub

    ''' <summary>
    ''' F4 on the receipts grid writes the chosen cost centre into the vouchers combo
    ''' CmbUniNegVales.
    ''' </summary>
    Private Sub DgvListaBoletas_KeyDown(sender As Object, e As KeyEventArgs) Handles DgvListaBoletas.KeyDown
        If e.KeyCode = Keys.F4 Then
            codigocen = Nothing
            Dim f As New ayuCentroCosto
            f.StartPosition = FormStartPosition.Manual
            f.Location = Me.CmbUniNegVales.Location
            f.ShowDialog()

            e.Handled = True
            Application.DoEvents()
            If Not codigocen = Nothing Then
                Me.CmbUniNegVales.SelectedValue = codigocen
            End If
        End If
    End Sub

    ''' <summary>
    ''' F4 on the documents grid applies the picked cost centre to cmbNegocioDocumentos.
    ''' </summary>
    Private Sub DgvListaDoc_KeyDown(sender As Object, e As KeyEventArgs) Handles DgvListaDoc.KeyDown
        If e.KeyCode = Keys.F4 Then
            codigocen = Nothing
            Dim f As New ayuCentroCosto
            f.StartPosition = FormStartPosition.Manual
            f.Location = Me.cmbNegocioDocumentos.Location
            f.ShowDialog()

            e.Handled = True
            Application.DoEvents()
            If codigocen <> Nothing Then
                Me.cmbNegocioDocumentos.SelectedValue = codigocen
            End If
        End If
    End Sub

    Private Sub ButtonItem81_Click(sender As Object, e As EventArgs)
        FrmMargenVentasFamilia.Show()
        FrmMargenVentasFamilia.Activate()
    End Sub

    Private Sub BtnGestionaFolios_Click(sender As Object, e As EventArgs) Handles BtnGestionaFolios.Click
        FrmControlFolio.Show()
        FrmControlFolio.Activate()
    End Sub

    Private Sub RibbonTabItemPed_Click(sender As Object, e As EventArgs) Handles RibbonTabItemPed.Click

    End Sub

    ''' <summary>
    ''' ShowDialog is modal, so the Activate call runs only after the dialog has been closed.
    ''' </summary>
    Private Sub ButtonItem82_Click(sender As Object, e As EventArgs)
        FrmMargenVentasArticulo.ShowDialog()
        FrmMargenVentasArticulo.Activate()
    End Sub

    Private Sub ButtonItem80_Click(sender As Object, e As EventArgs) Handles ButtonItem80.Click
        FrmImportarPedidos.Show()
        FrmImportarPedidos.Activate()
    End Sub
End Class
