Partial Class FrmMenuPrincipal
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    Friend WithEvents ButtonX14 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents CheckBoxX14 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents CheckBoxX15 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents CheckBoxX16 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents CheckBoxX17 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents TxtIvaGuias As System.Windows.Forms.TextBox
    Friend WithEvents LblInfoDoc As DevComponents.DotNetBar.LabelX
    Friend WithEvents RibbonBar3 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents ButtonItem19 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents LblInfoGuia As DevComponents.DotNetBar.LabelX
    Friend WithEvents ButtonItem17 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents LblInfoPedidos As DevComponents.DotNetBar.LabelX
    Friend WithEvents LblInfoCot As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtdigctePed As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents TxtdigcteDoc As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents TxtDigCteGuia As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents ButtonItem22 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem26 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonPanelPOS As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents RibbonBar10 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents BtnItemPosIngresoBoletas As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem36 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonTabItemPuntodeVentas As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents SuperTabItem15 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanelBoletas As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabItemBoletas As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents DgvListaBoletas As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents GroupPanel16 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LblInfoVal As DevComponents.DotNetBar.LabelX
    Public WithEvents GroupPanel15 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents BtnExportarBoletas As DevComponents.DotNetBar.ButtonX
    Friend WithEvents CheckFechaVal As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents dtpFecFinVal As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFecIniVal As System.Windows.Forms.DateTimePicker
    Friend WithEvents ButtonX19 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents CheckUltMesVal As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents CheckHoyVal As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents ChecMesAntVal As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents CheckAyerVal As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents ButtonItem2 As DevComponents.DotNetBar.ButtonItem

    Friend WithEvents CmbCodloc As System.Windows.Forms.ComboBox
    Friend WithEvents CmbCodlocGuias As System.Windows.Forms.ComboBox
    Friend WithEvents LabelX52 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX50 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX54 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX53 As DevComponents.DotNetBar.LabelX
    Friend WithEvents CheckTodos As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents CheckNoContab As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents CheckContab As DevComponents.DotNetBar.Controls.CheckBoxX

End Class
