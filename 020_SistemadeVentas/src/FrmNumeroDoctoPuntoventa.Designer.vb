<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmNumeroDoctoPuntoventa
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim VirtualKeyboardColorTable1 As DevComponents.DotNetBar.Keyboard.VirtualKeyboardColorTable = New DevComponents.DotNetBar.Keyboard.VirtualKeyboardColorTable()
        Dim FlatStyleRenderer1 As DevComponents.DotNetBar.Keyboard.FlatStyleRenderer = New DevComponents.DotNetBar.Keyboard.FlatStyleRenderer()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmNumeroDoctoPuntoventa))
        Me.TxtNumDocto = New System.Windows.Forms.TextBox()
        Me.Highlighter1 = New DevComponents.DotNetBar.Validator.Highlighter()
        Me.TxtNumDoctoHasta = New System.Windows.Forms.TextBox()
        Me.QatCustomizeItem1 = New DevComponents.DotNetBar.QatCustomizeItem()
        Me.RibbonBar1 = New DevComponents.DotNetBar.RibbonBar()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.KeyboardControl1 = New DevComponents.DotNetBar.Keyboard.KeyboardControl()
        Me.ButtonX1 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonX2 = New DevComponents.DotNetBar.ButtonX()
        Me.BtnPagos = New DevComponents.DotNetBar.ButtonX()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TxtNumDocto
        '
        Me.TxtNumDocto.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Highlighter1.SetHighlightOnFocus(Me.TxtNumDocto, True)
        Me.TxtNumDocto.Location = New System.Drawing.Point(49, 71)
        Me.TxtNumDocto.Name = "TxtNumDocto"
        Me.TxtNumDocto.Size = New System.Drawing.Size(157, 29)
        Me.TxtNumDocto.TabIndex = 0
        Me.TxtNumDocto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Highlighter1
        '
        Me.Highlighter1.ContainerControl = Me
        Me.Highlighter1.FocusHighlightColor = DevComponents.DotNetBar.Validator.eHighlightColor.Orange
        Me.Highlighter1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        '
        'TxtNumDoctoHasta
        '
        Me.TxtNumDoctoHasta.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Highlighter1.SetHighlightOnFocus(Me.TxtNumDoctoHasta, True)
        Me.TxtNumDoctoHasta.Location = New System.Drawing.Point(277, 71)
        Me.TxtNumDoctoHasta.Name = "TxtNumDoctoHasta"
        Me.TxtNumDoctoHasta.Size = New System.Drawing.Size(157, 29)
        Me.TxtNumDoctoHasta.TabIndex = 5
        Me.TxtNumDoctoHasta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'QatCustomizeItem1
        '
        Me.QatCustomizeItem1.Name = "QatCustomizeItem1"
        '
        'RibbonBar1
        '
        Me.RibbonBar1.AutoOverflowEnabled = True
        Me.RibbonBar1.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar1.ContainerControlProcessDialogKey = True
        Me.RibbonBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RibbonBar1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.RibbonBar1.Location = New System.Drawing.Point(5, 1)
        Me.RibbonBar1.Name = "RibbonBar1"
        Me.RibbonBar1.Size = New System.Drawing.Size(789, 32)
        Me.RibbonBar1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.RibbonBar1.TabIndex = 4
        Me.RibbonBar1.Text = "FACTURA ELECTRONICA"
        Me.RibbonBar1.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar1.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'LabelX1
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX1.Location = New System.Drawing.Point(221, 77)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(50, 23)
        Me.LabelX1.TabIndex = 6
        Me.LabelX1.Text = "Hasta"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.KeyboardControl1)
        Me.Panel1.Location = New System.Drawing.Point(460, 59)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(323, 242)
        Me.Panel1.TabIndex = 19
        '
        'KeyboardControl1
        '
        VirtualKeyboardColorTable1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        VirtualKeyboardColorTable1.DarkKeysColor = System.Drawing.Color.FromArgb(CType(CType(29, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(33, Byte), Integer))
        VirtualKeyboardColorTable1.DownKeysColor = System.Drawing.Color.White
        VirtualKeyboardColorTable1.DownTextColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        VirtualKeyboardColorTable1.KeysColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        VirtualKeyboardColorTable1.LightKeysColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(76, Byte), Integer))
        VirtualKeyboardColorTable1.PressedKeysColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(81, Byte), Integer))
        VirtualKeyboardColorTable1.TextColor = System.Drawing.Color.White
        VirtualKeyboardColorTable1.ToggleTextColor = System.Drawing.Color.Green
        VirtualKeyboardColorTable1.TopBarTextColor = System.Drawing.Color.White
        Me.KeyboardControl1.ColorTable = VirtualKeyboardColorTable1
        Me.KeyboardControl1.ForeColor = System.Drawing.Color.Transparent
        Me.KeyboardControl1.IsTopBarVisible = False
        Me.KeyboardControl1.Location = New System.Drawing.Point(17, 16)
        Me.KeyboardControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.KeyboardControl1.Name = "KeyboardControl1"
        FlatStyleRenderer1.ColorTable = VirtualKeyboardColorTable1
        FlatStyleRenderer1.ForceAntiAlias = False
        Me.KeyboardControl1.Renderer = FlatStyleRenderer1
        Me.KeyboardControl1.Size = New System.Drawing.Size(299, 217)
        Me.KeyboardControl1.TabIndex = 20
        Me.KeyboardControl1.Text = "KeyboardControl1"
        '
        'ButtonX1
        '
        Me.ButtonX1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX1.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonX1.Image = Global.Sistema_de_Ventas.My.Resources.Resources.Limpiar_doc
        Me.ButtonX1.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonX1.Location = New System.Drawing.Point(569, 307)
        Me.ButtonX1.Name = "ButtonX1"
        Me.ButtonX1.Size = New System.Drawing.Size(67, 80)
        Me.ButtonX1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonX1.TabIndex = 72
        Me.ButtonX1.Text = "LIMPIAR"
        '
        'ButtonX2
        '
        Me.ButtonX2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX2.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonX2.Image = Global.Sistema_de_Ventas.My.Resources.Resources.Cash_Registry_Cancel
        Me.ButtonX2.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonX2.Location = New System.Drawing.Point(715, 307)
        Me.ButtonX2.Name = "ButtonX2"
        Me.ButtonX2.Size = New System.Drawing.Size(67, 80)
        Me.ButtonX2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonX2.TabIndex = 71
        Me.ButtonX2.Text = "CANCELAR"
        '
        'BtnPagos
        '
        Me.BtnPagos.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnPagos.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnPagos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPagos.Image = Global.Sistema_de_Ventas.My.Resources.Resources.Payment_Modes
        Me.BtnPagos.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BtnPagos.Location = New System.Drawing.Point(642, 307)
        Me.BtnPagos.Name = "BtnPagos"
        Me.BtnPagos.Size = New System.Drawing.Size(67, 80)
        Me.BtnPagos.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnPagos.TabIndex = 70
        Me.BtnPagos.Text = "ACEPTAR"
        '
        'FrmNumeroDoctoPuntoventa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(799, 394)
        Me.ControlBox = False
        Me.Controls.Add(Me.ButtonX1)
        Me.Controls.Add(Me.ButtonX2)
        Me.Controls.Add(Me.BtnPagos)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.TxtNumDoctoHasta)
        Me.Controls.Add(Me.RibbonBar1)
        Me.Controls.Add(Me.TxtNumDocto)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(799, 394)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(799, 394)
        Me.Name = "FrmNumeroDoctoPuntoventa"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "FOLIO"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtNumDocto As System.Windows.Forms.TextBox
    Friend WithEvents Highlighter1 As DevComponents.DotNetBar.Validator.Highlighter
    Friend WithEvents RibbonBar1 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents QatCustomizeItem1 As DevComponents.DotNetBar.QatCustomizeItem
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtNumDoctoHasta As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents KeyboardControl1 As DevComponents.DotNetBar.Keyboard.KeyboardControl
    Friend WithEvents ButtonX1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX2 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnPagos As DevComponents.DotNetBar.ButtonX
End Class
