<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmImportarPedidos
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
        Me.TxtArchivo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.BtnArchivo = New DevComponents.DotNetBar.ButtonX()
        Me.BtnImportar = New DevComponents.DotNetBar.ButtonX()
        Me.DgvImportar = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.SuspendLayout()
        '
        'LabelX1
        '
        Me.LabelX1.Location = New System.Drawing.Point(12, 12)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(60, 20)
        Me.LabelX1.TabIndex = 0
        Me.LabelX1.Text = "Archivo"
        '
        'TxtArchivo
        '
        Me.TxtArchivo.Location = New System.Drawing.Point(76, 12)
        Me.TxtArchivo.Name = "TxtArchivo"
        Me.TxtArchivo.Size = New System.Drawing.Size(420, 20)
        Me.TxtArchivo.TabIndex = 1
        Me.TxtArchivo.ReadOnly = True
        '
        'BtnArchivo
        '
        Me.BtnArchivo.Location = New System.Drawing.Point(502, 10)
        Me.BtnArchivo.Name = "BtnArchivo"
        Me.BtnArchivo.Size = New System.Drawing.Size(90, 26)
        Me.BtnArchivo.TabIndex = 2
        Me.BtnArchivo.Text = "Buscar..."
        '
        'BtnImportar
        '
        Me.BtnImportar.Location = New System.Drawing.Point(598, 10)
        Me.BtnImportar.Name = "BtnImportar"
        Me.BtnImportar.Size = New System.Drawing.Size(90, 26)
        Me.BtnImportar.TabIndex = 3
        Me.BtnImportar.Text = "Importar"
        '
        'DgvImportar
        '
        Me.DgvImportar.Location = New System.Drawing.Point(12, 44)
        Me.DgvImportar.Name = "DgvImportar"
        Me.DgvImportar.Size = New System.Drawing.Size(676, 300)
        Me.DgvImportar.TabIndex = 4
        Me.DgvImportar.ReadOnly = True
        Me.DgvImportar.AllowUserToAddRows = False
        '
        'FrmImportarPedidos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 356)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.TxtArchivo)
        Me.Controls.Add(Me.BtnArchivo)
        Me.Controls.Add(Me.BtnImportar)
        Me.Controls.Add(Me.DgvImportar)
        Me.Name = "FrmImportarPedidos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Importar Pedidos"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtArchivo As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents BtnArchivo As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnImportar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents DgvImportar As DevComponents.DotNetBar.Controls.DataGridViewX
End Class
