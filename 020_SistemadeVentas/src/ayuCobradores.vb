' Lookup form that lists collectors from cobcobradores (codcob, nomcob) and returns the chosen
' codcob through codigocob. Load calls CONX.BDD_ with "Cobranzas", fills dgvAyuda and styles it
' through FormatGrid. A printable key in the grid opens Pn_Buscar and remembers the current column
' in colum, and Enter runs FILTRAR, which requeries by code or by name depending on that column.
' Double-click, Enter or Escape in the grid sets codigocob and closes the form. The form fields
' colum and Col carry the search column from one key event to the next.
Imports System.Windows.Forms.DataGridViewSelectionMode
Imports System.Data.SqlClient

Public Class ayuCobradores

    ''' <summary>
    ''' Column index from the last search start, stored as text. FILTRAR treats 0 as codcob and 1 as
    ''' nomcob.
    ''' </summary>
    Dim colum As String
    ''' <summary>
    ''' Last column read from the current cell. It is kept between key presses so that an empty grid
    ''' can reuse it, and it starts at 0, the code column.
    ''' </summary>
    Dim Col As Integer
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

        ' Columns are looked up by field name, so FormatGrid must run after DataSource is set.
        With dgvAyuda.Columns("codcob")
            .Width = 70
            .HeaderText = "Código"
        End With

        With dgvAyuda.Columns("nomcob")
            .Width = 210
            .HeaderText = "Nombre"
        End With
    End Sub

    Private Sub ayuCobradores_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim CONX As New ClsConexión()
        CONX.BDD_("Cobranzas")
        Dim sql As String
        Dim cn As New SqlClient.SqlConnection(StrCon)
        Try
            cn.Open()
            sql = "SELECT codcob, nomcob FROM cobcobradores"
            Dim cmd As New SqlClient.SqlCommand(sql, cn)
            Dim da As New SqlClient.SqlDataAdapter ' data adaptador 
            da.SelectCommand = cmd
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

    Private Sub dgvAyuda_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgvAyuda.KeyPress
        ' When rows are present, the current column is read again. With an empty grid the current
        ' cell cannot be read, so the Else branch reuses the last Col.
        If dgvAyuda.RowCount > 0 Then
            Dim diew As DataGridViewRow = dgvAyuda.CurrentRow
            Col = dgvAyuda.CurrentCell.ColumnIndex
            Select Case e.KeyChar
                ' Printable ASCII from space to tilde starts a search with that character, and the
                ' caret is placed after it so typing continues.
                Case " "c To "~"c
                    colum = Col
                    Pn_Buscar.Visible = True
                    txtBuscar.Text = e.KeyChar
                    txtBuscar.Focus()
                    txtBuscar.SelectionStart = 1
            End Select
        Else
            Dim RowSel As DataGridViewRow = dgvAyuda.CurrentRow
            Select Case e.KeyChar
                Case " "c To "~"c
                    colum = Col
                    Pn_Buscar.Visible = True
                    txtBuscar.Text = e.KeyChar
                    txtBuscar.Focus()
                    txtBuscar.SelectionStart = 1
            End Select
        End If
    End Sub

    Private Sub dgvAyuda_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAyuda.CellDoubleClick
        ' RowIndex >= 0 excludes double clicks on the header. The row read is CurrentRow, which
        ' the click has just made current, and Cells(0) is codcob.
        If dgvAyuda.RowCount > 0 AndAlso e.RowIndex >= 0 Then
            Dim dRow As DataGridViewRow = dgvAyuda.Rows(dgvAyuda.CurrentRow.Index)
            codigocob = dRow.Cells(0).Value
            Me.Close()
        End If
    End Sub

    Public Sub FILTRAR()
        Dim CONX As New ClsConexión()
        Dim sql As String
        Dim cn As New SqlClient.SqlConnection(StrCon)
        sql = ""
        Try
            cn.Open()
            sql = "SELECT codcob, nomcob FROM cobcobradores"
            ' A blank search adds no WHERE and no ORDER BY, so all collectors come back in the
            ' database's order. The @buscar parameter is still added below and goes unused.
            If Trim(txtBuscar.Text) <> "" Then
                Select Case colum
                    Case CInt(0) 'codigo
                        sql &= " WHERE codcob LIKE @buscar"
                    Case CInt(1) 'nombre
                        sql &= " WHERE nomcob LIKE @buscar"
                End Select
            End If

            Dim cmd As New SqlClient.SqlCommand(sql, cn)
            ' The search text is wrapped in %, so "05" matches any code or name that contains 05.
            cmd.Parameters.AddWithValue("@buscar", "%" & Trim(txtBuscar.Text) & "%")
            Dim da As New SqlClient.SqlDataAdapter
            da.SelectCommand = cmd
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
            cn.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' This handler is also wired to the grid's KeyPress, so Enter in the grid, and not only in
    ''' txtBuscar, runs FILTRAR with whatever txtBuscar holds.
    ''' </summary>
    Private Sub txtBuscar_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBuscar.KeyPress, dgvAyuda.KeyPress
        If e.KeyChar = Chr(13) Then
            FILTRAR()
            Pn_Buscar.Visible = False
        End If
    End Sub

    Private Sub dgvAyuda_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvAyuda.KeyDown
        ' Enter and Escape act only when rows exist. Both store the current row's codcob, or 0 if
        ' it cannot be read, and then close the form.
        If dgvAyuda.RowCount > 0 Then
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Escape Then
                Try
                    Dim dRow As DataGridViewRow = dgvAyuda.Rows(dgvAyuda.CurrentRow.Index)
                    codigocob = dRow.Cells(0).Value
                Catch ex As Exception
                    codigocob = 0
                End Try
                Me.Close()
            End If
        End If
    End Sub
End Class
