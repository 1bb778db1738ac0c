''' <summary>
''' Shows a lookup grid of the branches that belong to the client whose key is in codigocte, read
''' from CONSucursales, and returns the chosen branch code through codigosuc. Loading and every
''' search bind the query result to dgvAyuda and restyle it with FormatGrid. A printable key in the
''' grid opens the search panel and records the column, and Enter in txtBuscar runs FILTRAR. Every
''' query keeps the rutcte condition, so a search only narrows that client's branches. Double-click,
''' Enter or Escape returns the current row's code and closes the form.
''' </summary>
Public Class ayuSucursalesCliente

    ''' <summary>
    ''' Column index, stored as text, where the last search started; FILTRAR selects the filtered
    ''' field from it.
    ''' </summary>
    Dim colum As String
    ''' <summary>
    ''' Rerun after each rebinding, since new columns lose their headers and widths; unlike the
    ''' other lookup, nomsuc keeps a fixed width of 210.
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
        With dgvAyuda.Columns("codsuc")
            .Width = 70
            .HeaderText = "Código"
        End With
        With dgvAyuda.Columns("nomsuc")
            .Width = 210
            .HeaderText = "Nombre"
        End With
    End Sub


    Private Sub ayuSucursalesCliente_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cn As New ClsConexión
        Dim Sql As String

        Dim cn2 As New SqlClient.SqlConnection(StrCon)
        Try
            ' Load does not call BDD_; the connection is built from whatever StrCon holds when the
            ' form opens.
            cn2.Open()
            Sql = "SELECT codsuc, nomsuc FROM CONSucursales"
            Sql &= " WHERE rutcte = @rutcte"

            Dim SQLKRDR As New SqlClient.SqlCommand(Sql, cn2)
            ' codigocte must be set before the form loads; otherwise the list shows no client's
            ' branches.
            SQLKRDR.Parameters.AddWithValue("@rutcte", codigocte)
            Dim da As New SqlClient.SqlDataAdapter
            da.SelectCommand = SQLKRDR
            Dim ds As New DataSet
            da.Fill(ds)
            dgvAyuda.DataSource = ds.Tables(0)
            FormatGrid()
            cn2.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            cn2.Close()
        End Try
    End Sub

    Private Sub dgvAyuda_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dgvAyuda.KeyPress
        Dim Fila As DataGridViewRow = dgvAyuda.CurrentRow
        ' With no current cell, the previously stored search column is reused.
        Dim columna As Integer = If(Me.dgvAyuda.CurrentCell Is Nothing, CInt(colum), Me.dgvAyuda.CurrentCell.ColumnIndex)
        Select Case e.KeyChar
            ' Only characters from space to tilde start a search; the typed character becomes the
            ' first character of the search text.
            Case " "c To "~"c
                colum = columna
                Pn_Buscar.Visible = True
                txtBuscar.Text = e.KeyChar
                txtBuscar.Focus()
                txtBuscar.SelectionStart = 1
        End Select
    End Sub


    Private Sub dgvAyuda_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAyuda.CellDoubleClick
        Dim columna As Integer = e.ColumnIndex
        Dim fila As Integer = e.RowIndex
        ' Rejects header clicks, which report index -1.
        If (columna >= 0) And (fila >= 0) Then
            ' Cell 0 holds codsuc, normalized through CInt before being stored as text.
            codigosuc = CInt(dgvAyuda.Rows(fila).Cells(0).Value).ToString()
            Me.Close()
        End If
    End Sub


    Sub FILTRAR()
        Dim cn As New ClsConexión
        ' Called before StrCon is read to build the connection below.
        cn.BDD_("Contabilidad")

        Dim Sql As String
        Dim sqlfiltro As String
        Dim cn2 As New SqlClient.SqlConnection(StrCon)

        sqlfiltro = ""
        Try
            cn2.Open()
            ' Empty or blank text keeps only the client condition, restoring that client's full
            ' list.
            If Trim(txtBuscar.Text) = "" Then
                Sql = "SELECT codsuc, nomsuc FROM CONSucursales"
                Sql &= " WHERE rutcte = @rutcte"
            Else
                ' Both columns use substring matching, so in column 0 the text "1" matches codes
                ' 1, 10 and 21 for this client.
                Select Case colum
                    Case 0
                        Sql = "SELECT codsuc, nomsuc FROM CONSucursales "
                        Sql &= " WHERE rutcte = @rutcte"
                        sqlfiltro = " AND codsuc LIKE '%' + @buscar + '%'"
                    Case 1
                        Sql = "SELECT codsuc, nomsuc FROM CONSucursales "
                        Sql &= " WHERE rutcte = @rutcte"
                        sqlfiltro = " AND nomsuc LIKE '%' + @buscar + '%'"
                End Select
            End If

            ' The column filter is appended as an AND after the rutcte condition, so it can only
            ' narrow the client's rows.
            Sql &= sqlfiltro
            Dim SQLKRDR As New SqlClient.SqlCommand(Sql, cn2)
            SQLKRDR.Parameters.AddWithValue("@rutcte", codigocte)
            ' The search text is trimmed here, matching the trimmed blank check above.
            SQLKRDR.Parameters.AddWithValue("@buscar", Trim(txtBuscar.Text))
            Dim da As New SqlClient.SqlDataAdapter
            da.SelectCommand = SQLKRDR
            Dim ds As New DataSet
            da.Fill(ds)
            dgvAyuda.DataSource = ds.Tables(0)
            FormatGrid()
            Pn_Buscar.Visible = False
            dgvAyuda.Focus()
            cn2.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            cn2.Close()
        End Try
    End Sub




    Private Sub txtBuscar_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBuscar.KeyPress
        If (e.KeyChar = Chr(13)) Then
            FILTRAR()
            Pn_Buscar.Visible = False
        End If

    End Sub


    Private Sub dgvAyuda_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles dgvAyuda.KeyDown
        ' Enter and Escape both take the current row's code; with no current row codigosuc keeps
        ' its previous value.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Escape Then
            Dim row As DataGridViewRow
            If dgvAyuda.CurrentRow IsNot Nothing Then
                row = dgvAyuda.Rows(dgvAyuda.CurrentRow.Index)
                ' The cell value is stored as is, without the CInt conversion used on
                ' double-click.
                codigosuc = row.Cells(0).Value
            End If
            Me.Close()
        End If
    End Sub


End Class
