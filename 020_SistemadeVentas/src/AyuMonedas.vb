''' <summary>
''' A currency lookup dialog: on load it fills a read-only grid with the code and name of every row
''' in ConMonedas. Typing a printable character in the grid opens a search panel seeded with that
''' character and records the active column in colum. Pressing Enter in the search box reruns the
''' query with a LIKE filter on that column. Enter, Escape or a double click on the grid copies the
''' current row's code into codigomon and closes the form.
''' </summary>
Public Class ayuMonedas

    Private colum As String

    ''' <summary>
    ''' Must run after DataSource is set, because the "codmon" and "nommon" columns only exist once
    ''' the grid has generated them from the bound table.
    ''' </summary>
    Private Sub FormatGrid()

        'Seteo formato del DataGrid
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


        With dgvAyuda.Columns("codmon")
            .Width = 70
            .HeaderText = "Código"
        End With
        With dgvAyuda.Columns("nommon")
            .Width = 210
            .HeaderText = "Nombre"
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        End With

    End Sub

    Private Sub ayuMonedas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim cn As New ClsConexión

        ' Clears any previous binding, so a failed query leaves the grid empty rather than showing
        ' stale rows.
        dgvAyuda.DataSource = Nothing
        ' Called before the connection is built from StrCon.
        cn.BDD_("Contabilidad")

        Dim stSQL As String
        Dim conn As New SqlClient.SqlConnection(StrCon)

        ' A failure to open or fill is shown in a message box, and the Finally block disposes the
        ' connection whether or not the fill succeeded.
        Try
            conn.Open()
            stSQL = "SELECT codmon, nommon FROM ConMonedas"

            Dim cmd1 As SqlClient.SqlCommand
            cmd1 = New SqlClient.SqlCommand(stSQL, conn)

            Dim da As SqlClient.SqlDataAdapter
            da = New SqlClient.SqlDataAdapter
            da.SelectCommand = cmd1

            Dim ds As DataSet
            ds = New DataSet
            da.Fill(ds)

            dgvAyuda.DataSource = ds.Tables(0)
            FormatGrid()
            conn.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            conn.Dispose()
        End Try

    End Sub

    Private Sub dgvAyuda_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dgvAyuda.KeyPress
        Dim row As DataGridViewRow
        row = dgvAyuda.CurrentRow
        Dim columna As Integer
        ' With no current cell, for example an empty grid after a search found nothing, the column
        ' remembered from the previous search is reused.
        If dgvAyuda.CurrentCell IsNot Nothing Then
            columna = dgvAyuda.CurrentCell.ColumnIndex
        Else
            columna = colum
        End If

        Select Case AscW(e.KeyChar)
            ' Only printable ASCII characters start a search: "a" (97) opens the panel seeded with
            ' "a", while Backspace (8) or Enter (13) do nothing here.
            Case 32 To 126
                colum = columna
                Pn_Buscar.Visible = True
                txtBuscar.Text = e.KeyChar
                txtBuscar.Focus()
                ' Puts the caret after the seeded character so that further keystrokes append to
                ' it.
                txtBuscar.SelectionStart = 1
        End Select

    End Sub

    Private Sub dgvAyuda_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvAyuda.CellDoubleClick

        Dim vr As DataGridViewRow
        ' Reads the grid's current row rather than e.RowIndex; its first cell is codmon because
        ' the query selects that column first.
        vr = dgvAyuda.Rows(dgvAyuda.CurrentRow.Index)
        codigomon = vr.Cells(0).Value
        Me.Close()

    End Sub

    Sub FILTRAR()
        Dim cn As New ClsConexión
        cn.BDD_("Contabilidad")
        Dim conn As New SqlClient.SqlConnection(StrCon)
        Dim stSQL As String = ""

        Try
            conn.Open()
            ' A blank or all-space search box brings back the whole table.
            If Trim(txtBuscar.Text) = "" Then
                stSQL = "SELECT codmon, nommon FROM ConMonedas"
            Else
                ' Column 0 filters on the code and column 1 on the name.
                Select Case colum
                    Case 0
                        stSQL = "SELECT codmon, nommon FROM ConMonedas "
                        stSQL = stSQL & "WHERE codmon LIKE @buscar"
                    Case 1
                        stSQL = "SELECT codmon, nommon FROM ConMonedas "
                        stSQL = stSQL & "WHERE nommon LIKE @buscar"
                End Select
            End If

            Dim cmd As SqlClient.SqlCommand
            cmd = New SqlClient.SqlCommand(stSQL, conn)
            ' Wraps the trimmed text in wildcards, so " pes " becomes LIKE '%pes%' and matches any
            ' value containing "pes". The parameter is added in every branch, including the
            ' unfiltered query that does not reference it.
            cmd.Parameters.AddWithValue("@buscar", "%" & txtBuscar.Text.Trim & "%")

            Dim da As SqlClient.SqlDataAdapter
            da = New SqlClient.SqlDataAdapter
            da.SelectCommand = cmd

            Dim ds As DataSet
            ds = New DataSet
            da.Fill(ds)
            dgvAyuda.DataSource = ds.Tables(0)

            ' Reached only after a successful fill; after an exception the panel is still open at
            ' this point.
            Pn_Buscar.Visible = False
            dgvAyuda.Focus()
            conn.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            conn.Dispose()
        End Try

    End Sub

    Private Sub txtBuscar_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBuscar.KeyPress
        ' Chr(13) is Enter. Hiding the panel again here also closes it when FILTRAR caught an
        ' error and skipped its own hide.
        If e.KeyChar = Chr(13) Then
            FILTRAR()
            Pn_Buscar.Visible = False
        End If
    End Sub

    Private Sub dgvAyuda_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvAyuda.KeyDown
        ' Escape also returns the current row's code; only with no rows does it close without one.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Escape Then
            If dgvAyuda.CurrentRow IsNot Nothing Then
                Dim vr As DataGridViewRow
                vr = dgvAyuda.Rows(dgvAyuda.CurrentRow.Index)
                codigomon = vr.Cells(0).Value
            End If
            Me.Close()
        End If
    End Sub

    Private Sub dgvAyuda_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvAyuda.CellContentClick

    End Sub
End Class
