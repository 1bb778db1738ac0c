' Designer code of the main window FrmMenuPrincipal: the controls that the 24 designer parts
' declare, created and laid out as the window shows them (ribbon tabs with their bars and
' buttons, the status bar, and the SuperTab grids that the ribbon buttons open).
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMenuPrincipal
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.PanelContab = New System.Windows.Forms.Panel()
        Me.Office2007StartButton1 = New DevComponents.DotNetBar.Office2007StartButton()
        Me.GalleryContainer2 = New DevComponents.DotNetBar.GalleryContainer()
        Me.LabelItem1 = New DevComponents.DotNetBar.LabelItem()
        Me.GalleryContainer3 = New DevComponents.DotNetBar.GalleryContainer()
        Me.LabelItem2 = New DevComponents.DotNetBar.LabelItem()
        Me.RibbonTabItem7 = New DevComponents.DotNetBar.RibbonTabItem()
        Me.RibbonTabItem6 = New DevComponents.DotNetBar.RibbonTabItem()
        Me.RibbonTabItem5 = New DevComponents.DotNetBar.RibbonTabItem()
        Me.RibbonTabItem4 = New DevComponents.DotNetBar.RibbonTabItem()
        Me.RibbonTabItem3 = New DevComponents.DotNetBar.RibbonTabItem()
        Me.RibbonTabItem2 = New DevComponents.DotNetBar.RibbonTabItem()
        Me.RibbonTabItem1 = New DevComponents.DotNetBar.RibbonTabItem()
        Me.ButtonItem35 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem37 = New DevComponents.DotNetBar.ButtonItem()
        Me.GalleryContainer4 = New DevComponents.DotNetBar.GalleryContainer()
        Me.LabelItem3 = New DevComponents.DotNetBar.LabelItem()
        Me.ButtonItem31 = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemContainer8 = New DevComponents.DotNetBar.ItemContainer()
        Me.ItemContainer9 = New DevComponents.DotNetBar.ItemContainer()
        Me.ItemContainer10 = New DevComponents.DotNetBar.ItemContainer()
        Me.ButtonItem45 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem46 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem47 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem48 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem49 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem50 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem34 = New DevComponents.DotNetBar.ButtonItem()
        Me.GalleryContainer5 = New DevComponents.DotNetBar.GalleryContainer()
        Me.LabelItem4 = New DevComponents.DotNetBar.LabelItem()
        Me.RibbonControl1 = New DevComponents.DotNetBar.RibbonControl()
        Me.RibbonPanelTablas = New DevComponents.DotNetBar.RibbonPanel()
        Me.Tablas2 = New DevComponents.DotNetBar.RibbonTabItem()
        Me.RibbonPanelDoC = New DevComponents.DotNetBar.RibbonPanel()
        Me.RibbonPanelInformes = New DevComponents.DotNetBar.RibbonPanel()
        Me.RibbonPanelHerr = New DevComponents.DotNetBar.RibbonPanel()
        Me.RibbonTabItemdoC = New DevComponents.DotNetBar.RibbonTabItem()
        Me.Reportes4 = New DevComponents.DotNetBar.RibbonTabItem()
        Me.Herramientas6 = New DevComponents.DotNetBar.RibbonTabItem()
        Me.Bar1 = New DevComponents.DotNetBar.Bar()
        Me.LabelItem5 = New DevComponents.DotNetBar.LabelItem()
        Me.Label2 = New DevComponents.DotNetBar.LabelItem()
        Me.LblServidor = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem6 = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem7 = New DevComponents.DotNetBar.LabelItem()
        Me.BackgroundWorkerEnviarLog = New System.ComponentModel.BackgroundWorker()
        Me.MicroChartItem1 = New DevComponents.DotNetBar.MicroChartItem()
        Me.NuevaVentana = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AbrirNuevaVentanaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackgroundWorkerSensor = New System.ComponentModel.BackgroundWorker()
        Me.bd_ON = New DevComponents.DotNetBar.ButtonItem()
        Me.bd_OFF = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnCotAceptadas = New DevComponents.DotNetBar.RibbonPanel()
        Me.RibbonTabItemCot = New DevComponents.DotNetBar.RibbonTabItem()
        Me.RibbonPanelAddon = New DevComponents.DotNetBar.RibbonPanel()
        Me.RibbonTabItemAddons = New DevComponents.DotNetBar.RibbonTabItem()
        Me.RibbonBar16 = New DevComponents.DotNetBar.RibbonBar()
        Me.RibbonPanelPed = New DevComponents.DotNetBar.RibbonPanel()
        Me.RibbonTabItemPed = New DevComponents.DotNetBar.RibbonTabItem()
        Me.BtnOportunidad = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnDespachar = New DevComponents.DotNetBar.RibbonBar()
        Me.BtnPedido = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonBar4 = New DevComponents.DotNetBar.RibbonBar()
        Me.BtnPedInfPorVendedor = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonBar5 = New DevComponents.DotNetBar.RibbonBar()
        Me.BtnIngresoDocumentos = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonBar6 = New DevComponents.DotNetBar.RibbonBar()
        Me.BtnGuias = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnFactGuias = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemContainer5 = New DevComponents.DotNetBar.ItemContainer()
        Me.BtnGuiasEmitidas = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnGuiasPendientes = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnGuiasFacturadas = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemContainer6 = New DevComponents.DotNetBar.ItemContainer()
        Me.BtnDocumentosporEmitir = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnDocumentosEmitidos = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnDespacharPed = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemContainer11 = New DevComponents.DotNetBar.ItemContainer()
        Me.BtnPedidosEmitidos = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnPedidosPendientes = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnPedidosEntregados = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemContainer7 = New DevComponents.DotNetBar.ItemContainer()
        Me.btnOportunidades = New DevComponents.DotNetBar.ButtonItem()
        Me.btnConvertidas = New DevComponents.DotNetBar.ButtonItem()
        Me.btnActividades = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonBar13 = New DevComponents.DotNetBar.RibbonBar()
        Me.BtnConfigDoc = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemContainer14 = New DevComponents.DotNetBar.ItemContainer()
        Me.BtnUnidadesNeg = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnAnalisisVenta = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnImpuestos = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonBar12 = New DevComponents.DotNetBar.RibbonBar()
        Me.BtnIngresoArticulos = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemContainer13 = New DevComponents.DotNetBar.ItemContainer()
        Me.BtnFamilias = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnSubFamilias = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnUnidadMedida = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonBar11 = New DevComponents.DotNetBar.RibbonBar()
        Me.BtnIngresoCliente = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemContainer12 = New DevComponents.DotNetBar.ItemContainer()
        Me.BtnFormaPago = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnVendedores = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemContainer15 = New DevComponents.DotNetBar.ItemContainer()
        Me.BtnBodegas = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnMonedas = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnMotivos = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnCobradores = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnListaPrecios = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonBar14 = New DevComponents.DotNetBar.RibbonBar()
        Me.BtnCentralizar = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnDesentralizar = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonBar9 = New DevComponents.DotNetBar.RibbonBar()
        Me.ButtonItem56 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem57 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem58 = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonBarInformes = New DevComponents.DotNetBar.RibbonBar()
        Me.BtnInfRankingClientes = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonBar7 = New DevComponents.DotNetBar.RibbonBar()
        Me.BtnInfLibroVenta = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnLibroElectronico = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonBar18 = New DevComponents.DotNetBar.RibbonBar()
        Me.BtnOpciones = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem79 = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonBar15 = New DevComponents.DotNetBar.RibbonBar()
        Me.BtnPerfiles = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnCierraMeses = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnInfComPorVendedor = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonBar17 = New DevComponents.DotNetBar.RibbonBar()
        Me.BtnImportar = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnInfVentasPorAnalisis = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem89 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem90 = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnExportar = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem91 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem92 = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonBarAddon1 = New DevComponents.DotNetBar.RibbonBar()
        Me.ButtonItemAddon1 = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonBarAddon2 = New DevComponents.DotNetBar.RibbonBar()
        Me.ButtonItemAddon2 = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonBarAddon3 = New DevComponents.DotNetBar.RibbonBar()
        Me.ButtonItemAddon3 = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonBarAddon4 = New DevComponents.DotNetBar.RibbonBar()
        Me.ButtonItemAddon4 = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonBarAddon5 = New DevComponents.DotNetBar.RibbonBar()
        Me.ButtonItemAddon5 = New DevComponents.DotNetBar.ButtonItem()
        Me.SuperTabControl1 = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanelCotizaciones = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.SuperTabItemCotizaciones = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabItem2 = New DevComponents.DotNetBar.SuperTabItem()
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.CheckUltMesCot = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CheckHoyCot = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CheckMesAntCot = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CheckTodasCot = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ButtonItem1 = New DevComponents.DotNetBar.ButtonItem()
        Me.SuperTabItem9 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabItem8 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabItem4 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabItem7 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabItem6 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabItem5 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabItem3 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem()
        Me.ButtonX3 = New DevComponents.DotNetBar.ButtonX()
        Me.BtnFiltrarCot = New DevComponents.DotNetBar.ButtonX()
        Me.BtnexportarCotizaciones = New DevComponents.DotNetBar.ButtonX()
        Me.txtRutcteCot = New DevComponents.Editors.IntegerInput()
        Me.dtpFecIniCot = New System.Windows.Forms.DateTimePicker()
        Me.dtpFecFinCot = New System.Windows.Forms.DateTimePicker()
        Me.CheckFecha = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.DgvListaCotizaciones = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.GroupPanel2 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.TxtTotal_tot = New System.Windows.Forms.TextBox()
        Me.TxtTotal_sub = New System.Windows.Forms.TextBox()
        Me.TxtTotal_net = New System.Windows.Forms.TextBox()
        Me.TxtTotal_exe = New System.Windows.Forms.TextBox()
        Me.TxtTotal_iva = New System.Windows.Forms.TextBox()
        Me.TxtAdicionalTot = New System.Windows.Forms.TextBox()
        Me.TxtDescuentosTotal = New System.Windows.Forms.TextBox()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.SuperTabControlPanelPedidos = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.DgvListaPedidos = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.GroupPanel3 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.TxtAdicionalPed = New System.Windows.Forms.TextBox()
        Me.TxtDescuentosPed = New System.Windows.Forms.TextBox()
        Me.TxtTotalPed = New System.Windows.Forms.TextBox()
        Me.TxtTotal_subPed = New System.Windows.Forms.TextBox()
        Me.TxtNetoPed = New System.Windows.Forms.TextBox()
        Me.TxtExentoPed = New System.Windows.Forms.TextBox()
        Me.TxtIvaPed = New System.Windows.Forms.TextBox()
        Me.GroupPanel4 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.BtnFiltrarPed = New DevComponents.DotNetBar.ButtonX()
        Me.BtnExportarPedidos = New DevComponents.DotNetBar.ButtonX()
        Me.CheckFechaPed = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.dtpFecFinPed = New System.Windows.Forms.DateTimePicker()
        Me.dtpFecIniPed = New System.Windows.Forms.DateTimePicker()
        Me.TxtrutCteped = New DevComponents.Editors.IntegerInput()
        Me.ButtonX5 = New DevComponents.DotNetBar.ButtonX()
        Me.CheckUltMesPed = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CheckHoyPed = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ChecMesAntPed = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CheckTodasPed = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.SuperTabItemPedidos = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabItemCotiPVT = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanelCotiPVT = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.DgvListaCotiPVT = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.GroupPanelCotiPVTTotales = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LblInfoCotiPVT = New DevComponents.DotNetBar.LabelX()
        Me.LblSubTotalCotiPVT = New DevComponents.DotNetBar.LabelX()
        Me.LblDescCotiPVT = New DevComponents.DotNetBar.LabelX()
        Me.LblExentoCotiPVT = New DevComponents.DotNetBar.LabelX()
        Me.LblNetoCotiPVT = New DevComponents.DotNetBar.LabelX()
        Me.LblIvaCotiPVT = New DevComponents.DotNetBar.LabelX()
        Me.LblAdicionalCotiPVT = New DevComponents.DotNetBar.LabelX()
        Me.LblTotalCotiPVT = New DevComponents.DotNetBar.LabelX()
        Me.TxtAdicionalCotiPVT = New System.Windows.Forms.TextBox()
        Me.TxtDescCotiPVT = New System.Windows.Forms.TextBox()
        Me.TxtTotalCotiPVT = New System.Windows.Forms.TextBox()
        Me.TxtSubTotalCotiPVT = New System.Windows.Forms.TextBox()
        Me.TxtNetoCotiPVT = New System.Windows.Forms.TextBox()
        Me.TxtExentoCotiPVT = New System.Windows.Forms.TextBox()
        Me.TxtIvaCotiPVT = New System.Windows.Forms.TextBox()
        Me.GroupPanelCotiPVTFiltros = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.BtnFiltrarCotiPVT = New DevComponents.DotNetBar.ButtonX()
        Me.BtnExportarCotiPVT = New DevComponents.DotNetBar.ButtonX()
        Me.BtnCerrarCotiPVT = New DevComponents.DotNetBar.ButtonX()
        Me.CheckFechaCotiPVT = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.dtpFecFinCotiPVT = New System.Windows.Forms.DateTimePicker()
        Me.dtpFecIniCotiPVT = New System.Windows.Forms.DateTimePicker()
        Me.TxtrutCotiPVT = New DevComponents.Editors.IntegerInput()
        Me.CheckUltMesCotiPVT = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CheckHoyCotiPVT = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ChecMesAntCotiPVT = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CheckTodasCotiPVT = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CmbCodSucCotiPVT = New System.Windows.Forms.ComboBox()
        Me.CmbUniNegCotiPVT = New System.Windows.Forms.ComboBox()
        Me.CmbUsuariosCotiPVT = New System.Windows.Forms.ComboBox()
        Me.CmbVendedorCotiPVT = New System.Windows.Forms.ComboBox()
        Me.txtNumeroCotiPVT = New DevComponents.Editors.IntegerInput()
        Me.LblFecIngCotiPVT = New DevComponents.DotNetBar.LabelX()
        Me.LblRutCotiPVT = New DevComponents.DotNetBar.LabelX()
        Me.LblSucCotiPVT = New DevComponents.DotNetBar.LabelX()
        Me.LblUniNegCotiPVT = New DevComponents.DotNetBar.LabelX()
        Me.LblUsuarioCotiPVT = New DevComponents.DotNetBar.LabelX()
        Me.LblVendedorCotiPVT = New DevComponents.DotNetBar.LabelX()
        Me.LblNPedCotiPVT = New DevComponents.DotNetBar.LabelX()
        Me.SuperTabControlPanelDocumentos = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.DgvListaDoc = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.GroupPanel5 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX16 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX17 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX18 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX19 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX20 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX21 = New DevComponents.DotNetBar.LabelX()
        Me.TxtAdicionalDoc = New System.Windows.Forms.TextBox()
        Me.TxtDescDoc = New System.Windows.Forms.TextBox()
        Me.TxtTotalDoc = New System.Windows.Forms.TextBox()
        Me.TxtSubDoc = New System.Windows.Forms.TextBox()
        Me.TxtNetoDoc = New System.Windows.Forms.TextBox()
        Me.TxtExentoTotDoc = New System.Windows.Forms.TextBox()
        Me.TxtIvaDoc = New System.Windows.Forms.TextBox()
        Me.GroupPanel6 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.BtnExportarDocumentos = New DevComponents.DotNetBar.ButtonX()
        Me.CheckFechaDoc = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.dtpFecFinDoc = New System.Windows.Forms.DateTimePicker()
        Me.dtpFecIniDoc = New System.Windows.Forms.DateTimePicker()
        Me.TxtrutCteDoc = New DevComponents.Editors.IntegerInput()
        Me.ButtonX8 = New DevComponents.DotNetBar.ButtonX()
        Me.CheckUltMesDoc = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ChecKHoyDoc = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ChecMesAntDoc = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CheckPeriodoAnteriorDoc = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.SuperTabItemDocs = New DevComponents.DotNetBar.SuperTabItem()
        Me.CheckBoxX5 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CheckBoxX4 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX()
        Me.CmbCodDoc = New System.Windows.Forms.ComboBox()
        Me.TabItemGuias = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabItem10 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel4 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.DataGridViewX1 = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.GroupPanel7 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LabelX22 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX23 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX24 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX25 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX26 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX27 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX28 = New DevComponents.DotNetBar.LabelX()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.GroupPanel8 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ButtonX1 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonX2 = New DevComponents.DotNetBar.ButtonX()
        Me.CheckBoxX1 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.IntegerInput1 = New DevComponents.Editors.IntegerInput()
        Me.IntegerInput2 = New DevComponents.Editors.IntegerInput()
        Me.ButtonX6 = New DevComponents.DotNetBar.ButtonX()
        Me.CheckBoxX2 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CheckBoxX3 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CheckBoxX6 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CheckBoxX7 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.SuperTabControlPanelGuias = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.DgvListaGuias = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.GroupPanel13 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LabelX43 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX44 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX45 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX46 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX47 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX48 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX49 = New DevComponents.DotNetBar.LabelX()
        Me.TxtAdicionalGuias = New System.Windows.Forms.TextBox()
        Me.TxtDescuentosGuias = New System.Windows.Forms.TextBox()
        Me.TxtTotalGuias = New System.Windows.Forms.TextBox()
        Me.TxtSubtotoalGuias = New System.Windows.Forms.TextBox()
        Me.TxtNetoGuias = New System.Windows.Forms.TextBox()
        Me.TxtExentoGuias = New System.Windows.Forms.TextBox()
        Me.GroupPanel14 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.CmbCodGuia = New System.Windows.Forms.ComboBox()
        Me.BtnExportarGuias = New DevComponents.DotNetBar.ButtonX()
        Me.CheckFechaGuia = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.dtpFecFinGuia = New System.Windows.Forms.DateTimePicker()
        Me.dtpFecIniGuia = New System.Windows.Forms.DateTimePicker()
        Me.TxtrutcteGuia = New DevComponents.Editors.IntegerInput()
        Me.ButtonX17 = New DevComponents.DotNetBar.ButtonX()
        Me.CheckUltMesGuia = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CheckHoyGuia = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CheckMesAntGuia = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CheckTodasGuia = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.SuperTabItemGuias = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabItem11 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel5 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.DataGridViewX2 = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.GroupPanel9 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LabelX29 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX30 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX31 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX32 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX33 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX34 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX35 = New DevComponents.DotNetBar.LabelX()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.GroupPanel10 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ButtonX9 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonX10 = New DevComponents.DotNetBar.ButtonX()
        Me.CheckBoxX8 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.DateTimePicker3 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker4 = New System.Windows.Forms.DateTimePicker()
        Me.IntegerInput3 = New DevComponents.Editors.IntegerInput()
        Me.IntegerInput4 = New DevComponents.Editors.IntegerInput()
        Me.ButtonX11 = New DevComponents.DotNetBar.ButtonX()
        Me.CheckBoxX9 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CheckBoxX10 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CheckBoxX11 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CheckBoxX12 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.SuperTabItem12 = New DevComponents.DotNetBar.SuperTabItem()
        Me.TabItemGuia = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.DataGridViewX3 = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.GroupPanel11 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LabelX36 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX37 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX38 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX39 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX40 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX41 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX42 = New DevComponents.DotNetBar.LabelX()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.GroupPanel12 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.ButtonX12 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonX13 = New DevComponents.DotNetBar.ButtonX()
        Me.CheckBoxX13 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.DateTimePicker5 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker6 = New System.Windows.Forms.DateTimePicker()
        Me.IntegerInput5 = New DevComponents.Editors.IntegerInput()
        Me.IntegerInput6 = New DevComponents.Editors.IntegerInput()
        Me.ButtonX14 = New DevComponents.DotNetBar.ButtonX()
        Me.CheckBoxX14 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CheckBoxX15 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CheckBoxX16 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CheckBoxX17 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.TxtIvaGuias = New System.Windows.Forms.TextBox()
        Me.LblInfoDoc = New DevComponents.DotNetBar.LabelX()
        Me.RibbonBar3 = New DevComponents.DotNetBar.RibbonBar()
        Me.ButtonItem19 = New DevComponents.DotNetBar.ButtonItem()
        Me.LblInfoGuia = New DevComponents.DotNetBar.LabelX()
        Me.ButtonItem17 = New DevComponents.DotNetBar.ButtonItem()
        Me.LblInfoPedidos = New DevComponents.DotNetBar.LabelX()
        Me.LblInfoCot = New DevComponents.DotNetBar.LabelX()
        Me.TxtdigctePed = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TxtdigcteDoc = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TxtDigCteGuia = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.ButtonItem22 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem26 = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonPanelPOS = New DevComponents.DotNetBar.RibbonPanel()
        Me.RibbonBar10 = New DevComponents.DotNetBar.RibbonBar()
        Me.BtnItemPosIngresoBoletas = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem36 = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonTabItemPuntodeVentas = New DevComponents.DotNetBar.RibbonTabItem()
        Me.SuperTabItem15 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanelBoletas = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.SuperTabItemBoletas = New DevComponents.DotNetBar.SuperTabItem()
        Me.DgvListaBoletas = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.GroupPanel16 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LblInfoVal = New DevComponents.DotNetBar.LabelX()
        Me.GroupPanel15 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.BtnExportarBoletas = New DevComponents.DotNetBar.ButtonX()
        Me.CheckFechaVal = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.dtpFecFinVal = New System.Windows.Forms.DateTimePicker()
        Me.dtpFecIniVal = New System.Windows.Forms.DateTimePicker()
        Me.ButtonX19 = New DevComponents.DotNetBar.ButtonX()
        Me.CheckUltMesVal = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CheckHoyVal = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ChecMesAntVal = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CheckAyerVal = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ButtonItem2 = New DevComponents.DotNetBar.ButtonItem()
        Me.CmbCodloc = New System.Windows.Forms.ComboBox()
        Me.CmbCodlocGuias = New System.Windows.Forms.ComboBox()
        Me.LabelX52 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX50 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX54 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX53 = New DevComponents.DotNetBar.LabelX()
        Me.CheckTodos = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CheckNoContab = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CheckContab = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX56 = New DevComponents.DotNetBar.LabelX()
        Me.CmbUniNegPedidos = New System.Windows.Forms.ComboBox()
        Me.LabelX55 = New DevComponents.DotNetBar.LabelX()
        Me.CmbAnalisisPedido = New System.Windows.Forms.ComboBox()
        Me.ButtonItem4 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem5 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem6 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem7 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem11 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem12 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem10 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem8 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem9 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem13 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem30 = New DevComponents.DotNetBar.ButtonItem()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ButtonItem14 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem32 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem40 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem42 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem43 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem25 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem44 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem41 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem51 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem38 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem52 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem53 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem54 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem55 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem59 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem74 = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelX59 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX58 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX57 = New DevComponents.DotNetBar.LabelX()
        Me.CmbValeEstado = New System.Windows.Forms.ComboBox()
        Me.CmbValeFormaPago = New System.Windows.Forms.ComboBox()
        Me.CmbValeVendedor = New System.Windows.Forms.ComboBox()
        Me.BtnItemPosListadoDoc = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem16 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem21 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem27 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem3 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem29 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem60 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem61 = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelX60 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX63 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX61 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX64 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX66 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX65 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX67 = New DevComponents.DotNetBar.LabelX()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.ButtonItem62 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem63 = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelX68 = New DevComponents.DotNetBar.LabelX()
        Me.CmbCodSucPedido = New System.Windows.Forms.ComboBox()
        Me.LabelX51 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX69 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX70 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX71 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX72 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX73 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX74 = New DevComponents.DotNetBar.LabelX()
        Me.TxtAdicionalBoletas = New System.Windows.Forms.TextBox()
        Me.TxtDescuentosBoleta = New System.Windows.Forms.TextBox()
        Me.TxtTotalBoletas = New System.Windows.Forms.TextBox()
        Me.TxtSubtotalBoletas = New System.Windows.Forms.TextBox()
        Me.TxtNetoBoletas = New System.Windows.Forms.TextBox()
        Me.TxtExentoBoletas = New System.Windows.Forms.TextBox()
        Me.TxtIvaBoletas = New System.Windows.Forms.TextBox()
        Me.LabelX75 = New DevComponents.DotNetBar.LabelX()
        Me.CmbTipoDocBoletas = New System.Windows.Forms.ComboBox()
        Me.LabelX76 = New DevComponents.DotNetBar.LabelX()
        Me.CmbSucursalBoleta = New System.Windows.Forms.ComboBox()
        Me.LabelX77 = New DevComponents.DotNetBar.LabelX()
        Me.CmbCodsucCotizaciones = New System.Windows.Forms.ComboBox()
        Me.LabelX78 = New DevComponents.DotNetBar.LabelX()
        Me.CmbUniNegCotizaciones = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LabelX62 = New DevComponents.DotNetBar.LabelX()
        Me.CmbUsuarioS = New System.Windows.Forms.ComboBox()
        Me.LabelX79 = New DevComponents.DotNetBar.LabelX()
        Me.CmbUsuario = New System.Windows.Forms.ComboBox()
        Me.LabelX81 = New DevComponents.DotNetBar.LabelX()
        Me.CmbUsuariosPedidos = New System.Windows.Forms.ComboBox()
        Me.LabelX80 = New DevComponents.DotNetBar.LabelX()
        Me.CmbUsuariosCotizaciones = New System.Windows.Forms.ComboBox()
        Me.LabelX82 = New DevComponents.DotNetBar.LabelX()
        Me.cmbCajero = New System.Windows.Forms.ComboBox()
        Me.ButtonItem72 = New DevComponents.DotNetBar.ButtonItem()
        Me.BackgroundWorkerExcel = New System.ComponentModel.BackgroundWorker()
        Me.ContextMenuGrillas = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ButtonItem75 = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelX83 = New DevComponents.DotNetBar.LabelX()
        Me.CmbUniNegVales = New System.Windows.Forms.ComboBox()
        Me.SaveFileDialog1Exportacion = New System.Windows.Forms.SaveFileDialog()
        Me.RibbonBar19 = New DevComponents.DotNetBar.RibbonBar()
        Me.BtnItemPosConfig = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem15 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem28 = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonPanelContratos = New DevComponents.DotNetBar.RibbonPanel()
        Me.RibbonTabItemContratos = New DevComponents.DotNetBar.RibbonTabItem()
        Me.RibbonBar1 = New DevComponents.DotNetBar.RibbonBar()
        Me.ButtonItem33 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem39 = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemContainer1 = New DevComponents.DotNetBar.ItemContainer()
        Me.BtnContratosEmitidos = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnContratosPendientes = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnContratosFacturados = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnEmitirDte = New DevComponents.DotNetBar.ButtonX()
        Me.SuperTabControlPanelBContratos = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.SuperTabItemContratos = New DevComponents.DotNetBar.SuperTabItem()
        Me.DgvListaContratos = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.SuperTabControlPanelSinFacturar = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.SuperTabItemSinFacturar = New DevComponents.DotNetBar.SuperTabItem()
        Me.DgvContratosSinFacturar = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.GroupPanelSinFacturar = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.GrpSFTotales = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LblSFRut = New System.Windows.Forms.Label()
        Me.IntSFRut = New DevComponents.Editors.IntegerInput()
        Me.TxtSFDigVer = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.ChkSFTodosClientes = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LblSFMes = New System.Windows.Forms.Label()
        Me.CmbSFMes = New System.Windows.Forms.ComboBox()
        Me.LblSFAnio = New System.Windows.Forms.Label()
        Me.IntSFAnio = New DevComponents.Editors.IntegerInput()
        Me.LblSFDia = New System.Windows.Forms.Label()
        Me.CmbSFDia = New System.Windows.Forms.ComboBox()
        Me.LblSFUniNeg = New System.Windows.Forms.Label()
        Me.CmbSFUniNeg = New System.Windows.Forms.ComboBox()
        Me.LblSFEstado = New System.Windows.Forms.Label()
        Me.CmbSFEstadoDeuda = New System.Windows.Forms.ComboBox()
        Me.BtnSFFiltrar = New DevComponents.DotNetBar.ButtonX()
        Me.BtnSFExportar = New DevComponents.DotNetBar.ButtonX()
        Me.BtnSFCerrar = New DevComponents.DotNetBar.ButtonX()
        Me.LblSFInfo = New DevComponents.DotNetBar.LabelX()
        Me.LblSFFechaEmision = New System.Windows.Forms.Label()
        Me.DtpSFInicio = New System.Windows.Forms.DateTimePicker()
        Me.GroupPanel17 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.ButtonX4 = New DevComponents.DotNetBar.ButtonX()
        Me.LblInfoContrato = New DevComponents.DotNetBar.LabelX()
        Me.LblContratoTotal4 = New DevComponents.DotNetBar.LabelX()
        Me.LblContratoTotal3 = New DevComponents.DotNetBar.LabelX()
        Me.LblContratoTotal2 = New DevComponents.DotNetBar.LabelX()
        Me.LblContratoTotal1 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX89 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX90 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX91 = New DevComponents.DotNetBar.LabelX()
        Me.TxtTotalContrato3 = New System.Windows.Forms.TextBox()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.TxtTotalContrato4 = New System.Windows.Forms.TextBox()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.TxtTotalContrato1 = New System.Windows.Forms.TextBox()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.TxtTotalContrato2 = New System.Windows.Forms.TextBox()
        Me.MarcarTodoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DesmarcarTodasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ButtonItem64 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem65 = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonBar2 = New DevComponents.DotNetBar.RibbonBar()
        Me.BtnItemPosCierres = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnItemPosCierre = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnItemPosMovCaja = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnContabilizarCaja = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonBar20 = New DevComponents.DotNetBar.RibbonBar()
        Me.ItemContainer2 = New DevComponents.DotNetBar.ItemContainer()
        Me.ButtonItemPrmociones = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnFormasdePagoPVT = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnConceptosCaja = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonBarPuntoVentaVales = New DevComponents.DotNetBar.RibbonBar()
        Me.BtnItemPosIngVale = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemContainerPosListadoVales = New DevComponents.DotNetBar.ItemContainer()
        Me.BtnItemPosValesEmitidos = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnItemPosValesPendientes = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnItemPosValesEntregados = New DevComponents.DotNetBar.ButtonItem()
        Me.BackgroundWorker2 = New System.ComponentModel.BackgroundWorker()
        Me.LabelX84 = New DevComponents.DotNetBar.LabelX()
        Me.TxtRedondeolBoletas = New System.Windows.Forms.TextBox()
        Me.BtnPosIntegrado = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem68 = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelX85 = New DevComponents.DotNetBar.LabelX()
        Me.cmbNegocioDocumentos = New System.Windows.Forms.ComboBox()
        Me.LabelX86 = New DevComponents.DotNetBar.LabelX()
        Me.CmbTipoGUIA = New System.Windows.Forms.ComboBox()
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.DgvListaMovimientosdeCaja = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.GroupPanel19 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LblInfoListadoCierre = New DevComponents.DotNetBar.LabelX()
        Me.GroupPanel20 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.BtnFiltrarMovimientosdeCaja = New DevComponents.DotNetBar.ButtonX()
        Me.btnExportarGrillaMov = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonX22 = New DevComponents.DotNetBar.ButtonX()
        Me.CheckMesActualMovimientos = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CheckHoyMovimientos = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CheckMesAnteriorMovimientos = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.SuperTabItemListadoCierre = New DevComponents.DotNetBar.SuperTabItem()
        Me.LabelX103 = New DevComponents.DotNetBar.LabelX()
        Me.TextBoxX1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.IntegerInput7 = New DevComponents.Editors.IntegerInput()
        Me.CheckTodasMovimientos = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX105 = New DevComponents.DotNetBar.LabelX()
        Me.CmbCodlocMovimientosCierre = New System.Windows.Forms.ComboBox()
        Me.LabelX87 = New DevComponents.DotNetBar.LabelX()
        Me.CmbCajas = New System.Windows.Forms.ComboBox()
        Me.LabelX106 = New DevComponents.DotNetBar.LabelX()
        Me.CmbMovimientosCajeros = New System.Windows.Forms.ComboBox()
        Me.LabelX102 = New DevComponents.DotNetBar.LabelX()
        Me.CmbMovimientoEstado = New System.Windows.Forms.ComboBox()
        Me.LabelX104 = New DevComponents.DotNetBar.LabelX()
        Me.DtpMovimientosCierreInicio = New System.Windows.Forms.DateTimePicker()
        Me.DtpMovimientosCierreFinal = New System.Windows.Forms.DateTimePicker()
        Me.CheckPorFechaMovimientosCaja = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.txtTotalEfectivoSistema = New System.Windows.Forms.TextBox()
        Me.LabelX88 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX96 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX97 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX98 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX99 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX100 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX101 = New DevComponents.DotNetBar.LabelX()
        Me.txtTotalEfectivoCajas = New System.Windows.Forms.TextBox()
        Me.txtTotalDia = New System.Windows.Forms.TextBox()
        Me.txtTotalDifCajas = New System.Windows.Forms.TextBox()
        Me.txtTotalAperturas = New System.Windows.Forms.TextBox()
        Me.txtTotalSalidas = New System.Windows.Forms.TextBox()
        Me.txtTotalEntradas = New System.Windows.Forms.TextBox()
        Me.ButtonItem66 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem69 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem67 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem70 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem71 = New DevComponents.DotNetBar.ButtonItem()
        Me.btnNuevoDTE = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonBar24 = New DevComponents.DotNetBar.RibbonBar()
        Me.BtnConsultaPrecio = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelX107 = New DevComponents.DotNetBar.LabelX()
        Me.CmbDestinoNP = New System.Windows.Forms.ComboBox()
        Me.LabelX108 = New DevComponents.DotNetBar.LabelX()
        Me.CmbVendedorPedidos = New System.Windows.Forms.ComboBox()
        Me.ButtonItem73 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem76 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem77 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem78 = New DevComponents.DotNetBar.ButtonItem()
        Me.lblUniNegPed = New DevComponents.DotNetBar.LabelX()
        Me.lblUniNegCot = New DevComponents.DotNetBar.LabelX()
        Me.lblUniNegBol = New DevComponents.DotNetBar.LabelX()
        Me.lblUniNegDoc = New DevComponents.DotNetBar.LabelX()
        Me.ButtonItem80 = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonBar8 = New DevComponents.DotNetBar.RibbonBar()
        Me.BtnGestionaFolios = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnDescargaFolios = New DevComponents.DotNetBar.ButtonItem()
        Me.GroupPanel18 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.DtpContratoInicial = New System.Windows.Forms.DateTimePicker()
        Me.DtpContratoFinal = New System.Windows.Forms.DateTimePicker()
        Me.CheckBoxContratoRango = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CmbUsuariosContrato = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CheckBoxContratoVigente = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CheckBoxContratoTodo = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CheckBoxContratoVencido = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX92 = New DevComponents.DotNetBar.LabelX()
        Me.CheckBoxContratoResumen = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CheckBoxContratoDetalle = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX95 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX93 = New DevComponents.DotNetBar.LabelX()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.CheckBoxContratoActual = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CheckBoxContratoTodas = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CheckBoxContratoMesAnterior = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CheckBoxContratoHoy = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX94 = New DevComponents.DotNetBar.LabelX()
        Me.cmbHabilitados = New System.Windows.Forms.ComboBox()
        Me.TxtDigrutContrato = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.ButtonX7 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonX16 = New DevComponents.DotNetBar.ButtonX()
        Me.TxtrutContrato = New DevComponents.Editors.IntegerInput()
        Me.ButtonX18 = New DevComponents.DotNetBar.ButtonX()
        Me.cmbUnineg = New System.Windows.Forms.ComboBox()
        Me.LabelX109 = New DevComponents.DotNetBar.LabelX()
        Me.BackgroundWorker3 = New System.ComponentModel.BackgroundWorker()
        Me.rpEstacionamiento = New DevComponents.DotNetBar.RibbonPanel()
        Me.RibbonBar21 = New DevComponents.DotNetBar.RibbonBar()
        Me.btnIngreso = New DevComponents.DotNetBar.ButtonItem()
        Me.rtiEstacionamiento = New DevComponents.DotNetBar.RibbonTabItem()
        Me.btnSalida = New DevComponents.DotNetBar.ButtonItem()
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.dgvEstacionamiento = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.GroupPanel21 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.GroupPanel22 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.dtpEstDesde = New System.Windows.Forms.DateTimePicker()
        Me.dtpEstHasta = New System.Windows.Forms.DateTimePicker()
        Me.chEstRango = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.rbEstValesPendientes = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.rbEstValesTodos = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.rbEstValesCerrados = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.CheckBoxX22 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CheckBoxX23 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX120 = New DevComponents.DotNetBar.LabelX()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.LabelX121 = New DevComponents.DotNetBar.LabelX()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.rbMesActual = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.rbFecTodas = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.rbMesAnterior = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.rbHoy = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.btnEstFiltrar = New DevComponents.DotNetBar.ButtonX()
        Me.btnEstExportar = New DevComponents.DotNetBar.ButtonX()
        Me.btnEstCerrar = New DevComponents.DotNetBar.ButtonX()
        Me.stiEstacionamiento = New DevComponents.DotNetBar.SuperTabItem()
        Me.txtEstPatente = New System.Windows.Forms.TextBox()
        Me.btnGrillaEstacionamiento = New DevComponents.DotNetBar.ButtonItem()
        Me.rbEstAyer = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX110 = New DevComponents.DotNetBar.LabelX()
        Me.txtEstTotal = New System.Windows.Forms.TextBox()
        Me.btnEstImprimirVale = New DevComponents.DotNetBar.ButtonX()
        Me.BackgroundWorker4 = New System.ComponentModel.BackgroundWorker()
        Me.BtnCargaMasivaArt = New DevComponents.DotNetBar.ButtonItem()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bntCambioDestino = New DevComponents.DotNetBar.ButtonX()
        Me.btnCerrarValesPendientes = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX111 = New DevComponents.DotNetBar.LabelX()
        Me.cmbEstadoSii = New System.Windows.Forms.ComboBox()
        Me.checkPeriodoActualDoc = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.SuperTabControlPanel3 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.dgvDocumRecib = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.GroupPanel23 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.lblDocumRecibInfo = New DevComponents.DotNetBar.LabelX()
        Me.LabelX113 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX114 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX115 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX116 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX117 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX118 = New DevComponents.DotNetBar.LabelX()
        Me.txtDocumRecibAdicional = New System.Windows.Forms.TextBox()
        Me.txtDocumRecibTotalDescuentos = New System.Windows.Forms.TextBox()
        Me.txtDocumRecibTotalTotal = New System.Windows.Forms.TextBox()
        Me.txtDocumRecibTotalSubTotal = New System.Windows.Forms.TextBox()
        Me.txtDocumRecibTotalNeto = New System.Windows.Forms.TextBox()
        Me.txtDocumRecibTotalExento = New System.Windows.Forms.TextBox()
        Me.txtDocumRecibTotalMontoIva = New System.Windows.Forms.TextBox()
        Me.GroupPanel24 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LabelX126 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX128 = New DevComponents.DotNetBar.LabelX()
        Me.cmbDocumRecibCodsii = New System.Windows.Forms.ComboBox()
        Me.btnDocumRecibFiltrar = New DevComponents.DotNetBar.ButtonX()
        Me.btnDocumRecibExportar = New DevComponents.DotNetBar.ButtonX()
        Me.chxDocumRecibPorRango = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.dtpDocumRecibFechaHasta = New System.Windows.Forms.DateTimePicker()
        Me.dtpDocumRecibFechaDesde = New System.Windows.Forms.DateTimePicker()
        Me.txtDocumRecibRut = New DevComponents.Editors.IntegerInput()
        Me.btnDocumRecibCerrar = New DevComponents.DotNetBar.ButtonX()
        Me.chxDocumRecibMesActua = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chxDocumRecibHoy = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chxDocumRecibMesAnter = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chxDocumRecibPerioActua = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chxDocumRecibPerioAnter = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.stiDocumentosRecibidos = New DevComponents.DotNetBar.SuperTabItem()
        Me.LabelX119 = New DevComponents.DotNetBar.LabelX()
        Me.btnDocumRecib = New DevComponents.DotNetBar.ButtonItem()
        Me.txtDocumRecibDv = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX112 = New DevComponents.DotNetBar.LabelX()
        Me.txtDocumentosNumDocFiltro = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX123 = New DevComponents.DotNetBar.LabelX()
        Me.txtDocumRecibNumDoc = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX124 = New DevComponents.DotNetBar.LabelX()
        Me.txtBoletasNumDocFiltro = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnArticuloEquivalente = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemContainer3 = New DevComponents.DotNetBar.ItemContainer()
        Me.SuperTabControlPanel6 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.dgvRcofDetalles = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.GroupPanel25 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.lblRcofInfo = New DevComponents.DotNetBar.LabelX()
        Me.LabelX125 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX127 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX129 = New DevComponents.DotNetBar.LabelX()
        Me.txtRcofTotal41 = New System.Windows.Forms.TextBox()
        Me.txtRcofTotal61 = New System.Windows.Forms.TextBox()
        Me.txtRcofTotal39 = New System.Windows.Forms.TextBox()
        Me.GroupPanel26 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.btnRcofFiltrar = New DevComponents.DotNetBar.ButtonX()
        Me.btnRcofExportar = New DevComponents.DotNetBar.ButtonX()
        Me.chxRcofPorRango = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.dtpRcofHasta = New System.Windows.Forms.DateTimePicker()
        Me.dtpRcofDesde = New System.Windows.Forms.DateTimePicker()
        Me.btnRcofCerrar = New DevComponents.DotNetBar.ButtonX()
        Me.chxRcofMesActual = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chxRcofHoy = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chxRcofMesAnterior = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chxRcofPeriodoActual = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chxRcofPeriodoAnterior = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.stiRCOF = New DevComponents.DotNetBar.SuperTabItem()
        Me.LabelX130 = New DevComponents.DotNetBar.LabelX()
        Me.cmbRcofEstadoSii = New System.Windows.Forms.ComboBox()
        Me.chxRcofAyer = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chxRcofListarPorSecuenciaMasAlta = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.btnRcofGenerar = New DevComponents.DotNetBar.ButtonX()
        Me.BtnRegistroBoleta = New DevComponents.DotNetBar.ButtonItem()
        Me.btnListarRcof = New DevComponents.DotNetBar.ButtonItem()
        Me.btnListarCesion = New DevComponents.DotNetBar.ButtonItem()
        Me.dgvRcofDetallesEstadoSii = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvRcofDetallesFechaContable = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvRcofDetallesSecuencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvRcofDetallesFechaCreación = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvRcofDetallesCant39 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvRcofDetallesTotalRango39 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvRcofDetallesCant41 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvRcofDetallesCant61 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvRcofDetallesTrackID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvRcofDetallesDescSii = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvRcofDetallesTotal39 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvRcofDetallesTotal41 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvRcofDetallesTotal61 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LabelX122 = New DevComponents.DotNetBar.LabelX()
        Me.cmbEstadoComDocEmitidos = New System.Windows.Forms.ComboBox()
        Me.btnDocumEmitDescarXml = New DevComponents.DotNetBar.ButtonItem()
        Me.btnDocumRecibDescarXml = New DevComponents.DotNetBar.ButtonItem()
        Me.SuperTabControlPanel7 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.dgvCesionDetalles = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.GroupPanel27 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.lblCesionInfo = New DevComponents.DotNetBar.LabelX()
        Me.LabelX132 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX133 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX134 = New DevComponents.DotNetBar.LabelX()
        Me.txtCesionTotalNeto = New System.Windows.Forms.TextBox()
        Me.txtCesionTotalTotal = New System.Windows.Forms.TextBox()
        Me.txtCesionTotalIva = New System.Windows.Forms.TextBox()
        Me.GroupPanel28 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.btnCesionGenerar = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX135 = New DevComponents.DotNetBar.LabelX()
        Me.cmbCesionEstado = New System.Windows.Forms.ComboBox()
        Me.btnCesionFiltrar = New DevComponents.DotNetBar.ButtonX()
        Me.btnCesionExportar = New DevComponents.DotNetBar.ButtonX()
        Me.chCesionPorRango = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.dtpCesionHasta = New System.Windows.Forms.DateTimePicker()
        Me.dtpCesionDesde = New System.Windows.Forms.DateTimePicker()
        Me.btnCesionCerrar = New DevComponents.DotNetBar.ButtonX()
        Me.rbCesionMesActual = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.rbCesionAyer = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.rbCesionHoy = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.rbCesionMesAnterior = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.rbCesionPeriodoActual = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.rbCesionPeriodoAnterior = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.stiCesion = New DevComponents.DotNetBar.SuperTabItem()
        Me.DataGridViewTextBoxColumn29 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn30 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn31 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn32 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn33 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn34 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn35 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn36 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn37 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn38 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn39 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn40 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn41 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn42 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn43 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn44 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn45 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn46 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn47 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn48 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn49 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn50 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn51 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn52 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn53 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn54 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCesionDetallesSeleccion = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.dgvCesionDetallesAec = New DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn()
        Me.dgvCesionDetallesCsn = New DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn()
        Me.dgvCesionDetallesSii = New DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn()
        Me.dgvCesionDetallesCodsii = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCesionDetallesTipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCesionDetallesNuminv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCesionDetallesFormaPago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCesionDetallesFechaEmision = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCesionDetallesVencimiento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCesionDetallesAecFechaIngreso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCesionDetallesFechaTransferencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCesionDetallesCesionario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCesionDetallesDeudor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCesionDetallesIva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCesionDetallesNeto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCesionDetallesTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCesionDetallesEstadoSii = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCesionDetallesEstadoCesion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LabelX138 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX137 = New DevComponents.DotNetBar.LabelX()
        Me.txtPedidosNumeroPedido = New DevComponents.Editors.IntegerInput()
        Me.LabelX136 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX131 = New DevComponents.DotNetBar.LabelX()
        Me.txtCotNumPedido = New DevComponents.Editors.IntegerInput()
        Me.txtCotNumCotizacion = New DevComponents.Editors.IntegerInput()
        Me.txtPedidosOrdenCompra = New DevComponents.Editors.DoubleInput()
        Me.DataGridViewTextBoxColumn55 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn56 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnAutoServicio = New DevComponents.DotNetBar.ButtonItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblEstNumRegistros = New DevComponents.DotNetBar.LabelX()
        Me.btnEstacionamientoVistasGrillas = New DevComponents.DotNetBar.ButtonItem()
        Me.DataGridViewTextBoxColumn57 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn58 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn59 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnEstLprEntrada = New DevComponents.DotNetBar.ButtonItem()
        Me.btnEstLprSalida = New DevComponents.DotNetBar.ButtonItem()
        Me.btnDocumEmitDescarPdf = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem86 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem84 = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelX139 = New DevComponents.DotNetBar.LabelX()
        Me.cmbOrigenDoc = New System.Windows.Forms.ComboBox()
        Me.CheckAyerDoc = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.BtnInformeLPrecios = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnInformeVenDia = New DevComponents.DotNetBar.ButtonItem()
        Me.DataGridViewTextBoxColumn60 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn61 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnEstTresUno = New DevComponents.DotNetBar.ButtonItem()
        Me.dgvEstacionamientoCod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvEstacionamientoCodBarra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvEstacionamientoPatente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvEstacionamientoEntrada = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvEstacionamientoUsuarioEnt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvEstacionamientoSalida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvEstacionamientoUsuarioSal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvEstacionamientoLprIn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvEstacionamientoLprOut = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvEstacionamientoSalidaOk = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvEstacionamientoTipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvEstacionamientoEstadia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvEstacionamientoNumBoleta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvEstacionamientoMonto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RibbonItemBarInformesGra = New DevComponents.DotNetBar.RibbonBar()
        Me.ButtonItem24 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem18 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem20 = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonItemBarInformesCot = New DevComponents.DotNetBar.RibbonBar()
        Me.BtnCotInfporVendedor = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnCotInfporUniNeg = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnCotInfporAnalisis = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem23 = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonBar22 = New DevComponents.DotNetBar.RibbonBar()
        Me.BtnCotizar = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemContainer4 = New DevComponents.DotNetBar.ItemContainer()
        Me.BtnCotEmitidas = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem88 = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnCotPendientes = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonBar23 = New DevComponents.DotNetBar.RibbonBar()
        Me.btnEstadosOp = New DevComponents.DotNetBar.ButtonItem()
        Me.btnCanales = New DevComponents.DotNetBar.ButtonItem()
        Me.btnTipoActividad = New DevComponents.DotNetBar.ButtonItem()
        Me.btnInformeDGI = New DevComponents.DotNetBar.ButtonItem()
        Me.btnMovimientoFormasDePago = New DevComponents.DotNetBar.ButtonItem()
        Me.SuperTabControlPanel8 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.DgvMovimientoFormasDePago = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.GroupPanel29 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LabelX140 = New DevComponents.DotNetBar.LabelX()
        Me.TextBoxX2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.IntegerInput8 = New DevComponents.Editors.IntegerInput()
        Me.CheckBoxX18 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX141 = New DevComponents.DotNetBar.LabelX()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.LabelX142 = New DevComponents.DotNetBar.LabelX()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.LabelX143 = New DevComponents.DotNetBar.LabelX()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.LabelX144 = New DevComponents.DotNetBar.LabelX()
        Me.ComboBox9 = New System.Windows.Forms.ComboBox()
        Me.LabelX145 = New DevComponents.DotNetBar.LabelX()
        Me.DateTimePicker7 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker8 = New System.Windows.Forms.DateTimePicker()
        Me.CheckBoxX19 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ButtonX20 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonX21 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonX23 = New DevComponents.DotNetBar.ButtonX()
        Me.CheckBoxX20 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CheckBoxX21 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CheckBoxX24 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.SuperTabItemMovimientoFormasPago = New DevComponents.DotNetBar.SuperTabItem()
        Me.BtnListarArticulos = New DevComponents.DotNetBar.ButtonItem()
        Me.SuperTabControlPanel9 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.DgvListadoArt = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.GroupPanel30 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.lblInfoArt = New DevComponents.DotNetBar.LabelX()
        Me.LabelX146 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX147 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX148 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX149 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX150 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX151 = New DevComponents.DotNetBar.LabelX()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.GroupPanel31 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LabelX158 = New DevComponents.DotNetBar.LabelX()
        Me.cmbComercio = New System.Windows.Forms.ComboBox()
        Me.ButtonX24 = New DevComponents.DotNetBar.ButtonX()
        Me.TxtBusqueda = New System.Windows.Forms.TextBox()
        Me.LabelX152 = New DevComponents.DotNetBar.LabelX()
        Me.CmbbusquedaArt = New System.Windows.Forms.ComboBox()
        Me.LabelX153 = New DevComponents.DotNetBar.LabelX()
        Me.cmbSubFamArt = New System.Windows.Forms.ComboBox()
        Me.LabelX154 = New DevComponents.DotNetBar.LabelX()
        Me.cmbFamArt = New System.Windows.Forms.ComboBox()
        Me.LabelX155 = New DevComponents.DotNetBar.LabelX()
        Me.cmbCaracteristicaArt = New System.Windows.Forms.ComboBox()
        Me.cmbBodArt = New System.Windows.Forms.ComboBox()
        Me.LabelX156 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX157 = New DevComponents.DotNetBar.LabelX()
        Me.cmbListaPrecioArt = New System.Windows.Forms.ComboBox()
        Me.btnFiltrarArt = New DevComponents.DotNetBar.ButtonX()
        Me.btnExportarArt = New DevComponents.DotNetBar.ButtonX()
        Me.SuperTabItemArticulos = New DevComponents.DotNetBar.SuperTabItem()
        Me.ButtonItem85 = New DevComponents.DotNetBar.ButtonItem()
        Me.SuperTabControlPanel10 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.dgvListaOportunidades = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.GroupPanel33 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.btnCotizaOpor = New DevComponents.DotNetBar.ButtonX()
        Me.btnActividadOpor = New DevComponents.DotNetBar.ButtonX()
        Me.btnEstadoOpor = New DevComponents.DotNetBar.ButtonX()
        Me.GroupPanel32 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LabelX159 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX164 = New DevComponents.DotNetBar.LabelX()
        Me.dtpDesdeOpor = New System.Windows.Forms.DateTimePicker()
        Me.dtpHastaOpor = New System.Windows.Forms.DateTimePicker()
        Me.chbRangoOpor = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chbAyerOpor = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX161 = New DevComponents.DotNetBar.LabelX()
        Me.cmbEstado = New System.Windows.Forms.ComboBox()
        Me.LabelX162 = New DevComponents.DotNetBar.LabelX()
        Me.cmbCanal = New System.Windows.Forms.ComboBox()
        Me.LabelX163 = New DevComponents.DotNetBar.LabelX()
        Me.cmbProbabilidad = New System.Windows.Forms.ComboBox()
        Me.btnFiltraOpor = New DevComponents.DotNetBar.ButtonX()
        Me.btnExportOpor = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonX27 = New DevComponents.DotNetBar.ButtonX()
        Me.chbMesActualOpor = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chbHoyOpor = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chbMesAntOpor = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.SuperTabItemOportunidades = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel11 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.DgvListaActividades = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.GroupPanel34 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.BtnEliminaActividad = New DevComponents.DotNetBar.ButtonX()
        Me.BtnEstadoActividad = New DevComponents.DotNetBar.ButtonX()
        Me.GroupPanel35 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LabelX160 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX165 = New DevComponents.DotNetBar.LabelX()
        Me.DtpDesdeActividad = New System.Windows.Forms.DateTimePicker()
        Me.DtpHastaActividad = New System.Windows.Forms.DateTimePicker()
        Me.ChbRangoActividad = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ChbAyerActividad = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX166 = New DevComponents.DotNetBar.LabelX()
        Me.CmbEstadoActividad = New System.Windows.Forms.ComboBox()
        Me.LabelX167 = New DevComponents.DotNetBar.LabelX()
        Me.CmbTipoActividad = New System.Windows.Forms.ComboBox()
        Me.LabelX168 = New DevComponents.DotNetBar.LabelX()
        Me.CmbVendedorActividad = New System.Windows.Forms.ComboBox()
        Me.BtnFiltrarActividad = New DevComponents.DotNetBar.ButtonX()
        Me.BtnExportarActividad = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonX31 = New DevComponents.DotNetBar.ButtonX()
        Me.ChbActualActividad = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ChbHoyActividad = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ChbAntActividad = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.SuperTabItemActividades = New DevComponents.DotNetBar.SuperTabItem()
        Me.BtnEliminaOportunidad = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX169 = New DevComponents.DotNetBar.LabelX()
        Me.CmbActividadOpor = New System.Windows.Forms.ComboBox()
        Me.SuperTabControlPanel12 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.SuperTabItemConvertidas = New DevComponents.DotNetBar.SuperTabItem()
        Me.DgvListaConvertidas = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.GroupPanel37 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LabelX171 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX172 = New DevComponents.DotNetBar.LabelX()
        Me.DtpDesdeConvert = New System.Windows.Forms.DateTimePicker()
        Me.DtpHastaConvert = New System.Windows.Forms.DateTimePicker()
        Me.ChbRangoConvert = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ChbAyerConvertidas = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ButtonX30 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonX32 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonX33 = New DevComponents.DotNetBar.ButtonX()
        Me.ChbActualConvert = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ChbHoyConvertidas = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ChbAnteriorConvert = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX170 = New DevComponents.DotNetBar.LabelX()
        Me.txtIdCotización = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.BackgroundWorker5_WooCommerce = New System.ComponentModel.BackgroundWorker()
        Me.LabelX174 = New DevComponents.DotNetBar.LabelX()
        Me.CmbVendedorConvertida = New System.Windows.Forms.ComboBox()
        Me.LabelX173 = New DevComponents.DotNetBar.LabelX()
        Me.CmbVendedorOportunidad = New System.Windows.Forms.ComboBox()
        Me.ButtonX25 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonX15 = New DevComponents.DotNetBar.ButtonX()
        Me.btnExportarCotPDF = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelX175 = New DevComponents.DotNetBar.LabelX()
        Me.cmbVendedorCot = New System.Windows.Forms.ComboBox()
        Me.ChbMañanaActividad = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.SuperTabControlPanel13 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.dgvFacturasPagadas = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.GroupPanel36 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.lbInfoFacturasPagadas = New DevComponents.DotNetBar.LabelX()
        Me.LabelX177 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX178 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX179 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX180 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX181 = New DevComponents.DotNetBar.LabelX()
        Me.txtSaldoFacturasPagadas = New System.Windows.Forms.TextBox()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.txtTotalFacturasPagadas = New System.Windows.Forms.TextBox()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.txtPagadoFacturasPagadas = New System.Windows.Forms.TextBox()
        Me.SuperTabItemFacturasPagadas = New DevComponents.DotNetBar.SuperTabItem()
        Me.GroupPanel38 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LabelX187 = New DevComponents.DotNetBar.LabelX()
        Me.cmbCondicionFacturasPagadas = New System.Windows.Forms.ComboBox()
        Me.LabelX188 = New DevComponents.DotNetBar.LabelX()
        Me.cmbDocFacturasPagadas = New System.Windows.Forms.ComboBox()
        Me.LabelX191 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX192 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX193 = New DevComponents.DotNetBar.LabelX()
        Me.cmbCodPagFacturasPagadas = New System.Windows.Forms.ComboBox()
        Me.txtDvFacturasPagadas = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.btnFiltrarFacturasPagadas = New DevComponents.DotNetBar.ButtonX()
        Me.btnExportarFacturasPagadas = New DevComponents.DotNetBar.ButtonX()
        Me.chkRangoFacturasPagadas = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.dtpFecFinFacturasPagadas = New System.Windows.Forms.DateTimePicker()
        Me.dtpFecIniFacturasPagadas = New System.Windows.Forms.DateTimePicker()
        Me.txtRutFacturasPagadas = New DevComponents.Editors.IntegerInput()
        Me.btnFacturasPagadasCerrar = New DevComponents.DotNetBar.ButtonX()
        Me.chkMesActualFacturasPagadas = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkMesAnteriorFacturasPagadas = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkTodosFacturasPagadas = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.btnFacturasPagadas = New DevComponents.DotNetBar.ButtonItem()
        Me.txtDigcteCot = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.chbAñoActualOpor = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chbAñoAntOpor = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX176 = New DevComponents.DotNetBar.LabelX()
        Me.TxtNumGuia = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.BtnModoAutoServicio = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnMenuSoltarix = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnFiltrarGuias = New DevComponents.DotNetBar.ButtonX()
        Me.btnActualizaEstadoSIIGuias = New DevComponents.DotNetBar.ButtonX()
        Me.BackgroundWorkerSensorUsuario = New System.ComponentModel.BackgroundWorker()
        Me.btnSaldoDocDescarPdf = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnAbrirVale = New DevComponents.DotNetBar.ButtonX()
        Me.BtnEmitirBoleta = New DevComponents.DotNetBar.ButtonX()
        Me.LblEstadoCot = New DevComponents.DotNetBar.LabelX()
        Me.CmbEstadoCotEmitidas = New System.Windows.Forms.ComboBox()
        Me.LabelX182 = New DevComponents.DotNetBar.LabelX()
        Me.CmbFormaPagoFacturacion = New System.Windows.Forms.ComboBox()
        Me.BtnInfSaldoDoc = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem87 = New DevComponents.DotNetBar.ButtonItem()
        Me.dgvDocumRecibTipoDte = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvDocumRecibCodsii = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvDocumRecibFolio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvDocumRecibFechaEmision = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvDocumRecibFechaVencimiento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvDocumRecibFechaRecepSii = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvDocumRecibRut = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvDocumRecibNombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvDocumRecibNumeroItem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvDocumRecibSubTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvDocumRecibDescuento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvDocumRecibRecargo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvDocumRecibExento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvDocumRecibNeto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvDocumRecibIva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvDocumRecibAdicional = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvDocumRecibTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvDocumRecibHash = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvDocumRecibEstadoSii = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvDocumRecibMotivoSii = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn62 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LblAcuse = New DevComponents.DotNetBar.LabelX()
        Me.cmbEstadoAcuse = New System.Windows.Forms.ComboBox()
        Me.Rechazar = New DevComponents.DotNetBar.ButtonX()
        Me.BtnAceptar = New DevComponents.DotNetBar.ButtonX()
        Me.btnActualizaEstadoDTEDoc = New DevComponents.DotNetBar.ButtonX()
        Me.BtnFiltrarDoc = New DevComponents.DotNetBar.ButtonX()
        Me.BtnKlapConf = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemContainer16 = New DevComponents.DotNetBar.ItemContainer()
        Me.BtnGenerarDeuda = New DevComponents.DotNetBar.ButtonX()
        Me.rbEstValesDeuda = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.SuperTabControlPanel14 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.DgvGuiaDetallada = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.GroupPanel39 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LblInfoGD = New DevComponents.DotNetBar.LabelX()
        Me.LabelX184 = New DevComponents.DotNetBar.LabelX()
        Me.TxbTotalGD = New System.Windows.Forms.TextBox()
        Me.GroupPanel40 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.BtnFiltrarGD = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX196 = New DevComponents.DotNetBar.LabelX()
        Me.TxbNumGuiaGD = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX197 = New DevComponents.DotNetBar.LabelX()
        Me.CmbTipoGuiaGD = New System.Windows.Forms.ComboBox()
        Me.LabelX198 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX199 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX200 = New DevComponents.DotNetBar.LabelX()
        Me.CmbGDSucursal = New System.Windows.Forms.ComboBox()
        Me.TxbDvGD = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.BtnExportarGD = New DevComponents.DotNetBar.ButtonX()
        Me.ChkPorRangoGD = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.DtpFechaTerminoGD = New System.Windows.Forms.DateTimePicker()
        Me.DtpFechaInicioGD = New System.Windows.Forms.DateTimePicker()
        Me.TxbRutCteGD = New DevComponents.Editors.IntegerInput()
        Me.ButtonX34 = New DevComponents.DotNetBar.ButtonX()
        Me.ChkGDMesActual = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ChkGDHoy = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ChkGDMesAnterior = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ChkGDAnioAnterior = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.SPIGuiasDetalladas = New DevComponents.DotNetBar.SuperTabItem()
        Me.ChkGDAnioActual = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.BtnGuiasDetallada = New DevComponents.DotNetBar.ButtonItem()
        Me.CmbItemGD = New System.Windows.Forms.ComboBox()
        Me.LabelX202 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX183 = New DevComponents.DotNetBar.LabelX()
        Me.CmbUninegGD = New System.Windows.Forms.ComboBox()
        Me.BtnPreciosHistoricos = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemContainer17 = New DevComponents.DotNetBar.ItemContainer()
        Me.BtnContSinFacturar = New DevComponents.DotNetBar.ButtonItem()
        Me.CmbTipoContrato = New System.Windows.Forms.ComboBox()
        Me.LabelX185 = New DevComponents.DotNetBar.LabelX()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CmbTipoContratoSF = New System.Windows.Forms.ComboBox()
        Me.RibbonBarPuntoVentaCotizacion = New DevComponents.DotNetBar.RibbonBar()
        Me.ItemContainer18 = New DevComponents.DotNetBar.ItemContainer()
        Me.BtnCotiEmitidas = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnCotiPendientes = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnCotiCerradas = New DevComponents.DotNetBar.ButtonItem()
        Me.CmbEstadoArticulos = New System.Windows.Forms.ComboBox()
        Me.LabelX186 = New DevComponents.DotNetBar.LabelX()
        Me.BtnValesFacturados = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnSaldoPedidosPendientes = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnZonas = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnDescuentoEst = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnCobrarEst = New DevComponents.DotNetBar.ButtonX()
        Me.txtEstVales = New System.Windows.Forms.TextBox()
        Me.LabelX189 = New DevComponents.DotNetBar.LabelX()
        Me.BtnInformeComple = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnDoctoDetallados = New DevComponents.DotNetBar.ButtonItem()
        Me.SuperTabControlPanel15 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.DgvDocDetallado = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.GroupPanel41 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LabelX190 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX194 = New DevComponents.DotNetBar.LabelX()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.GroupPanel42 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.CmbUniNegDocDet = New System.Windows.Forms.ComboBox()
        Me.CmbItemDocDet = New System.Windows.Forms.ComboBox()
        Me.LabelX195 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX201 = New DevComponents.DotNetBar.LabelX()
        Me.ChkAnioActDocDet = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.BtnFiltarDocDet = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX203 = New DevComponents.DotNetBar.LabelX()
        Me.TxbNumDocDet = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX204 = New DevComponents.DotNetBar.LabelX()
        Me.CmbTipoDocDet = New System.Windows.Forms.ComboBox()
        Me.LabelX205 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX206 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX207 = New DevComponents.DotNetBar.LabelX()
        Me.CmbSucDocDet = New System.Windows.Forms.ComboBox()
        Me.TxbDvDocDet = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.BtnExpDocDet = New DevComponents.DotNetBar.ButtonX()
        Me.ChkPorRengoDocDet = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.DtpFecFinDocDet = New System.Windows.Forms.DateTimePicker()
        Me.DtpFecIniDocDet = New System.Windows.Forms.DateTimePicker()
        Me.TxbRutDocDeta = New DevComponents.Editors.IntegerInput()
        Me.ButtonX29 = New DevComponents.DotNetBar.ButtonX()
        Me.ChkMesActDocDet = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ChkHoyDocDet = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ChkMesAntDocDet = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ChkAnioAntDocDet = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.STIDoctoDetallado = New DevComponents.DotNetBar.SuperTabItem()
        Me.ItemContainer19 = New DevComponents.DotNetBar.ItemContainer()
        Me.BtnImprimirArticulos = New DevComponents.DotNetBar.ButtonItem()
        Me.cmsSeleccionar = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SeleccionarTodosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DesmarcarTodosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RibbonControl1.SuspendLayout()
        Me.BtnCotAceptadas.SuspendLayout()
        Me.RibbonPanelPed.SuspendLayout()
        Me.RibbonPanelContratos.SuspendLayout()
        Me.RibbonPanelDoC.SuspendLayout()
        Me.RibbonPanelPOS.SuspendLayout()
        Me.rpEstacionamiento.SuspendLayout()
        Me.RibbonPanelInformes.SuspendLayout()
        Me.RibbonPanelTablas.SuspendLayout()
        Me.RibbonPanelHerr.SuspendLayout()
        Me.RibbonPanelAddon.SuspendLayout()
        Me.Bar1.SuspendLayout()
        Me.SuperTabControl1.SuspendLayout()
        Me.SuperTabControlPanelCotizaciones.SuspendLayout()
        Me.SuperTabControlPanelPedidos.SuspendLayout()
        Me.SuperTabControlPanelCotiPVT.SuspendLayout()
        Me.SuperTabControlPanelDocumentos.SuspendLayout()
        Me.SuperTabControlPanel4.SuspendLayout()
        Me.SuperTabControlPanelGuias.SuspendLayout()
        Me.SuperTabControlPanel5.SuspendLayout()
        Me.TabItemGuia.SuspendLayout()
        Me.SuperTabControlPanelBoletas.SuspendLayout()
        Me.SuperTabControlPanelBContratos.SuspendLayout()
        Me.SuperTabControlPanelSinFacturar.SuspendLayout()
        Me.SuperTabControlPanel1.SuspendLayout()
        Me.SuperTabControlPanel2.SuspendLayout()
        Me.SuperTabControlPanel3.SuspendLayout()
        Me.SuperTabControlPanel6.SuspendLayout()
        Me.SuperTabControlPanel7.SuspendLayout()
        Me.SuperTabControlPanel8.SuspendLayout()
        Me.SuperTabControlPanel9.SuspendLayout()
        Me.SuperTabControlPanel10.SuspendLayout()
        Me.SuperTabControlPanel11.SuspendLayout()
        Me.SuperTabControlPanel12.SuspendLayout()
        Me.SuperTabControlPanel13.SuspendLayout()
        Me.SuperTabControlPanel14.SuspendLayout()
        Me.SuperTabControlPanel15.SuspendLayout()
        Me.GroupPanel1.SuspendLayout()
        Me.GroupPanel2.SuspendLayout()
        Me.GroupPanel3.SuspendLayout()
        Me.GroupPanel4.SuspendLayout()
        Me.GroupPanelCotiPVTTotales.SuspendLayout()
        Me.GroupPanelCotiPVTFiltros.SuspendLayout()
        Me.GroupPanel5.SuspendLayout()
        Me.GroupPanel6.SuspendLayout()
        Me.GroupPanel7.SuspendLayout()
        Me.GroupPanel8.SuspendLayout()
        Me.GroupPanel13.SuspendLayout()
        Me.GroupPanel14.SuspendLayout()
        Me.GroupPanel9.SuspendLayout()
        Me.GroupPanel10.SuspendLayout()
        Me.GroupPanel11.SuspendLayout()
        Me.GroupPanel12.SuspendLayout()
        Me.GroupPanel16.SuspendLayout()
        Me.GroupPanel15.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupPanelSinFacturar.SuspendLayout()
        Me.GrpSFTotales.SuspendLayout()
        Me.GroupPanel17.SuspendLayout()
        Me.GroupPanel19.SuspendLayout()
        Me.GroupPanel20.SuspendLayout()
        Me.GroupPanel18.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupPanel21.SuspendLayout()
        Me.GroupPanel22.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupPanel23.SuspendLayout()
        Me.GroupPanel24.SuspendLayout()
        Me.GroupPanel25.SuspendLayout()
        Me.GroupPanel26.SuspendLayout()
        Me.GroupPanel27.SuspendLayout()
        Me.GroupPanel28.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupPanel29.SuspendLayout()
        Me.GroupPanel30.SuspendLayout()
        Me.GroupPanel31.SuspendLayout()
        Me.GroupPanel33.SuspendLayout()
        Me.GroupPanel32.SuspendLayout()
        Me.GroupPanel34.SuspendLayout()
        Me.GroupPanel35.SuspendLayout()
        Me.GroupPanel37.SuspendLayout()
        Me.GroupPanel36.SuspendLayout()
        Me.GroupPanel38.SuspendLayout()
        Me.GroupPanel39.SuspendLayout()
        Me.GroupPanel40.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupPanel41.SuspendLayout()
        Me.GroupPanel42.SuspendLayout()
        Me.NuevaVentana.SuspendLayout()
        Me.ContextMenuGrillas.SuspendLayout()
        Me.cmsSeleccionar.SuspendLayout()
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvListaCotizaciones, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvListaPedidos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvListaCotiPVT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvListaDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewX1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvListaGuias, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewX2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewX3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvListaBoletas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvListaContratos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvContratosSinFacturar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvListaMovimientosdeCaja, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvEstacionamiento, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvDocumRecib, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvRcofDetalles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvCesionDetalles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvMovimientoFormasDePago, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvListadoArt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvListaOportunidades, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvListaActividades, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvListaConvertidas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFacturasPagadas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvGuiaDetallada, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvDocDetallado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRutcteCot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtrutCteped, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtrutCotiPVT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNumeroCotiPVT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtrutCteDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IntegerInput1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IntegerInput2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtrutcteGuia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IntegerInput3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IntegerInput4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IntegerInput5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IntegerInput6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IntSFRut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IntSFAnio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IntegerInput7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtrutContrato, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDocumRecibRut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPedidosNumeroPedido, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCotNumPedido, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCotNumCotizacion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPedidosOrdenCompra, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IntegerInput8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRutFacturasPagadas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxbRutCteGD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxbRutDocDeta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RibbonControl1
        '
        Me.RibbonControl1.Controls.Add(Me.BtnCotAceptadas)
        Me.RibbonControl1.Controls.Add(Me.RibbonPanelPed)
        Me.RibbonControl1.Controls.Add(Me.RibbonPanelContratos)
        Me.RibbonControl1.Controls.Add(Me.RibbonPanelDoC)
        Me.RibbonControl1.Controls.Add(Me.RibbonPanelPOS)
        Me.RibbonControl1.Controls.Add(Me.rpEstacionamiento)
        Me.RibbonControl1.Controls.Add(Me.RibbonPanelInformes)
        Me.RibbonControl1.Controls.Add(Me.RibbonPanelTablas)
        Me.RibbonControl1.Controls.Add(Me.RibbonPanelHerr)
        Me.RibbonControl1.Controls.Add(Me.RibbonPanelAddon)
        Me.RibbonControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RibbonControl1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.RibbonTabItemCot, Me.RibbonTabItemPed, Me.RibbonTabItemContratos, Me.RibbonTabItemdoC, Me.RibbonTabItemPuntodeVentas, Me.rtiEstacionamiento, Me.Reportes4, Me.Tablas2, Me.Herramientas6, Me.RibbonTabItemAddons, Me.RibbonTabItem1, Me.RibbonTabItem2, Me.RibbonTabItem3, Me.RibbonTabItem4, Me.RibbonTabItem5, Me.RibbonTabItem6, Me.RibbonTabItem7})
        Me.RibbonControl1.Location = New System.Drawing.Point(5, 1)
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.QuickToolbarItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.Office2007StartButton1})
        Me.RibbonControl1.Size = New System.Drawing.Size(1270, 196)
        Me.RibbonControl1.TabIndex = 0
        '
        'BtnCotAceptadas
        '
        Me.BtnCotAceptadas.Controls.Add(Me.RibbonItemBarInformesGra)
        Me.BtnCotAceptadas.Controls.Add(Me.RibbonItemBarInformesCot)
        Me.BtnCotAceptadas.Controls.Add(Me.RibbonBar23)
        Me.BtnCotAceptadas.Controls.Add(Me.RibbonBar16)
        Me.BtnCotAceptadas.Controls.Add(Me.RibbonBar22)
        Me.BtnCotAceptadas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnCotAceptadas.Location = New System.Drawing.Point(0, 26)
        Me.BtnCotAceptadas.Name = "BtnCotAceptadas"
        Me.BtnCotAceptadas.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.BtnCotAceptadas.Size = New System.Drawing.Size(1270, 170)
        Me.BtnCotAceptadas.TabIndex = 1
        '
        'RibbonBar22
        '
        Me.RibbonBar22.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar22.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BtnCotizar, Me.ItemContainer4, Me.btnExportarCotPDF})
        Me.RibbonBar22.Location = New System.Drawing.Point(3, 0)
        Me.RibbonBar22.Name = "RibbonBar22"
        Me.RibbonBar22.Size = New System.Drawing.Size(320, 167)
        Me.RibbonBar22.TabIndex = 0
        Me.RibbonBar22.Text = "Cotizaciones"
        '
        'BtnCotizar
        '
        Me.BtnCotizar.Name = "BtnCotizar"
        Me.BtnCotizar.Text = "Cotizar"
        '
        'ItemContainer4
        '
        Me.ItemContainer4.Name = "ItemContainer4"
        Me.ItemContainer4.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer4.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BtnCotEmitidas, Me.ButtonItem88, Me.BtnCotPendientes})
        '
        'BtnCotEmitidas
        '
        Me.BtnCotEmitidas.Name = "BtnCotEmitidas"
        Me.BtnCotEmitidas.Text = "Cotizaciones Emitidas"
        '
        'ButtonItem88
        '
        Me.ButtonItem88.Name = "ButtonItem88"
        Me.ButtonItem88.Text = "Cotizaciones Aceptadas"
        '
        'BtnCotPendientes
        '
        Me.BtnCotPendientes.Name = "BtnCotPendientes"
        Me.BtnCotPendientes.Text = "Cotizaciones Pendientes"
        '
        'btnExportarCotPDF
        '
        Me.btnExportarCotPDF.Name = "btnExportarCotPDF"
        Me.btnExportarCotPDF.Text = "Descargar PDF"
        '
        'RibbonBar16
        '
        Me.RibbonBar16.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar16.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BtnOportunidad, Me.ItemContainer7})
        Me.RibbonBar16.Location = New System.Drawing.Point(323, 0)
        Me.RibbonBar16.Name = "RibbonBar16"
        Me.RibbonBar16.Size = New System.Drawing.Size(224, 167)
        Me.RibbonBar16.TabIndex = 1
        Me.RibbonBar16.Text = "Oportunidades"
        '
        'BtnOportunidad
        '
        Me.BtnOportunidad.Name = "BtnOportunidad"
        Me.BtnOportunidad.Text = "Nueva Oportunidad"
        '
        'ItemContainer7
        '
        Me.ItemContainer7.Name = "ItemContainer7"
        Me.ItemContainer7.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer7.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnOportunidades, Me.btnConvertidas, Me.btnActividades})
        '
        'btnOportunidades
        '
        Me.btnOportunidades.Name = "btnOportunidades"
        Me.btnOportunidades.Text = "Oportunidades"
        '
        'btnConvertidas
        '
        Me.btnConvertidas.Name = "btnConvertidas"
        Me.btnConvertidas.Text = "Convertidas"
        '
        'btnActividades
        '
        Me.btnActividades.Name = "btnActividades"
        Me.btnActividades.Text = "Actividades"
        '
        'RibbonBar23
        '
        Me.RibbonBar23.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar23.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnEstadosOp, Me.btnCanales, Me.btnTipoActividad})
        Me.RibbonBar23.Location = New System.Drawing.Point(547, 0)
        Me.RibbonBar23.Name = "RibbonBar23"
        Me.RibbonBar23.Size = New System.Drawing.Size(254, 167)
        Me.RibbonBar23.TabIndex = 2
        Me.RibbonBar23.Text = "Configuración CRM"
        '
        'btnEstadosOp
        '
        Me.btnEstadosOp.Name = "btnEstadosOp"
        Me.btnEstadosOp.Text = "Estados"
        '
        'btnCanales
        '
        Me.btnCanales.Name = "btnCanales"
        Me.btnCanales.Text = "Canales"
        '
        'btnTipoActividad
        '
        Me.btnTipoActividad.Name = "btnTipoActividad"
        Me.btnTipoActividad.Text = "Tipos de Actividad"
        '
        'RibbonItemBarInformesCot
        '
        Me.RibbonItemBarInformesCot.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonItemBarInformesCot.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BtnCotInfporVendedor, Me.BtnCotInfporUniNeg, Me.BtnCotInfporAnalisis, Me.ButtonItem23})
        Me.RibbonItemBarInformesCot.Location = New System.Drawing.Point(801, 0)
        Me.RibbonItemBarInformesCot.Name = "RibbonItemBarInformesCot"
        Me.RibbonItemBarInformesCot.Size = New System.Drawing.Size(638, 167)
        Me.RibbonItemBarInformesCot.TabIndex = 3
        Me.RibbonItemBarInformesCot.Text = "Informes"
        '
        'BtnCotInfporVendedor
        '
        Me.BtnCotInfporVendedor.Name = "BtnCotInfporVendedor"
        Me.BtnCotInfporVendedor.Text = "Cotizaciones por Vendedor"
        '
        'BtnCotInfporUniNeg
        '
        Me.BtnCotInfporUniNeg.Name = "BtnCotInfporUniNeg"
        Me.BtnCotInfporUniNeg.Text = "Por Unidad de Negocio"
        '
        'BtnCotInfporAnalisis
        '
        Me.BtnCotInfporAnalisis.Name = "BtnCotInfporAnalisis"
        Me.BtnCotInfporAnalisis.Text = "Por Análisis"
        '
        'ButtonItem23
        '
        Me.ButtonItem23.Name = "ButtonItem23"
        Me.ButtonItem23.Text = "Cotizaciones por Artículo (Detalle)"
        '
        'RibbonItemBarInformesGra
        '
        Me.RibbonItemBarInformesGra.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonItemBarInformesGra.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem24, Me.ButtonItem18, Me.ButtonItem20})
        Me.RibbonItemBarInformesGra.Location = New System.Drawing.Point(1439, 0)
        Me.RibbonItemBarInformesGra.Name = "RibbonItemBarInformesGra"
        Me.RibbonItemBarInformesGra.Size = New System.Drawing.Size(308, 167)
        Me.RibbonItemBarInformesGra.TabIndex = 4
        Me.RibbonItemBarInformesGra.Text = "Gráficos"
        '
        'ButtonItem24
        '
        Me.ButtonItem24.Name = "ButtonItem24"
        Me.ButtonItem24.Text = "Gráfico de Cotizaciones"
        '
        'ButtonItem18
        '
        Me.ButtonItem18.Name = "ButtonItem18"
        Me.ButtonItem18.Text = "Gráfico 2"
        Me.ButtonItem18.Visible = False
        '
        'ButtonItem20
        '
        Me.ButtonItem20.Name = "ButtonItem20"
        Me.ButtonItem20.Text = "Gráfico 3"
        Me.ButtonItem20.Visible = False
        '
        'RibbonPanelPed
        '
        Me.RibbonPanelPed.Controls.Add(Me.RibbonBar5)
        Me.RibbonPanelPed.Controls.Add(Me.BtnDespachar)
        Me.RibbonPanelPed.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanelPed.Location = New System.Drawing.Point(0, 26)
        Me.RibbonPanelPed.Name = "RibbonPanelPed"
        Me.RibbonPanelPed.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.RibbonPanelPed.Size = New System.Drawing.Size(1270, 170)
        Me.RibbonPanelPed.TabIndex = 2
        Me.RibbonPanelPed.Visible = False
        '
        'BtnDespachar
        '
        Me.BtnDespachar.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnDespachar.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BtnPedido, Me.BtnDespacharPed, Me.ItemContainer11, Me.ButtonItem80})
        Me.BtnDespachar.Location = New System.Drawing.Point(3, 0)
        Me.BtnDespachar.Name = "BtnDespachar"
        Me.BtnDespachar.Size = New System.Drawing.Size(476, 167)
        Me.BtnDespachar.TabIndex = 0
        Me.BtnDespachar.Text = "Pedidos"
        '
        'BtnPedido
        '
        Me.BtnPedido.Name = "BtnPedido"
        Me.BtnPedido.Text = "Nota de Pedido"
        '
        'BtnDespacharPed
        '
        Me.BtnDespacharPed.Name = "BtnDespacharPed"
        Me.BtnDespacharPed.Text = "Consolidar Pedidos"
        '
        'ItemContainer11
        '
        Me.ItemContainer11.Name = "ItemContainer11"
        Me.ItemContainer11.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer11.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BtnPedidosEmitidos, Me.BtnPedidosPendientes, Me.BtnPedidosEntregados})
        '
        'BtnPedidosEmitidos
        '
        Me.BtnPedidosEmitidos.Name = "BtnPedidosEmitidos"
        Me.BtnPedidosEmitidos.Text = "Pedidos Emitidos"
        '
        'BtnPedidosPendientes
        '
        Me.BtnPedidosPendientes.Name = "BtnPedidosPendientes"
        Me.BtnPedidosPendientes.Text = "Pedidos Pendientes"
        '
        'BtnPedidosEntregados
        '
        Me.BtnPedidosEntregados.Name = "BtnPedidosEntregados"
        Me.BtnPedidosEntregados.Text = "Pedidos Entregados"
        '
        'ButtonItem80
        '
        Me.ButtonItem80.Name = "ButtonItem80"
        Me.ButtonItem80.Text = "Importar Pedidos"
        '
        'RibbonBar5
        '
        Me.RibbonBar5.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar5.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BtnPedInfPorVendedor, Me.ButtonItem30, Me.ButtonItem73, Me.ButtonItem77, Me.ButtonItem87, Me.BtnSaldoPedidosPendientes})
        Me.RibbonBar5.Location = New System.Drawing.Point(479, 0)
        Me.RibbonBar5.Name = "RibbonBar5"
        Me.RibbonBar5.Size = New System.Drawing.Size(896, 167)
        Me.RibbonBar5.TabIndex = 1
        Me.RibbonBar5.Text = "Informes"
        '
        'BtnPedInfPorVendedor
        '
        Me.BtnPedInfPorVendedor.Name = "BtnPedInfPorVendedor"
        Me.BtnPedInfPorVendedor.Text = "Pedidos por Vendedor"
        '
        'ButtonItem30
        '
        Me.ButtonItem30.Name = "ButtonItem30"
        Me.ButtonItem30.Text = "Pedidos por Artículo"
        '
        'ButtonItem73
        '
        Me.ButtonItem73.Name = "ButtonItem73"
        Me.ButtonItem73.Text = "Resumen Anual de Pedidos"
        '
        'ButtonItem77
        '
        Me.ButtonItem77.Name = "ButtonItem77"
        Me.ButtonItem77.Text = "Traza de Pedidos (Excel)"
        '
        'ButtonItem87
        '
        Me.ButtonItem87.Name = "ButtonItem87"
        Me.ButtonItem87.Text = "Informe de Pedidos"
        '
        'BtnSaldoPedidosPendientes
        '
        Me.BtnSaldoPedidosPendientes.Name = "BtnSaldoPedidosPendientes"
        Me.BtnSaldoPedidosPendientes.Text = "Saldo Pedidos Pendientes"
        '
        'RibbonPanelContratos
        '
        Me.RibbonPanelContratos.Controls.Add(Me.RibbonBar1)
        Me.RibbonPanelContratos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanelContratos.Location = New System.Drawing.Point(0, 26)
        Me.RibbonPanelContratos.Name = "RibbonPanelContratos"
        Me.RibbonPanelContratos.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.RibbonPanelContratos.Size = New System.Drawing.Size(1270, 170)
        Me.RibbonPanelContratos.TabIndex = 3
        Me.RibbonPanelContratos.Visible = False
        '
        'RibbonBar1
        '
        Me.RibbonBar1.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem33, Me.ButtonItem39, Me.ButtonItem28, Me.ItemContainer1, Me.BtnContSinFacturar})
        Me.RibbonBar1.Location = New System.Drawing.Point(3, 0)
        Me.RibbonBar1.Name = "RibbonBar1"
        Me.RibbonBar1.Size = New System.Drawing.Size(686, 167)
        Me.RibbonBar1.TabIndex = 0
        Me.RibbonBar1.Text = "Contratos"
        '
        'ButtonItem33
        '
        Me.ButtonItem33.Name = "ButtonItem33"
        Me.ButtonItem33.Text = "Ingreso de Contratos"
        '
        'ButtonItem39
        '
        Me.ButtonItem39.Name = "ButtonItem39"
        Me.ButtonItem39.Text = "Facturar Contratos"
        '
        'ButtonItem28
        '
        Me.ButtonItem28.Name = "ButtonItem28"
        Me.ButtonItem28.Text = "Duplicación Masiva"
        '
        'ItemContainer1
        '
        Me.ItemContainer1.Name = "ItemContainer1"
        Me.ItemContainer1.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer1.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BtnContratosEmitidos, Me.BtnContratosPendientes, Me.BtnContratosFacturados})
        '
        'BtnContratosEmitidos
        '
        Me.BtnContratosEmitidos.Name = "BtnContratosEmitidos"
        Me.BtnContratosEmitidos.Text = "Contratos Emitidos"
        '
        'BtnContratosPendientes
        '
        Me.BtnContratosPendientes.Name = "BtnContratosPendientes"
        Me.BtnContratosPendientes.Text = "Detalle Contratos"
        '
        'BtnContratosFacturados
        '
        Me.BtnContratosFacturados.Name = "BtnContratosFacturados"
        Me.BtnContratosFacturados.Text = "Contratos Facturados"
        '
        'BtnContSinFacturar
        '
        Me.BtnContSinFacturar.Name = "BtnContSinFacturar"
        Me.BtnContSinFacturar.Text = "Contratos sin Facturar"
        '
        'RibbonPanelDoC
        '
        Me.RibbonPanelDoC.Controls.Add(Me.RibbonBar3)
        Me.RibbonPanelDoC.Controls.Add(Me.RibbonBar14)
        Me.RibbonPanelDoC.Controls.Add(Me.RibbonBar7)
        Me.RibbonPanelDoC.Controls.Add(Me.RibbonBar8)
        Me.RibbonPanelDoC.Controls.Add(Me.RibbonBar6)
        Me.RibbonPanelDoC.Controls.Add(Me.RibbonBar4)
        Me.RibbonPanelDoC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanelDoC.Location = New System.Drawing.Point(0, 26)
        Me.RibbonPanelDoC.Name = "RibbonPanelDoC"
        Me.RibbonPanelDoC.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.RibbonPanelDoC.Size = New System.Drawing.Size(1270, 170)
        Me.RibbonPanelDoC.TabIndex = 4
        Me.RibbonPanelDoC.Visible = False
        '
        'RibbonBar4
        '
        Me.RibbonBar4.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar4.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BtnIngresoDocumentos, Me.BtnRegistroBoleta, Me.ItemContainer6})
        Me.RibbonBar4.Location = New System.Drawing.Point(3, 0)
        Me.RibbonBar4.Name = "RibbonBar4"
        Me.RibbonBar4.Size = New System.Drawing.Size(362, 167)
        Me.RibbonBar4.TabIndex = 0
        Me.RibbonBar4.Text = "Documentos"
        '
        'BtnIngresoDocumentos
        '
        Me.BtnIngresoDocumentos.Name = "BtnIngresoDocumentos"
        Me.BtnIngresoDocumentos.Text = "Documentos"
        '
        'BtnRegistroBoleta
        '
        Me.BtnRegistroBoleta.Name = "BtnRegistroBoleta"
        Me.BtnRegistroBoleta.Text = "Registro de Boletas"
        '
        'ItemContainer6
        '
        Me.ItemContainer6.Name = "ItemContainer6"
        Me.ItemContainer6.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer6.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BtnDocumentosEmitidos, Me.BtnDocumentosporEmitir, Me.BtnDoctoDetallados})
        '
        'BtnDocumentosEmitidos
        '
        Me.BtnDocumentosEmitidos.Name = "BtnDocumentosEmitidos"
        Me.BtnDocumentosEmitidos.Text = "Documentos Emitidos"
        '
        'BtnDocumentosporEmitir
        '
        Me.BtnDocumentosporEmitir.Name = "BtnDocumentosporEmitir"
        Me.BtnDocumentosporEmitir.Text = "Documentos por Emitir"
        '
        'BtnDoctoDetallados
        '
        Me.BtnDoctoDetallados.Name = "BtnDoctoDetallados"
        Me.BtnDoctoDetallados.Text = "Documentos Detallados"
        '
        'RibbonBar6
        '
        Me.RibbonBar6.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar6.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BtnGuias, Me.BtnFactGuias, Me.ItemContainer5, Me.BtnGuiasDetallada})
        Me.RibbonBar6.Location = New System.Drawing.Point(365, 0)
        Me.RibbonBar6.Name = "RibbonBar6"
        Me.RibbonBar6.Size = New System.Drawing.Size(458, 167)
        Me.RibbonBar6.TabIndex = 1
        Me.RibbonBar6.Text = "Guías de Despacho"
        '
        'BtnGuias
        '
        Me.BtnGuias.Name = "BtnGuias"
        Me.BtnGuias.Text = "Guías de Despacho"
        '
        'BtnFactGuias
        '
        Me.BtnFactGuias.Name = "BtnFactGuias"
        Me.BtnFactGuias.Text = "Facturar Guías"
        '
        'ItemContainer5
        '
        Me.ItemContainer5.Name = "ItemContainer5"
        Me.ItemContainer5.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer5.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BtnGuiasEmitidas, Me.BtnGuiasPendientes, Me.BtnGuiasFacturadas})
        '
        'BtnGuiasEmitidas
        '
        Me.BtnGuiasEmitidas.Name = "BtnGuiasEmitidas"
        Me.BtnGuiasEmitidas.Text = "Guías Emitidas"
        '
        'BtnGuiasPendientes
        '
        Me.BtnGuiasPendientes.Name = "BtnGuiasPendientes"
        Me.BtnGuiasPendientes.Text = "Guías Pendientes"
        '
        'BtnGuiasFacturadas
        '
        Me.BtnGuiasFacturadas.Name = "BtnGuiasFacturadas"
        Me.BtnGuiasFacturadas.Text = "Guías Facturadas"
        '
        'BtnGuiasDetallada
        '
        Me.BtnGuiasDetallada.Name = "BtnGuiasDetallada"
        Me.BtnGuiasDetallada.Text = "Guías Detalladas"
        '
        'RibbonBar8
        '
        Me.RibbonBar8.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar8.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BtnGestionaFolios, Me.BtnDescargaFolios, Me.btnDocumRecib, Me.btnListarRcof, Me.btnListarCesion, Me.btnFacturasPagadas, Me.ButtonItem86, Me.ButtonItem63, Me.btnInformeDGI})
        Me.RibbonBar8.Location = New System.Drawing.Point(823, 0)
        Me.RibbonBar8.Name = "RibbonBar8"
        Me.RibbonBar8.Size = New System.Drawing.Size(962, 167)
        Me.RibbonBar8.TabIndex = 2
        Me.RibbonBar8.Text = "Documentos Electrónicos"
        '
        'BtnGestionaFolios
        '
        Me.BtnGestionaFolios.Name = "BtnGestionaFolios"
        Me.BtnGestionaFolios.Text = "Control de Folios"
        '
        'BtnDescargaFolios
        '
        Me.BtnDescargaFolios.Name = "BtnDescargaFolios"
        Me.BtnDescargaFolios.Text = "Descarga de Folios"
        Me.BtnDescargaFolios.Visible = False
        '
        'btnDocumRecib
        '
        Me.btnDocumRecib.Name = "btnDocumRecib"
        Me.btnDocumRecib.Text = "Documentos Recibidos"
        '
        'btnListarRcof
        '
        Me.btnListarRcof.Name = "btnListarRcof"
        Me.btnListarRcof.Text = "RCOF"
        '
        'btnListarCesion
        '
        Me.btnListarCesion.Name = "btnListarCesion"
        Me.btnListarCesion.Text = "Cesión de Facturas"
        '
        'btnFacturasPagadas
        '
        Me.btnFacturasPagadas.Name = "btnFacturasPagadas"
        Me.btnFacturasPagadas.Text = "Facturas Pagadas"
        '
        'ButtonItem86
        '
        Me.ButtonItem86.Name = "ButtonItem86"
        Me.ButtonItem86.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnDocumEmitDescarXml, Me.btnDocumEmitDescarPdf, Me.btnDocumRecibDescarXml, Me.btnSaldoDocDescarPdf})
        Me.ButtonItem86.AutoExpandOnClick = True
        Me.ButtonItem86.Text = "Descarga Masiva"
        '
        'btnDocumEmitDescarXml
        '
        Me.btnDocumEmitDescarXml.Name = "btnDocumEmitDescarXml"
        Me.btnDocumEmitDescarXml.Text = "Descargar XML"
        '
        'btnDocumEmitDescarPdf
        '
        Me.btnDocumEmitDescarPdf.Name = "btnDocumEmitDescarPdf"
        Me.btnDocumEmitDescarPdf.Text = "Descargar PDF"
        '
        'btnDocumRecibDescarXml
        '
        Me.btnDocumRecibDescarXml.Name = "btnDocumRecibDescarXml"
        Me.btnDocumRecibDescarXml.Text = "Descargar XML"
        '
        'btnSaldoDocDescarPdf
        '
        Me.btnSaldoDocDescarPdf.Name = "btnSaldoDocDescarPdf"
        Me.btnSaldoDocDescarPdf.Text = "Descargar PDF"
        '
        'ButtonItem63
        '
        Me.ButtonItem63.Name = "ButtonItem63"
        Me.ButtonItem63.Text = "Exportador"
        '
        'btnInformeDGI
        '
        Me.btnInformeDGI.Name = "btnInformeDGI"
        Me.btnInformeDGI.Text = "Informe DGI"
        Me.btnInformeDGI.Visible = False
        '
        'RibbonBar7
        '
        Me.RibbonBar7.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar7.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BtnInfLibroVenta, Me.ButtonItem62, Me.BtnLibroElectronico})
        Me.RibbonBar7.Location = New System.Drawing.Point(1785, 0)
        Me.RibbonBar7.Name = "RibbonBar7"
        Me.RibbonBar7.Size = New System.Drawing.Size(416, 167)
        Me.RibbonBar7.TabIndex = 3
        Me.RibbonBar7.Text = "Libros"
        '
        'BtnInfLibroVenta
        '
        Me.BtnInfLibroVenta.Name = "BtnInfLibroVenta"
        Me.BtnInfLibroVenta.Text = "Libro de Ventas"
        '
        'ButtonItem62
        '
        Me.ButtonItem62.Name = "ButtonItem62"
        Me.ButtonItem62.Text = "Libro de Ventas (Extendido)"
        '
        'BtnLibroElectronico
        '
        Me.BtnLibroElectronico.Name = "BtnLibroElectronico"
        Me.BtnLibroElectronico.Text = "Libro Electrónico"
        '
        'RibbonBar14
        '
        Me.RibbonBar14.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar14.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BtnCentralizar, Me.BtnDesentralizar, Me.ButtonItem2})
        Me.RibbonBar14.Location = New System.Drawing.Point(2201, 0)
        Me.RibbonBar14.Name = "RibbonBar14"
        Me.RibbonBar14.Size = New System.Drawing.Size(296, 167)
        Me.RibbonBar14.TabIndex = 4
        Me.RibbonBar14.Text = "Contabilidad"
        '
        'BtnCentralizar
        '
        Me.BtnCentralizar.Name = "BtnCentralizar"
        Me.BtnCentralizar.Text = "Centralizar"
        '
        'BtnDesentralizar
        '
        Me.BtnDesentralizar.Name = "BtnDesentralizar"
        Me.BtnDesentralizar.Text = "Descentralizar"
        '
        'ButtonItem2
        '
        Me.ButtonItem2.Name = "ButtonItem2"
        Me.ButtonItem2.Text = "Centralización"
        '
        'RibbonBar3
        '
        Me.RibbonBar3.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar3.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem19, Me.ButtonItem17, Me.ButtonItem22, Me.ButtonItem26, Me.BtnInfSaldoDoc, Me.BtnValesFacturados})
        Me.RibbonBar3.Location = New System.Drawing.Point(2497, 0)
        Me.RibbonBar3.Name = "RibbonBar3"
        Me.RibbonBar3.Size = New System.Drawing.Size(596, 167)
        Me.RibbonBar3.TabIndex = 5
        Me.RibbonBar3.Text = "Informes"
        '
        'ButtonItem19
        '
        Me.ButtonItem19.Name = "ButtonItem19"
        Me.ButtonItem19.Text = "Listado de Control"
        '
        'ButtonItem17
        '
        Me.ButtonItem17.Name = "ButtonItem17"
        Me.ButtonItem17.Text = "Informe"
        Me.ButtonItem17.Visible = False
        '
        'ButtonItem22
        '
        Me.ButtonItem22.Name = "ButtonItem22"
        Me.ButtonItem22.Text = "Informe 12"
        '
        'ButtonItem26
        '
        Me.ButtonItem26.Name = "ButtonItem26"
        Me.ButtonItem26.Text = "Informe 15"
        '
        'BtnInfSaldoDoc
        '
        Me.BtnInfSaldoDoc.Name = "BtnInfSaldoDoc"
        Me.BtnInfSaldoDoc.Text = "Saldo de Documentos"
        '
        'BtnValesFacturados
        '
        Me.BtnValesFacturados.Name = "BtnValesFacturados"
        Me.BtnValesFacturados.Text = "Vales Facturados"
        '
        'RibbonPanelPOS
        '
        Me.RibbonPanelPOS.Controls.Add(Me.RibbonBar24)
        Me.RibbonPanelPOS.Controls.Add(Me.RibbonBar19)
        Me.RibbonPanelPOS.Controls.Add(Me.RibbonBar20)
        Me.RibbonPanelPOS.Controls.Add(Me.RibbonBar2)
        Me.RibbonPanelPOS.Controls.Add(Me.RibbonBarPuntoVentaCotizacion)
        Me.RibbonPanelPOS.Controls.Add(Me.RibbonBarPuntoVentaVales)
        Me.RibbonPanelPOS.Controls.Add(Me.RibbonBar10)
        Me.RibbonPanelPOS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanelPOS.Location = New System.Drawing.Point(0, 26)
        Me.RibbonPanelPOS.Name = "RibbonPanelPOS"
        Me.RibbonPanelPOS.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.RibbonPanelPOS.Size = New System.Drawing.Size(1270, 170)
        Me.RibbonPanelPOS.TabIndex = 5
        Me.RibbonPanelPOS.Visible = False
        '
        'RibbonBar10
        '
        Me.RibbonBar10.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar10.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BtnItemPosIngresoBoletas, Me.ButtonItem36, Me.BtnItemPosListadoDoc, Me.BtnModoAutoServicio})
        Me.RibbonBar10.Location = New System.Drawing.Point(3, 0)
        Me.RibbonBar10.Name = "RibbonBar10"
        Me.RibbonBar10.Size = New System.Drawing.Size(482, 167)
        Me.RibbonBar10.TabIndex = 0
        Me.RibbonBar10.Text = "Punto de Venta"
        '
        'BtnItemPosIngresoBoletas
        '
        Me.BtnItemPosIngresoBoletas.Name = "BtnItemPosIngresoBoletas"
        Me.BtnItemPosIngresoBoletas.Text = "Ingreso de Boletas"
        '
        'ButtonItem36
        '
        Me.ButtonItem36.Name = "ButtonItem36"
        Me.ButtonItem36.Text = "Boletas"
        Me.ButtonItem36.Visible = False
        '
        'BtnItemPosListadoDoc
        '
        Me.BtnItemPosListadoDoc.Name = "BtnItemPosListadoDoc"
        Me.BtnItemPosListadoDoc.Text = "Documentos Punto de Venta"
        '
        'BtnModoAutoServicio
        '
        Me.BtnModoAutoServicio.Name = "BtnModoAutoServicio"
        Me.BtnModoAutoServicio.Text = "Modo Autoservicio"
        '
        'RibbonBarPuntoVentaVales
        '
        Me.RibbonBarPuntoVentaVales.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBarPuntoVentaVales.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BtnItemPosIngVale, Me.ItemContainerPosListadoVales})
        Me.RibbonBarPuntoVentaVales.Location = New System.Drawing.Point(485, 0)
        Me.RibbonBarPuntoVentaVales.Name = "RibbonBarPuntoVentaVales"
        Me.RibbonBarPuntoVentaVales.Size = New System.Drawing.Size(236, 167)
        Me.RibbonBarPuntoVentaVales.TabIndex = 1
        Me.RibbonBarPuntoVentaVales.Text = "Vales"
        '
        'BtnItemPosIngVale
        '
        Me.BtnItemPosIngVale.Name = "BtnItemPosIngVale"
        Me.BtnItemPosIngVale.Text = "Ingreso de Vales"
        '
        'ItemContainerPosListadoVales
        '
        Me.ItemContainerPosListadoVales.Name = "ItemContainerPosListadoVales"
        Me.ItemContainerPosListadoVales.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainerPosListadoVales.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BtnItemPosValesEmitidos, Me.BtnItemPosValesPendientes, Me.BtnItemPosValesEntregados})
        '
        'BtnItemPosValesEmitidos
        '
        Me.BtnItemPosValesEmitidos.Name = "BtnItemPosValesEmitidos"
        Me.BtnItemPosValesEmitidos.Text = "Vales Emitidos"
        '
        'BtnItemPosValesPendientes
        '
        Me.BtnItemPosValesPendientes.Name = "BtnItemPosValesPendientes"
        Me.BtnItemPosValesPendientes.Text = "Vales Pendientes"
        '
        'BtnItemPosValesEntregados
        '
        Me.BtnItemPosValesEntregados.Name = "BtnItemPosValesEntregados"
        Me.BtnItemPosValesEntregados.Text = "Vales Entregados"
        '
        'RibbonBarPuntoVentaCotizacion
        '
        Me.RibbonBarPuntoVentaCotizacion.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBarPuntoVentaCotizacion.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer18})
        Me.RibbonBarPuntoVentaCotizacion.Location = New System.Drawing.Point(721, 0)
        Me.RibbonBarPuntoVentaCotizacion.Name = "RibbonBarPuntoVentaCotizacion"
        Me.RibbonBarPuntoVentaCotizacion.Size = New System.Drawing.Size(164, 167)
        Me.RibbonBarPuntoVentaCotizacion.TabIndex = 2
        Me.RibbonBarPuntoVentaCotizacion.Text = "Cotizaciones"
        '
        'ItemContainer18
        '
        Me.ItemContainer18.Name = "ItemContainer18"
        Me.ItemContainer18.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer18.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BtnCotiEmitidas, Me.BtnCotiPendientes, Me.BtnCotiCerradas})
        '
        'BtnCotiEmitidas
        '
        Me.BtnCotiEmitidas.Name = "BtnCotiEmitidas"
        Me.BtnCotiEmitidas.Text = "Cotizaciones Emitidas"
        '
        'BtnCotiPendientes
        '
        Me.BtnCotiPendientes.Name = "BtnCotiPendientes"
        Me.BtnCotiPendientes.Text = "Cotizaciones Pendientes"
        '
        'BtnCotiCerradas
        '
        Me.BtnCotiCerradas.Name = "BtnCotiCerradas"
        Me.BtnCotiCerradas.Text = "Cotizaciones Cerradas"
        '
        'RibbonBar2
        '
        Me.RibbonBar2.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar2.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BtnItemPosCierre, Me.BtnItemPosMovCaja, Me.BtnItemPosCierres, Me.btnMovimientoFormasDePago, Me.BtnContabilizarCaja, Me.ButtonItem78, Me.ButtonItem68, Me.ButtonItem76, Me.ButtonItem64, Me.ButtonItem65})
        Me.RibbonBar2.Location = New System.Drawing.Point(885, 0)
        Me.RibbonBar2.Name = "RibbonBar2"
        Me.RibbonBar2.Size = New System.Drawing.Size(1118, 167)
        Me.RibbonBar2.TabIndex = 3
        Me.RibbonBar2.Text = "Caja"
        '
        'BtnItemPosCierre
        '
        Me.BtnItemPosCierre.Name = "BtnItemPosCierre"
        Me.BtnItemPosCierre.Text = "Cierre de Caja"
        '
        'BtnItemPosMovCaja
        '
        Me.BtnItemPosMovCaja.Name = "BtnItemPosMovCaja"
        Me.BtnItemPosMovCaja.Text = "Movimientos de Caja"
        '
        'BtnItemPosCierres
        '
        Me.BtnItemPosCierres.Name = "BtnItemPosCierres"
        Me.BtnItemPosCierres.Text = "Listado de Cierres"
        '
        'btnMovimientoFormasDePago
        '
        Me.btnMovimientoFormasDePago.Name = "btnMovimientoFormasDePago"
        Me.btnMovimientoFormasDePago.Text = "Movimientos por Forma de Pago"
        '
        'BtnContabilizarCaja
        '
        Me.BtnContabilizarCaja.Name = "BtnContabilizarCaja"
        Me.BtnContabilizarCaja.Text = "Contabilizar Caja"
        '
        'ButtonItem78
        '
        Me.ButtonItem78.Name = "ButtonItem78"
        Me.ButtonItem78.Text = "Abrir Cajón"
        '
        'ButtonItem68
        '
        Me.ButtonItem68.Name = "ButtonItem68"
        Me.ButtonItem68.Text = "Informe de Caja"
        '
        'ButtonItem76
        '
        Me.ButtonItem76.Name = "ButtonItem76"
        Me.ButtonItem76.Text = "Vales por Vendedor"
        '
        'ButtonItem64
        '
        Me.ButtonItem64.Name = "ButtonItem64"
        Me.ButtonItem64.Text = "Caja"
        Me.ButtonItem64.Visible = False
        '
        'ButtonItem65
        '
        Me.ButtonItem65.Name = "ButtonItem65"
        Me.ButtonItem65.Text = "Caja"
        Me.ButtonItem65.Visible = False
        '
        'RibbonBar20
        '
        Me.RibbonBar20.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar20.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer2})
        Me.RibbonBar20.Location = New System.Drawing.Point(2003, 0)
        Me.RibbonBar20.Name = "RibbonBar20"
        Me.RibbonBar20.Size = New System.Drawing.Size(128, 167)
        Me.RibbonBar20.TabIndex = 4
        Me.RibbonBar20.Text = "Configuración"
        '
        'ItemContainer2
        '
        Me.ItemContainer2.Name = "ItemContainer2"
        Me.ItemContainer2.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer2.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItemPrmociones, Me.BtnFormasdePagoPVT, Me.BtnConceptosCaja})
        '
        'ButtonItemPrmociones
        '
        Me.ButtonItemPrmociones.Name = "ButtonItemPrmociones"
        Me.ButtonItemPrmociones.Text = "Promociones"
        '
        'BtnFormasdePagoPVT
        '
        Me.BtnFormasdePagoPVT.Name = "BtnFormasdePagoPVT"
        Me.BtnFormasdePagoPVT.Text = "Formas de Pago"
        '
        'BtnConceptosCaja
        '
        Me.BtnConceptosCaja.Name = "BtnConceptosCaja"
        Me.BtnConceptosCaja.Text = "Conceptos de Caja"
        '
        'RibbonBar19
        '
        Me.RibbonBar19.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar19.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BtnItemPosConfig, Me.ButtonItem15, Me.BtnPosIntegrado, Me.BtnKlapConf, Me.BtnMenuSoltarix})
        Me.RibbonBar19.Location = New System.Drawing.Point(2131, 0)
        Me.RibbonBar19.Name = "RibbonBar19"
        Me.RibbonBar19.Size = New System.Drawing.Size(608, 167)
        Me.RibbonBar19.TabIndex = 5
        Me.RibbonBar19.Text = "Terminales"
        '
        'BtnItemPosConfig
        '
        Me.BtnItemPosConfig.Name = "BtnItemPosConfig"
        Me.BtnItemPosConfig.Text = "Parámetros Punto de Venta"
        '
        'ButtonItem15
        '
        Me.ButtonItem15.Name = "ButtonItem15"
        Me.ButtonItem15.Text = "Configuración"
        Me.ButtonItem15.Visible = False
        '
        'BtnPosIntegrado
        '
        Me.BtnPosIntegrado.Name = "BtnPosIntegrado"
        Me.BtnPosIntegrado.Text = "POS Integrado"
        '
        'BtnKlapConf
        '
        Me.BtnKlapConf.Name = "BtnKlapConf"
        Me.BtnKlapConf.Text = "Configuración Klap"
        '
        'BtnMenuSoltarix
        '
        Me.BtnMenuSoltarix.Name = "BtnMenuSoltarix"
        Me.BtnMenuSoltarix.Text = "Terminal de Pago"
        '
        'RibbonBar24
        '
        Me.RibbonBar24.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar24.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BtnConsultaPrecio})
        Me.RibbonBar24.Location = New System.Drawing.Point(2739, 0)
        Me.RibbonBar24.Name = "RibbonBar24"
        Me.RibbonBar24.Size = New System.Drawing.Size(140, 167)
        Me.RibbonBar24.TabIndex = 6
        Me.RibbonBar24.Text = "Precios"
        '
        'BtnConsultaPrecio
        '
        Me.BtnConsultaPrecio.Name = "BtnConsultaPrecio"
        Me.BtnConsultaPrecio.Text = "Consulta de Precios"
        '
        'rpEstacionamiento
        '
        Me.rpEstacionamiento.Controls.Add(Me.RibbonBar21)
        Me.rpEstacionamiento.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rpEstacionamiento.Location = New System.Drawing.Point(0, 26)
        Me.rpEstacionamiento.Name = "rpEstacionamiento"
        Me.rpEstacionamiento.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.rpEstacionamiento.Size = New System.Drawing.Size(1270, 170)
        Me.rpEstacionamiento.TabIndex = 6
        Me.rpEstacionamiento.Visible = False
        '
        'RibbonBar21
        '
        Me.RibbonBar21.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar21.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnIngreso, Me.btnSalida, Me.btnGrillaEstacionamiento, Me.btnAutoServicio, Me.btnEstacionamientoVistasGrillas, Me.btnEstLprEntrada, Me.btnEstLprSalida, Me.btnEstTresUno, Me.BtnDescuentoEst, Me.BtnInformeComple})
        Me.RibbonBar21.Location = New System.Drawing.Point(3, 0)
        Me.RibbonBar21.Name = "RibbonBar21"
        Me.RibbonBar21.Size = New System.Drawing.Size(848, 167)
        Me.RibbonBar21.TabIndex = 0
        Me.RibbonBar21.Text = "Estacionamiento"
        '
        'btnIngreso
        '
        Me.btnIngreso.Name = "btnIngreso"
        Me.btnIngreso.Text = "Entrada"
        '
        'btnSalida
        '
        Me.btnSalida.Name = "btnSalida"
        Me.btnSalida.Text = "Salida"
        '
        'btnGrillaEstacionamiento
        '
        Me.btnGrillaEstacionamiento.Name = "btnGrillaEstacionamiento"
        Me.btnGrillaEstacionamiento.Text = "Listado"
        '
        'btnAutoServicio
        '
        Me.btnAutoServicio.Name = "btnAutoServicio"
        Me.btnAutoServicio.Text = "Autoservicio"
        '
        'btnEstacionamientoVistasGrillas
        '
        Me.btnEstacionamientoVistasGrillas.Name = "btnEstacionamientoVistasGrillas"
        Me.btnEstacionamientoVistasGrillas.Text = "Vistas"
        '
        'btnEstLprEntrada
        '
        Me.btnEstLprEntrada.Name = "btnEstLprEntrada"
        Me.btnEstLprEntrada.Text = "Lector Entrada"
        '
        'btnEstLprSalida
        '
        Me.btnEstLprSalida.Name = "btnEstLprSalida"
        Me.btnEstLprSalida.Text = "Lector Salida"
        '
        'btnEstTresUno
        '
        Me.btnEstTresUno.Name = "btnEstTresUno"
        Me.btnEstTresUno.Text = "Tres en Uno"
        '
        'BtnDescuentoEst
        '
        Me.BtnDescuentoEst.Name = "BtnDescuentoEst"
        Me.BtnDescuentoEst.Text = "Descuentos"
        '
        'BtnInformeComple
        '
        Me.BtnInformeComple.Name = "BtnInformeComple"
        Me.BtnInformeComple.Text = "Cierre Estacionamiento"
        '
        'RibbonPanelInformes
        '
        Me.RibbonPanelInformes.Controls.Add(Me.RibbonBar9)
        Me.RibbonPanelInformes.Controls.Add(Me.RibbonBarInformes)
        Me.RibbonPanelInformes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanelInformes.Location = New System.Drawing.Point(0, 26)
        Me.RibbonPanelInformes.Name = "RibbonPanelInformes"
        Me.RibbonPanelInformes.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.RibbonPanelInformes.Size = New System.Drawing.Size(1270, 170)
        Me.RibbonPanelInformes.TabIndex = 7
        Me.RibbonPanelInformes.Visible = False
        '
        'RibbonBarInformes
        '
        Me.RibbonBarInformes.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBarInformes.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BtnInfRankingClientes, Me.BtnInfComPorVendedor, Me.BtnInfVentasPorAnalisis, Me.ItemContainer16, Me.ItemContainer17, Me.ButtonItem67, Me.BtnInformeVenDia, Me.ButtonItem4, Me.ButtonItem5, Me.ButtonItem14, Me.ButtonItem32, Me.ButtonItem54, Me.ButtonItem16, Me.ButtonItem42, Me.ButtonItem40, Me.ItemContainer10})
        Me.RibbonBarInformes.Location = New System.Drawing.Point(3, 0)
        Me.RibbonBarInformes.Name = "RibbonBarInformes"
        Me.RibbonBarInformes.Size = New System.Drawing.Size(1694, 167)
        Me.RibbonBarInformes.TabIndex = 0
        Me.RibbonBarInformes.Text = "Informes de Ventas"
        '
        'BtnInfRankingClientes
        '
        Me.BtnInfRankingClientes.Name = "BtnInfRankingClientes"
        Me.BtnInfRankingClientes.Text = "Ranking de Clientes"
        '
        'BtnInfComPorVendedor
        '
        Me.BtnInfComPorVendedor.Name = "BtnInfComPorVendedor"
        Me.BtnInfComPorVendedor.Text = "Estadística por Vendedor"
        '
        'BtnInfVentasPorAnalisis
        '
        Me.BtnInfVentasPorAnalisis.Name = "BtnInfVentasPorAnalisis"
        Me.BtnInfVentasPorAnalisis.Text = "Ventas por Análisis"
        '
        'ItemContainer16
        '
        Me.ItemContainer16.Name = "ItemContainer16"
        Me.ItemContainer16.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer16.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem74, Me.ButtonItem75, Me.ButtonItem72})
        '
        'ButtonItem74
        '
        Me.ButtonItem74.Name = "ButtonItem74"
        Me.ButtonItem74.Text = "Ventas por Artículo"
        '
        'ButtonItem75
        '
        Me.ButtonItem75.Name = "ButtonItem75"
        Me.ButtonItem75.Text = "Ventas por Vendedor"
        '
        'ButtonItem72
        '
        Me.ButtonItem72.Name = "ButtonItem72"
        Me.ButtonItem72.Text = "Margen de Ventas"
        '
        'ItemContainer17
        '
        Me.ItemContainer17.Name = "ItemContainer17"
        Me.ItemContainer17.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer17.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem66, Me.ButtonItem69, Me.btnNuevoDTE})
        '
        'ButtonItem66
        '
        Me.ButtonItem66.Name = "ButtonItem66"
        Me.ButtonItem66.Text = "Acumulado por Vendedor"
        '
        'ButtonItem69
        '
        Me.ButtonItem69.Name = "ButtonItem69"
        Me.ButtonItem69.Text = "Acumulado por Año"
        '
        'btnNuevoDTE
        '
        Me.btnNuevoDTE.Name = "btnNuevoDTE"
        Me.btnNuevoDTE.Text = "Acumulado por Año (DTE)"
        '
        'ButtonItem67
        '
        Me.ButtonItem67.Name = "ButtonItem67"
        Me.ButtonItem67.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem71, Me.ButtonItem70})
        Me.ButtonItem67.AutoExpandOnClick = True
        Me.ButtonItem67.Text = "Tramos"
        '
        'ButtonItem71
        '
        Me.ButtonItem71.Name = "ButtonItem71"
        Me.ButtonItem71.Text = "Tramos de Ventas"
        '
        'ButtonItem70
        '
        Me.ButtonItem70.Name = "ButtonItem70"
        Me.ButtonItem70.Text = "Tramos con Filtro"
        '
        'BtnInformeVenDia
        '
        Me.BtnInformeVenDia.Name = "BtnInformeVenDia"
        Me.BtnInformeVenDia.Text = "Ventas del Día"
        '
        'ButtonItem4
        '
        Me.ButtonItem4.Name = "ButtonItem4"
        Me.ButtonItem4.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem11, Me.ButtonItem8})
        Me.ButtonItem4.AutoExpandOnClick = True
        Me.ButtonItem4.Text = "Pedidos por U.Negocio"
        '
        'ButtonItem11
        '
        Me.ButtonItem11.Name = "ButtonItem11"
        Me.ButtonItem11.Text = "Pedidos Emitidos por U.Negocio"
        '
        'ButtonItem8
        '
        Me.ButtonItem8.Name = "ButtonItem8"
        Me.ButtonItem8.Text = "Pedidos Pendientes por U.Negocio"
        '
        'ButtonItem5
        '
        Me.ButtonItem5.Name = "ButtonItem5"
        Me.ButtonItem5.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem10, Me.ButtonItem6})
        Me.ButtonItem5.AutoExpandOnClick = True
        Me.ButtonItem5.Text = "Pedidos por Análisis"
        '
        'ButtonItem10
        '
        Me.ButtonItem10.Name = "ButtonItem10"
        Me.ButtonItem10.Text = "Pedidos Emitidos por Análisis"
        '
        'ButtonItem6
        '
        Me.ButtonItem6.Name = "ButtonItem6"
        Me.ButtonItem6.Text = "Pedidos Pendientes por Análisis"
        '
        'ButtonItem14
        '
        Me.ButtonItem14.Name = "ButtonItem14"
        Me.ButtonItem14.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem12, Me.ButtonItem9})
        Me.ButtonItem14.AutoExpandOnClick = True
        Me.ButtonItem14.Text = "Pedidos por Artículo"
        '
        'ButtonItem12
        '
        Me.ButtonItem12.Name = "ButtonItem12"
        Me.ButtonItem12.Text = "Pedidos Emitidos por Artículo"
        '
        'ButtonItem9
        '
        Me.ButtonItem9.Name = "ButtonItem9"
        Me.ButtonItem9.Text = "Pedidos Pendientes por Artículo"
        '
        'ButtonItem32
        '
        Me.ButtonItem32.Name = "ButtonItem32"
        Me.ButtonItem32.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem7, Me.ButtonItem13})
        Me.ButtonItem32.AutoExpandOnClick = True
        Me.ButtonItem32.Text = "Pedidos por U.Negocio/Análisis"
        '
        'ButtonItem7
        '
        Me.ButtonItem7.Name = "ButtonItem7"
        Me.ButtonItem7.Text = "Pedidos Emitidos por U.Negocio/Análisis"
        '
        'ButtonItem13
        '
        Me.ButtonItem13.Name = "ButtonItem13"
        Me.ButtonItem13.Text = "Pedidos Pendientes por U.Negocio/Análisis"
        '
        'ButtonItem54
        '
        Me.ButtonItem54.Name = "ButtonItem54"
        Me.ButtonItem54.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem52, Me.ButtonItem53, Me.ButtonItem55, Me.ButtonItem59})
        Me.ButtonItem54.AutoExpandOnClick = True
        Me.ButtonItem54.Text = "Ventas Análisis"
        '
        'ButtonItem52
        '
        Me.ButtonItem52.Name = "ButtonItem52"
        Me.ButtonItem52.Text = "Ventas Análisis por Cliente (Detalle)"
        '
        'ButtonItem53
        '
        Me.ButtonItem53.Name = "ButtonItem53"
        Me.ButtonItem53.Text = "Ventas Análisis por Cliente (Resumen)"
        '
        'ButtonItem55
        '
        Me.ButtonItem55.Name = "ButtonItem55"
        Me.ButtonItem55.Text = "Ventas Análisis por U.Negocio (Detalle)"
        '
        'ButtonItem59
        '
        Me.ButtonItem59.Name = "ButtonItem59"
        Me.ButtonItem59.Text = "Ventas Análisis por U.Negocio (Resumen)"
        '
        'ButtonItem16
        '
        Me.ButtonItem16.Name = "ButtonItem16"
        Me.ButtonItem16.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem21, Me.ButtonItem27})
        Me.ButtonItem16.AutoExpandOnClick = True
        Me.ButtonItem16.Text = "Pedidos por Análisis/U.Negocio"
        '
        'ButtonItem21
        '
        Me.ButtonItem21.Name = "ButtonItem21"
        Me.ButtonItem21.Text = "Pedidos Emitidos por Análisis/U.Negocio"
        '
        'ButtonItem27
        '
        Me.ButtonItem27.Name = "ButtonItem27"
        Me.ButtonItem27.Text = "Pedidos Pendientes por Análisis/U.Negocio"
        '
        'ButtonItem42
        '
        Me.ButtonItem42.Name = "ButtonItem42"
        Me.ButtonItem42.Text = "Informe 13"
        '
        'ButtonItem40
        '
        Me.ButtonItem40.Name = "ButtonItem40"
        Me.ButtonItem40.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem3, Me.ButtonItem29, Me.ButtonItem60, Me.ButtonItem61, Me.ButtonItem84, Me.ButtonItem43, Me.ButtonItem25, Me.ButtonItem44, Me.ButtonItem41, Me.ButtonItem51, Me.ButtonItem38})
        Me.ButtonItem40.AutoExpandOnClick = True
        Me.ButtonItem40.Text = "Otros Informes"
        '
        'ButtonItem3
        '
        Me.ButtonItem3.Name = "ButtonItem3"
        Me.ButtonItem3.Text = "Informe 23"
        '
        'ButtonItem29
        '
        Me.ButtonItem29.Name = "ButtonItem29"
        Me.ButtonItem29.Text = "Informe 24"
        '
        'ButtonItem60
        '
        Me.ButtonItem60.Name = "ButtonItem60"
        Me.ButtonItem60.Text = "Informe 25"
        '
        'ButtonItem61
        '
        Me.ButtonItem61.Name = "ButtonItem61"
        Me.ButtonItem61.Text = "Informe 26"
        '
        'ButtonItem84
        '
        Me.ButtonItem84.Name = "ButtonItem84"
        Me.ButtonItem84.Text = "Informe 36"
        '
        'ButtonItem43
        '
        Me.ButtonItem43.Name = "ButtonItem43"
        Me.ButtonItem43.Text = "Button Item"
        Me.ButtonItem43.Visible = False
        '
        'ButtonItem25
        '
        Me.ButtonItem25.Name = "ButtonItem25"
        Me.ButtonItem25.Text = "Button Item"
        Me.ButtonItem25.Visible = False
        '
        'ButtonItem44
        '
        Me.ButtonItem44.Name = "ButtonItem44"
        Me.ButtonItem44.Text = "Button Item"
        Me.ButtonItem44.Visible = False
        '
        'ButtonItem41
        '
        Me.ButtonItem41.Name = "ButtonItem41"
        Me.ButtonItem41.Text = "Button Item"
        Me.ButtonItem41.Visible = False
        '
        'ButtonItem51
        '
        Me.ButtonItem51.Name = "ButtonItem51"
        Me.ButtonItem51.Text = "Button Item"
        Me.ButtonItem51.Visible = False
        '
        'ButtonItem38
        '
        Me.ButtonItem38.Name = "ButtonItem38"
        Me.ButtonItem38.Text = "Button Item"
        Me.ButtonItem38.Visible = False
        '
        'ItemContainer10
        '
        Me.ItemContainer10.Name = "ItemContainer10"
        Me.ItemContainer10.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer10.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BtnInformeLPrecios, Me.ButtonItem85, Me.BtnPreciosHistoricos})
        '
        'BtnInformeLPrecios
        '
        Me.BtnInformeLPrecios.Name = "BtnInformeLPrecios"
        Me.BtnInformeLPrecios.Text = "Lista de Precios"
        '
        'ButtonItem85
        '
        Me.ButtonItem85.Name = "ButtonItem85"
        Me.ButtonItem85.Text = "Resumen Lista de Precios"
        '
        'BtnPreciosHistoricos
        '
        Me.BtnPreciosHistoricos.Name = "BtnPreciosHistoricos"
        Me.BtnPreciosHistoricos.Text = "Precios Históricos"
        '
        'RibbonBar9
        '
        Me.RibbonBar9.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar9.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem56, Me.ButtonItem58, Me.ButtonItem57})
        Me.RibbonBar9.Location = New System.Drawing.Point(1697, 0)
        Me.RibbonBar9.Name = "RibbonBar9"
        Me.RibbonBar9.Size = New System.Drawing.Size(374, 167)
        Me.RibbonBar9.TabIndex = 1
        Me.RibbonBar9.Text = "Informes de Boletas"
        '
        'ButtonItem56
        '
        Me.ButtonItem56.Name = "ButtonItem56"
        Me.ButtonItem56.Text = "Informe de Boletas"
        '
        'ButtonItem58
        '
        Me.ButtonItem58.Name = "ButtonItem58"
        Me.ButtonItem58.Text = "Boletas Ingresadas"
        '
        'ButtonItem57
        '
        Me.ButtonItem57.Name = "ButtonItem57"
        Me.ButtonItem57.Text = "Boletas Emitidas"
        '
        'RibbonPanelTablas
        '
        Me.RibbonPanelTablas.Controls.Add(Me.RibbonBar13)
        Me.RibbonPanelTablas.Controls.Add(Me.RibbonBar12)
        Me.RibbonPanelTablas.Controls.Add(Me.RibbonBar11)
        Me.RibbonPanelTablas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanelTablas.Location = New System.Drawing.Point(0, 26)
        Me.RibbonPanelTablas.Name = "RibbonPanelTablas"
        Me.RibbonPanelTablas.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.RibbonPanelTablas.Size = New System.Drawing.Size(1270, 170)
        Me.RibbonPanelTablas.TabIndex = 8
        Me.RibbonPanelTablas.Visible = False
        '
        'RibbonBar11
        '
        Me.RibbonBar11.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar11.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BtnIngresoCliente, Me.ItemContainer12, Me.BtnZonas})
        Me.RibbonBar11.Location = New System.Drawing.Point(3, 0)
        Me.RibbonBar11.Name = "RibbonBar11"
        Me.RibbonBar11.Size = New System.Drawing.Size(266, 167)
        Me.RibbonBar11.TabIndex = 0
        Me.RibbonBar11.Text = "Clientes"
        '
        'BtnIngresoCliente
        '
        Me.BtnIngresoCliente.Name = "BtnIngresoCliente"
        Me.BtnIngresoCliente.Text = "Clientes"
        '
        'ItemContainer12
        '
        Me.ItemContainer12.Name = "ItemContainer12"
        Me.ItemContainer12.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer12.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BtnFormaPago, Me.BtnVendedores, Me.BtnCobradores})
        '
        'BtnFormaPago
        '
        Me.BtnFormaPago.Name = "BtnFormaPago"
        Me.BtnFormaPago.Text = "Condiciones de Pago"
        '
        'BtnVendedores
        '
        Me.BtnVendedores.Name = "BtnVendedores"
        Me.BtnVendedores.Text = "Vendedores"
        '
        'BtnCobradores
        '
        Me.BtnCobradores.Name = "BtnCobradores"
        Me.BtnCobradores.Text = "Cobradores"
        '
        'BtnZonas
        '
        Me.BtnZonas.Name = "BtnZonas"
        Me.BtnZonas.Text = "Zonas"
        '
        'RibbonBar12
        '
        Me.RibbonBar12.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar12.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BtnIngresoArticulos, Me.ItemContainer13, Me.ItemContainer3, Me.ItemContainer19})
        Me.RibbonBar12.Location = New System.Drawing.Point(269, 0)
        Me.RibbonBar12.Name = "RibbonBar12"
        Me.RibbonBar12.Size = New System.Drawing.Size(446, 167)
        Me.RibbonBar12.TabIndex = 1
        Me.RibbonBar12.Text = "Artículos"
        '
        'BtnIngresoArticulos
        '
        Me.BtnIngresoArticulos.Name = "BtnIngresoArticulos"
        Me.BtnIngresoArticulos.Text = "Artículos"
        '
        'ItemContainer13
        '
        Me.ItemContainer13.Name = "ItemContainer13"
        Me.ItemContainer13.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer13.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BtnFamilias, Me.BtnSubFamilias, Me.BtnUnidadMedida})
        '
        'BtnFamilias
        '
        Me.BtnFamilias.Name = "BtnFamilias"
        Me.BtnFamilias.Text = "Familias"
        '
        'BtnSubFamilias
        '
        Me.BtnSubFamilias.Name = "BtnSubFamilias"
        Me.BtnSubFamilias.Text = "Subfamilias"
        '
        'BtnUnidadMedida
        '
        Me.BtnUnidadMedida.Name = "BtnUnidadMedida"
        Me.BtnUnidadMedida.Text = "Unidades de Medida"
        '
        'ItemContainer3
        '
        Me.ItemContainer3.Name = "ItemContainer3"
        Me.ItemContainer3.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer3.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BtnListaPrecios, Me.btnArticuloEquivalente, Me.BtnListarArticulos})
        '
        'BtnListaPrecios
        '
        Me.BtnListaPrecios.Name = "BtnListaPrecios"
        Me.BtnListaPrecios.Text = "Listas de Precios"
        '
        'btnArticuloEquivalente
        '
        Me.btnArticuloEquivalente.Name = "btnArticuloEquivalente"
        Me.btnArticuloEquivalente.Text = "Artículos Equivalentes"
        '
        'BtnListarArticulos
        '
        Me.BtnListarArticulos.Name = "BtnListarArticulos"
        Me.BtnListarArticulos.Text = "Listado de Artículos"
        '
        'ItemContainer19
        '
        Me.ItemContainer19.Name = "ItemContainer19"
        Me.ItemContainer19.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer19.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BtnCargaMasivaArt, Me.BtnImprimirArticulos})
        '
        'BtnCargaMasivaArt
        '
        Me.BtnCargaMasivaArt.Name = "BtnCargaMasivaArt"
        Me.BtnCargaMasivaArt.Text = "Carga Masiva"
        '
        'BtnImprimirArticulos
        '
        Me.BtnImprimirArticulos.Name = "BtnImprimirArticulos"
        Me.BtnImprimirArticulos.Text = "Etiquetas"
        '
        'RibbonBar13
        '
        Me.RibbonBar13.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar13.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BtnConfigDoc, Me.ItemContainer14, Me.ItemContainer15})
        Me.RibbonBar13.Location = New System.Drawing.Point(715, 0)
        Me.RibbonBar13.Name = "RibbonBar13"
        Me.RibbonBar13.Size = New System.Drawing.Size(278, 167)
        Me.RibbonBar13.TabIndex = 2
        Me.RibbonBar13.Text = "Configuración"
        '
        'BtnConfigDoc
        '
        Me.BtnConfigDoc.Name = "BtnConfigDoc"
        Me.BtnConfigDoc.Text = "Documentos"
        '
        'ItemContainer14
        '
        Me.ItemContainer14.Name = "ItemContainer14"
        Me.ItemContainer14.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer14.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BtnUnidadesNeg, Me.BtnAnalisisVenta, Me.BtnImpuestos})
        '
        'BtnUnidadesNeg
        '
        Me.BtnUnidadesNeg.Name = "BtnUnidadesNeg"
        Me.BtnUnidadesNeg.Text = "Unidades de Negocio"
        '
        'BtnAnalisisVenta
        '
        Me.BtnAnalisisVenta.Name = "BtnAnalisisVenta"
        Me.BtnAnalisisVenta.Text = "Análisis de Venta"
        '
        'BtnImpuestos
        '
        Me.BtnImpuestos.Name = "BtnImpuestos"
        Me.BtnImpuestos.Text = "Impuestos"
        '
        'ItemContainer15
        '
        Me.ItemContainer15.Name = "ItemContainer15"
        Me.ItemContainer15.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer15.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BtnBodegas, Me.BtnMonedas, Me.BtnMotivos})
        '
        'BtnBodegas
        '
        Me.BtnBodegas.Name = "BtnBodegas"
        Me.BtnBodegas.Text = "Bodegas"
        '
        'BtnMonedas
        '
        Me.BtnMonedas.Name = "BtnMonedas"
        Me.BtnMonedas.Text = "Monedas"
        '
        'BtnMotivos
        '
        Me.BtnMotivos.Name = "BtnMotivos"
        Me.BtnMotivos.Text = "Motivos"
        '
        'RibbonPanelHerr
        '
        Me.RibbonPanelHerr.Controls.Add(Me.RibbonBar17)
        Me.RibbonPanelHerr.Controls.Add(Me.RibbonBar15)
        Me.RibbonPanelHerr.Controls.Add(Me.RibbonBar18)
        Me.RibbonPanelHerr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanelHerr.Location = New System.Drawing.Point(0, 26)
        Me.RibbonPanelHerr.Name = "RibbonPanelHerr"
        Me.RibbonPanelHerr.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.RibbonPanelHerr.Size = New System.Drawing.Size(1270, 170)
        Me.RibbonPanelHerr.TabIndex = 9
        Me.RibbonPanelHerr.Visible = False
        '
        'RibbonBar18
        '
        Me.RibbonBar18.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar18.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BtnOpciones, Me.ButtonItem79})
        Me.RibbonBar18.Location = New System.Drawing.Point(3, 0)
        Me.RibbonBar18.Name = "RibbonBar18"
        Me.RibbonBar18.Size = New System.Drawing.Size(152, 167)
        Me.RibbonBar18.TabIndex = 0
        Me.RibbonBar18.Text = "Opciones"
        '
        'BtnOpciones
        '
        Me.BtnOpciones.Name = "BtnOpciones"
        Me.BtnOpciones.Text = "Parámetros"
        '
        'ButtonItem79
        '
        Me.ButtonItem79.Name = "ButtonItem79"
        Me.ButtonItem79.Text = "Opciones"
        Me.ButtonItem79.Visible = False
        '
        'RibbonBar15
        '
        Me.RibbonBar15.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar15.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BtnPerfiles, Me.BtnCierraMeses})
        Me.RibbonBar15.Location = New System.Drawing.Point(155, 0)
        Me.RibbonBar15.Name = "RibbonBar15"
        Me.RibbonBar15.Size = New System.Drawing.Size(200, 167)
        Me.RibbonBar15.TabIndex = 1
        Me.RibbonBar15.Text = "Seguridad"
        '
        'BtnPerfiles
        '
        Me.BtnPerfiles.Name = "BtnPerfiles"
        Me.BtnPerfiles.Text = "Perfiles"
        '
        'BtnCierraMeses
        '
        Me.BtnCierraMeses.Name = "BtnCierraMeses"
        Me.BtnCierraMeses.Text = "Abrir / Cerrar Mes"
        '
        'RibbonBar17
        '
        Me.RibbonBar17.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar17.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BtnImportar, Me.BtnExportar})
        Me.RibbonBar17.Location = New System.Drawing.Point(355, 0)
        Me.RibbonBar17.Name = "RibbonBar17"
        Me.RibbonBar17.Size = New System.Drawing.Size(153, 167)
        Me.RibbonBar17.TabIndex = 2
        Me.RibbonBar17.Text = "Importar / Exportar"
        '
        'BtnImportar
        '
        Me.BtnImportar.Name = "BtnImportar"
        Me.BtnImportar.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem89, Me.ButtonItem90})
        Me.BtnImportar.AutoExpandOnClick = True
        Me.BtnImportar.Text = "Importar"
        '
        'ButtonItem89
        '
        Me.ButtonItem89.Name = "ButtonItem89"
        Me.ButtonItem89.Text = "Importar Documentos"
        '
        'ButtonItem90
        '
        Me.ButtonItem90.Name = "ButtonItem90"
        Me.ButtonItem90.Text = "Importar Clientes"
        '
        'BtnExportar
        '
        Me.BtnExportar.Name = "BtnExportar"
        Me.BtnExportar.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem91, Me.ButtonItem92})
        Me.BtnExportar.AutoExpandOnClick = True
        Me.BtnExportar.Text = "Exportar"
        '
        'ButtonItem91
        '
        Me.ButtonItem91.Name = "ButtonItem91"
        Me.ButtonItem91.Text = "Exportar Documentos"
        '
        'ButtonItem92
        '
        Me.ButtonItem92.Name = "ButtonItem92"
        Me.ButtonItem92.Text = "Exportar Clientes"
        '
        'RibbonPanelAddon
        '
        Me.RibbonPanelAddon.Controls.Add(Me.RibbonBarAddon5)
        Me.RibbonPanelAddon.Controls.Add(Me.RibbonBarAddon4)
        Me.RibbonPanelAddon.Controls.Add(Me.RibbonBarAddon3)
        Me.RibbonPanelAddon.Controls.Add(Me.RibbonBarAddon2)
        Me.RibbonPanelAddon.Controls.Add(Me.RibbonBarAddon1)
        Me.RibbonPanelAddon.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanelAddon.Location = New System.Drawing.Point(0, 26)
        Me.RibbonPanelAddon.Name = "RibbonPanelAddon"
        Me.RibbonPanelAddon.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.RibbonPanelAddon.Size = New System.Drawing.Size(1270, 170)
        Me.RibbonPanelAddon.TabIndex = 10
        Me.RibbonPanelAddon.Visible = False
        '
        'RibbonBarAddon1
        '
        Me.RibbonBarAddon1.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBarAddon1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItemAddon1})
        Me.RibbonBarAddon1.Location = New System.Drawing.Point(3, 0)
        Me.RibbonBarAddon1.Name = "RibbonBarAddon1"
        Me.RibbonBarAddon1.Size = New System.Drawing.Size(128, 167)
        Me.RibbonBarAddon1.TabIndex = 0
        Me.RibbonBarAddon1.Text = "Add-on 1"
        '
        'ButtonItemAddon1
        '
        Me.ButtonItemAddon1.Name = "ButtonItemAddon1"
        '
        'RibbonBarAddon2
        '
        Me.RibbonBarAddon2.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBarAddon2.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItemAddon2})
        Me.RibbonBarAddon2.Location = New System.Drawing.Point(131, 0)
        Me.RibbonBarAddon2.Name = "RibbonBarAddon2"
        Me.RibbonBarAddon2.Size = New System.Drawing.Size(128, 167)
        Me.RibbonBarAddon2.TabIndex = 1
        Me.RibbonBarAddon2.Text = "Add-on 2"
        '
        'ButtonItemAddon2
        '
        Me.ButtonItemAddon2.Name = "ButtonItemAddon2"
        '
        'RibbonBarAddon3
        '
        Me.RibbonBarAddon3.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBarAddon3.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItemAddon3})
        Me.RibbonBarAddon3.Location = New System.Drawing.Point(259, 0)
        Me.RibbonBarAddon3.Name = "RibbonBarAddon3"
        Me.RibbonBarAddon3.Size = New System.Drawing.Size(128, 167)
        Me.RibbonBarAddon3.TabIndex = 2
        Me.RibbonBarAddon3.Text = "Add-on 3"
        '
        'ButtonItemAddon3
        '
        Me.ButtonItemAddon3.Name = "ButtonItemAddon3"
        '
        'RibbonBarAddon4
        '
        Me.RibbonBarAddon4.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBarAddon4.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItemAddon4})
        Me.RibbonBarAddon4.Location = New System.Drawing.Point(387, 0)
        Me.RibbonBarAddon4.Name = "RibbonBarAddon4"
        Me.RibbonBarAddon4.Size = New System.Drawing.Size(128, 167)
        Me.RibbonBarAddon4.TabIndex = 3
        Me.RibbonBarAddon4.Text = "Add-on 4"
        '
        'ButtonItemAddon4
        '
        Me.ButtonItemAddon4.Name = "ButtonItemAddon4"
        '
        'RibbonBarAddon5
        '
        Me.RibbonBarAddon5.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBarAddon5.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItemAddon5})
        Me.RibbonBarAddon5.Location = New System.Drawing.Point(515, 0)
        Me.RibbonBarAddon5.Name = "RibbonBarAddon5"
        Me.RibbonBarAddon5.Size = New System.Drawing.Size(128, 167)
        Me.RibbonBarAddon5.TabIndex = 4
        Me.RibbonBarAddon5.Text = "Add-on 5"
        '
        'ButtonItemAddon5
        '
        Me.ButtonItemAddon5.Name = "ButtonItemAddon5"
        '
        'RibbonTabItemCot
        '
        Me.RibbonTabItemCot.Name = "RibbonTabItemCot"
        Me.RibbonTabItemCot.Panel = Me.BtnCotAceptadas
        Me.RibbonTabItemCot.Text = "Cotizaciones"
        '
        'RibbonTabItemPed
        '
        Me.RibbonTabItemPed.Name = "RibbonTabItemPed"
        Me.RibbonTabItemPed.Panel = Me.RibbonPanelPed
        Me.RibbonTabItemPed.Text = "Pedidos"
        '
        'RibbonTabItemContratos
        '
        Me.RibbonTabItemContratos.Name = "RibbonTabItemContratos"
        Me.RibbonTabItemContratos.Panel = Me.RibbonPanelContratos
        Me.RibbonTabItemContratos.Text = "Contratos"
        '
        'RibbonTabItemdoC
        '
        Me.RibbonTabItemdoC.Name = "RibbonTabItemdoC"
        Me.RibbonTabItemdoC.Panel = Me.RibbonPanelDoC
        Me.RibbonTabItemdoC.Text = "Documentos"
        '
        'RibbonTabItemPuntodeVentas
        '
        Me.RibbonTabItemPuntodeVentas.Name = "RibbonTabItemPuntodeVentas"
        Me.RibbonTabItemPuntodeVentas.Panel = Me.RibbonPanelPOS
        Me.RibbonTabItemPuntodeVentas.Text = "Punto de Venta"
        '
        'rtiEstacionamiento
        '
        Me.rtiEstacionamiento.Name = "rtiEstacionamiento"
        Me.rtiEstacionamiento.Panel = Me.rpEstacionamiento
        Me.rtiEstacionamiento.Text = "Estacionamiento"
        '
        'Reportes4
        '
        Me.Reportes4.Name = "Reportes4"
        Me.Reportes4.Panel = Me.RibbonPanelInformes
        Me.Reportes4.Text = "Informes"
        '
        'Tablas2
        '
        Me.Tablas2.Name = "Tablas2"
        Me.Tablas2.Panel = Me.RibbonPanelTablas
        Me.Tablas2.Text = "Tablas"
        '
        'Herramientas6
        '
        Me.Herramientas6.Name = "Herramientas6"
        Me.Herramientas6.Panel = Me.RibbonPanelHerr
        Me.Herramientas6.Text = "Herramientas"
        '
        'RibbonTabItemAddons
        '
        Me.RibbonTabItemAddons.Name = "RibbonTabItemAddons"
        Me.RibbonTabItemAddons.Panel = Me.RibbonPanelAddon
        Me.RibbonTabItemAddons.Text = "Add-ons"
        Me.RibbonTabItemAddons.Visible = False
        '
        'RibbonTabItem1
        '
        Me.RibbonTabItem1.Name = "RibbonTabItem1"
        Me.RibbonTabItem1.Text = "RibbonTabItem1"
        Me.RibbonTabItem1.Visible = False
        '
        'RibbonTabItem2
        '
        Me.RibbonTabItem2.Name = "RibbonTabItem2"
        Me.RibbonTabItem2.Text = "RibbonTabItem2"
        Me.RibbonTabItem2.Visible = False
        '
        'RibbonTabItem3
        '
        Me.RibbonTabItem3.Name = "RibbonTabItem3"
        Me.RibbonTabItem3.Text = "RibbonTabItem3"
        Me.RibbonTabItem3.Visible = False
        '
        'RibbonTabItem4
        '
        Me.RibbonTabItem4.Name = "RibbonTabItem4"
        Me.RibbonTabItem4.Text = "RibbonTabItem4"
        Me.RibbonTabItem4.Visible = False
        '
        'RibbonTabItem5
        '
        Me.RibbonTabItem5.Name = "RibbonTabItem5"
        Me.RibbonTabItem5.Text = "RibbonTabItem5"
        Me.RibbonTabItem5.Visible = False
        '
        'RibbonTabItem6
        '
        Me.RibbonTabItem6.Name = "RibbonTabItem6"
        Me.RibbonTabItem6.Text = "RibbonTabItem6"
        Me.RibbonTabItem6.Visible = False
        '
        'RibbonTabItem7
        '
        Me.RibbonTabItem7.Name = "RibbonTabItem7"
        Me.RibbonTabItem7.Text = "RibbonTabItem7"
        Me.RibbonTabItem7.Visible = False
        '
        'Office2007StartButton1
        '
        Me.Office2007StartButton1.AutoExpandOnClick = False
        Me.Office2007StartButton1.Name = "Office2007StartButton1"
        Me.Office2007StartButton1.ShowSubItems = False
        Me.Office2007StartButton1.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer8})
        Me.Office2007StartButton1.Text = "Inicio"
        Me.Office2007StartButton1.Tooltip = "Exportar artículos a balanzas"
        '
        'ItemContainer8
        '
        Me.ItemContainer8.Name = "ItemContainer8"
        Me.ItemContainer8.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer8.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer9, Me.GalleryContainer2, Me.GalleryContainer3, Me.GalleryContainer4, Me.GalleryContainer5, Me.ButtonItem34, Me.ButtonItem35, Me.ButtonItem37, Me.ButtonItem1})
        '
        'ItemContainer9
        '
        Me.ItemContainer9.Name = "ItemContainer9"
        Me.ItemContainer9.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer9.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem45, Me.ButtonItem46, Me.ButtonItem47, Me.ButtonItem48, Me.ButtonItem49, Me.ButtonItem50})
        '
        'ButtonItem45
        '
        Me.ButtonItem45.Name = "ButtonItem45"
        Me.ButtonItem45.Text = "Button Item"
        Me.ButtonItem45.Visible = False
        '
        'ButtonItem46
        '
        Me.ButtonItem46.Name = "ButtonItem46"
        Me.ButtonItem46.Text = "Button Item"
        Me.ButtonItem46.Visible = False
        '
        'ButtonItem47
        '
        Me.ButtonItem47.Name = "ButtonItem47"
        Me.ButtonItem47.Text = "Button Item"
        Me.ButtonItem47.Visible = False
        '
        'ButtonItem48
        '
        Me.ButtonItem48.Name = "ButtonItem48"
        Me.ButtonItem48.Text = "Button Item"
        Me.ButtonItem48.Visible = False
        '
        'ButtonItem49
        '
        Me.ButtonItem49.Name = "ButtonItem49"
        Me.ButtonItem49.Text = "Button Item"
        Me.ButtonItem49.Visible = False
        '
        'ButtonItem50
        '
        Me.ButtonItem50.Name = "ButtonItem50"
        Me.ButtonItem50.Text = "Button Item"
        Me.ButtonItem50.Visible = False
        '
        'GalleryContainer2
        '
        Me.GalleryContainer2.Name = "GalleryContainer2"
        Me.GalleryContainer2.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem1})
        '
        'LabelItem1
        '
        Me.LabelItem1.Name = "LabelItem1"
        Me.LabelItem1.Text = "Label Item"
        '
        'GalleryContainer3
        '
        Me.GalleryContainer3.Name = "GalleryContainer3"
        Me.GalleryContainer3.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem2})
        '
        'LabelItem2
        '
        Me.LabelItem2.Name = "LabelItem2"
        Me.LabelItem2.Text = "Label Item"
        '
        'GalleryContainer4
        '
        Me.GalleryContainer4.Name = "GalleryContainer4"
        Me.GalleryContainer4.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem3, Me.ButtonItem31})
        '
        'LabelItem3
        '
        Me.LabelItem3.Name = "LabelItem3"
        Me.LabelItem3.Text = "Label Item"
        '
        'ButtonItem31
        '
        Me.ButtonItem31.Name = "ButtonItem31"
        Me.ButtonItem31.Text = "Button Item"
        Me.ButtonItem31.Visible = False
        '
        'GalleryContainer5
        '
        Me.GalleryContainer5.Name = "GalleryContainer5"
        Me.GalleryContainer5.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem4})
        '
        'LabelItem4
        '
        Me.LabelItem4.Name = "LabelItem4"
        Me.LabelItem4.Text = "Label Item"
        '
        'ButtonItem34
        '
        Me.ButtonItem34.Name = "ButtonItem34"
        Me.ButtonItem34.Text = "Button Item"
        Me.ButtonItem34.Visible = False
        '
        'ButtonItem35
        '
        Me.ButtonItem35.Name = "ButtonItem35"
        Me.ButtonItem35.Text = "Button Item"
        Me.ButtonItem35.Visible = False
        '
        'ButtonItem37
        '
        Me.ButtonItem37.Name = "ButtonItem37"
        Me.ButtonItem37.Text = "Button Item"
        Me.ButtonItem37.Visible = False
        '
        'ButtonItem1
        '
        Me.ButtonItem1.Name = "ButtonItem1"
        Me.ButtonItem1.Text = "Button Item"
        Me.ButtonItem1.Visible = False
        '
        'Bar1
        '
        Me.Bar1.BarType = DevComponents.DotNetBar.eBarType.StatusBar
        Me.Bar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Bar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem5, Me.Label2, Me.LblServidor, Me.LabelItem6, Me.LabelItem7, Me.MicroChartItem1, Me.bd_ON, Me.bd_OFF})
        Me.Bar1.Location = New System.Drawing.Point(5, 746)
        Me.Bar1.Name = "Bar1"
        Me.Bar1.Size = New System.Drawing.Size(1270, 24)
        Me.Bar1.TabIndex = 2
        Me.Bar1.TabStop = False
        '
        'LabelItem5
        '
        Me.LabelItem5.Name = "LabelItem5"
        Me.LabelItem5.Text = "Versión"
        '
        'Label2
        '
        Me.Label2.Name = "Label2"
        Me.Label2.Text = " "
        '
        'LblServidor
        '
        Me.LblServidor.Name = "LblServidor"
        Me.LblServidor.Text = "Servidor -> "
        '
        'LabelItem6
        '
        Me.LabelItem6.Name = "LabelItem6"
        Me.LabelItem6.Text = "|"
        '
        'LabelItem7
        '
        Me.LabelItem7.Name = "LabelItem7"
        Me.LabelItem7.Text = " Usuario -> "
        '
        'MicroChartItem1
        '
        Me.MicroChartItem1.Name = "MicroChartItem1"
        '
        'bd_ON
        '
        Me.bd_ON.Name = "bd_ON"
        Me.bd_ON.Text = "BD"
        Me.bd_ON.Visible = False
        '
        'bd_OFF
        '
        Me.bd_OFF.Name = "bd_OFF"
        Me.bd_OFF.Text = "BD"
        Me.bd_OFF.Visible = False
        '
        'SuperTabControl1
        '
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanelCotizaciones)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanelPedidos)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanelCotiPVT)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanelDocumentos)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel4)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanelGuias)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel5)
        Me.SuperTabControl1.Controls.Add(Me.TabItemGuia)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanelBoletas)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanelBContratos)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanelSinFacturar)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel1)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel2)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel3)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel6)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel7)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel8)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel9)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel10)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel11)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel12)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel13)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel14)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel15)
        Me.SuperTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControl1.Location = New System.Drawing.Point(5, 197)
        Me.SuperTabControl1.Name = "SuperTabControl1"
        Me.SuperTabControl1.Size = New System.Drawing.Size(1270, 549)
        Me.SuperTabControl1.TabIndex = 1
        Me.SuperTabControl1.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItemCotizaciones, Me.SuperTabItemPedidos, Me.SuperTabItemCotiPVT, Me.SuperTabItemDocs, Me.SuperTabItem10, Me.SuperTabItemGuias, Me.SuperTabItem11, Me.SuperTabItem12, Me.SuperTabItemBoletas, Me.SuperTabItemContratos, Me.SuperTabItemSinFacturar, Me.SuperTabItemListadoCierre, Me.stiEstacionamiento, Me.stiDocumentosRecibidos, Me.stiRCOF, Me.stiCesion, Me.SuperTabItemMovimientoFormasPago, Me.SuperTabItemArticulos, Me.SuperTabItemOportunidades, Me.SuperTabItemActividades, Me.SuperTabItemConvertidas, Me.SuperTabItemFacturasPagadas, Me.SPIGuiasDetalladas, Me.STIDoctoDetallado, Me.SuperTabItem1, Me.SuperTabItem2, Me.SuperTabItem3, Me.SuperTabItem4, Me.SuperTabItem5, Me.SuperTabItem6, Me.SuperTabItem7, Me.SuperTabItem8, Me.SuperTabItem9, Me.SuperTabItem15, Me.TabItemGuias})
        '
        'SuperTabControlPanelCotizaciones
        '
        Me.SuperTabControlPanelCotizaciones.Controls.Add(Me.DgvListaCotizaciones)
        Me.SuperTabControlPanelCotizaciones.Controls.Add(Me.GroupPanel2)
        Me.SuperTabControlPanelCotizaciones.Controls.Add(Me.GroupPanel1)
        Me.SuperTabControlPanelCotizaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanelCotizaciones.Location = New System.Drawing.Point(0, 26)
        Me.SuperTabControlPanelCotizaciones.Name = "SuperTabControlPanelCotizaciones"
        Me.SuperTabControlPanelCotizaciones.Size = New System.Drawing.Size(1270, 523)
        Me.SuperTabControlPanelCotizaciones.TabIndex = 0
        '
        'DgvListaCotizaciones
        '
        Me.DgvListaCotizaciones.AllowUserToAddRows = False
        Me.DgvListaCotizaciones.AllowUserToDeleteRows = False
        Me.DgvListaCotizaciones.BackgroundColor = System.Drawing.Color.White
        Me.DgvListaCotizaciones.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvListaCotizaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvListaCotizaciones.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DgvListaCotizaciones.Location = New System.Drawing.Point(0, 0)
        Me.DgvListaCotizaciones.Name = "DgvListaCotizaciones"
        Me.DgvListaCotizaciones.RowHeadersWidth = 24
        Me.DgvListaCotizaciones.Size = New System.Drawing.Size(1270, 400)
        Me.DgvListaCotizaciones.TabIndex = 0
        '
        'GroupPanel1
        '
        Me.GroupPanel1.Controls.Add(Me.CmbEstadoCotEmitidas)
        Me.GroupPanel1.Controls.Add(Me.LblEstadoCot)
        Me.GroupPanel1.Controls.Add(Me.cmbVendedorCot)
        Me.GroupPanel1.Controls.Add(Me.LabelX175)
        Me.GroupPanel1.Controls.Add(Me.txtCotNumCotizacion)
        Me.GroupPanel1.Controls.Add(Me.CmbUsuariosCotizaciones)
        Me.GroupPanel1.Controls.Add(Me.LabelX80)
        Me.GroupPanel1.Controls.Add(Me.CmbUniNegCotizaciones)
        Me.GroupPanel1.Controls.Add(Me.lblUniNegCot)
        Me.GroupPanel1.Controls.Add(Me.LabelX78)
        Me.GroupPanel1.Controls.Add(Me.CmbCodsucCotizaciones)
        Me.GroupPanel1.Controls.Add(Me.LabelX77)
        Me.GroupPanel1.Controls.Add(Me.CheckFecha)
        Me.GroupPanel1.Controls.Add(Me.dtpFecFinCot)
        Me.GroupPanel1.Controls.Add(Me.dtpFecIniCot)
        Me.GroupPanel1.Controls.Add(Me.txtRutcteCot)
        Me.GroupPanel1.Controls.Add(Me.BtnexportarCotizaciones)
        Me.GroupPanel1.Controls.Add(Me.BtnFiltrarCot)
        Me.GroupPanel1.Controls.Add(Me.ButtonX3)
        Me.GroupPanel1.Controls.Add(Me.CheckTodasCot)
        Me.GroupPanel1.Controls.Add(Me.CheckMesAntCot)
        Me.GroupPanel1.Controls.Add(Me.CheckHoyCot)
        Me.GroupPanel1.Controls.Add(Me.CheckUltMesCot)
        Me.GroupPanel1.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(1005, 103)
        Me.GroupPanel1.TabIndex = 1
        '
        'CheckUltMesCot
        '
        Me.CheckUltMesCot.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckUltMesCot.Location = New System.Drawing.Point(6, 18)
        Me.CheckUltMesCot.Name = "CheckUltMesCot"
        Me.CheckUltMesCot.Size = New System.Drawing.Size(105, 23)
        Me.CheckUltMesCot.TabIndex = 0
        Me.CheckUltMesCot.Text = "Mes Actual"
        '
        'CheckHoyCot
        '
        Me.CheckHoyCot.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckHoyCot.Location = New System.Drawing.Point(117, 18)
        Me.CheckHoyCot.Name = "CheckHoyCot"
        Me.CheckHoyCot.Size = New System.Drawing.Size(105, 23)
        Me.CheckHoyCot.TabIndex = 1
        Me.CheckHoyCot.Text = "Hoy"
        '
        'CheckMesAntCot
        '
        Me.CheckMesAntCot.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckMesAntCot.Location = New System.Drawing.Point(228, 18)
        Me.CheckMesAntCot.Name = "CheckMesAntCot"
        Me.CheckMesAntCot.Size = New System.Drawing.Size(105, 23)
        Me.CheckMesAntCot.TabIndex = 2
        Me.CheckMesAntCot.Text = "Mes Anterior"
        '
        'CheckTodasCot
        '
        Me.CheckTodasCot.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckTodasCot.Location = New System.Drawing.Point(339, 18)
        Me.CheckTodasCot.Name = "CheckTodasCot"
        Me.CheckTodasCot.Size = New System.Drawing.Size(105, 23)
        Me.CheckTodasCot.TabIndex = 3
        Me.CheckTodasCot.Text = "Todas"
        '
        'ButtonX3
        '
        Me.ButtonX3.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX3.Location = New System.Drawing.Point(450, 18)
        Me.ButtonX3.Name = "ButtonX3"
        Me.ButtonX3.Size = New System.Drawing.Size(90, 23)
        Me.ButtonX3.TabIndex = 4
        Me.ButtonX3.Text = "Cerrar"
        '
        'BtnFiltrarCot
        '
        Me.BtnFiltrarCot.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnFiltrarCot.Location = New System.Drawing.Point(546, 18)
        Me.BtnFiltrarCot.Name = "BtnFiltrarCot"
        Me.BtnFiltrarCot.Size = New System.Drawing.Size(90, 23)
        Me.BtnFiltrarCot.TabIndex = 5
        Me.BtnFiltrarCot.Text = "Filtrar"
        '
        'BtnexportarCotizaciones
        '
        Me.BtnexportarCotizaciones.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnexportarCotizaciones.Location = New System.Drawing.Point(642, 18)
        Me.BtnexportarCotizaciones.Name = "BtnexportarCotizaciones"
        Me.BtnexportarCotizaciones.Size = New System.Drawing.Size(90, 23)
        Me.BtnexportarCotizaciones.TabIndex = 6
        Me.BtnexportarCotizaciones.Text = "Exportar"
        '
        'txtRutcteCot
        '
        Me.txtRutcteCot.Location = New System.Drawing.Point(738, 18)
        Me.txtRutcteCot.Name = "txtRutcteCot"
        Me.txtRutcteCot.Size = New System.Drawing.Size(85, 23)
        Me.txtRutcteCot.TabIndex = 7
        Me.txtRutcteCot.ShowUpDown = False
        '
        'dtpFecIniCot
        '
        Me.dtpFecIniCot.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFecIniCot.Location = New System.Drawing.Point(829, 18)
        Me.dtpFecIniCot.Name = "dtpFecIniCot"
        Me.dtpFecIniCot.Size = New System.Drawing.Size(105, 23)
        Me.dtpFecIniCot.TabIndex = 8
        '
        'dtpFecFinCot
        '
        Me.dtpFecFinCot.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFecFinCot.Location = New System.Drawing.Point(6, 45)
        Me.dtpFecFinCot.Name = "dtpFecFinCot"
        Me.dtpFecFinCot.Size = New System.Drawing.Size(105, 23)
        Me.dtpFecFinCot.TabIndex = 9
        '
        'CheckFecha
        '
        Me.CheckFecha.Location = New System.Drawing.Point(117, 45)
        Me.CheckFecha.Name = "CheckFecha"
        Me.CheckFecha.Size = New System.Drawing.Size(105, 23)
        Me.CheckFecha.TabIndex = 10
        Me.CheckFecha.Text = "Por Rango"
        '
        'LabelX77
        '
        Me.LabelX77.Location = New System.Drawing.Point(228, 45)
        Me.LabelX77.Name = "LabelX77"
        Me.LabelX77.Size = New System.Drawing.Size(95, 23)
        Me.LabelX77.TabIndex = 11
        Me.LabelX77.Text = "Sucursal"
        '
        'CmbCodsucCotizaciones
        '
        Me.CmbCodsucCotizaciones.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCodsucCotizaciones.FormattingEnabled = True
        Me.CmbCodsucCotizaciones.Location = New System.Drawing.Point(329, 45)
        Me.CmbCodsucCotizaciones.Name = "CmbCodsucCotizaciones"
        Me.CmbCodsucCotizaciones.Size = New System.Drawing.Size(150, 23)
        Me.CmbCodsucCotizaciones.TabIndex = 12
        '
        'LabelX78
        '
        Me.LabelX78.Location = New System.Drawing.Point(485, 45)
        Me.LabelX78.Name = "LabelX78"
        Me.LabelX78.Size = New System.Drawing.Size(95, 23)
        Me.LabelX78.TabIndex = 13
        Me.LabelX78.Text = "Unidad de Negocio"
        '
        'lblUniNegCot
        '
        Me.lblUniNegCot.Location = New System.Drawing.Point(0, 0)
        Me.lblUniNegCot.Name = "lblUniNegCot"
        Me.lblUniNegCot.Size = New System.Drawing.Size(10, 10)
        Me.lblUniNegCot.TabIndex = 14
        Me.lblUniNegCot.Text = ""
        Me.lblUniNegCot.Visible = False
        '
        'CmbUniNegCotizaciones
        '
        Me.CmbUniNegCotizaciones.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbUniNegCotizaciones.FormattingEnabled = True
        Me.CmbUniNegCotizaciones.Location = New System.Drawing.Point(586, 45)
        Me.CmbUniNegCotizaciones.Name = "CmbUniNegCotizaciones"
        Me.CmbUniNegCotizaciones.Size = New System.Drawing.Size(150, 23)
        Me.CmbUniNegCotizaciones.TabIndex = 15
        '
        'LabelX80
        '
        Me.LabelX80.Location = New System.Drawing.Point(742, 45)
        Me.LabelX80.Name = "LabelX80"
        Me.LabelX80.Size = New System.Drawing.Size(95, 23)
        Me.LabelX80.TabIndex = 16
        Me.LabelX80.Text = "Usuario"
        '
        'CmbUsuariosCotizaciones
        '
        Me.CmbUsuariosCotizaciones.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbUsuariosCotizaciones.FormattingEnabled = True
        Me.CmbUsuariosCotizaciones.Location = New System.Drawing.Point(843, 45)
        Me.CmbUsuariosCotizaciones.Name = "CmbUsuariosCotizaciones"
        Me.CmbUsuariosCotizaciones.Size = New System.Drawing.Size(150, 23)
        Me.CmbUsuariosCotizaciones.TabIndex = 17
        '
        'txtCotNumCotizacion
        '
        Me.txtCotNumCotizacion.Location = New System.Drawing.Point(6, 72)
        Me.txtCotNumCotizacion.Name = "txtCotNumCotizacion"
        Me.txtCotNumCotizacion.Size = New System.Drawing.Size(85, 23)
        Me.txtCotNumCotizacion.TabIndex = 18
        Me.txtCotNumCotizacion.ShowUpDown = False
        '
        'LabelX175
        '
        Me.LabelX175.Location = New System.Drawing.Point(97, 72)
        Me.LabelX175.Name = "LabelX175"
        Me.LabelX175.Size = New System.Drawing.Size(95, 23)
        Me.LabelX175.TabIndex = 19
        Me.LabelX175.Text = "Vendedor"
        '
        'cmbVendedorCot
        '
        Me.cmbVendedorCot.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVendedorCot.FormattingEnabled = True
        Me.cmbVendedorCot.Location = New System.Drawing.Point(198, 72)
        Me.cmbVendedorCot.Name = "cmbVendedorCot"
        Me.cmbVendedorCot.Size = New System.Drawing.Size(150, 23)
        Me.cmbVendedorCot.TabIndex = 20
        '
        'LblEstadoCot
        '
        Me.LblEstadoCot.Location = New System.Drawing.Point(354, 72)
        Me.LblEstadoCot.Name = "LblEstadoCot"
        Me.LblEstadoCot.Size = New System.Drawing.Size(95, 23)
        Me.LblEstadoCot.TabIndex = 21
        Me.LblEstadoCot.Text = "Estado"
        '
        'CmbEstadoCotEmitidas
        '
        Me.CmbEstadoCotEmitidas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbEstadoCotEmitidas.FormattingEnabled = True
        Me.CmbEstadoCotEmitidas.Location = New System.Drawing.Point(455, 72)
        Me.CmbEstadoCotEmitidas.Items.AddRange(New Object() {"TODAS", "PENDIENTES", "CON PEDIDO", "CERRADAS"})
        Me.CmbEstadoCotEmitidas.Name = "CmbEstadoCotEmitidas"
        Me.CmbEstadoCotEmitidas.Size = New System.Drawing.Size(150, 23)
        Me.CmbEstadoCotEmitidas.TabIndex = 22
        Me.GroupPanel1.Dock = System.Windows.Forms.DockStyle.Top
        '
        'GroupPanel2
        '
        Me.GroupPanel2.Controls.Add(Me.LblInfoCot)
        Me.GroupPanel2.Controls.Add(Me.LabelX1)
        Me.GroupPanel2.Controls.Add(Me.LabelX2)
        Me.GroupPanel2.Controls.Add(Me.LabelX3)
        Me.GroupPanel2.Controls.Add(Me.LabelX4)
        Me.GroupPanel2.Controls.Add(Me.LabelX5)
        Me.GroupPanel2.Controls.Add(Me.LabelX6)
        Me.GroupPanel2.Controls.Add(Me.LabelX7)
        Me.GroupPanel2.Controls.Add(Me.TxtDescuentosTotal)
        Me.GroupPanel2.Controls.Add(Me.TxtAdicionalTot)
        Me.GroupPanel2.Controls.Add(Me.TxtTotal_iva)
        Me.GroupPanel2.Controls.Add(Me.TxtTotal_exe)
        Me.GroupPanel2.Controls.Add(Me.TxtTotal_net)
        Me.GroupPanel2.Controls.Add(Me.TxtTotal_sub)
        Me.GroupPanel2.Controls.Add(Me.TxtTotal_tot)
        Me.GroupPanel2.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel2.Name = "GroupPanel2"
        Me.GroupPanel2.Size = New System.Drawing.Size(1200, 66)
        Me.GroupPanel2.TabIndex = 2
        '
        'TxtTotal_tot
        '
        Me.TxtTotal_tot.ReadOnly = True
        Me.TxtTotal_tot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtTotal_tot.Location = New System.Drawing.Point(6, 38)
        Me.TxtTotal_tot.Name = "TxtTotal_tot"
        Me.TxtTotal_tot.Size = New System.Drawing.Size(106, 20)
        Me.TxtTotal_tot.TabIndex = 0
        '
        'TxtTotal_sub
        '
        Me.TxtTotal_sub.ReadOnly = True
        Me.TxtTotal_sub.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtTotal_sub.Location = New System.Drawing.Point(118, 38)
        Me.TxtTotal_sub.Name = "TxtTotal_sub"
        Me.TxtTotal_sub.Size = New System.Drawing.Size(106, 20)
        Me.TxtTotal_sub.TabIndex = 1
        '
        'TxtTotal_net
        '
        Me.TxtTotal_net.ReadOnly = True
        Me.TxtTotal_net.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtTotal_net.Location = New System.Drawing.Point(230, 38)
        Me.TxtTotal_net.Name = "TxtTotal_net"
        Me.TxtTotal_net.Size = New System.Drawing.Size(106, 20)
        Me.TxtTotal_net.TabIndex = 2
        '
        'TxtTotal_exe
        '
        Me.TxtTotal_exe.ReadOnly = True
        Me.TxtTotal_exe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtTotal_exe.Location = New System.Drawing.Point(342, 38)
        Me.TxtTotal_exe.Name = "TxtTotal_exe"
        Me.TxtTotal_exe.Size = New System.Drawing.Size(106, 20)
        Me.TxtTotal_exe.TabIndex = 3
        '
        'TxtTotal_iva
        '
        Me.TxtTotal_iva.ReadOnly = True
        Me.TxtTotal_iva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtTotal_iva.Location = New System.Drawing.Point(454, 38)
        Me.TxtTotal_iva.Name = "TxtTotal_iva"
        Me.TxtTotal_iva.Size = New System.Drawing.Size(106, 20)
        Me.TxtTotal_iva.TabIndex = 4
        '
        'TxtAdicionalTot
        '
        Me.TxtAdicionalTot.ReadOnly = True
        Me.TxtAdicionalTot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtAdicionalTot.Location = New System.Drawing.Point(566, 38)
        Me.TxtAdicionalTot.Name = "TxtAdicionalTot"
        Me.TxtAdicionalTot.Size = New System.Drawing.Size(106, 20)
        Me.TxtAdicionalTot.TabIndex = 5
        '
        'TxtDescuentosTotal
        '
        Me.TxtDescuentosTotal.ReadOnly = True
        Me.TxtDescuentosTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtDescuentosTotal.Location = New System.Drawing.Point(678, 38)
        Me.TxtDescuentosTotal.Name = "TxtDescuentosTotal"
        Me.TxtDescuentosTotal.Size = New System.Drawing.Size(106, 20)
        Me.TxtDescuentosTotal.TabIndex = 6
        '
        'LabelX7
        '
        Me.LabelX7.Location = New System.Drawing.Point(6, 20)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(106, 16)
        Me.LabelX7.TabIndex = 7
        Me.LabelX7.Text = "Total"
        '
        'LabelX6
        '
        Me.LabelX6.Location = New System.Drawing.Point(118, 20)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(106, 16)
        Me.LabelX6.TabIndex = 8
        Me.LabelX6.Text = "Subtotal"
        '
        'LabelX5
        '
        Me.LabelX5.Location = New System.Drawing.Point(230, 20)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(106, 16)
        Me.LabelX5.TabIndex = 9
        Me.LabelX5.Text = "Neto"
        '
        'LabelX4
        '
        Me.LabelX4.Location = New System.Drawing.Point(342, 20)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(106, 16)
        Me.LabelX4.TabIndex = 10
        Me.LabelX4.Text = "Exento"
        '
        'LabelX3
        '
        Me.LabelX3.Location = New System.Drawing.Point(454, 20)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(106, 16)
        Me.LabelX3.TabIndex = 11
        Me.LabelX3.Text = "IVA"
        '
        'LabelX2
        '
        Me.LabelX2.Location = New System.Drawing.Point(566, 20)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(106, 16)
        Me.LabelX2.TabIndex = 12
        Me.LabelX2.Text = "Adicional"
        '
        'LabelX1
        '
        Me.LabelX1.Location = New System.Drawing.Point(678, 20)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(106, 16)
        Me.LabelX1.TabIndex = 13
        Me.LabelX1.Text = "Descuentos"
        '
        'LblInfoCot
        '
        Me.LblInfoCot.Location = New System.Drawing.Point(6, 2)
        Me.LblInfoCot.Name = "LblInfoCot"
        Me.LblInfoCot.Size = New System.Drawing.Size(400, 16)
        Me.LblInfoCot.TabIndex = 14
        Me.LblInfoCot.Text = ""
        Me.GroupPanel2.Dock = System.Windows.Forms.DockStyle.Bottom
        '
        'SuperTabItemCotizaciones
        '
        Me.SuperTabItemCotizaciones.AttachedControl = Me.SuperTabControlPanelCotizaciones
        Me.SuperTabItemCotizaciones.Tag = "0"
        Me.SuperTabItemCotizaciones.Name = "SuperTabItemCotizaciones"
        Me.SuperTabItemCotizaciones.Text = "Cotizaciones"
        Me.SuperTabItemCotizaciones.Visible = False
        '
        'SuperTabControlPanelPedidos
        '
        Me.SuperTabControlPanelPedidos.Controls.Add(Me.DgvListaPedidos)
        Me.SuperTabControlPanelPedidos.Controls.Add(Me.GroupPanel3)
        Me.SuperTabControlPanelPedidos.Controls.Add(Me.GroupPanel4)
        Me.SuperTabControlPanelPedidos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanelPedidos.Location = New System.Drawing.Point(0, 26)
        Me.SuperTabControlPanelPedidos.Name = "SuperTabControlPanelPedidos"
        Me.SuperTabControlPanelPedidos.Size = New System.Drawing.Size(1270, 523)
        Me.SuperTabControlPanelPedidos.TabIndex = 1
        '
        'DgvListaPedidos
        '
        Me.DgvListaPedidos.AllowUserToAddRows = False
        Me.DgvListaPedidos.AllowUserToDeleteRows = False
        Me.DgvListaPedidos.BackgroundColor = System.Drawing.Color.White
        Me.DgvListaPedidos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvListaPedidos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvListaPedidos.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DgvListaPedidos.Location = New System.Drawing.Point(0, 0)
        Me.DgvListaPedidos.Name = "DgvListaPedidos"
        Me.DgvListaPedidos.RowHeadersWidth = 24
        Me.DgvListaPedidos.Size = New System.Drawing.Size(1270, 400)
        Me.DgvListaPedidos.TabIndex = 0
        '
        'GroupPanel4
        '
        Me.GroupPanel4.Controls.Add(Me.txtPedidosOrdenCompra)
        Me.GroupPanel4.Controls.Add(Me.txtCotNumPedido)
        Me.GroupPanel4.Controls.Add(Me.LabelX131)
        Me.GroupPanel4.Controls.Add(Me.txtPedidosNumeroPedido)
        Me.GroupPanel4.Controls.Add(Me.LabelX136)
        Me.GroupPanel4.Controls.Add(Me.LabelX137)
        Me.GroupPanel4.Controls.Add(Me.btnCerrarValesPendientes)
        Me.GroupPanel4.Controls.Add(Me.bntCambioDestino)
        Me.GroupPanel4.Controls.Add(Me.CmbVendedorPedidos)
        Me.GroupPanel4.Controls.Add(Me.LabelX108)
        Me.GroupPanel4.Controls.Add(Me.CmbDestinoNP)
        Me.GroupPanel4.Controls.Add(Me.LabelX107)
        Me.GroupPanel4.Controls.Add(Me.CmbUsuariosPedidos)
        Me.GroupPanel4.Controls.Add(Me.LabelX81)
        Me.GroupPanel4.Controls.Add(Me.CmbCodSucPedido)
        Me.GroupPanel4.Controls.Add(Me.LabelX51)
        Me.GroupPanel4.Controls.Add(Me.LabelX68)
        Me.GroupPanel4.Controls.Add(Me.CmbAnalisisPedido)
        Me.GroupPanel4.Controls.Add(Me.LabelX55)
        Me.GroupPanel4.Controls.Add(Me.CmbUniNegPedidos)
        Me.GroupPanel4.Controls.Add(Me.lblUniNegPed)
        Me.GroupPanel4.Controls.Add(Me.LabelX56)
        Me.GroupPanel4.Controls.Add(Me.TxtdigctePed)
        Me.GroupPanel4.Controls.Add(Me.CheckTodasPed)
        Me.GroupPanel4.Controls.Add(Me.ChecMesAntPed)
        Me.GroupPanel4.Controls.Add(Me.CheckHoyPed)
        Me.GroupPanel4.Controls.Add(Me.CheckUltMesPed)
        Me.GroupPanel4.Controls.Add(Me.ButtonX5)
        Me.GroupPanel4.Controls.Add(Me.TxtrutCteped)
        Me.GroupPanel4.Controls.Add(Me.dtpFecIniPed)
        Me.GroupPanel4.Controls.Add(Me.dtpFecFinPed)
        Me.GroupPanel4.Controls.Add(Me.CheckFechaPed)
        Me.GroupPanel4.Controls.Add(Me.BtnExportarPedidos)
        Me.GroupPanel4.Controls.Add(Me.BtnFiltrarPed)
        Me.GroupPanel4.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel4.Name = "GroupPanel4"
        Me.GroupPanel4.Size = New System.Drawing.Size(1051, 130)
        Me.GroupPanel4.TabIndex = 1
        '
        'BtnFiltrarPed
        '
        Me.BtnFiltrarPed.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnFiltrarPed.Location = New System.Drawing.Point(6, 18)
        Me.BtnFiltrarPed.Name = "BtnFiltrarPed"
        Me.BtnFiltrarPed.Size = New System.Drawing.Size(90, 23)
        Me.BtnFiltrarPed.TabIndex = 0
        Me.BtnFiltrarPed.Text = "Filtrar"
        '
        'BtnExportarPedidos
        '
        Me.BtnExportarPedidos.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnExportarPedidos.Location = New System.Drawing.Point(102, 18)
        Me.BtnExportarPedidos.Name = "BtnExportarPedidos"
        Me.BtnExportarPedidos.Size = New System.Drawing.Size(90, 23)
        Me.BtnExportarPedidos.TabIndex = 1
        Me.BtnExportarPedidos.Text = "Exportar"
        '
        'CheckFechaPed
        '
        Me.CheckFechaPed.Location = New System.Drawing.Point(198, 18)
        Me.CheckFechaPed.Name = "CheckFechaPed"
        Me.CheckFechaPed.Size = New System.Drawing.Size(105, 23)
        Me.CheckFechaPed.TabIndex = 2
        Me.CheckFechaPed.Text = "Por Rango"
        '
        'dtpFecFinPed
        '
        Me.dtpFecFinPed.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFecFinPed.Location = New System.Drawing.Point(309, 18)
        Me.dtpFecFinPed.Name = "dtpFecFinPed"
        Me.dtpFecFinPed.Size = New System.Drawing.Size(105, 23)
        Me.dtpFecFinPed.TabIndex = 3
        '
        'dtpFecIniPed
        '
        Me.dtpFecIniPed.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFecIniPed.Location = New System.Drawing.Point(420, 18)
        Me.dtpFecIniPed.Name = "dtpFecIniPed"
        Me.dtpFecIniPed.Size = New System.Drawing.Size(105, 23)
        Me.dtpFecIniPed.TabIndex = 4
        '
        'TxtrutCteped
        '
        Me.TxtrutCteped.Location = New System.Drawing.Point(531, 18)
        Me.TxtrutCteped.Name = "TxtrutCteped"
        Me.TxtrutCteped.Size = New System.Drawing.Size(85, 23)
        Me.TxtrutCteped.TabIndex = 5
        Me.TxtrutCteped.ShowUpDown = False
        '
        'ButtonX5
        '
        Me.ButtonX5.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX5.Location = New System.Drawing.Point(622, 18)
        Me.ButtonX5.Name = "ButtonX5"
        Me.ButtonX5.Size = New System.Drawing.Size(90, 23)
        Me.ButtonX5.TabIndex = 6
        Me.ButtonX5.Text = "Cerrar"
        '
        'CheckUltMesPed
        '
        Me.CheckUltMesPed.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckUltMesPed.Location = New System.Drawing.Point(718, 18)
        Me.CheckUltMesPed.Name = "CheckUltMesPed"
        Me.CheckUltMesPed.Size = New System.Drawing.Size(105, 23)
        Me.CheckUltMesPed.TabIndex = 7
        Me.CheckUltMesPed.Text = "Mes Actual"
        '
        'CheckHoyPed
        '
        Me.CheckHoyPed.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckHoyPed.Location = New System.Drawing.Point(829, 18)
        Me.CheckHoyPed.Name = "CheckHoyPed"
        Me.CheckHoyPed.Size = New System.Drawing.Size(105, 23)
        Me.CheckHoyPed.TabIndex = 8
        Me.CheckHoyPed.Text = "Hoy"
        '
        'ChecMesAntPed
        '
        Me.ChecMesAntPed.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.ChecMesAntPed.Location = New System.Drawing.Point(6, 45)
        Me.ChecMesAntPed.Name = "ChecMesAntPed"
        Me.ChecMesAntPed.Size = New System.Drawing.Size(105, 23)
        Me.ChecMesAntPed.TabIndex = 9
        Me.ChecMesAntPed.Text = "Mes Anterior"
        '
        'CheckTodasPed
        '
        Me.CheckTodasPed.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckTodasPed.Location = New System.Drawing.Point(117, 45)
        Me.CheckTodasPed.Name = "CheckTodasPed"
        Me.CheckTodasPed.Size = New System.Drawing.Size(105, 23)
        Me.CheckTodasPed.TabIndex = 10
        Me.CheckTodasPed.Text = "Todas"
        '
        'TxtdigctePed
        '
        Me.TxtdigctePed.ButtonCustom.Visible = True
        Me.TxtdigctePed.Location = New System.Drawing.Point(228, 45)
        Me.TxtdigctePed.Name = "TxtdigctePed"
        Me.TxtdigctePed.Size = New System.Drawing.Size(40, 23)
        Me.TxtdigctePed.TabIndex = 11
        '
        'LabelX56
        '
        Me.LabelX56.Location = New System.Drawing.Point(274, 45)
        Me.LabelX56.Name = "LabelX56"
        Me.LabelX56.Size = New System.Drawing.Size(95, 23)
        Me.LabelX56.TabIndex = 12
        Me.LabelX56.Text = "Unidad de Negocio"
        '
        'lblUniNegPed
        '
        Me.lblUniNegPed.Location = New System.Drawing.Point(0, 0)
        Me.lblUniNegPed.Name = "lblUniNegPed"
        Me.lblUniNegPed.Size = New System.Drawing.Size(10, 10)
        Me.lblUniNegPed.TabIndex = 13
        Me.lblUniNegPed.Text = ""
        Me.lblUniNegPed.Visible = False
        '
        'CmbUniNegPedidos
        '
        Me.CmbUniNegPedidos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbUniNegPedidos.FormattingEnabled = True
        Me.CmbUniNegPedidos.Location = New System.Drawing.Point(375, 45)
        Me.CmbUniNegPedidos.Name = "CmbUniNegPedidos"
        Me.CmbUniNegPedidos.Size = New System.Drawing.Size(150, 23)
        Me.CmbUniNegPedidos.TabIndex = 14
        '
        'LabelX55
        '
        Me.LabelX55.Location = New System.Drawing.Point(531, 45)
        Me.LabelX55.Name = "LabelX55"
        Me.LabelX55.Size = New System.Drawing.Size(95, 23)
        Me.LabelX55.TabIndex = 15
        Me.LabelX55.Text = "Análisis"
        '
        'CmbAnalisisPedido
        '
        Me.CmbAnalisisPedido.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbAnalisisPedido.FormattingEnabled = True
        Me.CmbAnalisisPedido.Location = New System.Drawing.Point(632, 45)
        Me.CmbAnalisisPedido.Name = "CmbAnalisisPedido"
        Me.CmbAnalisisPedido.Size = New System.Drawing.Size(150, 23)
        Me.CmbAnalisisPedido.TabIndex = 16
        '
        'LabelX68
        '
        Me.LabelX68.Location = New System.Drawing.Point(788, 45)
        Me.LabelX68.Name = "LabelX68"
        Me.LabelX68.Size = New System.Drawing.Size(95, 23)
        Me.LabelX68.TabIndex = 17
        Me.LabelX68.Text = "Sucursal"
        '
        'LabelX51
        '
        Me.LabelX51.Location = New System.Drawing.Point(0, 0)
        Me.LabelX51.Name = "LabelX51"
        Me.LabelX51.Size = New System.Drawing.Size(10, 10)
        Me.LabelX51.TabIndex = 18
        Me.LabelX51.Text = ""
        Me.LabelX51.Visible = False
        '
        'CmbCodSucPedido
        '
        Me.CmbCodSucPedido.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCodSucPedido.FormattingEnabled = True
        Me.CmbCodSucPedido.Location = New System.Drawing.Point(889, 45)
        Me.CmbCodSucPedido.Name = "CmbCodSucPedido"
        Me.CmbCodSucPedido.Size = New System.Drawing.Size(150, 23)
        Me.CmbCodSucPedido.TabIndex = 19
        '
        'LabelX81
        '
        Me.LabelX81.Location = New System.Drawing.Point(6, 72)
        Me.LabelX81.Name = "LabelX81"
        Me.LabelX81.Size = New System.Drawing.Size(95, 23)
        Me.LabelX81.TabIndex = 20
        Me.LabelX81.Text = "Usuario"
        '
        'CmbUsuariosPedidos
        '
        Me.CmbUsuariosPedidos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbUsuariosPedidos.FormattingEnabled = True
        Me.CmbUsuariosPedidos.Location = New System.Drawing.Point(107, 72)
        Me.CmbUsuariosPedidos.Name = "CmbUsuariosPedidos"
        Me.CmbUsuariosPedidos.Size = New System.Drawing.Size(150, 23)
        Me.CmbUsuariosPedidos.TabIndex = 21
        '
        'LabelX107
        '
        Me.LabelX107.Location = New System.Drawing.Point(263, 72)
        Me.LabelX107.Name = "LabelX107"
        Me.LabelX107.Size = New System.Drawing.Size(95, 23)
        Me.LabelX107.TabIndex = 22
        Me.LabelX107.Text = "Destino"
        '
        'CmbDestinoNP
        '
        Me.CmbDestinoNP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbDestinoNP.FormattingEnabled = True
        Me.CmbDestinoNP.Location = New System.Drawing.Point(364, 72)
        Me.CmbDestinoNP.Name = "CmbDestinoNP"
        Me.CmbDestinoNP.Size = New System.Drawing.Size(150, 23)
        Me.CmbDestinoNP.TabIndex = 23
        '
        'LabelX108
        '
        Me.LabelX108.Location = New System.Drawing.Point(520, 72)
        Me.LabelX108.Name = "LabelX108"
        Me.LabelX108.Size = New System.Drawing.Size(95, 23)
        Me.LabelX108.TabIndex = 24
        Me.LabelX108.Text = "Vendedor"
        '
        'CmbVendedorPedidos
        '
        Me.CmbVendedorPedidos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbVendedorPedidos.FormattingEnabled = True
        Me.CmbVendedorPedidos.Location = New System.Drawing.Point(621, 72)
        Me.CmbVendedorPedidos.Name = "CmbVendedorPedidos"
        Me.CmbVendedorPedidos.Size = New System.Drawing.Size(150, 23)
        Me.CmbVendedorPedidos.TabIndex = 25
        '
        'bntCambioDestino
        '
        Me.bntCambioDestino.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.bntCambioDestino.Location = New System.Drawing.Point(777, 72)
        Me.bntCambioDestino.Name = "bntCambioDestino"
        Me.bntCambioDestino.Size = New System.Drawing.Size(129, 23)
        Me.bntCambioDestino.TabIndex = 26
        Me.bntCambioDestino.Text = "Cambiar Destino"
        '
        'btnCerrarValesPendientes
        '
        Me.btnCerrarValesPendientes.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCerrarValesPendientes.Location = New System.Drawing.Point(912, 72)
        Me.btnCerrarValesPendientes.Name = "btnCerrarValesPendientes"
        Me.btnCerrarValesPendientes.Size = New System.Drawing.Size(108, 23)
        Me.btnCerrarValesPendientes.TabIndex = 27
        Me.btnCerrarValesPendientes.Text = "Cerrar Vales"
        '
        'LabelX137
        '
        Me.LabelX137.Location = New System.Drawing.Point(6, 99)
        Me.LabelX137.Name = "LabelX137"
        Me.LabelX137.Size = New System.Drawing.Size(95, 23)
        Me.LabelX137.TabIndex = 28
        Me.LabelX137.Text = "N° Pedido"
        '
        'LabelX136
        '
        Me.LabelX136.Location = New System.Drawing.Point(0, 0)
        Me.LabelX136.Name = "LabelX136"
        Me.LabelX136.Size = New System.Drawing.Size(10, 10)
        Me.LabelX136.TabIndex = 29
        Me.LabelX136.Text = ""
        Me.LabelX136.Visible = False
        '
        'txtPedidosNumeroPedido
        '
        Me.txtPedidosNumeroPedido.Location = New System.Drawing.Point(107, 99)
        Me.txtPedidosNumeroPedido.Name = "txtPedidosNumeroPedido"
        Me.txtPedidosNumeroPedido.Size = New System.Drawing.Size(85, 23)
        Me.txtPedidosNumeroPedido.TabIndex = 30
        Me.txtPedidosNumeroPedido.ShowUpDown = False
        '
        'LabelX131
        '
        Me.LabelX131.Location = New System.Drawing.Point(198, 99)
        Me.LabelX131.Name = "LabelX131"
        Me.LabelX131.Size = New System.Drawing.Size(95, 23)
        Me.LabelX131.TabIndex = 31
        Me.LabelX131.Text = "N° Pedido"
        '
        'txtCotNumPedido
        '
        Me.txtCotNumPedido.Location = New System.Drawing.Point(299, 99)
        Me.txtCotNumPedido.Name = "txtCotNumPedido"
        Me.txtCotNumPedido.Size = New System.Drawing.Size(85, 23)
        Me.txtCotNumPedido.TabIndex = 32
        Me.txtCotNumPedido.ShowUpDown = False
        '
        'txtPedidosOrdenCompra
        '
        Me.txtPedidosOrdenCompra.Location = New System.Drawing.Point(390, 99)
        Me.txtPedidosOrdenCompra.Name = "txtPedidosOrdenCompra"
        Me.txtPedidosOrdenCompra.Size = New System.Drawing.Size(85, 23)
        Me.txtPedidosOrdenCompra.TabIndex = 33
        Me.txtPedidosOrdenCompra.ShowUpDown = False
        Me.GroupPanel4.Dock = System.Windows.Forms.DockStyle.Top
        '
        'GroupPanel3
        '
        Me.GroupPanel3.Controls.Add(Me.LblInfoPedidos)
        Me.GroupPanel3.Controls.Add(Me.TxtIvaPed)
        Me.GroupPanel3.Controls.Add(Me.TxtExentoPed)
        Me.GroupPanel3.Controls.Add(Me.TxtNetoPed)
        Me.GroupPanel3.Controls.Add(Me.TxtTotal_subPed)
        Me.GroupPanel3.Controls.Add(Me.TxtTotalPed)
        Me.GroupPanel3.Controls.Add(Me.TxtDescuentosPed)
        Me.GroupPanel3.Controls.Add(Me.TxtAdicionalPed)
        Me.GroupPanel3.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel3.Name = "GroupPanel3"
        Me.GroupPanel3.Size = New System.Drawing.Size(1200, 66)
        Me.GroupPanel3.TabIndex = 2
        '
        'TxtAdicionalPed
        '
        Me.TxtAdicionalPed.ReadOnly = True
        Me.TxtAdicionalPed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtAdicionalPed.Location = New System.Drawing.Point(6, 38)
        Me.TxtAdicionalPed.Name = "TxtAdicionalPed"
        Me.TxtAdicionalPed.Size = New System.Drawing.Size(106, 20)
        Me.TxtAdicionalPed.TabIndex = 0
        '
        'TxtDescuentosPed
        '
        Me.TxtDescuentosPed.ReadOnly = True
        Me.TxtDescuentosPed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtDescuentosPed.Location = New System.Drawing.Point(118, 38)
        Me.TxtDescuentosPed.Name = "TxtDescuentosPed"
        Me.TxtDescuentosPed.Size = New System.Drawing.Size(106, 20)
        Me.TxtDescuentosPed.TabIndex = 1
        '
        'TxtTotalPed
        '
        Me.TxtTotalPed.ReadOnly = True
        Me.TxtTotalPed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtTotalPed.Location = New System.Drawing.Point(230, 38)
        Me.TxtTotalPed.Name = "TxtTotalPed"
        Me.TxtTotalPed.Size = New System.Drawing.Size(106, 20)
        Me.TxtTotalPed.TabIndex = 2
        '
        'TxtTotal_subPed
        '
        Me.TxtTotal_subPed.ReadOnly = True
        Me.TxtTotal_subPed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtTotal_subPed.Location = New System.Drawing.Point(342, 38)
        Me.TxtTotal_subPed.Name = "TxtTotal_subPed"
        Me.TxtTotal_subPed.Size = New System.Drawing.Size(106, 20)
        Me.TxtTotal_subPed.TabIndex = 3
        '
        'TxtNetoPed
        '
        Me.TxtNetoPed.ReadOnly = True
        Me.TxtNetoPed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtNetoPed.Location = New System.Drawing.Point(454, 38)
        Me.TxtNetoPed.Name = "TxtNetoPed"
        Me.TxtNetoPed.Size = New System.Drawing.Size(106, 20)
        Me.TxtNetoPed.TabIndex = 4
        '
        'TxtExentoPed
        '
        Me.TxtExentoPed.ReadOnly = True
        Me.TxtExentoPed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtExentoPed.Location = New System.Drawing.Point(566, 38)
        Me.TxtExentoPed.Name = "TxtExentoPed"
        Me.TxtExentoPed.Size = New System.Drawing.Size(106, 20)
        Me.TxtExentoPed.TabIndex = 5
        '
        'TxtIvaPed
        '
        Me.TxtIvaPed.ReadOnly = True
        Me.TxtIvaPed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIvaPed.Location = New System.Drawing.Point(678, 38)
        Me.TxtIvaPed.Name = "TxtIvaPed"
        Me.TxtIvaPed.Size = New System.Drawing.Size(106, 20)
        Me.TxtIvaPed.TabIndex = 6
        '
        'LblInfoPedidos
        '
        Me.LblInfoPedidos.Location = New System.Drawing.Point(6, 2)
        Me.LblInfoPedidos.Name = "LblInfoPedidos"
        Me.LblInfoPedidos.Size = New System.Drawing.Size(400, 16)
        Me.LblInfoPedidos.TabIndex = 7
        Me.LblInfoPedidos.Text = ""
        Me.GroupPanel3.Dock = System.Windows.Forms.DockStyle.Bottom
        '
        'SuperTabItemPedidos
        '
        Me.SuperTabItemPedidos.AttachedControl = Me.SuperTabControlPanelPedidos
        Me.SuperTabItemPedidos.Tag = "0"
        Me.SuperTabItemPedidos.Name = "SuperTabItemPedidos"
        Me.SuperTabItemPedidos.Text = "Pedidos"
        Me.SuperTabItemPedidos.Visible = False
        '
        'SuperTabControlPanelCotiPVT
        '
        Me.SuperTabControlPanelCotiPVT.Controls.Add(Me.DgvListaCotiPVT)
        Me.SuperTabControlPanelCotiPVT.Controls.Add(Me.GroupPanelCotiPVTTotales)
        Me.SuperTabControlPanelCotiPVT.Controls.Add(Me.GroupPanelCotiPVTFiltros)
        Me.SuperTabControlPanelCotiPVT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanelCotiPVT.Location = New System.Drawing.Point(0, 26)
        Me.SuperTabControlPanelCotiPVT.Name = "SuperTabControlPanelCotiPVT"
        Me.SuperTabControlPanelCotiPVT.Size = New System.Drawing.Size(1270, 523)
        Me.SuperTabControlPanelCotiPVT.TabIndex = 2
        '
        'DgvListaCotiPVT
        '
        Me.DgvListaCotiPVT.AllowUserToAddRows = False
        Me.DgvListaCotiPVT.AllowUserToDeleteRows = False
        Me.DgvListaCotiPVT.BackgroundColor = System.Drawing.Color.White
        Me.DgvListaCotiPVT.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvListaCotiPVT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvListaCotiPVT.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DgvListaCotiPVT.Location = New System.Drawing.Point(0, 0)
        Me.DgvListaCotiPVT.Name = "DgvListaCotiPVT"
        Me.DgvListaCotiPVT.RowHeadersWidth = 24
        Me.DgvListaCotiPVT.Size = New System.Drawing.Size(1270, 400)
        Me.DgvListaCotiPVT.TabIndex = 0
        '
        'GroupPanelCotiPVTFiltros
        '
        Me.GroupPanelCotiPVTFiltros.Controls.Add(Me.LblNPedCotiPVT)
        Me.GroupPanelCotiPVTFiltros.Controls.Add(Me.LblVendedorCotiPVT)
        Me.GroupPanelCotiPVTFiltros.Controls.Add(Me.LblUsuarioCotiPVT)
        Me.GroupPanelCotiPVTFiltros.Controls.Add(Me.LblUniNegCotiPVT)
        Me.GroupPanelCotiPVTFiltros.Controls.Add(Me.LblSucCotiPVT)
        Me.GroupPanelCotiPVTFiltros.Controls.Add(Me.LblRutCotiPVT)
        Me.GroupPanelCotiPVTFiltros.Controls.Add(Me.txtNumeroCotiPVT)
        Me.GroupPanelCotiPVTFiltros.Controls.Add(Me.LblFecIngCotiPVT)
        Me.GroupPanelCotiPVTFiltros.Controls.Add(Me.CmbVendedorCotiPVT)
        Me.GroupPanelCotiPVTFiltros.Controls.Add(Me.CmbUsuariosCotiPVT)
        Me.GroupPanelCotiPVTFiltros.Controls.Add(Me.CmbUniNegCotiPVT)
        Me.GroupPanelCotiPVTFiltros.Controls.Add(Me.CmbCodSucCotiPVT)
        Me.GroupPanelCotiPVTFiltros.Controls.Add(Me.CheckTodasCotiPVT)
        Me.GroupPanelCotiPVTFiltros.Controls.Add(Me.ChecMesAntCotiPVT)
        Me.GroupPanelCotiPVTFiltros.Controls.Add(Me.CheckHoyCotiPVT)
        Me.GroupPanelCotiPVTFiltros.Controls.Add(Me.CheckUltMesCotiPVT)
        Me.GroupPanelCotiPVTFiltros.Controls.Add(Me.TxtrutCotiPVT)
        Me.GroupPanelCotiPVTFiltros.Controls.Add(Me.dtpFecIniCotiPVT)
        Me.GroupPanelCotiPVTFiltros.Controls.Add(Me.dtpFecFinCotiPVT)
        Me.GroupPanelCotiPVTFiltros.Controls.Add(Me.CheckFechaCotiPVT)
        Me.GroupPanelCotiPVTFiltros.Controls.Add(Me.BtnCerrarCotiPVT)
        Me.GroupPanelCotiPVTFiltros.Controls.Add(Me.BtnExportarCotiPVT)
        Me.GroupPanelCotiPVTFiltros.Controls.Add(Me.BtnFiltrarCotiPVT)
        Me.GroupPanelCotiPVTFiltros.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanelCotiPVTFiltros.Name = "GroupPanelCotiPVTFiltros"
        Me.GroupPanelCotiPVTFiltros.Size = New System.Drawing.Size(1050, 103)
        Me.GroupPanelCotiPVTFiltros.TabIndex = 1
        '
        'BtnFiltrarCotiPVT
        '
        Me.BtnFiltrarCotiPVT.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnFiltrarCotiPVT.Location = New System.Drawing.Point(6, 18)
        Me.BtnFiltrarCotiPVT.Name = "BtnFiltrarCotiPVT"
        Me.BtnFiltrarCotiPVT.Size = New System.Drawing.Size(90, 23)
        Me.BtnFiltrarCotiPVT.TabIndex = 0
        Me.BtnFiltrarCotiPVT.Text = "Filtrar"
        '
        'BtnExportarCotiPVT
        '
        Me.BtnExportarCotiPVT.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnExportarCotiPVT.Location = New System.Drawing.Point(102, 18)
        Me.BtnExportarCotiPVT.Name = "BtnExportarCotiPVT"
        Me.BtnExportarCotiPVT.Size = New System.Drawing.Size(90, 23)
        Me.BtnExportarCotiPVT.TabIndex = 1
        Me.BtnExportarCotiPVT.Text = "Exportar"
        '
        'BtnCerrarCotiPVT
        '
        Me.BtnCerrarCotiPVT.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnCerrarCotiPVT.Location = New System.Drawing.Point(198, 18)
        Me.BtnCerrarCotiPVT.Name = "BtnCerrarCotiPVT"
        Me.BtnCerrarCotiPVT.Size = New System.Drawing.Size(90, 23)
        Me.BtnCerrarCotiPVT.TabIndex = 2
        Me.BtnCerrarCotiPVT.Text = "Cerrar"
        '
        'CheckFechaCotiPVT
        '
        Me.CheckFechaCotiPVT.Location = New System.Drawing.Point(294, 18)
        Me.CheckFechaCotiPVT.Name = "CheckFechaCotiPVT"
        Me.CheckFechaCotiPVT.Size = New System.Drawing.Size(105, 23)
        Me.CheckFechaCotiPVT.TabIndex = 3
        Me.CheckFechaCotiPVT.Text = "Por Rango"
        '
        'dtpFecFinCotiPVT
        '
        Me.dtpFecFinCotiPVT.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFecFinCotiPVT.Location = New System.Drawing.Point(617, 18)
        Me.dtpFecFinCotiPVT.Name = "dtpFecFinCotiPVT"
        Me.dtpFecFinCotiPVT.Size = New System.Drawing.Size(105, 23)
        Me.dtpFecFinCotiPVT.TabIndex = 5
        '
        'dtpFecIniCotiPVT
        '
        Me.dtpFecIniCotiPVT.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFecIniCotiPVT.Location = New System.Drawing.Point(506, 18)
        Me.dtpFecIniCotiPVT.Name = "dtpFecIniCotiPVT"
        Me.dtpFecIniCotiPVT.Size = New System.Drawing.Size(105, 23)
        Me.dtpFecIniCotiPVT.TabIndex = 4
        '
        'TxtrutCotiPVT
        '
        Me.TxtrutCotiPVT.Location = New System.Drawing.Point(329, 45)
        Me.TxtrutCotiPVT.Name = "TxtrutCotiPVT"
        Me.TxtrutCotiPVT.Size = New System.Drawing.Size(85, 23)
        Me.TxtrutCotiPVT.TabIndex = 6
        Me.TxtrutCotiPVT.ShowUpDown = False
        '
        'CheckUltMesCotiPVT
        '
        Me.CheckUltMesCotiPVT.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckUltMesCotiPVT.Location = New System.Drawing.Point(728, 18)
        Me.CheckUltMesCotiPVT.Name = "CheckUltMesCotiPVT"
        Me.CheckUltMesCotiPVT.Size = New System.Drawing.Size(105, 23)
        Me.CheckUltMesCotiPVT.TabIndex = 7
        Me.CheckUltMesCotiPVT.Text = "Mes Actual"
        '
        'CheckHoyCotiPVT
        '
        Me.CheckHoyCotiPVT.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckHoyCotiPVT.Location = New System.Drawing.Point(839, 18)
        Me.CheckHoyCotiPVT.Name = "CheckHoyCotiPVT"
        Me.CheckHoyCotiPVT.Size = New System.Drawing.Size(105, 23)
        Me.CheckHoyCotiPVT.TabIndex = 8
        Me.CheckHoyCotiPVT.Text = "Hoy"
        '
        'ChecMesAntCotiPVT
        '
        Me.ChecMesAntCotiPVT.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.ChecMesAntCotiPVT.Location = New System.Drawing.Point(6, 45)
        Me.ChecMesAntCotiPVT.Name = "ChecMesAntCotiPVT"
        Me.ChecMesAntCotiPVT.Size = New System.Drawing.Size(105, 23)
        Me.ChecMesAntCotiPVT.TabIndex = 9
        Me.ChecMesAntCotiPVT.Text = "Mes Anterior"
        '
        'CheckTodasCotiPVT
        '
        Me.CheckTodasCotiPVT.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckTodasCotiPVT.Location = New System.Drawing.Point(117, 45)
        Me.CheckTodasCotiPVT.Name = "CheckTodasCotiPVT"
        Me.CheckTodasCotiPVT.Size = New System.Drawing.Size(105, 23)
        Me.CheckTodasCotiPVT.TabIndex = 10
        Me.CheckTodasCotiPVT.Text = "Todas"
        '
        'CmbCodSucCotiPVT
        '
        Me.CmbCodSucCotiPVT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCodSucCotiPVT.FormattingEnabled = True
        Me.CmbCodSucCotiPVT.Location = New System.Drawing.Point(521, 45)
        Me.CmbCodSucCotiPVT.Name = "CmbCodSucCotiPVT"
        Me.CmbCodSucCotiPVT.Size = New System.Drawing.Size(150, 23)
        Me.CmbCodSucCotiPVT.TabIndex = 11
        '
        'CmbUniNegCotiPVT
        '
        Me.CmbUniNegCotiPVT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbUniNegCotiPVT.FormattingEnabled = True
        Me.CmbUniNegCotiPVT.Location = New System.Drawing.Point(778, 45)
        Me.CmbUniNegCotiPVT.Name = "CmbUniNegCotiPVT"
        Me.CmbUniNegCotiPVT.Size = New System.Drawing.Size(150, 23)
        Me.CmbUniNegCotiPVT.TabIndex = 12
        '
        'CmbUsuariosCotiPVT
        '
        Me.CmbUsuariosCotiPVT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbUsuariosCotiPVT.FormattingEnabled = True
        Me.CmbUsuariosCotiPVT.Location = New System.Drawing.Point(107, 72)
        Me.CmbUsuariosCotiPVT.Name = "CmbUsuariosCotiPVT"
        Me.CmbUsuariosCotiPVT.Size = New System.Drawing.Size(150, 23)
        Me.CmbUsuariosCotiPVT.TabIndex = 13
        '
        'CmbVendedorCotiPVT
        '
        Me.CmbVendedorCotiPVT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbVendedorCotiPVT.FormattingEnabled = True
        Me.CmbVendedorCotiPVT.Location = New System.Drawing.Point(364, 72)
        Me.CmbVendedorCotiPVT.Name = "CmbVendedorCotiPVT"
        Me.CmbVendedorCotiPVT.Size = New System.Drawing.Size(150, 23)
        Me.CmbVendedorCotiPVT.TabIndex = 14
        '
        'LblFecIngCotiPVT
        '
        Me.LblFecIngCotiPVT.Location = New System.Drawing.Point(405, 18)
        Me.LblFecIngCotiPVT.Name = "LblFecIngCotiPVT"
        Me.LblFecIngCotiPVT.Size = New System.Drawing.Size(95, 23)
        Me.LblFecIngCotiPVT.TabIndex = 15
        Me.LblFecIngCotiPVT.Text = "Fecha Ingreso"
        '
        'txtNumeroCotiPVT
        '
        Me.txtNumeroCotiPVT.Location = New System.Drawing.Point(621, 72)
        Me.txtNumeroCotiPVT.Name = "txtNumeroCotiPVT"
        Me.txtNumeroCotiPVT.Size = New System.Drawing.Size(85, 23)
        Me.txtNumeroCotiPVT.TabIndex = 16
        Me.txtNumeroCotiPVT.ShowUpDown = False
        '
        'LblRutCotiPVT
        '
        Me.LblRutCotiPVT.Location = New System.Drawing.Point(228, 45)
        Me.LblRutCotiPVT.Name = "LblRutCotiPVT"
        Me.LblRutCotiPVT.Size = New System.Drawing.Size(95, 23)
        Me.LblRutCotiPVT.TabIndex = 17
        Me.LblRutCotiPVT.Text = "RUT Cliente"
        '
        'LblSucCotiPVT
        '
        Me.LblSucCotiPVT.Location = New System.Drawing.Point(420, 45)
        Me.LblSucCotiPVT.Name = "LblSucCotiPVT"
        Me.LblSucCotiPVT.Size = New System.Drawing.Size(95, 23)
        Me.LblSucCotiPVT.TabIndex = 18
        Me.LblSucCotiPVT.Text = "Sucursal"
        '
        'LblUniNegCotiPVT
        '
        Me.LblUniNegCotiPVT.Location = New System.Drawing.Point(677, 45)
        Me.LblUniNegCotiPVT.Name = "LblUniNegCotiPVT"
        Me.LblUniNegCotiPVT.Size = New System.Drawing.Size(95, 23)
        Me.LblUniNegCotiPVT.TabIndex = 19
        Me.LblUniNegCotiPVT.Text = "Unidad de Negocio"
        '
        'LblUsuarioCotiPVT
        '
        Me.LblUsuarioCotiPVT.Location = New System.Drawing.Point(6, 72)
        Me.LblUsuarioCotiPVT.Name = "LblUsuarioCotiPVT"
        Me.LblUsuarioCotiPVT.Size = New System.Drawing.Size(95, 23)
        Me.LblUsuarioCotiPVT.TabIndex = 20
        Me.LblUsuarioCotiPVT.Text = "Usuario"
        '
        'LblVendedorCotiPVT
        '
        Me.LblVendedorCotiPVT.Location = New System.Drawing.Point(263, 72)
        Me.LblVendedorCotiPVT.Name = "LblVendedorCotiPVT"
        Me.LblVendedorCotiPVT.Size = New System.Drawing.Size(95, 23)
        Me.LblVendedorCotiPVT.TabIndex = 21
        Me.LblVendedorCotiPVT.Text = "Vendedor"
        '
        'LblNPedCotiPVT
        '
        Me.LblNPedCotiPVT.Location = New System.Drawing.Point(520, 72)
        Me.LblNPedCotiPVT.Name = "LblNPedCotiPVT"
        Me.LblNPedCotiPVT.Size = New System.Drawing.Size(95, 23)
        Me.LblNPedCotiPVT.TabIndex = 22
        Me.LblNPedCotiPVT.Text = "N° Pedido"
        Me.GroupPanelCotiPVTFiltros.Dock = System.Windows.Forms.DockStyle.Top
        '
        'GroupPanelCotiPVTTotales
        '
        Me.GroupPanelCotiPVTTotales.Controls.Add(Me.TxtIvaCotiPVT)
        Me.GroupPanelCotiPVTTotales.Controls.Add(Me.TxtExentoCotiPVT)
        Me.GroupPanelCotiPVTTotales.Controls.Add(Me.TxtNetoCotiPVT)
        Me.GroupPanelCotiPVTTotales.Controls.Add(Me.TxtSubTotalCotiPVT)
        Me.GroupPanelCotiPVTTotales.Controls.Add(Me.TxtTotalCotiPVT)
        Me.GroupPanelCotiPVTTotales.Controls.Add(Me.TxtDescCotiPVT)
        Me.GroupPanelCotiPVTTotales.Controls.Add(Me.TxtAdicionalCotiPVT)
        Me.GroupPanelCotiPVTTotales.Controls.Add(Me.LblTotalCotiPVT)
        Me.GroupPanelCotiPVTTotales.Controls.Add(Me.LblAdicionalCotiPVT)
        Me.GroupPanelCotiPVTTotales.Controls.Add(Me.LblIvaCotiPVT)
        Me.GroupPanelCotiPVTTotales.Controls.Add(Me.LblNetoCotiPVT)
        Me.GroupPanelCotiPVTTotales.Controls.Add(Me.LblExentoCotiPVT)
        Me.GroupPanelCotiPVTTotales.Controls.Add(Me.LblDescCotiPVT)
        Me.GroupPanelCotiPVTTotales.Controls.Add(Me.LblSubTotalCotiPVT)
        Me.GroupPanelCotiPVTTotales.Controls.Add(Me.LblInfoCotiPVT)
        Me.GroupPanelCotiPVTTotales.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanelCotiPVTTotales.Name = "GroupPanelCotiPVTTotales"
        Me.GroupPanelCotiPVTTotales.Size = New System.Drawing.Size(1200, 66)
        Me.GroupPanelCotiPVTTotales.TabIndex = 2
        '
        'LblInfoCotiPVT
        '
        Me.LblInfoCotiPVT.Location = New System.Drawing.Point(6, 2)
        Me.LblInfoCotiPVT.Name = "LblInfoCotiPVT"
        Me.LblInfoCotiPVT.Size = New System.Drawing.Size(400, 16)
        Me.LblInfoCotiPVT.TabIndex = 0
        Me.LblInfoCotiPVT.Text = ""
        '
        'LblSubTotalCotiPVT
        '
        Me.LblSubTotalCotiPVT.Location = New System.Drawing.Point(6, 20)
        Me.LblSubTotalCotiPVT.Name = "LblSubTotalCotiPVT"
        Me.LblSubTotalCotiPVT.Size = New System.Drawing.Size(106, 16)
        Me.LblSubTotalCotiPVT.TabIndex = 1
        Me.LblSubTotalCotiPVT.Text = "Adicional"
        '
        'LblDescCotiPVT
        '
        Me.LblDescCotiPVT.Location = New System.Drawing.Point(118, 20)
        Me.LblDescCotiPVT.Name = "LblDescCotiPVT"
        Me.LblDescCotiPVT.Size = New System.Drawing.Size(106, 16)
        Me.LblDescCotiPVT.TabIndex = 2
        Me.LblDescCotiPVT.Text = "Descuentos"
        '
        'LblExentoCotiPVT
        '
        Me.LblExentoCotiPVT.Location = New System.Drawing.Point(230, 20)
        Me.LblExentoCotiPVT.Name = "LblExentoCotiPVT"
        Me.LblExentoCotiPVT.Size = New System.Drawing.Size(106, 16)
        Me.LblExentoCotiPVT.TabIndex = 3
        Me.LblExentoCotiPVT.Text = "Total"
        '
        'LblNetoCotiPVT
        '
        Me.LblNetoCotiPVT.Location = New System.Drawing.Point(342, 20)
        Me.LblNetoCotiPVT.Name = "LblNetoCotiPVT"
        Me.LblNetoCotiPVT.Size = New System.Drawing.Size(106, 16)
        Me.LblNetoCotiPVT.TabIndex = 4
        Me.LblNetoCotiPVT.Text = "Subtotal"
        '
        'LblIvaCotiPVT
        '
        Me.LblIvaCotiPVT.Location = New System.Drawing.Point(454, 20)
        Me.LblIvaCotiPVT.Name = "LblIvaCotiPVT"
        Me.LblIvaCotiPVT.Size = New System.Drawing.Size(106, 16)
        Me.LblIvaCotiPVT.TabIndex = 5
        Me.LblIvaCotiPVT.Text = "Neto"
        '
        'LblAdicionalCotiPVT
        '
        Me.LblAdicionalCotiPVT.Location = New System.Drawing.Point(566, 20)
        Me.LblAdicionalCotiPVT.Name = "LblAdicionalCotiPVT"
        Me.LblAdicionalCotiPVT.Size = New System.Drawing.Size(106, 16)
        Me.LblAdicionalCotiPVT.TabIndex = 6
        Me.LblAdicionalCotiPVT.Text = "Exento"
        '
        'LblTotalCotiPVT
        '
        Me.LblTotalCotiPVT.Location = New System.Drawing.Point(678, 20)
        Me.LblTotalCotiPVT.Name = "LblTotalCotiPVT"
        Me.LblTotalCotiPVT.Size = New System.Drawing.Size(106, 16)
        Me.LblTotalCotiPVT.TabIndex = 7
        Me.LblTotalCotiPVT.Text = "IVA"
        '
        'TxtAdicionalCotiPVT
        '
        Me.TxtAdicionalCotiPVT.ReadOnly = True
        Me.TxtAdicionalCotiPVT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtAdicionalCotiPVT.Location = New System.Drawing.Point(6, 38)
        Me.TxtAdicionalCotiPVT.Name = "TxtAdicionalCotiPVT"
        Me.TxtAdicionalCotiPVT.Size = New System.Drawing.Size(106, 20)
        Me.TxtAdicionalCotiPVT.TabIndex = 8
        '
        'TxtDescCotiPVT
        '
        Me.TxtDescCotiPVT.ReadOnly = True
        Me.TxtDescCotiPVT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtDescCotiPVT.Location = New System.Drawing.Point(118, 38)
        Me.TxtDescCotiPVT.Name = "TxtDescCotiPVT"
        Me.TxtDescCotiPVT.Size = New System.Drawing.Size(106, 20)
        Me.TxtDescCotiPVT.TabIndex = 9
        '
        'TxtTotalCotiPVT
        '
        Me.TxtTotalCotiPVT.ReadOnly = True
        Me.TxtTotalCotiPVT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtTotalCotiPVT.Location = New System.Drawing.Point(230, 38)
        Me.TxtTotalCotiPVT.Name = "TxtTotalCotiPVT"
        Me.TxtTotalCotiPVT.Size = New System.Drawing.Size(106, 20)
        Me.TxtTotalCotiPVT.TabIndex = 10
        '
        'TxtSubTotalCotiPVT
        '
        Me.TxtSubTotalCotiPVT.ReadOnly = True
        Me.TxtSubTotalCotiPVT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtSubTotalCotiPVT.Location = New System.Drawing.Point(342, 38)
        Me.TxtSubTotalCotiPVT.Name = "TxtSubTotalCotiPVT"
        Me.TxtSubTotalCotiPVT.Size = New System.Drawing.Size(106, 20)
        Me.TxtSubTotalCotiPVT.TabIndex = 11
        '
        'TxtNetoCotiPVT
        '
        Me.TxtNetoCotiPVT.ReadOnly = True
        Me.TxtNetoCotiPVT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtNetoCotiPVT.Location = New System.Drawing.Point(454, 38)
        Me.TxtNetoCotiPVT.Name = "TxtNetoCotiPVT"
        Me.TxtNetoCotiPVT.Size = New System.Drawing.Size(106, 20)
        Me.TxtNetoCotiPVT.TabIndex = 12
        '
        'TxtExentoCotiPVT
        '
        Me.TxtExentoCotiPVT.ReadOnly = True
        Me.TxtExentoCotiPVT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtExentoCotiPVT.Location = New System.Drawing.Point(566, 38)
        Me.TxtExentoCotiPVT.Name = "TxtExentoCotiPVT"
        Me.TxtExentoCotiPVT.Size = New System.Drawing.Size(106, 20)
        Me.TxtExentoCotiPVT.TabIndex = 13
        '
        'TxtIvaCotiPVT
        '
        Me.TxtIvaCotiPVT.ReadOnly = True
        Me.TxtIvaCotiPVT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIvaCotiPVT.Location = New System.Drawing.Point(678, 38)
        Me.TxtIvaCotiPVT.Name = "TxtIvaCotiPVT"
        Me.TxtIvaCotiPVT.Size = New System.Drawing.Size(106, 20)
        Me.TxtIvaCotiPVT.TabIndex = 14
        Me.GroupPanelCotiPVTTotales.Dock = System.Windows.Forms.DockStyle.Bottom
        '
        'SuperTabItemCotiPVT
        '
        Me.SuperTabItemCotiPVT.AttachedControl = Me.SuperTabControlPanelCotiPVT
        Me.SuperTabItemCotiPVT.Tag = "0"
        Me.SuperTabItemCotiPVT.Name = "SuperTabItemCotiPVT"
        Me.SuperTabItemCotiPVT.Text = "Cotizaciones Punto de Venta"
        Me.SuperTabItemCotiPVT.Visible = False
        '
        'SuperTabControlPanelDocumentos
        '
        Me.SuperTabControlPanelDocumentos.Controls.Add(Me.DgvListaDoc)
        Me.SuperTabControlPanelDocumentos.Controls.Add(Me.GroupPanel5)
        Me.SuperTabControlPanelDocumentos.Controls.Add(Me.GroupPanel6)
        Me.SuperTabControlPanelDocumentos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanelDocumentos.Location = New System.Drawing.Point(0, 26)
        Me.SuperTabControlPanelDocumentos.Name = "SuperTabControlPanelDocumentos"
        Me.SuperTabControlPanelDocumentos.Size = New System.Drawing.Size(1270, 523)
        Me.SuperTabControlPanelDocumentos.TabIndex = 3
        '
        'DgvListaDoc
        '
        Me.DgvListaDoc.AllowUserToAddRows = False
        Me.DgvListaDoc.AllowUserToDeleteRows = False
        Me.DgvListaDoc.BackgroundColor = System.Drawing.Color.White
        Me.DgvListaDoc.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvListaDoc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvListaDoc.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DgvListaDoc.Location = New System.Drawing.Point(0, 0)
        Me.DgvListaDoc.Name = "DgvListaDoc"
        Me.DgvListaDoc.RowHeadersWidth = 24
        Me.DgvListaDoc.Size = New System.Drawing.Size(1270, 400)
        Me.DgvListaDoc.TabIndex = 0
        '
        'GroupPanel6
        '
        Me.GroupPanel6.Controls.Add(Me.BtnFiltrarDoc)
        Me.GroupPanel6.Controls.Add(Me.btnActualizaEstadoDTEDoc)
        Me.GroupPanel6.Controls.Add(Me.CmbFormaPagoFacturacion)
        Me.GroupPanel6.Controls.Add(Me.LabelX182)
        Me.GroupPanel6.Controls.Add(Me.CheckAyerDoc)
        Me.GroupPanel6.Controls.Add(Me.cmbOrigenDoc)
        Me.GroupPanel6.Controls.Add(Me.LabelX139)
        Me.GroupPanel6.Controls.Add(Me.cmbEstadoComDocEmitidos)
        Me.GroupPanel6.Controls.Add(Me.LabelX122)
        Me.GroupPanel6.Controls.Add(Me.txtDocumentosNumDocFiltro)
        Me.GroupPanel6.Controls.Add(Me.LabelX112)
        Me.GroupPanel6.Controls.Add(Me.checkPeriodoActualDoc)
        Me.GroupPanel6.Controls.Add(Me.cmbEstadoSii)
        Me.GroupPanel6.Controls.Add(Me.LabelX111)
        Me.GroupPanel6.Controls.Add(Me.cmbNegocioDocumentos)
        Me.GroupPanel6.Controls.Add(Me.lblUniNegDoc)
        Me.GroupPanel6.Controls.Add(Me.LabelX85)
        Me.GroupPanel6.Controls.Add(Me.BtnEmitirDte)
        Me.GroupPanel6.Controls.Add(Me.CmbUsuarioS)
        Me.GroupPanel6.Controls.Add(Me.LabelX62)
        Me.GroupPanel6.Controls.Add(Me.PanelContab)
        Me.GroupPanel6.Controls.Add(Me.CmbCodloc)
        Me.GroupPanel6.Controls.Add(Me.TxtdigcteDoc)
        Me.GroupPanel6.Controls.Add(Me.CmbCodDoc)
        Me.GroupPanel6.Controls.Add(Me.LabelX14)
        Me.GroupPanel6.Controls.Add(Me.LabelX13)
        Me.GroupPanel6.Controls.Add(Me.LabelX12)
        Me.GroupPanel6.Controls.Add(Me.LabelX11)
        Me.GroupPanel6.Controls.Add(Me.LabelX10)
        Me.GroupPanel6.Controls.Add(Me.LabelX9)
        Me.GroupPanel6.Controls.Add(Me.LabelX8)
        Me.GroupPanel6.Controls.Add(Me.CheckBoxX4)
        Me.GroupPanel6.Controls.Add(Me.CheckBoxX5)
        Me.GroupPanel6.Controls.Add(Me.CheckPeriodoAnteriorDoc)
        Me.GroupPanel6.Controls.Add(Me.ChecMesAntDoc)
        Me.GroupPanel6.Controls.Add(Me.ChecKHoyDoc)
        Me.GroupPanel6.Controls.Add(Me.CheckUltMesDoc)
        Me.GroupPanel6.Controls.Add(Me.ButtonX8)
        Me.GroupPanel6.Controls.Add(Me.TxtrutCteDoc)
        Me.GroupPanel6.Controls.Add(Me.dtpFecIniDoc)
        Me.GroupPanel6.Controls.Add(Me.dtpFecFinDoc)
        Me.GroupPanel6.Controls.Add(Me.CheckFechaDoc)
        Me.GroupPanel6.Controls.Add(Me.BtnExportarDocumentos)
        Me.GroupPanel6.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel6.Name = "GroupPanel6"
        Me.GroupPanel6.Size = New System.Drawing.Size(990, 157)
        Me.GroupPanel6.TabIndex = 1
        '
        'PanelContab: the three accounting options are one option group of their own.
        '
        Me.PanelContab.Controls.Add(Me.CheckContab)
        Me.PanelContab.Controls.Add(Me.CheckNoContab)
        Me.PanelContab.Controls.Add(Me.CheckTodos)
        Me.PanelContab.Location = New System.Drawing.Point(576, 45)
        Me.PanelContab.Name = "PanelContab"
        Me.PanelContab.Size = New System.Drawing.Size(333, 23)
        '
        'BtnExportarDocumentos
        '
        Me.BtnExportarDocumentos.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnExportarDocumentos.Location = New System.Drawing.Point(6, 18)
        Me.BtnExportarDocumentos.Name = "BtnExportarDocumentos"
        Me.BtnExportarDocumentos.Size = New System.Drawing.Size(90, 23)
        Me.BtnExportarDocumentos.TabIndex = 0
        Me.BtnExportarDocumentos.Text = "Exportar"
        '
        'CheckFechaDoc
        '
        Me.CheckFechaDoc.Location = New System.Drawing.Point(102, 18)
        Me.CheckFechaDoc.Name = "CheckFechaDoc"
        Me.CheckFechaDoc.Size = New System.Drawing.Size(105, 23)
        Me.CheckFechaDoc.TabIndex = 1
        Me.CheckFechaDoc.Text = "Por Rango"
        '
        'dtpFecFinDoc
        '
        Me.dtpFecFinDoc.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFecFinDoc.Location = New System.Drawing.Point(213, 18)
        Me.dtpFecFinDoc.Name = "dtpFecFinDoc"
        Me.dtpFecFinDoc.Size = New System.Drawing.Size(105, 23)
        Me.dtpFecFinDoc.TabIndex = 2
        '
        'dtpFecIniDoc
        '
        Me.dtpFecIniDoc.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFecIniDoc.Location = New System.Drawing.Point(324, 18)
        Me.dtpFecIniDoc.Name = "dtpFecIniDoc"
        Me.dtpFecIniDoc.Size = New System.Drawing.Size(105, 23)
        Me.dtpFecIniDoc.TabIndex = 3
        '
        'TxtrutCteDoc
        '
        Me.TxtrutCteDoc.Location = New System.Drawing.Point(435, 18)
        Me.TxtrutCteDoc.Name = "TxtrutCteDoc"
        Me.TxtrutCteDoc.Size = New System.Drawing.Size(85, 23)
        Me.TxtrutCteDoc.TabIndex = 4
        Me.TxtrutCteDoc.ShowUpDown = False
        '
        'ButtonX8
        '
        Me.ButtonX8.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX8.Location = New System.Drawing.Point(526, 18)
        Me.ButtonX8.Name = "ButtonX8"
        Me.ButtonX8.Size = New System.Drawing.Size(90, 23)
        Me.ButtonX8.TabIndex = 5
        Me.ButtonX8.Text = "Cerrar"
        '
        'CheckUltMesDoc
        '
        Me.CheckUltMesDoc.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckUltMesDoc.Location = New System.Drawing.Point(622, 18)
        Me.CheckUltMesDoc.Name = "CheckUltMesDoc"
        Me.CheckUltMesDoc.Size = New System.Drawing.Size(105, 23)
        Me.CheckUltMesDoc.TabIndex = 6
        Me.CheckUltMesDoc.Text = "Mes Actual"
        '
        'ChecKHoyDoc
        '
        Me.ChecKHoyDoc.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.ChecKHoyDoc.Location = New System.Drawing.Point(733, 18)
        Me.ChecKHoyDoc.Name = "ChecKHoyDoc"
        Me.ChecKHoyDoc.Size = New System.Drawing.Size(105, 23)
        Me.ChecKHoyDoc.TabIndex = 7
        Me.ChecKHoyDoc.Text = "Hoy"
        '
        'ChecMesAntDoc
        '
        Me.ChecMesAntDoc.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.ChecMesAntDoc.Location = New System.Drawing.Point(844, 18)
        Me.ChecMesAntDoc.Name = "ChecMesAntDoc"
        Me.ChecMesAntDoc.Size = New System.Drawing.Size(105, 23)
        Me.ChecMesAntDoc.TabIndex = 8
        Me.ChecMesAntDoc.Text = "Mes Anterior"
        '
        'CheckPeriodoAnteriorDoc
        '
        Me.CheckPeriodoAnteriorDoc.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckPeriodoAnteriorDoc.Location = New System.Drawing.Point(6, 45)
        Me.CheckPeriodoAnteriorDoc.Name = "CheckPeriodoAnteriorDoc"
        Me.CheckPeriodoAnteriorDoc.Size = New System.Drawing.Size(105, 23)
        Me.CheckPeriodoAnteriorDoc.TabIndex = 9
        Me.CheckPeriodoAnteriorDoc.Text = "Año Anterior"
        '
        'CheckBoxX5
        '
        Me.CheckBoxX5.Location = New System.Drawing.Point(0, 0)
        Me.CheckBoxX5.Name = "CheckBoxX5"
        Me.CheckBoxX5.Size = New System.Drawing.Size(10, 10)
        Me.CheckBoxX5.TabIndex = 10
        Me.CheckBoxX5.Visible = False
        Me.CheckBoxX5.Text = "Box X"
        '
        'CheckBoxX4
        '
        Me.CheckBoxX4.Location = New System.Drawing.Point(0, 0)
        Me.CheckBoxX4.Name = "CheckBoxX4"
        Me.CheckBoxX4.Size = New System.Drawing.Size(10, 10)
        Me.CheckBoxX4.TabIndex = 11
        Me.CheckBoxX4.Visible = False
        Me.CheckBoxX4.Text = "Box X"
        '
        'LabelX8
        '
        Me.LabelX8.Location = New System.Drawing.Point(117, 45)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(95, 23)
        Me.LabelX8.TabIndex = 12
        Me.LabelX8.Text = "Documento"
        '
        'LabelX9
        '
        Me.LabelX9.Location = New System.Drawing.Point(0, 0)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(10, 10)
        Me.LabelX9.TabIndex = 13
        Me.LabelX9.Text = ""
        Me.LabelX9.Visible = False
        '
        'LabelX10
        '
        Me.LabelX10.Location = New System.Drawing.Point(0, 0)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(10, 10)
        Me.LabelX10.TabIndex = 14
        Me.LabelX10.Text = ""
        Me.LabelX10.Visible = False
        '
        'LabelX11
        '
        Me.LabelX11.Location = New System.Drawing.Point(0, 0)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(10, 10)
        Me.LabelX11.TabIndex = 15
        Me.LabelX11.Text = ""
        Me.LabelX11.Visible = False
        '
        'LabelX12
        '
        Me.LabelX12.Location = New System.Drawing.Point(0, 0)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(10, 10)
        Me.LabelX12.TabIndex = 16
        Me.LabelX12.Text = ""
        Me.LabelX12.Visible = False
        '
        'LabelX13
        '
        Me.LabelX13.Location = New System.Drawing.Point(0, 0)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(10, 10)
        Me.LabelX13.TabIndex = 17
        Me.LabelX13.Text = ""
        Me.LabelX13.Visible = False
        '
        'LabelX14
        '
        Me.LabelX14.Location = New System.Drawing.Point(0, 0)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.Size = New System.Drawing.Size(10, 10)
        Me.LabelX14.TabIndex = 18
        Me.LabelX14.Text = ""
        Me.LabelX14.Visible = False
        '
        'CmbCodDoc
        '
        Me.CmbCodDoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCodDoc.FormattingEnabled = True
        Me.CmbCodDoc.Location = New System.Drawing.Point(218, 45)
        Me.CmbCodDoc.Name = "CmbCodDoc"
        Me.CmbCodDoc.Size = New System.Drawing.Size(150, 23)
        Me.CmbCodDoc.TabIndex = 19
        '
        'TxtdigcteDoc
        '
        Me.TxtdigcteDoc.ButtonCustom.Visible = True
        Me.TxtdigcteDoc.Location = New System.Drawing.Point(374, 45)
        Me.TxtdigcteDoc.Name = "TxtdigcteDoc"
        Me.TxtdigcteDoc.Size = New System.Drawing.Size(40, 23)
        Me.TxtdigcteDoc.TabIndex = 20
        '
        'CmbCodloc
        '
        Me.CmbCodloc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCodloc.FormattingEnabled = True
        Me.CmbCodloc.Location = New System.Drawing.Point(420, 45)
        Me.CmbCodloc.Name = "CmbCodloc"
        Me.CmbCodloc.Size = New System.Drawing.Size(150, 23)
        Me.CmbCodloc.TabIndex = 21
        '
        'CheckTodos
        '
        Me.CheckTodos.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckTodos.Location = New System.Drawing.Point(0, 0)
        Me.CheckTodos.Name = "CheckTodos"
        Me.CheckTodos.Checked = True
        Me.CheckTodos.Size = New System.Drawing.Size(105, 23)
        Me.CheckTodos.TabIndex = 22
        Me.CheckTodos.Text = "Todos"
        '
        'CheckNoContab
        '
        Me.CheckNoContab.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckNoContab.Location = New System.Drawing.Point(111, 0)
        Me.CheckNoContab.Name = "CheckNoContab"
        Me.CheckNoContab.Size = New System.Drawing.Size(105, 23)
        Me.CheckNoContab.TabIndex = 23
        Me.CheckNoContab.Text = "No Contabilizados"
        '
        'CheckContab
        '
        Me.CheckContab.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckContab.Location = New System.Drawing.Point(222, 0)
        Me.CheckContab.Name = "CheckContab"
        Me.CheckContab.Size = New System.Drawing.Size(105, 23)
        Me.CheckContab.TabIndex = 24
        Me.CheckContab.Text = "Contabilizados"
        '
        'LabelX62
        '
        Me.LabelX62.Location = New System.Drawing.Point(6, 72)
        Me.LabelX62.Name = "LabelX62"
        Me.LabelX62.Size = New System.Drawing.Size(95, 23)
        Me.LabelX62.TabIndex = 25
        Me.LabelX62.Text = "Usuario"
        '
        'CmbUsuarioS
        '
        Me.CmbUsuarioS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbUsuarioS.FormattingEnabled = True
        Me.CmbUsuarioS.Location = New System.Drawing.Point(107, 72)
        Me.CmbUsuarioS.Name = "CmbUsuarioS"
        Me.CmbUsuarioS.Size = New System.Drawing.Size(150, 23)
        Me.CmbUsuarioS.TabIndex = 26
        '
        'BtnEmitirDte
        '
        Me.BtnEmitirDte.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnEmitirDte.Location = New System.Drawing.Point(263, 72)
        Me.BtnEmitirDte.Name = "BtnEmitirDte"
        Me.BtnEmitirDte.Size = New System.Drawing.Size(90, 23)
        Me.BtnEmitirDte.TabIndex = 27
        Me.BtnEmitirDte.Text = "Emitir DTE"
        '
        'LabelX85
        '
        Me.LabelX85.Location = New System.Drawing.Point(359, 72)
        Me.LabelX85.Name = "LabelX85"
        Me.LabelX85.Size = New System.Drawing.Size(95, 23)
        Me.LabelX85.TabIndex = 28
        Me.LabelX85.Text = "Negocio"
        '
        'lblUniNegDoc
        '
        Me.lblUniNegDoc.Location = New System.Drawing.Point(0, 0)
        Me.lblUniNegDoc.Name = "lblUniNegDoc"
        Me.lblUniNegDoc.Size = New System.Drawing.Size(10, 10)
        Me.lblUniNegDoc.TabIndex = 29
        Me.lblUniNegDoc.Text = ""
        Me.lblUniNegDoc.Visible = False
        '
        'cmbNegocioDocumentos
        '
        Me.cmbNegocioDocumentos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNegocioDocumentos.FormattingEnabled = True
        Me.cmbNegocioDocumentos.Location = New System.Drawing.Point(460, 72)
        Me.cmbNegocioDocumentos.Name = "cmbNegocioDocumentos"
        Me.cmbNegocioDocumentos.Size = New System.Drawing.Size(150, 23)
        Me.cmbNegocioDocumentos.TabIndex = 30
        '
        'LabelX111
        '
        Me.LabelX111.Location = New System.Drawing.Point(616, 72)
        Me.LabelX111.Name = "LabelX111"
        Me.LabelX111.Size = New System.Drawing.Size(95, 23)
        Me.LabelX111.TabIndex = 31
        Me.LabelX111.Text = "Estado SII"
        '
        'cmbEstadoSii
        '
        Me.cmbEstadoSii.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEstadoSii.FormattingEnabled = True
        Me.cmbEstadoSii.Location = New System.Drawing.Point(717, 72)
        Me.cmbEstadoSii.Items.AddRange(New Object() {"TODOS", "ACEPTADOS", "ACEPTADOS CON REPAROS", "RECHAZADOS", "EN ESPERA"})
        Me.cmbEstadoSii.Name = "cmbEstadoSii"
        Me.cmbEstadoSii.Size = New System.Drawing.Size(150, 23)
        Me.cmbEstadoSii.TabIndex = 32
        '
        'checkPeriodoActualDoc
        '
        Me.checkPeriodoActualDoc.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.checkPeriodoActualDoc.Location = New System.Drawing.Point(873, 72)
        Me.checkPeriodoActualDoc.Name = "checkPeriodoActualDoc"
        Me.checkPeriodoActualDoc.Size = New System.Drawing.Size(105, 23)
        Me.checkPeriodoActualDoc.TabIndex = 33
        Me.checkPeriodoActualDoc.Text = "Año Actual"
        '
        'LabelX112
        '
        Me.LabelX112.Location = New System.Drawing.Point(6, 99)
        Me.LabelX112.Name = "LabelX112"
        Me.LabelX112.Size = New System.Drawing.Size(95, 23)
        Me.LabelX112.TabIndex = 34
        Me.LabelX112.Text = "N° Documento"
        '
        'txtDocumentosNumDocFiltro
        '
        Me.txtDocumentosNumDocFiltro.Location = New System.Drawing.Point(107, 99)
        Me.txtDocumentosNumDocFiltro.Name = "txtDocumentosNumDocFiltro"
        Me.txtDocumentosNumDocFiltro.Size = New System.Drawing.Size(110, 23)
        Me.txtDocumentosNumDocFiltro.TabIndex = 35
        '
        'LabelX122
        '
        Me.LabelX122.Location = New System.Drawing.Point(223, 99)
        Me.LabelX122.Name = "LabelX122"
        Me.LabelX122.Size = New System.Drawing.Size(95, 23)
        Me.LabelX122.TabIndex = 36
        Me.LabelX122.Text = "Estado"
        '
        'cmbEstadoComDocEmitidos
        '
        Me.cmbEstadoComDocEmitidos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEstadoComDocEmitidos.FormattingEnabled = True
        Me.cmbEstadoComDocEmitidos.Location = New System.Drawing.Point(324, 99)
        Me.cmbEstadoComDocEmitidos.Items.AddRange(New Object() {"TODOS", "ACEPTADOS", "RECHAZADOS", "ACEPTADOS (13)", "PENDIENTES"})
        Me.cmbEstadoComDocEmitidos.Name = "cmbEstadoComDocEmitidos"
        Me.cmbEstadoComDocEmitidos.Size = New System.Drawing.Size(150, 23)
        Me.cmbEstadoComDocEmitidos.TabIndex = 37
        '
        'LabelX139
        '
        Me.LabelX139.Location = New System.Drawing.Point(480, 99)
        Me.LabelX139.Name = "LabelX139"
        Me.LabelX139.Size = New System.Drawing.Size(95, 23)
        Me.LabelX139.TabIndex = 38
        Me.LabelX139.Text = "Origen"
        '
        'cmbOrigenDoc
        '
        Me.cmbOrigenDoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrigenDoc.FormattingEnabled = True
        Me.cmbOrigenDoc.Location = New System.Drawing.Point(581, 99)
        Me.cmbOrigenDoc.Items.AddRange(New Object() {"TODOS", "ORIGEN 1", "ORIGEN 2"})
        Me.cmbOrigenDoc.Name = "cmbOrigenDoc"
        Me.cmbOrigenDoc.Size = New System.Drawing.Size(150, 23)
        Me.cmbOrigenDoc.TabIndex = 39
        '
        'CheckAyerDoc
        '
        Me.CheckAyerDoc.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckAyerDoc.Location = New System.Drawing.Point(737, 99)
        Me.CheckAyerDoc.Name = "CheckAyerDoc"
        Me.CheckAyerDoc.Size = New System.Drawing.Size(105, 23)
        Me.CheckAyerDoc.TabIndex = 40
        Me.CheckAyerDoc.Text = "Ayer"
        '
        'LabelX182
        '
        Me.LabelX182.Location = New System.Drawing.Point(6, 126)
        Me.LabelX182.Name = "LabelX182"
        Me.LabelX182.Size = New System.Drawing.Size(95, 23)
        Me.LabelX182.TabIndex = 41
        Me.LabelX182.Text = "Forma de Pago"
        '
        'CmbFormaPagoFacturacion
        '
        Me.CmbFormaPagoFacturacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbFormaPagoFacturacion.FormattingEnabled = True
        Me.CmbFormaPagoFacturacion.Location = New System.Drawing.Point(107, 126)
        Me.CmbFormaPagoFacturacion.Name = "CmbFormaPagoFacturacion"
        Me.CmbFormaPagoFacturacion.Size = New System.Drawing.Size(150, 23)
        Me.CmbFormaPagoFacturacion.TabIndex = 42
        '
        'btnActualizaEstadoDTEDoc
        '
        Me.btnActualizaEstadoDTEDoc.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnActualizaEstadoDTEDoc.Location = New System.Drawing.Point(263, 126)
        Me.btnActualizaEstadoDTEDoc.Name = "btnActualizaEstadoDTEDoc"
        Me.btnActualizaEstadoDTEDoc.Size = New System.Drawing.Size(171, 23)
        Me.btnActualizaEstadoDTEDoc.TabIndex = 43
        Me.btnActualizaEstadoDTEDoc.Text = "Actualizar Estado SII"
        '
        'BtnFiltrarDoc
        '
        Me.BtnFiltrarDoc.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnFiltrarDoc.Location = New System.Drawing.Point(440, 126)
        Me.BtnFiltrarDoc.Name = "BtnFiltrarDoc"
        Me.BtnFiltrarDoc.Size = New System.Drawing.Size(90, 23)
        Me.BtnFiltrarDoc.TabIndex = 44
        Me.BtnFiltrarDoc.Text = "Filtrar"
        Me.GroupPanel6.Dock = System.Windows.Forms.DockStyle.Top
        '
        'GroupPanel5
        '
        Me.GroupPanel5.Controls.Add(Me.LblInfoDoc)
        Me.GroupPanel5.Controls.Add(Me.TxtIvaDoc)
        Me.GroupPanel5.Controls.Add(Me.TxtExentoTotDoc)
        Me.GroupPanel5.Controls.Add(Me.TxtNetoDoc)
        Me.GroupPanel5.Controls.Add(Me.TxtSubDoc)
        Me.GroupPanel5.Controls.Add(Me.TxtTotalDoc)
        Me.GroupPanel5.Controls.Add(Me.TxtDescDoc)
        Me.GroupPanel5.Controls.Add(Me.TxtAdicionalDoc)
        Me.GroupPanel5.Controls.Add(Me.LabelX21)
        Me.GroupPanel5.Controls.Add(Me.LabelX20)
        Me.GroupPanel5.Controls.Add(Me.LabelX19)
        Me.GroupPanel5.Controls.Add(Me.LabelX18)
        Me.GroupPanel5.Controls.Add(Me.LabelX17)
        Me.GroupPanel5.Controls.Add(Me.LabelX16)
        Me.GroupPanel5.Controls.Add(Me.LabelX15)
        Me.GroupPanel5.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel5.Name = "GroupPanel5"
        Me.GroupPanel5.Size = New System.Drawing.Size(1200, 66)
        Me.GroupPanel5.TabIndex = 2
        '
        'LabelX15
        '
        Me.LabelX15.Location = New System.Drawing.Point(6, 20)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(106, 16)
        Me.LabelX15.TabIndex = 0
        Me.LabelX15.Text = "Adicional"
        '
        'LabelX16
        '
        Me.LabelX16.Location = New System.Drawing.Point(118, 20)
        Me.LabelX16.Name = "LabelX16"
        Me.LabelX16.Size = New System.Drawing.Size(106, 16)
        Me.LabelX16.TabIndex = 1
        Me.LabelX16.Text = "Descuentos"
        '
        'LabelX17
        '
        Me.LabelX17.Location = New System.Drawing.Point(230, 20)
        Me.LabelX17.Name = "LabelX17"
        Me.LabelX17.Size = New System.Drawing.Size(106, 16)
        Me.LabelX17.TabIndex = 2
        Me.LabelX17.Text = "Total"
        '
        'LabelX18
        '
        Me.LabelX18.Location = New System.Drawing.Point(342, 20)
        Me.LabelX18.Name = "LabelX18"
        Me.LabelX18.Size = New System.Drawing.Size(106, 16)
        Me.LabelX18.TabIndex = 3
        Me.LabelX18.Text = "Subtotal"
        '
        'LabelX19
        '
        Me.LabelX19.Location = New System.Drawing.Point(454, 20)
        Me.LabelX19.Name = "LabelX19"
        Me.LabelX19.Size = New System.Drawing.Size(106, 16)
        Me.LabelX19.TabIndex = 4
        Me.LabelX19.Text = "Neto"
        '
        'LabelX20
        '
        Me.LabelX20.Location = New System.Drawing.Point(566, 20)
        Me.LabelX20.Name = "LabelX20"
        Me.LabelX20.Size = New System.Drawing.Size(106, 16)
        Me.LabelX20.TabIndex = 5
        Me.LabelX20.Text = "Exento"
        '
        'LabelX21
        '
        Me.LabelX21.Location = New System.Drawing.Point(678, 20)
        Me.LabelX21.Name = "LabelX21"
        Me.LabelX21.Size = New System.Drawing.Size(106, 16)
        Me.LabelX21.TabIndex = 6
        Me.LabelX21.Text = "IVA"
        '
        'TxtAdicionalDoc
        '
        Me.TxtAdicionalDoc.ReadOnly = True
        Me.TxtAdicionalDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtAdicionalDoc.Location = New System.Drawing.Point(6, 38)
        Me.TxtAdicionalDoc.Name = "TxtAdicionalDoc"
        Me.TxtAdicionalDoc.Size = New System.Drawing.Size(106, 20)
        Me.TxtAdicionalDoc.TabIndex = 7
        '
        'TxtDescDoc
        '
        Me.TxtDescDoc.ReadOnly = True
        Me.TxtDescDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtDescDoc.Location = New System.Drawing.Point(118, 38)
        Me.TxtDescDoc.Name = "TxtDescDoc"
        Me.TxtDescDoc.Size = New System.Drawing.Size(106, 20)
        Me.TxtDescDoc.TabIndex = 8
        '
        'TxtTotalDoc
        '
        Me.TxtTotalDoc.ReadOnly = True
        Me.TxtTotalDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtTotalDoc.Location = New System.Drawing.Point(230, 38)
        Me.TxtTotalDoc.Name = "TxtTotalDoc"
        Me.TxtTotalDoc.Size = New System.Drawing.Size(106, 20)
        Me.TxtTotalDoc.TabIndex = 9
        '
        'TxtSubDoc
        '
        Me.TxtSubDoc.ReadOnly = True
        Me.TxtSubDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtSubDoc.Location = New System.Drawing.Point(342, 38)
        Me.TxtSubDoc.Name = "TxtSubDoc"
        Me.TxtSubDoc.Size = New System.Drawing.Size(106, 20)
        Me.TxtSubDoc.TabIndex = 10
        '
        'TxtNetoDoc
        '
        Me.TxtNetoDoc.ReadOnly = True
        Me.TxtNetoDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtNetoDoc.Location = New System.Drawing.Point(454, 38)
        Me.TxtNetoDoc.Name = "TxtNetoDoc"
        Me.TxtNetoDoc.Size = New System.Drawing.Size(106, 20)
        Me.TxtNetoDoc.TabIndex = 11
        '
        'TxtExentoTotDoc
        '
        Me.TxtExentoTotDoc.ReadOnly = True
        Me.TxtExentoTotDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtExentoTotDoc.Location = New System.Drawing.Point(566, 38)
        Me.TxtExentoTotDoc.Name = "TxtExentoTotDoc"
        Me.TxtExentoTotDoc.Size = New System.Drawing.Size(106, 20)
        Me.TxtExentoTotDoc.TabIndex = 12
        '
        'TxtIvaDoc
        '
        Me.TxtIvaDoc.ReadOnly = True
        Me.TxtIvaDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIvaDoc.Location = New System.Drawing.Point(678, 38)
        Me.TxtIvaDoc.Name = "TxtIvaDoc"
        Me.TxtIvaDoc.Size = New System.Drawing.Size(106, 20)
        Me.TxtIvaDoc.TabIndex = 13
        '
        'LblInfoDoc
        '
        Me.LblInfoDoc.Location = New System.Drawing.Point(6, 2)
        Me.LblInfoDoc.Name = "LblInfoDoc"
        Me.LblInfoDoc.Size = New System.Drawing.Size(400, 16)
        Me.LblInfoDoc.TabIndex = 14
        Me.LblInfoDoc.Text = ""
        Me.GroupPanel5.Dock = System.Windows.Forms.DockStyle.Bottom
        '
        'SuperTabItemDocs
        '
        Me.SuperTabItemDocs.AttachedControl = Me.SuperTabControlPanelDocumentos
        Me.SuperTabItemDocs.Tag = "0"
        Me.SuperTabItemDocs.Name = "SuperTabItemDocs"
        Me.SuperTabItemDocs.Text = "Documentos"
        Me.SuperTabItemDocs.Visible = False
        '
        'SuperTabControlPanel4
        '
        Me.SuperTabControlPanel4.Controls.Add(Me.DataGridViewX1)
        Me.SuperTabControlPanel4.Controls.Add(Me.GroupPanel7)
        Me.SuperTabControlPanel4.Controls.Add(Me.GroupPanel8)
        Me.SuperTabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel4.Location = New System.Drawing.Point(0, 26)
        Me.SuperTabControlPanel4.Name = "SuperTabControlPanel4"
        Me.SuperTabControlPanel4.Size = New System.Drawing.Size(1270, 523)
        Me.SuperTabControlPanel4.TabIndex = 4
        '
        'DataGridViewX1
        '
        Me.DataGridViewX1.AllowUserToAddRows = False
        Me.DataGridViewX1.AllowUserToDeleteRows = False
        Me.DataGridViewX1.BackgroundColor = System.Drawing.Color.White
        Me.DataGridViewX1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewX1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewX1.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DataGridViewX1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridViewX1.Name = "DataGridViewX1"
        Me.DataGridViewX1.RowHeadersWidth = 24
        Me.DataGridViewX1.Size = New System.Drawing.Size(1270, 400)
        Me.DataGridViewX1.TabIndex = 0
        '
        'GroupPanel8
        '
        Me.GroupPanel8.Controls.Add(Me.CheckBoxX7)
        Me.GroupPanel8.Controls.Add(Me.CheckBoxX6)
        Me.GroupPanel8.Controls.Add(Me.CheckBoxX3)
        Me.GroupPanel8.Controls.Add(Me.CheckBoxX2)
        Me.GroupPanel8.Controls.Add(Me.ButtonX6)
        Me.GroupPanel8.Controls.Add(Me.IntegerInput2)
        Me.GroupPanel8.Controls.Add(Me.IntegerInput1)
        Me.GroupPanel8.Controls.Add(Me.DateTimePicker2)
        Me.GroupPanel8.Controls.Add(Me.DateTimePicker1)
        Me.GroupPanel8.Controls.Add(Me.CheckBoxX1)
        Me.GroupPanel8.Controls.Add(Me.ButtonX2)
        Me.GroupPanel8.Controls.Add(Me.ButtonX1)
        Me.GroupPanel8.Controls.Add(Me.ComboBox1)
        Me.GroupPanel8.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel8.Name = "GroupPanel8"
        Me.GroupPanel8.Size = New System.Drawing.Size(120, 26)
        Me.GroupPanel8.TabIndex = 1
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(0, 0)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(10, 10)
        Me.ComboBox1.TabIndex = 0
        Me.ComboBox1.Visible = False
        '
        'ButtonX1
        '
        Me.ButtonX1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX1.Location = New System.Drawing.Point(0, 0)
        Me.ButtonX1.Name = "ButtonX1"
        Me.ButtonX1.Size = New System.Drawing.Size(10, 10)
        Me.ButtonX1.TabIndex = 1
        Me.ButtonX1.Visible = False
        Me.ButtonX1.Text = "Button X"
        '
        'ButtonX2
        '
        Me.ButtonX2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX2.Location = New System.Drawing.Point(0, 0)
        Me.ButtonX2.Name = "ButtonX2"
        Me.ButtonX2.Size = New System.Drawing.Size(10, 10)
        Me.ButtonX2.TabIndex = 2
        Me.ButtonX2.Visible = False
        Me.ButtonX2.Text = "Button X"
        '
        'CheckBoxX1
        '
        Me.CheckBoxX1.Location = New System.Drawing.Point(0, 0)
        Me.CheckBoxX1.Name = "CheckBoxX1"
        Me.CheckBoxX1.Size = New System.Drawing.Size(10, 10)
        Me.CheckBoxX1.TabIndex = 3
        Me.CheckBoxX1.Visible = False
        Me.CheckBoxX1.Text = "Box X"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker1.Location = New System.Drawing.Point(0, 0)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(10, 10)
        Me.DateTimePicker1.TabIndex = 4
        Me.DateTimePicker1.Visible = False
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker2.Location = New System.Drawing.Point(0, 0)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(10, 10)
        Me.DateTimePicker2.TabIndex = 5
        Me.DateTimePicker2.Visible = False
        '
        'IntegerInput1
        '
        Me.IntegerInput1.Location = New System.Drawing.Point(0, 0)
        Me.IntegerInput1.Name = "IntegerInput1"
        Me.IntegerInput1.Size = New System.Drawing.Size(10, 10)
        Me.IntegerInput1.TabIndex = 6
        Me.IntegerInput1.Visible = False
        Me.IntegerInput1.ShowUpDown = False
        '
        'IntegerInput2
        '
        Me.IntegerInput2.Location = New System.Drawing.Point(0, 0)
        Me.IntegerInput2.Name = "IntegerInput2"
        Me.IntegerInput2.Size = New System.Drawing.Size(10, 10)
        Me.IntegerInput2.TabIndex = 7
        Me.IntegerInput2.Visible = False
        Me.IntegerInput2.ShowUpDown = False
        '
        'ButtonX6
        '
        Me.ButtonX6.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX6.Location = New System.Drawing.Point(0, 0)
        Me.ButtonX6.Name = "ButtonX6"
        Me.ButtonX6.Size = New System.Drawing.Size(10, 10)
        Me.ButtonX6.TabIndex = 8
        Me.ButtonX6.Visible = False
        Me.ButtonX6.Text = "Button X"
        '
        'CheckBoxX2
        '
        Me.CheckBoxX2.Location = New System.Drawing.Point(0, 0)
        Me.CheckBoxX2.Name = "CheckBoxX2"
        Me.CheckBoxX2.Size = New System.Drawing.Size(10, 10)
        Me.CheckBoxX2.TabIndex = 9
        Me.CheckBoxX2.Visible = False
        Me.CheckBoxX2.Text = "Box X"
        '
        'CheckBoxX3
        '
        Me.CheckBoxX3.Location = New System.Drawing.Point(0, 0)
        Me.CheckBoxX3.Name = "CheckBoxX3"
        Me.CheckBoxX3.Size = New System.Drawing.Size(10, 10)
        Me.CheckBoxX3.TabIndex = 10
        Me.CheckBoxX3.Visible = False
        Me.CheckBoxX3.Text = "Box X"
        '
        'CheckBoxX6
        '
        Me.CheckBoxX6.Location = New System.Drawing.Point(0, 0)
        Me.CheckBoxX6.Name = "CheckBoxX6"
        Me.CheckBoxX6.Size = New System.Drawing.Size(10, 10)
        Me.CheckBoxX6.TabIndex = 11
        Me.CheckBoxX6.Visible = False
        Me.CheckBoxX6.Text = "Box X"
        '
        'CheckBoxX7
        '
        Me.CheckBoxX7.Location = New System.Drawing.Point(0, 0)
        Me.CheckBoxX7.Name = "CheckBoxX7"
        Me.CheckBoxX7.Size = New System.Drawing.Size(10, 10)
        Me.CheckBoxX7.TabIndex = 12
        Me.CheckBoxX7.Visible = False
        Me.CheckBoxX7.Text = "Box X"
        Me.GroupPanel8.Dock = System.Windows.Forms.DockStyle.Top
        '
        'GroupPanel7
        '
        Me.GroupPanel7.Controls.Add(Me.TextBox7)
        Me.GroupPanel7.Controls.Add(Me.TextBox6)
        Me.GroupPanel7.Controls.Add(Me.TextBox5)
        Me.GroupPanel7.Controls.Add(Me.TextBox4)
        Me.GroupPanel7.Controls.Add(Me.TextBox3)
        Me.GroupPanel7.Controls.Add(Me.TextBox2)
        Me.GroupPanel7.Controls.Add(Me.TextBox1)
        Me.GroupPanel7.Controls.Add(Me.LabelX28)
        Me.GroupPanel7.Controls.Add(Me.LabelX27)
        Me.GroupPanel7.Controls.Add(Me.LabelX26)
        Me.GroupPanel7.Controls.Add(Me.LabelX25)
        Me.GroupPanel7.Controls.Add(Me.LabelX24)
        Me.GroupPanel7.Controls.Add(Me.LabelX23)
        Me.GroupPanel7.Controls.Add(Me.LabelX22)
        Me.GroupPanel7.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel7.Name = "GroupPanel7"
        Me.GroupPanel7.Size = New System.Drawing.Size(1200, 66)
        Me.GroupPanel7.TabIndex = 2
        '
        'LabelX22
        '
        Me.LabelX22.Location = New System.Drawing.Point(6, 20)
        Me.LabelX22.Name = "LabelX22"
        Me.LabelX22.Size = New System.Drawing.Size(106, 16)
        Me.LabelX22.TabIndex = 0
        Me.LabelX22.Text = "Total"
        '
        'LabelX23
        '
        Me.LabelX23.Location = New System.Drawing.Point(0, 0)
        Me.LabelX23.Name = "LabelX23"
        Me.LabelX23.Size = New System.Drawing.Size(10, 10)
        Me.LabelX23.TabIndex = 1
        Me.LabelX23.Text = ""
        Me.LabelX23.Visible = False
        '
        'LabelX24
        '
        Me.LabelX24.Location = New System.Drawing.Point(0, 0)
        Me.LabelX24.Name = "LabelX24"
        Me.LabelX24.Size = New System.Drawing.Size(10, 10)
        Me.LabelX24.TabIndex = 2
        Me.LabelX24.Text = ""
        Me.LabelX24.Visible = False
        '
        'LabelX25
        '
        Me.LabelX25.Location = New System.Drawing.Point(0, 0)
        Me.LabelX25.Name = "LabelX25"
        Me.LabelX25.Size = New System.Drawing.Size(10, 10)
        Me.LabelX25.TabIndex = 3
        Me.LabelX25.Text = ""
        Me.LabelX25.Visible = False
        '
        'LabelX26
        '
        Me.LabelX26.Location = New System.Drawing.Point(0, 0)
        Me.LabelX26.Name = "LabelX26"
        Me.LabelX26.Size = New System.Drawing.Size(10, 10)
        Me.LabelX26.TabIndex = 4
        Me.LabelX26.Text = ""
        Me.LabelX26.Visible = False
        '
        'LabelX27
        '
        Me.LabelX27.Location = New System.Drawing.Point(0, 0)
        Me.LabelX27.Name = "LabelX27"
        Me.LabelX27.Size = New System.Drawing.Size(10, 10)
        Me.LabelX27.TabIndex = 5
        Me.LabelX27.Text = ""
        Me.LabelX27.Visible = False
        '
        'LabelX28
        '
        Me.LabelX28.Location = New System.Drawing.Point(0, 0)
        Me.LabelX28.Name = "LabelX28"
        Me.LabelX28.Size = New System.Drawing.Size(10, 10)
        Me.LabelX28.TabIndex = 6
        Me.LabelX28.Text = ""
        Me.LabelX28.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox1.Location = New System.Drawing.Point(6, 38)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(106, 20)
        Me.TextBox1.TabIndex = 7
        '
        'TextBox2
        '
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox2.Location = New System.Drawing.Point(0, 0)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(10, 10)
        Me.TextBox2.TabIndex = 8
        Me.TextBox2.Visible = False
        '
        'TextBox3
        '
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox3.Location = New System.Drawing.Point(0, 0)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(10, 10)
        Me.TextBox3.TabIndex = 9
        Me.TextBox3.Visible = False
        '
        'TextBox4
        '
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox4.Location = New System.Drawing.Point(0, 0)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(10, 10)
        Me.TextBox4.TabIndex = 10
        Me.TextBox4.Visible = False
        '
        'TextBox5
        '
        Me.TextBox5.ReadOnly = True
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox5.Location = New System.Drawing.Point(0, 0)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(10, 10)
        Me.TextBox5.TabIndex = 11
        Me.TextBox5.Visible = False
        '
        'TextBox6
        '
        Me.TextBox6.ReadOnly = True
        Me.TextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox6.Location = New System.Drawing.Point(0, 0)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(10, 10)
        Me.TextBox6.TabIndex = 12
        Me.TextBox6.Visible = False
        '
        'TextBox7
        '
        Me.TextBox7.ReadOnly = True
        Me.TextBox7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox7.Location = New System.Drawing.Point(0, 0)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(10, 10)
        Me.TextBox7.TabIndex = 13
        Me.TextBox7.Visible = False
        Me.GroupPanel7.Dock = System.Windows.Forms.DockStyle.Bottom
        '
        'SuperTabItem10
        '
        Me.SuperTabItem10.AttachedControl = Me.SuperTabControlPanel4
        Me.SuperTabItem10.Tag = "0"
        Me.SuperTabItem10.Name = "SuperTabItem10"
        Me.SuperTabItem10.Text = "Documentos"
        Me.SuperTabItem10.Visible = False
        '
        'SuperTabControlPanelGuias
        '
        Me.SuperTabControlPanelGuias.Controls.Add(Me.DgvListaGuias)
        Me.SuperTabControlPanelGuias.Controls.Add(Me.GroupPanel13)
        Me.SuperTabControlPanelGuias.Controls.Add(Me.GroupPanel14)
        Me.SuperTabControlPanelGuias.Controls.Add(Me.GroupPanel12)
        Me.SuperTabControlPanelGuias.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanelGuias.Location = New System.Drawing.Point(0, 26)
        Me.SuperTabControlPanelGuias.Name = "SuperTabControlPanelGuias"
        Me.SuperTabControlPanelGuias.Size = New System.Drawing.Size(1270, 523)
        Me.SuperTabControlPanelGuias.TabIndex = 5
        '
        'DgvListaGuias
        '
        Me.DgvListaGuias.AllowUserToAddRows = False
        Me.DgvListaGuias.AllowUserToDeleteRows = False
        Me.DgvListaGuias.BackgroundColor = System.Drawing.Color.White
        Me.DgvListaGuias.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvListaGuias.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvListaGuias.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DgvListaGuias.Location = New System.Drawing.Point(0, 0)
        Me.DgvListaGuias.Name = "DgvListaGuias"
        Me.DgvListaGuias.RowHeadersWidth = 24
        Me.DgvListaGuias.Size = New System.Drawing.Size(1270, 400)
        Me.DgvListaGuias.TabIndex = 0
        '
        'GroupPanel14
        '
        Me.GroupPanel14.Controls.Add(Me.btnActualizaEstadoSIIGuias)
        Me.GroupPanel14.Controls.Add(Me.BtnFiltrarGuias)
        Me.GroupPanel14.Controls.Add(Me.TxtNumGuia)
        Me.GroupPanel14.Controls.Add(Me.LabelX176)
        Me.GroupPanel14.Controls.Add(Me.CmbTipoGUIA)
        Me.GroupPanel14.Controls.Add(Me.LabelX86)
        Me.GroupPanel14.Controls.Add(Me.CmbCodlocGuias)
        Me.GroupPanel14.Controls.Add(Me.LabelX52)
        Me.GroupPanel14.Controls.Add(Me.TxtDigCteGuia)
        Me.GroupPanel14.Controls.Add(Me.CheckTodasGuia)
        Me.GroupPanel14.Controls.Add(Me.CheckMesAntGuia)
        Me.GroupPanel14.Controls.Add(Me.CheckHoyGuia)
        Me.GroupPanel14.Controls.Add(Me.CheckUltMesGuia)
        Me.GroupPanel14.Controls.Add(Me.ButtonX17)
        Me.GroupPanel14.Controls.Add(Me.TxtrutcteGuia)
        Me.GroupPanel14.Controls.Add(Me.dtpFecIniGuia)
        Me.GroupPanel14.Controls.Add(Me.dtpFecFinGuia)
        Me.GroupPanel14.Controls.Add(Me.CheckFechaGuia)
        Me.GroupPanel14.Controls.Add(Me.BtnExportarGuias)
        Me.GroupPanel14.Controls.Add(Me.CmbCodGuia)
        Me.GroupPanel14.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel14.Name = "GroupPanel14"
        Me.GroupPanel14.Size = New System.Drawing.Size(1011, 103)
        Me.GroupPanel14.TabIndex = 1
        '
        'CmbCodGuia
        '
        Me.CmbCodGuia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCodGuia.FormattingEnabled = True
        Me.CmbCodGuia.Location = New System.Drawing.Point(6, 18)
        Me.CmbCodGuia.Name = "CmbCodGuia"
        Me.CmbCodGuia.Size = New System.Drawing.Size(150, 23)
        Me.CmbCodGuia.TabIndex = 0
        '
        'BtnExportarGuias
        '
        Me.BtnExportarGuias.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnExportarGuias.Location = New System.Drawing.Point(162, 18)
        Me.BtnExportarGuias.Name = "BtnExportarGuias"
        Me.BtnExportarGuias.Size = New System.Drawing.Size(90, 23)
        Me.BtnExportarGuias.TabIndex = 1
        Me.BtnExportarGuias.Text = "Exportar"
        '
        'CheckFechaGuia
        '
        Me.CheckFechaGuia.Location = New System.Drawing.Point(258, 18)
        Me.CheckFechaGuia.Name = "CheckFechaGuia"
        Me.CheckFechaGuia.Size = New System.Drawing.Size(105, 23)
        Me.CheckFechaGuia.TabIndex = 2
        Me.CheckFechaGuia.Text = "Por Rango"
        '
        'dtpFecFinGuia
        '
        Me.dtpFecFinGuia.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFecFinGuia.Location = New System.Drawing.Point(369, 18)
        Me.dtpFecFinGuia.Name = "dtpFecFinGuia"
        Me.dtpFecFinGuia.Size = New System.Drawing.Size(105, 23)
        Me.dtpFecFinGuia.TabIndex = 3
        '
        'dtpFecIniGuia
        '
        Me.dtpFecIniGuia.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFecIniGuia.Location = New System.Drawing.Point(480, 18)
        Me.dtpFecIniGuia.Name = "dtpFecIniGuia"
        Me.dtpFecIniGuia.Size = New System.Drawing.Size(105, 23)
        Me.dtpFecIniGuia.TabIndex = 4
        '
        'TxtrutcteGuia
        '
        Me.TxtrutcteGuia.Location = New System.Drawing.Point(591, 18)
        Me.TxtrutcteGuia.Name = "TxtrutcteGuia"
        Me.TxtrutcteGuia.Size = New System.Drawing.Size(85, 23)
        Me.TxtrutcteGuia.TabIndex = 5
        Me.TxtrutcteGuia.ShowUpDown = False
        '
        'ButtonX17
        '
        Me.ButtonX17.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX17.Location = New System.Drawing.Point(682, 18)
        Me.ButtonX17.Name = "ButtonX17"
        Me.ButtonX17.Size = New System.Drawing.Size(90, 23)
        Me.ButtonX17.TabIndex = 6
        Me.ButtonX17.Text = "Cerrar"
        '
        'CheckUltMesGuia
        '
        Me.CheckUltMesGuia.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckUltMesGuia.Location = New System.Drawing.Point(778, 18)
        Me.CheckUltMesGuia.Name = "CheckUltMesGuia"
        Me.CheckUltMesGuia.Size = New System.Drawing.Size(105, 23)
        Me.CheckUltMesGuia.TabIndex = 7
        Me.CheckUltMesGuia.Text = "Mes Actual"
        '
        'CheckHoyGuia
        '
        Me.CheckHoyGuia.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckHoyGuia.Location = New System.Drawing.Point(889, 18)
        Me.CheckHoyGuia.Name = "CheckHoyGuia"
        Me.CheckHoyGuia.Size = New System.Drawing.Size(105, 23)
        Me.CheckHoyGuia.TabIndex = 8
        Me.CheckHoyGuia.Text = "Hoy"
        '
        'CheckMesAntGuia
        '
        Me.CheckMesAntGuia.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckMesAntGuia.Location = New System.Drawing.Point(6, 45)
        Me.CheckMesAntGuia.Name = "CheckMesAntGuia"
        Me.CheckMesAntGuia.Size = New System.Drawing.Size(105, 23)
        Me.CheckMesAntGuia.TabIndex = 9
        Me.CheckMesAntGuia.Text = "Mes Anterior"
        '
        'CheckTodasGuia
        '
        Me.CheckTodasGuia.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckTodasGuia.Location = New System.Drawing.Point(117, 45)
        Me.CheckTodasGuia.Name = "CheckTodasGuia"
        Me.CheckTodasGuia.Size = New System.Drawing.Size(105, 23)
        Me.CheckTodasGuia.TabIndex = 10
        Me.CheckTodasGuia.Text = "Todas"
        '
        'TxtDigCteGuia
        '
        Me.TxtDigCteGuia.ButtonCustom.Visible = True
        Me.TxtDigCteGuia.Location = New System.Drawing.Point(228, 45)
        Me.TxtDigCteGuia.Name = "TxtDigCteGuia"
        Me.TxtDigCteGuia.Size = New System.Drawing.Size(40, 23)
        Me.TxtDigCteGuia.TabIndex = 11
        '
        'LabelX52
        '
        Me.LabelX52.Location = New System.Drawing.Point(274, 45)
        Me.LabelX52.Name = "LabelX52"
        Me.LabelX52.Size = New System.Drawing.Size(95, 23)
        Me.LabelX52.TabIndex = 12
        Me.LabelX52.Text = "Local"
        '
        'CmbCodlocGuias
        '
        Me.CmbCodlocGuias.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCodlocGuias.FormattingEnabled = True
        Me.CmbCodlocGuias.Location = New System.Drawing.Point(375, 45)
        Me.CmbCodlocGuias.Name = "CmbCodlocGuias"
        Me.CmbCodlocGuias.Size = New System.Drawing.Size(150, 23)
        Me.CmbCodlocGuias.TabIndex = 13
        '
        'LabelX86
        '
        Me.LabelX86.Location = New System.Drawing.Point(531, 45)
        Me.LabelX86.Name = "LabelX86"
        Me.LabelX86.Size = New System.Drawing.Size(95, 23)
        Me.LabelX86.TabIndex = 14
        Me.LabelX86.Text = "Tipo Guía"
        '
        'CmbTipoGUIA
        '
        Me.CmbTipoGUIA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTipoGUIA.FormattingEnabled = True
        Me.CmbTipoGUIA.Location = New System.Drawing.Point(632, 45)
        Me.CmbTipoGUIA.Items.AddRange(New Object() {"TODAS", "SOLO TRASLADOS", "SIN TRASLADOS"})
        Me.CmbTipoGUIA.Name = "CmbTipoGUIA"
        Me.CmbTipoGUIA.Size = New System.Drawing.Size(150, 23)
        Me.CmbTipoGUIA.TabIndex = 15
        '
        'LabelX176
        '
        Me.LabelX176.Location = New System.Drawing.Point(788, 45)
        Me.LabelX176.Name = "LabelX176"
        Me.LabelX176.Size = New System.Drawing.Size(95, 23)
        Me.LabelX176.TabIndex = 16
        Me.LabelX176.Text = "N° Guía"
        '
        'TxtNumGuia
        '
        Me.TxtNumGuia.Location = New System.Drawing.Point(889, 45)
        Me.TxtNumGuia.Name = "TxtNumGuia"
        Me.TxtNumGuia.Size = New System.Drawing.Size(110, 23)
        Me.TxtNumGuia.TabIndex = 17
        '
        'BtnFiltrarGuias
        '
        Me.BtnFiltrarGuias.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnFiltrarGuias.Location = New System.Drawing.Point(6, 72)
        Me.BtnFiltrarGuias.Name = "BtnFiltrarGuias"
        Me.BtnFiltrarGuias.Size = New System.Drawing.Size(90, 23)
        Me.BtnFiltrarGuias.TabIndex = 18
        Me.BtnFiltrarGuias.Text = "Filtrar"
        '
        'btnActualizaEstadoSIIGuias
        '
        Me.btnActualizaEstadoSIIGuias.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnActualizaEstadoSIIGuias.Location = New System.Drawing.Point(102, 72)
        Me.btnActualizaEstadoSIIGuias.Name = "btnActualizaEstadoSIIGuias"
        Me.btnActualizaEstadoSIIGuias.Size = New System.Drawing.Size(171, 23)
        Me.btnActualizaEstadoSIIGuias.TabIndex = 19
        Me.btnActualizaEstadoSIIGuias.Text = "Actualizar Estado SII"
        Me.GroupPanel14.Dock = System.Windows.Forms.DockStyle.Top
        '
        'GroupPanel12
        '
        Me.GroupPanel12.Controls.Add(Me.CheckBoxX17)
        Me.GroupPanel12.Controls.Add(Me.CheckBoxX16)
        Me.GroupPanel12.Controls.Add(Me.CheckBoxX15)
        Me.GroupPanel12.Controls.Add(Me.CheckBoxX14)
        Me.GroupPanel12.Controls.Add(Me.ButtonX14)
        Me.GroupPanel12.Controls.Add(Me.IntegerInput6)
        Me.GroupPanel12.Controls.Add(Me.IntegerInput5)
        Me.GroupPanel12.Controls.Add(Me.DateTimePicker6)
        Me.GroupPanel12.Controls.Add(Me.DateTimePicker5)
        Me.GroupPanel12.Controls.Add(Me.CheckBoxX13)
        Me.GroupPanel12.Controls.Add(Me.ButtonX13)
        Me.GroupPanel12.Controls.Add(Me.ButtonX12)
        Me.GroupPanel12.Controls.Add(Me.ComboBox3)
        Me.GroupPanel12.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel12.Name = "GroupPanel12"
        Me.GroupPanel12.Size = New System.Drawing.Size(120, 26)
        Me.GroupPanel12.TabIndex = 1
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(0, 0)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(10, 10)
        Me.ComboBox3.TabIndex = 0
        Me.ComboBox3.Visible = False
        '
        'ButtonX12
        '
        Me.ButtonX12.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX12.Location = New System.Drawing.Point(0, 0)
        Me.ButtonX12.Name = "ButtonX12"
        Me.ButtonX12.Size = New System.Drawing.Size(10, 10)
        Me.ButtonX12.TabIndex = 1
        Me.ButtonX12.Visible = False
        Me.ButtonX12.Text = "Button X"
        '
        'ButtonX13
        '
        Me.ButtonX13.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX13.Location = New System.Drawing.Point(0, 0)
        Me.ButtonX13.Name = "ButtonX13"
        Me.ButtonX13.Size = New System.Drawing.Size(10, 10)
        Me.ButtonX13.TabIndex = 2
        Me.ButtonX13.Visible = False
        Me.ButtonX13.Text = "Button X"
        '
        'CheckBoxX13
        '
        Me.CheckBoxX13.Location = New System.Drawing.Point(0, 0)
        Me.CheckBoxX13.Name = "CheckBoxX13"
        Me.CheckBoxX13.Size = New System.Drawing.Size(10, 10)
        Me.CheckBoxX13.TabIndex = 3
        Me.CheckBoxX13.Visible = False
        Me.CheckBoxX13.Text = "Box X"
        '
        'DateTimePicker5
        '
        Me.DateTimePicker5.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker5.Location = New System.Drawing.Point(0, 0)
        Me.DateTimePicker5.Name = "DateTimePicker5"
        Me.DateTimePicker5.Size = New System.Drawing.Size(10, 10)
        Me.DateTimePicker5.TabIndex = 4
        Me.DateTimePicker5.Visible = False
        '
        'DateTimePicker6
        '
        Me.DateTimePicker6.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker6.Location = New System.Drawing.Point(0, 0)
        Me.DateTimePicker6.Name = "DateTimePicker6"
        Me.DateTimePicker6.Size = New System.Drawing.Size(10, 10)
        Me.DateTimePicker6.TabIndex = 5
        Me.DateTimePicker6.Visible = False
        '
        'IntegerInput5
        '
        Me.IntegerInput5.Location = New System.Drawing.Point(0, 0)
        Me.IntegerInput5.Name = "IntegerInput5"
        Me.IntegerInput5.Size = New System.Drawing.Size(10, 10)
        Me.IntegerInput5.TabIndex = 6
        Me.IntegerInput5.Visible = False
        Me.IntegerInput5.ShowUpDown = False
        '
        'IntegerInput6
        '
        Me.IntegerInput6.Location = New System.Drawing.Point(0, 0)
        Me.IntegerInput6.Name = "IntegerInput6"
        Me.IntegerInput6.Size = New System.Drawing.Size(10, 10)
        Me.IntegerInput6.TabIndex = 7
        Me.IntegerInput6.Visible = False
        Me.IntegerInput6.ShowUpDown = False
        '
        'ButtonX14
        '
        Me.ButtonX14.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX14.Location = New System.Drawing.Point(0, 0)
        Me.ButtonX14.Name = "ButtonX14"
        Me.ButtonX14.Size = New System.Drawing.Size(10, 10)
        Me.ButtonX14.TabIndex = 8
        Me.ButtonX14.Visible = False
        Me.ButtonX14.Text = "Button X"
        '
        'CheckBoxX14
        '
        Me.CheckBoxX14.Location = New System.Drawing.Point(0, 0)
        Me.CheckBoxX14.Name = "CheckBoxX14"
        Me.CheckBoxX14.Size = New System.Drawing.Size(10, 10)
        Me.CheckBoxX14.TabIndex = 9
        Me.CheckBoxX14.Visible = False
        Me.CheckBoxX14.Text = "Box X"
        '
        'CheckBoxX15
        '
        Me.CheckBoxX15.Location = New System.Drawing.Point(0, 0)
        Me.CheckBoxX15.Name = "CheckBoxX15"
        Me.CheckBoxX15.Size = New System.Drawing.Size(10, 10)
        Me.CheckBoxX15.TabIndex = 10
        Me.CheckBoxX15.Visible = False
        Me.CheckBoxX15.Text = "Box X"
        '
        'CheckBoxX16
        '
        Me.CheckBoxX16.Location = New System.Drawing.Point(0, 0)
        Me.CheckBoxX16.Name = "CheckBoxX16"
        Me.CheckBoxX16.Size = New System.Drawing.Size(10, 10)
        Me.CheckBoxX16.TabIndex = 11
        Me.CheckBoxX16.Visible = False
        Me.CheckBoxX16.Text = "Box X"
        '
        'CheckBoxX17
        '
        Me.CheckBoxX17.Location = New System.Drawing.Point(0, 0)
        Me.CheckBoxX17.Name = "CheckBoxX17"
        Me.CheckBoxX17.Size = New System.Drawing.Size(10, 10)
        Me.CheckBoxX17.TabIndex = 12
        Me.CheckBoxX17.Visible = False
        Me.CheckBoxX17.Text = "Box X"
        Me.GroupPanel12.Dock = System.Windows.Forms.DockStyle.Top
        '
        'GroupPanel13
        '
        Me.GroupPanel13.Controls.Add(Me.LblInfoGuia)
        Me.GroupPanel13.Controls.Add(Me.TxtIvaGuias)
        Me.GroupPanel13.Controls.Add(Me.TxtExentoGuias)
        Me.GroupPanel13.Controls.Add(Me.TxtNetoGuias)
        Me.GroupPanel13.Controls.Add(Me.TxtSubtotoalGuias)
        Me.GroupPanel13.Controls.Add(Me.TxtTotalGuias)
        Me.GroupPanel13.Controls.Add(Me.TxtDescuentosGuias)
        Me.GroupPanel13.Controls.Add(Me.TxtAdicionalGuias)
        Me.GroupPanel13.Controls.Add(Me.LabelX49)
        Me.GroupPanel13.Controls.Add(Me.LabelX48)
        Me.GroupPanel13.Controls.Add(Me.LabelX47)
        Me.GroupPanel13.Controls.Add(Me.LabelX46)
        Me.GroupPanel13.Controls.Add(Me.LabelX45)
        Me.GroupPanel13.Controls.Add(Me.LabelX44)
        Me.GroupPanel13.Controls.Add(Me.LabelX43)
        Me.GroupPanel13.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel13.Name = "GroupPanel13"
        Me.GroupPanel13.Size = New System.Drawing.Size(1200, 66)
        Me.GroupPanel13.TabIndex = 2
        '
        'LabelX43
        '
        Me.LabelX43.Location = New System.Drawing.Point(6, 20)
        Me.LabelX43.Name = "LabelX43"
        Me.LabelX43.Size = New System.Drawing.Size(106, 16)
        Me.LabelX43.TabIndex = 0
        Me.LabelX43.Text = "Adicional"
        '
        'LabelX44
        '
        Me.LabelX44.Location = New System.Drawing.Point(118, 20)
        Me.LabelX44.Name = "LabelX44"
        Me.LabelX44.Size = New System.Drawing.Size(106, 16)
        Me.LabelX44.TabIndex = 1
        Me.LabelX44.Text = "Descuentos"
        '
        'LabelX45
        '
        Me.LabelX45.Location = New System.Drawing.Point(230, 20)
        Me.LabelX45.Name = "LabelX45"
        Me.LabelX45.Size = New System.Drawing.Size(106, 16)
        Me.LabelX45.TabIndex = 2
        Me.LabelX45.Text = "Total"
        '
        'LabelX46
        '
        Me.LabelX46.Location = New System.Drawing.Point(342, 20)
        Me.LabelX46.Name = "LabelX46"
        Me.LabelX46.Size = New System.Drawing.Size(106, 16)
        Me.LabelX46.TabIndex = 3
        Me.LabelX46.Text = "Subtotal"
        '
        'LabelX47
        '
        Me.LabelX47.Location = New System.Drawing.Point(454, 20)
        Me.LabelX47.Name = "LabelX47"
        Me.LabelX47.Size = New System.Drawing.Size(106, 16)
        Me.LabelX47.TabIndex = 4
        Me.LabelX47.Text = "Neto"
        '
        'LabelX48
        '
        Me.LabelX48.Location = New System.Drawing.Point(566, 20)
        Me.LabelX48.Name = "LabelX48"
        Me.LabelX48.Size = New System.Drawing.Size(106, 16)
        Me.LabelX48.TabIndex = 5
        Me.LabelX48.Text = "Exento"
        '
        'LabelX49
        '
        Me.LabelX49.Location = New System.Drawing.Point(678, 20)
        Me.LabelX49.Name = "LabelX49"
        Me.LabelX49.Size = New System.Drawing.Size(106, 16)
        Me.LabelX49.TabIndex = 6
        Me.LabelX49.Text = "IVA"
        '
        'TxtAdicionalGuias
        '
        Me.TxtAdicionalGuias.ReadOnly = True
        Me.TxtAdicionalGuias.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtAdicionalGuias.Location = New System.Drawing.Point(6, 38)
        Me.TxtAdicionalGuias.Name = "TxtAdicionalGuias"
        Me.TxtAdicionalGuias.Size = New System.Drawing.Size(106, 20)
        Me.TxtAdicionalGuias.TabIndex = 7
        '
        'TxtDescuentosGuias
        '
        Me.TxtDescuentosGuias.ReadOnly = True
        Me.TxtDescuentosGuias.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtDescuentosGuias.Location = New System.Drawing.Point(118, 38)
        Me.TxtDescuentosGuias.Name = "TxtDescuentosGuias"
        Me.TxtDescuentosGuias.Size = New System.Drawing.Size(106, 20)
        Me.TxtDescuentosGuias.TabIndex = 8
        '
        'TxtTotalGuias
        '
        Me.TxtTotalGuias.ReadOnly = True
        Me.TxtTotalGuias.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtTotalGuias.Location = New System.Drawing.Point(230, 38)
        Me.TxtTotalGuias.Name = "TxtTotalGuias"
        Me.TxtTotalGuias.Size = New System.Drawing.Size(106, 20)
        Me.TxtTotalGuias.TabIndex = 9
        '
        'TxtSubtotoalGuias
        '
        Me.TxtSubtotoalGuias.ReadOnly = True
        Me.TxtSubtotoalGuias.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtSubtotoalGuias.Location = New System.Drawing.Point(342, 38)
        Me.TxtSubtotoalGuias.Name = "TxtSubtotoalGuias"
        Me.TxtSubtotoalGuias.Size = New System.Drawing.Size(106, 20)
        Me.TxtSubtotoalGuias.TabIndex = 10
        '
        'TxtNetoGuias
        '
        Me.TxtNetoGuias.ReadOnly = True
        Me.TxtNetoGuias.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtNetoGuias.Location = New System.Drawing.Point(454, 38)
        Me.TxtNetoGuias.Name = "TxtNetoGuias"
        Me.TxtNetoGuias.Size = New System.Drawing.Size(106, 20)
        Me.TxtNetoGuias.TabIndex = 11
        '
        'TxtExentoGuias
        '
        Me.TxtExentoGuias.ReadOnly = True
        Me.TxtExentoGuias.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtExentoGuias.Location = New System.Drawing.Point(566, 38)
        Me.TxtExentoGuias.Name = "TxtExentoGuias"
        Me.TxtExentoGuias.Size = New System.Drawing.Size(106, 20)
        Me.TxtExentoGuias.TabIndex = 12
        '
        'TxtIvaGuias
        '
        Me.TxtIvaGuias.ReadOnly = True
        Me.TxtIvaGuias.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIvaGuias.Location = New System.Drawing.Point(678, 38)
        Me.TxtIvaGuias.Name = "TxtIvaGuias"
        Me.TxtIvaGuias.Size = New System.Drawing.Size(106, 20)
        Me.TxtIvaGuias.TabIndex = 13
        '
        'LblInfoGuia
        '
        Me.LblInfoGuia.Location = New System.Drawing.Point(6, 2)
        Me.LblInfoGuia.Name = "LblInfoGuia"
        Me.LblInfoGuia.Size = New System.Drawing.Size(400, 16)
        Me.LblInfoGuia.TabIndex = 14
        Me.LblInfoGuia.Text = ""
        Me.GroupPanel13.Dock = System.Windows.Forms.DockStyle.Bottom
        '
        'SuperTabItemGuias
        '
        Me.SuperTabItemGuias.AttachedControl = Me.SuperTabControlPanelGuias
        Me.SuperTabItemGuias.Tag = "0"
        Me.SuperTabItemGuias.Name = "SuperTabItemGuias"
        Me.SuperTabItemGuias.Text = "Guías"
        Me.SuperTabItemGuias.Visible = False
        '
        'SuperTabControlPanel5
        '
        Me.SuperTabControlPanel5.Controls.Add(Me.DataGridViewX2)
        Me.SuperTabControlPanel5.Controls.Add(Me.GroupPanel9)
        Me.SuperTabControlPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel5.Location = New System.Drawing.Point(0, 26)
        Me.SuperTabControlPanel5.Name = "SuperTabControlPanel5"
        Me.SuperTabControlPanel5.Size = New System.Drawing.Size(1270, 523)
        Me.SuperTabControlPanel5.TabIndex = 6
        '
        'DataGridViewX2
        '
        Me.DataGridViewX2.AllowUserToAddRows = False
        Me.DataGridViewX2.AllowUserToDeleteRows = False
        Me.DataGridViewX2.BackgroundColor = System.Drawing.Color.White
        Me.DataGridViewX2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewX2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewX2.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DataGridViewX2.Location = New System.Drawing.Point(0, 0)
        Me.DataGridViewX2.Name = "DataGridViewX2"
        Me.DataGridViewX2.RowHeadersWidth = 24
        Me.DataGridViewX2.Size = New System.Drawing.Size(1270, 400)
        Me.DataGridViewX2.TabIndex = 0
        '
        'GroupPanel9
        '
        Me.GroupPanel9.Controls.Add(Me.TextBox14)
        Me.GroupPanel9.Controls.Add(Me.TextBox13)
        Me.GroupPanel9.Controls.Add(Me.TextBox12)
        Me.GroupPanel9.Controls.Add(Me.TextBox11)
        Me.GroupPanel9.Controls.Add(Me.TextBox10)
        Me.GroupPanel9.Controls.Add(Me.TextBox9)
        Me.GroupPanel9.Controls.Add(Me.TextBox8)
        Me.GroupPanel9.Controls.Add(Me.LabelX35)
        Me.GroupPanel9.Controls.Add(Me.LabelX34)
        Me.GroupPanel9.Controls.Add(Me.LabelX33)
        Me.GroupPanel9.Controls.Add(Me.LabelX32)
        Me.GroupPanel9.Controls.Add(Me.LabelX31)
        Me.GroupPanel9.Controls.Add(Me.LabelX30)
        Me.GroupPanel9.Controls.Add(Me.LabelX29)
        Me.GroupPanel9.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel9.Name = "GroupPanel9"
        Me.GroupPanel9.Size = New System.Drawing.Size(1200, 66)
        Me.GroupPanel9.TabIndex = 2
        '
        'LabelX29
        '
        Me.LabelX29.Location = New System.Drawing.Point(0, 0)
        Me.LabelX29.Name = "LabelX29"
        Me.LabelX29.Size = New System.Drawing.Size(10, 10)
        Me.LabelX29.TabIndex = 0
        Me.LabelX29.Text = ""
        Me.LabelX29.Visible = False
        '
        'LabelX30
        '
        Me.LabelX30.Location = New System.Drawing.Point(0, 0)
        Me.LabelX30.Name = "LabelX30"
        Me.LabelX30.Size = New System.Drawing.Size(10, 10)
        Me.LabelX30.TabIndex = 1
        Me.LabelX30.Text = ""
        Me.LabelX30.Visible = False
        '
        'LabelX31
        '
        Me.LabelX31.Location = New System.Drawing.Point(0, 0)
        Me.LabelX31.Name = "LabelX31"
        Me.LabelX31.Size = New System.Drawing.Size(10, 10)
        Me.LabelX31.TabIndex = 2
        Me.LabelX31.Text = ""
        Me.LabelX31.Visible = False
        '
        'LabelX32
        '
        Me.LabelX32.Location = New System.Drawing.Point(0, 0)
        Me.LabelX32.Name = "LabelX32"
        Me.LabelX32.Size = New System.Drawing.Size(10, 10)
        Me.LabelX32.TabIndex = 3
        Me.LabelX32.Text = ""
        Me.LabelX32.Visible = False
        '
        'LabelX33
        '
        Me.LabelX33.Location = New System.Drawing.Point(0, 0)
        Me.LabelX33.Name = "LabelX33"
        Me.LabelX33.Size = New System.Drawing.Size(10, 10)
        Me.LabelX33.TabIndex = 4
        Me.LabelX33.Text = ""
        Me.LabelX33.Visible = False
        '
        'LabelX34
        '
        Me.LabelX34.Location = New System.Drawing.Point(0, 0)
        Me.LabelX34.Name = "LabelX34"
        Me.LabelX34.Size = New System.Drawing.Size(10, 10)
        Me.LabelX34.TabIndex = 5
        Me.LabelX34.Text = ""
        Me.LabelX34.Visible = False
        '
        'LabelX35
        '
        Me.LabelX35.Location = New System.Drawing.Point(0, 0)
        Me.LabelX35.Name = "LabelX35"
        Me.LabelX35.Size = New System.Drawing.Size(10, 10)
        Me.LabelX35.TabIndex = 6
        Me.LabelX35.Text = ""
        Me.LabelX35.Visible = False
        '
        'TextBox8
        '
        Me.TextBox8.ReadOnly = True
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox8.Location = New System.Drawing.Point(0, 0)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(10, 10)
        Me.TextBox8.TabIndex = 7
        Me.TextBox8.Visible = False
        '
        'TextBox9
        '
        Me.TextBox9.ReadOnly = True
        Me.TextBox9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox9.Location = New System.Drawing.Point(0, 0)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(10, 10)
        Me.TextBox9.TabIndex = 8
        Me.TextBox9.Visible = False
        '
        'TextBox10
        '
        Me.TextBox10.ReadOnly = True
        Me.TextBox10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox10.Location = New System.Drawing.Point(0, 0)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(10, 10)
        Me.TextBox10.TabIndex = 9
        Me.TextBox10.Visible = False
        '
        'TextBox11
        '
        Me.TextBox11.ReadOnly = True
        Me.TextBox11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox11.Location = New System.Drawing.Point(0, 0)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(10, 10)
        Me.TextBox11.TabIndex = 10
        Me.TextBox11.Visible = False
        '
        'TextBox12
        '
        Me.TextBox12.ReadOnly = True
        Me.TextBox12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox12.Location = New System.Drawing.Point(0, 0)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(10, 10)
        Me.TextBox12.TabIndex = 11
        Me.TextBox12.Visible = False
        '
        'TextBox13
        '
        Me.TextBox13.ReadOnly = True
        Me.TextBox13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox13.Location = New System.Drawing.Point(0, 0)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(10, 10)
        Me.TextBox13.TabIndex = 12
        Me.TextBox13.Visible = False
        '
        'TextBox14
        '
        Me.TextBox14.ReadOnly = True
        Me.TextBox14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox14.Location = New System.Drawing.Point(0, 0)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(10, 10)
        Me.TextBox14.TabIndex = 13
        Me.TextBox14.Visible = False
        Me.GroupPanel9.Dock = System.Windows.Forms.DockStyle.Bottom
        '
        'SuperTabItem11
        '
        Me.SuperTabItem11.AttachedControl = Me.SuperTabControlPanel5
        Me.SuperTabItem11.Tag = "0"
        Me.SuperTabItem11.Name = "SuperTabItem11"
        Me.SuperTabItem11.Text = "Guías"
        Me.SuperTabItem11.Visible = False
        '
        'TabItemGuia
        '
        Me.TabItemGuia.Controls.Add(Me.DataGridViewX3)
        Me.TabItemGuia.Controls.Add(Me.GroupPanel11)
        Me.TabItemGuia.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabItemGuia.Location = New System.Drawing.Point(0, 26)
        Me.TabItemGuia.Name = "TabItemGuia"
        Me.TabItemGuia.Size = New System.Drawing.Size(1270, 523)
        Me.TabItemGuia.TabIndex = 7
        '
        'DataGridViewX3
        '
        Me.DataGridViewX3.AllowUserToAddRows = False
        Me.DataGridViewX3.AllowUserToDeleteRows = False
        Me.DataGridViewX3.BackgroundColor = System.Drawing.Color.White
        Me.DataGridViewX3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewX3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewX3.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DataGridViewX3.Location = New System.Drawing.Point(0, 0)
        Me.DataGridViewX3.Name = "DataGridViewX3"
        Me.DataGridViewX3.RowHeadersWidth = 24
        Me.DataGridViewX3.Size = New System.Drawing.Size(1270, 400)
        Me.DataGridViewX3.TabIndex = 0
        '
        'GroupPanel11
        '
        Me.GroupPanel11.Controls.Add(Me.TextBox21)
        Me.GroupPanel11.Controls.Add(Me.TextBox20)
        Me.GroupPanel11.Controls.Add(Me.TextBox19)
        Me.GroupPanel11.Controls.Add(Me.TextBox18)
        Me.GroupPanel11.Controls.Add(Me.TextBox17)
        Me.GroupPanel11.Controls.Add(Me.TextBox16)
        Me.GroupPanel11.Controls.Add(Me.TextBox15)
        Me.GroupPanel11.Controls.Add(Me.LabelX42)
        Me.GroupPanel11.Controls.Add(Me.LabelX41)
        Me.GroupPanel11.Controls.Add(Me.LabelX40)
        Me.GroupPanel11.Controls.Add(Me.LabelX39)
        Me.GroupPanel11.Controls.Add(Me.LabelX38)
        Me.GroupPanel11.Controls.Add(Me.LabelX37)
        Me.GroupPanel11.Controls.Add(Me.LabelX36)
        Me.GroupPanel11.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel11.Name = "GroupPanel11"
        Me.GroupPanel11.Size = New System.Drawing.Size(1200, 66)
        Me.GroupPanel11.TabIndex = 2
        '
        'LabelX36
        '
        Me.LabelX36.Location = New System.Drawing.Point(0, 0)
        Me.LabelX36.Name = "LabelX36"
        Me.LabelX36.Size = New System.Drawing.Size(10, 10)
        Me.LabelX36.TabIndex = 0
        Me.LabelX36.Text = ""
        Me.LabelX36.Visible = False
        '
        'LabelX37
        '
        Me.LabelX37.Location = New System.Drawing.Point(0, 0)
        Me.LabelX37.Name = "LabelX37"
        Me.LabelX37.Size = New System.Drawing.Size(10, 10)
        Me.LabelX37.TabIndex = 1
        Me.LabelX37.Text = ""
        Me.LabelX37.Visible = False
        '
        'LabelX38
        '
        Me.LabelX38.Location = New System.Drawing.Point(0, 0)
        Me.LabelX38.Name = "LabelX38"
        Me.LabelX38.Size = New System.Drawing.Size(10, 10)
        Me.LabelX38.TabIndex = 2
        Me.LabelX38.Text = ""
        Me.LabelX38.Visible = False
        '
        'LabelX39
        '
        Me.LabelX39.Location = New System.Drawing.Point(0, 0)
        Me.LabelX39.Name = "LabelX39"
        Me.LabelX39.Size = New System.Drawing.Size(10, 10)
        Me.LabelX39.TabIndex = 3
        Me.LabelX39.Text = ""
        Me.LabelX39.Visible = False
        '
        'LabelX40
        '
        Me.LabelX40.Location = New System.Drawing.Point(0, 0)
        Me.LabelX40.Name = "LabelX40"
        Me.LabelX40.Size = New System.Drawing.Size(10, 10)
        Me.LabelX40.TabIndex = 4
        Me.LabelX40.Text = ""
        Me.LabelX40.Visible = False
        '
        'LabelX41
        '
        Me.LabelX41.Location = New System.Drawing.Point(0, 0)
        Me.LabelX41.Name = "LabelX41"
        Me.LabelX41.Size = New System.Drawing.Size(10, 10)
        Me.LabelX41.TabIndex = 5
        Me.LabelX41.Text = ""
        Me.LabelX41.Visible = False
        '
        'LabelX42
        '
        Me.LabelX42.Location = New System.Drawing.Point(0, 0)
        Me.LabelX42.Name = "LabelX42"
        Me.LabelX42.Size = New System.Drawing.Size(10, 10)
        Me.LabelX42.TabIndex = 6
        Me.LabelX42.Text = ""
        Me.LabelX42.Visible = False
        '
        'TextBox15
        '
        Me.TextBox15.ReadOnly = True
        Me.TextBox15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox15.Location = New System.Drawing.Point(0, 0)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(10, 10)
        Me.TextBox15.TabIndex = 7
        Me.TextBox15.Visible = False
        '
        'TextBox16
        '
        Me.TextBox16.ReadOnly = True
        Me.TextBox16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox16.Location = New System.Drawing.Point(0, 0)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(10, 10)
        Me.TextBox16.TabIndex = 8
        Me.TextBox16.Visible = False
        '
        'TextBox17
        '
        Me.TextBox17.ReadOnly = True
        Me.TextBox17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox17.Location = New System.Drawing.Point(0, 0)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(10, 10)
        Me.TextBox17.TabIndex = 9
        Me.TextBox17.Visible = False
        '
        'TextBox18
        '
        Me.TextBox18.ReadOnly = True
        Me.TextBox18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox18.Location = New System.Drawing.Point(0, 0)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(10, 10)
        Me.TextBox18.TabIndex = 10
        Me.TextBox18.Visible = False
        '
        'TextBox19
        '
        Me.TextBox19.ReadOnly = True
        Me.TextBox19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox19.Location = New System.Drawing.Point(0, 0)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(10, 10)
        Me.TextBox19.TabIndex = 11
        Me.TextBox19.Visible = False
        '
        'TextBox20
        '
        Me.TextBox20.ReadOnly = True
        Me.TextBox20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox20.Location = New System.Drawing.Point(0, 0)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(10, 10)
        Me.TextBox20.TabIndex = 12
        Me.TextBox20.Visible = False
        '
        'TextBox21
        '
        Me.TextBox21.ReadOnly = True
        Me.TextBox21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox21.Location = New System.Drawing.Point(0, 0)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(10, 10)
        Me.TextBox21.TabIndex = 13
        Me.TextBox21.Visible = False
        Me.GroupPanel11.Dock = System.Windows.Forms.DockStyle.Bottom
        '
        'SuperTabItem12
        '
        Me.SuperTabItem12.AttachedControl = Me.TabItemGuia
        Me.SuperTabItem12.Tag = "0"
        Me.SuperTabItem12.Name = "SuperTabItem12"
        Me.SuperTabItem12.Text = "Guías"
        Me.SuperTabItem12.Visible = False
        '
        'SuperTabControlPanelBoletas
        '
        Me.SuperTabControlPanelBoletas.Controls.Add(Me.DgvListaBoletas)
        Me.SuperTabControlPanelBoletas.Controls.Add(Me.GroupPanel16)
        Me.SuperTabControlPanelBoletas.Controls.Add(Me.GroupPanel15)
        Me.SuperTabControlPanelBoletas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanelBoletas.Location = New System.Drawing.Point(0, 26)
        Me.SuperTabControlPanelBoletas.Name = "SuperTabControlPanelBoletas"
        Me.SuperTabControlPanelBoletas.Size = New System.Drawing.Size(1270, 523)
        Me.SuperTabControlPanelBoletas.TabIndex = 8
        '
        'DgvListaBoletas
        '
        Me.DgvListaBoletas.AllowUserToAddRows = False
        Me.DgvListaBoletas.AllowUserToDeleteRows = False
        Me.DgvListaBoletas.BackgroundColor = System.Drawing.Color.White
        Me.DgvListaBoletas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvListaBoletas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvListaBoletas.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DgvListaBoletas.Location = New System.Drawing.Point(0, 0)
        Me.DgvListaBoletas.Name = "DgvListaBoletas"
        Me.DgvListaBoletas.RowHeadersWidth = 24
        Me.DgvListaBoletas.Size = New System.Drawing.Size(1270, 400)
        Me.DgvListaBoletas.TabIndex = 0
        '
        'GroupPanel15
        '
        Me.GroupPanel15.Controls.Add(Me.ButtonX15)
        Me.GroupPanel15.Controls.Add(Me.ButtonX25)
        Me.GroupPanel15.Controls.Add(Me.txtBoletasNumDocFiltro)
        Me.GroupPanel15.Controls.Add(Me.LabelX124)
        Me.GroupPanel15.Controls.Add(Me.CmbUniNegVales)
        Me.GroupPanel15.Controls.Add(Me.lblUniNegBol)
        Me.GroupPanel15.Controls.Add(Me.LabelX83)
        Me.GroupPanel15.Controls.Add(Me.cmbCajero)
        Me.GroupPanel15.Controls.Add(Me.LabelX82)
        Me.GroupPanel15.Controls.Add(Me.CmbUsuario)
        Me.GroupPanel15.Controls.Add(Me.LabelX79)
        Me.GroupPanel15.Controls.Add(Me.CmbSucursalBoleta)
        Me.GroupPanel15.Controls.Add(Me.LabelX76)
        Me.GroupPanel15.Controls.Add(Me.CmbTipoDocBoletas)
        Me.GroupPanel15.Controls.Add(Me.LabelX75)
        Me.GroupPanel15.Controls.Add(Me.LabelX67)
        Me.GroupPanel15.Controls.Add(Me.LabelX65)
        Me.GroupPanel15.Controls.Add(Me.LabelX66)
        Me.GroupPanel15.Controls.Add(Me.LabelX64)
        Me.GroupPanel15.Controls.Add(Me.LabelX61)
        Me.GroupPanel15.Controls.Add(Me.LabelX63)
        Me.GroupPanel15.Controls.Add(Me.LabelX60)
        Me.GroupPanel15.Controls.Add(Me.CmbValeVendedor)
        Me.GroupPanel15.Controls.Add(Me.CmbValeFormaPago)
        Me.GroupPanel15.Controls.Add(Me.CmbValeEstado)
        Me.GroupPanel15.Controls.Add(Me.LabelX57)
        Me.GroupPanel15.Controls.Add(Me.LabelX58)
        Me.GroupPanel15.Controls.Add(Me.LabelX59)
        Me.GroupPanel15.Controls.Add(Me.GroupBox1)
        Me.GroupPanel15.Controls.Add(Me.LabelX53)
        Me.GroupPanel15.Controls.Add(Me.LabelX54)
        Me.GroupPanel15.Controls.Add(Me.LabelX50)
        Me.GroupPanel15.Controls.Add(Me.CheckAyerVal)
        Me.GroupPanel15.Controls.Add(Me.ChecMesAntVal)
        Me.GroupPanel15.Controls.Add(Me.CheckHoyVal)
        Me.GroupPanel15.Controls.Add(Me.CheckUltMesVal)
        Me.GroupPanel15.Controls.Add(Me.ButtonX19)
        Me.GroupPanel15.Controls.Add(Me.dtpFecIniVal)
        Me.GroupPanel15.Controls.Add(Me.dtpFecFinVal)
        Me.GroupPanel15.Controls.Add(Me.CheckFechaVal)
        Me.GroupPanel15.Controls.Add(Me.BtnExportarBoletas)
        Me.GroupPanel15.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel15.Name = "GroupPanel15"
        Me.GroupPanel15.Size = New System.Drawing.Size(1040, 130)
        Me.GroupPanel15.TabIndex = 1
        '
        'BtnExportarBoletas
        '
        Me.BtnExportarBoletas.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnExportarBoletas.Location = New System.Drawing.Point(6, 18)
        Me.BtnExportarBoletas.Name = "BtnExportarBoletas"
        Me.BtnExportarBoletas.Size = New System.Drawing.Size(90, 23)
        Me.BtnExportarBoletas.TabIndex = 0
        Me.BtnExportarBoletas.Text = "Exportar"
        '
        'CheckFechaVal
        '
        Me.CheckFechaVal.Location = New System.Drawing.Point(102, 18)
        Me.CheckFechaVal.Name = "CheckFechaVal"
        Me.CheckFechaVal.Size = New System.Drawing.Size(105, 23)
        Me.CheckFechaVal.TabIndex = 1
        Me.CheckFechaVal.Text = "Por Rango"
        '
        'dtpFecFinVal
        '
        Me.dtpFecFinVal.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFecFinVal.Location = New System.Drawing.Point(213, 18)
        Me.dtpFecFinVal.Name = "dtpFecFinVal"
        Me.dtpFecFinVal.Size = New System.Drawing.Size(105, 23)
        Me.dtpFecFinVal.TabIndex = 2
        '
        'dtpFecIniVal
        '
        Me.dtpFecIniVal.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFecIniVal.Location = New System.Drawing.Point(324, 18)
        Me.dtpFecIniVal.Name = "dtpFecIniVal"
        Me.dtpFecIniVal.Size = New System.Drawing.Size(105, 23)
        Me.dtpFecIniVal.TabIndex = 3
        '
        'ButtonX19
        '
        Me.ButtonX19.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX19.Location = New System.Drawing.Point(435, 18)
        Me.ButtonX19.Name = "ButtonX19"
        Me.ButtonX19.Size = New System.Drawing.Size(90, 23)
        Me.ButtonX19.TabIndex = 4
        Me.ButtonX19.Text = "Cerrar"
        '
        'CheckUltMesVal
        '
        Me.CheckUltMesVal.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckUltMesVal.Location = New System.Drawing.Point(531, 18)
        Me.CheckUltMesVal.Name = "CheckUltMesVal"
        Me.CheckUltMesVal.Size = New System.Drawing.Size(105, 23)
        Me.CheckUltMesVal.TabIndex = 5
        Me.CheckUltMesVal.Text = "Mes Actual"
        '
        'CheckHoyVal
        '
        Me.CheckHoyVal.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckHoyVal.Location = New System.Drawing.Point(642, 18)
        Me.CheckHoyVal.Name = "CheckHoyVal"
        Me.CheckHoyVal.Size = New System.Drawing.Size(105, 23)
        Me.CheckHoyVal.TabIndex = 6
        Me.CheckHoyVal.Text = "Hoy"
        '
        'ChecMesAntVal
        '
        Me.ChecMesAntVal.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.ChecMesAntVal.Location = New System.Drawing.Point(753, 18)
        Me.ChecMesAntVal.Name = "ChecMesAntVal"
        Me.ChecMesAntVal.Size = New System.Drawing.Size(105, 23)
        Me.ChecMesAntVal.TabIndex = 7
        Me.ChecMesAntVal.Text = "Mes Anterior"
        '
        'CheckAyerVal
        '
        Me.CheckAyerVal.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckAyerVal.Location = New System.Drawing.Point(864, 18)
        Me.CheckAyerVal.Name = "CheckAyerVal"
        Me.CheckAyerVal.Size = New System.Drawing.Size(105, 23)
        Me.CheckAyerVal.TabIndex = 8
        Me.CheckAyerVal.Text = "Ayer"
        '
        'LabelX50
        '
        Me.LabelX50.Location = New System.Drawing.Point(0, 0)
        Me.LabelX50.Name = "LabelX50"
        Me.LabelX50.Size = New System.Drawing.Size(10, 10)
        Me.LabelX50.TabIndex = 9
        Me.LabelX50.Text = ""
        Me.LabelX50.Visible = False
        '
        'LabelX54
        '
        Me.LabelX54.Location = New System.Drawing.Point(0, 0)
        Me.LabelX54.Name = "LabelX54"
        Me.LabelX54.Size = New System.Drawing.Size(10, 10)
        Me.LabelX54.TabIndex = 10
        Me.LabelX54.Text = ""
        Me.LabelX54.Visible = False
        '
        'LabelX53
        '
        Me.LabelX53.Location = New System.Drawing.Point(0, 0)
        Me.LabelX53.Name = "LabelX53"
        Me.LabelX53.Size = New System.Drawing.Size(10, 10)
        Me.LabelX53.TabIndex = 11
        Me.LabelX53.Text = ""
        Me.LabelX53.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(10, 10)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.Visible = False
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = ""
        '
        'LabelX59
        '
        Me.LabelX59.Location = New System.Drawing.Point(6, 45)
        Me.LabelX59.Name = "LabelX59"
        Me.LabelX59.Size = New System.Drawing.Size(95, 23)
        Me.LabelX59.TabIndex = 13
        Me.LabelX59.Text = "Estado"
        '
        'LabelX58
        '
        Me.LabelX58.Location = New System.Drawing.Point(0, 0)
        Me.LabelX58.Name = "LabelX58"
        Me.LabelX58.Size = New System.Drawing.Size(10, 10)
        Me.LabelX58.TabIndex = 14
        Me.LabelX58.Text = ""
        Me.LabelX58.Visible = False
        '
        'LabelX57
        '
        Me.LabelX57.Location = New System.Drawing.Point(0, 0)
        Me.LabelX57.Name = "LabelX57"
        Me.LabelX57.Size = New System.Drawing.Size(10, 10)
        Me.LabelX57.TabIndex = 15
        Me.LabelX57.Text = ""
        Me.LabelX57.Visible = False
        '
        'CmbValeEstado
        '
        Me.CmbValeEstado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbValeEstado.FormattingEnabled = True
        Me.CmbValeEstado.Location = New System.Drawing.Point(107, 45)
        Me.CmbValeEstado.Items.AddRange(New Object() {"TODOS", "IMPRESOS", "NO IMPRESOS"})
        Me.CmbValeEstado.Name = "CmbValeEstado"
        Me.CmbValeEstado.Size = New System.Drawing.Size(150, 23)
        Me.CmbValeEstado.TabIndex = 16
        '
        'CmbValeFormaPago
        '
        Me.CmbValeFormaPago.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbValeFormaPago.FormattingEnabled = True
        Me.CmbValeFormaPago.Location = New System.Drawing.Point(263, 45)
        Me.CmbValeFormaPago.Name = "CmbValeFormaPago"
        Me.CmbValeFormaPago.Size = New System.Drawing.Size(150, 23)
        Me.CmbValeFormaPago.TabIndex = 17
        '
        'CmbValeVendedor
        '
        Me.CmbValeVendedor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbValeVendedor.FormattingEnabled = True
        Me.CmbValeVendedor.Location = New System.Drawing.Point(419, 45)
        Me.CmbValeVendedor.Name = "CmbValeVendedor"
        Me.CmbValeVendedor.Size = New System.Drawing.Size(150, 23)
        Me.CmbValeVendedor.TabIndex = 18
        '
        'LabelX60
        '
        Me.LabelX60.Location = New System.Drawing.Point(575, 45)
        Me.LabelX60.Name = "LabelX60"
        Me.LabelX60.Size = New System.Drawing.Size(95, 23)
        Me.LabelX60.TabIndex = 19
        Me.LabelX60.Text = "Tipo Documento"
        '
        'LabelX63
        '
        Me.LabelX63.Location = New System.Drawing.Point(0, 0)
        Me.LabelX63.Name = "LabelX63"
        Me.LabelX63.Size = New System.Drawing.Size(10, 10)
        Me.LabelX63.TabIndex = 20
        Me.LabelX63.Text = ""
        Me.LabelX63.Visible = False
        '
        'LabelX61
        '
        Me.LabelX61.Location = New System.Drawing.Point(0, 0)
        Me.LabelX61.Name = "LabelX61"
        Me.LabelX61.Size = New System.Drawing.Size(10, 10)
        Me.LabelX61.TabIndex = 21
        Me.LabelX61.Text = ""
        Me.LabelX61.Visible = False
        '
        'LabelX64
        '
        Me.LabelX64.Location = New System.Drawing.Point(0, 0)
        Me.LabelX64.Name = "LabelX64"
        Me.LabelX64.Size = New System.Drawing.Size(10, 10)
        Me.LabelX64.TabIndex = 22
        Me.LabelX64.Text = ""
        Me.LabelX64.Visible = False
        '
        'LabelX66
        '
        Me.LabelX66.Location = New System.Drawing.Point(0, 0)
        Me.LabelX66.Name = "LabelX66"
        Me.LabelX66.Size = New System.Drawing.Size(10, 10)
        Me.LabelX66.TabIndex = 23
        Me.LabelX66.Text = ""
        Me.LabelX66.Visible = False
        '
        'LabelX65
        '
        Me.LabelX65.Location = New System.Drawing.Point(0, 0)
        Me.LabelX65.Name = "LabelX65"
        Me.LabelX65.Size = New System.Drawing.Size(10, 10)
        Me.LabelX65.TabIndex = 24
        Me.LabelX65.Text = ""
        Me.LabelX65.Visible = False
        '
        'LabelX67
        '
        Me.LabelX67.Location = New System.Drawing.Point(0, 0)
        Me.LabelX67.Name = "LabelX67"
        Me.LabelX67.Size = New System.Drawing.Size(10, 10)
        Me.LabelX67.TabIndex = 25
        Me.LabelX67.Text = ""
        Me.LabelX67.Visible = False
        '
        'LabelX75
        '
        Me.LabelX75.Location = New System.Drawing.Point(0, 0)
        Me.LabelX75.Name = "LabelX75"
        Me.LabelX75.Size = New System.Drawing.Size(10, 10)
        Me.LabelX75.TabIndex = 26
        Me.LabelX75.Text = ""
        Me.LabelX75.Visible = False
        '
        'CmbTipoDocBoletas
        '
        Me.CmbTipoDocBoletas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTipoDocBoletas.FormattingEnabled = True
        Me.CmbTipoDocBoletas.Location = New System.Drawing.Point(676, 45)
        Me.CmbTipoDocBoletas.Name = "CmbTipoDocBoletas"
        Me.CmbTipoDocBoletas.Size = New System.Drawing.Size(150, 23)
        Me.CmbTipoDocBoletas.TabIndex = 27
        '
        'LabelX76
        '
        Me.LabelX76.Location = New System.Drawing.Point(6, 72)
        Me.LabelX76.Name = "LabelX76"
        Me.LabelX76.Size = New System.Drawing.Size(95, 23)
        Me.LabelX76.TabIndex = 28
        Me.LabelX76.Text = "Sucursal"
        '
        'CmbSucursalBoleta
        '
        Me.CmbSucursalBoleta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSucursalBoleta.FormattingEnabled = True
        Me.CmbSucursalBoleta.Location = New System.Drawing.Point(107, 72)
        Me.CmbSucursalBoleta.Name = "CmbSucursalBoleta"
        Me.CmbSucursalBoleta.Size = New System.Drawing.Size(150, 23)
        Me.CmbSucursalBoleta.TabIndex = 29
        '
        'LabelX79
        '
        Me.LabelX79.Location = New System.Drawing.Point(263, 72)
        Me.LabelX79.Name = "LabelX79"
        Me.LabelX79.Size = New System.Drawing.Size(95, 23)
        Me.LabelX79.TabIndex = 30
        Me.LabelX79.Text = "Usuario"
        '
        'CmbUsuario
        '
        Me.CmbUsuario.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbUsuario.FormattingEnabled = True
        Me.CmbUsuario.Location = New System.Drawing.Point(364, 72)
        Me.CmbUsuario.Name = "CmbUsuario"
        Me.CmbUsuario.Size = New System.Drawing.Size(150, 23)
        Me.CmbUsuario.TabIndex = 31
        '
        'LabelX82
        '
        Me.LabelX82.Location = New System.Drawing.Point(520, 72)
        Me.LabelX82.Name = "LabelX82"
        Me.LabelX82.Size = New System.Drawing.Size(95, 23)
        Me.LabelX82.TabIndex = 32
        Me.LabelX82.Text = "Cajero"
        '
        'cmbCajero
        '
        Me.cmbCajero.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCajero.FormattingEnabled = True
        Me.cmbCajero.Location = New System.Drawing.Point(621, 72)
        Me.cmbCajero.Name = "cmbCajero"
        Me.cmbCajero.Size = New System.Drawing.Size(150, 23)
        Me.cmbCajero.TabIndex = 33
        '
        'LabelX83
        '
        Me.LabelX83.Location = New System.Drawing.Point(777, 72)
        Me.LabelX83.Name = "LabelX83"
        Me.LabelX83.Size = New System.Drawing.Size(95, 23)
        Me.LabelX83.TabIndex = 34
        Me.LabelX83.Text = "Unidad de Negocio"
        '
        'lblUniNegBol
        '
        Me.lblUniNegBol.Location = New System.Drawing.Point(0, 0)
        Me.lblUniNegBol.Name = "lblUniNegBol"
        Me.lblUniNegBol.Size = New System.Drawing.Size(10, 10)
        Me.lblUniNegBol.TabIndex = 35
        Me.lblUniNegBol.Text = ""
        Me.lblUniNegBol.Visible = False
        '
        'CmbUniNegVales
        '
        Me.CmbUniNegVales.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbUniNegVales.FormattingEnabled = True
        Me.CmbUniNegVales.Location = New System.Drawing.Point(878, 72)
        Me.CmbUniNegVales.Name = "CmbUniNegVales"
        Me.CmbUniNegVales.Size = New System.Drawing.Size(150, 23)
        Me.CmbUniNegVales.TabIndex = 36
        '
        'LabelX124
        '
        Me.LabelX124.Location = New System.Drawing.Point(6, 99)
        Me.LabelX124.Name = "LabelX124"
        Me.LabelX124.Size = New System.Drawing.Size(95, 23)
        Me.LabelX124.TabIndex = 37
        Me.LabelX124.Text = "N° Documento"
        '
        'txtBoletasNumDocFiltro
        '
        Me.txtBoletasNumDocFiltro.Location = New System.Drawing.Point(107, 99)
        Me.txtBoletasNumDocFiltro.Name = "txtBoletasNumDocFiltro"
        Me.txtBoletasNumDocFiltro.Size = New System.Drawing.Size(110, 23)
        Me.txtBoletasNumDocFiltro.TabIndex = 38
        '
        'ButtonX25
        '
        Me.ButtonX25.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX25.Location = New System.Drawing.Point(223, 99)
        Me.ButtonX25.Name = "ButtonX25"
        Me.ButtonX25.Size = New System.Drawing.Size(150, 23)
        Me.ButtonX25.TabIndex = 39
        Me.ButtonX25.Text = "Actualizar Estados"
        '
        'ButtonX15
        '
        Me.ButtonX15.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX15.Location = New System.Drawing.Point(379, 99)
        Me.ButtonX15.Name = "ButtonX15"
        Me.ButtonX15.Size = New System.Drawing.Size(90, 23)
        Me.ButtonX15.TabIndex = 40
        Me.ButtonX15.Text = "Informe"
        Me.GroupPanel15.Dock = System.Windows.Forms.DockStyle.Top
        '
        'GroupPanel16
        '
        Me.GroupPanel16.Controls.Add(Me.TxtRedondeolBoletas)
        Me.GroupPanel16.Controls.Add(Me.TxtIvaBoletas)
        Me.GroupPanel16.Controls.Add(Me.TxtExentoBoletas)
        Me.GroupPanel16.Controls.Add(Me.TxtNetoBoletas)
        Me.GroupPanel16.Controls.Add(Me.TxtSubtotalBoletas)
        Me.GroupPanel16.Controls.Add(Me.TxtTotalBoletas)
        Me.GroupPanel16.Controls.Add(Me.TxtDescuentosBoleta)
        Me.GroupPanel16.Controls.Add(Me.TxtAdicionalBoletas)
        Me.GroupPanel16.Controls.Add(Me.LabelX74)
        Me.GroupPanel16.Controls.Add(Me.LabelX73)
        Me.GroupPanel16.Controls.Add(Me.LabelX72)
        Me.GroupPanel16.Controls.Add(Me.LabelX71)
        Me.GroupPanel16.Controls.Add(Me.LabelX70)
        Me.GroupPanel16.Controls.Add(Me.LabelX69)
        Me.GroupPanel16.Controls.Add(Me.LblInfoVal)
        Me.GroupPanel16.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel16.Name = "GroupPanel16"
        Me.GroupPanel16.Size = New System.Drawing.Size(1200, 66)
        Me.GroupPanel16.TabIndex = 2
        '
        'LblInfoVal
        '
        Me.LblInfoVal.Location = New System.Drawing.Point(6, 2)
        Me.LblInfoVal.Name = "LblInfoVal"
        Me.LblInfoVal.Size = New System.Drawing.Size(400, 16)
        Me.LblInfoVal.TabIndex = 0
        Me.LblInfoVal.Text = ""
        '
        'LabelX69
        '
        Me.LabelX69.Location = New System.Drawing.Point(6, 20)
        Me.LabelX69.Name = "LabelX69"
        Me.LabelX69.Size = New System.Drawing.Size(106, 16)
        Me.LabelX69.TabIndex = 1
        Me.LabelX69.Text = "Adicional"
        '
        'LabelX70
        '
        Me.LabelX70.Location = New System.Drawing.Point(118, 20)
        Me.LabelX70.Name = "LabelX70"
        Me.LabelX70.Size = New System.Drawing.Size(106, 16)
        Me.LabelX70.TabIndex = 2
        Me.LabelX70.Text = "Descuentos"
        '
        'LabelX71
        '
        Me.LabelX71.Location = New System.Drawing.Point(230, 20)
        Me.LabelX71.Name = "LabelX71"
        Me.LabelX71.Size = New System.Drawing.Size(106, 16)
        Me.LabelX71.TabIndex = 3
        Me.LabelX71.Text = "Total"
        '
        'LabelX72
        '
        Me.LabelX72.Location = New System.Drawing.Point(342, 20)
        Me.LabelX72.Name = "LabelX72"
        Me.LabelX72.Size = New System.Drawing.Size(106, 16)
        Me.LabelX72.TabIndex = 4
        Me.LabelX72.Text = "Subtotal"
        '
        'LabelX73
        '
        Me.LabelX73.Location = New System.Drawing.Point(454, 20)
        Me.LabelX73.Name = "LabelX73"
        Me.LabelX73.Size = New System.Drawing.Size(106, 16)
        Me.LabelX73.TabIndex = 5
        Me.LabelX73.Text = "Neto"
        '
        'LabelX74
        '
        Me.LabelX74.Location = New System.Drawing.Point(566, 20)
        Me.LabelX74.Name = "LabelX74"
        Me.LabelX74.Size = New System.Drawing.Size(106, 16)
        Me.LabelX74.TabIndex = 6
        Me.LabelX74.Text = "Exento"
        '
        'TxtAdicionalBoletas
        '
        Me.TxtAdicionalBoletas.ReadOnly = True
        Me.TxtAdicionalBoletas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtAdicionalBoletas.Location = New System.Drawing.Point(6, 38)
        Me.TxtAdicionalBoletas.Name = "TxtAdicionalBoletas"
        Me.TxtAdicionalBoletas.Size = New System.Drawing.Size(106, 20)
        Me.TxtAdicionalBoletas.TabIndex = 7
        '
        'TxtDescuentosBoleta
        '
        Me.TxtDescuentosBoleta.ReadOnly = True
        Me.TxtDescuentosBoleta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtDescuentosBoleta.Location = New System.Drawing.Point(118, 38)
        Me.TxtDescuentosBoleta.Name = "TxtDescuentosBoleta"
        Me.TxtDescuentosBoleta.Size = New System.Drawing.Size(106, 20)
        Me.TxtDescuentosBoleta.TabIndex = 8
        '
        'TxtTotalBoletas
        '
        Me.TxtTotalBoletas.ReadOnly = True
        Me.TxtTotalBoletas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtTotalBoletas.Location = New System.Drawing.Point(230, 38)
        Me.TxtTotalBoletas.Name = "TxtTotalBoletas"
        Me.TxtTotalBoletas.Size = New System.Drawing.Size(106, 20)
        Me.TxtTotalBoletas.TabIndex = 9
        '
        'TxtSubtotalBoletas
        '
        Me.TxtSubtotalBoletas.ReadOnly = True
        Me.TxtSubtotalBoletas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtSubtotalBoletas.Location = New System.Drawing.Point(342, 38)
        Me.TxtSubtotalBoletas.Name = "TxtSubtotalBoletas"
        Me.TxtSubtotalBoletas.Size = New System.Drawing.Size(106, 20)
        Me.TxtSubtotalBoletas.TabIndex = 10
        '
        'TxtNetoBoletas
        '
        Me.TxtNetoBoletas.ReadOnly = True
        Me.TxtNetoBoletas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtNetoBoletas.Location = New System.Drawing.Point(454, 38)
        Me.TxtNetoBoletas.Name = "TxtNetoBoletas"
        Me.TxtNetoBoletas.Size = New System.Drawing.Size(106, 20)
        Me.TxtNetoBoletas.TabIndex = 11
        '
        'TxtExentoBoletas
        '
        Me.TxtExentoBoletas.ReadOnly = True
        Me.TxtExentoBoletas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtExentoBoletas.Location = New System.Drawing.Point(566, 38)
        Me.TxtExentoBoletas.Name = "TxtExentoBoletas"
        Me.TxtExentoBoletas.Size = New System.Drawing.Size(106, 20)
        Me.TxtExentoBoletas.TabIndex = 12
        '
        'TxtIvaBoletas
        '
        Me.TxtIvaBoletas.ReadOnly = True
        Me.TxtIvaBoletas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIvaBoletas.Location = New System.Drawing.Point(678, 38)
        Me.TxtIvaBoletas.Name = "TxtIvaBoletas"
        Me.TxtIvaBoletas.Size = New System.Drawing.Size(106, 20)
        Me.TxtIvaBoletas.TabIndex = 13
        '
        'TxtRedondeolBoletas
        '
        Me.TxtRedondeolBoletas.ReadOnly = True
        Me.TxtRedondeolBoletas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtRedondeolBoletas.Location = New System.Drawing.Point(790, 38)
        Me.TxtRedondeolBoletas.Name = "TxtRedondeolBoletas"
        Me.TxtRedondeolBoletas.Size = New System.Drawing.Size(106, 20)
        Me.TxtRedondeolBoletas.TabIndex = 14
        Me.GroupPanel16.Dock = System.Windows.Forms.DockStyle.Bottom
        '
        'SuperTabItemBoletas
        '
        Me.SuperTabItemBoletas.AttachedControl = Me.SuperTabControlPanelBoletas
        Me.SuperTabItemBoletas.Tag = "0"
        Me.SuperTabItemBoletas.Name = "SuperTabItemBoletas"
        Me.SuperTabItemBoletas.Text = "Documentos Punto Venta"
        Me.SuperTabItemBoletas.Visible = False
        '
        'SuperTabControlPanelBContratos
        '
        Me.SuperTabControlPanelBContratos.Controls.Add(Me.DgvListaContratos)
        Me.SuperTabControlPanelBContratos.Controls.Add(Me.GroupPanel17)
        Me.SuperTabControlPanelBContratos.Controls.Add(Me.GroupPanel18)
        Me.SuperTabControlPanelBContratos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanelBContratos.Location = New System.Drawing.Point(0, 26)
        Me.SuperTabControlPanelBContratos.Name = "SuperTabControlPanelBContratos"
        Me.SuperTabControlPanelBContratos.Size = New System.Drawing.Size(1270, 523)
        Me.SuperTabControlPanelBContratos.TabIndex = 9
        '
        'DgvListaContratos
        '
        Me.DgvListaContratos.AllowUserToAddRows = False
        Me.DgvListaContratos.AllowUserToDeleteRows = False
        Me.DgvListaContratos.BackgroundColor = System.Drawing.Color.White
        Me.DgvListaContratos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvListaContratos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvListaContratos.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DgvListaContratos.Location = New System.Drawing.Point(0, 0)
        Me.DgvListaContratos.Name = "DgvListaContratos"
        Me.DgvListaContratos.RowHeadersWidth = 24
        Me.DgvListaContratos.Size = New System.Drawing.Size(1270, 400)
        Me.DgvListaContratos.TabIndex = 0
        '
        'GroupPanel18
        '
        Me.GroupPanel18.Controls.Add(Me.GroupBox3)
        Me.GroupPanel18.Controls.Add(Me.cmbUnineg)
        Me.GroupPanel18.Controls.Add(Me.LabelX109)
        Me.GroupPanel18.Controls.Add(Me.ButtonX18)
        Me.GroupPanel18.Controls.Add(Me.TxtrutContrato)
        Me.GroupPanel18.Controls.Add(Me.ButtonX16)
        Me.GroupPanel18.Controls.Add(Me.ButtonX7)
        Me.GroupPanel18.Controls.Add(Me.TxtDigrutContrato)
        Me.GroupPanel18.Controls.Add(Me.cmbHabilitados)
        Me.GroupPanel18.Controls.Add(Me.LabelX94)
        Me.GroupPanel18.Controls.Add(Me.GroupBox6)
        Me.GroupPanel18.Controls.Add(Me.LabelX93)
        Me.GroupPanel18.Controls.Add(Me.LabelX95)
        Me.GroupPanel18.Controls.Add(Me.CheckBoxContratoDetalle)
        Me.GroupPanel18.Controls.Add(Me.CheckBoxContratoResumen)
        Me.GroupPanel18.Controls.Add(Me.LabelX92)
        Me.GroupPanel18.Controls.Add(Me.GroupBox2)
        Me.GroupPanel18.Controls.Add(Me.CmbUsuariosContrato)
        Me.GroupPanel18.Controls.Add(Me.GroupBox5)
        Me.GroupPanel18.Controls.Add(Me.ButtonX4)
        Me.GroupPanel18.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel18.Name = "GroupPanel18"
        Me.GroupPanel18.Size = New System.Drawing.Size(981, 214)
        Me.GroupPanel18.TabIndex = 1
        '
        'ButtonX4
        '
        Me.ButtonX4.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX4.Location = New System.Drawing.Point(0, 0)
        Me.ButtonX4.Name = "ButtonX4"
        Me.ButtonX4.Size = New System.Drawing.Size(10, 10)
        Me.ButtonX4.TabIndex = 0
        Me.ButtonX4.Visible = False
        Me.ButtonX4.Text = "Button X"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.CheckBoxContratoRango)
        Me.GroupBox5.Controls.Add(Me.DtpContratoFinal)
        Me.GroupBox5.Controls.Add(Me.DtpContratoInicial)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 18)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(345, 51)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Rango de Fechas"
        '
        'DtpContratoInicial
        '
        Me.DtpContratoInicial.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpContratoInicial.Location = New System.Drawing.Point(6, 20)
        Me.DtpContratoInicial.Name = "DtpContratoInicial"
        Me.DtpContratoInicial.Size = New System.Drawing.Size(105, 23)
        Me.DtpContratoInicial.TabIndex = 0
        '
        'DtpContratoFinal
        '
        Me.DtpContratoFinal.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpContratoFinal.Location = New System.Drawing.Point(117, 20)
        Me.DtpContratoFinal.Name = "DtpContratoFinal"
        Me.DtpContratoFinal.Size = New System.Drawing.Size(105, 23)
        Me.DtpContratoFinal.TabIndex = 1
        '
        'CheckBoxContratoRango
        '
        Me.CheckBoxContratoRango.Location = New System.Drawing.Point(228, 20)
        Me.CheckBoxContratoRango.Name = "CheckBoxContratoRango"
        Me.CheckBoxContratoRango.Size = New System.Drawing.Size(105, 23)
        Me.CheckBoxContratoRango.TabIndex = 2
        Me.CheckBoxContratoRango.Text = "Por Rango"
        '
        'CmbUsuariosContrato
        '
        Me.CmbUsuariosContrato.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbUsuariosContrato.FormattingEnabled = True
        Me.CmbUsuariosContrato.Location = New System.Drawing.Point(357, 18)
        Me.CmbUsuariosContrato.Name = "CmbUsuariosContrato"
        Me.CmbUsuariosContrato.Size = New System.Drawing.Size(150, 23)
        Me.CmbUsuariosContrato.TabIndex = 2
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CheckBoxContratoVencido)
        Me.GroupBox2.Controls.Add(Me.CheckBoxContratoTodo)
        Me.GroupBox2.Controls.Add(Me.CheckBoxContratoVigente)
        Me.GroupBox2.Location = New System.Drawing.Point(513, 18)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(345, 51)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Estado"
        '
        'CheckBoxContratoVigente
        '
        Me.CheckBoxContratoVigente.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckBoxContratoVigente.Location = New System.Drawing.Point(6, 20)
        Me.CheckBoxContratoVigente.Name = "CheckBoxContratoVigente"
        Me.CheckBoxContratoVigente.Size = New System.Drawing.Size(105, 23)
        Me.CheckBoxContratoVigente.TabIndex = 0
        Me.CheckBoxContratoVigente.Text = "Vigentes"
        '
        'CheckBoxContratoTodo
        '
        Me.CheckBoxContratoTodo.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckBoxContratoTodo.Location = New System.Drawing.Point(117, 20)
        Me.CheckBoxContratoTodo.Name = "CheckBoxContratoTodo"
        Me.CheckBoxContratoTodo.Checked = True
        Me.CheckBoxContratoTodo.Size = New System.Drawing.Size(105, 23)
        Me.CheckBoxContratoTodo.TabIndex = 1
        Me.CheckBoxContratoTodo.Text = "Todos"
        '
        'CheckBoxContratoVencido
        '
        Me.CheckBoxContratoVencido.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckBoxContratoVencido.Location = New System.Drawing.Point(228, 20)
        Me.CheckBoxContratoVencido.Name = "CheckBoxContratoVencido"
        Me.CheckBoxContratoVencido.Size = New System.Drawing.Size(105, 23)
        Me.CheckBoxContratoVencido.TabIndex = 2
        Me.CheckBoxContratoVencido.Text = "Vencidos"
        '
        'LabelX92
        '
        Me.LabelX92.Location = New System.Drawing.Point(0, 0)
        Me.LabelX92.Name = "LabelX92"
        Me.LabelX92.Size = New System.Drawing.Size(10, 10)
        Me.LabelX92.TabIndex = 4
        Me.LabelX92.Text = ""
        Me.LabelX92.Visible = False
        '
        'CheckBoxContratoResumen
        '
        Me.CheckBoxContratoResumen.Location = New System.Drawing.Point(864, 18)
        Me.CheckBoxContratoResumen.Name = "CheckBoxContratoResumen"
        Me.CheckBoxContratoResumen.Checked = True
        Me.CheckBoxContratoResumen.Size = New System.Drawing.Size(105, 23)
        Me.CheckBoxContratoResumen.TabIndex = 5
        Me.CheckBoxContratoResumen.Text = "Resumen"
        '
        'CheckBoxContratoDetalle
        '
        Me.CheckBoxContratoDetalle.Location = New System.Drawing.Point(6, 73)
        Me.CheckBoxContratoDetalle.Name = "CheckBoxContratoDetalle"
        Me.CheckBoxContratoDetalle.Size = New System.Drawing.Size(105, 23)
        Me.CheckBoxContratoDetalle.TabIndex = 6
        Me.CheckBoxContratoDetalle.Text = "Detalle"
        '
        'LabelX95
        '
        Me.LabelX95.Location = New System.Drawing.Point(0, 0)
        Me.LabelX95.Name = "LabelX95"
        Me.LabelX95.Size = New System.Drawing.Size(10, 10)
        Me.LabelX95.TabIndex = 7
        Me.LabelX95.Text = ""
        Me.LabelX95.Visible = False
        '
        'LabelX93
        '
        Me.LabelX93.Location = New System.Drawing.Point(0, 0)
        Me.LabelX93.Name = "LabelX93"
        Me.LabelX93.Size = New System.Drawing.Size(10, 10)
        Me.LabelX93.TabIndex = 8
        Me.LabelX93.Text = ""
        Me.LabelX93.Visible = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.CheckBoxContratoHoy)
        Me.GroupBox6.Controls.Add(Me.CheckBoxContratoMesAnterior)
        Me.GroupBox6.Controls.Add(Me.CheckBoxContratoTodas)
        Me.GroupBox6.Controls.Add(Me.CheckBoxContratoActual)
        Me.GroupBox6.Location = New System.Drawing.Point(117, 73)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(345, 78)
        Me.GroupBox6.TabIndex = 9
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Período"
        '
        'CheckBoxContratoActual
        '
        Me.CheckBoxContratoActual.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckBoxContratoActual.Location = New System.Drawing.Point(6, 20)
        Me.CheckBoxContratoActual.Name = "CheckBoxContratoActual"
        Me.CheckBoxContratoActual.Size = New System.Drawing.Size(105, 23)
        Me.CheckBoxContratoActual.TabIndex = 0
        Me.CheckBoxContratoActual.Text = "Mes Actual"
        '
        'CheckBoxContratoTodas
        '
        Me.CheckBoxContratoTodas.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckBoxContratoTodas.Location = New System.Drawing.Point(117, 20)
        Me.CheckBoxContratoTodas.Name = "CheckBoxContratoTodas"
        Me.CheckBoxContratoTodas.Checked = True
        Me.CheckBoxContratoTodas.Size = New System.Drawing.Size(105, 23)
        Me.CheckBoxContratoTodas.TabIndex = 1
        Me.CheckBoxContratoTodas.Text = "Todas"
        '
        'CheckBoxContratoMesAnterior
        '
        Me.CheckBoxContratoMesAnterior.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckBoxContratoMesAnterior.Location = New System.Drawing.Point(228, 20)
        Me.CheckBoxContratoMesAnterior.Name = "CheckBoxContratoMesAnterior"
        Me.CheckBoxContratoMesAnterior.Size = New System.Drawing.Size(105, 23)
        Me.CheckBoxContratoMesAnterior.TabIndex = 2
        Me.CheckBoxContratoMesAnterior.Text = "Mes Anterior"
        '
        'CheckBoxContratoHoy
        '
        Me.CheckBoxContratoHoy.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckBoxContratoHoy.Location = New System.Drawing.Point(6, 47)
        Me.CheckBoxContratoHoy.Name = "CheckBoxContratoHoy"
        Me.CheckBoxContratoHoy.Size = New System.Drawing.Size(105, 23)
        Me.CheckBoxContratoHoy.TabIndex = 3
        Me.CheckBoxContratoHoy.Text = "Hoy"
        '
        'LabelX94
        '
        Me.LabelX94.Location = New System.Drawing.Point(468, 73)
        Me.LabelX94.Name = "LabelX94"
        Me.LabelX94.Size = New System.Drawing.Size(95, 23)
        Me.LabelX94.TabIndex = 10
        Me.LabelX94.Text = "Habilitados"
        '
        'cmbHabilitados
        '
        Me.cmbHabilitados.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHabilitados.FormattingEnabled = True
        Me.cmbHabilitados.Location = New System.Drawing.Point(569, 73)
        Me.cmbHabilitados.Items.AddRange(New Object() {"TODOS", "HABILITADOS", "INHABILITADOS"})
        Me.cmbHabilitados.Name = "cmbHabilitados"
        Me.cmbHabilitados.Size = New System.Drawing.Size(150, 23)
        Me.cmbHabilitados.TabIndex = 11
        '
        'TxtDigrutContrato
        '
        Me.TxtDigrutContrato.ButtonCustom.Visible = True
        Me.TxtDigrutContrato.Location = New System.Drawing.Point(725, 73)
        Me.TxtDigrutContrato.Name = "TxtDigrutContrato"
        Me.TxtDigrutContrato.Size = New System.Drawing.Size(40, 23)
        Me.TxtDigrutContrato.TabIndex = 12
        '
        'ButtonX7
        '
        Me.ButtonX7.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX7.Location = New System.Drawing.Point(771, 73)
        Me.ButtonX7.Name = "ButtonX7"
        Me.ButtonX7.Size = New System.Drawing.Size(90, 23)
        Me.ButtonX7.TabIndex = 13
        Me.ButtonX7.Text = "Filtrar"
        '
        'ButtonX16
        '
        Me.ButtonX16.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX16.Location = New System.Drawing.Point(867, 73)
        Me.ButtonX16.Name = "ButtonX16"
        Me.ButtonX16.Size = New System.Drawing.Size(90, 23)
        Me.ButtonX16.TabIndex = 14
        Me.ButtonX16.Text = "Exportar"
        '
        'TxtrutContrato
        '
        Me.TxtrutContrato.Location = New System.Drawing.Point(6, 155)
        Me.TxtrutContrato.Name = "TxtrutContrato"
        Me.TxtrutContrato.Size = New System.Drawing.Size(85, 23)
        Me.TxtrutContrato.TabIndex = 15
        Me.TxtrutContrato.ShowUpDown = False
        '
        'ButtonX18
        '
        Me.ButtonX18.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX18.Location = New System.Drawing.Point(97, 155)
        Me.ButtonX18.Name = "ButtonX18"
        Me.ButtonX18.Size = New System.Drawing.Size(90, 23)
        Me.ButtonX18.TabIndex = 16
        Me.ButtonX18.Text = "Cerrar"
        '
        'LabelX109
        '
        Me.LabelX109.Location = New System.Drawing.Point(193, 155)
        Me.LabelX109.Name = "LabelX109"
        Me.LabelX109.Size = New System.Drawing.Size(95, 23)
        Me.LabelX109.TabIndex = 17
        Me.LabelX109.Text = "Unidad de Negocio"
        '
        'cmbUnineg
        '
        Me.cmbUnineg.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUnineg.FormattingEnabled = True
        Me.cmbUnineg.Location = New System.Drawing.Point(294, 155)
        Me.cmbUnineg.Name = "cmbUnineg"
        Me.cmbUnineg.Size = New System.Drawing.Size(150, 23)
        Me.cmbUnineg.TabIndex = 18
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.CmbTipoContrato)
        Me.GroupBox3.Controls.Add(Me.LabelX185)
        Me.GroupBox3.Location = New System.Drawing.Point(450, 155)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(269, 51)
        Me.GroupBox3.TabIndex = 19
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = ""
        '
        'LabelX185
        '
        Me.LabelX185.Location = New System.Drawing.Point(6, 20)
        Me.LabelX185.Name = "LabelX185"
        Me.LabelX185.Size = New System.Drawing.Size(95, 23)
        Me.LabelX185.TabIndex = 0
        Me.LabelX185.Text = "Tipo Contrato"
        '
        'CmbTipoContrato
        '
        Me.CmbTipoContrato.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTipoContrato.FormattingEnabled = True
        Me.CmbTipoContrato.Location = New System.Drawing.Point(107, 20)
        Me.CmbTipoContrato.Name = "CmbTipoContrato"
        Me.CmbTipoContrato.Size = New System.Drawing.Size(150, 23)
        Me.CmbTipoContrato.TabIndex = 1
        Me.GroupPanel18.Dock = System.Windows.Forms.DockStyle.Top
        '
        'GroupPanel17
        '
        Me.GroupPanel17.Controls.Add(Me.TxtTotalContrato2)
        Me.GroupPanel17.Controls.Add(Me.TextBox27)
        Me.GroupPanel17.Controls.Add(Me.TxtTotalContrato1)
        Me.GroupPanel17.Controls.Add(Me.TextBox25)
        Me.GroupPanel17.Controls.Add(Me.TxtTotalContrato4)
        Me.GroupPanel17.Controls.Add(Me.TextBox23)
        Me.GroupPanel17.Controls.Add(Me.TxtTotalContrato3)
        Me.GroupPanel17.Controls.Add(Me.LabelX91)
        Me.GroupPanel17.Controls.Add(Me.LabelX90)
        Me.GroupPanel17.Controls.Add(Me.LabelX89)
        Me.GroupPanel17.Controls.Add(Me.LblContratoTotal1)
        Me.GroupPanel17.Controls.Add(Me.LblContratoTotal2)
        Me.GroupPanel17.Controls.Add(Me.LblContratoTotal3)
        Me.GroupPanel17.Controls.Add(Me.LblContratoTotal4)
        Me.GroupPanel17.Controls.Add(Me.LblInfoContrato)
        Me.GroupPanel17.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel17.Name = "GroupPanel17"
        Me.GroupPanel17.Size = New System.Drawing.Size(1200, 66)
        Me.GroupPanel17.TabIndex = 2
        '
        'LblInfoContrato
        '
        Me.LblInfoContrato.Location = New System.Drawing.Point(6, 2)
        Me.LblInfoContrato.Name = "LblInfoContrato"
        Me.LblInfoContrato.Size = New System.Drawing.Size(400, 16)
        Me.LblInfoContrato.TabIndex = 0
        Me.LblInfoContrato.Text = ""
        '
        'LblContratoTotal4
        '
        Me.LblContratoTotal4.Location = New System.Drawing.Point(342, 20)
        Me.LblContratoTotal4.Name = "LblContratoTotal4"
        Me.LblContratoTotal4.Size = New System.Drawing.Size(106, 16)
        Me.LblContratoTotal4.TabIndex = 1
        Me.LblContratoTotal4.Text = "Total"
        '
        'LblContratoTotal3
        '
        Me.LblContratoTotal3.Location = New System.Drawing.Point(230, 20)
        Me.LblContratoTotal3.Name = "LblContratoTotal3"
        Me.LblContratoTotal3.Size = New System.Drawing.Size(106, 16)
        Me.LblContratoTotal3.TabIndex = 2
        Me.LblContratoTotal3.Text = "Total"
        '
        'LblContratoTotal2
        '
        Me.LblContratoTotal2.Location = New System.Drawing.Point(118, 20)
        Me.LblContratoTotal2.Name = "LblContratoTotal2"
        Me.LblContratoTotal2.Size = New System.Drawing.Size(106, 16)
        Me.LblContratoTotal2.TabIndex = 3
        Me.LblContratoTotal2.Text = "Total"
        '
        'LblContratoTotal1
        '
        Me.LblContratoTotal1.Location = New System.Drawing.Point(6, 20)
        Me.LblContratoTotal1.Name = "LblContratoTotal1"
        Me.LblContratoTotal1.Size = New System.Drawing.Size(106, 16)
        Me.LblContratoTotal1.TabIndex = 4
        Me.LblContratoTotal1.Text = "Total"
        '
        'LabelX89
        '
        Me.LabelX89.Location = New System.Drawing.Point(0, 0)
        Me.LabelX89.Name = "LabelX89"
        Me.LabelX89.Size = New System.Drawing.Size(10, 10)
        Me.LabelX89.TabIndex = 5
        Me.LabelX89.Text = ""
        Me.LabelX89.Visible = False
        '
        'LabelX90
        '
        Me.LabelX90.Location = New System.Drawing.Point(0, 0)
        Me.LabelX90.Name = "LabelX90"
        Me.LabelX90.Size = New System.Drawing.Size(10, 10)
        Me.LabelX90.TabIndex = 6
        Me.LabelX90.Text = ""
        Me.LabelX90.Visible = False
        '
        'LabelX91
        '
        Me.LabelX91.Location = New System.Drawing.Point(0, 0)
        Me.LabelX91.Name = "LabelX91"
        Me.LabelX91.Size = New System.Drawing.Size(10, 10)
        Me.LabelX91.TabIndex = 7
        Me.LabelX91.Text = ""
        Me.LabelX91.Visible = False
        '
        'TxtTotalContrato3
        '
        Me.TxtTotalContrato3.ReadOnly = True
        Me.TxtTotalContrato3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtTotalContrato3.Location = New System.Drawing.Point(230, 38)
        Me.TxtTotalContrato3.Name = "TxtTotalContrato3"
        Me.TxtTotalContrato3.Size = New System.Drawing.Size(106, 20)
        Me.TxtTotalContrato3.TabIndex = 8
        '
        'TextBox23
        '
        Me.TextBox23.ReadOnly = True
        Me.TextBox23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox23.Location = New System.Drawing.Point(0, 0)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(10, 10)
        Me.TextBox23.TabIndex = 9
        Me.TextBox23.Visible = False
        '
        'TxtTotalContrato4
        '
        Me.TxtTotalContrato4.ReadOnly = True
        Me.TxtTotalContrato4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtTotalContrato4.Location = New System.Drawing.Point(342, 38)
        Me.TxtTotalContrato4.Name = "TxtTotalContrato4"
        Me.TxtTotalContrato4.Size = New System.Drawing.Size(106, 20)
        Me.TxtTotalContrato4.TabIndex = 10
        '
        'TextBox25
        '
        Me.TextBox25.ReadOnly = True
        Me.TextBox25.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox25.Location = New System.Drawing.Point(0, 0)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(10, 10)
        Me.TextBox25.TabIndex = 11
        Me.TextBox25.Visible = False
        '
        'TxtTotalContrato1
        '
        Me.TxtTotalContrato1.ReadOnly = True
        Me.TxtTotalContrato1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtTotalContrato1.Location = New System.Drawing.Point(6, 38)
        Me.TxtTotalContrato1.Name = "TxtTotalContrato1"
        Me.TxtTotalContrato1.Size = New System.Drawing.Size(106, 20)
        Me.TxtTotalContrato1.TabIndex = 12
        '
        'TextBox27
        '
        Me.TextBox27.ReadOnly = True
        Me.TextBox27.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox27.Location = New System.Drawing.Point(0, 0)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(10, 10)
        Me.TextBox27.TabIndex = 13
        Me.TextBox27.Visible = False
        '
        'TxtTotalContrato2
        '
        Me.TxtTotalContrato2.ReadOnly = True
        Me.TxtTotalContrato2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtTotalContrato2.Location = New System.Drawing.Point(118, 38)
        Me.TxtTotalContrato2.Name = "TxtTotalContrato2"
        Me.TxtTotalContrato2.Size = New System.Drawing.Size(106, 20)
        Me.TxtTotalContrato2.TabIndex = 14
        Me.GroupPanel17.Dock = System.Windows.Forms.DockStyle.Bottom
        '
        'SuperTabItemContratos
        '
        Me.SuperTabItemContratos.AttachedControl = Me.SuperTabControlPanelBContratos
        Me.SuperTabItemContratos.Tag = "0"
        Me.SuperTabItemContratos.Name = "SuperTabItemContratos"
        Me.SuperTabItemContratos.Text = "Contratos"
        Me.SuperTabItemContratos.Visible = False
        '
        'SuperTabControlPanelSinFacturar
        '
        Me.SuperTabControlPanelSinFacturar.Controls.Add(Me.DgvContratosSinFacturar)
        Me.SuperTabControlPanelSinFacturar.Controls.Add(Me.GroupPanelSinFacturar)
        Me.SuperTabControlPanelSinFacturar.Controls.Add(Me.GrpSFTotales)
        Me.SuperTabControlPanelSinFacturar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanelSinFacturar.Location = New System.Drawing.Point(0, 26)
        Me.SuperTabControlPanelSinFacturar.Name = "SuperTabControlPanelSinFacturar"
        Me.SuperTabControlPanelSinFacturar.Size = New System.Drawing.Size(1270, 523)
        Me.SuperTabControlPanelSinFacturar.TabIndex = 10
        '
        'DgvContratosSinFacturar
        '
        Me.DgvContratosSinFacturar.AllowUserToAddRows = False
        Me.DgvContratosSinFacturar.AllowUserToDeleteRows = False
        Me.DgvContratosSinFacturar.BackgroundColor = System.Drawing.Color.White
        Me.DgvContratosSinFacturar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvContratosSinFacturar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvContratosSinFacturar.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DgvContratosSinFacturar.Location = New System.Drawing.Point(0, 0)
        Me.DgvContratosSinFacturar.Name = "DgvContratosSinFacturar"
        Me.DgvContratosSinFacturar.RowHeadersWidth = 24
        Me.DgvContratosSinFacturar.Size = New System.Drawing.Size(1270, 400)
        Me.DgvContratosSinFacturar.TabIndex = 0
        '
        'GroupPanelSinFacturar
        '
        Me.GroupPanelSinFacturar.Controls.Add(Me.CmbTipoContratoSF)
        Me.GroupPanelSinFacturar.Controls.Add(Me.Label1)
        Me.GroupPanelSinFacturar.Controls.Add(Me.LabelX84)
        Me.GroupPanelSinFacturar.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanelSinFacturar.Name = "GroupPanelSinFacturar"
        Me.GroupPanelSinFacturar.Size = New System.Drawing.Size(269, 49)
        Me.GroupPanelSinFacturar.TabIndex = 1
        '
        'LabelX84
        '
        Me.LabelX84.Location = New System.Drawing.Point(6, 18)
        Me.LabelX84.Name = "LabelX84"
        Me.LabelX84.Size = New System.Drawing.Size(95, 23)
        Me.LabelX84.TabIndex = 0
        Me.LabelX84.Text = "Tipo Contrato"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(10, 10)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = ""
        Me.Label1.Visible = False
        '
        'CmbTipoContratoSF
        '
        Me.CmbTipoContratoSF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTipoContratoSF.FormattingEnabled = True
        Me.CmbTipoContratoSF.Location = New System.Drawing.Point(107, 18)
        Me.CmbTipoContratoSF.Name = "CmbTipoContratoSF"
        Me.CmbTipoContratoSF.Size = New System.Drawing.Size(150, 23)
        Me.CmbTipoContratoSF.TabIndex = 2
        Me.GroupPanelSinFacturar.Dock = System.Windows.Forms.DockStyle.Top
        '
        'GrpSFTotales
        '
        Me.GrpSFTotales.Controls.Add(Me.DtpSFInicio)
        Me.GrpSFTotales.Controls.Add(Me.LblSFFechaEmision)
        Me.GrpSFTotales.Controls.Add(Me.LblSFInfo)
        Me.GrpSFTotales.Controls.Add(Me.BtnSFCerrar)
        Me.GrpSFTotales.Controls.Add(Me.BtnSFExportar)
        Me.GrpSFTotales.Controls.Add(Me.BtnSFFiltrar)
        Me.GrpSFTotales.Controls.Add(Me.CmbSFEstadoDeuda)
        Me.GrpSFTotales.Controls.Add(Me.LblSFEstado)
        Me.GrpSFTotales.Controls.Add(Me.CmbSFUniNeg)
        Me.GrpSFTotales.Controls.Add(Me.LblSFUniNeg)
        Me.GrpSFTotales.Controls.Add(Me.CmbSFDia)
        Me.GrpSFTotales.Controls.Add(Me.LblSFDia)
        Me.GrpSFTotales.Controls.Add(Me.IntSFAnio)
        Me.GrpSFTotales.Controls.Add(Me.LblSFAnio)
        Me.GrpSFTotales.Controls.Add(Me.CmbSFMes)
        Me.GrpSFTotales.Controls.Add(Me.LblSFMes)
        Me.GrpSFTotales.Controls.Add(Me.ChkSFTodosClientes)
        Me.GrpSFTotales.Controls.Add(Me.TxtSFDigVer)
        Me.GrpSFTotales.Controls.Add(Me.IntSFRut)
        Me.GrpSFTotales.Controls.Add(Me.LblSFRut)
        Me.GrpSFTotales.Location = New System.Drawing.Point(0, 0)
        Me.GrpSFTotales.Name = "GrpSFTotales"
        Me.GrpSFTotales.Size = New System.Drawing.Size(975, 103)
        Me.GrpSFTotales.TabIndex = 1
        '
        'LblSFRut
        '
        Me.LblSFRut.Location = New System.Drawing.Point(6, 18)
        Me.LblSFRut.Name = "LblSFRut"
        Me.LblSFRut.Size = New System.Drawing.Size(95, 23)
        Me.LblSFRut.TabIndex = 0
        Me.LblSFRut.Text = "RUT Cliente"
        '
        'IntSFRut
        '
        Me.IntSFRut.Location = New System.Drawing.Point(107, 18)
        Me.IntSFRut.Name = "IntSFRut"
        Me.IntSFRut.Size = New System.Drawing.Size(85, 23)
        Me.IntSFRut.TabIndex = 1
        Me.IntSFRut.ShowUpDown = False
        '
        'TxtSFDigVer
        '
        Me.TxtSFDigVer.ButtonCustom.Visible = True
        Me.TxtSFDigVer.Location = New System.Drawing.Point(198, 18)
        Me.TxtSFDigVer.Name = "TxtSFDigVer"
        Me.TxtSFDigVer.Size = New System.Drawing.Size(40, 23)
        Me.TxtSFDigVer.TabIndex = 2
        '
        'ChkSFTodosClientes
        '
        Me.ChkSFTodosClientes.Location = New System.Drawing.Point(244, 18)
        Me.ChkSFTodosClientes.Name = "ChkSFTodosClientes"
        Me.ChkSFTodosClientes.Size = New System.Drawing.Size(105, 23)
        Me.ChkSFTodosClientes.TabIndex = 3
        Me.ChkSFTodosClientes.Text = "Todos"
        '
        'LblSFMes
        '
        Me.LblSFMes.Location = New System.Drawing.Point(355, 18)
        Me.LblSFMes.Name = "LblSFMes"
        Me.LblSFMes.Size = New System.Drawing.Size(95, 23)
        Me.LblSFMes.TabIndex = 4
        Me.LblSFMes.Text = "Mes"
        '
        'CmbSFMes
        '
        Me.CmbSFMes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSFMes.FormattingEnabled = True
        Me.CmbSFMes.Location = New System.Drawing.Point(456, 18)
        Me.CmbSFMes.Items.AddRange(New Object() {"ENERO", "FEBRERO", "MARZO", "ABRIL", "MAYO", "JUNIO", "JULIO", "AGOSTO", "SEPTIEMBRE", "OCTUBRE", "NOVIEMBRE", "DICIEMBRE"})
        Me.CmbSFMes.Name = "CmbSFMes"
        Me.CmbSFMes.Size = New System.Drawing.Size(150, 23)
        Me.CmbSFMes.TabIndex = 5
        '
        'LblSFAnio
        '
        Me.LblSFAnio.Location = New System.Drawing.Point(612, 18)
        Me.LblSFAnio.Name = "LblSFAnio"
        Me.LblSFAnio.Size = New System.Drawing.Size(95, 23)
        Me.LblSFAnio.TabIndex = 6
        Me.LblSFAnio.Text = "Año"
        '
        'IntSFAnio
        '
        Me.IntSFAnio.Location = New System.Drawing.Point(713, 18)
        Me.IntSFAnio.Name = "IntSFAnio"
        Me.IntSFAnio.Size = New System.Drawing.Size(85, 23)
        Me.IntSFAnio.TabIndex = 7
        Me.IntSFAnio.ShowUpDown = False
        '
        'LblSFDia
        '
        Me.LblSFDia.Location = New System.Drawing.Point(6, 45)
        Me.LblSFDia.Name = "LblSFDia"
        Me.LblSFDia.Size = New System.Drawing.Size(95, 23)
        Me.LblSFDia.TabIndex = 8
        Me.LblSFDia.Text = "Día"
        '
        'CmbSFDia
        '
        Me.CmbSFDia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSFDia.FormattingEnabled = True
        Me.CmbSFDia.Location = New System.Drawing.Point(107, 45)
        Me.CmbSFDia.Name = "CmbSFDia"
        Me.CmbSFDia.Size = New System.Drawing.Size(150, 23)
        Me.CmbSFDia.TabIndex = 9
        '
        'LblSFUniNeg
        '
        Me.LblSFUniNeg.Location = New System.Drawing.Point(263, 45)
        Me.LblSFUniNeg.Name = "LblSFUniNeg"
        Me.LblSFUniNeg.Size = New System.Drawing.Size(95, 23)
        Me.LblSFUniNeg.TabIndex = 10
        Me.LblSFUniNeg.Text = "Unidad de Negocio"
        '
        'CmbSFUniNeg
        '
        Me.CmbSFUniNeg.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSFUniNeg.FormattingEnabled = True
        Me.CmbSFUniNeg.Location = New System.Drawing.Point(364, 45)
        Me.CmbSFUniNeg.Name = "CmbSFUniNeg"
        Me.CmbSFUniNeg.Size = New System.Drawing.Size(150, 23)
        Me.CmbSFUniNeg.TabIndex = 11
        '
        'LblSFEstado
        '
        Me.LblSFEstado.Location = New System.Drawing.Point(520, 45)
        Me.LblSFEstado.Name = "LblSFEstado"
        Me.LblSFEstado.Size = New System.Drawing.Size(95, 23)
        Me.LblSFEstado.TabIndex = 12
        Me.LblSFEstado.Text = "Estado"
        '
        'CmbSFEstadoDeuda
        '
        Me.CmbSFEstadoDeuda.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSFEstadoDeuda.FormattingEnabled = True
        Me.CmbSFEstadoDeuda.Location = New System.Drawing.Point(621, 45)
        Me.CmbSFEstadoDeuda.Items.AddRange(New Object() {"TODOS", "CON DEUDA", "SIN DEUDA"})
        Me.CmbSFEstadoDeuda.Name = "CmbSFEstadoDeuda"
        Me.CmbSFEstadoDeuda.Size = New System.Drawing.Size(150, 23)
        Me.CmbSFEstadoDeuda.TabIndex = 13
        '
        'BtnSFFiltrar
        '
        Me.BtnSFFiltrar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnSFFiltrar.Location = New System.Drawing.Point(777, 45)
        Me.BtnSFFiltrar.Name = "BtnSFFiltrar"
        Me.BtnSFFiltrar.Size = New System.Drawing.Size(90, 23)
        Me.BtnSFFiltrar.TabIndex = 14
        Me.BtnSFFiltrar.Text = "Filtrar"
        '
        'BtnSFExportar
        '
        Me.BtnSFExportar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnSFExportar.Location = New System.Drawing.Point(873, 45)
        Me.BtnSFExportar.Name = "BtnSFExportar"
        Me.BtnSFExportar.Size = New System.Drawing.Size(90, 23)
        Me.BtnSFExportar.TabIndex = 15
        Me.BtnSFExportar.Text = "Exportar"
        '
        'BtnSFCerrar
        '
        Me.BtnSFCerrar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnSFCerrar.Location = New System.Drawing.Point(6, 72)
        Me.BtnSFCerrar.Name = "BtnSFCerrar"
        Me.BtnSFCerrar.Size = New System.Drawing.Size(90, 23)
        Me.BtnSFCerrar.TabIndex = 16
        Me.BtnSFCerrar.Text = "Cerrar"
        '
        'LblSFInfo
        '
        Me.LblSFInfo.Location = New System.Drawing.Point(102, 72)
        Me.LblSFInfo.Name = "LblSFInfo"
        Me.LblSFInfo.Size = New System.Drawing.Size(300, 23)
        Me.LblSFInfo.TabIndex = 17
        Me.LblSFInfo.Text = ""
        '
        'LblSFFechaEmision
        '
        Me.LblSFFechaEmision.Location = New System.Drawing.Point(408, 72)
        Me.LblSFFechaEmision.Name = "LblSFFechaEmision"
        Me.LblSFFechaEmision.Size = New System.Drawing.Size(95, 23)
        Me.LblSFFechaEmision.TabIndex = 18
        Me.LblSFFechaEmision.Text = "Desde"
        '
        'DtpSFInicio
        '
        Me.DtpSFInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpSFInicio.Location = New System.Drawing.Point(509, 72)
        Me.DtpSFInicio.Name = "DtpSFInicio"
        Me.DtpSFInicio.Size = New System.Drawing.Size(105, 23)
        Me.DtpSFInicio.TabIndex = 19
        Me.GrpSFTotales.Dock = System.Windows.Forms.DockStyle.Top
        '
        'SuperTabItemSinFacturar
        '
        Me.SuperTabItemSinFacturar.AttachedControl = Me.SuperTabControlPanelSinFacturar
        Me.SuperTabItemSinFacturar.Tag = "0"
        Me.SuperTabItemSinFacturar.Name = "SuperTabItemSinFacturar"
        Me.SuperTabItemSinFacturar.Text = "Contratos sin Facturar"
        Me.SuperTabItemSinFacturar.Visible = False
        '
        'SuperTabControlPanel1
        '
        Me.SuperTabControlPanel1.Controls.Add(Me.DgvListaMovimientosdeCaja)
        Me.SuperTabControlPanel1.Controls.Add(Me.GroupPanel19)
        Me.SuperTabControlPanel1.Controls.Add(Me.GroupPanel20)
        Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.Location = New System.Drawing.Point(0, 26)
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.Size = New System.Drawing.Size(1270, 523)
        Me.SuperTabControlPanel1.TabIndex = 11
        '
        'DgvListaMovimientosdeCaja
        '
        Me.DgvListaMovimientosdeCaja.AllowUserToAddRows = False
        Me.DgvListaMovimientosdeCaja.AllowUserToDeleteRows = False
        Me.DgvListaMovimientosdeCaja.BackgroundColor = System.Drawing.Color.White
        Me.DgvListaMovimientosdeCaja.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvListaMovimientosdeCaja.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvListaMovimientosdeCaja.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DgvListaMovimientosdeCaja.Location = New System.Drawing.Point(0, 0)
        Me.DgvListaMovimientosdeCaja.Name = "DgvListaMovimientosdeCaja"
        Me.DgvListaMovimientosdeCaja.RowHeadersWidth = 24
        Me.DgvListaMovimientosdeCaja.Size = New System.Drawing.Size(1270, 400)
        Me.DgvListaMovimientosdeCaja.TabIndex = 0
        '
        'GroupPanel20
        '
        Me.GroupPanel20.Controls.Add(Me.CheckPorFechaMovimientosCaja)
        Me.GroupPanel20.Controls.Add(Me.DtpMovimientosCierreFinal)
        Me.GroupPanel20.Controls.Add(Me.DtpMovimientosCierreInicio)
        Me.GroupPanel20.Controls.Add(Me.LabelX104)
        Me.GroupPanel20.Controls.Add(Me.CmbMovimientoEstado)
        Me.GroupPanel20.Controls.Add(Me.LabelX102)
        Me.GroupPanel20.Controls.Add(Me.CmbMovimientosCajeros)
        Me.GroupPanel20.Controls.Add(Me.LabelX106)
        Me.GroupPanel20.Controls.Add(Me.CmbCajas)
        Me.GroupPanel20.Controls.Add(Me.LabelX87)
        Me.GroupPanel20.Controls.Add(Me.CmbCodlocMovimientosCierre)
        Me.GroupPanel20.Controls.Add(Me.LabelX105)
        Me.GroupPanel20.Controls.Add(Me.CheckTodasMovimientos)
        Me.GroupPanel20.Controls.Add(Me.IntegerInput7)
        Me.GroupPanel20.Controls.Add(Me.TextBoxX1)
        Me.GroupPanel20.Controls.Add(Me.LabelX103)
        Me.GroupPanel20.Controls.Add(Me.CheckMesAnteriorMovimientos)
        Me.GroupPanel20.Controls.Add(Me.CheckHoyMovimientos)
        Me.GroupPanel20.Controls.Add(Me.CheckMesActualMovimientos)
        Me.GroupPanel20.Controls.Add(Me.ButtonX22)
        Me.GroupPanel20.Controls.Add(Me.btnExportarGrillaMov)
        Me.GroupPanel20.Controls.Add(Me.BtnFiltrarMovimientosdeCaja)
        Me.GroupPanel20.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel20.Name = "GroupPanel20"
        Me.GroupPanel20.Size = New System.Drawing.Size(1040, 103)
        Me.GroupPanel20.TabIndex = 1
        '
        'BtnFiltrarMovimientosdeCaja
        '
        Me.BtnFiltrarMovimientosdeCaja.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnFiltrarMovimientosdeCaja.Location = New System.Drawing.Point(6, 18)
        Me.BtnFiltrarMovimientosdeCaja.Name = "BtnFiltrarMovimientosdeCaja"
        Me.BtnFiltrarMovimientosdeCaja.Size = New System.Drawing.Size(90, 23)
        Me.BtnFiltrarMovimientosdeCaja.TabIndex = 0
        Me.BtnFiltrarMovimientosdeCaja.Text = "Filtrar"
        '
        'btnExportarGrillaMov
        '
        Me.btnExportarGrillaMov.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnExportarGrillaMov.Location = New System.Drawing.Point(102, 18)
        Me.btnExportarGrillaMov.Name = "btnExportarGrillaMov"
        Me.btnExportarGrillaMov.Size = New System.Drawing.Size(90, 23)
        Me.btnExportarGrillaMov.TabIndex = 1
        Me.btnExportarGrillaMov.Text = "Exportar"
        '
        'ButtonX22
        '
        Me.ButtonX22.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX22.Location = New System.Drawing.Point(198, 18)
        Me.ButtonX22.Name = "ButtonX22"
        Me.ButtonX22.Size = New System.Drawing.Size(90, 23)
        Me.ButtonX22.TabIndex = 2
        Me.ButtonX22.Text = "Cerrar"
        '
        'CheckMesActualMovimientos
        '
        Me.CheckMesActualMovimientos.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckMesActualMovimientos.Location = New System.Drawing.Point(294, 18)
        Me.CheckMesActualMovimientos.Name = "CheckMesActualMovimientos"
        Me.CheckMesActualMovimientos.Size = New System.Drawing.Size(105, 23)
        Me.CheckMesActualMovimientos.TabIndex = 3
        Me.CheckMesActualMovimientos.Text = "Mes Actual"
        '
        'CheckHoyMovimientos
        '
        Me.CheckHoyMovimientos.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckHoyMovimientos.Location = New System.Drawing.Point(405, 18)
        Me.CheckHoyMovimientos.Name = "CheckHoyMovimientos"
        Me.CheckHoyMovimientos.Size = New System.Drawing.Size(105, 23)
        Me.CheckHoyMovimientos.TabIndex = 4
        Me.CheckHoyMovimientos.Text = "Hoy"
        '
        'CheckMesAnteriorMovimientos
        '
        Me.CheckMesAnteriorMovimientos.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckMesAnteriorMovimientos.Location = New System.Drawing.Point(516, 18)
        Me.CheckMesAnteriorMovimientos.Name = "CheckMesAnteriorMovimientos"
        Me.CheckMesAnteriorMovimientos.Size = New System.Drawing.Size(105, 23)
        Me.CheckMesAnteriorMovimientos.TabIndex = 5
        Me.CheckMesAnteriorMovimientos.Text = "Mes Anterior"
        '
        'LabelX103
        '
        Me.LabelX103.Location = New System.Drawing.Point(627, 18)
        Me.LabelX103.Name = "LabelX103"
        Me.LabelX103.Size = New System.Drawing.Size(95, 23)
        Me.LabelX103.TabIndex = 6
        Me.LabelX103.Text = "Text Box X"
        '
        'TextBoxX1
        '
        Me.TextBoxX1.Location = New System.Drawing.Point(0, 0)
        Me.TextBoxX1.Name = "TextBoxX1"
        Me.TextBoxX1.Size = New System.Drawing.Size(10, 10)
        Me.TextBoxX1.TabIndex = 7
        Me.TextBoxX1.Visible = False
        '
        'IntegerInput7
        '
        Me.IntegerInput7.Location = New System.Drawing.Point(0, 0)
        Me.IntegerInput7.Name = "IntegerInput7"
        Me.IntegerInput7.Size = New System.Drawing.Size(10, 10)
        Me.IntegerInput7.TabIndex = 8
        Me.IntegerInput7.Visible = False
        Me.IntegerInput7.ShowUpDown = False
        '
        'CheckTodasMovimientos
        '
        Me.CheckTodasMovimientos.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckTodasMovimientos.Location = New System.Drawing.Point(728, 18)
        Me.CheckTodasMovimientos.Name = "CheckTodasMovimientos"
        Me.CheckTodasMovimientos.Size = New System.Drawing.Size(105, 23)
        Me.CheckTodasMovimientos.TabIndex = 9
        Me.CheckTodasMovimientos.Text = "Todas"
        '
        'LabelX105
        '
        Me.LabelX105.Location = New System.Drawing.Point(6, 45)
        Me.LabelX105.Name = "LabelX105"
        Me.LabelX105.Size = New System.Drawing.Size(95, 23)
        Me.LabelX105.TabIndex = 10
        Me.LabelX105.Text = "Local"
        '
        'CmbCodlocMovimientosCierre
        '
        Me.CmbCodlocMovimientosCierre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCodlocMovimientosCierre.FormattingEnabled = True
        Me.CmbCodlocMovimientosCierre.Location = New System.Drawing.Point(107, 45)
        Me.CmbCodlocMovimientosCierre.Name = "CmbCodlocMovimientosCierre"
        Me.CmbCodlocMovimientosCierre.Size = New System.Drawing.Size(150, 23)
        Me.CmbCodlocMovimientosCierre.TabIndex = 11
        '
        'LabelX87
        '
        Me.LabelX87.Location = New System.Drawing.Point(263, 45)
        Me.LabelX87.Name = "LabelX87"
        Me.LabelX87.Size = New System.Drawing.Size(95, 23)
        Me.LabelX87.TabIndex = 12
        Me.LabelX87.Text = "Caja"
        '
        'CmbCajas
        '
        Me.CmbCajas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCajas.FormattingEnabled = True
        Me.CmbCajas.Location = New System.Drawing.Point(364, 45)
        Me.CmbCajas.Name = "CmbCajas"
        Me.CmbCajas.Size = New System.Drawing.Size(150, 23)
        Me.CmbCajas.TabIndex = 13
        '
        'LabelX106
        '
        Me.LabelX106.Location = New System.Drawing.Point(520, 45)
        Me.LabelX106.Name = "LabelX106"
        Me.LabelX106.Size = New System.Drawing.Size(95, 23)
        Me.LabelX106.TabIndex = 14
        Me.LabelX106.Text = "Cajero"
        '
        'CmbMovimientosCajeros
        '
        Me.CmbMovimientosCajeros.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbMovimientosCajeros.FormattingEnabled = True
        Me.CmbMovimientosCajeros.Location = New System.Drawing.Point(621, 45)
        Me.CmbMovimientosCajeros.Name = "CmbMovimientosCajeros"
        Me.CmbMovimientosCajeros.Size = New System.Drawing.Size(150, 23)
        Me.CmbMovimientosCajeros.TabIndex = 15
        '
        'LabelX102
        '
        Me.LabelX102.Location = New System.Drawing.Point(777, 45)
        Me.LabelX102.Name = "LabelX102"
        Me.LabelX102.Size = New System.Drawing.Size(95, 23)
        Me.LabelX102.TabIndex = 16
        Me.LabelX102.Text = "Estado"
        '
        'CmbMovimientoEstado
        '
        Me.CmbMovimientoEstado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbMovimientoEstado.FormattingEnabled = True
        Me.CmbMovimientoEstado.Location = New System.Drawing.Point(878, 45)
        Me.CmbMovimientoEstado.Items.AddRange(New Object() {"TODOS", "ABIERTOS", "CERRADOS"})
        Me.CmbMovimientoEstado.Name = "CmbMovimientoEstado"
        Me.CmbMovimientoEstado.Size = New System.Drawing.Size(150, 23)
        Me.CmbMovimientoEstado.TabIndex = 17
        '
        'LabelX104
        '
        Me.LabelX104.Location = New System.Drawing.Point(6, 72)
        Me.LabelX104.Name = "LabelX104"
        Me.LabelX104.Size = New System.Drawing.Size(95, 23)
        Me.LabelX104.TabIndex = 18
        Me.LabelX104.Text = "Desde"
        '
        'DtpMovimientosCierreInicio
        '
        Me.DtpMovimientosCierreInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpMovimientosCierreInicio.Location = New System.Drawing.Point(107, 72)
        Me.DtpMovimientosCierreInicio.Name = "DtpMovimientosCierreInicio"
        Me.DtpMovimientosCierreInicio.Size = New System.Drawing.Size(105, 23)
        Me.DtpMovimientosCierreInicio.TabIndex = 19
        '
        'DtpMovimientosCierreFinal
        '
        Me.DtpMovimientosCierreFinal.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpMovimientosCierreFinal.Location = New System.Drawing.Point(218, 72)
        Me.DtpMovimientosCierreFinal.Name = "DtpMovimientosCierreFinal"
        Me.DtpMovimientosCierreFinal.Size = New System.Drawing.Size(105, 23)
        Me.DtpMovimientosCierreFinal.TabIndex = 20
        '
        'CheckPorFechaMovimientosCaja
        '
        Me.CheckPorFechaMovimientosCaja.Location = New System.Drawing.Point(329, 72)
        Me.CheckPorFechaMovimientosCaja.Name = "CheckPorFechaMovimientosCaja"
        Me.CheckPorFechaMovimientosCaja.Size = New System.Drawing.Size(105, 23)
        Me.CheckPorFechaMovimientosCaja.TabIndex = 21
        Me.CheckPorFechaMovimientosCaja.Text = "Por Rango"
        Me.GroupPanel20.Dock = System.Windows.Forms.DockStyle.Top
        '
        'GroupPanel19
        '
        Me.GroupPanel19.Controls.Add(Me.txtTotalEntradas)
        Me.GroupPanel19.Controls.Add(Me.txtTotalSalidas)
        Me.GroupPanel19.Controls.Add(Me.txtTotalAperturas)
        Me.GroupPanel19.Controls.Add(Me.txtTotalDifCajas)
        Me.GroupPanel19.Controls.Add(Me.txtTotalDia)
        Me.GroupPanel19.Controls.Add(Me.txtTotalEfectivoCajas)
        Me.GroupPanel19.Controls.Add(Me.LabelX101)
        Me.GroupPanel19.Controls.Add(Me.LabelX100)
        Me.GroupPanel19.Controls.Add(Me.LabelX99)
        Me.GroupPanel19.Controls.Add(Me.LabelX98)
        Me.GroupPanel19.Controls.Add(Me.LabelX97)
        Me.GroupPanel19.Controls.Add(Me.LabelX96)
        Me.GroupPanel19.Controls.Add(Me.LabelX88)
        Me.GroupPanel19.Controls.Add(Me.txtTotalEfectivoSistema)
        Me.GroupPanel19.Controls.Add(Me.LblInfoListadoCierre)
        Me.GroupPanel19.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel19.Name = "GroupPanel19"
        Me.GroupPanel19.Size = New System.Drawing.Size(1200, 66)
        Me.GroupPanel19.TabIndex = 2
        '
        'LblInfoListadoCierre
        '
        Me.LblInfoListadoCierre.Location = New System.Drawing.Point(6, 2)
        Me.LblInfoListadoCierre.Name = "LblInfoListadoCierre"
        Me.LblInfoListadoCierre.Size = New System.Drawing.Size(400, 16)
        Me.LblInfoListadoCierre.TabIndex = 0
        Me.LblInfoListadoCierre.Text = ""
        '
        'txtTotalEfectivoSistema
        '
        Me.txtTotalEfectivoSistema.ReadOnly = True
        Me.txtTotalEfectivoSistema.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotalEfectivoSistema.Location = New System.Drawing.Point(6, 38)
        Me.txtTotalEfectivoSistema.Name = "txtTotalEfectivoSistema"
        Me.txtTotalEfectivoSistema.Size = New System.Drawing.Size(106, 20)
        Me.txtTotalEfectivoSistema.TabIndex = 1
        '
        'LabelX88
        '
        Me.LabelX88.Location = New System.Drawing.Point(6, 20)
        Me.LabelX88.Name = "LabelX88"
        Me.LabelX88.Size = New System.Drawing.Size(106, 16)
        Me.LabelX88.TabIndex = 2
        Me.LabelX88.Text = "Efectivo Sistema"
        '
        'LabelX96
        '
        Me.LabelX96.Location = New System.Drawing.Point(118, 20)
        Me.LabelX96.Name = "LabelX96"
        Me.LabelX96.Size = New System.Drawing.Size(106, 16)
        Me.LabelX96.TabIndex = 3
        Me.LabelX96.Text = "Efectivo Cajas"
        '
        'LabelX97
        '
        Me.LabelX97.Location = New System.Drawing.Point(230, 20)
        Me.LabelX97.Name = "LabelX97"
        Me.LabelX97.Size = New System.Drawing.Size(106, 16)
        Me.LabelX97.TabIndex = 4
        Me.LabelX97.Text = "Total Día"
        '
        'LabelX98
        '
        Me.LabelX98.Location = New System.Drawing.Point(342, 20)
        Me.LabelX98.Name = "LabelX98"
        Me.LabelX98.Size = New System.Drawing.Size(106, 16)
        Me.LabelX98.TabIndex = 5
        Me.LabelX98.Text = "Diferencia"
        '
        'LabelX99
        '
        Me.LabelX99.Location = New System.Drawing.Point(454, 20)
        Me.LabelX99.Name = "LabelX99"
        Me.LabelX99.Size = New System.Drawing.Size(106, 16)
        Me.LabelX99.TabIndex = 6
        Me.LabelX99.Text = "Aperturas"
        '
        'LabelX100
        '
        Me.LabelX100.Location = New System.Drawing.Point(566, 20)
        Me.LabelX100.Name = "LabelX100"
        Me.LabelX100.Size = New System.Drawing.Size(106, 16)
        Me.LabelX100.TabIndex = 7
        Me.LabelX100.Text = "Salidas"
        '
        'LabelX101
        '
        Me.LabelX101.Location = New System.Drawing.Point(678, 20)
        Me.LabelX101.Name = "LabelX101"
        Me.LabelX101.Size = New System.Drawing.Size(106, 16)
        Me.LabelX101.TabIndex = 8
        Me.LabelX101.Text = "Entradas"
        '
        'txtTotalEfectivoCajas
        '
        Me.txtTotalEfectivoCajas.ReadOnly = True
        Me.txtTotalEfectivoCajas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotalEfectivoCajas.Location = New System.Drawing.Point(118, 38)
        Me.txtTotalEfectivoCajas.Name = "txtTotalEfectivoCajas"
        Me.txtTotalEfectivoCajas.Size = New System.Drawing.Size(106, 20)
        Me.txtTotalEfectivoCajas.TabIndex = 9
        '
        'txtTotalDia
        '
        Me.txtTotalDia.ReadOnly = True
        Me.txtTotalDia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotalDia.Location = New System.Drawing.Point(230, 38)
        Me.txtTotalDia.Name = "txtTotalDia"
        Me.txtTotalDia.Size = New System.Drawing.Size(106, 20)
        Me.txtTotalDia.TabIndex = 10
        '
        'txtTotalDifCajas
        '
        Me.txtTotalDifCajas.ReadOnly = True
        Me.txtTotalDifCajas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotalDifCajas.Location = New System.Drawing.Point(342, 38)
        Me.txtTotalDifCajas.Name = "txtTotalDifCajas"
        Me.txtTotalDifCajas.Size = New System.Drawing.Size(106, 20)
        Me.txtTotalDifCajas.TabIndex = 11
        '
        'txtTotalAperturas
        '
        Me.txtTotalAperturas.ReadOnly = True
        Me.txtTotalAperturas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotalAperturas.Location = New System.Drawing.Point(454, 38)
        Me.txtTotalAperturas.Name = "txtTotalAperturas"
        Me.txtTotalAperturas.Size = New System.Drawing.Size(106, 20)
        Me.txtTotalAperturas.TabIndex = 12
        '
        'txtTotalSalidas
        '
        Me.txtTotalSalidas.ReadOnly = True
        Me.txtTotalSalidas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotalSalidas.Location = New System.Drawing.Point(566, 38)
        Me.txtTotalSalidas.Name = "txtTotalSalidas"
        Me.txtTotalSalidas.Size = New System.Drawing.Size(106, 20)
        Me.txtTotalSalidas.TabIndex = 13
        '
        'txtTotalEntradas
        '
        Me.txtTotalEntradas.ReadOnly = True
        Me.txtTotalEntradas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotalEntradas.Location = New System.Drawing.Point(678, 38)
        Me.txtTotalEntradas.Name = "txtTotalEntradas"
        Me.txtTotalEntradas.Size = New System.Drawing.Size(106, 20)
        Me.txtTotalEntradas.TabIndex = 14
        Me.GroupPanel19.Dock = System.Windows.Forms.DockStyle.Bottom
        '
        'SuperTabItemListadoCierre
        '
        Me.SuperTabItemListadoCierre.AttachedControl = Me.SuperTabControlPanel1
        Me.SuperTabItemListadoCierre.Tag = "0"
        Me.SuperTabItemListadoCierre.Name = "SuperTabItemListadoCierre"
        Me.SuperTabItemListadoCierre.Text = "Listado de Cierres"
        Me.SuperTabItemListadoCierre.Visible = False
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Controls.Add(Me.dgvEstacionamiento)
        Me.SuperTabControlPanel2.Controls.Add(Me.GroupPanel21)
        Me.SuperTabControlPanel2.Controls.Add(Me.GroupPanel22)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 26)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(1270, 523)
        Me.SuperTabControlPanel2.TabIndex = 12
        '
        'dgvEstacionamiento
        '
        Me.dgvEstacionamiento.AllowUserToAddRows = False
        Me.dgvEstacionamiento.AllowUserToDeleteRows = False
        Me.dgvEstacionamiento.BackgroundColor = System.Drawing.Color.White
        Me.dgvEstacionamiento.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvEstacionamiento.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.dgvEstacionamientoCod, Me.dgvEstacionamientoCodBarra, Me.dgvEstacionamientoPatente, Me.dgvEstacionamientoEntrada, Me.dgvEstacionamientoUsuarioEnt, Me.dgvEstacionamientoSalida, Me.dgvEstacionamientoUsuarioSal, Me.dgvEstacionamientoLprIn, Me.dgvEstacionamientoLprOut, Me.dgvEstacionamientoSalidaOk, Me.dgvEstacionamientoTipo, Me.dgvEstacionamientoEstadia, Me.dgvEstacionamientoNumBoleta, Me.dgvEstacionamientoMonto})
        Me.dgvEstacionamiento.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvEstacionamiento.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvEstacionamiento.Location = New System.Drawing.Point(0, 0)
        Me.dgvEstacionamiento.Name = "dgvEstacionamiento"
        Me.dgvEstacionamiento.RowHeadersWidth = 24
        Me.dgvEstacionamiento.Size = New System.Drawing.Size(1270, 400)
        Me.dgvEstacionamiento.TabIndex = 0
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Data Grid View Text Box Column 1"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Data Grid View Text Box Column 2"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Visible = False
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Data Grid View Text Box Column 3"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Visible = False
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Data Grid View Text Box Column 4"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Visible = False
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Data Grid View Text Box Column 5"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Visible = False
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Data Grid View Text Box Column 6"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Visible = False
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "Data Grid View Text Box Column 7"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Visible = False
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "Data Grid View Text Box Column 8"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Visible = False
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "Data Grid View Text Box Column 9"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Visible = False
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "Data Grid View Text Box Column 10"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Visible = False
        '
        'dgvEstacionamientoCod
        '
        Me.dgvEstacionamientoCod.DataPropertyName = "cod"
        Me.dgvEstacionamientoCod.HeaderText = "Código"
        Me.dgvEstacionamientoCod.Name = "dgvEstacionamientoCod"
        Me.dgvEstacionamientoCod.ReadOnly = True
        '
        'dgvEstacionamientoCodBarra
        '
        Me.dgvEstacionamientoCodBarra.DataPropertyName = "codbarra"
        Me.dgvEstacionamientoCodBarra.HeaderText = "Código Barra"
        Me.dgvEstacionamientoCodBarra.Name = "dgvEstacionamientoCodBarra"
        Me.dgvEstacionamientoCodBarra.ReadOnly = True
        '
        'dgvEstacionamientoPatente
        '
        Me.dgvEstacionamientoPatente.DataPropertyName = "patente"
        Me.dgvEstacionamientoPatente.HeaderText = "Patente"
        Me.dgvEstacionamientoPatente.Name = "dgvEstacionamientoPatente"
        Me.dgvEstacionamientoPatente.ReadOnly = True
        '
        'dgvEstacionamientoEntrada
        '
        Me.dgvEstacionamientoEntrada.DataPropertyName = "entrada"
        Me.dgvEstacionamientoEntrada.HeaderText = "Entrada"
        Me.dgvEstacionamientoEntrada.Name = "dgvEstacionamientoEntrada"
        Me.dgvEstacionamientoEntrada.ReadOnly = True
        '
        'dgvEstacionamientoUsuarioEnt
        '
        Me.dgvEstacionamientoUsuarioEnt.DataPropertyName = "usuarioent"
        Me.dgvEstacionamientoUsuarioEnt.HeaderText = "Usuario Entrada"
        Me.dgvEstacionamientoUsuarioEnt.Name = "dgvEstacionamientoUsuarioEnt"
        Me.dgvEstacionamientoUsuarioEnt.ReadOnly = True
        '
        'dgvEstacionamientoSalida
        '
        Me.dgvEstacionamientoSalida.DataPropertyName = "salida"
        Me.dgvEstacionamientoSalida.HeaderText = "Salida"
        Me.dgvEstacionamientoSalida.Name = "dgvEstacionamientoSalida"
        Me.dgvEstacionamientoSalida.ReadOnly = True
        '
        'dgvEstacionamientoUsuarioSal
        '
        Me.dgvEstacionamientoUsuarioSal.DataPropertyName = "usuariosal"
        Me.dgvEstacionamientoUsuarioSal.HeaderText = "Usuario Salida"
        Me.dgvEstacionamientoUsuarioSal.Name = "dgvEstacionamientoUsuarioSal"
        Me.dgvEstacionamientoUsuarioSal.ReadOnly = True
        '
        'dgvEstacionamientoLprIn
        '
        Me.dgvEstacionamientoLprIn.DataPropertyName = "lprin"
        Me.dgvEstacionamientoLprIn.HeaderText = "LPR Entrada"
        Me.dgvEstacionamientoLprIn.Name = "dgvEstacionamientoLprIn"
        Me.dgvEstacionamientoLprIn.ReadOnly = True
        '
        'dgvEstacionamientoLprOut
        '
        Me.dgvEstacionamientoLprOut.DataPropertyName = "lprout"
        Me.dgvEstacionamientoLprOut.HeaderText = "LPR Salida"
        Me.dgvEstacionamientoLprOut.Name = "dgvEstacionamientoLprOut"
        Me.dgvEstacionamientoLprOut.ReadOnly = True
        '
        'dgvEstacionamientoSalidaOk
        '
        Me.dgvEstacionamientoSalidaOk.DataPropertyName = "salidaok"
        Me.dgvEstacionamientoSalidaOk.HeaderText = "Salida OK"
        Me.dgvEstacionamientoSalidaOk.Name = "dgvEstacionamientoSalidaOk"
        Me.dgvEstacionamientoSalidaOk.ReadOnly = True
        '
        'dgvEstacionamientoTipo
        '
        Me.dgvEstacionamientoTipo.DataPropertyName = "tipo"
        Me.dgvEstacionamientoTipo.HeaderText = "Tipo"
        Me.dgvEstacionamientoTipo.Name = "dgvEstacionamientoTipo"
        Me.dgvEstacionamientoTipo.ReadOnly = True
        '
        'dgvEstacionamientoEstadia
        '
        Me.dgvEstacionamientoEstadia.DataPropertyName = "estadia"
        Me.dgvEstacionamientoEstadia.HeaderText = "Estadia"
        Me.dgvEstacionamientoEstadia.Name = "dgvEstacionamientoEstadia"
        Me.dgvEstacionamientoEstadia.ReadOnly = True
        '
        'dgvEstacionamientoNumBoleta
        '
        Me.dgvEstacionamientoNumBoleta.DataPropertyName = "numboleta"
        Me.dgvEstacionamientoNumBoleta.HeaderText = "N° Boleta"
        Me.dgvEstacionamientoNumBoleta.Name = "dgvEstacionamientoNumBoleta"
        Me.dgvEstacionamientoNumBoleta.ReadOnly = True
        '
        'dgvEstacionamientoMonto
        '
        Me.dgvEstacionamientoMonto.DataPropertyName = "monto"
        Me.dgvEstacionamientoMonto.HeaderText = "Monto"
        Me.dgvEstacionamientoMonto.Name = "dgvEstacionamientoMonto"
        Me.dgvEstacionamientoMonto.ReadOnly = True
        '
        'GroupPanel22
        '
        Me.GroupPanel22.Controls.Add(Me.txtEstVales)
        Me.GroupPanel22.Controls.Add(Me.BtnCobrarEst)
        Me.GroupPanel22.Controls.Add(Me.BtnGenerarDeuda)
        Me.GroupPanel22.Controls.Add(Me.BtnEmitirBoleta)
        Me.GroupPanel22.Controls.Add(Me.BtnAbrirVale)
        Me.GroupPanel22.Controls.Add(Me.Panel2)
        Me.GroupPanel22.Controls.Add(Me.Panel3)
        Me.GroupPanel22.Controls.Add(Me.Panel1)
        Me.GroupPanel22.Controls.Add(Me.btnEstImprimirVale)
        Me.GroupPanel22.Controls.Add(Me.txtEstPatente)
        Me.GroupPanel22.Controls.Add(Me.btnEstCerrar)
        Me.GroupPanel22.Controls.Add(Me.btnEstExportar)
        Me.GroupPanel22.Controls.Add(Me.btnEstFiltrar)
        Me.GroupPanel22.Controls.Add(Me.GroupBox9)
        Me.GroupPanel22.Controls.Add(Me.LabelX121)
        Me.GroupPanel22.Controls.Add(Me.ComboBox7)
        Me.GroupPanel22.Controls.Add(Me.LabelX120)
        Me.GroupPanel22.Controls.Add(Me.GroupBox8)
        Me.GroupPanel22.Controls.Add(Me.GroupBox7)
        Me.GroupPanel22.Controls.Add(Me.GroupBox4)
        Me.GroupPanel22.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel22.Name = "GroupPanel22"
        Me.GroupPanel22.Size = New System.Drawing.Size(999, 198)
        Me.GroupPanel22.TabIndex = 1
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.chEstRango)
        Me.GroupBox4.Controls.Add(Me.dtpEstHasta)
        Me.GroupBox4.Controls.Add(Me.dtpEstDesde)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 18)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(345, 51)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Rango de Fechas"
        '
        'dtpEstDesde
        '
        Me.dtpEstDesde.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpEstDesde.Location = New System.Drawing.Point(6, 20)
        Me.dtpEstDesde.Name = "dtpEstDesde"
        Me.dtpEstDesde.Size = New System.Drawing.Size(105, 23)
        Me.dtpEstDesde.TabIndex = 0
        '
        'dtpEstHasta
        '
        Me.dtpEstHasta.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpEstHasta.Location = New System.Drawing.Point(117, 20)
        Me.dtpEstHasta.Name = "dtpEstHasta"
        Me.dtpEstHasta.Size = New System.Drawing.Size(105, 23)
        Me.dtpEstHasta.TabIndex = 1
        '
        'chEstRango
        '
        Me.chEstRango.Location = New System.Drawing.Point(228, 20)
        Me.chEstRango.Name = "chEstRango"
        Me.chEstRango.Size = New System.Drawing.Size(105, 23)
        Me.chEstRango.TabIndex = 2
        Me.chEstRango.Text = "Por Rango"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.rbEstValesDeuda)
        Me.GroupBox7.Controls.Add(Me.rbEstValesCerrados)
        Me.GroupBox7.Controls.Add(Me.rbEstValesTodos)
        Me.GroupBox7.Controls.Add(Me.rbEstValesPendientes)
        Me.GroupBox7.Location = New System.Drawing.Point(357, 18)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(345, 51)
        Me.GroupBox7.TabIndex = 1
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Vales"
        '
        'rbEstValesPendientes
        '
        Me.rbEstValesPendientes.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.rbEstValesPendientes.Location = New System.Drawing.Point(6, 20)
        Me.rbEstValesPendientes.Name = "rbEstValesPendientes"
        Me.rbEstValesPendientes.Size = New System.Drawing.Size(80, 23)
        Me.rbEstValesPendientes.TabIndex = 0
        Me.rbEstValesPendientes.Text = "Pendientes"
        '
        'rbEstValesTodos
        '
        Me.rbEstValesTodos.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.rbEstValesTodos.Location = New System.Drawing.Point(90, 20)
        Me.rbEstValesTodos.Name = "rbEstValesTodos"
        Me.rbEstValesTodos.Size = New System.Drawing.Size(80, 23)
        Me.rbEstValesTodos.TabIndex = 1
        Me.rbEstValesTodos.Text = "Todos"
        '
        'rbEstValesCerrados
        '
        Me.rbEstValesCerrados.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.rbEstValesCerrados.Location = New System.Drawing.Point(174, 20)
        Me.rbEstValesCerrados.Name = "rbEstValesCerrados"
        Me.rbEstValesCerrados.Size = New System.Drawing.Size(80, 23)
        Me.rbEstValesCerrados.TabIndex = 2
        Me.rbEstValesCerrados.Text = "Cerrados"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.CheckBoxX23)
        Me.GroupBox8.Controls.Add(Me.CheckBoxX22)
        Me.GroupBox8.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(10, 10)
        Me.GroupBox8.TabIndex = 2
        Me.GroupBox8.Visible = False
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Estado"
        '
        'CheckBoxX22
        '
        Me.CheckBoxX22.Location = New System.Drawing.Point(6, 6)
        Me.CheckBoxX22.Name = "CheckBoxX22"
        Me.CheckBoxX22.Size = New System.Drawing.Size(105, 23)
        Me.CheckBoxX22.TabIndex = 0
        Me.CheckBoxX22.Visible = False
        Me.CheckBoxX22.Text = "Box X"
        '
        'CheckBoxX23
        '
        Me.CheckBoxX23.Location = New System.Drawing.Point(6, 6)
        Me.CheckBoxX23.Name = "CheckBoxX23"
        Me.CheckBoxX23.Size = New System.Drawing.Size(105, 23)
        Me.CheckBoxX23.TabIndex = 1
        Me.CheckBoxX23.Visible = False
        Me.CheckBoxX23.Text = "Box X"
        '
        'LabelX120
        '
        Me.LabelX120.Location = New System.Drawing.Point(708, 18)
        Me.LabelX120.Name = "LabelX120"
        Me.LabelX120.Size = New System.Drawing.Size(95, 23)
        Me.LabelX120.TabIndex = 3
        Me.LabelX120.Text = "Combo Box"
        '
        'ComboBox7
        '
        Me.ComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Location = New System.Drawing.Point(0, 0)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(10, 10)
        Me.ComboBox7.TabIndex = 4
        Me.ComboBox7.Visible = False
        '
        'LabelX121
        '
        Me.LabelX121.Location = New System.Drawing.Point(0, 0)
        Me.LabelX121.Name = "LabelX121"
        Me.LabelX121.Size = New System.Drawing.Size(10, 10)
        Me.LabelX121.TabIndex = 5
        Me.LabelX121.Text = ""
        Me.LabelX121.Visible = False
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.rbEstAyer)
        Me.GroupBox9.Controls.Add(Me.rbHoy)
        Me.GroupBox9.Controls.Add(Me.rbMesAnterior)
        Me.GroupBox9.Controls.Add(Me.rbFecTodas)
        Me.GroupBox9.Controls.Add(Me.rbMesActual)
        Me.GroupBox9.Location = New System.Drawing.Point(6, 73)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(345, 78)
        Me.GroupBox9.TabIndex = 6
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Período"
        '
        'rbMesActual
        '
        Me.rbMesActual.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.rbMesActual.Location = New System.Drawing.Point(6, 20)
        Me.rbMesActual.Name = "rbMesActual"
        Me.rbMesActual.Size = New System.Drawing.Size(105, 23)
        Me.rbMesActual.TabIndex = 0
        Me.rbMesActual.Text = "Mes Actual"
        '
        'rbFecTodas
        '
        Me.rbFecTodas.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.rbFecTodas.Location = New System.Drawing.Point(117, 20)
        Me.rbFecTodas.Name = "rbFecTodas"
        Me.rbFecTodas.Size = New System.Drawing.Size(105, 23)
        Me.rbFecTodas.TabIndex = 1
        Me.rbFecTodas.Text = "Todas"
        '
        'rbMesAnterior
        '
        Me.rbMesAnterior.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.rbMesAnterior.Location = New System.Drawing.Point(228, 20)
        Me.rbMesAnterior.Name = "rbMesAnterior"
        Me.rbMesAnterior.Size = New System.Drawing.Size(105, 23)
        Me.rbMesAnterior.TabIndex = 2
        Me.rbMesAnterior.Text = "Mes Anterior"
        '
        'rbHoy
        '
        Me.rbHoy.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.rbHoy.Location = New System.Drawing.Point(6, 47)
        Me.rbHoy.Name = "rbHoy"
        Me.rbHoy.Size = New System.Drawing.Size(105, 23)
        Me.rbHoy.TabIndex = 3
        Me.rbHoy.Text = "Hoy"
        '
        'btnEstFiltrar
        '
        Me.btnEstFiltrar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnEstFiltrar.Location = New System.Drawing.Point(357, 73)
        Me.btnEstFiltrar.Name = "btnEstFiltrar"
        Me.btnEstFiltrar.Size = New System.Drawing.Size(90, 23)
        Me.btnEstFiltrar.TabIndex = 7
        Me.btnEstFiltrar.Text = "Filtrar"
        '
        'btnEstExportar
        '
        Me.btnEstExportar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnEstExportar.Location = New System.Drawing.Point(453, 73)
        Me.btnEstExportar.Name = "btnEstExportar"
        Me.btnEstExportar.Size = New System.Drawing.Size(90, 23)
        Me.btnEstExportar.TabIndex = 8
        Me.btnEstExportar.Text = "Exportar"
        '
        'btnEstCerrar
        '
        Me.btnEstCerrar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnEstCerrar.Location = New System.Drawing.Point(549, 73)
        Me.btnEstCerrar.Name = "btnEstCerrar"
        Me.btnEstCerrar.Size = New System.Drawing.Size(90, 23)
        Me.btnEstCerrar.TabIndex = 9
        Me.btnEstCerrar.Text = "Cerrar"
        '
        'txtEstPatente
        '
        Me.txtEstPatente.Location = New System.Drawing.Point(645, 73)
        Me.txtEstPatente.Name = "txtEstPatente"
        Me.txtEstPatente.Size = New System.Drawing.Size(110, 23)
        Me.txtEstPatente.TabIndex = 10
        '
        'rbEstAyer
        '
        Me.rbEstAyer.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.rbEstAyer.Location = New System.Drawing.Point(117, 47)
        Me.rbEstAyer.Name = "rbEstAyer"
        Me.rbEstAyer.Size = New System.Drawing.Size(105, 23)
        Me.rbEstAyer.TabIndex = 11
        Me.rbEstAyer.Text = "Ayer"
        '
        'btnEstImprimirVale
        '
        Me.btnEstImprimirVale.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnEstImprimirVale.Location = New System.Drawing.Point(872, 73)
        Me.btnEstImprimirVale.Name = "btnEstImprimirVale"
        Me.btnEstImprimirVale.Size = New System.Drawing.Size(115, 23)
        Me.btnEstImprimirVale.TabIndex = 12
        Me.btnEstImprimirVale.Text = "Imprimir Vale"
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(10, 10)
        Me.Panel1.TabIndex = 13
        Me.Panel1.Visible = False
        '
        'Panel3
        '
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(10, 10)
        Me.Panel3.TabIndex = 14
        Me.Panel3.Visible = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblEstNumRegistros)
        Me.Panel2.Location = New System.Drawing.Point(6, 155)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(318, 35)
        Me.Panel2.TabIndex = 15
        '
        'lblEstNumRegistros
        '
        Me.lblEstNumRegistros.Location = New System.Drawing.Point(6, 4)
        Me.lblEstNumRegistros.Name = "lblEstNumRegistros"
        Me.lblEstNumRegistros.Size = New System.Drawing.Size(300, 23)
        Me.lblEstNumRegistros.TabIndex = 0
        Me.lblEstNumRegistros.Text = ""
        '
        'BtnAbrirVale
        '
        Me.BtnAbrirVale.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnAbrirVale.Location = New System.Drawing.Point(330, 155)
        Me.BtnAbrirVale.Name = "BtnAbrirVale"
        Me.BtnAbrirVale.Size = New System.Drawing.Size(90, 23)
        Me.BtnAbrirVale.TabIndex = 16
        Me.BtnAbrirVale.Text = "Abrir Vale"
        '
        'BtnEmitirBoleta
        '
        Me.BtnEmitirBoleta.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnEmitirBoleta.Location = New System.Drawing.Point(426, 155)
        Me.BtnEmitirBoleta.Name = "BtnEmitirBoleta"
        Me.BtnEmitirBoleta.Size = New System.Drawing.Size(115, 23)
        Me.BtnEmitirBoleta.TabIndex = 17
        Me.BtnEmitirBoleta.Text = "Emitir Boleta"
        '
        'BtnGenerarDeuda
        '
        Me.BtnGenerarDeuda.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnGenerarDeuda.Location = New System.Drawing.Point(547, 155)
        Me.BtnGenerarDeuda.Name = "BtnGenerarDeuda"
        Me.BtnGenerarDeuda.Size = New System.Drawing.Size(115, 23)
        Me.BtnGenerarDeuda.TabIndex = 18
        Me.BtnGenerarDeuda.Text = "Generar Deuda"
        '
        'rbEstValesDeuda
        '
        Me.rbEstValesDeuda.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.rbEstValesDeuda.Location = New System.Drawing.Point(258, 20)
        Me.rbEstValesDeuda.Name = "rbEstValesDeuda"
        Me.rbEstValesDeuda.Size = New System.Drawing.Size(80, 23)
        Me.rbEstValesDeuda.TabIndex = 19
        Me.rbEstValesDeuda.Text = "Con Deuda"
        '
        'BtnCobrarEst
        '
        Me.BtnCobrarEst.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnCobrarEst.Location = New System.Drawing.Point(779, 155)
        Me.BtnCobrarEst.Name = "BtnCobrarEst"
        Me.BtnCobrarEst.Size = New System.Drawing.Size(90, 23)
        Me.BtnCobrarEst.TabIndex = 20
        Me.BtnCobrarEst.Text = "Cobrar"
        '
        'txtEstVales
        '
        Me.txtEstVales.Location = New System.Drawing.Point(875, 155)
        Me.txtEstVales.Name = "txtEstVales"
        Me.txtEstVales.Size = New System.Drawing.Size(110, 23)
        Me.txtEstVales.TabIndex = 21
        Me.GroupPanel22.Dock = System.Windows.Forms.DockStyle.Top
        '
        'GroupPanel21
        '
        Me.GroupPanel21.Controls.Add(Me.txtEstTotal)
        Me.GroupPanel21.Controls.Add(Me.LabelX110)
        Me.GroupPanel21.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel21.Name = "GroupPanel21"
        Me.GroupPanel21.Size = New System.Drawing.Size(1200, 66)
        Me.GroupPanel21.TabIndex = 2
        '
        'LabelX110
        '
        Me.LabelX110.Location = New System.Drawing.Point(6, 20)
        Me.LabelX110.Name = "LabelX110"
        Me.LabelX110.Size = New System.Drawing.Size(106, 16)
        Me.LabelX110.TabIndex = 0
        Me.LabelX110.Text = "Total"
        '
        'txtEstTotal
        '
        Me.txtEstTotal.ReadOnly = True
        Me.txtEstTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEstTotal.Location = New System.Drawing.Point(6, 38)
        Me.txtEstTotal.Name = "txtEstTotal"
        Me.txtEstTotal.Size = New System.Drawing.Size(106, 20)
        Me.txtEstTotal.TabIndex = 1
        Me.GroupPanel21.Dock = System.Windows.Forms.DockStyle.Bottom
        '
        'stiEstacionamiento
        '
        Me.stiEstacionamiento.AttachedControl = Me.SuperTabControlPanel2
        Me.stiEstacionamiento.Name = "stiEstacionamiento"
        Me.stiEstacionamiento.Text = "Estacionamiento"
        Me.stiEstacionamiento.Visible = False
        '
        'SuperTabControlPanel3
        '
        Me.SuperTabControlPanel3.Controls.Add(Me.dgvDocumRecib)
        Me.SuperTabControlPanel3.Controls.Add(Me.GroupPanel23)
        Me.SuperTabControlPanel3.Controls.Add(Me.GroupPanel24)
        Me.SuperTabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel3.Location = New System.Drawing.Point(0, 26)
        Me.SuperTabControlPanel3.Name = "SuperTabControlPanel3"
        Me.SuperTabControlPanel3.Size = New System.Drawing.Size(1270, 523)
        Me.SuperTabControlPanel3.TabIndex = 13
        '
        'dgvDocumRecib
        '
        Me.dgvDocumRecib.AllowUserToAddRows = False
        Me.dgvDocumRecib.AllowUserToDeleteRows = False
        Me.dgvDocumRecib.BackgroundColor = System.Drawing.Color.White
        Me.dgvDocumRecib.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDocumRecib.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn16, Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn18, Me.DataGridViewTextBoxColumn19, Me.DataGridViewTextBoxColumn20, Me.DataGridViewTextBoxColumn21, Me.DataGridViewTextBoxColumn22, Me.DataGridViewTextBoxColumn23, Me.DataGridViewTextBoxColumn24, Me.DataGridViewTextBoxColumn25, Me.DataGridViewTextBoxColumn26, Me.DataGridViewTextBoxColumn27, Me.DataGridViewTextBoxColumn28, Me.dgvDocumRecibTipoDte, Me.dgvDocumRecibCodsii, Me.dgvDocumRecibFolio, Me.dgvDocumRecibFechaEmision, Me.dgvDocumRecibFechaVencimiento, Me.dgvDocumRecibFechaRecepSii, Me.dgvDocumRecibRut, Me.dgvDocumRecibNombre, Me.dgvDocumRecibNumeroItem, Me.dgvDocumRecibSubTotal, Me.dgvDocumRecibDescuento, Me.dgvDocumRecibRecargo, Me.dgvDocumRecibExento, Me.dgvDocumRecibNeto, Me.dgvDocumRecibIva, Me.dgvDocumRecibAdicional, Me.dgvDocumRecibTotal, Me.dgvDocumRecibHash, Me.dgvDocumRecibEstadoSii, Me.dgvDocumRecibMotivoSii})
        Me.dgvDocumRecib.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvDocumRecib.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvDocumRecib.Location = New System.Drawing.Point(0, 0)
        Me.dgvDocumRecib.Name = "dgvDocumRecib"
        Me.dgvDocumRecib.RowHeadersWidth = 24
        Me.dgvDocumRecib.Size = New System.Drawing.Size(1270, 400)
        Me.dgvDocumRecib.TabIndex = 0
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "Data Grid View Text Box Column 11"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Visible = False
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.HeaderText = "Data Grid View Text Box Column 12"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Visible = False
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.HeaderText = "Data Grid View Text Box Column 13"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Visible = False
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.HeaderText = "Data Grid View Text Box Column 14"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.Visible = False
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.HeaderText = "Data Grid View Text Box Column 15"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        Me.DataGridViewTextBoxColumn15.Visible = False
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.HeaderText = "Data Grid View Text Box Column 16"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        Me.DataGridViewTextBoxColumn16.Visible = False
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.HeaderText = "Data Grid View Text Box Column 17"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = True
        Me.DataGridViewTextBoxColumn17.Visible = False
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.HeaderText = "Data Grid View Text Box Column 18"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.ReadOnly = True
        Me.DataGridViewTextBoxColumn18.Visible = False
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.HeaderText = "Data Grid View Text Box Column 19"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.ReadOnly = True
        Me.DataGridViewTextBoxColumn19.Visible = False
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.HeaderText = "Data Grid View Text Box Column 20"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.ReadOnly = True
        Me.DataGridViewTextBoxColumn20.Visible = False
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.HeaderText = "Data Grid View Text Box Column 21"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.ReadOnly = True
        Me.DataGridViewTextBoxColumn21.Visible = False
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.HeaderText = "Data Grid View Text Box Column 22"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.ReadOnly = True
        Me.DataGridViewTextBoxColumn22.Visible = False
        '
        'DataGridViewTextBoxColumn23
        '
        Me.DataGridViewTextBoxColumn23.HeaderText = "Data Grid View Text Box Column 23"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.ReadOnly = True
        Me.DataGridViewTextBoxColumn23.Visible = False
        '
        'DataGridViewTextBoxColumn24
        '
        Me.DataGridViewTextBoxColumn24.HeaderText = "Data Grid View Text Box Column 24"
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.ReadOnly = True
        Me.DataGridViewTextBoxColumn24.Visible = False
        '
        'DataGridViewTextBoxColumn25
        '
        Me.DataGridViewTextBoxColumn25.HeaderText = "Data Grid View Text Box Column 25"
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        Me.DataGridViewTextBoxColumn25.ReadOnly = True
        Me.DataGridViewTextBoxColumn25.Visible = False
        '
        'DataGridViewTextBoxColumn26
        '
        Me.DataGridViewTextBoxColumn26.HeaderText = "Data Grid View Text Box Column 26"
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        Me.DataGridViewTextBoxColumn26.ReadOnly = True
        Me.DataGridViewTextBoxColumn26.Visible = False
        '
        'DataGridViewTextBoxColumn27
        '
        Me.DataGridViewTextBoxColumn27.HeaderText = "Data Grid View Text Box Column 27"
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        Me.DataGridViewTextBoxColumn27.ReadOnly = True
        Me.DataGridViewTextBoxColumn27.Visible = False
        '
        'DataGridViewTextBoxColumn28
        '
        Me.DataGridViewTextBoxColumn28.HeaderText = "Data Grid View Text Box Column 28"
        Me.DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28"
        Me.DataGridViewTextBoxColumn28.ReadOnly = True
        Me.DataGridViewTextBoxColumn28.Visible = False
        '
        'dgvDocumRecibTipoDte
        '
        Me.dgvDocumRecibTipoDte.DataPropertyName = "alias_doc"
        Me.dgvDocumRecibTipoDte.HeaderText = "Tipo DTE"
        Me.dgvDocumRecibTipoDte.Name = "dgvDocumRecibTipoDte"
        Me.dgvDocumRecibTipoDte.ReadOnly = True
        '
        'dgvDocumRecibCodsii
        '
        Me.dgvDocumRecibCodsii.DataPropertyName = "tipo_sii"
        Me.dgvDocumRecibCodsii.HeaderText = "Cód. SII"
        Me.dgvDocumRecibCodsii.Name = "dgvDocumRecibCodsii"
        Me.dgvDocumRecibCodsii.ReadOnly = True
        '
        'dgvDocumRecibFolio
        '
        Me.dgvDocumRecibFolio.DataPropertyName = "numdoc"
        Me.dgvDocumRecibFolio.HeaderText = "Folio"
        Me.dgvDocumRecibFolio.Name = "dgvDocumRecibFolio"
        Me.dgvDocumRecibFolio.ReadOnly = True
        '
        'dgvDocumRecibFechaEmision
        '
        Me.dgvDocumRecibFechaEmision.DataPropertyName = "fecha_emision"
        Me.dgvDocumRecibFechaEmision.HeaderText = "Fecha Emisión"
        Me.dgvDocumRecibFechaEmision.Name = "dgvDocumRecibFechaEmision"
        Me.dgvDocumRecibFechaEmision.ReadOnly = True
        '
        'dgvDocumRecibFechaVencimiento
        '
        Me.dgvDocumRecibFechaVencimiento.DataPropertyName = "fecha_vencimiento"
        Me.dgvDocumRecibFechaVencimiento.HeaderText = "Vencimiento"
        Me.dgvDocumRecibFechaVencimiento.Name = "dgvDocumRecibFechaVencimiento"
        Me.dgvDocumRecibFechaVencimiento.ReadOnly = True
        '
        'dgvDocumRecibFechaRecepSii
        '
        Me.dgvDocumRecibFechaRecepSii.DataPropertyName = "fecha_recepcion_sii"
        Me.dgvDocumRecibFechaRecepSii.HeaderText = "Recepción SII"
        Me.dgvDocumRecibFechaRecepSii.Name = "dgvDocumRecibFechaRecepSii"
        Me.dgvDocumRecibFechaRecepSii.ReadOnly = True
        '
        'dgvDocumRecibRut
        '
        Me.dgvDocumRecibRut.DataPropertyName = "rut_dv"
        Me.dgvDocumRecibRut.HeaderText = "RUT"
        Me.dgvDocumRecibRut.Name = "dgvDocumRecibRut"
        Me.dgvDocumRecibRut.ReadOnly = True
        '
        'dgvDocumRecibNombre
        '
        Me.dgvDocumRecibNombre.DataPropertyName = "razon_social"
        Me.dgvDocumRecibNombre.HeaderText = "Nombre"
        Me.dgvDocumRecibNombre.Name = "dgvDocumRecibNombre"
        Me.dgvDocumRecibNombre.ReadOnly = True
        '
        'dgvDocumRecibNumeroItem
        '
        Me.dgvDocumRecibNumeroItem.DataPropertyName = "cant_item"
        Me.dgvDocumRecibNumeroItem.HeaderText = "Ítems"
        Me.dgvDocumRecibNumeroItem.Name = "dgvDocumRecibNumeroItem"
        Me.dgvDocumRecibNumeroItem.ReadOnly = True
        '
        'dgvDocumRecibSubTotal
        '
        Me.dgvDocumRecibSubTotal.DataPropertyName = "subtotal"
        Me.dgvDocumRecibSubTotal.HeaderText = "Subtotal"
        Me.dgvDocumRecibSubTotal.Name = "dgvDocumRecibSubTotal"
        Me.dgvDocumRecibSubTotal.ReadOnly = True
        '
        'dgvDocumRecibDescuento
        '
        Me.dgvDocumRecibDescuento.DataPropertyName = "descuento"
        Me.dgvDocumRecibDescuento.HeaderText = "Descuento"
        Me.dgvDocumRecibDescuento.Name = "dgvDocumRecibDescuento"
        Me.dgvDocumRecibDescuento.ReadOnly = True
        '
        'dgvDocumRecibRecargo
        '
        Me.dgvDocumRecibRecargo.DataPropertyName = "recargo"
        Me.dgvDocumRecibRecargo.HeaderText = "Recargo"
        Me.dgvDocumRecibRecargo.Name = "dgvDocumRecibRecargo"
        Me.dgvDocumRecibRecargo.ReadOnly = True
        '
        'dgvDocumRecibExento
        '
        Me.dgvDocumRecibExento.DataPropertyName = "exento"
        Me.dgvDocumRecibExento.HeaderText = "Exento"
        Me.dgvDocumRecibExento.Name = "dgvDocumRecibExento"
        Me.dgvDocumRecibExento.ReadOnly = True
        '
        'dgvDocumRecibNeto
        '
        Me.dgvDocumRecibNeto.DataPropertyName = "neto"
        Me.dgvDocumRecibNeto.HeaderText = "Neto"
        Me.dgvDocumRecibNeto.Name = "dgvDocumRecibNeto"
        Me.dgvDocumRecibNeto.ReadOnly = True
        '
        'dgvDocumRecibIva
        '
        Me.dgvDocumRecibIva.DataPropertyName = "iva"
        Me.dgvDocumRecibIva.HeaderText = "IVA"
        Me.dgvDocumRecibIva.Name = "dgvDocumRecibIva"
        Me.dgvDocumRecibIva.ReadOnly = True
        '
        'dgvDocumRecibAdicional
        '
        Me.dgvDocumRecibAdicional.DataPropertyName = "impto_adic"
        Me.dgvDocumRecibAdicional.HeaderText = "Adicional"
        Me.dgvDocumRecibAdicional.Name = "dgvDocumRecibAdicional"
        Me.dgvDocumRecibAdicional.ReadOnly = True
        '
        'dgvDocumRecibTotal
        '
        Me.dgvDocumRecibTotal.DataPropertyName = "total"
        Me.dgvDocumRecibTotal.HeaderText = "Total"
        Me.dgvDocumRecibTotal.Name = "dgvDocumRecibTotal"
        Me.dgvDocumRecibTotal.ReadOnly = True
        '
        'dgvDocumRecibHash
        '
        Me.dgvDocumRecibHash.DataPropertyName = "dte_hash"
        Me.dgvDocumRecibHash.HeaderText = "Hash"
        Me.dgvDocumRecibHash.Name = "dgvDocumRecibHash"
        Me.dgvDocumRecibHash.ReadOnly = True
        '
        'dgvDocumRecibEstadoSii
        '
        Me.dgvDocumRecibEstadoSii.DataPropertyName = "estado_sii"
        Me.dgvDocumRecibEstadoSii.HeaderText = "Estado SII"
        Me.dgvDocumRecibEstadoSii.Name = "dgvDocumRecibEstadoSii"
        Me.dgvDocumRecibEstadoSii.ReadOnly = True
        '
        'dgvDocumRecibMotivoSii
        '
        Me.dgvDocumRecibMotivoSii.DataPropertyName = "motivo_sii"
        Me.dgvDocumRecibMotivoSii.HeaderText = "Motivo SII"
        Me.dgvDocumRecibMotivoSii.Name = "dgvDocumRecibMotivoSii"
        Me.dgvDocumRecibMotivoSii.ReadOnly = True
        '
        'GroupPanel24
        '
        Me.GroupPanel24.Controls.Add(Me.BtnAceptar)
        Me.GroupPanel24.Controls.Add(Me.Rechazar)
        Me.GroupPanel24.Controls.Add(Me.cmbEstadoAcuse)
        Me.GroupPanel24.Controls.Add(Me.LblAcuse)
        Me.GroupPanel24.Controls.Add(Me.txtDocumRecibNumDoc)
        Me.GroupPanel24.Controls.Add(Me.LabelX123)
        Me.GroupPanel24.Controls.Add(Me.txtDocumRecibDv)
        Me.GroupPanel24.Controls.Add(Me.LabelX119)
        Me.GroupPanel24.Controls.Add(Me.chxDocumRecibPerioAnter)
        Me.GroupPanel24.Controls.Add(Me.chxDocumRecibPerioActua)
        Me.GroupPanel24.Controls.Add(Me.chxDocumRecibMesAnter)
        Me.GroupPanel24.Controls.Add(Me.chxDocumRecibHoy)
        Me.GroupPanel24.Controls.Add(Me.chxDocumRecibMesActua)
        Me.GroupPanel24.Controls.Add(Me.btnDocumRecibCerrar)
        Me.GroupPanel24.Controls.Add(Me.txtDocumRecibRut)
        Me.GroupPanel24.Controls.Add(Me.dtpDocumRecibFechaDesde)
        Me.GroupPanel24.Controls.Add(Me.dtpDocumRecibFechaHasta)
        Me.GroupPanel24.Controls.Add(Me.chxDocumRecibPorRango)
        Me.GroupPanel24.Controls.Add(Me.btnDocumRecibExportar)
        Me.GroupPanel24.Controls.Add(Me.btnDocumRecibFiltrar)
        Me.GroupPanel24.Controls.Add(Me.cmbDocumRecibCodsii)
        Me.GroupPanel24.Controls.Add(Me.LabelX128)
        Me.GroupPanel24.Controls.Add(Me.LabelX126)
        Me.GroupPanel24.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel24.Name = "GroupPanel24"
        Me.GroupPanel24.Size = New System.Drawing.Size(981, 103)
        Me.GroupPanel24.TabIndex = 1
        '
        'LabelX126
        '
        Me.LabelX126.Location = New System.Drawing.Point(6, 18)
        Me.LabelX126.Name = "LabelX126"
        Me.LabelX126.Size = New System.Drawing.Size(95, 23)
        Me.LabelX126.TabIndex = 0
        Me.LabelX126.Text = "Tipo Documento"
        '
        'LabelX128
        '
        Me.LabelX128.Location = New System.Drawing.Point(0, 0)
        Me.LabelX128.Name = "LabelX128"
        Me.LabelX128.Size = New System.Drawing.Size(10, 10)
        Me.LabelX128.TabIndex = 1
        Me.LabelX128.Text = ""
        Me.LabelX128.Visible = False
        '
        'cmbDocumRecibCodsii
        '
        Me.cmbDocumRecibCodsii.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDocumRecibCodsii.FormattingEnabled = True
        Me.cmbDocumRecibCodsii.Location = New System.Drawing.Point(107, 18)
        Me.cmbDocumRecibCodsii.Name = "cmbDocumRecibCodsii"
        Me.cmbDocumRecibCodsii.Size = New System.Drawing.Size(150, 23)
        Me.cmbDocumRecibCodsii.TabIndex = 2
        '
        'btnDocumRecibFiltrar
        '
        Me.btnDocumRecibFiltrar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnDocumRecibFiltrar.Location = New System.Drawing.Point(263, 18)
        Me.btnDocumRecibFiltrar.Name = "btnDocumRecibFiltrar"
        Me.btnDocumRecibFiltrar.Size = New System.Drawing.Size(90, 23)
        Me.btnDocumRecibFiltrar.TabIndex = 3
        Me.btnDocumRecibFiltrar.Text = "Filtrar"
        '
        'btnDocumRecibExportar
        '
        Me.btnDocumRecibExportar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnDocumRecibExportar.Location = New System.Drawing.Point(359, 18)
        Me.btnDocumRecibExportar.Name = "btnDocumRecibExportar"
        Me.btnDocumRecibExportar.Size = New System.Drawing.Size(90, 23)
        Me.btnDocumRecibExportar.TabIndex = 4
        Me.btnDocumRecibExportar.Text = "Exportar"
        '
        'chxDocumRecibPorRango
        '
        Me.chxDocumRecibPorRango.Location = New System.Drawing.Point(455, 18)
        Me.chxDocumRecibPorRango.Name = "chxDocumRecibPorRango"
        Me.chxDocumRecibPorRango.Size = New System.Drawing.Size(105, 23)
        Me.chxDocumRecibPorRango.TabIndex = 5
        Me.chxDocumRecibPorRango.Text = "Por Rango"
        '
        'dtpDocumRecibFechaHasta
        '
        Me.dtpDocumRecibFechaHasta.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDocumRecibFechaHasta.Location = New System.Drawing.Point(566, 18)
        Me.dtpDocumRecibFechaHasta.Name = "dtpDocumRecibFechaHasta"
        Me.dtpDocumRecibFechaHasta.Size = New System.Drawing.Size(105, 23)
        Me.dtpDocumRecibFechaHasta.TabIndex = 6
        '
        'dtpDocumRecibFechaDesde
        '
        Me.dtpDocumRecibFechaDesde.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDocumRecibFechaDesde.Location = New System.Drawing.Point(677, 18)
        Me.dtpDocumRecibFechaDesde.Name = "dtpDocumRecibFechaDesde"
        Me.dtpDocumRecibFechaDesde.Size = New System.Drawing.Size(105, 23)
        Me.dtpDocumRecibFechaDesde.TabIndex = 7
        '
        'txtDocumRecibRut
        '
        Me.txtDocumRecibRut.Location = New System.Drawing.Point(788, 18)
        Me.txtDocumRecibRut.Name = "txtDocumRecibRut"
        Me.txtDocumRecibRut.Size = New System.Drawing.Size(85, 23)
        Me.txtDocumRecibRut.TabIndex = 8
        Me.txtDocumRecibRut.ShowUpDown = False
        '
        'btnDocumRecibCerrar
        '
        Me.btnDocumRecibCerrar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnDocumRecibCerrar.Location = New System.Drawing.Point(879, 18)
        Me.btnDocumRecibCerrar.Name = "btnDocumRecibCerrar"
        Me.btnDocumRecibCerrar.Size = New System.Drawing.Size(90, 23)
        Me.btnDocumRecibCerrar.TabIndex = 9
        Me.btnDocumRecibCerrar.Text = "Cerrar"
        '
        'chxDocumRecibMesActua
        '
        Me.chxDocumRecibMesActua.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chxDocumRecibMesActua.Location = New System.Drawing.Point(6, 45)
        Me.chxDocumRecibMesActua.Name = "chxDocumRecibMesActua"
        Me.chxDocumRecibMesActua.Checked = True
        Me.chxDocumRecibMesActua.Size = New System.Drawing.Size(105, 23)
        Me.chxDocumRecibMesActua.TabIndex = 10
        Me.chxDocumRecibMesActua.Text = "Mes Actual"
        '
        'chxDocumRecibHoy
        '
        Me.chxDocumRecibHoy.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chxDocumRecibHoy.Location = New System.Drawing.Point(117, 45)
        Me.chxDocumRecibHoy.Name = "chxDocumRecibHoy"
        Me.chxDocumRecibHoy.Size = New System.Drawing.Size(105, 23)
        Me.chxDocumRecibHoy.TabIndex = 11
        Me.chxDocumRecibHoy.Text = "Hoy"
        '
        'chxDocumRecibMesAnter
        '
        Me.chxDocumRecibMesAnter.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chxDocumRecibMesAnter.Location = New System.Drawing.Point(228, 45)
        Me.chxDocumRecibMesAnter.Name = "chxDocumRecibMesAnter"
        Me.chxDocumRecibMesAnter.Size = New System.Drawing.Size(105, 23)
        Me.chxDocumRecibMesAnter.TabIndex = 12
        Me.chxDocumRecibMesAnter.Text = "Mes Anterior"
        '
        'chxDocumRecibPerioActua
        '
        Me.chxDocumRecibPerioActua.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chxDocumRecibPerioActua.Location = New System.Drawing.Point(339, 45)
        Me.chxDocumRecibPerioActua.Name = "chxDocumRecibPerioActua"
        Me.chxDocumRecibPerioActua.Size = New System.Drawing.Size(105, 23)
        Me.chxDocumRecibPerioActua.TabIndex = 13
        Me.chxDocumRecibPerioActua.Text = "Año Actual"
        '
        'chxDocumRecibPerioAnter
        '
        Me.chxDocumRecibPerioAnter.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chxDocumRecibPerioAnter.Location = New System.Drawing.Point(450, 45)
        Me.chxDocumRecibPerioAnter.Name = "chxDocumRecibPerioAnter"
        Me.chxDocumRecibPerioAnter.Size = New System.Drawing.Size(105, 23)
        Me.chxDocumRecibPerioAnter.TabIndex = 14
        Me.chxDocumRecibPerioAnter.Text = "Año Anterior"
        '
        'LabelX119
        '
        Me.LabelX119.Location = New System.Drawing.Point(561, 45)
        Me.LabelX119.Name = "LabelX119"
        Me.LabelX119.Size = New System.Drawing.Size(95, 23)
        Me.LabelX119.TabIndex = 15
        Me.LabelX119.Text = "DV"
        '
        'txtDocumRecibDv
        '
        Me.txtDocumRecibDv.ButtonCustom.Visible = True
        Me.txtDocumRecibDv.Location = New System.Drawing.Point(662, 45)
        Me.txtDocumRecibDv.Name = "txtDocumRecibDv"
        Me.txtDocumRecibDv.Size = New System.Drawing.Size(40, 23)
        Me.txtDocumRecibDv.TabIndex = 16
        '
        'LabelX123
        '
        Me.LabelX123.Location = New System.Drawing.Point(708, 45)
        Me.LabelX123.Name = "LabelX123"
        Me.LabelX123.Size = New System.Drawing.Size(95, 23)
        Me.LabelX123.TabIndex = 17
        Me.LabelX123.Text = "N° Documento"
        '
        'txtDocumRecibNumDoc
        '
        Me.txtDocumRecibNumDoc.Location = New System.Drawing.Point(809, 45)
        Me.txtDocumRecibNumDoc.Name = "txtDocumRecibNumDoc"
        Me.txtDocumRecibNumDoc.Size = New System.Drawing.Size(110, 23)
        Me.txtDocumRecibNumDoc.TabIndex = 18
        '
        'LblAcuse
        '
        Me.LblAcuse.Location = New System.Drawing.Point(6, 72)
        Me.LblAcuse.Name = "LblAcuse"
        Me.LblAcuse.Size = New System.Drawing.Size(95, 23)
        Me.LblAcuse.TabIndex = 19
        Me.LblAcuse.Text = "Estado"
        '
        'cmbEstadoAcuse
        '
        Me.cmbEstadoAcuse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEstadoAcuse.FormattingEnabled = True
        Me.cmbEstadoAcuse.Location = New System.Drawing.Point(107, 72)
        Me.cmbEstadoAcuse.Name = "cmbEstadoAcuse"
        Me.cmbEstadoAcuse.Size = New System.Drawing.Size(150, 23)
        Me.cmbEstadoAcuse.TabIndex = 20
        '
        'Rechazar
        '
        Me.Rechazar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.Rechazar.Location = New System.Drawing.Point(263, 72)
        Me.Rechazar.Name = "Rechazar"
        Me.Rechazar.Size = New System.Drawing.Size(90, 23)
        Me.Rechazar.TabIndex = 21
        Me.Rechazar.Text = "Rechazar"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnAceptar.Location = New System.Drawing.Point(359, 72)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(90, 23)
        Me.BtnAceptar.TabIndex = 22
        Me.BtnAceptar.Text = "Aceptar"
        Me.GroupPanel24.Dock = System.Windows.Forms.DockStyle.Top
        '
        'GroupPanel23
        '
        Me.GroupPanel23.Controls.Add(Me.txtDocumRecibTotalMontoIva)
        Me.GroupPanel23.Controls.Add(Me.txtDocumRecibTotalExento)
        Me.GroupPanel23.Controls.Add(Me.txtDocumRecibTotalNeto)
        Me.GroupPanel23.Controls.Add(Me.txtDocumRecibTotalSubTotal)
        Me.GroupPanel23.Controls.Add(Me.txtDocumRecibTotalTotal)
        Me.GroupPanel23.Controls.Add(Me.txtDocumRecibTotalDescuentos)
        Me.GroupPanel23.Controls.Add(Me.txtDocumRecibAdicional)
        Me.GroupPanel23.Controls.Add(Me.LabelX118)
        Me.GroupPanel23.Controls.Add(Me.LabelX117)
        Me.GroupPanel23.Controls.Add(Me.LabelX116)
        Me.GroupPanel23.Controls.Add(Me.LabelX115)
        Me.GroupPanel23.Controls.Add(Me.LabelX114)
        Me.GroupPanel23.Controls.Add(Me.LabelX113)
        Me.GroupPanel23.Controls.Add(Me.lblDocumRecibInfo)
        Me.GroupPanel23.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel23.Name = "GroupPanel23"
        Me.GroupPanel23.Size = New System.Drawing.Size(1200, 66)
        Me.GroupPanel23.TabIndex = 2
        '
        'lblDocumRecibInfo
        '
        Me.lblDocumRecibInfo.Location = New System.Drawing.Point(6, 2)
        Me.lblDocumRecibInfo.Name = "lblDocumRecibInfo"
        Me.lblDocumRecibInfo.Size = New System.Drawing.Size(400, 16)
        Me.lblDocumRecibInfo.TabIndex = 0
        Me.lblDocumRecibInfo.Text = ""
        '
        'LabelX113
        '
        Me.LabelX113.Location = New System.Drawing.Point(6, 20)
        Me.LabelX113.Name = "LabelX113"
        Me.LabelX113.Size = New System.Drawing.Size(106, 16)
        Me.LabelX113.TabIndex = 1
        Me.LabelX113.Text = "Adicional"
        '
        'LabelX114
        '
        Me.LabelX114.Location = New System.Drawing.Point(118, 20)
        Me.LabelX114.Name = "LabelX114"
        Me.LabelX114.Size = New System.Drawing.Size(106, 16)
        Me.LabelX114.TabIndex = 2
        Me.LabelX114.Text = "Descuentos"
        '
        'LabelX115
        '
        Me.LabelX115.Location = New System.Drawing.Point(230, 20)
        Me.LabelX115.Name = "LabelX115"
        Me.LabelX115.Size = New System.Drawing.Size(106, 16)
        Me.LabelX115.TabIndex = 3
        Me.LabelX115.Text = "Total"
        '
        'LabelX116
        '
        Me.LabelX116.Location = New System.Drawing.Point(342, 20)
        Me.LabelX116.Name = "LabelX116"
        Me.LabelX116.Size = New System.Drawing.Size(106, 16)
        Me.LabelX116.TabIndex = 4
        Me.LabelX116.Text = "Subtotal"
        '
        'LabelX117
        '
        Me.LabelX117.Location = New System.Drawing.Point(454, 20)
        Me.LabelX117.Name = "LabelX117"
        Me.LabelX117.Size = New System.Drawing.Size(106, 16)
        Me.LabelX117.TabIndex = 5
        Me.LabelX117.Text = "Neto"
        '
        'LabelX118
        '
        Me.LabelX118.Location = New System.Drawing.Point(566, 20)
        Me.LabelX118.Name = "LabelX118"
        Me.LabelX118.Size = New System.Drawing.Size(106, 16)
        Me.LabelX118.TabIndex = 6
        Me.LabelX118.Text = "Exento"
        '
        'txtDocumRecibAdicional
        '
        Me.txtDocumRecibAdicional.ReadOnly = True
        Me.txtDocumRecibAdicional.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDocumRecibAdicional.Location = New System.Drawing.Point(6, 38)
        Me.txtDocumRecibAdicional.Name = "txtDocumRecibAdicional"
        Me.txtDocumRecibAdicional.Size = New System.Drawing.Size(106, 20)
        Me.txtDocumRecibAdicional.TabIndex = 7
        '
        'txtDocumRecibTotalDescuentos
        '
        Me.txtDocumRecibTotalDescuentos.ReadOnly = True
        Me.txtDocumRecibTotalDescuentos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDocumRecibTotalDescuentos.Location = New System.Drawing.Point(118, 38)
        Me.txtDocumRecibTotalDescuentos.Name = "txtDocumRecibTotalDescuentos"
        Me.txtDocumRecibTotalDescuentos.Size = New System.Drawing.Size(106, 20)
        Me.txtDocumRecibTotalDescuentos.TabIndex = 8
        '
        'txtDocumRecibTotalTotal
        '
        Me.txtDocumRecibTotalTotal.ReadOnly = True
        Me.txtDocumRecibTotalTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDocumRecibTotalTotal.Location = New System.Drawing.Point(230, 38)
        Me.txtDocumRecibTotalTotal.Name = "txtDocumRecibTotalTotal"
        Me.txtDocumRecibTotalTotal.Size = New System.Drawing.Size(106, 20)
        Me.txtDocumRecibTotalTotal.TabIndex = 9
        '
        'txtDocumRecibTotalSubTotal
        '
        Me.txtDocumRecibTotalSubTotal.ReadOnly = True
        Me.txtDocumRecibTotalSubTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDocumRecibTotalSubTotal.Location = New System.Drawing.Point(342, 38)
        Me.txtDocumRecibTotalSubTotal.Name = "txtDocumRecibTotalSubTotal"
        Me.txtDocumRecibTotalSubTotal.Size = New System.Drawing.Size(106, 20)
        Me.txtDocumRecibTotalSubTotal.TabIndex = 10
        '
        'txtDocumRecibTotalNeto
        '
        Me.txtDocumRecibTotalNeto.ReadOnly = True
        Me.txtDocumRecibTotalNeto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDocumRecibTotalNeto.Location = New System.Drawing.Point(454, 38)
        Me.txtDocumRecibTotalNeto.Name = "txtDocumRecibTotalNeto"
        Me.txtDocumRecibTotalNeto.Size = New System.Drawing.Size(106, 20)
        Me.txtDocumRecibTotalNeto.TabIndex = 11
        '
        'txtDocumRecibTotalExento
        '
        Me.txtDocumRecibTotalExento.ReadOnly = True
        Me.txtDocumRecibTotalExento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDocumRecibTotalExento.Location = New System.Drawing.Point(566, 38)
        Me.txtDocumRecibTotalExento.Name = "txtDocumRecibTotalExento"
        Me.txtDocumRecibTotalExento.Size = New System.Drawing.Size(106, 20)
        Me.txtDocumRecibTotalExento.TabIndex = 12
        '
        'txtDocumRecibTotalMontoIva
        '
        Me.txtDocumRecibTotalMontoIva.ReadOnly = True
        Me.txtDocumRecibTotalMontoIva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDocumRecibTotalMontoIva.Location = New System.Drawing.Point(678, 38)
        Me.txtDocumRecibTotalMontoIva.Name = "txtDocumRecibTotalMontoIva"
        Me.txtDocumRecibTotalMontoIva.Size = New System.Drawing.Size(106, 20)
        Me.txtDocumRecibTotalMontoIva.TabIndex = 13
        Me.GroupPanel23.Dock = System.Windows.Forms.DockStyle.Bottom
        '
        'stiDocumentosRecibidos
        '
        Me.stiDocumentosRecibidos.AttachedControl = Me.SuperTabControlPanel3
        Me.stiDocumentosRecibidos.Name = "stiDocumentosRecibidos"
        Me.stiDocumentosRecibidos.Text = "Documentos Recibidos"
        Me.stiDocumentosRecibidos.Visible = False
        '
        'SuperTabControlPanel6
        '
        Me.SuperTabControlPanel6.Controls.Add(Me.dgvRcofDetalles)
        Me.SuperTabControlPanel6.Controls.Add(Me.GroupPanel25)
        Me.SuperTabControlPanel6.Controls.Add(Me.GroupPanel26)
        Me.SuperTabControlPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel6.Location = New System.Drawing.Point(0, 26)
        Me.SuperTabControlPanel6.Name = "SuperTabControlPanel6"
        Me.SuperTabControlPanel6.Size = New System.Drawing.Size(1270, 523)
        Me.SuperTabControlPanel6.TabIndex = 14
        '
        'dgvRcofDetalles
        '
        Me.dgvRcofDetalles.AllowUserToAddRows = False
        Me.dgvRcofDetalles.AllowUserToDeleteRows = False
        Me.dgvRcofDetalles.BackgroundColor = System.Drawing.Color.White
        Me.dgvRcofDetalles.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvRcofDetalles.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvRcofDetallesEstadoSii, Me.dgvRcofDetallesFechaContable, Me.dgvRcofDetallesSecuencia, Me.dgvRcofDetallesFechaCreación, Me.dgvRcofDetallesCant39, Me.dgvRcofDetallesTotalRango39, Me.dgvRcofDetallesCant41, Me.dgvRcofDetallesCant61, Me.dgvRcofDetallesTrackID, Me.dgvRcofDetallesDescSii, Me.dgvRcofDetallesTotal39, Me.dgvRcofDetallesTotal41, Me.dgvRcofDetallesTotal61})
        Me.dgvRcofDetalles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvRcofDetalles.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvRcofDetalles.Location = New System.Drawing.Point(0, 0)
        Me.dgvRcofDetalles.Name = "dgvRcofDetalles"
        Me.dgvRcofDetalles.RowHeadersWidth = 24
        Me.dgvRcofDetalles.Size = New System.Drawing.Size(1270, 400)
        Me.dgvRcofDetalles.TabIndex = 0
        '
        'dgvRcofDetallesEstadoSii
        '
        Me.dgvRcofDetallesEstadoSii.DataPropertyName = "estadosii"
        Me.dgvRcofDetallesEstadoSii.HeaderText = "Estado SII"
        Me.dgvRcofDetallesEstadoSii.Name = "dgvRcofDetallesEstadoSii"
        Me.dgvRcofDetallesEstadoSii.ReadOnly = True
        '
        'dgvRcofDetallesFechaContable
        '
        Me.dgvRcofDetallesFechaContable.DataPropertyName = "fechacontable"
        Me.dgvRcofDetallesFechaContable.HeaderText = "Fecha Contable"
        Me.dgvRcofDetallesFechaContable.Name = "dgvRcofDetallesFechaContable"
        Me.dgvRcofDetallesFechaContable.ReadOnly = True
        '
        'dgvRcofDetallesSecuencia
        '
        Me.dgvRcofDetallesSecuencia.DataPropertyName = "secuencia"
        Me.dgvRcofDetallesSecuencia.HeaderText = "Secuencia"
        Me.dgvRcofDetallesSecuencia.Name = "dgvRcofDetallesSecuencia"
        Me.dgvRcofDetallesSecuencia.ReadOnly = True
        '
        'dgvRcofDetallesFechaCreación
        '
        Me.dgvRcofDetallesFechaCreación.DataPropertyName = "fechacreación"
        Me.dgvRcofDetallesFechaCreación.HeaderText = "Fecha Creación"
        Me.dgvRcofDetallesFechaCreación.Name = "dgvRcofDetallesFechaCreación"
        Me.dgvRcofDetallesFechaCreación.ReadOnly = True
        '
        'dgvRcofDetallesCant39
        '
        Me.dgvRcofDetallesCant39.DataPropertyName = "cant39"
        Me.dgvRcofDetallesCant39.HeaderText = "Cant. 39"
        Me.dgvRcofDetallesCant39.Name = "dgvRcofDetallesCant39"
        Me.dgvRcofDetallesCant39.ReadOnly = True
        '
        'dgvRcofDetallesTotalRango39
        '
        Me.dgvRcofDetallesTotalRango39.DataPropertyName = "totalrango39"
        Me.dgvRcofDetallesTotalRango39.HeaderText = "Total Rango 39"
        Me.dgvRcofDetallesTotalRango39.Name = "dgvRcofDetallesTotalRango39"
        Me.dgvRcofDetallesTotalRango39.ReadOnly = True
        '
        'dgvRcofDetallesCant41
        '
        Me.dgvRcofDetallesCant41.DataPropertyName = "cant41"
        Me.dgvRcofDetallesCant41.HeaderText = "Cant. 41"
        Me.dgvRcofDetallesCant41.Name = "dgvRcofDetallesCant41"
        Me.dgvRcofDetallesCant41.ReadOnly = True
        '
        'dgvRcofDetallesCant61
        '
        Me.dgvRcofDetallesCant61.DataPropertyName = "cant61"
        Me.dgvRcofDetallesCant61.HeaderText = "Cant. 61"
        Me.dgvRcofDetallesCant61.Name = "dgvRcofDetallesCant61"
        Me.dgvRcofDetallesCant61.ReadOnly = True
        '
        'dgvRcofDetallesTrackID
        '
        Me.dgvRcofDetallesTrackID.DataPropertyName = "trackid"
        Me.dgvRcofDetallesTrackID.HeaderText = "Track ID"
        Me.dgvRcofDetallesTrackID.Name = "dgvRcofDetallesTrackID"
        Me.dgvRcofDetallesTrackID.ReadOnly = True
        '
        'dgvRcofDetallesDescSii
        '
        Me.dgvRcofDetallesDescSii.DataPropertyName = "descsii"
        Me.dgvRcofDetallesDescSii.HeaderText = "Descripción SII"
        Me.dgvRcofDetallesDescSii.Name = "dgvRcofDetallesDescSii"
        Me.dgvRcofDetallesDescSii.ReadOnly = True
        '
        'dgvRcofDetallesTotal39
        '
        Me.dgvRcofDetallesTotal39.DataPropertyName = "total39"
        Me.dgvRcofDetallesTotal39.HeaderText = "Total 39"
        Me.dgvRcofDetallesTotal39.Name = "dgvRcofDetallesTotal39"
        Me.dgvRcofDetallesTotal39.ReadOnly = True
        '
        'dgvRcofDetallesTotal41
        '
        Me.dgvRcofDetallesTotal41.DataPropertyName = "total41"
        Me.dgvRcofDetallesTotal41.HeaderText = "Total 41"
        Me.dgvRcofDetallesTotal41.Name = "dgvRcofDetallesTotal41"
        Me.dgvRcofDetallesTotal41.ReadOnly = True
        '
        'dgvRcofDetallesTotal61
        '
        Me.dgvRcofDetallesTotal61.DataPropertyName = "total61"
        Me.dgvRcofDetallesTotal61.HeaderText = "Total 61"
        Me.dgvRcofDetallesTotal61.Name = "dgvRcofDetallesTotal61"
        Me.dgvRcofDetallesTotal61.ReadOnly = True
        '
        'GroupPanel26
        '
        Me.GroupPanel26.Controls.Add(Me.btnRcofGenerar)
        Me.GroupPanel26.Controls.Add(Me.chxRcofListarPorSecuenciaMasAlta)
        Me.GroupPanel26.Controls.Add(Me.chxRcofAyer)
        Me.GroupPanel26.Controls.Add(Me.cmbRcofEstadoSii)
        Me.GroupPanel26.Controls.Add(Me.LabelX130)
        Me.GroupPanel26.Controls.Add(Me.chxRcofPeriodoAnterior)
        Me.GroupPanel26.Controls.Add(Me.chxRcofPeriodoActual)
        Me.GroupPanel26.Controls.Add(Me.chxRcofMesAnterior)
        Me.GroupPanel26.Controls.Add(Me.chxRcofHoy)
        Me.GroupPanel26.Controls.Add(Me.chxRcofMesActual)
        Me.GroupPanel26.Controls.Add(Me.btnRcofCerrar)
        Me.GroupPanel26.Controls.Add(Me.dtpRcofDesde)
        Me.GroupPanel26.Controls.Add(Me.dtpRcofHasta)
        Me.GroupPanel26.Controls.Add(Me.chxRcofPorRango)
        Me.GroupPanel26.Controls.Add(Me.btnRcofExportar)
        Me.GroupPanel26.Controls.Add(Me.btnRcofFiltrar)
        Me.GroupPanel26.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel26.Name = "GroupPanel26"
        Me.GroupPanel26.Size = New System.Drawing.Size(966, 76)
        Me.GroupPanel26.TabIndex = 1
        '
        'btnRcofFiltrar
        '
        Me.btnRcofFiltrar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnRcofFiltrar.Location = New System.Drawing.Point(6, 18)
        Me.btnRcofFiltrar.Name = "btnRcofFiltrar"
        Me.btnRcofFiltrar.Size = New System.Drawing.Size(90, 23)
        Me.btnRcofFiltrar.TabIndex = 0
        Me.btnRcofFiltrar.Text = "Filtrar"
        '
        'btnRcofExportar
        '
        Me.btnRcofExportar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnRcofExportar.Location = New System.Drawing.Point(102, 18)
        Me.btnRcofExportar.Name = "btnRcofExportar"
        Me.btnRcofExportar.Size = New System.Drawing.Size(90, 23)
        Me.btnRcofExportar.TabIndex = 1
        Me.btnRcofExportar.Text = "Exportar"
        '
        'chxRcofPorRango
        '
        Me.chxRcofPorRango.Location = New System.Drawing.Point(198, 18)
        Me.chxRcofPorRango.Name = "chxRcofPorRango"
        Me.chxRcofPorRango.Size = New System.Drawing.Size(105, 23)
        Me.chxRcofPorRango.TabIndex = 2
        Me.chxRcofPorRango.Text = "Por Rango"
        '
        'dtpRcofHasta
        '
        Me.dtpRcofHasta.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpRcofHasta.Location = New System.Drawing.Point(309, 18)
        Me.dtpRcofHasta.Name = "dtpRcofHasta"
        Me.dtpRcofHasta.Size = New System.Drawing.Size(105, 23)
        Me.dtpRcofHasta.TabIndex = 3
        '
        'dtpRcofDesde
        '
        Me.dtpRcofDesde.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpRcofDesde.Location = New System.Drawing.Point(420, 18)
        Me.dtpRcofDesde.Name = "dtpRcofDesde"
        Me.dtpRcofDesde.Size = New System.Drawing.Size(105, 23)
        Me.dtpRcofDesde.TabIndex = 4
        '
        'btnRcofCerrar
        '
        Me.btnRcofCerrar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnRcofCerrar.Location = New System.Drawing.Point(531, 18)
        Me.btnRcofCerrar.Name = "btnRcofCerrar"
        Me.btnRcofCerrar.Size = New System.Drawing.Size(90, 23)
        Me.btnRcofCerrar.TabIndex = 5
        Me.btnRcofCerrar.Text = "Cerrar"
        '
        'chxRcofMesActual
        '
        Me.chxRcofMesActual.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chxRcofMesActual.Location = New System.Drawing.Point(627, 18)
        Me.chxRcofMesActual.Name = "chxRcofMesActual"
        Me.chxRcofMesActual.Checked = True
        Me.chxRcofMesActual.Size = New System.Drawing.Size(105, 23)
        Me.chxRcofMesActual.TabIndex = 6
        Me.chxRcofMesActual.Text = "Mes Actual"
        '
        'chxRcofHoy
        '
        Me.chxRcofHoy.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chxRcofHoy.Location = New System.Drawing.Point(738, 18)
        Me.chxRcofHoy.Name = "chxRcofHoy"
        Me.chxRcofHoy.Size = New System.Drawing.Size(105, 23)
        Me.chxRcofHoy.TabIndex = 7
        Me.chxRcofHoy.Text = "Hoy"
        '
        'chxRcofMesAnterior
        '
        Me.chxRcofMesAnterior.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chxRcofMesAnterior.Location = New System.Drawing.Point(849, 18)
        Me.chxRcofMesAnterior.Name = "chxRcofMesAnterior"
        Me.chxRcofMesAnterior.Size = New System.Drawing.Size(105, 23)
        Me.chxRcofMesAnterior.TabIndex = 8
        Me.chxRcofMesAnterior.Text = "Mes Anterior"
        '
        'chxRcofPeriodoActual
        '
        Me.chxRcofPeriodoActual.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chxRcofPeriodoActual.Location = New System.Drawing.Point(6, 45)
        Me.chxRcofPeriodoActual.Name = "chxRcofPeriodoActual"
        Me.chxRcofPeriodoActual.Size = New System.Drawing.Size(105, 23)
        Me.chxRcofPeriodoActual.TabIndex = 9
        Me.chxRcofPeriodoActual.Text = "Año Actual"
        '
        'chxRcofPeriodoAnterior
        '
        Me.chxRcofPeriodoAnterior.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chxRcofPeriodoAnterior.Location = New System.Drawing.Point(117, 45)
        Me.chxRcofPeriodoAnterior.Name = "chxRcofPeriodoAnterior"
        Me.chxRcofPeriodoAnterior.Size = New System.Drawing.Size(105, 23)
        Me.chxRcofPeriodoAnterior.TabIndex = 10
        Me.chxRcofPeriodoAnterior.Text = "Año Anterior"
        '
        'LabelX130
        '
        Me.LabelX130.Location = New System.Drawing.Point(228, 45)
        Me.LabelX130.Name = "LabelX130"
        Me.LabelX130.Size = New System.Drawing.Size(95, 23)
        Me.LabelX130.TabIndex = 11
        Me.LabelX130.Text = "Estado SII"
        '
        'cmbRcofEstadoSii
        '
        Me.cmbRcofEstadoSii.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRcofEstadoSii.FormattingEnabled = True
        Me.cmbRcofEstadoSii.Location = New System.Drawing.Point(329, 45)
        Me.cmbRcofEstadoSii.Items.AddRange(New Object() {"TODOS"})
        Me.cmbRcofEstadoSii.Name = "cmbRcofEstadoSii"
        Me.cmbRcofEstadoSii.Size = New System.Drawing.Size(150, 23)
        Me.cmbRcofEstadoSii.TabIndex = 12
        '
        'chxRcofAyer
        '
        Me.chxRcofAyer.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chxRcofAyer.Location = New System.Drawing.Point(485, 45)
        Me.chxRcofAyer.Name = "chxRcofAyer"
        Me.chxRcofAyer.Size = New System.Drawing.Size(105, 23)
        Me.chxRcofAyer.TabIndex = 13
        Me.chxRcofAyer.Text = "Ayer"
        '
        'chxRcofListarPorSecuenciaMasAlta
        '
        Me.chxRcofListarPorSecuenciaMasAlta.Location = New System.Drawing.Point(596, 45)
        Me.chxRcofListarPorSecuenciaMasAlta.Name = "chxRcofListarPorSecuenciaMasAlta"
        Me.chxRcofListarPorSecuenciaMasAlta.Size = New System.Drawing.Size(105, 23)
        Me.chxRcofListarPorSecuenciaMasAlta.TabIndex = 14
        Me.chxRcofListarPorSecuenciaMasAlta.Text = "Secuencia más alta"
        '
        'btnRcofGenerar
        '
        Me.btnRcofGenerar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnRcofGenerar.Location = New System.Drawing.Point(707, 45)
        Me.btnRcofGenerar.Name = "btnRcofGenerar"
        Me.btnRcofGenerar.Size = New System.Drawing.Size(108, 23)
        Me.btnRcofGenerar.TabIndex = 15
        Me.btnRcofGenerar.Text = "Generar RCOF"
        Me.GroupPanel26.Dock = System.Windows.Forms.DockStyle.Top
        '
        'GroupPanel25
        '
        Me.GroupPanel25.Controls.Add(Me.txtRcofTotal39)
        Me.GroupPanel25.Controls.Add(Me.txtRcofTotal61)
        Me.GroupPanel25.Controls.Add(Me.txtRcofTotal41)
        Me.GroupPanel25.Controls.Add(Me.LabelX129)
        Me.GroupPanel25.Controls.Add(Me.LabelX127)
        Me.GroupPanel25.Controls.Add(Me.LabelX125)
        Me.GroupPanel25.Controls.Add(Me.lblRcofInfo)
        Me.GroupPanel25.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel25.Name = "GroupPanel25"
        Me.GroupPanel25.Size = New System.Drawing.Size(1200, 66)
        Me.GroupPanel25.TabIndex = 2
        '
        'lblRcofInfo
        '
        Me.lblRcofInfo.Location = New System.Drawing.Point(6, 2)
        Me.lblRcofInfo.Name = "lblRcofInfo"
        Me.lblRcofInfo.Size = New System.Drawing.Size(400, 16)
        Me.lblRcofInfo.TabIndex = 0
        Me.lblRcofInfo.Text = ""
        '
        'LabelX125
        '
        Me.LabelX125.Location = New System.Drawing.Point(6, 20)
        Me.LabelX125.Name = "LabelX125"
        Me.LabelX125.Size = New System.Drawing.Size(106, 16)
        Me.LabelX125.TabIndex = 1
        Me.LabelX125.Text = "Total 39"
        '
        'LabelX127
        '
        Me.LabelX127.Location = New System.Drawing.Point(118, 20)
        Me.LabelX127.Name = "LabelX127"
        Me.LabelX127.Size = New System.Drawing.Size(106, 16)
        Me.LabelX127.TabIndex = 2
        Me.LabelX127.Text = "Total 41"
        '
        'LabelX129
        '
        Me.LabelX129.Location = New System.Drawing.Point(230, 20)
        Me.LabelX129.Name = "LabelX129"
        Me.LabelX129.Size = New System.Drawing.Size(106, 16)
        Me.LabelX129.TabIndex = 3
        Me.LabelX129.Text = "Total 61"
        '
        'txtRcofTotal41
        '
        Me.txtRcofTotal41.ReadOnly = True
        Me.txtRcofTotal41.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtRcofTotal41.Location = New System.Drawing.Point(118, 38)
        Me.txtRcofTotal41.Name = "txtRcofTotal41"
        Me.txtRcofTotal41.Size = New System.Drawing.Size(106, 20)
        Me.txtRcofTotal41.TabIndex = 4
        '
        'txtRcofTotal61
        '
        Me.txtRcofTotal61.ReadOnly = True
        Me.txtRcofTotal61.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtRcofTotal61.Location = New System.Drawing.Point(230, 38)
        Me.txtRcofTotal61.Name = "txtRcofTotal61"
        Me.txtRcofTotal61.Size = New System.Drawing.Size(106, 20)
        Me.txtRcofTotal61.TabIndex = 5
        '
        'txtRcofTotal39
        '
        Me.txtRcofTotal39.ReadOnly = True
        Me.txtRcofTotal39.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtRcofTotal39.Location = New System.Drawing.Point(6, 38)
        Me.txtRcofTotal39.Name = "txtRcofTotal39"
        Me.txtRcofTotal39.Size = New System.Drawing.Size(106, 20)
        Me.txtRcofTotal39.TabIndex = 6
        Me.GroupPanel25.Dock = System.Windows.Forms.DockStyle.Bottom
        '
        'stiRCOF
        '
        Me.stiRCOF.AttachedControl = Me.SuperTabControlPanel6
        Me.stiRCOF.Name = "stiRCOF"
        Me.stiRCOF.Text = "RCOF"
        Me.stiRCOF.Visible = False
        '
        'SuperTabControlPanel7
        '
        Me.SuperTabControlPanel7.Controls.Add(Me.dgvCesionDetalles)
        Me.SuperTabControlPanel7.Controls.Add(Me.GroupPanel27)
        Me.SuperTabControlPanel7.Controls.Add(Me.GroupPanel28)
        Me.SuperTabControlPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel7.Location = New System.Drawing.Point(0, 26)
        Me.SuperTabControlPanel7.Name = "SuperTabControlPanel7"
        Me.SuperTabControlPanel7.Size = New System.Drawing.Size(1270, 523)
        Me.SuperTabControlPanel7.TabIndex = 15
        '
        'dgvCesionDetalles
        '
        Me.dgvCesionDetalles.AllowUserToAddRows = False
        Me.dgvCesionDetalles.AllowUserToDeleteRows = False
        Me.dgvCesionDetalles.BackgroundColor = System.Drawing.Color.White
        Me.dgvCesionDetalles.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCesionDetalles.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn29, Me.DataGridViewTextBoxColumn30, Me.DataGridViewTextBoxColumn31, Me.DataGridViewTextBoxColumn32, Me.DataGridViewTextBoxColumn33, Me.DataGridViewTextBoxColumn34, Me.DataGridViewTextBoxColumn35, Me.DataGridViewTextBoxColumn36, Me.DataGridViewTextBoxColumn37, Me.DataGridViewTextBoxColumn38, Me.DataGridViewTextBoxColumn39, Me.DataGridViewTextBoxColumn40, Me.DataGridViewTextBoxColumn41, Me.DataGridViewTextBoxColumn42, Me.DataGridViewTextBoxColumn43, Me.DataGridViewTextBoxColumn44, Me.DataGridViewTextBoxColumn45, Me.DataGridViewTextBoxColumn46, Me.DataGridViewTextBoxColumn47, Me.DataGridViewTextBoxColumn48, Me.DataGridViewTextBoxColumn49, Me.DataGridViewTextBoxColumn50, Me.DataGridViewTextBoxColumn51, Me.DataGridViewTextBoxColumn52, Me.DataGridViewTextBoxColumn53, Me.DataGridViewTextBoxColumn54, Me.dgvCesionDetallesSeleccion, Me.dgvCesionDetallesAec, Me.dgvCesionDetallesCsn, Me.dgvCesionDetallesSii, Me.dgvCesionDetallesCodsii, Me.dgvCesionDetallesTipo, Me.dgvCesionDetallesNuminv, Me.dgvCesionDetallesFormaPago, Me.dgvCesionDetallesFechaEmision, Me.dgvCesionDetallesVencimiento, Me.dgvCesionDetallesAecFechaIngreso, Me.dgvCesionDetallesFechaTransferencia, Me.dgvCesionDetallesCesionario, Me.dgvCesionDetallesDeudor, Me.dgvCesionDetallesIva, Me.dgvCesionDetallesNeto, Me.dgvCesionDetallesTotal, Me.dgvCesionDetallesEstadoSii, Me.dgvCesionDetallesEstadoCesion, Me.DataGridViewTextBoxColumn55, Me.DataGridViewTextBoxColumn56, Me.DataGridViewTextBoxColumn57, Me.DataGridViewTextBoxColumn58, Me.DataGridViewTextBoxColumn59, Me.DataGridViewTextBoxColumn60, Me.DataGridViewTextBoxColumn61, Me.DataGridViewTextBoxColumn62})
        Me.dgvCesionDetalles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvCesionDetalles.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvCesionDetalles.Location = New System.Drawing.Point(0, 0)
        Me.dgvCesionDetalles.Name = "dgvCesionDetalles"
        Me.dgvCesionDetalles.RowHeadersWidth = 24
        Me.dgvCesionDetalles.Size = New System.Drawing.Size(1270, 400)
        Me.dgvCesionDetalles.TabIndex = 0
        '
        'DataGridViewTextBoxColumn29
        '
        Me.DataGridViewTextBoxColumn29.HeaderText = "Data Grid View Text Box Column 29"
        Me.DataGridViewTextBoxColumn29.Name = "DataGridViewTextBoxColumn29"
        Me.DataGridViewTextBoxColumn29.ReadOnly = True
        Me.DataGridViewTextBoxColumn29.Visible = False
        '
        'DataGridViewTextBoxColumn30
        '
        Me.DataGridViewTextBoxColumn30.HeaderText = "Data Grid View Text Box Column 30"
        Me.DataGridViewTextBoxColumn30.Name = "DataGridViewTextBoxColumn30"
        Me.DataGridViewTextBoxColumn30.ReadOnly = True
        Me.DataGridViewTextBoxColumn30.Visible = False
        '
        'DataGridViewTextBoxColumn31
        '
        Me.DataGridViewTextBoxColumn31.HeaderText = "Data Grid View Text Box Column 31"
        Me.DataGridViewTextBoxColumn31.Name = "DataGridViewTextBoxColumn31"
        Me.DataGridViewTextBoxColumn31.ReadOnly = True
        Me.DataGridViewTextBoxColumn31.Visible = False
        '
        'DataGridViewTextBoxColumn32
        '
        Me.DataGridViewTextBoxColumn32.HeaderText = "Data Grid View Text Box Column 32"
        Me.DataGridViewTextBoxColumn32.Name = "DataGridViewTextBoxColumn32"
        Me.DataGridViewTextBoxColumn32.ReadOnly = True
        Me.DataGridViewTextBoxColumn32.Visible = False
        '
        'DataGridViewTextBoxColumn33
        '
        Me.DataGridViewTextBoxColumn33.HeaderText = "Data Grid View Text Box Column 33"
        Me.DataGridViewTextBoxColumn33.Name = "DataGridViewTextBoxColumn33"
        Me.DataGridViewTextBoxColumn33.ReadOnly = True
        Me.DataGridViewTextBoxColumn33.Visible = False
        '
        'DataGridViewTextBoxColumn34
        '
        Me.DataGridViewTextBoxColumn34.HeaderText = "Data Grid View Text Box Column 34"
        Me.DataGridViewTextBoxColumn34.Name = "DataGridViewTextBoxColumn34"
        Me.DataGridViewTextBoxColumn34.ReadOnly = True
        Me.DataGridViewTextBoxColumn34.Visible = False
        '
        'DataGridViewTextBoxColumn35
        '
        Me.DataGridViewTextBoxColumn35.HeaderText = "Data Grid View Text Box Column 35"
        Me.DataGridViewTextBoxColumn35.Name = "DataGridViewTextBoxColumn35"
        Me.DataGridViewTextBoxColumn35.ReadOnly = True
        Me.DataGridViewTextBoxColumn35.Visible = False
        '
        'DataGridViewTextBoxColumn36
        '
        Me.DataGridViewTextBoxColumn36.HeaderText = "Data Grid View Text Box Column 36"
        Me.DataGridViewTextBoxColumn36.Name = "DataGridViewTextBoxColumn36"
        Me.DataGridViewTextBoxColumn36.ReadOnly = True
        Me.DataGridViewTextBoxColumn36.Visible = False
        '
        'DataGridViewTextBoxColumn37
        '
        Me.DataGridViewTextBoxColumn37.HeaderText = "Data Grid View Text Box Column 37"
        Me.DataGridViewTextBoxColumn37.Name = "DataGridViewTextBoxColumn37"
        Me.DataGridViewTextBoxColumn37.ReadOnly = True
        Me.DataGridViewTextBoxColumn37.Visible = False
        '
        'DataGridViewTextBoxColumn38
        '
        Me.DataGridViewTextBoxColumn38.HeaderText = "Data Grid View Text Box Column 38"
        Me.DataGridViewTextBoxColumn38.Name = "DataGridViewTextBoxColumn38"
        Me.DataGridViewTextBoxColumn38.ReadOnly = True
        Me.DataGridViewTextBoxColumn38.Visible = False
        '
        'DataGridViewTextBoxColumn39
        '
        Me.DataGridViewTextBoxColumn39.HeaderText = "Data Grid View Text Box Column 39"
        Me.DataGridViewTextBoxColumn39.Name = "DataGridViewTextBoxColumn39"
        Me.DataGridViewTextBoxColumn39.ReadOnly = True
        Me.DataGridViewTextBoxColumn39.Visible = False
        '
        'DataGridViewTextBoxColumn40
        '
        Me.DataGridViewTextBoxColumn40.HeaderText = "Data Grid View Text Box Column 40"
        Me.DataGridViewTextBoxColumn40.Name = "DataGridViewTextBoxColumn40"
        Me.DataGridViewTextBoxColumn40.ReadOnly = True
        Me.DataGridViewTextBoxColumn40.Visible = False
        '
        'DataGridViewTextBoxColumn41
        '
        Me.DataGridViewTextBoxColumn41.HeaderText = "Data Grid View Text Box Column 41"
        Me.DataGridViewTextBoxColumn41.Name = "DataGridViewTextBoxColumn41"
        Me.DataGridViewTextBoxColumn41.ReadOnly = True
        Me.DataGridViewTextBoxColumn41.Visible = False
        '
        'DataGridViewTextBoxColumn42
        '
        Me.DataGridViewTextBoxColumn42.HeaderText = "Data Grid View Text Box Column 42"
        Me.DataGridViewTextBoxColumn42.Name = "DataGridViewTextBoxColumn42"
        Me.DataGridViewTextBoxColumn42.ReadOnly = True
        Me.DataGridViewTextBoxColumn42.Visible = False
        '
        'DataGridViewTextBoxColumn43
        '
        Me.DataGridViewTextBoxColumn43.HeaderText = "Data Grid View Text Box Column 43"
        Me.DataGridViewTextBoxColumn43.Name = "DataGridViewTextBoxColumn43"
        Me.DataGridViewTextBoxColumn43.ReadOnly = True
        Me.DataGridViewTextBoxColumn43.Visible = False
        '
        'DataGridViewTextBoxColumn44
        '
        Me.DataGridViewTextBoxColumn44.HeaderText = "Data Grid View Text Box Column 44"
        Me.DataGridViewTextBoxColumn44.Name = "DataGridViewTextBoxColumn44"
        Me.DataGridViewTextBoxColumn44.ReadOnly = True
        Me.DataGridViewTextBoxColumn44.Visible = False
        '
        'DataGridViewTextBoxColumn45
        '
        Me.DataGridViewTextBoxColumn45.HeaderText = "Data Grid View Text Box Column 45"
        Me.DataGridViewTextBoxColumn45.Name = "DataGridViewTextBoxColumn45"
        Me.DataGridViewTextBoxColumn45.ReadOnly = True
        Me.DataGridViewTextBoxColumn45.Visible = False
        '
        'DataGridViewTextBoxColumn46
        '
        Me.DataGridViewTextBoxColumn46.HeaderText = "Data Grid View Text Box Column 46"
        Me.DataGridViewTextBoxColumn46.Name = "DataGridViewTextBoxColumn46"
        Me.DataGridViewTextBoxColumn46.ReadOnly = True
        Me.DataGridViewTextBoxColumn46.Visible = False
        '
        'DataGridViewTextBoxColumn47
        '
        Me.DataGridViewTextBoxColumn47.HeaderText = "Data Grid View Text Box Column 47"
        Me.DataGridViewTextBoxColumn47.Name = "DataGridViewTextBoxColumn47"
        Me.DataGridViewTextBoxColumn47.ReadOnly = True
        Me.DataGridViewTextBoxColumn47.Visible = False
        '
        'DataGridViewTextBoxColumn48
        '
        Me.DataGridViewTextBoxColumn48.HeaderText = "Data Grid View Text Box Column 48"
        Me.DataGridViewTextBoxColumn48.Name = "DataGridViewTextBoxColumn48"
        Me.DataGridViewTextBoxColumn48.ReadOnly = True
        Me.DataGridViewTextBoxColumn48.Visible = False
        '
        'DataGridViewTextBoxColumn49
        '
        Me.DataGridViewTextBoxColumn49.HeaderText = "Data Grid View Text Box Column 49"
        Me.DataGridViewTextBoxColumn49.Name = "DataGridViewTextBoxColumn49"
        Me.DataGridViewTextBoxColumn49.ReadOnly = True
        Me.DataGridViewTextBoxColumn49.Visible = False
        '
        'DataGridViewTextBoxColumn50
        '
        Me.DataGridViewTextBoxColumn50.HeaderText = "Data Grid View Text Box Column 50"
        Me.DataGridViewTextBoxColumn50.Name = "DataGridViewTextBoxColumn50"
        Me.DataGridViewTextBoxColumn50.ReadOnly = True
        Me.DataGridViewTextBoxColumn50.Visible = False
        '
        'DataGridViewTextBoxColumn51
        '
        Me.DataGridViewTextBoxColumn51.HeaderText = "Data Grid View Text Box Column 51"
        Me.DataGridViewTextBoxColumn51.Name = "DataGridViewTextBoxColumn51"
        Me.DataGridViewTextBoxColumn51.ReadOnly = True
        Me.DataGridViewTextBoxColumn51.Visible = False
        '
        'DataGridViewTextBoxColumn52
        '
        Me.DataGridViewTextBoxColumn52.HeaderText = "Data Grid View Text Box Column 52"
        Me.DataGridViewTextBoxColumn52.Name = "DataGridViewTextBoxColumn52"
        Me.DataGridViewTextBoxColumn52.ReadOnly = True
        Me.DataGridViewTextBoxColumn52.Visible = False
        '
        'DataGridViewTextBoxColumn53
        '
        Me.DataGridViewTextBoxColumn53.HeaderText = "Data Grid View Text Box Column 53"
        Me.DataGridViewTextBoxColumn53.Name = "DataGridViewTextBoxColumn53"
        Me.DataGridViewTextBoxColumn53.ReadOnly = True
        Me.DataGridViewTextBoxColumn53.Visible = False
        '
        'DataGridViewTextBoxColumn54
        '
        Me.DataGridViewTextBoxColumn54.HeaderText = "Data Grid View Text Box Column 54"
        Me.DataGridViewTextBoxColumn54.Name = "DataGridViewTextBoxColumn54"
        Me.DataGridViewTextBoxColumn54.ReadOnly = True
        Me.DataGridViewTextBoxColumn54.Visible = False
        '
        'dgvCesionDetallesSeleccion
        '
        Me.dgvCesionDetallesSeleccion.DataPropertyName = "seleccion"
        Me.dgvCesionDetallesSeleccion.HeaderText = ""
        Me.dgvCesionDetallesSeleccion.Name = "dgvCesionDetallesSeleccion"
        '
        'dgvCesionDetallesAec
        '
        Me.dgvCesionDetallesAec.UseColumnTextForButtonValue = True
        Me.dgvCesionDetallesAec.HeaderText = "AEC"
        Me.dgvCesionDetallesAec.Name = "dgvCesionDetallesAec"
        '
        'dgvCesionDetallesCsn
        '
        Me.dgvCesionDetallesCsn.UseColumnTextForButtonValue = True
        Me.dgvCesionDetallesCsn.HeaderText = "CSN"
        Me.dgvCesionDetallesCsn.Name = "dgvCesionDetallesCsn"
        '
        'dgvCesionDetallesSii
        '
        Me.dgvCesionDetallesSii.UseColumnTextForButtonValue = True
        Me.dgvCesionDetallesSii.HeaderText = "SII"
        Me.dgvCesionDetallesSii.Name = "dgvCesionDetallesSii"
        '
        'dgvCesionDetallesCodsii
        '
        Me.dgvCesionDetallesCodsii.DataPropertyName = "codsii"
        Me.dgvCesionDetallesCodsii.HeaderText = "Cód. SII"
        Me.dgvCesionDetallesCodsii.Name = "dgvCesionDetallesCodsii"
        Me.dgvCesionDetallesCodsii.ReadOnly = True
        '
        'dgvCesionDetallesTipo
        '
        Me.dgvCesionDetallesTipo.DataPropertyName = "tipo"
        Me.dgvCesionDetallesTipo.HeaderText = "Tipo"
        Me.dgvCesionDetallesTipo.Name = "dgvCesionDetallesTipo"
        Me.dgvCesionDetallesTipo.ReadOnly = True
        '
        'dgvCesionDetallesNuminv
        '
        Me.dgvCesionDetallesNuminv.DataPropertyName = "numinv"
        Me.dgvCesionDetallesNuminv.HeaderText = "N° Documento"
        Me.dgvCesionDetallesNuminv.Name = "dgvCesionDetallesNuminv"
        Me.dgvCesionDetallesNuminv.ReadOnly = True
        '
        'dgvCesionDetallesFormaPago
        '
        Me.dgvCesionDetallesFormaPago.DataPropertyName = "formapago"
        Me.dgvCesionDetallesFormaPago.HeaderText = "Forma de Pago"
        Me.dgvCesionDetallesFormaPago.Name = "dgvCesionDetallesFormaPago"
        Me.dgvCesionDetallesFormaPago.ReadOnly = True
        '
        'dgvCesionDetallesFechaEmision
        '
        Me.dgvCesionDetallesFechaEmision.DataPropertyName = "fechaemision"
        Me.dgvCesionDetallesFechaEmision.HeaderText = "Fecha Emisión"
        Me.dgvCesionDetallesFechaEmision.Name = "dgvCesionDetallesFechaEmision"
        Me.dgvCesionDetallesFechaEmision.ReadOnly = True
        '
        'dgvCesionDetallesVencimiento
        '
        Me.dgvCesionDetallesVencimiento.DataPropertyName = "vencimiento"
        Me.dgvCesionDetallesVencimiento.HeaderText = "Vencimiento"
        Me.dgvCesionDetallesVencimiento.Name = "dgvCesionDetallesVencimiento"
        Me.dgvCesionDetallesVencimiento.ReadOnly = True
        '
        'dgvCesionDetallesAecFechaIngreso
        '
        Me.dgvCesionDetallesAecFechaIngreso.DataPropertyName = "aecfechaingreso"
        Me.dgvCesionDetallesAecFechaIngreso.HeaderText = "Ingreso AEC"
        Me.dgvCesionDetallesAecFechaIngreso.Name = "dgvCesionDetallesAecFechaIngreso"
        Me.dgvCesionDetallesAecFechaIngreso.ReadOnly = True
        '
        'dgvCesionDetallesFechaTransferencia
        '
        Me.dgvCesionDetallesFechaTransferencia.DataPropertyName = "fechatransferencia"
        Me.dgvCesionDetallesFechaTransferencia.HeaderText = "Transferencia"
        Me.dgvCesionDetallesFechaTransferencia.Name = "dgvCesionDetallesFechaTransferencia"
        Me.dgvCesionDetallesFechaTransferencia.ReadOnly = True
        '
        'dgvCesionDetallesCesionario
        '
        Me.dgvCesionDetallesCesionario.DataPropertyName = "cesionario"
        Me.dgvCesionDetallesCesionario.HeaderText = "Cesionario"
        Me.dgvCesionDetallesCesionario.Name = "dgvCesionDetallesCesionario"
        Me.dgvCesionDetallesCesionario.ReadOnly = True
        '
        'dgvCesionDetallesDeudor
        '
        Me.dgvCesionDetallesDeudor.DataPropertyName = "deudor"
        Me.dgvCesionDetallesDeudor.HeaderText = "Deudor"
        Me.dgvCesionDetallesDeudor.Name = "dgvCesionDetallesDeudor"
        Me.dgvCesionDetallesDeudor.ReadOnly = True
        '
        'dgvCesionDetallesIva
        '
        Me.dgvCesionDetallesIva.DataPropertyName = "iva"
        Me.dgvCesionDetallesIva.HeaderText = "IVA"
        Me.dgvCesionDetallesIva.Name = "dgvCesionDetallesIva"
        Me.dgvCesionDetallesIva.ReadOnly = True
        '
        'dgvCesionDetallesNeto
        '
        Me.dgvCesionDetallesNeto.DataPropertyName = "neto"
        Me.dgvCesionDetallesNeto.HeaderText = "Neto"
        Me.dgvCesionDetallesNeto.Name = "dgvCesionDetallesNeto"
        Me.dgvCesionDetallesNeto.ReadOnly = True
        '
        'dgvCesionDetallesTotal
        '
        Me.dgvCesionDetallesTotal.DataPropertyName = "total"
        Me.dgvCesionDetallesTotal.HeaderText = "Total"
        Me.dgvCesionDetallesTotal.Name = "dgvCesionDetallesTotal"
        Me.dgvCesionDetallesTotal.ReadOnly = True
        '
        'dgvCesionDetallesEstadoSii
        '
        Me.dgvCesionDetallesEstadoSii.DataPropertyName = "estadosii"
        Me.dgvCesionDetallesEstadoSii.HeaderText = "Estado SII"
        Me.dgvCesionDetallesEstadoSii.Name = "dgvCesionDetallesEstadoSii"
        Me.dgvCesionDetallesEstadoSii.ReadOnly = True
        '
        'dgvCesionDetallesEstadoCesion
        '
        Me.dgvCesionDetallesEstadoCesion.DataPropertyName = "estadocesion"
        Me.dgvCesionDetallesEstadoCesion.HeaderText = "Estado Cesión"
        Me.dgvCesionDetallesEstadoCesion.Name = "dgvCesionDetallesEstadoCesion"
        Me.dgvCesionDetallesEstadoCesion.ReadOnly = True
        '
        'DataGridViewTextBoxColumn55
        '
        Me.DataGridViewTextBoxColumn55.HeaderText = "Data Grid View Text Box Column 55"
        Me.DataGridViewTextBoxColumn55.Name = "DataGridViewTextBoxColumn55"
        Me.DataGridViewTextBoxColumn55.ReadOnly = True
        Me.DataGridViewTextBoxColumn55.Visible = False
        '
        'DataGridViewTextBoxColumn56
        '
        Me.DataGridViewTextBoxColumn56.HeaderText = "Data Grid View Text Box Column 56"
        Me.DataGridViewTextBoxColumn56.Name = "DataGridViewTextBoxColumn56"
        Me.DataGridViewTextBoxColumn56.ReadOnly = True
        Me.DataGridViewTextBoxColumn56.Visible = False
        '
        'DataGridViewTextBoxColumn57
        '
        Me.DataGridViewTextBoxColumn57.HeaderText = "Data Grid View Text Box Column 57"
        Me.DataGridViewTextBoxColumn57.Name = "DataGridViewTextBoxColumn57"
        Me.DataGridViewTextBoxColumn57.ReadOnly = True
        Me.DataGridViewTextBoxColumn57.Visible = False
        '
        'DataGridViewTextBoxColumn58
        '
        Me.DataGridViewTextBoxColumn58.HeaderText = "Data Grid View Text Box Column 58"
        Me.DataGridViewTextBoxColumn58.Name = "DataGridViewTextBoxColumn58"
        Me.DataGridViewTextBoxColumn58.ReadOnly = True
        Me.DataGridViewTextBoxColumn58.Visible = False
        '
        'DataGridViewTextBoxColumn59
        '
        Me.DataGridViewTextBoxColumn59.HeaderText = "Data Grid View Text Box Column 59"
        Me.DataGridViewTextBoxColumn59.Name = "DataGridViewTextBoxColumn59"
        Me.DataGridViewTextBoxColumn59.ReadOnly = True
        Me.DataGridViewTextBoxColumn59.Visible = False
        '
        'DataGridViewTextBoxColumn60
        '
        Me.DataGridViewTextBoxColumn60.HeaderText = "Data Grid View Text Box Column 60"
        Me.DataGridViewTextBoxColumn60.Name = "DataGridViewTextBoxColumn60"
        Me.DataGridViewTextBoxColumn60.ReadOnly = True
        Me.DataGridViewTextBoxColumn60.Visible = False
        '
        'DataGridViewTextBoxColumn61
        '
        Me.DataGridViewTextBoxColumn61.HeaderText = "Data Grid View Text Box Column 61"
        Me.DataGridViewTextBoxColumn61.Name = "DataGridViewTextBoxColumn61"
        Me.DataGridViewTextBoxColumn61.ReadOnly = True
        Me.DataGridViewTextBoxColumn61.Visible = False
        '
        'DataGridViewTextBoxColumn62
        '
        Me.DataGridViewTextBoxColumn62.HeaderText = "Data Grid View Text Box Column 62"
        Me.DataGridViewTextBoxColumn62.Name = "DataGridViewTextBoxColumn62"
        Me.DataGridViewTextBoxColumn62.ReadOnly = True
        Me.DataGridViewTextBoxColumn62.Visible = False
        '
        'GroupPanel28
        '
        Me.GroupPanel28.Controls.Add(Me.LabelX138)
        Me.GroupPanel28.Controls.Add(Me.rbCesionPeriodoAnterior)
        Me.GroupPanel28.Controls.Add(Me.rbCesionPeriodoActual)
        Me.GroupPanel28.Controls.Add(Me.rbCesionMesAnterior)
        Me.GroupPanel28.Controls.Add(Me.rbCesionHoy)
        Me.GroupPanel28.Controls.Add(Me.rbCesionAyer)
        Me.GroupPanel28.Controls.Add(Me.rbCesionMesActual)
        Me.GroupPanel28.Controls.Add(Me.btnCesionCerrar)
        Me.GroupPanel28.Controls.Add(Me.dtpCesionDesde)
        Me.GroupPanel28.Controls.Add(Me.dtpCesionHasta)
        Me.GroupPanel28.Controls.Add(Me.chCesionPorRango)
        Me.GroupPanel28.Controls.Add(Me.btnCesionExportar)
        Me.GroupPanel28.Controls.Add(Me.btnCesionFiltrar)
        Me.GroupPanel28.Controls.Add(Me.cmbCesionEstado)
        Me.GroupPanel28.Controls.Add(Me.LabelX135)
        Me.GroupPanel28.Controls.Add(Me.btnCesionGenerar)
        Me.GroupPanel28.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel28.Name = "GroupPanel28"
        Me.GroupPanel28.Size = New System.Drawing.Size(1018, 76)
        Me.GroupPanel28.TabIndex = 1
        '
        'btnCesionGenerar
        '
        Me.btnCesionGenerar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCesionGenerar.Location = New System.Drawing.Point(6, 18)
        Me.btnCesionGenerar.Name = "btnCesionGenerar"
        Me.btnCesionGenerar.Size = New System.Drawing.Size(122, 23)
        Me.btnCesionGenerar.TabIndex = 0
        Me.btnCesionGenerar.Text = "Generar Cesión"
        '
        'LabelX135
        '
        Me.LabelX135.Location = New System.Drawing.Point(134, 18)
        Me.LabelX135.Name = "LabelX135"
        Me.LabelX135.Size = New System.Drawing.Size(95, 23)
        Me.LabelX135.TabIndex = 1
        Me.LabelX135.Text = "Estado"
        '
        'cmbCesionEstado
        '
        Me.cmbCesionEstado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCesionEstado.FormattingEnabled = True
        Me.cmbCesionEstado.Location = New System.Drawing.Point(235, 18)
        Me.cmbCesionEstado.Items.AddRange(New Object() {"SIN CESIÓN", "CON CESIÓN", "TODAS"})
        Me.cmbCesionEstado.Name = "cmbCesionEstado"
        Me.cmbCesionEstado.Size = New System.Drawing.Size(150, 23)
        Me.cmbCesionEstado.TabIndex = 2
        '
        'btnCesionFiltrar
        '
        Me.btnCesionFiltrar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCesionFiltrar.Location = New System.Drawing.Point(391, 18)
        Me.btnCesionFiltrar.Name = "btnCesionFiltrar"
        Me.btnCesionFiltrar.Size = New System.Drawing.Size(90, 23)
        Me.btnCesionFiltrar.TabIndex = 3
        Me.btnCesionFiltrar.Text = "Filtrar"
        '
        'btnCesionExportar
        '
        Me.btnCesionExportar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCesionExportar.Location = New System.Drawing.Point(487, 18)
        Me.btnCesionExportar.Name = "btnCesionExportar"
        Me.btnCesionExportar.Size = New System.Drawing.Size(90, 23)
        Me.btnCesionExportar.TabIndex = 4
        Me.btnCesionExportar.Text = "Exportar"
        '
        'chCesionPorRango
        '
        Me.chCesionPorRango.Location = New System.Drawing.Point(583, 18)
        Me.chCesionPorRango.Name = "chCesionPorRango"
        Me.chCesionPorRango.Size = New System.Drawing.Size(105, 23)
        Me.chCesionPorRango.TabIndex = 5
        Me.chCesionPorRango.Text = "Por Rango"
        '
        'dtpCesionHasta
        '
        Me.dtpCesionHasta.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpCesionHasta.Location = New System.Drawing.Point(694, 18)
        Me.dtpCesionHasta.Name = "dtpCesionHasta"
        Me.dtpCesionHasta.Size = New System.Drawing.Size(105, 23)
        Me.dtpCesionHasta.TabIndex = 6
        '
        'dtpCesionDesde
        '
        Me.dtpCesionDesde.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpCesionDesde.Location = New System.Drawing.Point(805, 18)
        Me.dtpCesionDesde.Name = "dtpCesionDesde"
        Me.dtpCesionDesde.Size = New System.Drawing.Size(105, 23)
        Me.dtpCesionDesde.TabIndex = 7
        '
        'btnCesionCerrar
        '
        Me.btnCesionCerrar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCesionCerrar.Location = New System.Drawing.Point(916, 18)
        Me.btnCesionCerrar.Name = "btnCesionCerrar"
        Me.btnCesionCerrar.Size = New System.Drawing.Size(90, 23)
        Me.btnCesionCerrar.TabIndex = 8
        Me.btnCesionCerrar.Text = "Cerrar"
        '
        'rbCesionMesActual
        '
        Me.rbCesionMesActual.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.rbCesionMesActual.Location = New System.Drawing.Point(6, 45)
        Me.rbCesionMesActual.Name = "rbCesionMesActual"
        Me.rbCesionMesActual.Checked = True
        Me.rbCesionMesActual.Size = New System.Drawing.Size(105, 23)
        Me.rbCesionMesActual.TabIndex = 9
        Me.rbCesionMesActual.Text = "Mes Actual"
        '
        'rbCesionAyer
        '
        Me.rbCesionAyer.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.rbCesionAyer.Location = New System.Drawing.Point(117, 45)
        Me.rbCesionAyer.Name = "rbCesionAyer"
        Me.rbCesionAyer.Size = New System.Drawing.Size(105, 23)
        Me.rbCesionAyer.TabIndex = 10
        Me.rbCesionAyer.Text = "Ayer"
        '
        'rbCesionHoy
        '
        Me.rbCesionHoy.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.rbCesionHoy.Location = New System.Drawing.Point(228, 45)
        Me.rbCesionHoy.Name = "rbCesionHoy"
        Me.rbCesionHoy.Size = New System.Drawing.Size(105, 23)
        Me.rbCesionHoy.TabIndex = 11
        Me.rbCesionHoy.Text = "Hoy"
        '
        'rbCesionMesAnterior
        '
        Me.rbCesionMesAnterior.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.rbCesionMesAnterior.Location = New System.Drawing.Point(339, 45)
        Me.rbCesionMesAnterior.Name = "rbCesionMesAnterior"
        Me.rbCesionMesAnterior.Size = New System.Drawing.Size(105, 23)
        Me.rbCesionMesAnterior.TabIndex = 12
        Me.rbCesionMesAnterior.Text = "Mes Anterior"
        '
        'rbCesionPeriodoActual
        '
        Me.rbCesionPeriodoActual.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.rbCesionPeriodoActual.Location = New System.Drawing.Point(450, 45)
        Me.rbCesionPeriodoActual.Name = "rbCesionPeriodoActual"
        Me.rbCesionPeriodoActual.Size = New System.Drawing.Size(105, 23)
        Me.rbCesionPeriodoActual.TabIndex = 13
        Me.rbCesionPeriodoActual.Text = "Año Actual"
        '
        'rbCesionPeriodoAnterior
        '
        Me.rbCesionPeriodoAnterior.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.rbCesionPeriodoAnterior.Location = New System.Drawing.Point(561, 45)
        Me.rbCesionPeriodoAnterior.Name = "rbCesionPeriodoAnterior"
        Me.rbCesionPeriodoAnterior.Size = New System.Drawing.Size(105, 23)
        Me.rbCesionPeriodoAnterior.TabIndex = 14
        Me.rbCesionPeriodoAnterior.Text = "Año Anterior"
        '
        'LabelX138
        '
        Me.LabelX138.Location = New System.Drawing.Point(0, 0)
        Me.LabelX138.Name = "LabelX138"
        Me.LabelX138.Size = New System.Drawing.Size(10, 10)
        Me.LabelX138.TabIndex = 15
        Me.LabelX138.Text = ""
        Me.LabelX138.Visible = False
        Me.GroupPanel28.Dock = System.Windows.Forms.DockStyle.Top
        '
        'GroupPanel27
        '
        Me.GroupPanel27.Controls.Add(Me.txtCesionTotalIva)
        Me.GroupPanel27.Controls.Add(Me.txtCesionTotalTotal)
        Me.GroupPanel27.Controls.Add(Me.txtCesionTotalNeto)
        Me.GroupPanel27.Controls.Add(Me.LabelX134)
        Me.GroupPanel27.Controls.Add(Me.LabelX133)
        Me.GroupPanel27.Controls.Add(Me.LabelX132)
        Me.GroupPanel27.Controls.Add(Me.lblCesionInfo)
        Me.GroupPanel27.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel27.Name = "GroupPanel27"
        Me.GroupPanel27.Size = New System.Drawing.Size(1200, 66)
        Me.GroupPanel27.TabIndex = 2
        '
        'lblCesionInfo
        '
        Me.lblCesionInfo.Location = New System.Drawing.Point(6, 2)
        Me.lblCesionInfo.Name = "lblCesionInfo"
        Me.lblCesionInfo.Size = New System.Drawing.Size(400, 16)
        Me.lblCesionInfo.TabIndex = 0
        Me.lblCesionInfo.Text = ""
        '
        'LabelX132
        '
        Me.LabelX132.Location = New System.Drawing.Point(6, 20)
        Me.LabelX132.Name = "LabelX132"
        Me.LabelX132.Size = New System.Drawing.Size(106, 16)
        Me.LabelX132.TabIndex = 1
        Me.LabelX132.Text = "Neto"
        '
        'LabelX133
        '
        Me.LabelX133.Location = New System.Drawing.Point(118, 20)
        Me.LabelX133.Name = "LabelX133"
        Me.LabelX133.Size = New System.Drawing.Size(106, 16)
        Me.LabelX133.TabIndex = 2
        Me.LabelX133.Text = "Total"
        '
        'LabelX134
        '
        Me.LabelX134.Location = New System.Drawing.Point(230, 20)
        Me.LabelX134.Name = "LabelX134"
        Me.LabelX134.Size = New System.Drawing.Size(106, 16)
        Me.LabelX134.TabIndex = 3
        Me.LabelX134.Text = "IVA"
        '
        'txtCesionTotalNeto
        '
        Me.txtCesionTotalNeto.ReadOnly = True
        Me.txtCesionTotalNeto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCesionTotalNeto.Location = New System.Drawing.Point(6, 38)
        Me.txtCesionTotalNeto.Name = "txtCesionTotalNeto"
        Me.txtCesionTotalNeto.Size = New System.Drawing.Size(106, 20)
        Me.txtCesionTotalNeto.TabIndex = 4
        '
        'txtCesionTotalTotal
        '
        Me.txtCesionTotalTotal.ReadOnly = True
        Me.txtCesionTotalTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCesionTotalTotal.Location = New System.Drawing.Point(118, 38)
        Me.txtCesionTotalTotal.Name = "txtCesionTotalTotal"
        Me.txtCesionTotalTotal.Size = New System.Drawing.Size(106, 20)
        Me.txtCesionTotalTotal.TabIndex = 5
        '
        'txtCesionTotalIva
        '
        Me.txtCesionTotalIva.ReadOnly = True
        Me.txtCesionTotalIva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCesionTotalIva.Location = New System.Drawing.Point(230, 38)
        Me.txtCesionTotalIva.Name = "txtCesionTotalIva"
        Me.txtCesionTotalIva.Size = New System.Drawing.Size(106, 20)
        Me.txtCesionTotalIva.TabIndex = 6
        Me.GroupPanel27.Dock = System.Windows.Forms.DockStyle.Bottom
        '
        'stiCesion
        '
        Me.stiCesion.AttachedControl = Me.SuperTabControlPanel7
        Me.stiCesion.Name = "stiCesion"
        Me.stiCesion.Text = "Cesión de Facturas"
        Me.stiCesion.Visible = False
        '
        'SuperTabControlPanel8
        '
        Me.SuperTabControlPanel8.Controls.Add(Me.DgvMovimientoFormasDePago)
        Me.SuperTabControlPanel8.Controls.Add(Me.GroupPanel29)
        Me.SuperTabControlPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel8.Location = New System.Drawing.Point(0, 26)
        Me.SuperTabControlPanel8.Name = "SuperTabControlPanel8"
        Me.SuperTabControlPanel8.Size = New System.Drawing.Size(1270, 523)
        Me.SuperTabControlPanel8.TabIndex = 16
        '
        'DgvMovimientoFormasDePago
        '
        Me.DgvMovimientoFormasDePago.AllowUserToAddRows = False
        Me.DgvMovimientoFormasDePago.AllowUserToDeleteRows = False
        Me.DgvMovimientoFormasDePago.BackgroundColor = System.Drawing.Color.White
        Me.DgvMovimientoFormasDePago.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMovimientoFormasDePago.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvMovimientoFormasDePago.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DgvMovimientoFormasDePago.Location = New System.Drawing.Point(0, 0)
        Me.DgvMovimientoFormasDePago.Name = "DgvMovimientoFormasDePago"
        Me.DgvMovimientoFormasDePago.RowHeadersWidth = 24
        Me.DgvMovimientoFormasDePago.Size = New System.Drawing.Size(1270, 400)
        Me.DgvMovimientoFormasDePago.TabIndex = 0
        '
        'GroupPanel29
        '
        Me.GroupPanel29.Controls.Add(Me.CheckBoxX24)
        Me.GroupPanel29.Controls.Add(Me.CheckBoxX21)
        Me.GroupPanel29.Controls.Add(Me.CheckBoxX20)
        Me.GroupPanel29.Controls.Add(Me.ButtonX23)
        Me.GroupPanel29.Controls.Add(Me.ButtonX21)
        Me.GroupPanel29.Controls.Add(Me.ButtonX20)
        Me.GroupPanel29.Controls.Add(Me.CheckBoxX19)
        Me.GroupPanel29.Controls.Add(Me.DateTimePicker8)
        Me.GroupPanel29.Controls.Add(Me.DateTimePicker7)
        Me.GroupPanel29.Controls.Add(Me.LabelX145)
        Me.GroupPanel29.Controls.Add(Me.ComboBox9)
        Me.GroupPanel29.Controls.Add(Me.LabelX144)
        Me.GroupPanel29.Controls.Add(Me.ComboBox8)
        Me.GroupPanel29.Controls.Add(Me.LabelX143)
        Me.GroupPanel29.Controls.Add(Me.ComboBox5)
        Me.GroupPanel29.Controls.Add(Me.LabelX142)
        Me.GroupPanel29.Controls.Add(Me.ComboBox4)
        Me.GroupPanel29.Controls.Add(Me.LabelX141)
        Me.GroupPanel29.Controls.Add(Me.CheckBoxX18)
        Me.GroupPanel29.Controls.Add(Me.IntegerInput8)
        Me.GroupPanel29.Controls.Add(Me.TextBoxX2)
        Me.GroupPanel29.Controls.Add(Me.LabelX140)
        Me.GroupPanel29.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel29.Name = "GroupPanel29"
        Me.GroupPanel29.Size = New System.Drawing.Size(714, 49)
        Me.GroupPanel29.TabIndex = 1
        '
        'LabelX140
        '
        Me.LabelX140.Location = New System.Drawing.Point(6, 18)
        Me.LabelX140.Name = "LabelX140"
        Me.LabelX140.Size = New System.Drawing.Size(95, 23)
        Me.LabelX140.TabIndex = 0
        Me.LabelX140.Text = "Text Box X"
        '
        'TextBoxX2
        '
        Me.TextBoxX2.Location = New System.Drawing.Point(0, 0)
        Me.TextBoxX2.Name = "TextBoxX2"
        Me.TextBoxX2.Size = New System.Drawing.Size(10, 10)
        Me.TextBoxX2.TabIndex = 1
        Me.TextBoxX2.Visible = False
        '
        'IntegerInput8
        '
        Me.IntegerInput8.Location = New System.Drawing.Point(0, 0)
        Me.IntegerInput8.Name = "IntegerInput8"
        Me.IntegerInput8.Size = New System.Drawing.Size(10, 10)
        Me.IntegerInput8.TabIndex = 2
        Me.IntegerInput8.Visible = False
        Me.IntegerInput8.ShowUpDown = False
        '
        'CheckBoxX18
        '
        Me.CheckBoxX18.Location = New System.Drawing.Point(0, 0)
        Me.CheckBoxX18.Name = "CheckBoxX18"
        Me.CheckBoxX18.Size = New System.Drawing.Size(10, 10)
        Me.CheckBoxX18.TabIndex = 3
        Me.CheckBoxX18.Visible = False
        Me.CheckBoxX18.Text = "Box X"
        '
        'LabelX141
        '
        Me.LabelX141.Location = New System.Drawing.Point(107, 18)
        Me.LabelX141.Name = "LabelX141"
        Me.LabelX141.Size = New System.Drawing.Size(95, 23)
        Me.LabelX141.TabIndex = 4
        Me.LabelX141.Text = "Combo Box"
        '
        'ComboBox4
        '
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Location = New System.Drawing.Point(0, 0)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(10, 10)
        Me.ComboBox4.TabIndex = 5
        Me.ComboBox4.Visible = False
        '
        'LabelX142
        '
        Me.LabelX142.Location = New System.Drawing.Point(208, 18)
        Me.LabelX142.Name = "LabelX142"
        Me.LabelX142.Size = New System.Drawing.Size(95, 23)
        Me.LabelX142.TabIndex = 6
        Me.LabelX142.Text = "Combo Box"
        '
        'ComboBox5
        '
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Location = New System.Drawing.Point(0, 0)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(10, 10)
        Me.ComboBox5.TabIndex = 7
        Me.ComboBox5.Visible = False
        '
        'LabelX143
        '
        Me.LabelX143.Location = New System.Drawing.Point(309, 18)
        Me.LabelX143.Name = "LabelX143"
        Me.LabelX143.Size = New System.Drawing.Size(95, 23)
        Me.LabelX143.TabIndex = 8
        Me.LabelX143.Text = "Combo Box"
        '
        'ComboBox8
        '
        Me.ComboBox8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox8.FormattingEnabled = True
        Me.ComboBox8.Location = New System.Drawing.Point(0, 0)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(10, 10)
        Me.ComboBox8.TabIndex = 9
        Me.ComboBox8.Visible = False
        '
        'LabelX144
        '
        Me.LabelX144.Location = New System.Drawing.Point(410, 18)
        Me.LabelX144.Name = "LabelX144"
        Me.LabelX144.Size = New System.Drawing.Size(95, 23)
        Me.LabelX144.TabIndex = 10
        Me.LabelX144.Text = "Combo Box"
        '
        'ComboBox9
        '
        Me.ComboBox9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox9.FormattingEnabled = True
        Me.ComboBox9.Location = New System.Drawing.Point(0, 0)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(10, 10)
        Me.ComboBox9.TabIndex = 11
        Me.ComboBox9.Visible = False
        '
        'LabelX145
        '
        Me.LabelX145.Location = New System.Drawing.Point(511, 18)
        Me.LabelX145.Name = "LabelX145"
        Me.LabelX145.Size = New System.Drawing.Size(95, 23)
        Me.LabelX145.TabIndex = 12
        Me.LabelX145.Text = "Desde"
        '
        'DateTimePicker7
        '
        Me.DateTimePicker7.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker7.Location = New System.Drawing.Point(0, 0)
        Me.DateTimePicker7.Name = "DateTimePicker7"
        Me.DateTimePicker7.Size = New System.Drawing.Size(10, 10)
        Me.DateTimePicker7.TabIndex = 13
        Me.DateTimePicker7.Visible = False
        '
        'DateTimePicker8
        '
        Me.DateTimePicker8.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker8.Location = New System.Drawing.Point(0, 0)
        Me.DateTimePicker8.Name = "DateTimePicker8"
        Me.DateTimePicker8.Size = New System.Drawing.Size(10, 10)
        Me.DateTimePicker8.TabIndex = 14
        Me.DateTimePicker8.Visible = False
        '
        'CheckBoxX19
        '
        Me.CheckBoxX19.Location = New System.Drawing.Point(0, 0)
        Me.CheckBoxX19.Name = "CheckBoxX19"
        Me.CheckBoxX19.Size = New System.Drawing.Size(10, 10)
        Me.CheckBoxX19.TabIndex = 15
        Me.CheckBoxX19.Visible = False
        Me.CheckBoxX19.Text = "Box X"
        '
        'ButtonX20
        '
        Me.ButtonX20.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX20.Location = New System.Drawing.Point(0, 0)
        Me.ButtonX20.Name = "ButtonX20"
        Me.ButtonX20.Size = New System.Drawing.Size(10, 10)
        Me.ButtonX20.TabIndex = 16
        Me.ButtonX20.Visible = False
        Me.ButtonX20.Text = "Button X"
        '
        'ButtonX21
        '
        Me.ButtonX21.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX21.Location = New System.Drawing.Point(0, 0)
        Me.ButtonX21.Name = "ButtonX21"
        Me.ButtonX21.Size = New System.Drawing.Size(10, 10)
        Me.ButtonX21.TabIndex = 17
        Me.ButtonX21.Visible = False
        Me.ButtonX21.Text = "Button X"
        '
        'ButtonX23
        '
        Me.ButtonX23.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX23.Location = New System.Drawing.Point(612, 18)
        Me.ButtonX23.Name = "ButtonX23"
        Me.ButtonX23.Size = New System.Drawing.Size(90, 23)
        Me.ButtonX23.TabIndex = 18
        Me.ButtonX23.Text = "Cerrar"
        '
        'CheckBoxX20
        '
        Me.CheckBoxX20.Location = New System.Drawing.Point(0, 0)
        Me.CheckBoxX20.Name = "CheckBoxX20"
        Me.CheckBoxX20.Size = New System.Drawing.Size(10, 10)
        Me.CheckBoxX20.TabIndex = 19
        Me.CheckBoxX20.Visible = False
        Me.CheckBoxX20.Text = "Box X"
        '
        'CheckBoxX21
        '
        Me.CheckBoxX21.Location = New System.Drawing.Point(0, 0)
        Me.CheckBoxX21.Name = "CheckBoxX21"
        Me.CheckBoxX21.Size = New System.Drawing.Size(10, 10)
        Me.CheckBoxX21.TabIndex = 20
        Me.CheckBoxX21.Visible = False
        Me.CheckBoxX21.Text = "Box X"
        '
        'CheckBoxX24
        '
        Me.CheckBoxX24.Location = New System.Drawing.Point(0, 0)
        Me.CheckBoxX24.Name = "CheckBoxX24"
        Me.CheckBoxX24.Size = New System.Drawing.Size(10, 10)
        Me.CheckBoxX24.TabIndex = 21
        Me.CheckBoxX24.Visible = False
        Me.CheckBoxX24.Text = "Box X"
        Me.GroupPanel29.Dock = System.Windows.Forms.DockStyle.Top
        '
        'SuperTabItemMovimientoFormasPago
        '
        Me.SuperTabItemMovimientoFormasPago.AttachedControl = Me.SuperTabControlPanel8
        Me.SuperTabItemMovimientoFormasPago.Tag = "0"
        Me.SuperTabItemMovimientoFormasPago.Name = "SuperTabItemMovimientoFormasPago"
        Me.SuperTabItemMovimientoFormasPago.Text = "Movimientos por Forma de Pago"
        Me.SuperTabItemMovimientoFormasPago.Visible = False
        '
        'SuperTabControlPanel9
        '
        Me.SuperTabControlPanel9.Controls.Add(Me.DgvListadoArt)
        Me.SuperTabControlPanel9.Controls.Add(Me.GroupPanel30)
        Me.SuperTabControlPanel9.Controls.Add(Me.GroupPanel10)
        Me.SuperTabControlPanel9.Controls.Add(Me.GroupPanel31)
        Me.SuperTabControlPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel9.Location = New System.Drawing.Point(0, 26)
        Me.SuperTabControlPanel9.Name = "SuperTabControlPanel9"
        Me.SuperTabControlPanel9.Size = New System.Drawing.Size(1270, 523)
        Me.SuperTabControlPanel9.TabIndex = 17
        '
        'DgvListadoArt
        '
        Me.DgvListadoArt.AllowUserToAddRows = False
        Me.DgvListadoArt.AllowUserToDeleteRows = False
        Me.DgvListadoArt.BackgroundColor = System.Drawing.Color.White
        Me.DgvListadoArt.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvListadoArt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvListadoArt.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DgvListadoArt.Location = New System.Drawing.Point(0, 0)
        Me.DgvListadoArt.Name = "DgvListadoArt"
        Me.DgvListadoArt.RowHeadersWidth = 24
        Me.DgvListadoArt.Size = New System.Drawing.Size(1270, 400)
        Me.DgvListadoArt.TabIndex = 0
        '
        'GroupPanel10
        '
        Me.GroupPanel10.Controls.Add(Me.CmbEstadoArticulos)
        Me.GroupPanel10.Controls.Add(Me.LabelX186)
        Me.GroupPanel10.Controls.Add(Me.CheckBoxX12)
        Me.GroupPanel10.Controls.Add(Me.CheckBoxX11)
        Me.GroupPanel10.Controls.Add(Me.CheckBoxX10)
        Me.GroupPanel10.Controls.Add(Me.CheckBoxX9)
        Me.GroupPanel10.Controls.Add(Me.ButtonX11)
        Me.GroupPanel10.Controls.Add(Me.IntegerInput4)
        Me.GroupPanel10.Controls.Add(Me.IntegerInput3)
        Me.GroupPanel10.Controls.Add(Me.DateTimePicker4)
        Me.GroupPanel10.Controls.Add(Me.DateTimePicker3)
        Me.GroupPanel10.Controls.Add(Me.CheckBoxX8)
        Me.GroupPanel10.Controls.Add(Me.ButtonX10)
        Me.GroupPanel10.Controls.Add(Me.ButtonX9)
        Me.GroupPanel10.Controls.Add(Me.ComboBox2)
        Me.GroupPanel10.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel10.Name = "GroupPanel10"
        Me.GroupPanel10.Size = New System.Drawing.Size(365, 49)
        Me.GroupPanel10.TabIndex = 1
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(0, 0)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(10, 10)
        Me.ComboBox2.TabIndex = 0
        Me.ComboBox2.Visible = False
        '
        'ButtonX9
        '
        Me.ButtonX9.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX9.Location = New System.Drawing.Point(0, 0)
        Me.ButtonX9.Name = "ButtonX9"
        Me.ButtonX9.Size = New System.Drawing.Size(10, 10)
        Me.ButtonX9.TabIndex = 1
        Me.ButtonX9.Visible = False
        Me.ButtonX9.Text = "Button X"
        '
        'ButtonX10
        '
        Me.ButtonX10.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX10.Location = New System.Drawing.Point(6, 18)
        Me.ButtonX10.Name = "ButtonX10"
        Me.ButtonX10.Size = New System.Drawing.Size(90, 23)
        Me.ButtonX10.TabIndex = 2
        Me.ButtonX10.Text = "Cerrar"
        '
        'CheckBoxX8
        '
        Me.CheckBoxX8.Location = New System.Drawing.Point(0, 0)
        Me.CheckBoxX8.Name = "CheckBoxX8"
        Me.CheckBoxX8.Size = New System.Drawing.Size(10, 10)
        Me.CheckBoxX8.TabIndex = 3
        Me.CheckBoxX8.Visible = False
        Me.CheckBoxX8.Text = "Box X"
        '
        'DateTimePicker3
        '
        Me.DateTimePicker3.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker3.Location = New System.Drawing.Point(0, 0)
        Me.DateTimePicker3.Name = "DateTimePicker3"
        Me.DateTimePicker3.Size = New System.Drawing.Size(10, 10)
        Me.DateTimePicker3.TabIndex = 4
        Me.DateTimePicker3.Visible = False
        '
        'DateTimePicker4
        '
        Me.DateTimePicker4.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker4.Location = New System.Drawing.Point(0, 0)
        Me.DateTimePicker4.Name = "DateTimePicker4"
        Me.DateTimePicker4.Size = New System.Drawing.Size(10, 10)
        Me.DateTimePicker4.TabIndex = 5
        Me.DateTimePicker4.Visible = False
        '
        'IntegerInput3
        '
        Me.IntegerInput3.Location = New System.Drawing.Point(0, 0)
        Me.IntegerInput3.Name = "IntegerInput3"
        Me.IntegerInput3.Size = New System.Drawing.Size(10, 10)
        Me.IntegerInput3.TabIndex = 6
        Me.IntegerInput3.Visible = False
        Me.IntegerInput3.ShowUpDown = False
        '
        'IntegerInput4
        '
        Me.IntegerInput4.Location = New System.Drawing.Point(0, 0)
        Me.IntegerInput4.Name = "IntegerInput4"
        Me.IntegerInput4.Size = New System.Drawing.Size(10, 10)
        Me.IntegerInput4.TabIndex = 7
        Me.IntegerInput4.Visible = False
        Me.IntegerInput4.ShowUpDown = False
        '
        'ButtonX11
        '
        Me.ButtonX11.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX11.Location = New System.Drawing.Point(0, 0)
        Me.ButtonX11.Name = "ButtonX11"
        Me.ButtonX11.Size = New System.Drawing.Size(10, 10)
        Me.ButtonX11.TabIndex = 8
        Me.ButtonX11.Visible = False
        Me.ButtonX11.Text = "Button X"
        '
        'CheckBoxX9
        '
        Me.CheckBoxX9.Location = New System.Drawing.Point(0, 0)
        Me.CheckBoxX9.Name = "CheckBoxX9"
        Me.CheckBoxX9.Size = New System.Drawing.Size(10, 10)
        Me.CheckBoxX9.TabIndex = 9
        Me.CheckBoxX9.Visible = False
        Me.CheckBoxX9.Text = "Box X"
        '
        'CheckBoxX10
        '
        Me.CheckBoxX10.Location = New System.Drawing.Point(0, 0)
        Me.CheckBoxX10.Name = "CheckBoxX10"
        Me.CheckBoxX10.Size = New System.Drawing.Size(10, 10)
        Me.CheckBoxX10.TabIndex = 10
        Me.CheckBoxX10.Visible = False
        Me.CheckBoxX10.Text = "Box X"
        '
        'CheckBoxX11
        '
        Me.CheckBoxX11.Location = New System.Drawing.Point(0, 0)
        Me.CheckBoxX11.Name = "CheckBoxX11"
        Me.CheckBoxX11.Size = New System.Drawing.Size(10, 10)
        Me.CheckBoxX11.TabIndex = 11
        Me.CheckBoxX11.Visible = False
        Me.CheckBoxX11.Text = "Box X"
        '
        'CheckBoxX12
        '
        Me.CheckBoxX12.Location = New System.Drawing.Point(0, 0)
        Me.CheckBoxX12.Name = "CheckBoxX12"
        Me.CheckBoxX12.Size = New System.Drawing.Size(10, 10)
        Me.CheckBoxX12.TabIndex = 12
        Me.CheckBoxX12.Visible = False
        Me.CheckBoxX12.Text = "Box X"
        '
        'LabelX186
        '
        Me.LabelX186.Location = New System.Drawing.Point(102, 18)
        Me.LabelX186.Name = "LabelX186"
        Me.LabelX186.Size = New System.Drawing.Size(95, 23)
        Me.LabelX186.TabIndex = 13
        Me.LabelX186.Text = "Estado"
        '
        'CmbEstadoArticulos
        '
        Me.CmbEstadoArticulos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbEstadoArticulos.FormattingEnabled = True
        Me.CmbEstadoArticulos.Location = New System.Drawing.Point(203, 18)
        Me.CmbEstadoArticulos.Items.AddRange(New Object() {"TODOS", "ACTIVOS", "INACTIVOS"})
        Me.CmbEstadoArticulos.Name = "CmbEstadoArticulos"
        Me.CmbEstadoArticulos.Size = New System.Drawing.Size(150, 23)
        Me.CmbEstadoArticulos.TabIndex = 14
        Me.GroupPanel10.Dock = System.Windows.Forms.DockStyle.Top
        '
        'GroupPanel31
        '
        Me.GroupPanel31.Controls.Add(Me.btnExportarArt)
        Me.GroupPanel31.Controls.Add(Me.btnFiltrarArt)
        Me.GroupPanel31.Controls.Add(Me.cmbListaPrecioArt)
        Me.GroupPanel31.Controls.Add(Me.LabelX157)
        Me.GroupPanel31.Controls.Add(Me.cmbBodArt)
        Me.GroupPanel31.Controls.Add(Me.LabelX156)
        Me.GroupPanel31.Controls.Add(Me.cmbCaracteristicaArt)
        Me.GroupPanel31.Controls.Add(Me.LabelX155)
        Me.GroupPanel31.Controls.Add(Me.cmbFamArt)
        Me.GroupPanel31.Controls.Add(Me.LabelX154)
        Me.GroupPanel31.Controls.Add(Me.cmbSubFamArt)
        Me.GroupPanel31.Controls.Add(Me.LabelX153)
        Me.GroupPanel31.Controls.Add(Me.CmbbusquedaArt)
        Me.GroupPanel31.Controls.Add(Me.LabelX152)
        Me.GroupPanel31.Controls.Add(Me.TxtBusqueda)
        Me.GroupPanel31.Controls.Add(Me.ButtonX24)
        Me.GroupPanel31.Controls.Add(Me.cmbComercio)
        Me.GroupPanel31.Controls.Add(Me.LabelX158)
        Me.GroupPanel31.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel31.Name = "GroupPanel31"
        Me.GroupPanel31.Size = New System.Drawing.Size(1040, 103)
        Me.GroupPanel31.TabIndex = 1
        '
        'LabelX158
        '
        Me.LabelX158.Location = New System.Drawing.Point(6, 18)
        Me.LabelX158.Name = "LabelX158"
        Me.LabelX158.Size = New System.Drawing.Size(95, 23)
        Me.LabelX158.TabIndex = 0
        Me.LabelX158.Text = "Comercio"
        '
        'cmbComercio
        '
        Me.cmbComercio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbComercio.FormattingEnabled = True
        Me.cmbComercio.Location = New System.Drawing.Point(107, 18)
        Me.cmbComercio.Items.AddRange(New Object() {"TODOS", "JUMPSELLER", "WOOCOMMERCE"})
        Me.cmbComercio.Name = "cmbComercio"
        Me.cmbComercio.Size = New System.Drawing.Size(150, 23)
        Me.cmbComercio.TabIndex = 1
        '
        'ButtonX24
        '
        Me.ButtonX24.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX24.Location = New System.Drawing.Point(263, 18)
        Me.ButtonX24.Name = "ButtonX24"
        Me.ButtonX24.Size = New System.Drawing.Size(90, 23)
        Me.ButtonX24.TabIndex = 2
        Me.ButtonX24.Text = "Cerrar"
        '
        'TxtBusqueda
        '
        Me.TxtBusqueda.Location = New System.Drawing.Point(359, 18)
        Me.TxtBusqueda.Name = "TxtBusqueda"
        Me.TxtBusqueda.Size = New System.Drawing.Size(110, 23)
        Me.TxtBusqueda.TabIndex = 3
        '
        'LabelX152
        '
        Me.LabelX152.Location = New System.Drawing.Point(475, 18)
        Me.LabelX152.Name = "LabelX152"
        Me.LabelX152.Size = New System.Drawing.Size(95, 23)
        Me.LabelX152.TabIndex = 4
        Me.LabelX152.Text = "Búsqueda"
        '
        'CmbbusquedaArt
        '
        Me.CmbbusquedaArt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbbusquedaArt.FormattingEnabled = True
        Me.CmbbusquedaArt.Location = New System.Drawing.Point(576, 18)
        Me.CmbbusquedaArt.Items.AddRange(New Object() {"(SELECCIONE)", "TODOS", "CODIGO", "CODIGO DE BARRAS", "NOMBRE"})
        Me.CmbbusquedaArt.Name = "CmbbusquedaArt"
        Me.CmbbusquedaArt.Size = New System.Drawing.Size(150, 23)
        Me.CmbbusquedaArt.TabIndex = 5
        '
        'LabelX153
        '
        Me.LabelX153.Location = New System.Drawing.Point(732, 18)
        Me.LabelX153.Name = "LabelX153"
        Me.LabelX153.Size = New System.Drawing.Size(95, 23)
        Me.LabelX153.TabIndex = 6
        Me.LabelX153.Text = "Subfamilia"
        '
        'cmbSubFamArt
        '
        Me.cmbSubFamArt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSubFamArt.FormattingEnabled = True
        Me.cmbSubFamArt.Location = New System.Drawing.Point(833, 18)
        Me.cmbSubFamArt.Name = "cmbSubFamArt"
        Me.cmbSubFamArt.Size = New System.Drawing.Size(150, 23)
        Me.cmbSubFamArt.TabIndex = 7
        '
        'LabelX154
        '
        Me.LabelX154.Location = New System.Drawing.Point(6, 45)
        Me.LabelX154.Name = "LabelX154"
        Me.LabelX154.Size = New System.Drawing.Size(95, 23)
        Me.LabelX154.TabIndex = 8
        Me.LabelX154.Text = "Familia"
        '
        'cmbFamArt
        '
        Me.cmbFamArt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFamArt.FormattingEnabled = True
        Me.cmbFamArt.Location = New System.Drawing.Point(107, 45)
        Me.cmbFamArt.Name = "cmbFamArt"
        Me.cmbFamArt.Size = New System.Drawing.Size(150, 23)
        Me.cmbFamArt.TabIndex = 9
        '
        'LabelX155
        '
        Me.LabelX155.Location = New System.Drawing.Point(263, 45)
        Me.LabelX155.Name = "LabelX155"
        Me.LabelX155.Size = New System.Drawing.Size(95, 23)
        Me.LabelX155.TabIndex = 10
        Me.LabelX155.Text = "Característica"
        '
        'cmbCaracteristicaArt
        '
        Me.cmbCaracteristicaArt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCaracteristicaArt.FormattingEnabled = True
        Me.cmbCaracteristicaArt.Location = New System.Drawing.Point(364, 45)
        Me.cmbCaracteristicaArt.Name = "cmbCaracteristicaArt"
        Me.cmbCaracteristicaArt.Size = New System.Drawing.Size(150, 23)
        Me.cmbCaracteristicaArt.TabIndex = 11
        '
        'LabelX156
        '
        Me.LabelX156.Location = New System.Drawing.Point(520, 45)
        Me.LabelX156.Name = "LabelX156"
        Me.LabelX156.Size = New System.Drawing.Size(95, 23)
        Me.LabelX156.TabIndex = 12
        Me.LabelX156.Text = "Bodega"
        '
        'cmbBodArt
        '
        Me.cmbBodArt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBodArt.FormattingEnabled = True
        Me.cmbBodArt.Location = New System.Drawing.Point(621, 45)
        Me.cmbBodArt.Name = "cmbBodArt"
        Me.cmbBodArt.Size = New System.Drawing.Size(150, 23)
        Me.cmbBodArt.TabIndex = 13
        '
        'LabelX157
        '
        Me.LabelX157.Location = New System.Drawing.Point(777, 45)
        Me.LabelX157.Name = "LabelX157"
        Me.LabelX157.Size = New System.Drawing.Size(95, 23)
        Me.LabelX157.TabIndex = 14
        Me.LabelX157.Text = "Lista de Precio"
        '
        'cmbListaPrecioArt
        '
        Me.cmbListaPrecioArt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbListaPrecioArt.FormattingEnabled = True
        Me.cmbListaPrecioArt.Location = New System.Drawing.Point(878, 45)
        Me.cmbListaPrecioArt.Name = "cmbListaPrecioArt"
        Me.cmbListaPrecioArt.Size = New System.Drawing.Size(150, 23)
        Me.cmbListaPrecioArt.TabIndex = 15
        '
        'btnFiltrarArt
        '
        Me.btnFiltrarArt.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnFiltrarArt.Location = New System.Drawing.Point(6, 72)
        Me.btnFiltrarArt.Name = "btnFiltrarArt"
        Me.btnFiltrarArt.Size = New System.Drawing.Size(90, 23)
        Me.btnFiltrarArt.TabIndex = 16
        Me.btnFiltrarArt.Text = "Filtrar"
        '
        'btnExportarArt
        '
        Me.btnExportarArt.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnExportarArt.Location = New System.Drawing.Point(102, 72)
        Me.btnExportarArt.Name = "btnExportarArt"
        Me.btnExportarArt.Size = New System.Drawing.Size(90, 23)
        Me.btnExportarArt.TabIndex = 17
        Me.btnExportarArt.Text = "Exportar"
        Me.GroupPanel31.Dock = System.Windows.Forms.DockStyle.Top
        '
        'GroupPanel30
        '
        Me.GroupPanel30.Controls.Add(Me.TextBox30)
        Me.GroupPanel30.Controls.Add(Me.TextBox29)
        Me.GroupPanel30.Controls.Add(Me.TextBox28)
        Me.GroupPanel30.Controls.Add(Me.TextBox26)
        Me.GroupPanel30.Controls.Add(Me.TextBox24)
        Me.GroupPanel30.Controls.Add(Me.TextBox22)
        Me.GroupPanel30.Controls.Add(Me.LabelX151)
        Me.GroupPanel30.Controls.Add(Me.LabelX150)
        Me.GroupPanel30.Controls.Add(Me.LabelX149)
        Me.GroupPanel30.Controls.Add(Me.LabelX148)
        Me.GroupPanel30.Controls.Add(Me.LabelX147)
        Me.GroupPanel30.Controls.Add(Me.LabelX146)
        Me.GroupPanel30.Controls.Add(Me.lblInfoArt)
        Me.GroupPanel30.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel30.Name = "GroupPanel30"
        Me.GroupPanel30.Size = New System.Drawing.Size(1200, 66)
        Me.GroupPanel30.TabIndex = 2
        '
        'lblInfoArt
        '
        Me.lblInfoArt.Location = New System.Drawing.Point(6, 2)
        Me.lblInfoArt.Name = "lblInfoArt"
        Me.lblInfoArt.Size = New System.Drawing.Size(400, 16)
        Me.lblInfoArt.TabIndex = 0
        Me.lblInfoArt.Text = ""
        '
        'LabelX146
        '
        Me.LabelX146.Location = New System.Drawing.Point(0, 0)
        Me.LabelX146.Name = "LabelX146"
        Me.LabelX146.Size = New System.Drawing.Size(10, 10)
        Me.LabelX146.TabIndex = 1
        Me.LabelX146.Text = ""
        Me.LabelX146.Visible = False
        '
        'LabelX147
        '
        Me.LabelX147.Location = New System.Drawing.Point(0, 0)
        Me.LabelX147.Name = "LabelX147"
        Me.LabelX147.Size = New System.Drawing.Size(10, 10)
        Me.LabelX147.TabIndex = 2
        Me.LabelX147.Text = ""
        Me.LabelX147.Visible = False
        '
        'LabelX148
        '
        Me.LabelX148.Location = New System.Drawing.Point(0, 0)
        Me.LabelX148.Name = "LabelX148"
        Me.LabelX148.Size = New System.Drawing.Size(10, 10)
        Me.LabelX148.TabIndex = 3
        Me.LabelX148.Text = ""
        Me.LabelX148.Visible = False
        '
        'LabelX149
        '
        Me.LabelX149.Location = New System.Drawing.Point(0, 0)
        Me.LabelX149.Name = "LabelX149"
        Me.LabelX149.Size = New System.Drawing.Size(10, 10)
        Me.LabelX149.TabIndex = 4
        Me.LabelX149.Text = ""
        Me.LabelX149.Visible = False
        '
        'LabelX150
        '
        Me.LabelX150.Location = New System.Drawing.Point(0, 0)
        Me.LabelX150.Name = "LabelX150"
        Me.LabelX150.Size = New System.Drawing.Size(10, 10)
        Me.LabelX150.TabIndex = 5
        Me.LabelX150.Text = ""
        Me.LabelX150.Visible = False
        '
        'LabelX151
        '
        Me.LabelX151.Location = New System.Drawing.Point(0, 0)
        Me.LabelX151.Name = "LabelX151"
        Me.LabelX151.Size = New System.Drawing.Size(10, 10)
        Me.LabelX151.TabIndex = 6
        Me.LabelX151.Text = ""
        Me.LabelX151.Visible = False
        '
        'TextBox22
        '
        Me.TextBox22.ReadOnly = True
        Me.TextBox22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox22.Location = New System.Drawing.Point(0, 0)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(10, 10)
        Me.TextBox22.TabIndex = 7
        Me.TextBox22.Visible = False
        '
        'TextBox24
        '
        Me.TextBox24.ReadOnly = True
        Me.TextBox24.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox24.Location = New System.Drawing.Point(0, 0)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(10, 10)
        Me.TextBox24.TabIndex = 8
        Me.TextBox24.Visible = False
        '
        'TextBox26
        '
        Me.TextBox26.ReadOnly = True
        Me.TextBox26.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox26.Location = New System.Drawing.Point(0, 0)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(10, 10)
        Me.TextBox26.TabIndex = 9
        Me.TextBox26.Visible = False
        '
        'TextBox28
        '
        Me.TextBox28.ReadOnly = True
        Me.TextBox28.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox28.Location = New System.Drawing.Point(0, 0)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(10, 10)
        Me.TextBox28.TabIndex = 10
        Me.TextBox28.Visible = False
        '
        'TextBox29
        '
        Me.TextBox29.ReadOnly = True
        Me.TextBox29.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox29.Location = New System.Drawing.Point(0, 0)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(10, 10)
        Me.TextBox29.TabIndex = 11
        Me.TextBox29.Visible = False
        '
        'TextBox30
        '
        Me.TextBox30.ReadOnly = True
        Me.TextBox30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox30.Location = New System.Drawing.Point(0, 0)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(10, 10)
        Me.TextBox30.TabIndex = 12
        Me.TextBox30.Visible = False
        Me.GroupPanel30.Dock = System.Windows.Forms.DockStyle.Bottom
        '
        'SuperTabItemArticulos
        '
        Me.SuperTabItemArticulos.AttachedControl = Me.SuperTabControlPanel9
        Me.SuperTabItemArticulos.Tag = "0"
        Me.SuperTabItemArticulos.Name = "SuperTabItemArticulos"
        Me.SuperTabItemArticulos.Text = "Listado Articulos"
        Me.SuperTabItemArticulos.Visible = False
        '
        'SuperTabControlPanel10
        '
        Me.SuperTabControlPanel10.Controls.Add(Me.dgvListaOportunidades)
        Me.SuperTabControlPanel10.Controls.Add(Me.GroupPanel33)
        Me.SuperTabControlPanel10.Controls.Add(Me.GroupPanel32)
        Me.SuperTabControlPanel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel10.Location = New System.Drawing.Point(0, 26)
        Me.SuperTabControlPanel10.Name = "SuperTabControlPanel10"
        Me.SuperTabControlPanel10.Size = New System.Drawing.Size(1270, 523)
        Me.SuperTabControlPanel10.TabIndex = 18
        '
        'dgvListaOportunidades
        '
        Me.dgvListaOportunidades.AllowUserToAddRows = False
        Me.dgvListaOportunidades.AllowUserToDeleteRows = False
        Me.dgvListaOportunidades.BackgroundColor = System.Drawing.Color.White
        Me.dgvListaOportunidades.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvListaOportunidades.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvListaOportunidades.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvListaOportunidades.Location = New System.Drawing.Point(0, 0)
        Me.dgvListaOportunidades.Name = "dgvListaOportunidades"
        Me.dgvListaOportunidades.RowHeadersWidth = 24
        Me.dgvListaOportunidades.Size = New System.Drawing.Size(1270, 400)
        Me.dgvListaOportunidades.TabIndex = 0
        '
        'GroupPanel33
        '
        Me.GroupPanel33.Controls.Add(Me.CmbVendedorOportunidad)
        Me.GroupPanel33.Controls.Add(Me.LabelX173)
        Me.GroupPanel33.Controls.Add(Me.CmbActividadOpor)
        Me.GroupPanel33.Controls.Add(Me.LabelX169)
        Me.GroupPanel33.Controls.Add(Me.BtnEliminaOportunidad)
        Me.GroupPanel33.Controls.Add(Me.btnEstadoOpor)
        Me.GroupPanel33.Controls.Add(Me.btnActividadOpor)
        Me.GroupPanel33.Controls.Add(Me.btnCotizaOpor)
        Me.GroupPanel33.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel33.Name = "GroupPanel33"
        Me.GroupPanel33.Size = New System.Drawing.Size(1021, 76)
        Me.GroupPanel33.TabIndex = 1
        '
        'btnCotizaOpor
        '
        Me.btnCotizaOpor.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCotizaOpor.Location = New System.Drawing.Point(6, 18)
        Me.btnCotizaOpor.Name = "btnCotizaOpor"
        Me.btnCotizaOpor.Size = New System.Drawing.Size(90, 23)
        Me.btnCotizaOpor.TabIndex = 0
        Me.btnCotizaOpor.Text = "Cotizar"
        '
        'btnActividadOpor
        '
        Me.btnActividadOpor.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnActividadOpor.Location = New System.Drawing.Point(102, 18)
        Me.btnActividadOpor.Name = "btnActividadOpor"
        Me.btnActividadOpor.Size = New System.Drawing.Size(90, 23)
        Me.btnActividadOpor.TabIndex = 1
        Me.btnActividadOpor.Text = "Actividad"
        '
        'btnEstadoOpor
        '
        Me.btnEstadoOpor.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnEstadoOpor.Location = New System.Drawing.Point(198, 18)
        Me.btnEstadoOpor.Name = "btnEstadoOpor"
        Me.btnEstadoOpor.Size = New System.Drawing.Size(90, 23)
        Me.btnEstadoOpor.TabIndex = 2
        Me.btnEstadoOpor.Text = "Estado"
        '
        'BtnEliminaOportunidad
        '
        Me.BtnEliminaOportunidad.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnEliminaOportunidad.Location = New System.Drawing.Point(294, 18)
        Me.BtnEliminaOportunidad.Name = "BtnEliminaOportunidad"
        Me.BtnEliminaOportunidad.Size = New System.Drawing.Size(90, 23)
        Me.BtnEliminaOportunidad.TabIndex = 3
        Me.BtnEliminaOportunidad.Text = "Eliminar"
        '
        'LabelX169
        '
        Me.LabelX169.Location = New System.Drawing.Point(390, 18)
        Me.LabelX169.Name = "LabelX169"
        Me.LabelX169.Size = New System.Drawing.Size(95, 23)
        Me.LabelX169.TabIndex = 4
        Me.LabelX169.Text = "Actividad"
        '
        'CmbActividadOpor
        '
        Me.CmbActividadOpor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbActividadOpor.FormattingEnabled = True
        Me.CmbActividadOpor.Location = New System.Drawing.Point(491, 18)
        Me.CmbActividadOpor.Items.AddRange(New Object() {"TODAS", "CON ACTIVIDAD", "SIN ACTIVIDAD"})
        Me.CmbActividadOpor.Name = "CmbActividadOpor"
        Me.CmbActividadOpor.Size = New System.Drawing.Size(150, 23)
        Me.CmbActividadOpor.TabIndex = 5
        '
        'LabelX173
        '
        Me.LabelX173.Location = New System.Drawing.Point(647, 18)
        Me.LabelX173.Name = "LabelX173"
        Me.LabelX173.Size = New System.Drawing.Size(95, 23)
        Me.LabelX173.TabIndex = 6
        Me.LabelX173.Text = "Vendedor"
        '
        'CmbVendedorOportunidad
        '
        Me.CmbVendedorOportunidad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbVendedorOportunidad.FormattingEnabled = True
        Me.CmbVendedorOportunidad.Location = New System.Drawing.Point(748, 18)
        Me.CmbVendedorOportunidad.Name = "CmbVendedorOportunidad"
        Me.CmbVendedorOportunidad.Size = New System.Drawing.Size(150, 23)
        Me.CmbVendedorOportunidad.TabIndex = 7
        '
        'chbAñoActualOpor
        '
        Me.chbAñoActualOpor.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chbAñoActualOpor.Location = New System.Drawing.Point(117, 72)
        Me.chbAñoActualOpor.Name = "chbAñoActualOpor"
        Me.chbAñoActualOpor.Size = New System.Drawing.Size(105, 23)
        Me.chbAñoActualOpor.TabIndex = 8
        Me.chbAñoActualOpor.Text = "Año Actual"
        '
        'chbAñoAntOpor
        '
        Me.chbAñoAntOpor.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chbAñoAntOpor.Location = New System.Drawing.Point(228, 72)
        Me.chbAñoAntOpor.Name = "chbAñoAntOpor"
        Me.chbAñoAntOpor.Size = New System.Drawing.Size(105, 23)
        Me.chbAñoAntOpor.TabIndex = 9
        Me.chbAñoAntOpor.Text = "Año Anterior"
        Me.GroupPanel33.Dock = System.Windows.Forms.DockStyle.Top
        '
        'GroupPanel32
        '
        Me.GroupPanel32.Controls.Add(Me.chbAñoAntOpor)
        Me.GroupPanel32.Controls.Add(Me.chbAñoActualOpor)
        Me.GroupPanel32.Controls.Add(Me.chbMesAntOpor)
        Me.GroupPanel32.Controls.Add(Me.chbHoyOpor)
        Me.GroupPanel32.Controls.Add(Me.chbMesActualOpor)
        Me.GroupPanel32.Controls.Add(Me.ButtonX27)
        Me.GroupPanel32.Controls.Add(Me.btnExportOpor)
        Me.GroupPanel32.Controls.Add(Me.btnFiltraOpor)
        Me.GroupPanel32.Controls.Add(Me.cmbProbabilidad)
        Me.GroupPanel32.Controls.Add(Me.LabelX163)
        Me.GroupPanel32.Controls.Add(Me.cmbCanal)
        Me.GroupPanel32.Controls.Add(Me.LabelX162)
        Me.GroupPanel32.Controls.Add(Me.cmbEstado)
        Me.GroupPanel32.Controls.Add(Me.LabelX161)
        Me.GroupPanel32.Controls.Add(Me.chbAyerOpor)
        Me.GroupPanel32.Controls.Add(Me.chbRangoOpor)
        Me.GroupPanel32.Controls.Add(Me.dtpHastaOpor)
        Me.GroupPanel32.Controls.Add(Me.dtpDesdeOpor)
        Me.GroupPanel32.Controls.Add(Me.LabelX164)
        Me.GroupPanel32.Controls.Add(Me.LabelX159)
        Me.GroupPanel32.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel32.Name = "GroupPanel32"
        Me.GroupPanel32.Size = New System.Drawing.Size(1036, 103)
        Me.GroupPanel32.TabIndex = 1
        '
        'LabelX159
        '
        Me.LabelX159.Location = New System.Drawing.Point(6, 18)
        Me.LabelX159.Name = "LabelX159"
        Me.LabelX159.Size = New System.Drawing.Size(95, 23)
        Me.LabelX159.TabIndex = 0
        Me.LabelX159.Text = "Desde"
        '
        'LabelX164
        '
        Me.LabelX164.Location = New System.Drawing.Point(0, 0)
        Me.LabelX164.Name = "LabelX164"
        Me.LabelX164.Size = New System.Drawing.Size(10, 10)
        Me.LabelX164.TabIndex = 1
        Me.LabelX164.Text = ""
        Me.LabelX164.Visible = False
        '
        'dtpDesdeOpor
        '
        Me.dtpDesdeOpor.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDesdeOpor.Location = New System.Drawing.Point(107, 18)
        Me.dtpDesdeOpor.Name = "dtpDesdeOpor"
        Me.dtpDesdeOpor.Size = New System.Drawing.Size(105, 23)
        Me.dtpDesdeOpor.TabIndex = 2
        '
        'dtpHastaOpor
        '
        Me.dtpHastaOpor.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpHastaOpor.Location = New System.Drawing.Point(218, 18)
        Me.dtpHastaOpor.Name = "dtpHastaOpor"
        Me.dtpHastaOpor.Size = New System.Drawing.Size(105, 23)
        Me.dtpHastaOpor.TabIndex = 3
        '
        'chbRangoOpor
        '
        Me.chbRangoOpor.Location = New System.Drawing.Point(329, 18)
        Me.chbRangoOpor.Name = "chbRangoOpor"
        Me.chbRangoOpor.Size = New System.Drawing.Size(105, 23)
        Me.chbRangoOpor.TabIndex = 4
        Me.chbRangoOpor.Text = "Por Rango"
        '
        'chbAyerOpor
        '
        Me.chbAyerOpor.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chbAyerOpor.Location = New System.Drawing.Point(440, 18)
        Me.chbAyerOpor.Name = "chbAyerOpor"
        Me.chbAyerOpor.Size = New System.Drawing.Size(105, 23)
        Me.chbAyerOpor.TabIndex = 5
        Me.chbAyerOpor.Text = "Ayer"
        '
        'LabelX161
        '
        Me.LabelX161.Location = New System.Drawing.Point(551, 18)
        Me.LabelX161.Name = "LabelX161"
        Me.LabelX161.Size = New System.Drawing.Size(95, 23)
        Me.LabelX161.TabIndex = 6
        Me.LabelX161.Text = "Estado"
        '
        'cmbEstado
        '
        Me.cmbEstado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEstado.FormattingEnabled = True
        Me.cmbEstado.Location = New System.Drawing.Point(652, 18)
        Me.cmbEstado.Name = "cmbEstado"
        Me.cmbEstado.Size = New System.Drawing.Size(150, 23)
        Me.cmbEstado.TabIndex = 7
        '
        'LabelX162
        '
        Me.LabelX162.Location = New System.Drawing.Point(6, 45)
        Me.LabelX162.Name = "LabelX162"
        Me.LabelX162.Size = New System.Drawing.Size(95, 23)
        Me.LabelX162.TabIndex = 8
        Me.LabelX162.Text = "Canal"
        '
        'cmbCanal
        '
        Me.cmbCanal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCanal.FormattingEnabled = True
        Me.cmbCanal.Location = New System.Drawing.Point(107, 45)
        Me.cmbCanal.Name = "cmbCanal"
        Me.cmbCanal.Size = New System.Drawing.Size(150, 23)
        Me.cmbCanal.TabIndex = 9
        '
        'LabelX163
        '
        Me.LabelX163.Location = New System.Drawing.Point(263, 45)
        Me.LabelX163.Name = "LabelX163"
        Me.LabelX163.Size = New System.Drawing.Size(95, 23)
        Me.LabelX163.TabIndex = 10
        Me.LabelX163.Text = "Probabilidad"
        '
        'cmbProbabilidad
        '
        Me.cmbProbabilidad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProbabilidad.FormattingEnabled = True
        Me.cmbProbabilidad.Location = New System.Drawing.Point(364, 45)
        Me.cmbProbabilidad.Name = "cmbProbabilidad"
        Me.cmbProbabilidad.Size = New System.Drawing.Size(150, 23)
        Me.cmbProbabilidad.TabIndex = 11
        '
        'btnFiltraOpor
        '
        Me.btnFiltraOpor.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnFiltraOpor.Location = New System.Drawing.Point(520, 45)
        Me.btnFiltraOpor.Name = "btnFiltraOpor"
        Me.btnFiltraOpor.Size = New System.Drawing.Size(90, 23)
        Me.btnFiltraOpor.TabIndex = 12
        Me.btnFiltraOpor.Text = "Filtrar"
        '
        'btnExportOpor
        '
        Me.btnExportOpor.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnExportOpor.Location = New System.Drawing.Point(616, 45)
        Me.btnExportOpor.Name = "btnExportOpor"
        Me.btnExportOpor.Size = New System.Drawing.Size(90, 23)
        Me.btnExportOpor.TabIndex = 13
        Me.btnExportOpor.Text = "Exportar"
        '
        'ButtonX27
        '
        Me.ButtonX27.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX27.Location = New System.Drawing.Point(712, 45)
        Me.ButtonX27.Name = "ButtonX27"
        Me.ButtonX27.Size = New System.Drawing.Size(90, 23)
        Me.ButtonX27.TabIndex = 14
        Me.ButtonX27.Text = "Cerrar"
        '
        'chbMesActualOpor
        '
        Me.chbMesActualOpor.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chbMesActualOpor.Location = New System.Drawing.Point(808, 45)
        Me.chbMesActualOpor.Name = "chbMesActualOpor"
        Me.chbMesActualOpor.Size = New System.Drawing.Size(105, 23)
        Me.chbMesActualOpor.TabIndex = 15
        Me.chbMesActualOpor.Text = "Mes Actual"
        '
        'chbHoyOpor
        '
        Me.chbHoyOpor.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chbHoyOpor.Location = New System.Drawing.Point(919, 45)
        Me.chbHoyOpor.Name = "chbHoyOpor"
        Me.chbHoyOpor.Size = New System.Drawing.Size(105, 23)
        Me.chbHoyOpor.TabIndex = 16
        Me.chbHoyOpor.Text = "Hoy"
        '
        'chbMesAntOpor
        '
        Me.chbMesAntOpor.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chbMesAntOpor.Location = New System.Drawing.Point(6, 72)
        Me.chbMesAntOpor.Name = "chbMesAntOpor"
        Me.chbMesAntOpor.Size = New System.Drawing.Size(105, 23)
        Me.chbMesAntOpor.TabIndex = 17
        Me.chbMesAntOpor.Text = "Mes Anterior"
        Me.GroupPanel32.Dock = System.Windows.Forms.DockStyle.Top
        '
        'SuperTabItemOportunidades
        '
        Me.SuperTabItemOportunidades.AttachedControl = Me.SuperTabControlPanel10
        Me.SuperTabItemOportunidades.Tag = "0"
        Me.SuperTabItemOportunidades.Name = "SuperTabItemOportunidades"
        Me.SuperTabItemOportunidades.Text = "OPORTUNIDADES"
        Me.SuperTabItemOportunidades.Visible = False
        '
        'SuperTabControlPanel11
        '
        Me.SuperTabControlPanel11.Controls.Add(Me.DgvListaActividades)
        Me.SuperTabControlPanel11.Controls.Add(Me.GroupPanel34)
        Me.SuperTabControlPanel11.Controls.Add(Me.GroupPanel35)
        Me.SuperTabControlPanel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel11.Location = New System.Drawing.Point(0, 26)
        Me.SuperTabControlPanel11.Name = "SuperTabControlPanel11"
        Me.SuperTabControlPanel11.Size = New System.Drawing.Size(1270, 523)
        Me.SuperTabControlPanel11.TabIndex = 19
        '
        'DgvListaActividades
        '
        Me.DgvListaActividades.AllowUserToAddRows = False
        Me.DgvListaActividades.AllowUserToDeleteRows = False
        Me.DgvListaActividades.BackgroundColor = System.Drawing.Color.White
        Me.DgvListaActividades.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvListaActividades.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvListaActividades.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DgvListaActividades.Location = New System.Drawing.Point(0, 0)
        Me.DgvListaActividades.Name = "DgvListaActividades"
        Me.DgvListaActividades.RowHeadersWidth = 24
        Me.DgvListaActividades.Size = New System.Drawing.Size(1270, 400)
        Me.DgvListaActividades.TabIndex = 0
        '
        'GroupPanel34
        '
        Me.GroupPanel34.Controls.Add(Me.ChbMañanaActividad)
        Me.GroupPanel34.Controls.Add(Me.BtnEstadoActividad)
        Me.GroupPanel34.Controls.Add(Me.BtnEliminaActividad)
        Me.GroupPanel34.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel34.Name = "GroupPanel34"
        Me.GroupPanel34.Size = New System.Drawing.Size(315, 49)
        Me.GroupPanel34.TabIndex = 1
        '
        'BtnEliminaActividad
        '
        Me.BtnEliminaActividad.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnEliminaActividad.Location = New System.Drawing.Point(6, 18)
        Me.BtnEliminaActividad.Name = "BtnEliminaActividad"
        Me.BtnEliminaActividad.Size = New System.Drawing.Size(90, 23)
        Me.BtnEliminaActividad.TabIndex = 0
        Me.BtnEliminaActividad.Text = "Eliminar"
        '
        'BtnEstadoActividad
        '
        Me.BtnEstadoActividad.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnEstadoActividad.Location = New System.Drawing.Point(102, 18)
        Me.BtnEstadoActividad.Name = "BtnEstadoActividad"
        Me.BtnEstadoActividad.Size = New System.Drawing.Size(90, 23)
        Me.BtnEstadoActividad.TabIndex = 1
        Me.BtnEstadoActividad.Text = "Estado"
        '
        'ChbMañanaActividad
        '
        Me.ChbMañanaActividad.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.ChbMañanaActividad.Location = New System.Drawing.Point(198, 18)
        Me.ChbMañanaActividad.Name = "ChbMañanaActividad"
        Me.ChbMañanaActividad.Size = New System.Drawing.Size(105, 23)
        Me.ChbMañanaActividad.TabIndex = 2
        Me.ChbMañanaActividad.Text = "Mañana"
        Me.GroupPanel34.Dock = System.Windows.Forms.DockStyle.Top
        '
        'GroupPanel35
        '
        Me.GroupPanel35.Controls.Add(Me.ChbAntActividad)
        Me.GroupPanel35.Controls.Add(Me.ChbHoyActividad)
        Me.GroupPanel35.Controls.Add(Me.ChbActualActividad)
        Me.GroupPanel35.Controls.Add(Me.ButtonX31)
        Me.GroupPanel35.Controls.Add(Me.BtnExportarActividad)
        Me.GroupPanel35.Controls.Add(Me.BtnFiltrarActividad)
        Me.GroupPanel35.Controls.Add(Me.CmbVendedorActividad)
        Me.GroupPanel35.Controls.Add(Me.LabelX168)
        Me.GroupPanel35.Controls.Add(Me.CmbTipoActividad)
        Me.GroupPanel35.Controls.Add(Me.LabelX167)
        Me.GroupPanel35.Controls.Add(Me.CmbEstadoActividad)
        Me.GroupPanel35.Controls.Add(Me.LabelX166)
        Me.GroupPanel35.Controls.Add(Me.ChbAyerActividad)
        Me.GroupPanel35.Controls.Add(Me.ChbRangoActividad)
        Me.GroupPanel35.Controls.Add(Me.DtpHastaActividad)
        Me.GroupPanel35.Controls.Add(Me.DtpDesdeActividad)
        Me.GroupPanel35.Controls.Add(Me.LabelX165)
        Me.GroupPanel35.Controls.Add(Me.LabelX160)
        Me.GroupPanel35.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel35.Name = "GroupPanel35"
        Me.GroupPanel35.Size = New System.Drawing.Size(1036, 103)
        Me.GroupPanel35.TabIndex = 1
        '
        'LabelX160
        '
        Me.LabelX160.Location = New System.Drawing.Point(6, 18)
        Me.LabelX160.Name = "LabelX160"
        Me.LabelX160.Size = New System.Drawing.Size(95, 23)
        Me.LabelX160.TabIndex = 0
        Me.LabelX160.Text = "Desde"
        '
        'LabelX165
        '
        Me.LabelX165.Location = New System.Drawing.Point(0, 0)
        Me.LabelX165.Name = "LabelX165"
        Me.LabelX165.Size = New System.Drawing.Size(10, 10)
        Me.LabelX165.TabIndex = 1
        Me.LabelX165.Text = ""
        Me.LabelX165.Visible = False
        '
        'DtpDesdeActividad
        '
        Me.DtpDesdeActividad.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpDesdeActividad.Location = New System.Drawing.Point(107, 18)
        Me.DtpDesdeActividad.Name = "DtpDesdeActividad"
        Me.DtpDesdeActividad.Size = New System.Drawing.Size(105, 23)
        Me.DtpDesdeActividad.TabIndex = 2
        '
        'DtpHastaActividad
        '
        Me.DtpHastaActividad.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpHastaActividad.Location = New System.Drawing.Point(218, 18)
        Me.DtpHastaActividad.Name = "DtpHastaActividad"
        Me.DtpHastaActividad.Size = New System.Drawing.Size(105, 23)
        Me.DtpHastaActividad.TabIndex = 3
        '
        'ChbRangoActividad
        '
        Me.ChbRangoActividad.Location = New System.Drawing.Point(329, 18)
        Me.ChbRangoActividad.Name = "ChbRangoActividad"
        Me.ChbRangoActividad.Size = New System.Drawing.Size(105, 23)
        Me.ChbRangoActividad.TabIndex = 4
        Me.ChbRangoActividad.Text = "Por Rango"
        '
        'ChbAyerActividad
        '
        Me.ChbAyerActividad.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.ChbAyerActividad.Location = New System.Drawing.Point(440, 18)
        Me.ChbAyerActividad.Name = "ChbAyerActividad"
        Me.ChbAyerActividad.Size = New System.Drawing.Size(105, 23)
        Me.ChbAyerActividad.TabIndex = 5
        Me.ChbAyerActividad.Text = "Ayer"
        '
        'LabelX166
        '
        Me.LabelX166.Location = New System.Drawing.Point(551, 18)
        Me.LabelX166.Name = "LabelX166"
        Me.LabelX166.Size = New System.Drawing.Size(95, 23)
        Me.LabelX166.TabIndex = 6
        Me.LabelX166.Text = "Actividad"
        '
        'CmbEstadoActividad
        '
        Me.CmbEstadoActividad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbEstadoActividad.FormattingEnabled = True
        Me.CmbEstadoActividad.Location = New System.Drawing.Point(652, 18)
        Me.CmbEstadoActividad.Items.AddRange(New Object() {"TODAS", "PENDIENTES", "REALIZADAS"})
        Me.CmbEstadoActividad.Name = "CmbEstadoActividad"
        Me.CmbEstadoActividad.Size = New System.Drawing.Size(150, 23)
        Me.CmbEstadoActividad.TabIndex = 7
        '
        'LabelX167
        '
        Me.LabelX167.Location = New System.Drawing.Point(6, 45)
        Me.LabelX167.Name = "LabelX167"
        Me.LabelX167.Size = New System.Drawing.Size(95, 23)
        Me.LabelX167.TabIndex = 8
        Me.LabelX167.Text = "Tipo Actividad"
        '
        'CmbTipoActividad
        '
        Me.CmbTipoActividad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTipoActividad.FormattingEnabled = True
        Me.CmbTipoActividad.Location = New System.Drawing.Point(107, 45)
        Me.CmbTipoActividad.Name = "CmbTipoActividad"
        Me.CmbTipoActividad.Size = New System.Drawing.Size(150, 23)
        Me.CmbTipoActividad.TabIndex = 9
        '
        'LabelX168
        '
        Me.LabelX168.Location = New System.Drawing.Point(263, 45)
        Me.LabelX168.Name = "LabelX168"
        Me.LabelX168.Size = New System.Drawing.Size(95, 23)
        Me.LabelX168.TabIndex = 10
        Me.LabelX168.Text = "Actividad"
        '
        'CmbVendedorActividad
        '
        Me.CmbVendedorActividad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbVendedorActividad.FormattingEnabled = True
        Me.CmbVendedorActividad.Location = New System.Drawing.Point(364, 45)
        Me.CmbVendedorActividad.Name = "CmbVendedorActividad"
        Me.CmbVendedorActividad.Size = New System.Drawing.Size(150, 23)
        Me.CmbVendedorActividad.TabIndex = 11
        '
        'BtnFiltrarActividad
        '
        Me.BtnFiltrarActividad.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnFiltrarActividad.Location = New System.Drawing.Point(520, 45)
        Me.BtnFiltrarActividad.Name = "BtnFiltrarActividad"
        Me.BtnFiltrarActividad.Size = New System.Drawing.Size(90, 23)
        Me.BtnFiltrarActividad.TabIndex = 12
        Me.BtnFiltrarActividad.Text = "Filtrar"
        '
        'BtnExportarActividad
        '
        Me.BtnExportarActividad.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnExportarActividad.Location = New System.Drawing.Point(616, 45)
        Me.BtnExportarActividad.Name = "BtnExportarActividad"
        Me.BtnExportarActividad.Size = New System.Drawing.Size(90, 23)
        Me.BtnExportarActividad.TabIndex = 13
        Me.BtnExportarActividad.Text = "Exportar"
        '
        'ButtonX31
        '
        Me.ButtonX31.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX31.Location = New System.Drawing.Point(712, 45)
        Me.ButtonX31.Name = "ButtonX31"
        Me.ButtonX31.Size = New System.Drawing.Size(90, 23)
        Me.ButtonX31.TabIndex = 14
        Me.ButtonX31.Text = "Cerrar"
        '
        'ChbActualActividad
        '
        Me.ChbActualActividad.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.ChbActualActividad.Location = New System.Drawing.Point(808, 45)
        Me.ChbActualActividad.Name = "ChbActualActividad"
        Me.ChbActualActividad.Size = New System.Drawing.Size(105, 23)
        Me.ChbActualActividad.TabIndex = 15
        Me.ChbActualActividad.Text = "Mes Actual"
        '
        'ChbHoyActividad
        '
        Me.ChbHoyActividad.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.ChbHoyActividad.Location = New System.Drawing.Point(919, 45)
        Me.ChbHoyActividad.Name = "ChbHoyActividad"
        Me.ChbHoyActividad.Size = New System.Drawing.Size(105, 23)
        Me.ChbHoyActividad.TabIndex = 16
        Me.ChbHoyActividad.Text = "Hoy"
        '
        'ChbAntActividad
        '
        Me.ChbAntActividad.Location = New System.Drawing.Point(6, 72)
        Me.ChbAntActividad.Name = "ChbAntActividad"
        Me.ChbAntActividad.Size = New System.Drawing.Size(105, 23)
        Me.ChbAntActividad.TabIndex = 17
        Me.ChbAntActividad.Text = "Mes Anterior"
        Me.GroupPanel35.Dock = System.Windows.Forms.DockStyle.Top
        '
        'SuperTabItemActividades
        '
        Me.SuperTabItemActividades.AttachedControl = Me.SuperTabControlPanel11
        Me.SuperTabItemActividades.Tag = "0"
        Me.SuperTabItemActividades.Name = "SuperTabItemActividades"
        Me.SuperTabItemActividades.Text = "ACTIVIDADES"
        Me.SuperTabItemActividades.Visible = False
        '
        'SuperTabControlPanel12
        '
        Me.SuperTabControlPanel12.Controls.Add(Me.DgvListaConvertidas)
        Me.SuperTabControlPanel12.Controls.Add(Me.GroupPanel37)
        Me.SuperTabControlPanel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel12.Location = New System.Drawing.Point(0, 26)
        Me.SuperTabControlPanel12.Name = "SuperTabControlPanel12"
        Me.SuperTabControlPanel12.Size = New System.Drawing.Size(1270, 523)
        Me.SuperTabControlPanel12.TabIndex = 20
        '
        'DgvListaConvertidas
        '
        Me.DgvListaConvertidas.AllowUserToAddRows = False
        Me.DgvListaConvertidas.AllowUserToDeleteRows = False
        Me.DgvListaConvertidas.BackgroundColor = System.Drawing.Color.White
        Me.DgvListaConvertidas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvListaConvertidas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvListaConvertidas.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DgvListaConvertidas.Location = New System.Drawing.Point(0, 0)
        Me.DgvListaConvertidas.Name = "DgvListaConvertidas"
        Me.DgvListaConvertidas.RowHeadersWidth = 24
        Me.DgvListaConvertidas.Size = New System.Drawing.Size(1270, 400)
        Me.DgvListaConvertidas.TabIndex = 0
        '
        'GroupPanel37
        '
        Me.GroupPanel37.Controls.Add(Me.CmbVendedorConvertida)
        Me.GroupPanel37.Controls.Add(Me.LabelX174)
        Me.GroupPanel37.Controls.Add(Me.txtIdCotización)
        Me.GroupPanel37.Controls.Add(Me.LabelX170)
        Me.GroupPanel37.Controls.Add(Me.ChbAnteriorConvert)
        Me.GroupPanel37.Controls.Add(Me.ChbHoyConvertidas)
        Me.GroupPanel37.Controls.Add(Me.ChbActualConvert)
        Me.GroupPanel37.Controls.Add(Me.ButtonX33)
        Me.GroupPanel37.Controls.Add(Me.ButtonX32)
        Me.GroupPanel37.Controls.Add(Me.ButtonX30)
        Me.GroupPanel37.Controls.Add(Me.ChbAyerConvertidas)
        Me.GroupPanel37.Controls.Add(Me.ChbRangoConvert)
        Me.GroupPanel37.Controls.Add(Me.DtpHastaConvert)
        Me.GroupPanel37.Controls.Add(Me.DtpDesdeConvert)
        Me.GroupPanel37.Controls.Add(Me.LabelX172)
        Me.GroupPanel37.Controls.Add(Me.LabelX171)
        Me.GroupPanel37.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel37.Name = "GroupPanel37"
        Me.GroupPanel37.Size = New System.Drawing.Size(971, 76)
        Me.GroupPanel37.TabIndex = 1
        '
        'LabelX171
        '
        Me.LabelX171.Location = New System.Drawing.Point(6, 18)
        Me.LabelX171.Name = "LabelX171"
        Me.LabelX171.Size = New System.Drawing.Size(95, 23)
        Me.LabelX171.TabIndex = 0
        Me.LabelX171.Text = "Desde"
        '
        'LabelX172
        '
        Me.LabelX172.Location = New System.Drawing.Point(0, 0)
        Me.LabelX172.Name = "LabelX172"
        Me.LabelX172.Size = New System.Drawing.Size(10, 10)
        Me.LabelX172.TabIndex = 1
        Me.LabelX172.Text = ""
        Me.LabelX172.Visible = False
        '
        'DtpDesdeConvert
        '
        Me.DtpDesdeConvert.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpDesdeConvert.Location = New System.Drawing.Point(107, 18)
        Me.DtpDesdeConvert.Name = "DtpDesdeConvert"
        Me.DtpDesdeConvert.Size = New System.Drawing.Size(105, 23)
        Me.DtpDesdeConvert.TabIndex = 2
        '
        'DtpHastaConvert
        '
        Me.DtpHastaConvert.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpHastaConvert.Location = New System.Drawing.Point(218, 18)
        Me.DtpHastaConvert.Name = "DtpHastaConvert"
        Me.DtpHastaConvert.Size = New System.Drawing.Size(105, 23)
        Me.DtpHastaConvert.TabIndex = 3
        '
        'ChbRangoConvert
        '
        Me.ChbRangoConvert.Location = New System.Drawing.Point(329, 18)
        Me.ChbRangoConvert.Name = "ChbRangoConvert"
        Me.ChbRangoConvert.Size = New System.Drawing.Size(105, 23)
        Me.ChbRangoConvert.TabIndex = 4
        Me.ChbRangoConvert.Text = "Por Rango"
        '
        'ChbAyerConvertidas
        '
        Me.ChbAyerConvertidas.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.ChbAyerConvertidas.Location = New System.Drawing.Point(440, 18)
        Me.ChbAyerConvertidas.Name = "ChbAyerConvertidas"
        Me.ChbAyerConvertidas.Size = New System.Drawing.Size(105, 23)
        Me.ChbAyerConvertidas.TabIndex = 5
        Me.ChbAyerConvertidas.Text = "Ayer"
        '
        'ButtonX30
        '
        Me.ButtonX30.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX30.Location = New System.Drawing.Point(551, 18)
        Me.ButtonX30.Name = "ButtonX30"
        Me.ButtonX30.Size = New System.Drawing.Size(90, 23)
        Me.ButtonX30.TabIndex = 6
        Me.ButtonX30.Text = "Filtrar"
        '
        'ButtonX32
        '
        Me.ButtonX32.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX32.Location = New System.Drawing.Point(0, 0)
        Me.ButtonX32.Name = "ButtonX32"
        Me.ButtonX32.Size = New System.Drawing.Size(10, 10)
        Me.ButtonX32.TabIndex = 7
        Me.ButtonX32.Visible = False
        Me.ButtonX32.Text = "Button X"
        '
        'ButtonX33
        '
        Me.ButtonX33.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX33.Location = New System.Drawing.Point(647, 18)
        Me.ButtonX33.Name = "ButtonX33"
        Me.ButtonX33.Size = New System.Drawing.Size(90, 23)
        Me.ButtonX33.TabIndex = 8
        Me.ButtonX33.Text = "Cerrar"
        '
        'ChbActualConvert
        '
        Me.ChbActualConvert.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.ChbActualConvert.Location = New System.Drawing.Point(743, 18)
        Me.ChbActualConvert.Name = "ChbActualConvert"
        Me.ChbActualConvert.Size = New System.Drawing.Size(105, 23)
        Me.ChbActualConvert.TabIndex = 9
        Me.ChbActualConvert.Text = "Mes Actual"
        '
        'ChbHoyConvertidas
        '
        Me.ChbHoyConvertidas.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.ChbHoyConvertidas.Location = New System.Drawing.Point(854, 18)
        Me.ChbHoyConvertidas.Name = "ChbHoyConvertidas"
        Me.ChbHoyConvertidas.Size = New System.Drawing.Size(105, 23)
        Me.ChbHoyConvertidas.TabIndex = 10
        Me.ChbHoyConvertidas.Text = "Hoy"
        '
        'ChbAnteriorConvert
        '
        Me.ChbAnteriorConvert.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.ChbAnteriorConvert.Location = New System.Drawing.Point(6, 45)
        Me.ChbAnteriorConvert.Name = "ChbAnteriorConvert"
        Me.ChbAnteriorConvert.Size = New System.Drawing.Size(105, 23)
        Me.ChbAnteriorConvert.TabIndex = 11
        Me.ChbAnteriorConvert.Text = "Mes Anterior"
        '
        'LabelX170
        '
        Me.LabelX170.Location = New System.Drawing.Point(117, 45)
        Me.LabelX170.Name = "LabelX170"
        Me.LabelX170.Size = New System.Drawing.Size(95, 23)
        Me.LabelX170.TabIndex = 12
        Me.LabelX170.Text = "N° Cotización"
        '
        'txtIdCotización
        '
        Me.txtIdCotización.Location = New System.Drawing.Point(218, 45)
        Me.txtIdCotización.Name = "txtIdCotización"
        Me.txtIdCotización.Size = New System.Drawing.Size(110, 23)
        Me.txtIdCotización.TabIndex = 13
        '
        'LabelX174
        '
        Me.LabelX174.Location = New System.Drawing.Point(334, 45)
        Me.LabelX174.Name = "LabelX174"
        Me.LabelX174.Size = New System.Drawing.Size(95, 23)
        Me.LabelX174.TabIndex = 14
        Me.LabelX174.Text = "Vendedor"
        '
        'CmbVendedorConvertida
        '
        Me.CmbVendedorConvertida.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbVendedorConvertida.FormattingEnabled = True
        Me.CmbVendedorConvertida.Location = New System.Drawing.Point(435, 45)
        Me.CmbVendedorConvertida.Name = "CmbVendedorConvertida"
        Me.CmbVendedorConvertida.Size = New System.Drawing.Size(150, 23)
        Me.CmbVendedorConvertida.TabIndex = 15
        Me.GroupPanel37.Dock = System.Windows.Forms.DockStyle.Top
        '
        'SuperTabItemConvertidas
        '
        Me.SuperTabItemConvertidas.AttachedControl = Me.SuperTabControlPanel12
        Me.SuperTabItemConvertidas.Tag = "0"
        Me.SuperTabItemConvertidas.Name = "SuperTabItemConvertidas"
        Me.SuperTabItemConvertidas.Text = "CONVERTIDAS"
        Me.SuperTabItemConvertidas.Visible = False
        '
        'SuperTabControlPanel13
        '
        Me.SuperTabControlPanel13.Controls.Add(Me.dgvFacturasPagadas)
        Me.SuperTabControlPanel13.Controls.Add(Me.GroupPanel36)
        Me.SuperTabControlPanel13.Controls.Add(Me.GroupPanel38)
        Me.SuperTabControlPanel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel13.Location = New System.Drawing.Point(0, 26)
        Me.SuperTabControlPanel13.Name = "SuperTabControlPanel13"
        Me.SuperTabControlPanel13.Size = New System.Drawing.Size(1270, 523)
        Me.SuperTabControlPanel13.TabIndex = 21
        '
        'dgvFacturasPagadas
        '
        Me.dgvFacturasPagadas.AllowUserToAddRows = False
        Me.dgvFacturasPagadas.AllowUserToDeleteRows = False
        Me.dgvFacturasPagadas.BackgroundColor = System.Drawing.Color.White
        Me.dgvFacturasPagadas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFacturasPagadas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFacturasPagadas.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvFacturasPagadas.Location = New System.Drawing.Point(0, 0)
        Me.dgvFacturasPagadas.Name = "dgvFacturasPagadas"
        Me.dgvFacturasPagadas.RowHeadersWidth = 24
        Me.dgvFacturasPagadas.Size = New System.Drawing.Size(1270, 400)
        Me.dgvFacturasPagadas.TabIndex = 0
        '
        'GroupPanel38
        '
        Me.GroupPanel38.Controls.Add(Me.txtDigcteCot)
        Me.GroupPanel38.Controls.Add(Me.chkTodosFacturasPagadas)
        Me.GroupPanel38.Controls.Add(Me.chkMesAnteriorFacturasPagadas)
        Me.GroupPanel38.Controls.Add(Me.chkMesActualFacturasPagadas)
        Me.GroupPanel38.Controls.Add(Me.btnFacturasPagadasCerrar)
        Me.GroupPanel38.Controls.Add(Me.txtRutFacturasPagadas)
        Me.GroupPanel38.Controls.Add(Me.dtpFecIniFacturasPagadas)
        Me.GroupPanel38.Controls.Add(Me.dtpFecFinFacturasPagadas)
        Me.GroupPanel38.Controls.Add(Me.chkRangoFacturasPagadas)
        Me.GroupPanel38.Controls.Add(Me.btnExportarFacturasPagadas)
        Me.GroupPanel38.Controls.Add(Me.btnFiltrarFacturasPagadas)
        Me.GroupPanel38.Controls.Add(Me.txtDvFacturasPagadas)
        Me.GroupPanel38.Controls.Add(Me.cmbCodPagFacturasPagadas)
        Me.GroupPanel38.Controls.Add(Me.LabelX193)
        Me.GroupPanel38.Controls.Add(Me.LabelX192)
        Me.GroupPanel38.Controls.Add(Me.cmbDocFacturasPagadas)
        Me.GroupPanel38.Controls.Add(Me.LabelX191)
        Me.GroupPanel38.Controls.Add(Me.LabelX188)
        Me.GroupPanel38.Controls.Add(Me.cmbCondicionFacturasPagadas)
        Me.GroupPanel38.Controls.Add(Me.LabelX187)
        Me.GroupPanel38.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel38.Name = "GroupPanel38"
        Me.GroupPanel38.Size = New System.Drawing.Size(1021, 76)
        Me.GroupPanel38.TabIndex = 1
        '
        'LabelX187
        '
        Me.LabelX187.Location = New System.Drawing.Point(6, 18)
        Me.LabelX187.Name = "LabelX187"
        Me.LabelX187.Size = New System.Drawing.Size(95, 23)
        Me.LabelX187.TabIndex = 0
        Me.LabelX187.Text = "Condición"
        '
        'cmbCondicionFacturasPagadas
        '
        Me.cmbCondicionFacturasPagadas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCondicionFacturasPagadas.FormattingEnabled = True
        Me.cmbCondicionFacturasPagadas.Items.AddRange(New Object() {"TODAS", "CONTADO", "PLAZOS"})
        Me.cmbCondicionFacturasPagadas.Location = New System.Drawing.Point(107, 18)
        Me.cmbCondicionFacturasPagadas.Name = "cmbCondicionFacturasPagadas"
        Me.cmbCondicionFacturasPagadas.Size = New System.Drawing.Size(150, 23)
        Me.cmbCondicionFacturasPagadas.TabIndex = 1
        '
        'LabelX188
        '
        Me.LabelX188.Location = New System.Drawing.Point(263, 18)
        Me.LabelX188.Name = "LabelX188"
        Me.LabelX188.Size = New System.Drawing.Size(95, 23)
        Me.LabelX188.TabIndex = 2
        Me.LabelX188.Text = "Documento"
        '
        'LabelX191
        '
        Me.LabelX191.Location = New System.Drawing.Point(0, 0)
        Me.LabelX191.Name = "LabelX191"
        Me.LabelX191.Size = New System.Drawing.Size(10, 10)
        Me.LabelX191.TabIndex = 3
        Me.LabelX191.Text = ""
        Me.LabelX191.Visible = False
        '
        'cmbDocFacturasPagadas
        '
        Me.cmbDocFacturasPagadas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDocFacturasPagadas.FormattingEnabled = True
        Me.cmbDocFacturasPagadas.Location = New System.Drawing.Point(364, 18)
        Me.cmbDocFacturasPagadas.Name = "cmbDocFacturasPagadas"
        Me.cmbDocFacturasPagadas.Size = New System.Drawing.Size(150, 23)
        Me.cmbDocFacturasPagadas.TabIndex = 4
        '
        'LabelX192
        '
        Me.LabelX192.Location = New System.Drawing.Point(520, 18)
        Me.LabelX192.Name = "LabelX192"
        Me.LabelX192.Size = New System.Drawing.Size(95, 23)
        Me.LabelX192.TabIndex = 5
        Me.LabelX192.Text = "Forma de Pago"
        '
        'LabelX193
        '
        Me.LabelX193.Location = New System.Drawing.Point(0, 0)
        Me.LabelX193.Name = "LabelX193"
        Me.LabelX193.Size = New System.Drawing.Size(10, 10)
        Me.LabelX193.TabIndex = 6
        Me.LabelX193.Text = ""
        Me.LabelX193.Visible = False
        '
        'cmbCodPagFacturasPagadas
        '
        Me.cmbCodPagFacturasPagadas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodPagFacturasPagadas.FormattingEnabled = True
        Me.cmbCodPagFacturasPagadas.Location = New System.Drawing.Point(621, 18)
        Me.cmbCodPagFacturasPagadas.Name = "cmbCodPagFacturasPagadas"
        Me.cmbCodPagFacturasPagadas.Size = New System.Drawing.Size(150, 23)
        Me.cmbCodPagFacturasPagadas.TabIndex = 7
        '
        'txtDvFacturasPagadas
        '
        Me.txtDvFacturasPagadas.ButtonCustom.Visible = True
        Me.txtDvFacturasPagadas.Location = New System.Drawing.Point(777, 18)
        Me.txtDvFacturasPagadas.Name = "txtDvFacturasPagadas"
        Me.txtDvFacturasPagadas.Size = New System.Drawing.Size(40, 23)
        Me.txtDvFacturasPagadas.TabIndex = 8
        '
        'btnFiltrarFacturasPagadas
        '
        Me.btnFiltrarFacturasPagadas.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnFiltrarFacturasPagadas.Location = New System.Drawing.Point(823, 18)
        Me.btnFiltrarFacturasPagadas.Name = "btnFiltrarFacturasPagadas"
        Me.btnFiltrarFacturasPagadas.Size = New System.Drawing.Size(90, 23)
        Me.btnFiltrarFacturasPagadas.TabIndex = 9
        Me.btnFiltrarFacturasPagadas.Text = "Filtrar"
        '
        'btnExportarFacturasPagadas
        '
        Me.btnExportarFacturasPagadas.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnExportarFacturasPagadas.Location = New System.Drawing.Point(919, 18)
        Me.btnExportarFacturasPagadas.Name = "btnExportarFacturasPagadas"
        Me.btnExportarFacturasPagadas.Size = New System.Drawing.Size(90, 23)
        Me.btnExportarFacturasPagadas.TabIndex = 10
        Me.btnExportarFacturasPagadas.Text = "Exportar"
        '
        'chkRangoFacturasPagadas
        '
        Me.chkRangoFacturasPagadas.Location = New System.Drawing.Point(6, 45)
        Me.chkRangoFacturasPagadas.Name = "chkRangoFacturasPagadas"
        Me.chkRangoFacturasPagadas.Size = New System.Drawing.Size(105, 23)
        Me.chkRangoFacturasPagadas.TabIndex = 11
        Me.chkRangoFacturasPagadas.Text = "Por Rango"
        '
        'dtpFecFinFacturasPagadas
        '
        Me.dtpFecFinFacturasPagadas.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFecFinFacturasPagadas.Location = New System.Drawing.Point(117, 45)
        Me.dtpFecFinFacturasPagadas.Name = "dtpFecFinFacturasPagadas"
        Me.dtpFecFinFacturasPagadas.Size = New System.Drawing.Size(105, 23)
        Me.dtpFecFinFacturasPagadas.TabIndex = 12
        '
        'dtpFecIniFacturasPagadas
        '
        Me.dtpFecIniFacturasPagadas.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFecIniFacturasPagadas.Location = New System.Drawing.Point(228, 45)
        Me.dtpFecIniFacturasPagadas.Name = "dtpFecIniFacturasPagadas"
        Me.dtpFecIniFacturasPagadas.Size = New System.Drawing.Size(105, 23)
        Me.dtpFecIniFacturasPagadas.TabIndex = 13
        '
        'txtRutFacturasPagadas
        '
        Me.txtRutFacturasPagadas.Location = New System.Drawing.Point(339, 45)
        Me.txtRutFacturasPagadas.Name = "txtRutFacturasPagadas"
        Me.txtRutFacturasPagadas.Size = New System.Drawing.Size(85, 23)
        Me.txtRutFacturasPagadas.TabIndex = 14
        Me.txtRutFacturasPagadas.ShowUpDown = False
        '
        'btnFacturasPagadasCerrar
        '
        Me.btnFacturasPagadasCerrar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnFacturasPagadasCerrar.Location = New System.Drawing.Point(430, 45)
        Me.btnFacturasPagadasCerrar.Name = "btnFacturasPagadasCerrar"
        Me.btnFacturasPagadasCerrar.Size = New System.Drawing.Size(90, 23)
        Me.btnFacturasPagadasCerrar.TabIndex = 15
        Me.btnFacturasPagadasCerrar.Text = "Cerrar"
        '
        'chkMesActualFacturasPagadas
        '
        Me.chkMesActualFacturasPagadas.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chkMesActualFacturasPagadas.Location = New System.Drawing.Point(526, 45)
        Me.chkMesActualFacturasPagadas.Name = "chkMesActualFacturasPagadas"
        Me.chkMesActualFacturasPagadas.Size = New System.Drawing.Size(105, 23)
        Me.chkMesActualFacturasPagadas.TabIndex = 16
        Me.chkMesActualFacturasPagadas.Text = "Mes Actual"
        '
        'chkMesAnteriorFacturasPagadas
        '
        Me.chkMesAnteriorFacturasPagadas.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chkMesAnteriorFacturasPagadas.Location = New System.Drawing.Point(637, 45)
        Me.chkMesAnteriorFacturasPagadas.Name = "chkMesAnteriorFacturasPagadas"
        Me.chkMesAnteriorFacturasPagadas.Size = New System.Drawing.Size(105, 23)
        Me.chkMesAnteriorFacturasPagadas.TabIndex = 17
        Me.chkMesAnteriorFacturasPagadas.Text = "Mes Anterior"
        '
        'chkTodosFacturasPagadas
        '
        Me.chkTodosFacturasPagadas.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chkTodosFacturasPagadas.Location = New System.Drawing.Point(748, 45)
        Me.chkTodosFacturasPagadas.Name = "chkTodosFacturasPagadas"
        Me.chkTodosFacturasPagadas.Size = New System.Drawing.Size(105, 23)
        Me.chkTodosFacturasPagadas.TabIndex = 18
        Me.chkTodosFacturasPagadas.Text = "Todos"
        '
        'txtDigcteCot
        '
        Me.txtDigcteCot.ButtonCustom.Visible = True
        Me.txtDigcteCot.Location = New System.Drawing.Point(859, 45)
        Me.txtDigcteCot.Name = "txtDigcteCot"
        Me.txtDigcteCot.Size = New System.Drawing.Size(40, 23)
        Me.txtDigcteCot.TabIndex = 19
        Me.GroupPanel38.Dock = System.Windows.Forms.DockStyle.Top
        '
        'GroupPanel36
        '
        Me.GroupPanel36.Controls.Add(Me.txtPagadoFacturasPagadas)
        Me.GroupPanel36.Controls.Add(Me.TextBox36)
        Me.GroupPanel36.Controls.Add(Me.txtTotalFacturasPagadas)
        Me.GroupPanel36.Controls.Add(Me.TextBox33)
        Me.GroupPanel36.Controls.Add(Me.txtSaldoFacturasPagadas)
        Me.GroupPanel36.Controls.Add(Me.LabelX181)
        Me.GroupPanel36.Controls.Add(Me.LabelX180)
        Me.GroupPanel36.Controls.Add(Me.LabelX179)
        Me.GroupPanel36.Controls.Add(Me.LabelX178)
        Me.GroupPanel36.Controls.Add(Me.LabelX177)
        Me.GroupPanel36.Controls.Add(Me.lbInfoFacturasPagadas)
        Me.GroupPanel36.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel36.Name = "GroupPanel36"
        Me.GroupPanel36.Size = New System.Drawing.Size(1200, 66)
        Me.GroupPanel36.TabIndex = 2
        '
        'lbInfoFacturasPagadas
        '
        Me.lbInfoFacturasPagadas.Location = New System.Drawing.Point(6, 2)
        Me.lbInfoFacturasPagadas.Name = "lbInfoFacturasPagadas"
        Me.lbInfoFacturasPagadas.Size = New System.Drawing.Size(400, 16)
        Me.lbInfoFacturasPagadas.TabIndex = 0
        Me.lbInfoFacturasPagadas.Text = ""
        '
        'LabelX177
        '
        Me.LabelX177.Location = New System.Drawing.Point(6, 20)
        Me.LabelX177.Name = "LabelX177"
        Me.LabelX177.Size = New System.Drawing.Size(106, 16)
        Me.LabelX177.TabIndex = 1
        Me.LabelX177.Text = "Saldo"
        '
        'LabelX178
        '
        Me.LabelX178.Location = New System.Drawing.Point(118, 20)
        Me.LabelX178.Name = "LabelX178"
        Me.LabelX178.Size = New System.Drawing.Size(106, 16)
        Me.LabelX178.TabIndex = 2
        Me.LabelX178.Text = "Total"
        '
        'LabelX179
        '
        Me.LabelX179.Location = New System.Drawing.Point(230, 20)
        Me.LabelX179.Name = "LabelX179"
        Me.LabelX179.Size = New System.Drawing.Size(106, 16)
        Me.LabelX179.TabIndex = 3
        Me.LabelX179.Text = "Pagado"
        '
        'LabelX180
        '
        Me.LabelX180.Location = New System.Drawing.Point(0, 0)
        Me.LabelX180.Name = "LabelX180"
        Me.LabelX180.Size = New System.Drawing.Size(10, 10)
        Me.LabelX180.TabIndex = 4
        Me.LabelX180.Text = ""
        Me.LabelX180.Visible = False
        '
        'LabelX181
        '
        Me.LabelX181.Location = New System.Drawing.Point(0, 0)
        Me.LabelX181.Name = "LabelX181"
        Me.LabelX181.Size = New System.Drawing.Size(10, 10)
        Me.LabelX181.TabIndex = 5
        Me.LabelX181.Text = ""
        Me.LabelX181.Visible = False
        '
        'txtSaldoFacturasPagadas
        '
        Me.txtSaldoFacturasPagadas.ReadOnly = True
        Me.txtSaldoFacturasPagadas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSaldoFacturasPagadas.Location = New System.Drawing.Point(6, 38)
        Me.txtSaldoFacturasPagadas.Name = "txtSaldoFacturasPagadas"
        Me.txtSaldoFacturasPagadas.Size = New System.Drawing.Size(106, 20)
        Me.txtSaldoFacturasPagadas.TabIndex = 6
        '
        'TextBox33
        '
        Me.TextBox33.ReadOnly = True
        Me.TextBox33.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox33.Location = New System.Drawing.Point(0, 0)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(10, 10)
        Me.TextBox33.TabIndex = 7
        Me.TextBox33.Visible = False
        '
        'txtTotalFacturasPagadas
        '
        Me.txtTotalFacturasPagadas.ReadOnly = True
        Me.txtTotalFacturasPagadas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotalFacturasPagadas.Location = New System.Drawing.Point(118, 38)
        Me.txtTotalFacturasPagadas.Name = "txtTotalFacturasPagadas"
        Me.txtTotalFacturasPagadas.Size = New System.Drawing.Size(106, 20)
        Me.txtTotalFacturasPagadas.TabIndex = 8
        '
        'TextBox36
        '
        Me.TextBox36.ReadOnly = True
        Me.TextBox36.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox36.Location = New System.Drawing.Point(0, 0)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(10, 10)
        Me.TextBox36.TabIndex = 9
        Me.TextBox36.Visible = False
        '
        'txtPagadoFacturasPagadas
        '
        Me.txtPagadoFacturasPagadas.ReadOnly = True
        Me.txtPagadoFacturasPagadas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPagadoFacturasPagadas.Location = New System.Drawing.Point(230, 38)
        Me.txtPagadoFacturasPagadas.Name = "txtPagadoFacturasPagadas"
        Me.txtPagadoFacturasPagadas.Size = New System.Drawing.Size(106, 20)
        Me.txtPagadoFacturasPagadas.TabIndex = 10
        Me.GroupPanel36.Dock = System.Windows.Forms.DockStyle.Bottom
        '
        'SuperTabItemFacturasPagadas
        '
        Me.SuperTabItemFacturasPagadas.AttachedControl = Me.SuperTabControlPanel13
        Me.SuperTabItemFacturasPagadas.Tag = "0"
        Me.SuperTabItemFacturasPagadas.Name = "SuperTabItemFacturasPagadas"
        Me.SuperTabItemFacturasPagadas.Text = "Facturas Pagadas"
        Me.SuperTabItemFacturasPagadas.Visible = False
        '
        'SuperTabControlPanel14
        '
        Me.SuperTabControlPanel14.Controls.Add(Me.DgvGuiaDetallada)
        Me.SuperTabControlPanel14.Controls.Add(Me.GroupPanel39)
        Me.SuperTabControlPanel14.Controls.Add(Me.GroupPanel40)
        Me.SuperTabControlPanel14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel14.Location = New System.Drawing.Point(0, 26)
        Me.SuperTabControlPanel14.Name = "SuperTabControlPanel14"
        Me.SuperTabControlPanel14.Size = New System.Drawing.Size(1270, 523)
        Me.SuperTabControlPanel14.TabIndex = 22
        '
        'DgvGuiaDetallada
        '
        Me.DgvGuiaDetallada.AllowUserToAddRows = False
        Me.DgvGuiaDetallada.AllowUserToDeleteRows = False
        Me.DgvGuiaDetallada.BackgroundColor = System.Drawing.Color.White
        Me.DgvGuiaDetallada.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvGuiaDetallada.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvGuiaDetallada.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DgvGuiaDetallada.Location = New System.Drawing.Point(0, 0)
        Me.DgvGuiaDetallada.Name = "DgvGuiaDetallada"
        Me.DgvGuiaDetallada.RowHeadersWidth = 24
        Me.DgvGuiaDetallada.Size = New System.Drawing.Size(1270, 400)
        Me.DgvGuiaDetallada.TabIndex = 0
        '
        'GroupPanel40
        '
        Me.GroupPanel40.Controls.Add(Me.LabelX189)
        Me.GroupPanel40.Controls.Add(Me.CmbUninegGD)
        Me.GroupPanel40.Controls.Add(Me.LabelX183)
        Me.GroupPanel40.Controls.Add(Me.CmbItemGD)
        Me.GroupPanel40.Controls.Add(Me.LabelX202)
        Me.GroupPanel40.Controls.Add(Me.ChkGDAnioActual)
        Me.GroupPanel40.Controls.Add(Me.ChkGDAnioAnterior)
        Me.GroupPanel40.Controls.Add(Me.ChkGDMesAnterior)
        Me.GroupPanel40.Controls.Add(Me.ChkGDHoy)
        Me.GroupPanel40.Controls.Add(Me.ChkGDMesActual)
        Me.GroupPanel40.Controls.Add(Me.ButtonX34)
        Me.GroupPanel40.Controls.Add(Me.TxbRutCteGD)
        Me.GroupPanel40.Controls.Add(Me.DtpFechaInicioGD)
        Me.GroupPanel40.Controls.Add(Me.DtpFechaTerminoGD)
        Me.GroupPanel40.Controls.Add(Me.ChkPorRangoGD)
        Me.GroupPanel40.Controls.Add(Me.BtnExportarGD)
        Me.GroupPanel40.Controls.Add(Me.TxbDvGD)
        Me.GroupPanel40.Controls.Add(Me.CmbGDSucursal)
        Me.GroupPanel40.Controls.Add(Me.LabelX200)
        Me.GroupPanel40.Controls.Add(Me.LabelX199)
        Me.GroupPanel40.Controls.Add(Me.CmbTipoGuiaGD)
        Me.GroupPanel40.Controls.Add(Me.LabelX198)
        Me.GroupPanel40.Controls.Add(Me.LabelX197)
        Me.GroupPanel40.Controls.Add(Me.TxbNumGuiaGD)
        Me.GroupPanel40.Controls.Add(Me.LabelX196)
        Me.GroupPanel40.Controls.Add(Me.BtnFiltrarGD)
        Me.GroupPanel40.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel40.Name = "GroupPanel40"
        Me.GroupPanel40.Size = New System.Drawing.Size(981, 103)
        Me.GroupPanel40.TabIndex = 1
        '
        'BtnFiltrarGD
        '
        Me.BtnFiltrarGD.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnFiltrarGD.Location = New System.Drawing.Point(6, 18)
        Me.BtnFiltrarGD.Name = "BtnFiltrarGD"
        Me.BtnFiltrarGD.Size = New System.Drawing.Size(90, 23)
        Me.BtnFiltrarGD.TabIndex = 0
        Me.BtnFiltrarGD.Text = "Filtrar"
        '
        'LabelX196
        '
        Me.LabelX196.Location = New System.Drawing.Point(102, 18)
        Me.LabelX196.Name = "LabelX196"
        Me.LabelX196.Size = New System.Drawing.Size(95, 23)
        Me.LabelX196.TabIndex = 1
        Me.LabelX196.Text = "N° Guía"
        '
        'TxbNumGuiaGD
        '
        Me.TxbNumGuiaGD.Location = New System.Drawing.Point(203, 18)
        Me.TxbNumGuiaGD.Name = "TxbNumGuiaGD"
        Me.TxbNumGuiaGD.Size = New System.Drawing.Size(110, 23)
        Me.TxbNumGuiaGD.TabIndex = 2
        '
        'LabelX197
        '
        Me.LabelX197.Location = New System.Drawing.Point(319, 18)
        Me.LabelX197.Name = "LabelX197"
        Me.LabelX197.Size = New System.Drawing.Size(95, 23)
        Me.LabelX197.TabIndex = 3
        Me.LabelX197.Text = "Tipo Guía"
        '
        'LabelX198
        '
        Me.LabelX198.Location = New System.Drawing.Point(0, 0)
        Me.LabelX198.Name = "LabelX198"
        Me.LabelX198.Size = New System.Drawing.Size(10, 10)
        Me.LabelX198.TabIndex = 4
        Me.LabelX198.Text = ""
        Me.LabelX198.Visible = False
        '
        'CmbTipoGuiaGD
        '
        Me.CmbTipoGuiaGD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTipoGuiaGD.FormattingEnabled = True
        Me.CmbTipoGuiaGD.Location = New System.Drawing.Point(420, 18)
        Me.CmbTipoGuiaGD.Items.AddRange(New Object() {"TODAS", "SOLO TRASLADOS", "SIN TRASLADOS"})
        Me.CmbTipoGuiaGD.Name = "CmbTipoGuiaGD"
        Me.CmbTipoGuiaGD.Size = New System.Drawing.Size(150, 23)
        Me.CmbTipoGuiaGD.TabIndex = 5
        '
        'LabelX199
        '
        Me.LabelX199.Location = New System.Drawing.Point(576, 18)
        Me.LabelX199.Name = "LabelX199"
        Me.LabelX199.Size = New System.Drawing.Size(95, 23)
        Me.LabelX199.TabIndex = 6
        Me.LabelX199.Text = "Sucursal"
        '
        'LabelX200
        '
        Me.LabelX200.Location = New System.Drawing.Point(0, 0)
        Me.LabelX200.Name = "LabelX200"
        Me.LabelX200.Size = New System.Drawing.Size(10, 10)
        Me.LabelX200.TabIndex = 7
        Me.LabelX200.Text = ""
        Me.LabelX200.Visible = False
        '
        'CmbGDSucursal
        '
        Me.CmbGDSucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbGDSucursal.FormattingEnabled = True
        Me.CmbGDSucursal.Location = New System.Drawing.Point(677, 18)
        Me.CmbGDSucursal.Name = "CmbGDSucursal"
        Me.CmbGDSucursal.Size = New System.Drawing.Size(150, 23)
        Me.CmbGDSucursal.TabIndex = 8
        '
        'TxbDvGD
        '
        Me.TxbDvGD.ButtonCustom.Visible = True
        Me.TxbDvGD.Location = New System.Drawing.Point(833, 18)
        Me.TxbDvGD.Name = "TxbDvGD"
        Me.TxbDvGD.Size = New System.Drawing.Size(40, 23)
        Me.TxbDvGD.TabIndex = 9
        '
        'BtnExportarGD
        '
        Me.BtnExportarGD.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnExportarGD.Location = New System.Drawing.Point(879, 18)
        Me.BtnExportarGD.Name = "BtnExportarGD"
        Me.BtnExportarGD.Size = New System.Drawing.Size(90, 23)
        Me.BtnExportarGD.TabIndex = 10
        Me.BtnExportarGD.Text = "Exportar"
        '
        'ChkPorRangoGD
        '
        Me.ChkPorRangoGD.Location = New System.Drawing.Point(6, 45)
        Me.ChkPorRangoGD.Name = "ChkPorRangoGD"
        Me.ChkPorRangoGD.Size = New System.Drawing.Size(105, 23)
        Me.ChkPorRangoGD.TabIndex = 11
        Me.ChkPorRangoGD.Text = "Por Rango"
        '
        'DtpFechaTerminoGD
        '
        Me.DtpFechaTerminoGD.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpFechaTerminoGD.Location = New System.Drawing.Point(117, 45)
        Me.DtpFechaTerminoGD.Name = "DtpFechaTerminoGD"
        Me.DtpFechaTerminoGD.Size = New System.Drawing.Size(105, 23)
        Me.DtpFechaTerminoGD.TabIndex = 12
        '
        'DtpFechaInicioGD
        '
        Me.DtpFechaInicioGD.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpFechaInicioGD.Location = New System.Drawing.Point(228, 45)
        Me.DtpFechaInicioGD.Name = "DtpFechaInicioGD"
        Me.DtpFechaInicioGD.Size = New System.Drawing.Size(105, 23)
        Me.DtpFechaInicioGD.TabIndex = 13
        '
        'TxbRutCteGD
        '
        Me.TxbRutCteGD.Location = New System.Drawing.Point(339, 45)
        Me.TxbRutCteGD.Name = "TxbRutCteGD"
        Me.TxbRutCteGD.Size = New System.Drawing.Size(85, 23)
        Me.TxbRutCteGD.TabIndex = 14
        Me.TxbRutCteGD.ShowUpDown = False
        '
        'ButtonX34
        '
        Me.ButtonX34.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX34.Location = New System.Drawing.Point(430, 45)
        Me.ButtonX34.Name = "ButtonX34"
        Me.ButtonX34.Size = New System.Drawing.Size(90, 23)
        Me.ButtonX34.TabIndex = 15
        Me.ButtonX34.Text = "Cerrar"
        '
        'ChkGDMesActual
        '
        Me.ChkGDMesActual.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.ChkGDMesActual.Location = New System.Drawing.Point(526, 45)
        Me.ChkGDMesActual.Name = "ChkGDMesActual"
        Me.ChkGDMesActual.Size = New System.Drawing.Size(105, 23)
        Me.ChkGDMesActual.TabIndex = 16
        Me.ChkGDMesActual.Text = "Mes Actual"
        '
        'ChkGDHoy
        '
        Me.ChkGDHoy.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.ChkGDHoy.Location = New System.Drawing.Point(637, 45)
        Me.ChkGDHoy.Name = "ChkGDHoy"
        Me.ChkGDHoy.Size = New System.Drawing.Size(105, 23)
        Me.ChkGDHoy.TabIndex = 17
        Me.ChkGDHoy.Text = "Hoy"
        '
        'ChkGDMesAnterior
        '
        Me.ChkGDMesAnterior.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.ChkGDMesAnterior.Location = New System.Drawing.Point(748, 45)
        Me.ChkGDMesAnterior.Name = "ChkGDMesAnterior"
        Me.ChkGDMesAnterior.Size = New System.Drawing.Size(105, 23)
        Me.ChkGDMesAnterior.TabIndex = 18
        Me.ChkGDMesAnterior.Text = "Mes Anterior"
        '
        'ChkGDAnioAnterior
        '
        Me.ChkGDAnioAnterior.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.ChkGDAnioAnterior.Location = New System.Drawing.Point(859, 45)
        Me.ChkGDAnioAnterior.Name = "ChkGDAnioAnterior"
        Me.ChkGDAnioAnterior.Size = New System.Drawing.Size(105, 23)
        Me.ChkGDAnioAnterior.TabIndex = 19
        Me.ChkGDAnioAnterior.Text = "Año Anterior"
        '
        'ChkGDAnioActual
        '
        Me.ChkGDAnioActual.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.ChkGDAnioActual.Location = New System.Drawing.Point(6, 72)
        Me.ChkGDAnioActual.Name = "ChkGDAnioActual"
        Me.ChkGDAnioActual.Size = New System.Drawing.Size(105, 23)
        Me.ChkGDAnioActual.TabIndex = 20
        Me.ChkGDAnioActual.Text = "Año Actual"
        '
        'LabelX202
        '
        Me.LabelX202.Location = New System.Drawing.Point(117, 72)
        Me.LabelX202.Name = "LabelX202"
        Me.LabelX202.Size = New System.Drawing.Size(95, 23)
        Me.LabelX202.TabIndex = 21
        Me.LabelX202.Text = "Ítem"
        '
        'CmbItemGD
        '
        Me.CmbItemGD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbItemGD.FormattingEnabled = True
        Me.CmbItemGD.Location = New System.Drawing.Point(218, 72)
        Me.CmbItemGD.Name = "CmbItemGD"
        Me.CmbItemGD.Size = New System.Drawing.Size(150, 23)
        Me.CmbItemGD.TabIndex = 22
        '
        'LabelX183
        '
        Me.LabelX183.Location = New System.Drawing.Point(374, 72)
        Me.LabelX183.Name = "LabelX183"
        Me.LabelX183.Size = New System.Drawing.Size(95, 23)
        Me.LabelX183.TabIndex = 23
        Me.LabelX183.Text = "Unidad de Negocio"
        '
        'CmbUninegGD
        '
        Me.CmbUninegGD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbUninegGD.FormattingEnabled = True
        Me.CmbUninegGD.Location = New System.Drawing.Point(475, 72)
        Me.CmbUninegGD.Name = "CmbUninegGD"
        Me.CmbUninegGD.Size = New System.Drawing.Size(150, 23)
        Me.CmbUninegGD.TabIndex = 24
        '
        'LabelX189
        '
        Me.LabelX189.Location = New System.Drawing.Point(0, 0)
        Me.LabelX189.Name = "LabelX189"
        Me.LabelX189.Size = New System.Drawing.Size(10, 10)
        Me.LabelX189.TabIndex = 25
        Me.LabelX189.Text = ""
        Me.LabelX189.Visible = False
        Me.GroupPanel40.Dock = System.Windows.Forms.DockStyle.Top
        '
        'GroupPanel39
        '
        Me.GroupPanel39.Controls.Add(Me.TxbTotalGD)
        Me.GroupPanel39.Controls.Add(Me.LabelX184)
        Me.GroupPanel39.Controls.Add(Me.LblInfoGD)
        Me.GroupPanel39.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel39.Name = "GroupPanel39"
        Me.GroupPanel39.Size = New System.Drawing.Size(1200, 66)
        Me.GroupPanel39.TabIndex = 2
        '
        'LblInfoGD
        '
        Me.LblInfoGD.Location = New System.Drawing.Point(6, 2)
        Me.LblInfoGD.Name = "LblInfoGD"
        Me.LblInfoGD.Size = New System.Drawing.Size(400, 16)
        Me.LblInfoGD.TabIndex = 0
        Me.LblInfoGD.Text = ""
        '
        'LabelX184
        '
        Me.LabelX184.Location = New System.Drawing.Point(6, 20)
        Me.LabelX184.Name = "LabelX184"
        Me.LabelX184.Size = New System.Drawing.Size(106, 16)
        Me.LabelX184.TabIndex = 1
        Me.LabelX184.Text = "Total"
        '
        'TxbTotalGD
        '
        Me.TxbTotalGD.ReadOnly = True
        Me.TxbTotalGD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxbTotalGD.Location = New System.Drawing.Point(6, 38)
        Me.TxbTotalGD.Name = "TxbTotalGD"
        Me.TxbTotalGD.Size = New System.Drawing.Size(106, 20)
        Me.TxbTotalGD.TabIndex = 2
        Me.GroupPanel39.Dock = System.Windows.Forms.DockStyle.Bottom
        '
        'SPIGuiasDetalladas
        '
        Me.SPIGuiasDetalladas.AttachedControl = Me.SuperTabControlPanel14
        Me.SPIGuiasDetalladas.Name = "SPIGuiasDetalladas"
        Me.SPIGuiasDetalladas.Text = "Guías Detalladas"
        Me.SPIGuiasDetalladas.Visible = False
        '
        'SuperTabControlPanel15
        '
        Me.SuperTabControlPanel15.Controls.Add(Me.DgvDocDetallado)
        Me.SuperTabControlPanel15.Controls.Add(Me.GroupPanel41)
        Me.SuperTabControlPanel15.Controls.Add(Me.GroupPanel42)
        Me.SuperTabControlPanel15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel15.Location = New System.Drawing.Point(0, 26)
        Me.SuperTabControlPanel15.Name = "SuperTabControlPanel15"
        Me.SuperTabControlPanel15.Size = New System.Drawing.Size(1270, 523)
        Me.SuperTabControlPanel15.TabIndex = 23
        '
        'DgvDocDetallado
        '
        Me.DgvDocDetallado.AllowUserToAddRows = False
        Me.DgvDocDetallado.AllowUserToDeleteRows = False
        Me.DgvDocDetallado.BackgroundColor = System.Drawing.Color.White
        Me.DgvDocDetallado.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvDocDetallado.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvDocDetallado.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DgvDocDetallado.Location = New System.Drawing.Point(0, 0)
        Me.DgvDocDetallado.Name = "DgvDocDetallado"
        Me.DgvDocDetallado.RowHeadersWidth = 24
        Me.DgvDocDetallado.Size = New System.Drawing.Size(1270, 400)
        Me.DgvDocDetallado.TabIndex = 0
        '
        'GroupPanel42
        '
        Me.GroupPanel42.Controls.Add(Me.ChkAnioAntDocDet)
        Me.GroupPanel42.Controls.Add(Me.ChkMesAntDocDet)
        Me.GroupPanel42.Controls.Add(Me.ChkHoyDocDet)
        Me.GroupPanel42.Controls.Add(Me.ChkMesActDocDet)
        Me.GroupPanel42.Controls.Add(Me.ButtonX29)
        Me.GroupPanel42.Controls.Add(Me.TxbRutDocDeta)
        Me.GroupPanel42.Controls.Add(Me.DtpFecIniDocDet)
        Me.GroupPanel42.Controls.Add(Me.DtpFecFinDocDet)
        Me.GroupPanel42.Controls.Add(Me.ChkPorRengoDocDet)
        Me.GroupPanel42.Controls.Add(Me.BtnExpDocDet)
        Me.GroupPanel42.Controls.Add(Me.TxbDvDocDet)
        Me.GroupPanel42.Controls.Add(Me.CmbSucDocDet)
        Me.GroupPanel42.Controls.Add(Me.LabelX207)
        Me.GroupPanel42.Controls.Add(Me.LabelX206)
        Me.GroupPanel42.Controls.Add(Me.CmbTipoDocDet)
        Me.GroupPanel42.Controls.Add(Me.LabelX205)
        Me.GroupPanel42.Controls.Add(Me.LabelX204)
        Me.GroupPanel42.Controls.Add(Me.TxbNumDocDet)
        Me.GroupPanel42.Controls.Add(Me.LabelX203)
        Me.GroupPanel42.Controls.Add(Me.BtnFiltarDocDet)
        Me.GroupPanel42.Controls.Add(Me.ChkAnioActDocDet)
        Me.GroupPanel42.Controls.Add(Me.LabelX201)
        Me.GroupPanel42.Controls.Add(Me.CmbItemDocDet)
        Me.GroupPanel42.Controls.Add(Me.LabelX195)
        Me.GroupPanel42.Controls.Add(Me.CmbUniNegDocDet)
        Me.GroupPanel42.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel42.Name = "GroupPanel42"
        Me.GroupPanel42.Size = New System.Drawing.Size(1001, 103)
        Me.GroupPanel42.TabIndex = 1
        '
        'CmbUniNegDocDet
        '
        Me.CmbUniNegDocDet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbUniNegDocDet.FormattingEnabled = True
        Me.CmbUniNegDocDet.Location = New System.Drawing.Point(6, 18)
        Me.CmbUniNegDocDet.Name = "CmbUniNegDocDet"
        Me.CmbUniNegDocDet.Size = New System.Drawing.Size(150, 23)
        Me.CmbUniNegDocDet.TabIndex = 0
        '
        'LabelX195
        '
        Me.LabelX195.Location = New System.Drawing.Point(162, 18)
        Me.LabelX195.Name = "LabelX195"
        Me.LabelX195.Size = New System.Drawing.Size(95, 23)
        Me.LabelX195.TabIndex = 1
        Me.LabelX195.Text = "Ítem"
        '
        'CmbItemDocDet
        '
        Me.CmbItemDocDet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbItemDocDet.FormattingEnabled = True
        Me.CmbItemDocDet.Location = New System.Drawing.Point(263, 18)
        Me.CmbItemDocDet.Name = "CmbItemDocDet"
        Me.CmbItemDocDet.Size = New System.Drawing.Size(150, 23)
        Me.CmbItemDocDet.TabIndex = 2
        '
        'LabelX201
        '
        Me.LabelX201.Location = New System.Drawing.Point(0, 0)
        Me.LabelX201.Name = "LabelX201"
        Me.LabelX201.Size = New System.Drawing.Size(10, 10)
        Me.LabelX201.TabIndex = 3
        Me.LabelX201.Text = ""
        Me.LabelX201.Visible = False
        '
        'ChkAnioActDocDet
        '
        Me.ChkAnioActDocDet.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.ChkAnioActDocDet.Location = New System.Drawing.Point(419, 18)
        Me.ChkAnioActDocDet.Name = "ChkAnioActDocDet"
        Me.ChkAnioActDocDet.Size = New System.Drawing.Size(105, 23)
        Me.ChkAnioActDocDet.TabIndex = 4
        Me.ChkAnioActDocDet.Text = "Año Actual"
        '
        'BtnFiltarDocDet
        '
        Me.BtnFiltarDocDet.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnFiltarDocDet.Location = New System.Drawing.Point(530, 18)
        Me.BtnFiltarDocDet.Name = "BtnFiltarDocDet"
        Me.BtnFiltarDocDet.Size = New System.Drawing.Size(90, 23)
        Me.BtnFiltarDocDet.TabIndex = 5
        Me.BtnFiltarDocDet.Text = "Filtrar"
        '
        'LabelX203
        '
        Me.LabelX203.Location = New System.Drawing.Point(626, 18)
        Me.LabelX203.Name = "LabelX203"
        Me.LabelX203.Size = New System.Drawing.Size(95, 23)
        Me.LabelX203.TabIndex = 6
        Me.LabelX203.Text = "N° Documento"
        '
        'TxbNumDocDet
        '
        Me.TxbNumDocDet.Location = New System.Drawing.Point(727, 18)
        Me.TxbNumDocDet.Name = "TxbNumDocDet"
        Me.TxbNumDocDet.Size = New System.Drawing.Size(110, 23)
        Me.TxbNumDocDet.TabIndex = 7
        '
        'LabelX204
        '
        Me.LabelX204.Location = New System.Drawing.Point(6, 45)
        Me.LabelX204.Name = "LabelX204"
        Me.LabelX204.Size = New System.Drawing.Size(95, 23)
        Me.LabelX204.TabIndex = 8
        Me.LabelX204.Text = "Tipo Documento"
        '
        'LabelX205
        '
        Me.LabelX205.Location = New System.Drawing.Point(0, 0)
        Me.LabelX205.Name = "LabelX205"
        Me.LabelX205.Size = New System.Drawing.Size(10, 10)
        Me.LabelX205.TabIndex = 9
        Me.LabelX205.Text = ""
        Me.LabelX205.Visible = False
        '
        'CmbTipoDocDet
        '
        Me.CmbTipoDocDet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTipoDocDet.FormattingEnabled = True
        Me.CmbTipoDocDet.Location = New System.Drawing.Point(107, 45)
        Me.CmbTipoDocDet.Name = "CmbTipoDocDet"
        Me.CmbTipoDocDet.Size = New System.Drawing.Size(150, 23)
        Me.CmbTipoDocDet.TabIndex = 10
        '
        'LabelX206
        '
        Me.LabelX206.Location = New System.Drawing.Point(263, 45)
        Me.LabelX206.Name = "LabelX206"
        Me.LabelX206.Size = New System.Drawing.Size(95, 23)
        Me.LabelX206.TabIndex = 11
        Me.LabelX206.Text = "Sucursal"
        '
        'LabelX207
        '
        Me.LabelX207.Location = New System.Drawing.Point(0, 0)
        Me.LabelX207.Name = "LabelX207"
        Me.LabelX207.Size = New System.Drawing.Size(10, 10)
        Me.LabelX207.TabIndex = 12
        Me.LabelX207.Text = ""
        Me.LabelX207.Visible = False
        '
        'CmbSucDocDet
        '
        Me.CmbSucDocDet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSucDocDet.FormattingEnabled = True
        Me.CmbSucDocDet.Location = New System.Drawing.Point(364, 45)
        Me.CmbSucDocDet.Name = "CmbSucDocDet"
        Me.CmbSucDocDet.Size = New System.Drawing.Size(150, 23)
        Me.CmbSucDocDet.TabIndex = 13
        '
        'TxbDvDocDet
        '
        Me.TxbDvDocDet.ButtonCustom.Visible = True
        Me.TxbDvDocDet.Location = New System.Drawing.Point(520, 45)
        Me.TxbDvDocDet.Name = "TxbDvDocDet"
        Me.TxbDvDocDet.Size = New System.Drawing.Size(40, 23)
        Me.TxbDvDocDet.TabIndex = 14
        '
        'BtnExpDocDet
        '
        Me.BtnExpDocDet.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnExpDocDet.Location = New System.Drawing.Point(566, 45)
        Me.BtnExpDocDet.Name = "BtnExpDocDet"
        Me.BtnExpDocDet.Size = New System.Drawing.Size(90, 23)
        Me.BtnExpDocDet.TabIndex = 15
        Me.BtnExpDocDet.Text = "Exportar"
        '
        'ChkPorRengoDocDet
        '
        Me.ChkPorRengoDocDet.Location = New System.Drawing.Point(662, 45)
        Me.ChkPorRengoDocDet.Name = "ChkPorRengoDocDet"
        Me.ChkPorRengoDocDet.Size = New System.Drawing.Size(105, 23)
        Me.ChkPorRengoDocDet.TabIndex = 16
        Me.ChkPorRengoDocDet.Text = "Por Rango"
        '
        'DtpFecFinDocDet
        '
        Me.DtpFecFinDocDet.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpFecFinDocDet.Location = New System.Drawing.Point(773, 45)
        Me.DtpFecFinDocDet.Name = "DtpFecFinDocDet"
        Me.DtpFecFinDocDet.Size = New System.Drawing.Size(105, 23)
        Me.DtpFecFinDocDet.TabIndex = 17
        '
        'DtpFecIniDocDet
        '
        Me.DtpFecIniDocDet.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpFecIniDocDet.Location = New System.Drawing.Point(884, 45)
        Me.DtpFecIniDocDet.Name = "DtpFecIniDocDet"
        Me.DtpFecIniDocDet.Size = New System.Drawing.Size(105, 23)
        Me.DtpFecIniDocDet.TabIndex = 18
        '
        'TxbRutDocDeta
        '
        Me.TxbRutDocDeta.Location = New System.Drawing.Point(6, 72)
        Me.TxbRutDocDeta.Name = "TxbRutDocDeta"
        Me.TxbRutDocDeta.Size = New System.Drawing.Size(85, 23)
        Me.TxbRutDocDeta.TabIndex = 19
        Me.TxbRutDocDeta.ShowUpDown = False
        '
        'ButtonX29
        '
        Me.ButtonX29.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX29.Location = New System.Drawing.Point(97, 72)
        Me.ButtonX29.Name = "ButtonX29"
        Me.ButtonX29.Size = New System.Drawing.Size(90, 23)
        Me.ButtonX29.TabIndex = 20
        Me.ButtonX29.Text = "Cerrar"
        '
        'ChkMesActDocDet
        '
        Me.ChkMesActDocDet.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.ChkMesActDocDet.Location = New System.Drawing.Point(193, 72)
        Me.ChkMesActDocDet.Name = "ChkMesActDocDet"
        Me.ChkMesActDocDet.Size = New System.Drawing.Size(105, 23)
        Me.ChkMesActDocDet.TabIndex = 21
        Me.ChkMesActDocDet.Text = "Mes Actual"
        '
        'ChkHoyDocDet
        '
        Me.ChkHoyDocDet.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.ChkHoyDocDet.Location = New System.Drawing.Point(304, 72)
        Me.ChkHoyDocDet.Name = "ChkHoyDocDet"
        Me.ChkHoyDocDet.Size = New System.Drawing.Size(105, 23)
        Me.ChkHoyDocDet.TabIndex = 22
        Me.ChkHoyDocDet.Text = "Hoy"
        '
        'ChkMesAntDocDet
        '
        Me.ChkMesAntDocDet.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.ChkMesAntDocDet.Location = New System.Drawing.Point(415, 72)
        Me.ChkMesAntDocDet.Name = "ChkMesAntDocDet"
        Me.ChkMesAntDocDet.Size = New System.Drawing.Size(105, 23)
        Me.ChkMesAntDocDet.TabIndex = 23
        Me.ChkMesAntDocDet.Text = "Mes Anterior"
        '
        'ChkAnioAntDocDet
        '
        Me.ChkAnioAntDocDet.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.ChkAnioAntDocDet.Location = New System.Drawing.Point(526, 72)
        Me.ChkAnioAntDocDet.Name = "ChkAnioAntDocDet"
        Me.ChkAnioAntDocDet.Size = New System.Drawing.Size(105, 23)
        Me.ChkAnioAntDocDet.TabIndex = 24
        Me.ChkAnioAntDocDet.Text = "Año Anterior"
        Me.GroupPanel42.Dock = System.Windows.Forms.DockStyle.Top
        '
        'GroupPanel41
        '
        Me.GroupPanel41.Controls.Add(Me.TextBox31)
        Me.GroupPanel41.Controls.Add(Me.LabelX194)
        Me.GroupPanel41.Controls.Add(Me.LabelX190)
        Me.GroupPanel41.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel41.Name = "GroupPanel41"
        Me.GroupPanel41.Size = New System.Drawing.Size(1200, 66)
        Me.GroupPanel41.TabIndex = 2
        '
        'LabelX190
        '
        Me.LabelX190.Location = New System.Drawing.Point(6, 20)
        Me.LabelX190.Name = "LabelX190"
        Me.LabelX190.Size = New System.Drawing.Size(106, 16)
        Me.LabelX190.TabIndex = 0
        Me.LabelX190.Text = "Total"
        '
        'LabelX194
        '
        Me.LabelX194.Location = New System.Drawing.Point(0, 0)
        Me.LabelX194.Name = "LabelX194"
        Me.LabelX194.Size = New System.Drawing.Size(10, 10)
        Me.LabelX194.TabIndex = 1
        Me.LabelX194.Text = ""
        Me.LabelX194.Visible = False
        '
        'TextBox31
        '
        Me.TextBox31.ReadOnly = True
        Me.TextBox31.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox31.Location = New System.Drawing.Point(6, 38)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(106, 20)
        Me.TextBox31.TabIndex = 2
        Me.GroupPanel41.Dock = System.Windows.Forms.DockStyle.Bottom
        '
        'STIDoctoDetallado
        '
        Me.STIDoctoDetallado.AttachedControl = Me.SuperTabControlPanel15
        Me.STIDoctoDetallado.Name = "STIDoctoDetallado"
        Me.STIDoctoDetallado.Text = "Doctos Detallados"
        Me.STIDoctoDetallado.Visible = False
        '
        'SuperTabItem1
        '
        Me.SuperTabItem1.Tag = "0"
        Me.SuperTabItem1.Name = "SuperTabItem1"
        Me.SuperTabItem1.Text = "SuperTabItem1"
        Me.SuperTabItem1.Visible = False
        '
        'SuperTabItem2
        '
        Me.SuperTabItem2.Tag = "0"
        Me.SuperTabItem2.Name = "SuperTabItem2"
        Me.SuperTabItem2.Text = "SuperTabItem2"
        Me.SuperTabItem2.Visible = False
        '
        'SuperTabItem3
        '
        Me.SuperTabItem3.Tag = "0"
        Me.SuperTabItem3.Name = "SuperTabItem3"
        Me.SuperTabItem3.Text = "SuperTabItem3"
        Me.SuperTabItem3.Visible = False
        '
        'SuperTabItem4
        '
        Me.SuperTabItem4.Tag = "0"
        Me.SuperTabItem4.Name = "SuperTabItem4"
        Me.SuperTabItem4.Text = "SuperTabItem4"
        Me.SuperTabItem4.Visible = False
        '
        'SuperTabItem5
        '
        Me.SuperTabItem5.Tag = "0"
        Me.SuperTabItem5.Name = "SuperTabItem5"
        Me.SuperTabItem5.Text = "SuperTabItem5"
        Me.SuperTabItem5.Visible = False
        '
        'SuperTabItem6
        '
        Me.SuperTabItem6.Tag = "0"
        Me.SuperTabItem6.Name = "SuperTabItem6"
        Me.SuperTabItem6.Text = "SuperTabItem6"
        Me.SuperTabItem6.Visible = False
        '
        'SuperTabItem7
        '
        Me.SuperTabItem7.Tag = "0"
        Me.SuperTabItem7.Name = "SuperTabItem7"
        Me.SuperTabItem7.Text = "SuperTabItem7"
        Me.SuperTabItem7.Visible = False
        '
        'SuperTabItem8
        '
        Me.SuperTabItem8.Tag = "0"
        Me.SuperTabItem8.Name = "SuperTabItem8"
        Me.SuperTabItem8.Text = "SuperTabItem8"
        Me.SuperTabItem8.Visible = False
        '
        'SuperTabItem9
        '
        Me.SuperTabItem9.Tag = "0"
        Me.SuperTabItem9.Name = "SuperTabItem9"
        Me.SuperTabItem9.Text = "SuperTabItem9"
        Me.SuperTabItem9.Visible = False
        '
        'SuperTabItem15
        '
        Me.SuperTabItem15.Tag = "0"
        Me.SuperTabItem15.Name = "SuperTabItem15"
        Me.SuperTabItem15.Text = "SuperTabItem15"
        Me.SuperTabItem15.Visible = False
        '
        'TabItemGuias
        '
        Me.TabItemGuias.Name = "TabItemGuias"
        Me.TabItemGuias.Text = "TabItemGuias"
        Me.TabItemGuias.Visible = False
        '
        'NuevaVentana
        '
        Me.NuevaVentana.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AbrirNuevaVentanaToolStripMenuItem})
        Me.NuevaVentana.Name = "NuevaVentana"
        Me.NuevaVentana.Size = New System.Drawing.Size(181, 26)
        '
        'AbrirNuevaVentanaToolStripMenuItem
        '
        Me.AbrirNuevaVentanaToolStripMenuItem.Name = "AbrirNuevaVentanaToolStripMenuItem"
        Me.AbrirNuevaVentanaToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.AbrirNuevaVentanaToolStripMenuItem.Text = "Abrir Nueva Ventana"
        '
        'ContextMenuGrillas
        '
        Me.ContextMenuGrillas.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.MarcarTodoToolStripMenuItem, Me.DesmarcarTodasToolStripMenuItem})
        Me.ContextMenuGrillas.Name = "ContextMenuGrillas"
        Me.ContextMenuGrillas.Size = New System.Drawing.Size(181, 70)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(180, 22)
        Me.ToolStripMenuItem1.Text = "Copiar"
        '
        'MarcarTodoToolStripMenuItem
        '
        Me.MarcarTodoToolStripMenuItem.Name = "MarcarTodoToolStripMenuItem"
        Me.MarcarTodoToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.MarcarTodoToolStripMenuItem.Text = "Marcar Todas"
        '
        'DesmarcarTodasToolStripMenuItem
        '
        Me.DesmarcarTodasToolStripMenuItem.Name = "DesmarcarTodasToolStripMenuItem"
        Me.DesmarcarTodasToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.DesmarcarTodasToolStripMenuItem.Text = "Desmarcar Todas"
        '
        'cmsSeleccionar
        '
        Me.cmsSeleccionar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SeleccionarTodosToolStripMenuItem, Me.DesmarcarTodosToolStripMenuItem})
        Me.cmsSeleccionar.Name = "cmsSeleccionar"
        Me.cmsSeleccionar.Size = New System.Drawing.Size(181, 48)
        '
        'SeleccionarTodosToolStripMenuItem
        '
        Me.SeleccionarTodosToolStripMenuItem.Name = "SeleccionarTodosToolStripMenuItem"
        Me.SeleccionarTodosToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.SeleccionarTodosToolStripMenuItem.Text = "Seleccionar todos"
        '
        'DesmarcarTodosToolStripMenuItem
        '
        Me.DesmarcarTodosToolStripMenuItem.Name = "DesmarcarTodosToolStripMenuItem"
        Me.DesmarcarTodosToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.DesmarcarTodosToolStripMenuItem.Text = "Desmarcar todos"
        '
        'BackgroundWorkerEnviarLog
        '
        Me.BackgroundWorkerEnviarLog.WorkerReportsProgress = True
        '
        'BackgroundWorkerSensor
        '
        Me.BackgroundWorkerSensor.WorkerReportsProgress = True
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'BackgroundWorkerExcel
        '
        Me.BackgroundWorkerExcel.WorkerReportsProgress = True
        Me.BackgroundWorkerExcel.WorkerSupportsCancellation = True
        '
        'BackgroundWorker3
        '
        Me.BackgroundWorker3.WorkerSupportsCancellation = True
        '
        'SaveFileDialog1Exportacion
        '
        Me.SaveFileDialog1Exportacion.Filter = "Excel (*.xlsx)|*.xlsx"
        '
        'FrmMenuPrincipal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1280, 772)
        Me.Controls.Add(Me.SuperTabControl1)
        Me.Controls.Add(Me.Bar1)
        Me.Controls.Add(Me.RibbonControl1)
        Me.Name = "FrmMenuPrincipal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sistema de Ventas"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.TxbRutDocDeta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxbRutCteGD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRutFacturasPagadas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IntegerInput8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPedidosOrdenCompra, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCotNumCotizacion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCotNumPedido, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPedidosNumeroPedido, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDocumRecibRut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtrutContrato, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IntegerInput7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IntSFAnio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IntSFRut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IntegerInput6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IntegerInput5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IntegerInput4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IntegerInput3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtrutcteGuia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IntegerInput2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IntegerInput1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtrutCteDoc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNumeroCotiPVT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtrutCotiPVT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtrutCteped, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRutcteCot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvDocDetallado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvGuiaDetallada, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFacturasPagadas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvListaConvertidas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvListaActividades, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvListaOportunidades, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvListadoArt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvMovimientoFormasDePago, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvCesionDetalles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvRcofDetalles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvDocumRecib, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvEstacionamiento, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvListaMovimientosdeCaja, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvContratosSinFacturar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvListaContratos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvListaBoletas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewX3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewX2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvListaGuias, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewX1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvListaDoc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvListaCotiPVT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvListaPedidos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvListaCotizaciones, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RibbonControl1.ResumeLayout(False)
        Me.BtnCotAceptadas.ResumeLayout(False)
        Me.RibbonPanelPed.ResumeLayout(False)
        Me.RibbonPanelContratos.ResumeLayout(False)
        Me.RibbonPanelDoC.ResumeLayout(False)
        Me.RibbonPanelPOS.ResumeLayout(False)
        Me.rpEstacionamiento.ResumeLayout(False)
        Me.RibbonPanelInformes.ResumeLayout(False)
        Me.RibbonPanelTablas.ResumeLayout(False)
        Me.RibbonPanelHerr.ResumeLayout(False)
        Me.RibbonPanelAddon.ResumeLayout(False)
        Me.Bar1.ResumeLayout(False)
        Me.SuperTabControl1.ResumeLayout(False)
        Me.SuperTabControlPanelCotizaciones.ResumeLayout(False)
        Me.SuperTabControlPanelPedidos.ResumeLayout(False)
        Me.SuperTabControlPanelCotiPVT.ResumeLayout(False)
        Me.SuperTabControlPanelDocumentos.ResumeLayout(False)
        Me.SuperTabControlPanel4.ResumeLayout(False)
        Me.SuperTabControlPanelGuias.ResumeLayout(False)
        Me.SuperTabControlPanel5.ResumeLayout(False)
        Me.TabItemGuia.ResumeLayout(False)
        Me.SuperTabControlPanelBoletas.ResumeLayout(False)
        Me.SuperTabControlPanelBContratos.ResumeLayout(False)
        Me.SuperTabControlPanelSinFacturar.ResumeLayout(False)
        Me.SuperTabControlPanel1.ResumeLayout(False)
        Me.SuperTabControlPanel2.ResumeLayout(False)
        Me.SuperTabControlPanel3.ResumeLayout(False)
        Me.SuperTabControlPanel6.ResumeLayout(False)
        Me.SuperTabControlPanel7.ResumeLayout(False)
        Me.SuperTabControlPanel8.ResumeLayout(False)
        Me.SuperTabControlPanel9.ResumeLayout(False)
        Me.SuperTabControlPanel10.ResumeLayout(False)
        Me.SuperTabControlPanel11.ResumeLayout(False)
        Me.SuperTabControlPanel12.ResumeLayout(False)
        Me.SuperTabControlPanel13.ResumeLayout(False)
        Me.SuperTabControlPanel14.ResumeLayout(False)
        Me.SuperTabControlPanel15.ResumeLayout(False)
        Me.GroupPanel1.ResumeLayout(False)
        Me.GroupPanel1.PerformLayout()
        Me.GroupPanel2.ResumeLayout(False)
        Me.GroupPanel2.PerformLayout()
        Me.GroupPanel3.ResumeLayout(False)
        Me.GroupPanel3.PerformLayout()
        Me.GroupPanel4.ResumeLayout(False)
        Me.GroupPanel4.PerformLayout()
        Me.GroupPanelCotiPVTTotales.ResumeLayout(False)
        Me.GroupPanelCotiPVTTotales.PerformLayout()
        Me.GroupPanelCotiPVTFiltros.ResumeLayout(False)
        Me.GroupPanelCotiPVTFiltros.PerformLayout()
        Me.GroupPanel5.ResumeLayout(False)
        Me.GroupPanel5.PerformLayout()
        Me.GroupPanel6.ResumeLayout(False)
        Me.GroupPanel6.PerformLayout()
        Me.GroupPanel7.ResumeLayout(False)
        Me.GroupPanel7.PerformLayout()
        Me.GroupPanel8.ResumeLayout(False)
        Me.GroupPanel8.PerformLayout()
        Me.GroupPanel13.ResumeLayout(False)
        Me.GroupPanel13.PerformLayout()
        Me.GroupPanel14.ResumeLayout(False)
        Me.GroupPanel14.PerformLayout()
        Me.GroupPanel9.ResumeLayout(False)
        Me.GroupPanel9.PerformLayout()
        Me.GroupPanel10.ResumeLayout(False)
        Me.GroupPanel10.PerformLayout()
        Me.GroupPanel11.ResumeLayout(False)
        Me.GroupPanel11.PerformLayout()
        Me.GroupPanel12.ResumeLayout(False)
        Me.GroupPanel12.PerformLayout()
        Me.GroupPanel16.ResumeLayout(False)
        Me.GroupPanel16.PerformLayout()
        Me.GroupPanel15.ResumeLayout(False)
        Me.GroupPanel15.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupPanelSinFacturar.ResumeLayout(False)
        Me.GroupPanelSinFacturar.PerformLayout()
        Me.GrpSFTotales.ResumeLayout(False)
        Me.GrpSFTotales.PerformLayout()
        Me.GroupPanel17.ResumeLayout(False)
        Me.GroupPanel17.PerformLayout()
        Me.GroupPanel19.ResumeLayout(False)
        Me.GroupPanel19.PerformLayout()
        Me.GroupPanel20.ResumeLayout(False)
        Me.GroupPanel20.PerformLayout()
        Me.GroupPanel18.ResumeLayout(False)
        Me.GroupPanel18.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupPanel21.ResumeLayout(False)
        Me.GroupPanel21.PerformLayout()
        Me.GroupPanel22.ResumeLayout(False)
        Me.GroupPanel22.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupPanel23.ResumeLayout(False)
        Me.GroupPanel23.PerformLayout()
        Me.GroupPanel24.ResumeLayout(False)
        Me.GroupPanel24.PerformLayout()
        Me.GroupPanel25.ResumeLayout(False)
        Me.GroupPanel25.PerformLayout()
        Me.GroupPanel26.ResumeLayout(False)
        Me.GroupPanel26.PerformLayout()
        Me.GroupPanel27.ResumeLayout(False)
        Me.GroupPanel27.PerformLayout()
        Me.GroupPanel28.ResumeLayout(False)
        Me.GroupPanel28.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupPanel29.ResumeLayout(False)
        Me.GroupPanel29.PerformLayout()
        Me.GroupPanel30.ResumeLayout(False)
        Me.GroupPanel30.PerformLayout()
        Me.GroupPanel31.ResumeLayout(False)
        Me.GroupPanel31.PerformLayout()
        Me.GroupPanel33.ResumeLayout(False)
        Me.GroupPanel33.PerformLayout()
        Me.GroupPanel32.ResumeLayout(False)
        Me.GroupPanel32.PerformLayout()
        Me.GroupPanel34.ResumeLayout(False)
        Me.GroupPanel34.PerformLayout()
        Me.GroupPanel35.ResumeLayout(False)
        Me.GroupPanel35.PerformLayout()
        Me.GroupPanel37.ResumeLayout(False)
        Me.GroupPanel37.PerformLayout()
        Me.GroupPanel36.ResumeLayout(False)
        Me.GroupPanel36.PerformLayout()
        Me.GroupPanel38.ResumeLayout(False)
        Me.GroupPanel38.PerformLayout()
        Me.GroupPanel39.ResumeLayout(False)
        Me.GroupPanel39.PerformLayout()
        Me.GroupPanel40.ResumeLayout(False)
        Me.GroupPanel40.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupPanel41.ResumeLayout(False)
        Me.GroupPanel41.PerformLayout()
        Me.GroupPanel42.ResumeLayout(False)
        Me.GroupPanel42.PerformLayout()
        Me.NuevaVentana.ResumeLayout(False)
        Me.ContextMenuGrillas.ResumeLayout(False)
        Me.cmsSeleccionar.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PanelContab As System.Windows.Forms.Panel
End Class
