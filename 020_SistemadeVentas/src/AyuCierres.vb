' Shows a read-only lookup grid of the rows in pvtMovCajaEnc with tipo=1 and estado=1, and hands
' the chosen row's first cell back through MdlVariables.numerodoc and numerodoc2 before closing.
' On load the form reads the current user's level and profile, then FILTRAR runs the query and
' binds the grid. Typing a printable key in grid column 0 to 2 opens the search panel seeded with
' that key. Enter in the search box runs FILTRAR again, which filters on the column remembered in
' colum. FormatGrid restyles the grid after every load and every sort.
Imports System.Data.SqlClient

Public Class ayuCierres
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub
    ''' <summary>
    ''' Finds columns by name, so it only works after FILTRAR has bound a DataSource with those four
    ''' columns. Any exception is swallowed, which can leave the grid only partly styled.
    ''' </summary>
    Private Sub FormatGrid()
        Try
            dgvAyuda.ColumnHeadersHeightSizeMode = Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            dgvAyuda.ColumnHeadersHeightSizeMode = Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
            dgvAyuda.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            dgvAyuda.AutoSizeRowsMode = Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
            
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
            With dgvAyuda.Columns("correlativo")
                .Width = 60
                .HeaderText = "Número Documento"
            End With


            With dgvAyuda.Columns("cajerocierre")
                .Width = 70
                .HeaderText = "Cajero"
            End With
            With dgvAyuda.Columns("fechainicio")
                .Width = 70
                .HeaderText = "Fecha Apertura"
            End With
            With dgvAyuda.Columns("fechacierre")
                .Width = 70
                .HeaderText = "Fecha Cierre"
            End With
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Holds the index of the column where the user last typed. FILTRAR uses it to choose both the
    ''' filter clause and the cell to focus. It starts empty, so the first load adds no filter.
    ''' </summary>
    Dim colum As String
    ''' <summary>
    ''' nivel and per are filled in the Load handler from the user record.
    ''' </summary>
    Dim nivel As Integer = 0
    Dim per As Integer = 0


    ''' <summary>
    ''' Built when the form is created, so MdlVariables.StrCon must already be set at that point.
    ''' </summary>
    Dim unUsuario As New Usuarios(Sistema_de_Ventas.MdlVariables.StrCon)

    Private Sub ayuCierres_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The login must be assigned before Leer_Nivel, since the level and profile are read for
        ' that login.
        unUsuario.login = MdlVariables.login_id
        unUsuario.Leer_Nivel()
        nivel = unUsuario.nivel
        per = unUsuario.perfil
        Me.Text = "LISTADO " & Me.Tag
        Me.txtBuscar.Clear()
        FILTRAR()
    End Sub

    Private Sub dgvAyuda_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dgvAyuda.KeyPress
        Dim drFil As DataGridViewRow
        drFil = Me.dgvAyuda.CurrentRow
        Dim columna As Integer
        ' After a search that found no rows there is no current cell; the last searched column
        ' is kept, so typing still opens the search box.
        If Me.dgvAyuda.CurrentCell IsNot Nothing Then
            columna = Me.dgvAyuda.CurrentCell.ColumnIndex
            Me.colum = columna
        End If
        ' The string index is compared as a number. Only columns 0, 1 and 2 open the search. For
        ' example, pressing "A" in column 1 shows the panel with "A" in the box.
        Select Case Me.colum
            Case 0 To 2
                Dim c As Char = e.KeyChar
                Select Case c
                    Case " "c To "~"c
                        Me.Pn_Buscar.Visible = True
                        Me.txtBuscar.Text = e.KeyChar 'Asignarle el valor de la letra presionada
                        Me.txtBuscar.Focus()
                        ' Puts the caret after the seeded character, so the next keystroke is
                        ' appended to it instead of replacing it.
                        Me.txtBuscar.SelectionStart = 1
                End Select
        End Select
    End Sub

    Private Sub dgvAyuda_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvAyuda.CellDoubleClick
        Dim drFil As DataGridViewRow
        If Me.dgvAyuda.CurrentRow Is Nothing Then Exit Sub
        drFil = Me.dgvAyuda.Rows.Item(Me.dgvAyuda.CurrentRow.Index)
        ' Column 0 is correlativo. Both shared variables receive it, and the caller reads them
        ' after the form closes.
        Sistema_de_Ventas.MdlVariables.numerodoc = drFil.Cells.Item(0).Value
        Sistema_de_Ventas.MdlVariables.numerodoc2 = drFil.Cells.Item(0).Value
        Me.Close()
    End Sub
    Sub FILTRAR()
        Dim cls As New Sistema_de_Ventas.ClsConexión
        Dim StrCon As New SqlClient.SqlConnection(MdlVariables.StrCon)
        Dim sql As String = ""
        Try
            ' Unbinding first makes the grid drop the previous result and its columns before the
            ' new table is attached.
            Me.dgvAyuda.DataSource = Nothing
            StrCon.Open()
            sql = " SELECT correlativo,cajerocierre,fechainicio,fechacierre FROM pvtMovCajaEnc WHERE tipo=1 AND estado=1 "
            Select Case Me.colum
                Case "0" 'CORRELATIVO


                    sql = sql + " AND CORRELATIVO like '%' + @buscar + '%'"
                Case "1"
                    sql = sql + " AND cajerocierre like '%' + @buscar + '%'"
                Case "2"
                    sql = sql + " AND FECHAINICIO like '%' + @buscar + '%'"
                Case "2"
                    sql = sql + " AND FECHAcierre like '%' + @buscar + '%'"

            End Select

            Dim SDA As New SqlClient.SqlDataAdapter(sql, StrCon)
            SDA.SelectCommand.Parameters.AddWithValue("@buscar", Me.txtBuscar.Text.Trim)
            Dim DS As New DataSet
            SDA.Fill(DS)
            Me.dgvAyuda.DataSource = DS.Tables(0)
            FormatGrid()
            
            StrCon.Close()
            Me.Pn_Buscar.Visible = False
            Me.dgvAyuda.Focus()

            ' When there are no rows, no current cell is set. This is why the KeyPress handler
            ' keeps the last colum when CurrentCell is Nothing.
            If Me.dgvAyuda.RowCount < 1 Then

            Else
                Select Case Me.colum
                    Case "0"

                        Me.dgvAyuda.CurrentCell = Me.dgvAyuda.Rows(0).Cells("correlativo")
                    Case "1"

                        Me.dgvAyuda.CurrentCell = Me.dgvAyuda.Rows(0).Cells("cajerocierre")
                    Case "2"

                        Me.dgvAyuda.CurrentCell = Me.dgvAyuda.Rows(0).Cells("fechainicio")
                    Case "3"

                        Me.dgvAyuda.CurrentCell = Me.dgvAyuda.Rows(0).Cells("fechacierre")
                    Case Else

                        Exit Sub
                End Select
            End If
        Catch ex As Exception
            ' On any failure the message and stack trace go to MdlVariables.Log. The grid stays
            ' empty because its DataSource was already cleared.
            MdlVariables.Log(MdlVariables.dirdellog, String.Format("ERROR – ‘{0}’", "Error al Cargar Datos ", Me.Name), ex.StackTrace, True, MessageBoxIcon.Exclamation, "Error Conexión ", False)
        Finally
            ' Runs on both the success and the error path, so the connection is closed either way.
            StrCon.Close()
        End Try

    End Sub



    Private Sub txtBuscar_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBuscar.KeyPress
        If e.KeyChar = Chr(13) Then
            FILTRAR()
            Me.Pn_Buscar.Visible = False
        End If
    End Sub

    Private Sub dgvAyuda_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvAyuda.KeyDown

        ' Enter and Escape both return the current row. If there is no current row, the exception
        ' sets both variables to 0, and callers receive 0 as the result.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Escape Then
            Dim drFil As DataGridViewRow


            Try
                drFil = Me.dgvAyuda.Rows.Item(Me.dgvAyuda.CurrentRow.Index)
                Sistema_de_Ventas.MdlVariables.numerodoc = drFil.Cells.Item(0).Value
                Sistema_de_Ventas.MdlVariables.numerodoc2 = drFil.Cells.Item(0).Value
            Catch ex As Exception
                Sistema_de_Ventas.MdlVariables.numerodoc = 0
                Sistema_de_Ventas.MdlVariables.numerodoc2 = 0
            End Try

            Me.Close()
        End If

        ' Clears the text and reloads. The column clause is still added, but with empty text the
        ' pattern becomes '%%'.
        If e.KeyData = Keys.F5 Then
            Me.txtBuscar.Clear()
            FILTRAR()
        End If

    End Sub

    Private Sub ayuCierres_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Load builds the window title from Tag, so clearing it here keeps an old caption from
        ' carrying over.
        Me.Tag = ""
    End Sub

    Private Sub dgvAyuda_Sorted(sender As Object, e As EventArgs) Handles dgvAyuda.Sorted
        ' Styling is applied again after the user sorts a column.
        FormatGrid()
    End Sub

    Private Sub dgvAyuda_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvAyuda.CellContentClick

    End Sub
End Class
