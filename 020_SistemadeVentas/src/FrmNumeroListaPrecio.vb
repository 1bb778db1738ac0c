''' <summary>
''' Dialog that asks for a price-list code and checks through ClsListaPrecio that no list already
''' uses it. An accepted code is passed back in the shared folio variable before the form closes.
''' Cancelling closes the form with folio empty. A code already in use is reset to 0, so the user
''' has to enter another.
''' </summary>
Public Class FrmNumeroListaPrecio
    Dim oConexión As New ClsConexión
    Dim unEncabezado As ClsEncabezado
    Dim parametros As ParametrosVen
    Dim ListaPrecio As ClsListaPrecio

    Private Sub FrmNumeroDocto_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ListaPrecio = New ClsListaPrecio(StrCon)
    End Sub

    Private Sub BuscaCorrelativo()
        unEncabezado = New ClsEncabezado(StrCon)
        unEncabezado.grudoc = grupodoc
        unEncabezado.coddoc = codigodoc
        ' When folio_suc is 1, the last number is looked up per branch; otherwise one sequence is
        ' used. Either way the proposed code is that number plus one (for example, 41 gives 42),
        ' and it is also stored in Tag.
        If parametros.folio_suc = 1 Then
            If unEncabezado.UltimoDocto_suc() Then
                Me.Txt_Codigo.Text = unEncabezado.numinv + 1
                Me.Txt_Codigo.Tag = Me.Txt_Codigo.Text
            Else
                folio = ""
            End If
        Else
            If (unEncabezado.UltimoDocto()) Then
                Me.Txt_Codigo.Text = unEncabezado.numinv + 1
                Me.Txt_Codigo.Tag = Me.Txt_Codigo.Text
            Else
                folio = ""
            End If
        End If


    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        ' Both "0" and an empty box count as no entry, so the click does nothing.
        If Me.Txt_Codigo.Text <> "0" And Me.Txt_Codigo.Text <> "" Then
            ListaPrecio.codigo = Me.Txt_Codigo.Text
            If ListaPrecio.Leer_Encabezado_Rango Then
                ' TopMost is turned off while the alert shows so the message box is not hidden
                ' behind this form, then turned back on.
                Me.TopMost = False
                Alerta_Msgbox("Codigo se encuentra en Uso", "Alerta")
                Me.TopMost = True
                Me.Txt_Codigo.Text = 0
                Me.Txt_Codigo.Select()
            Else
                folio = Me.Txt_Codigo.Text
                Me.Close()
            End If


        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        numerodoc = codigodoc
        grupodoc = grupodoc
        If numerodoc <> "" And FrmDocumentos.Cmb_TipoDocto.SelectedIndex >= 0 Then
            ayuDocumentos.ShowDialog()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Txt_Codigo.Clear()
        ' An empty folio is what the form leaves as its result when it is closed this way.
        folio = ""
        Me.Close()
    End Sub


End Class
