<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPromociones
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
        Me.Cmbtipo = New System.Windows.Forms.ComboBox()
        Me.TxtCodBusRango = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'Cmbtipo
        '
        Me.Cmbtipo.Location = New System.Drawing.Point(12, 12)
        Me.Cmbtipo.Name = "Cmbtipo"
        Me.Cmbtipo.Size = New System.Drawing.Size(200, 21)
        Me.Cmbtipo.TabIndex = 0
        '
        'TxtCodBusRango
        '
        Me.TxtCodBusRango.Location = New System.Drawing.Point(12, 41)
        Me.TxtCodBusRango.Name = "TxtCodBusRango"
        Me.TxtCodBusRango.Size = New System.Drawing.Size(200, 20)
        Me.TxtCodBusRango.TabIndex = 1
        '
        'FrmPromociones
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 120)
        Me.Controls.Add(Me.Cmbtipo)
        Me.Controls.Add(Me.TxtCodBusRango)
        Me.Name = "FrmPromociones"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Promociones"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Cmbtipo As System.Windows.Forms.ComboBox
    Friend WithEvents TxtCodBusRango As System.Windows.Forms.TextBox
End Class
