<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DatosExportacion
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.TxtRutCiaTrasnp = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TxtNombCiaTransp = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TxtNombreTransp = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.CmbCodViaTransp = New System.Windows.Forms.ComboBox()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.TxtTotClauVenta = New DevComponents.Editors.IntegerInput()
        Me.CmbCodModVenta = New System.Windows.Forms.ComboBox()
        Me.CmbCodClauVenta = New System.Windows.Forms.ComboBox()
        Me.GroupPanel2 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.TxtAdicionalDesembarque = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.TxtAdicionalEmbarque = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.CmbPtodesemb = New System.Windows.Forms.ComboBox()
        Me.CmbCodPtoEmbarque = New System.Windows.Forms.ComboBox()
        Me.GroupPanel3 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.TxtPesoBruto = New DevComponents.Editors.DoubleInput()
        Me.LabelX17 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX16 = New DevComponents.DotNetBar.LabelX()
        Me.CmbCodUnidPesoNeto = New System.Windows.Forms.ComboBox()
        Me.CmbCodUnidPesoBruto = New System.Windows.Forms.ComboBox()
        Me.TxtPesoNeto = New DevComponents.Editors.DoubleInput()
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX()
        Me.CmbCodUnidMedTara = New System.Windows.Forms.ComboBox()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.TxtTara = New DevComponents.Editors.IntegerInput()
        Me.GroupPanel4 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LabelX26 = New DevComponents.DotNetBar.LabelX()
        Me.TxtSello = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX25 = New DevComponents.DotNetBar.LabelX()
        Me.TxtIdContainer = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX24 = New DevComponents.DotNetBar.LabelX()
        Me.TxtMarcas = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX23 = New DevComponents.DotNetBar.LabelX()
        Me.TxtCantBultos = New DevComponents.Editors.IntegerInput()
        Me.LabelX22 = New DevComponents.DotNetBar.LabelX()
        Me.CmbCodTpoBultos = New System.Windows.Forms.ComboBox()
        Me.LabelX21 = New DevComponents.DotNetBar.LabelX()
        Me.TxtTotalBulstos = New DevComponents.Editors.IntegerInput()
        Me.LabelX20 = New DevComponents.DotNetBar.LabelX()
        Me.TxtTipoBultos = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX19 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX18 = New DevComponents.DotNetBar.LabelX()
        Me.CodPaisDestin = New System.Windows.Forms.ComboBox()
        Me.CmbCodPaisRecep = New System.Windows.Forms.ComboBox()
        Me.GroupPanel1.SuspendLayout()
        CType(Me.TxtTotClauVenta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel2.SuspendLayout()
        Me.GroupPanel3.SuspendLayout()
        CType(Me.TxtPesoBruto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtPesoNeto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTara, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel4.SuspendLayout()
        CType(Me.TxtCantBultos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalBulstos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupPanel1
        '
        Me.GroupPanel1.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.GroupPanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel1.Controls.Add(Me.LabelX7)
        Me.GroupPanel1.Controls.Add(Me.LabelX6)
        Me.GroupPanel1.Controls.Add(Me.LabelX5)
        Me.GroupPanel1.Controls.Add(Me.LabelX4)
        Me.GroupPanel1.Controls.Add(Me.LabelX3)
        Me.GroupPanel1.Controls.Add(Me.TxtRutCiaTrasnp)
        Me.GroupPanel1.Controls.Add(Me.TxtNombCiaTransp)
        Me.GroupPanel1.Controls.Add(Me.TxtNombreTransp)
        Me.GroupPanel1.Controls.Add(Me.CmbCodViaTransp)
        Me.GroupPanel1.Controls.Add(Me.LabelX2)
        Me.GroupPanel1.Controls.Add(Me.LabelX1)
        Me.GroupPanel1.Controls.Add(Me.TxtTotClauVenta)
        Me.GroupPanel1.Controls.Add(Me.CmbCodModVenta)
        Me.GroupPanel1.Controls.Add(Me.CmbCodClauVenta)
        Me.GroupPanel1.DrawTitleBox = False
        Me.GroupPanel1.Location = New System.Drawing.Point(3, 12)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(823, 131)
        '
        '
        '
        Me.GroupPanel1.Style.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel1.Style.BackColor2 = System.Drawing.Color.Transparent
        Me.GroupPanel1.Style.BackColorGradientAngle = 90
        Me.GroupPanel1.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderBottomWidth = 1
        Me.GroupPanel1.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BorderColor
        Me.GroupPanel1.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderLeftWidth = 1
        Me.GroupPanel1.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderRightWidth = 1
        Me.GroupPanel1.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderTopWidth = 1
        Me.GroupPanel1.Style.CornerDiameter = 4
        Me.GroupPanel1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel1.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel1.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel1.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.GroupPanel1.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.GroupPanel1.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel1.TabIndex = 0
        Me.GroupPanel1.Text = "TRANSPORTE"
        '
        'LabelX7
        '
        Me.LabelX7.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.Location = New System.Drawing.Point(426, 32)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(92, 23)
        Me.LabelX7.TabIndex = 14
        Me.LabelX7.Text = "Rut Cia Transp"
        '
        'LabelX6
        '
        Me.LabelX6.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Location = New System.Drawing.Point(426, 59)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(92, 23)
        Me.LabelX6.TabIndex = 13
        Me.LabelX6.Text = "NombCiaTransp"
        '
        'LabelX5
        '
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Location = New System.Drawing.Point(426, 5)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(92, 23)
        Me.LabelX5.TabIndex = 12
        Me.LabelX5.Text = "TotClauVenta"
        '
        'LabelX4
        '
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Location = New System.Drawing.Point(3, 86)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(122, 23)
        Me.LabelX4.TabIndex = 11
        Me.LabelX4.Text = "Nombre Transportista"
        '
        'LabelX3
        '
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Location = New System.Drawing.Point(3, 59)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(122, 23)
        Me.LabelX3.TabIndex = 10
        Me.LabelX3.Text = "Via de Transporte"
        '
        'TxtRutCiaTrasnp
        '
        '
        '
        '
        Me.TxtRutCiaTrasnp.Border.Class = "TextBoxBorder"
        Me.TxtRutCiaTrasnp.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtRutCiaTrasnp.Location = New System.Drawing.Point(524, 33)
        Me.TxtRutCiaTrasnp.Name = "TxtRutCiaTrasnp"
        Me.TxtRutCiaTrasnp.Size = New System.Drawing.Size(101, 20)
        Me.TxtRutCiaTrasnp.TabIndex = 3
        '
        'TxtNombCiaTransp
        '
        '
        '
        '
        Me.TxtNombCiaTransp.Border.Class = "TextBoxBorder"
        Me.TxtNombCiaTransp.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtNombCiaTransp.Location = New System.Drawing.Point(524, 60)
        Me.TxtNombCiaTransp.Name = "TxtNombCiaTransp"
        Me.TxtNombCiaTransp.Size = New System.Drawing.Size(286, 20)
        Me.TxtNombCiaTransp.TabIndex = 5
        '
        'TxtNombreTransp
        '
        '
        '
        '
        Me.TxtNombreTransp.Border.Class = "TextBoxBorder"
        Me.TxtNombreTransp.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtNombreTransp.Location = New System.Drawing.Point(126, 87)
        Me.TxtNombreTransp.Name = "TxtNombreTransp"
        Me.TxtNombreTransp.Size = New System.Drawing.Size(275, 20)
        Me.TxtNombreTransp.TabIndex = 6
        '
        'CmbCodViaTransp
        '
        Me.CmbCodViaTransp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCodViaTransp.FormattingEnabled = True
        Me.CmbCodViaTransp.Location = New System.Drawing.Point(126, 60)
        Me.CmbCodViaTransp.Name = "CmbCodViaTransp"
        Me.CmbCodViaTransp.Size = New System.Drawing.Size(275, 21)
        Me.CmbCodViaTransp.TabIndex = 4
        '
        'LabelX2
        '
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Location = New System.Drawing.Point(3, 32)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(122, 23)
        Me.LabelX2.TabIndex = 5
        Me.LabelX2.Text = "Clausula Compra-Venta"
        '
        'LabelX1
        '
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(3, 5)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(92, 23)
        Me.LabelX1.TabIndex = 4
        Me.LabelX1.Text = "Modalidad Venta"
        '
        'TxtTotClauVenta
        '
        '
        '
        '
        Me.TxtTotClauVenta.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.TxtTotClauVenta.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.TxtTotClauVenta.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.TxtTotClauVenta.Location = New System.Drawing.Point(524, 6)
        Me.TxtTotClauVenta.Name = "TxtTotClauVenta"
        Me.TxtTotClauVenta.Size = New System.Drawing.Size(101, 20)
        Me.TxtTotClauVenta.TabIndex = 1
        '
        'CmbCodModVenta
        '
        Me.CmbCodModVenta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCodModVenta.FormattingEnabled = True
        Me.CmbCodModVenta.Location = New System.Drawing.Point(126, 6)
        Me.CmbCodModVenta.Name = "CmbCodModVenta"
        Me.CmbCodModVenta.Size = New System.Drawing.Size(275, 21)
        Me.CmbCodModVenta.TabIndex = 0
        '
        'CmbCodClauVenta
        '
        Me.CmbCodClauVenta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCodClauVenta.FormattingEnabled = True
        Me.CmbCodClauVenta.Location = New System.Drawing.Point(126, 33)
        Me.CmbCodClauVenta.Name = "CmbCodClauVenta"
        Me.CmbCodClauVenta.Size = New System.Drawing.Size(275, 21)
        Me.CmbCodClauVenta.TabIndex = 2
        '
        'GroupPanel2
        '
        Me.GroupPanel2.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.GroupPanel2.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel2.Controls.Add(Me.LabelX11)
        Me.GroupPanel2.Controls.Add(Me.LabelX10)
        Me.GroupPanel2.Controls.Add(Me.LabelX9)
        Me.GroupPanel2.Controls.Add(Me.TxtAdicionalDesembarque)
        Me.GroupPanel2.Controls.Add(Me.LabelX8)
        Me.GroupPanel2.Controls.Add(Me.TxtAdicionalEmbarque)
        Me.GroupPanel2.Controls.Add(Me.CmbPtodesemb)
        Me.GroupPanel2.Controls.Add(Me.CmbCodPtoEmbarque)
        Me.GroupPanel2.DrawTitleBox = False
        Me.GroupPanel2.Location = New System.Drawing.Point(3, 149)
        Me.GroupPanel2.Name = "GroupPanel2"
        Me.GroupPanel2.Size = New System.Drawing.Size(823, 80)
        '
        '
        '
        Me.GroupPanel2.Style.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel2.Style.BackColor2 = System.Drawing.Color.Transparent
        Me.GroupPanel2.Style.BackColorGradientAngle = 90
        Me.GroupPanel2.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel2.Style.BorderBottomWidth = 1
        Me.GroupPanel2.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BorderColor
        Me.GroupPanel2.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel2.Style.BorderLeftWidth = 1
        Me.GroupPanel2.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel2.Style.BorderRightWidth = 1
        Me.GroupPanel2.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel2.Style.BorderTopWidth = 1
        Me.GroupPanel2.Style.CornerDiameter = 4
        Me.GroupPanel2.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel2.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel2.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel2.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.GroupPanel2.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.GroupPanel2.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel2.TabIndex = 1
        Me.GroupPanel2.Text = "EMBARQUE"
        '
        'LabelX11
        '
        Me.LabelX11.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX11.Location = New System.Drawing.Point(3, 26)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(114, 23)
        Me.LabelX11.TabIndex = 19
        Me.LabelX11.Text = "Puerto Desembarque"
        '
        'LabelX10
        '
        Me.LabelX10.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX10.Location = New System.Drawing.Point(3, -1)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(92, 23)
        Me.LabelX10.TabIndex = 18
        Me.LabelX10.Text = "Puerto Embarque"
        '
        'LabelX9
        '
        Me.LabelX9.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX9.Location = New System.Drawing.Point(426, 26)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(78, 23)
        Me.LabelX9.TabIndex = 17
        Me.LabelX9.Text = "Id.Adicional"
        '
        'TxtAdicionalDesembarque
        '
        '
        '
        '
        Me.TxtAdicionalDesembarque.Border.Class = "TextBoxBorder"
        Me.TxtAdicionalDesembarque.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtAdicionalDesembarque.Location = New System.Drawing.Point(524, 27)
        Me.TxtAdicionalDesembarque.Name = "TxtAdicionalDesembarque"
        Me.TxtAdicionalDesembarque.Size = New System.Drawing.Size(286, 20)
        Me.TxtAdicionalDesembarque.TabIndex = 3
        '
        'LabelX8
        '
        Me.LabelX8.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.Location = New System.Drawing.Point(426, -1)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(78, 23)
        Me.LabelX8.TabIndex = 15
        Me.LabelX8.Text = "Id.Adicional"
        '
        'TxtAdicionalEmbarque
        '
        '
        '
        '
        Me.TxtAdicionalEmbarque.Border.Class = "TextBoxBorder"
        Me.TxtAdicionalEmbarque.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtAdicionalEmbarque.Location = New System.Drawing.Point(524, 0)
        Me.TxtAdicionalEmbarque.Name = "TxtAdicionalEmbarque"
        Me.TxtAdicionalEmbarque.Size = New System.Drawing.Size(286, 20)
        Me.TxtAdicionalEmbarque.TabIndex = 1
        '
        'CmbPtodesemb
        '
        Me.CmbPtodesemb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPtodesemb.FormattingEnabled = True
        Me.CmbPtodesemb.Location = New System.Drawing.Point(126, 27)
        Me.CmbPtodesemb.Name = "CmbPtodesemb"
        Me.CmbPtodesemb.Size = New System.Drawing.Size(278, 21)
        Me.CmbPtodesemb.TabIndex = 2
        '
        'CmbCodPtoEmbarque
        '
        Me.CmbCodPtoEmbarque.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCodPtoEmbarque.FormattingEnabled = True
        Me.CmbCodPtoEmbarque.Location = New System.Drawing.Point(126, 0)
        Me.CmbCodPtoEmbarque.Name = "CmbCodPtoEmbarque"
        Me.CmbCodPtoEmbarque.Size = New System.Drawing.Size(278, 21)
        Me.CmbCodPtoEmbarque.TabIndex = 0
        '
        'GroupPanel3
        '
        Me.GroupPanel3.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.GroupPanel3.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel3.Controls.Add(Me.TxtPesoBruto)
        Me.GroupPanel3.Controls.Add(Me.LabelX17)
        Me.GroupPanel3.Controls.Add(Me.LabelX16)
        Me.GroupPanel3.Controls.Add(Me.CmbCodUnidPesoNeto)
        Me.GroupPanel3.Controls.Add(Me.CmbCodUnidPesoBruto)
        Me.GroupPanel3.Controls.Add(Me.TxtPesoNeto)
        Me.GroupPanel3.Controls.Add(Me.LabelX15)
        Me.GroupPanel3.Controls.Add(Me.LabelX14)
        Me.GroupPanel3.Controls.Add(Me.LabelX13)
        Me.GroupPanel3.Controls.Add(Me.CmbCodUnidMedTara)
        Me.GroupPanel3.Controls.Add(Me.LabelX12)
        Me.GroupPanel3.Controls.Add(Me.TxtTara)
        Me.GroupPanel3.DrawTitleBox = False
        Me.GroupPanel3.Location = New System.Drawing.Point(3, 235)
        Me.GroupPanel3.Name = "GroupPanel3"
        Me.GroupPanel3.Size = New System.Drawing.Size(823, 105)
        '
        '
        '
        Me.GroupPanel3.Style.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel3.Style.BackColor2 = System.Drawing.Color.Transparent
        Me.GroupPanel3.Style.BackColorGradientAngle = 90
        Me.GroupPanel3.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel3.Style.BorderBottomWidth = 1
        Me.GroupPanel3.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BorderColor
        Me.GroupPanel3.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel3.Style.BorderLeftWidth = 1
        Me.GroupPanel3.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel3.Style.BorderRightWidth = 1
        Me.GroupPanel3.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel3.Style.BorderTopWidth = 1
        Me.GroupPanel3.Style.CornerDiameter = 4
        Me.GroupPanel3.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel3.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel3.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel3.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.GroupPanel3.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.GroupPanel3.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel3.TabIndex = 2
        Me.GroupPanel3.Text = "MEDIDAS"
        '
        'TxtPesoBruto
        '
        '
        '
        '
        Me.TxtPesoBruto.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.TxtPesoBruto.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.TxtPesoBruto.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.TxtPesoBruto.Increment = 1.0R
        Me.TxtPesoBruto.Location = New System.Drawing.Point(126, 31)
        Me.TxtPesoBruto.Name = "TxtPesoBruto"
        Me.TxtPesoBruto.Size = New System.Drawing.Size(79, 20)
        Me.TxtPesoBruto.TabIndex = 2
        '
        'LabelX17
        '
        Me.LabelX17.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX17.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX17.Location = New System.Drawing.Point(307, 57)
        Me.LabelX17.Name = "LabelX17"
        Me.LabelX17.Size = New System.Drawing.Size(92, 23)
        Me.LabelX17.TabIndex = 28
        Me.LabelX17.Text = "U.Medida Neto"
        '
        'LabelX16
        '
        Me.LabelX16.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX16.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX16.Location = New System.Drawing.Point(307, 30)
        Me.LabelX16.Name = "LabelX16"
        Me.LabelX16.Size = New System.Drawing.Size(92, 23)
        Me.LabelX16.TabIndex = 27
        Me.LabelX16.Text = "U.Medida Bruto"
        '
        'CmbCodUnidPesoNeto
        '
        Me.CmbCodUnidPesoNeto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCodUnidPesoNeto.FormattingEnabled = True
        Me.CmbCodUnidPesoNeto.Location = New System.Drawing.Point(405, 58)
        Me.CmbCodUnidPesoNeto.Name = "CmbCodUnidPesoNeto"
        Me.CmbCodUnidPesoNeto.Size = New System.Drawing.Size(278, 21)
        Me.CmbCodUnidPesoNeto.TabIndex = 5
        '
        'CmbCodUnidPesoBruto
        '
        Me.CmbCodUnidPesoBruto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCodUnidPesoBruto.FormattingEnabled = True
        Me.CmbCodUnidPesoBruto.Location = New System.Drawing.Point(405, 31)
        Me.CmbCodUnidPesoBruto.Name = "CmbCodUnidPesoBruto"
        Me.CmbCodUnidPesoBruto.Size = New System.Drawing.Size(278, 21)
        Me.CmbCodUnidPesoBruto.TabIndex = 3
        '
        'TxtPesoNeto
        '
        '
        '
        '
        Me.TxtPesoNeto.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.TxtPesoNeto.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.TxtPesoNeto.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.TxtPesoNeto.Increment = 1.0R
        Me.TxtPesoNeto.Location = New System.Drawing.Point(126, 58)
        Me.TxtPesoNeto.Name = "TxtPesoNeto"
        Me.TxtPesoNeto.Size = New System.Drawing.Size(79, 20)
        Me.TxtPesoNeto.TabIndex = 4
        '
        'LabelX15
        '
        Me.LabelX15.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX15.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX15.Location = New System.Drawing.Point(3, 57)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(92, 23)
        Me.LabelX15.TabIndex = 23
        Me.LabelX15.Text = "Peso Neto"
        '
        'LabelX14
        '
        Me.LabelX14.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX14.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX14.Location = New System.Drawing.Point(3, 30)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.Size = New System.Drawing.Size(92, 23)
        Me.LabelX14.TabIndex = 22
        Me.LabelX14.Text = "Peso Bruto"
        '
        'LabelX13
        '
        Me.LabelX13.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX13.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX13.Location = New System.Drawing.Point(307, 3)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(92, 23)
        Me.LabelX13.TabIndex = 20
        Me.LabelX13.Text = "U.Medida Tara"
        '
        'CmbCodUnidMedTara
        '
        Me.CmbCodUnidMedTara.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCodUnidMedTara.FormattingEnabled = True
        Me.CmbCodUnidMedTara.Location = New System.Drawing.Point(405, 4)
        Me.CmbCodUnidMedTara.Name = "CmbCodUnidMedTara"
        Me.CmbCodUnidMedTara.Size = New System.Drawing.Size(278, 21)
        Me.CmbCodUnidMedTara.TabIndex = 1
        '
        'LabelX12
        '
        Me.LabelX12.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX12.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX12.Location = New System.Drawing.Point(3, 3)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(92, 23)
        Me.LabelX12.TabIndex = 14
        Me.LabelX12.Text = "Tara"
        '
        'TxtTara
        '
        '
        '
        '
        Me.TxtTara.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.TxtTara.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.TxtTara.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.TxtTara.Location = New System.Drawing.Point(126, 4)
        Me.TxtTara.Name = "TxtTara"
        Me.TxtTara.Size = New System.Drawing.Size(80, 20)
        Me.TxtTara.TabIndex = 0
        '
        'GroupPanel4
        '
        Me.GroupPanel4.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.GroupPanel4.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel4.Controls.Add(Me.LabelX26)
        Me.GroupPanel4.Controls.Add(Me.TxtSello)
        Me.GroupPanel4.Controls.Add(Me.LabelX25)
        Me.GroupPanel4.Controls.Add(Me.TxtIdContainer)
        Me.GroupPanel4.Controls.Add(Me.LabelX24)
        Me.GroupPanel4.Controls.Add(Me.TxtMarcas)
        Me.GroupPanel4.Controls.Add(Me.LabelX23)
        Me.GroupPanel4.Controls.Add(Me.TxtCantBultos)
        Me.GroupPanel4.Controls.Add(Me.LabelX22)
        Me.GroupPanel4.Controls.Add(Me.CmbCodTpoBultos)
        Me.GroupPanel4.Controls.Add(Me.LabelX21)
        Me.GroupPanel4.Controls.Add(Me.TxtTotalBulstos)
        Me.GroupPanel4.Controls.Add(Me.LabelX20)
        Me.GroupPanel4.Controls.Add(Me.TxtTipoBultos)
        Me.GroupPanel4.Controls.Add(Me.LabelX19)
        Me.GroupPanel4.Controls.Add(Me.LabelX18)
        Me.GroupPanel4.Controls.Add(Me.CodPaisDestin)
        Me.GroupPanel4.Controls.Add(Me.CmbCodPaisRecep)
        Me.GroupPanel4.DrawTitleBox = False
        Me.GroupPanel4.Location = New System.Drawing.Point(3, 346)
        Me.GroupPanel4.Name = "GroupPanel4"
        Me.GroupPanel4.Size = New System.Drawing.Size(823, 157)
        '
        '
        '
        Me.GroupPanel4.Style.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel4.Style.BackColor2 = System.Drawing.Color.Transparent
        Me.GroupPanel4.Style.BackColorGradientAngle = 90
        Me.GroupPanel4.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel4.Style.BorderBottomWidth = 1
        Me.GroupPanel4.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BorderColor
        Me.GroupPanel4.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel4.Style.BorderLeftWidth = 1
        Me.GroupPanel4.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel4.Style.BorderRightWidth = 1
        Me.GroupPanel4.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel4.Style.BorderTopWidth = 1
        Me.GroupPanel4.Style.CornerDiameter = 4
        Me.GroupPanel4.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel4.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel4.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel4.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.GroupPanel4.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.GroupPanel4.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel4.TabIndex = 3
        Me.GroupPanel4.Text = "BULTOS"
        '
        'LabelX26
        '
        Me.LabelX26.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX26.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX26.Location = New System.Drawing.Point(426, 109)
        Me.LabelX26.Name = "LabelX26"
        Me.LabelX26.Size = New System.Drawing.Size(82, 23)
        Me.LabelX26.TabIndex = 32
        Me.LabelX26.Text = "Sello"
        '
        'TxtSello
        '
        '
        '
        '
        Me.TxtSello.Border.Class = "TextBoxBorder"
        Me.TxtSello.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtSello.Location = New System.Drawing.Point(524, 110)
        Me.TxtSello.Name = "TxtSello"
        Me.TxtSello.Size = New System.Drawing.Size(286, 20)
        Me.TxtSello.TabIndex = 8
        '
        'LabelX25
        '
        Me.LabelX25.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX25.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX25.Location = New System.Drawing.Point(426, 83)
        Me.LabelX25.Name = "LabelX25"
        Me.LabelX25.Size = New System.Drawing.Size(82, 23)
        Me.LabelX25.TabIndex = 30
        Me.LabelX25.Text = "Id. Container"
        '
        'TxtIdContainer
        '
        '
        '
        '
        Me.TxtIdContainer.Border.Class = "TextBoxBorder"
        Me.TxtIdContainer.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtIdContainer.Location = New System.Drawing.Point(524, 84)
        Me.TxtIdContainer.Name = "TxtIdContainer"
        Me.TxtIdContainer.Size = New System.Drawing.Size(286, 20)
        Me.TxtIdContainer.TabIndex = 7
        '
        'LabelX24
        '
        Me.LabelX24.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX24.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX24.Location = New System.Drawing.Point(426, 57)
        Me.LabelX24.Name = "LabelX24"
        Me.LabelX24.Size = New System.Drawing.Size(82, 23)
        Me.LabelX24.TabIndex = 28
        Me.LabelX24.Text = "Marcas"
        '
        'TxtMarcas
        '
        '
        '
        '
        Me.TxtMarcas.Border.Class = "TextBoxBorder"
        Me.TxtMarcas.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtMarcas.Location = New System.Drawing.Point(524, 58)
        Me.TxtMarcas.Name = "TxtMarcas"
        Me.TxtMarcas.Size = New System.Drawing.Size(286, 20)
        Me.TxtMarcas.TabIndex = 5
        '
        'LabelX23
        '
        Me.LabelX23.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX23.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX23.Location = New System.Drawing.Point(426, 30)
        Me.LabelX23.Name = "LabelX23"
        Me.LabelX23.Size = New System.Drawing.Size(82, 23)
        Me.LabelX23.TabIndex = 26
        Me.LabelX23.Text = "Cantidad Bultos"
        '
        'TxtCantBultos
        '
        '
        '
        '
        Me.TxtCantBultos.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.TxtCantBultos.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.TxtCantBultos.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.TxtCantBultos.Location = New System.Drawing.Point(524, 31)
        Me.TxtCantBultos.Name = "TxtCantBultos"
        Me.TxtCantBultos.Size = New System.Drawing.Size(80, 20)
        Me.TxtCantBultos.TabIndex = 3
        '
        'LabelX22
        '
        Me.LabelX22.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX22.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX22.Location = New System.Drawing.Point(426, 3)
        Me.LabelX22.Name = "LabelX22"
        Me.LabelX22.Size = New System.Drawing.Size(82, 23)
        Me.LabelX22.TabIndex = 24
        Me.LabelX22.Text = "Cod.Tipo Bulto"
        '
        'CmbCodTpoBultos
        '
        Me.CmbCodTpoBultos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCodTpoBultos.FormattingEnabled = True
        Me.CmbCodTpoBultos.Location = New System.Drawing.Point(524, 4)
        Me.CmbCodTpoBultos.Name = "CmbCodTpoBultos"
        Me.CmbCodTpoBultos.Size = New System.Drawing.Size(286, 21)
        Me.CmbCodTpoBultos.TabIndex = 1
        '
        'LabelX21
        '
        Me.LabelX21.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX21.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX21.Location = New System.Drawing.Point(3, 83)
        Me.LabelX21.Name = "LabelX21"
        Me.LabelX21.Size = New System.Drawing.Size(82, 23)
        Me.LabelX21.TabIndex = 22
        Me.LabelX21.Text = "Tipo Bultos"
        '
        'TxtTotalBulstos
        '
        '
        '
        '
        Me.TxtTotalBulstos.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.TxtTotalBulstos.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.TxtTotalBulstos.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.TxtTotalBulstos.Location = New System.Drawing.Point(126, 58)
        Me.TxtTotalBulstos.Name = "TxtTotalBulstos"
        Me.TxtTotalBulstos.Size = New System.Drawing.Size(80, 20)
        Me.TxtTotalBulstos.TabIndex = 4
        '
        'LabelX20
        '
        Me.LabelX20.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX20.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX20.Location = New System.Drawing.Point(3, 57)
        Me.LabelX20.Name = "LabelX20"
        Me.LabelX20.Size = New System.Drawing.Size(82, 23)
        Me.LabelX20.TabIndex = 20
        Me.LabelX20.Text = "Total Bultos"
        '
        'TxtTipoBultos
        '
        '
        '
        '
        Me.TxtTipoBultos.Border.Class = "TextBoxBorder"
        Me.TxtTipoBultos.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtTipoBultos.Location = New System.Drawing.Point(126, 84)
        Me.TxtTipoBultos.Name = "TxtTipoBultos"
        Me.TxtTipoBultos.Size = New System.Drawing.Size(130, 20)
        Me.TxtTipoBultos.TabIndex = 6
        '
        'LabelX19
        '
        Me.LabelX19.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX19.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX19.Location = New System.Drawing.Point(3, 30)
        Me.LabelX19.Name = "LabelX19"
        Me.LabelX19.Size = New System.Drawing.Size(82, 23)
        Me.LabelX19.TabIndex = 18
        Me.LabelX19.Text = "Pais Destino"
        '
        'LabelX18
        '
        Me.LabelX18.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX18.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX18.Location = New System.Drawing.Point(3, 3)
        Me.LabelX18.Name = "LabelX18"
        Me.LabelX18.Size = New System.Drawing.Size(82, 23)
        Me.LabelX18.TabIndex = 17
        Me.LabelX18.Text = "Pais Recepción"
        '
        'CodPaisDestin
        '
        Me.CodPaisDestin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CodPaisDestin.FormattingEnabled = True
        Me.CodPaisDestin.Location = New System.Drawing.Point(126, 31)
        Me.CodPaisDestin.Name = "CodPaisDestin"
        Me.CodPaisDestin.Size = New System.Drawing.Size(272, 21)
        Me.CodPaisDestin.TabIndex = 2
        '
        'CmbCodPaisRecep
        '
        Me.CmbCodPaisRecep.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCodPaisRecep.FormattingEnabled = True
        Me.CmbCodPaisRecep.Location = New System.Drawing.Point(126, 4)
        Me.CmbCodPaisRecep.Name = "CmbCodPaisRecep"
        Me.CmbCodPaisRecep.Size = New System.Drawing.Size(272, 21)
        Me.CmbCodPaisRecep.TabIndex = 0
        '
        'DatosExportacion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(830, 504)
        Me.Controls.Add(Me.GroupPanel4)
        Me.Controls.Add(Me.GroupPanel3)
        Me.Controls.Add(Me.GroupPanel2)
        Me.Controls.Add(Me.GroupPanel1)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.FlattenMDIBorder = False
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(846, 543)
        Me.MinimumSize = New System.Drawing.Size(846, 543)
        Me.Name = "DatosExportacion"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DATOS EXPORTACIÓN"
        Me.GroupPanel1.ResumeLayout(False)
        CType(Me.TxtTotClauVenta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel2.ResumeLayout(False)
        Me.GroupPanel3.ResumeLayout(False)
        CType(Me.TxtPesoBruto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtPesoNeto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTara, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel4.ResumeLayout(False)
        CType(Me.TxtCantBultos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalBulstos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtRutCiaTrasnp As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents TxtNombCiaTransp As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents TxtNombreTransp As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents CmbCodViaTransp As System.Windows.Forms.ComboBox
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtTotClauVenta As DevComponents.Editors.IntegerInput
    Friend WithEvents CmbCodModVenta As System.Windows.Forms.ComboBox
    Friend WithEvents CmbCodClauVenta As System.Windows.Forms.ComboBox
    Friend WithEvents GroupPanel2 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents CmbCodPtoEmbarque As System.Windows.Forms.ComboBox
    Friend WithEvents GroupPanel3 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents GroupPanel4 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtAdicionalDesembarque As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtAdicionalEmbarque As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents CmbPtodesemb As System.Windows.Forms.ComboBox
    Friend WithEvents LabelX13 As DevComponents.DotNetBar.LabelX
    Friend WithEvents CmbCodUnidMedTara As System.Windows.Forms.ComboBox
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtTara As DevComponents.Editors.IntegerInput
    Friend WithEvents TxtTipoBultos As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX17 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX16 As DevComponents.DotNetBar.LabelX
    Friend WithEvents CmbCodUnidPesoNeto As System.Windows.Forms.ComboBox
    Friend WithEvents CmbCodUnidPesoBruto As System.Windows.Forms.ComboBox
    Friend WithEvents TxtPesoNeto As DevComponents.Editors.DoubleInput
    Friend WithEvents LabelX15 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX14 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX19 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX18 As DevComponents.DotNetBar.LabelX
    Friend WithEvents CodPaisDestin As System.Windows.Forms.ComboBox
    Friend WithEvents CmbCodPaisRecep As System.Windows.Forms.ComboBox
    Friend WithEvents LabelX26 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtSello As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX25 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtIdContainer As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX24 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtMarcas As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX23 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtCantBultos As DevComponents.Editors.IntegerInput
    Friend WithEvents LabelX22 As DevComponents.DotNetBar.LabelX
    Friend WithEvents CmbCodTpoBultos As System.Windows.Forms.ComboBox
    Friend WithEvents LabelX21 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtTotalBulstos As DevComponents.Editors.IntegerInput
    Friend WithEvents LabelX20 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtPesoBruto As DevComponents.Editors.DoubleInput
End Class
