' Lets the user confirm or type the number (folio) for a new document, passing the result back
' through shared variables such as folio, abrirdoc, codigogru and codigodoc. On load it proposes
' the last stored number plus one and keeps that proposal in TxtNumDocto.Tag. Accept checks the
' typed number against that baseline and the configured tolerance, then rejects any number already
' in use. Cancel clears the shared values before closing.
Imports DevComponents.DotNetBar

Public Class FrmNumeroDoctoDespacho2
    Private oConexión As New ClsConexión
    Private pedidos As ClsPedido
    Private parametrosven As ParametrosVen
    Private unEncabezado As ClsEncabezado

    Private Sub FrmNumeroDocto_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        CheckBoxX1.Checked = True
        unEncabezado = New ClsEncabezado(strcon)
        parametrosven = New ParametrosVen(strcon)
        parametrosven.Leer()
        If IsNothing(Me.Tag) Then Me.Tag = ""
        RibbonBar1.Text = Me.Tag
        TopMost = True
        Me.TxtNumDocto.Clear()
        BuscaCorrelativo()
        ' Before the window is shown this Focus() does nothing: the number field, first in tab order, takes the keys and Enter accepts.
        Me.Button2.Focus() 'Focus en botón cancelar y no en aceptar
    End Sub

    Private Sub cargarDocumentos()

    End Sub

    Private Sub BuscaCorrelativo()
        unEncabezado.coddoc = codigodoc
        unEncabezado.grudoc = codigogru

        If codigosuc = "" Then
            If parametrosven.default_sucursal Then
                codigosuc = parametrosven.default_sucursal
            End If
        End If

        ' A folio_suc of 1 numbers documents per branch through UltimoDocto_suc; otherwise it uses
        ' UltimoDocto. If no previous document is found, folio is cleared and the text box stays
        ' empty.
        If parametrosven.folio_suc = 1 Then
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

    Private Sub BtnAceptar_Click(sender As System.Object, e As System.EventArgs) Handles BtnAceptar.Click
        ' This is stored before validation, so it is kept even when the number is rejected.
        abrirdoc = CheckBoxX1.Checked

        Dim numeroDocto As Integer
        ' The check applies only to numbers above the proposal. With Tag 100 and tolerance 5,
        ' typing 106 gives a difference of 6 and is reset to 100, while 105 passes to the in-use
        ' check.
        If parametrosven.tolerancia > 0 AndAlso TxtNumDocto.Text <> "" AndAlso Integer.TryParse(TxtNumDocto.Text, numeroDocto) Then

            If numeroDocto > CInt(TxtNumDocto.Tag) Then

                Dim diferencia = numeroDocto - CInt(TxtNumDocto.Tag)

                If diferencia > parametrosven.tolerancia Then
                    ' TopMost is switched off so the message box can appear above this form.
                    TopMost = False
                    MessageBoxEx.Show("Folio " & TxtNumDocto.Text & " Supera la tolerancia Permitida: " & parametrosven.tolerancia)
                    TxtNumDocto.Text = TxtNumDocto.Tag
                    TopMost = True
                    Button2.Focus()
                    Exit Sub
                End If

            End If

        End If


        If TxtNumDocto.Text <> "" Then

            folio = TxtNumDocto.Text
            unEncabezado.numinv = folio
            unEncabezado.grudoc = codigogru
            unEncabezado.coddoc = codigodoc
            ' If Leer is True, a header with this number, group and code already exists, so a
            ' fresh number is proposed and the form stays open.
            If unEncabezado.Leer Then
                TopMost = False
                Alerta_Msgbox("Folio en Uso", "Alerta")
                TopMost = True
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

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Me.TxtNumDocto.Clear()
        folio = ""
        codigogru = ""
        codigodoc = ""
        Me.Close()
    End Sub

    Private Sub Cmb_TipoDocto_SelectedIndexChanged(sender As System.Object, e As System.EventArgs)

    End Sub

End Class
