''' <summary>
''' Shows a lookup grid of branch codes and names read from PriSucursales and returns the chosen
''' code to the caller through codigosuc. On load the full table is bound to dgvAyuda and styled by
''' FormatGrid. Typing a printable character in the grid opens Pn_Buscar, seeds txtBuscar with that
''' character and remembers the column it was typed in. Enter in txtBuscar runs FILTRAR, which
''' re-queries with a filter chosen by that remembered column and restyles the grid. A double-click,
''' Enter or Escape in the grid stores the current row's code in codigosuc and closes the form.
''' </summary>
Public Class ayuSucursales

    ''' <summary>
    ''' Holds the grid column index, as text, where the last search began; FILTRAR reads it to
    ''' decide which field to filter on.
    ''' </summary>
    Dim colum As String
    ''' <summary>
    ''' Must run after every DataSource assignment, because binding a new table regenerates the
    ''' columns and drops the earlier header text and widths; it expects the result to have columns
    ''' named codsuc and nomsuc.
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
        With dgvAyuda.Columns("codsuc")
            .Width = 70
            .HeaderText = "Código"
        End With
        With dgvAyuda.Columns("nomsuc")
            .Width = 210
            .HeaderText = "Nombre"
            ' nomsuc takes the remaining width, so the grid fills the docked form.
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        End With
    End Sub


    Private Sub ayuSucursales_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cn As New ClsConexión
        ' BDD_ is called before the connection below is built from StrCon.
        cn.BDD_("soltecs")
        Dim Sql As String

        Dim cn2 As New SqlClient.SqlConnection(StrCon)
        Try
            ' Unbinds first so that, if the query fails, the grid stays empty instead of showing
            ' old rows.
            dgvAyuda.DataSource = Nothing
            cn2.Open()
            Sql = "SELECT codsuc, nomsuc FROM PriSucursales "

            Dim SQLKRDR As New SqlClient.SqlCommand(Sql, cn2)
            Dim da As New SqlClient.SqlDataAdapter
            da.SelectCommand = SQLKRDR
            Dim ds As New DataSet
            da.Fill(ds)
            dgvAyuda.DataSource = ds.Tables(0)
            FormatGrid()
            cn2.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            cn2.Close()
        End Try
    End Sub

    Private Sub dgvAyuda_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dgvAyuda.KeyPress
        Dim Fila As DataGridViewRow = dgvAyuda.CurrentRow
        ' Falls back to the stored column when no cell is current, so a search typed on an empty
        ' grid reuses the previous search column.
        Dim columna As Integer = If(Me.dgvAyuda.CurrentCell Is Nothing, CInt(colum), Me.dgvAyuda.CurrentCell.ColumnIndex)
        Select Case e.KeyChar
            ' Only printable ASCII characters (space through tilde) open the search; Enter, Escape
            ' and control keys fall through to KeyDown or are ignored.
            Case " "c To "~"c
                colum = columna
                Pn_Buscar.Visible = True
                txtBuscar.Text = e.KeyChar
                txtBuscar.Focus()
                ' Places the caret after the seeded character, so the next keystrokes append to
                ' it; for example, typing "ab" produces "ab" and not just "b".
                txtBuscar.SelectionStart = 1
        End Select
    End Sub


    Private Sub dgvAyuda_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAyuda.CellDoubleClick
        Dim columna As Integer = e.ColumnIndex
        Dim fila As Integer = e.RowIndex
        ' A header click reports row or column -1, so this guard keeps header double-clicks from
        ' selecting anything.
        If (columna >= 0) And (fila >= 0) Then
            ' Cell 0 is codsuc; converting through CInt turns a value such as 7 into the text "7".
            codigosuc = CInt(dgvAyuda.Rows(fila).Cells(0).Value).ToString()
            Me.Close()
        End If
    End Sub


    Sub FILTRAR()
        Dim cn As New ClsConexión
        cn.BDD_("soltecs")

        Dim Sql As String
        Dim sqlfiltro As String
        Dim cn2 As New SqlClient.SqlConnection(StrCon)

        sqlfiltro = ""
        Try
            cn2.Open()
            ' Blank or whitespace-only text adds no WHERE clause, so the full list is reloaded.
            If Trim(txtBuscar.Text) = "" Then
            Else
                ' Column 0 needs an exact code match; column 1 matches any name containing the
                ' text, so "nor" finds "Sucursal Norte". Any other value adds no filter.
                Select Case colum
                    Case 0
                        sqlfiltro = "  WHERE codsuc = @buscar"
                    Case 1
                        sqlfiltro = "  WHERE nomsuc LIKE '%' + @buscar + '%'"
                End Select
            End If

            Sql = "SELECT codsuc, nomsuc FROM PriSucursales" & sqlfiltro
            Dim SQLKRDR As New SqlClient.SqlCommand(Sql, cn2)
            ' The parameter is always added even when the SQL does not reference @buscar, which
            ' SqlCommand allows.
            SQLKRDR.Parameters.AddWithValue("@buscar", txtBuscar.Text)
            Dim da As New SqlClient.SqlDataAdapter
            da.SelectCommand = SQLKRDR
            Dim ds As New DataSet
            da.Fill(ds)
            dgvAyuda.DataSource = ds.Tables(0)
            FormatGrid()
            Pn_Buscar.Visible = False
            dgvAyuda.Focus()
            cn2.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            cn2.Close()
        End Try
    End Sub




    Private Sub txtBuscar_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBuscar.KeyPress
        If (e.KeyChar = Chr(13)) Then
            FILTRAR()
            Pn_Buscar.Visible = False
        End If

    End Sub


    Private Sub dgvAyuda_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles dgvAyuda.KeyDown
        ' Enter and Escape both confirm the current row; with no current row the form closes and
        ' codigosuc is left unchanged.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Escape Then
            Dim row As DataGridViewRow
            If dgvAyuda.CurrentRow IsNot Nothing Then
                row = dgvAyuda.Rows(dgvAyuda.CurrentRow.Index)
                ' Stores the raw cell value here, without the CInt conversion that the
                ' double-click path applies.
                codigosuc = row.Cells(0).Value
            End If
            Me.Close()
        End If
    End Sub

    Private Sub dgvAyuda_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvAyuda.CellContentClick

    End Sub
End Class
