' Sends maintenance commands to a payment terminal through Frm_Soltarix and reports each outcome
' in a message box. Load reads the sales parameters and the COM port from the INI file. Each
' button then builds a Frm_Soltarix with a numeric command, the connection string and that port,
' reads its four-string response through ReturnResponse and disposes it. Across the handlers an
' empty Item1 counts as failure, and Item2 is shown when it holds text. Voiding a sale also writes
' the returned void identifier into PvtGnetTrans through AnularVenta.
Imports Soltarix.POSIntegrado

Public Class FrmMenuSoltaRix
    ''' <summary>
    ''' Built with the connection string when the form is created; its values are only filled once
    ''' Load calls Leer.
    ''' </summary>
    Private parametrosven As New ParametrosVen(StrCon)
    ''' <summary>
    ''' Set from PrintOnPos being 1, and passed only by the close and normal-mode commands; the
    ''' other buttons pass True in the same position.
    ''' </summary>
    Private printOnPos As Boolean
    Private Ini As CIniClass
    ''' <summary>
    ''' Stays empty when the INI has no PUERTOGETNET value, which makes Load close the form.
    ''' </summary>
    Private PuertoCom As String = ""

    Private Sub FrmMenuSoltaRix_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        parametrosven.Leer()
        printOnPos = IIf(parametrosven.PrintOnPos = 1, True, False)
        Me.Ini = New CIniClass()
        ' Archivo must be set before LeeIni so the read targets the file at dirini.
        Me.Ini.Archivo = dirini

        PuertoCom = Ini.LeeIni("PUNTO VENTA", "PUERTOGETNET", "")

        ' Without a port no command can reach the terminal, so the form closes right after
        ' loading.
        If PuertoCom = "" Then
            MsgBox("Debe configurar el puerto COM de SoltaRix en Parametros de Punto de Venta")
            Me.Close()
        End If

    End Sub

    Private Sub BtnTBKUltimaVenta_Click(sender As Object, e As EventArgs) Handles BtnTBKUltimaVenta.Click

        Dim frmSoltarix As New Frm_Soltarix(101, 0, 0, "", "", False, True, 0, "", StrCon, PuertoCom)
        ' The response is read before Dispose; Item2 holds either a returned code compared below
        ' or an error text.
        Dim rta = frmSoltarix.ReturnResponse()
        frmSoltarix.Dispose()

        If rta.Item2 = "102" Then
            MsgBox("Ultima Anulación de Venta N° " & rta.Item1)
        ElseIf rta.Item2 = "108" Then
            MsgBox("Ultima Devolución N° " & rta.Item1)
        ElseIf rta.Item2 = "101" Then
            MsgBox(rta.Item4)
        Else
            ' For any other code, a non-empty Item1 is reported as a printed voucher, and an empty
            ' Item1 shows Item2 only if it has text.
            If rta.Item1 = "" Then
                If rta.Item2 <> "" Then
                    MsgBox(rta.Item2)
                End If
            Else
                MsgBox("Ultima Voucher impreso con exito")
            End If
        End If
        frmSoltarix = Nothing
    End Sub

    Private Sub BtnTBKTotales_Click(sender As Object, e As EventArgs) Handles BtnTBKTotales.Click


        Dim frmSoltarix As New Frm_Soltarix(104, 0, 0, "", "", False, True, 0, "", StrCon, PuertoCom)

        Dim result = frmSoltarix.ReturnResponse()
        frmSoltarix.Dispose()
        ' Marshals the message display onto the form's thread when the handler runs on another
        ' thread.
        If Me.InvokeRequired Then
            ' Invocar en el hilo principal
            Me.Invoke(Sub() ActualizarUI(result))
        Else
            ActualizarUI(result)
        End If

        frmSoltarix = Nothing
    End Sub

    ''' <summary>
    ''' Success and failure display for the totals command, using the same empty-Item1 rule as the
    ''' other buttons.
    ''' </summary>
    Private Sub ActualizarUI(result As (String, String, String, String))
        If result.Item1 = "" Then
            If result.Item2 <> "" Then
                MsgBox(result.Item2)
            End If
        Else
            MsgBox("Totales obtenidos de forma exitosa")
        End If
    End Sub

    Private Sub BtnTBKAnularVenta_Click(sender As Object, e As EventArgs) Handles BtnTBKAnularVenta.Click

        Dim idOpe = InputBox("Ingrese Id de Operación", "ID Operación", "")

        ' An empty entry, including a cancelled InputBox, never reaches the terminal.
        If idOpe <> "" Then
            Dim frmSoltarix As New Frm_Soltarix(102, 0, 0, "", "", False, True, 0, idOpe, StrCon, PuertoCom)
            Dim rta = frmSoltarix.ReturnResponse()
            frmSoltarix.Dispose()

            If rta.Item1 = "" Then
                If rta.Item2 <> "" Then
                    MsgBox(rta.Item2)
                End If
            Else
                ' The database is updated only after the terminal returns a non-empty Item1, which
                ' is stored as AnulacionId for the entered operation id.
                If AnularVenta(rta.Item1, idOpe) Then
                    MsgBox("Anulacion de Venta N° " & idOpe & " exitosa.")
                End If
            End If
            frmSoltarix = Nothing
        Else
            Error_Msgbox("Debe ingresar un ID de Operacion", "Error")
        End If


    End Sub

    ''' <summary>
    ''' Writes the void identifier onto the PvtGnetTrans row whose OperationId matches, with both
    ''' values bound as parameters. Returns True once the update executes, and False after logging
    ''' any SQL or other exception.
    ''' </summary>
    Private Function AnularVenta(Anulacion As String, idOperation As String) As Boolean

        Dim SqlStr As String
        Dim strdetalleErr As String

        Try

            SqlStr = "UPDATE PvtGnetTrans "
            SqlStr += "SET AnulacionId = @Anulacion "
            SqlStr += "WHERE OperationId = @OperationId"

            Using connDB As New SqlClient.SqlConnection(StrCon)
                Using CmdDB As New SqlClient.SqlCommand

                    ' Built before Open so the catch blocks can log the server and database even
                    ' when connecting fails.
                    strdetalleErr = "Servidor: " & connDB.DataSource.ToString &
                                       "   BD: " & connDB.Database.ToString

                    CmdDB.Connection = connDB
                    CmdDB.CommandText = SqlStr
                    CmdDB.Parameters.AddWithValue("@Anulacion", Anulacion)
                    CmdDB.Parameters.AddWithValue("@OperationId", idOperation)
                    CmdDB.Connection.Open()
                    ' The 90-second limit applies to the UPDATE executed next.
                    CmdDB.CommandTimeout = 90

                    CmdDB.ExecuteNonQuery()
                    If Debugger.IsAttached Then
                        Log(dirdellog, $"ERROR – ‘{"Ejecutar"}’" & Now.ToString & "-" & SqlStr, "", False, MessageBoxIcon.Error, strdetalleErr, False)
                    End If
                    AnularVenta = True
                End Using
            End Using
        Catch ex As SqlClient.SqlException

            Log(dirdellog, $"ERROR – ‘{"SqlException "}’" & ex.Message & SqlStr, " - " & strdetalleErr & "-" & ex.StackTrace & SqlStr, True, MessageBoxIcon.Error, "Cuadro de Mensaje", False)
            AnularVenta = False

        Catch ex As Exception
            Log(dirdellog, $"ERROR – ‘{ex.Message}’", strdetalleErr & " - " & ex.StackTrace & SqlStr, False, MessageBoxIcon.Error, strdetalleErr, False)
            AnularVenta = False
        End Try
    End Function

    Private Sub BtnTBKDetalle_Click(sender As Object, e As EventArgs) Handles BtnTBKDetalle.Click
        Dim frmSoltarix As New Frm_Soltarix(105, 0, 0, "", "", False, True, 0, "", StrCon, PuertoCom)
        Dim rta = frmSoltarix.ReturnResponse()
        frmSoltarix.Dispose()

        If rta.Item1 = "" Then
            If rta.Item2 <> "" Then
                MsgBox(rta.Item2)
            End If
        Else
            MsgBox("Detalles obtenidos de forma exitosa.")
        End If
        frmSoltarix = Nothing

    End Sub

    Private Sub BtnTBKCerrarPos_Click(sender As Object, e As EventArgs) Handles BtnTBKCerrarPos.Click

        Dim frmSoltarix As New Frm_Soltarix(103, 0, 0, "", "", False, printOnPos, 0, "", StrCon, PuertoCom)
        Dim rta = frmSoltarix.ReturnResponse()
        frmSoltarix.Dispose()

        ' Success is judged on Item1 equal to the command code 103 that was sent; any other
        ' non-empty Item1 is reported as an error.
        If rta.Item1 = "103" Then
            MsgBox("Cierre realizado con exito")
        Else
            If rta.Item1 = "" Then
                If rta.Item2 <> "" Then
                    MsgBox(rta.Item2)
                End If
            Else
                MsgBox("Error al cerrar POS")
            End If
        End If
        frmSoltarix = Nothing

    End Sub

    Private Sub BtnTBKNormal_Click(sender As Object, e As EventArgs) Handles BtnTBKNormal.Click

        Dim frmSoltarix As New Frm_Soltarix(107, 0, 0, "", "", False, printOnPos, 0, "", StrCon, PuertoCom)
        Dim rta = frmSoltarix.ReturnResponse()
        frmSoltarix.Dispose()

        ' Follows the same pattern as the close command, with 107 expected back in Item1.
        If rta.Item1 = "107" Then
            MsgBox("POS cambio a Modo Normal")
        Else
            If rta.Item1 = "" Then
                If rta.Item2 <> "" Then
                    MsgBox(rta.Item2)
                End If
            Else
                MsgBox("Error al cerrar POS")
            End If
        End If
        frmSoltarix = Nothing

    End Sub
End Class
