''' <summary>
''' A lookup dialog that lists vouchers returned by a stored procedure, filtered by a type read from
''' the form's Tag and optionally by number, date or glosa. Load reads the type and calls FILTRAR,
''' which queries the database, binds the grid and then calls FormatGrid. Typing a printable key in
''' the grid opens the search panel and records the current column in Colname; pressing Enter in the
''' search box reruns FILTRAR, and Colname decides which parameter gets the typed text.
''' Double-click, Enter or Escape copy the current row's first two cells into retornoInteger and
''' retornoString and close the form.
''' </summary>
Public Class ayuComprobantes
    Dim colum As String
    ''' <summary>
    ''' Holds the name of the column the search started in, and FILTRAR reads it; it is empty when
    ''' no column search is active.
    ''' </summary>
    Dim Colname As String
    Dim topx As String
    Dim tipo As Integer
    ''' <summary>
    ''' Unlike numero and glosa, which are locals in FILTRAR, this is a field, so a date once
    ''' searched keeps filtering later searches on other columns.
    ''' </summary>
    Dim fecha As String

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

        ' The result table must contain every column named here, because a missing name makes
        ' Columns(...) return Nothing and the With block would fail.
        With dgvAyuda.Columns("tipo")
            .Width = 70
            .HeaderText = "Tipo"
            .DisplayIndex = 0
            .Visible = False
        End With
        With dgvAyuda.Columns("numero")
            .Width = 70
            .HeaderText = "Número"
            .DisplayIndex = 1
        End With
        With dgvAyuda.Columns("fecha")
            .HeaderText = "Fecha"
            .Width = 80
            .DisplayIndex = 2
        End With
        With dgvAyuda.Columns("debe")
            .Width = 100
            .HeaderText = "Monto"
            ' Shows whole numbers with group separators and rounds away decimals, so 1234567.5
            ' displays as 1,234,568 with the culture's separators.
            .DefaultCellStyle.Format = "###,###,###,###,##0"
            .DisplayIndex = 3
        End With
        With dgvAyuda.Columns("haber")
            .Width = 100
            .HeaderText = "Haber"
            .DefaultCellStyle.Format = "###,###,###,###,##0"
            .DisplayIndex = 4
            .Visible = False
        End With
        With dgvAyuda.Columns("glosa")
            .Width = 200
            .HeaderText = "Glosa"
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .DisplayIndex = 5
        End With
        With dgvAyuda.Columns("loging")
            .Width = 100
            .HeaderText = "Usuario"
            .DisplayIndex = 6
        End With
        With dgvAyuda.Columns("tipodesc")
            .Width = 100
            .HeaderText = "Tipo Comprobante"
        End With

    End Sub

    Private Sub ayuComprobantes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Top = 200
        Colname = ""

        If Not validar_coneccion(Me.Text, Me.Name + " " + sender.ToString) Then
            Me.Close()
            Exit Sub
        End If
        ' The caller passes a String array whose first item is the voucher type; "0" is converted
        ' implicitly to Integer 0.
        If IsNothing(Tag) Then Tag = New String() {"0"}
        Dim tags As String() = Tag
        tipo = tags(0)
        txtBuscar.Clear()

        Call FILTRAR()
        Me.Top = 0

    End Sub

    Private Sub dgvAyuda_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgvAyuda.KeyPress
        Dim row As DataGridViewRow
        row = dgvAyuda.CurrentRow
        ' Cleared on every key, so only a printable ASCII character from space to tilde (32 to
        ' 126) starts a column search.
        Colname = ""
        If IsNothing(row) Then
            Exit Sub
        Else
            Dim columnfinal As Integer = dgvAyuda.CurrentCell.ColumnIndex
            Select Case e.KeyChar
                Case " "c To "~"c
                    colum = columnfinal
                    Colname = dgvAyuda.CurrentCell.OwningColumn.Name
                    Pn_Buscar.Visible = True
                    txtBuscar.Text = e.KeyChar
                    txtBuscar.Focus()
                    ' Puts the caret after the seeded character so further typing appends to it.
                    txtBuscar.SelectionStart = 1
            End Select
        End If
    End Sub

    Private Sub dgvAyuda_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAyuda.CellDoubleClick
        Dim row As DataGridViewRow

        ' A double-click on the header row gives -1 and is ignored.
        If e.RowIndex < 0 Then Exit Sub
        row = dgvAyuda.Rows(dgvAyuda.CurrentRow.Index)

        ' Cells are indexed by bound column order, which DisplayIndex does not change.
        retornoInteger = row.Cells(0).Value
        retornoString = row.Cells(1).Value

        Me.Close()
    End Sub

    Public Sub FILTRAR()
        Dim cn As New ClsConexión
        Dim str As String
        Dim cnn As New SqlClient.SqlConnection(StrCon)
        str = ""

        Try

            dgvAyuda.DataSource = Nothing

            cnn.Open()

            ' Without a number search this sends "0", since the Integer 0 is converted to a
            ' string.
            Dim numero As String = 0
            Dim glosa As String = ""

            ' A search started in any other column, such as debe or loging, runs the query with
            ' default values only.
            Select Case Colname
                Case "numero"
                    numero = Trim(txtBuscar.Text)
                Case "fecha"
                    fecha = Trim(txtBuscar.Text)
                Case "glosa"
                    glosa = Trim(txtBuscar.Text)
            End Select

            str = "sp_conComprobantes_Sel_All @tipo,@numero,@fecha,@glosa," & 200

            Dim cmd As New SqlClient.SqlCommand(str, cnn)
            cmd.Parameters.AddWithValue("@tipo", tipo)
            cmd.Parameters.AddWithValue("@numero", numero)
            ' Sends an empty string while fecha has never been set.
            cmd.Parameters.AddWithValue("@fecha", If(fecha, ""))
            cmd.Parameters.AddWithValue("@glosa", glosa)
            Dim da As New SqlClient.SqlDataAdapter
            da.SelectCommand = cmd
            Dim ds As New DataSet
            da.Fill(ds)
            ' If no table comes back, the grid stays unbound, because DataSource was cleared
            ' above.
            If ds.Tables.Count > 0 Then
                dgvAyuda.DataSource = ds.Tables(0)
                FormatGrid()
                Pn_Buscar.Visible = False
                dgvAyuda.Focus()
            End If
            cnn.Close()
        Catch ex As Exception
            cnn.Close()
            MsgBox(ex.Message)
        End Try


    End Sub

    Private Sub txtBuscar_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBuscar.KeyPress
        If e.KeyChar = Chr(13) Then
            FILTRAR()
            ' Hides the panel even when FILTRAR failed before it could hide it.
            Pn_Buscar.Visible = False
        End If
    End Sub

    Private Sub dgvAyuda_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvAyuda.KeyDown
        Dim row As DataGridViewRow
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Escape) Then
            ' With an empty grid the form closes and the return variables keep their previous
            ' values.
            If dgvAyuda.RowCount > 0 Then
                row = dgvAyuda.Rows(dgvAyuda.CurrentRow.Index)
                retornoInteger = row.Cells(0).Value
                retornoString = row.Cells(1).Value
            End If
            Me.Close()
        End If
    End Sub
End Class
