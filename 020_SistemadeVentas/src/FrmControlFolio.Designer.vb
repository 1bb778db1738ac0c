<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmControlFolio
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
        Me.DgvFolios = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.DgvFoliosCaja = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.BtnCargarCaf = New DevComponents.DotNetBar.ButtonX()
        Me.SuspendLayout()
        '
        'DgvFolios
        '
        Me.DgvFolios.AllowUserToAddRows = False
        Me.DgvFolios.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvFolios.Location = New System.Drawing.Point(12, 12)
        Me.DgvFolios.Name = "DgvFolios"
        Me.DgvFolios.ReadOnly = True
        Me.DgvFolios.Size = New System.Drawing.Size(836, 240)
        Me.DgvFolios.TabIndex = 0
        '
        'DgvFoliosCaja
        '
        Me.DgvFoliosCaja.AllowUserToAddRows = False
        Me.DgvFoliosCaja.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvFoliosCaja.Location = New System.Drawing.Point(12, 260)
        Me.DgvFoliosCaja.Name = "DgvFoliosCaja"
        Me.DgvFoliosCaja.ReadOnly = True
        Me.DgvFoliosCaja.Size = New System.Drawing.Size(836, 180)
        Me.DgvFoliosCaja.TabIndex = 2
        '
        'BtnCargarCaf
        '
        Me.BtnCargarCaf.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnCargarCaf.ColorTable = DevComponents.DotNetBar.eButtonColor.Blue
        Me.BtnCargarCaf.Location = New System.Drawing.Point(728, 448)
        Me.BtnCargarCaf.Name = "BtnCargarCaf"
        Me.BtnCargarCaf.Size = New System.Drawing.Size(120, 30)
        Me.BtnCargarCaf.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnCargarCaf.TabIndex = 1
        Me.BtnCargarCaf.Text = "Cargar CAF"
        '
        'FrmControlFolio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(860, 490)
        Me.Controls.Add(Me.BtnCargarCaf)
        Me.Controls.Add(Me.DgvFoliosCaja)
        Me.Controls.Add(Me.DgvFolios)
        Me.Name = "FrmControlFolio"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Control de Folios"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DgvFolios As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents DgvFoliosCaja As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents BtnCargarCaf As DevComponents.DotNetBar.ButtonX
End Class
