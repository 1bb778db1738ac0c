' Handles the CRM part of the main menu form: opportunity and activity grids plus a "Convertidas"
' listing of converted quotations. A checkbox column in each grid drives which buttons are
' enabled, and each action loops over the checked rows. Per-row helpers run one SQL statement or
' stored-procedure call through myBD and report success as a Boolean. The click handlers count
' successes and failures, show a pluralised Spanish summary, and refresh the grid through
' Filtrar_Oportunidades or Filtrar_Actividades. The converted listing flows from btnConvertidas
' through Grilla_Convertidas and Filtrar_Convertidas to ListadoConvertidas, and its first returned
' table is bound to DgvListaConvertidas.
Imports System.Data.SqlClient
Partial Public Class FrmMenuPrincipal
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

#Region "CRM_Oportunidades"
    ''' <summary>
    ''' Deletes every checked opportunity, one stored-procedure call per row, then refreshes the
    ''' list. An empty grid does nothing at all, not even the refresh.
    ''' </summary>
    Private Sub BtnEliminaOportunidad_Click(sender As Object, e As EventArgs) Handles BtnEliminaOportunidad.Click
        Dim HayEliminados As Integer = 0
        Dim HayFallido As Integer = 0
        Dim id As Integer
        Try
            If dgvListaOportunidades.Rows.Count > 0 Then
                ' CmbActividadOpor selects the mode passed to Elimina_Oportunidad: index 1 sends 0
                ' and index 2 sends 1. Index 0 deletes nothing and shows no message, but the list
                ' is still refiltered.
                If CmbActividadOpor.SelectedIndex = 1 Then
                    For Each fila As DataGridViewRow In dgvListaOportunidades.Rows
                        ' The id is read from every row, checked or not, so any row whose id cell
                        ' can't convert to Integer throws into the Catch and stops the whole loop.
                        id = fila.Cells("id").Value

                        If fila.Cells("check").Value = True Then

                            ' Each row's result is tallied on its own, so one failed delete
                            ' doesn't stop the remaining rows.
                            If Elimina_Oportunidad(0, id) Then
                                HayEliminados = HayEliminados + 1
                            Else
                                HayFallido = HayFallido + 1
                            End If
                        End If
                    Next
                ElseIf CmbActividadOpor.SelectedIndex = 2 Then
                    For Each fila As DataGridViewRow In dgvListaOportunidades.Rows
                        id = fila.Cells("id").Value

                        If fila.Cells("check").Value = True Then
                            If Elimina_Oportunidad(1, id) Then
                                HayEliminados = HayEliminados + 1
                            Else
                                HayFallido = HayFallido + 1
                            End If
                        End If
                    Next
                End If
                ' Picks singular or plural wording for each count. For example, 2 deleted and 1
                ' failed falls to the third branch and reads "2 Registros Eliminados. 1 Fallido".
                ' Zero and zero matches no branch, so no message appears.
                If HayEliminados = 1 And HayFallido = 1 Then
                    Info_Msgbox(CStr(HayEliminados) & " Registro Eliminado. " & CStr(HayFallido) & " Fallido", "Información")
                ElseIf HayEliminados = 1 And (HayFallido = 0 Or HayFallido > 1) Then
                    Info_Msgbox(CStr(HayEliminados) & " Registro Eliminado. " & CStr(HayFallido) & " Fallidos", "Información")
                ElseIf (HayEliminados = 0 Or HayEliminados > 1) And HayFallido = 1 Then
                    Info_Msgbox(CStr(HayEliminados) & " Registros Eliminados. " & CStr(HayFallido) & " Fallido", "Información")
                ElseIf HayEliminados > 0 Or HayFallido > 0 Then
                    Info_Msgbox(CStr(HayEliminados) & " Registros Eliminados. " & CStr(HayFallido) & " Fallidos", "Información")
                End If
                ' Reloads the grid so deleted rows vanish and the check states reset.
                Filtrar_Oportunidades()
            End If
        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")
        End Try

    End Sub

    ''' <summary>
    ''' Returns True only when EjecutarSQL reports success. Exceptions are shown to the user and
    ''' turned into False, so the caller's failure count still rises.
    ''' </summary>
    Private Function Elimina_Oportunidad(modo As Integer, id As Integer) As Boolean
        Try
            Me.myBD = New BD(StrCon)
            ' With modo 1 and id 57 the statement becomes " EXEC sp_crmElimina_Opor_enGrilla 1,
            ' 57".
            Dim Sql As String = " EXEC sp_crmElimina_Opor_enGrilla " & modo
            Sql &= ", " & id

            ' A new BD is created for each call, and CerrarBD runs on both the success and the
            ' failure branch before returning.
            If Me.myBD.EjecutarSQL(Sql, False, True) Then
                Me.myBD.CerrarBD()
                Return True
            Else
                Me.myBD.CerrarBD()
                Return False
            End If
        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Opens the status-change dialog for a checked opportunity. The loop doesn't exit early, so
    ''' when several rows are checked the last one's id is used.
    ''' </summary>
    Private Sub btnEstadoOpor_Click(sender As Object, e As EventArgs) Handles btnEstadoOpor.Click
        Dim frmEstado As New FrmCambioEstado
        Dim id As Integer

        For Each fila As DataGridViewRow In dgvListaOportunidades.Rows
            If fila.Cells("check").Value = True Then
                id = fila.Cells("id").Value
            Else
            End If
        Next
        ' An id of 0 means no row was checked, so the dialog is skipped. The grid is still
        ' refreshed afterwards.
        If id <> 0 Then
            frmEstado.id = id
            frmEstado.ShowDialog()
        End If

        Filtrar_Oportunidades()

    End Sub

    ''' <summary>
    ''' Keeps the opportunity buttons in step with the checkbox column as the user ticks or unticks
    ''' rows.
    ''' </summary>
    Private Sub dgvListaOportunidades_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dgvListaOportunidades.CurrentCellDirtyStateChanged
        Dim cont As Integer
        Try
            If CType(sender, DataGridView).CurrentCell.OwningColumn.GetType().Equals(GetType(DataGridViewCheckBoxColumn)) Then
                ' Committing the edit right away puts the new checkbox state into Value. Without
                ' it the clicked row would still report its old state while the rows are counted.
                CType(sender, DataGridView).CommitEdit(DataGridViewDataErrorContexts.Commit)
                dgvListaOportunidades.CommitEdit(DataGridViewDataErrorContexts.Commit)


                For Each fila As DataGridViewRow In Me.dgvListaOportunidades.Rows
                    ' Counts checks through column index 0, so the checkbox column must stay first
                    ' in the grid.
                    If fila.Cells(0).Value = True Then cont += 1
                Next
                ' Status, activity and quotation act on a single opportunity, so they are enabled
                ' only when exactly one row is checked.
                If cont = 1 Then
                    btnEstadoOpor.Enabled = True
                    btnActividadOpor.Enabled = True
                    btnCotizaOpor.Enabled = True
                Else
                    btnEstadoOpor.Enabled = False
                    btnActividadOpor.Enabled = False
                    btnCotizaOpor.Enabled = False
                End If

                ' Delete needs at least one checked row and a non-zero CmbActividadOpor index, the
                ' same index the delete handler uses to choose its mode.
                If cont > 0 And CmbActividadOpor.SelectedIndex <> 0 Then
                    BtnEliminaOportunidad.Enabled = True
                Else
                    BtnEliminaOportunidad.Enabled = False
                End If

            End If
        Catch ex As Exception
            ' Errors here are only logged, never shown, so a failed refresh of button states
            ' doesn't interrupt editing.
            Log(dirdellog, $"ERROR – CellEndEdit ‘{ex.Message}’", ex.StackTrace, False, MessageBoxIcon.Exclamation, "Alerta", False)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the activity form for the first checked opportunity, passing its id and codven and
    ''' marking the form as opened from an opportunity.
    ''' </summary>
    Private Sub btnActividadOpor_Click(sender As Object, e As EventArgs) Handles btnActividadOpor.Click

        Dim idOportunidad As Integer = 0
        Dim frmActividad As New FrmActividad
        Dim codve As Integer = 0

        For Each fila As DataGridViewRow In dgvListaOportunidades.Rows
            If fila.Cells("check").Value = True Then
                idOportunidad = fila.Cells("id").Value
                codve = fila.Cells("codven").Value
                Exit For
            Else
            End If
        Next

        ' Stays 0 when nothing is checked, and then no form is shown.
        If idOportunidad <> 0 Then
            frmActividad.TxtIdOportunidad.Text = CStr(idOportunidad)
            frmActividad.desdeOportunidad = True
            frmActividad.codven = codve
            frmActividad.ShowDialog()
        End If

    End Sub

