' Lets the user pick or confirm a voucher number for one voucher type and period, and hands it
' back through the shared retornoInteger. On load it reads the type and period from the form's Tag
' and proposes the number that UltimoDocto leaves in Comprobante.numero. Accepting checks that the
' text is a Long and that the number is not already used. Cancelling, or leaving the box empty,
' returns 0.
Option Explicit On

Public Class FrmNumeroComprobante
    Inherits DevComponents.DotNetBar.Office2007RibbonForm
    Dim oConexion As New ClsConexión
    Private Comprobante As ClsComprobante
    Private periodo As String
    Private parametrosVen As ParametrosVen
    Private parametrosCon As ClsParametrosCon
    Public isIngresoBoleta As Boolean

    Private Sub FrmNumeroDocto_Load(sender As Object, e As EventArgs) _
        Handles MyBase.Load
        RibbonBar1.Text = Me.Text
        Comprobante = New ClsComprobante(StrCon)
        parametrosCon = New ClsParametrosCon(StrCon)
        parametrosVen = New ParametrosVen(StrCon)
        TxtNumDocto.Clear()
        Button2.Select()
        Button2.Focus()
        parametrosVen.Leer()
        Dim aTag(2) As String
        ' Tag must be a String array holding the voucher type as integer text, then the period.
        aTag = CType(Me.Tag, String())
        Comprobante.tipo = CInt(aTag(0))
        periodo = aTag(1)

        BuscaCorrelativo()
        ' For boletas, or when automatic accounting is on, the proposed number is accepted without
        ' waiting for the user.
        If isIngresoBoleta Or parametrosVen.contabilizaAuto Then
            BtnAceptar_Click(sender, e)
        End If
    End Sub
    Private Sub BuscaCorrelativo()
        parametrosCon.Leer()
        Comprobante.numero = 0
        ' When UltimoDocto fails, the text box keeps its current value.
        If Comprobante.UltimoDocto(periodo) Then
            TxtNumDocto.Text = Comprobante.numero
        Else
            retornoInteger = 0
        End If
    End Sub
    Private Sub BtnAceptar_Click(sender As Object, e As EventArgs) _
        Handles BtnAceptar.Click
        ' Reset first so that every path ending without an unused folio returns 0.
        retornoInteger = 0
        If TxtNumDocto.Text <> "" Then
            Dim folio As Long
            If Not Long.TryParse(TxtNumDocto.Text, folio) Then
                ' TopMost is switched off around the alert so the message box is not hidden behind
                ' this form.
                Me.TopMost = False
                Alerta_Msgbox("Folio no válido", "Alerta")
                Me.TopMost = True
                TxtNumDocto.Focus()
                Exit Sub
            End If
            'Si existe el Comprobante
            Dim reg As Boolean
            reg = Comprobante.LeerComprobante(Comprobante.tipo, TxtNumDocto.Text, periodo)

            If reg Then
                Me.TopMost = False
                Alerta_Msgbox("Folio en Uso", "Alerta")
                Me.TopMost = True
                ' Propose a fresh number so the user can retry.
                BuscaCorrelativo()
                TxtNumDocto.Focus()
            Else
                ' For example, the text "1520" returns 1520.
                retornoInteger = CLng(TxtNumDocto.Text)
                Me.Close()
            End If


        Else
            Me.Close()
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        TxtNumDocto.Clear()
        retornoInteger = 0
        Me.Close()
    End Sub
End Class
