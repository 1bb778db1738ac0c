' Article lookup dialog that queries articles through a stored procedure filtered by five text
' boxes, shows them in a grid, and hands the chosen row back through shared variables (codigobus,
' codigobar, and for tipo 1 also codigoart, codigofam and codigosub) before closing. Load reads
' permissions and parameters, seeds the filter snapshot and runs FILTRAR, which queries again only
' when FiltrosDiferentes finds that some filter text changed. In masivo mode a checkbox column
' "Sel" is shown, and BtnMasivo copies every checked article as a new row into the caller's grid
' (Grillaorigen), filling tax and price fields by the calling form's Name and then asking that
' form to recalculate totals. Side buttons open stock, image, location and documentation windows
' for the current row; stock and documentation windows already open for the same code are reused.
Imports DevComponents.DotNetBar.Controls
Imports ClosedXML.Excel
Imports Soltarix.POSIntegrado
Public Class AyuConsultaArticulosCodbar

    ''' <summary>
    ''' Mode switch. 0 puts the warehouse name in the title and can show the warehouse stock column.
    ''' 1 also returns article, family and sub-family codes and keeps the incoming shared family
    ''' codes. 3 makes double-click and Enter open stock instead of returning, and hides the bulk
    ''' button.
    ''' </summary>
    Public tipo As Integer = 0
    Public lookup As Boolean = False
    ''' <summary>
    ''' Overwritten in Load from codigobod. The warehouse stock column is shown only when this is
    ''' above 0 and tipo is 0.
    ''' </summary>
    Public bodega As Integer = 0
    Public compuestos As Integer = 0
    Public facturables As Integer
    Public origen As String = 0
    ''' <summary>
    ''' Seeds the family filter box at load; codsub does the same for the sub-family box. The first
    ''' query sends them without wildcards.
    ''' </summary>
    Public codfam As String
    Public codsub As String
    Public balanza As Integer = 0
    Public sistema As String = ""
    ''' <summary>
    ''' Calling form, used only by the bulk copy. Its Name ("FrmDocumentos", "FrmNotaPedido",
    ''' "FrmCotizacion") decides which columns are filled and whose CalculaTotales runs.
    ''' Grillaorigen must be bound to a DataTable.
    ''' </summary>
    Public frmorigen As Form
    Public Grillaorigen As DataGridView
    Public unarticulo As Articulos
    Public ListaPrecio As ClsListaPrecio
    Public desdeformulario As Integer
    ''' <summary>
    ''' 1 turns on bulk selection: the "Sel" column is shown and editable. Any other value hides
    ''' BtnMasivo after each query.
    ''' </summary>
    Public masivo As Integer = 0
    ''' <summary>
    ''' Read once in Load. It decides whether the cost column is shown and whether the alternate
    ''' description and brand columns start visible.
    ''' </summary>
    Dim venParametro As New ParametrosVen(StrCon)
    Dim unImpAdi As ClsImpuestos

    ''' <summary>
    ''' True only until the first query that passes the change check. That query matches family and
    ''' sub-family exactly; later ones wrap them in % wildcards.
    ''' </summary>
    Private inicializando As Boolean = True
    ''' <summary>
    ''' Last text seen in each filter box. Load seeds every entry with "-1", so the first FILTRAR
    ''' call finds a difference unless a box already holds that text.
    ''' </summary>
    Private dicFiltros As Dictionary(Of TextBoxX, String)

    ''' <summary>
    ''' Starts fully transparent so the window is not seen while Load queries and lays out the grid;
    ''' Load sets Opacity back to 1 at its end. As Shadows members, these run only when called
    ''' through this class's type.
    ''' </summary>
    Public Shadows Sub ShowDialog()

        Me.Opacity = 0
        Me.DoubleBuffered = True
        MyBase.ShowDialog()

    End Sub
    Public Shadows Sub Show()

        Me.Opacity = 0
        Me.DoubleBuffered = True
        MyBase.Show()

    End Sub

    Private Sub ayuArticulo_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Opacity = 0

        ' Snapshot keys are the same five boxes FiltrosDiferentes compares. A box left out here
        ' never triggers a re-query.
        dicFiltros = New Dictionary(Of TextBoxX, String) From {
            {txtFiltro, "-1"},
            {txtFiltroFamilia, "-1"},
            {txtFiltroMarca, "-1"},
            {txtFiltroSubFamilia, "-1"},
            {txtFiltroDescripcion, "-1"}
        }

        Me.Label1.Text = ""
        ' The warehouse comes from the shared codigobod. FILTRAR also reads codigobod directly, so
        ' both stay in step only while it is not changed after Load.
        Me.bodega = CInt(codigobod)

        Dim unaClsIngModulos As New ClsIngModulos(StrCon)

        unaClsIngModulos.LeerPermisos()
        btnArticulos.Visible = Convert.ToBoolean(unaClsIngModulos.nodo034)
        unarticulo = New Articulos(StrCon)
        unImpAdi = New ClsImpuestos(StrCon)
        ListaPrecio = New ClsListaPrecio(StrCon)
        Me.ShowIcon = False
        venParametro.Leer()
        ' sistema becomes "Ven" when the product name contains "Ventas", otherwise "Inv".
        If Me.ProductName.Contains("Ventas") Then
            sistema = "Ven"
        Else
            sistema = "Inv"
        End If

        ' For every mode except 1, the shared family codes are cleared, so values left by an
        ' earlier lookup are not carried into this one.
        If tipo <> 1 Then
            codigofam = ""
            codigosub = ""
        End If

        If IsNothing(codigofam) Then
            codigofam = ""
        End If
        If IsNothing(codigosub) Then
            codigosub = ""
        End If

        If tipo = 0 Then

            Dim unaBod As New Bodega(StrCon)
            unaBod.codbod = bodega
            unaBod.Leer()
            Me.Text = "Consulta Artículos - Bodega : " & unaBod.nombod
        End If

        If tipo = 3 Then
            Me.Text = "Consulta Artículos"
            BtnMasivo.Visible = False
        End If

        ' These are the public codfam/codsub fields, not the shared codigofam/codigosub. A Nothing
        ' value leaves the box empty.
        txtFiltroFamilia.Text = codfam
        txtFiltroSubFamilia.Text = codsub
        ' First query, with inicializando still True, so family and sub-family filter exactly.
        FILTRAR()

        If dgvAyuda.RowCount >= 1 Then
            dgvAyuda.CurrentCell = dgvAyuda.Rows(0).Cells("codbus")
            dgvAyuda.Rows(0).Selected = True
        End If

        ' Unchecking these raises chMostrarDescAlt_CheckedChanged, which hides the alternate
        ' description and brand columns that FILTRAR just showed.
        If Not venParametro.AyuArticulosBusquedaCompleta Then
            chMostrarDescAlt.Checked = False
            chMostrarMarca.Checked = False
        End If

        ' Lets pending paint messages run before the form becomes visible.
        Application.DoEvents()
        Me.Opacity = 1

    End Sub

    Public Sub FILTRAR()
        ' No query when no filter box changed since the last call. This is also what keeps the
        ' Leave and Enter handlers from reloading on every focus change.
        If Not FiltrosDiferentes() Then
            Exit Sub
        End If

        Dim myConn As New SqlClient.SqlConnection(StrCon)
        Dim sSql As String
        ' Unbinding drops the procedure's columns. The unbound "Sel" column stays, so the Contains
        ' check below adds it only once.
        dgvAyuda.DataSource = Nothing

        sSql = ""

        Try
            myConn.Open()
            sSql = "sp_invArticulos_4"

            Dim consulta As New SqlClient.SqlDataAdapter(sSql, myConn)
            Dim consultaArticulo As New DataSet
            consulta.SelectCommand.CommandType = CommandType.StoredProcedure
            consulta.SelectCommand.CommandText = sSql
            consulta.SelectCommand.Parameters.Clear()
            ' Alternative search turns spaces into wildcards. For example, "red 10" becomes
            ' "%red%10%", which allows other text between the words while keeping their order.
            ' Brand always uses this form.
            If chBusquedaAlternativa.Checked Then
                consulta.SelectCommand.Parameters.AddWithValue("@filtro", "%" & txtFiltro.Text.Replace(" ", "%") & "%")
            Else
                consulta.SelectCommand.Parameters.AddWithValue("@filtro", "%" & txtFiltro.Text & "%")
            End If
            If chBusquedaAlternativa.Checked Then
                consulta.SelectCommand.Parameters.AddWithValue("@descripcion", "%" & txtFiltroDescripcion.Text.Replace(" ", "%") & "%")
            Else
                consulta.SelectCommand.Parameters.AddWithValue("@descripcion", "%" & txtFiltroDescripcion.Text & "%")
            End If
            consulta.SelectCommand.Parameters.AddWithValue("@marca", "%" & txtFiltroMarca.Text.Replace(" ", "%") & "%")
            ' First query only: family and sub-family go as typed, so the incoming codes are not
            ' widened by wildcards.
            If inicializando Then
                consulta.SelectCommand.Parameters.AddWithValue("@familia", txtFiltroFamilia.Text)
                consulta.SelectCommand.Parameters.AddWithValue("@subfamilia", txtFiltroSubFamilia.Text)
                inicializando = False
            Else
                consulta.SelectCommand.Parameters.AddWithValue("@familia", "%" & txtFiltroFamilia.Text & "%")
                consulta.SelectCommand.Parameters.AddWithValue("@subfamilia", "%" & txtFiltroSubFamilia.Text & "%")
            End If
            ' The warehouse is read from the shared codigobod rather than the bodega field.
            consulta.SelectCommand.Parameters.AddWithValue("@codbod", CInt(codigobod))
            consulta.SelectCommand.Parameters.AddWithValue("@compuestos", compuestos)

            consulta.SelectCommand.Parameters.AddWithValue("@facturables", facturables)
            If lookup Then
                consulta.SelectCommand.Parameters.AddWithValue("@activo", 1)
            End If

            consulta.Fill(consultaArticulo)
            myConn.Close()

            ' The check column is created hidden and before binding. FormatGrid hides it again,
            ' and the masivo branch below makes it visible.
            If Not dgvAyuda.Columns.Contains("Sel") Then
                Dim chk1 As New DataGridViewCheckBoxColumn
                chk1.Visible = False
                chk1.Name = "Sel"
                dgvAyuda.Columns.Add(chk1)
            End If

            dgvAyuda.DataSource = consultaArticulo.Tables(0)
            ' Must run after binding. It looks up columns by name, and a column missing from the
            ' result raises an exception that the handler below reports.
            FormatGrid()

            If masivo <> 1 Then
                BtnMasivo.Visible = False
            Else
                dgvAyuda.Columns("Sel").Visible = True
                dgvAyuda.Columns("Sel").DisplayIndex = 0
                dgvAyuda.Columns("Sel").ReadOnly = False
                dgvAyuda.Columns("Sel").Width = 15
                dgvAyuda.Columns("Sel").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            End If

            ' The checkboxes win over FormatGrid, which always shows these three columns.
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
            ' On any failure the message is shown and the grid stays unbound; the count below then
            ' reports 0.
            MsgBox(ex.Message)
        Finally
            myConn.Close()
        End Try

        ' Column index 1 of the grid's collection, not a display position.
        If dgvAyuda.Rows.Count > 0 Then dgvAyuda.CurrentCell = dgvAyuda(1, 0)

        Label1.Text = dgvAyuda.RowCount.ToString & " Artículos "

    End Sub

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

        ' Hides every column, including any extra ones from the procedure and "Sel". Only the
        ' columns listed below become visible again.
        For Each column As DataGridViewColumn In dgvAyuda.Columns
            column.Visible = False
        Next

        ' DisplayIndex 5 is not used, so the order runs 0–4 and then 6–12.
        With dgvAyuda.Columns("codbus")
            .HeaderText = "Cód. Búsqueda"
            .Visible = True
            .DisplayIndex = 0
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        End With
        With dgvAyuda.Columns("codbar")
            .HeaderText = "Cód. Barra"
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
            ' Cost is shown with one decimal, and only when the sales parameter allows it.
            .Visible = venParametro.MostrarCostoEnVentas
            .DisplayIndex = 10
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            .DefaultCellStyle.Format = "N1"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        End With
        With dgvAyuda.Columns("saltot")
            .HeaderText = "Stock Bod."
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' Stock for the dialog's warehouse is meaningful only when a warehouse is set and tipo
            ' is 0. Stock Gral. is always shown.
            .Visible = bodega > 0 And tipo = 0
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

            Dim cellName As String
            If Not IsNothing(dgvAyuda.CurrentCell) Then
                cellName = dgvAyuda.CurrentCell.OwningColumn.Name 'El nombre de la columna en la que se ha hecho click
            Else
                cellName = 0
            End If
            Select Case e.KeyChar
                Case ControlChars.Back
                Case " "c To "~"c
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub dgvAyuda_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAyuda.CellDoubleClick
        ' Double-clicks on the checkbox column only toggle selection and never return a row.
        If e.ColumnIndex = dgvAyuda.Columns("Sel").Index Then Exit Sub

        ' Mode 3 is a browse mode: double-click opens the stock window for the current row instead
        ' of returning a choice.
        If tipo = 3 Then
            Me.ButtonX1.PerformClick()
        Else
            ' Shared codes are cleared first. A double-click on the header (RowIndex -1) then
            ' leaves them empty and the form open.
            codigobus = ""
            codigoart = ""
            codigofam = ""
            codigosub = ""
            Dim fila As Integer = e.RowIndex

            If fila >= 0 Then
                codigobar = dgvAyuda.Rows(fila).Cells("codbar").Value
                codigobus = dgvAyuda.Rows(fila).Cells("Codbus").Value
                ' Only mode 1 returns the internal article code and the family codes as well.
                If tipo = 1 Then
                    codigoart = dgvAyuda.Rows(fila).Cells("codart").Value.ToString
                    codigofam = dgvAyuda.Rows(fila).Cells("codfam").Value.ToString
                    codigosub = dgvAyuda.Rows(fila).Cells("codsub").Value.ToString
                End If
                Me.Close()
            End If
        End If
    End Sub

    Private Sub dgvAyuda_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvAyuda.KeyDown
        ' Enter returns the current row like a double-click, trimming the values, and closes. In
        ' mode 3 Enter does nothing here.
        If e.KeyCode = Keys.Enter Then
            If Not tipo = 3 Then

                codigobus = ""
                codigoart = ""
                codigosub = ""
                codigofam = ""
                If dgvAyuda.Rows.Count > 0 Then
                    Dim fila As DataGridViewRow = dgvAyuda.Rows(dgvAyuda.CurrentRow.Index)
                    codigobar = fila.Cells("codbar").Value.ToString.Trim
                    codigobus = fila.Cells("Codbus").Value.ToString.Trim
                    If tipo = 1 Then
                        codigoart = fila.Cells("codart").Value.ToString.Trim
                        codigosub = fila.Cells("codsub").Value.ToString.Trim
                        codigofam = fila.Cells("codfam").Value.ToString.Trim
                    End If
                End If
                txtFiltro.Text = Nothing
                txtFiltro.Focus()
                Me.Close()
            End If
        End If

        ' Escape from the grid clears all four shared codes. The form-level ProcessCmdKey clears
        ' only codigobus.
        If e.KeyCode = Keys.Escape Then
            codigobus = ""
            codigoart = ""
            codigosub = ""
            codigofam = ""
            Me.Close()
        End If
        Try

            ' Letters and digits typed while the grid has focus are appended to the description
            ' filter, so the user can keep typing without clicking the box. The query then runs on
            ' Enter or when the box loses focus.
            If (e.KeyCode >= Keys.A AndAlso e.KeyCode <= Keys.Z) OrElse (e.KeyCode >= Keys.D0 AndAlso e.KeyCode <= Keys.D9) OrElse (e.KeyCode >= Keys.NumPad0 AndAlso e.KeyCode <= Keys.NumPad9) Then
                ' Numpad keys are mapped to digit characters: NumPad5 (0x65) gives 0x65 − 0x60 +
                ' 0x30 = 0x35, "5". Letter key codes equal the upper-case character codes, so
                ' letters always arrive upper-case.
                Dim tecla As Char = If(e.KeyCode >= Keys.NumPad0, ChrW(CInt(e.KeyCode) - CInt(Keys.NumPad0) + CInt(Keys.D0)), ChrW(CInt(e.KeyCode)))
                txtFiltroDescripcion.Text = txtFiltroDescripcion.Text & tecla
                e.SuppressKeyPress = True ' El keypress no se ejecuta pero no es necesario en este control

                ' Puts the caret after the new text so the next key appends rather than replacing
                ' it.
                txtFiltroDescripcion.Select(txtFiltroDescripcion.Text.Length, 0)
                txtFiltroDescripcion.Focus()
                System.Windows.Forms.Application.DoEvents()
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Clears code, brand, family and sub-family but keeps the description filter. The query runs
    ''' only if one of those boxes actually had text.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        txtFiltro.Text = Nothing
        txtFiltroMarca.Text = ""
        txtFiltroFamilia.Text = ""
        txtFiltroSubFamilia.Text = ""
        FILTRAR()
        dgvAyuda.Focus()
    End Sub

    ''' <summary>
    ''' Sets every snapshot value to Nothing. No box's Text equals Nothing, so FiltrosDiferentes
    ''' reports a change and the query reruns with the current, unchanged filters.
    ''' </summary>
    Private Sub btnAyuda_Cliente_Click(sender As System.Object, e As System.EventArgs) Handles btnAyuda_Cliente.Click
        Dim dicReinicio As New Dictionary(Of TextBoxX, String)
        For Each clave As TextBoxX In dicFiltros.Keys
            dicReinicio.Add(clave, Nothing)
        Next
        dicFiltros = dicReinicio
        FILTRAR()
    End Sub

    Private Sub busCodbus_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFiltroSubFamilia.KeyPress, txtFiltroFamilia.KeyPress, txtFiltro.KeyPress, txtFiltroMarca.KeyPress, txtFiltroDescripcion.KeyPress
        ' Enter in any filter box queries. Handled stops the key from reaching the box itself.
        If e.KeyChar = ChrW(13) Then
            FILTRAR()
            e.Handled = True
        End If
    End Sub

    Private Sub txtFiltro_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtFiltro.KeyDown, txtFiltroDescripcion.KeyDown
        ' Down arrow from the code or description filter moves into the grid on the first row's
        ' description cell.
        If e.KeyCode = Keys.Down Then
            If dgvAyuda.Rows.Count > 0 Then dgvAyuda.CurrentCell = dgvAyuda("nomart", 0)
            dgvAyuda.Select()
        End If
    End Sub

    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles ButtonX1.Click
        If IsNothing(dgvAyuda.CurrentRow) Then Exit Sub
        Dim CODBUS As String = dgvAyuda.CurrentRow.Cells("codbus").Value
        LlamaStock(CODBUS, Me)
    End Sub

    ''' <summary>
    ''' An open stock window for the same code is brought forward instead of opening a second one.
    ''' Otherwise the article is read only to put its name in the title, and a new non-modal window
    ''' is opened, owned by padre.
    ''' </summary>
    Public Function LlamaStock(Codbus As String, padre As Form, Optional touch As Boolean = False)
        For Each FRM As Form In My.Application.OpenForms
            If FRM.Name = AyuConsultaStock.Name Then
                If CType(FRM, AyuConsultaStock).CODBUS = Codbus Then
                    FRM.Show()
                    FRM.Activate()
                    Exit Function
                End If
            End If
        Next

        Dim unArt As Articulos = New Articulos(StrCon)
        unArt.codbus = Codbus
        unArt.Leer(False)
        Dim unaAyu As New AyuConsultaStock
        unaAyu.Owner = padre
        unaAyu.Text = "Saldos por Bodega Articulo " & Codbus & " " & unArt.nomart
        unaAyu.CODBUS = Codbus
        unaAyu.Show()

    End Function

    Private Sub ButtonX2_Click(sender As Object, e As EventArgs) Handles ButtonX2.Click
        If IsNothing(dgvAyuda.CurrentRow) Then Exit Sub
        Dim CODBUS As String = dgvAyuda.CurrentRow.Cells("codbus").Value
        Dim NOMART As String = dgvAyuda.CurrentRow.Cells("nomart").Value
        LLamaImagenes(CODBUS, NOMART)
    End Sub
    ''' <summary>
    ''' Uses the single default instance of the image form, so only one image window exists and it
    ''' is reloaded for each article.
    ''' </summary>
    Public Sub LLamaImagenes(codbus As String, nomart As String)
        FormImagenesArticulo.Owner = Me
        FormImagenesArticulo.Text = "IMAGENES " & codbus & " " & nomart
        FormImagenesArticulo.codigoarticulo = codbus
        FormImagenesArticulo.CargaDocumentacion(True, False, False)
    End Sub
    ''' <summary>
    ''' The location form gets the article code through its Tag and is shown modally, so this method
    ''' returns only after it closes.
    ''' </summary>
    Public Sub LLamaUbicaciones(codbus As String, nomart As String)
        AyuUbicaciones.Text = "UBICACIONES " & codbus & " " & nomart
        AyuUbicaciones.Tag = codbus
        AyuUbicaciones.ShowDialog()
    End Sub

    Private Sub ButtonX3_Click(sender As Object, e As EventArgs) Handles ButtonX3.Click
        If IsNothing(dgvAyuda.CurrentRow) Then Exit Sub
        Dim CODBUS As String = dgvAyuda.CurrentRow.Cells("codbus").Value
        Dim NOMART As String = dgvAyuda.CurrentRow.Cells("nomart").Value
        LLamaUbicaciones(CODBUS, NOMART)
    End Sub

    Private Sub TextBoxX1_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then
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

    Private Sub BtnDocumentacion_Click(sender As Object, e As EventArgs) Handles BtnDocumentacion.Click

        If IsNothing(dgvAyuda.CurrentRow) Then Exit Sub
        Dim codbus As String = dgvAyuda.CurrentRow.Cells("codbus").Value
        Dim nomart As String = dgvAyuda.CurrentRow.Cells("nomart").Value

        Dim unafrm As New Form
        ' Same reuse rule as LlamaStock: one documentation window per article code.
        For Each unafrm In My.Application.OpenForms
            If unafrm.Name = FormDocumentosArticulo.Name Then
                If CType(unafrm, FormDocumentosArticulo).codigoarticulo = codbus Then
                    unafrm.Show()
                    unafrm.Activate()
                    Exit Sub
                End If
            End If
        Next
        Dim unDoc As New FormDocumentosArticulo
        unDoc.Text = "Documentación " & codbus & " " & nomart
        unDoc.codigoarticulo = codbus
        unDoc.Show()
        unDoc.Activate()

    End Sub


    Private Sub dgvAyuda_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvAyuda.CellClick
        ' The grid is read-only, so the checkbox is flipped in code on each click in the "Sel"
        ' column.
        If (dgvAyuda.CurrentCell.OwningColumn.Name = "Sel") Then
            dgvAyuda.CurrentCell.Value = Not dgvAyuda.CurrentCell.Value
        End If
    End Sub

    Private Sub BtnMasivoClick(sender As Object, e As EventArgs) Handles BtnMasivo.Click
        ' Saved so the caller's grid gets back its new-row setting in Finally, however the copy
        ' ends.
        Dim AllowNew As Boolean = Grillaorigen.AllowUserToAddRows
        Try
            ' Works on a copy of the caller's table and accepts its pending changes. The caller's
            ' grid changes only when the copy is bound at the end.
            Dim dt As DataTable = CType(Grillaorigen.DataSource, DataTable).Copy
            dt.AcceptChanges()
            For Each row As DataGridViewRow In dgvAyuda.Rows
                ' Unchecked rows are skipped. A cell never set holds Nothing, which compares equal
                ' to False, so it is skipped too.
                If row.Cells("Sel").Value = False Then Continue For

                Dim dr = dt.NewRow()

                dr("codbus") = row.Cells("codbus").Value
                dr("nomart") = row.Cells("nomart").Value
                dr("abruni") = row.Cells("abruni").Value
                ' Each selected article is added with quantity 1. The article is read again by its
                ' search code to get exemption, family, tax and name data.
                dr("cantidad") = 1
                dr("abruni") = row.Cells("abruni").Value
                unarticulo.codbus = dr("codbus")
                unarticulo.Leer(False)
                dr("Exento") = unarticulo.exento

                ' Column names differ per calling form. Documents use preuni and family codes;
                ' order notes use precio and Saldo. Rows for any other form get only the common
                ' fields.
                Select Case frmorigen.Name
                    Case "FrmDocumentos"
                        dr("codfam") = unarticulo.codfam
                        dr("codsub") = unarticulo.codsub
                        dr("exento") = unarticulo.exento
                        dr("preuni") = 0
                    Case "FrmNotaPedido"
                        dr("Saldo") = 0
                        dr("precio") = 0
                End Select

                Dim sto_disp = unarticulo.controlstock = 1 AndAlso unarticulo.validastock = 1

                Select Case frmorigen.Name
                    Case "FrmNotaPedido"
                        ' The name is padded to 100 characters and cut to the form's description
                        ' length. For example, with largo_descripcion 40, a 60-character name
                        ' keeps its first 40 characters and a 10-character name is padded with
                        ' spaces to 40.
                        dr("nomart") = unarticulo.nomart.PadRight(100).Substring(0, CType(frmorigen, FrmNotaPedido).Documentos.largo_descripcion)
                    Case "FrmDocumentos"
                        dr("nomart") = unarticulo.nomart.PadRight(100).Substring(0, CType(frmorigen, FrmDocumentos).Documentos.largo_descripcion)
                        dr("nueva") = 1
                End Select


                ' Tax fields start at 0 and are filled only when the article has a tax code above
                ' 0 and that code can be read.
                unImpAdi.codigo = CInt(unarticulo.imp_adi)
                dr("imp_base") = 0
                dr("imp_variable") = 0

                dr("porcadicional") = 0
                dr("tip_impadi") = 0

                If unImpAdi.codigo > 0 AndAlso unImpAdi.Leer Then
                    Select Case frmorigen.Name
                        Case "FrmNotaPedido"
                            ' Tax code 18 is applied only when the customer's retenedor is 0;
                            ' every other code is always applied.
                            If (unImpAdi.codigo = 18 AndAlso CType(frmorigen, FrmNotaPedido).unCliente.retenedor = 0) Or (Not unImpAdi.codigo = 18) Then
                                dr("porcadicional") = unImpAdi.valor
                                dr("tip_impadi") = unImpAdi.codigo
                                ' Once the form already lists three or more additional taxes, a
                                ' code not among them (looked up by primary key) is refused.
                                ' Exiting here skips the rebinding and Me.Close, so rows copied
                                ' earlier in this loop are lost and the dialog stays open.
                                If CType(frmorigen, FrmNotaPedido).Imp_adicionales.Rows.Count >= 3 Then
                                    Dim newRowImps = CType(frmorigen, FrmNotaPedido).Imp_adicionales.Rows.Find(dr("tip_impadi"))
                                    If IsNothing(newRowImps) Then
                                        Alerta_Msgbox("Supero el Limite de Impuestos Adicionales", "Alerta")
                                        Exit Sub
                                    End If
                                End If

                                dr("imp_base") = unarticulo.impbase
                                dr("imp_variable") = unarticulo.impvariable
                            End If

                        Case "FrmDocumentos"
                            If (unImpAdi.codigo = 18 AndAlso CType(frmorigen, FrmDocumentos).unCliente.retenedor = 0) Or Not unImpAdi.codigo = 18 Then
                                dr("porcadicional") = unImpAdi.valor
                                dr("tip_impadi") = unImpAdi.codigo
                                If CType(frmorigen, FrmDocumentos).Imp_adicionales.Rows.Count >= 3 Then
                                    Dim newRowImps = CType(frmorigen, FrmDocumentos).Imp_adicionales.Rows.Find(dr("tip_impadi"))
                                    If IsNothing(newRowImps) Then
                                        Alerta_Msgbox("Supero el Limite de Impuestos Adicionales", "Alerta")
                                        Exit Sub
                                    End If
                                End If

                                dr("imp_base") = unarticulo.impbase
                                dr("imp_variable") = unarticulo.impvariable
                            End If

                    End Select
                Else
                    dr("porcadicional") = 0
                    dr("tip_impadi") = 0

                End If


                ' The price is looked up only when ListaPrecio.PreLis is positive at this point.
                ' The lookup uses the form's selected price list (0 when none is selected) for
                ' quantity 1. Its Boolean result is not checked, and whatever PreLis then holds
                ' goes into the row.
                If ListaPrecio.PreLis > 0 Then
                    Select Case frmorigen.Name
                        Case "FrmNotaPedido"
                            ListaPrecio.codigo = IIf(IsNothing(CType(frmorigen,
                                FrmNotaPedido).CmbCodlis.SelectedValue), 0, CType(frmorigen, FrmNotaPedido).CmbCodlis.SelectedValue)
                            ListaPrecio.CodBus = unarticulo.codbus
                            ListaPrecio.cantidad = 1
                            If ListaPrecio.TraerPrecioRango(0, 0) Then
                            End If
                            dr("precio") = ListaPrecio.PreLis
                        Case "FrmDocumentos"
                            ListaPrecio.codigo = IIf(IsNothing(CType(frmorigen,
                                FrmDocumentos).CmbCodlis.SelectedValue), 0, CType(frmorigen, FrmDocumentos).CmbCodlis.SelectedValue)
                            ListaPrecio.CodBus = unarticulo.codbus
                            ListaPrecio.cantidad = 1
                            If ListaPrecio.TraerPrecioRango(0, 0) Then
                            End If
                            dr("preuni") = ListaPrecio.PreLis
                    End Select
                End If

                ' Unchecks the source row as it is copied.
                row.Cells("Sel").Value = False

                codigobus = ""

                dt.Rows.Add(dr)
                ' Accepting changes leaves the new rows Unchanged, the same state the copied rows
                ' were put in.
                dr.AcceptChanges()
                dt.AcceptChanges()
            Next

            ' Rebinding replaces the caller's whole data source with the extended copy.
            Grillaorigen.DataSource = dt

            ' The caller recomputes its totals with the new lines. FrmCotizacion only gets the
            ' recalculation; the field filling above has no case for it.
            Select Case frmorigen.Name
                Case "FrmDocumentos"
                    CType(frmorigen, FrmDocumentos).CalculaTotales(False, False, False)
                Case "FrmNotaPedido"
                    CType(frmorigen, FrmNotaPedido).CalculaTotales(False, False, False)
                Case "FrmCotizacion"
                    CType(frmorigen, FrmCotizacion).CalculaTotales(False, False, False)
            End Select

        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")

        Finally

            ' Runs on success, error and the tax-limit exit: clears codigobus, re-enables the
            ' caller's grid and restores its new-row setting.
            codigobus = ""
            Grillaorigen.Enabled = True
            Grillaorigen.AllowUserToAddRows = AllowNew

        End Try

        ' Closes after a completed copy or a reported error, but not after the tax-limit exit.
        Me.Close()

    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Escape is caught at form level, so it closes the dialog from any control, clearing only
        ' codigobus.
        If keyData = System.Windows.Forms.Keys.Escape Then
            codigobus = ""
            Me.Close()
            Return True
        Else
        End If
    End Function

    Private Sub SeleccionarTodosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SeleccionarTodosToolStripMenuItem.Click
        MarcaChek(True)
    End Sub

    Private Sub DesmarcarTodosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DesmarcarTodosToolStripMenuItem.Click
        MarcaChek(False)
    End Sub
    ''' <summary>
    ''' Sets the check value of every grid row, whether or not the "Sel" column is visible.
    ''' </summary>
    Private Sub MarcaChek(valor As Boolean)
        For Each row As DataGridViewRow In Me.dgvAyuda.Rows
            row.Cells("Sel").Value = valor
        Next
    End Sub

    ''' <summary>
    ''' Opens the article master without waiting. The grid is not refreshed when that form closes.
    ''' </summary>
    Private Sub btnArticulos_Click(sender As Object, e As EventArgs) Handles btnArticulos.Click
        Dim frmartic As New FrmMaestroArticulos
        frmartic.Show()
    End Sub

    Private Sub chMostrarDescAlt_CheckedChanged(sender As Object, e As EventArgs) Handles chMostrarDescAlt.CheckedChanged, chMostrarMarca.CheckedChanged, chMostrarFamilia.CheckedChanged
        ' Guard against the handler firing before the grid exists. Only the three columns that
        ' have checkboxes are touched.
        If dgvAyuda Is Nothing Then Exit Sub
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
    ''' Leaving any filter box queries, but FiltrosDiferentes turns this into a no-op when the text
    ''' did not change.
    ''' </summary>
    Private Sub txtFiltro_Leave(sender As Object, e As EventArgs) Handles txtFiltro.Leave, txtFiltroSubFamilia.Leave, txtFiltroDescripcion.Leave, txtFiltroMarca.Leave, txtFiltroFamilia.Leave
        FILTRAR()
    End Sub

    ''' <summary>
    ''' Compares each box's current Text with its snapshot and always stores the current texts as
    ''' the new snapshot, so each change is reported once. For example, the description changing
    ''' from "" to "ab" returns True; leaving the box again returns False. FILTRAR calls this before
    ''' querying, so a failed query still updates the snapshot.
    ''' </summary>
    Private Function FiltrosDiferentes() As Boolean

        Dim hayDiferencias As Boolean = False

        Dim dicNueva As New Dictionary(Of TextBoxX, String)

        For Each par As KeyValuePair(Of TextBoxX, String) In dicFiltros

            If Not par.Key.Text.Equals(par.Value) Then
                hayDiferencias = True
            End If

            dicNueva.Add(par.Key, par.Key.Text)

        Next

        dicFiltros = dicNueva

        Return hayDiferencias

    End Function

End Class