#End Region

#Region "CRM_Actividades"
    ''' <summary>
    ''' Enables both activity buttons when at least one row is checked, because status change and
    ''' delete both work on many rows.
    ''' </summary>
    Private Sub DgvListaActividades_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DgvListaActividades.CurrentCellDirtyStateChanged
        Dim cont As Integer

        Try
            If CType(sender, DataGridView).CurrentCell.OwningColumn.GetType().Equals(GetType(DataGridViewCheckBoxColumn)) Then
                CType(sender, DataGridView).CommitEdit(DataGridViewDataErrorContexts.Commit)
                DgvListaActividades.CommitEdit(DataGridViewDataErrorContexts.Commit)

                ' Reads column index 0 just like the opportunity handler, so the activity checkbox
                ' column must also stay first.
                For Each fila As DataGridViewRow In DgvListaActividades.Rows
                    If fila.Cells(0).Value = True Then cont += 1
                Next
                If cont > 0 Then
                    BtnEstadoActividad.Enabled = True
                    BtnEliminaActividad.Enabled = True
                Else
                    BtnEstadoActividad.Enabled = False
                    BtnEliminaActividad.Enabled = False
                End If
            End If
        Catch ex As Exception
            Log(dirdellog, $"ERROR – CellEndEdit ‘{ex.Message}’", ex.StackTrace, False, MessageBoxIcon.Exclamation, "Alerta", False)
        End Try
    End Sub

    ''' <summary>
    ''' Toggles the state of every checked activity through Cambio_Estado, reports the counts with
    ''' the same wording rules as the delete handlers, and then refreshes the activities.
    ''' </summary>
    Private Sub BtnEstadoActividad_Click(sender As Object, e As EventArgs) Handles BtnEstadoActividad.Click
        Dim HayModificados As Integer
        Dim HayFallido As Integer
        Try
            HayModificados = 0
            HayFallido = 0

            For Each fila As DataGridViewRow In DgvListaActividades.Rows
                If fila.Cells("check").Value = True Then
                    ' CInt throws for an id that can't be converted, and the Catch then ends the
                    ' loop for every later row as well.
                    If Cambio_Estado(CInt(fila.Cells("id").Value)) Then
                        HayModificados = HayModificados + 1
                    Else
                        HayFallido = HayFallido + 1
                    End If
                End If
            Next
            If HayModificados = 1 And HayFallido = 1 Then
                Info_Msgbox(CStr(HayModificados) & " Registro Modificado. " & CStr(HayFallido) & " Fallido", "Información")
            ElseIf HayModificados = 1 And (HayFallido = 0 Or HayFallido > 1) Then
                Info_Msgbox(CStr(HayModificados) & " Registro Modificado. " & CStr(HayFallido) & " Fallidos", "Información")
            ElseIf (HayModificados = 0 Or HayModificados > 1) And HayFallido = 1 Then
                Info_Msgbox(CStr(HayModificados) & " Registros Modificados. " & CStr(HayFallido) & " Fallido", "Información")
            ElseIf HayModificados > 0 Or HayFallido > 0 Then
                Info_Msgbox(CStr(HayModificados) & " Registros Modificados. " & CStr(HayFallido) & " Fallidos", "Información")
            End If
            Filtrar_Actividades()

        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")
        End Try
    End Sub
    ''' <summary>
    ''' Reads the current estado and then writes the opposite value in a second statement, so the
    ''' toggle takes two round trips through myBD.
    ''' </summary>
    Private Function Cambio_Estado(id As Integer) As Boolean

        Try
            Dim Sql As String = " SELECT estado FROM crmActividad WHERE id = " & id
            Dim dr As SqlDataReader
            Dim resp As Integer
            Dim j As Boolean = False
            dr = myBD.obtenerDatos(Sql, 180)
            If dr.Read Then
                ' A NULL estado leaves resp at 0, which the toggle below treats like any value
                ' other than 1.
                If Not IsDBNull(dr("estado")) Then
                    resp = dr("estado")
                End If
                j = True
            End If
            dr.Close()
            Me.myBD.CerrarBD()
            ' When no row matches the id, j stays False and no update runs. The function then
            ' reaches its end and returns the Boolean default False, which counts as a failure.
            If j Then
                Sql = " UPDATE crmActividad SET "
                ' estado 1 becomes 2, and anything else (2, 0 or NULL) becomes 1. So two presses
                ' return an activity whose estado was 1 or 2 to its starting value.
                If resp = 1 Then
                    Sql = Sql & " estado = 2"
                Else
                    Sql = Sql & " estado = 1"
                End If
                Sql = Sql & " WHERE id = " & id

                If Me.myBD.EjecutarSQL(Sql, False, True) Then
                    Me.myBD.CerrarBD()
                    Return True
                Else
                    Me.myBD.CerrarBD()
                    Return False
                End If
            End If

        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Deletes checked activities row by row with Elimina_Activity's sibling Elimina_Actividad and
    ''' reports the tallies the same way the opportunity delete does.
    ''' </summary>
    Private Sub BtnEliminaActividad_Click(sender As Object, e As EventArgs) Handles BtnEliminaActividad.Click
        Dim HayEliminados As Integer = 0
        Dim HayFallido As Integer = 0
        Dim id As Integer
        Try
            If DgvListaActividades.Rows.Count > 0 Then
                For Each fila As DataGridViewRow In DgvListaActividades.Rows
                    id = fila.Cells("id").Value

                    If fila.Cells("check").Value = True Then

                        If Elimina_Actividad(id) Then
                            HayEliminados = HayEliminados + 1
                        Else
                            HayFallido = HayFallido + 1
                        End If

                    End If
                Next

                If HayEliminados = 1 And HayFallido = 1 Then
                    Info_Msgbox(CStr(HayEliminados) & " Registro Eliminado. " & CStr(HayFallido) & " Fallido", "Información")
                ElseIf HayEliminados = 1 And (HayFallido = 0 Or HayFallido > 1) Then
                    Info_Msgbox(CStr(HayEliminados) & " Registro Eliminado. " & CStr(HayFallido) & " Fallidos", "Información")
                ElseIf (HayEliminados = 0 Or HayEliminados > 1) And HayFallido = 1 Then
                    Info_Msgbox(CStr(HayEliminados) & " Registros Eliminados. " & CStr(HayFallido) & " Fallido", "Información")
                ElseIf HayEliminados > 0 Or HayFallido > 0 Then
                    Info_Msgbox(CStr(HayEliminados) & " Registros Eliminados. " & CStr(HayFallido) & " Fallidos", "Información")
                End If
                Filtrar_Actividades()
            End If
        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")
        End Try

    End Sub
    ''' <summary>
    ''' Runs a direct DELETE by id on a new BD and closes it on both outcomes. Any exception is
    ''' shown to the user and returned as False.
    ''' </summary>
    Private Function Elimina_Actividad(id As Integer) As Boolean
        Try
            Me.myBD = New BD(StrCon)
            Dim Sql As String = " DELETE FROM crmActividad WHERE id = " & id

            If Me.myBD.EjecutarSQL(Sql, False, True) Then
                Me.myBD.CerrarBD()
                Return True
            Else
                Me.myBD.CerrarBD()
                Return False
            End If
        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Opens the quotation form for the first checked opportunity and passes along its id and a
    ''' trimmed rut.
    ''' </summary>
    Private Sub btnCotizaOpor_Click(sender As Object, e As EventArgs) Handles btnCotizaOpor.Click
        Dim id As Integer = 0
        Dim rut As String = ""
        Dim rutSinDV As String()
        Dim frmCotizacion As New FrmCotizacion()
        For Each fila As DataGridViewRow In dgvListaOportunidades.Rows
            If fila.Cells("check").Value = True Then

                ' Keeps the text before the first "-" and removes the dots, so "1.234-5" becomes
                ' "1234".
                rutSinDV = fila.Cells("rut").Value.ToString.Split("-"c)
                id = fila.Cells("id").Value
                rut = rutSinDV(0).Replace(".", "")

                Exit For
            Else
            End If
        Next

        If id <> 0 Then
            frmCotizacion.idOportunidad = id
            ' The rut is passed only when something remains after trimming. A rut cell that is
            ' Nothing throws on ToString before this point.
            If rut <> "" Then
                frmCotizacion.rutOportunidad = rut
            End If
            frmCotizacion.ShowDialog()

        End If

        ' Refreshes the opportunities after the dialog closes, or right away when nothing was
        ' checked.
        Filtrar_Oportunidades()

    End Sub
