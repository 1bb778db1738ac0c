' Shows a read-only lookup grid of documents returned by the stored procedure
' sp_cotNotaPedido_Sel_PV, and hands the chosen document number back through the shared variables
' numerodoc and datos_lookup before closing. On load, the user's level and profile are read and
' FILTRAR fills the grid with no search applied. Typing a printable key in a searchable column
' opens the search box, and pressing Enter there reruns FILTRAR with that text applied to the
' column recorded in colum. Double-click, Enter or Escape picks the current row, and F5 clears the
' search.
Imports System.Drawing.Color
Imports System.Data.SqlClient

Public Class ayuDoctosCot

    ''' <summary>
    ''' Name of the grid column where the user last typed. FILTRAR uses it to choose which stored
    ''' procedure parameter receives the search text; while it is Nothing, no parameter gets the
    ''' text.
    ''' </summary>
    Dim colum As String
    Dim Cls_Utiles As New Cls_Utiles
    Dim nivel As Integer = 0, per As Integer = 0, unUsuario As New Usuarios(StrCon)

    Private Sub FormatGrid()
        With dgvAyuda
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToOrderColumns = True
            .AllowUserToResizeRows = False
            .AlternatingRowsDefaultCellStyle.BackColor = Beige
            .BackColor = White
            .BackgroundColor = Lavender
            .BorderStyle = BorderStyle.None
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
            .DisplayedRowCount(True)
            .Dock = DockStyle.Fill
            .Font = New Font("Tahoma", 8)
            .MultiSelect = False
            .ReadOnly = True
            .RowHeadersVisible = False
            .RowsDefaultCellStyle.BackColor = LightSteelBlue
            .SelectionMode = DataGridViewSelectionMode.CellSelect
            .ShowEditingIcon = False
        End With

        ' Hides every column the procedure returns, so only the columns set visible below are
        ' shown, in their DisplayIndex order.
        For Each columna As DataGridViewColumn In dgvAyuda.Columns
            columna.Visible = False
        Next

        With dgvAyuda.Columns("numdoc")
            .Width = 70
            .HeaderText = "Número Documento"
            .Visible = True
            .DisplayIndex = 1
        End With
        With dgvAyuda.Columns("cliente")
            .Width = 70
            .HeaderText = "Rut Cliente"
            .Visible = True
            .DisplayIndex = 2
        End With
        With dgvAyuda.Columns("nomcte")
            .Width = 200
            .HeaderText = "Nombre Cliente"
            .Visible = True
            ' Fill lets the client name column take whatever width the fixed-width columns leave.
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .DisplayIndex = 3
        End With

        With dgvAyuda.Columns("cotizacion")
            .Width = 70
            .HeaderText = "Cotización"
            ' The quote column is shown for every document code except codigodoc = 1.
            If codigodoc = 1 Then
                .Visible = False
            Else
                .Visible = True
            End If
            .DisplayIndex = 4
        End With

        With dgvAyuda.Columns("orden_compra")
            .Width = 75
            .HeaderText = "Orden de Compra"
            .Visible = True
            .DisplayIndex = 5
        End With

        With dgvAyuda.Columns("fecha_ingreso")
            .Width = 70
            .HeaderText = "Fecha Documento"
            .Visible = True
            .DisplayIndex = 6
        End With

        With dgvAyuda.Columns("fecmod")
            .Width = 70
            .HeaderText = "Ult.Modificación"
            .Visible = True
            .DisplayIndex = 7
        End With
        With dgvAyuda.Columns("precio")
            .Width = 70
            .HeaderText = "Total"
            .Visible = True
            .DisplayIndex = 8
        End With
        With dgvAyuda.Columns("estado_doc")
            .Width = 150
            .HeaderText = "Estado"
            .Visible = True
            .DisplayIndex = 9
        End With
    End Sub

    Private Sub ayuDoctos_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        unUsuario.login = login_id
        unUsuario.Leer_Nivel()
        nivel = unUsuario.nivel
        per = unUsuario.perfil
        txtBuscar.Text = ""
        ' FILTRAR binds the grid and then formats it, because FormatGrid looks up columns by name
        ' and they only exist once the grid has a data source.
        FILTRAR()
    End Sub

    Private Sub dgvAyuda_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgvAyuda.KeyPress
        Dim unarow As DataGridViewRow
        Dim ucolum As String
        ' With no current cell the lookup throws, ucolum stays Nothing, and colum is cleared, so
        ' neither Select branch matches and the key is ignored.
        Try
            unarow = dgvAyuda.CurrentRow
            ucolum = dgvAyuda.CurrentCell.OwningColumn.Name
        Catch ex As Exception
        End Try
        ' colum is overwritten on every keypress, so the next FILTRAR filters by whichever column
        ' was typed in last.
        colum = ucolum
        Select Case colum
            Case "numdoc", "cliente", "cotizacion", "orden_compra", "nomcte"
                Select Case e.KeyChar
                    ' Only printable ASCII characters, from space to tilde, open the search panel.
                    Case " "c To "~"c
                        If Cls_Utiles.SoloNumeros(e.KeyChar) = True Then
                            e.Handled = True
                        End If
                        Pn_Buscar.Visible = True
                        ' The typed character becomes the first character of the search text
                        ' whether or not the key was marked handled. SelectionStart = 1 puts the
                        ' caret after it so further typing appends.
                        txtBuscar.Text = e.KeyChar
                        txtBuscar.Focus()
                        txtBuscar.SelectionStart = 1
                End Select
        End Select
    End Sub

    Private Sub dgvAyuda_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAyuda.CellDoubleClick
        Dim row As DataGridViewRow
        ' A negative row index means the header was double-clicked, so nothing is selected.
        If e.RowIndex < 0 Then Exit Sub
        row = dgvAyuda.Rows(dgvAyuda.CurrentRow.Index)
        ' An empty or DBNull document number closes the form without setting datos_lookup, so the
        ' caller sees no selection.
        If row.Cells("numdoc").Value.ToString <> "" Then
            numerodoc = row.Cells("numdoc").Value
            datos_lookup = True
        End If
        Me.Close()
    End Sub

    Sub FILTRAR()
        Dim Cls_Conexion As New ClsConexión
        Dim numero As String = 0
        Dim cliente As String = 0
        Dim preciodolar As String = 0
        Dim cotizacion As String = 0
        Dim nomcliente As String = ""
        Dim strSql As String

        Dim cn As New SqlConnection(StrCon)
        strSql = ""
        Try
            cn.Open()

            Select Case colum
                Case "numdoc"
                    ' Text that is not numeric becomes 0, the same value every parameter gets when
                    ' it is not being searched. For example, typing "abc" under numdoc sends
                    ' @numdoc = 0.
                    numero = IIf(IsNumeric(txtBuscar.Text), txtBuscar.Text, 0)
                Case "cliente"
                    cliente = IIf(IsNumeric(txtBuscar.Text), txtBuscar.Text, 0)
                Case "cotizacion"
                    cotizacion = IIf(IsNumeric(txtBuscar.Text), txtBuscar.Text, 0)
                Case "orden_compra"
                    ' The orden_compra search text is held in preciodolar and sent as
                    ' @orden_compra.
                    preciodolar = IIf(IsNumeric(txtBuscar.Text), txtBuscar.Text, 0)
                Case "nomcte"
                    nomcliente = txtBuscar.Text
            End Select

            strSql = "sp_cotNotaPedido_Sel_PV"

            Dim da As New SqlDataAdapter(strSql, cn)
            da.SelectCommand.CommandType = CommandType.StoredProcedure
            da.SelectCommand.Parameters.Add("@coddoc", SqlDbType.Int).Value = codigodoc
            ' The string values are converted to Int when the command runs. A numeric text too
            ' large for Int, such as "99999999999", makes Fill throw, and the message box reports
            ' it without rebinding the grid.
            da.SelectCommand.Parameters.Add("@numdoc", SqlDbType.Int).Value = numero
            da.SelectCommand.Parameters.Add("@cliente", SqlDbType.Int).Value = cliente
            da.SelectCommand.Parameters.Add("@cotizacion", SqlDbType.Int).Value = cotizacion
            da.SelectCommand.Parameters.Add("@orden_compra", SqlDbType.Int).Value = preciodolar
            da.SelectCommand.Parameters.Add("@nomcliente", SqlDbType.VarChar).Value = nomcliente
            da.SelectCommand.Parameters.Add("@tipo", SqlDbType.Int).Value = 0
            da.SelectCommand.Parameters.Add("@estado", SqlDbType.Int).Value = 0
            da.SelectCommand.Parameters.Add("@cantidad", SqlDbType.Int).Value = 1000
            da.SelectCommand.Parameters.Add("@login_id", SqlDbType.VarChar).Value = login_id
            da.SelectCommand.Parameters.Add("@perfil", SqlDbType.Int).Value = per
            da.SelectCommand.Parameters.Add("@nivel", SqlDbType.Int).Value = nivel

            Dim ds As New DataSet
            da.Fill(ds)
            ' The grid binds to the table's DefaultView, so this sort shows the highest document
            ' numbers first.
            ds.Tables(0).DefaultView.Sort = "numdoc DESC"
            dgvAyuda.DataSource = ds.Tables(0)
            FormatGrid()

            Pn_Buscar.Visible = False
            dgvAyuda.Focus()
            ' The connection is closed here only on success. The Finally block disposes it in
            ' every case.
            cn.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            cn.Dispose()
        End Try
    End Sub

    Private Sub txtBuscar_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBuscar.KeyPress
        Select Case colum
            Case "numdoc", "cliente", "cotizacion", "orden_compra"
                If Cls_Utiles.SoloNumeros(e.KeyChar) = True Then
                    e.Handled = True
                End If
        End Select
        ' ChrW(13) is Enter, which applies the search.
        If e.KeyChar = ChrW(13) Then
            FILTRAR()
            ' Hidden again here because, when FILTRAR fails, it skips its own hide and the panel
            ' would stay open.
            Pn_Buscar.Visible = False
        End If
    End Sub

    Private Sub dgvAyuda_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dgvAyuda.KeyDown
        Dim row As DataGridViewRow

        ' Escape also returns the current row rather than cancelling. datos_lookup is set before
        ' the row is read, so if reading fails the caller still gets datos_lookup = True with
        ' numerodoc = 0.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Escape Then
            Try
                datos_lookup = True
                row = dgvAyuda.Rows(dgvAyuda.CurrentRow.Index)
                numerodoc = row.Cells("numdoc").Value
            Catch ex As Exception
                numerodoc = 0
            End Try
            Me.Close()
        End If
        If e.KeyCode = Keys.F5 Then       'QUITO EL FILTRO
            ' colum is kept. With empty text, numeric columns send 0 through the IsNumeric check
            ' and nomcte sends an empty string, so the search is removed while the user's level
            ' and profile still apply.
            txtBuscar.Text = ""
            FILTRAR()
        End If
    End Sub

    Private Sub dgvAyuda_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAyuda.CellContentClick

    End Sub
End Class
