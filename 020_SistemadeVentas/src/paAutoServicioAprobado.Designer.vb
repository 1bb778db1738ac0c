<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class paAutoServicioAprobado
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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
        Me.LblAprobado = New System.Windows.Forms.Label()
        Me.PrixusRoundedButton1 = New PrixusControles.PrixusRoundedButton()
        Me.SuspendLayout()
        '
        'LblAprobado
        '
        Me.LblAprobado.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblAprobado.Location = New System.Drawing.Point(12, 12)
        Me.LblAprobado.Name = "LblAprobado"
        Me.LblAprobado.Size = New System.Drawing.Size(200, 13)
        Me.LblAprobado.TabIndex = 0
        Me.LblAprobado.Text = "PAGO APROBADO"
        Me.LblAprobado.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblAprobado.Font = New System.Drawing.Font("Rubik", 25.8!, System.Drawing.FontStyle.Bold)
        '
        'PrixusRoundedButton1
        '
        Me.PrixusRoundedButton1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PrixusRoundedButton1.Location = New System.Drawing.Point(12, 33)
        Me.PrixusRoundedButton1.Name = "PrixusRoundedButton1"
        Me.PrixusRoundedButton1.Size = New System.Drawing.Size(675, 80)
        Me.PrixusRoundedButton1.TabIndex = 1
        Me.PrixusRoundedButton1.Text = "FINALIZAR"
        Me.PrixusRoundedButton1.Font = New System.Drawing.Font("Rubik", 20.0!, System.Drawing.FontStyle.Bold)
        '
        'paAutoServicioAprobado
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Size = New System.Drawing.Size(675, 488)
        Me.Controls.Add(Me.LblAprobado)
        Me.Controls.Add(Me.PrixusRoundedButton1)
        Me.Name = "paAutoServicioAprobado"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblAprobado As System.Windows.Forms.Label
    Friend WithEvents PrixusRoundedButton1 As PrixusControles.PrixusRoundedButton
End Class
