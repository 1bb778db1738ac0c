<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmIngresoBoleta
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
        Me.CmbTipoBoleta = New System.Windows.Forms.ComboBox()
        Me.txtNuminv = New System.Windows.Forms.TextBox()
        Me.TxtRutCliente = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'CmbTipoBoleta
        '
        Me.CmbTipoBoleta.Location = New System.Drawing.Point(12, 12)
        Me.CmbTipoBoleta.Name = "CmbTipoBoleta"
        Me.CmbTipoBoleta.Size = New System.Drawing.Size(200, 21)
        Me.CmbTipoBoleta.TabIndex = 0
        '
        'txtNuminv
        '
        Me.txtNuminv.Location = New System.Drawing.Point(12, 41)
        Me.txtNuminv.Name = "txtNuminv"
        Me.txtNuminv.Size = New System.Drawing.Size(200, 20)
        Me.txtNuminv.TabIndex = 1
        '
        'TxtRutCliente
        '
        Me.TxtRutCliente.Location = New System.Drawing.Point(12, 69)
        Me.TxtRutCliente.Name = "TxtRutCliente"
        Me.TxtRutCliente.Size = New System.Drawing.Size(200, 20)
        Me.TxtRutCliente.TabIndex = 2
        '
        'FrmIngresoBoleta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 120)
        Me.Controls.Add(Me.CmbTipoBoleta)
        Me.Controls.Add(Me.txtNuminv)
        Me.Controls.Add(Me.TxtRutCliente)
        Me.Name = "FrmIngresoBoleta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ingreso de Boletas"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmbTipoBoleta As System.Windows.Forms.ComboBox
    Friend WithEvents txtNuminv As System.Windows.Forms.TextBox
    Friend WithEvents TxtRutCliente As System.Windows.Forms.TextBox
End Class
