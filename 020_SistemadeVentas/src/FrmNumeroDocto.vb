' Dialog that suggests and validates the next document number for the document group and code held
' in the shared grupodoc and codigodoc, and hands the result back through the shared folio.
' Loading the form or calling Autofolio runs Inicio. Inicio reads the sales parameters and calls
' BuscaCorrelativo. BuscaCorrelativo shows the last stored number plus one and keeps that
' suggestion in the text box Tag. Accepting checks the typed number against a tolerance and
' against existing headers, while cancelling empties folio.
Imports DevComponents.DotNetBar
Imports System.Data.SqlClient

Public Class FrmNumeroDocto
    Private oConexión As New ClsConexión
    Private unEncabezado As ClsEncabezado
    Private parametros As ParametrosVen

    Private Sub FrmNumeroDocto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Inicio()
    End Sub

    Public Sub Autofolio()
        Inicio()

    End Sub

    Private Sub Inicio()
        Me.Text = Me.Tag
        RibbonBar1.Text = Me.Tag
        ' The form stays on top so the prompt remains visible; the accept handler turns this off
        ' around its message boxes so they are not hidden behind the form.
        Me.TopMost = True
        oConexión.BDD_("ventas")
        unEncabezado = New ClsEncabezado(StrCon)
        parametros = New ParametrosVen(StrCon)
        parametros.Leer()
        TxtNumDocto.Clear()
        BuscaCorrelativo()
        Button2.Focus()
    End Sub

    Public Sub BuscaCorrelativo()
        unEncabezado = New ClsEncabezado(StrCon)
        unEncabezado.grudoc = grupodoc
        unEncabezado.coddoc = codigodoc
        ' When folio_suc is 1, the per-branch lookup UltimoDocto_suc is used instead of
        ' UltimoDocto. In both cases Tag stores the suggestion as the baseline for the tolerance
        ' check.
        If parametros.folio_suc = 1 Then
            If unEncabezado.UltimoDocto_suc Then
                TxtNumDocto.Text = unEncabezado.numinv + 1
                TxtNumDocto.Tag = TxtNumDocto.Text
            Else
                folio = ""
            End If
        Else
            If unEncabezado.UltimoDocto Then
                TxtNumDocto.Text = unEncabezado.numinv + 1
                TxtNumDocto.Tag = TxtNumDocto.Text
            Else
                folio = ""
            End If
        End If
    End Sub

    Private Sub BtnAceptar_Click(sender As Object, e As EventArgs) Handles BtnAceptar.Click
        ' Example: with 100 in Tag, a tolerance of 5 and 107 typed, the difference 7 exceeds 5, so
        ' the entry is reset to 100. Lower numbers, and any number when the tolerance is 0, skip
        ' this check.
        If parametros.tolerancia > 0 AndAlso IsNumeric(TxtNumDocto.Text) Then
            If CInt(TxtNumDocto.Text) > CInt(TxtNumDocto.Tag) Then
                Dim num As Integer = CInt(TxtNumDocto.Text) - CInt(TxtNumDocto.Tag)
                If num > parametros.tolerancia Then
                    Me.TopMost = False

                    MessageBoxEx.Show("Folio " + TxtNumDocto.Text + " Supera la tolerancia Permitida: " + parametros.tolerancia)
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

            ' Leer returns True when a header with this group, code and number already exists. In
            ' that case folio is cleared and a new suggestion is loaded; otherwise the form closes
            ' with folio set for the caller.
            If unEncabezado.Leer Then
                Me.TopMost = False

                Alerta_Msgbox("Folio en Uso", "Alerta")
                Me.TopMost = True

                BuscaCorrelativo()
                TxtNumDocto.Focus()
                folio = ""
            Else
                Me.Close()
            End If
        Else
            Me.Close()
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
        numerodoc = codigodoc
        grupodoc = grupodoc
        If numerodoc <> "" And FrmDocumentos.Cmb_TipoDocto.SelectedIndex >= 0 Then
            ayuDocumentos.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Cancel path: folio is emptied so the caller can tell no number was chosen.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        TxtNumDocto.Clear()
        folio = ""
        Me.Close()
    End Sub

End Class
