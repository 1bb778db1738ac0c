<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmNotaPedido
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
        Me.txtNuminv = New System.Windows.Forms.TextBox()
        Me.CmbCodlis = New System.Windows.Forms.ComboBox()
        Me.cmbDestino = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'txtNuminv
        '
        Me.txtNuminv.Location = New System.Drawing.Point(12, 12)
        Me.txtNuminv.Name = "txtNuminv"
        Me.txtNuminv.Size = New System.Drawing.Size(200, 20)
        Me.txtNuminv.TabIndex = 0
        '
        'CmbCodlis
        '
        Me.CmbCodlis.Location = New System.Drawing.Point(12, 40)
        Me.CmbCodlis.Name = "CmbCodlis"
        Me.CmbCodlis.Size = New System.Drawing.Size(200, 21)
        Me.CmbCodlis.TabIndex = 1
        '
        'cmbDestino
        '
        Me.cmbDestino.Location = New System.Drawing.Point(12, 69)
        Me.cmbDestino.Name = "cmbDestino"
        Me.cmbDestino.Size = New System.Drawing.Size(200, 21)
        Me.cmbDestino.TabIndex = 2
        '
        'FrmNotaPedido
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 120)
        Me.Controls.Add(Me.txtNuminv)
        Me.Controls.Add(Me.CmbCodlis)
        Me.Controls.Add(Me.cmbDestino)
        Me.Name = "FrmNotaPedido"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nota de Pedido"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtNuminv As System.Windows.Forms.TextBox
    Friend WithEvents CmbCodlis As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDestino As System.Windows.Forms.ComboBox
End Class
