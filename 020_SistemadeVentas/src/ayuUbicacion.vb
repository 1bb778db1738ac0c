''' <summary>
''' Lookup dialog that lists storage locations with their warehouse, lets the user narrow the list
''' by typing, and returns the chosen location code through retornoString before closing. Load fills
''' the grid from a join of invUbicaciones and invBodega. A printable key on the grid records the
''' column to search in colum and opens the search panel. Enter in the search box calls FILTRAR,
''' which requeries on that column and reapplies FormatGrid. Double-click, Enter or Escape on the
''' grid writes the first cell of the current row to retornoString and closes the form.
''' </summary>
Public Class ayuUbicacion
    ''' <summary>
    ''' Index of the grid column to search, kept as text. The grid KeyPress handler sets it and
    ''' FILTRAR's Select Case reads it, where 0 is codigo, 1 is descripcion and 2 is bodega.
    ''' </summary>
    Dim colum As String

#Region "FORMAT DE LA GRILLA"
    ''' <summary>
    ''' Styles the grid and sets column titles and widths. It runs after every bind because each new
    ''' DataSource generates fresh columns.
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

        Dim columID = dgvAyuda.Columns("codigo") : With columID
            .Width = 90 : .HeaderText = "Código"
        End With

        Dim columDESC = dgvAyuda.Columns("descripcion") : With columDESC
            .Width = 210
            .HeaderText = "Descripción"
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        End With

        ' Only the load query returns bodega, while FILTRAR's queries return just codigo and
        ' descripcion, so this lookup can be Nothing and is checked before use.
        Dim columBOD = dgvAyuda.Columns("bodega")
        If columBOD IsNot Nothing Then
            With columBOD
                .Width = 120 : .HeaderText = "Bodega"
            End With
        End If

    End Sub
#End Region

    Private Sub ayuUbicacion_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim NuevoBdd As New ClsConexión : NuevoBdd.BDD_("Inventario")
        Dim cn As New SqlClient.SqlConnection(StrCon)
        Dim sql As String

        Try
            dgvAyuda.DataSource = Nothing
            cn.Open()
            ' The bodega text is the warehouse code and name joined by a dash, so code 3 with name
            ' Central shows as 3-Central. FILTRAR's column 2 search builds the same expression to
            ' match it.
            sql = "SELECT U.[codigo], U.[descripcion], " & _
                  "CONVERT(VARCHAR(50), B.codbod) + '-' + B.nombod AS bodega " & _
                  "FROM [dbo].[invUbicaciones] U " & _
                  "JOIN invBodega B ON B.codbod = U.codbod " & _
                  "ORDER BY [codigo]"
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
            cn.Dispose()
        End Try
    End Sub

#Region "GRID: Seleccionar de la grilla"
    Private Sub dgvAyuda_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles dgvAyuda.KeyPress
        Dim row As DataGridViewRow = dgvAyuda.CurrentRow
        ' With no current cell the previously stored column is reused; otherwise the current
        ' cell's index becomes the search column.
        Dim ColumnActual = If(dgvAyuda.CurrentCell Is Nothing, CInt(colum), dgvAyuda.CurrentCell.ColumnIndex)

        Select Case e.KeyChar

            ' Printable ASCII from space to tilde starts a search. The typed character seeds the
            ' box and the caret goes after it so further typing appends. For example, typing 'a'
            ' on a descripcion cell stores 1 in colum and shows 'a'.
            Case " "c To "~"c

                colum = ColumnActual
                Pn_Buscar.Visible = True
                txtBuscar.Text = e.KeyChar
                txtBuscar.Focus()
                txtBuscar.SelectionStart = 1
        End Select

    End Sub
    Private Sub dgvAyuda_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAyuda.CellDoubleClick
        ' A double-click on the header row carries a negative row index and is ignored.
        If e.RowIndex < 0 Then Exit Sub
        Dim fila As DataGridViewRow = dgvAyuda.Rows(Me.dgvAyuda.CurrentRow.Index)

        ' Cell 0 is codigo, the value handed back through retornoString.
        retornoString = fila.Cells(0).Value

        Me.Close()
    End Sub
#End Region

    Sub FILTRAR()
        Dim sql As String = ""
        Dim cn As SqlClient.SqlConnection = Nothing
        Try
            cn = New SqlClient.SqlConnection(StrCon)
            cn.Open()

            ' A blank or spaces-only search restores the full list, but without the bodega column.
            If Trim(txtBuscar.Text) = "" Then
                sql = "SELECT [codigo],[descripcion] FROM [dbo].[invUbicaciones] ORDER BY [codigo]"
            Else

                ' colum holds text and each Case compares it as a number, so "1" matches Case 1.
                Select Case colum

                    Case 0
                        sql = " SELECT [codigo],[descripcion] FROM [dbo].[invUbicaciones] "
                        sql &= "WHERE codigo LIKE '%' + @buscar + '%'"

                    Case 1
                        sql = " SELECT [codigo],[descripcion] FROM [dbo].[invUbicaciones] "
                        sql &= "WHERE descripcion LIKE '%' + @buscar + '%'"

                    Case 2
                        ' Bodega matches the text the load query shows, code dash name.
                        sql = " SELECT U.[codigo], U.[descripcion] FROM [dbo].[invUbicaciones] U JOIN invBodega B ON B.codbod = U.codbod "
                        sql &= "WHERE CONVERT(VARCHAR(50), B.codbod) + '-' + B.nombod LIKE '%' + @buscar + '%'"

                End Select

            End If

            Dim da As New SqlClient.SqlDataAdapter(sql, cn)
            ' The trimmed text is bound as a parameter and wrapped in % wildcards in the SQL,
            ' giving a contains match. The unfiltered query has no placeholder and ignores it.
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
            If cn IsNot Nothing Then cn.Dispose()
        End Try
    End Sub


    Private Sub txtBuscar_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtBuscar.KeyPress
        If e.KeyChar = Chr(13) Then
            FILTRAR()
            ' Hides the panel again even when FILTRAR stopped in its Catch before hiding it.
            Pn_Buscar.Visible = False
        End If
    End Sub

    Private Sub dgvAyuda_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvAyuda.KeyDown

        ' Enter and Escape both return the current row's code. With no current row the form just
        ' closes and retornoString is left unchanged.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Escape Then
            If Me.dgvAyuda.CurrentRow Is Nothing Then Me.Close() : Exit Sub
            Dim fila As DataGridViewRow = dgvAyuda.Rows(Me.dgvAyuda.CurrentRow.Index)

            retornoString = fila.Cells(0).Value

            Me.Close()
        End If

    End Sub


End Class