#End Region

#Region "Convertidas"

    Private Sub btnConvertidas_Click(sender As Object, e As EventArgs) Handles btnConvertidas.Click
        Grilla_Convertidas()
    End Sub

    ''' <summary>
    ''' Loads sellers into the combo and defaults the selection to 0. When the tab is already
    ''' visible it only switches to it, keeping the user's current filters.
    ''' </summary>
    Private Sub Grilla_Convertidas()
        LlenaVendedores(2)
        If CmbVendedorConvertida.Items.Count > 0 Then
            CmbVendedorConvertida.SelectedValue = 0
        End If
        ' The first opening defaults the period to today, runs the filter, and only then sets Tag
        ' to True, so handlers that read Tag can tell the initial load apart.
        If SuperTabItemConvertidas.Visible Then
            SuperTabControl1.SelectedTab = SuperTabItemConvertidas
        Else
            'temporal para que no seleccione un combo en el filtrado
            DgvListaConvertidas.Tag = Nothing

            If SuperTabItemConvertidas.Visible = False Then
                ChbHoyConvertidas.Checked = True
                ChbAyerConvertidas.Checked = False
                ChbActualConvert.Checked = False
                ChbAnteriorConvert.Checked = False
            End If

            Filtrar_Convertidas()
            DgvListaConvertidas.Tag = True
        End If

    End Sub

    ''' <summary>
    ''' Builds the filter dictionary from the checkboxes and controls, fetches the data, and binds
    ''' the first table to the grid. Any exception, such as a non-numeric quotation id, is shown as
    ''' an alert.
    ''' </summary>
    Private Sub Filtrar_Convertidas()
        Try
            ' Clears the columns so FormatGridConvertidas starts from the freshly bound schema
            ' each time.
            DgvListaConvertidas.Columns.Clear()

            SuperTabItemConvertidas.Visible = True
            SuperTabItemConvertidas.Text = "CONVERTIDAS"

            ' Every value is stored as a String, so dates and integers assigned below are
            ' converted implicitly and later parsed back with CInt.
            Dim filtro As New Dictionary(Of String, String)
            Dim dataset As DataSet

            ' A custom range takes priority over the day and month checkboxes and sends mes 0.
            If ChbRangoConvert.Checked Then
                filtro("fechaIni") = DtpDesdeConvert.Value
                filtro("fechaFin") = DtpHastaConvert.Value
                filtro("periodo") = 0
                filtro("mes") = 0

            Else
                ' Select Case True runs the first checked option in this order: today, yesterday,
                ' current month, previous month. If none is checked the date keys are never set,
                ' and ListadoConvertidas fails on the missing key.
                Select Case True
                    Case ChbHoyConvertidas.Checked
                        filtro("fechaIni") = Date.Now.ToString("dd/MM/yyyy")
                        filtro("fechaFin") = Date.Now.ToString("dd/MM/yyyy")
                        filtro("periodo") = 0
                        filtro("mes") = 0
                    Case ChbAyerConvertidas.Checked
                        filtro("fechaIni") = DateAdd(DateInterval.Day, -1, Date.Now).ToString
                        filtro("fechaFin") = DateAdd(DateInterval.Day, -1, Date.Now).ToString
                        filtro("periodo") = 0
                        filtro("mes") = 0
                    ' Month filters send a wide fixed date range together with a month number, and
                    ' the month number narrows the listing.
                    Case ChbActualConvert.Checked
                        filtro("fechaIni") = "01-01-1900"
                        filtro("fechaFin") = "31-12-2040"
                        filtro("periodo") = 0

                        filtro("mes") = Month(Date.Now).ToString

                    Case ChbAnteriorConvert.Checked
                        filtro("fechaIni") = "01-01-1900"
                        filtro("fechaFin") = "31-12-2040"
                        filtro("periodo") = 0
                        ' Wraps January back to 12, while any other month sends the previous
                        ' number, so running this in March sends 2.
                        If Now.Month = 1 Then
                            filtro("mes") = 12
                        Else
                            filtro("mes") = Now.Month - 1
                        End If

                End Select
            End If

            ' A blank box or "0" both send 0. Any other text must parse as an integer, or CInt
            ' throws into the Catch.
            If txtIdCotización.Text <> "" And txtIdCotización.Text <> "0" Then
                filtro("idCotizacion") = CInt(txtIdCotización.Text)
            Else
                filtro("idCotizacion") = 0
            End If

            ' The seller combo's SelectedValue is sent as text and must later pass CInt in
            ' ListadoConvertidas.
            filtro("codven") = CmbVendedorConvertida.SelectedValue.ToString

            Me.DgvListaConvertidas.BackgroundColor = Color.White
            Me.DgvListaConvertidas.DataSource = Nothing

            ' Lets the cleared, white grid repaint before the query runs.
            Application.DoEvents()

            dataset = ListadoConvertidas(filtro)

            ' ListadoConvertidas returns Nothing when no table comes back or when its Catch runs.
            ' In that case the grid is left empty and no formatting is applied.
            If dataset IsNot Nothing AndAlso dataset.Tables.Count > 0 Then
                Me.DgvListaConvertidas.DataSource = dataset.Tables(0)
                SuperTabControl1.SelectedTab = SuperTabItemConvertidas

                FormatGridConvertidas()
            End If

        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")
        End Try

    End Sub

    ''' <summary>
    ''' Reloads the current user's profile and CRM flags, builds the sp_crmListarConvertidas call
    ''' with dates first and then period, month, quotation id, seller and login, and returns the
    ''' dataset only when it has at least one table.
    ''' </summary>
    Private Function ListadoConvertidas(filtro As Dictionary(Of String, String)) As DataSet
        Try
            ' Reads the user again on every call, so profile changes apply without reopening the
            ' form.
            unusuario.login = login_id
            unusuario.Leer()
            unusuario.perfil = unusuario.perfil
            unusuario.Leer_CRM()

            ' Dates go in quoted with embedded single quotes doubled. The integer arguments go
            ' through CInt, so a non-numeric value throws before the call runs.
            Dim Consulta As String = " EXEC sp_crmListarConvertidas '" & filtro("fechaIni").Replace("'", "''") & "'"
            Consulta &= ", '" & filtro("fechaFin").Replace("'", "''") & "'"
            Consulta &= ", " & CInt(filtro("periodo"))
            Consulta &= ", " & CInt(filtro("mes"))
            Consulta &= ", " & CInt(filtro("idCotizacion"))
            Consulta &= ", " & CInt(filtro("codven"))

            ' Users with nodo170 send an empty login and everyone else sends their own login_id.
            ' Only the stored procedure decides how that argument narrows the rows.
            If unusuario.nodo170 Then 'es responsable de venta de producto?
                Consulta &= ", ''"
            Else
                Consulta &= ", '" & login_id.Replace("'", "''") & "'"
            End If

            myBD.SetSentencia(Consulta)
            If myBD.ObtenerDataset.Tables.Count > 0 Then
                Return myBD.ObtenerDataset
            End If
        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")
        End Try
    End Function

#End Region

End Class
