' Lets the user pick a customer account from conCtacte and hands its rutcte back through codigocte
' before the form closes. FILTRAR does all loading. With an empty txtBuscar it lists every account
' of tipo 1 or 9 whose status is not 1. Otherwise it filters on rut or name, depending on the
' column the grid's KeyPress handler stored in colum. Each rebind reruns FormatGrid and then
' paints status 2 rows red. Double-click, Enter or Escape on the grid takes the current row's
' rutcte and closes the form, which disposes itself once closed.
Imports System.Data.SqlClient
Public Class ayuClientes
    Dim colum As String

    ''' <summary>
    ''' Column names here must match those in FILTRAR's SELECT; rutcte and nomcte stay visible,
    ''' while digcte and status are hidden but their values stay in the rows.
    ''' </summary>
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

            With dgvAyuda.Columns("rutcte")
                .Width = 70
                .HeaderText = "Rut"

            End With

            With dgvAyuda.Columns("nomcte")
                .Width = 100
                .HeaderText = "Nombre"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With

            With dgvAyuda.Columns("status")
                .Width = 210
                .HeaderText = "Nombre"
                .Visible = False
            End With

            With dgvAyuda.Columns("digcte")
                .Width = 210
                .HeaderText = "Dv"
                .Visible = False
            End With

            With dgvAyuda.Columns("rut")
                .Width = 210
                .Visible = False
                .HeaderText = "Rut"
            End With

        Catch ex As Exception

            ' An error here, such as a column name missing from the bound table, goes to the log
            ' instead of stopping the lookup.
            Log(dirdellog, String.Format("ERROR – ‘{0}’", "Error al Cargar Datos ", Me.Name), ex.StackTrace, True, MessageBoxIcon.Warning, "Error Conexión ", False)
        End Try

    End Sub


    Private Sub ayuClientes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The search box is empty at load, so FILTRAR returns the unfiltered account list.
        FILTRAR()
    End Sub

    Private Sub dgvAyuda_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dgvAyuda.KeyPress
        Dim Valor As Integer
        Dim fila As DataGridViewRow = dgvAyuda.CurrentRow
        ' With no current cell, the property access throws and Valor keeps 0, which FILTRAR treats
        ' as a name search.
        Try
            Valor = dgvAyuda.CurrentCell.ColumnIndex
        Catch ex As Exception

        End Try

        Select Case e.KeyChar
            Case " "c To "~"c
                ' The column index is stored as text in colum for FILTRAR's Select Case.
                colum = Valor
                Pn_Buscar.Visible = True
                txtBuscar.Text = e.KeyChar
                txtBuscar.Focus()
                ' Puts the caret after the seeded character so further typing adds to it.
                txtBuscar.SelectionStart = 1
                Exit Select

        End Select
    End Sub

    Private Sub dgvAyuda_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvAyuda.CellDoubleClick
        Dim X As Integer = e.ColumnIndex
        Dim Y As Integer = e.RowIndex

        ' Header cells give negative indexes, so only double-clicks on data cells pick an account.
        If X >= 0 And Y >= 0 Then
            ' Cell 1 is rutcte, while cell 0 is the formatted RUT text; CInt then ToString turns
            ' it into plain digits, e.g. 1234 becomes "1234".
            codigocte = CInt(dgvAyuda.Rows(Y).Cells(1).Value).ToString

            Me.Close()
        End If

    End Sub

    Sub FILTRAR()
        Dim xClas As New ClsConexión()

        Dim SQLString As String
        Dim EvtaNoCnx As New SqlConnection(StrCon)
        SQLString = ""

        Try
            EvtaNoCnx.Open()

            If Trim(txtBuscar.Text) = "" Then
                ' RUT joins the number and its check digit, e.g. rutcte 1234 and digcte 5 give
                ' '1234-5'; RTRIM removes the padding that CONVERT to char adds.
                SQLString = "SELECT RTRIM(CONVERT(char, rutcte)) + '-' + RTRIM(CONVERT(char, digcte)) as RUT,"
                SQLString += " rutcte,digcte, nomcte, status"
                SQLString += " FROM conCtacte"
                ' Only accounts of tipo 1 or 9 are offered, and status 1 rows are left out
                ' entirely.
                SQLString += " WHERE (tipo = 1 OR tipo = 9) AND status <> 1 "
                SQLString += " ORDER BY nomcte"
            Else
                ' colum 1 is the rutcte column; any other column, including the RUT column 0,
                ' searches by name.
                Select Case colum

                    Case 1 'Buscar por el rut 
                        SQLString = "SELECT RTRIM(CONVERT(char, rutcte)) + '-' + RTRIM(CONVERT(char, digcte)) as RUT,"
                        SQLString += " rutcte,digcte, nomcte, status"
                        SQLString += " FROM conCtacte"
                        SQLString += " WHERE (tipo = 1 OR tipo = 9) AND status <> 1 "
                        ' LIKE on the numeric rutcte compares its text form, so '%123%' matches
                        ' any rut containing 123.
                        SQLString += " AND rutcte LIKE @buscar"
                        SQLString += " ORDER BY rutcte"


                    Case Else 'Buscar por el NOMBRE
                        SQLString = "SELECT RTRIM(CONVERT(char, rutcte)) + '-' + RTRIM(CONVERT(char, digcte)) as RUT,"
                        SQLString += " rutcte,digcte, nomcte, status"
                        SQLString += " FROM conCtacte"
                        SQLString += " WHERE (tipo = 1 OR tipo = 9) AND status <> 1 "
                        SQLString += " AND nomcte LIKE @buscar"
                        SQLString += " ORDER BY nomcte"

                End Select

            End If

            Dim dCDB As New SqlDataAdapter(SQLString, EvtaNoCnx)
            dCDB.SelectCommand.Parameters.AddWithValue("@buscar", "%" & txtBuscar.Text.Trim & "%")
            Dim dsCDB As New DataSet
            dCDB.Fill(dsCDB)
            ' Clearing DataSource first detaches the previous table so the new one binds from
            ' scratch, and FormatGrid then styles the regenerated columns.
            dgvAyuda.DataSource = Nothing
            dgvAyuda.DataSource = dsCDB.Tables(0)
            FormatGrid()
            Pn_Buscar.Visible = False
            dgvAyuda.Focus()
            EvtaNoCnx.Close()
            EvtaNoCnx.Dispose()

            'Coloreamos las filas cuando esten dadas de baja 
            For Each FILA As DataGridViewRow In dgvAyuda.Rows
                ' Painting has to follow the rebind because the new rows carry no earlier styles;
                ' DBNull values are skipped so only real status values are compared with 2.
                If Not IsDBNull(FILA.Cells("status").Value) Then

                    ' Status 2 rows are still listed, but in red; status 1 never reaches the grid
                    ' because the query excludes it.
                    If FILA.Cells("status").Value = 2 Then
                        FILA.DefaultCellStyle.BackColor = Color.Red
                    End If
                End If

            Next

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
        If IsDBNull(dgvAyuda.CurrentRow) Then Me.Close()
        ' An empty grid has no current row, so any key closes the form without setting codigocte.
        If IsNothing(dgvAyuda.CurrentRow) Then
            Me.Close()
            Exit Sub
        End If
        ' Escape as well as Enter stores the current row's rutcte in codigocte before closing.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Escape Then
            Dim fila As DataGridViewRow = dgvAyuda.Rows(dgvAyuda.CurrentRow.Index)
            codigocte = fila.Cells(1).Value
            Me.Close()
        End If

    End Sub

    Private Sub ayuClientes_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        ' Disposing on close frees the form and its controls once the pick is made.
        Me.Dispose()

    End Sub


End Class
