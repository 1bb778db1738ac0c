' Lets the user pick a business unit from conUnidadNegocio and hands its code back through
' codigocen before the form closes. Loading fills dgvAyuda with every unit. Typing a printable key
' in the grid stores the current column in colum and opens the search panel seeded with that key.
' Enter in txtBuscar runs FILTRAR, which queries again with a contains-match on the stored column
' and returns focus to the grid. Enter or a double-click then stores the first cell of the chosen
' row, while Escape clears codigocen.
Imports System.Data.SqlClient

Public Class ayuCentroCosto

    Dim colum As String

    ''' <summary>
    ''' Runs after every rebind, because a new DataSource regenerates the grid's columns and drops
    ''' the header text and widths set here; the lookups by name rely on the query returning
    ''' idunineg and descripcion.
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

        With dgvAyuda.Columns("idunineg")
            .Width = 70
            .HeaderText = "Código"
        End With

        With dgvAyuda.Columns("descripcion")
            .Width = 210
            .HeaderText = "Nombre"
            ' Fill lets the name column take the width left over after the 70-pixel code column.
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        End With

    End Sub
    Private Sub ayuCentroCosto_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim xClas As New ClsConexión()
        Dim SQLString As String
        Dim EvtaNoSql As New SqlConnection(StrCon)

        Try
            dgvAyuda.DataSource = Nothing
            EvtaNoSql.Open()
            SQLString = "SELECT idunineg, descripcion FROM conUnidadNegocio"
            Dim cmmCDB As New SqlCommand(SQLString, EvtaNoSql)
            Dim dCDB As New SqlDataAdapter
            dCDB.SelectCommand = cmmCDB
            Dim dsCDB As New DataSet
            dCDB.Fill(dsCDB)
            ' The grid must be bound to the query's only table before FormatGrid can find its
            ' columns by name.
            dgvAyuda.DataSource = dsCDB.Tables(0)
            FormatGrid()
            EvtaNoSql.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            EvtaNoSql.Dispose()
        End Try

    End Sub

    Private Sub dgvAyuda_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dgvAyuda.KeyPress
        Dim fila As DataGridViewRow = dgvAyuda.CurrentRow
        ' With no current cell, the previous colum is reused; an unset colum goes through Val as
        ' an empty string and gives 0, the code column.
        Dim Valor As Integer = If(dgvAyuda.CurrentCell Is Nothing, CInt(Val(colum)), dgvAyuda.CurrentCell.ColumnIndex)

        Select Case e.KeyChar
            ' Only printable ASCII characters (space through tilde, codes 32 to 126) open the
            ' search; Enter, Escape and control keys are ignored here.
            Case " "c To "~"c
                colum = Valor
                Pn_Buscar.Visible = True
                txtBuscar.Text = e.KeyChar
                txtBuscar.Focus()
                ' The typed key is already in the box, so the caret goes after it and the next
                ' keys extend the search instead of replacing it.
                txtBuscar.SelectionStart = 1
                Exit Select

        End Select
    End Sub

    Private Sub dgvAyuda_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvAyuda.CellDoubleClick
        ' A negative row index means the column header was double-clicked, which picks nothing.
        If e.RowIndex < 0 Then Exit Sub
        Dim fila As DataGridViewRow = dgvAyuda.Rows(dgvAyuda.CurrentRow.Index)
        ' Cell 0 is idunineg, the unit code handed back through codigocen.
        codigocen = fila.Cells(0).Value
        Me.Close()
    End Sub

    Sub FILTRAR()
        Dim BD As New ClsConexión
        BD.BDD_("Contabilidad")
        Dim SQLString As String
        Dim EvtaNoCnx As New SqlConnection(StrCon)
        SQLString = ""

        Try
            EvtaNoCnx.Open()

            If Trim(txtBuscar.Text) = "" Then
                SQLString = "SELECT idunineg, descripcion FROM conUnidadNegocio"

            Else
                ' colum holds the column index as text; 0 filters on the code and 1 on the name.
                Select Case colum

                    Case 0
                        SQLString = " SELECT idunineg, descripcion FROM conUnidadNegocio "
                        SQLString += "WHERE idunineg LIKE @buscar"

                    Case 1
                        SQLString = " SELECT idunineg, descripcion FROM conUnidadNegocio "
                        SQLString += "WHERE descripcion LIKE @buscar"
                End Select

            End If
            Dim cmmCDB As New SqlCommand(SQLString, EvtaNoCnx)
            ' Wrapping the trimmed text in % makes a contains-match, e.g. 'ven' becomes '%ven%';
            ' the unfiltered query has no @buscar and ignores the parameter.
            cmmCDB.Parameters.AddWithValue("@buscar", "%" & Trim(txtBuscar.Text) & "%")
            Dim dCDB As New SqlDataAdapter
            dCDB.SelectCommand = cmmCDB
            Dim dsCDB As New DataSet
            dCDB.Fill(dsCDB)
            dgvAyuda.DataSource = dsCDB.Tables(0)
            FormatGrid()
            Pn_Buscar.Visible = False
            ' Focus goes back to the grid so Enter and Escape reach dgvAyuda_KeyDown for the final
            ' pick.
            dgvAyuda.Focus()
            EvtaNoCnx.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            EvtaNoCnx.Dispose()
        End Try
    End Sub


    Private Sub txtBuscar_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBuscar.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            FILTRAR()
            Pn_Buscar.Visible = False
        End If
    End Sub

    Private Sub dgvAyuda_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvAyuda.KeyDown
        ' The CurrentRow check stops Enter on an empty result from indexing a row that does not
        ' exist.
        If e.KeyCode = Keys.Enter AndAlso dgvAyuda.CurrentRow IsNot Nothing Then
            Dim fila As DataGridViewRow = dgvAyuda.Rows(dgvAyuda.CurrentRow.Index)
            MdlVariables.codigocen = fila.Cells(0).Value
            Me.Close()
        End If
        If e.KeyCode = Keys.Escape Then
            ' Escape clears codigocen, so closing without a pick leaves no code from an earlier
            ' choice.
            MdlVariables.codigocen = Nothing
            Me.Close()
        End If
    End Sub
End Class
