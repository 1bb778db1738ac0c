' Shows a lookup list of contract documents loaded from a stored procedure and returns the chosen
' document number to the caller through MdlVariables.numerodoc and numerodoc2. Typing a printable
' key while a cell in one of the first three data columns is selected opens a search box prefilled
' with that key. Pressing Enter there reloads the list, filters it on that column and selects a
' cell in the first row. Double-click, Enter or Escape in the grid record the selection and close
' the form. The form title comes from Tag, which is cleared when the form closes.
Imports Hefesto.DTE
Imports Hefesto.DTE.v033.Modelo
Imports SIMPLE_API
Imports SIMPLE_API.CertificadoX509

Imports Ayudantes
Imports Peldarex.Aws

Imports ClosedXML.Excel
Imports System.Runtime.InteropServices.Marshal

Public Class ayuDocumentosContrato
    Inherits DevComponents.DotNetBar.Office2007Form
    ''' <summary>
    ''' Holds the column index of the last key typed in the grid. FILTRAR reads it to decide which
    ''' column the search text filters and which cell to select after reloading.
    ''' </summary>
    Dim colum As String
    ''' <summary>
    ''' User level and profile, read from the logged-in user when the form loads.
    ''' </summary>
    Dim nivel As Integer = 0
    Dim per As Integer = 0
    Dim unUsuario As New Usuarios(MdlVariables.StrCon)

    ''' <summary>
    ''' Hides every column the procedure returns and then shows six of them by name in a fixed
    ''' display order. A missing column name throws inside the Try, and because the error is
    ''' swallowed, the columns not yet configured stay hidden. Runs after each reload and after each
    ''' sort.
    ''' </summary>
    Private Sub FormatGrid()
        Try
            dgvAyuda.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            dgvAyuda.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
            dgvAyuda.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            dgvAyuda.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCells

            With dgvAyuda
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToOrderColumns = True
                .AllowUserToResizeRows = False
                .AlternatingRowsDefaultCellStyle.BackColor = Color.Beige
                .BackColor = Color.White
                .BackgroundColor = Color.Lavender
                .BorderStyle = BorderStyle.None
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

            For Each mCol As DataGridViewColumn In dgvAyuda.Columns
                mCol.Visible = False
            Next

            With dgvAyuda.Columns("numdoc")
                .Width = 60
                .HeaderText = "Número Documento"
                .DisplayIndex = 0
                .Visible = True
            End With

            With dgvAyuda.Columns("fecdoc")
                .Width = 70
                .HeaderText = "Fecha Documento"
                .DisplayIndex = 1
                .Visible = True
            End With

            With dgvAyuda.Columns("fecmod")
                .Width = 70
                .HeaderText = "Última Modificación"
                .DefaultCellStyle.Format = "d"
                .DisplayIndex = 2
                .Visible = True
            End With

            With dgvAyuda.Columns("rut")
                .Width = 70
                .HeaderText = "Rut Cliente"
                .DisplayIndex = 3
                .Visible = True
            End With

            With dgvAyuda.Columns("nomcte")
                .Width = 200
                .HeaderText = "Nombre Cliente"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .DisplayIndex = 4
                .Visible = True
            End With

            With dgvAyuda.Columns("total")
                .Width = 70
                .HeaderText = "Total"
                .ReadOnly = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "N0"
                .DisplayIndex = 5
                .Visible = True
            End With

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The user is read before FILTRAR. txtBuscar is cleared so the first load is unfiltered.
    ''' </summary>
    Private Sub ayuDoctos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        unUsuario.login = MdlVariables.login_id
        unUsuario.Leer_Nivel()
        nivel = unUsuario.nivel
        per = unUsuario.perfil

        Me.Text = "LISTADO " & Me.Tag
        txtBuscar.Clear()

        FILTRAR()
    End Sub

    Private Sub dgvAyuda_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgvAyuda.KeyPress
        Dim fila As DataGridViewRow = dgvAyuda.CurrentRow
        If dgvAyuda.CurrentCell Is Nothing Then Exit Sub
        ' ColumnIndex follows the data source order, not DisplayIndex, so which visible columns
        ' fall in the 0 to 2 range depends on the column order the procedure returns.
        Dim ncol As Integer = dgvAyuda.CurrentCell.ColumnIndex
        ' Stored as text. The Select Case below and FILTRAR convert it back to a number.
        colum = ncol

        Select Case colum
            Case 0 To 2
                Select Case e.KeyChar
                    ' Only printable ASCII from space to tilde starts a search. The typed key
                    ' becomes the first character of the search, and the caret goes after it so
                    ' the user can keep typing.
                    Case " "c To "~"c
                        Pn_Buscar.Visible = True
                        txtBuscar.Text = e.KeyChar
                        txtBuscar.Focus()
                        txtBuscar.SelectionStart = 1
                    Case Else
                End Select
        End Select
    End Sub

    Private Sub dgvAyuda_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAyuda.CellDoubleClick
        Dim fila As DataGridViewRow
        ' Clicks on the header give row index -1 and are ignored.
        If e.RowIndex < 0 Then Exit Sub
        fila = dgvAyuda.Rows(e.RowIndex)
        ' Cell 0 is the first data-source column. Both globals get the same value, for the caller
        ' to read after the form closes.
        MdlVariables.numerodoc = fila.Cells(0).Value
        MdlVariables.numerodoc2 = fila.Cells(0).Value
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each call reruns the whole procedure and filters the rows on the client, so a search never
    ''' narrows the query itself.
    ''' </summary>
    Public Sub FILTRAR()
        Dim miConexion As New ClsConexión
        Dim ssql As String
        Dim sqlcon As New SqlClient.SqlConnection(MdlVariables.StrCon)
        Dim dataAdapter As SqlClient.SqlDataAdapter
        Dim dataSet As DataSet
        ssql = ""

        Try
            ' If loading fails after this line, the grid is left with no data.
            Me.dgvAyuda.DataSource = Nothing
            sqlcon.Open()

            ssql = " exec sp_cotContrato_Listado"

            dataAdapter = New SqlClient.SqlDataAdapter(ssql, sqlcon)
            dataSet = New DataSet
            ' Fill loads the procedure's first result set into Tables(0), which the row filter
            ' then narrows. CONVERT lets numeric and date columns match text. Quotes in the search
            ' are doubled, so searching 12'3 filters with LIKE '%12''3%'.
            dataAdapter.Fill(dataSet)
            ' The search text keeps the rows whose value in the column typed over contains it.
            If txtBuscar.Text.Trim <> "" Then dataSet.Tables(0).DefaultView.RowFilter = "CONVERT([" & dataSet.Tables(0).Columns(CInt(colum)).ColumnName & "], 'System.String') LIKE '%" & txtBuscar.Text.Trim.Replace("'", "''") & "%'"

            dgvAyuda.DataSource = dataSet.Tables(0)

            FormatGrid()

            sqlcon.Close()
            Pn_Buscar.Visible = False
            dgvAyuda.Focus()

            If dgvAyuda.RowCount < 1 Then
            Else
                ' colum values 0, 1 and 2 select the numdoc, rut and nomcte cell of the first row.
                ' Any other value, including Nothing before any key was typed, keeps the selection
                ' the grid chose.
                Select Case colum
                    Case "0"
                        dgvAyuda.CurrentCell = dgvAyuda.Rows(0).Cells("numdoc")
                    Case "1"
                        dgvAyuda.CurrentCell = dgvAyuda.Rows(0).Cells("rut")
                    Case "2"
                        dgvAyuda.CurrentCell = dgvAyuda.Rows(0).Cells("nomcte")
                    Case Else
                        Exit Sub
                End Select
            End If
        Catch ex As Exception
            ' Errors go to the log with their stack trace. The Finally still disposes the
            ' connection, which also closes it when the Close call was skipped.
            Log(MdlVariables.dirdellog, String.Format("ERROR – ‘{0}’", "Error al Cargar Datos " & Me.Name), ex.StackTrace, True, MessageBoxIcon.Error, "Error Conexión ")
        Finally
            sqlcon.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Enter runs the search and hides the panel; other keys only edit the text.
    ''' </summary>
    Private Sub txtBuscar_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBuscar.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.Chr(13) Then
            FILTRAR()
            Pn_Buscar.Visible = False
        End If
    End Sub

    Private Sub dgvAyuda_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvAyuda.KeyDown
        Dim fila As DataGridViewRow
        ' Enter and Escape both return the current row. With no current row, the exception sets
        ' both globals to 0.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Escape Then
            Try
                fila = dgvAyuda.Rows(dgvAyuda.CurrentRow.Index)
                MdlVariables.numerodoc = fila.Cells(0).Value
                MdlVariables.numerodoc2 = fila.Cells(0).Value
            Catch ex As Exception
                MdlVariables.numerodoc = 0
                MdlVariables.numerodoc2 = 0
            End Try
            Me.Close()
        End If
    End Sub

    Private Sub ayuDoctos2_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The next Load builds its title from whatever Tag the caller sets again.
        Me.Tag = ""
    End Sub

    Private Sub dgvAyuda_Sorted(ByVal sender As Object, ByVal e As EventArgs) Handles dgvAyuda.Sorted
        ' Reapplies the column layout after the user sorts a column.
        FormatGrid()
    End Sub

End Class
