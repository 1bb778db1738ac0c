''' <summary>
''' Lookup form that lists accounts of tipo 1 or 9 from conCtacte in dgvAyuda and returns the chosen
''' rutcte through codigocte. Load fills the grid sorted by name, and FormatGrid then styles it.
''' Typing a printable key in the grid opens Pn_Buscar with that key already entered and records the
''' current column in colum. Enter in txtBuscar then calls FILTRAR, which requeries by rut or by
''' name depending on that column. Double-click, Enter or Escape in the grid sets codigocte and
''' closes the form.
''' </summary>
Public Class ayuClientesAll

    ''' <summary>
    ''' Index of the grid column the search was started from, stored as text. FILTRAR matches it
    ''' against 0 (nomcte) and 1 (rutcte), which follows the order of the SELECT columns.
    ''' </summary>
    Dim colum As String

    Private Sub FormatGrid()
        Try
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


            ' Columns are looked up by the field names from the SELECT, so this must run after
            ' DataSource is set, as both callers do.
            With dgvAyuda.Columns("rutcte")
                .Width = 100
                .HeaderText = "Rut"
            End With


            With dgvAyuda.Columns("nomcte")
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .HeaderText = "Nombre"
            End With

            ' status stays hidden; it is read only by the loop below to colour rows.
            With dgvAyuda.Columns("status")
                .Width = 10
                .HeaderText = "Nombre"
                .Visible = False
            End With
            Dim fila As DataGridViewRow

            ' Rows whose status is 2 are painted red. A DBNull status is skipped so the comparison
            ' never receives a null.
            For Each fila In dgvAyuda.Rows
                If IsDBNull(fila.Cells("status").Value) = False Then

                    If fila.Cells("status").Value = 2 Then 'inhabilitado
                        fila.DefaultCellStyle.BackColor = Color.Red
                    End If
                End If
            Next

        Catch ex As Exception

        End Try
    End Sub

    Private Sub ayuClientesAll_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim CONX As New ClsConexión()
        Dim sql As String
        Dim cn As New SqlClient.SqlConnection(StrCon)
        Try
            cn.Open()
            ' The first list is ordered by name, while a blank search in FILTRAR orders by rut.
            sql = "SELECT nomcte, rutcte, status FROM conCtacte"
            sql = sql & " WHERE (tipo = 1 OR tipo = 9)"
            sql = sql & " ORDER BY nomcte"
            Dim da As New SqlClient.SqlDataAdapter(sql, cn)
            Dim ds As New DataSet
            da.Fill(ds)
            cn.Close()
            cn.Dispose()
            dgvAyuda.DataSource = ds.Tables(0)
            FormatGrid()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            cn.Dispose()
        End Try

    End Sub

    Private Sub dgvAyuda_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgvAyuda.KeyPress
        Dim Col As Integer
        Try
            ' If the grid has no current cell, the exception is ignored and Col stays 0, so the
            ' search targets the name column.
            Dim diew As DataGridViewRow = dgvAyuda.CurrentRow
            Col = dgvAyuda.CurrentCell.ColumnIndex
        Catch ex As Exception

        End Try
        Select Case e.KeyChar
            ' Printable ASCII from space to tilde opens the search panel with the typed character
            ' as the start of the text. SelectionStart = 1 puts the caret after it so further keys
            ' append.
            Case " "c To "~"c
                colum = Col
                Pn_Buscar.Visible = True
                txtBuscar.Text = e.KeyChar
                txtBuscar.Focus()
                txtBuscar.SelectionStart = 1
        End Select
    End Sub


    Private Sub dgvAyuda_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAyuda.CellDoubleClick
        Dim iColum As Integer = e.ColumnIndex
        Dim iRow As Integer = e.RowIndex

        ' Negative indexes come from header clicks and are ignored. Cells(1) is rutcte by SELECT
        ' order, and column reordering by the user changes only the display, not this index. CInt
        ' then ToString turns a value such as "0123" into "123".
        If iColum >= 0 And iRow >= 0 Then
            codigocte = CInt(dgvAyuda.Rows(iRow).Cells(1).Value).ToString()
            Me.Close()
        End If
    End Sub

    Public Sub FILTRAR()
        Dim CONX As New ClsConexión()
        ' BDD_ is called with "Contabilidad" before the connection is created from StrCon.
        CONX.BDD_("Contabilidad")
        Dim sql As String
        Dim cn As New SqlClient.SqlConnection(StrCon)
        sql = ""
        Try
            cn.Open()
            ' A blank search reloads every tipo 1 or 9 account, ordered by rut.
            If Trim(txtBuscar.Text) = "" Then
                sql = "SELECT nomcte, rutcte, status FROM conCtacte"
                sql = sql & " WHERE (tipo = 1 OR tipo = 9)"
                sql = sql & " ORDER BY rutcte"


            Else
                Select Case colum
                    Case CInt(1)  'rut
                        sql = "SELECT nomcte, rutcte, status FROM conCtacte"
                        sql = sql & " WHERE (tipo = 1 OR tipo = 9)"
                        sql = sql & "AND rutcte LIKE @buscar"
                        sql = sql & " ORDER BY rutcte"

                    Case CInt(0)  'nom
                        sql = "SELECT nomcte, rutcte, status FROM conCtacte"
                        sql = sql & " WHERE (tipo = 1 OR tipo = 9)"
                        sql = sql & "AND nomcte LIKE @buscar"
                        sql = sql & " ORDER BY nomcte"

                End Select
            End If

            Dim da As New SqlClient.SqlDataAdapter(sql, cn)
            ' The term is wrapped in %, so it matches anywhere: typing "ana" searches LIKE
            ' '%ana%'. The parameter is added even when the blank-search query has no @buscar.
            da.SelectCommand.Parameters.AddWithValue("@buscar", "%" & txtBuscar.Text.Trim & "%")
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

    Private Sub txtBuscar_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBuscar.KeyPress
        ' Chr(13) is Enter. FILTRAR hides the panel only when its query succeeds, and hiding it
        ' here covers the case where the query fails.
        If e.KeyChar = Chr(13) Then
            FILTRAR()
            Pn_Buscar.Visible = False
        End If
    End Sub

    Private Sub dgvAyuda_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvAyuda.KeyDown
        ' Enter and Escape both store the current row's rutcte. When no current row can be read,
        ' codigocte becomes 0 before the form closes.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Escape Then
            Try
                Dim dRow As DataGridViewRow = dgvAyuda.Rows(dgvAyuda.CurrentRow.Index)
                codigocte = dRow.Cells(1).Value
            Catch ex As Exception
                codigocte = 0
            End Try
            Me.Close()
        End If
    End Sub
End Class
