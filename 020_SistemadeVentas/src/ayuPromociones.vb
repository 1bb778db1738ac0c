' Lists the promotions stored in pvtpromociones in a read-only grid, filtered by a type combo and
' by text in the id and description boxes, and lets the user edit, create or delete them. FILTRAR
' builds a parameterized query from the current filter controls, fills a DataSet, relabels each
' row's type, binds the table and calls FormatGrid to show only the chosen columns. The form's Tag
' at load sets the mode in tipo: with 1, double-click edits the row; with 2, Enter or double-click
' returns the promotion id through retornoInteger and closes the form. Edit and new open
' FrmPromociones windows that get a dictionary in their Tag, and FichaPromocionCerrada refreshes
' the grid when one closes. Delete first checks pvtDetallePromociones and refuses while detail
' rows reference the promotion.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar.Controls

Public Class ayuPromociones
    ''' <summary>
    ''' Last grid column index, kept as text; dgvAyuda_KeyPress falls back to it when there is no
    ''' current cell, and while still Nothing it converts to column 0.
    ''' </summary>
    Private colum As String

    ''Diccionario que recibe y retorna datos
    Dim datos As New Generic.Dictionary(Of String, String)

    ''' <summary>
    ''' Mode read from Tag at load: 1 means edit on double-click, 2 means pick and return an id.
    ''' </summary>
    Dim tipo As Integer

    Dim periodo As String
    Dim mes As String

    ''' <summary>
    ''' Copied into datos("Tipo") by Nuevo; nothing in this class assigns it, so it is 0 unless set
    ''' from outside before a new promotion is created.
    ''' </summary>
    Public tipoPromocion As Integer

    Private Sub ayu_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        lblnombrefantasia.Text = "<b>" + FrmMenuPrincipal.unRegistro.nombrefantasia.ToUpper + "</b>"

        FrmPromociones.CargaComboTipos(2)
        ComboBox1.SelectedItem = "(TODOS)"
        ComboBox1.Focus()
        LblInfo.Text = ""

        ' IIf evaluates both branches; with no Tag the mode is 1, otherwise the Tag is converted,
        ' e.g. a Tag of 2 gives the pick mode.
        tipo = IIf(IsNothing(Tag), 1, Tag)

        FILTRAR()

        dgvAyuda.Focus()

        ' Setting minimum and maximum to the current size keeps the form from being resized.
        Me.MinimumSize = Me.Size
        Me.MaximumSize = Me.Size

        Me.Text = Me.Text.ToUpper

    End Sub

    ''' <summary>
    ''' Runs after every bind, because each new DataTable makes the grid generate its columns again;
    ''' a missing column name throws, and the catch logs it and closes the form.
    ''' </summary>
    Private Sub FormatGrid()
        Try
            With dgvAyuda
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToOrderColumns = False
                .AllowUserToResizeRows = False
                .AlternatingRowsDefaultCellStyle.BackColor = Color.Beige
                .BackColor = Color.White
                .BackgroundColor = Color.White
                .BorderStyle = BorderStyle.FixedSingle
                .DisplayedRowCount(True)
                .Font = New Font("Tahoma", 8)
                .MultiSelect = False
                .ReadOnly = True
                .RowHeadersVisible = False
                .SelectionMode = DataGridViewSelectionMode.CellSelect
                .ShowEditingIcon = False
                ' This later assignment wins, so the grid ends up allowing multi-selection.
                .MultiSelect = True
            End With

            ' SELECT * brings every table column; hiding them all first keeps tipo, activo and the
            ' rest out of view while Cells("tipo") still reads them.
            For Each Col As DataGridViewColumn In dgvAyuda.Columns
                Col.Visible = False
            Next
            With dgvAyuda.Columns("tipodesc")
                .Width = 100
                .HeaderText = "Tipo"
                .Visible = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .DisplayIndex = 0
            End With
            With dgvAyuda.Columns("idpromocion")
                .Width = 100
                .HeaderText = "Id Promoción"
                .Visible = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .DisplayIndex = 1
            End With


            With dgvAyuda.Columns("descripcion")
                .Width = 300
                .HeaderText = "Descripción"
                .Visible = True
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .DisplayIndex = 2
            End With

            With dgvAyuda.Columns("fecini")
                .Width = 300
                .HeaderText = "Fecha Desde"
                .Visible = True
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .DisplayIndex = 3
            End With

            With dgvAyuda.Columns("fecfin")
                .Width = 300
                .HeaderText = "Fecha Hasta"
                .Visible = True
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .DisplayIndex = 4
            End With

            With dgvAyuda.Columns("estado")
                .Width = 300
                .HeaderText = "estado"
                .Visible = True
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .DisplayIndex = 6
            End With


        Catch ex As Exception
            LblInfo.Text = ""
            Bar1.Refresh()
            Log(dirdellog, String.Format("ERROR – ‘{0}’", "Problemas Formato Columnas " & ex.Message), ex.StackTrace, True, MessageBoxIcon.Exclamation, "Error", False)
            Me.Close()
        End Try
    End Sub

    Private Sub dgvAyuda_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dgvAyuda.KeyPress

        Dim Fila As DataGridViewRow
        Dim Columna As Integer

        Fila = dgvAyuda.CurrentRow
        ' ColumnIndex is the column's position in the collection, which follows the query's column
        ' order, not the DisplayIndex set in FormatGrid.
        Columna = If(dgvAyuda.CurrentCell Is Nothing, CInt(colum), dgvAyuda.CurrentCell.ColumnIndex)
        colum = Columna

        Select Case e.KeyChar
            Case ChrW(Keys.Enter) : Aceptar()

            ' Covers printable ASCII from space to tilde plus Backspace; the key is redirected to
            ' the search box matching the current column.
            Case " "c To "~"c, ChrW(Keys.Back)
                Dim txt As TextBoxX = Nothing

                Select Case Columna
                    Case 0 : txt = TxtbusId
                    Case 1 : txt = txtidpromocion
                    Case 2 : txt = TxtbusDescripcion
                End Select

                If Not IsNothing(txt) Then
                    txt.Tag = 1
                    txt.Focus()
                    ' Backspace is not forwarded, so the last character is cut by hand: "abc"
                    ' becomes "ab".
                    If ChrW(Keys.Back) = e.KeyChar Then
                        If Len(txt.Text) > 0 Then
                            Dim Texto As String = Mid(txt.Text, 1, Len(txt.Text) - 1)
                            txt.Text = Texto
                        End If
                    Else
                        ' Focus has already moved, so SendKeys delivers the typed character to the
                        ' search box.
                        SendKeys.Send(CStr(e.KeyChar))
                    End If
                    ' Marking the key handled keeps the grid from acting on it as well.
                    e.Handled = True
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Only forwards to FILTRAR and returns no value of its own.
    ''' </summary>
    Function Filtrargrilla()
        FILTRAR()
    End Function

    Sub FILTRAR()

        Dim objSqlConnection As SqlConnection = Nothing
        Try

            Dim sSQL As String
            Dim objDataSet As DataSet

            Dim objSqlDataAdapter As SqlDataAdapter

            LblInfo.Text = "Cargando..."
            Bar1.Refresh()
            ' Unbinding first empties the grid while the new query runs.
            dgvAyuda.DataSource = Nothing

            sSQL = ""
            objDataSet = New DataSet
            objSqlConnection = New SqlConnection(StrCon)
            ' The adapter starts with empty command text; parameters are added as filters apply
            ' and the final text is set just before Fill.
            objSqlDataAdapter = New SqlDataAdapter(sSQL, objSqlConnection)
            objSqlConnection.Open()


            ' The SQL CASE names only types 1, 2, 6 and 7; the loop below rewrites tipodesc for
            ' types 1 to 7.
            sSQL = "  SELECT case tipo when 1 then 'CUPON' when 2 then 'DESCUENTO' when 6 then 'PACK' when 7 then 'PACK VARIEDAD' END AS tipodesc "

            sSQL = sSQL & " ,CASE activo when 1 then 'ACTIVA' ELSE 'INACTIVA' END as ESTADO,*"
            sSQL = sSQL & "  FROM pvtpromociones "
            ' The always-true condition lets every optional filter be appended with AND.
            sSQL = sSQL & "  WHERE 1 = 1 "


            ' A selected value of 0 adds no type filter; any other value restricts rows to that
            ' tipo.
            Select Case ComboBox1.SelectedValue
                Case 0

                Case Else
                    sSQL += " AND tipo=@tipo"
                    objSqlDataAdapter.SelectCommand.Parameters.AddWithValue("@tipo", ComboBox1.SelectedValue)
            End Select

            ' The text is wrapped in % on both sides and passed as a parameter, so "12" matches
            ' ids such as 312 or 120.
            If txtidpromocion.Text.Trim <> "" Then
                sSQL = sSQL + " AND idpromocion LIKE @idpromocion"
                objSqlDataAdapter.SelectCommand.Parameters.AddWithValue("@idpromocion", "%" + txtidpromocion.Text.Trim + "%")
            End If

            If TxtbusDescripcion.Text.Trim <> "" Then
                sSQL = sSQL + " AND descripcion LIKE @descripcion"
                objSqlDataAdapter.SelectCommand.Parameters.AddWithValue("@descripcion", "%" + TxtbusDescripcion.Text.Trim + "%")
            End If


            objSqlDataAdapter.SelectCommand.CommandText = sSQL
            objSqlDataAdapter.Fill(objDataSet, "Tabla")

            ' Types outside 1 to 7 keep whatever the SQL CASE produced, which is NULL for them.
            For Each unReg As DataRow In objDataSet.Tables(0).Rows
                Select Case unReg("tipo")
                    Case 1 : unReg("tipodesc") = "CUPÓN"
                    Case 2 : unReg("tipodesc") = "DESCUENTO LINEAL (MANUAL)"
                    Case 3 : unReg("tipodesc") = "PROMOCIÓN LINEAL"
                    Case 4 : unReg("tipodesc") = "PROMOCIÓN LINEAL DESDE"
                    Case 5 : unReg("tipodesc") = "PROMOCIÓN N X M"
                    Case 6 : unReg("tipodesc") = "PACK"
                    Case 7 : unReg("tipodesc") = "PACK VARIEDAD"
                End Select
            Next

            dgvAyuda.DataSource = objDataSet.Tables(0)
            FormatGrid()

            ' Selects the first row, placing the current cell by which search box has focus, so
            ' keyboard navigation starts at the top.
            If dgvAyuda.RowCount >= 1 Then
                Select Case True
                    Case TxtbusId.Focused
                        dgvAyuda.CurrentCell = dgvAyuda.Rows(0).Cells("idpromocion")
                        dgvAyuda.Rows(0).Selected = True
                    Case txtidpromocion.Focused
                        dgvAyuda.CurrentCell = dgvAyuda.Rows(0).Cells("descripcion")
                        dgvAyuda.Rows(0).Selected = True
                End Select
                dgvAyuda.Focus()
            End If

            LblInfo.Text = "Resultados (" & dgvAyuda.RowCount.ToString & ")"
            Bar1.Refresh()

        Catch excepcion As Exception
            LblInfo.Text = ""
            Bar1.Refresh()
            Log(dirdellog, String.Format("ERROR – ‘{0}’", "Problemas al Obtener Datos " & excepcion.Message), excepcion.StackTrace, True, MessageBoxIcon.Exclamation, "Error", False)
            Me.Close()
        Finally
            If objSqlConnection IsNot Nothing Then objSqlConnection.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Clears TxtbusId and TxtbusDescripcion and refilters; txtidpromocion and the type combo keep
    ''' their values.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs)
        TxtbusId.Text = Nothing
        TxtbusDescripcion.Text = Nothing
        FILTRAR()
        dgvAyuda.Focus()
    End Sub

    Private Sub busCodbus_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtbusId.KeyPress

        ' Enter runs the filter and then places the current cell on the first row.
        If e.KeyChar = ChrW(Keys.Enter) Then
            FILTRAR()
            e.Handled = True
            If dgvAyuda.RowCount >= 1 Then
                dgvAyuda.CurrentCell = dgvAyuda.Rows(0).Cells("ficha")
                dgvAyuda.Rows(0).Selected = True
            End If
        End If

    End Sub

    Private Sub busNomart_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtbusDescripcion.KeyPress

        If e.KeyChar = ChrW(Keys.Enter) Then
            FILTRAR()
            If dgvAyuda.RowCount >= 1 Then
                dgvAyuda.CurrentCell = dgvAyuda.Rows(0).Cells("descripcion")
                dgvAyuda.Rows(0).Selected = True
            End If
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Entering a search box moves the grid highlight to the first row in the column that box
    ''' relates to.
    ''' </summary>
    Private Sub busCodbus_Enter(sender As Object, e As EventArgs) Handles TxtbusId.Enter
        If dgvAyuda.RowCount >= 1 Then
            dgvAyuda.CurrentCell = dgvAyuda.Rows(0).Cells("idpromocion")
            dgvAyuda.Rows(0).Selected = True
        End If
    End Sub

    Private Sub busNomart_Enter(sender As Object, e As EventArgs) Handles TxtbusDescripcion.Enter
        If dgvAyuda.RowCount >= 1 Then
            dgvAyuda.CurrentCell = dgvAyuda.Rows(0).Cells("descripcion")
            dgvAyuda.Rows(0).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Negative indexes come from header clicks, so only real cells act; mode 1 edits and any other
    ''' mode goes to Aceptar, which acts only in mode 2.
    ''' </summary>
    Private Sub dgvAyuda_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvAyuda.CellDoubleClick

        If e.ColumnIndex >= 0 And e.RowIndex >= 0 Then
            If Not IsNothing(dgvAyuda.CurrentCell.Value) Then
                If tipo = 1 Then Editar() Else Aceptar()
            End If
        End If

    End Sub



    ''' <summary>
    ''' Reuses an already open FrmPromociones showing the same type and id instead of opening a
    ''' second one; otherwise opens a new one in edit mode.
    ''' </summary>
    Private Sub Editar()
        Try

            If IsNothing(dgvAyuda.CurrentRow) OrElse IsNothing(dgvAyuda.CurrentRow.Cells("idpromocion").Value) Then Exit Sub

            Dim Fila As DataGridViewRow
            Dim FilaIndex As Integer, Columna As Integer
            Dim Nuevo As Boolean

            Fila = dgvAyuda.CurrentRow
            FilaIndex = Fila.Index
            Columna = dgvAyuda.CurrentCell.ColumnIndex
            Nuevo = True


            For Each frm As Form In System.Windows.Forms.Application.OpenForms
                If frm.Name = FrmPromociones.Name Then
                    ' datos takes the Tag of each FrmPromociones examined; if none matches type
                    ' and id, it is replaced again below.
                    datos = frm.Tag
                    ' Compares the combo value with the row's type as text, relying on implicit
                    ' conversion.
                    If CType(frm, FrmPromociones).Cmbtipo.SelectedValue = Fila.Cells("tipo").Value.ToString Then
                        If CType(frm, FrmPromociones).TxtCodBusRango.Text = Fila.Cells("idpromocion").Value.ToString Then
                            If frm.WindowState = FormWindowState.Minimized Then
                                frm.WindowState = FormWindowState.Normal
                            End If
                            frm.Activate()
                            Nuevo = False
                            Exit For
                        End If
                    End If
                End If
            Next

            If Nuevo Then

                ' A fresh dictionary, so the new edit window does not share the one held by
                ' another open window.
                datos = New Generic.Dictionary(Of String, String)
                datos("Nuevo") = False
                datos("Edicion") = True
                datos("Id") = Fila.Cells("idpromocion").Value.ToString
                datos("Descripcion") = ""

                Dim FRMfichaRangosCtasContables As New FrmPromociones
                ' The row's type is passed as an Integer before the form is shown and before the
                ' id is put in TxtCodBusRango.
                FRMfichaRangosCtasContables.CargaExterna(CInt(Fila.Cells("tipo").Value))
                FRMfichaRangosCtasContables.nuevo = False

                FRMfichaRangosCtasContables.TxtCodBusRango.Text = datos("Id")

                FRMfichaRangosCtasContables.Tag = datos
                ' When this window closes, FichaPromocionCerrada refreshes the grid.
                AddHandler FRMfichaRangosCtasContables.FormClosed, AddressOf FichaPromocionCerrada
                FRMfichaRangosCtasContables.Show()
            End If

        Catch ex As Exception
            Log(dirdellog, String.Format("ERROR– ‘{0}’", "Error Al Cargar Combos " & ex.Message), ex.StackTrace, True, MessageBoxIcon.Asterisk, "Cuadro de Mensaje", False)
        End Try
    End Sub

    Private Sub Eliminar()

        Dim objSqlConnection As SqlConnection = Nothing
        Try
            ' Nothing happens without a current row holding an id.
            If IsNothing(dgvAyuda.CurrentRow) OrElse IsNothing(dgvAyuda.CurrentRow.Cells("idPromocion").Value) Then Exit Sub

            Dim objSqlCommand As SqlCommand
            Dim sSQL As String

            Dim TipoPromo As Integer
            Dim idPromocion As String

            objSqlConnection = New SqlConnection(StrCon)
            objSqlCommand = New SqlCommand
            objSqlCommand.Connection = objSqlConnection
            objSqlConnection.Open()

            sSQL = ""

            TipoPromo = dgvAyuda.CurrentRow.Cells("tipo").Value
            idPromocion = Convert.ToString(dgvAyuda.CurrentRow.Cells("idPromocion").Value)

            ' verifica que no esté asociada a promociones exitentes
            sSQL = "select top(1) idpromocion FROM pvtDetallePromociones WHERE tipopromocion = @tipo AND idpromocion = @idpromocion"
            ' The same command object keeps these two parameters, so the later DELETE reuses them
            ' without adding them again.
            objSqlCommand.Parameters.AddWithValue("@tipo", TipoPromo)
            objSqlCommand.Parameters.AddWithValue("@idpromocion", idPromocion)
            objSqlCommand.CommandText = sSQL
            Dim SqlDataAdapter1 As New SqlDataAdapter(objSqlCommand)
            Dim dtPromociones As New DataTable
            SqlDataAdapter1.Fill(dtPromociones)
            ' The connection is closed while the confirmation dialog waits and reopened only if
            ' the user confirms.
            objSqlConnection.Close()

            If Not IsNothing(dtPromociones) Then
                ' Any detail row referencing the promotion blocks the delete with an alert.
                If dtPromociones.Rows.Count >= 1 Then
                    Alerta_Msgbox("Imposible Eliminar Promocion Activa", "Alerta")
                    Exit Sub
                End If
            End If

            Dim decision As Integer = Pregunta_Msgbox("¿Esta Seguro?", "Confirmación")
            If decision = vbYes Then
                objSqlCommand.Connection = objSqlConnection
                sSQL = "DELETE pvtpromociones WHERE tipo = @tipo AND idpromocion = @idpromocion"

                objSqlCommand.CommandText = sSQL
                objSqlConnection.Open()
                objSqlCommand.ExecuteScalar()
                objSqlConnection.Close()

                ' Runs only after the DELETE has executed, passing the same type and id.
                ClsSyncMaestros.NotificarPromocionBaja(TipoPromo, idPromocion)

                sSQL = ""
                Info_Msgbox("Registros Eliminado Correctamente", "Información")
                ' Refreshing removes the deleted row from the grid.
                FILTRAR()
            End If

        Catch ex As Exception
            Log(dirdellog, String.Format("ERROR– ‘{0}’", " al Eliminar Registro " & ex.Message), ex.StackTrace, True, MessageBoxIcon.Exclamation, "", False)
        Finally
            If objSqlConnection IsNot Nothing Then objSqlConnection.Dispose()
        End Try

    End Sub

    Private Sub BtnEliminar_Click(sender As Object, e As EventArgs) Handles BtnEliminar.Click

        Eliminar()

    End Sub

    Private Sub BtnEditar_Click(sender As Object, e As EventArgs) Handles BtnEditar.Click

        Editar()

    End Sub

    ''' <summary>
    ''' Detaches itself so the closed form no longer points back here; skips FILTRAR when this form
    ''' is already disposed or closing, because FILTRAR touches its controls.
    ''' </summary>
    Private Sub FichaPromocionCerrada(sender As Object, e As FormClosedEventArgs)

        RemoveHandler DirectCast(sender, Form).FormClosed, AddressOf FichaPromocionCerrada

        If Me.IsDisposed OrElse Me.Disposing Then Exit Sub

        FILTRAR()
    End Sub

    ''' <summary>
    ''' Reuses the form-level datos dictionary and overwrites its keys, marking a new, non-edit
    ''' record with empty id and the type from tipoPromocion.
    ''' </summary>
    Private Sub Nuevo()

        datos("Nuevo") = True
        datos("Edicion") = False
        datos("Descripcion") = ""
        datos("Id") = ""
        datos("EdicionOK") = False
        datos("Tipo") = tipoPromocion

        Dim frmF As New FrmPromociones
        frmF.Tag = datos
        ' As the owner, this form keeps the new window in front of it and minimizes and closes it
        ' along with itself.
        frmF.Owner = Me
        AddHandler frmF.FormClosed, AddressOf FichaPromocionCerrada
        frmF.Show()
        frmF.Activate()

    End Sub

    Private Sub BtnNuevo_Click(sender As Object, e As EventArgs) Handles BtnNuevo.Click

        Nuevo()

    End Sub

    Private Sub TxtCodPrevired_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtidpromocion.KeyPress
        ' Enter filters and then puts the current cell on the first row's id.
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            FILTRAR()
            If dgvAyuda.RowCount >= 1 Then
                dgvAyuda.CurrentCell = dgvAyuda.Rows(0).Cells("idpromocion")
                dgvAyuda.Rows(0).Selected = True
            End If
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Acts only in mode 2 with a current row; the id is converted to the Integer retornoInteger
    ''' before the form closes.
    ''' </summary>
    Private Sub Aceptar()
        If tipo = 2 AndAlso dgvAyuda.CurrentRow IsNot Nothing Then
            If Not IsNothing(dgvAyuda.CurrentRow.Cells("idpromocion").Value) Then
                retornoInteger = dgvAyuda.CurrentRow.Cells("idpromocion").Value
                Me.Close()
            End If
        End If
    End Sub

    Private Sub TxtCodPrevired_Enter(sender As Object, e As EventArgs) Handles txtidpromocion.Enter
        If dgvAyuda.RowCount >= 1 Then
            ' Uses column position 3 in the collection order rather than a column name.
            dgvAyuda.CurrentCell = dgvAyuda.Rows(0).Cells(3)
            dgvAyuda.Rows(0).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' The box's custom button empties that filter and reloads the grid.
    ''' </summary>
    Private Sub TxtbusId_ButtonCustomClick(sender As Object, e As EventArgs) Handles TxtbusId.ButtonCustomClick
        TxtbusId.Clear()
        FILTRAR()
    End Sub

    Private Sub TxtCodPrevired_ButtonCustomClick(sender As Object, e As EventArgs) Handles txtidpromocion.ButtonCustomClick
        txtidpromocion.Clear()
        FILTRAR()
    End Sub

    Private Sub TxtbusDescripcion_ButtonCustomClick(sender As Object, e As EventArgs) Handles TxtbusDescripcion.ButtonCustomClick
        TxtbusDescripcion.Clear()
        FILTRAR()
    End Sub

    Private Sub NuevoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NuevoToolStripMenuItem.Click
        Nuevo()
    End Sub

    Private Sub EditarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditarToolStripMenuItem.Click
        Editar()
    End Sub

    Private Sub EliminarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EliminarToolStripMenuItem.Click
        Eliminar()
    End Sub

    Private Sub Combobox1_Enter(sender As Object, e As EventArgs) Handles ComboBox1.Enter
        If dgvAyuda.RowCount >= 1 Then
            dgvAyuda.CurrentCell = dgvAyuda.Rows(0).Cells("tipodesc")
            dgvAyuda.Rows(0).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Skips filtering while SelectedValue is not numeric, such as Nothing, so only a real type
    ''' value triggers a query.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        If Not IsNumeric(ComboBox1.SelectedValue) Then Exit Sub

        FILTRAR()

    End Sub

End Class
