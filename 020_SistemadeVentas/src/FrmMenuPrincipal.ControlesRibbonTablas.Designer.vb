Imports DevComponents.DotNetBar

Partial Class FrmMenuPrincipal
    Inherits Office2007RibbonForm

    Friend WithEvents BtnIngresoDocumentos As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonBar6 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents BtnGuias As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnFactGuias As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ItemContainer5 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents BtnGuiasEmitidas As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnGuiasPendientes As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnGuiasFacturadas As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ItemContainer6 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents BtnDocumentosporEmitir As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnDocumentosEmitidos As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnDespacharPed As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ItemContainer11 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents BtnPedidosEmitidos As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnPedidosPendientes As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnPedidosEntregados As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ItemContainer7 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents btnOportunidades As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnConvertidas As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnActividades As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonBar13 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents BtnConfigDoc As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ItemContainer14 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents BtnUnidadesNeg As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnAnalisisVenta As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnImpuestos As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonBar12 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents BtnIngresoArticulos As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ItemContainer13 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents BtnFamilias As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnSubFamilias As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnUnidadMedida As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonBar11 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents BtnIngresoCliente As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ItemContainer12 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents BtnFormaPago As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnVendedores As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ItemContainer15 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents BtnBodegas As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnMonedas As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnMotivos As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnCobradores As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnListaPrecios As DevComponents.DotNetBar.ButtonItem
End Class
