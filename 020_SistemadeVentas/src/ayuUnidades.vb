' Lookup dialog that lists units of measure (code and name from InvUnidadMedida) in a read-only
' grid and returns the chosen code through codigouni. Load fills the grid. Typing a printable
' character in the grid opens a search box seeded with that character and records the current
' column in colum. Pressing Enter in the box runs FILTRAR, which requeries with a LIKE filter on
' that column. A double-click, Enter or Escape in the grid stores the current row's code in
' codigouni and closes the form.
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Public Class ayuUnidades
    ''' <summary>
    ''' Index of the grid column where the search started, kept as text; FILTRAR filters on coduni
    ''' for 0 and on nomuni for 1.
    ''' </summary>
    Dim colum As String
    ''' <summary>
    ''' Columns are looked up by the names the SELECT returns, so this must run after DataSource is
    ''' bound; both callers call it right after binding.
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
        With dgvAyuda.Columns("coduni")
            .Width = 70
            .HeaderText = "Código"
        End With
        With dgvAyuda.Columns("nomuni")
            .Width = 210
            .HeaderText = "Nombre"
            ' The name column takes the remaining width, so it grows with the form.
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        End With
    End Sub

    Private Sub ayuUnidades_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Dim Cn As New ClsConexión
        Cn.BDD_("Inventario")

        Dim StrSql As String
        Dim ComSql As SqlCommand
        Dim DaSql As SqlDataAdapter
        Dim DS As DataSet
        Dim sConexion As New SqlConnection(StrCon)
        Try
            ' Clearing the binding first means a failed query leaves an empty grid rather than
            ' stale rows.
            dgvAyuda.DataSource = Nothing
            sConexion.Open()
            StrSql = "SELECT coduni, nomuni FROM InvUnidadMedida"
            ComSql = New SqlCommand(StrSql, sConexion)
            DaSql = New SqlDataAdapter()
            DaSql.SelectCommand = ComSql
            DS = New DataSet
            DaSql.Fill(DS)
            dgvAyuda.DataSource = DS.Tables(0)
            FormatGrid()
            sConexion.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sConexion.Close()
        End Try
    End Sub

    Private Sub dgvAyuda_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles dgvAyuda.KeyPress
        If dgvAyuda.CurrentCell Is Nothing Then Exit Sub
        Dim filaActual As DataGridViewRow = dgvAyuda.CurrentRow
        Dim columnaActual As Integer = dgvAyuda.CurrentCell.ColumnIndex
        Select Case e.KeyChar
            ' Only printable ASCII characters, space through tilde, start a search; Enter and
            ' Escape fall through to the KeyDown handler.
            Case " "c To "~"c
                colum = CStr(columnaActual)

                Me.Pn_Buscar.Visible = True
                txtBuscar.Text = e.KeyChar
                txtBuscar.Focus()
                ' The caret goes after the seeded character so the next keystrokes append to it
                ' instead of replacing it.
                txtBuscar.SelectionStart = 1
        End Select
    End Sub
    Private Sub dgvAyuda_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAyuda.CellDoubleClick
        Dim fila As Integer = e.RowIndex

        ' RowIndex is -1 when a header is double-clicked, and that case is ignored.
        If fila >= 0 Then
            codigouni = Me.dgvAyuda.Rows(fila).Cells(0).Value()
            Me.Close()
        End If
    End Sub
    Public Sub FILTRAR()
        Dim Cn As New ClsConexión
        Cn.BDD_("Inventario")
        Dim StrSql As String
        Dim ComSql As SqlCommand
        Dim DaSql As SqlDataAdapter
        Dim DS As DataSet
        Dim sConexion As New SqlConnection(StrCon)
        StrSql = ""
        Try
            sConexion.Open()

            ' A blank box reloads the full list, which also clears an earlier filter.
            If Trim(txtBuscar.Text) = "" Then
                StrSql = "SELECT coduni, nomuni FROM InvUnidadMedida"
            Else
                Select Case colum
                    Case 0
                        StrSql = "SELECT coduni, nomuni FROM InvUnidadMedida "
                        StrSql = StrSql & "WHERE coduni LIKE @buscar"
                    Case 1
                        StrSql = "SELECT coduni, nomuni FROM InvUnidadMedida "
                        StrSql = StrSql & "WHERE nomuni LIKE @buscar"
                End Select
            End If
            ComSql = New SqlCommand(StrSql, sConexion)
            ' The text is wrapped in wildcards for a contains match: typing kg sends %kg%, which
            ' matches any code or name holding kg anywhere.
            ComSql.Parameters.AddWithValue("@buscar", "%" & Me.txtBuscar.Text.Trim() & "%")
            DaSql = New SqlDataAdapter()
            DaSql.SelectCommand = ComSql
            DS = New DataSet
            DaSql.Fill(DS)
            dgvAyuda.DataSource = DS.Tables(0)
            FormatGrid()
            Me.Pn_Buscar.Visible = False
            dgvAyuda.Focus()
            sConexion.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sConexion.Close()
        End Try

    End Sub
    Private Sub txtBuscar_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtBuscar.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            FILTRAR()
            ' The panel is hidden here as well because FILTRAR hides it only when its query
            ' succeeds, so after an error the box would otherwise stay open.
            Me.Pn_Buscar.Visible = False
        End If
    End Sub

    Private Sub dgvAyuda_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dgvAyuda.KeyDown
        ' Escape is handled the same way as Enter, so it also returns the current row's code
        ' before closing.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Escape Then
            If dgvAyuda.CurrentRow IsNot Nothing Then
                Dim fila As DataGridViewRow = dgvAyuda.Rows(dgvAyuda.CurrentRow.Index)
                codigouni = fila.Cells(0).Value
            End If
            Me.Close()
        End If
    End Sub
End Class
