Imports System.Windows.Forms
Imports Impresion.Tickets
Imports PrixusUtiles
Imports DevComponents.DotNetBar
Imports DevComponents.Schedule.Model
Partial Public Class FrmMenuPrincipal
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    Private WithEvents Office2007StartButton1 As DevComponents.DotNetBar.Office2007StartButton
    Private WithEvents GalleryContainer2 As DevComponents.DotNetBar.GalleryContainer
    Private WithEvents LabelItem1 As DevComponents.DotNetBar.LabelItem
    Private WithEvents GalleryContainer3 As DevComponents.DotNetBar.GalleryContainer
    Private WithEvents LabelItem2 As DevComponents.DotNetBar.LabelItem
    Private WithEvents RibbonTabItem7 As DevComponents.DotNetBar.RibbonTabItem
    Private WithEvents RibbonTabItem6 As DevComponents.DotNetBar.RibbonTabItem
    Private WithEvents RibbonTabItem5 As DevComponents.DotNetBar.RibbonTabItem
    Private WithEvents RibbonTabItem4 As DevComponents.DotNetBar.RibbonTabItem
    Private WithEvents RibbonTabItem3 As DevComponents.DotNetBar.RibbonTabItem
    Private WithEvents RibbonTabItem2 As DevComponents.DotNetBar.RibbonTabItem
    Private WithEvents RibbonTabItem1 As DevComponents.DotNetBar.RibbonTabItem
    Private WithEvents ButtonItem35 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem37 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents GalleryContainer4 As DevComponents.DotNetBar.GalleryContainer
    Private WithEvents LabelItem3 As DevComponents.DotNetBar.LabelItem
    Private WithEvents ButtonItem31 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ItemContainer8 As DevComponents.DotNetBar.ItemContainer
    Private WithEvents ItemContainer9 As DevComponents.DotNetBar.ItemContainer
    Private WithEvents ItemContainer10 As DevComponents.DotNetBar.ItemContainer
    Private WithEvents ButtonItem45 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem46 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem47 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem48 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem49 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem50 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem34 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents GalleryContainer5 As DevComponents.DotNetBar.GalleryContainer
    Private WithEvents LabelItem4 As DevComponents.DotNetBar.LabelItem
    Private WithEvents RibbonControl1 As DevComponents.DotNetBar.RibbonControl
    Private WithEvents RibbonPanelTablas As DevComponents.DotNetBar.RibbonPanel
    Private WithEvents Tablas2 As DevComponents.DotNetBar.RibbonTabItem
    Private WithEvents RibbonPanelDoC As DevComponents.DotNetBar.RibbonPanel
    Private WithEvents RibbonPanelInformes As DevComponents.DotNetBar.RibbonPanel
    Private WithEvents RibbonPanelHerr As DevComponents.DotNetBar.RibbonPanel
    Private WithEvents RibbonTabItemdoC As DevComponents.DotNetBar.RibbonTabItem
    Private WithEvents Reportes4 As DevComponents.DotNetBar.RibbonTabItem
    Private WithEvents Herramientas6 As DevComponents.DotNetBar.RibbonTabItem
    Private WithEvents Bar1 As DevComponents.DotNetBar.Bar
    Private WithEvents LabelItem5 As DevComponents.DotNetBar.LabelItem
    Private WithEvents Label2 As DevComponents.DotNetBar.LabelItem
    Private WithEvents LblServidor As DevComponents.DotNetBar.LabelItem
    Private WithEvents LabelItem6 As DevComponents.DotNetBar.LabelItem
    Private WithEvents LabelItem7 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents BackgroundWorkerEnviarLog As System.ComponentModel.BackgroundWorker
    Friend WithEvents MicroChartItem1 As MicroChartItem
    Friend WithEvents NuevaVentana As ContextMenuStrip
    Friend WithEvents AbrirNuevaVentanaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BackgroundWorkerSensor As System.ComponentModel.BackgroundWorker
    Friend WithEvents bd_ON As ButtonItem
    Friend WithEvents bd_OFF As ButtonItem
    Friend WithEvents BtnCotAceptadas As RibbonPanel
    Friend WithEvents RibbonTabItemCot As RibbonTabItem
    Friend WithEvents RibbonPanelAddon As RibbonPanel
    Friend WithEvents RibbonTabItemAddons As RibbonTabItem
    Friend WithEvents RibbonBar16 As RibbonBar
    Friend WithEvents RibbonPanelPed As RibbonPanel
    Friend WithEvents RibbonTabItemPed As RibbonTabItem
    Friend WithEvents BtnOportunidad As ButtonItem
    Friend WithEvents BtnDespachar As RibbonBar
    Friend WithEvents BtnPedido As ButtonItem
    Friend WithEvents RibbonBar4 As RibbonBar
    Friend WithEvents BtnPedInfPorVendedor As ButtonItem
    Friend WithEvents RibbonBar5 As RibbonBar
End Class
