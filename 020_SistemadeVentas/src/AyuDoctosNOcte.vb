' Shows a lookup list of documents returned by the stored procedure sp_venEncabezado_nocte for the
' current grupodoc and codigodoc, and hands the chosen document number back through numerodoc
' before the form closes. Load fills the grid and FormatGrid styles it. A printable key typed in
' one of the first three columns opens the search panel seeded with that key. Enter in the panel
' runs FILTRAR, which reloads the same procedure result and narrows it on the column recorded in
' colum. A double-click, Enter or Escape on the grid ends the lookup.
Imports System.Data
Imports System.Data.SqlClient
Public Class AyuDoctosNOcte
    ''' <summary>
    ''' Index of the grid column where the last key was typed, stored as text; FILTRAR reads it to
    ''' choose the column to filter on.
    ''' </summary>
    Dim colum As String

    ''' <summary>
    ''' Styles the bound grid and sizes the five expected columns; it runs after each DataSource
    ''' assignment because newly generated columns arrive with default widths and headers. If the
    ''' result lacks one of these column names, Columns(...) yields Nothing and the With block
    ''' throws, which the calling Try reports in a message box.
    ''' </summary>
    Private Sub FormatGrid()
        With dgvAyuda
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            ' Reordering changes only DisplayIndex, so the ColumnIndex saved in colum still
            ' matches the DataTable column that FILTRAR filters on.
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
            .Width = 70 'Ancho de campos
            .HeaderText = "Número Documento"

        End With

        With dgvAyuda.Columns("fecdoc")
            .Width = 70 'Ancho de campos 
            .HeaderText = "Fecha Documento"

        End With

        With dgvAyuda.Columns("codbod")
            .Width = 70 'Ancho de campos
            .HeaderText = "Bodega Origen"

        End With
        With dgvAyuda.Columns("boddes")
            .Width = 70 'Ancho de campos
            .HeaderText = "Bodega Destino"

        End With
        With dgvAyuda.Columns("glosa")
            .Width = 230 'Ancho de campos
            .HeaderText = "Glosa"

        End With

    End Sub

    Private Sub dgvAyuda_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dgvAyuda.KeyPress
        If dgvAyuda.CurrentCell Is Nothing Then Exit Sub
        Dim Fila As DataGridViewRow = dgvAyuda.CurrentRow
        Dim col As Integer = dgvAyuda.CurrentCell.ColumnIndex
        ' Recorded on every key press, even keys that do not open the search, so colum follows the
        ' last column typed in; the integer becomes text, e.g. column 2 is stored as "2".
        colum = col

        Select Case colum
            ' Only the first three columns start a search; the range test converts colum back to a
            ' number.
            Case 0 To 2
                Select Case e.KeyChar
                    ' Printable ASCII from space through '~'; control keys such as Enter and
                    ' Escape fall outside the range and are left to KeyDown.
                    Case Microsoft.VisualBasic.ChrW(Keys.Space) To Microsoft.VisualBasic.ChrW(126)
                        Pn_Buscar.Visible = True
                        txtBuscar.Text = e.KeyChar
                        txtBuscar.Focus()
                        ' Puts the caret after the seeded character, so typing 'A' then 'B' leaves
                        ' "AB" in the box instead of replacing the first letter.
                        txtBuscar.SelectionStart = 1
                End Select
        End Select

    End Sub

    Private Sub AyuDoctosNOcte_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim cnStrBuilder As New ClsConexión
        ' Called before the connection is created from StrCon.
        cnStrBuilder.BDD_("Inventario")
        Dim SQL As String

        Dim Conexion As New SqlClient.SqlConnection(StrCon)
        Dim Comando As SqlClient.SqlCommand
        Dim adaptador As SqlClient.SqlDataAdapter
        Dim DataSet As DataSet

        Try
            Conexion.Open()

            SQL = "exec sp_venEncabezado_nocte @grupodoc, @codigodoc"
            Comando = New SqlClient.SqlCommand(SQL, Conexion)
            ' The procedure's arguments come from variables that are not fields of this form;
            ' grupodoc is read through MdlVariables here and unqualified in FILTRAR.
            Comando.Parameters.AddWithValue("@grupodoc", MdlVariables.grupodoc)
            Comando.Parameters.AddWithValue("@codigodoc", codigodoc)
            adaptador = New SqlClient.SqlDataAdapter
            adaptador.SelectCommand = Comando

            DataSet = New DataSet()

            adaptador.Fill(DataSet)

            ' Only the first result set of the procedure is shown.
            dgvAyuda.DataSource = DataSet.Tables(0)
            FormatGrid()

            Conexion.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' Dispose runs whether Fill succeeds or throws, so the connection is released even
            ' when the error message is shown.
            Conexion.Dispose()
        End Try

    End Sub

    Private Sub dgvAyuda_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvAyuda.CellDoubleClick
        Dim columna As Integer = e.ColumnIndex
        Dim fila As Integer = e.RowIndex
        ' Header cells report -1 for the row or column, so double-clicking a header neither sets
        ' numerodoc nor closes the form.
        If columna >= 0 And fila >= 0 Then
            'Cargamos las variables a utilizar. 

            numerodoc = dgvAyuda.Rows(fila).Cells("numinv").Value.ToString()


            ' numerodoc is not a field of this form, so the value set above stays readable after
            ' Close.
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Reloads the list, keeps the rows whose searched column holds the search text, hides the search
    ''' box and gives focus back to the grid.
    ''' </summary>
    Sub FILTRAR()

        Dim cnStrBuilder As New ClsConexión
        cnStrBuilder.BDD_("Inventario")
        Dim Conexion As New SqlClient.SqlConnection(StrCon)
        Dim Comando As SqlClient.SqlCommand
        Dim adaptador As SqlClient.SqlDataAdapter
        Dim DataSet As DataSet
        Dim SQL As String
        SQL = ""

        Try
            Conexion.Open()

            ' With a blank box the full list comes back and any earlier filter is dropped, because
            ' a new DataSet replaces the old one.
            If Trim(txtBuscar.Text) = "" Then
                SQL = "exec sp_venEncabezado_nocte @grupodoc, @codigodoc"
            Else
                Select Case colum
                    Case "0"
                        SQL = "exec sp_venEncabezado_nocte @grupodoc, @codigodoc"
                    Case "1"
                        SQL = "exec sp_venEncabezado_nocte @grupodoc, @codigodoc"
                    Case "2"
                        SQL = "exec sp_venEncabezado_nocte @grupodoc, @codigodoc"
                End Select
            End If

            Comando = New SqlClient.SqlCommand(SQL, Conexion)
            Comando.Parameters.AddWithValue("@grupodoc", grupodoc)
            Comando.Parameters.AddWithValue("@codigodoc", codigodoc)
            adaptador = New SqlClient.SqlDataAdapter
            adaptador.SelectCommand = Comando

            DataSet = New DataSet()

            adaptador.Fill(DataSet)
            ' The procedure takes no search text, so its rows are filtered here on the column the search began in.
            If Trim(txtBuscar.Text) <> "" Then DataSet.Tables(0).DefaultView.RowFilter = String.Format("Convert([{0}], 'System.String') LIKE '%{1}%'",
                DataSet.Tables(0).Columns(CInt(colum)).ColumnName, Replace(Trim(txtBuscar.Text), "'", "''"))

            ' Binding a DataTable shows its DefaultView, so the RowFilter set above takes effect
            ' in the grid.
            dgvAyuda.DataSource = DataSet.Tables(0)
            FormatGrid()
            Pn_Buscar.Visible = False
            dgvAyuda.Focus()
            Conexion.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Conexion.Dispose()
        End Try
    End Sub

    Private Sub txtBuscar_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBuscar.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            FILTRAR()
            ' Hidden again here so the panel also closes when FILTRAR stops in its Catch before
            ' its own hiding step.
            Pn_Buscar.Visible = False
        End If
    End Sub

    Private Sub dgvAyuda_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvAyuda.KeyDown
        Dim row As DataGridViewRow

        ' Escape as well as Enter stores the current row's first cell before closing; with no
        ' current row the form closes and numerodoc keeps whatever value it already had.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Escape Then
            If Me.dgvAyuda.CurrentRow IsNot Nothing Then
                row = Me.dgvAyuda.Rows(Me.dgvAyuda.CurrentRow.Index)

                numerodoc = row.Cells(0).Value
            End If
            Me.Close()
        End If
    End Sub

    Private Sub dgvAyuda_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvAyuda.CellContentClick

    End Sub
End Class
