''' <summary>
''' Shows sellers from VenVendedores in a read-only grid so the user can pick one, and hands the
''' choice back through Sistema_de_Ventas.MdlVariables. Load fills the grid, and FormatGrid styles
''' it after every reload. Typing a printable key in the grid opens the search panel with that key
''' already entered and remembers the current column in colum. Enter in the search box runs FILTRAR,
''' which reloads the grid filtered on that column. Double-click, Enter or Escape stores the current
''' row's code and name in codigoven and nomven, then closes the form.
''' </summary>
Public Class ayuVenVendedores
    ''' <summary>
    ''' Column index remembered when a search starts; FILTRAR matches 0 to codven and 1 to nomven.
    ''' It is declared as a String but is assigned and compared as an Integer.
    ''' </summary>
    Private colum As String
    Private oConexión As New ClsConexión
    ''' <summary>
    ''' When True, both queries keep only rows with deshabilitado = 0. Load reads it, so it must be
    ''' set before the form loads.
    ''' </summary>
    Public activos As Boolean = False

    ''' <summary>
    ''' Finds columns by the names codven and nomven, so it must run after DataSource is bound to a
    ''' table with those aliases.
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

        With dgvAyuda.Columns("codven")
            .Width = 70
            .HeaderText = "Código"
        End With

        With dgvAyuda.Columns("nomven")
            .Width = 300
            .HeaderText = "Nombre"
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        End With



    End Sub

    Private Sub ayuVenVendedores_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Called before the connection is built from StrCon.
        oConexión.BDD_("ventas")

        Dim cn As New SqlClient.SqlConnection(StrCon)
        Dim sqlstring As String
        Dim cms As SqlClient.SqlCommand
        Dim da As SqlClient.SqlDataAdapter
        Dim Ds As DataSet

        Try
            dgvAyuda.DataSource = Nothing
            cn.Open()
            sqlstring = "SELECT codven, rtrim(nomven) as nomven FROM VenVendedores"
            ' Added as WHERE because the base query has no condition yet.
            If activos Then sqlstring += " WHERE deshabilitado = 0"
            cms = New SqlClient.SqlCommand(sqlstring, cn)
            da = New SqlClient.SqlDataAdapter()
            da.SelectCommand = cms
            Ds = New DataSet
            da.Fill(Ds)
            dgvAyuda.DataSource = Ds.Tables(0)
            FormatGrid()
            cn.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub dgvAyuda_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dgvAyuda.KeyPress
        Dim rowAyuda As DataGridViewRow
        Dim columActiva As Integer
        rowAyuda = dgvAyuda.CurrentRow
        ' With no current cell, the last remembered column is kept.
        If dgvAyuda.CurrentCell Is Nothing Then
            columActiva = colum
        Else
            columActiva = dgvAyuda.CurrentCell.ColumnIndex
        End If
        Select Case e.KeyChar
            ' Printable ASCII from space to tilde starts a search; Enter and other control keys
            ' fall through.
            Case Chr(32) To Chr(126)
                colum = columActiva
                Pn_Buscar.Visible = True
                txtBuscar.Text = e.KeyChar
                txtBuscar.Focus()
                ' Puts the caret after the seeded character so the next keystrokes are appended.
                txtBuscar.SelectionStart = 1
        End Select
    End Sub

    Private Sub dgvAyuda_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvAyuda.CellDoubleClick
        ' A click on the header row gives RowIndex -1.
        If e.RowIndex < 0 Then Exit Sub
        Dim rowAyuda As DataGridViewRow
        rowAyuda = dgvAyuda.Rows(dgvAyuda.CurrentRow.Index)
        ' Cells 0 and 1 follow the SELECT order: code first, then name.
        Sistema_de_Ventas.MdlVariables.codigoven = rowAyuda.Cells(0).Value
        Sistema_de_Ventas.MdlVariables.nomven = rowAyuda.Cells(1).Value
        Me.Close()
    End Sub

    Sub FILTRAR()

        oConexión.bdd_("ventas")
        'declarar conexion 
        Dim cn As New SqlClient.SqlConnection(StrCon)
        Dim sqlstring As String
        Dim cms As SqlClient.SqlCommand

        Dim da As SqlClient.SqlDataAdapter
        Dim Ds As DataSet
        sqlstring = ""

        Try
            cn.Open()
            ' A blank or whitespace-only search reloads the full list.
            If Trim(txtBuscar.Text) = "" Then
                sqlstring = "SELECT codven, rtrim(nomven) as nomven FROM VenVendedores"
                If activos Then sqlstring += " WHERE deshabilitado = 0"
            Else
                Select Case colum
                    Case 0
                        sqlstring = "SELECT codven, rtrim(nomven) as nomven FROM VenVendedores "
                        ' Wildcards on both sides match anywhere in the value, so "12" matches
                        ' "0123".
                        sqlstring = sqlstring + "WHERE codven LIKE '%' + @buscar + '%'"
                    Case 1
                        sqlstring = "SELECT codven, rtrim(nomven) as nomven FROM VenVendedores "
                        sqlstring = sqlstring + "WHERE nomven LIKE '%' + @buscar + '%'"
                End Select
                ' Uses AND because this branch has already added a WHERE.
                If activos Then sqlstring += " AND deshabilitado = 0"
            End If

            cms = New SqlClient.SqlCommand(sqlstring, cn)
            ' The parameter is always bound, even when the unfiltered query does not use it.
            cms.Parameters.AddWithValue("@buscar", Trim(txtBuscar.Text))
            da = New SqlClient.SqlDataAdapter()
            da.SelectCommand = cms
            Ds = New DataSet
            da.Fill(Ds)
            dgvAyuda.DataSource = Ds.Tables(0)
            FormatGrid()
            Pn_Buscar.Visible = False
            dgvAyuda.Focus()
            cn.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            cn.Close()
        End Try


    End Sub

    Private Sub txtBuscar_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBuscar.KeyPress
        If e.KeyChar = Chr(13) Then
            Call FILTRAR()
            Pn_Buscar.Visible = False
        End If
    End Sub

    Private Sub dgvAyuda_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvAyuda.KeyDown
        ' Escape also copies the current row before closing, just as Enter does.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Escape Then
            If dgvAyuda.CurrentRow IsNot Nothing Then
                Dim rowAyuda As DataGridViewRow
                rowAyuda = dgvAyuda.Rows(dgvAyuda.CurrentRow.Index)
                Sistema_de_Ventas.MdlVariables.codigoven = rowAyuda.Cells(0).Value
                Sistema_de_Ventas.MdlVariables.nomven = rowAyuda.Cells(1).Value
            End If
            Me.Close()
        End If
    End Sub
End Class
