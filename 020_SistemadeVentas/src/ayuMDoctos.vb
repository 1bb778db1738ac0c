' Lookup form that lists the VenDocumentos rows of the group held in MdlVariables.grupodoc,
' showing code, description, current folio and SII code, and returns the chosen code through the
' shared variable codigodoc. Load fills the grid. A printable key typed on the code or description
' column opens the search panel and records that column in colum. Enter in the search box calls
' FILTRAR, which rebuilds the query from the group condition plus an optional LIKE filter.
' Double-click, Enter or Escape in the grid stores the first cell of the current row and closes
' the form.
Imports System.Data.SqlClient

Public Class ayuMDoctos

    ''' <summary>
    ''' Styles the grid and names its four columns. The whole body sits in a Try whose Catch does
    ''' nothing, so any exception while formatting is dropped and the grid keeps its data without
    ''' the remaining styling.
    ''' </summary>
    Private Sub FormatGrid()
        Try
            ' Fill mode stretches the columns across the grid's width.
            dgvAyuda.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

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

            With dgvAyuda.Columns.Item("coddoc")
                .Width = 50
                .HeaderText = "Código"
            End With

            With dgvAyuda.Columns.Item("nomdoc")
                .Width = 200
                .HeaderText = "Descripción"

            End With

            With dgvAyuda.Columns.Item("folact")
                .Width = 50
                .HeaderText = "Folio Actual"
            End With

            With dgvAyuda.Columns.Item("codsii")
                .Width = 50
                .HeaderText = "Codigo SII"
            End With
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ayuMDoctos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim clscon As New ClsConexión
        clscon.BDD_("ventas")
        Dim strsql As String
        Dim cnn As New SqlConnection(StrCon)

        Try
            Dim dta As SqlDataAdapter
            Dim dts As DataSet

            cnn.Open()
            ' The text "0" is put before grupodoc, so a group of 3 gives GRUDOC = 03, which SQL
            ' Server reads as the number 3. Rows come back sorted by code.
            strsql = "SELECT coddoc, nomdoc, folact, codsii FROM VenDocumentos WHERE GRUDOC = 0" & MdlVariables.grupodoc & " ORDER BY coddoc"
            Dim slqcmd As SqlCommand = New SqlCommand(strsql, cnn)

            dta = New SqlDataAdapter
            dta.SelectCommand = slqcmd

            dts = New DataSet
            dta.Fill(dts)

            dgvAyuda.DataSource = dts.Tables(0)

            FormatGrid()
            cnn.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' Dispose in Finally releases the connection even when Open or Fill throws.
            cnn.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Index of the search column, kept as text and compared with "0" and "1" in FILTRAR.
    ''' </summary>
    Private colum As String

    Private Sub dgvAyuda_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles dgvAyuda.KeyPress

        Dim row As DataGridViewRow = dgvAyuda.CurrentRow
        ' Falls back to the saved column when no cell is current.
        Dim col As Integer = If(dgvAyuda.CurrentCell Is Nothing, CInt(colum), dgvAyuda.CurrentCell.ColumnIndex)

        ' Searching is offered only on coddoc (0) and nomdoc (1); keys typed on folio or SII code
        ' cells do nothing. ColumnIndex does not change when the user drags columns, so these
        ' indices still mean the same fields.
        If col = 0 Or col = 1 Then
            Select Case e.KeyChar
                Case " "c To "~"c
                    colum = col
                    Pn_Buscar.Visible = True
                    txtBuscar.Text = e.KeyChar
                    txtBuscar.Focus()
                    ' The caret goes after the seeded character, so further typing adds to it.
                    txtBuscar.SelectionStart = 1
            End Select
        Else
            Exit Sub
        End If

    End Sub

    Private Sub dgvAyuda_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAyuda.CellDoubleClick

        ' Double-clicking a column header gives RowIndex -1, and that case is ignored.
        If e.RowIndex < 0 Then Exit Sub
        Dim row As DataGridViewRow = dgvAyuda.Rows(dgvAyuda.CurrentRow.Index)
        codigodoc = row.Cells(0).Value
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reloads the current group's documents. When the search text is not blank, it adds a LIKE
    ''' condition on the column saved in colum.
    ''' </summary>
    Public Sub FILTRAR()
        Dim clscon2 As New ClsConexión
        clscon2.BDD_("ventas")
        Dim cnn As New SqlConnection(StrCon)
        Dim comando As String

        comando = ""

        Try

            cnn.Open()
            ' The base query ends in a space, so the AND clause and ORDER BY added after it stay
            ' separate tokens.
            comando = "SELECT coddoc, nomdoc, folact, codsii FROM VenDocumentos WHERE GruDoc = 0" & MdlVariables.grupodoc & " "

            Dim sqlcmd As SqlCommand
            Dim dta As SqlDataAdapter
            Dim dts As DataSet

            If Trim(txtBuscar.Text) <> "" Then
                Select Case (colum)

                    Case CStr(0)
                        comando = comando & " AND coddoc LIKE @buscar "

                    Case CStr(1)
                        comando = comando & " AND nomdoc LIKE @buscar "

                End Select


            End If
            ' ORDER BY is added on every path. Example: group 3, colum "1" and text " fac " give
            ' WHERE GruDoc = 03 AND nomdoc LIKE @buscar ORDER BY coddoc.
            comando = comando & "ORDER BY coddoc "

            sqlcmd = New SqlCommand(comando, cnn)
            ' The parameter is always added and is ignored when no LIKE clause was appended. In
            ' the example above it is "%fac%".
            sqlcmd.Parameters.AddWithValue("@buscar", "%" & Trim(txtBuscar.Text) & "%")
            dta = New SqlDataAdapter
            dta.SelectCommand = sqlcmd
            dts = New DataSet
            dta.Fill(dts)
            dgvAyuda.DataSource = dts.Tables(0)
            FormatGrid()
            Pn_Buscar.Visible = False
            dgvAyuda.Focus()

            cnn.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            cnn.Dispose()
        End Try
    End Sub


    Private Sub txtBuscar_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtBuscar.KeyPress
        If e.KeyChar = Chr(13) Then
            FILTRAR()
            ' The panel is hidden again, because a failing FILTRAR skips its own hide.
            Pn_Buscar.Visible = False

        End If
    End Sub

    Private Sub dgvAyuda_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles dgvAyuda.KeyDown
        ' Escape returns the current row's code just like Enter. An empty grid closes the form and
        ' leaves codigodoc unchanged.
        If e.KeyCode = Windows.Forms.Keys.Enter Or e.KeyCode = Windows.Forms.Keys.Escape Then
            If dgvAyuda.CurrentRow IsNot Nothing Then
                Dim row As DataGridViewRow = dgvAyuda.Rows(dgvAyuda.CurrentRow.Index)
                codigodoc = row.Cells(0).Value
            End If
            Me.Close()
        End If
    End Sub

End Class
