''' <summary>
''' Shows a pick list of documents returned by a stored procedure for the current user, lets the
''' user narrow it by one column, and hands the chosen document number back through shared variables
''' before closing. On load the user's level and profile are read, then FILTRAR queries, binds and
''' formats the grid. Typing a printable key on one of five searchable columns records that column
''' in colum and opens the search panel. Enter in the search box runs FILTRAR again, filtering on
''' that column. A double-click, Enter or Escape stores the current row's numdoc in numerodoc, sets
''' datos_lookup and closes the form.
''' </summary>
Public Class ayuDoctosCotPuntoVenta
    ''' <summary>
    ''' Name of the column that had the current cell at the last grid key press. FILTRAR uses it to
    ''' pick the parameter that gets the search text, and txtBuscar_KeyPress uses it to decide
    ''' whether keys are checked with SoloNumeros.
    ''' </summary>
    Dim colum As String
    Dim Cls_Utiles As New Cls_Utiles
    Dim nivel As Integer = 0
    Dim per As Integer = 0
    Dim unUsuario As New Usuarios(strCon)

    'Cargar la grilla
    Private Sub FormatGrid()
        With Me.dgvAyuda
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
            .Font = New System.Drawing.Font("Tahoma", 8)
            .MultiSelect = False
            .ReadOnly = True
            .RowHeadersVisible = False
            .RowsDefaultCellStyle.BackColor = Color.LightSteelBlue
            .SelectionMode = DataGridViewSelectionMode.CellSelect
            .ShowEditingIcon = False
        End With

        ' Every column is hidden first, so any extra column the procedure returns stays hidden and
        ' only the nine configured below show.
        For Each Columna As DataGridViewColumn In Me.dgvAyuda.Columns
            Columna.Visible = False
        Next

        ' Each lookup throws if the result set lacks that column name, and since FormatGrid runs
        ' inside FILTRAR's Try, the error ends up in its message box.
        With Me.dgvAyuda.Columns("numdoc")
            .Width = 70
            .HeaderText = "Número Documento"
            .Visible = True
            .DisplayIndex = 1
        End With

        With Me.dgvAyuda.Columns("cliente")
            .Width = 70
            .HeaderText = "Rut Cliente"
            .Visible = True
            .DisplayIndex = 2
        End With

        With Me.dgvAyuda.Columns("nomcte")
            .Width = 200
            .HeaderText = "Nombre Cliente"
            .Visible = True
            ' Fill mode makes the client name column take up whatever width the other columns
            ' leave.
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .DisplayIndex = 3
        End With

        With Me.dgvAyuda.Columns("cotizacion")
            .Width = 70
            .HeaderText = "Cotización"
            .Visible = True
            .DisplayIndex = 4
        End With

        With Me.dgvAyuda.Columns("orden_compra")
            .Width = 75
            .HeaderText = "Orden de Compra"
            .Visible = True
            .DisplayIndex = 5
        End With

        With Me.dgvAyuda.Columns("fecha_ingreso")
            .Width = 70
            .HeaderText = "Fecha Documento"
            .Visible = True
            .DisplayIndex = 6
        End With

        With Me.dgvAyuda.Columns("fecmod")
            .Width = 70
            .HeaderText = "Ult.Modificación"
            .Visible = True
            .DisplayIndex = 7
        End With

        With Me.dgvAyuda.Columns("precio")
            .Width = 70
            .HeaderText = "Total"
            .Visible = True
            .DisplayIndex = 8
        End With

        With Me.dgvAyuda.Columns("estado_doc")
            .Width = 150
            .HeaderText = "Estado"
            .Visible = True
            .DisplayIndex = 9
        End With

    End Sub

    Private Sub ayuDoctos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Leer_Nivel fills nivel and perfil for this login, so it must run before the two fields
        ' are copied.
        unUsuario.login = login_id
        unUsuario.Leer_Nivel()
        nivel = unUsuario.nivel
        per = unUsuario.perfil

        ' colum is still empty at load, so FILTRAR's Select falls to Case Else and every filter
        ' keeps its default.
        txtBuscar.Text = ""
        ' FILTRAR binds the grid and then formats it, because FormatGrid looks up columns by name
        ' and those columns exist only once the query result is bound to the grid.
        FILTRAR()
    End Sub

    'Permite ingresar automaticamente a la caja de búsqueda al presionar teclas válidas
    Private Sub dgvAyuda_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dgvAyuda.KeyPress
        Dim fila As DataGridViewRow
        Dim colu As String
        Try
            fila = Me.dgvAyuda.CurrentRow
            colu = Me.dgvAyuda.CurrentCell.OwningColumn.Name
        Catch ex As Exception

        End Try

        colum = colu
        ' Only these five columns start a search, and keys pressed on the date, total or state
        ' columns are ignored.
        Select Case colum
            'Búsqueda por Codigo del Docto (Sólo números)
            Case "numdoc"
            Case "cliente"
            Case "cotizacion"
            Case "orden_compra"
            Case "nomcte"

            Case Else
                Exit Sub
        End Select

        'Dependiendo del tipo de datos requerido se filtra el tipo de caracter
        Select Case e.KeyChar
            ' Matches only printable ASCII from space to tilde, so Enter, Escape and Backspace
            ' never open the search panel.
            Case " "c To "~"c
                If Me.Cls_Utiles.SoloNumeros(e.KeyChar) Then
                    e.Handled = True
                End If

                ' The typed character seeds the box and the caret goes after it, so more typing
                ' appends. For example, pressing 5 on a numdoc cell shows "5" with the caret at
                ' position 1.
                Pn_Buscar.Visible = True
                txtBuscar.Text = e.KeyChar
                txtBuscar.Focus()
                txtBuscar.SelectionStart = 1
        End Select
    End Sub
    'Cambie de Click por doble_Click, para darle fluides en los formularios hijos
    Private Sub dgvAyuda_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvAyuda.CellDoubleClick
        Dim fila As DataGridViewRow
        ' A double-click on the header row gives RowIndex -1 and is ignored.
        If e.RowIndex < 0 Then Exit Sub
        fila = dgvAyuda.Rows(dgvAyuda.CurrentRow.Index)
        ' If numdoc is empty, nothing is stored, but the form still closes.
        If fila.Cells("numdoc").Value.ToString() <> "" Then
            MdlVariables.numerodoc = fila.Cells("numdoc").Value
            datos_lookup = True
        End If

        Me.Close()
    End Sub

    'Filtra los datos del DataGrid
    Public Sub FILTRAR()
        Dim cnx As New ClsConexión
        Dim cadena_SQL As String

        ' Each filter starts at 0, or an empty name, and only the one matching colum takes the
        ' search text. Text that is not numeric also falls back to 0. For example, with colum =
        ' "cliente" and text "12345678", @cliente is 12345678 and the other numeric filters stay
        ' 0.
        Dim numero As String = 0
        Dim cliente As String = 0
        Dim cotizacion As String = 0
        Dim orden_compra As String = 0
        Dim nomcli As String = ""

        Dim cns As New SqlClient.SqlConnection(StrCon)
        Dim Adt_Vendedor As SqlClient.SqlDataAdapter
        Dim Dts_Vendedor As DataSet

        cadena_SQL = ""

        Try
            cns.Open()

            Select Case colum
                Case "numdoc"
                    numero = IIf(IsNumeric(txtBuscar.Text), txtBuscar.Text, 0)
                Case "cliente"
                    cliente = IIf(IsNumeric(Me.txtBuscar.Text), txtBuscar.Text, 0)
                Case "cotizacion"
                    cotizacion = IIf(IsNumeric(Me.txtBuscar.Text), txtBuscar.Text, 0)
                Case "orden_compra"
                    orden_compra = IIf(IsNumeric(Me.txtBuscar.Text), txtBuscar.Text, 0)
                Case "nomcte"
                    nomcli = txtBuscar.Text
                Case Else
            End Select

            cadena_SQL = "sp_cotNotaPedido_Sel_All"
            Adt_Vendedor = New SqlClient.SqlDataAdapter(cadena_SQL, cns)

            Adt_Vendedor.SelectCommand.CommandType = CommandType.StoredProcedure

            ' codigodoc comes from shared state outside this form and picks the document code
            ' queried.
            Adt_Vendedor.SelectCommand.Parameters.Add("@coddoc", SqlDbType.Int).Value = codigodoc
            Adt_Vendedor.SelectCommand.Parameters.Add("@numdoc", SqlDbType.Int).Value = numero
            Adt_Vendedor.SelectCommand.Parameters.Add("@cliente", SqlDbType.Int).Value = cliente
            Adt_Vendedor.SelectCommand.Parameters.Add("@cotizacion", SqlDbType.Int).Value = cotizacion
            Adt_Vendedor.SelectCommand.Parameters.Add("@orden_compra", SqlDbType.Int).Value = orden_compra
            Adt_Vendedor.SelectCommand.Parameters.Add("@nomcliente", SqlDbType.VarChar).Value = nomcli
            ' @tipo, @estado and @cantidad are always sent as 0 from this form.
            Adt_Vendedor.SelectCommand.Parameters.Add("@tipo", SqlDbType.Int).Value = 0
            Adt_Vendedor.SelectCommand.Parameters.Add("@estado", SqlDbType.Int).Value = 0
            Adt_Vendedor.SelectCommand.Parameters.Add("@cantidad", SqlDbType.Int).Value = 0

            Adt_Vendedor.SelectCommand.Parameters.Add("@login_id", SqlDbType.VarChar).Value = login_id
            Adt_Vendedor.SelectCommand.Parameters.Add("@perfil", SqlDbType.Int).Value = per
            Adt_Vendedor.SelectCommand.Parameters.Add("@nivel", SqlDbType.Int).Value = nivel

            Dts_Vendedor = New DataSet
            Adt_Vendedor.Fill(Dts_Vendedor)
            ' The sort goes on the table's DefaultView, which is what a bound DataTable displays,
            ' so rows appear highest numdoc first, for example 120, 119, 118.
            Dts_Vendedor.Tables(0).DefaultView.Sort = "numdoc DESC"
            Me.dgvAyuda.DataSource = Dts_Vendedor.Tables(0)
            Call FormatGrid()

            ' Hiding the panel and refocusing the grid lets the next printable key start a new
            ' search.
            Me.Pn_Buscar.Visible = False
            Me.dgvAyuda.Focus()

            cns.Close()
        Catch ex As Exception
            ' Any connection, query or column-lookup error is only shown, and the grid keeps
            ' whatever it was bound to before.
            MsgBox(ex.Message)
        Finally
            ' Dispose in Finally releases the connection even when Open or Fill throws.
            cns.Dispose()
        End Try
    End Sub

    Private Sub txtBuscar_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBuscar.KeyPress
        ' For the numeric columns a key is dropped when SoloNumeros returns True. The name column
        ' accepts any key.
        Select Case colum
            'Búsqueda por Codigo del Docto (Sólo números)
            Case "numdoc", "cliente", "cotizacion", "orden_compra"
                If Me.Cls_Utiles.SoloNumeros(e.KeyChar) Then
                    e.Handled = True
                End If
            Case Else
        End Select

        ' Enter runs FILTRAR with the column recorded by the grid key press.
        If e.KeyChar = Chr(13) Then
            Call FILTRAR()
            Pn_Buscar.Visible = False
        End If
    End Sub

    Private Sub dgvAyuda_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvAyuda.KeyDown
        ' Escape behaves like Enter here: both take the current row and close the form.
        If ((e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Escape)) Then
            Try
                datos_lookup = True
                Dim fila As DataGridViewRow
                fila = dgvAyuda.Rows(dgvAyuda.CurrentRow.Index)
                numerodoc = fila.Cells("numdoc").Value
            Catch ex As Exception
                ' With no current row, for example an empty grid, the lookup throws and numerodoc
                ' becomes 0 while datos_lookup is already True.
                numerodoc = 0
            End Try
            Me.Close()
        End If

        ' F5 clears the text, so every parameter returns to its default and the full list reloads,
        ' whatever column colum still holds.
        If e.KeyCode = Keys.F5 Then
            txtBuscar.Text = ""
            Call FILTRAR()
        End If
    End Sub

    Private Sub dgvAyuda_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvAyuda.CellContentClick

    End Sub
End Class
