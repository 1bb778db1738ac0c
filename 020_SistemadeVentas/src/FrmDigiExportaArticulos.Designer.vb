<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDigiExportaArticulos
    Inherits DevComponents.DotNetBar.Office2007Form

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
        Me.CmbLista = New System.Windows.Forms.ComboBox()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.TxtArchivo = New System.Windows.Forms.TextBox()
        Me.BtnExportar = New DevComponents.DotNetBar.ButtonX()
        Me.BtnSalir = New DevComponents.DotNetBar.ButtonX()
        Me.SuspendLayout()
        '
        'LabelX1
        '
        Me.LabelX1.Location = New System.Drawing.Point(12, 12)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(80, 20)
        Me.LabelX1.TabIndex = 0
        Me.LabelX1.Text = "Lista Precio"
        '
        'CmbLista
        '
        Me.CmbLista.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbLista.Location = New System.Drawing.Point(95, 12)
        Me.CmbLista.Name = "CmbLista"
        Me.CmbLista.Size = New System.Drawing.Size(200, 21)
        Me.CmbLista.TabIndex = 1
        '
        'LabelX2
        '
        Me.LabelX2.Location = New System.Drawing.Point(12, 40)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(80, 20)
        Me.LabelX2.TabIndex = 2
        Me.LabelX2.Text = "Archivo"
        '
        'TxtArchivo
        '
        Me.TxtArchivo.Location = New System.Drawing.Point(95, 40)
        Me.TxtArchivo.Name = "TxtArchivo"
        Me.TxtArchivo.Size = New System.Drawing.Size(355, 20)
        Me.TxtArchivo.TabIndex = 3
        '
        'BtnExportar
        '
        Me.BtnExportar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnExportar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnExportar.Location = New System.Drawing.Point(12, 75)
        Me.BtnExportar.Name = "BtnExportar"
        Me.BtnExportar.Size = New System.Drawing.Size(80, 23)
        Me.BtnExportar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.BtnExportar.TabIndex = 4
        Me.BtnExportar.Text = "Exportar"
        '
        'BtnSalir
        '
        Me.BtnSalir.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnSalir.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnSalir.Location = New System.Drawing.Point(370, 75)
        Me.BtnSalir.Name = "BtnSalir"
        Me.BtnSalir.Size = New System.Drawing.Size(80, 23)
        Me.BtnSalir.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.BtnSalir.TabIndex = 5
        Me.BtnSalir.Text = "Salir"
        '
        'FrmDigiExportaArticulos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(460, 110)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.CmbLista)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.TxtArchivo)
        Me.Controls.Add(Me.BtnExportar)
        Me.Controls.Add(Me.BtnSalir)
        Me.Name = "FrmDigiExportaArticulos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Exportar Artículos a Balanza"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents CmbLista As System.Windows.Forms.ComboBox
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtArchivo As System.Windows.Forms.TextBox
    Friend WithEvents BtnExportar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnSalir As DevComponents.DotNetBar.ButtonX
End Class
