<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmIngresoSupervisor
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim VirtualKeyboardColorTable1 As DevComponents.DotNetBar.Keyboard.VirtualKeyboardColorTable = New DevComponents.DotNetBar.Keyboard.VirtualKeyboardColorTable()
        Dim FlatStyleRenderer1 As DevComponents.DotNetBar.Keyboard.FlatStyleRenderer = New DevComponents.DotNetBar.Keyboard.FlatStyleRenderer()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.KeyboardControl1 = New DevComponents.DotNetBar.Keyboard.KeyboardControl()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ButtonX2 = New DevComponents.DotNetBar.ButtonX()
        Me.BtnPagos = New DevComponents.DotNetBar.ButtonX()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBoxX1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.CodVendedor = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelItem2 = New DevComponents.DotNetBar.LabelItem()
        Me.lblnombrefantasia = New DevComponents.DotNetBar.LabelItem()
        Me.Bar1 = New DevComponents.DotNetBar.Bar()
        Me.Panel1.SuspendLayout()
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.KeyboardControl1.Location = New System.Drawing.Point(7, 8)
        Me.KeyboardControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.KeyboardControl1.Name = "KeyboardControl1"
        FlatStyleRenderer1.ColorTable = VirtualKeyboardColorTable1
        FlatStyleRenderer1.ForceAntiAlias = False
        Me.KeyboardControl1.Renderer = FlatStyleRenderer1
        Me.KeyboardControl1.Size = New System.Drawing.Size(344, 272)
        Me.KeyboardControl1.TabIndex = 0
        Me.KeyboardControl1.Text = "KeyboardControl1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(8, 371)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(135, 16)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "Nombre Vendedor"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(12, 17)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(99, 16)
        Me.Label14.TabIndex = 21
        Me.Label14.Text = "Cod. Vendedor"
        '
        'ButtonX2
        '
        Me.ButtonX2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX2.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonX2.Image = Global.Sistema_de_Ventas.My.Resources.Resources.Cash_Registry_Cancel
        Me.ButtonX2.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonX2.Location = New System.Drawing.Point(443, 282)
        Me.ButtonX2.Name = "ButtonX2"
        Me.ButtonX2.Size = New System.Drawing.Size(67, 80)
        Me.ButtonX2.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.ButtonX2.TabIndex = 3
        Me.ButtonX2.Text = "CANCELAR"
        '
        'BtnPagos
        '
        Me.BtnPagos.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnPagos.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnPagos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPagos.Image = Global.Sistema_de_Ventas.My.Resources.Resources.Payment_Modes
        Me.BtnPagos.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BtnPagos.Location = New System.Drawing.Point(370, 282)
        Me.BtnPagos.Name = "BtnPagos"
        Me.BtnPagos.Size = New System.Drawing.Size(67, 80)
        Me.BtnPagos.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.BtnPagos.TabIndex = 2
        Me.BtnPagos.Text = "ACEPTAR"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(12, 49)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(111, 16)
        Me.Label6.TabIndex = 80
        Me.Label6.Text = "Clave Supervisor"
        '
        'TextBoxX1
        '
        '
        '
        '
        Me.TextBoxX1.Border.Class = "TextBoxBorder"
        Me.TextBoxX1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TextBoxX1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxX1.Location = New System.Drawing.Point(146, 44)
        Me.TextBoxX1.Name = "TextBoxX1"
        Me.TextBoxX1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBoxX1.Size = New System.Drawing.Size(150, 26)
        Me.TextBoxX1.TabIndex = 1
        Me.TextBoxX1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CodVendedor
        '
        Me.CodVendedor.Border.Class = "TextBoxBorder"
        Me.CodVendedor.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CodVendedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodVendedor.Location = New System.Drawing.Point(146, 12)
        Me.CodVendedor.Name = "CodVendedor"
        Me.CodVendedor.Size = New System.Drawing.Size(150, 26)
        Me.CodVendedor.TabIndex = 0
        Me.CodVendedor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelItem2
        '
        Me.LabelItem2.Name = "LabelItem2"
        '
        'lblnombrefantasia
        '
        Me.lblnombrefantasia.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.lblnombrefantasia.Name = "lblnombrefantasia"
        Me.lblnombrefantasia.Text = "Ventas"
        '
        'Bar1
        '
        Me.Bar1.AntiAlias = True
        Me.Bar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Bar1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Bar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem2, Me.lblnombrefantasia})
        Me.Bar1.Location = New System.Drawing.Point(0, 396)
        Me.Bar1.Name = "Bar1"
        Me.Bar1.Size = New System.Drawing.Size(514, 19)
        Me.Bar1.Stretch = True
        Me.Bar1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.Bar1.TabIndex = 82
        Me.Bar1.TabStop = False
        Me.Bar1.Text = "Bar2"
        '
        'FrmIngresoSupervisor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(514, 415)
        Me.Controls.Add(Me.Bar1)
        Me.Controls.Add(Me.CodVendedor)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TextBoxX1)
        Me.Controls.Add(Me.ButtonX2)
        Me.Controls.Add(Me.BtnPagos)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Panel1)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.FlattenMDIBorder = False
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(530, 480)
        Me.MinimumSize = New System.Drawing.Size(530, 434)
        Me.Name = "FrmIngresoSupervisor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Valida Descuento"
        Me.Panel1.ResumeLayout(False)
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents KeyboardControl1 As DevComponents.DotNetBar.Keyboard.KeyboardControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ButtonX2 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnPagos As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBoxX1 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents CodVendedor As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelItem2 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents lblnombrefantasia As DevComponents.DotNetBar.LabelItem
    Friend WithEvents Bar1 As DevComponents.DotNetBar.Bar
End Class
