' Shows the rows of the cobformaspago table in a read-only grid so the user can pick one. On load
' FILTRAR lists every row; typing a printable character in the grid opens a search panel seeded
' with that character, and pressing Enter there reruns FILTRAR filtered on the column the user was
' in. Picking a row by double-click, Enter or Escape copies its first cell into codigopag and
' closes the form. Callers read codigopag after the form closes.
Imports System.Data.SqlClient
Imports Sistema_de_Ventas.MdlVariables
Public Class AyuFormaPago
    ''' <summary>
    ''' Column index, stored as text, of the cell where the search started; FILTRAR compares it with
    ''' 0 (code) and 1 (name).
    ''' </summary>
    Private colum As String
    Private Col As Integer
    ''' <summary>
    ''' Must run after the DataSource is bound, because the columns it names exist only once the
    ''' query result is attached.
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
            .ColumnHeadersHeightSizeMode =
            DataGridViewColumnHeadersHeightSizeMode.AutoSize
            .DisplayedRowCount(True)
            .Dock = System.Windows.Forms.DockStyle.Fill
            .Font = New Font("Tahoma", 8)
            .MultiSelect = False
            .ReadOnly = True
            .RowHeadersVisible = False
            .RowsDefaultCellStyle.BackColor = Color.LightSteelBlue
            .SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
            .ShowEditingIcon = False
        End With

        With dgvAyuda.Columns("codpag")
            .Width = 70
            .HeaderText = "Código"
        End With

        With dgvAyuda.Columns("nompag")
            .HeaderText = "Nombre"
            .AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        End With

        ' The raw 0/1 flag is hidden, and descActivo shows it as NO/SI instead.
        With dgvAyuda.Columns("activo")
            .Width = 210
            .HeaderText = "Activo"
            .Visible = False
        End With

        With dgvAyuda.Columns("descActivo")
            .Width = 60
            .HeaderText = "Activo"
        End With
    End Sub

    Private Sub AyuFormaPago_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FILTRAR()
    End Sub

    Private Sub dgvAyuda_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles dgvAyuda.KeyPress
        ' Both branches open the search panel the same way; with an empty grid, Col keeps its last
        ' value (0 before any key), so the search falls back to the code column.
        If dgvAyuda.RowCount > 0 Then
            Dim row As DataGridViewRow
            row = dgvAyuda.CurrentRow
            Col = dgvAyuda.CurrentCell.ColumnIndex
            Select Case e.KeyChar
                ' Printable ASCII, space (32) through tilde (126); other keys are left to KeyDown
                ' or the grid.
                Case " " To "~"
                    colum = Col
                    Pn_Buscar.Visible = True
                    txtBuscar.Text = e.KeyChar
                    txtBuscar.Focus()
                    ' Puts the caret after the seed character so the user keeps typing instead of
                    ' overwriting it.
                    txtBuscar.SelectionStart = 1
            End Select
        Else
            Dim rows As DataGridViewRow
            rows = dgvAyuda.CurrentRow
            Select Case e.KeyChar
                Case " " To "~"
                    colum = Col
                    Pn_Buscar.Visible = True
                    txtBuscar.Text = e.KeyChar
                    txtBuscar.Focus()
                    txtBuscar.SelectionStart = 1
            End Select
        End If
    End Sub

    Private Sub dgvAyuda_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAyuda.CellDoubleClick
        If dgvAyuda.RowCount > 0 Then
            Dim row As DataGridViewRow
            row = dgvAyuda.Rows(dgvAyuda.CurrentRow.Index)
            codigopag = row.Cells(0).Value
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the database. With a blank search box it lists every row. Otherwise
    ''' colum picks an exact match on codpag or nompag, and any other column lists every row. For
    ''' example, typing "Efectivo" from the Nombre column runs WHERE nompag = 'Efectivo'.
    ''' </summary>
    Sub FILTRAR()
        Dim Con As New SqlConnection(StrCon)
        Dim strSql As String = ""
        Try
            Con.Open()
            If Trim(txtBuscar.Text) = "" Then
                strSql = "SELECT codpag,nompag, activo, "
                ' Maps activo 0 to NO and 1 to SI; any other value gives NULL.
                strSql = strSql & " case activo when 0 then 'NO' when 1 then 'SI' END as descActivo "
                strSql = strSql & " FROM cobformaspago"
            Else
                Select Case colum
                    Case 0
                        strSql = "SELECT codpag,nompag, activo, "
                        strSql = strSql & " case activo when 0 then 'NO' when 1 then 'SI' END as descActivo "
                        strSql = strSql & " FROM cobformaspago"
                        strSql = strSql & " WHERE codpag=@buscar"
                    Case 1
                        strSql = "SELECT codpag,nompag, activo, "
                        strSql = strSql & " case activo when 0 then 'NO' when 1 then 'SI' END as descActivo "
                        strSql = strSql & " FROM cobformaspago"
                        strSql = strSql & " WHERE nompag =@buscar"
                    Case Else
                        strSql = "SELECT codpag,nompag, activo, "
                        strSql = strSql & " case activo when 0 then 'NO' when 1 then 'SI' END as descActivo "
                        strSql = strSql & " FROM cobformaspago"
                End Select
            End If
            Dim cmd As New SqlCommand(strSql, Con)
            ' Added in every case, though only the filtered queries use it.
            cmd.Parameters.AddWithValue("@buscar", Trim(txtBuscar.Text))
            Dim da As New SqlDataAdapter
            da.SelectCommand = cmd
            Dim ds As New DataSet
            da.Fill(ds)
            dgvAyuda.DataSource = ds.Tables(0)
            FormatGrid()
            Pn_Buscar.Visible = False
            dgvAyuda.Focus()
            Con.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Con.Dispose()
        End Try
    End Sub

    Private Sub txtBuscar_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBuscar.KeyPress
        ' Enter arrives here as character code 13, the same value as Keys.Enter.
        If AscW(e.KeyChar) = Keys.Enter Then
            FILTRAR()
            Pn_Buscar.Visible = False
        End If

    End Sub

    Private Sub dgvAyuda_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvAyuda.KeyDown
        If dgvAyuda.RowCount > 0 Then
            ' Escape also picks the current row, exactly like Enter, rather than cancelling.
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Escape Then
                Dim row As DataGridViewRow
                row = dgvAyuda.Rows(dgvAyuda.CurrentRow.Index)
                codigopag = row.Cells(0).Value
                Me.Close()
            End If
        End If
    End Sub

End Class
