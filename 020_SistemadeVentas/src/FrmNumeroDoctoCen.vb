' Presents a dialog that proposes the next document number and checks the number the user accepts
' before handing it back through the shared folio variable. On load, BuscaCorrelativo reads the
' last stored document for the current grupodoc and codigodoc and shows that number plus one. The
' accept handler checks the entered number, applies the tolerance from ParametrosVen and confirms
' the document does not already exist. Button2 cancels by clearing folio.
Imports DevComponents.DotNetBar

Public Class FrmNumeroDoctoCen
    Dim oConexión As New ClsConexión
    Dim unEncabezado As ClsEncabezado
    Dim parametros As ParametrosVen
    Private Sub FrmNumeroDocto_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.TopMost = False


        oConexión.BDD_("ventas")
        unEncabezado = New ClsEncabezado(StrCon)
        parametros = New ParametrosVen(StrCon)
        parametros.Leer()
        Me.TxtNumDocto.Clear()
        BuscaCorrelativo()


        ' An empty Tag hides TextBoxX1; otherwise Tag's text is shown selected, and it is written
        ' back to Tag on accept.
        If Me.Tag = "" Then
            TextBoxX1.Visible = False
        Else
            TextBoxX1.Visible = True
            TextBoxX1.Text = Me.Tag
            TextBoxX1.SelectAll()

        End If
        Button2.Focus()
    End Sub
    Private Sub BuscaCorrelativo()
        unEncabezado = New ClsEncabezado(StrCon)
        unEncabezado.grudoc = grupodoc
        unEncabezado.coddoc = codigodoc
        ' When folio_suc is 1 the last number comes from UltimoDocto_suc, otherwise from
        ' UltimoDocto; TxtNumDocto.Tag keeps the proposal as the baseline for later checks.
        If parametros.folio_suc = 1 Then
            If unEncabezado.UltimoDocto_suc() = True Then
                TxtNumDocto.Text = unEncabezado.numinv + 1
                TxtNumDocto.Tag = TxtNumDocto.Text
            Else
                folio = ""
            End If
        Else
            If unEncabezado.UltimoDocto() = True Then
                TxtNumDocto.Text = unEncabezado.numinv + 1
                TxtNumDocto.Tag = TxtNumDocto.Text
            Else
                folio = ""
            End If
        End If
    End Sub
    Private Sub BtnAceptar_Click(sender As Object, e As EventArgs) Handles BtnAceptar.Click
        Dim numDocto As Integer
        ' Empty text skips validation and simply closes without setting folio.
        If TxtNumDocto.Text <> "" AndAlso Not Integer.TryParse(TxtNumDocto.Text, numDocto) Then
            Me.TopMost = False
            MessageBoxEx.Show("Folio " & TxtNumDocto.Text & " no es válido")
            TxtNumDocto.Text = TxtNumDocto.Tag
            Me.TopMost = True
            Button2.Focus()
            Exit Sub
        End If
        ' Only numbers above the proposal are limited; a tolerance of 0 means no limit. Example:
        ' proposal 120, tolerance 3, entry 125 gives a difference of 5, so it is rejected and
        ' reset to 120.
        If TxtNumDocto.Text <> "" AndAlso numDocto > CInt(TxtNumDocto.Tag) Then
            If parametros.tolerancia = 0 Then


            Else
                Dim direrencia = CInt(TxtNumDocto.Text) - CInt(TxtNumDocto.Tag)
                If direrencia > parametros.tolerancia Then
                    Me.TopMost = False
                    MessageBoxEx.Show("Folio " & TxtNumDocto.Text & " Supera la tolerancia Permitida: " & parametros.tolerancia)
                    TxtNumDocto.Text = TxtNumDocto.Tag
                    Me.TopMost = True
                    Button2.Focus()
                    Exit Sub
                End If
            End If
        End If
        If TxtNumDocto.Text <> "" Then
            folio = TxtNumDocto.Text
            unEncabezado.grudoc = grupodoc
            unEncabezado.numinv = folio
            unEncabezado.coddoc = codigodoc
            Me.Tag = TextBoxX1.Text.Trim

            ' Leer returning True means the number is taken, so a fresh proposal is loaded and
            ' folio is cleared, keeping the dialog open.
            If unEncabezado.Leer = True Then
                MsgBox("Documento YA Existe", MsgBoxStyle.Information, "Atención")
                BuscaCorrelativo()
                TxtNumDocto.Focus()
                folio = ""
            Else

                Me.Close()
            End If
        Else
            Me.Close()
        End If

        ' Runs on every path that reaches here, including the duplicate case.
        abrirdoc = Me.CheckBoxX1.Checked

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
        numerodoc = codigodoc
        grupodoc = grupodoc

        If numerodoc <> "" And FrmDocumentos.Cmb_TipoDocto.SelectedIndex >= 0 Then
            ayuDocumentos.ShowDialog()
        End If

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        TxtNumDocto.Clear()
        folio = ""
        Me.Close()
    End Sub
End Class
