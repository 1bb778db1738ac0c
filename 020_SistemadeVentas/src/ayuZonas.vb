''' <summary>
''' Lookup dialog for zones stored in RestZonas that returns the chosen id through codigoZona before
''' it closes. Load binds id and nombre to the grid, and FormatGrid styles it. A printable key on
''' the grid stores the current column in colum and opens the search panel. Enter there calls
''' FILTRAR, which requeries by id or nombre. Double-click, Enter or Escape on the grid write the
''' first cell of the current row to codigoZona and close the form.
''' </summary>
Public Class ayuZonas
    ''' <summary>
    ''' Search column index as text: 0 filters on id and 1 filters on nombre.
    ''' </summary>
    Dim colum As String

#Region "FORMAT DE LA GRILLA"
    ''' <summary>
    ''' Reapplied after every bind because each new DataSource generates fresh columns. Both queries
    ''' return id and nombre, so neither column lookup is guarded.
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

        Dim columID = dgvAyuda.Columns("id") : With columID
            .Width = 70 : .HeaderText = "Código"
        End With

        Dim columDESC = dgvAyuda.Columns("nombre") : With columDESC
            .Width = 210
            .HeaderText = "Nombre"
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        End With

    End Sub
#End Region

    Private Sub ayuZonas_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim cn As New SqlClient.SqlConnection(StrCon)
        Dim sql As String

        Try
            dgvAyuda.DataSource = Nothing
            cn.Open()
            ' Returns the full, unsorted list. FILTRAR uses the same select when the search box is
            ' blank.
            sql = "SELECT id, nombre FROM RestZonas"
            Dim cms As New SqlClient.SqlCommand(sql, cn)
            Dim da As New SqlClient.SqlDataAdapter

            da.SelectCommand = cms
            Dim ds As New DataSet
            da.Fill(ds)
            dgvAyuda.DataSource = ds.Tables(0)
            FormatGrid()
            cn.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            cn.Close()
        End Try
    End Sub

#Region "GRID: Seleccionar de la grilla"
    Private Sub dgvAyuda_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles dgvAyuda.KeyPress
        Dim row As DataGridViewRow = dgvAyuda.CurrentRow
        ' Converts the index to text to match colum. With no current cell the previous column is
        ' kept.
        Dim ColumnActual = If(dgvAyuda.CurrentCell Is Nothing, colum, CStr(dgvAyuda.CurrentCell.ColumnIndex))

        Select Case e.KeyChar

            ' Printable ASCII characters start a search. The key becomes the box's first character
            ' and the caret goes after it, so typing 'b' over the nombre column stores "1" and
            ' shows 'b'.
            Case " "c To "~"c

                colum = ColumnActual
                Pn_Buscar.Visible = True
                txtBuscar.Text = e.KeyChar
                txtBuscar.Focus()
                txtBuscar.SelectionStart = 1
        End Select

    End Sub
    Private Sub dgvAyuda_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAyuda.CellDoubleClick
        ' Header double-clicks carry row index -1 and are skipped.
        If e.RowIndex < 0 Then Exit Sub
        Dim fila As DataGridViewRow = dgvAyuda.Rows(Me.dgvAyuda.CurrentRow.Index)

        ' Cell 0 is id, the value handed back through codigoZona.
        codigoZona = fila.Cells(0).Value

        Me.Close()
    End Sub
#End Region

    Sub FILTRAR()
        Dim sql As String = ""
        Dim cn As SqlClient.SqlConnection = Nothing
        Try
            cn = New SqlClient.SqlConnection(StrCon)
            cn.Open()

            If Trim(txtBuscar.Text) = "" Then
                sql = "SELECT id, nombre FROM RestZonas"
            Else

                ' The text in colum is compared numerically against each Case, so "0" selects the
                ' id filter and "1" selects the nombre filter.
                Select Case colum

                    Case 0
                        sql = " SELECT id, nombre FROM RestZonas "
                        sql &= "WHERE id LIKE '%' + @buscar + '%'"

                    Case 1
                        sql = " SELECT id, nombre FROM RestZonas "
                        sql &= "WHERE nombre LIKE '%' + @buscar + '%'"

                End Select

            End If

            Dim da As New SqlClient.SqlDataAdapter(sql, cn)
            ' Trimmed text is passed as a parameter, and the surrounding % wildcards make it a
            ' contains match, so 'ent' finds 'Centro'.
            da.SelectCommand.Parameters.AddWithValue("@buscar", Trim(txtBuscar.Text))
            Dim ds As New DataSet
            da.Fill(ds)
            dgvAyuda.DataSource = ds.Tables(0)
            FormatGrid()
            Pn_Buscar.Visible = False
            dgvAyuda.Focus()
            cn.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            If cn IsNot Nothing Then cn.Close()
        End Try
    End Sub


    Private Sub txtBuscar_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtBuscar.KeyPress
        If e.KeyChar = Chr(13) Then
            FILTRAR()
            ' Hides the panel even if FILTRAR stopped in its Catch before hiding it.
            Pn_Buscar.Visible = False
        End If
    End Sub

    Private Sub dgvAyuda_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvAyuda.KeyDown

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Escape Then
            ' Unlike a double-click, Enter and Escape close the form even without a current row,
            ' leaving codigoZona unchanged.
            If dgvAyuda.CurrentRow IsNot Nothing Then
                Dim fila As DataGridViewRow = dgvAyuda.Rows(Me.dgvAyuda.CurrentRow.Index)

                codigoZona = fila.Cells(0).Value
            End If

            Me.Close()
        End If

    End Sub


End Class
