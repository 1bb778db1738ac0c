' Part of the main menu form that opens, or brings back, the quote, order and quote-list tabs from
' ribbon buttons, and fills in check digits for customer number fields. Each button variant writes
' its caption and a Tag code onto a tab that the variants share, so Tag records which view is
' loaded and decides whether a click only re-selects the tab or reloads it. On reload, the filters
' are cleared and the caption and Tag are set before Filtrar_Cot or Filtrar_CotiPVT runs. The
' order buttons set the gridPedidosPendientes and grillavales flags before their shared routines
' run, and grillavales picks the order-tab captions. The dv function computes a modulo-11 check
' digit, which the Leave handlers and the customer picker write into the digit box next to each
' number field.
Partial Public Class FrmMenuPrincipal
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    ''' <summary>
    ''' Has no Handles clause. The picker dialog's ShowDialog result is taken as the chosen code,
    ''' and 0 means nothing was chosen. Resetting codigocte first makes a cancelled pick exit with
    ''' the field untouched.
    ''' </summary>
    Private Sub txtDigcte_ButtonCustomClick(sender As Object, e As EventArgs)
        codigocte = 0

        Dim dg As New PrixusAyudantes.AyuClientes(MdlVariables.StrCon)
        codigocte = dg.ShowDialog()



        If codigocte = 0 Then Exit Sub
        txtRutcteCot.Tag = 1
        txtRutcteCot.Text = codigocte
        ' The check digit is recomputed from the value just placed in the field, and focus then
        ' goes back to that field.
        txtDigcteCot.Text = dv(txtRutcteCot.Value)
        txtRutcteCot.Focus()

    End Sub
    ''' <summary>
    ''' Returns "" for empty, "0", non-numeric or all-zero input. Otherwise it weights each digit
    ''' from the right, adds them up and maps 11 minus the sum mod 11 onto "0"-"9" or "K".
    ''' </summary>
    Function dv(ByVal Rut As String) As String

        Dim I As Integer
        Dim DvRet As String
        Rut = Rut.Trim
        ' Dots are removed, so "12.345" is checked as "12345".
        Rut = Rut.Replace(".", "")
        Select Case Rut
            Case "0", ""
                Return ""
            Case Else
                If IsNumeric(Rut) = False Then
                    Return ""
                Else
                    ' Catches padded zeros such as "000", which pass the "0" case above but are
                    ' still zero.
                    If CDbl(Rut) = 0 Then
                        Return ""
                    End If
                End If
        End Select

        ' Read from the right, the weights run 2,3,4,5,6,7 and then repeat. The string has twelve
        ' positions, so at most twelve digits can be paired.
        Dim cad As String = "765432765432"
        Dim n1 As String
        Dim n2 As String
        Dim rutAux As String = Rut
        Dim x As String = rutAux.Length
        Dim y As String = cad.Length
        Dim suma As Integer = 0
        ' Each pass pairs the I-th digit from the right with the I-th weight from the right. For
        ' "12": 2×2 + 1×3 = 7.
        For I = 1 To x
            n1 = rutAux.Substring(x - I, 1)
            n2 = cad.Substring(y - I, 1)
            suma = suma + (CInt(n1) * CInt(n2))
        Next
        ' The result always lies in 1..11. A sum of 7 gives 11 − 7 = 4, so "4". A remainder of 0
        ' gives 11, which becomes "0". A remainder of 1 gives 10, which becomes "K".
        Dim resultado As Integer = (11 - (suma Mod 11))
        Select Case resultado
            Case 11
                DvRet = "0"
            Case 10
                DvRet = "K"
            Case Else
                DvRet = resultado
        End Select
        Return DvRet
    End Function

    ''' <summary>
    ''' Also handles leaving the order-number and quote-number fields, so leaving either one
    ''' refreshes the quote customer's digit too. An empty customer field clears the digit instead
    ''' of calling dv.
    ''' </summary>
    Private Sub txtRutcte_Leave(sender As Object, e As EventArgs) Handles txtRutcteCot.Leave, txtCotNumPedido.Leave, txtCotNumCotizacion.Leave
        If txtRutcteCot.Text.Trim <> "" Then
            txtDigcteCot.Text = dv(txtRutcteCot.Value)
        Else
            txtDigcteCot.Text = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Same rule for the document customer field: a blank number blanks its digit.
    ''' </summary>
    Private Sub txtRutcteDoc_Leave(sender As Object, e As EventArgs) Handles TxtrutCteDoc.Leave
        If TxtrutCteDoc.Text.Trim <> "" Then
            TxtdigcteDoc.Text = dv(TxtrutCteDoc.Value)
        Else
            TxtdigcteDoc.Text = Nothing
        End If


    End Sub
    ''' <summary>
    ''' Same rule for the guide customer field.
    ''' </summary>
    Private Sub txtRutcteGuia_Leave(sender As Object, e As EventArgs) Handles TxtrutcteGuia.Leave
        If TxtrutcteGuia.Text.Trim <> "" Then
            TxtDigCteGuia.Text = dv(TxtrutcteGuia.Value)
        Else
            TxtDigCteGuia.Text = Nothing
        End If

    End Sub

    ''' <summary>
    ''' The selector picks the tab: 1 quotes, 2 orders, 4 documents, 5 vales. Any other value
    ''' changes nothing. Each case resets both dates to now and unchecks its date checkbox. Case 5
    ''' has no customer fields to clear.
    ''' </summary>
    Private Sub Limpiar_filtro_Grillas(ByVal i As Integer)
        Select Case i

            Case 1
                dtpFecIniCot.Value = Now
                dtpFecFinCot.Value = Now
                txtRutcteCot.Text = Nothing
                txtDigcteCot.Text = Nothing
                CheckFecha.Checked = False
            Case 2
                dtpFecIniPed.Value = Now
                dtpFecFinPed.Value = Now
                TxtrutCteped.Text = Nothing
                TxtdigctePed.Text = Nothing
                CheckFechaPed.Checked = False
            Case 4
                dtpFecIniDoc.Value = Now
                dtpFecFinDoc.Value = Now
                TxtrutCteDoc.Text = Nothing
                TxtdigcteDoc.Text = Nothing
                CheckFechaDoc.Checked = False
            Case 5
                dtpFecIniVal.Value = Now
                dtpFecFinVal.Value = Now
                CheckFechaVal.Checked = False
        End Select


    End Sub

    Private Sub BtnCotPendientes_Click(sender As Object, e As EventArgs) Handles BtnCotPendientes.Click
        Dim FEC_INI As DateTime
        Dim FEC_FIN As DateTime
        Dim diccfecha As Dictionary(Of String, String)

        ' Tag "3" marks this view as already loaded, so the tab is only re-selected without
        ' querying again. And evaluates both sides, so Tag is read even while the tab is hidden.
        If SuperTabItemCotizaciones.Visible And SuperTabItemCotizaciones.Tag.ToString = "3" Then
            SuperTabControl1.SelectedTab = SuperTabItemCotizaciones
        Else
            CheckUltMesCot.Checked = True
            FEC_INI = DateSerial(Year(Date.Now), Month(Date.Now) + 0, 1)
            ' Day 0 of the next month is the last day of the current one. In December, Month + 1 =
            ' 13 rolls into January of the next year, and day 0 gives December 31.
            FEC_FIN = DateSerial(Year(Date.Now), Month(Date.Now) + 1, 0)
            ' Filters are cleared before the caption and Tag change, so Filtrar_Cot(1) runs
            ' against the reset fields.
            Limpiar_filtro_Grillas(1)
            SuperTabItemCotizaciones.Text = "Cotizaciones Vencidas"
            SuperTabItemCotizaciones.Tag = 3

            diccfecha = New Dictionary(Of String, String)
            diccfecha("FecIni") = FEC_INI
            diccfecha("FecFin") = FEC_FIN
            diccfecha("Rut") = 0
            diccfecha("CodDoc") = 1
            diccfecha("Estado") = 2

            ' The state combo and its label are hidden in this view.
            CmbEstadoCotEmitidas.Visible = False
            LblEstadoCot.Visible = False

            Filtrar_Cot(1)

        End If


    End Sub

    Private Sub BtnCotAceptadas_Click(sender As Object, e As EventArgs) Handles ButtonItem88.Click
        Dim FEC_INI As DateTime
        Dim FEC_FIN As DateTime
        Dim diccfecha As Dictionary(Of String, String)

        ' Same flow as the previous handler but with Tag "2". Both handlers share the quote tab,
        ' so opening one view replaces the other.
        If SuperTabItemCotizaciones.Visible And SuperTabItemCotizaciones.Tag.ToString = "2" Then
            SuperTabControl1.SelectedTab = SuperTabItemCotizaciones
        Else
            CheckUltMesCot.Checked = True
            FEC_INI = DateSerial(Year(Date.Now), Month(Date.Now) + 0, 1)
            FEC_FIN = DateSerial(Year(Date.Now), Month(Date.Now) + 1, 0)
            Limpiar_filtro_Grillas(1)
            SuperTabItemCotizaciones.Text = "Cotizaciones Con Pedido"
            SuperTabItemCotizaciones.Tag = 2

            diccfecha = New Dictionary(Of String, String)
            diccfecha("FecIni") = FEC_INI
            diccfecha("FecFin") = FEC_FIN
            diccfecha("Rut") = 0
            diccfecha("CodDoc") = 1
            diccfecha("Estado") = 2

            CmbEstadoCotEmitidas.Visible = False
            LblEstadoCot.Visible = False

            Filtrar_Cot(1)

        End If

    End Sub


    ''' <summary>
    ''' Closes the order tab and clears grillavales, so the next order view shows the "Pedidos"
    ''' captions unless the flag is set again.
    ''' </summary>
    Private Sub ButtonX5_Click(sender As Object, e As EventArgs) Handles ButtonX5.Click
        grillavales = False
        SuperTabItemPedidos.Visible = False
        btnCerrarValesPendientes.Enabled = False
    End Sub

    Private Sub BtnCerrarCotiPVT_Click(sender As Object, e As EventArgs) Handles BtnCerrarCotiPVT.Click
        SuperTabItemCotiPVT.Visible = False
    End Sub

    Private Sub BtnPedidosEmitidos_Click(sender As Object, e As EventArgs) Handles BtnPedidosEmitidos.Click
        ' Flags are set before the shared routine runs. Only the pending view enables
        ' bntCambioDestino.
        gridPedidosPendientes = False
        bntCambioDestino.Enabled = False
        BtnPedidosEmitidos_ClickEvento()
    End Sub

    Private Sub BtnPedidosEmitidos_ClickEvento()
        ' A button Tag of "0" forces grillavales off. Otherwise the value left by earlier code
        ' picks the "Vales" or "Pedidos" caption.
        If BtnPedidosEmitidos.Tag = "0" Then grillavales = False
        If grillavales Then SuperTabItemPedidos.Text = "Vales Emitidos" Else SuperTabItemPedidos.Text = "Pedidos Emitidos"
        Dim FEC_INI As DateTime
        Dim FEC_FIN As DateTime
        Dim diccfecha As Dictionary(Of String, String)

        ' Tag "0" marks the issued-orders view.
        If SuperTabItemPedidos.Visible And SuperTabItemPedidos.Tag.ToString = "0" Then
            SuperTabControl1.SelectedTab = SuperTabItemPedidos
        Else
            CheckHoyPed.Checked = True
            FEC_INI = Date.Now
            FEC_FIN = Date.Now
            Limpiar_filtro_Grillas(2)
            ' This view always reloads the combo. The pending and delivered views reload it only
            ' when the tab is hidden.
            cargacomboCotPedidos(1)
            ' The branch combo is editable only when unusuario.admin equals 1.
            CmbCodSucPedido.Enabled = unusuario.admin = 1
            SuperTabItemPedidos.Tag = 0

            diccfecha = New Dictionary(Of String, String)
            diccfecha("FecIni") = FEC_INI
            diccfecha("FecFin") = FEC_FIN
            diccfecha("Rut") = 0
            diccfecha("CodDoc") = 2
            Filtrar_Cot(2)
            CheckUltMesPed.Tag = 1
        End If
    End Sub

    Private Sub BtnPedidosPendientes_Click(sender As Object, e As EventArgs) Handles BtnPedidosPendientes.Click
        gridPedidosPendientes = True
        bntCambioDestino.Enabled = True

        BtnPedidosPendientes_ClickEvento()

    End Sub

    Private Sub BtnPedidosPendientes_ClickEvento()
        If BtnPedidosPendientes.Tag = "0" Then grillavales = False
        If grillavales Then SuperTabItemPedidos.Text = "Vales Pendientes" Else SuperTabItemPedidos.Text = "Pedidos Pendientes"
        Dim FEC_INI As DateTime
        Dim FEC_FIN As DateTime
        Dim diccfecha As Dictionary(Of String, String)
        ' Tag "3" marks the pending view, which shares the order tab with the other two order
        ' views.
        If SuperTabItemPedidos.Visible And SuperTabItemPedidos.Tag.ToString = "3" Then
            SuperTabControl1.SelectedTab = SuperTabItemPedidos
        Else
            CheckHoyPed.Checked = True
            FEC_INI = Date.Now
            FEC_FIN = Date.Now
            Limpiar_filtro_Grillas(2)
            If Not SuperTabItemPedidos.Visible Then cargacomboCotPedidos(1)

            CmbCodSucPedido.Enabled = unusuario.admin = 1
            SuperTabItemPedidos.Tag = 3

            diccfecha = New Dictionary(Of String, String)
            diccfecha("FecIni") = FEC_INI
            diccfecha("FecFin") = FEC_FIN
            diccfecha("Rut") = 0
            diccfecha("CodDoc") = 2
            Filtrar_Cot(2)
        End If
    End Sub

    Private Sub BtnPedidosEntregados_Click(sender As Object, e As EventArgs) Handles BtnPedidosEntregados.Click
        gridPedidosPendientes = False
        bntCambioDestino.Enabled = False

        BtnPedidosEntregados_ClickEvento()
    End Sub

    Private Sub BtnPedidosEntregados_ClickEvento()
        If BtnPedidosEntregados.Tag = "0" Then grillavales = False
        If grillavales Then SuperTabItemPedidos.Text = "Vales Entregados" Else SuperTabItemPedidos.Text = "Pedidos Entregados"
        Dim FEC_INI As DateTime
        Dim FEC_FIN As DateTime
        Dim diccfecha As Dictionary(Of String, String)
        ' Tag "2" marks the delivered view. The caption follows grillavales, as in the other two
        ' order views.
        If SuperTabItemPedidos.Visible And SuperTabItemPedidos.Tag.ToString = "2" Then
            SuperTabControl1.SelectedTab = SuperTabItemPedidos
        Else
            CheckHoyPed.Checked = True
            FEC_INI = Date.Now
            FEC_FIN = Date.Now
            Limpiar_filtro_Grillas(2)

            If Not SuperTabItemPedidos.Visible Then cargacomboCotPedidos(1)

            CmbCodSucPedido.Enabled = unusuario.admin = 1
            SuperTabItemPedidos.Tag = 2

            diccfecha = New Dictionary(Of String, String)
            diccfecha("FecIni") = FEC_INI
            diccfecha("FecFin") = FEC_FIN
            diccfecha("Rut") = 0
            diccfecha("CodDoc") = 2
            diccfecha("Estado") = 2
            Filtrar_Cot(2)
        End If

    End Sub

    Private Sub BtnCotiEmitidas_Click(sender As Object, e As EventArgs) Handles BtnCotiEmitidas.Click
        BtnCotizacionesEmitidos_ClickEvento()
    End Sub

    Private Sub BtnCotiPendientes_Click(sender As Object, e As EventArgs) Handles BtnCotiPendientes.Click
        BtnCotizacionesPendientes_ClickEvento()
    End Sub

    Private Sub BtnCotizacionesPendientes_ClickEvento()
        ' Unlike the order and quote handlers, this checkbox is set even when the tab is only
        ' re-selected. AndAlso skips reading Tag while the tab is hidden.
        CheckUltMesCotiPVT.Checked = True

        If SuperTabItemCotiPVT.Visible AndAlso SuperTabItemCotiPVT.Tag.ToString = "3" Then
            SuperTabControl1.SelectedTab = SuperTabItemCotiPVT
        Else
            ' Order on reload: refill the combo, clear the grid and totals, set the caption and
            ' Tag, then filter.
            cargacomboCotiPVT()
            Limpiar_filtro_Grillas_CotiPVT()
            SuperTabItemCotiPVT.Text = "Cotizaciones Pendientes"
            SuperTabItemCotiPVT.Tag = 3
            Filtrar_CotiPVT()

        End If
    End Sub


    Private Sub BtnCotiCerradas_Click(sender As Object, e As EventArgs) Handles BtnCotiCerradas.Click
        BtnCotizacionesCerradas_ClickEvento()
    End Sub

    Private Sub BtnCotizacionesCerradas_ClickEvento()
        CheckUltMesCotiPVT.Checked = True
        If SuperTabItemCotiPVT.Visible AndAlso SuperTabItemCotiPVT.Tag.ToString = "2" Then
            SuperTabControl1.SelectedTab = SuperTabItemCotiPVT
        Else
            cargacomboCotiPVT()
            Limpiar_filtro_Grillas_CotiPVT()
            SuperTabItemCotiPVT.Text = "Cotizaciones Cerradas"
            SuperTabItemCotiPVT.Tag = 2
            Filtrar_CotiPVT()

        End If
    End Sub

    Private Sub BtnCotizacionesEmitidos_ClickEvento()
        CheckUltMesCotiPVT.Checked = True
        If SuperTabItemCotiPVT.Visible AndAlso SuperTabItemCotiPVT.Tag.ToString = "0" Then
            SuperTabControl1.SelectedTab = SuperTabItemCotiPVT
        Else
            cargacomboCotiPVT()
            Limpiar_filtro_Grillas_CotiPVT()
            SuperTabItemCotiPVT.Text = "Cotizaciones Emitidas"
            SuperTabItemCotiPVT.Tag = 0
            Filtrar_CotiPVT()
        End If
    End Sub

    ''' <summary>
    ''' Unbinds the grid and blanks every total box and the info label, so figures from the previous
    ''' view don't stay on screen until Filtrar_CotiPVT fills them again.
    ''' </summary>
    Private Sub Limpiar_filtro_Grillas_CotiPVT()
        DgvListaCotiPVT.DataSource = Nothing
        TxtSubTotalCotiPVT.Text = ""
        TxtDescCotiPVT.Text = ""
        TxtExentoCotiPVT.Text = ""
        TxtNetoCotiPVT.Text = ""
        TxtIvaCotiPVT.Text = ""
        TxtAdicionalCotiPVT.Text = ""
        TxtTotalCotiPVT.Text = ""
        LblInfoCotiPVT.Text = ""
    End Sub

End Class
