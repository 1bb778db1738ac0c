' Shows a lookup list of up to 200 sales document headers for the current document group and code,
' lets the user narrow it by typing, and returns the chosen document number through the shared
' variables numerodoc and numerodoc2. On load, the user's level and profile are read, then FILTRAR
' builds and runs the query, binds the grid and calls FormatGrid to style it. Typing a printable
' key in one of the first three columns opens the search panel, and Enter there re-runs FILTRAR
' against that column. Double-click, Enter or Escape on the grid stores the current row's number
' and closes the form.
Imports DevComponents.DotNetBar
Imports System.Data.SqlClient

Public Class ayuDocumentos
    ''' <summary>
    ''' Index of the grid column last used for searching (0 number, 1 rut, 2 name). FILTRAR reads it
    ''' to choose the LIKE filter and to place the cursor after loading.
    ''' </summary>
    Private colum As String
    ''' <summary>
    ''' User level from Leer_Nivel. In FILTRAR, 2 and 3 restrict which documents are returned, and
    ''' any other value adds no login filter.
    ''' </summary>
    Private nivel As Integer = 0
    ''' <summary>
    ''' Profile code used in the level-2 subquery to include documents of users with child profiles.
    ''' </summary>
    Private per As Integer = 0
    Private unUsuario As New Usuarios(StrCon)
#Region "FORMATO GRILLA"
    Private Sub FormatGrid()
        Try
            Me.dgvAyuda.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            Me.dgvAyuda.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize

            Me.dgvAyuda.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            Me.dgvAyuda.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCells
            'FORMATO
            With Me.dgvAyuda
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToOrderColumns = True
                .AllowUserToResizeRows = False
                .AlternatingRowsDefaultCellStyle.BackColor = Color.Beige
                .BackColor = Color.White
                .BackgroundColor = Color.Lavender
                .BorderStyle = BorderStyle.None
                .DisplayedRowCount(True)
                .Dock = DockStyle.Fill
                .Font = New Font("Tahoma", 8)
                .MultiSelect = False
                .ReadOnly = True
                .RowHeadersVisible = False
                .RowsDefaultCellStyle.BackColor = Color.LightSteelBlue
                .SelectionMode = DataGridViewSelectionMode.CellSelect
                .ShowEditingIcon = False
            End With
            ' Columns are fetched by name, so these must match the aliases in FILTRAR's SELECT. A
            ' missing name throws, and the empty Catch then skips all remaining formatting,
            ' including the red marking.
            With Me.dgvAyuda.Columns("numinv")
                .Width = 60
                .HeaderText = "Número Documento"
            End With
            With Me.dgvAyuda.Columns("fecdoc")
                .Width = 70
                .HeaderText = "Fecha Documento"
            End With
            With Me.dgvAyuda.Columns("fecmod")
                .Width = 70
                .HeaderText = "Última Modificación"
                .DefaultCellStyle.Format = "d"
            End With
            With Me.dgvAyuda.Columns("rutcte")
                .Width = 70
                .HeaderText = "Rut Cliente"
            End With
            With Me.dgvAyuda.Columns("nomcte")
                .Width = 200
                .HeaderText = "Nombre Cliente"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With
            With Me.dgvAyuda.Columns("total")
                .Width = 70
                .HeaderText = "Total"
                .ReadOnly = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "N0"
            End With
            With Me.dgvAyuda.Columns("flgimp")
                .Width = 50
                .HeaderText = "Impreso"
                .ReadOnly = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End With
            ' estado is hidden but is still read by the loop below.
            With Me.dgvAyuda.Columns("estado")
                .Visible = False
            End With

            ' Recorre filas de la grid y Comprueba si un documento está anulado, le cambia el color de la letra
            For Each r As DataGridViewRow In dgvAyuda.Rows
                If Not IsDBNull(r.Cells("estado").Value) Then
                    ' A document with estado 9 is shown in red. Null states are skipped because
                    ' comparing DBNull to 9 would throw.
                    If r.Cells("estado").Value = 9 Then
                        r.DefaultCellStyle.ForeColor = Color.Red
                    End If
                End If
            Next
        Catch ex As Exception
        End Try

    End Sub
#End Region

    Private Sub ayuDoctos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Level and profile must be loaded before FILTRAR, because both shape its WHERE clause.
        unUsuario.login = login_id
        unUsuario.Leer_Nivel()
        nivel = unUsuario.nivel
        per = unUsuario.perfil
        ' The caption comes from Tag, which the caller sets and FormClosing clears.
        Me.Text = "LISTADO " & Me.Tag
        txtBuscar.Clear()
        FILTRAR()

    End Sub

    Private Sub dgvAyuda_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dgvAyuda.KeyPress
        Dim SELECT_ROW As DataGridViewRow = Me.dgvAyuda.CurrentRow
        ' On an empty grid there is no current cell, so the last searched column is kept.
        If Me.dgvAyuda.CurrentCell IsNot Nothing Then colum = Me.dgvAyuda.CurrentCell.ColumnIndex
        Select Case colum
            ' Only the number, rut and name columns start a search.
            Case 0 To 2
                Select Case e.KeyChar
                    ' Any printable ASCII key opens the search panel seeded with that key. The
                    ' caret goes after it so further typing appends.
                    Case Chr(32) To Chr(126)
                        Pn_Buscar.Visible = True
                        Me.txtBuscar.Text = e.KeyChar
                        Me.txtBuscar.Focus()
                        Me.txtBuscar.SelectionStart = 1
                End Select
        End Select
    End Sub

#Region "FILTRAR"
    Private Sub dgvAyuda_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvAyuda.CellDoubleClick
        ' A header double-click gives RowIndex -1 and selects nothing.
        If e.RowIndex < 0 OrElse Me.dgvAyuda.CurrentRow Is Nothing Then Exit Sub
        Dim r As DataGridViewRow = Me.dgvAyuda.Rows(Me.dgvAyuda.CurrentRow.Index)
        ' Cell 0 is numinv, the first column of the SELECT.
        numerodoc = r.Cells(0).Value
        numerodoc2 = r.Cells(0).Value
        Me.Close()
    End Sub
    Public Sub FILTRAR()
        Dim cls As New ClsConexión
        Dim sSQL As String
        Dim SQLconex As New SqlConnection(StrCon)
        sSQL = ""
        Try
            ' The grid is unbound first, so a failed query leaves it empty instead of showing
            ' stale rows.
            Me.dgvAyuda.DataSource = Nothing
            SQLconex.Open()

            sSQL = " SELECT  TOP(200)  venEncabezado.numinv,"
            ' Displays the rut as number-dash-check digit, for example 12345678 and 9 become
            ' 12345678-9.
            sSQL += " convert(varchar,conCtacte.rutcte) + '-' + convert(varchar,conCtacte.digcte) as rutcte , "
            sSQL += " conCtacte.nomcte,"
            sSQL += " venEncabezado.fecdoc,"
            sSQL += " venEncabezado.fecmod,"
            sSQL += " venEncabezado.total,"
            sSQL += " venEncabezado.flgimp,"
            sSQL += " venEncabezado.estado"
            sSQL = sSQL + " FROM      conCtacte INNER JOIN"
            sSQL = sSQL + " venEncabezado ON conCtacte.rutcte = venEncabezado.rutcte"
            sSQL = sSQL & " WHERE venEncabezado.grudoc = @grupodoc"
            sSQL = sSQL & " AND  venEncabezado.coddoc = @codigodoc"

            ' Level 2 sees its own documents plus those of users whose profile is a child of per.
            ' Level 3 sees only its own.
            Select Case nivel
                Case 2
                    sSQL = sSQL & " AND  (venEncabezado.loging = @login"
                    sSQL = sSQL + " OR  venEncabezado.loging  IN (Select U.login"
                    sSQL = sSQL + " FROM            venPerfilesHijos AS P INNER JOIN"
                    sSQL = sSQL + "                       PELDAREX.dbo.Usuarios AS U ON P.CodperHijo = U.perfilVen"
                    ' per is concatenated as a number, for example per 5 gives "WHERE P.CodigoPer
                    ' =5".
                    sSQL = sSQL + " WHERE P.CodigoPer =" & per
                    sSQL = sSQL + " ))"
                Case 3
                    sSQL = sSQL & " AND  venEncabezado.loging = @login"
            End Select
            Select Case colum
                Case 0
                    sSQL = sSQL & " AND VenEncabezado.numinv like '%' + @buscar + '%'"
                Case 1
                    ' The rut search matches the header's rutcte column, not the dashed text shown
                    ' in the grid.
                    sSQL = sSQL & " AND VenEncabezado.rutcte like '%' + @buscar + '%'"
                Case 2
                    sSQL = sSQL & " AND conCtacte.nomcte like '%' + @buscar + '%'"
                Case Else
            End Select
            ' Newest first, so TOP(200) keeps the most recent documents.
            sSQL = sSQL & " Order by fecdoc desc"

            Dim conta As New SqlDataAdapter(sSQL, SQLconex)
            conta.SelectCommand.Parameters.AddWithValue("@grupodoc", grupodoc)
            conta.SelectCommand.Parameters.AddWithValue("@codigodoc", codigodoc)
            conta.SelectCommand.Parameters.AddWithValue("@login", CStr(login_id))
            ' The search text is trimmed. An empty box gives '%%', which matches every row.
            conta.SelectCommand.Parameters.AddWithValue("@buscar", txtBuscar.Text.Trim)
            Dim data As New DataSet
            conta.Fill(data)
            Me.dgvAyuda.DataSource = data.Tables(0)
            FormatGrid()
            SQLconex.Close()
            Pn_Buscar.Visible = False
            Me.dgvAyuda.Focus()
            ' With no rows there is no cell to select, so cursor placement is skipped.
            If dgvAyuda.RowCount < 1 Then Exit Sub
            ' Puts the cursor on the first row in the searched column, so the next keystroke
            ' searches the same column again.
            Select Case colum
                Case Is = 0
                    Me.dgvAyuda.CurrentCell = Me.dgvAyuda.Rows(0).Cells("numinv")
                Case Is = 1
                    Me.dgvAyuda.CurrentCell = Me.dgvAyuda.Rows(0).Cells("rutcte")
                Case Is = 2
                    Me.dgvAyuda.CurrentCell = Me.dgvAyuda.Rows(0).Cells("nomcte")
                Case Else
                    Exit Sub
            End Select
        Catch ex As Exception
            ' Any query or binding error is logged and the grid stays unbound.
            Log(dirdellog, String.Format("ERROR – ‘{0}’", "Error al Cargar Datos ", Me.Name), ex.StackTrace, True, MessageBoxIcon.Exclamation, "Error Conexión ", False)
        Finally
            SQLconex.Dispose()
        End Try

    End Sub
#End Region
    Private Sub txtBuscar_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBuscar.KeyPress
        ' Enter runs the search with the typed text and hides the panel.
        If e.KeyChar = Chr(13) Then
            FILTRAR()
            Pn_Buscar.Visible = False
        End If
    End Sub

    Private Sub dgvAyuda_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvAyuda.KeyDown
        ' Both Enter and Escape take the current row's number before closing.
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Escape Then
            Try
                Dim r As DataGridViewRow = Me.dgvAyuda.Rows(Me.dgvAyuda.CurrentRow.Index)
                numerodoc = r.Cells(0).Value
                numerodoc2 = r.Cells(0).Value
            Catch ex As Exception
                numerodoc = 0
                numerodoc2 = 0
            End Try
            Me.Close()
        End If
    End Sub

    Private Sub ayuDoctos2_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Clears the caption source so the next opening starts without a leftover Tag.
        Me.Tag = ""
    End Sub

    Private Sub dgvAyuda_Sorted(sender As Object, e As EventArgs) Handles dgvAyuda.Sorted
        ' Sorting rebuilds the bound rows, which loses the per-row red colour, so formatting is
        ' reapplied.
        FormatGrid()
    End Sub
End Class
