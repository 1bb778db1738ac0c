' Handles the main menu's document, guide and order lists, plus the ribbon setup. Double-clicking
' a row reads its key cells into the shared fields folio, abreDoc, abreGuia and grupodoc, then
' routes to a window opener. Date-filter checkboxes re-run the order or guide filter, but only
' once a grid or checkbox Tag has been set. Right-clicking a ribbon button stores a number in
' NuevaVentana.Tag before showing that menu; AbrirNuevaVentanaToolStripMenuItem_Click later reads
' it to pick which window to create. cargar_layout translates the ribbon texts and restores the
' saved quick access toolbar layout from the registry.
#Region "Imports"
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
#End Region
Partial Public Class FrmMenuPrincipal
    Inherits Office2007RibbonForm

    ''' <summary>
    ''' Chooses one of three openers from the row's cells. If both invoice-range bounds are
    ''' positive, the range register opens. Otherwise, rows whose origen is 2 open as a boleta
    ''' through codsii, and all others open through abrirDocumento with group 10. Clicks on header
    ''' cells (index -1) are ignored.
    ''' </summary>
    Private Sub DgvListaDoc_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvListaDoc.CellDoubleClick
        Try
            abreDoc = True
            ' Saves the current label text in its Tag, so the Finally block can restore it after
            ' the temporary "Abriendo" message.
            LblInfoDoc.Tag = LblInfoDoc.Text
            If e.RowIndex >= 0 Then
                If e.ColumnIndex >= 0 Then
                    LblInfoDoc.Tag = LblInfoDoc.Text
                    LblInfoDoc.Text = "Abriendo Documento..."
                    Dim codDoc As Integer = CType(DgvListaDoc.Rows(e.RowIndex).Cells("coddoc").Value, Integer)
                    folio = CType(DgvListaDoc.Rows(e.RowIndex).Cells("numinvini").Value, String)
                    Dim foliohasta As Object
                    foliohasta = CType(DgvListaDoc.Rows(e.RowIndex).Cells("numinvfin").Value, Object)
                    Dim codsii As Integer = CType(DgvListaDoc.Rows(e.RowIndex).Cells("codsii").Value, Integer)
                    ' Example: numinvini 100 and numinvfin 150 open the range register. If
                    ' numinvfin is 0, the row falls through to the single-document branches.
                    ' Because And does not short-circuit, both comparisons are always evaluated.
                    If folio > 0 And foliohasta > 0 Then
                        AbrirRegistroBoleta(codDoc, folio, foliohasta)
                    Else
                        'Si es Boleta Originada en Delivery Sale
                        If DgvListaDoc.Rows(e.RowIndex).Cells("origen").Value = 2 Then
                            ' This branch passes codsii rather than codDoc, so the boleta is
                            ' located by that code.
                            abrirBoleta(codsii, 10, folio, "", False, 2)
                        Else
                            abrirDocumento(codDoc, 10, folio)
                        End If

                    End If
                End If
            End If
        Catch ex As Exception
            ' Errors from any opener are shown to the user instead of propagating out of the grid
            ' event.
            Alerta_Msgbox("Al Abrir Documento " & ex.Message, "Alerta")
        Finally
            ' Runs on success and on failure alike, so the label never stays on the "Abriendo"
            ' message.
            LblInfoDoc.Text = LblInfoDoc.Tag
        End Try

        LblInfoDoc.Text = LblInfoDoc.Tag
    End Sub

    ''' <summary>
    ''' Reuses an open FrmRegistroBoletas whose TxtNumIni equals folio, bringing it to the front.
    ''' Otherwise it creates a new one and hands it coddoc, folio and foliohasta as a three-element
    ''' string array in Tag (indexes 0 to 2).
    ''' </summary>
    Sub AbrirRegistroBoleta(ByVal coddoc As Integer, ByVal folio As Long, ByVal foliohasta As Long)
        Dim nuevoform As Form
        For Each nuevoform In My.Application.OpenForms

            If nuevoform.Name = FrmRegistroBoletas.Name Then
                If CType(nuevoform, FrmRegistroBoletas).TxtNumIni.Value = folio Then
                    nuevoform.Show()
                    nuevoform.Activate()
                    Exit Sub
                End If
            End If
        Next nuevoform
        Dim frmregistro As New FrmRegistroBoletas
        Dim dato(2) As String
        dato(0) = coddoc
        dato(1) = folio
        dato(2) = foliohasta

        ' Tag is assigned before Show, so the array is already in place when the new form's Load
        ' event runs.
        frmregistro.Tag = dato

        frmregistro.Show()
    End Sub

    ''' <summary>
    ''' Opens a guide from its row using group 50. Unlike the documents grid, there is no Try block
    ''' here, so exceptions from abrirDocumento propagate.
    ''' </summary>
    Private Sub DgvListaGuias_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvListaGuias.CellDoubleClick
        abreGuia = True
        If e.RowIndex >= 0 Then
            If e.ColumnIndex >= 0 Then

                Dim codDoc As Integer = CType(DgvListaGuias.Rows(e.RowIndex).Cells("coddoc").Value, Integer)
                folio = CType(DgvListaGuias.Rows(e.RowIndex).Cells("numinv").Value, String)
                ' Stores the group in the shared grupodoc field as well as passing it directly.
                grupodoc = 50

                abrirDocumento(codDoc, 50, folio)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Each export button passes its own grid to ExportarGrilla with the same remaining arguments.
    ''' </summary>
    Private Sub ButtonX4_Click(sender As Object, e As EventArgs) Handles BtnExportarPedidos.Click
        ExportarGrilla(DgvListaPedidos, sender, False, "")
    End Sub

    Private Sub ButtonX7_Click(sender As Object, e As EventArgs) Handles BtnExportarDocumentos.Click
        ExportarGrilla(DgvListaDoc, sender, False, "")
    End Sub

    Private Sub ButtonX16_Click(sender As Object, e As EventArgs) Handles BtnExportarGuias.Click
        ExportarGrilla(DgvListaGuias, sender, False, "")
    End Sub

    ''' <summary>
    ''' Closes the guides tab by hiding it, so it can be shown again later.
    ''' </summary>
    Private Sub ButtonX17_Click(sender As Object, e As EventArgs) Handles ButtonX17.Click
        SuperTabItemGuias.Visible = False
    End Sub

    Private Sub ButtonX8_Click(sender As Object, e As EventArgs) Handles ButtonX8.Click
        SuperTabItemDocs.Visible = False

    End Sub

    Private Sub ChecMesAnt_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMesAntCot.CheckedChanged
        If sender.checked Then
        End If
    End Sub

    Private Sub CheckHoy_CheckedChanged(sender As Object, e As EventArgs) Handles CheckHoyCot.CheckedChanged
        If sender.checked Then
        End If
    End Sub

    Private Sub CheckTodas_CheckedChanged(sender As Object, e As EventArgs) Handles CheckTodasCot.CheckedChanged
        If sender.checked Then
        End If
    End Sub

    Private Sub CheckUltMes_CheckedChanged(sender As Object, e As EventArgs) Handles CheckUltMesCot.CheckedChanged
        If Not IsNothing(CheckUltMesCot.Tag) Then
            If sender.checked Then
            End If
        End If
    End Sub

    ''' <summary>
    ''' The Tag check keeps the filter from running before CheckUltMesPed.Tag has been set. The
    ''' Checked test means only the box being turned on filters, not the one being turned off.
    ''' </summary>
    Private Sub CheckUltMesPed_CheckedChanged(sender As Object, e As EventArgs) Handles CheckUltMesPed.CheckedChanged
        If Not IsNothing(CheckUltMesPed.Tag) Then
            If sender.checked Then
                BtnFiltrarPed.PerformClick()
            End If
        End If
    End Sub

    ''' <summary>
    ''' This handler has no Tag guard, so checking this box filters at any time.
    ''' </summary>
    Private Sub ChecMesAntPed_CheckedChanged(sender As Object, e As EventArgs) Handles ChecMesAntPed.CheckedChanged
        If sender.checked Then
            BtnFiltrarPed.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' This handler uses the same CheckUltMesPed.Tag guard as the last-month order filter.
    ''' </summary>
    Private Sub CheckHoyPed_CheckedChanged(sender As Object, e As EventArgs) Handles CheckHoyPed.CheckedChanged
        If Not IsNothing(CheckUltMesPed.Tag) Then
            If sender.checked Then
                BtnFiltrarPed.PerformClick()
            End If
        End If
    End Sub

    Private Sub CheckTodasPed_CheckedChanged(sender As Object, e As EventArgs) Handles CheckTodasPed.CheckedChanged
        If sender.checked Then
            BtnFiltrarPed.PerformClick()
        End If
    End Sub


    Private Sub CheckUltMesDoc_CheckedChanged(sender As Object, e As EventArgs) Handles CheckUltMesDoc.CheckedChanged

    End Sub

    Private Sub ChecMesAntDoc_CheckedChanged(sender As Object, e As EventArgs) Handles ChecMesAntDoc.CheckedChanged

    End Sub

    Private Sub ChecKHoyDoc_CheckedChanged(sender As Object, e As EventArgs) Handles ChecKHoyDoc.CheckedChanged, CheckAyerDoc.CheckedChanged

    End Sub

    Private Sub CheckTodasDoc_CheckedChanged(sender As Object, e As EventArgs) Handles CheckPeriodoAnteriorDoc.CheckedChanged, checkPeriodoActualDoc.CheckedChanged

    End Sub

    ''' <summary>
    ''' Guide filters run only once DgvListaGuias.Tag is set. They call Filtrar_Guias directly
    ''' rather than clicking a button.
    ''' </summary>
    Private Sub CheckUltMesGuia_CheckedChanged(sender As Object, e As EventArgs) Handles CheckUltMesGuia.CheckedChanged
        If Not IsNothing(DgvListaGuias.Tag) Then
            If sender.checked Then
                Filtrar_Guias()
            End If
        End If
    End Sub

    Private Sub CheckMesAntGuia_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMesAntGuia.CheckedChanged
        If Not IsNothing(DgvListaGuias.Tag) Then
            If sender.checked Then
                Filtrar_Guias()
            End If
        End If
    End Sub

    Private Sub CheckHoyGuia_CheckedChanged(sender As Object, e As EventArgs) Handles CheckHoyGuia.CheckedChanged
        If Not IsNothing(DgvListaGuias.Tag) Then
            If sender.checked Then
                Filtrar_Guias()
            End If
        End If
    End Sub

    Private Sub CheckTodasGuia_CheckedChanged(sender As Object, e As EventArgs) Handles CheckTodasGuia.CheckedChanged
        If Not IsNothing(DgvListaGuias.Tag) Then
            If sender.checked Then
                Filtrar_Guias()
            End If
        End If

    End Sub

    ''' <summary>
    ''' NuevaVentana.Tag selects the window to create. Values 1 and 2 both open FrmDocumentos and
    ''' differ only in dato(0). Value 3 opens FrmNotaPedido and value 4 opens FrmCotizacion.
    ''' </summary>
    Private Sub AbrirNuevaVentanaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AbrirNuevaVentanaToolStripMenuItem.Click
        Dim dato(3) As String
        Select Case NuevaVentana.Tag
            Case 1
                Dim vta As New FrmDocumentos
                dato(0) = 1
                vta.Tag = dato
                ' The form is kept invisible while it is shown, restored to normal size and given
                ' a new document. The user sees it only after NuevoDocumento returns.
                vta.Opacity = 0
                vta.Show()
                vta.Activate()

                vta.WindowState = FormWindowState.Normal
                vta.NuevoDocumento()
                vta.Opacity = 1
            Case 2
                Dim vta As New FrmDocumentos
                dato(0) = 2
                vta.Tag = dato
                vta.Show()
            Case 3
                Dim vta As New FrmNotaPedido
                vta.Show()
            Case 4
                Dim vta As New FrmCotizacion
                vta.Show()
        End Select
    End Sub

    ''' <summary>
    ''' Only a right click sets the Tag and opens the menu, so left clicks keep the button's normal
    ''' behaviour. The menu appears at the event's mouse coordinates, with RibbonBar5 as the
    ''' reference control.
    ''' </summary>
    Private Sub BtnIngresoDocumentos_MouseDown(sender As Object, e As MouseEventArgs) Handles BtnIngresoDocumentos.MouseDown
        If e.Button = MouseButtons.Right Then
            NuevaVentana.Tag = 1
            NuevaVentana.Show(RibbonBar5, New Point(e.X, e.Y))
        End If
    End Sub

    Private Sub BtnGuias_MouseDown(sender As Object, e As MouseEventArgs) Handles BtnGuias.MouseDown
        If e.Button = MouseButtons.Right Then
            NuevaVentana.Tag = 2
            NuevaVentana.Show(RibbonBar5, New Point(e.X, e.Y))
        End If
    End Sub

    Private Sub BtnPedido_MouseDown(sender As Object, e As MouseEventArgs) Handles BtnPedido.MouseDown
        If e.Button = MouseButtons.Right Then
            NuevaVentana.Tag = 3
            NuevaVentana.Show(RibbonBar5, New Point(e.X, e.Y))
        End If
    End Sub

    ''' <summary>
    ''' Translates the ribbon's quick access toolbar texts into Spanish. It then restores the saved
    ''' toolbar layout from the current user's registry, under a value named after the product and
    ''' form. Any error is swallowed, so the form still loads with the default layout.
    ''' </summary>
    Private Sub cargar_layout()
        Try
            RibbonControl1.SystemText.QatAddItemText = "Agregar Acceso Directo"
            RibbonControl1.SystemText.QatCustomizeText = "Modificar"
            RibbonControl1.SystemText.QatPlaceAboveRibbonText = "Colocar Encima"
            RibbonControl1.SystemText.QatPlaceBelowRibbonText = "Colocar Abajo"
            RibbonControl1.SystemText.MinimizeRibbonText = "Ocultar Menu"
            RibbonControl1.SystemText.QatDialogRemoveButton = "Remover Acceso Directo"
            RibbonControl1.SystemText.QatRemoveItemText = "Remover Acceso Directo"
            RibbonControl1.SystemText.MaximizeRibbonText = "Maximizar Menu"
            Dim r As Microsoft.Win32.RegistryKey
            r = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\DevComponents\Ribbon")
            If r IsNot Nothing Then
                Try
                    ' The "" default means a missing value yields an empty string, which leads to
                    ' the "0" layout below.
                    Dim layout As String = r.GetValue(Me.ProductName & "_" & Me.Name, "").ToString()
                    If layout <> "" AndAlso layout IsNot Nothing Then
                        'set QatLayout to your previously saved value...
                        RibbonControl1.QatLayout = layout
                    Else
                        RibbonControl1.QatLayout = "0"
                    End If
                Finally
                    ' Closes the key even if applying the layout throws.
                    r.Close()
                End Try
                ' Redraws only when the key existed, that is, only when a layout was applied.
                RibbonControl1.Refresh()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Forwards only titulo and texto to Mensaje_Balloom, with the last two arguments fixed at 4
    ''' and 1. The tipo and tiempo parameters are not passed on.
    ''' </summary>
    Sub Mensaje_Notificacion(Optional texto As String = "", Optional titulo As String = "Notificación", Optional tipo As ToolTipIcon = ToolTipIcon.Info, Optional tiempo As Integer = 3)
        Mensaje_Balloom(Me, titulo, texto, 4, 1)
    End Sub


    Private Sub BackgroundWorkerCrystal_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)

    End Sub

    Private Sub CmbCodDoc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCodDoc.SelectedIndexChanged, cmbOrigenDoc.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Uses the form's default instance, so repeated clicks show and focus the same window instead
    ''' of creating new ones.
    ''' </summary>
    Private Sub ButtonItem19_Click(sender As Object, e As EventArgs) Handles ButtonItem19.Click
        FrmListadoControl.Show()
        FrmListadoControl.Activate()
    End Sub

    Private Sub ButtonItem22_Click(sender As Object, e As EventArgs)
        Informe(8, 0)
    End Sub

    ''' <summary>
    ''' Activates an open FrmPedidosporArticulo whose tipo is 1 if there is one. Otherwise it
    ''' creates one with tipo 1, so forms with other tipo values do not block this one.
    ''' </summary>
    Private Sub BtnCotInfporVendedor_Click(sender As Object, e As EventArgs)
        Dim yaHayForm As New Form
        For Each yaHayForm In My.Application.OpenForms

            If yaHayForm.Name = FrmPedidosporArticulo.Name Then
                If CType(yaHayForm, FrmPedidosporArticulo).tipo = 1 Then
                    yaHayForm.Activate()
                    Exit Sub
                End If
            End If
        Next
        Dim frm As New FrmPedidosporArticulo
        frm.tipo = 1
        frm.Show()
    End Sub
End Class
