Imports DevComponents.DotNetBar
Imports SIMPLE_API

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class AyuAnulaPrecioManual
    Inherits DevComponents.DotNetBar.RibbonForm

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
        Me.ButtonX1 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonX2 = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.TxtSubtotal = New DevComponents.Editors.DoubleInput()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        CType(Me.TxtSubtotal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonX1
        '
        Me.ButtonX1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX1.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.ButtonX1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonX1.Image = My.Resources.Resources.Cash_Registry_Cancel
        Me.ButtonX1.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonX1.Location = New System.Drawing.Point(417, 130)
        Me.ButtonX1.Name = "ButtonX1"
        Me.ButtonX1.Size = New System.Drawing.Size(67, 96)
        Me.ButtonX1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonX1.TabIndex = 74
        Me.ButtonX1.Text = "CANCELAR (ESC)"
        '
        'ButtonX2
        '
        Me.ButtonX2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX2.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.ButtonX2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonX2.Image = My.Resources.Resources.Cash_Registry_New
        Me.ButtonX2.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonX2.Location = New System.Drawing.Point(490, 130)
        Me.ButtonX2.Name = "ButtonX2"
        Me.ButtonX2.Size = New System.Drawing.Size(67, 96)
        Me.ButtonX2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonX2.TabIndex = 73
        Me.ButtonX2.Text = "ACEPTAR"
        '
        'LabelX2
        '
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Diagonal
        Me.LabelX2.Location = New System.Drawing.Point(9, 48)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(533, 30)
        Me.LabelX2.TabIndex = 75
        Me.LabelX2.Tag = ""
        Me.LabelX2.Text = "<h1><b>SIN CUPONES</b></h1>"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'TxtSubtotal
        '
        Me.TxtSubtotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.TxtSubtotal.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.TxtSubtotal.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Diagonal
        '
        '
        '
        Me.TxtSubtotal.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.TxtSubtotal.DisplayFormat = "N0"
        Me.TxtSubtotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Bold)
        Me.TxtSubtotal.Increment = 1.0R
        Me.TxtSubtotal.Location = New System.Drawing.Point(199, 84)
        Me.TxtSubtotal.Name = "TxtSubtotal"
        Me.TxtSubtotal.Size = New System.Drawing.Size(162, 30)
        Me.TxtSubtotal.TabIndex = 76
        Me.TxtSubtotal.Value = 10000000.0R
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(-323, 94)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 19)
        Me.Label4.TabIndex = 78
        Me.Label4.Text = "Precio"
        '
        'LabelX1
        '
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Diagonal
        Me.LabelX1.Location = New System.Drawing.Point(9, 12)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(68, 30)
        Me.LabelX1.TabIndex = 79
        Me.LabelX1.Tag = ""
        Me.LabelX1.Text = "<h1><b>#111</b></h1>"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'AyuAnulaPrecioManual
        '
        Me.ClientSize = New System.Drawing.Size(570, 242)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtSubtotal)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.ButtonX1)
        Me.Controls.Add(Me.ButtonX2)
        Me.MaximumSize = New System.Drawing.Size(570, 242)
        Me.MinimumSize = New System.Drawing.Size(570, 242)
        Me.Name = "AyuAnulaPrecioManual"
        Me.Text = "Form3"
        CType(Me.TxtSubtotal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonX1 As ButtonX
    Friend WithEvents ButtonX2 As ButtonX
    Friend WithEvents LabelX2 As LabelX
    Friend WithEvents TxtSubtotal As DevComponents.Editors.DoubleInput
    Friend WithEvents Label4 As Label
    Friend WithEvents LabelX1 As LabelX
End Class
