<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMenuSoltaRix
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
        Me.BtnTBKNormal = New DevComponents.DotNetBar.ButtonX()
        Me.BtnTBKAnularVenta = New DevComponents.DotNetBar.ButtonX()
        Me.BtnTBKUltimaVenta = New DevComponents.DotNetBar.ButtonX()
        Me.BtnTBKTotales = New DevComponents.DotNetBar.ButtonX()
        Me.BtnTBKCerrarPos = New DevComponents.DotNetBar.ButtonX()
        Me.BtnTBKDetalle = New DevComponents.DotNetBar.ButtonX()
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
        Me.BtnTBKNormal.Image = My.Resources.Resources.Cash_Registry_Refresh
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
        Me.BtnTBKAnularVenta.Image = My.Resources.Resources.Cash_Stack_Add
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
        Me.BtnTBKUltimaVenta.Image = My.Resources.Resources.Cash_Registry_New
        Me.BtnTBKUltimaVenta.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BtnTBKUltimaVenta.Location = New System.Drawing.Point(67, 46)
        Me.BtnTBKUltimaVenta.Name = "BtnTBKUltimaVenta"
        Me.BtnTBKUltimaVenta.Size = New System.Drawing.Size(79, 80)
        Me.BtnTBKUltimaVenta.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnTBKUltimaVenta.TabIndex = 39
        Me.BtnTBKUltimaVenta.Text = "ULTIMO VOUCHER"
        '
        'BtnTBKTotales
        '
        Me.BtnTBKTotales.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnTBKTotales.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnTBKTotales.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnTBKTotales.Image = My.Resources.Resources.Printer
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
        Me.BtnTBKCerrarPos.Image = My.Resources.Resources.Payment_Modes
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
        Me.BtnTBKDetalle.Image = My.Resources.Resources.Printer
        Me.BtnTBKDetalle.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BtnTBKDetalle.Location = New System.Drawing.Point(67, 144)
        Me.BtnTBKDetalle.Name = "BtnTBKDetalle"
        Me.BtnTBKDetalle.Size = New System.Drawing.Size(79, 80)
        Me.BtnTBKDetalle.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnTBKDetalle.TabIndex = 42
        Me.BtnTBKDetalle.Text = "DETALLE DE VENTAS"
        '
        'Bar1
        '
        Me.Bar1.AntiAlias = True
        Me.Bar1.BarType = DevComponents.DotNetBar.eBarType.StatusBar
        Me.Bar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Bar1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Bar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.lblnombrefantasia})
        Me.Bar1.Location = New System.Drawing.Point(0, 306)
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
        'FrmMenuSoltaRix
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(424, 326)
        Me.Controls.Add(Me.Bar1)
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
        Me.MaximumSize = New System.Drawing.Size(440, 365)
        Me.MinimumSize = New System.Drawing.Size(440, 365)
        Me.Name = "FrmMenuSoltaRix"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "POS INTEGRADO SOLTARIX"
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents BtnTBKNormal As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnTBKAnularVenta As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnTBKUltimaVenta As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnTBKTotales As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnTBKCerrarPos As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnTBKDetalle As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Bar1 As DevComponents.DotNetBar.Bar
    Friend WithEvents lblnombrefantasia As DevComponents.DotNetBar.LabelItem
End Class
