<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDuplicaMasivo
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
        Me.BtnDuplicar = New DevComponents.DotNetBar.ButtonX()
        Me.DgvContratos = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.LblInfo = New DevComponents.DotNetBar.LabelX()
        Me.SuspendLayout()
        '
        'BtnDuplicar
        '
        Me.BtnDuplicar.Location = New System.Drawing.Point(12, 10)
        Me.BtnDuplicar.Name = "BtnDuplicar"
        Me.BtnDuplicar.Size = New System.Drawing.Size(100, 26)
        Me.BtnDuplicar.TabIndex = 0
        Me.BtnDuplicar.Text = "Duplicar"
        '
        'DgvContratos
        '
        Me.DgvContratos.Location = New System.Drawing.Point(12, 44)
        Me.DgvContratos.Name = "DgvContratos"
        Me.DgvContratos.Size = New System.Drawing.Size(736, 340)
        Me.DgvContratos.TabIndex = 1
        Me.DgvContratos.AllowUserToAddRows = False
        Me.DgvContratos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        '
        'LblInfo
        '
        Me.LblInfo.Location = New System.Drawing.Point(12, 392)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(736, 20)
        Me.LblInfo.TabIndex = 2
        Me.LblInfo.Text = ""
        '
        'FrmDuplicaMasivo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 420)
        Me.Controls.Add(Me.BtnDuplicar)
        Me.Controls.Add(Me.DgvContratos)
        Me.Controls.Add(Me.LblInfo)
        Me.Name = "FrmDuplicaMasivo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Duplicación Masiva de Contratos"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnDuplicar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents DgvContratos As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents LblInfo As DevComponents.DotNetBar.LabelX
End Class
