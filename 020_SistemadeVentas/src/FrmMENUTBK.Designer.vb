<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMENUTBK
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMENUTBK))
        Me.BtnTBKNormal = New DevComponents.DotNetBar.ButtonX()
        Me.BtnTBKAnularVenta = New DevComponents.DotNetBar.ButtonX()
        Me.BtnTBKUltimaVenta = New DevComponents.DotNetBar.ButtonX()
        Me.BtnTBKTotales = New DevComponents.DotNetBar.ButtonX()
        Me.BtnTBKCerrarPos = New DevComponents.DotNetBar.ButtonX()
        Me.BtnTBKDetalle = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonX1 = New DevComponents.DotNetBar.ButtonX()
        Me.Bar1 = New DevComponents.DotNetBar.Bar()
        Me.lblnombrefantasia = New DevComponents.DotNetBar.LabelItem()
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnTBKNormal
        '
        Me.BtnTBKNormal.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnTBKNormal.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnTBKNormal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnTBKNormal.Image = CType(resources.GetObject("BtnTBKNormal.Image"), System.Drawing.Image)
        Me.BtnTBKNormal.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BtnTBKNormal.Location = New System.Drawing.Point(272, 144)
        Me.BtnTBKNormal.Name = "BtnTBKNormal"
        Me.BtnTBKNormal.Size = New System.Drawing.Size(79, 80)
        Me.BtnTBKNormal.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnTBKNormal.TabIndex = 41
        Me.BtnTBKNormal.Text = "POS NORMAL"
        '
        'BtnTBKAnularVenta
        '
        Me.BtnTBKAnularVenta.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnTBKAnularVenta.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnTBKAnularVenta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnTBKAnularVenta.Image = CType(resources.GetObject("BtnTBKAnularVenta.Image"), System.Drawing.Image)
        Me.BtnTBKAnularVenta.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BtnTBKAnularVenta.Location = New System.Drawing.Point(272, 46)
        Me.BtnTBKAnularVenta.Name = "BtnTBKAnularVenta"
        Me.BtnTBKAnularVenta.Size = New System.Drawing.Size(79, 80)
        Me.BtnTBKAnularVenta.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnTBKAnularVenta.TabIndex = 40
        Me.BtnTBKAnularVenta.Text = "ANULAR VENTA"
        '
        'BtnTBKUltimaVenta
        '
        Me.BtnTBKUltimaVenta.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnTBKUltimaVenta.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnTBKUltimaVenta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnTBKUltimaVenta.Image = CType(resources.GetObject("BtnTBKUltimaVenta.Image"), System.Drawing.Image)
        Me.BtnTBKUltimaVenta.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BtnTBKUltimaVenta.Location = New System.Drawing.Point(67, 46)
        Me.BtnTBKUltimaVenta.Name = "BtnTBKUltimaVenta"
        Me.BtnTBKUltimaVenta.Size = New System.Drawing.Size(79, 80)
        Me.BtnTBKUltimaVenta.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnTBKUltimaVenta.TabIndex = 39
        Me.BtnTBKUltimaVenta.Text = "ULTIMA VENTA"
        '
        'BtnTBKTotales
        '
        Me.BtnTBKTotales.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnTBKTotales.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnTBKTotales.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnTBKTotales.Image = CType(resources.GetObject("BtnTBKTotales.Image"), System.Drawing.Image)
        Me.BtnTBKTotales.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BtnTBKTotales.Location = New System.Drawing.Point(169, 46)
        Me.BtnTBKTotales.Name = "BtnTBKTotales"
        Me.BtnTBKTotales.Size = New System.Drawing.Size(79, 80)
        Me.BtnTBKTotales.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnTBKTotales.TabIndex = 38
        Me.BtnTBKTotales.Text = "TOTALES"
        '
        'BtnTBKCerrarPos
        '
        Me.BtnTBKCerrarPos.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnTBKCerrarPos.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnTBKCerrarPos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnTBKCerrarPos.Image = CType(resources.GetObject("BtnTBKCerrarPos.Image"), System.Drawing.Image)
        Me.BtnTBKCerrarPos.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BtnTBKCerrarPos.Location = New System.Drawing.Point(169, 144)
        Me.BtnTBKCerrarPos.Name = "BtnTBKCerrarPos"
        Me.BtnTBKCerrarPos.Size = New System.Drawing.Size(79, 80)
        Me.BtnTBKCerrarPos.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnTBKCerrarPos.TabIndex = 37
        Me.BtnTBKCerrarPos.Text = "CERRAR POS"
        '
        'BtnTBKDetalle
        '
        Me.BtnTBKDetalle.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnTBKDetalle.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnTBKDetalle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnTBKDetalle.Image = CType(resources.GetObject("BtnTBKDetalle.Image"), System.Drawing.Image)
        Me.BtnTBKDetalle.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BtnTBKDetalle.Location = New System.Drawing.Point(67, 144)
        Me.BtnTBKDetalle.Name = "BtnTBKDetalle"
        Me.BtnTBKDetalle.Size = New System.Drawing.Size(79, 80)
        Me.BtnTBKDetalle.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnTBKDetalle.TabIndex = 42
        Me.BtnTBKDetalle.Text = "DETALLE DE VENTAS"
        '
        'ButtonX1
        '
        Me.ButtonX1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX1.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonX1.Image = My.Resources.Resources.lock
        Me.ButtonX1.ImageFixedSize = New System.Drawing.Size(48, 48)
        Me.ButtonX1.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonX1.Location = New System.Drawing.Point(67, 235)
        Me.ButtonX1.Name = "ButtonX1"
        Me.ButtonX1.Size = New System.Drawing.Size(79, 80)
        Me.ButtonX1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonX1.TabIndex = 43
        Me.ButtonX1.Text = "CARGA DE LLAVES"
        '
        'Bar1
        '
        Me.Bar1.AntiAlias = True
        Me.Bar1.BarType = DevComponents.DotNetBar.eBarType.StatusBar
        Me.Bar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Bar1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Bar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.lblnombrefantasia})
        Me.Bar1.Location = New System.Drawing.Point(0, 331)
        Me.Bar1.Name = "Bar1"
        Me.Bar1.Size = New System.Drawing.Size(424, 20)
        Me.Bar1.Stretch = True
        Me.Bar1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Bar1.TabIndex = 44
        Me.Bar1.TabStop = False
        Me.Bar1.Text = "Bar1"
        '
        'lblnombrefantasia
        '
        Me.lblnombrefantasia.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.lblnombrefantasia.Name = "lblnombrefantasia"
        Me.lblnombrefantasia.Text = "Ventas"
        '
        'FrmMENUTBK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(424, 351)
        Me.Controls.Add(Me.Bar1)
        Me.Controls.Add(Me.ButtonX1)
        Me.Controls.Add(Me.BtnTBKDetalle)
        Me.Controls.Add(Me.BtnTBKNormal)
        Me.Controls.Add(Me.BtnTBKAnularVenta)
        Me.Controls.Add(Me.BtnTBKUltimaVenta)
        Me.Controls.Add(Me.BtnTBKTotales)
        Me.Controls.Add(Me.BtnTBKCerrarPos)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.FlattenMDIBorder = False
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(440, 390)
        Me.MinimumSize = New System.Drawing.Size(440, 365)
        Me.Name = "FrmMENUTBK"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "POS INTEGRADO"
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents BtnTBKNormal As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnTBKAnularVenta As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnTBKUltimaVenta As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnTBKTotales As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnTBKCerrarPos As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnTBKDetalle As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Bar1 As DevComponents.DotNetBar.Bar
    Friend WithEvents lblnombrefantasia As DevComponents.DotNetBar.LabelItem
End Class
