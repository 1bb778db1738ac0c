' Shows a lookup and maintenance list of cash entry and exit concepts, read from the
' pvtMovimientosCajas table and filtered by the type combo and the code and description search
' boxes. The form's Tag chooses the mode: no Tag or 1 gives maintenance mode, with New, Edit and
' Delete and double-click editing; any other value hides those buttons. In that mode Aceptar
' returns the chosen code only when the Tag is 2. FILTRAR is the single reload path, called by the
' combo, the search boxes, the clear buttons and after each edit, creation or deletion. Edit and
' New pass the datos dictionary to FrmClasificacionConceptos through its Tag and read it back once
' that dialog closes.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.AdvTree
Imports DevComponents.DotNetBar
Public Class ayuConceptosCaja

    Private unConcepto As ClsConceptos
  ''' <summary>
  ''' Last grid column index, kept as text, so key presses still reach a search box when the grid
  ''' has no current cell.
  ''' </summary>
  Dim colum As String
  ''' <summary>
  ''' Values exchanged with FrmClasificacionConceptos. Because the dictionary holds strings, True
  ''' and False are stored as "True" and "False" and converted back when read.
  ''' </summary>
  Private datos As New Dictionary(Of String, String)
  ''' <summary>
  ''' Mode taken from the form's Tag: 1 for maintenance, 2 for selection with a returned code.
  ''' </summary>
  Private tipo As Integer


  Private Sub ayu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblnombrefantasia.Text = "<b>" & FrmMenuPrincipal.unRegistro.nombrefantasia.ToUpper & "</b>"

        Me.unConcepto = New ClsConceptos
        ' tipoconcepto is the public field at the end of the class, so callers must set it before
        ' the form loads.
        Me.unConcepto.tipoConcepto = Me.tipoconcepto
        Me.Text = "ENTRADAS Y SALIDAS"
        Me.LblInfo.Text = ""

        tipo = IIf(IsNothing(Me.Tag), 1, Me.Tag)
        ' Setting the index raises SelectedIndexChanged when the selection changes, and that
        ' handler runs the first FILTRAR.
        Me.CmbTipoConcepto.SelectedIndex = 0
    Me.dgvAyuda.Focus()


    If tipo = 1 Then

      Me.Size = New Size(556, 281)

    Else
      Me.Size = New Size(556, 249)
      Me.BtnNuevo.Visible = False
      Me.BtnEditar.Visible = False
      Me.BtnEliminar.Visible = False

    End If

    ' Setting the minimum and maximum to the same size keeps the form from being resized in either
    ' mode.
    Me.MinimumSize = Me.Size
    Me.MaximumSize = Me.Size

  End Sub

  Private Sub FormatGrid()

        With Me.dgvAyuda
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToOrderColumns = False
            .AllowUserToResizeRows = False
            .AlternatingRowsDefaultCellStyle.BackColor = Color.Beige
            .BackColor = Color.White
            .BackgroundColor = Drawing.Color.White
            .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            .DisplayedRowCount(True)
            .Font = New Font("Tahoma", 8)
            .MultiSelect = False
            .ReadOnly = True
            .RowHeadersVisible = False
            .SelectionMode = DataGridViewSelectionMode.CellSelect
            .ShowEditingIcon = False
            ' This later assignment overrides the earlier False, so several cells can be selected;
            ' Eliminar deletes every row whose code cell is among them.
            .MultiSelect = True
        End With

        ' All query columns, including tipo and ctacontable, stay bound but hidden, and only the
        ' three set up below are shown.
        For Each col As DataGridViewColumn In Me.dgvAyuda.Columns
            col.Visible = False
        Next

    With Me.dgvAyuda.Columns("tipoConceptodesc")
      .Width = 84
      .HeaderText = "Tipo"
      .Visible = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .DisplayIndex = 0
    End With

    With Me.dgvAyuda.Columns("Codigo")
      .Width = 100
      .HeaderText = "Código"
      .Visible = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DisplayIndex = 1
    End With

      With Me.dgvAyuda.Columns("descripcion")
        .Width = 300
        .HeaderText = "Descripción"
        .Visible = True
      .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .DisplayIndex = 2
        End With


  End Sub

  Private Sub dgvAyuda_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dgvAyuda.KeyPress
    Dim currentRow As DataGridViewRow = Me.dgvAyuda.CurrentRow
        ' ColumnIndex is the column's position in the bound table, not its display position.
        Dim col As Integer = If(Me.dgvAyuda.CurrentCell Is Nothing, CInt(Val(colum)), Me.dgvAyuda.CurrentCell.ColumnIndex)
        colum = col
    Select Case e.KeyChar
            Case Chr(13)
                Aceptar()
            ' Printable characters and Backspace go to the matching search box instead of the
            ' read-only grid.
            Case Chr(32) To Chr(126), Chr(8)
                Dim TxtBus As TextBoxX = Nothing
                Select Case col
          Case 0
            TxtBus = Me.TxtbusId

          Case 1
            TxtBus = Me.TxtbusDescripcion
        End Select

        If Not IsNothing(TxtBus) Then
          ' The box first takes focus, then SendKeys replays the character into it, and e.Handled
          ' stops the grid from also handling the key.
          TxtBus.Tag = 1
          TxtBus.Focus()
        If e.KeyChar = ChrW(Keys.Back) Then
          If Len(TxtBus.Text) > 0 Then
                TxtBus.Text = Mid(TxtBus.Text, 1, Len(TxtBus.Text) - 1)
          End If
        Else
          SendKeys.Send(e.KeyChar)
        End If

                e.Handled = True
            End If

        End Select

    End Sub

  Public Sub FILTRAR()
        Dim conn As SqlConnection = Nothing
        Try
            Me.LblInfo.Text = "Cargando..."
            Me.Bar1.Refresh()
            Me.dgvAyuda.DataSource = Nothing


            Dim sql As String = ""
            Dim ds As New DataSet
            conn = New SqlConnection(StrCon)
            Dim da As New SqlDataAdapter(sql, conn)
            conn.Open()


            ' The empty tipoConceptodesc column is only a slot for the ENTRADA or SALIDA label
            ' filled in after the query runs.
            sql += "  SELECT ''tipoConceptodesc,tipo, codigo, descripcion, ctacontable "
            sql += "   FROM   pvtMovimientosCajas WHERE 1=1 "

      ' Index 0 adds no condition and lists every type; index 1 keeps tipo 2 and index 2 keeps
      ' tipo 3.
      Select Case Me.CmbTipoConcepto.SelectedIndex

                Case 1
                    sql += " AND tipo = 2"
                Case 2
                    sql += " AND tipo = 3"
            End Select

            ' The code filter applies only to numeric text, so typing "abc" into the code box
            ' filters nothing.
            If IsNumeric(Me.TxtbusId.Text) Then
                sql += " AND codigo=@codigo"
                ' Parameters can be added before the final text is assigned because they belong to
                ' the command object, which CommandText does not replace.
                da.SelectCommand.Parameters.AddWithValue("@codigo", Me.TxtbusId.Text)
            End If

            If Me.TxtbusDescripcion.Text <> "" Then
                sql += " AND descripcion LIKE '%' + @descripcion + '%'"
                da.SelectCommand.Parameters.AddWithValue("@descripcion", Me.TxtbusDescripcion.Text)
            End If

      da.SelectCommand.CommandText = sql
      da.Fill(ds, "Tabla")

            For Each row As DataRow In ds.Tables(0).Rows
                ' Rows whose tipo is neither 2 nor 3 keep an empty label.
                Select Case row.Item("TIPO")
                    Case 2
                        row.Item("tipoConceptodesc") = "ENTRADA"
                    Case 3
                        row.Item("tipoConceptodesc") = "SALIDA"

                End Select
            Next

            Me.dgvAyuda.DataSource = ds.Tables(0)


            ' FormatGrid runs after each binding because the columns are rebuilt from the new
            ' table.
            FormatGrid()

            If Me.dgvAyuda.RowCount >= 1 Then

                ' The first row's cell follows whichever search box had focus, so the next
                ' keystroke in the grid goes back to that box.
                Select Case True

                    Case Me.TxtbusId.Focused

                        Me.dgvAyuda.CurrentCell = Me.dgvAyuda.Rows(0).Cells("codigo")
                        Me.dgvAyuda.Rows(0).Selected = True

                    Case Me.TxtbusDescripcion.Focused
                        Me.dgvAyuda.CurrentCell = Me.dgvAyuda.Rows(0).Cells("Descripcion")
                        Me.dgvAyuda.Rows(0).Selected = True

                End Select
                Me.dgvAyuda.Focus()

            End If

            Me.LblInfo.Text = "Resultados (" & Me.dgvAyuda.RowCount.ToString & ")"
            Me.Bar1.Refresh()

        Catch ex As Exception
      Me.LblInfo.Text = ""
      Me.Bar1.Refresh()
            ' When loading fails, the error is logged and the whole form closes rather than
            ' showing a stale list.
            Log(dirdellog, String.Format("ERROR – ‘{0}’", "Problemas al Obtener Datos " & ex.Message), ex.StackTrace, True, MessageBoxIcon.Exclamation, "Error", False)
      Me.Close()
        Finally
            ' Runs on both paths, so the connection opened above is released even after an error.
            If conn IsNot Nothing Then conn.Dispose()
    End Try

  End Sub

  Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Me.TxtbusId.Text = Nothing
    Me.TxtbusDescripcion.Text = Nothing
    FILTRAR()
    Me.dgvAyuda.Focus()
  End Sub


    Private Sub busCodbus_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtbusId.KeyPress


        ' Enter runs the search and suppresses the key's default handling; other keys type
        ' normally.
        If e.KeyChar = Chr(13) Then

            FILTRAR()
            e.Handled = True

            If Me.dgvAyuda.RowCount >= 1 Then
                Me.dgvAyuda.CurrentCell = Me.dgvAyuda.Rows(0).Cells("codigo")
                Me.dgvAyuda.Rows(0).Selected = True

            End If

        End If

    End Sub

    Private Sub busNomart_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtbusDescripcion.KeyPress

        If e.KeyChar = Chr(13) Then
            FILTRAR()

            If Me.dgvAyuda.RowCount >= 1 Then
                Me.dgvAyuda.CurrentCell = Me.dgvAyuda.Rows(0).Cells("descripcion")
                Me.dgvAyuda.Rows(0).Selected = True
            End If
            e.Handled = True

        End If

    End Sub

    Private Sub busCodbus_Enter(sender As Object, e As EventArgs) Handles TxtbusId.Enter

        ' Entering a search box moves the grid's current cell to the first row in the matching
        ' column.
        If Me.dgvAyuda.RowCount >= 1 Then
            Me.dgvAyuda.CurrentCell = Me.dgvAyuda.Rows(0).Cells("codigo")
            Me.dgvAyuda.Rows(0).Selected = True
        End If

    End Sub

    Private Sub busNomart_Enter(sender As Object, e As EventArgs) Handles TxtbusDescripcion.Enter

        If Me.dgvAyuda.RowCount >= 1 Then
            Me.dgvAyuda.CurrentCell = Me.dgvAyuda.Rows(0).Cells("descripcion")
            Me.dgvAyuda.Rows(0).Selected = True
        End If

    End Sub

    Private Sub dgvAyuda_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvAyuda.CellDoubleClick
        ' Header clicks report -1 for the row or column and are ignored.
        If e.ColumnIndex >= 0 And e.RowIndex >= 0 Then

            If Not IsNothing(Me.dgvAyuda.CurrentCell.Value) Then
                ' In maintenance mode a double-click edits; in other modes it tries to return the
                ' row through Aceptar.
                If tipo = 1 Then
                    Me.Editar()
                Else
                    Aceptar()
                End If

            End If

        End If

    End Sub

  Private Sub Editar()
        If IsNothing(Me.dgvAyuda.CurrentRow) OrElse IsNothing(Me.dgvAyuda.CurrentRow.Cells("codigo").Value) Then
      Exit Sub
    End If
        Dim currentRow As DataGridViewRow = Me.dgvAyuda.CurrentRow
        ' Row and column are saved so the same cell can be selected again after the list reloads, when the reloaded list still reaches that row.
        Dim idFila As Integer = currentRow.Index
        Dim idcolumna As Integer = Me.dgvAyuda.CurrentCell.ColumnIndex

    ' These strings tell FrmClasificacionConceptos to open the chosen code in edit mode.
    datos("Nuevo") = False
        datos("Edicion") = True
        datos("Id") = currentRow.Cells("codigo").Value
    datos("Descripcion") = ""

        Dim FrmNaturConcepto As New FrmClasificacionConceptos
        FrmNaturConcepto.tipoconcepto = currentRow.Cells("tipo").Value
        FrmNaturConcepto.Tag = datos
        FrmNaturConcepto.ShowDialog()
        ' The dialog may replace Tag; a Nothing Tag skips the reload below.
        datos = FrmNaturConcepto.Tag
        FrmNaturConcepto.Dispose()

        If Not IsNothing(FrmNaturConcepto.Tag) Then
            ' The "True" or "False" string written by the dialog is converted to Boolean here.
            If datos("EdicionOK") Then
                FILTRAR()
                Me.dgvAyuda.Focus()
                ' The previous cell is selected again only if the list still reaches it: with
                ' idFila 5 and a reload returning 4 rows, no cell is reselected.
                If Me.dgvAyuda.RowCount > idFila Then
                    Me.dgvAyuda.CurrentCell = Me.dgvAyuda.Rows(idFila).Cells(idcolumna)
                    Me.dgvAyuda.Rows(idFila).Selected = True

                End If

            End If
        End If

    End Sub

    Private Sub Eliminar()
        If IsNothing(Me.dgvAyuda.CurrentRow) OrElse IsNothing(Me.dgvAyuda.CurrentRow.Cells("codigo").Value) Then
            Exit Sub
        End If

        Dim mb As Integer = Pregunta_Msgbox("¿Esta Seguro?", "Confirmación")

        ' 6 is the Yes result of the standard message box.
        If mb = 6 Then
            For Each unaFila As DataGridViewRow In Me.dgvAyuda.Rows
                ' Only rows whose code cell is selected are deleted. Selecting a description cell
                ' alone deletes nothing, and selecting code cells in rows 1 and 3 deletes both.
                If unaFila.Cells("codigo").Selected Then
                    ' Each row's own type is passed, so one pass can delete entries and exits
                    ' together.
                    Me.unConcepto.tipoConcepto = unaFila.Cells("tipo").Value
                    Me.unConcepto.idClasificacion = unaFila.Cells("codigo").Value
                    Me.unConcepto.EliminarClasificacion()
                End If
            Next
            Info_Msgbox("Registros eliminados Correctamente", "Información")
            FILTRAR()
        End If


    End Sub

    Private Sub BtnEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEliminar.Click
        Eliminar()
    End Sub

    Private Sub BtnEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditar.Click
        Editar()
    End Sub

  Private Sub Nuevo()
    datos("Nuevo") = True
    datos("Edicion") = False
    datos("Descripcion") = ""
    datos("Id") = ""


        Dim FrmNaturConcepto As New FrmClasificacionConceptos
        ' New concepts take the form's tipoconcepto rather than the type of any grid row.
        FrmNaturConcepto.tipoconcepto = Me.tipoconcepto
        FrmNaturConcepto.Tag = datos
        FrmNaturConcepto.ShowDialog()
        datos = FrmNaturConcepto.Tag
        FrmNaturConcepto.Dispose()
        ' The list reloads whatever the dialog reports, unlike Editar, which reloads only after a
        ' successful edit.
        FILTRAR()

  End Sub

  Private Sub BtnNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNuevo.Click
        Nuevo()
    End Sub

  Private Sub TxtCodPrevired_KeyPress(sender As Object, e As KeyPressEventArgs)
    If e.KeyChar = Chr(13) Then

      If Me.dgvAyuda.RowCount >= 1 Then
        Me.dgvAyuda.CurrentCell = Me.dgvAyuda.Rows(0).Cells(1)
        Me.dgvAyuda.Rows(0).Selected = True
      End If
      e.Handled = True

    End If
  End Sub

  Private Sub Aceptar()
    ' Only selection mode returns a value; in maintenance mode Enter and this call do nothing.
    If Me.tipo = 2 AndAlso Me.dgvAyuda.CurrentRow IsNot Nothing Then
      If Not IsNothing(Me.dgvAyuda.CurrentRow.Cells(0).Value) Then
        ' The chosen code is left in retornoInteger for the caller to read after this form closes.
        retornoInteger = Me.dgvAyuda.CurrentRow.Cells("codigo").Value
        Me.Close()
      End If
    End If
  End Sub

  Private Sub TxtCodPrevired_Enter(sender As Object, e As EventArgs)
    If Me.dgvAyuda.RowCount >= 1 Then
      Me.dgvAyuda.CurrentCell = Me.dgvAyuda.Rows(0).Cells(1)
      Me.dgvAyuda.Rows(0).Selected = True
    End If
  End Sub

    Private Sub TxtbusId_ButtonCustomClick(sender As Object, e As EventArgs) Handles TxtbusId.ButtonCustomClick
        ' The text box's custom button clears that filter and reloads the list without it.
        Me.TxtbusId.Clear()
        FILTRAR()
    End Sub

    Private Sub TxtbusDescripcion_ButtonCustomClick(sender As Object, e As EventArgs) Handles TxtbusDescripcion.ButtonCustomClick
        Me.TxtbusDescripcion.Clear()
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

    Private Sub CmbTipoConcepto_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbTipoConcepto.SelectedIndexChanged
        FILTRAR()
    End Sub

  ''' <summary>
  ''' Concept type set by the caller; it is copied into unConcepto on load and passed to the dialog
  ''' for new concepts.
  ''' </summary>
  Public tipoconcepto As String
End Class
