''' <summary>
''' Lookup form that lists every family joined with its subfamilies and lets the user pick one pair.
''' Typing a printable key in the grid opens a search panel seeded with that key and remembers the
''' current column. Enter in the search box reruns FILTRAR, which filters on that column with a
''' parameterized LIKE. Double-clicking a row, or pressing Enter on it, stores its family and
''' subfamily codes and closes the form.
''' </summary>
Public Class ayuSubFamilias2
    ''' <summary>
    ''' Name of the column the user was on when they started typing. FILTRAR uses it to choose which
    ''' column the WHERE clause tests.
    ''' </summary>
    Private colum As String
    Dim unaFamilia As Familias
    Dim ParamInv As ParametrosInv

    Public largofam As Integer

    ''' <summary>
    ''' Columns are looked up by name, so this works only after FILTRAR has bound the DataTable
    ''' whose SELECT produces codfam, nomfam, codsub and nomsub.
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
            .Dock = System.Windows.Forms.DockStyle.Fill
            .Font = New System.Drawing.Font("Tahoma", 8)
            .MultiSelect = False
            .ReadOnly = True
            .RowHeadersVisible = False
            .RowsDefaultCellStyle.BackColor = Color.LightSteelBlue
            .SelectionMode = DataGridViewSelectionMode.CellSelect
            .ShowEditingIcon = False
        End With

        With Me.dgvAyuda.Columns.Item("codfam")
            .Width = 70
            .HeaderText = "Código Familia"
        End With

        With Me.dgvAyuda.Columns.Item("nomfam")
            .Width = 210
            .HeaderText = "Nombre Familia"
        End With
        With Me.dgvAyuda.Columns.Item("codsub")
            .Width = 70
            .HeaderText = "Código SubFamilia"
        End With
        With Me.dgvAyuda.Columns.Item("nomsub")
            .Width = 210
            .HeaderText = "Nombre SubFamilia"
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        End With
    End Sub

    Private Sub AyuSubFamilias_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        FILTRAR()

    End Sub

    Private Sub dgvAyuda_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAyuda.CellDoubleClick
        ' Header clicks arrive with RowIndex -1 and are ignored.
        If e.RowIndex < 0 Then Exit Sub
        With dgvAyuda.Rows(dgvAyuda.CurrentRow.Index)
            ' The trimmed codes are stored before Close, so they are set by the time the form is
            ' gone.
            codigofam = .Cells("codfam").Value.ToString.Trim
            codigosub = .Cells("codsub").Value.ToString.Trim

        End With
        Me.Close()

    End Sub

    Private Sub dgvAyuda_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles dgvAyuda.KeyPress

        Dim row As DataGridViewRow = dgvAyuda.CurrentRow
        Dim col As Integer = If(dgvAyuda.CurrentCell Is Nothing, -1, dgvAyuda.CurrentCell.ColumnIndex)


        ' Only characters from space through tilde open the search. For example, 'a' starts a
        ' search, while Enter (code 13) falls through to Exit Sub and is handled by
        ' dgvAyuda_KeyDown instead.
        If e.KeyChar >= " "c AndAlso e.KeyChar <= "~"c Then
            If col >= 0 Then colum = Me.dgvAyuda.Columns(col).Name

            Pn_Buscar.Visible = True
            ' The typed key becomes the first character of the search. SelectionStart = 1 puts the
            ' caret after it, so further typing appends.
            txtBuscar.Text = e.KeyChar
            txtBuscar.Focus()
            txtBuscar.SelectionStart = 1
        Else
            Exit Sub
        End If
    End Sub

    Sub FILTRAR()
        dgvAyuda.DataSource = Nothing

        Dim condicion As String = ""
        Try

            condicion &= "   SELECT        invFamilia.codfam, invFamilia.nomfam, invSubFamilia.codsub, invSubFamilia.nomsub"
            condicion &= " FROM            invSubFamilia INNER JOIN"
            condicion &= "                      invFamilia ON invSubFamilia.codfam = invFamilia.codfam"

            ' A blank search leaves the query unfiltered. An unrecognized colum also adds no
            ' WHERE, even though @buscar is still supplied.
            If (Trim(txtBuscar.Text) <> "") Then

                Select Case colum
                    Case "codfam"
                        condicion = condicion & " WHERE invFamilia.codfam LIKE @buscar"
                    Case "nomfam"
                        condicion = condicion & " WHERE invFamilia.nomfam LIKE @buscar"
                    Case "codsub"
                        condicion = condicion & " WHERE invSubFamilia.codsub LIKE @buscar"
                    Case "nomsub"
                        condicion = condicion & " WHERE invSubFamilia.nomsub LIKE @buscar"
                    Case Else

                End Select

            End If
            ' ORDER BY must come after the optional WHERE, so it is appended last.
            condicion &= "   order by invfamilia.codfam"

            Using cnn As New SqlClient.SqlConnection(StrCon)
                cnn.Open()
                Dim dataadapter As New SqlClient.SqlDataAdapter(condicion, cnn)
                ' The text is wrapped in wildcards so it matches anywhere: "ab" becomes "%ab%". It
                ' is passed as a parameter, not spliced into the SQL.
                dataadapter.SelectCommand.Parameters.AddWithValue("@buscar", "%" & txtBuscar.Text.Trim & "%")
                Dim datatable As New DataTable
                dataadapter.Fill(datatable)
                dgvAyuda.DataSource = datatable

                Pn_Buscar.Visible = False
                dgvAyuda.Focus()
                cnn.Close()
            End Using
            ' If the query throws, FormatGrid is skipped, the Catch shows the message, and the
            ' grid stays unbound because DataSource was cleared at the start.
            FormatGrid()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txtBuscar_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtBuscar.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            FILTRAR()
            Pn_Buscar.Visible = False
        End If
    End Sub

    Private Sub dgvAyuda_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dgvAyuda.KeyDown

        ' Enter on the grid picks the current row, the same as a double-click, and is ignored when
        ' no row is current.
        If e.KeyCode = Keys.Enter Then
            If IsNothing(dgvAyuda.CurrentRow) Then Exit Sub

            With dgvAyuda.Rows(dgvAyuda.CurrentRow.Index)
                codigofam = .Cells("codfam").Value.ToString.Trim
                codigosub = .Cells("codsub").Value.ToString.Trim

            End With
            Me.Close()

        End If
    End Sub

    Private Sub dgvAyuda_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAyuda.CellContentClick

    End Sub
End Class
