Imports System.Data.SqlClient

Public Class FrmEstacionamientoEntrada

    ''' <summary>
    ''' Registers the entry of the plate typed and prints its ticket. An empty plate, one on the black
    ''' list or one already inside is refused; a plate on the white list enters as tipo 1.
    ''' </summary>
    Private Sub BtnIngresar_Click(sender As Object, e As EventArgs) Handles BtnIngresar.Click
        ' Trimming and upper-casing give one spelling per plate, so " ab12cd " becomes "AB12CD"
        ' for the list lookups, the stored procedure and the ticket.
        Dim patente As String = txtPatente.Text.Trim.ToUpper
        If patente = "" Then
            Info_Msgbox("Ingrese la patente del vehiculo", "Entrada de patentes")
            Exit Sub
        End If
        Dim est As New ClsEstacionamiento(StrCon)
        If EnLista(est.grillaListaNegra, patente) Then
            Alerta_Msgbox("La patente " & patente & " esta en la lista negra. No puede ingresar.", "Entrada de patentes")
            Exit Sub
        End If
        Dim cod As String = "", pat As String = "", entrada As Date
        ' A match here means the plate already has an open entry, and the message shows the time
        ' returned in entrada.
        If New EstacionamientoQueries().LeerCodBarra_Patente(patente, cod, pat, entrada) Then
            Alerta_Msgbox("La patente " & patente & " ya ingreso el " & entrada.ToString("dd-MM-yyyy HH:mm"), "Entrada de patentes")
            Exit Sub
        End If
        Dim tipo As Integer = If(EnLista(est.grillaListaBlanca, patente), 1, 0)

        Dim Cn As New BD(StrCon)
        Dim params As New List(Of SqlParameter) From {New SqlParameter("@patente", patente), New SqlParameter("@tipo", tipo),
            New SqlParameter("@usuario", login_id)}
        ' obtenerValor returns the new ticket code, which is printed below; Nothing or DBNull is
        ' treated as a failed entry.
        Dim codbar = Cn.obtenerValor("sp_venEstacionamientoEntrada", params, CommandType.StoredProcedure)
        ' Disposing before the check releases the connection on the failure exit too.
        Cn.Dispose()
        If IsNothing(codbar) OrElse IsDBNull(codbar) Then
            Alerta_Msgbox("No se pudo registrar la entrada de la patente " & patente, "Entrada de patentes")
            Exit Sub
        End If
        ImprimirTicket(codbar.ToString, patente)
        LblMensaje.Text = "Ingreso " & patente & If(tipo = 1, " (lista blanca)", "") & " - Ticket " & codbar.ToString
        txtPatente.Text = ""
        txtPatente.Select()
    End Sub

    Private Function EnLista(lista As DataSet, patente As String) As Boolean
        ' Doubling single quotes keeps a plate such as O'1 inside the Select literal as 'O''1';
        ' only the DataSet's first table is searched.
        Return lista.Tables(0).Select("patente = '" & patente.Replace("'", "''") & "'").Length > 0
    End Function

    ''' <summary>The entry ticket, in plain text on the parking printer ([DEFAULT] IMPRESORA_ESTACIONAMIENTO).</summary>
    Private Sub ImprimirTicket(codbar As String, patente As String)
        ' The printed entry time comes from this machine's clock, not from the time the stored
        ' procedure recorded.
        Dim ticket As String = "TICKET DE ESTACIONAMIENTO" & vbCrLf & "Patente: " & patente & vbCrLf &
            "Ingreso: " & Now.ToString("dd-MM-yyyy HH:mm") & vbCrLf & "Ticket N° " & codbar & vbCrLf & vbCrLf & vbCrLf
        ClsUtilpvt.PrintRaw(imp_Estacionamiento, ticket)
    End Sub

    Private Sub txtPatente_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPatente.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            ' Marking the key handled stops the Enter key from also reaching the text box.
            e.Handled = True
            ' PerformClick sends Enter through the same checks as pressing the button.
            BtnIngresar.PerformClick()
        End If
    End Sub
End Class
