''' <summary>
''' Proposes the next document number for the current document code and returns the user's choice
''' through the shared folio variable. Loading fills the box from the last stored number. Accept
''' closes only if no document with that code and number already exists. Cancel closes with folio
''' empty.
''' </summary>
Public Class FrmNumeroContrato
    Private oConexión As New ClsConexión
    Dim pedidos As ClsContrato
    Dim parametros As ParametrosVen
    Dim parametroscot As ClsParamCot

    Private Sub FrmNumeroDocto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        pedidos = New ClsContrato(StrCon)
        parametroscot = New ClsParamCot(StrCon)
        Me.Text = Me.Tag
        RibbonBar1.Text = Me.Tag
        Me.TopMost = True
        TxtNumDocto.Clear()
        BuscaCorrelativo()
        Button2.Focus()

        ' For code 2 the number stays read-only unless the quotation setting allows it to be
        ' changed.
        If codigodoc = 2 Then  'cotizaciones
            parametroscot.Leer()
            If parametroscot.cambiacorrelativoped = 0 Then
                TxtNumDocto.ReadOnly = True
            Else
                TxtNumDocto.ReadOnly = False
            End If
        End If
    End Sub
    Private Sub BuscaCorrelativo()
        pedidos.coddoc = codigodoc
        ' If no last document is found, folio keeps whatever value it already had.
        If pedidos.UltimoDocto Then
            folio = (pedidos.numdoc + 1).ToString
        End If
        TxtNumDocto.Text = folio
        Button2.Focus()
    End Sub

    Private Sub BtnAceptar_Click(sender As Object, e As EventArgs) Handles BtnAceptar.Click
        If TxtNumDocto.Text <> "" Then
            folio = TxtNumDocto.Text
            pedidos = New ClsContrato(StrCon)
            pedidos.numdoc = folio
            pedidos.coddoc = codigodoc
            If pedidos.Leer = True Then
                ' TopMost is dropped so the alert is not hidden behind this form.
                Me.TopMost = False
                Alerta_Msgbox("Folio se encuentra en Uso", "Alerta")
                Me.TopMost = True
                BuscaCorrelativo()
                TxtNumDocto.Focus()
                ' The number was just re-proposed, but folio is emptied until the user accepts
                ' again.
                folio = ""
            Else
                Me.Close()
            End If
        Else
            ' With an empty box the form closes without changing folio.
            Me.Close()
        End If
    End Sub


    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        TxtNumDocto.Clear()
        folio = ""
        Me.Close()
    End Sub
End Class
