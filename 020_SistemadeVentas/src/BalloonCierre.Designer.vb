<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BalloonCierre
    Inherits DevComponents.DotNetBar.Balloon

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
        Me.LblMensaje1 = New DevComponents.DotNetBar.LabelX()
        Me.LblMensaje2 = New DevComponents.DotNetBar.LabelX()
        Me.SuspendLayout()
        '
        'LblMensaje1
        '
        Me.LblMensaje1.Location = New System.Drawing.Point(12, 12)
        Me.LblMensaje1.Name = "LblMensaje1"
        Me.LblMensaje1.Size = New System.Drawing.Size(300, 23)
        Me.LblMensaje1.TabIndex = 0
        Me.LblMensaje1.Text = ""
        '
        'LblMensaje2
        '
        Me.LblMensaje2.Location = New System.Drawing.Point(12, 43)
        Me.LblMensaje2.Name = "LblMensaje2"
        Me.LblMensaje2.Size = New System.Drawing.Size(300, 23)
        Me.LblMensaje2.TabIndex = 1
        Me.LblMensaje2.Text = ""
        '
        'BalloonCierre
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(324, 90)
        Me.Controls.Add(Me.LblMensaje1)
        Me.Controls.Add(Me.LblMensaje2)
        Me.Name = "BalloonCierre"
        Me.Text = "Cierre"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblMensaje1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LblMensaje2 As DevComponents.DotNetBar.LabelX
End Class
