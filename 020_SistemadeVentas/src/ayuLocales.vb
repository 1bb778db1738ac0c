' Lookup form that lists the Locales table (code and name) in a read-only grid and returns the
' chosen code through the shared variable codigoloc before closing. Load fills the grid. Typing a
' printable key in the grid opens a search panel seeded with that key and saves the current column
' in colum. Enter in the search box runs FILTRAR, which requeries with a LIKE filter on that
' column and gives focus back to the grid. Double-click, Enter or Escape in the grid stores the
' current row's first cell and closes the form.
Imports System.Data.SqlClient

Public Class ayuLocales

    ''' <summary>
    ''' Applies layout to the bound grid. It must run after DataSource is set, because the last two
    ''' blocks look up the columns by the names codloc and nomloc that come from the query.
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

        With dgvAyuda.Columns.Item("codloc")
            .Width = 70
            .HeaderText = "Código"
        End With

        With dgvAyuda.Columns.Item("nomloc")
            .Width = 210
            .HeaderText = "Nombre"
        End With
    End Sub

    Private Sub ayuLocales_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' BDD_ runs with "ventas" before StrCon is read, and the connection takes whatever StrCon
        ' holds at that moment.
        Dim clscon As New ClsConexión
        clscon.BDD_("ventas")
        Dim strsql As String
        Dim cnn As New SqlConnection(StrCon)

        Try
            Dim dta As SqlDataAdapter
            Dim dts As DataSet

            cnn.Open()
            strsql = "SELECT codloc, nomloc FROM Locales"
            Dim slqcmd As SqlCommand = New SqlCommand(strsql, cnn)

            dta = New SqlDataAdapter
            dta.SelectCommand = slqcmd

            dts = New DataSet
            dta.Fill(dts)

            ' The query returns a single table, read back as Tables(0) and bound to the grid.
            dgvAyuda.DataSource = dts.Tables(0)

            FormatGrid()
            cnn.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' Dispose in Finally releases the connection even when Open or Fill throws and the
            ' Close above is skipped.
            cnn.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Index of the last search column, kept as text ("0" or "1"). It is set when the search panel
    ''' opens and matched against CStr(0) and CStr(1) in FILTRAR.
    ''' </summary>
    Private colum As String

    Private Sub dgvAyuda_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles dgvAyuda.KeyPress

        Dim row As DataGridViewRow = dgvAyuda.CurrentRow
        ' When no cell is current, the saved column is reused. Val turns an unset colum into 0,
        ' which is the code column.
        Dim col As Integer = If(dgvAyuda.CurrentCell Is Nothing, CInt(Val(colum)), dgvAyuda.CurrentCell.ColumnIndex)

        Select Case e.KeyChar
            ' Only printable ASCII from space to tilde opens the search, so Enter and Escape are
            ' left to KeyDown. For example, pressing "b" on a name cell sets colum to "1" and puts
            ' "b" in the box.
            Case " "c To "~"c
                colum = col
                Pn_Buscar.Visible = True
                txtBuscar.Text = e.KeyChar
                txtBuscar.Focus()
                ' The caret goes after the seeded character, so further typing adds to it.
                txtBuscar.SelectionStart = 1
        End Select
    End Sub

    Private Sub dgvAyuda_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAyuda.CellDoubleClick
        ' Double-clicking a column header gives RowIndex -1, and that case is ignored.
        If e.RowIndex < 0 Then Exit Sub
        Dim row As DataGridViewRow = dgvAyuda.Rows(dgvAyuda.CurrentRow.Index)
        codigoloc = row.Cells(0).Value
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reloads the grid from Locales using txtBuscar and colum. Blank or all-space text brings back
    ''' the full list.
    ''' </summary>
    Public Sub FILTRAR()
        Dim clscon2 As New ClsConexión
        clscon2.BDD_("ventas")
        Dim strsql As String
        Dim cnn As New SqlConnection(StrCon)

        strsql = ""

        Try
            cnn.Open()

            If Trim(txtBuscar.Text) = "" Then
                strsql = "SELECT codloc, nomloc FROM Locales"
            Else

                Select Case colum
                    Case CStr(0)
                        strsql = " SELECT codloc, nomloc FROM Locales "
                        strsql = strsql & "WHERE codloc LIKE @buscar"
                    Case CStr(1)
                        strsql = " SELECT codloc, nomloc FROM Locales "
                        strsql = strsql & "WHERE nomloc LIKE @buscar"
                End Select
            End If

            Dim slqcmd As SqlCommand = New SqlCommand(strsql, cnn)
            ' The parameter is added on every path; the unfiltered query simply does not use it.
            ' The trimmed text is wrapped in % so it matches anywhere, e.g. " mar " becomes
            ' "%mar%".
            slqcmd.Parameters.AddWithValue("@buscar", "%" & Trim(txtBuscar.Text) & "%")
            Dim dta As SqlDataAdapter = New SqlDataAdapter
            dta.SelectCommand = slqcmd
            Dim dts As DataSet = New DataSet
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
            ' The panel is hidden here too, because when FILTRAR fails it jumps to its Catch and
            ' skips its own hide.
            Pn_Buscar.Visible = False

        End If
    End Sub


    Private Sub dgvAyuda_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles dgvAyuda.KeyDown
        ' Escape returns the current row's code just like Enter. With an empty grid CurrentRow is
        ' Nothing, so the form closes and codigoloc keeps its previous value.
        If e.KeyCode = Windows.Forms.Keys.Enter Or e.KeyCode = Windows.Forms.Keys.Escape Then
            If dgvAyuda.CurrentRow IsNot Nothing Then
                Dim row As DataGridViewRow = dgvAyuda.Rows(dgvAyuda.CurrentRow.Index)
                codigoloc = row.Cells(0).Value
            End If
            Me.Close()
        End If
    End Sub

End Class
