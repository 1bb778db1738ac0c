' A dialog where the user picks a document type and confirms a document number (folio). On load it
' reads the sales parameters, fills two combos from the same VenDocumentos rows (type and group),
' and preselects the default type. Each type selection moves the group combo to the same row and
' proposes the next folio through BuscaCorrelativo. Accepting checks the tolerance and whether the
' folio is already used, then hands the result back through the shared variables folio, codigodoc,
' codigogru and abrirdoc.
Partial Public Class FrmNumeroDoctoDespacho
    Dim oConexión As New ClsConexión
    Dim pedidos As ClsPedido
    Dim parametrosven As ParametrosVen
    Dim unEncabezado As ClsEncabezado
    Private Sub FrmNumeroDocto_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        unEncabezado = New ClsEncabezado(StrCon)
        parametrosven = New ParametrosVen(StrCon)
        parametrosven.Leer()

        cargarDocumentos()

        ' Tag is later read with ToString in the selection handler, so Nothing is replaced by an
        ' empty string.
        If IsNothing(Tag) Then Tag = ""

        RibbonBar1.Text = CStr(Tag)

        TopMost = True

        TxtNumDocto.Clear()
        Button2.Focus()

        If documento_exento Then
            If Cmb_TipoDocto.Items.Count > 0 Then
                Cmb_TipoDocto.SelectedIndex = 0
            End If
        Else
            ' Tag = 1 makes SelectedIndexChanged exit early, so stepping through every item here
            ' does not run a folio lookup for each one.
            Cmb_TipoDocto.Tag = 1
            '--------------------------------*-*------------------------------------------
            Dim cont As Int32 = 0
            Dim matricula As Int32 = 0
            For cont = 0 To Cmb_TipoDocto.Items.Count - 1
                Cmb_TipoDocto.SelectedIndex = cont
                ' Compares the row's coddoc with the default document code; if nothing matches,
                ' matricula stays 0 and the first item is chosen.
                If Cmb_TipoDocto.SelectedValue.ToString.Trim = parametrosven.default_docto.Trim Then
                    matricula = cont
                    Exit For
                End If
            Next
            '---------------------------------------------------------------------------
            Cmb_TipoDocto.SelectedIndex = -1
            If Cmb_TipoDocto.Items.Count > 0 Then
                ' The index was reset to -1 while the handler was still muted, so this selection
                ' always raises SelectedIndexChanged, now enabled, and proposes a folio even when
                ' matricula equals the index the loop stopped on.
                Cmb_TipoDocto.Tag = 0
                Cmb_TipoDocto.SelectedIndex = matricula
            Else

            End If
        End If
    End Sub
    Private Sub cargarDocumentos()
        oConexión.BDD_("ventas")
        Dim conexión As New SqlClient.SqlConnection(StrCon)
        Dim Sql As String
        conexión.Open()
        Sql = "SELECT * FROM VenDocumentos WHERE "

        ' Only rows whose codsii is in 30–39 or in the listed set are offered.
        Sql = Sql & " (codsii BETWEEN 30 AND 39 OR codsii IN (50,52,101,102,110))"

        Try
            Dim adap As New SqlClient.SqlDataAdapter(Sql, conexión)
            Dim dt As New DataTable("nomdoc")
            adap.Fill(dt)
            With Cmb_TipoDocto
                .DataSource = dt
                .DisplayMember = "nomdoc"
                .ValueMember = "coddoc"
            End With
            Cmb_TipoDocto.SelectedIndex = -1
            '
            With Cmb_TipoDoctoGrupo
                .DataSource = dt
                .DisplayMember = "grudoc"
                .ValueMember = "grudoc"
            End With
            Cmb_TipoDoctoGrupo.SelectedIndex = -1
            conexión.Close()
            conexión.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub BuscaCorrelativo()
        unEncabezado.coddoc = CStr(Cmb_TipoDocto.SelectedValue)
        unEncabezado.grudoc = CStr(Cmb_TipoDoctoGrupo.SelectedValue)
        codigodoc = CStr(Cmb_TipoDocto.SelectedValue)

        ' A default branch code is used only when none is already set.
        If codigosuc = "" Then
            If parametrosven.default_sucursal Then
                codigosuc = parametrosven.default_sucursal
            End If
        End If

        ' folio_suc = 1 chooses the UltimoDocto_suc lookup instead of UltimoDocto. The proposal is
        ' the last numinv plus one, so last 1500 gives 1501. Tag keeps that base for the tolerance
        ' check. A failed lookup leaves Tag empty, which turns the tolerance check off.
        If CDbl(parametrosven.folio_suc) = 1 Then
            If unEncabezado.UltimoDocto_suc() Then
                TxtNumDocto.Text = unEncabezado.numinv + 1
                TxtNumDocto.Tag = TxtNumDocto.Text
            Else
                folio = ""
                TxtNumDocto.Clear()
                TxtNumDocto.Tag = ""
            End If
        Else
            If unEncabezado.UltimoDocto() Then
                TxtNumDocto.Text = unEncabezado.numinv + 1
                TxtNumDocto.Tag = TxtNumDocto.Text
            Else
                folio = ""
                TxtNumDocto.Clear()
                TxtNumDocto.Tag = ""
            End If
        End If

    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        '-----------------------------------------------------------------Tolerancia---------------------------------------------------------------------------
        Dim numDocto As Int32
        Dim numBase As Int32
        ' Only numbers above the proposed one are limited. With base 1501 and tolerance 5,
        ' entering 1510 gives a difference of 9, so it is rejected and the text goes back to 1501.
        If parametrosven.tolerancia > 0 AndAlso Integer.TryParse(TxtNumDocto.Text, numDocto) AndAlso Integer.TryParse(CStr(TxtNumDocto.Tag), numBase) Then
            If CInt(TxtNumDocto.Text) > CInt(TxtNumDocto.Tag) Then
                Dim tolerancia As Int32 = CInt(TxtNumDocto.Text) - CInt(TxtNumDocto.Tag)
                If tolerancia > parametrosven.tolerancia Then
                    abrirdoc = False
                    ' TopMost is switched off while the message shows so the message box is not
                    ' hidden behind this form.
                    TopMost = False
                    DevComponents.DotNetBar.MessageBoxEx.Show("Folio " & TxtNumDocto.Text & " Supera la tolerancia Permitida: " & parametrosven.tolerancia)
                    TxtNumDocto.Text = CStr(TxtNumDocto.Tag)
                    TopMost = True
                    Me.Button2.Focus()
                    Exit Sub
                End If
            End If
        End If
        '-------------------------------------------------------------Fin-Tolerancia---------------------------------------------------------------------------
        If TxtNumDocto.Text <> "" Then
            folio = TxtNumDocto.Text
            unEncabezado.numinv = folio
            '
            unEncabezado.grudoc = Cmb_TipoDoctoGrupo.SelectedValue
            unEncabezado.coddoc = Cmb_TipoDocto.SelectedValue
            codigogru = Cmb_TipoDoctoGrupo.SelectedValue
            codigodoc = Cmb_TipoDocto.SelectedValue
            grupodoc = codigogru
            codigodoc_con = codigodoc
            ' Leer returning True means this group, type and number already exist. A new number is
            ' proposed and the dialog stays open.
            If unEncabezado.Leer Then
                TopMost = False
                Alerta_Msgbox("Folio en Uso", "Alerta")
                TopMost = True
                BuscaCorrelativo()
                TxtNumDocto.Focus()
                folio = ""
                abrirdoc = False
            Else
                ' The caller opens the document only if the checkbox was ticked.
                abrirdoc = CheckBoxX1.Checked
                Me.Close()
            End If
        Else
            ' An empty number closes the dialog without changing the shared values.
            Me.Close()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Cancelling clears folio and the codes so the caller sees no selection.
        TxtNumDocto.Clear()
        folio = ""
        codigogru = ""
        codigodoc = ""

        Me.Close()
    End Sub

    Private Sub Cmb_TipoDocto_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_TipoDocto.SelectedIndexChanged

        If Cmb_TipoDocto.Tag = 1 Then
            Exit Sub
        End If
        ' ValueMember is still empty while DataSource is being assigned, and that assignment
        ' already raises this event.
        If Cmb_TipoDocto.ValueMember = "" Then
            Exit Sub
        End If
        '------------------------------------------------------------------------
        If Cmb_TipoDocto.SelectedIndex >= 0 Then
            ' Keeps the group combo on the same row as the selected type.
            Cmb_TipoDoctoGrupo.SelectedIndex = Cmb_TipoDocto.SelectedIndex
            Me.RibbonBar1.Text = Tag.ToString.ToUpperInvariant & " => " & Cmb_TipoDocto.Text.ToString.ToUpperInvariant
            Me.Text = Tag.ToString.ToUpperInvariant & " => " & Cmb_TipoDocto.Text.ToString.ToUpperInvariant
            BuscaCorrelativo()
        End If
    End Sub

End Class
