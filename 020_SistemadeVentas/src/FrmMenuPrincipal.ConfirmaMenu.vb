' Applies the user's profile permissions to the main form's ribbon and refreshes its add-on
' buttons, alongside helpers for a connectivity check, the company registration check and module
' access. Confirma_Menu relies on LeerPermisos to fill the nodo flags, which it then copies onto
' tabs, bars and buttons, and it finishes by making sure a visible tab is selected.
' Actualiza_Botones_Addons reads the five ruta_addon/desc_addon pairs, so those must be loaded
' before it runs. Acceso_modulo reads through the shared IngModulos object, and comprobar_registro
' keeps its Registro in the shared unRegistro field.
Imports System.Data.SqlClient
Imports System.Web.Script.Serialization

Imports Newtonsoft.Json
Imports DevComponents.DotNetBar
Imports Stimulsoft.Report


Partial Public Class FrmMenuPrincipal
    Inherits Office2007RibbonForm

    ''' <summary>
    ''' Checks connectivity by pinging two hosts in turn. A reply from the first ends the check with
    ''' True, and the second host is tried only when the first does not answer. Any exception, such
    ''' as an unresolvable name or no network, becomes False instead of being raised.
    ''' </summary>
    Private Function ping() As Boolean
        Try
            If My.Computer.Network.Ping("www.servicio-a.example") = True Then
                Return True
            End If
            If My.Computer.Network.Ping("www.servicio-b.example") = True Then
                Return True
            End If
            Return False
        Catch ex As Exception
            Return False
        End Try

    End Function
    Private Function comprobar_registro() As Boolean
        ' Builds a fresh Registro on the shared connection string on every call, replacing any
        ' earlier instance held in unRegistro.
        unRegistro = New Registro(StrCon)

        ' A False result from Leer is what triggers the registration prompt here.
        If Not unRegistro.Leer() Then
            MessageBoxEx.Show("Debe registrar Datos de Empresa", "Alerta", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            FrmRegistro.ShowDialog()
            ' Leer is read again after the registration dialog closes, so the balloon appears only
            ' if the dialog actually stored the company data. Cancelling the dialog shows nothing
            ' more.
            If unRegistro.Leer() Then
                Mensaje_Balloom(Me, "Registro de Empresa Creado Satisfactoriamente", "Puede Utilizar el Sistema  ...", 2, 1)
            End If
        End If
    End Function

    Public Sub Confirma_Menu()
        ' The ribbon is enabled first, so a run that stops early below still leaves a usable menu.
        RibbonControl1.Enabled = True
        ' Loads the nodo permission flags, and every assignment below depends on them being
        ' current.
        LeerPermisos()
        ' On one named machine the user may decline profile control. Answering No returns here,
        ' leaves every control in its designer state and skips the tab selection at the end.
        If My.Computer.Name = "EQUIPO-DESARROLLO" Then
            If MessageBox.Show("Activar control de perfiles", "Asistente E", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If
        ' Layout is suspended while dozens of properties change. ResumeLayout sits in Finally so
        ' the ribbon is laid out again even if one assignment throws.
        RibbonControl1.SuspendLayout()
        Try
            'primera barra de btnes
            'pestaña cotizaciones
            RibbonBar16.Enabled = nodo181 'recepción
            RibbonBar22.Enabled = nodo007
            RibbonItemBarInformesGra.Enabled = nodo009
            RibbonItemBarInformesCot.Enabled = nodo010
            'pestaña pedidos
            BtnPedido.Enabled = nodo011
            BtnDespacharPed.Enabled = nodo012
            'pestaña documentos
            RibbonBar4.Enabled = nodo013
            BtnIngresoDocumentos.Enabled = nodo014
            BtnRegistroBoleta.Enabled = nodo015
            BtnGuias.Enabled = nodo016
            BtnFactGuias.Enabled = nodo017
            BtnCentralizar.Enabled = nodo019
            BtnDesentralizar.Enabled = nodo020
            BtnInfLibroVenta.Enabled = nodo021
            BtnLibroElectronico.Enabled = nodo022
            BtnInfRankingClientes.Enabled = nodo023
            ButtonItem68.Enabled = nodo172
            BtnInformeVenDia.Enabled = nodo173
            ButtonItem58.Enabled = nodo174 'Informe de Boletas Ingresadas
            ButtonItem57.Enabled = nodo175 'Informe de Boletas Emitidas
            ButtonItem74.Enabled = nodo176
            ButtonItem72.Enabled = nodo178
            ButtonItem75.Enabled = nodo179
            ButtonItem76.Enabled = nodo180
            BtnInfSaldoDoc.Enabled = nodo191
            BtnValesFacturados.Enabled = nodo101
            BtnSaldoPedidosPendientes.Enabled = nodo102
            ' Equivalent to assigning nodo159 directly: the button is visible exactly when the
            ' flag is True.
            BtnInformeComple.Visible = If(nodo159 = True, True, False)
            'pestaña informes
            RibbonBarInformes.Enabled = nodo024
            BtnInfComPorVendedor.Enabled = nodo025
            BtnInfVentasPorAnalisis.Enabled = nodo027
            ' The same flag also drives Visible, so a profile without this permission does not see
            ' the button at all instead of seeing it greyed out.
            BtnInfVentasPorAnalisis.Visible = nodo027
            'pestaña tablas
            BtnIngresoCliente.Enabled = nodo029
            BtnFormaPago.Enabled = nodo030
            BtnVendedores.Enabled = nodo031
            BtnCobradores.Enabled = nodo032
            BtnListaPrecios.Enabled = nodo033
            BtnIngresoArticulos.Enabled = nodo034
            BtnFamilias.Enabled = nodo035
            BtnSubFamilias.Enabled = nodo036
            BtnUnidadMedida.Enabled = nodo037
            BtnConfigDoc.Enabled = nodo038
            BtnUnidadesNeg.Enabled = nodo039
            BtnAnalisisVenta.Enabled = nodo040
            BtnImpuestos.Enabled = nodo041
            BtnBodegas.Enabled = nodo042
            BtnMonedas.Enabled = nodo043
            BtnMotivos.Enabled = nodo044
            'pestaña herramientas
            BtnOpciones.Enabled = nodo045
            BtnPerfiles.Enabled = nodo046
            BtnCierraMeses.Enabled = nodo047
            BtnImportar.Enabled = nodo048
            BtnExportar.Enabled = nodo049
            'pestaña Punto de Venta
            BtnItemPosIngresoBoletas.Enabled = nodo115
            BtnItemPosListadoDoc.Enabled = nodo116
            BtnModoAutoServicio.Enabled = nodo190
            BtnModoAutoServicio.Visible = nodo190

            BtnConsultaPrecio.Enabled = Nodo196
            BtnConsultaPrecio.Visible = Nodo196

            BtnItemPosMovCaja.Enabled = nodo117
            BtnItemPosCierre.Enabled = nodo118
            BtnItemPosCierres.Enabled = nodo119
            RibbonBar9.Enabled = nodo028
            ' Tab visibility is set after the buttons inside those tabs. Hiding a tab does not
            ' undo the Enabled values assigned above.
            RibbonTabItemCot.Visible = nodo001
            RibbonTabItemPed.Visible = nodo002
            RibbonTabItemContratos.Visible = nodo132
            RibbonTabItemdoC.Visible = nodo003
            RibbonTabItemPuntodeVentas.Visible = nodo091
            Reportes4.Visible = nodo004
            Tablas2.Visible = nodo005
            Herramientas6.Visible = nodo006
            BtnItemPosIngVale.Enabled = nodo120
            ItemContainerPosListadoVales.Enabled = nodo121
            BtnItemPosConfig.Enabled = nodo122

            ButtonItemPrmociones.Enabled = nodo131
            BtnCotAceptadas.Enabled = nodo001
            RibbonPanelPed.Enabled = nodo002
            RibbonPanelPOS.Enabled = nodo091

            ' nodo138 works the other way round: when it is set, the four export buttons are
            ' hidden.
            BtnExportarBoletas.Visible = Not CBool(nodo138)
            BtnExportar.Visible = Not CBool(nodo138)
            BtnexportarCotizaciones.Visible = Not CBool(nodo138)
            BtnExportarPedidos.Visible = Not CBool(nodo138)

            BtnContabilizarCaja.Enabled = nodo140
            BtnFormasdePagoPVT.Enabled = nodo141
            BtnConceptosCaja.Enabled = nodo142

            BtnPosIntegrado.Enabled = nodo143
            BtnGuiasEmitidas.Enabled = nodo145
            BtnGuiasPendientes.Enabled = nodo146
            BtnGuiasFacturadas.Enabled = nodo147

            BtnDocumentosporEmitir.Enabled = nodo149
            BtnDocumentosEmitidos.Enabled = nodo148

            btnDocumRecib.Enabled = nodo161
            btnListarRcof.Enabled = nodo162
            btnListarCesion.Enabled = nodo163

            btnFacturasPagadas.Enabled = nodo182

            BtnListarArticulos.Enabled = nodo183
            btnArticuloEquivalente.Enabled = nodo184
            btnEstadosOp.Enabled = nodo185
            btnCanales.Enabled = nodo186
            btnTipoActividad.Enabled = nodo187

            ' Sets a control on the default instance of FrmNotaPedido, so that form's combo is set
            ' even before the form is shown.
            FrmNotaPedido.cmbDestino.Enabled = nodo151
            rtiEstacionamiento.Visible = nodo152
            ' Stores the flag in a field for later use instead of on a control. Per the comment,
            ' it tells own-seller profiles from assigned-seller ones.
            perfilVendedorPropio = nodo171 'Si el Perfil corresponde a Vendedor Propio o Vendedor Asignado
        Finally
            RibbonControl1.ResumeLayout()
        End Try

        ' Runs after layout resumes, because the tab this profile just hid may be the one that was
        ' selected.
        SeleccionarPrimerTabVisible()
    End Sub

    ''' <summary>
    ''' Si la pestaña activa del ribbon quedó oculta por el perfil,
    ''' cambia a la primera pestaña visible.
    ''' </summary>
    Private Sub SeleccionarPrimerTabVisible()
        Try
            Dim tabActiva = RibbonControl1.SelectedRibbonTabItem
            ' Keeps the current tab when it is still visible, so reapplying the profile does not
            ' move the user to another tab.
            If Not tabActiva Is Nothing AndAlso tabActiva.Visible Then Exit Sub

            ' Items are scanned in ribbon order, non-tab items are skipped by TryCast, and the
            ' first visible tab wins. For example, if the first tab is hidden and the second is
            ' visible, the second becomes selected.
            For Each item As BaseItem In RibbonControl1.Items
                Dim tab = TryCast(item, RibbonTabItem)
                If Not tab Is Nothing AndAlso tab.Visible Then
                    RibbonControl1.SelectedRibbonTabItem = tab
                    Exit Sub
                End If
            Next

            ' Reached only when no tab is visible. The case is logged instead of shown, and the
            ' selection is left unchanged.
            Log(dirdellog, "Menu: el perfil no tiene ninguna pestaña visible del ribbon.", Nothing, False, MessageBoxIcon.Asterisk, "Cuadro de Mensaje", False)
        Catch ex As Exception
            ' Failures are logged with their stack trace and swallowed, so tab selection cannot
            ' interrupt the end of Confirma_Menu.
            Log(dirdellog, "Menu: no se pudo seleccionar la primera pestaña visible. " & ex.Message, ex.StackTrace, False, MessageBoxIcon.Asterisk, "Cuadro de Mensaje", False)
        End Try
    End Sub

    Public Function Acceso_modulo(ByVal modulo As String) As Boolean
        ' Defaults to False, so a module that Leer cannot read is denied.
        Acceso_modulo = False
        If IngModulos.Leer(modulo) = True Then
            ' Access requires the stored value to be the text True. Any other text, for example
            ' False, denies the module.
            Acceso_modulo = If(IngModulos.modulo = "True", True, False)
        End If
    End Function

    Public Sub Actualiza_Botones_Addons()
        ' The add-on tab shows when at least one path is non-empty, even if that file is missing.
        ' In that case the tab can be visible while every bar below is hidden.
        If ruta_addon1 = "" And ruta_addon2 = "" And ruta_addon3 = "" And ruta_addon4 = "" And ruta_addon5 = "" Then
            RibbonTabItemAddons.Visible = False
        Else
            RibbonTabItemAddons.Visible = True
        End If
        ' One 45 by 45 size is shared by all five buttons so their icons match.
        Dim iconSize As New System.Drawing.Size(45, 45)

        ' Each slot is shown only when its path is set and the file exists on disk; otherwise its
        ' bar is hidden. As a result, an add-on whose file was removed disappears the next time
        ' this runs.
        If ruta_addon1 <> "" And System.IO.File.Exists(ruta_addon1) = True Then
            ' The button takes the icon the system associates with the file, so an executable
            ' shows its own icon.
            ButtonItemAddon1.Icon = System.Drawing.Icon.ExtractAssociatedIcon(ruta_addon1)

            ButtonItemAddon1.Text = desc_addon1
            RibbonBarAddon1.Visible = True
            ButtonItemAddon1.ImageFixedSize = iconSize
            ButtonItemAddon1.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
            ButtonItemAddon1.Refresh()
        Else
            RibbonBarAddon1.Visible = False
        End If

        If ruta_addon2 <> "" And System.IO.File.Exists(ruta_addon2) = True Then
            ButtonItemAddon2.Icon = System.Drawing.Icon.ExtractAssociatedIcon(ruta_addon2)

            ButtonItemAddon2.Text = desc_addon2
            RibbonBarAddon2.Visible = True
            ButtonItemAddon2.ImageFixedSize = iconSize
            ButtonItemAddon2.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
            ButtonItemAddon2.Refresh()
        Else
            RibbonBarAddon2.Visible = False
        End If

        If ruta_addon3 <> "" And System.IO.File.Exists(ruta_addon3) = True Then
            ButtonItemAddon3.Icon = System.Drawing.Icon.ExtractAssociatedIcon(ruta_addon3)

            ButtonItemAddon3.Text = desc_addon3
            RibbonBarAddon3.Visible = True
            ButtonItemAddon3.ImageFixedSize = iconSize
            ButtonItemAddon3.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
            ButtonItemAddon3.Refresh()
        Else
            RibbonBarAddon3.Visible = False
        End If

        If ruta_addon4 <> "" And System.IO.File.Exists(ruta_addon4) = True Then
            ButtonItemAddon4.Icon = System.Drawing.Icon.ExtractAssociatedIcon(ruta_addon4)
            ButtonItemAddon4.ImageFixedSize = iconSize
            ButtonItemAddon4.Text = desc_addon4
            RibbonBarAddon4.Visible = True
            ButtonItemAddon4.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
            ButtonItemAddon4.Refresh()
        Else
            RibbonBarAddon4.Visible = False
        End If

        If ruta_addon5 <> "" And System.IO.File.Exists(ruta_addon5) = True Then
            ButtonItemAddon5.Icon = System.Drawing.Icon.ExtractAssociatedIcon(ruta_addon5)
            ButtonItemAddon5.ImageFixedSize = iconSize
            ButtonItemAddon5.Text = desc_addon5
            ButtonItemAddon5.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
            RibbonBarAddon5.Visible = True
            ButtonItemAddon5.Refresh()
        Else
            RibbonBarAddon5.Visible = False
        End If

        ' Repaints the tab once, after all five slots are settled.
        RibbonTabItemAddons.Refresh()

    End Sub

End Class
