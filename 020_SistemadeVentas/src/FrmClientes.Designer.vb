Partial Class FrmClientes
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim BackgroundStyle17 As DevComponents.DotNetBar.SuperGrid.Style.Background = New DevComponents.DotNetBar.SuperGrid.Style.Background()
        Dim BackgroundStyle18 As DevComponents.DotNetBar.SuperGrid.Style.Background = New DevComponents.DotNetBar.SuperGrid.Style.Background()
        Dim BackgroundStyle19 As DevComponents.DotNetBar.SuperGrid.Style.Background = New DevComponents.DotNetBar.SuperGrid.Style.Background()
        Dim GridColumn1 As DevComponents.DotNetBar.SuperGrid.GridColumn = New DevComponents.DotNetBar.SuperGrid.GridColumn()
        Dim GridColumn2 As DevComponents.DotNetBar.SuperGrid.GridColumn = New DevComponents.DotNetBar.SuperGrid.GridColumn()
        Dim Padding1 As DevComponents.DotNetBar.SuperGrid.Style.Padding = New DevComponents.DotNetBar.SuperGrid.Style.Padding()
        Dim GridColumn3 As DevComponents.DotNetBar.SuperGrid.GridColumn = New DevComponents.DotNetBar.SuperGrid.GridColumn()
        Dim Padding2 As DevComponents.DotNetBar.SuperGrid.Style.Padding = New DevComponents.DotNetBar.SuperGrid.Style.Padding()
        Dim GridColumn4 As DevComponents.DotNetBar.SuperGrid.GridColumn = New DevComponents.DotNetBar.SuperGrid.GridColumn()
        Dim Padding3 As DevComponents.DotNetBar.SuperGrid.Style.Padding = New DevComponents.DotNetBar.SuperGrid.Style.Padding()
        Dim GridColumn5 As DevComponents.DotNetBar.SuperGrid.GridColumn = New DevComponents.DotNetBar.SuperGrid.GridColumn()
        Dim GridColumn6 As DevComponents.DotNetBar.SuperGrid.GridColumn = New DevComponents.DotNetBar.SuperGrid.GridColumn()
        Dim GridColumn7 As DevComponents.DotNetBar.SuperGrid.GridColumn = New DevComponents.DotNetBar.SuperGrid.GridColumn()
        Dim BackgroundStyle20 As DevComponents.DotNetBar.SuperGrid.Style.Background = New DevComponents.DotNetBar.SuperGrid.Style.Background()
        Dim BackgroundStyle21 As DevComponents.DotNetBar.SuperGrid.Style.Background = New DevComponents.DotNetBar.SuperGrid.Style.Background()
        Dim BackgroundStyle22 As DevComponents.DotNetBar.SuperGrid.Style.Background = New DevComponents.DotNetBar.SuperGrid.Style.Background()
        Dim BackgroundStyle23 As DevComponents.DotNetBar.SuperGrid.Style.Background = New DevComponents.DotNetBar.SuperGrid.Style.Background()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmClientes))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.CmbCodlis = New System.Windows.Forms.ComboBox()
        Me.TxtGircte = New System.Windows.Forms.TextBox()
        Me.CmbCodPag = New System.Windows.Forms.ComboBox()
        Me.CmbComcte = New System.Windows.Forms.ComboBox()
        Me.nudPlapag = New System.Windows.Forms.NumericUpDown()
        Me.txtFoncte2 = New System.Windows.Forms.TextBox()
        Me.txtFaxcte1 = New System.Windows.Forms.TextBox()
        Me.txtFoncte1 = New System.Windows.Forms.TextBox()
        Me.txtEmacte = New System.Windows.Forms.TextBox()
        Me.txtDircte = New System.Windows.Forms.TextBox()
        Me.txtNomcte = New System.Windows.Forms.TextBox()
        Me.CmbStatus = New System.Windows.Forms.ComboBox()
        Me.DTPFecsta = New System.Windows.Forms.DateTimePicker()
        Me.DTPFecing = New System.Windows.Forms.DateTimePicker()
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.txtRutcte = New System.Windows.Forms.TextBox()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.txtDigcte = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCodcte = New DevComponents.Editors.IntegerInput()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.TabControl2 = New DevComponents.DotNetBar.TabControl()
        Me.TabControlPanel1 = New DevComponents.DotNetBar.TabControlPanel()
        Me.GroupPanel6 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.CmbTipoPersona = New System.Windows.Forms.ComboBox()
        Me.LabelX27 = New DevComponents.DotNetBar.LabelX()
        Me.cmbTipoCuenta = New System.Windows.Forms.ComboBox()
        Me.LabelX26 = New DevComponents.DotNetBar.LabelX()
        Me.CmbCorregimiento = New System.Windows.Forms.ComboBox()
        Me.TxtNombreFantasia = New System.Windows.Forms.TextBox()
        Me.LabelX25 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX24 = New DevComponents.DotNetBar.LabelX()
        Me.txtdescuento = New DevComponents.Editors.DoubleInput()
        Me.cmbResponsablePostVenta = New System.Windows.Forms.ComboBox()
        Me.LabelX23 = New DevComponents.DotNetBar.LabelX()
        Me.chNacionalidad = New System.Windows.Forms.CheckBox()
        Me.CmbPais = New System.Windows.Forms.ComboBox()
        Me.LabelX21 = New DevComponents.DotNetBar.LabelX()
        Me.chClienteExento = New System.Windows.Forms.CheckBox()
        Me.CheckRetenedor = New System.Windows.Forms.CheckBox()
        Me.LabelX22 = New DevComponents.DotNetBar.LabelX()
        Me.TxtRegion = New System.Windows.Forms.TextBox()
        Me.TxtCiudad = New System.Windows.Forms.TextBox()
        Me.CmbMedpag = New System.Windows.Forms.ComboBox()
        Me.LabelX44 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX16 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX17 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX18 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX19 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.TabItem1 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel4 = New DevComponents.DotNetBar.TabControlPanel()
        Me.GroupPanel5 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.TxtDiscred = New DevComponents.Editors.DoubleInput()
        Me.TxtUticred = New DevComponents.Editors.DoubleInput()
        Me.TxtMaxcred = New DevComponents.Editors.DoubleInput()
        Me.LabelX33 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX35 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX34 = New DevComponents.DotNetBar.LabelX()
        Me.GroupPanel3 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LabelX20 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX38 = New DevComponents.DotNetBar.LabelX()
        Me.TxtMotivo = New System.Windows.Forms.TextBox()
        Me.LabelX39 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX40 = New DevComponents.DotNetBar.LabelX()
        Me.TabItem4 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel2 = New DevComponents.DotNetBar.TabControlPanel()
        Me.Bar1 = New DevComponents.DotNetBar.Bar()
        Me.lblInfo = New DevComponents.DotNetBar.LabelItem()
        Me.DgvDocumentacion = New DevComponents.DotNetBar.SuperGrid.SuperGridControl()
        Me.TabItem2 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel5 = New DevComponents.DotNetBar.TabControlPanel()
        Me.LabelX36 = New DevComponents.DotNetBar.LabelX()
        Me.txtComent = New System.Windows.Forms.TextBox()
        Me.GroupPanel7 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX37 = New DevComponents.DotNetBar.LabelX()
        Me.CmbCodven = New System.Windows.Forms.ComboBox()
        Me.CmbCobrador = New System.Windows.Forms.ComboBox()
        Me.CmbCodcen = New System.Windows.Forms.ComboBox()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.TabItem5 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.ElementStyle4 = New DevComponents.DotNetBar.ElementStyle()
        Me.ElementStyle3 = New DevComponents.DotNetBar.ElementStyle()
        Me.ElementStyle1 = New DevComponents.DotNetBar.ElementStyle()
        Me.RibbonControl2 = New DevComponents.DotNetBar.RibbonControl()
        Me.Office2007StartButton2 = New DevComponents.DotNetBar.Office2007StartButton()
        Me.ItemContainer5 = New DevComponents.DotNetBar.ItemContainer()
        Me.ItemContainer6 = New DevComponents.DotNetBar.ItemContainer()
        Me.ItemContainer7 = New DevComponents.DotNetBar.ItemContainer()
        Me.ButtonItem3 = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnLimpiar = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnGuardar = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem2 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem10 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem8 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem11 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem12 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem9 = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemContainer8 = New DevComponents.DotNetBar.ItemContainer()
        Me.ButtonItem18 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonX2 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonX1 = New DevComponents.DotNetBar.ButtonX()
        Me.ElementStyle2 = New DevComponents.DotNetBar.ElementStyle()
        Me.Highlighter1 = New DevComponents.DotNetBar.Validator.Highlighter()
        Me.ButtonItem1 = New DevComponents.DotNetBar.ButtonItem()
        Me.Btn_Agrega_Region = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem4 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem5 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem6 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem7 = New DevComponents.DotNetBar.ButtonItem()
        Me.dgvdetalle = New System.Windows.Forms.DataGridView()
        Me.ContextMenuDocumentacion = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.AgregarArchivoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AbrirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GuardarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EliminarDocumentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Bar2 = New DevComponents.DotNetBar.Bar()
        Me.LabelItem2 = New DevComponents.DotNetBar.LabelItem()
        Me.lblIngreso = New DevComponents.DotNetBar.LabelItem()
        Me.lblModificado = New DevComponents.DotNetBar.LabelItem()
        Me.lblnombrefantasia = New DevComponents.DotNetBar.LabelItem()
        CType(Me.nudPlapag, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel1.SuspendLayout()
        CType(Me.txtCodcte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl2.SuspendLayout()
        Me.TabControlPanel1.SuspendLayout()
        Me.GroupPanel6.SuspendLayout()
        CType(Me.txtdescuento, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel4.SuspendLayout()
        Me.GroupPanel5.SuspendLayout()
        CType(Me.TxtDiscred, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtUticred, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtMaxcred, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel3.SuspendLayout()
        Me.TabControlPanel2.SuspendLayout()
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel5.SuspendLayout()
        Me.GroupPanel7.SuspendLayout()
        CType(Me.dgvdetalle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuDocumentacion.SuspendLayout()
        CType(Me.Bar2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'CmbCodlis
        Me.CmbCodlis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCodlis.FormattingEnabled = True
        Me.Highlighter1.SetHighlightOnFocus(Me.CmbCodlis, True)
        Me.CmbCodlis.ItemHeight = 13
        Me.CmbCodlis.Location = New System.Drawing.Point(101, 320)
        Me.CmbCodlis.Name = "CmbCodlis"
        Me.CmbCodlis.Size = New System.Drawing.Size(207, 21)
        Me.CmbCodlis.TabIndex = 73
        'TxtGircte
        Me.TxtGircte.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Highlighter1.SetHighlightOnFocus(Me.TxtGircte, True)
        Me.TxtGircte.Location = New System.Drawing.Point(101, 85)
        Me.TxtGircte.MaxLength = 50
        Me.TxtGircte.Name = "TxtGircte"
        Me.TxtGircte.Size = New System.Drawing.Size(392, 20)
        Me.TxtGircte.TabIndex = 58
        'CmbCodPag
        Me.CmbCodPag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCodPag.FormattingEnabled = True
        Me.Highlighter1.SetHighlightOnFocus(Me.CmbCodPag, True)
        Me.CmbCodPag.ItemHeight = 13
        Me.CmbCodPag.Location = New System.Drawing.Point(101, 297)
        Me.CmbCodPag.Name = "CmbCodPag"
        Me.CmbCodPag.Size = New System.Drawing.Size(207, 21)
        Me.CmbCodPag.TabIndex = 71
        'CmbComcte
        Me.CmbComcte.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbComcte.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.CmbComcte.FormattingEnabled = True
        Me.Highlighter1.SetHighlightOnFocus(Me.CmbComcte, True)
        Me.CmbComcte.Location = New System.Drawing.Point(100, 156)
        Me.CmbComcte.Name = "CmbComcte"
        Me.CmbComcte.Size = New System.Drawing.Size(264, 21)
        Me.CmbComcte.TabIndex = 61
        'nudPlapag
        Me.nudPlapag.Location = New System.Drawing.Point(409, 297)
        Me.nudPlapag.Maximum = New Decimal(New Integer() {180, 0, 0, 0})
        Me.nudPlapag.Name = "nudPlapag"
        Me.nudPlapag.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.nudPlapag.Size = New System.Drawing.Size(46, 20)
        Me.nudPlapag.TabIndex = 72
        Me.nudPlapag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtFoncte2
        Me.Highlighter1.SetHighlightOnFocus(Me.txtFoncte2, True)
        Me.txtFoncte2.Location = New System.Drawing.Point(267, 252)
        Me.txtFoncte2.Name = "txtFoncte2"
        Me.txtFoncte2.Size = New System.Drawing.Size(98, 20)
        Me.txtFoncte2.TabIndex = 68
        'txtFaxcte1
        Me.txtFaxcte1.Location = New System.Drawing.Point(398, 252)
        Me.txtFaxcte1.Name = "txtFaxcte1"
        Me.txtFaxcte1.Size = New System.Drawing.Size(95, 20)
        Me.txtFaxcte1.TabIndex = 69
        'txtFoncte1
        Me.Highlighter1.SetHighlightOnFocus(Me.txtFoncte1, True)
        Me.txtFoncte1.Location = New System.Drawing.Point(101, 252)
        Me.txtFoncte1.Name = "txtFoncte1"
        Me.txtFoncte1.Size = New System.Drawing.Size(93, 20)
        Me.txtFoncte1.TabIndex = 67
        'txtEmacte
        Me.txtEmacte.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.Highlighter1.SetHighlightOnFocus(Me.txtEmacte, True)
        Me.txtEmacte.Location = New System.Drawing.Point(101, 274)
        Me.txtEmacte.Name = "txtEmacte"
        Me.txtEmacte.Size = New System.Drawing.Size(392, 20)
        Me.txtEmacte.TabIndex = 70
        'txtDircte
        Me.txtDircte.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Highlighter1.SetHighlightOnFocus(Me.txtDircte, True)
        Me.txtDircte.Location = New System.Drawing.Point(101, 107)
        Me.txtDircte.MaxLength = 50
        Me.txtDircte.Name = "txtDircte"
        Me.txtDircte.Size = New System.Drawing.Size(392, 20)
        Me.txtDircte.TabIndex = 59
        'txtNomcte
        Me.txtNomcte.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Highlighter1.SetHighlightOnFocus(Me.txtNomcte, True)
        Me.txtNomcte.Location = New System.Drawing.Point(101, 63)
        Me.txtNomcte.MaxLength = 100
        Me.txtNomcte.Name = "txtNomcte"
        Me.txtNomcte.Size = New System.Drawing.Size(392, 20)
        Me.txtNomcte.TabIndex = 57
        'CmbStatus
        Me.CmbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbStatus.FormattingEnabled = True
        Me.CmbStatus.Items.AddRange(New Object() {"ACTIVO", "INACTIVO", "BLOQUEADO"})
        Me.CmbStatus.Location = New System.Drawing.Point(163, 1)
        Me.CmbStatus.Name = "CmbStatus"
        Me.CmbStatus.Size = New System.Drawing.Size(107, 21)
        Me.CmbStatus.TabIndex = 0
        'DTPFecsta
        Me.DTPFecsta.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFecsta.Location = New System.Drawing.Point(163, 28)
        Me.DTPFecsta.Name = "DTPFecsta"
        Me.DTPFecsta.Size = New System.Drawing.Size(89, 20)
        Me.DTPFecsta.TabIndex = 1
        'DTPFecing
        Me.DTPFecing.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFecing.Location = New System.Drawing.Point(429, 15)
        Me.DTPFecing.Name = "DTPFecing"
        Me.DTPFecing.Size = New System.Drawing.Size(104, 20)
        Me.DTPFecing.TabIndex = 54
        'GroupPanel1
        Me.GroupPanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel1.Controls.Add(Me.txtRutcte)
        Me.GroupPanel1.Controls.Add(Me.LabelX7)
        Me.GroupPanel1.Controls.Add(Me.txtDigcte)
        Me.GroupPanel1.Controls.Add(Me.txtCodcte)
        Me.GroupPanel1.Controls.Add(Me.LabelX3)
        Me.GroupPanel1.Controls.Add(Me.LabelX2)
        Me.GroupPanel1.Controls.Add(Me.LabelX1)
        Me.GroupPanel1.Controls.Add(Me.DTPFecing)
        Me.GroupPanel1.IsShadowEnabled = True
        Me.GroupPanel1.Location = New System.Drawing.Point(16, 55)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(543, 52)
        Me.GroupPanel1.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel1.Style.BackColorGradientAngle = 90
        Me.GroupPanel1.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel1.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderBottomWidth = 1
        Me.GroupPanel1.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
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
        Me.GroupPanel1.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel1.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel1.TabIndex = 0
        'txtRutcte
        Me.txtRutcte.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Highlighter1.SetHighlightOnFocus(Me.txtRutcte, True)
        Me.txtRutcte.Location = New System.Drawing.Point(35, 15)
        Me.txtRutcte.Name = "txtRutcte"
        Me.txtRutcte.Size = New System.Drawing.Size(114, 20)
        Me.txtRutcte.TabIndex = 51
        Me.txtRutcte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'LabelX7
        Me.LabelX7.AutoSize = True
        Me.LabelX7.BackColor = System.Drawing.Color.Transparent
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.Location = New System.Drawing.Point(155, 19)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(6, 15)
        Me.LabelX7.TabIndex = 50
        Me.LabelX7.Text = "-"
        'txtDigcte
        Me.txtDigcte.Border.Class = "TextBoxBorder"
        Me.txtDigcte.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDigcte.ButtonCustom.Image = My.Resources.Resources.Search16
        Me.txtDigcte.ButtonCustom.Shortcut = DevComponents.DotNetBar.eShortcut.F4
        Me.txtDigcte.ButtonCustom.Visible = True
        Me.txtDigcte.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDigcte.Location = New System.Drawing.Point(167, 15)
        Me.txtDigcte.Name = "txtDigcte"
        Me.txtDigcte.Size = New System.Drawing.Size(40, 22)
        Me.txtDigcte.TabIndex = 52
        Me.txtDigcte.Text = "k"
        'txtCodcte
        Me.txtCodcte.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtCodcte.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCodcte.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtCodcte.Location = New System.Drawing.Point(264, 15)
        Me.txtCodcte.Name = "txtCodcte"
        Me.txtCodcte.Size = New System.Drawing.Size(80, 20)
        Me.txtCodcte.TabIndex = 53
        'LabelX3
        Me.LabelX3.AutoSize = True
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Location = New System.Drawing.Point(350, 19)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(73, 15)
        Me.LabelX3.TabIndex = 3
        Me.LabelX3.Text = "Fecha Ingreso"
        'LabelX2
        Me.LabelX2.AutoSize = True
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Location = New System.Drawing.Point(221, 19)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(37, 15)
        Me.LabelX2.TabIndex = 46
        Me.LabelX2.Text = "Código"
        'LabelX1
        Me.LabelX1.AutoSize = True
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(9, 19)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(20, 15)
        Me.LabelX1.TabIndex = 45
        Me.LabelX1.Text = "Rut"
        'TabControl2
        Me.TabControl2.BackColor = System.Drawing.Color.Transparent
        Me.TabControl2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TabControl2.CanReorderTabs = False
        Me.TabControl2.CloseButtonPosition = DevComponents.DotNetBar.eTabCloseButtonPosition.Right
        Me.TabControl2.ColorScheme.TabBackground = System.Drawing.Color.Transparent
        Me.TabControl2.ColorScheme.TabBackground2 = System.Drawing.Color.Transparent
        Me.TabControl2.ColorScheme.TabItemBackgroundColorBlend.AddRange(New DevComponents.DotNetBar.BackgroundColorBlend() {New DevComponents.DotNetBar.BackgroundColorBlend(System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(249, Byte), Integer)), 0.0!), New DevComponents.DotNetBar.BackgroundColorBlend(System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(248, Byte), Integer)), 0.45!), New DevComponents.DotNetBar.BackgroundColorBlend(System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(245, Byte), Integer)), 0.45!), New DevComponents.DotNetBar.BackgroundColorBlend(System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(247, Byte), Integer)), 1.0!)})
        Me.TabControl2.ColorScheme.TabItemHotBackgroundColorBlend.AddRange(New DevComponents.DotNetBar.BackgroundColorBlend() {New DevComponents.DotNetBar.BackgroundColorBlend(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(235, Byte), Integer)), 0.0!), New DevComponents.DotNetBar.BackgroundColorBlend(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(168, Byte), Integer)), 0.45!), New DevComponents.DotNetBar.BackgroundColorBlend(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(89, Byte), Integer)), 0.45!), New DevComponents.DotNetBar.BackgroundColorBlend(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(141, Byte), Integer)), 1.0!)})
        Me.TabControl2.ColorScheme.TabItemSelectedBackgroundColorBlend.AddRange(New DevComponents.DotNetBar.BackgroundColorBlend() {New DevComponents.DotNetBar.BackgroundColorBlend(System.Drawing.Color.White, 0.0!), New DevComponents.DotNetBar.BackgroundColorBlend(System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(254, Byte), Integer)), 0.45!), New DevComponents.DotNetBar.BackgroundColorBlend(System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(254, Byte), Integer)), 0.45!), New DevComponents.DotNetBar.BackgroundColorBlend(System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(254, Byte), Integer)), 1.0!)})
        Me.TabControl2.Controls.Add(Me.TabControlPanel1)
        Me.TabControl2.Controls.Add(Me.TabControlPanel4)
        Me.TabControl2.Controls.Add(Me.TabControlPanel2)
        Me.TabControl2.Controls.Add(Me.TabControlPanel5)
        Me.TabControl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.TabControl2.FixedTabSize = New System.Drawing.Size(120, 25)
        Me.Highlighter1.SetHighlightColor(Me.TabControl2, DevComponents.DotNetBar.Validator.eHighlightColor.Blue)
        Me.TabControl2.Location = New System.Drawing.Point(16, 113)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedTabFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TabControl2.SelectedTabIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(543, 460)
        Me.TabControl2.Style = DevComponents.DotNetBar.eTabStripStyle.Office2007Dock
        Me.TabControl2.TabIndex = 1
        Me.TabControl2.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.TabControl2.Tabs.Add(Me.TabItem1)
        Me.TabControl2.Tabs.Add(Me.TabItem4)
        Me.TabControl2.Tabs.Add(Me.TabItem5)
        Me.TabControl2.Tabs.Add(Me.TabItem2)
        Me.TabControl2.Text = "TabControl2"
        'TabControlPanel1
        Me.TabControlPanel1.Controls.Add(Me.GroupPanel6)
        Me.TabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel1.Location = New System.Drawing.Point(0, 28)
        Me.TabControlPanel1.Name = "TabControlPanel1"
        Me.TabControlPanel1.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel1.Size = New System.Drawing.Size(543, 432)
        Me.TabControlPanel1.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.TabControlPanel1.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.TabControlPanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel1.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.TabControlPanel1.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel1.Style.GradientAngle = 90
        Me.TabControlPanel1.TabIndex = 2
        Me.TabControlPanel1.TabItem = Me.TabItem1
        Me.TabControlPanel1.UseCustomStyle = True
        'GroupPanel6
        Me.GroupPanel6.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel6.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel6.Controls.Add(Me.CmbTipoPersona)
        Me.GroupPanel6.Controls.Add(Me.LabelX27)
        Me.GroupPanel6.Controls.Add(Me.cmbTipoCuenta)
        Me.GroupPanel6.Controls.Add(Me.LabelX26)
        Me.GroupPanel6.Controls.Add(Me.CmbCorregimiento)
        Me.GroupPanel6.Controls.Add(Me.TxtNombreFantasia)
        Me.GroupPanel6.Controls.Add(Me.LabelX25)
        Me.GroupPanel6.Controls.Add(Me.LabelX24)
        Me.GroupPanel6.Controls.Add(Me.txtdescuento)
        Me.GroupPanel6.Controls.Add(Me.cmbResponsablePostVenta)
        Me.GroupPanel6.Controls.Add(Me.LabelX23)
        Me.GroupPanel6.Controls.Add(Me.chNacionalidad)
        Me.GroupPanel6.Controls.Add(Me.CmbPais)
        Me.GroupPanel6.Controls.Add(Me.LabelX21)
        Me.GroupPanel6.Controls.Add(Me.chClienteExento)
        Me.GroupPanel6.Controls.Add(Me.CheckRetenedor)
        Me.GroupPanel6.Controls.Add(Me.LabelX22)
        Me.GroupPanel6.Controls.Add(Me.TxtRegion)
        Me.GroupPanel6.Controls.Add(Me.TxtCiudad)
        Me.GroupPanel6.Controls.Add(Me.CmbMedpag)
        Me.GroupPanel6.Controls.Add(Me.LabelX44)
        Me.GroupPanel6.Controls.Add(Me.LabelX4)
        Me.GroupPanel6.Controls.Add(Me.LabelX15)
        Me.GroupPanel6.Controls.Add(Me.txtFoncte2)
        Me.GroupPanel6.Controls.Add(Me.LabelX16)
        Me.GroupPanel6.Controls.Add(Me.LabelX8)
        Me.GroupPanel6.Controls.Add(Me.nudPlapag)
        Me.GroupPanel6.Controls.Add(Me.CmbComcte)
        Me.GroupPanel6.Controls.Add(Me.LabelX17)
        Me.GroupPanel6.Controls.Add(Me.LabelX18)
        Me.GroupPanel6.Controls.Add(Me.LabelX19)
        Me.GroupPanel6.Controls.Add(Me.txtFaxcte1)
        Me.GroupPanel6.Controls.Add(Me.LabelX10)
        Me.GroupPanel6.Controls.Add(Me.LabelX11)
        Me.GroupPanel6.Controls.Add(Me.txtFoncte1)
        Me.GroupPanel6.Controls.Add(Me.LabelX14)
        Me.GroupPanel6.Controls.Add(Me.CmbCodPag)
        Me.GroupPanel6.Controls.Add(Me.LabelX9)
        Me.GroupPanel6.Controls.Add(Me.txtEmacte)
        Me.GroupPanel6.Controls.Add(Me.TxtGircte)
        Me.GroupPanel6.Controls.Add(Me.txtDircte)
        Me.GroupPanel6.Controls.Add(Me.LabelX6)
        Me.GroupPanel6.Controls.Add(Me.CmbCodlis)
        Me.GroupPanel6.Controls.Add(Me.LabelX5)
        Me.GroupPanel6.Controls.Add(Me.txtNomcte)
        Me.GroupPanel6.IsShadowEnabled = True
        Me.GroupPanel6.Location = New System.Drawing.Point(12, 3)
        Me.GroupPanel6.Name = "GroupPanel6"
        Me.GroupPanel6.Size = New System.Drawing.Size(514, 425)
        Me.GroupPanel6.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel6.Style.BackColorGradientAngle = 90
        Me.GroupPanel6.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel6.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel6.Style.BorderBottomWidth = 1
        Me.GroupPanel6.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel6.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel6.Style.BorderLeftWidth = 1
        Me.GroupPanel6.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel6.Style.BorderRightWidth = 1
        Me.GroupPanel6.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel6.Style.BorderTopWidth = 1
        Me.GroupPanel6.Style.CornerDiameter = 4
        Me.GroupPanel6.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel6.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel6.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel6.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        Me.GroupPanel6.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel6.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel6.TabIndex = 95
        'CmbTipoPersona
        Me.CmbTipoPersona.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTipoPersona.FormattingEnabled = True
        Me.CmbTipoPersona.ItemHeight = 13
        Me.CmbTipoPersona.Items.AddRange(New Object() {"JURÍDICA", "NATURAL"})
        Me.CmbTipoPersona.Location = New System.Drawing.Point(101, 39)
        Me.CmbTipoPersona.Name = "CmbTipoPersona"
        Me.CmbTipoPersona.Size = New System.Drawing.Size(160, 21)
        Me.CmbTipoPersona.TabIndex = 148
        'LabelX27
        Me.LabelX27.AutoSize = True
        Me.LabelX27.BackColor = System.Drawing.Color.Transparent
        Me.LabelX27.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX27.Location = New System.Drawing.Point(10, 42)
        Me.LabelX27.Name = "LabelX27"
        Me.LabelX27.Size = New System.Drawing.Size(68, 15)
        Me.LabelX27.TabIndex = 147
        Me.LabelX27.Text = "Tipo Persona"
        'cmbTipoCuenta
        Me.cmbTipoCuenta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoCuenta.FormattingEnabled = True
        Me.cmbTipoCuenta.ItemHeight = 13
        Me.cmbTipoCuenta.Items.AddRange(New Object() {"CLIENTE", "PROVEEDOR", "EMPLEADO", "HONORARIO", "UNIVERSAL"})
        Me.cmbTipoCuenta.Location = New System.Drawing.Point(101, 13)
        Me.cmbTipoCuenta.Name = "cmbTipoCuenta"
        Me.cmbTipoCuenta.Size = New System.Drawing.Size(160, 21)
        Me.cmbTipoCuenta.TabIndex = 146
        'LabelX26
        Me.LabelX26.AutoSize = True
        Me.LabelX26.BackColor = System.Drawing.Color.Transparent
        Me.LabelX26.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX26.Location = New System.Drawing.Point(9, 15)
        Me.LabelX26.Name = "LabelX26"
        Me.LabelX26.Size = New System.Drawing.Size(62, 15)
        Me.LabelX26.TabIndex = 145
        Me.LabelX26.Text = "Tipo Cuenta"
        'CmbCorregimiento
        Me.CmbCorregimiento.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbCorregimiento.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbCorregimiento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCorregimiento.FormattingEnabled = True
        Me.Highlighter1.SetHighlightOnFocus(Me.CmbCorregimiento, True)
        Me.CmbCorregimiento.ItemHeight = 13
        Me.CmbCorregimiento.Items.AddRange(New Object() {"Chile"})
        Me.CmbCorregimiento.Location = New System.Drawing.Point(101, 200)
        Me.CmbCorregimiento.Name = "CmbCorregimiento"
        Me.CmbCorregimiento.Size = New System.Drawing.Size(263, 21)
        Me.CmbCorregimiento.TabIndex = 62
        Me.CmbCorregimiento.Visible = False
        'TxtNombreFantasia
        Me.TxtNombreFantasia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Highlighter1.SetHighlightOnFocus(Me.TxtNombreFantasia, True)
        Me.TxtNombreFantasia.Location = New System.Drawing.Point(100, 131)
        Me.TxtNombreFantasia.MaxLength = 50
        Me.TxtNombreFantasia.Name = "TxtNombreFantasia"
        Me.TxtNombreFantasia.Size = New System.Drawing.Size(392, 20)
        Me.TxtNombreFantasia.TabIndex = 60
        'LabelX25
        Me.LabelX25.AutoSize = True
        Me.LabelX25.BackColor = System.Drawing.Color.Transparent
        Me.LabelX25.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX25.Location = New System.Drawing.Point(8, 134)
        Me.LabelX25.Name = "LabelX25"
        Me.LabelX25.Size = New System.Drawing.Size(87, 15)
        Me.LabelX25.TabIndex = 143
        Me.LabelX25.Text = "Nombre Fantasía"
        'LabelX24
        Me.LabelX24.AutoSize = True
        Me.LabelX24.BackColor = System.Drawing.Color.Transparent
        Me.LabelX24.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Highlighter1.SetHighlightOnFocus(Me.LabelX24, True)
        Me.LabelX24.Location = New System.Drawing.Point(344, 372)
        Me.LabelX24.Name = "LabelX24"
        Me.LabelX24.Size = New System.Drawing.Size(84, 15)
        Me.LabelX24.TabIndex = 141
        Me.LabelX24.Text = "Porcentaje Dcto."
        'txtdescuento
        Me.txtdescuento.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtdescuento.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtdescuento.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtdescuento.Increment = 1.0R
        Me.txtdescuento.Location = New System.Drawing.Point(430, 369)
        Me.txtdescuento.MaxValue = 999999.0R
        Me.txtdescuento.MinValue = 0R
        Me.txtdescuento.Name = "txtdescuento"
        Me.txtdescuento.ShowUpDown = True
        Me.txtdescuento.Size = New System.Drawing.Size(63, 20)
        Me.txtdescuento.TabIndex = 78
        'cmbResponsablePostVenta
        Me.cmbResponsablePostVenta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResponsablePostVenta.FormattingEnabled = True
        Me.cmbResponsablePostVenta.ItemHeight = 13
        Me.cmbResponsablePostVenta.Location = New System.Drawing.Point(100, 369)
        Me.cmbResponsablePostVenta.Name = "cmbResponsablePostVenta"
        Me.cmbResponsablePostVenta.Size = New System.Drawing.Size(208, 21)
        Me.cmbResponsablePostVenta.TabIndex = 138
        'LabelX23
        Me.LabelX23.BackColor = System.Drawing.Color.Transparent
        Me.LabelX23.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX23.Location = New System.Drawing.Point(10, 369)
        Me.LabelX23.Name = "LabelX23"
        Me.LabelX23.Size = New System.Drawing.Size(84, 26)
        Me.LabelX23.TabIndex = 139
        Me.LabelX23.Text = "Responsable PostVenta"
        Me.LabelX23.WordWrap = True
        'chNacionalidad
        Me.chNacionalidad.AutoSize = True
        Me.chNacionalidad.BackColor = System.Drawing.Color.Transparent
        Me.chNacionalidad.Checked = True
        Me.chNacionalidad.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chNacionalidad.Location = New System.Drawing.Point(373, 229)
        Me.chNacionalidad.Margin = New System.Windows.Forms.Padding(2)
        Me.chNacionalidad.Name = "chNacionalidad"
        Me.chNacionalidad.Size = New System.Drawing.Size(99, 17)
        Me.chNacionalidad.TabIndex = 66
        Me.chNacionalidad.Text = "Pais bloqueado"
        Me.chNacionalidad.UseVisualStyleBackColor = False
        'CmbPais
        Me.CmbPais.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbPais.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbPais.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPais.Enabled = False
        Me.CmbPais.FormattingEnabled = True
        Me.Highlighter1.SetHighlightOnFocus(Me.CmbPais, True)
        Me.CmbPais.Items.AddRange(New Object() {"Chile"})
        Me.CmbPais.Location = New System.Drawing.Point(100, 227)
        Me.CmbPais.Name = "CmbPais"
        Me.CmbPais.Size = New System.Drawing.Size(264, 21)
        Me.CmbPais.TabIndex = 65
        'LabelX21
        Me.LabelX21.AutoSize = True
        Me.LabelX21.BackColor = System.Drawing.Color.Transparent
        Me.LabelX21.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX21.Location = New System.Drawing.Point(8, 229)
        Me.LabelX21.Name = "LabelX21"
        Me.LabelX21.Size = New System.Drawing.Size(60, 15)
        Me.LabelX21.TabIndex = 135
        Me.LabelX21.Text = "País Origen"
        'chClienteExento
        Me.chClienteExento.AutoSize = True
        Me.chClienteExento.BackColor = System.Drawing.Color.Transparent
        Me.chClienteExento.Location = New System.Drawing.Point(344, 325)
        Me.chClienteExento.Name = "chClienteExento"
        Me.chClienteExento.Size = New System.Drawing.Size(59, 17)
        Me.chClienteExento.TabIndex = 74
        Me.chClienteExento.Text = "Exento"
        Me.chClienteExento.UseVisualStyleBackColor = False
        'CheckRetenedor
        Me.CheckRetenedor.AutoSize = True
        Me.CheckRetenedor.BackColor = System.Drawing.Color.Transparent
        Me.CheckRetenedor.Location = New System.Drawing.Point(344, 346)
        Me.CheckRetenedor.Name = "CheckRetenedor"
        Me.CheckRetenedor.Size = New System.Drawing.Size(76, 17)
        Me.CheckRetenedor.TabIndex = 76
        Me.CheckRetenedor.Text = "Retenedor"
        Me.CheckRetenedor.UseVisualStyleBackColor = False
        'LabelX22
        Me.LabelX22.AutoSize = True
        Me.LabelX22.BackColor = System.Drawing.Color.Transparent
        Me.LabelX22.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX22.Location = New System.Drawing.Point(8, 182)
        Me.LabelX22.Name = "LabelX22"
        Me.LabelX22.Size = New System.Drawing.Size(37, 15)
        Me.LabelX22.TabIndex = 106
        Me.LabelX22.Text = "Region"
        'TxtRegion
        Me.TxtRegion.BackColor = System.Drawing.Color.White
        Me.TxtRegion.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtRegion.Enabled = False
        Me.Highlighter1.SetHighlightOnFocus(Me.TxtRegion, True)
        Me.TxtRegion.Location = New System.Drawing.Point(100, 179)
        Me.TxtRegion.Name = "TxtRegion"
        Me.TxtRegion.ReadOnly = True
        Me.TxtRegion.Size = New System.Drawing.Size(264, 20)
        Me.TxtRegion.TabIndex = 62
        'TxtCiudad
        Me.TxtCiudad.AutoCompleteCustomSource.AddRange(New String() {"DEL TAMARUGAL", "TOCOPILLA", "EL LOA", "ANTOFAGASTA", "CHAÑARAL", "COPIAPO", "HUASCO", "ELQUI", "LIMARI", "CHOAPA", "PETORCA", "LOS ANDES", "SAN FELIPE DE ACONCAGUA", "QUILLOTA", "VALPARAISO", "SAN ANTONIO", "ISLA DE PASCUA", "CACHAPOAL", "COLCHAGUA", "CARDENAL CARO", "CURICO", "TALCA", "LINARES", "CAUQUENES", "ÑUBLE", "BIOBIO", "CONCEPCION", "ARAUCO", "MALLECO", "CAUTIN", "OSORNO", "LLANQUIHUE", "CHILOE", "PALENA", "COIHAIQUE", "AISEN", "GENERAL CARRERA", "CAPITAN PRAT", "ULTIMA ESPERANZA", "MAGALLANES", "TIERRA DEL FUEGO", "ANTARTICA CHILENA", "SANTIAGO", "CHACABUCO", "CORDILLERA", "MAIPO", "MELIPILLA", "TALAGANTE", "VALDIVIA", "RANCO", "ARICA", "PARINACOTA"})
        Me.TxtCiudad.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.TxtCiudad.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.TxtCiudad.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Highlighter1.SetHighlightOnFocus(Me.TxtCiudad, True)
        Me.TxtCiudad.Location = New System.Drawing.Point(100, 201)
        Me.TxtCiudad.Name = "TxtCiudad"
        Me.TxtCiudad.Size = New System.Drawing.Size(264, 20)
        Me.TxtCiudad.TabIndex = 63
        'CmbMedpag
        Me.CmbMedpag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbMedpag.FormattingEnabled = True
        Me.Highlighter1.SetHighlightOnFocus(Me.CmbMedpag, True)
        Me.CmbMedpag.ItemHeight = 13
        Me.CmbMedpag.Items.AddRange(New Object() {"ABONO CUENTA BCI", "ABONO CUENTA OTRO BANCO", "VALE VISTA (OFICINA BCI)", "CUENTA AHORRO BCI", "CUENTA AHORRO OTRO BANCO"})
        Me.CmbMedpag.Location = New System.Drawing.Point(101, 344)
        Me.CmbMedpag.Name = "CmbMedpag"
        Me.CmbMedpag.Size = New System.Drawing.Size(207, 21)
        Me.CmbMedpag.TabIndex = 75
        'LabelX44
        Me.LabelX44.AutoSize = True
        Me.LabelX44.BackColor = System.Drawing.Color.Transparent
        Me.LabelX44.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX44.Location = New System.Drawing.Point(9, 347)
        Me.LabelX44.Name = "LabelX44"
        Me.LabelX44.Size = New System.Drawing.Size(76, 15)
        Me.LabelX44.TabIndex = 95
        Me.LabelX44.Text = "Medio de Pago"
        'LabelX4
        Me.LabelX4.AutoSize = True
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Location = New System.Drawing.Point(9, 66)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(67, 15)
        Me.LabelX4.TabIndex = 79
        Me.LabelX4.Text = "Razón Social"
        'LabelX15
        Me.LabelX15.AutoSize = True
        Me.LabelX15.BackColor = System.Drawing.Color.Transparent
        Me.LabelX15.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Highlighter1.SetHighlightOnFocus(Me.LabelX15, True)
        Me.LabelX15.Location = New System.Drawing.Point(207, 255)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(54, 15)
        Me.LabelX15.TabIndex = 94
        Me.LabelX15.Text = "Telefono 2"
        'LabelX16
        Me.LabelX16.AutoSize = True
        Me.LabelX16.BackColor = System.Drawing.Color.Transparent
        Me.LabelX16.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Highlighter1.SetHighlightOnFocus(Me.LabelX16, True)
        Me.LabelX16.Location = New System.Drawing.Point(371, 255)
        Me.LabelX16.Name = "LabelX16"
        Me.LabelX16.Size = New System.Drawing.Size(21, 15)
        Me.LabelX16.TabIndex = 93
        Me.LabelX16.Text = "Fax"
        'LabelX8
        Me.LabelX8.AutoSize = True
        Me.LabelX8.BackColor = System.Drawing.Color.Transparent
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.Location = New System.Drawing.Point(8, 159)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(44, 15)
        Me.LabelX8.TabIndex = 83
        Me.LabelX8.Text = "Comuna"
        'LabelX17
        Me.LabelX17.AutoSize = True
        Me.LabelX17.BackColor = System.Drawing.Color.Transparent
        Me.LabelX17.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX17.Location = New System.Drawing.Point(9, 277)
        Me.LabelX17.Name = "LabelX17"
        Me.LabelX17.Size = New System.Drawing.Size(34, 15)
        Me.LabelX17.TabIndex = 92
        Me.LabelX17.Text = "E-Mail"
        'LabelX18
        Me.LabelX18.AutoSize = True
        Me.LabelX18.BackColor = System.Drawing.Color.Transparent
        Me.LabelX18.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX18.Location = New System.Drawing.Point(9, 300)
        Me.LabelX18.Name = "LabelX18"
        Me.LabelX18.Size = New System.Drawing.Size(78, 15)
        Me.LabelX18.TabIndex = 91
        Me.LabelX18.Text = "Forma de Pago"
        'LabelX19
        Me.LabelX19.AutoSize = True
        Me.LabelX19.BackColor = System.Drawing.Color.Transparent
        Me.LabelX19.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX19.Location = New System.Drawing.Point(9, 323)
        Me.LabelX19.Name = "LabelX19"
        Me.LabelX19.Size = New System.Drawing.Size(60, 15)
        Me.LabelX19.TabIndex = 90
        Me.LabelX19.Text = "Lista Precio"
        'LabelX10
        Me.LabelX10.AutoSize = True
        Me.LabelX10.BackColor = System.Drawing.Color.Transparent
        Me.LabelX10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX10.Location = New System.Drawing.Point(458, 302)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(25, 15)
        Me.LabelX10.TabIndex = 89
        Me.LabelX10.Text = "Días"
        'LabelX11
        Me.LabelX11.AutoSize = True
        Me.LabelX11.BackColor = System.Drawing.Color.Transparent
        Me.LabelX11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Highlighter1.SetHighlightOnFocus(Me.LabelX11, True)
        Me.LabelX11.Location = New System.Drawing.Point(344, 302)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(59, 15)
        Me.LabelX11.TabIndex = 88
        Me.LabelX11.Text = "Plazo Pago"
        'LabelX14
        Me.LabelX14.AutoSize = True
        Me.LabelX14.BackColor = System.Drawing.Color.Transparent
        Me.LabelX14.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX14.Location = New System.Drawing.Point(9, 255)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.Size = New System.Drawing.Size(54, 15)
        Me.LabelX14.TabIndex = 85
        Me.LabelX14.Text = "Telefono 1"
        'LabelX9
        Me.LabelX9.AutoSize = True
        Me.LabelX9.BackColor = System.Drawing.Color.Transparent
        Me.LabelX9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX9.Location = New System.Drawing.Point(8, 204)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(37, 15)
        Me.LabelX9.TabIndex = 84
        Me.LabelX9.Text = "Ciudad"
        'LabelX6
        Me.LabelX6.AutoSize = True
        Me.LabelX6.BackColor = System.Drawing.Color.Transparent
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Location = New System.Drawing.Point(9, 110)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(48, 15)
        Me.LabelX6.TabIndex = 81
        Me.LabelX6.Text = "Dirección"
        'LabelX5
        Me.LabelX5.AutoSize = True
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Location = New System.Drawing.Point(9, 88)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(23, 15)
        Me.LabelX5.TabIndex = 80
        Me.LabelX5.Text = "Giro"
        'TabItem1
        Me.TabItem1.AttachedControl = Me.TabControlPanel1
        Me.TabItem1.Name = "TabItem1"
        Me.TabItem1.Text = "Principal"
        'TabControlPanel4
        Me.TabControlPanel4.Controls.Add(Me.GroupPanel5)
        Me.TabControlPanel4.Controls.Add(Me.GroupPanel3)
        Me.TabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel4.Location = New System.Drawing.Point(0, 28)
        Me.TabControlPanel4.Name = "TabControlPanel4"
        Me.TabControlPanel4.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel4.Size = New System.Drawing.Size(543, 432)
        Me.TabControlPanel4.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.TabControlPanel4.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.TabControlPanel4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel4.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.TabControlPanel4.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel4.Style.GradientAngle = 90
        Me.TabControlPanel4.TabIndex = 4
        Me.TabControlPanel4.TabItem = Me.TabItem4
        Me.TabControlPanel4.UseCustomStyle = True
        'GroupPanel5
        Me.GroupPanel5.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel5.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel5.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel5.Controls.Add(Me.TxtDiscred)
        Me.GroupPanel5.Controls.Add(Me.TxtUticred)
        Me.GroupPanel5.Controls.Add(Me.TxtMaxcred)
        Me.GroupPanel5.Controls.Add(Me.LabelX33)
        Me.GroupPanel5.Controls.Add(Me.LabelX35)
        Me.GroupPanel5.Controls.Add(Me.LabelX34)
        Me.GroupPanel5.IsShadowEnabled = True
        Me.GroupPanel5.Location = New System.Drawing.Point(12, 4)
        Me.GroupPanel5.Name = "GroupPanel5"
        Me.GroupPanel5.Size = New System.Drawing.Size(514, 100)
        Me.GroupPanel5.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel5.Style.BackColorGradientAngle = 90
        Me.GroupPanel5.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel5.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel5.Style.BorderBottomWidth = 1
        Me.GroupPanel5.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel5.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel5.Style.BorderLeftWidth = 1
        Me.GroupPanel5.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel5.Style.BorderRightWidth = 1
        Me.GroupPanel5.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel5.Style.BorderTopWidth = 1
        Me.GroupPanel5.Style.CornerDiameter = 4
        Me.GroupPanel5.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel5.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel5.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        Me.GroupPanel5.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel5.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel5.TabIndex = 0
        Me.GroupPanel5.Text = "Crédito"
        'TxtDiscred
        Me.TxtDiscred.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.TxtDiscred.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtDiscred.ButtonCalculator.Enabled = False
        Me.TxtDiscred.ButtonClear.Enabled = False
        Me.TxtDiscred.ButtonCustom.Enabled = False
        Me.TxtDiscred.ButtonCustom2.Enabled = False
        Me.TxtDiscred.ButtonDropDown.Enabled = False
        Me.TxtDiscred.ButtonFreeText.Enabled = False
        Me.TxtDiscred.Enabled = False
        Me.TxtDiscred.Increment = 0.0R
        Me.TxtDiscred.Location = New System.Drawing.Point(163, 53)
        Me.TxtDiscred.MaxValue = 9999999999999.0R
        Me.TxtDiscred.MinValue = 0R
        Me.TxtDiscred.MouseWheelValueChangeEnabled = False
        Me.TxtDiscred.Name = "TxtDiscred"
        Me.TxtDiscred.Size = New System.Drawing.Size(100, 20)
        Me.TxtDiscred.TabIndex = 97
        'TxtUticred
        Me.TxtUticred.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.TxtUticred.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtUticred.ButtonCalculator.Enabled = False
        Me.TxtUticred.ButtonClear.Enabled = False
        Me.TxtUticred.ButtonCustom.Enabled = False
        Me.TxtUticred.ButtonCustom2.Enabled = False
        Me.TxtUticred.ButtonDropDown.Enabled = False
        Me.TxtUticred.ButtonFreeText.Enabled = False
        Me.TxtUticred.Increment = 0.0R
        Me.TxtUticred.Location = New System.Drawing.Point(163, 27)
        Me.TxtUticred.MaxValue = 9999999999999.0R
        Me.TxtUticred.MinValue = 0R
        Me.TxtUticred.MouseWheelValueChangeEnabled = False
        Me.TxtUticred.Name = "TxtUticred"
        Me.TxtUticred.Size = New System.Drawing.Size(100, 20)
        Me.TxtUticred.TabIndex = 96
        'TxtMaxcred
        Me.TxtMaxcred.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.TxtMaxcred.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtMaxcred.ButtonCalculator.Enabled = False
        Me.TxtMaxcred.ButtonClear.Enabled = False
        Me.TxtMaxcred.ButtonCustom.Enabled = False
        Me.TxtMaxcred.ButtonCustom2.Enabled = False
        Me.TxtMaxcred.ButtonDropDown.Enabled = False
        Me.TxtMaxcred.ButtonFreeText.Enabled = False
        Me.TxtMaxcred.Increment = 0.0R
        Me.TxtMaxcred.Location = New System.Drawing.Point(163, 2)
        Me.TxtMaxcred.MaxValue = 9999999999999.0R
        Me.TxtMaxcred.MinValue = 0R
        Me.TxtMaxcred.MouseWheelValueChangeEnabled = False
        Me.TxtMaxcred.Name = "TxtMaxcred"
        Me.TxtMaxcred.Size = New System.Drawing.Size(100, 20)
        Me.TxtMaxcred.TabIndex = 95
        'LabelX33
        Me.LabelX33.AutoSize = True
        Me.LabelX33.BackColor = System.Drawing.Color.Transparent
        Me.LabelX33.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX33.Location = New System.Drawing.Point(50, 5)
        Me.LabelX33.Name = "LabelX33"
        Me.LabelX33.Size = New System.Drawing.Size(94, 15)
        Me.LabelX33.TabIndex = 92
        Me.LabelX33.Text = "Crédito Autorizado"
        'LabelX35
        Me.LabelX35.AutoSize = True
        Me.LabelX35.BackColor = System.Drawing.Color.Transparent
        Me.LabelX35.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX35.Location = New System.Drawing.Point(50, 56)
        Me.LabelX35.Name = "LabelX35"
        Me.LabelX35.Size = New System.Drawing.Size(93, 15)
        Me.LabelX35.TabIndex = 94
        Me.LabelX35.Text = "Crédito Disponible"
        'LabelX34
        Me.LabelX34.AutoSize = True
        Me.LabelX34.BackColor = System.Drawing.Color.Transparent
        Me.LabelX34.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX34.Location = New System.Drawing.Point(50, 30)
        Me.LabelX34.Name = "LabelX34"
        Me.LabelX34.Size = New System.Drawing.Size(83, 15)
        Me.LabelX34.TabIndex = 93
        Me.LabelX34.Text = "Crédito Utilizado"
        'GroupPanel3
        Me.GroupPanel3.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel3.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel3.Controls.Add(Me.LabelX20)
        Me.GroupPanel3.Controls.Add(Me.CmbStatus)
        Me.GroupPanel3.Controls.Add(Me.DTPFecsta)
        Me.GroupPanel3.Controls.Add(Me.LabelX38)
        Me.GroupPanel3.Controls.Add(Me.TxtMotivo)
        Me.GroupPanel3.Controls.Add(Me.LabelX39)
        Me.GroupPanel3.Controls.Add(Me.LabelX40)
        Me.GroupPanel3.IsShadowEnabled = True
        Me.GroupPanel3.Location = New System.Drawing.Point(12, 108)
        Me.GroupPanel3.Name = "GroupPanel3"
        Me.GroupPanel3.Size = New System.Drawing.Size(514, 106)
        Me.GroupPanel3.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel3.Style.BackColorGradientAngle = 90
        Me.GroupPanel3.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel3.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel3.Style.BorderBottomWidth = 1
        Me.GroupPanel3.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel3.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel3.Style.BorderLeftWidth = 1
        Me.GroupPanel3.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel3.Style.BorderRightWidth = 1
        Me.GroupPanel3.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel3.Style.BorderTopWidth = 1
        Me.GroupPanel3.Style.CornerDiameter = 4
        Me.GroupPanel3.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel3.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel3.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        Me.GroupPanel3.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel3.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel3.TabIndex = 1
        Me.GroupPanel3.Text = "Estado"
        'LabelX20
        Me.LabelX20.BackColor = System.Drawing.Color.Transparent
        Me.LabelX20.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX20.Location = New System.Drawing.Point(276, 7)
        Me.LabelX20.Name = "LabelX20"
        Me.LabelX20.Size = New System.Drawing.Size(235, 15)
        Me.LabelX20.TabIndex = 99
        Me.LabelX20.Text = "Código"
        'LabelX38
        Me.LabelX38.AutoSize = True
        Me.LabelX38.BackColor = System.Drawing.Color.Transparent
        Me.LabelX38.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX38.Location = New System.Drawing.Point(50, 57)
        Me.LabelX38.Name = "LabelX38"
        Me.LabelX38.Size = New System.Drawing.Size(64, 15)
        Me.LabelX38.TabIndex = 98
        Me.LabelX38.Text = "Observación"
        'TxtMotivo
        Me.TxtMotivo.Location = New System.Drawing.Point(163, 55)
        Me.TxtMotivo.Name = "TxtMotivo"
        Me.TxtMotivo.Size = New System.Drawing.Size(300, 20)
        Me.TxtMotivo.TabIndex = 2
        'LabelX39
        Me.LabelX39.AutoSize = True
        Me.LabelX39.BackColor = System.Drawing.Color.Transparent
        Me.LabelX39.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX39.Location = New System.Drawing.Point(50, 31)
        Me.LabelX39.Name = "LabelX39"
        Me.LabelX39.Size = New System.Drawing.Size(92, 15)
        Me.LabelX39.TabIndex = 97
        Me.LabelX39.Text = "Fecha Movimiento"
        'LabelX40
        Me.LabelX40.AutoSize = True
        Me.LabelX40.BackColor = System.Drawing.Color.Transparent
        Me.LabelX40.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX40.Location = New System.Drawing.Point(50, 3)
        Me.LabelX40.Name = "LabelX40"
        Me.LabelX40.Size = New System.Drawing.Size(70, 15)
        Me.LabelX40.TabIndex = 96
        Me.LabelX40.Text = "Estado Actual"
        'TabItem4
        Me.TabItem4.AttachedControl = Me.TabControlPanel4
        Me.TabItem4.Name = "TabItem4"
        Me.TabItem4.Text = "Crédito"
        'TabControlPanel2
        Me.TabControlPanel2.Controls.Add(Me.Bar1)
        Me.TabControlPanel2.Controls.Add(Me.DgvDocumentacion)
        Me.TabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel2.Location = New System.Drawing.Point(0, 28)
        Me.TabControlPanel2.Name = "TabControlPanel2"
        Me.TabControlPanel2.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel2.Size = New System.Drawing.Size(543, 432)
        Me.TabControlPanel2.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel2.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.TabControlPanel2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.TabControlPanel2.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel2.Style.GradientAngle = 90
        Me.TabControlPanel2.TabIndex = 6
        Me.TabControlPanel2.TabItem = Me.TabItem2
        'Bar1
        Me.Bar1.AntiAlias = True
        Me.Bar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Bar1.DockSide = DevComponents.DotNetBar.eDockSide.Document
        Me.Bar1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Bar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.lblInfo})
        Me.Bar1.Location = New System.Drawing.Point(1, 412)
        Me.Bar1.Name = "Bar1"
        Me.Bar1.Size = New System.Drawing.Size(541, 19)
        Me.Bar1.Stretch = True
        Me.Bar1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.Bar1.TabIndex = 204
        Me.Bar1.TabStop = False
        Me.Bar1.Text = "Bar1"
        'lblInfo
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Text = "LabelItem1"
        'DgvDocumentacion
        BackgroundStyle17.Color1 = System.Drawing.Color.White
        Me.DgvDocumentacion.DefaultVisualStyles.GridPanelStyle.Background = BackgroundStyle17
        BackgroundStyle18.Color1 = System.Drawing.Color.White
        Me.DgvDocumentacion.DefaultVisualStyles.GroupHeaderStyles.Default.Background = BackgroundStyle18
        Me.DgvDocumentacion.DefaultVisualStyles.GroupHeaderStyles.Default.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        BackgroundStyle19.Color1 = System.Drawing.Color.White
        Me.DgvDocumentacion.DefaultVisualStyles.GroupHeaderStyles.MouseOver.Background = BackgroundStyle19
        Me.DgvDocumentacion.Dock = System.Windows.Forms.DockStyle.Top
        Me.DgvDocumentacion.FilterExprColors.SysFunction = System.Drawing.Color.DarkRed
        Me.DgvDocumentacion.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.DgvDocumentacion.Location = New System.Drawing.Point(1, 1)
        Me.DgvDocumentacion.Name = "DgvDocumentacion"
        Me.DgvDocumentacion.PrimaryGrid.ColumnHeader.SortImageAlignment = DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleRight
        GridColumn1.Name = "ColumnId"
        GridColumn1.Visible = False
        Padding1.Left = 2
        Padding1.Right = 2
        GridColumn2.CellStyles.Default.Margin = Padding1
        GridColumn2.CellStyles.Default.TextColor = System.Drawing.Color.Gray
        GridColumn2.ColumnSortMode = DevComponents.DotNetBar.SuperGrid.ColumnSortMode.Multiple
        GridColumn2.FillWeight = 300
        GridColumn2.HeaderText = "Archivo"
        GridColumn2.Name = "ColumnNombreArchivo"
        GridColumn2.ReadOnly = True
        GridColumn2.Width = 300
        GridColumn3.CellStyles.Default.Alignment = DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleRight
        Padding2.Left = 2
        Padding2.Right = 2
        GridColumn3.CellStyles.Default.Margin = Padding2
        GridColumn3.CellStyles.Default.TextColor = System.Drawing.Color.Gray
        GridColumn3.ColumnSortMode = DevComponents.DotNetBar.SuperGrid.ColumnSortMode.Multiple
        GridColumn3.HeaderText = "Tamaño"
        GridColumn3.Name = "ColumnSize"
        GridColumn3.ReadOnly = True
        GridColumn3.Width = 70
        GridColumn4.CellStyles.Default.Alignment = DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleRight
        Padding3.Left = 2
        Padding3.Right = 2
        GridColumn4.CellStyles.Default.Margin = Padding3
        GridColumn4.CellStyles.Default.TextColor = System.Drawing.Color.Gray
        GridColumn4.ColumnSortMode = DevComponents.DotNetBar.SuperGrid.ColumnSortMode.Multiple
        GridColumn4.HeaderText = "Fecha Creación"
        GridColumn4.Name = "ColumnDateCreated"
        GridColumn4.ReadOnly = True
        GridColumn5.Name = "ColumnidArchivo"
        GridColumn5.Visible = False
        GridColumn6.AutoSizeMode = DevComponents.DotNetBar.SuperGrid.ColumnAutoSizeMode.AllCells
        GridColumn6.FillWeight = 50
        GridColumn6.HeaderText = "Glosa"
        GridColumn6.Name = "ColumnGlosa"
        GridColumn6.Width = 50
        GridColumn7.DisplayIndex = 0
        GridColumn7.EditorType = GetType(DevComponents.DotNetBar.SuperGrid.GridCheckBoxXEditControl)
        GridColumn7.Name = ""
        GridColumn7.Visible = False
        GridColumn7.Width = 20
        Me.DgvDocumentacion.PrimaryGrid.Columns.Add(GridColumn1)
        Me.DgvDocumentacion.PrimaryGrid.Columns.Add(GridColumn2)
        Me.DgvDocumentacion.PrimaryGrid.Columns.Add(GridColumn3)
        Me.DgvDocumentacion.PrimaryGrid.Columns.Add(GridColumn4)
        Me.DgvDocumentacion.PrimaryGrid.Columns.Add(GridColumn5)
        Me.DgvDocumentacion.PrimaryGrid.Columns.Add(GridColumn6)
        Me.DgvDocumentacion.PrimaryGrid.Columns.Add(GridColumn7)
        BackgroundStyle20.Color1 = System.Drawing.Color.AliceBlue
        BackgroundStyle20.Color2 = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DgvDocumentacion.PrimaryGrid.DefaultVisualStyles.CellStyles.MouseOver.Background = BackgroundStyle20
        BackgroundStyle21.Color1 = System.Drawing.Color.WhiteSmoke
        Me.DgvDocumentacion.PrimaryGrid.DefaultVisualStyles.FooterStyles.Default.Background = BackgroundStyle21
        Me.DgvDocumentacion.PrimaryGrid.DefaultVisualStyles.FooterStyles.Default.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DgvDocumentacion.PrimaryGrid.DefaultVisualStyles.FooterStyles.Default.TextColor = System.Drawing.Color.DimGray
        BackgroundStyle22.Color1 = System.Drawing.Color.White
        Me.DgvDocumentacion.PrimaryGrid.DefaultVisualStyles.GroupHeaderStyles.Default.Background = BackgroundStyle22
        BackgroundStyle23.Color1 = System.Drawing.Color.White
        Me.DgvDocumentacion.PrimaryGrid.DefaultVisualStyles.GroupHeaderStyles.MouseOver.Background = BackgroundStyle23
        Me.DgvDocumentacion.PrimaryGrid.GridLines = DevComponents.DotNetBar.SuperGrid.GridLines.None
        Me.DgvDocumentacion.PrimaryGrid.ImmediateResize = True
        Me.DgvDocumentacion.PrimaryGrid.InitialActiveRow = DevComponents.DotNetBar.SuperGrid.RelativeRow.None
        Me.DgvDocumentacion.PrimaryGrid.InitialSelection = DevComponents.DotNetBar.SuperGrid.RelativeSelection.None
        Me.DgvDocumentacion.PrimaryGrid.PrimaryColumnIndex = 2
        Me.DgvDocumentacion.PrimaryGrid.ShowGroupExpand = False
        Me.DgvDocumentacion.PrimaryGrid.ShowRowHeaders = False
        Me.DgvDocumentacion.PrimaryGrid.SortLevel = DevComponents.DotNetBar.SuperGrid.SortLevel.All
        Me.DgvDocumentacion.PrimaryGrid.Title.RowHeaderVisibility = DevComponents.DotNetBar.SuperGrid.RowHeaderVisibility.Never
        Me.DgvDocumentacion.PrimaryGrid.UseAlternateColumnStyle = True
        Me.DgvDocumentacion.PrimaryGrid.UseAlternateRowStyle = True
        Me.DgvDocumentacion.Size = New System.Drawing.Size(541, 326)
        Me.DgvDocumentacion.TabIndex = 203
        Me.DgvDocumentacion.Text = "superGridDocumentos"
        'TabItem2
        Me.TabItem2.AttachedControl = Me.TabControlPanel2
        Me.TabItem2.Name = "TabItem2"
        Me.TabItem2.Text = "Documentos"
        'TabControlPanel5
        Me.TabControlPanel5.Controls.Add(Me.LabelX36)
        Me.TabControlPanel5.Controls.Add(Me.txtComent)
        Me.TabControlPanel5.Controls.Add(Me.GroupPanel7)
        Me.TabControlPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel5.Location = New System.Drawing.Point(0, 28)
        Me.TabControlPanel5.Name = "TabControlPanel5"
        Me.TabControlPanel5.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel5.Size = New System.Drawing.Size(543, 432)
        Me.TabControlPanel5.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.TabControlPanel5.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.TabControlPanel5.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel5.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.TabControlPanel5.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel5.Style.GradientAngle = 90
        Me.TabControlPanel5.TabIndex = 5
        Me.TabControlPanel5.TabItem = Me.TabItem5
        Me.TabControlPanel5.UseCustomStyle = True
        'LabelX36
        Me.LabelX36.AutoSize = True
        Me.LabelX36.BackColor = System.Drawing.Color.Transparent
        Me.LabelX36.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX36.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX36.Location = New System.Drawing.Point(12, 119)
        Me.LabelX36.Name = "LabelX36"
        Me.LabelX36.Size = New System.Drawing.Size(97, 21)
        Me.LabelX36.TabIndex = 0
        Me.LabelX36.Text = "Comentarios"
        'txtComent
        Me.txtComent.AcceptsReturn = True
        Me.txtComent.AcceptsTab = True
        Me.txtComent.Location = New System.Drawing.Point(12, 140)
        Me.txtComent.Multiline = True
        Me.txtComent.Name = "txtComent"
        Me.txtComent.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComent.Size = New System.Drawing.Size(479, 85)
        Me.txtComent.TabIndex = 1
        'GroupPanel7
        Me.GroupPanel7.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel7.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel7.Controls.Add(Me.LabelX13)
        Me.GroupPanel7.Controls.Add(Me.LabelX37)
        Me.GroupPanel7.Controls.Add(Me.CmbCodven)
        Me.GroupPanel7.Controls.Add(Me.CmbCobrador)
        Me.GroupPanel7.Controls.Add(Me.CmbCodcen)
        Me.GroupPanel7.Controls.Add(Me.LabelX12)
        Me.GroupPanel7.IsShadowEnabled = True
        Me.GroupPanel7.Location = New System.Drawing.Point(12, 9)
        Me.GroupPanel7.Name = "GroupPanel7"
        Me.GroupPanel7.Size = New System.Drawing.Size(486, 103)
        Me.GroupPanel7.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel7.Style.BackColorGradientAngle = 90
        Me.GroupPanel7.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel7.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel7.Style.BorderBottomWidth = 1
        Me.GroupPanel7.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel7.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel7.Style.BorderLeftWidth = 1
        Me.GroupPanel7.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel7.Style.BorderRightWidth = 1
        Me.GroupPanel7.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel7.Style.BorderTopWidth = 1
        Me.GroupPanel7.Style.CornerDiameter = 4
        Me.GroupPanel7.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel7.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel7.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel7.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        Me.GroupPanel7.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel7.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel7.TabIndex = 0
        'LabelX13
        Me.LabelX13.AutoSize = True
        Me.LabelX13.BackColor = System.Drawing.Color.Transparent
        Me.LabelX13.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX13.Location = New System.Drawing.Point(35, 12)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(50, 15)
        Me.LabelX13.TabIndex = 6
        Me.LabelX13.Text = "Vendedor"
        'LabelX37
        Me.LabelX37.AutoSize = True
        Me.LabelX37.BackColor = System.Drawing.Color.Transparent
        Me.LabelX37.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX37.Location = New System.Drawing.Point(35, 39)
        Me.LabelX37.Name = "LabelX37"
        Me.LabelX37.Size = New System.Drawing.Size(48, 15)
        Me.LabelX37.TabIndex = 7
        Me.LabelX37.Text = "Cobrador"
        'CmbCodven
        Me.CmbCodven.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCodven.FormattingEnabled = True
        Me.CmbCodven.Location = New System.Drawing.Point(119, 9)
        Me.CmbCodven.Name = "CmbCodven"
        Me.CmbCodven.Size = New System.Drawing.Size(201, 21)
        Me.CmbCodven.TabIndex = 0
        'CmbCobrador
        Me.CmbCobrador.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCobrador.FormattingEnabled = True
        Me.CmbCobrador.Location = New System.Drawing.Point(119, 36)
        Me.CmbCobrador.Name = "CmbCobrador"
        Me.CmbCobrador.Size = New System.Drawing.Size(201, 21)
        Me.CmbCobrador.TabIndex = 1
        'CmbCodcen
        Me.CmbCodcen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCodcen.FormattingEnabled = True
        Me.CmbCodcen.Location = New System.Drawing.Point(119, 63)
        Me.CmbCodcen.Name = "CmbCodcen"
        Me.CmbCodcen.Size = New System.Drawing.Size(201, 21)
        Me.CmbCodcen.TabIndex = 2
        'LabelX12
        Me.LabelX12.BackColor = System.Drawing.Color.Transparent
        Me.LabelX12.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX12.Location = New System.Drawing.Point(35, 62)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(60, 26)
        Me.LabelX12.TabIndex = 8
        Me.LabelX12.Text = "Unidad de Negocios"
        Me.LabelX12.WordWrap = True
        'TabItem5
        Me.TabItem5.AttachedControl = Me.TabControlPanel5
        Me.TabItem5.Name = "TabItem5"
        Me.TabItem5.Text = "Segmentación"
        'ElementStyle4
        Me.ElementStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.ElementStyle4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.ElementStyle4.BackColorGradientAngle = 90
        Me.ElementStyle4.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.ElementStyle4.BorderBottomWidth = 1
        Me.ElementStyle4.BorderColor = System.Drawing.Color.DarkGray
        Me.ElementStyle4.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.ElementStyle4.BorderLeftWidth = 1
        Me.ElementStyle4.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.ElementStyle4.BorderRightWidth = 1
        Me.ElementStyle4.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.ElementStyle4.BorderTopWidth = 1
        Me.ElementStyle4.CornerDiameter = 4
        Me.ElementStyle4.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ElementStyle4.Description = "Yellow"
        Me.ElementStyle4.Name = "ElementStyle4"
        Me.ElementStyle4.PaddingBottom = 1
        Me.ElementStyle4.PaddingLeft = 1
        Me.ElementStyle4.PaddingRight = 1
        Me.ElementStyle4.PaddingTop = 1
        Me.ElementStyle4.TextColor = System.Drawing.Color.Black
        'ElementStyle3
        Me.ElementStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.ElementStyle3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(120, Byte), Integer))
        Me.ElementStyle3.BackColorGradientAngle = 90
        Me.ElementStyle3.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.ElementStyle3.BorderBottomWidth = 1
        Me.ElementStyle3.BorderColor = System.Drawing.Color.DarkGray
        Me.ElementStyle3.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.ElementStyle3.BorderLeftWidth = 1
        Me.ElementStyle3.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.ElementStyle3.BorderRightWidth = 1
        Me.ElementStyle3.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.ElementStyle3.BorderTopWidth = 1
        Me.ElementStyle3.CornerDiameter = 4
        Me.ElementStyle3.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ElementStyle3.Description = "Orange"
        Me.ElementStyle3.Name = "ElementStyle3"
        Me.ElementStyle3.PaddingBottom = 1
        Me.ElementStyle3.PaddingLeft = 1
        Me.ElementStyle3.PaddingRight = 1
        Me.ElementStyle3.PaddingTop = 1
        Me.ElementStyle3.TextColor = System.Drawing.Color.Black
        'ElementStyle1
        Me.ElementStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.ElementStyle1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.ElementStyle1.BackColorGradientAngle = 90
        Me.ElementStyle1.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.ElementStyle1.BorderBottomWidth = 1
        Me.ElementStyle1.BorderColor = System.Drawing.Color.DarkGray
        Me.ElementStyle1.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.ElementStyle1.BorderLeftWidth = 1
        Me.ElementStyle1.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.ElementStyle1.BorderRightWidth = 1
        Me.ElementStyle1.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.ElementStyle1.BorderTopWidth = 1
        Me.ElementStyle1.CornerDiameter = 4
        Me.ElementStyle1.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ElementStyle1.Description = "Blue"
        Me.ElementStyle1.Name = "ElementStyle1"
        Me.ElementStyle1.PaddingBottom = 1
        Me.ElementStyle1.PaddingLeft = 1
        Me.ElementStyle1.PaddingRight = 1
        Me.ElementStyle1.PaddingTop = 1
        Me.ElementStyle1.TextColor = System.Drawing.Color.Black
        'RibbonControl2
        Me.RibbonControl2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonControl2.CaptionVisible = True
        Me.RibbonControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.RibbonControl2.KeyTipsFont = New System.Drawing.Font("Tahoma", 7.0!)
        Me.RibbonControl2.Location = New System.Drawing.Point(5, 1)
        Me.RibbonControl2.Name = "RibbonControl2"
        Me.RibbonControl2.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.RibbonControl2.QuickToolbarItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.Office2007StartButton2})
        Me.RibbonControl2.Size = New System.Drawing.Size(559, 48)
        Me.RibbonControl2.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.RibbonControl2.SystemText.MaximizeRibbonText = "&Maximize the Ribbon"
        Me.RibbonControl2.SystemText.MinimizeRibbonText = "Mi&nimize the Ribbon"
        Me.RibbonControl2.SystemText.QatAddItemText = "&Add to Quick Access Toolbar"
        Me.RibbonControl2.SystemText.QatCustomizeMenuLabel = "<b>Customize Quick Access Toolbar</b>"
        Me.RibbonControl2.SystemText.QatCustomizeText = "&Customize Quick Access Toolbar..."
        Me.RibbonControl2.SystemText.QatDialogAddButton = "&Add >>"
        Me.RibbonControl2.SystemText.QatDialogCancelButton = "Cancel"
        Me.RibbonControl2.SystemText.QatDialogCaption = "Customize Quick Access Toolbar"
        Me.RibbonControl2.SystemText.QatDialogCategoriesLabel = "&Choose commands from:"
        Me.RibbonControl2.SystemText.QatDialogOkButton = "OK"
        Me.RibbonControl2.SystemText.QatDialogPlacementCheckbox = "&Place Quick Access Toolbar below the Ribbon"
        Me.RibbonControl2.SystemText.QatDialogRemoveButton = "&Remove"
        Me.RibbonControl2.SystemText.QatPlaceAboveRibbonText = "&Place Quick Access Toolbar above the Ribbon"
        Me.RibbonControl2.SystemText.QatPlaceBelowRibbonText = "&Place Quick Access Toolbar below the Ribbon"
        Me.RibbonControl2.SystemText.QatRemoveItemText = "&Remove from Quick Access Toolbar"
        Me.RibbonControl2.TabGroupHeight = 14
        Me.RibbonControl2.TabIndex = 4
        Me.RibbonControl2.Text = "RibbonControl2"
        'Office2007StartButton2
        Me.Office2007StartButton2.AutoExpandOnClick = True
        Me.Office2007StartButton2.CanCustomize = False
        Me.Office2007StartButton2.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.Office2007StartButton2.Image = My.Resources.Resources.Ingresar_cliente_48x48
        Me.Office2007StartButton2.ImageFixedSize = New System.Drawing.Size(32, 32)
        Me.Office2007StartButton2.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet
        Me.Office2007StartButton2.ImagePaddingHorizontal = 2
        Me.Office2007StartButton2.ImagePaddingVertical = 2
        Me.Office2007StartButton2.Name = "Office2007StartButton2"
        Me.Office2007StartButton2.ShowSubItems = False
        Me.Office2007StartButton2.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer5})
        Me.Office2007StartButton2.Text = "&File"
        'ItemContainer5
        Me.ItemContainer5.BackgroundStyle.Class = "RibbonFileMenuContainer"
        Me.ItemContainer5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer5.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer5.Name = "ItemContainer5"
        Me.ItemContainer5.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer6, Me.ItemContainer8})
        Me.ItemContainer5.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        'ItemContainer6
        Me.ItemContainer6.BackgroundStyle.Class = "RibbonFileMenuTwoColumnContainer"
        Me.ItemContainer6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer6.ItemSpacing = 0
        Me.ItemContainer6.Name = "ItemContainer6"
        Me.ItemContainer6.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer7})
        Me.ItemContainer6.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        'ItemContainer7
        Me.ItemContainer7.BackgroundStyle.Class = "RibbonFileMenuColumnOneContainer"
        Me.ItemContainer7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer7.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer7.MinimumSize = New System.Drawing.Size(120, 0)
        Me.ItemContainer7.Name = "ItemContainer7"
        Me.ItemContainer7.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem3, Me.BtnLimpiar, Me.BtnGuardar, Me.ButtonItem2, Me.ButtonItem9})
        Me.ItemContainer7.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        'ButtonItem3
        Me.ButtonItem3.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem3.Image = My.Resources.Resources.doc_nuevo
        Me.ButtonItem3.ImageFixedSize = New System.Drawing.Size(32, 32)
        Me.ButtonItem3.Name = "ButtonItem3"
        Me.ButtonItem3.SubItemsExpandWidth = 24
        Me.ButtonItem3.Text = "&Nuevo"
        'BtnLimpiar
        Me.BtnLimpiar.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BtnLimpiar.Image = My.Resources.Resources.limpiar1_48x
        Me.BtnLimpiar.ImageFixedSize = New System.Drawing.Size(32, 32)
        Me.BtnLimpiar.Name = "BtnLimpiar"
        Me.BtnLimpiar.SubItemsExpandWidth = 24
        Me.BtnLimpiar.Text = "&Limpiar"
        Me.BtnLimpiar.Tooltip = "Limpiar Documento"
        'BtnGuardar
        Me.BtnGuardar.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BtnGuardar.Image = My.Resources.Resources.guardar
        Me.BtnGuardar.ImageFixedSize = New System.Drawing.Size(32, 32)
        Me.BtnGuardar.Name = "BtnGuardar"
        Me.BtnGuardar.SubItemsExpandWidth = 24
        Me.BtnGuardar.Text = "&Guardar"
        'ButtonItem2
        Me.ButtonItem2.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem2.Image = My.Resources.Resources.impresora
        Me.ButtonItem2.ImageFixedSize = New System.Drawing.Size(32, 32)
        Me.ButtonItem2.Name = "ButtonItem2"
        Me.ButtonItem2.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem10, Me.ButtonItem8, Me.ButtonItem11, Me.ButtonItem12})
        Me.ButtonItem2.SubItemsExpandWidth = 24
        Me.ButtonItem2.Text = "&Generar Archivo"
        'ButtonItem10
        Me.ButtonItem10.Name = "ButtonItem10"
        Me.ButtonItem10.Text = "Listado Clientes"
        'ButtonItem8
        Me.ButtonItem8.Name = "ButtonItem8"
        Me.ButtonItem8.Text = "Listado Clientes Bloqueados"
        'ButtonItem11
        Me.ButtonItem11.Name = "ButtonItem11"
        Me.ButtonItem11.Text = "Direcciones de Despacho"
        'ButtonItem12
        Me.ButtonItem12.Name = "ButtonItem12"
        Me.ButtonItem12.Text = "Contactos"
        'ButtonItem9
        Me.ButtonItem9.BeginGroup = True
        Me.ButtonItem9.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem9.Image = My.Resources.Resources.eliminar
        Me.ButtonItem9.ImageFixedSize = New System.Drawing.Size(32, 32)
        Me.ButtonItem9.Name = "ButtonItem9"
        Me.ButtonItem9.SubItemsExpandWidth = 24
        Me.ButtonItem9.Text = "&Eliminar"
        'ItemContainer8
        Me.ItemContainer8.BackgroundStyle.Class = "RibbonFileMenuBottomContainer"
        Me.ItemContainer8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer8.HorizontalItemAlignment = DevComponents.DotNetBar.eHorizontalItemsAlignment.Right
        Me.ItemContainer8.Name = "ItemContainer8"
        Me.ItemContainer8.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem18})
        Me.ItemContainer8.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        'ButtonItem18
        Me.ButtonItem18.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem18.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonItem18.Image = CType(resources.GetObject("ButtonItem18.Image"), System.Drawing.Image)
        Me.ButtonItem18.Name = "ButtonItem18"
        Me.ButtonItem18.SubItemsExpandWidth = 24
        Me.ButtonItem18.Text = "&Salir"
        'ButtonX2
        Me.ButtonX2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX2.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX2.Location = New System.Drawing.Point(321, 606)
        Me.ButtonX2.Name = "ButtonX2"
        Me.ButtonX2.Size = New System.Drawing.Size(221, 24)
        Me.ButtonX2.TabIndex = 3
        Me.ButtonX2.Text = "<b><font face=""Verdana"" size=""10"">Direcciones de Despacho </font><font face=""Win" & _
            "gdings"" size=""12"">Ø</font></b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.ButtonX2.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Right
        'ButtonX1
        Me.ButtonX1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX1.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX1.Location = New System.Drawing.Point(430, 579)
        Me.ButtonX1.Name = "ButtonX1"
        Me.ButtonX1.Size = New System.Drawing.Size(112, 24)
        Me.ButtonX1.TabIndex = 2
        Me.ButtonX1.Text = "<b><font face=""Verdana"" size=""10"">Sucursales </font><font face=""Wingdings"" size=" & _
            """12"">Ø</font></b>                   "
        'ElementStyle2
        Me.ElementStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.ElementStyle2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.ElementStyle2.BackColorGradientAngle = 90
        Me.ElementStyle2.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.ElementStyle2.BorderBottomWidth = 1
        Me.ElementStyle2.BorderColor = System.Drawing.Color.DarkGray
        Me.ElementStyle2.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.ElementStyle2.BorderLeftWidth = 1
        Me.ElementStyle2.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.ElementStyle2.BorderRightWidth = 1
        Me.ElementStyle2.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.ElementStyle2.BorderTopWidth = 1
        Me.ElementStyle2.CornerDiameter = 4
        Me.ElementStyle2.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ElementStyle2.Description = "Yellow"
        Me.ElementStyle2.Name = "ElementStyle2"
        Me.ElementStyle2.PaddingBottom = 1
        Me.ElementStyle2.PaddingLeft = 1
        Me.ElementStyle2.PaddingRight = 1
        Me.ElementStyle2.PaddingTop = 1
        Me.ElementStyle2.TextColor = System.Drawing.Color.Black
        'Highlighter1
        Me.Highlighter1.ContainerControl = Me
        Me.Highlighter1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        'ButtonItem1
        Me.ButtonItem1.AutoExpandOnClick = True
        Me.ButtonItem1.Name = "ButtonItem1"
        Me.ButtonItem1.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.Btn_Agrega_Region, Me.ButtonItem4})
        Me.ButtonItem1.Text = "Acciones"
        'Btn_Agrega_Region
        Me.Btn_Agrega_Region.Name = "Btn_Agrega_Region"
        Me.Btn_Agrega_Region.Text = "Agregar Region"
        'ButtonItem4
        Me.ButtonItem4.Name = "ButtonItem4"
        Me.ButtonItem4.Text = "Eliminar Region"
        'ButtonItem5
        Me.ButtonItem5.AutoExpandOnClick = True
        Me.ButtonItem5.Name = "ButtonItem5"
        Me.ButtonItem5.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem6, Me.ButtonItem7})
        Me.ButtonItem5.Text = "Acciones"
        'ButtonItem6
        Me.ButtonItem6.Name = "ButtonItem6"
        Me.ButtonItem6.Text = "Agregar Comuna"
        'ButtonItem7
        Me.ButtonItem7.Name = "ButtonItem7"
        Me.ButtonItem7.Text = "Eliminar Comuna"
        'dgvdetalle
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvdetalle.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvdetalle.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvdetalle.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvdetalle.Location = New System.Drawing.Point(580, 205)
        Me.dgvdetalle.Name = "dgvdetalle"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvdetalle.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvdetalle.RowHeadersWidth = 51
        Me.dgvdetalle.Size = New System.Drawing.Size(46, 16)
        Me.dgvdetalle.TabIndex = 100
        Me.dgvdetalle.Visible = False
        'ContextMenuDocumentacion
        Me.ContextMenuDocumentacion.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuDocumentacion.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator2, Me.AgregarArchivoToolStripMenuItem, Me.AbrirToolStripMenuItem, Me.GuardarToolStripMenuItem, Me.EliminarDocumentoToolStripMenuItem})
        Me.ContextMenuDocumentacion.Name = "ContextMenuDgvEtapas"
        Me.ContextMenuDocumentacion.Size = New System.Drawing.Size(162, 98)
        Me.ContextMenuDocumentacion.Text = "Agregar"
        'ToolStripSeparator2
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(158, 6)
        'AgregarArchivoToolStripMenuItem
        Me.AgregarArchivoToolStripMenuItem.Name = "AgregarArchivoToolStripMenuItem"
        Me.AgregarArchivoToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.AgregarArchivoToolStripMenuItem.Text = "Agregar Archivo"
        'AbrirToolStripMenuItem
        Me.AbrirToolStripMenuItem.Name = "AbrirToolStripMenuItem"
        Me.AbrirToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.AbrirToolStripMenuItem.Text = "Abrir Archivo"
        'GuardarToolStripMenuItem
        Me.GuardarToolStripMenuItem.Name = "GuardarToolStripMenuItem"
        Me.GuardarToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.GuardarToolStripMenuItem.Text = "Guardar "
        'EliminarDocumentoToolStripMenuItem
        Me.EliminarDocumentoToolStripMenuItem.Name = "EliminarDocumentoToolStripMenuItem"
        Me.EliminarDocumentoToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.EliminarDocumentoToolStripMenuItem.Text = "Eliminar Archivo"
        'Bar2
        Me.Bar2.AntiAlias = True
        Me.Bar2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Bar2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Bar2.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem2, Me.lblIngreso, Me.lblModificado, Me.lblnombrefantasia})
        Me.Bar2.Location = New System.Drawing.Point(5, 639)
        Me.Bar2.Name = "Bar2"
        Me.Bar2.Size = New System.Drawing.Size(559, 19)
        Me.Bar2.Stretch = True
        Me.Bar2.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.Bar2.TabIndex = 101
        Me.Bar2.TabStop = False
        Me.Bar2.Text = "Bar2"
        'LabelItem2
        Me.LabelItem2.Name = "LabelItem2"
        'lblIngreso
        Me.lblIngreso.Name = "lblIngreso"
        Me.lblIngreso.Text = "ldlIngreso"
        'lblModificado
        Me.lblModificado.Name = "lblModificado"
        Me.lblModificado.Text = "lblModificado"
        'lblnombrefantasia
        Me.lblnombrefantasia.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.lblnombrefantasia.Name = "lblnombrefantasia"
        Me.lblnombrefantasia.Text = "Ventas"
        'FrmClientes
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(569, 660)
        Me.Controls.Add(Me.Bar2)
        Me.Controls.Add(Me.dgvdetalle)
        Me.Controls.Add(Me.ButtonX2)
        Me.Controls.Add(Me.ButtonX1)
        Me.Controls.Add(Me.RibbonControl2)
        Me.Controls.Add(Me.TabControl2)
        Me.Controls.Add(Me.GroupPanel1)
        Me.EnableGlass = False
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(569, 661)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(569, 661)
        Me.Name = "FrmClientes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Clientes"
        CType(Me.nudPlapag, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel1.ResumeLayout(False)
        Me.GroupPanel1.PerformLayout()
        CType(Me.txtCodcte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl2.ResumeLayout(False)
        Me.TabControlPanel1.ResumeLayout(False)
        Me.GroupPanel6.ResumeLayout(False)
        Me.GroupPanel6.PerformLayout()
        CType(Me.txtdescuento, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel4.ResumeLayout(False)
        Me.GroupPanel5.ResumeLayout(False)
        Me.GroupPanel5.PerformLayout()
        CType(Me.TxtDiscred, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtUticred, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtMaxcred, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel3.ResumeLayout(False)
        Me.GroupPanel3.PerformLayout()
        Me.TabControlPanel2.ResumeLayout(False)
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel5.ResumeLayout(False)
        Me.GroupPanel7.ResumeLayout(False)
        Me.GroupPanel7.PerformLayout()
        CType(Me.dgvdetalle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuDocumentacion.ResumeLayout(False)
        CType(Me.Bar2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
