Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.SuperGrid.Style
Imports DevComponents.DotNetBar.Controls
Partial Class FrmMenuPrincipal
    Inherits Office2007RibbonForm

    Friend WithEvents RibbonBar14 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents BtnCentralizar As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnDesentralizar As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonBar9 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents ButtonItem56 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem57 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem58 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonBarInformes As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents BtnInfRankingClientes As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonBar7 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents BtnInfLibroVenta As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnLibroElectronico As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonBar18 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents BtnOpciones As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem79 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonBar15 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents BtnPerfiles As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnCierraMeses As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnInfComPorVendedor As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonBar17 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents BtnImportar As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnInfVentasPorAnalisis As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem89 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem90 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnExportar As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem91 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem92 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonBarAddon1 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents ButtonItemAddon1 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonBarAddon2 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents ButtonItemAddon2 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonBarAddon3 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents ButtonItemAddon3 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonBarAddon4 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents ButtonItemAddon4 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonBarAddon5 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents ButtonItemAddon5 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents SuperTabControl1 As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanelCotizaciones As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabItemCotizaciones As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabItem2 As DevComponents.DotNetBar.SuperTabItem
    Public WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents CheckUltMesCot As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents CheckHoyCot As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents CheckMesAntCot As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents CheckTodasCot As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents ButtonItem1 As ButtonItem
    Friend WithEvents SuperTabItem9 As SuperTabItem
    Friend WithEvents SuperTabItem8 As SuperTabItem
    Friend WithEvents SuperTabItem4 As SuperTabItem
    Friend WithEvents SuperTabItem7 As SuperTabItem
    Friend WithEvents SuperTabItem6 As SuperTabItem
End Class
