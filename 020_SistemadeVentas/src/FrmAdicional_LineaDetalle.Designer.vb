<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmAdicional_LineaDetalle
    Inherits DevComponents.DotNetBar.Office2007Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.TxtPorc_desc = New DevComponents.Editors.DoubleInput()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.TxtMont_desc = New DevComponents.Editors.DoubleInput()
        Me.TxtMonAdicional = New DevComponents.Editors.DoubleInput()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.TxtPorAdicional = New DevComponents.Editors.DoubleInput()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Lb_Uni = New System.Windows.Forms.Label()
        Me.CmbCodAna = New System.Windows.Forms.ComboBox()
        Me.Lb_ana = New System.Windows.Forms.Label()
        Me.CmbCodUni = New System.Windows.Forms.ComboBox()
        Me.DescImpAdi = New System.Windows.Forms.Label()
        Me.TxtCant_alt = New DevComponents.Editors.DoubleInput()
        Me.Highlighter2 = New DevComponents.DotNetBar.Validator.Highlighter()
        CType(Me.TxtPorc_desc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtMont_desc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtMonAdicional, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtPorAdicional, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtCant_alt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TxtPorc_desc
        '
        '
        '
        '
        Me.TxtPorc_desc.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.TxtPorc_desc.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtPorc_desc.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.Highlighter2.SetHighlightOnFocus(Me.TxtPorc_desc, True)
        Me.TxtPorc_desc.Increment = 1.0R
        Me.TxtPorc_desc.Location = New System.Drawing.Point(377, 26)
        Me.TxtPorc_desc.Name = "TxtPorc_desc"
        Me.TxtPorc_desc.ShowUpDown = True
        Me.TxtPorc_desc.Size = New System.Drawing.Size(58, 20)
        Me.TxtPorc_desc.TabIndex = 4
        Me.TxtPorc_desc.Value = 100.0R
        '
        'LabelX1
        '
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.LabelX1.Location = New System.Drawing.Point(8, 1)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(103, 23)
        Me.LabelX1.TabIndex = 2
        Me.LabelX1.Text = "Cant. Alternativa"
        '
        'LabelX2
        '
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.LabelX2.Location = New System.Drawing.Point(437, 1)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(55, 23)
        Me.LabelX2.TabIndex = 3
        Me.LabelX2.Text = "Descuento"
        '
        'TxtMont_desc
        '
        '
        '
        '
        Me.TxtMont_desc.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.TxtMont_desc.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtMont_desc.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.TxtMont_desc.DisplayFormat = "N3"
        Me.Highlighter2.SetHighlightOnFocus(Me.TxtMont_desc, True)
        Me.TxtMont_desc.Increment = 1.0R
        Me.TxtMont_desc.Location = New System.Drawing.Point(457, 26)
        Me.TxtMont_desc.Name = "TxtMont_desc"
        Me.TxtMont_desc.ShowUpDown = True
        Me.TxtMont_desc.Size = New System.Drawing.Size(121, 20)
        Me.TxtMont_desc.TabIndex = 5
        '
        'TxtMonAdicional
        '
        '
        '
        '
        Me.TxtMonAdicional.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.TxtMonAdicional.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtMonAdicional.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.Highlighter2.SetHighlightOnFocus(Me.TxtMonAdicional, True)
        Me.TxtMonAdicional.Increment = 1.0R
        Me.TxtMonAdicional.Location = New System.Drawing.Point(641, 26)
        Me.TxtMonAdicional.Name = "TxtMonAdicional"
        Me.TxtMonAdicional.Size = New System.Drawing.Size(108, 20)
        Me.TxtMonAdicional.TabIndex = 3
        '
        'LabelX5
        '
        '
        '
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.LabelX5.Location = New System.Drawing.Point(595, 1)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(78, 23)
        Me.LabelX5.TabIndex = 8
        Me.LabelX5.Text = "Imp. Adicional"
        '
        'TxtPorAdicional
        '
        '
        '
        '
        Me.TxtPorAdicional.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.TxtPorAdicional.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtPorAdicional.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.Highlighter2.SetHighlightOnFocus(Me.TxtPorAdicional, True)
        Me.TxtPorAdicional.Increment = 1.0R
        Me.TxtPorAdicional.Location = New System.Drawing.Point(584, 26)
        Me.TxtPorAdicional.Name = "TxtPorAdicional"
        Me.TxtPorAdicional.Size = New System.Drawing.Size(37, 20)
        Me.TxtPorAdicional.TabIndex = 2
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(438, 29)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(17, 14)
        Me.Label16.TabIndex = 16
        Me.Label16.Text = "%"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(622, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 14)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "%"
        '
        'Lb_Uni
        '
        Me.Lb_Uni.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lb_Uni.Location = New System.Drawing.Point(127, 3)
        Me.Lb_Uni.Name = "Lb_Uni"
        Me.Lb_Uni.Size = New System.Drawing.Size(88, 19)
        Me.Lb_Uni.TabIndex = 28
        Me.Lb_Uni.Text = "U. de Negocios:"
        '
        'CmbCodAna
        '
        Me.CmbCodAna.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbCodAna.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbCodAna.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCodAna.FormattingEnabled = True
        Me.Highlighter2.SetHighlightOnFocus(Me.CmbCodAna, True)
        Me.CmbCodAna.Location = New System.Drawing.Point(235, 26)
        Me.CmbCodAna.Name = "CmbCodAna"
        Me.CmbCodAna.Size = New System.Drawing.Size(136, 21)
        Me.CmbCodAna.TabIndex = 1
        '
        'Lb_ana
        '
        Me.Lb_ana.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lb_ana.Location = New System.Drawing.Point(266, 4)
        Me.Lb_ana.Name = "Lb_ana"
        Me.Lb_ana.Size = New System.Drawing.Size(87, 16)
        Me.Lb_ana.TabIndex = 31
        Me.Lb_ana.Text = "Ana. de Venta:"
        '
        'CmbCodUni
        '
        Me.CmbCodUni.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbCodUni.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbCodUni.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCodUni.FormattingEnabled = True
        Me.Highlighter2.SetHighlightOnFocus(Me.CmbCodUni, True)
        Me.CmbCodUni.Location = New System.Drawing.Point(94, 26)
        Me.CmbCodUni.Name = "CmbCodUni"
        Me.CmbCodUni.Size = New System.Drawing.Size(136, 21)
        Me.CmbCodUni.TabIndex = 0
        '
        'DescImpAdi
        '
        Me.DescImpAdi.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescImpAdi.Location = New System.Drawing.Point(679, 6)
        Me.DescImpAdi.Name = "DescImpAdi"
        Me.DescImpAdi.Size = New System.Drawing.Size(156, 16)
        Me.DescImpAdi.TabIndex = 32
        Me.DescImpAdi.Text = "Ana. de Venta:"
        '
        'TxtCant_alt
        '
        '
        '
        '
        Me.TxtCant_alt.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.TxtCant_alt.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtCant_alt.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.Highlighter2.SetHighlightOnFocus(Me.TxtCant_alt, True)
        Me.TxtCant_alt.Increment = 1.0R
        Me.TxtCant_alt.Location = New System.Drawing.Point(7, 26)
        Me.TxtCant_alt.Name = "TxtCant_alt"
        Me.TxtCant_alt.ShowUpDown = True
        Me.TxtCant_alt.Size = New System.Drawing.Size(83, 20)
        Me.TxtCant_alt.TabIndex = 0
        '
        'Highlighter2
        '
        Me.Highlighter2.ContainerControl = Me
        Me.Highlighter2.FocusHighlightColor = DevComponents.DotNetBar.Validator.eHighlightColor.Green
        Me.Highlighter2.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        '
        'FrmAdicional_LineaDetalle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(847, 49)
        Me.Controls.Add(Me.DescImpAdi)
        Me.Controls.Add(Me.CmbCodUni)
        Me.Controls.Add(Me.CmbCodAna)
        Me.Controls.Add(Me.Lb_ana)
        Me.Controls.Add(Me.Lb_Uni)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.TxtCant_alt)
        Me.Controls.Add(Me.TxtMonAdicional)
        Me.Controls.Add(Me.LabelX5)
        Me.Controls.Add(Me.TxtPorAdicional)
        Me.Controls.Add(Me.TxtMont_desc)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.TxtPorc_desc)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(863, 88)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(863, 88)
        Me.Name = "FrmAdicional_LineaDetalle"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.TxtPorc_desc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtMont_desc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtMonAdicional, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtPorAdicional, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtCant_alt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtPorc_desc As DevComponents.Editors.DoubleInput
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtMont_desc As DevComponents.Editors.DoubleInput
    Friend WithEvents TxtMonAdicional As DevComponents.Editors.DoubleInput
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtPorAdicional As DevComponents.Editors.DoubleInput
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Lb_Uni As System.Windows.Forms.Label
    Friend WithEvents CmbCodAna As System.Windows.Forms.ComboBox
    Friend WithEvents Lb_ana As System.Windows.Forms.Label
    Friend WithEvents CmbCodUni As System.Windows.Forms.ComboBox
    Friend WithEvents DescImpAdi As System.Windows.Forms.Label
    Friend WithEvents TxtCant_alt As DevComponents.Editors.DoubleInput
    Friend WithEvents Highlighter2 As DevComponents.DotNetBar.Validator.Highlighter
End Class
