' Edits the extra data of one sales-document line: alternate quantity, business unit, analysis
' code, additional tax and a discount shown both as a percentage and as an amount. Load copies
' values from the shared adicional_detalle dictionary into the controls and keeps the starting
' discount values in each control's Tag. The Validating handlers keep percentage and amount
' consistent through the line total pretot and hold the percentage to maximo_descuento. Validated
' and FormClosing write the values back into adicional_detalle and call actualiza_linea(True) on
' the owner form that opened this one. sololectura must be set before the form loads.
Imports System.ComponentModel

Public Class FrmAdicional_LineaDetalleCot

    Private row As String
    Private porcdescuento As String
    Private descuento As String
    Private canalt As String
    ''' <summary>
    ''' Line total (price times quantity, rounded to 3 decimals), kept as text and converted
    ''' implicitly wherever it is used in arithmetic; both discount conversions go through it.
    ''' </summary>
    Private pretot As String
    Private oConexión As New ClsConexión
    Private unCentro As UniNeg
    Private unImpAdi As ClsImpuestos
    Private unanalisis As AnalisisVenta
    ''' <summary>
    ''' Upper limit for the discount percentage, read from max_descuento; the amount handler checks
    ''' the percentage implied by the amount against it as well.
    ''' </summary>
    Private maximo_descuento As Double
    ''' <summary>
    ''' Shared and untyped; Load disables the editable inputs when it is True.
    ''' </summary>
    Friend Shared sololectura

    Private Sub FrmAdicional_LineaDetalle_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            unCentro = New UniNeg(strCon)
            unImpAdi = New ClsImpuestos(strCon)
            unanalisis = New AnalisisVenta(strCon)
            unImpAdi = New ClsImpuestos(strCon)
            unanalisis.Carga_Combo(CmbCodAna)
            unCentro.Carga_Combo(CmbCodUni)

            row = adicional_detalle.Item("row")
            porcdescuento = adicional_detalle.Item("porcdescuento")
            descuento = adicional_detalle.Item("descuento")
            canalt = adicional_detalle.Item("canalt")
            ' Example: precio 1500 and cantidad 2 give a pretot of 3000.
            pretot = Math.Round(adicional_detalle.Item("precio") * adicional_detalle.Item("cantidad"), 3)
            TxtImp_Adi.Text = adicional_detalle.Item("porcadicional")
            TxtMon_Adi.Text = adicional_detalle.Item("adicional")
            TxtPorc_desc.Text = porcdescuento
            TxtMont_desc.Text = descuento
            TxtCant_alt.Text = canalt

            ' Tags hold the last accepted discount values; the handlers restore from them on bad
            ' or excessive input, and Validated and FormClosing compare text with tag to detect a
            ' change.
            TxtPorc_desc.Tag = TxtPorc_desc.Text
            TxtMont_desc.Tag = TxtMont_desc.Text

            maximo_descuento = CDbl(adicional_detalle.Item("max_descuento"))

            ' A codana of 0 means no analysis code, so the selection is cleared and FormClosing
            ' writes 0 back.
            If CDbl(adicional_detalle.Item("codana")) = 0 Then
                CmbCodAna.SelectedIndex = -1
            Else
                CmbCodAna.SelectedValue = adicional_detalle.Item("codana")
            End If
            CmbCodUni.SelectedValue = adicional_detalle.Item("codcen")
            TxtCant_alt.Tag = TxtCant_alt.Text
            CmbCodAna.Tag = CmbCodAna.SelectedValue
            ' tip_impadi selects the additional tax; if Leer finds no record, a fixed label is
            ' shown instead.
            unImpAdi.codigo = CInt(adicional_detalle.Item("tip_impadi"))

            If unImpAdi.Leer Then
                DescImpAdi.Text = unImpAdi.descripcion
            Else
                DescImpAdi.Text = "Sin Impuesto Adicional"

            End If
            ' Every discount, quantity, unit, analysis and tax-percentage input depends on
            ' sololectura.
            CmbCodUni.Enabled = Not sololectura
            TxtCant_alt.Enabled = Not sololectura
            CmbCodAna.Enabled = Not sololectura
            TxtImp_Adi.Enabled = Not sololectura
            TxtPorc_desc.Enabled = Not sololectura
            TxtMont_desc.Enabled = Not sololectura
            TxtCant_alt.Enabled = Not sololectura


            ' The additional amount field stays editable even in read-only mode.
            TxtMon_Adi.Enabled = True
            TxtMon_Adi.IsInputReadOnly = False
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub TxtCant_alt_Validated(sender As Object, e As EventArgs) Handles TxtCant_alt.Validated
    End Sub

    ''' <summary>
    ''' Turns the percentage into an amount and then back. Example: pretot 1000, 3.33 % and moneda 1
    ''' give 33.3, rounded to 33; the percentage then becomes 3.3 so that both fields agree.
    ''' </summary>
    Private Sub TxtPorc_desc_Validating(sender As Object, e As CancelEventArgs) Handles TxtPorc_desc.Validating
        Try
            Dim pordesc As Decimal

            ' If the limit is exceeded, the previous value is restored, or the maximum is used if
            ' the previous value was itself above it.
            If Convert.ToDouble(Convert.ToDecimal(TxtPorc_desc.Text)) > maximo_descuento Then
                Alerta_Msgbox("Maximo descuento excedido", "Alerta")
                If IsNothing(TxtPorc_desc.Tag) Then
                    TxtPorc_desc.Text = 0
                Else
                    If TxtPorc_desc.Tag > maximo_descuento Then
                        TxtPorc_desc.Text = maximo_descuento
                    Else
                        TxtPorc_desc.Text = TxtPorc_desc.Tag
                    End If
                End If


            End If

            pordesc = TxtPorc_desc.Text

            If TxtPorc_desc.Text = "" Then
                TxtPorc_desc.Text = 0
            End If
            ' For moneda 1 the amount is rounded to whole units; for other currencies it is
            ' rounded to 2 decimals.
            If adicional_detalle.Item("moneda") = 1 Then
                TxtMont_desc.Text = Math.Round((pretot * (pordesc / 100)), 0)
            Else
                TxtMont_desc.Text = Math.Round((pretot * (pordesc / 100)), 2)
            End If

            ' The percentage is recomputed from the rounded amount. This is skipped when the line
            ' total is zero.
            If CDbl(pretot) <> 0 Then
                TxtPorc_desc.Text = (CDbl(TxtMont_desc.Text) / pretot) * 100
            End If

        Catch ex As Exception
            TxtPorc_desc.Text = TxtPorc_desc.Tag
            TxtMont_desc.Text = TxtMont_desc.Tag
        End Try
    End Sub

    ''' <summary>
    ''' Checks the percentage implied by a typed amount. Example: with pretot 3000 and a maximum of
    ''' 15, an amount of 600 means 20 %, so the amount reverts to its Tag. The percentage is then
    ''' recomputed from whatever amount remains.
    ''' </summary>
    Private Sub TxtMont_desc_Validating(sender As Object, e As CancelEventArgs) Handles TxtMont_desc.Validating
        Try

            Dim montdesc, mondesc As Double
            mondesc = Convert.ToDouble(TxtMont_desc.Text)
            mondesc = Math.Round(montdesc, 3)
            If (CDbl(TxtMont_desc.Text) / pretot) * 100 > maximo_descuento Then
                Alerta_Msgbox("Maximo descuento excedido", "Alerta")
                TxtMont_desc.Text = TxtMont_desc.Tag
            End If
            If CDbl(pretot) <> 0 Then
                TxtPorc_desc.Text = (CDbl(TxtMont_desc.Text) / pretot) * 100
            End If

        Catch ex As Exception
            TxtMont_desc.Text = TxtMont_desc.Tag
            TxtPorc_desc.Text = TxtPorc_desc.Tag
        End Try
    End Sub

    ''' <summary>
    ''' Handles Validated for both discount fields. When the amount text still equals its Tag, it
    ''' returns without saving; otherwise the texts become the new tags, both are stored as Decimal
    ''' and the owner recalculates the line.
    ''' </summary>
    Private Sub TxtMont_desc_Validated(sender As Object, e As EventArgs) Handles TxtMont_desc.Validated, TxtPorc_desc.Validated
        If TxtMont_desc.Tag = TxtMont_desc.Text And TxtMont_desc.Tag = TxtMont_desc.Text Then
            Return
        End If
        TxtPorc_desc.Tag = TxtPorc_desc.Text
        TxtMont_desc.Tag = TxtMont_desc.Text
        adicional_detalle.Item("porcdescuento") = Convert.ToDecimal(TxtPorc_desc.Text)
        adicional_detalle.Item("descuento") = Convert.ToDecimal(TxtMont_desc.Text)

        ' The owner is picked by comparing its Name with the default instances of the three known
        ' forms; any other owner gets no refresh. Owner is used without a check, so the form must
        ' be shown with an owner.
        If Owner.Name = FrmIngresoContrato.Name Then
            CType(Owner, FrmIngresoContrato).actualiza_linea(True)
        ElseIf Owner.Name = FrmNotaPedido.Name Then
            CType(Owner, FrmNotaPedido).actualiza_linea(True)
        ElseIf Owner.Name = FrmCotizacion.Name Then
            CType(Owner, FrmCotizacion).actualiza_linea(True)
        Else

        End If


    End Sub

    ''' <summary>
    ''' Escape closes the form, which still runs FormClosing and saves the values; Enter moves on to
    ''' the business-unit combo.
    ''' </summary>
    Private Sub TxtCant_alt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtCant_alt.KeyPress
        If e.KeyChar = ChrW(27) Then
            Me.Close()
            e.Handled = True
        End If
        If e.KeyChar = ChrW(13) Then
            CmbCodUni.Focus()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter here also closes the form, making the amount the last stop of the Enter chain.
    ''' </summary>
    Private Sub TxtMont_desc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtMont_desc.KeyPress
        If e.KeyChar = ChrW(27) Then
            Me.Close()
            e.Handled = True
        End If
        If e.KeyChar = ChrW(13) Then
            Me.Close()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter moves from the tax percentage to the additional amount.
    ''' </summary>
    Private Sub TxtImp_Adi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtImp_Adi.KeyPress
        If e.KeyChar = ChrW(27) Then
            Me.Close()
            e.Handled = True
        End If
        If e.KeyChar = ChrW(13) Then
            TxtMon_Adi.Focus()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter moves from the additional amount to the discount percentage.
    ''' </summary>
    Private Sub TxtMon_Adi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtMon_Adi.KeyPress
        If e.KeyChar = ChrW(27) Then
            Me.Close()
            e.Handled = True
        End If


        If e.KeyChar = ChrW(13) Then
            TxtPorc_desc.Focus()

            e.Handled = True
        End If
    End Sub

    Private Sub TxtPorc_desc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtPorc_desc.KeyPress

        Dim Letra As Char
        Letra = e.KeyChar

        ' A typed period is swallowed and a comma is sent in its place, so the field receives a
        ' comma as its decimal separator.
        If e.KeyChar = "."c Then
            e.Handled = True
            SendKeys.Send(",")
        End If

        If e.KeyChar = ChrW(27) Then
            Me.Close()
            e.Handled = True
        End If

        'Enter
        If e.KeyChar = ChrW(13) Then
            TxtMont_desc.Focus()
            e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' Focus starts on the alternate quantity, the first field of the Enter chain.
    ''' </summary>
    Private Sub FrmAdicional_LineaDetalle_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        TxtCant_alt.Focus()

    End Sub

    ''' <summary>
    ''' Fills the analysis combo straight from the Analisis table, showing "code - name" sorted by
    ''' name, with codana as the value.
    ''' </summary>
    Private Sub CargaAnalisis()
        Dim Sql As String
        Dim condb As New SqlClient.SqlConnection(strCon)

        condb.Open()
        Sql = "SELECT codana, (convert(nvarchar,codana)+' - '+nomana) AS nomana FROM Analisis ORDER BY nomana"
        Try

            Dim DtaAdapter As New SqlClient.SqlDataAdapter(Sql, condb)
            Dim Dt As New DataTable("Analisis")
            DtaAdapter.Fill(Dt)

            With CmbCodAna
                .DataSource = Dt
                .DisplayMember = "nomana"
                .ValueMember = "codana"
            End With

            condb.Close()
            condb.Dispose()

        Catch ex As Exception
            ' Load errors are logged with the form name and stack trace rather than raised.
            Log(dirdellog, String.Format("ERROR – ‘{0}’", "al cargar combo" + ex.Message), Me.Name + " " + ex.StackTrace.ToString, True, MessageBoxIcon.Warning, "Alerta", False)
        End Try
    End Sub
    ''' <summary>
    ''' Saves everything back on close. If the amount differs from its Tag, the percentage is
    ''' recomputed from it (0 when pretot is 0); for example, 450 on 3000 gives 15.
    ''' </summary>
    Private Sub FrmAdicional_LineaDetalle_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If TxtMont_desc.Tag <> TxtMont_desc.Text And TxtMont_desc.Tag <> TxtMont_desc.Text Then
            adicional_detalle.Item("porcdescuento") = If(CDbl(pretot) = 0, 0D, Convert.ToDecimal((CDbl(TxtMont_desc.Text) / pretot) * 100))
            adicional_detalle.Item("descuento") = Convert.ToDecimal(TxtMont_desc.Text)
            TxtPorc_desc.Text = adicional_detalle.Item("porcdescuento")
            TxtPorc_desc.Tag = TxtPorc_desc.Text
            TxtMont_desc.Tag = TxtMont_desc.Text

        End If
        ' An empty quantity is set to 0 so the Decimal conversion below succeeds.
        If TxtCant_alt.Text.Trim = "" Then
            TxtCant_alt.Value = 0
        End If
        adicional_detalle.Item("canalt") = Convert.ToDecimal(TxtCant_alt.Text)
        ' With no unit selected, 0 is stored.
        adicional_detalle.Item("codcen") = IIf(IsNothing(CmbCodUni.SelectedValue), 0, CmbCodUni.SelectedValue)
        ' Either no value or no selected row counts as "no analysis" and is stored as 0.
        If IsNothing(CmbCodAna.SelectedValue) Or CmbCodAna.SelectedIndex = -1 Then
            adicional_detalle.Item("codana") = 0
        Else
            adicional_detalle.Item("codana") = CmbCodAna.SelectedValue
        End If
        ' The owner refresh runs on every close, even when nothing changed.
        If Owner.Name = FrmIngresoContrato.Name Then
            CType(Owner, FrmIngresoContrato).actualiza_linea(True)
        ElseIf Owner.Name = FrmNotaPedido.Name Then
            CType(Owner, FrmNotaPedido).actualiza_linea(True)
        ElseIf Owner.Name = FrmCotizacion.Name Then
            CType(Owner, FrmCotizacion).actualiza_linea(True)
        Else

        End If
    End Sub


    Private Sub TxtCodcen_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ChrW(27) Then
            Me.Close()
            e.Handled = True
        End If
        If e.KeyChar = ChrW(13) Then
            CmbCodAna.Focus()
            e.Handled = True
        End If

    End Sub

    Private Sub CmbCodAna_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ChrW(27) Then
            Me.Close()
            e.Handled = True
        End If
        If e.KeyChar = ChrW(13) Then
            TxtImp_Adi.Focus()
            e.Handled = True
        End If

    End Sub

    Private Sub CmbCodUni_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then
            CmbCodAna.Focus()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter in the business-unit combo moves to the analysis combo.
    ''' </summary>
    Private Sub CmbCodUni_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles CmbCodUni.PreviewKeyDown
        If e.KeyCode = Keys.Enter Then
            CmbCodAna.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter in the analysis combo jumps to the discount percentage and skips the tax fields.
    ''' </summary>
    Private Sub CmbCodAna_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles CmbCodAna.PreviewKeyDown
        If e.KeyCode = Keys.Enter Then
            TxtPorc_desc.Focus()
        End If
    End Sub

    Private Sub TxtPorc_desc_Leave(sender As Object, e As EventArgs) Handles TxtPorc_desc.Leave

    End Sub

End Class
