' Edits the extra attributes of one document line held in the shared adicional_detalle collection:
' alternate quantity, cost centre, analysis code, additional tax percent and amount, and a
' discount entered as either percent or amount. Load copies the stored values into the controls
' and keeps the last committed discount and quantity values in the controls' Tag. Validating
' handlers keep percent and amount consistent with the line total and the discount cap. Validated
' and FormClosing write values back and call actualiza_linea on the owner, so the form must be
' shown with a FrmDocumentos owner. Enter moves focus along a fixed field order and Escape closes.
Imports System.ComponentModel
Imports System.Data.SqlClient
Public Class FrmAdicional_LineaDetalle

    Dim row As String
    ''' <summary>
    ''' Discount percent and amount as read at load; the textboxes and their Tags carry the values
    ''' after that.
    ''' </summary>
    Dim porcdescuento As Decimal
    Dim descuento As Decimal
    Dim canalt As Decimal
    ''' <summary>
    ''' Line total, unit price times quantity, the base for converting between discount percent and
    ''' amount.
    ''' </summary>
    Dim pretot As Decimal
    Dim oConexión As New ClsConexión
    Dim unCentro As UniNeg
    Dim unImpAdi As ClsImpuestos
    Dim unanalisis As AnalisisVenta
    ''' <summary>
    ''' Upper limit for the discount percent, read from adicional_detalle at load.
    ''' </summary>
    Dim maximo_descuento As Double
    ''' <summary>
    ''' Applied only in Load, so it must be set before the form is shown.
    ''' </summary>
    Public sololectura As Boolean = False
    Public losParam As ParametrosVen


    Private Sub FrmAdicional_LineaDetalle_Load(sender As Object, e As EventArgs) Handles Me.Load
        losParam = New ParametrosVen(StrCon)
        unCentro = New UniNeg(StrCon)
        unImpAdi = New ClsImpuestos(StrCon)
        unanalisis = New AnalisisVenta(StrCon)
        Try
            unanalisis.Carga_Combo(CmbCodAna)
            unCentro.Carga_Combo(CmbCodUni)

            row = adicional_detalle("row")
            porcdescuento = adicional_detalle("porcdescuento")
            descuento = adicional_detalle("descuento")
            canalt = adicional_detalle("canalt")
            ' Rounded to three decimals; for example a unit price of 12.5 and a quantity of 4 give
            ' 50.000.
            pretot = Math.Round(CDbl(adicional_detalle("preuni")) * CDbl(adicional_detalle("cantidad")), 3)
            TxtPorAdicional.Text = adicional_detalle("porcadicional")
            TxtMonAdicional.Text = adicional_detalle("adicional")
            TxtPorc_desc.Text = porcdescuento
            TxtMont_desc.Text = descuento
            TxtCant_alt.Text = canalt
            ' The Tags hold the last committed values; the Validated and closing handlers compare
            ' the text against them to detect an edit.
            TxtPorc_desc.Tag = TxtPorc_desc.Text
            TxtMont_desc.Tag = TxtMont_desc.Text
            maximo_descuento = adicional_detalle("max_descuento")
            ' A stored analysis code of 0 means none, shown as no selection; FormClosing writes 0
            ' back in the same case.
            If CDbl(adicional_detalle("codana")) = 0 Then
                CmbCodAna.SelectedIndex = -1
            Else
                CmbCodAna.SelectedValue = adicional_detalle("codana")
            End If
            CmbCodUni.SelectedValue = adicional_detalle("codcen")

            TxtCant_alt.Tag = TxtCant_alt.Text
            CmbCodAna.Tag = CmbCodAna.SelectedValue
            unImpAdi.codigo = CInt(adicional_detalle("tip_impadi"))
            ' If the tax code cannot be read, a fixed label replaces the description.
            If unImpAdi.Leer Then
                DescImpAdi.Text = unImpAdi.descripcion
            Else
                DescImpAdi.Text = "Sin Impuesto Adicional"
            End If

            ' The comparison is evaluated first, so every editable control is enabled exactly when
            ' sololectura is False.
            CmbCodUni.Enabled = sololectura = False
            TxtCant_alt.Enabled = sololectura = False
            CmbCodAna.Enabled = sololectura = False
            TxtPorAdicional.Enabled = sololectura = False
            TxtPorc_desc.Enabled = sololectura = False
            TxtMont_desc.Enabled = sololectura = False
            TxtMonAdicional.Enabled = sololectura = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' A blank quantity becomes 0 before conversion, and the owner is refreshed with False, unlike
    ''' the discount path, which passes True.
    ''' </summary>
    Private Sub TxtCant_alt_Validated(sender As Object, e As EventArgs) Handles TxtCant_alt.Validated
        If TxtCant_alt.Text.Trim = "" Then TxtCant_alt.Value = 0
        adicional_detalle("canalt") = CDec(TxtCant_alt.Text)
        CType(Me.Owner, FrmDocumentos).actualiza_linea(False)
    End Sub
    Private Sub TxtPorc_desc_Validating(sender As Object, e As CancelEventArgs) Handles TxtPorc_desc.Validating
        Try
            ' A blank percent becomes 0 so the conversions below do not fail.
            If TxtPorc_desc.Text.Trim = "" Then TxtPorc_desc.Text = 0
            If CDec(TxtPorc_desc.Text) > maximo_descuento Then
                Alerta_Msgbox("Maximo descuento excedido", "Alerta")
                ' Over the cap, the previous value is restored, but no higher than the cap: with a
                ' cap of 20, a typed 25 and a Tag of 10 give 10; a Tag of 30 gives 20; no Tag
                ' gives 0.
                If IsNothing((TxtPorc_desc.Tag)) Then
                    TxtPorc_desc.Text = 0
                Else
                    If TxtPorc_desc.Tag > maximo_descuento Then
                        TxtPorc_desc.Text = maximo_descuento
                    Else
                        TxtPorc_desc.Text = TxtPorc_desc.Tag
                    End If
                End If
            End If

            Dim porc As Decimal = TxtPorc_desc.Text
            If TxtPorc_desc.Text = "" Then TxtPorc_desc.Text = 0
            ' The amount is derived from the percent and rounded to three decimals, then the
            ' percent is recomputed from that rounded amount; with pretot 30 and 10 percent the
            ' amount is 3.000 and the percent stays 10.
            TxtMont_desc.Text = Math.Round((pretot * (porc / 100)), 3)
            ' When pretot is 0 the percent is left as typed, avoiding a division by zero.
            If pretot <> 0 Then TxtPorc_desc.Text = (CDbl(TxtMont_desc.Text) / pretot) * 100
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TxtMont_desc_Validating(sender As Object, e As CancelEventArgs) Handles TxtMont_desc.Validating
        Try
            Dim monto As Double = CDbl(TxtMont_desc.Text)
            monto = Math.Round(monto, 3)
            ' An amount whose percent of pretot exceeds the cap restores both the amount and the
            ' percent from their Tags.
            If (CDbl(TxtMont_desc.Text) / pretot) * 100 > maximo_descuento Then
                Alerta_Msgbox("Maximo descuento excedido", "Alerta")
                TxtMont_desc.Text = TxtMont_desc.Tag
                TxtPorc_desc.Text = TxtPorc_desc.Tag
                Exit Try
            End If
            If pretot <> 0 Then TxtPorc_desc.Text = (CDbl(TxtMont_desc.Text) / pretot) * 100
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Shared by both discount boxes; once either is validated, the Tags and adicional_detalle take
    ''' the current values and the owner recomputes the line.
    ''' </summary>
    Private Sub TxtMont_desc_Validated(sender As Object, e As EventArgs) Handles TxtMont_desc.Validated, TxtPorc_desc.Validated
        If TxtMont_desc.Tag = TxtMont_desc.Text And TxtMont_desc.Tag = TxtMont_desc.Text Then
            Exit Sub
        End If
        TxtPorc_desc.Tag = TxtPorc_desc.Text
        TxtMont_desc.Tag = TxtMont_desc.Text
        adicional_detalle("porcdescuento") = CDec(TxtPorc_desc.Text)
        adicional_detalle("descuento") = CDec(TxtMont_desc.Text)
        ' Runs only when the text differs from the Tag, so leaving an unchanged box does not
        ' refresh the owner.
        CType(Me.Owner, FrmDocumentos).actualiza_linea(True)
    End Sub
    Private Sub TxtCant_alt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtCant_alt.KeyPress
        ' Escape closes the form, which still runs FormClosing and saves the current values.
        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
            e.Handled = True
        End If
        If e.KeyChar = ChrW(Keys.Enter) Then
            ' Enter moves to the cost centre combo, the next field in the entry order.
            CmbCodUni.Focus()
            e.Handled = True
        End If
    End Sub
    Private Sub TxtMont_desc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtMont_desc.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
            e.Handled = True
        End If
        If e.KeyChar = ChrW(Keys.Enter) Then
            ' Enter on the amount, the last field in the order, closes the form and so commits the
            ' line through FormClosing.
            Me.Close()
            e.Handled = True
        End If
    End Sub
    Private Sub TxtImp_Adi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtPorAdicional.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
            e.Handled = True
        End If
        If e.KeyChar = ChrW(Keys.Enter) Then
            ' Enter moves from the additional percent to the additional amount, then on to the
            ' discount percent.
            TxtMonAdicional.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TxtMon_Adi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtMonAdicional.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
            e.Handled = True
        End If
        If e.KeyChar = ChrW(Keys.Enter) Then
            TxtPorc_desc.Focus()
            e.Handled = True
        End If
    End Sub
    Private Sub TxtPorc_desc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtPorc_desc.KeyPress
        Dim tecla As Char = e.KeyChar
        ' A typed period is suppressed and a comma sent in its place, so this box only ever
        ' receives a comma as decimal mark.
        If e.KeyChar = "." Then
            e.Handled = True
            SendKeys.Send(",")
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
            e.Handled = True
        End If

        If e.KeyChar = ChrW(Keys.Enter) Then
            ' Enter moves from the discount percent to the discount amount.
            TxtMont_desc.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub FrmAdicional_LineaDetalle_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Focus starts on the alternate quantity, the first field in the Enter order.
        TxtCant_alt.Focus()
    End Sub
    Private Sub CargaAnalisis()
        'Combo Analisis

    End Sub
    Private Sub CargaCC()
        ' Combo Centro de Costos
        oConexión.BDD_("Contabilidad")

        Dim SQL_Sentence As String
        Dim conection As New SqlConnection(StrCon)

        conection.Open()
        SQL_Sentence = "SELECT [codcen],[nomcen] FROM [CentroCosto] ORDER BY codcen"
        Try
            Dim adapter As New SqlDataAdapter(SQL_Sentence, conection)
            Dim table As New DataTable("CentroCosto")

            adapter.Fill(table)

            With CmbCodUni
                .DataSource = table
                .DisplayMember = "nomcen"
                .ValueMember = "codcen"
            End With

            conection.Close()
            conection.Dispose()

        Catch ex As Exception
            Log(dirdellog, String.Format("ERROR – ‘{0}’", "al cargar combo" & ex.Message), Me.Name & " " & ex.StackTrace.ToString, True,
                MessageBoxIcon.Warning, "Alerta", False)
        End Try
    End Sub

    Private Sub FrmAdicional_LineaDetalle_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If TxtMont_desc.Tag <> TxtMont_desc.Text And TxtMont_desc.Tag <> TxtMont_desc.Text Then
            ' Stores the percent recomputed from the amount, or 0 when pretot is 0, then resyncs
            ' the percent box and both Tags.
            adicional_detalle("porcdescuento") = If(pretot = 0, 0D, CDec((CDbl(TxtMont_desc.Text) / pretot) * 100))
            adicional_detalle("descuento") = CDec(TxtMont_desc.Text)
            TxtPorc_desc.Text = adicional_detalle("porcdescuento")
            TxtPorc_desc.Tag = TxtPorc_desc.Text
            TxtMont_desc.Tag = TxtMont_desc.Text
        End If
        ' Every field is written back on close, however the form is closed, with blanks stored as
        ' 0.
        If TxtCant_alt.Text.Trim = "" Then TxtCant_alt.Value = 0
        adicional_detalle("canalt") = CDec(TxtCant_alt.Text)
        adicional_detalle("porcadicional") = If(TxtPorAdicional.Text.Trim = "", 0D, CDec(TxtPorAdicional.Text))
        adicional_detalle("adicional") = If(TxtMonAdicional.Text.Trim = "", 0D, CDec(TxtMonAdicional.Text))
        ' No selected cost centre is stored as 0.
        adicional_detalle("codcen") = IIf(IsNothing(CmbCodUni.SelectedValue), 0, CmbCodUni.SelectedValue)
        ' No analysis selection is stored as 0, matching the load rule that treats 0 as empty.
        If IsNothing(CmbCodAna.SelectedValue) Or CmbCodAna.SelectedIndex = -1 Then
            adicional_detalle("codana") = 0
        Else
            adicional_detalle("codana") = CmbCodAna.SelectedValue
        End If

        ' The owner always recomputes the line once the form closes.
        CType(Me.Owner, FrmDocumentos).actualiza_linea(True)
    End Sub
    Private Sub TxtCodcen_KeyPress(sender As Object, e As KeyPressEventArgs)

        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
            e.Handled = True
        End If
        If e.KeyChar = ChrW(Keys.Enter) Then
            CmbCodAna.Focus()
            e.Handled = True
        End If

    End Sub

    Private Sub CmbCodAna_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
            e.Handled = True
        End If
        If e.KeyChar = ChrW(Keys.Enter) Then
            TxtPorAdicional.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub CmbCodUni_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ChrW(Keys.Enter) Then
            CmbCodAna.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub CmbCodUni_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles CmbCodUni.PreviewKeyDown
        ' Enter on the cost centre moves to the analysis combo; PreviewKeyDown sees the key before
        ' the combo handles it.
        If e.KeyCode = Keys.Enter Then
            CmbCodAna.Focus()
        End If
    End Sub

    Private Sub CmbCodAna_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles CmbCodAna.PreviewKeyDown
        ' Enter on the analysis combo skips the additional tax fields and goes to the discount
        ' percent.
        If e.KeyCode = Keys.Enter Then
            TxtPorc_desc.Focus()
        End If
    End Sub

    Private Sub DescImpAdi_Click(sender As Object, e As EventArgs) Handles DescImpAdi.Click

    End Sub
End Class
