' Shows a searchable article lookup window filled by the stored procedure sp_invArticulos_3. It
' hands the chosen article back through shared variables such as codigobus, artnomart, codigoart,
' codigofam and codigosub, or, in bulk mode, appends every checked article straight into another
' form's grid. Load prepares its helpers and calls FILTRAR. FILTRAR queries only when some filter
' textbox differs from the snapshot kept by FiltrosDiferentes, then binds the result and lets
' FormatGrid set the column layout. Enter, double-click and Escape close the window after setting
' or clearing the shared selection. Public fields such as tipo, masivo, frmorigen and Grillaorigen
' must be set before the form is shown, because Load and the bulk handler read them.
Imports System.Data.SqlClient
Imports System.ComponentModel

Public Class AyuConsultaArticulosNomart

    ''' <summary>
    ''' Mode switch read throughout. 0 puts the warehouse name in the title and allows the warehouse
    ''' stock column. 1 also returns codart, codfam and codsub, and keeps the shared family values.
    ''' 3 is view-only: double-click opens the stock window, Enter does not close, and the bulk
    ''' button is hidden.
    ''' </summary>
    Public tipo As Integer = 0
    Public lookup As Boolean = False
    ''' <summary>
    ''' Overwritten in Load with the shared codigobod; FormatGrid shows the warehouse stock column
    ''' only when this is above zero and tipo is 0.
    ''' </summary>
    Public bodega As Integer = 0
    Public compuestos As Integer = 0
    Public facturables As Integer
    Public origen As String = 0
    ''' <summary>
    ''' Copied into the family and subfamily filter boxes during Load; only the first query matches
    ''' them exactly, later queries wrap them in wildcards.
    ''' </summary>
    Public codfam As String
    Public codsub As String
    Public balanza As Integer = 0
    Public sistema As String = ""
    ''' <summary>
    ''' Used only by the bulk-add handler. The form's Name chooses which columns get filled, and the
    ''' grid's DataSource must be a DataTable, since it is cast and copied.
    ''' </summary>
    Public frmorigen As Form
    Public Grillaorigen As DataGridView
    Public unarticulo As Articulos
    Public ListaPrecio As ClsListaPrecio
    Public desdeformulario As Integer
    ''' <summary>
    ''' A value of 1 shows the Sel checkbox column after each query; any other value hides the bulk
    ''' button after each query.
    ''' </summary>
    Public masivo As Integer = 0
    Private venParametro As ParametrosVen = New ParametrosVen(StrCon)
    Private unImpAdi As ClsImpuestos
    ''' <summary>
    ''' Stays True only until the first FILTRAR call that reaches the query, so the preset family
    ''' and subfamily are matched exactly just once.
    ''' </summary>
    Private inicializando As Boolean = True

    ''' <summary>
    ''' These start the form fully transparent; Load restores Opacity only after the grid is filled.
    ''' Being Overloads with the same signature, they run only when called through this class's
    ''' type, not through a plain Form reference.
    ''' </summary>
    Public Overloads Sub ShowDialog()
        Me.Opacity = 0
        Me.DoubleBuffered = True
        MyBase.ShowDialog()
    End Sub

    Public Overloads Sub Show()
        Me.Opacity = 0
        Me.DoubleBuffered = True
        MyBase.Show()
    End Sub

    ''' <summary>
    ''' Snapshot of each filter textbox's text at the last FiltrosDiferentes call, used to skip
    ''' queries when nothing was edited.
    ''' </summary>
    Private dicFiltros As Dictionary(Of DevComponents.DotNetBar.Controls.TextBoxX, String)

    Private Sub ayuArticulo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ''Se configura la ventana para que inicialmente no este visible
        Me.Opacity = 0

        ' Every box starts at "-1" so the first FILTRAR sees a difference and queries; a box
        ' actually holding "-1" would not count as changed on that first call.
        dicFiltros = New Dictionary(Of DevComponents.DotNetBar.Controls.TextBoxX, String) From
        {
                {txtFiltro, "-1"},
                {txtFiltroFamilia, "-1"},
                {txtFiltroMarca, "-1"},
                {txtFiltroSubFamilia, "-1"},
                {txtFiltroDescripcion, "-1"}
        }

        Label1.Text = ""
        ' The form's own warehouse always comes from the shared codigobod, whatever the caller set
        ' beforehand.
        bodega = codigobod
        'Configura accesos

        Dim Permisos As ClsIngModulos = New ClsIngModulos(StrCon)
        Permisos.LeerPermisos()
        btnArticulos.Visible = Convert.ToBoolean(Permisos.nodo034)

        unarticulo = New Articulos(StrCon)
        unImpAdi = New ClsImpuestos(StrCon)

        ListaPrecio = New ClsListaPrecio(StrCon)

        Me.ShowIcon = False

        venParametro.Leer()

        ' Chosen from the running product's name: any name containing "Ventas" gives "Ven",
        ' everything else "Inv".
        If Me.ProductName.Contains("Ventas") Then
            sistema = "Ven"
        Else
            sistema = "Inv"
        End If


        ' Outside tipo 1, the shared family and subfamily values are reset, so values left by an
        ' earlier lookup do not carry into this one. The IsNothing checks then make sure they are
        ' never Nothing.
        If Not tipo = 1 Then
            codigofam = ""
            codigosub = ""
        End If
        If IsNothing(codigofam) Then codigofam = ""
        If IsNothing(codigosub) Then codigosub = ""


        If tipo = 0 Then
            Dim unaBodega As Sistema_de_Ventas.Bodega = New Sistema_de_Ventas.Bodega(StrCon)
            unaBodega.codbod = bodega
            unaBodega.Leer()
            Me.Text = "Consulta Artículos - Bodega : " & unaBodega.nombod
        End If
        If tipo = 3 Then
            Me.Text = "Consulta Artículos"
            BtnMasivo.Visible = False
        End If

        txtFiltroFamilia.Text = codfam
        txtFiltroSubFamilia.Text = codsub
        ' First query, with the preset family and subfamily matched exactly because inicializando
        ' is still True.
        FILTRAR()

        If dgvAyuda.RowCount >= 1 Then
            dgvAyuda.CurrentCell = dgvAyuda.Rows(0).Cells("codbus")
            dgvAyuda.Rows(0).Selected = True
        End If

        ' Runs after the first query; each uncheck fires the CheckedChanged handler, which hides
        ' the matching column again.
        If Not venParametro.AyuArticulosBusquedaCompleta Then
            chMostrarDescAlt.Checked = False
            chMostrarMarca.Checked = False
        End If

        ' Lets pending paint messages run so the filled grid is drawn before the window becomes
        ' opaque.
        Application.DoEvents()
        Me.Opacity = 1
    End Sub
    ''' <summary>
    ''' Runs the article query with the current filter boxes and rebinds the grid. It is called from
    ''' Load, the search and reset buttons, Enter in a filter box, and leaving a filter box.
    ''' </summary>
    Public Sub FILTRAR()
        ' Repeated triggers, such as Enter followed by Leave on the same unchanged box, return
        ' here without querying.
        If Not FiltrosDiferentes() Then Return

        Dim cn As New SqlConnection(StrCon)
        ' Unbinding first means a failed query leaves the grid empty rather than showing stale
        ' rows.
        dgvAyuda.DataSource = Nothing
        Dim strSQL As String = ""
        Try
            cn.Open()

            strSQL = "sp_invArticulos_3"
            Dim da As New SqlDataAdapter(strSQL, cn)
            da.SelectCommand.CommandType = CommandType.StoredProcedure
            da.SelectCommand.CommandText = strSQL
            da.SelectCommand.Parameters.Clear()

            ' With alternative search, spaces become wildcards. For example, "perno 10" becomes
            ' "%perno%10%", matching both words in that order with anything between them.
            If chBusquedaAlternativa.Checked Then
                da.SelectCommand.Parameters.AddWithValue("@filtro", "%" & txtFiltro.Text.Replace(" ", "%") & "%")
            Else
                da.SelectCommand.Parameters.AddWithValue("@filtro", "%" & txtFiltro.Text & "%")
            End If

            If chBusquedaAlternativa.Checked Then
                da.SelectCommand.Parameters.AddWithValue("@descripcion", "%" & txtFiltroDescripcion.Text.Replace(" ", "%") & "%")
            Else
                da.SelectCommand.Parameters.AddWithValue("@descripcion", "%" & txtFiltroDescripcion.Text & "%")
            End If

            ' The brand filter always gets the space-to-wildcard treatment, whatever the
            ' alternative-search checkbox says.
            da.SelectCommand.Parameters.AddWithValue("@marca", "%" & txtFiltroMarca.Text.Replace(" ", "%") & "%")

            ' The first call sends family and subfamily as exact values; later calls send them as
            ' "%text%" patterns. An empty box then gives "%%".
            If inicializando Then
                da.SelectCommand.Parameters.AddWithValue("@familia", txtFiltroFamilia.Text)
                da.SelectCommand.Parameters.AddWithValue("@subfamilia", txtFiltroSubFamilia.Text)
                inicializando = False
            Else
                da.SelectCommand.Parameters.AddWithValue("@familia", "%" & txtFiltroFamilia.Text & "%")
                da.SelectCommand.Parameters.AddWithValue("@subfamilia", "%" & txtFiltroSubFamilia.Text & "%")
            End If


            da.SelectCommand.Parameters.AddWithValue("@codbod", codigobod)
            da.SelectCommand.Parameters.AddWithValue("@compuestos", compuestos)
            da.SelectCommand.Parameters.AddWithValue("@facturables", facturables)
            ' @activo is added only in lookup mode; otherwise the stored procedure's own handling
            ' of a missing parameter applies.
            If lookup Then da.SelectCommand.Parameters.AddWithValue("@activo", 1)

            Dim ds As New DataSet
            da.Fill(ds)
            cn.Close()

            ' The unbound checkbox column is added once, before binding, and survives each new
            ' DataSource because it is not generated from the table.
            If Not dgvAyuda.Columns.Contains("Sel") Then
                Dim column As New DataGridViewCheckBoxColumn
                column.Visible = False
                column.Name = "Sel"
                dgvAyuda.Columns.Add(column)
            End If

            dgvAyuda.DataSource = ds.Tables(0)
            ' FormatGrid hides every column, Sel included, so bulk mode must make Sel visible
            ' again after it runs.
            FormatGrid()
            If masivo = 1 Then
                dgvAyuda.Columns("Sel").Visible = True
                dgvAyuda.Columns("Sel").DisplayIndex = 0
                dgvAyuda.Columns("Sel").ReadOnly = False
                dgvAyuda.Columns("Sel").Width = 15
                dgvAyuda.Columns("Sel").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            Else
                BtnMasivo.Visible = False
            End If

            ' FormatGrid makes these three columns visible; the checkboxes then decide their final
            ' visibility.
            If dgvAyuda.Columns.Contains("nomart2") Then
                dgvAyuda.Columns("nomart2").Visible = chMostrarDescAlt.Checked
            End If
            If dgvAyuda.Columns.Contains("marca") Then
                dgvAyuda.Columns("marca").Visible = chMostrarMarca.Checked
            End If
            If dgvAyuda.Columns.Contains("nomfam") Then
                dgvAyuda.Columns("nomfam").Visible = chMostrarFamilia.Checked
            End If


        Catch ex As Exception
            ' Any failure is shown to the user and the rest of the setup is skipped. That includes
            ' a column name used by FormatGrid that the result lacks, which makes the lookup
            ' return Nothing.
            MsgBox(ex.Message)
        Finally
            cn.Dispose()
        End Try

        ' Column index 1 is the second column in the collection, not in display order, and may be
        ' a hidden column.
        If dgvAyuda.Rows.Count > 0 Then dgvAyuda.CurrentCell = (dgvAyuda.Item(1, 0))

        ' The label counts rows after filtering, and shows zero rows after a failed query.
        Label1.Text = dgvAyuda.RowCount.ToString + " Artículos "
    End Sub
    ''' <summary>
    ''' Applies fixed grid styling, then shows only a chosen set of result columns in a fixed
    ''' display order; every other returned column stays hidden.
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
            .Font = New Font("Tahoma", 8)
            .MultiSelect = False
            .ReadOnly = True
            .RowHeadersVisible = False
            .RowsDefaultCellStyle.BackColor = Color.LightSteelBlue
            .SelectionMode = DataGridViewSelectionMode.CellSelect
            .ShowEditingIcon = False
        End With

        'Todas las columnas ocultas por defecto
        For Each c As DataGridViewColumn In dgvAyuda.Columns
            ' Hides columns such as codart, codfam and codsub, which are still read by the
            ' selection handlers.
            c.Visible = False
        Next

        ' Each With block looks the column up by name; if the query did not return it, the lookup
        ' yields Nothing and the member access throws inside FILTRAR's Try.
        With dgvAyuda.Columns("codbus")
            .HeaderText = "Cód. Búsqueda"
            .Visible = True
            .DisplayIndex = 0
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        End With

        With dgvAyuda.Columns("codalt")
            .HeaderText = "Cód. Alt."
            .Visible = True
            .DisplayIndex = 1
            .Width = 70
        End With

        With dgvAyuda.Columns("nomart")
            .HeaderText = "Desc. Artículo"
            .Visible = True
            .DisplayIndex = 2
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        End With
        With dgvAyuda.Columns("nomart2")
            .HeaderText = "Desc. Alt."
            .Visible = True
            .DisplayIndex = 3
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        End With

        With dgvAyuda.Columns("marca")
            .HeaderText = "Marca"
            .Visible = True
            .DisplayIndex = 4
            .Width = 100
        End With

        With dgvAyuda.Columns("nomfam")
            .HeaderText = "Familia"
            .Visible = True
            .DisplayIndex = 6
            .Width = 100
        End With

        With dgvAyuda.Columns("nomsub")
            .HeaderText = "Sub-Familia"
            .Visible = True
            .DisplayIndex = 7
            .Width = 100
        End With
        With dgvAyuda.Columns("kit")
            .Width = 30
            .HeaderText = "Kit"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Visible = True
            .DisplayIndex = 8
        End With
        With dgvAyuda.Columns("controlstock")
            .Width = 30
            .HeaderText = "C/S"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Visible = True
            .DisplayIndex = 9
        End With
        With dgvAyuda.Columns("costo")
            .HeaderText = "Costo"
            ' Cost is shown only when the sales parameter read in Load allows it.
            .Visible = venParametro.MostrarCostoEnVentas
            .DisplayIndex = 10
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            .DefaultCellStyle.Format = "N1"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight

        End With
        With dgvAyuda.Columns("saltot")
            .HeaderText = "Stock Bod."
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' Warehouse stock is meaningful only for a specific warehouse in tipo 0; general stock
            ' below is always shown.
            .Visible = (bodega > 0 And tipo = 0)
            .DisplayIndex = 11
            .DefaultCellStyle.Format = "N2"
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        End With
        With dgvAyuda.Columns("stogen")
            .HeaderText = "Stock Gral."
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DisplayIndex = 12
            .DefaultCellStyle.Format = "N2"
            .Visible = True
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        End With


    End Sub

    Private Sub dgvAyuda_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgvAyuda.KeyPress
        Try
            Dim columna As String
            If Not IsNothing(dgvAyuda.CurrentCell) Then
                columna = dgvAyuda.CurrentCell.OwningColumn.Name
            Else
                columna = 0
            End If
            Select Case e.KeyChar
                Case Chr(Keys.Back)

                Case " "c To "~"c

            End Select

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Double-click selects the clicked row's article into the shared variables and closes, except
    ''' in tipo 3.
    ''' </summary>
    Private Sub dgvAyuda_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAyuda.CellDoubleClick
        ' Double-clicks on the checkbox column only toggle selection, so they must not close the
        ' window.
        If e.ColumnIndex = dgvAyuda.Columns("Sel").Index Then Return

        ' In view-only mode, a double-click opens the stock window for the current row instead of
        ' returning a selection.
        If tipo = 3 Then
            ButtonX1.PerformClick()
            Return
        End If

        ' The shared values are cleared before the row check, so double-clicking a header leaves
        ' them empty but keeps the form open.
        codigobus = ""
        codigoart = ""
        codigofam = ""
        codigosub = ""
        Dim i As Integer
        i = e.RowIndex
        If i < 0 Then Return

        codigobus = CStr(dgvAyuda.Rows(i).Cells("codbus").Value)
        artnomart = CStr(dgvAyuda.Rows(i).Cells("nomart").Value)

        ' Only tipo 1 callers receive the internal code, family and subfamily; others get
        ' codigoart, codigofam and codigosub left empty.
        If tipo = 1 Then
            codigoart = dgvAyuda.Rows(i).Cells("codart").Value.ToString
            codigofam = dgvAyuda.Rows(i).Cells("codfam").Value.ToString
            codigosub = dgvAyuda.Rows(i).Cells("codsub").Value.ToString
        End If
        Me.Close()
    End Sub
    ''' <summary>
    ''' Handles Enter as selection from the grid, and forwards typed letters and digits to the
    ''' description filter.
    ''' </summary>
    Private Sub dgvAyuda_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvAyuda.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' In tipo 3, Enter neither selects nor closes.
            If Not tipo = 3 Then
                codigobus = ""
                codigoart = ""
                codigosub = ""
                codigofam = ""
                If dgvAyuda.Rows.Count > 0 Then
                    Dim w As DataGridViewRow = dgvAyuda.Rows(dgvAyuda.CurrentRow.Index)
                    ' Unlike double-click, Enter trims the returned code and description.
                    codigobus = w.Cells("codbus").Value.ToString.Trim
                    artnomart = w.Cells("nomart").Value.ToString.Trim
                    If tipo = 1 Then
                        codigoart = w.Cells("codart").Value.ToString.Trim
                        codigosub = w.Cells("codsub").Value.ToString.Trim
                        codigofam = w.Cells("codfam").Value.ToString.Trim
                    End If
                End If
                txtFiltro.Text = Nothing
                txtFiltro.Focus()
                Me.Close()
            End If

        End If

        If e.KeyCode = Keys.Escape Then
            codigobus = ""
            codigoart = ""
            codigosub = ""
            codigofam = ""
            Me.Close()
        End If

        Try
            ' Type-to-search: a letter or digit pressed on the grid is appended to the description
            ' filter, and focus moves there so the user can keep typing and press Enter.
            If (e.KeyCode >= Keys.A AndAlso e.KeyCode <= Keys.Z) OrElse (e.KeyCode >= Keys.D0 AndAlso e.KeyCode <= Keys.D9) OrElse (e.KeyCode >= Keys.NumPad0 AndAlso e.KeyCode <= Keys.NumPad9) Then
                ' Numpad keys are mapped onto the digit row. For example, NumPad7 (103) gives 103
                ' - 96 + 48 = 55, which is "7". Letters come from the key code, so they are always
                ' uppercase.
                Dim tecla As Char = If(e.KeyCode >= Keys.NumPad0, ChrW(CInt(e.KeyCode) - CInt(Keys.NumPad0) + CInt(Keys.D0)), ChrW(CInt(e.KeyCode)))
                txtFiltroDescripcion.Text = txtFiltroDescripcion.Text & tecla
                ' Stops the grid from also acting on the key, such as jumping to a row.
                e.SuppressKeyPress = True

                txtFiltroDescripcion.Select(txtFiltroDescripcion.Text.Length, 0)
                txtFiltroDescripcion.Focus()
                Application.DoEvents()
            End If
        Catch ex As Exception
        End Try

    End Sub


    ''' <summary>
    ''' Clears code, brand, family and subfamily but not the description box, then queries only if
    ''' one of them had text.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        txtFiltro.Text = Nothing
        txtFiltroMarca.Text = ""
        txtFiltroFamilia.Text = ""
        txtFiltroSubFamilia.Text = ""
        FILTRAR()
        dgvAyuda.Focus()
    End Sub

    Private Sub btnAyuda_Cliente_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAyuda_Cliente.Click
        FILTRAR()
    End Sub


    ''' <summary>
    ''' Enter in any filter box runs the query; marking it handled keeps the key from reaching the
    ''' textbox.
    ''' </summary>
    Private Sub busCodbus_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFiltro.KeyPress, txtFiltroDescripcion.KeyPress, txtFiltroFamilia.KeyPress, txtFiltroMarca.KeyPress, txtFiltroSubFamilia.KeyPress
        If e.KeyChar = Chr(Keys.Return) Then
            FILTRAR()
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Down arrow in the code or description box moves into the grid at the first row's description
    ''' cell.
    ''' </summary>
    Private Sub txtFiltro_KeyDown(sender As Object, e As KeyEventArgs) Handles txtFiltro.KeyDown, txtFiltroDescripcion.KeyDown
        If e.KeyCode = Keys.Down Then
            If dgvAyuda.Rows.Count > 0 Then dgvAyuda.CurrentCell = (dgvAyuda.Item("nomart", 0))
            dgvAyuda.Select()
        End If
    End Sub

    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles ButtonX1.Click
        If dgvAyuda.CurrentRow Is Nothing Then Return
        Dim codbus As String = dgvAyuda.CurrentRow.Cells("codbus").Value
        LlamaStock(codbus, Me)

    End Sub
    ''' <summary>
    ''' Opens the per-warehouse stock window for an article without modal blocking; the return value
    ''' is always Nothing.
    ''' </summary>
    Function LlamaStock(Codbus As String, padre As Form, Optional touch As Boolean = False)
        For Each frms As Form In My.Application.OpenForms
            ' An already open stock window for the same code is brought to the front instead of
            ' opening a duplicate. Windows are matched by comparing names with the default
            ' instance's Name.
            If frms.Name = AyuConsultaStock.Name Then
                If DirectCast(frms, AyuConsultaStock).CODBUS = Codbus Then
                    frms.Show()
                    frms.Activate()
                    Return Nothing
                End If
            End If
        Next

        ' The article is read only to build the window title with its description.
        Dim unarticulo As Articulos = New Articulos(Sistema_de_Ventas.StrCon)
        unarticulo.codbus = Codbus
        unarticulo.Leer(False)
        Dim frm As New AyuConsultaStock
        frm.Owner = padre
        frm.Text = "Saldos por Bodega Articulo " & Codbus & " " & unarticulo.nomart
        frm.CODBUS = Codbus
        frm.Show()
        Return Nothing

    End Function
    Private Sub ButtonX2_Click(sender As Object, e As EventArgs) Handles ButtonX2.Click
        If dgvAyuda.CurrentRow Is Nothing Then Return
        Dim codbus As String = dgvAyuda.CurrentRow.Cells("codbus").Value
        Dim nomart As String = dgvAyuda.CurrentRow.Cells("nomart").Value
        LLamaImagenes(codbus, nomart)
    End Sub

    ''' <summary>
    ''' Works on the project's default instance of the images form rather than a new one, so
    ''' repeated calls reuse the same window.
    ''' </summary>
    Public Sub LLamaImagenes(codbus As String, nomart As String)
        FormImagenesArticulo.Owner = Me
        FormImagenesArticulo.Text = "IMAGENES " & codbus & " " & nomart
        FormImagenesArticulo.codigoarticulo = codbus
        FormImagenesArticulo.CargaDocumentacion(True, False, False)
    End Sub
    ''' <summary>
    ''' The article code travels to the default locations instance through its Tag, and the window
    ''' is shown modally.
    ''' </summary>
    Public Sub LLamaUbicaciones(codbus As String, nomart As String)
        AyuUbicaciones.Text = "UBICACIONES " & codbus & " " & nomart
        AyuUbicaciones.Tag = codbus
        AyuUbicaciones.ShowDialog()
    End Sub
    Private Sub ButtonX3_Click(sender As Object, e As EventArgs) Handles ButtonX3.Click
        If dgvAyuda.CurrentRow Is Nothing Then Return
        Dim codbus As String = dgvAyuda.CurrentRow.Cells("codbus").Value
        Dim nomart As String = dgvAyuda.CurrentRow.Cells("nomart").Value
        LLamaUbicaciones(codbus, nomart)
    End Sub

    Private Sub TextBoxX1_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = Chr(Keys.Return) Then
            FILTRAR()
            e.Handled = True
        End If
    End Sub


    Private Sub TextBoxX1_Enter(sender As Object, e As EventArgs)
        If dgvAyuda.RowCount >= 1 Then
            dgvAyuda.CurrentCell = dgvAyuda.Rows(0).Cells("codalt")
            dgvAyuda.Rows(0).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Reuses an open documents window for the same article if one exists; otherwise opens a new
    ''' non-modal one.
    ''' </summary>
    Private Sub BtnDocumentacion_Click(sender As Object, e As EventArgs) Handles BtnDocumentacion.Click
        If Not IsNothing(dgvAyuda.CurrentRow) Then

            Dim codbus As String = dgvAyuda.CurrentRow.Cells("codbus").Value
            Dim nomart As String = dgvAyuda.CurrentRow.Cells("nomart").Value

            Dim frms As New Form
            For Each frms In My.Application.OpenForms
                If frms.Name = FormDocumentosArticulo.Name Then
                    If DirectCast(frms, FormDocumentosArticulo).codigoarticulo = codbus Then
                        frms.Show()
                        frms.Activate()
                        Return
                    End If
                End If
            Next

            Dim Frmdocumentos As New FormDocumentosArticulo
            Frmdocumentos.Text = "Documentación " & codbus & " " & nomart
            Frmdocumentos.codigoarticulo = codbus
            Frmdocumentos.Show()
            Frmdocumentos.Activate()
        End If

    End Sub
    ''' <summary>
    ''' Clicking a checkbox cell flips its value by hand, because the grid itself is set read-only
    ''' by FormatGrid.
    ''' </summary>
    Private Sub dgvAyuda_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvAyuda.CellClick
        If Not dgvAyuda.CurrentCell.OwningColumn.Name = "Sel" Then Return

        dgvAyuda.CurrentCell.Value = Not dgvAyuda.CurrentCell.Value
    End Sub

    ''' <summary>
    ''' Bulk add: for every checked row, builds a new row in a copy of the origin grid's table,
    ''' fills price and tax data from the article, then rebinds the origin grid and recalculates its
    ''' totals.
    ''' </summary>
    Private Sub BtnMasivoClick(sender As Object, e As EventArgs) Handles BtnMasivo.Click

        ' The origin grid's add-row setting is saved here and restored in Finally, whatever
        ' happens in between.
        Dim Enabled As Boolean = Grillaorigen.AllowUserToAddRows
        Try
            ' Working on a copy means the origin grid only changes when the copy is assigned back
            ' at the end.
            Dim Tabla As DataTable = DirectCast(Grillaorigen.DataSource, DataTable).Copy
            Tabla.AcceptChanges()
            For Each fila As DataGridViewRow In dgvAyuda.Rows
                If fila.Cells("Sel").Value = False Then Continue For
                Dim d As DataRow
                d = Tabla.NewRow
                d("codbus") = fila.Cells("codbus").Value
                d("nomart") = fila.Cells("nomart").Value
                d("abruni") = fila.Cells("abruni").Value
                d("cantidad") = 1
                d("abruni") = fila.Cells("abruni").Value
                unarticulo.codbus = d("codbus")
                unarticulo.Leer(False)
                d("Exento") = unarticulo.exento
                Select Case frmorigen.Name
                    Case "FrmDocumentos"
                        d("codfam") = unarticulo.codfam
                        d("codsub") = unarticulo.codsub
                        d("exento") = unarticulo.exento
                        d("preuni") = 0
                    Case "FrmNotaPedido"
                        d("Saldo") = 0
                        d("precio") = 0
                End Select

                Dim Validastock As Boolean
                Validastock = (unarticulo.controlstock = 1 AndAlso unarticulo.validastock = 1)


                Select Case frmorigen.name
                    Case "FrmNotaPedido"
                        ' The name is padded to 100 characters and cut to the document's
                        ' description length. With a length of 40, a 10-character name becomes
                        ' that name plus 30 spaces.
                        d("nomart") = unarticulo.nomart.PadRight(100).Substring(0, DirectCast(frmorigen, FrmNotaPedido).Documentos.largo_descripcion)
                    Case "FrmDocumentos"
                        d("nomart") = unarticulo.nomart.PadRight(100).Substring(0, DirectCast(frmorigen, FrmDocumentos).Documentos.largo_descripcion)
                        d("nueva") = 1
                End Select

                ' The extra-tax columns default to zero and are filled only when the article has a
                ' tax code that can be read.
                unImpAdi.codigo = CInt(unarticulo.imp_adi)
                d("imp_base") = 0
                d("imp_variable") = 0
                d("porcadicional") = 0
                d("tip_impadi") = 0
                If unImpAdi.codigo > 0 AndAlso unImpAdi.Leer Then
                    Select Case frmorigen.Name
                        Case "FrmNotaPedido"
                            ' Tax code 18 applies only when the client's retenedor is 0; any other
                            ' code always applies.
                            If ((unImpAdi.codigo = 18 AndAlso DirectCast(frmorigen, FrmNotaPedido).unCliente.retenedor = 0) Or (unImpAdi.codigo <> 18)) Then
                                d("porcadicional") = unImpAdi.valor
                                d("tip_impadi") = unImpAdi.codigo
                                ' A document holds at most three distinct extra taxes. A fourth,
                                ' new code stops the whole batch.
                                If DirectCast(frmorigen, FrmNotaPedido).Imp_adicionales.Rows.Count >= 3 Then
                                    Dim newRow = DirectCast(frmorigen, FrmNotaPedido).Imp_adicionales.Rows.Find(d("tip_impadi"))
                                    If IsNothing(newRow) Then
                                        Alerta_Msgbox("Supero el Limite de Impuestos Adicionales", "Alerta")
                                        ' Returning here still runs Finally, but the copied table
                                        ' is never assigned and the form stays open, so no article
                                        ' from this click is added.
                                        Return
                                    End If
                                End If
                                d("imp_base") = unarticulo.impbase
                                d("imp_variable") = unarticulo.impvariable
                            End If
                        Case "FrmDocumentos"
                            If ((unImpAdi.codigo = 18 AndAlso DirectCast(frmorigen, FrmDocumentos).unCliente.retenedor = 0) Or (unImpAdi.codigo <> 18)) Then
                                d("porcadicional") = unImpAdi.valor
                                d("tip_impadi") = unImpAdi.codigo
                                If DirectCast(frmorigen, FrmDocumentos).Imp_adicionales.Rows.Count >= 3 Then
                                    Dim newRow = DirectCast(frmorigen, FrmDocumentos).Imp_adicionales.Rows.Find(d("tip_impadi"))
                                    If IsNothing(newRow) Then
                                        Alerta_Msgbox("Supero el Limite de Impuestos Adicionales", "Alerta")
                                        Return
                                    End If
                                End If
                                d("imp_base") = unarticulo.impbase
                                d("imp_variable") = unarticulo.impvariable
                            End If

                    End Select


                Else
                    d("porcadicional") = 0
                    d("tip_impadi") = 0
                End If

                If ListaPrecio IsNot Nothing Then
                    Select Case frmorigen.Name
                        Case "FrmNotaPedido"
                            ' Uses the price list selected on the origin form, or 0 when none is
                            ' selected, and always takes PreLis afterwards.
                            ListaPrecio.codigo = CStr(IIf(IsNothing(DirectCast(frmorigen, FrmNotaPedido).CmbCodlis.SelectedValue), 0, DirectCast(frmorigen, FrmNotaPedido).CmbCodlis.SelectedValue))
                            ListaPrecio.CodBus = unarticulo.codbus
                            ListaPrecio.cantidad = 1
                            If ListaPrecio.TraerPrecioRango(0, 0) Then

                            End If
                            d("precio") = ListaPrecio.PreLis
                        Case "FrmDocumentos"
                            ListaPrecio.codigo = CStr(IIf(IsNothing(DirectCast(frmorigen, FrmDocumentos).CmbCodlis.SelectedValue), 0, DirectCast(frmorigen, FrmDocumentos).CmbCodlis.SelectedValue))
                            ListaPrecio.CodBus = unarticulo.codbus
                            ListaPrecio.cantidad = 1
                            If ListaPrecio.TraerPrecioRango(0, 0) Then

                            End If
                            d("preuni") = ListaPrecio.PreLis
                    End Select

                End If
                ' Unchecking each row as it is copied avoids adding it again on a later click.
                fila.Cells("Sel").Value = False
                codigobus = ""
                Tabla.Rows.Add(d)

                ' Accepting the changes leaves the new rows in the Unchanged state rather than
                ' Added.
                d.AcceptChanges()
                Tabla.AcceptChanges()
            Next


            Grillaorigen.DataSource = Tabla

            ' Totals are recalculated only for the three known origin forms; any other origin just
            ' gets the rebound grid.
            Select Case frmorigen.Name
                Case "FrmDocumentos"
                    DirectCast(frmorigen, FrmDocumentos).CalculaTotales(False, False, False)
                Case "FrmNotaPedido"
                    DirectCast(frmorigen, FrmNotaPedido).CalculaTotales(False, False, False)
                Case "FrmCotizacion"
                    DirectCast(frmorigen, FrmCotizacion).CalculaTotales(False, False, False)
            End Select
        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")
        Finally
            ' The shared code is cleared on every outcome so the caller does not treat the bulk
            ' action as a single selection.
            codigobus = ""
            Grillaorigen.Enabled = True
            Grillaorigen.AllowUserToAddRows = Enabled

        End Try
        Me.Close()
    End Sub


    ''' <summary>
    ''' Escape is caught here before any control sees it: the shared code is cleared and the form
    ''' closes. Returning True marks the key as handled.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Escape Then
            codigobus = ""
            Me.Close()
            Return True
        Else
            Return MyBase.ProcessCmdKey(msg, keyData)
        End If

    End Function

    Private Sub SeleccionarTodosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SeleccionarTodosToolStripMenuItem.Click
        MarcaChek(True)
    End Sub

    Private Sub DesmarcarTodosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DesmarcarTodosToolStripMenuItem.Click
        MarcaChek(False)
    End Sub
    ''' <summary>
    ''' Sets the checkbox on every row currently in the grid, which means only the rows from the
    ''' last query.
    ''' </summary>
    Private Sub MarcaChek(valor As Boolean)
        For Each Fila As DataGridViewRow In dgvAyuda.Rows
            Fila.Cells("Sel").Value = valor
        Next
    End Sub
    ''' <summary>
    ''' Visibility of this button comes from the permission read in Load.
    ''' </summary>
    Private Sub btnArticulos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnArticulos.Click

        Dim F1 = New FrmMaestroArticulos
        F1.Show()

    End Sub
    ''' <summary>
    ''' Shared by the three column checkboxes; it re-reads all three so the grid always matches
    ''' their current state.
    ''' </summary>
    Private Sub chMostrarDescAlt_CheckedChanged(sender As Object, e As EventArgs) Handles chMostrarDescAlt.CheckedChanged, chMostrarFamilia.CheckedChanged, chMostrarMarca.CheckedChanged
        ' Guards against being called before the grid exists.
        If dgvAyuda Is Nothing Then Return
        If dgvAyuda.Columns.Contains("nomart2") Then
            dgvAyuda.Columns("nomart2").Visible = chMostrarDescAlt.Checked
        End If
        If dgvAyuda.Columns.Contains("marca") Then
            dgvAyuda.Columns("marca").Visible = chMostrarMarca.Checked
        End If
        If dgvAyuda.Columns.Contains("nomfam") Then
            dgvAyuda.Columns("nomfam").Visible = chMostrarFamilia.Checked
        End If
    End Sub
    ''' <summary>
    ''' Leaving any filter box re-queries, but only when its text changed since the last check.
    ''' </summary>
    Private Sub txtFiltro_Leave(sender As Object, e As EventArgs) Handles txtFiltro.Leave, txtFiltroFamilia.Leave, txtFiltroMarca.Leave, txtFiltroSubFamilia.Leave, txtFiltroDescripcion.Leave
        FILTRAR()
    End Sub


    ''' <summary>
    ''' Returns True when any filter box's text differs from the stored snapshot, and replaces the
    ''' snapshot with the current texts on every call.
    ''' </summary>
    Private Function FiltrosDiferentes() As Boolean
        Dim hayDiferencia As Boolean = False
        Dim dicNuevo As New Dictionary(Of DevComponents.DotNetBar.Controls.TextBoxX, String)
        For Each valor As KeyValuePair(Of DevComponents.DotNetBar.Controls.TextBoxX, String) In dicFiltros
            ' The comparison is exact and case-sensitive, so changing only letter case counts as a
            ' change.
            If Not valor.Key.Text.Equals(valor.Value) Then hayDiferencia = True
            dicNuevo.Add(valor.Key, valor.Key.Text)
        Next
        ' The snapshot is replaced before the query runs, so if a query fails, running it again
        ' with the same text returns early until some box is edited.
        dicFiltros = dicNuevo
        Return hayDiferencia
    End Function
End Class
