''' <summary>
''' A document-number lookup dialog that lists the rows returned by sp_venEncabezado for the current
''' grupodoc and codigodoc. Typing a printable character on one of the first three grid columns
''' opens a search panel and records that column in colum. Enter in the search box reruns the
''' procedure, passing the typed text as the argument that belongs to that column. A double click on
''' a data cell, or Enter or Escape in the grid, stores the row's first cell in numerodoc and closes
''' the form.
''' </summary>
Public Class AyuPartes

    Private colum As String

    ''' <summary>
    ''' Must run after binding, because the four named columns come from the procedure's result.
    ''' Both load and FILTRAR call it after every rebind.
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

        With dgvAyuda.Columns("numinv")
            .Width = 70
            .HeaderText = "Número Documento"
        End With
        With dgvAyuda.Columns("fecdoc")
            .Width = 70
            .HeaderText = "Fecha Documento"
        End With
        With dgvAyuda.Columns("rutcte")
            .Width = 70
            .HeaderText = "Rut Cliente"
        End With
        With dgvAyuda.Columns("nomcte")
            .Width = 250
            .HeaderText = "Nombre Cliente"
        End With

        ' Trims leading and trailing spaces from the text in the fourth column of every row.
        For Each r As DataGridViewRow In dgvAyuda.Rows
            r.Cells(3).Value = r.Cells(3).Value.ToString.Trim
        Next

    End Sub

    Private Sub FrmAyuPartes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim cn As New ClsConexión
        cn.BDD_("ventas")

        Dim stSQL As String
        Dim conn As New SqlClient.SqlConnection(StrCon)

        Try
            conn.Open()
            ' The procedure takes five positional arguments. grupodoc and codigodoc are
            ' concatenated into the text, the last three are 0 here, and FILTRAR replaces exactly
            ' one of them with @buscar.
            stSQL = "exec sp_venEncabezado " & grupodoc & ", " & codigodoc & ",0,0,0"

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
            ' The connection is closed on both the success and the error path.
            conn.Close()
        End Try

    End Sub

    Private Sub dgvAyuda_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dgvAyuda.KeyPress
        Dim row As DataGridViewRow
        row = dgvAyuda.CurrentRow
        Dim columna As Integer
        ' colum is updated from the current column on every key press, not only on printable keys.
        columna = dgvAyuda.CurrentCell.ColumnIndex

        colum = columna

        Select Case colum
            ' Only the first three columns open the search, matching the three procedure arguments
            ' FILTRAR can fill. A printable key on column 3 is ignored.
            Case 0 To 2
                Select Case AscW(e.KeyChar)
                    Case 32 To 126
                        Pn_Buscar.Visible = True
                        txtBuscar.Text = e.KeyChar
                        txtBuscar.Focus()
                        txtBuscar.SelectionStart = 1
                End Select
        End Select
    End Sub


    Private Sub dgvAyuda_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvAyuda.CellDoubleClick
        Dim columna As Integer = e.ColumnIndex
        Dim fila As Integer = e.RowIndex

        ' Double-clicking the column header gives RowIndex -1, so only data cells return a number.
        If (columna >= 0) And (fila >= 0) Then
            If (columna >= 0) And (fila >= 0) Then
                ' CInt followed by ToString normalises the value: a cell holding 42.0 or "0042"
                ' yields "42".
                numerodoc = CInt(dgvAyuda.Rows(fila).Cells(0).Value).ToString
                Me.Close()
            End If
        End If
    End Sub

    Sub FILTRAR()
        Dim cn As New ClsConexión
        cn.BDD_("ventas")
        Dim conn As New SqlClient.SqlConnection(StrCon)
        Dim stSQL As String = ""

        Try
            conn.Open()
            ' A blank or all-space box reruns the unfiltered call.
            If Trim(txtBuscar.Text) = "" Then
                stSQL = "exec sp_venEncabezado " & grupodoc & ", " & codigodoc & ",0,0,0"
            Else
                ' Column 0 fills the third argument, 1 the fourth and 2 the fifth. Typing "15" on
                ' column 1 runs sp_venEncabezado with grupodoc, codigodoc, 0, @buscar, 0 and
                ' @buscar = "15".
                Select Case colum
                    Case 0
                        stSQL = "exec sp_venEncabezado " & grupodoc & ", " & codigodoc & ",@buscar,0,0"
                    Case 1
                        stSQL = "exec sp_venEncabezado " & grupodoc & ", " & codigodoc & ",0,@buscar,0"
                    Case 2
                        stSQL = "exec sp_venEncabezado " & grupodoc & ", " & codigodoc & ",0,0,@buscar"
                End Select
            End If

            Dim cmd As SqlClient.SqlCommand
            cmd = New SqlClient.SqlCommand(stSQL, conn)
            ' The trimmed text is passed as typed, with no wildcards added.
            cmd.Parameters.AddWithValue("@buscar", txtBuscar.Text.Trim)

            Dim da As SqlClient.SqlDataAdapter
            da = New SqlClient.SqlDataAdapter
            da.SelectCommand = cmd

            Dim ds As DataSet
            ds = New DataSet
            da.Fill(ds)
            dgvAyuda.DataSource = ds.Tables(0)
            ' Rebinding brings a fresh set of columns, so the styling and trimming are applied
            ' again.
            FormatGrid()

            Pn_Buscar.Visible = False
            dgvAyuda.Focus()
            conn.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            conn.Close()
        End Try

    End Sub

    Private Sub txtBuscar_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBuscar.KeyPress
        ' Enter runs the filter. The extra hide also covers a filter that failed before reaching
        ' its own hide.
        If e.KeyChar = Chr(13) Then
            FILTRAR()
            Pn_Buscar.Visible = False
        End If
    End Sub

    Private Sub dgvAyuda_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvAyuda.KeyDown
        ' Escape also returns the current row's number; only with no rows does it close without one.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Escape Then
            Dim vr As DataGridViewRow
            If dgvAyuda.CurrentRow IsNot Nothing Then
                vr = dgvAyuda.Rows(dgvAyuda.CurrentRow.Index)
                ' Stores the raw first-cell value without the CInt step that the double-click path
                ' applies.
                numerodoc = vr.Cells(0).Value
            End If
            Me.Close()
        End If
    End Sub

    Private Sub AyuPartes_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

    End Sub
End Class
