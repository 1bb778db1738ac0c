<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmIngresoTouch
    Inherits DevComponents.DotNetBar.OfficeForm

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
        Dim VirtualKeyboardColorTable3 As DevComponents.DotNetBar.Keyboard.VirtualKeyboardColorTable = New DevComponents.DotNetBar.Keyboard.VirtualKeyboardColorTable()
        Dim FlatStyleRenderer3 As DevComponents.DotNetBar.Keyboard.FlatStyleRenderer = New DevComponents.DotNetBar.Keyboard.FlatStyleRenderer()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.KeyboardControl1 = New DevComponents.DotNetBar.Keyboard.KeyboardControl()
        Me.ButtonX2 = New DevComponents.DotNetBar.ButtonX()
        Me.BtnPagos = New DevComponents.DotNetBar.ButtonX()
        Me.Ingreso = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.KeyboardControl1)
        Me.Panel1.Location = New System.Drawing.Point(11, 76)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(353, 286)
        Me.Panel1.TabIndex = 19
        '
        'KeyboardControl1
        '
        VirtualKeyboardColorTable3.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        VirtualKeyboardColorTable3.DarkKeysColor = System.Drawing.Color.FromArgb(CType(CType(29, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(33, Byte), Integer))
        VirtualKeyboardColorTable3.DownKeysColor = System.Drawing.Color.White
        VirtualKeyboardColorTable3.DownTextColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        VirtualKeyboardColorTable3.KeysColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        VirtualKeyboardColorTable3.LightKeysColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(76, Byte), Integer))
        VirtualKeyboardColorTable3.PressedKeysColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(81, Byte), Integer))
        VirtualKeyboardColorTable3.TextColor = System.Drawing.Color.White
        VirtualKeyboardColorTable3.ToggleTextColor = System.Drawing.Color.Green
        VirtualKeyboardColorTable3.TopBarTextColor = System.Drawing.Color.White
        Me.KeyboardControl1.ColorTable = VirtualKeyboardColorTable3
        Me.KeyboardControl1.ForeColor = System.Drawing.Color.Transparent
        Me.KeyboardControl1.IsTopBarVisible = False
        Me.KeyboardControl1.Location = New System.Drawing.Point(7, 8)
        Me.KeyboardControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.KeyboardControl1.Name = "KeyboardControl1"
        FlatStyleRenderer3.ColorTable = VirtualKeyboardColorTable3
        FlatStyleRenderer3.ForceAntiAlias = False
        Me.KeyboardControl1.Renderer = FlatStyleRenderer3
        Me.KeyboardControl1.Size = New System.Drawing.Size(344, 272)
        Me.KeyboardControl1.TabIndex = 0
        Me.KeyboardControl1.Text = "KeyboardControl1"
        '
        'ButtonX2
        '
        Me.ButtonX2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX2.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.ButtonX2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonX2.Image = My.Resources.Resources.Cash_Registry_Cancel
        Me.ButtonX2.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonX2.Location = New System.Drawing.Point(443, 282)
        Me.ButtonX2.Name = "ButtonX2"
        Me.ButtonX2.Size = New System.Drawing.Size(67, 80)
        Me.ButtonX2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonX2.TabIndex = 3
        Me.ButtonX2.Text = "CANCELAR"
        '
        'BtnPagos
        '
        Me.BtnPagos.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnPagos.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.BtnPagos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPagos.Image = My.Resources.Resources.Payment_Modes
        Me.BtnPagos.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BtnPagos.Location = New System.Drawing.Point(370, 255)
        Me.BtnPagos.Name = "BtnPagos"
        Me.BtnPagos.Size = New System.Drawing.Size(67, 80)
        Me.BtnPagos.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnPagos.TabIndex = 2
        Me.BtnPagos.Text = "ACEPTAR"
        '
        'Ingreso
        '
        '
        '
        '
        Me.Ingreso.Border.Class = "TextBoxBorder"
        Me.Ingreso.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ingreso.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ingreso.Location = New System.Drawing.Point(186, 21)
        Me.Ingreso.Name = "Ingreso"
        Me.Ingreso.Size = New System.Drawing.Size(178, 26)
        Me.Ingreso.TabIndex = 0
        Me.Ingreso.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FrmIngresoTouch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(514, 395)
        Me.Controls.Add(Me.Ingreso)
        Me.Controls.Add(Me.ButtonX2)
        Me.Controls.Add(Me.BtnPagos)
        Me.Controls.Add(Me.Panel1)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.MaximumSize = New System.Drawing.Size(530, 434)
        Me.MinimumSize = New System.Drawing.Size(530, 434)
        Me.Name = "FrmIngresoTouch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ingreso"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Panel
    Friend WithEvents KeyboardControl1 As DevComponents.DotNetBar.Keyboard.KeyboardControl
    Friend WithEvents ButtonX2 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnPagos As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Ingreso As DevComponents.DotNetBar.Controls.TextBoxX
End Class
