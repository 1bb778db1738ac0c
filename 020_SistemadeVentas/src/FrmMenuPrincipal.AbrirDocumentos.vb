' Opens list tabs and document windows for the main menu form. The combo loaders fill the filter
' lists from SQL Server, each with an extra row of value 0 that means "all". The tab loaders
' either bring back a tab that is already visible or reset its filters and run the filter.
' abrirDocumento and abrirBoleta first search Application.OpenForms for a window already showing
' the same document, using a string array kept in the form's Tag plus the folio on screen, and
' only create a new form when none matches. The grid double-click handlers store the shared folio
' and abrirdoc values, then open or reuse a quote or order window, or send the row to abrirBoleta.
Imports System.Data.SqlClient

Partial Public Class FrmMenuPrincipal
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    ''' <summary>
    ''' Each of the four combos has its own Try block, so a failed query only logs a warning and
    ''' leaves that combo unbound while the others still load.
    ''' </summary>
    Private Sub CargarCombosDocDet()
        Try
            ' The ORDER BY covers the whole UNION, so the synthetic 0 row is sorted among the
            ' branch names rather than fixed at the top. UNION also drops any duplicate rows.
            Dim sql As String = "SELECT 0 as codsuc, '(TODAS)' AS nomsuc"
            sql &= " UNION SELECT codsuc, nomsuc FROM PriSucursales ORDER BY nomsuc"
            Using cn As New SqlConnection(StrCon)
                cn.Open()
                Dim da As New SqlDataAdapter(sql, cn)
                Dim dt As New DataTable()
                da.Fill(dt)
                With CmbSucDocDet
                    .DataSource = dt
                    .DisplayMember = "nomsuc"
                    .ValueMember = "codsuc"
                End With
            End Using
        Catch ex As Exception
            Log(dirdellog, $"ERROR – '{"al cargar CmbSucDocDet " & ex.Message}'", Name & " " & ex.StackTrace.ToString, True, MessageBoxIcon.Exclamation, "Alerta", False)
        End Try

        Try
            Dim sql As String = " SELECT 0 as [idUniNeg], 'TODOS' AS [descripcion] "
            sql &= " UNION SELECT [idUniNeg], [descripcion] FROM [conUnidadNegocio] WHERE activo = 1"
            Using cn As New SqlConnection(StrCon)
                cn.Open()
                Dim da As New SqlDataAdapter(sql, cn)
                Dim dt As New DataTable
                da.Fill(dt)
                With CmbUniNegDocDet
                    .DataSource = dt
                    .DisplayMember = "descripcion"
                    .ValueMember = "idUniNeg"
                End With
            End Using
        Catch ex As Exception
            Log(dirdellog, $"ERROR – '{"al cargar CmbUniNegDocDet " & ex.Message}'", Name & " " & ex.StackTrace.ToString, True, MessageBoxIcon.Exclamation, "Alerta", False)
        End Try

        Try
            Dim sql As String = " SELECT 0 as [codigo], '(TODOS)' AS [descripcion] "
            sql &= " UNION SELECT [codigo], [descripcion] FROM [conitem] ORDER BY [descripcion]"
            Using cn As New SqlConnection(StrCon)
                cn.Open()
                Dim da As New SqlDataAdapter(sql, cn)
                Dim dt As New DataTable
                da.Fill(dt)
                With CmbItemDocDet
                    .DataSource = dt
                    .DisplayMember = "descripcion"
                    .ValueMember = "codigo"
                End With
            End Using
        Catch ex As Exception
            Log(dirdellog, $"ERROR – '{"al cargar CmbItemDocDet " & ex.Message}'", Name & " " & ex.StackTrace.ToString, True, MessageBoxIcon.Exclamation, "Alerta", False)
        End Try

        Try
            Dim sql As String = "SELECT coddoc,nomdoc,codsii FROM VenDocumentos WHERE grudoc= 10"
            sql &= " UNION"
            sql &= " SELECT 0 as coddoc, 'TODOS' as nomdoc ,0 as codsii ORDER BY coddoc"
            Using cn As New SqlConnection(StrCon)
                cn.Open()
                Dim da As New SqlDataAdapter(sql, cn)
                Dim dt As New DataTable()
                da.Fill(dt)
                With CmbTipoDocDet
                    .DataSource = dt
                    .DisplayMember = "nomdoc"
                    .ValueMember = "codsii"
                End With
            End Using
        Catch ex As Exception
            Log(dirdellog, $"ERROR – '{"al cargar CmbTipoDocDet " & ex.Message}'", Name & " " & ex.StackTrace.ToString, True, MessageBoxIcon.Exclamation, "Alerta", False)
        End Try
    End Sub

    Private Sub Carga_Documentos_Detallados()
        ' If the tab is already visible, it is only brought to the front, and the user's filters
        ' and results stay as they were.
        If STIDoctoDetallado.Visible Then
            SuperTabControl1.SelectedTab = STIDoctoDetallado
        Else
            DgvDocDetallado.Tag = Nothing

            ' The combos are reloaded before their indexes are set below. Those assignments check
            ' Items.Count because a failed query leaves a combo with no rows, and SelectedIndex =
            ' 0 would then throw.
            CargarCombosDocDet()
            ChkMesActDocDet.Checked = True
            DtpFecIniDocDet.Value = Now
            DtpFecFinDocDet.Value = Now
            TxbRutDocDeta.Value = 0
            TxbDvDocDet.Text = Nothing
            If CmbItemDocDet.Items.Count > 0 Then CmbItemDocDet.SelectedIndex = 0
            If CmbTipoDocDet.Items.Count > 0 Then CmbTipoDocDet.SelectedIndex = 0
            ChkPorRengoDocDet.Checked = False

            STIDoctoDetallado.Text = "Doctos Detallados"

            ' The filter runs last, so it reads the freshly reset dates, RUT and combo selections.
            Filtrar_Documentos_Detallados()
        End If
    End Sub

    Private Sub BtnDoctoDetallados_Click(sender As Object, e As EventArgs) Handles BtnDoctoDetallados.Click
        Carga_Documentos_Detallados()
    End Sub

    Private Sub BtnFiltarDocDet_Click(sender As Object, e As EventArgs) Handles BtnFiltarDocDet.Click
        Filtrar_Documentos_Detallados()
    End Sub
    ''' <summary>
    ''' Leaving the RUT box fills the check-digit box from the numeric value. An empty box clears
    ''' the check digit instead of computing one for 0.
    ''' </summary>
    Private Sub TxbRutDocDeta_Leave(sender As Object, e As EventArgs) Handles TxbRutDocDeta.Leave
        If TxbRutDocDeta.Text.Trim <> "" Then
            TxbDvDocDet.Text = dv(TxbRutDocDeta.Value)
        Else
            TxbDvDocDet.Text = Nothing
        End If
    End Sub
    Private Sub TxbRutDocDeta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxbRutDocDeta.KeyPress
        ' Enter moves to the start date, and Handled stops the key from being processed further by
        ' the box.
        If e.KeyChar = vbCr Then
            DtpFecIniDocDet.Focus()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The client helper returns the chosen client code as its dialog result, and 0 means nothing
    ''' was chosen. The result is kept in the shared field codigocte.
    ''' </summary>
    Private Sub TxbDvDocDet_ButtonCustomClick(sender As Object, e As EventArgs) Handles TxbDvDocDet.ButtonCustomClick
        codigocte = 0
        Dim ayuProductos As New PrixusAyudantes.AyuClientes(StrCon, "", Nothing, "0", Nothing)
        codigocte = ayuProductos.ShowDialog()
        If codigocte = 0 Then Exit Sub

        TxbRutDocDeta.Tag = 1
        ' The RUT and check digit are filled from the chosen code, and focus returns to the RUT
        ' box.
        TxbRutDocDeta.Text = codigocte
        TxbDvDocDet.Text = dv(TxbRutDocDeta.Text)
        TxbRutDocDeta.Focus()
    End Sub

    Private Sub TxbNumDocDet_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxbNumDocDet.KeyPress
        ' Enter runs the filter. Any other key that is neither a digit nor a control key, such as
        ' Backspace, is rejected.
        If e.KeyChar = Chr(13) Then
            BtnFiltarDocDet.PerformClick()
            e.Handled = True
        ElseIf Not (Char.IsControl(e.KeyChar) Or Char.IsDigit(e.KeyChar)) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' tip arrives as a string, but the callers pass 1, 2 or 3, and Select Case compares it with
    ''' numbers. For example, Carga_Guias(2) gives "2", which matches Case 2 and sets the title
    ''' "Guías Pendientes". Tag records tip, so asking again for the same kind only refocuses the
    ''' tab, while a different kind reloads it.
    ''' </summary>
    Private Sub Carga_Guias(tip As String)

        ' AndAlso keeps Tag.ToString from running while the tab is hidden.
        If SuperTabItemGuias.Visible AndAlso SuperTabItemGuias.Tag.ToString = tip Then
            SuperTabControl1.SelectedTab = SuperTabItemGuias
        Else
            CmbTipoGUIA.SelectedIndex = 0
            DgvListaGuias.Tag = Nothing
            ' Users, branches and documents (50) load only the first time the tab is shown.
            ' Switching between guide kinds keeps those lists.
            If SuperTabItemGuias.Visible = False Then
                CargaUsuarios(2)
                CargaLocales(2)
                cargarDocumentos(50)
            End If

            CheckUltMesGuia.Checked = True
            dtpFecIniGuia.Value = Now
            dtpFecFinGuia.Value = Now
            TxtrutcteGuia.Text = Nothing
            TxtDigCteGuia.Text = Nothing
            CheckFechaGuia.Checked = False

            Select Case tip
                Case 1
                    SuperTabItemGuias.Text = "Guías Emitidas"
                Case 2
                    SuperTabItemGuias.Text = "Guías Pendientes"
                Case 3
                    SuperTabItemGuias.Text = "Guías Facturadas"
            End Select

            ' Tag is set before filtering so that a later call with the same tip finds a match at
            ' the top of this method.
            SuperTabItemGuias.Tag = tip

            Filtrar_Guias()
        End If
    End Sub

    Private Sub CargaFPagoFacturación()
        ' Same pattern as the other combos: a synthetic row with codpag 0 for "all", sorted by
        ' name together with the real payment terms.
        Dim tabla As String = " SELECT 0 as codpag , '(TODOS)' AS nompag"
        tabla &= " UNION"
        tabla &= " SELECT codpag,nompag FROM venCondicionPago ORDER BY nompag"
        Try
            Using cn = New SqlConnection(StrCon)
                cn.Open()
                Dim da = New SqlDataAdapter(tabla, cn)
                Dim dt = New DataTable("UniNegocios")
                da.Fill(dt)
                With CmbFormaPagoFacturacion
                    .DataSource = dt
                    .DisplayMember = "nompag"
                    .ValueMember = "codpag"
                End With
            End Using
        Catch ex As Exception
            Log(dirdellog, $"ERROR – ‘{"al cargar combo" & ex.Message}’", Name & " " & ex.StackTrace.ToString, True, MessageBoxIcon.Exclamation, "Alerta", False)
        End Try
    End Sub

    Private Sub BtnGuiasEmitidas_Click(sender As Object, e As EventArgs) Handles BtnGuiasEmitidas.Click
        Carga_Guias(1)
    End Sub

    Private Sub BtnGuiasPendientes_Click(sender As Object, e As EventArgs) Handles BtnGuiasPendientes.Click
        Carga_Guias(2)
    End Sub

    Private Sub BtnGuiasFacturadas_Click(sender As Object, e As EventArgs) Handles BtnGuiasFacturadas.Click
        Carga_Guias(3)
    End Sub

    Private Sub DgvListaCotizaciones_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvListaCotizaciones.CellDoubleClick
        Dim frmModificado As FrmCotizacion
        ' Double-clicking a header gives an index of -1, which is ignored.
        If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
            ' The folio cell is tested as a Boolean, so a zero folio opens nothing.
            If DgvListaCotizaciones.Rows(e.RowIndex).Cells("numdoc").Value Then
                folio = DgvListaCotizaciones.Rows(e.RowIndex).Cells("numdoc").Value

                Dim F As New Form
                ' An open quote window that shows the same folio is brought to the front, and the
                ' method exits instead of opening a second copy.
                For Each F In Application.OpenForms()
                    Dim NombreFORM As String = F.Name
                    If NombreFORM = FrmCotizacion.Name Then
                        If folio = DirectCast(F, FrmCotizacion).txtNuminv.Text Then
                            F.Show()
                            F.WindowState = FormWindowState.Normal
                            F.Activate()
                            Exit Sub
                        End If
                    End If
                Next
                ' The new form gets no arguments. The folio and abrirdoc values it needs are left
                ' in the shared fields set just above.
                frmModificado = New FrmCotizacion()
                abrirdoc = True
                frmModificado.Show()
                frmModificado.WindowState = FormWindowState.Normal
            End If
        End If
    End Sub

    Public Sub abrirDocumento(coddoc As String, grudoc As String, folio As String)
        ' grudoc 10 maps to group 1, and any other value maps to 2. For example, "10" gives 1 and
        ' "20" gives 2.
        Dim TipoDoc As Integer = IIf(grudoc = 10, 1, 2)
        Dim DocumentosId(4) As String
        codigodoc = coddoc
        ' This instance is created only so its Name can be compared with the open forms. It is
        ' replaced either by a matching open form or by a fresh one before Show.
        Dim FrmModificado As New FrmDocumentos()
        For Each F As Form In Application.OpenForms()
            Dim NombreFORM As String = F.Name
            If NombreFORM = FrmModificado.Name Then
                FrmModificado = DirectCast(F, FrmDocumentos)
                ' An open FrmDocumentos is expected to carry a string array in Tag: 0 is the
                ' group, 1 the document code, 2 the folio.
                DocumentosId = FrmModificado.Tag
                If DocumentosId(0) = TipoDoc Then
                    ' A window is reused only when the group, the selected document code and the
                    ' folio on screen all match. Because this uses And rather than AndAlso, both
                    ' comparisons are always evaluated.
                    If FrmModificado.Cmb_TipoDocto.SelectedValue = coddoc And FrmModificado.txtNuminv.Text = folio Then
                        F.Show()
                        F.Activate()
                        F.WindowState = FormWindowState.Normal
                        Exit Sub
                    End If
                End If
            End If
        Next

        ' ReDim(4) creates a fresh array of five elements. Slots 3 and 4 stay empty for this
        ' document type.
        ReDim DocumentosId(4)
        DocumentosId(0) = IIf(grudoc = 10, 1, 2)   'grupo
        DocumentosId(1) = coddoc
        DocumentosId(2) = folio
        abrirdoc = True
        FrmModificado = New FrmDocumentos
        FrmModificado.grupodocto = grudoc
        FrmModificado.Tag = DocumentosId
        FrmModificado.Show()
        FrmModificado.Activate()
        FrmModificado.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' When np is True, matching ignores codsii and compares only the NotaVenta flag and the folio.
    ''' Otherwise the selected boleta type must equal codsii. In both cases slot 0 of the Tag must
    ''' match the group.
    ''' </summary>
    Public Sub abrirBoleta(codsii As String, grudoc As String, folio As String, Optional flgimp As String = "", Optional np As Boolean = False, Optional coddocNP As Integer = 2)
        Dim TipoDoc As Integer = IIf(grudoc = 10, 1, 2)
        Dim ColIngresoBoleta(4) As String
        boletaImprimida = False
        Dim FrmModificado As New FrmIngresoBoleta
        If np Then
            For Each F As Form In Application.OpenForms()
                ' Forms without a Tag are skipped, so reading the array index never happens on
                ' Nothing.
                If Not IsNothing(F.Tag) Then
                    If F.Name = FrmModificado.Name Then
                        FrmModificado = DirectCast(F, FrmIngresoBoleta)
                        ColIngresoBoleta = FrmModificado.Tag
                        If ColIngresoBoleta(0) = TipoDoc Then
                            If FrmModificado.NotaVenta = True Then
                                If FrmModificado.txtNuminv.Text = folio Then
                                    F.Show()
                                    F.Activate()
                                    F.WindowState = FormWindowState.Normal
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        Else
            For Each F As Form In Application.OpenForms()
                If Not IsNothing(F.Tag) Then
                    If F.Name = FrmModificado.Name Then
                        FrmModificado = DirectCast(F, FrmIngresoBoleta)
                        ColIngresoBoleta = FrmModificado.Tag
                        If ColIngresoBoleta(0) = TipoDoc Then
                            If FrmModificado.CmbTipoBoleta.SelectedValue = codsii And FrmModificado.txtNuminv.Text = folio Then
                                F.Show()
                                F.Activate()
                                F.WindowState = FormWindowState.Normal
                                Exit Sub
                            End If
                        End If
                    End If
                End If
            Next
        End If
        ReDim ColIngresoBoleta(4)
        ' A sales note always stores group 2 and the caller's coddocNP code. For example,
        ' DgvListaPedidos calls abrirBoleta(2, 2, folio, , True, 2), which gives the Tag {2, 2,
        ' folio, True}.
        If np = True Then
            ColIngresoBoleta(0) = 2     'tipo documento
            ColIngresoBoleta(1) = coddocNP  'boleta nota de venta
        Else
            ColIngresoBoleta(0) = IIf(grudoc = 10, 1, 2)    'grupo
            ColIngresoBoleta(1) = codsii
        End If
        ColIngresoBoleta(2) = folio
        ' Slot 3 always holds True, stored as the string "True" because the array is of type
        ' String.
        ColIngresoBoleta(3) = True
        abrirdoc = True   'True si se va modificar
        ' "S" marks the boleta as printed. Any value other than "S", including the default "",
        ' leaves it False from the reset at the top of the method.
        Select Case flgimp
            Case "S"
                boletaImprimida = True
            Case "N"
                boletaImprimida = False
        End Select
        FrmModificado = New FrmIngresoBoleta
        FrmModificado.NotaVenta = np
        FrmModificado.Tag = ColIngresoBoleta
        FrmModificado.Show()
        FrmModificado.Activate()
        FrmModificado.WindowState = FormWindowState.Normal
    End Sub

    Private Sub DgvListaPedidos_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvListaPedidos.CellDoubleClick
        Dim frmModificado As FrmNotaPedido
        If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
            ' A DBNull origin is replaced by 0 in the grid cell itself, so the numeric comparison
            ' below cannot fail. Origin 0 opens the order form, and any other origin opens the
            ' boleta window as a sales note.
            If IsDBNull(DgvListaPedidos.Rows(e.RowIndex).Cells("origen").Value) Then
                DgvListaPedidos.Rows(e.RowIndex).Cells("origen").Value = 0
            End If
            If DgvListaPedidos.Rows(e.RowIndex).Cells("origen").Value = 0 Then
                ' As in the quotes grid, a zero folio opens nothing.
                If DgvListaPedidos.Rows(e.RowIndex).Cells("numdoc").Value Then
                    folio = DgvListaPedidos.Rows(e.RowIndex).Cells("numdoc").Value
                    Dim F As New Form
                    For Each F In Application.OpenForms()
                        Dim NombreFORM As String = F.Name
                        If NombreFORM = FrmNotaPedido.Name Then
                            If folio = DirectCast(F, FrmNotaPedido).txtNuminv.Text Then
                                F.Show()
                                F.WindowState = FormWindowState.Normal
                                F.Activate()
                                Exit Sub
                            End If
                        End If
                    Next
                    frmModificado = New FrmNotaPedido()
                    abrirdoc = True
                    frmModificado.Show()
                    frmModificado.WindowState = FormWindowState.Normal
                End If
            Else
                folio = (DgvListaPedidos.Rows(e.RowIndex).Cells("numdoc").Value)
                ' grudoc 2 is not 10, so TipoDoc is 2, which matches the group 2 that np stores in
                ' slot 0 when the window is first created.
                abrirBoleta(2, 2, folio, , True, 2)
            End If
        End If
    End Sub

    Private Sub DgvListaCotiPVT_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvListaCotiPVT.CellDoubleClick
        Dim frmModificado As FrmCotizacion
        If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
            If IsDBNull(DgvListaCotiPVT.Rows(e.RowIndex).Cells("origen").Value) Then
                DgvListaCotiPVT.Rows(e.RowIndex).Cells("origen").Value = 0
            End If
            If DgvListaCotiPVT.Rows(e.RowIndex).Cells("origen").Value = 0 Then
                ' Origin 0 rows reuse or open FrmCotizacion, using the same folio search as the
                ' quotes grid.
                If DgvListaCotiPVT.Rows(e.RowIndex).Cells("numdoc").Value Then
                    folio = DgvListaCotiPVT.Rows(e.RowIndex).Cells("numdoc").Value
                    Dim F As New Form
                    For Each F In Application.OpenForms()
                        Dim NombreFORM As String = F.Name
                        If NombreFORM = FrmCotizacion.Name Then
                            If folio = DirectCast(F, FrmCotizacion).txtNuminv.Text Then
                                F.Show()
                                F.WindowState = FormWindowState.Normal
                                F.Activate()
                                Exit Sub
                            End If
                        End If
                    Next
                    frmModificado = New FrmCotizacion()
                    abrirdoc = True
                    frmModificado.Show()
                    frmModificado.WindowState = FormWindowState.Normal
                End If
            Else
                folio = (DgvListaCotiPVT.Rows(e.RowIndex).Cells("numdoc").Value)
                ' This call stores Tag {2, 1, folio, True} through coddocNP 1. Because grudoc 1 is
                ' not 10, TipoDoc is 2, matching slot 0 on a later double-click.
                abrirBoleta(1, 1, folio, , True, 1)
            End If
        End If
    End Sub
End Class
