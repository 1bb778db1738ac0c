''' <summary>
''' A lookup form that lists sales documents from the stored procedure sp_cotNotaPedido_Sel_All in a
''' read-only grid, then returns the chosen document number through the shared variables numerodoc
''' and datos_lookup and closes. On load it reads the current user's level and profile, and FILTRAR
''' sends both to the procedure along with the search term. Typing a printable key in a searchable
''' column opens the search panel with that character already entered. Pressing Enter in the search
''' box reruns FILTRAR, which uses the field colum to pick the one parameter that carries the term.
''' A document is chosen by double-click or by Enter or Escape in the grid, and F5 clears the term
''' and reloads.
''' </summary>
Public Class ayuDoctosContratos
    ''' <summary>
    ''' Name of the column the grid cursor was in when a search began; FILTRAR and
    ''' txtBuscar_KeyPress both read it. It starts as Nothing, so the FILTRAR call on load matches
    ''' no case and every filter keeps its default.
    ''' </summary>
    Dim colum As String
    Dim Cls_Utiles As New Cls_Utiles, nivel As Integer = 0, per As Integer = 0, unUsuario As New Usuarios(StrCon)
    ''' <summary>
    ''' Must run after the grid is bound, because it looks up columns by name; if the result set
    ''' lacks one of these names, the With block gets Nothing and throws.
    ''' </summary>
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
            .Font = New Font("Tahoma", 8)
            .MultiSelect = False
            .ReadOnly = True
            .RowHeadersVisible = False
            .RowsDefaultCellStyle.BackColor = Color.LightSteelBlue
            .SelectionMode = DataGridViewSelectionMode.CellSelect
            .ShowEditingIcon = False
        End With

        ' Every column is hidden first, so any extra columns the procedure returns stay out of
        ' view and only the nine below are shown, in the DisplayIndex order given.
        For Each columna As DataGridViewColumn In Me.dgvAyuda.Columns
            columna.Visible = False
        Next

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
            ' Fill mode lets the client name take whatever width the fixed-width columns leave
            ' over.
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

    Private Sub ayuDoctos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Level and profile must be read before FILTRAR runs, since they go to the procedure as
        ' parameters.
        unUsuario.login = login_id
        unUsuario.Leer_Nivel()
        nivel = unUsuario.nivel
        per = unUsuario.perfil

        Me.txtBuscar.Text = ""
        ' FILTRAR binds the grid and then formats it, since the named columns only exist once the
        ' grid is bound.
        Me.FILTRAR()

    End Sub


    ''' <summary>
    ''' The Try/Catch absorbs the error raised when there is no current cell, such as in an empty
    ''' grid; columName then stays Nothing, colum becomes Nothing, and no case below matches.
    ''' </summary>
    Private Sub dgvAyuda_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgvAyuda.KeyPress

        Dim row As DataGridViewRow
        Dim columName As String
        Dim ex As Exception

        Try
            row = Me.dgvAyuda.CurrentRow
            columName = Me.dgvAyuda.CurrentCell.OwningColumn.Name

        Catch ex

        End Try

        'Evaluamos la celda en la que estamos posicionados
        colum = columName
        Select Case colum
            Case "numdoc", "cliente", "cotizacion", "orden_compra", "nomcte"

                'Validamos si se presiono alguna letra o número, del codigo ascii
                Select Case e.KeyChar
                    ' Space through tilde covers the printable ASCII range. Setting Handled stops
                    ' the grid from acting on the key, but the search panel still opens, seeded
                    ' with the character.
                    Case " "c To "~"c   'numeros y letras
                        If Me.Cls_Utiles.SoloNumeros(e.KeyChar) Then
                            e.Handled = True
                        End If
                        Me.Pn_Buscar.Visible = True
                        Me.txtBuscar.Text = e.KeyChar
                        Me.txtBuscar.Focus()
                        ' The caret goes after the seeded character so the next keystrokes add to
                        ' it instead of replacing it.
                        Me.txtBuscar.SelectionStart = 1
                End Select

        End Select
    End Sub
    Private Sub dgvAyuda_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAyuda.CellDoubleClick
        Dim row As DataGridViewRow

        'Cargamos la fila en la que estamos
        If e.RowIndex < 0 Then Exit Sub
        ' The row comes from CurrentRow, not e.RowIndex; a header double-click gives RowIndex -1
        ' and has already exited.
        row = Me.dgvAyuda.Rows(Me.dgvAyuda.CurrentRow.Index)

        'Guardamos los datos que hemos seleccionado del datagrid
        If row.Cells("numdoc").Value.ToString <> "" Then
            numerodoc = row.Cells("numdoc").Value
            datos_lookup = True
        End If
        Me.Close()
    End Sub

    Public Sub FILTRAR()
        Dim cls As ClsConexión = New ClsConexión()

        ' These Strings start as "0". IIf evaluates both branches and returns the Integer 0 for
        ' text that is not numeric, so "12a" in the cliente column gives "0", while "123" stays
        ' "123".
        Dim numdoc As String = 0
        Dim cliente As String = 0
        Dim cotizacion As String = 0
        Dim orden_compra As String = 0
        Dim nomcte As String = ""
        Dim cn As New SqlClient.SqlConnection(StrCon)

        Dim StrSQL As String = ""
        Try

            cn.Open()

            ' Only the parameter for the remembered column gets the search term; all the others
            ' keep 0 or "".
            Select Case colum
                Case "numdoc"
                    numdoc = IIf(IsNumeric(txtBuscar.Text), txtBuscar.Text, 0)
                Case "cliente"
                    cliente = IIf(IsNumeric(txtBuscar.Text), txtBuscar.Text, 0)
                Case "cotizacion"
                    cotizacion = IIf(IsNumeric(txtBuscar.Text), txtBuscar.Text, 0)
                Case "orden_compra"
                    orden_compra = IIf(IsNumeric(txtBuscar.Text), txtBuscar.Text, 0)
                Case "nomcte"
                    nomcte = txtBuscar.Text
            End Select

            StrSQL = "sp_cotNotaPedido_Sel_All"

            Dim adap As New SqlClient.SqlDataAdapter(StrSQL, cn)

            adap.SelectCommand.CommandType = CommandType.StoredProcedure

            '@coddoc,@numdoc,@cliente ,@cotizacion ,@orden_compra ,@nomcliente ,@tipo ,@estado 
            'Agregamos parametros
            adap.SelectCommand.Parameters.Add("@coddoc", SqlDbType.Int).Value = codigodoc
            adap.SelectCommand.Parameters.Add("@numdoc", SqlDbType.Int).Value = numdoc
            adap.SelectCommand.Parameters.Add("@cliente", SqlDbType.Int).Value = cliente
            adap.SelectCommand.Parameters.Add("@cotizacion", SqlDbType.Int).Value = cotizacion
            adap.SelectCommand.Parameters.Add("@orden_compra", SqlDbType.Int).Value = orden_compra
            adap.SelectCommand.Parameters.Add("@nomcliente", SqlDbType.VarChar).Value = nomcte
            adap.SelectCommand.Parameters.Add("@tipo", SqlDbType.Int).Value = 0
            adap.SelectCommand.Parameters.Add("@estado", SqlDbType.Int).Value = 0
            adap.SelectCommand.Parameters.Add("@cantidad", SqlDbType.Int).Value = 1000
            adap.SelectCommand.Parameters.Add("@login_id", SqlDbType.VarChar).Value = login_id
            adap.SelectCommand.Parameters.Add("@perfil", SqlDbType.Int).Value = per
            adap.SelectCommand.Parameters.Add("@nivel", SqlDbType.Int).Value = nivel

            'Llenamos el dataset con los datos obtenidos
            Dim Ds As New DataSet

            adap.Fill(Ds)
            ' A grid bound to a DataTable shows its DefaultView, so rows appear with numdoc
            ' descending.
            Ds.Tables(0).DefaultView.Sort = "numdoc DESC"
            Me.dgvAyuda.DataSource = Ds.Tables(0)
            ' Formatting has to follow the DataSource assignment, because the named columns exist
            ' only after binding.
            Me.FormatGrid()

            'El dgv hereda el contenido del dataset
            'Configuramos el panel de busqueda 
            Me.Pn_Buscar.Visible = False
            Me.dgvAyuda.Focus()
            cn.Close()

        Catch ex As Exception
            ' On failure the error text is shown in a message box and the grid keeps its previous
            ' rows; Finally disposes the connection whether or not Close was reached.
            MsgBox(ex.Message)
        Finally
            cn.Dispose()
        End Try

    End Sub
    Private Sub txtBuscar_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBuscar.KeyPress

        Select Case colum
            ' The four numeric filters pass through SoloNumeros, while nomcte accepts any text.
            Case "numdoc", "cliente", "cotizacion", "orden_compra"

                If Me.Cls_Utiles.SoloNumeros(e.KeyChar) Then
                    e.Handled = True
                End If
        End Select

        If e.KeyChar = Chr(Keys.Enter) Then
            FILTRAR()
            Me.Pn_Buscar.Visible = False
        End If

    End Sub
    Private Sub dgvAyuda_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvAyuda.KeyDown
        Dim row As DataGridViewRow
        ' Enter and Escape both accept the current row. datos_lookup is set before the row is
        ' read, so if the read fails, the caller sees datos_lookup True with numerodoc 0.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Escape Then
            Try
                'Guardamos los datos de la fila en las varibales publicas
                datos_lookup = True

                row = Me.dgvAyuda.Rows(Me.dgvAyuda.CurrentRow.Index)
                numerodoc = row.Cells("numdoc").Value
            Catch ex As Exception
                numerodoc = 0
            End Try

            Me.Close()
        End If

        ' colum is left unchanged, so the emptied text, which is not numeric, turns the active
        ' filter into 0, or "" for nomcte.
        If e.KeyCode = Keys.F5 Then
            Me.txtBuscar.Text = ""
            FILTRAR()
        End If
    End Sub

    Private Sub dgvAyuda_CellContentClick(sender As Object, add As DataGridViewCellEventArgs) Handles dgvAyuda.CellContentClick

    End Sub
End Class
