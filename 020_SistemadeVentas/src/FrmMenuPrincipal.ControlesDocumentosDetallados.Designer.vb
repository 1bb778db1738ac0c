Partial Class FrmMenuPrincipal
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    Friend WithEvents RibbonBarPuntoVentaCotizacion As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents ItemContainer18 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents BtnCotiEmitidas As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnCotiPendientes As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnCotiCerradas As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents CmbEstadoArticulos As ComboBox
    Friend WithEvents LabelX186 As DevComponents.DotNetBar.LabelX
    Friend WithEvents BtnValesFacturados As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnSaldoPedidosPendientes As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnZonas As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnDescuentoEst As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnCobrarEst As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtEstVales As TextBox
    Friend WithEvents LabelX189 As DevComponents.DotNetBar.LabelX
    Friend WithEvents BtnInformeComple As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnDoctoDetallados As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents SuperTabControlPanel15 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents DgvDocDetallado As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents GroupPanel41 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LabelX190 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX194 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBox31 As TextBox
    Public WithEvents GroupPanel42 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents CmbUniNegDocDet As ComboBox
    Friend WithEvents CmbItemDocDet As ComboBox
    Friend WithEvents LabelX195 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX201 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ChkAnioActDocDet As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents BtnFiltarDocDet As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelX203 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxbNumDocDet As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX204 As DevComponents.DotNetBar.LabelX
    Friend WithEvents CmbTipoDocDet As ComboBox
    Friend WithEvents LabelX205 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX206 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX207 As DevComponents.DotNetBar.LabelX
    Friend WithEvents CmbSucDocDet As ComboBox
    Friend WithEvents TxbDvDocDet As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents BtnExpDocDet As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ChkPorRengoDocDet As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents DtpFecFinDocDet As DateTimePicker
    Friend WithEvents DtpFecIniDocDet As DateTimePicker
    Friend WithEvents TxbRutDocDeta As DevComponents.Editors.IntegerInput
    Friend WithEvents ButtonX29 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ChkMesActDocDet As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents ChkHoyDocDet As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents ChkMesAntDocDet As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents ChkAnioAntDocDet As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents STIDoctoDetallado As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents ItemContainer19 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents BtnImprimirArticulos As DevComponents.DotNetBar.ButtonItem

    Private WithEvents cmsSeleccionar As ContextMenuStrip
    Private WithEvents SeleccionarTodosToolStripMenuItem As ToolStripMenuItem
    Private WithEvents DesmarcarTodosToolStripMenuItem As ToolStripMenuItem

End Class
