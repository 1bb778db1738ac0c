' Proposes the next point-of-sale document number (folio) and checks the number or range the user
' enters before the form closes. On load it reads the sales parameters and asks the header object
' for the last stored number. It fills both the start and end boxes with that number plus one.
' Each box's Tag keeps the proposed value, which serves as the baseline for the tolerance check
' and for noticing a manual edit of the end number. Results leave through folio and folio2, and
' folio is cleared whenever the user cancels or a check fails.
Imports DevComponents.DotNetBar

Public Class FrmNumeroDoctoPuntoventa
    Dim oConexión As New ClsConexión
    Dim unEncabezado As ClsEncabezado
    Dim parametros As ParametrosVen
    Public sucursal As Integer
    Public caja As Integer
    ''' <summary>
    ''' Becomes True once the user leaves the end box with a value different from its Tag. While it
    ''' is True, typing in the start box no longer overwrites the end box.
    ''' </summary>
    Dim fincambio As Boolean = False


    ''' <summary>
    ''' sucursal and caja must be assigned before the form is shown, because BuscaCorrelativo reads
    ''' them here.
    ''' </summary>
    Private Sub FrmNumeroDocto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        KeyboardControl1.Keyboard = FrmIngresoBoleta.CreateDefaultKeyboard()
        Text = Tag
        RibbonBar1.Text = Tag
        unEncabezado = New ClsEncabezado(StrCon)
        parametros = New ParametrosVen(StrCon)
        parametros.Leer()
        TxtNumDocto.Clear()
        BuscaCorrelativo()

    End Sub

    ''' <summary>
    ''' Example: if the last stored number is 150, both boxes show 151 and both Tags hold 151. If no
    ''' previous document is found, the boxes stay empty and folio is cleared. Resetting fincambio
    ''' makes the end box follow the start box again.
    ''' </summary>
    Private Sub BuscaCorrelativo()
        TxtNumDocto.Text = ""
        TxtNumDoctoHasta.Text = ""
        unEncabezado.grudoc = grupodoc
        unEncabezado.coddoc = codigodoc
        unEncabezado.codloc = sucursal
        unEncabezado.caja = caja
        ' With folio_suc = 1 the lookup uses UltimoDocto_suc, after codloc and caja were set just
        ' above; any other value uses UltimoDocto.
        If parametros.folio_suc = 1 Then
            If unEncabezado.UltimoDocto_suc = True Then
                TxtNumDocto.Text = unEncabezado.numinv + 1
                TxtNumDocto.Tag = TxtNumDocto.Text
                TxtNumDoctoHasta.Text = TxtNumDocto.Text
            Else
                folio = ""
            End If
        Else
            If unEncabezado.UltimoDocto = True Then
                TxtNumDocto.Text = unEncabezado.numinv + 1
                TxtNumDocto.Tag = TxtNumDocto.Text

                TxtNumDoctoHasta.Text = TxtNumDocto.Text


            Else
                folio = ""
            End If
        End If

        fincambio = False
        TxtNumDoctoHasta.Tag = TxtNumDoctoHasta.Text
    End Sub

    Private Sub BtnAceptar_Click(sender As Object, e As EventArgs)
        ' Only forward jumps are limited. Example: Tag 151, tolerance 5, typed 157 gives dif 6 >
        ' 5, so the box is reset to 151. A tolerance of 0 disables the check.
        If parametros.tolerancia > 0 Then
            If CInt(TxtNumDocto.Text) > CInt(TxtNumDocto.Tag) Then
                Dim dif As Integer = CInt(TxtNumDocto.Text) - CInt(TxtNumDocto.Tag)
                If dif > parametros.tolerancia Then
                    Me.TopMost = False
                    MessageBoxEx.Show("Folio " & Me.TxtNumDocto.Text & " Supera la tolerancia Permitida: " & parametros.tolerancia)
                    Me.TxtNumDocto.Text = Me.TxtNumDocto.Tag
                    Me.TopMost = True
                    Exit Sub
                End If
            End If
        End If

        If TxtNumDocto.Text <> "" Then
            folio = TxtNumDocto.Text
            unEncabezado.grudoc = grupodoc
            unEncabezado.numinv = folio
            unEncabezado.coddoc = codigodoc
            ' Leer returning True means the number already exists, so the form proposes a fresh
            ' number instead of closing. TopMost is dropped so the alert can appear above the
            ' form.
            If unEncabezado.Leer = True Then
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
    ''' Keeps a single-document entry to one box by mirroring the start number into the end box and
    ''' its Tag.
    ''' </summary>
    Private Sub TxtNumDocto_TextChanged(sender As Object, e As EventArgs) Handles TxtNumDocto.TextChanged
        If fincambio = False Then
            TxtNumDoctoHasta.Text = TxtNumDocto.Text
            TxtNumDoctoHasta.Tag = TxtNumDoctoHasta.Text
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs)
        TxtNumDocto.Clear()
        folio = ""
        Me.Close()
    End Sub


    Private Sub BtnPagos_Click(sender As Object, e As EventArgs) Handles BtnPagos.Click
        ' Non-numeric text becomes 0 so the CInt conversions below do not fail.
        If IsNumeric(TxtNumDoctoHasta.Text) = False Then
            TxtNumDoctoHasta.Text = 0
        End If
        If IsNumeric(TxtNumDocto.Text) = False Then
            TxtNumDocto.Text = 0
        End If
        If parametros.tolerancia > 0 Then
            If CInt(TxtNumDocto.Text) > CInt(TxtNumDocto.Tag) Then
                Dim dif As Integer = CInt(TxtNumDocto.Text) - CInt(TxtNumDocto.Tag)
                If dif > parametros.tolerancia Then
                    Me.TopMost = False
                    MessageBoxEx.Show("Folio " & Me.TxtNumDocto.Text & " Supera la tolerancia Permitida: " & parametros.tolerancia)
                    Me.TxtNumDocto.Text = Me.TxtNumDocto.Tag
                    Me.TopMost = True
                    Exit Sub
                End If
            End If
        End If

        If TxtNumDocto.Text <> "" Then
            folio = TxtNumDocto.Text
            folio2 = TxtNumDoctoHasta.Text
            unEncabezado.grudoc = grupodoc
            unEncabezado.numinv = folio
            unEncabezado.coddoc = codigodoc
            ' Example: start 151 and end 149 is rejected and both boxes are re-proposed.
            If CInt(TxtNumDocto.Text) > CInt(TxtNumDoctoHasta.Text) Then
                Alerta_Msgbox("Numero de Documento Final Debe Ser Mayor a Inicial", "Alerta")
                folio = ""
                BuscaCorrelativo()
                TxtNumDocto.Focus()
                folio = ""
            Else
                ' The checks run in order: existing header, start number through Buscar_Boletas,
                ' then end number. Any hit resets the boxes and clears folio.
                If unEncabezado.Leer = True Then
                    Me.TopMost = False
                    Alerta_Msgbox("Folio en Uso", "Alerta")
                    Me.TopMost = True
                    BuscaCorrelativo()
                    TxtNumDocto.Focus()
                    folio = ""
                Else
                    If unEncabezado.Buscar_Boletas = True Then
                        Alerta_Msgbox("Folio Inicial en Uso", "Alerta")
                        Me.TopMost = True
                        BuscaCorrelativo()
                        TxtNumDocto.Focus()
                        folio = ""
                    Else
                        ' numinv is switched to the end number so the second Buscar_Boletas looks
                        ' up the end of the range.
                        unEncabezado.numinv = TxtNumDoctoHasta.Text.ToString
                        If unEncabezado.Buscar_Boletas = True Then
                            Alerta_Msgbox("Final en Uso", "Alerta")
                            Me.TopMost = True
                            BuscaCorrelativo()
                            TxtNumDocto.Focus()
                            folio = ""
                        Else
                            If folio <> "" Then
                                Me.Close()
                            End If

                        End If

                    End If


                End If
            End If

        Else
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Discards the user's entry and re-proposes the next number.
    ''' </summary>
    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles ButtonX1.Click
        folio = ""
        BuscaCorrelativo()
    End Sub

    Private Sub TxtNumDoctoHasta_Leave(sender As Object, e As EventArgs) Handles TxtNumDoctoHasta.Leave
        If IsNumeric(TxtNumDoctoHasta.Text) = False Then
            TxtNumDoctoHasta.Text = 0
        End If
        If IsNumeric(TxtNumDocto.Text) = False Then
            TxtNumDocto.Text = 0
        End If
        ' The end box's Tag only changes when it is copied from the start box, so a direct edit of
        ' the end box shows up here as a difference.
        If TxtNumDoctoHasta.Tag <> TxtNumDoctoHasta.Text Then
            fincambio = True
        End If


    End Sub

    ''' <summary>
    ''' Cancel: closes with folio empty so callers see that no number was chosen.
    ''' </summary>
    Private Sub ButtonX2_Click(sender As Object, e As EventArgs) Handles ButtonX2.Click
        folio = ""
        Me.Close()
    End Sub
End Class
