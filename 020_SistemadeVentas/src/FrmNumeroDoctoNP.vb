''' <summary>
''' Proposes the next number for the document type in codigodoc and lets the user accept or change
''' it. The result is left in the shared folio and abrirdoc values. Accepting rejects a number that
''' ClsPedido.Leer finds already in use, then loads a fresh proposal.
''' </summary>
Public Class FrmNumeroDoctoNP
    Private oConexión As New ClsConexión
    Private pedidos As ClsPedido
    Private Sub FrmNumeroDocto_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Text = Me.Tag
        RibbonBar1.Text = Me.Text
        TxtNumDocto.Clear()
        BuscaCorrelativo()
        Button2.Focus()
    End Sub

    Private Sub BuscaCorrelativo()
        oConexión.BDD_("Cotizaciones")
        pedidos = New ClsPedido(StrCon)
        pedidos.coddoc = codigodoc
        ' folio becomes the last number plus one only when UltimoDocto succeeds (41 gives "42");
        ' otherwise folio keeps its earlier value.
        If pedidos.UltimoDocto Then
            folio = (CDbl(pedidos.numdoc) + 1).ToString
        End If
        TxtNumDocto.Text = folio
        Button2.Focus()
    End Sub

    Private Sub BtnAceptar_Click(sender As System.Object, e As System.EventArgs) Handles BtnAceptar.Click
        ' An empty box closes the form without changing folio or abrirdoc.
        If TxtNumDocto.Text <> "" Then
            folio = TxtNumDocto.Text
            pedidos = New ClsPedido(StrCon)
            pedidos.numdoc = folio
            pedidos.coddoc = codigodoc
            If pedidos.Leer Then
                Me.TopMost = False
                Alerta_Msgbox("Folio se encuentra en Uso", "Alerta")
                Me.TopMost = True
                BuscaCorrelativo()
                TxtNumDocto.Focus()
                ' folio is cleared even though the box shows the fresh proposal; only a later
                ' accept sets it again.
                folio = ""
            Else
                abrirdoc = CheckBoxX1.Checked
                Me.Close()
            End If
        Else
            Me.Close()
        End If
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs)
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        ' Cancelling clears folio and abrirdoc.
        abrirdoc = False
        TxtNumDocto.Clear()
        folio = ""
        Me.Close()
    End Sub
End Class
