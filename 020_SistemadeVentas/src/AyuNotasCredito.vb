''' <summary>
''' Dialog that lists a client's available credit notes and lets the user pick one, by grid
''' selection or by typing a folio. The caller sets RutCliente, MontoDocumento and NombreCliente
''' before showing it. On load the stored procedure fills dtNC for that client. The grid is bound to
''' dtNC or to a filtered copy of it. Every path to a selection goes through ValidarYSeleccionar,
''' which re-reads the note from the database. Only when that check passes are NCSeleccionada and
''' the NC values set and the form closed, so the caller reads them after the dialog ends.
''' </summary>
Public Class AyuNotasCredito

    Public Property RutCliente As Long
    Public Property MontoDocumento As Decimal
    Public Property NombreCliente As String

    Public Property NCSeleccionada As Boolean
    Public Property NCTipDoc As Integer
    Public Property NCNumDoc As Long
    Public Property NCMonto As Decimal
    Public Property NCFecha As String

    Private dtNC As DataTable

#Region "Constructor"
    ''' <summary>
    ''' Runs CargarNC before focusing the folio box, so dtNC exists before any search can be typed.
    ''' </summary>
    Private Sub AyuNotasCredito_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblValCliente.Text = If(NombreCliente, "")
        lblValMonto.Text = Format(MontoDocumento, "N0")
        CargarNC()
        txtFolioFiltro.Focus()
    End Sub
#End Region

#Region "Métodos"
    ''' <summary>
    ''' Replaces dtNC with a fresh query result and rebinds the grid, which also drops any filtered
    ''' view left by BuscarPorFolio. On failure the error is logged and dtNC keeps its previous
    ''' value, or stays Nothing on first load.
    ''' </summary>
    Private Sub CargarNC()
        Try
            ' The Using block disposes the connection even if Fill throws. The filled DataTable
            ' stays usable after the connection is gone.
            Using mcn As New SqlClient.SqlConnection(StrCon)
            mcn.Open()
            Dim mcm As New SqlClient.SqlCommand("sp_pvtBuscarNCDisponibles", mcn)
            mcm.CommandType = CommandType.StoredProcedure
            mcm.Parameters.AddWithValue("@rut", RutCliente)
            Dim mda As New SqlClient.SqlDataAdapter(mcm)
            dtNC = New DataTable
            mda.Fill(dtNC)
            mcn.Close()
            End Using

            dgvNC.DataSource = dtNC
            FormatGrid()

        Catch ex As Exception
            Log(dirdellog, $"ERROR {"Error al cargar NC " & Name}", ex.StackTrace, True, MessageBoxIcon.Exclamation, "Error", False)
        End Try
    End Sub

    ''' <summary>
    ''' Runs after every rebind, because setting DataSource regenerates the columns and loses their
    ''' layout.
    ''' </summary>
    Private Sub FormatGrid()
        Try
            With dgvNC
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToResizeRows = False
                .AlternatingRowsDefaultCellStyle.BackColor = Color.Beige
                .BackgroundColor = Color.White
                .BorderStyle = BorderStyle.None
                .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
                .Dock = DockStyle.Fill
                .Font = New Font("Tahoma", 8)
                .MultiSelect = False
                .ReadOnly = True
                .RowHeadersVisible = False
                .RowsDefaultCellStyle.BackColor = Color.LightSteelBlue
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .ShowEditingIcon = False
            End With

            ' Hides every column first, so only the four known columns show, and only those the
            ' result actually contains.
            For Each column As DataGridViewColumn In dgvNC.Columns
                column.Visible = False
            Next

            If dtNC.Columns.Contains("numinv") Then
                dgvNC.Columns("numinv").Visible = True
                dgvNC.Columns("numinv").HeaderText = "Folio"
                dgvNC.Columns("numinv").Width = 120
                dgvNC.Columns("numinv").DefaultCellStyle.Format = "N0"
            End If

            If dtNC.Columns.Contains("fecdoc") Then
                dgvNC.Columns("fecdoc").Visible = True
                dgvNC.Columns("fecdoc").HeaderText = "Fecha"
                dgvNC.Columns("fecdoc").Width = 120
                dgvNC.Columns("fecdoc").DefaultCellStyle.Format = "dd/MM/yyyy"
            End If

            If dtNC.Columns.Contains("total") Then
                dgvNC.Columns("total").Visible = True
                dgvNC.Columns("total").HeaderText = "Monto"
                dgvNC.Columns("total").Width = 120
                dgvNC.Columns("total").DefaultCellStyle.Format = "N0"
                dgvNC.Columns("total").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dgvNC.Columns("total").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End If

            If dtNC.Columns.Contains("estado") Then
                dgvNC.Columns("estado").Visible = True
                dgvNC.Columns("estado").HeaderText = "Estado"
                dgvNC.Columns("estado").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End If

        Catch ex As Exception
            Log(dirdellog, $"ERROR {"Error al formatear grilla NC " & Name}", ex.StackTrace, True, MessageBoxIcon.Exclamation, "Error", False)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the folio from the current row's numinv cell, even though the column is hidden.
    ''' </summary>
    Private Sub ConfirmarSeleccion()
        If dgvNC.CurrentRow Is Nothing Then
            Alerta_Msgbox("Seleccione una Nota de Crédito de la lista.", "Alerta")
            Exit Sub
        End If

        Dim folio = CLng(dgvNC.CurrentRow.Cells("numinv").Value)
        ValidarYSeleccionar(folio)
    End Sub

    ''' <summary>
    ''' Validates against the database rather than the grid, so a stale or hand-typed folio is still
    ''' checked. The document type is fixed at 61 both for the lookup and in the returned NCTipDoc.
    ''' </summary>
    Private Function ValidarYSeleccionar(folio As Long) As Boolean
        If folio <= 0 Then
            Alerta_Msgbox("Seleccione una Nota de Crédito de la lista.", "Alerta")
            Return False
        End If

        Dim nc As New ClsNotaCreditoPago(StrCon)
        nc.nc_tipdoc = 61
        nc.nc_numdoc = folio

        ' A note of another client is not found for this one.
        If Not nc.Leer() OrElse nc.nc_rut <> RutCliente Then
            Alerta_Msgbox("Nota de Crédito no encontrada.", "Alerta")
            Return False
        End If

        ' A note that exists and belongs to the client is still rejected once it is marked as
        ' used.
        If nc.utilizada Then
            Alerta_Msgbox("La Nota de Crédito ya fue utilizada.", "Alerta")
            Return False
        End If

        ' The outputs are assigned only after all checks pass. A failed attempt leaves the earlier
        ' values untouched.
        NCTipDoc = 61
        NCNumDoc = nc.nc_numdoc
        NCMonto = nc.nc_monto
        NCFecha = nc.nc_fecdoc
        NCSeleccionada = True

        MessageBox.Show($"Has seleccionado la nota de crédito {NCNumDoc} Monto ${Format(NCMonto, "N0")}", "Nota de Crédito seleccionada", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Close()
        Return True
    End Function

    ''' <summary>
    ''' Folio 0 or less clears the search by reloading the full list. If the initial load failed,
    ''' dtNC is Nothing and the search does nothing.
    ''' </summary>
    Private Sub BuscarPorFolio()
        Dim folio = CLng(txtFolioFiltro.Value)
        If folio <= 0 Then
            CargarNC()
            Exit Sub
        End If

        If dtNC Is Nothing Then Exit Sub

        Dim rows = dtNC.Select("numinv = " & folio)
        ' One match restores the full table if a filtered copy is bound, then moves to and
        ' validates that row. Several matches show only those rows for the user to choose. No
        ' match still validates directly, so a note absent from the list can be accepted if the
        ' database lookup succeeds.
        If rows.Length = 1 Then
            If dgvNC.DataSource IsNot dtNC Then
                dgvNC.DataSource = dtNC
                FormatGrid()
            End If
            ' Finds the grid row by comparing the underlying DataRow by reference, which works
            ' because the grid is bound to dtNC itself here.
            Dim idx = dgvNC.Rows.Cast(Of DataGridViewRow)().ToList().FindIndex(Function(gr) TryCast(gr.DataBoundItem, DataRowView)?.Row Is rows(0))
            If idx >= 0 AndAlso idx < dgvNC.Rows.Count Then
                ' CurrentCell must be a visible cell, so the first visible column is used, as
                ' every column starts hidden.
                Dim col = dgvNC.Columns.Cast(Of DataGridViewColumn)().FirstOrDefault(Function(c) c.Visible)
                If col IsNot Nothing Then dgvNC.CurrentCell = dgvNC.Rows(idx).Cells(col.Index)
                ValidarYSeleccionar(folio)
            End If
        ElseIf rows.Length > 1 Then
            ' Clone copies only the schema and ImportRow copies the matches. dtNC itself keeps the
            ' full list for later searches.
            Dim filtrado = dtNC.Clone()
            For Each r In rows
                filtrado.ImportRow(r)
            Next
            dgvNC.DataSource = filtrado
            FormatGrid()
        Else
            ValidarYSeleccionar(folio)
        End If
    End Sub
#End Region

#Region "Eventos"
    Private Sub btnSeleccionar_Click(sender As Object, e As EventArgs) Handles btnSeleccionar.Click
        ConfirmarSeleccion()
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        ' Clears the flag so the caller sees no selection. The other NC properties are not reset.
        NCSeleccionada = False
        Close()
    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        BuscarPorFolio()
    End Sub

    Private Sub txtFolioFiltro_KeyDown(sender As Object, e As KeyEventArgs) Handles txtFolioFiltro.KeyDown
        If e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.F4 Then
            BuscarPorFolio()
            ' Marks the key as handled so Enter or F4 gets no further default handling after the
            ' search.
            e.Handled = True
        End If
    End Sub

    Private Sub dgvNC_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvNC.CellDoubleClick
        ' A row index of -1 means the header was double-clicked, which is not a selection.
        If e.RowIndex < 0 Then Exit Sub
        ConfirmarSeleccion()
    End Sub

    Private Sub AyuNotasCredito_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Escape behaves like Cancel, clearing the flag before closing.
            NCSeleccionada = False
            Close()
        End If
    End Sub
#End Region

End Class
