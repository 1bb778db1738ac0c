<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmActividad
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
        Me.TxtIdActividad = New System.Windows.Forms.TextBox()
        Me.TxtIdOportunidad = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'TxtIdActividad
        '
        Me.TxtIdActividad.Location = New System.Drawing.Point(12, 12)
        Me.TxtIdActividad.Name = "TxtIdActividad"
        Me.TxtIdActividad.Size = New System.Drawing.Size(200, 20)
        Me.TxtIdActividad.TabIndex = 0
        '
        'TxtIdOportunidad
        '
        Me.TxtIdOportunidad.Location = New System.Drawing.Point(12, 40)
        Me.TxtIdOportunidad.Name = "TxtIdOportunidad"
        Me.TxtIdOportunidad.Size = New System.Drawing.Size(200, 20)
        Me.TxtIdOportunidad.TabIndex = 1
        '
        'FrmActividad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 120)
        Me.Controls.Add(Me.TxtIdActividad)
        Me.Controls.Add(Me.TxtIdOportunidad)
        Me.Name = "FrmActividad"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Actividad"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtIdActividad As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdOportunidad As System.Windows.Forms.TextBox
End Class
