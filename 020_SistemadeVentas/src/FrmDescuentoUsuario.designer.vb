<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmDescuentoUsuario
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim VirtualKeyboarColorTable1 As DevComponents.DotNetBar.Keyboard.VirtualKeyboardColorTable = New DevComponents.DotNetBar.Keyboard.VirtualKeyboardColorTable()
        Dim FlatStyleRenderer1 As DevComponents.DotNetBar.Keyboard.FlatStyleRenderer = New DevComponents.DotNetBar.Keyboard.FlatStyleRenderer()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.KeyboardControl1 = New DevComponents.DotNetBar.Keyboard.KeyboardControl()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtMontoFinal = New DevComponents.Editors.IntegerInput()
        Me.ButtonX2 = New DevComponents.DotNetBar.ButtonX()
        Me.BtnPagos = New DevComponents.DotNetBar.ButtonX()
        Me.TxtSubtotal = New DevComponents.Editors.IntegerInput()
        Me.TxtMontoDesc = New DevComponents.Editors.IntegerInput()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtPorDescuento = New DevComponents.Editors.DoubleInput()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ButtonXLimpiar = New DevComponents.DotNetBar.ButtonX()
        Me.Panel1.SuspendLayout()
        CType(Me.TxtMontoFinal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtSubtotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtMontoDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtPorDescuento, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.KeyboardControl1)
        Me.Panel1.Location = New System.Drawing.Point(318, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(356, 286)
        Me.Panel1.TabIndex = 19
        '
        'KeyboardControl1
        '
        VirtualKeyboarColorTable1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        VirtualKeyboarColorTable1.DarkKeysColor = System.Drawing.Color.FromArgb(CType(CType(29, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(33, Byte), Integer))
        VirtualKeyboarColorTable1.DownKeysColor = System.Drawing.Color.White
        VirtualKeyboarColorTable1.DownTextColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        VirtualKeyboarColorTable1.KeysColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        VirtualKeyboarColorTable1.LightKeysColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(76, Byte), Integer))
        VirtualKeyboarColorTable1.PressedKeysColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(81, Byte), Integer))
        VirtualKeyboarColorTable1.TextColor = System.Drawing.Color.White
        VirtualKeyboarColorTable1.ToggleTextColor = System.Drawing.Color.Green
        VirtualKeyboarColorTable1.TopBarTextColor = System.Drawing.Color.White
        Me.KeyboardControl1.ColorTable = VirtualKeyboarColorTable1
        Me.KeyboardControl1.ForeColor = System.Drawing.Color.Transparent
        Me.KeyboardControl1.IsTopBarVisible = False
        Me.KeyboardControl1.Location = New System.Drawing.Point(9, 16)
        Me.KeyboardControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.KeyboardControl1.Name = "KeyboardControl1"
        FlatStyleRenderer1.ColorTable = VirtualKeyboarColorTable1
        FlatStyleRenderer1.ForceAntiAlias = False
        Me.KeyboardControl1.Renderer = FlatStyleRenderer1
        Me.KeyboardControl1.Size = New System.Drawing.Size(329, 256)
        Me.KeyboardControl1.TabIndex = 0
        Me.KeyboardControl1.Text = "KeyboardControl1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(9, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 16)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "Porcentaje"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(9, 27)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(81, 16)
        Me.Label14.TabIndex = 21
        Me.Label14.Text = "Monto Linea"
        Me.Label14.Visible = False
        '
        'TxtMontoFinal
        '
        '
        '
        '
        Me.TxtMontoFinal.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.TxtMontoFinal.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtMontoFinal.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.TxtMontoFinal.DisplayFormat = "#,###,###,##0"
        Me.TxtMontoFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMontoFinal.ForeColor = System.Drawing.Color.Black
        Me.TxtMontoFinal.InputMouseWheelEnabled = False
        Me.TxtMontoFinal.IsInputReadOnly = True
        Me.TxtMontoFinal.Location = New System.Drawing.Point(117, 88)
        Me.TxtMontoFinal.MaxValue = 2000000000
        Me.TxtMontoFinal.MinValue = 0
        Me.TxtMontoFinal.Name = "TxtMontoFinal"
        Me.TxtMontoFinal.Size = New System.Drawing.Size(180, 31)
        Me.TxtMontoFinal.TabIndex = 22
        '
        'ButtonX2
        '
        Me.ButtonX2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX2.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonX2.Image = My.Resources.Resources.Cash_Registry_Cancel
        Me.ButtonX2.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonX2.Location = New System.Drawing.Point(607, 304)
        Me.ButtonX2.Name = "ButtonX2"
        Me.ButtonX2.Size = New System.Drawing.Size(67, 80)
        Me.ButtonX2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonX2.TabIndex = 25
        Me.ButtonX2.Text = "CANCELAR"
        '
        'BtnPagos
        '
        Me.BtnPagos.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnPagos.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnPagos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPagos.Image = My.Resources.Resources.Payment_Modes
        Me.BtnPagos.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BtnPagos.Location = New System.Drawing.Point(534, 304)
        Me.BtnPagos.Name = "BtnPagos"
        Me.BtnPagos.Size = New System.Drawing.Size(67, 80)
        Me.BtnPagos.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnPagos.TabIndex = 24
        Me.BtnPagos.Text = "ACEPTAR"
        '
        'TxtSubtotal
        '
        '
        '
        '
        Me.TxtSubtotal.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.TxtSubtotal.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtSubtotal.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.TxtSubtotal.DisplayFormat = "#,###,###,##0"
        Me.TxtSubtotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSubtotal.ForeColor = System.Drawing.Color.Blue
        Me.TxtSubtotal.InputMouseWheelEnabled = False
        Me.TxtSubtotal.Location = New System.Drawing.Point(117, 14)
        Me.TxtSubtotal.MaxValue = 2000000000
        Me.TxtSubtotal.MinValue = 0
        Me.TxtSubtotal.Name = "TxtSubtotal"
        Me.TxtSubtotal.Size = New System.Drawing.Size(180, 31)
        Me.TxtSubtotal.TabIndex = 26
        Me.TxtSubtotal.TabStop = False
        '
        'TxtMontoDesc
        '
        '
        '
        '
        Me.TxtMontoDesc.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.TxtMontoDesc.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtMontoDesc.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.TxtMontoDesc.DisplayFormat = "#,###,###,##0"
        Me.TxtMontoDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMontoDesc.ForeColor = System.Drawing.Color.Maroon
        Me.TxtMontoDesc.InputMouseWheelEnabled = False
        Me.TxtMontoDesc.Location = New System.Drawing.Point(184, 51)
        Me.TxtMontoDesc.MaxValue = 2000000000
        Me.TxtMontoDesc.MinValue = 0
        Me.TxtMontoDesc.Name = "TxtMontoDesc"
        Me.TxtMontoDesc.Size = New System.Drawing.Size(113, 31)
        Me.TxtMontoDesc.TabIndex = 28
        Me.TxtMontoDesc.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(9, 101)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 16)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "Monto Final"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(161, 61)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 19)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = "%"
        '
        'TxtPorDescuento
        '
        Me.TxtPorDescuento.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.TxtPorDescuento.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.TxtPorDescuento.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtPorDescuento.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.TxtPorDescuento.DisplayFormat = "N0"
        Me.TxtPorDescuento.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPorDescuento.ForeColor = System.Drawing.Color.Maroon
        Me.TxtPorDescuento.Increment = 1.0R
        Me.TxtPorDescuento.Location = New System.Drawing.Point(117, 51)
        Me.TxtPorDescuento.Name = "TxtPorDescuento"
        Me.TxtPorDescuento.Size = New System.Drawing.Size(38, 29)
        Me.TxtPorDescuento.TabIndex = 31
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(5, 345)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 16)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "Monto Final"
        '
        'ButtonXLimpiar
        '
        Me.ButtonXLimpiar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonXLimpiar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonXLimpiar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonXLimpiar.Image = My.Resources.Resources.Limpiar_doc
        Me.ButtonXLimpiar.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonXLimpiar.Location = New System.Drawing.Point(459, 304)
        Me.ButtonXLimpiar.Name = "ButtonXLimpiar"
        Me.ButtonXLimpiar.Size = New System.Drawing.Size(69, 83)
        Me.ButtonXLimpiar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonXLimpiar.TabIndex = 34
        Me.ButtonXLimpiar.Text = "LIMPIAR"
        '
        'FrmDescuentoUsuario
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(676, 396)
        Me.Controls.Add(Me.ButtonXLimpiar)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtPorDescuento)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtMontoDesc)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtSubtotal)
        Me.Controls.Add(Me.ButtonX2)
        Me.Controls.Add(Me.BtnPagos)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TxtMontoFinal)
        Me.Controls.Add(Me.Panel1)
        Me.MaximumSize = New System.Drawing.Size(692, 434)
        Me.MinimumSize = New System.Drawing.Size(692, 434)
        Me.Name = "FrmDescuentoUsuario"
        Me.Text = "Ingreso Descuento"
        Me.Panel1.ResumeLayout(False)
        CType(Me.TxtMontoFinal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtSubtotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtMontoDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtPorDescuento, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents KeyboardControl1 As DevComponents.DotNetBar.Keyboard.KeyboardControl
    Friend WithEvents Label1 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents TxtMontoFinal As DevComponents.Editors.IntegerInput
    Friend WithEvents ButtonX2 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnPagos As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TxtSubtotal As DevComponents.Editors.IntegerInput
    Friend WithEvents TxtMontoDesc As DevComponents.Editors.IntegerInput
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents TxtPorDescuento As DevComponents.Editors.DoubleInput
    Friend WithEvents Label2 As Label
    Friend WithEvents ButtonXLimpiar As DevComponents.DotNetBar.ButtonX
End Class
