<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEditaDescPrecio
    Inherits DevComponents.DotNetBar.Office2007Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LblEncabezado = New DevComponents.DotNetBar.LabelX()
        Me.LblDescripcion = New System.Windows.Forms.Label()
        Me.TxtDescripcion = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LblPrecio = New System.Windows.Forms.Label()
        Me.IntPrecio = New DevComponents.Editors.IntegerInput()
        Me.LblAviso = New DevComponents.DotNetBar.LabelX()
        Me.BtnAceptar = New DevComponents.DotNetBar.ButtonX()
        Me.BtnCancelar = New DevComponents.DotNetBar.ButtonX()
        Me.LblAyuda = New DevComponents.DotNetBar.LabelX()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DblCantidad = New DevComponents.Editors.DoubleInput()
        Me.GroupPanel1.SuspendLayout()
        CType(Me.IntPrecio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DblCantidad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupPanel1
        '
        Me.GroupPanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel1.Controls.Add(Me.Label1)
        Me.GroupPanel1.Controls.Add(Me.DblCantidad)
        Me.GroupPanel1.Controls.Add(Me.LblEncabezado)
        Me.GroupPanel1.Controls.Add(Me.LblDescripcion)
        Me.GroupPanel1.Controls.Add(Me.TxtDescripcion)
        Me.GroupPanel1.Controls.Add(Me.LblPrecio)
        Me.GroupPanel1.Controls.Add(Me.IntPrecio)
        Me.GroupPanel1.Controls.Add(Me.LblAviso)
        Me.GroupPanel1.IsShadowEnabled = True
        Me.GroupPanel1.Location = New System.Drawing.Point(0, 12)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(436, 208)
        '
        '
        '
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
        '
        '
        '
        Me.GroupPanel1.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.GroupPanel1.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel1.TabIndex = 0
        Me.GroupPanel1.Text = "Artículo"
        '
        'LblEncabezado
        '
        Me.LblEncabezado.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LblEncabezado.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblEncabezado.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblEncabezado.ForeColor = System.Drawing.Color.DimGray
        Me.LblEncabezado.Location = New System.Drawing.Point(11, 12)
        Me.LblEncabezado.Name = "LblEncabezado"
        Me.LblEncabezado.Size = New System.Drawing.Size(414, 20)
        Me.LblEncabezado.TabIndex = 4
        '
        'LblDescripcion
        '
        Me.LblDescripcion.AutoSize = True
        Me.LblDescripcion.BackColor = System.Drawing.Color.Transparent
        Me.LblDescripcion.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LblDescripcion.Location = New System.Drawing.Point(11, 40)
        Me.LblDescripcion.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblDescripcion.Name = "LblDescripcion"
        Me.LblDescripcion.Size = New System.Drawing.Size(72, 15)
        Me.LblDescripcion.TabIndex = 5
        Me.LblDescripcion.Text = "Descripción"
        '
        'TxtDescripcion
        '
        '
        '
        '
        Me.TxtDescripcion.Border.Class = "TextBoxBorder"
        Me.TxtDescripcion.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtDescripcion.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtDescripcion.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.TxtDescripcion.Location = New System.Drawing.Point(11, 58)
        Me.TxtDescripcion.Margin = New System.Windows.Forms.Padding(2)
        Me.TxtDescripcion.MaxLength = 100
        Me.TxtDescripcion.Name = "TxtDescripcion"
        Me.TxtDescripcion.Size = New System.Drawing.Size(414, 29)
        Me.TxtDescripcion.TabIndex = 0
        '
        'LblPrecio
        '
        Me.LblPrecio.AutoSize = True
        Me.LblPrecio.BackColor = System.Drawing.Color.Transparent
        Me.LblPrecio.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LblPrecio.Location = New System.Drawing.Point(221, 94)
        Me.LblPrecio.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblPrecio.Name = "LblPrecio"
        Me.LblPrecio.Size = New System.Drawing.Size(42, 15)
        Me.LblPrecio.TabIndex = 6
        Me.LblPrecio.Text = "Precio"
        '
        'IntPrecio
        '
        '
        '
        '
        Me.IntPrecio.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.IntPrecio.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.IntPrecio.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.IntPrecio.DisplayFormat = "#,###,###,##0"
        Me.IntPrecio.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.IntPrecio.InputMouseWheelEnabled = False
        Me.IntPrecio.Location = New System.Drawing.Point(224, 111)
        Me.IntPrecio.Margin = New System.Windows.Forms.Padding(2)
        Me.IntPrecio.MaxValue = 2000000000
        Me.IntPrecio.MinValue = 0
        Me.IntPrecio.Name = "IntPrecio"
        Me.IntPrecio.Size = New System.Drawing.Size(160, 29)
        Me.IntPrecio.TabIndex = 1
        '
        'LblAviso
        '
        Me.LblAviso.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LblAviso.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblAviso.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LblAviso.ForeColor = System.Drawing.Color.Firebrick
        Me.LblAviso.Location = New System.Drawing.Point(14, 156)
        Me.LblAviso.Name = "LblAviso"
        Me.LblAviso.Size = New System.Drawing.Size(411, 28)
        Me.LblAviso.TabIndex = 7
        Me.LblAviso.TextAlignment = System.Drawing.StringAlignment.Far
        Me.LblAviso.WordWrap = True
        '
        'BtnAceptar
        '
        Me.BtnAceptar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnAceptar.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.BtnAceptar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnAceptar.Location = New System.Drawing.Point(331, 226)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(105, 30)
        Me.BtnAceptar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnAceptar.TabIndex = 2
        Me.BtnAceptar.Text = "Aceptar"
        '
        'BtnCancelar
        '
        Me.BtnCancelar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnCancelar.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.BtnCancelar.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.BtnCancelar.Location = New System.Drawing.Point(220, 226)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(105, 30)
        Me.BtnCancelar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnCancelar.TabIndex = 3
        Me.BtnCancelar.Text = "Cancelar"
        '
        'LblAyuda
        '
        Me.LblAyuda.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LblAyuda.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblAyuda.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.LblAyuda.ForeColor = System.Drawing.Color.DimGray
        Me.LblAyuda.Location = New System.Drawing.Point(11, 236)
        Me.LblAyuda.Name = "LblAyuda"
        Me.LblAyuda.Size = New System.Drawing.Size(203, 20)
        Me.LblAyuda.TabIndex = 4
        Me.LblAyuda.Text = "Enter para aceptar · Esc para cancelar"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(11, 94)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 15)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Cantidad"
        '
        'DblCantidad
        '
        '
        '
        '
        Me.DblCantidad.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.DblCantidad.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DblCantidad.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.DblCantidad.DisplayFormat = "#,###,###,##0.##"
        Me.DblCantidad.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.DblCantidad.InputMouseWheelEnabled = False
        Me.DblCantidad.Location = New System.Drawing.Point(11, 111)
        Me.DblCantidad.Margin = New System.Windows.Forms.Padding(2)
        Me.DblCantidad.MaxValue = 999999999999.0R
        Me.DblCantidad.MinValue = 0.0R
        Me.DblCantidad.Name = "DblCantidad"
        Me.DblCantidad.Size = New System.Drawing.Size(160, 29)
        Me.DblCantidad.TabIndex = 8
        '
        'FrmEditaDescPrecio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(439, 259)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupPanel1)
        Me.Controls.Add(Me.LblAyuda)
        Me.Controls.Add(Me.BtnAceptar)
        Me.Controls.Add(Me.BtnCancelar)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(455, 298)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(455, 298)
        Me.Name = "FrmEditaDescPrecio"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = TITULO
        Me.GroupPanel1.ResumeLayout(False)
        Me.GroupPanel1.PerformLayout()
        CType(Me.IntPrecio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DblCantidad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LblEncabezado As DevComponents.DotNetBar.LabelX
    Friend WithEvents LblDescripcion As Label
    Friend WithEvents TxtDescripcion As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LblPrecio As Label
    Friend WithEvents IntPrecio As DevComponents.Editors.IntegerInput
    Friend WithEvents LblAviso As DevComponents.DotNetBar.LabelX
    Friend WithEvents BtnAceptar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnCancelar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LblAyuda As DevComponents.DotNetBar.LabelX
    Friend WithEvents Label1 As Label
    Friend WithEvents DblCantidad As DevComponents.Editors.DoubleInput
End Class
