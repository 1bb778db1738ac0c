<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSeleccionDescuento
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
        Me.ButtonX2 = New DevComponents.DotNetBar.ButtonX()
        Me.BtnPagos = New DevComponents.DotNetBar.ButtonX()
        Me.DgvDescuento = New System.Windows.Forms.DataGridView()
        CType(Me.DgvDescuento, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonX2
        '
        Me.ButtonX2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX2.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.ButtonX2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonX2.Image = My.Resources.Resources.Cash_Registry_Cancel
        Me.ButtonX2.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonX2.Location = New System.Drawing.Point(607, 304)
        Me.ButtonX2.Name = "ButtonX2"
        Me.ButtonX2.Size = New System.Drawing.Size(67, 80)
        Me.ButtonX2.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.ButtonX2.TabIndex = 25
        Me.ButtonX2.Text = "CANCELAR"
        '
        'BtnPagos
        '
        Me.BtnPagos.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnPagos.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.BtnPagos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPagos.Image = My.Resources.Resources.Payment_Modes
        Me.BtnPagos.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BtnPagos.Location = New System.Drawing.Point(534, 304)
        Me.BtnPagos.Name = "BtnPagos"
        Me.BtnPagos.Size = New System.Drawing.Size(67, 80)
        Me.BtnPagos.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.BtnPagos.TabIndex = 24
        Me.BtnPagos.Text = "ACEPTAR"
        '
        'DgvDescuento
        '
        Me.DgvDescuento.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvDescuento.Location = New System.Drawing.Point(0, 12)
        Me.DgvDescuento.Name = "DgvDescuento"
        Me.DgvDescuento.Size = New System.Drawing.Size(674, 286)
        Me.DgvDescuento.TabIndex = 26
        '
        'FrmSeleccionDescuento
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(676, 395)
        Me.Controls.Add(Me.DgvDescuento)
        Me.Controls.Add(Me.ButtonX2)
        Me.Controls.Add(Me.BtnPagos)
        Me.DoubleBuffered = True
        Me.MaximumSize = New System.Drawing.Size(692, 434)
        Me.MinimumSize = New System.Drawing.Size(692, 434)
        Me.Name = "FrmSeleccionDescuento"
        Me.Text = "Seleccion de Descuento"
        CType(Me.DgvDescuento, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ButtonX2 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnPagos As DevComponents.DotNetBar.ButtonX
    Friend WithEvents DgvDescuento As DataGridView
End Class
