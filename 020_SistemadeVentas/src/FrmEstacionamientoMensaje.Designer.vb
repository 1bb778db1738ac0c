<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEstacionamientoMensaje
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmEstacionamientoMensaje))
        Me.Bar1 = New DevComponents.DotNetBar.Bar()
        Me.lblNombreFantasia = New DevComponents.DotNetBar.LabelItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.RibbonControl1 = New DevComponents.DotNetBar.RibbonControl()
        Me.ButtonItem2 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem3 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem4 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem5 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem6 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem7 = New DevComponents.DotNetBar.ButtonItem()
        Me.GalleryContainer1 = New DevComponents.DotNetBar.GalleryContainer()
        Me.labelItem8 = New DevComponents.DotNetBar.LabelItem()
        Me.ButtonItem8 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem9 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem10 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem11 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem12 = New DevComponents.DotNetBar.ButtonItem()
        Me.Label1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LblTitCompra = New DevComponents.DotNetBar.LabelX()
        Me.LblValCompra = New DevComponents.DotNetBar.LabelX()
        Me.LblTitDcto = New DevComponents.DotNetBar.LabelX()
        Me.LblValDcto = New DevComponents.DotNetBar.LabelX()
        Me.LblTitMontoDcto = New DevComponents.DotNetBar.LabelX()
        Me.LblValMontoDcto = New DevComponents.DotNetBar.LabelX()
        Me.LblTitTotal = New DevComponents.DotNetBar.LabelX()
        Me.LblTotOriginal = New DevComponents.DotNetBar.LabelX()
        Me.LblTotFinal = New DevComponents.DotNetBar.LabelX()
        Me.btnCancelar = New DevComponents.DotNetBar.ButtonX()
        Me.btnAceptar = New DevComponents.DotNetBar.ButtonX()
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Bar1
        '
        Me.Bar1.AntiAlias = True
        Me.Bar1.CanAutoHide = False
        Me.Bar1.CanCustomize = False
        Me.Bar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Bar1.FadeEffect = True
        Me.Bar1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Bar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.lblNombreFantasia})
        Me.Bar1.Location = New System.Drawing.Point(5, 234)
        Me.Bar1.Name = "Bar1"
        Me.Bar1.PaddingBottom = 0
        Me.Bar1.PaddingLeft = 0
        Me.Bar1.PaddingRight = 0
        Me.Bar1.PaddingTop = 0
        Me.Bar1.Size = New System.Drawing.Size(388, 17)
        Me.Bar1.Stretch = True
        Me.Bar1.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.Bar1.TabIndex = 112
        Me.Bar1.TabStop = False
        Me.Bar1.Text = "Bar2"
        '
        'lblNombreFantasia
        '
        Me.lblNombreFantasia.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.lblNombreFantasia.Name = "lblNombreFantasia"
        Me.lblNombreFantasia.Text = "Nombre Fantasia"
        Me.lblNombreFantasia.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'RibbonControl1
        '
        Me.RibbonControl1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonControl1.CanCustomize = False
        Me.RibbonControl1.CaptionVisible = True
        Me.RibbonControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RibbonControl1.KeyTipsFont = New System.Drawing.Font("Tahoma", 7.0!)
        Me.RibbonControl1.Location = New System.Drawing.Point(5, 1)
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 3)
        Me.RibbonControl1.Size = New System.Drawing.Size(388, 28)
        Me.RibbonControl1.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.RibbonControl1.SystemText.MaximizeRibbonText = ""
        Me.RibbonControl1.SystemText.MinimizeRibbonText = ""
        Me.RibbonControl1.SystemText.QatAddItemText = "&Add to Quick Access Toolbar"
        Me.RibbonControl1.SystemText.QatCustomizeMenuLabel = "<b>Customize Quick Access Toolbar</b>"
        Me.RibbonControl1.SystemText.QatCustomizeText = "&Customize Quick Access Toolbar..."
        Me.RibbonControl1.SystemText.QatDialogAddButton = "&Add >>"
        Me.RibbonControl1.SystemText.QatDialogCancelButton = "Cancel"
        Me.RibbonControl1.SystemText.QatDialogCaption = "Customize Quick Access Toolbar"
        Me.RibbonControl1.SystemText.QatDialogCategoriesLabel = "&Choose commands from:"
        Me.RibbonControl1.SystemText.QatDialogOkButton = "OK"
        Me.RibbonControl1.SystemText.QatDialogPlacementCheckbox = "&Place Quick Access Toolbar below the Ribbon"
        Me.RibbonControl1.SystemText.QatDialogRemoveButton = "&Remove"
        Me.RibbonControl1.SystemText.QatPlaceAboveRibbonText = "&Place Quick Access Toolbar above the Ribbon"
        Me.RibbonControl1.SystemText.QatPlaceBelowRibbonText = "&Place Quick Access Toolbar below the Ribbon"
        Me.RibbonControl1.SystemText.QatRemoveItemText = "&Remove from Quick Access Toolbar"
        Me.RibbonControl1.TabGroupHeight = 14
        Me.RibbonControl1.TabIndex = 0
        Me.RibbonControl1.Text = "RibbonControl1"
        Me.RibbonControl1.UseCustomizeDialog = False
        '
        'ButtonItem2
        '
        Me.ButtonItem2.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem2.Image = CType(resources.GetObject("ButtonItem2.Image"), System.Drawing.Image)
        Me.ButtonItem2.Name = "ButtonItem2"
        Me.ButtonItem2.SubItemsExpandWidth = 24
        Me.ButtonItem2.Text = "&New"
        '
        'ButtonItem3
        '
        Me.ButtonItem3.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem3.Image = CType(resources.GetObject("ButtonItem3.Image"), System.Drawing.Image)
        Me.ButtonItem3.Name = "ButtonItem3"
        Me.ButtonItem3.SubItemsExpandWidth = 24
        Me.ButtonItem3.Text = "&Open..."
        '
        'ButtonItem4
        '
        Me.ButtonItem4.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem4.Image = CType(resources.GetObject("ButtonItem4.Image"), System.Drawing.Image)
        Me.ButtonItem4.Name = "ButtonItem4"
        Me.ButtonItem4.SubItemsExpandWidth = 24
        Me.ButtonItem4.Text = "&Save..."
        '
        'ButtonItem5
        '
        Me.ButtonItem5.BeginGroup = True
        Me.ButtonItem5.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem5.Image = CType(resources.GetObject("ButtonItem5.Image"), System.Drawing.Image)
        Me.ButtonItem5.Name = "ButtonItem5"
        Me.ButtonItem5.SubItemsExpandWidth = 24
        Me.ButtonItem5.Text = "S&hare..."
        '
        'ButtonItem6
        '
        Me.ButtonItem6.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem6.Image = CType(resources.GetObject("ButtonItem6.Image"), System.Drawing.Image)
        Me.ButtonItem6.Name = "ButtonItem6"
        Me.ButtonItem6.SubItemsExpandWidth = 24
        Me.ButtonItem6.Text = "&Print..."
        '
        'ButtonItem7
        '
        Me.ButtonItem7.BeginGroup = True
        Me.ButtonItem7.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem7.Image = CType(resources.GetObject("ButtonItem7.Image"), System.Drawing.Image)
        Me.ButtonItem7.Name = "ButtonItem7"
        Me.ButtonItem7.SubItemsExpandWidth = 24
        Me.ButtonItem7.Text = "&Close"
        '
        'GalleryContainer1
        '
        Me.GalleryContainer1.BackgroundStyle.Class = "RibbonFileMenuColumnTwoContainer"
        Me.GalleryContainer1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GalleryContainer1.EnableGalleryPopup = False
        Me.GalleryContainer1.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.GalleryContainer1.MinimumSize = New System.Drawing.Size(180, 240)
        Me.GalleryContainer1.MultiLine = False
        Me.GalleryContainer1.Name = "GalleryContainer1"
        Me.GalleryContainer1.PopupUsesStandardScrollbars = False
        Me.GalleryContainer1.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.labelItem8, Me.ButtonItem8, Me.ButtonItem9, Me.ButtonItem10, Me.ButtonItem11})
        Me.GalleryContainer1.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'labelItem8
        '
        Me.labelItem8.BorderSide = DevComponents.DotNetBar.eBorderSide.Bottom
        Me.labelItem8.BorderType = CType(5, DevComponents.DotNetBar.eBorderType)
        Me.labelItem8.CanCustomize = False
        Me.labelItem8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.labelItem8.Name = "labelItem8"
        Me.labelItem8.PaddingBottom = 2
        Me.labelItem8.PaddingTop = 2
        Me.labelItem8.Stretch = True
        Me.labelItem8.Text = "Recent Documents"
        '
        'ButtonItem8
        '
        Me.ButtonItem8.Name = "ButtonItem8"
        Me.ButtonItem8.Text = "&1. Short News 5-7.rtf"
        '
        'ButtonItem9
        '
        Me.ButtonItem9.Name = "ButtonItem9"
        Me.ButtonItem9.Text = "&2. Prospect Email.rtf"
        '
        'ButtonItem10
        '
        Me.ButtonItem10.Name = "ButtonItem10"
        Me.ButtonItem10.Text = "&3. Customer Email.rtf"
        '
        'ButtonItem11
        '
        Me.ButtonItem11.Name = "ButtonItem11"
        Me.ButtonItem11.Text = "&4. example.rtf"
        '
        'ButtonItem12
        '
        Me.ButtonItem12.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem12.ColorTable = CType(3, DevComponents.DotNetBar.eButtonColor)
        Me.ButtonItem12.Image = CType(resources.GetObject("ButtonItem12.Image"), System.Drawing.Image)
        Me.ButtonItem12.Name = "ButtonItem12"
        Me.ButtonItem12.SubItemsExpandWidth = 24
        Me.ButtonItem12.Text = "Opt&ions"
        '
        'Label1
        '
        Me.Label1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(9, 44)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2)
        Me.Label1.MaxLength = 255
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(384, 38)
        Me.Label1.TabIndex = 115
        Me.Label1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblTitCompra
        '
        Me.LblTitCompra.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblTitCompra.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTitCompra.ForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblTitCompra.Location = New System.Drawing.Point(12, 88)
        Me.LblTitCompra.Name = "LblTitCompra"
        Me.LblTitCompra.Size = New System.Drawing.Size(160, 18)
        Me.LblTitCompra.TabIndex = 116
        Me.LblTitCompra.Text = "Monto compra"
        '
        'LblValCompra
        '
        Me.LblValCompra.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblValCompra.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblValCompra.Location = New System.Drawing.Point(200, 88)
        Me.LblValCompra.Name = "LblValCompra"
        Me.LblValCompra.Size = New System.Drawing.Size(186, 18)
        Me.LblValCompra.TabIndex = 117
        Me.LblValCompra.Text = "..."
        Me.LblValCompra.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LblTitDcto
        '
        Me.LblTitDcto.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblTitDcto.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTitDcto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblTitDcto.Location = New System.Drawing.Point(12, 110)
        Me.LblTitDcto.Name = "LblTitDcto"
        Me.LblTitDcto.Size = New System.Drawing.Size(160, 18)
        Me.LblTitDcto.TabIndex = 118
        Me.LblTitDcto.Text = "Descuento"
        '
        'LblValDcto
        '
        Me.LblValDcto.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblValDcto.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblValDcto.Location = New System.Drawing.Point(200, 110)
        Me.LblValDcto.Name = "LblValDcto"
        Me.LblValDcto.Size = New System.Drawing.Size(186, 18)
        Me.LblValDcto.TabIndex = 119
        Me.LblValDcto.Text = "..."
        Me.LblValDcto.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LblTitMontoDcto
        '
        Me.LblTitMontoDcto.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblTitMontoDcto.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTitMontoDcto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblTitMontoDcto.Location = New System.Drawing.Point(12, 132)
        Me.LblTitMontoDcto.Name = "LblTitMontoDcto"
        Me.LblTitMontoDcto.Size = New System.Drawing.Size(160, 18)
        Me.LblTitMontoDcto.TabIndex = 120
        Me.LblTitMontoDcto.Text = "Monto descuento"
        '
        'LblValMontoDcto
        '
        Me.LblValMontoDcto.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblValMontoDcto.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblValMontoDcto.Location = New System.Drawing.Point(200, 132)
        Me.LblValMontoDcto.Name = "LblValMontoDcto"
        Me.LblValMontoDcto.Size = New System.Drawing.Size(186, 18)
        Me.LblValMontoDcto.TabIndex = 121
        Me.LblValMontoDcto.Text = "..."
        Me.LblValMontoDcto.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LblTitTotal
        '
        Me.LblTitTotal.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblTitTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTitTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblTitTotal.Location = New System.Drawing.Point(12, 158)
        Me.LblTitTotal.Name = "LblTitTotal"
        Me.LblTitTotal.Size = New System.Drawing.Size(150, 23)
        Me.LblTitTotal.TabIndex = 122
        Me.LblTitTotal.Text = "TOTAL A COBRAR:"
        '
        'LblTotOriginal
        '
        Me.LblTotOriginal.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblTotOriginal.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Strikeout, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotOriginal.ForeColor = System.Drawing.Color.Gray
        Me.LblTotOriginal.Location = New System.Drawing.Point(166, 162)
        Me.LblTotOriginal.Name = "LblTotOriginal"
        Me.LblTotOriginal.Size = New System.Drawing.Size(100, 18)
        Me.LblTotOriginal.TabIndex = 123
        Me.LblTotOriginal.Text = "..."
        Me.LblTotOriginal.TextAlignment = System.Drawing.StringAlignment.Far
        Me.LblTotOriginal.Visible = False
        '
        'LblTotFinal
        '
        Me.LblTotFinal.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblTotFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotFinal.Location = New System.Drawing.Point(270, 154)
        Me.LblTotFinal.Name = "LblTotFinal"
        Me.LblTotFinal.Size = New System.Drawing.Size(116, 30)
        Me.LblTotFinal.TabIndex = 124
        Me.LblTotFinal.Text = "..."
        Me.LblTotFinal.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'btnCancelar
        '
        Me.btnCancelar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancelar.BackColor = System.Drawing.Color.Transparent
        Me.btnCancelar.ColorTable = CType(3, DevComponents.DotNetBar.eButtonColor)
        Me.btnCancelar.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnCancelar.Location = New System.Drawing.Point(270, 197)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(120, 36)
        Me.btnCancelar.TabIndex = 125
        Me.btnCancelar.TabStop = False
        Me.btnCancelar.Text = "Cancelar"
        '
        'btnAceptar
        '
        Me.btnAceptar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAceptar.BackColor = System.Drawing.Color.Transparent
        Me.btnAceptar.ColorTable = CType(3, DevComponents.DotNetBar.eButtonColor)
        Me.btnAceptar.Enabled = False
        Me.btnAceptar.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnAceptar.Location = New System.Drawing.Point(144, 197)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(120, 36)
        Me.btnAceptar.TabIndex = 126
        Me.btnAceptar.TabStop = False
        Me.btnAceptar.Text = "Aplicar"
        '
        'FrmEstacionamientoMensaje
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(398, 253)
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.LblTitTotal)
        Me.Controls.Add(Me.LblTotOriginal)
        Me.Controls.Add(Me.LblTotFinal)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.LblTitCompra)
        Me.Controls.Add(Me.LblValCompra)
        Me.Controls.Add(Me.LblTitDcto)
        Me.Controls.Add(Me.LblValDcto)
        Me.Controls.Add(Me.LblTitMontoDcto)
        Me.Controls.Add(Me.LblValMontoDcto)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Bar1)
        Me.Controls.Add(Me.RibbonControl1)
        Me.EnableGlass = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "FrmEstacionamientoMensaje"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ingreso Descuento"
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Bar1 As DevComponents.DotNetBar.Bar
    Friend WithEvents lblNombreFantasia As DevComponents.DotNetBar.LabelItem
    Private WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents RibbonControl1 As DevComponents.DotNetBar.RibbonControl
    Friend WithEvents ButtonItem2 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem3 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem4 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem5 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem6 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem7 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents GalleryContainer1 As DevComponents.DotNetBar.GalleryContainer
    Friend WithEvents labelItem8 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents ButtonItem8 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem9 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem10 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem11 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem12 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Label1 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LblTitCompra As DevComponents.DotNetBar.LabelX
    Friend WithEvents LblValCompra As DevComponents.DotNetBar.LabelX
    Friend WithEvents LblTitDcto As DevComponents.DotNetBar.LabelX
    Friend WithEvents LblValDcto As DevComponents.DotNetBar.LabelX
    Friend WithEvents LblTitMontoDcto As DevComponents.DotNetBar.LabelX
    Friend WithEvents LblValMontoDcto As DevComponents.DotNetBar.LabelX
    Friend WithEvents LblTitTotal As DevComponents.DotNetBar.LabelX
    Friend WithEvents LblTotOriginal As DevComponents.DotNetBar.LabelX
    Friend WithEvents LblTotFinal As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnCancelar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnAceptar As DevComponents.DotNetBar.ButtonX
End Class
