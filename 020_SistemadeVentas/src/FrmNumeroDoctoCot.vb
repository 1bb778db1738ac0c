' Proposes the next document number for the document type in the shared codigodoc and returns the
' accepted number through the shared folio variable, which is left empty on cancel.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Public Class FrmNumeroDoctoCot
    Dim oConexión As New ClsConexión
    Dim pedidos As ClsPedido
    Dim parametros As ParametrosVen
    Dim parametroscot As ClsParamCot


    Private Sub FrmNumeroDocto_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pedidos = New ClsPedido(StrCon)
        parametroscot = New ClsParamCot(StrCon)
        Me.Text = Tag
        RibbonBar1.Text = Tag
        Me.TopMost = True
        TxtNumDocto.Clear()
        BuscaCorrelativo()
        Button2.Focus()
        If codigodoc = 2 Then
            parametroscot.Leer()
            ' For type 2, the number can be edited only when cambiacorrelativoped is non-zero.
            TxtNumDocto.ReadOnly = (parametroscot.cambiacorrelativoped = 0)
        End If
    End Sub

    Private Sub BuscaCorrelativo()
        pedidos.coddoc = codigodoc
        If pedidos.UltimoDocto Then
            ' For example, a last numdoc of 150 proposes "151"; when UltimoDocto is False, folio
            ' keeps its previous value.
            folio = (pedidos.numdoc + 1).ToString
        End If
        TxtNumDocto.Text = folio
        Button2.Focus()
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        If TxtNumDocto.Text <> "" Then
            folio = TxtNumDocto.Text
            pedidos = New ClsPedido(StrCon)
            pedidos.numdoc = folio
            pedidos.coddoc = codigodoc
            ' Leer returning True means the number is already used: the dialog alerts, proposes
            ' the next number again, clears folio and stays open.
            Dim Existe As Boolean = pedidos.Leer()
            If Existe Then
                Me.TopMost = False
                Alerta_Msgbox("Folio se encuentra en Uso", "Alerta")
                Me.TopMost = True
                Call BuscaCorrelativo()
                TxtNumDocto.Focus()
                folio = ""
            Else
                Me.Close()
            End If
        Else
            ' An empty box closes without touching folio, so it keeps what BuscaCorrelativo last
            ' set.
            Me.Close()
        End If

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        TxtNumDocto.Clear()
        folio = ""
        Me.Close()
    End Sub

End Class
