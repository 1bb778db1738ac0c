''' <summary>
''' Shows a lookup grid of the document numbers linked to one reference and returns the chosen
''' number to the caller. On load it reads cotReferencias, filtered by the shared codigodoc and
''' numerodoc1, into dgvAyuda. Typing a printable key in one of the first three columns opens a
''' search panel, and Enter there runs FILTRAR. FILTRAR replaces the grid with venEncabezado rows
''' joined to conCtacte. A double-click, Enter or Escape writes the first cell of the current row
''' into numerodoc and numerodoc2 and closes the form. The colum field carries the last active
''' column index from the grid's KeyPress to FILTRAR.
''' </summary>
Public Class ayuNP_Ref
    ''' <summary>
    ''' The column index is kept as text. CInt and the numeric Select Case convert it back, and a
    ''' field still unset reads as column 0.
    ''' </summary>
    Private colum As String ' Esta veriable nos sirve para determinar la columna en cual esta posicionado
    Private Sub FormatGrid()
        ' If a step here throws, the Catch swallows it, so later steps are skipped and no error is
        ' reported.
        Try
            Me.dgvAyuda.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            ' This second assignment replaces the first, so header heights end up auto-sized.
            Me.dgvAyuda.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
            Me.dgvAyuda.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            Me.dgvAyuda.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCells
            With (Me.dgvAyuda)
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
                .Font = New Font("Tahoma", 8.0!)
                .MultiSelect = False
                .ReadOnly = True
                .RowHeadersVisible = False
                .RowsDefaultCellStyle.BackColor = Color.LightSteelBlue
                .SelectionMode = DataGridViewSelectionMode.CellSelect
                .ShowEditingIcon = False
            End With
            ' After FILTRAR rebinds the grid there is no Num_NP column, so this lookup throws. The
            ' Catch absorbs it, and the style settings above stay applied.
            With (Me.dgvAyuda.Columns("Num_NP"))
                .Width = 74
                .HeaderText = "Número Documento"
            End With
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The query result depends on codigodoc and numerodoc1 being set before the form is shown.
    ''' </summary>
    Private Sub ayuDoctos_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim conn As New ClsConexión
        conn.BDD_("ventas")

        Dim cadenasql As String
        Dim cn As New SqlClient.SqlConnection(StrCon)
        Try
            cn.Open()
            cadenasql = cadenasql & " SELECT Num_Np"
            cadenasql = cadenasql & " FROM cotReferencias "
            cadenasql = cadenasql & " WHERE     Tip_ref =  @tipref"
            cadenasql = cadenasql & " AND    Num_Ref =  @numref"
            ' Grouping on Num_ref and Num_Np returns each linked document number once, even if it
            ' has several reference rows.
            cadenasql = cadenasql & " GROUP BY Num_ref, Num_Np"

            Dim da As New SqlClient.SqlDataAdapter(cadenasql, cn)
            da.SelectCommand.Parameters.AddWithValue("@tipref", codigodoc)
            da.SelectCommand.Parameters.AddWithValue("@numref", numerodoc1)
            Dim ds As New DataSet
            da.Fill(ds)
            Me.dgvAyuda.DataSource = ds.Tables(0)
            FormatGrid()
            cn.Close()
            cn.Dispose()
        Catch ex As Exception
            ' The connection is disposed here because the Close and Dispose in the Try block are
            ' skipped once an exception is thrown.
            cn.Dispose()
            Log(dirdellog, String.Format("ERROR – ‘{0}’", "Error al Cargar Datos ", Me.Name), ex.StackTrace, True, MessageBoxIcon.Exclamation, "Error Conexión ", False)
        End Try

    End Sub

    Private Sub dgvAyuda_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dgvAyuda.KeyPress
        Dim fila As DataGridViewRow = dgvAyuda.CurrentRow
        ' When no cell is current, the last remembered column is used instead.
        Dim columna As Integer = If(dgvAyuda.CurrentCell Is Nothing, CInt(colum), dgvAyuda.CurrentCell.ColumnIndex)
        colum = columna

        Select Case colum
            Case 0 To 2
                Select Case e.KeyChar
                    ' Only printable ASCII, from space through tilde, starts a search. Control
                    ' keys such as Enter and Escape fall through to KeyDown.
                    Case " "c To "~"c
                        Me.Pn_Buscar.Visible = True
                        ' The typed key becomes the first search character, and SelectionStart = 1
                        ' puts the caret after it so typing continues.
                        Me.txtBuscar.Text = e.KeyChar
                        Me.txtBuscar.Focus()
                        Me.txtBuscar.SelectionStart = 1
                End Select
            Case Else
        End Select

    End Sub

    Private Sub dgvAyuda_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvAyuda.CellDoubleClick
        ' Without a current row the form closes and leaves numerodoc and numerodoc2 unchanged.
        If IsNothing(dgvAyuda.CurrentRow) Then
            Me.Close()
            Exit Sub
        End If
        Dim fila As DataGridViewRow = dgvAyuda.Rows(dgvAyuda.CurrentRow.Index)
        numerodoc = fila.Cells(0).Value
        numerodoc2 = fila.Cells(0).Value
        Me.Close()
    End Sub

    Public Sub FILTRAR()
        Dim conn As New ClsConexión
        conn.BDD_("ventas")


        Dim cn As New SqlClient.SqlConnection(StrCon)
        Dim cadenasql As String = ""
        Try
            cn.Open()
            cadenasql = " SELECT     venEncabezado.numinv,"
            cadenasql = cadenasql & " convert(varchar,conCtacte.rutcte) + '-' + convert(varchar,conCtacte.digcte) as rutcte , "
            cadenasql = cadenasql & " conCtacte.nomcte,"
            cadenasql = cadenasql & " venEncabezado.fecdoc,"
            cadenasql = cadenasql & " venEncabezado.fecmod,"
            cadenasql = cadenasql & " venEncabezado.total,"
            cadenasql = cadenasql & " venEncabezado.flgimp"
            cadenasql = cadenasql & " FROM      conCtacte INNER JOIN"
            cadenasql = cadenasql & " venEncabezado ON conCtacte.rutcte = venEncabezado.rutcte"
            cadenasql = cadenasql & " WHERE venEncabezado.grudoc = @grudoc"
            cadenasql = cadenasql & " AND  venEncabezado.coddoc = @coddoc"


            ' The remembered column picks the searched field. For example, colum "2" with the text
            ' "ma" adds nomcte LIKE '%ma%'. Any other column returns without querying, and the
            ' grid is left as it was.
            Select Case colum
                Case 0
                    cadenasql = cadenasql & " AND VenEncabezado.numinv like '%' + @buscar + '%'"
                Case 1
                    ' This filters on the raw venEncabezado.rutcte, not on the rut-digit text
                    ' shown in the rutcte column.
                    cadenasql = cadenasql & " AND VenEncabezado.rutcte like '%' + @buscar + '%'"
                Case 2
                    cadenasql = cadenasql & " AND conCtacte.nomcte like '%' + @buscar + '%'"
                Case Else
                    cn.Dispose()
                    Exit Sub
            End Select
            Dim da As New SqlClient.SqlDataAdapter(cadenasql, cn)
            da.SelectCommand.Parameters.AddWithValue("@grudoc", grupodoc)
            da.SelectCommand.Parameters.AddWithValue("@coddoc", codigodoc)
            da.SelectCommand.Parameters.AddWithValue("@buscar", Me.txtBuscar.Text.Trim)
            Dim ds As New DataSet
            da.Fill(ds)
            Me.dgvAyuda.DataSource = ds.Tables(0)
            FormatGrid()
            cn.Close()
            cn.Dispose()
            da.Dispose()
            ds.Dispose()
            Pn_Buscar.Visible = False
            Me.dgvAyuda.Focus()
            ' Moving the current cell to the searched column of the first row keeps colum pointing
            ' at that field for the next search.
            If Me.dgvAyuda.RowCount >= 1 Then
                Select Case colum
                    Case 0
                        Me.dgvAyuda.CurrentCell = dgvAyuda.Rows(0).Cells("numinv")
                    Case 1
                        Me.dgvAyuda.CurrentCell = dgvAyuda.Rows(0).Cells("rutcte")
                    Case 2
                        Me.dgvAyuda.CurrentCell = dgvAyuda.Rows(0).Cells("nomcte")
                    Case Else
                        Exit Sub
                End Select
            End If

        Catch ex As Exception
            cn.Dispose()
            Log(dirdellog, String.Format("ERROR – ‘{0}’", "Error al Cargar Datos ", Me.Name), ex.StackTrace, True, MessageBoxIcon.Exclamation, "Error Conexión ", False)
        End Try
    End Sub

    Private Sub txtBuscar_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBuscar.KeyPress
        If e.KeyChar = Chr(13) Then
            FILTRAR()
            ' The panel is hidden here as well because FILTRAR returns early for other columns
            ' without hiding it.
            Me.Pn_Buscar.Visible = False

        End If
    End Sub


    Private Sub dgvAyuda_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvAyuda.KeyDown

        ' Enter and Escape both return the current row's number. If there is no current row, the
        ' Catch sets both shared numbers to 0.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Escape Then
            Try
                Dim fila As DataGridViewRow = dgvAyuda.Rows(dgvAyuda.CurrentRow.Index)
                numerodoc = fila.Cells(0).Value
                numerodoc2 = fila.Cells(0).Value
            Catch ex As Exception
                numerodoc = 0
                numerodoc2 = 0
            End Try
            Me.Close()
        End If
    End Sub

    Private Sub ayuDoctos2_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Tag is cleared on every close, whatever way the form was closed.
        Me.Tag = ""
    End Sub

    Private Sub dgvAyuda_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvAyuda.CellContentClick

    End Sub

End Class
