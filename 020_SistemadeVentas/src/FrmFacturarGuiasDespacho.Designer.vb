<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFacturarGuiasDespacho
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
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.TxtRutcte = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.BtnCliente = New DevComponents.DotNetBar.ButtonX()
        Me.TxtNomcte = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.DgvGuias = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.BtnFacturar = New DevComponents.DotNetBar.ButtonX()
        Me.BtnSalir = New DevComponents.DotNetBar.ButtonX()
        CType(Me.DgvGuias, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelX1
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(12, 12)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(60, 23)
        Me.LabelX1.TabIndex = 0
        Me.LabelX1.Text = "Cliente"
        '
        'TxtRutcte
        '
        Me.TxtRutcte.Border.Class = "TextBoxBorder"
        Me.TxtRutcte.Location = New System.Drawing.Point(78, 14)
        Me.TxtRutcte.Name = "TxtRutcte"
        Me.TxtRutcte.Size = New System.Drawing.Size(100, 20)
        Me.TxtRutcte.TabIndex = 1
        '
        'BtnCliente
        '
        Me.BtnCliente.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnCliente.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnCliente.Location = New System.Drawing.Point(182, 13)
        Me.BtnCliente.Name = "BtnCliente"
        Me.BtnCliente.Size = New System.Drawing.Size(25, 22)
        Me.BtnCliente.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnCliente.TabIndex = 2
        Me.BtnCliente.Text = "..."
        '
        'TxtNomcte
        '
        Me.TxtNomcte.Border.Class = "TextBoxBorder"
        Me.TxtNomcte.Location = New System.Drawing.Point(213, 14)
        Me.TxtNomcte.Name = "TxtNomcte"
        Me.TxtNomcte.ReadOnly = True
        Me.TxtNomcte.Size = New System.Drawing.Size(300, 20)
        Me.TxtNomcte.TabIndex = 3
        '
        'DgvGuias
        '
        Me.DgvGuias.AllowUserToAddRows = False
        Me.DgvGuias.AllowUserToDeleteRows = False
        Me.DgvGuias.Location = New System.Drawing.Point(12, 45)
        Me.DgvGuias.Name = "DgvGuias"
        Me.DgvGuias.Size = New System.Drawing.Size(660, 300)
        Me.DgvGuias.TabIndex = 4
        '
        'BtnFacturar
        '
        Me.BtnFacturar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnFacturar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnFacturar.Location = New System.Drawing.Point(12, 355)
        Me.BtnFacturar.Name = "BtnFacturar"
        Me.BtnFacturar.Size = New System.Drawing.Size(75, 23)
        Me.BtnFacturar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnFacturar.TabIndex = 5
        Me.BtnFacturar.Text = "Facturar"
        '
        'BtnSalir
        '
        Me.BtnSalir.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnSalir.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnSalir.Location = New System.Drawing.Point(93, 355)
        Me.BtnSalir.Name = "BtnSalir"
        Me.BtnSalir.Size = New System.Drawing.Size(75, 23)
        Me.BtnSalir.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnSalir.TabIndex = 6
        Me.BtnSalir.Text = "Salir"
        '
        'FrmFacturarGuiasDespacho
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(684, 390)
        Me.Controls.Add(Me.BtnSalir)
        Me.Controls.Add(Me.BtnFacturar)
        Me.Controls.Add(Me.DgvGuias)
        Me.Controls.Add(Me.TxtNomcte)
        Me.Controls.Add(Me.BtnCliente)
        Me.Controls.Add(Me.TxtRutcte)
        Me.Controls.Add(Me.LabelX1)
        Me.EnableGlass = False
        Me.Name = "FrmFacturarGuiasDespacho"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Facturar Guías de Despacho"
        CType(Me.DgvGuias, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtRutcte As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents BtnCliente As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TxtNomcte As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents DgvGuias As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents BtnFacturar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnSalir As DevComponents.DotNetBar.ButtonX
End Class
