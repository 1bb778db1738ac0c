' Shows one row per warehouse with the stock held there for a single search code, and lets the
' user confirm a row so the caller can read the choice after the form closes. The caller sets
' CODBUS, and optionally Tag and puntoventa, before the form loads, because Load runs FILTRAR,
' which reads CODBUS. Confirming a row by double-click or Enter clears codigobus, codigoart,
' codigofam and codigosub and then fills them from that row; Escape leaves them empty. When Tag is
' 1, the article, family and subfamily codes are returned as well as the search code.
Imports System.Data.SqlClient

Public Class AyuConsultaStock
    Public CODBUS As String
    ''' <summary>
    ''' When True, FormatGrid uses a 10-point font instead of 8-point.
    ''' </summary>
    Public puntoventa As Boolean = False

    ''' <summary>
    ''' Hides every grid column and then shows only the named columns with fixed headers and widths,
    ''' so the grid must already contain columns named codbus, nomart, nomfam, nomsub, stogen,
    ''' saltot and controlstock, or Columns.Item fails.
    ''' </summary>
    Private Sub FormatGrid()
        With dgvAyuda
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToOrderColumns = False
            .AllowUserToResizeRows = False
            .AlternatingRowsDefaultCellStyle.BackColor = Color.Beige
            .BackColor = Color.White
            .BackgroundColor = Color.Lavender
            .BorderStyle = BorderStyle.None
            .DisplayedRowCount(True)
            If puntoventa Then
                .Font = New Font("Tahoma", 10)
            Else
                .Font = New Font("Tahoma", 8)
            End If

            .MultiSelect = False
            .ReadOnly = True
            .RowHeadersVisible = False
            .RowsDefaultCellStyle.BackColor = Color.LightSteelBlue
            .SelectionMode = DataGridViewSelectionMode.CellSelect
            .ShowEditingIcon = False
        End With
        For Each col As DataGridViewColumn In dgvAyuda.Columns
            col.Visible = False
        Next

        With dgvAyuda.Columns.Item("codbus")
            .Width = 150
            .HeaderText = "Código Búsqueda"
            .Visible = True
        End With

        With dgvAyuda.Columns.Item("nomart")
            .Width = 300
            .HeaderText = "Descripción Artículo"
            .Visible = True
        End With

        With dgvAyuda.Columns.Item("nomfam")
            .Width = 110
            .HeaderText = "FAMILIA"
            .Visible = True
        End With

        With dgvAyuda.Columns.Item("nomsub")
            .Width = 110
            .HeaderText = "SUB-FAMILIA"
            .Visible = True
        End With

        With dgvAyuda.Columns.Item("stogen")
            .Width = 90
            .HeaderText = "STOCK GENERAL"
            .Visible = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        End With

        With dgvAyuda.Columns.Item("saltot")
            .Width = 90
            .HeaderText = "STOCK BODEGA"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' The bodega stock column is hidden when the form runs in Tag = 1 mode.
            .Visible = Not (Tag = 1)
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        End With

        With dgvAyuda.Columns.Item("controlstock")
            .Width = 30
            .HeaderText = "C/S"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Visible = True
            ' Moves the C/S column into display position 4, beside the stock figures, whatever its
            ' position in the column collection.
            .DisplayIndex = 4
        End With

        ' The caption shows the row count at the time of formatting, for example "Artículos (5)"
        ' for five rows.
        Text = "Artículos" & " " & "(" & dgvAyuda.RowCount.ToString & ")"
    End Sub

    Private Sub AyuConsultaStock_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        With dgvAyuda
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToOrderColumns = False
            .AllowUserToResizeRows = False
            .AlternatingRowsDefaultCellStyle.BackColor = Color.Beige
            .BackColor = Color.White
            .BackgroundColor = Color.Lavender
            .BorderStyle = BorderStyle.None
            .DisplayedRowCount(True)
            .Font = New Font("Tahoma", 8)
            .MultiSelect = False
            .ReadOnly = True
            .RowHeadersVisible = False
            .RowsDefaultCellStyle.BackColor = Color.LightSteelBlue
            .SelectionMode = DataGridViewSelectionMode.CellSelect
            .ShowEditingIcon = False
        End With

        ' SE CREA ESTA VARIABLE TAG PARA DIFERENCIAR SI LOS RESULTADOS SERAN FILTRADOS 
        ' A PARTIR DE LOS ARTICULOS O DE LA COTIZACIONES CREADAS
        If IsNothing(Tag) Then
            Tag = 0
        End If

        FILTRAR()
        dgvAyuda.Refresh()
        ' The row-count check prevents an index error on Rows(0) when the query returns no
        ' warehouses.
        If dgvAyuda.RowCount >= 1 Then
            dgvAyuda.CurrentCell = dgvAyuda.Rows(0).Cells(0)
            dgvAyuda.Rows(0).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Typing in the grid moves the user to the matching search box: column 0 goes to busCodbus and
    ''' column 1 to busNomart. In any other column the key is ignored.
    ''' </summary>
    Private Sub dgvAyuda_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dgvAyuda.KeyPress
        Try
            Dim ColIndex As Integer
            If Not IsNothing(dgvAyuda.CurrentCell) Then
                ColIndex = dgvAyuda.CurrentCell.ColumnIndex
            Else
                ColIndex = 0
            End If
            Select Case e.KeyChar
                Case ChrW(Keys.Back)
                    Select Case ColIndex
                        Case 0
                            busCodbus.Focus()
                        Case 1
                            busNomart.Focus()
                    End Select
                ' Only printable ASCII characters from space to tilde start a new search. The box
                ' text is replaced by that one character and the caret is placed after it so
                ' typing can continue.
                Case " "c To "~"c
                    Select Case ColIndex
                        Case 0
                            busCodbus.Text = e.KeyChar
                            busCodbus.Focus()
                            busCodbus.SelectionStart = 1
                        Case 1
                            busNomart.Text = e.KeyChar
                            busNomart.Focus()
                            busNomart.SelectionStart = 1
                    End Select
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub dgvAyuda_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvAyuda.CellDoubleClick
        codigobus = ""
        codigoart = ""
        codigofam = ""
        codigosub = ""
        Dim ifila As Integer = e.RowIndex
        ' A double-click on the column header gives RowIndex -1; it is ignored and the form stays
        ' open.
        If ifila >= 0 Then
            codigobus = dgvAyuda.Rows(ifila).Cells(0).Value
            If Tag = 1 Then
                codigoart = dgvAyuda.Rows(ifila).Cells("codart").Value.ToString
                codigofam = dgvAyuda.Rows(ifila).Cells("codfam").Value.ToString
                codigosub = dgvAyuda.Rows(ifila).Cells("codsub").Value.ToString
            End If
            Close()
        End If
    End Sub

    ''' <summary>
    ''' Reloads the grid with one row per warehouse for the current CODBUS. It is called on load, on
    ''' Enter in the search boxes, on the search button and whenever a search box loses focus.
    ''' </summary>
    Sub FILTRAR()
        ' The count is captured once and row 0 is removed that many times, because the collection
        ' shrinks after each removal.
        Dim cantrows As Integer = dgvAyuda.Rows.Count
        For i As Integer = 1 To cantrows
            dgvAyuda.Rows.RemoveAt(0)
        Next

        Dim cn As New SqlConnection(MdlVariables.StrCon)
        Dim sql As String = ""
        Try
            cn.Open()
            sql = "  SELECT        invBodega.codbod, invBodega.nombod, invStock.salini, invStock.saltot, invStock.stofis, invStock.codbus"
            sql = sql & " FROM            invBodega LEFT OUTER JOIN  invStock ON invBodega.codbod = invStock.codbod"
            ' The code match is placed in the join condition, not in WHERE, so a warehouse with no
            ' invStock row for this code still appears, with null stock columns.
            sql = sql & " AND 	codbus = @codbus"
            sql = sql & " WHERE 1=1 "
            Dim da As New SqlDataAdapter(sql, cn)
            da.SelectCommand.Parameters.AddWithValue("@codbus", If(CODBUS, ""))
            Dim ds As New DataSet
            da.Fill(ds)
            Dim dr As DataRow
            For Each dr In ds.Tables(0).Rows
                Dim nfila As Integer = dgvAyuda.Rows.Add()
                Dim dgvRow As DataGridViewRow = dgvAyuda.Rows(nfila)
                dgvRow.Cells(0).Value = dr("codbod")
                ' Null balances from unmatched warehouses are shown as 0. For example, a warehouse
                ' with no stock record for the code displays 0 for salini, stofis and saltot.
                If IsDBNull(dr("salini")) Then
                    dr("salini") = 0
                End If
                If IsDBNull(dr("saltot")) Then
                    dr("saltot") = 0
                End If
                If IsDBNull(dr("stofis")) Then
                    dr("stofis") = 0
                End If

                dgvRow.Cells(1).Value = dr("nombod")
                dgvRow.Cells(2).Value = dr("salini")
                dgvRow.Cells(3).Value = dr("stofis")
                dgvRow.Cells(3).Value = dr("saltot")

            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' The connection is disposed in Finally, so it is released even when the query or the
            ' row loop throws.
            cn.Dispose()
        End Try

        dgvAyuda.Refresh()
        dgvAyuda.Focus()
        If dgvAyuda.RowCount >= 1 Then
            ' After the reload, the first row's warehouse-code cell becomes current, so Enter can
            ' confirm immediately.
            dgvAyuda.CurrentCell = dgvAyuda.Rows(0).Cells(ColumnCodBod.Index)
            dgvAyuda.Rows(0).Selected = True
        End If
    End Sub

    Private Sub dgvAyuda_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvAyuda.KeyDown
        If e.KeyCode = Keys.Enter Then
            codigobus = ""
            codigoart = ""
            codigosub = ""
            codigofam = ""
            ' CurrentRow is read only when rows exist. Values are trimmed here, unlike in the
            ' double-click path.
            If dgvAyuda.Rows.Count > 0 Then
                Dim fila As DataGridViewRow = dgvAyuda.Rows(dgvAyuda.CurrentRow.Index)
                codigobus = fila.Cells(0).Value.ToString.Trim
                If Tag = 1 Then
                    codigoart = fila.Cells("codart").Value.ToString.Trim
                    codigosub = fila.Cells("codsub").Value.ToString.Trim
                    codigofam = fila.Cells("codfam").Value.ToString.Trim
                End If
            End If
            ' The search boxes are cleared before closing, so a reused instance starts with empty
            ' filters.
            busCodbus.Text = Nothing
            busNomart.Text = Nothing
            busCodbus.Focus()
            Close()
        End If
        ' Escape closes with all returned codes empty, which the caller can treat as no selection.
        If e.KeyCode = Keys.Escape Then
            codigobus = ""
            codigoart = ""
            codigosub = ""
            codigofam = ""
            Close()
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
        busCodbus.Text = Nothing
        busNomart.Text = Nothing

        FILTRAR()
        dgvAyuda.Focus()
    End Sub

    ''' <summary>
    ''' The query depends on CODBUS and not on the text in the search boxes, so leaving busCodbus or
    ''' busNomart reruns the same lookup.
    ''' </summary>
    Private Sub btnAyuda_Cliente_Click(sender As Object, e As EventArgs) Handles btnAyuda_Cliente.Click, busCodbus.Leave, busNomart.Leave
        FILTRAR()
    End Sub

    Private Sub busCodbus_KeyPress(sender As Object, e As KeyPressEventArgs) Handles busCodbus.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            FILTRAR()
            e.Handled = True
        End If
    End Sub

    Private Sub busNomart_KeyPress(sender As Object, e As KeyPressEventArgs) Handles busNomart.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            FILTRAR()
            e.Handled = True
        End If
    End Sub

    Private Sub busNomfam_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ChrW(Keys.Enter) Then
            FILTRAR()
            e.Handled = True
        End If
    End Sub

    Private Sub busNomsub_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ChrW(Keys.Enter) Then
            FILTRAR()
            e.Handled = True
        End If
    End Sub

    Private Sub ubicar()
    End Sub

    ''' <summary>
    ''' Entering a search box moves the current cell to the first row in the column that box
    ''' corresponds to, matching the column-to-box mapping used in dgvAyuda_KeyPress.
    ''' </summary>
    Private Sub busCodbus_Enter(sender As Object, e As EventArgs) Handles busCodbus.Enter
        If dgvAyuda.RowCount >= 1 Then
            dgvAyuda.CurrentCell = dgvAyuda.Rows(0).Cells(0)
            dgvAyuda.Rows(0).Selected = True
        End If
    End Sub

    Private Sub busNomart_Enter(sender As Object, e As EventArgs) Handles busNomart.Enter
        If dgvAyuda.RowCount >= 1 Then
            dgvAyuda.CurrentCell = dgvAyuda.Rows(0).Cells(1)
            dgvAyuda.Rows(0).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' This handler and busNomfam_KeyPress target columns 2 and 3 in the same way as the code and
    ''' name boxes, but they declare no Handles clause.
    ''' </summary>
    Private Sub busNomfam_Enter(sender As Object, e As EventArgs)
        If dgvAyuda.RowCount >= 1 Then
            dgvAyuda.CurrentCell = dgvAyuda.Rows(0).Cells(2)
            dgvAyuda.Rows(0).Selected = True
        End If
    End Sub

    Private Sub busNomsub_Enter(sender As Object, e As EventArgs)
        If dgvAyuda.RowCount >= 1 Then
            dgvAyuda.CurrentCell = dgvAyuda.Rows(0).Cells(3)
            dgvAyuda.Rows(0).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Escape is handled here before the grid or a text box sees it, so the form closes from any
    ''' focused control. The key is still passed to the base class, and that result is returned.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        Try

            Select Case keyData
                Case Keys.Escape
                    Me.Close()
                Case Else
            End Select
            Return MyBase.ProcessCmdKey(msg, keyData)
        Catch ex As Exception
            ' If an exception occurs, an alert is shown and the function returns the default
            ' False.
            MdlVariables.Alerta_Msgbox(ex.Message, "Alerta")
        End Try
    End Function

End Class
