''' <summary>
''' The parking lists (white, black and the plates' price lists) through ClsEstacionamiento: a plate typed is
''' added, or its description, list and cap changed when it is already listed, or deleted.
''' </summary>
Public Class FrmEstacionamientoGrillas
    ''' <summary>
    ''' One shared instance serves every handler; its patente, fecing and login fields are set just
    ''' before each save or delete call.
    ''' </summary>
    Private est As New ClsEstacionamiento(StrCon)

    Private Sub FrmEstacionamientoGrillas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CmbLista.SelectedIndex = 0
    End Sub

    Private Sub CmbLista_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbLista.SelectedIndexChanged
        ' Only index 2, the price lists, uses the list and cap boxes, so they are enabled just for
        ' it.
        Dim precios As Boolean = CmbLista.SelectedIndex = 2
        TxtLista.Enabled = precios
        TxtTope.Enabled = precios
        Cargar()
    End Sub

    Private Sub Cargar()
        ' Index 0 is the white list, 1 the black list and any other index the price lists; the
        ' save and delete handlers use the same mapping.
        Select Case CmbLista.SelectedIndex
            Case 0 : DgvLista.DataSource = est.grillaListaBlanca.Tables(0)
            Case 1 : DgvLista.DataSource = est.grillaListaNegra.Tables(0)
            Case Else : DgvLista.DataSource = est.grillaListaPrecios.Tables(0)
        End Select
    End Sub

    Private Function Listada(patente As String) As Boolean
        ' The plate is checked against the table loaded in the grid, not the database. Single
        ' quotes are doubled so a quote in the plate cannot break the filter expression.
        Return CType(DgvLista.DataSource, DataTable).Select("patente = '" & patente.Replace("'", "''") & "'").Length > 0
    End Function

    Private Sub BtnGuardar_Click(sender As Object, e As EventArgs) Handles BtnGuardar.Click
        ' The plate is trimmed and upper-cased before use; for example, " ab12cd " becomes
        ' "AB12CD".
        Dim patente As String = TxtPatente.Text.Trim.ToUpper
        If patente = "" Then
            Info_Msgbox("Ingrese la patente", "Vistas")
            Exit Sub
        End If
        Dim ok As Boolean
        est.patente = patente
        est.fecing = Now
        est.login = login_id
        Select Case CmbLista.SelectedIndex
            Case 0
                ' OrElse skips the insert for a plate already in the grid. AndAlso runs the
                ' description update only when the plate was listed or the insert succeeded, so ok
                ' is False if either step fails.
                ok = (Listada(patente) OrElse est.guardarListaBlanca()) AndAlso est.actualizarDescripcionListaBlanca(patente, TxtDescripcion.Text.Trim)
            Case 1
                ok = (Listada(patente) OrElse est.guardarListaNegra()) AndAlso est.actualizarDescripcionListaNegra(patente, TxtDescripcion.Text.Trim)
            Case Else
                ' Both boxes are checked before CInt, which would throw on text that is not a
                ' number; a decimal entry is rounded by CInt.
                If Not IsNumeric(TxtLista.Text) OrElse Not IsNumeric(TxtTope.Text) Then
                    Info_Msgbox("Ingrese la lista de precios y el tope de pago", "Vistas")
                    Exit Sub
                End If
                ' A listed plate is updated and a new one inserted. The two calls take their
                ' arguments in different orders: the description comes last in the update and
                ' second in the insert.
                If Listada(patente) Then
                    ok = est.actualizarListaPrecios(patente, CInt(TxtLista.Text), CInt(TxtTope.Text), TxtDescripcion.Text.Trim)
                Else
                    ok = est.guardarListaPrecios(patente, TxtDescripcion.Text.Trim, CInt(TxtLista.Text), CInt(TxtTope.Text), login_id)
                End If
        End Select
        If Not ok Then Alerta_Msgbox("No se pudo grabar la patente " & patente, "Vistas")
        ' The grid is reloaded even after a failure, so Listada and the grid match the stored
        ' list.
        Cargar()
    End Sub

    Private Sub BtnEliminar_Click(sender As Object, e As EventArgs) Handles BtnEliminar.Click
        est.patente = TxtPatente.Text.Trim.ToUpper
        ' A delete needs a plate that appears in the loaded grid; est.patente is already set for
        ' the Borrar call.
        If est.patente = "" OrElse Not Listada(est.patente) Then
            Info_Msgbox("Seleccione una patente de la lista", "Vistas")
            Exit Sub
        End If
        Select Case CmbLista.SelectedIndex
            Case 0 : est.BorrarListaBlanca()
            Case 1 : est.BorrarListaNegra()
            Case Else : est.BorrarListaPrecios()
        End Select
        ' The reload shows whether the row is gone.
        Cargar()
    End Sub

    Private Sub DgvLista_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvLista.CellClick
        ' A click on the header row gives RowIndex -1.
        If e.RowIndex < 0 Then Exit Sub
        Dim fila = CType(DgvLista.Rows(e.RowIndex).DataBoundItem, DataRowView).Row
        TxtPatente.Text = fila("patente").ToString
        TxtDescripcion.Text = fila("descripcion").ToString
        ' Only the price-list table has these columns, so a row picked from the white or black
        ' list leaves the list and cap boxes as they were.
        If fila.Table.Columns.Contains("listaPrecios") Then
            TxtLista.Text = fila("listaPrecios").ToString
            TxtTope.Text = fila("topePago").ToString
        End If
    End Sub
End Class
