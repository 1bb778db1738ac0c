' Lists the product families from InvFamilia in a lookup grid and returns the chosen code and name
' through codigofam and nomfam before the form closes. Load fills and styles the grid. A printable
' key opens the search panel on the current column. Enter in the panel runs FILTRAR, which queries
' the table again with a LIKE condition on codfam or nomfam, chosen by colum.
Imports Sistema_de_Ventas.ClsConexión
Public Class ayuFamilias
    ''' <summary>
    ''' Column index of the key that opened the search, stored as text ("0" or "1") and read by
    ''' FILTRAR.
    ''' </summary>
    Dim colum As String

    ''' <summary>
    ''' Expects the columns codfam and nomfam from the query; nomfam is set to Fill, so it takes the
    ''' width left over after codfam.
    ''' </summary>
    Private Sub FormatGrid()
        With dgvAyuda
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToOrderColumns = True
            .AllowUserToResizeRows = False
            .AlternatingRowsDefaultCellStyle.BackColor = Color.Beige
            .BackColor = Color.White
            .BackgroundColor = Color.Lavender
            .BorderStyle = BorderStyle.None
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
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

        With dgvAyuda.Columns("codfam")
            .Width = 70 'Ancho de campos
            .HeaderText = "Código"
        End With

        With dgvAyuda.Columns("nomfam")
            .Width = 210 'Ancho de campos
            .HeaderText = "Nombre"
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        End With

    End Sub

    Private Sub ayuFamilias_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim cnStrBuilder As New ClsConexión
        Try
            ' Clears the binding first so the columns of any earlier table are dropped before the
            ' new ones are generated.
            dgvAyuda.DataSource = Nothing
            Dim SQL As String
            Dim Conexion As New SqlClient.SqlConnection(StrCon)
            Conexion.Open()

            SQL = "SELECT codfam, nomfam FROM InvFamilia"
            Dim adaptador As New SqlClient.SqlDataAdapter(SQL, Conexion)

            Dim DataTabla As New DataTable

            adaptador.Fill(DataTabla)
            dgvAyuda.DataSource = DataTabla
            FormatGrid()
            Conexion.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgvAyuda_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAyuda.CellDoubleClick

        Dim row As DataGridViewRow

        ' Uses the current row rather than e.RowIndex, so double-clicking a header still returns
        ' the row that was selected; with no current row nothing happens.
        If Me.dgvAyuda.CurrentRow Is Nothing Then Exit Sub
        row = Me.dgvAyuda.Rows(Me.dgvAyuda.CurrentRow.Index)

        ' codigofam takes the raw cell value while nomfam is trimmed; KeyDown trims both.
        codigofam = row.Cells(0).Value
        nomfam = row.Cells(1).Value.ToString().Trim()

        Me.Close()
    End Sub

    Private Sub dgvAyuda_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgvAyuda.KeyPress
        If dgvAyuda.CurrentCell Is Nothing Then Exit Sub
        Dim Fila As DataGridViewRow = dgvAyuda.CurrentRow
        Dim col As Integer = dgvAyuda.CurrentCell.ColumnIndex

        Select Case e.KeyChar
            Case Microsoft.VisualBasic.ChrW(Keys.Space) To Microsoft.VisualBasic.ChrW(126)
                ' colum changes only when a printable key opens the search, so other keys leave
                ' the searched column as it was.
                colum = col
                Pn_Buscar.Visible = True
                txtBuscar.Text = e.KeyChar
                txtBuscar.Focus()
                txtBuscar.SelectionStart = 1
        End Select
    End Sub

    Sub FILTRAR()
        Dim SQL As String
        SQL = "SELECT codfam, nomfam FROM InvFamilia"

        ' An empty or blank box reloads the whole table.
        If Trim(txtBuscar.Text) = "" Then
            SQL = "SELECT codfam, nomfam FROM InvFamilia"
        Else
            Select Case colum
                Case "0"
                    SQL = "  SELECT codfam, nomfam FROM InvFamilia"
                    ' The search text arrives as the @buscar parameter and the wildcards are
                    ' joined to it inside SQL, so a quote typed by the user stays literal; e.g.
                    ' "ca" matches every code containing "ca".
                    SQL = SQL & " WHERE codfam LIKE '%' + @buscar + '%'"
                Case "1"
                    SQL = "  SELECT codfam, nomfam FROM InvFamilia"
                    SQL = SQL & " WHERE nomfam LIKE '%' + @buscar + '%'"
            End Select
        End If

        Try
            Dim Conexion As New SqlClient.SqlConnection(StrCon)

            Conexion.Open()
            Dim adaptador As New SqlClient.SqlDataAdapter(SQL, Conexion)
            ' Trimmed the same way as the check above, so leading or trailing spaces in the box
            ' never reach the LIKE pattern.
            adaptador.SelectCommand.Parameters.AddWithValue("@buscar", Trim(txtBuscar.Text))
            Dim DataTabla As New DataTable

            adaptador.Fill(DataTabla)
            dgvAyuda.DataSource = DataTabla
            FormatGrid()
            Conexion.Close()
            Pn_Buscar.Visible = False
            dgvAyuda.Focus()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub txtBuscar_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBuscar.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            FILTRAR()
            ' Hidden again here so the panel closes even when FILTRAR stops in its Catch.
            Pn_Buscar.Visible = False
        End If
    End Sub

    Private Sub dgvAyuda_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvAyuda.KeyDown

        Dim row As DataGridViewRow
        ' Escape as well as Enter copies the current row into codigofam and nomfam before closing;
        ' with no current row the form closes and leaves both values unchanged.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Escape Then
            If Me.dgvAyuda.CurrentRow IsNot Nothing Then
                row = Me.dgvAyuda.Rows(Me.dgvAyuda.CurrentRow.Index)
                codigofam = row.Cells(0).Value.ToString.Trim
                nomfam = row.Cells(1).Value.ToString.Trim
            End If

            Me.Close()
        End If
    End Sub

End Class
