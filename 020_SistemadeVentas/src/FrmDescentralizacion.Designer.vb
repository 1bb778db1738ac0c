<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDescentralizacion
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
        Me.DTInicial = New System.Windows.Forms.DateTimePicker()
        Me.DTFinal = New System.Windows.Forms.DateTimePicker()
        Me.SuspendLayout()
        '
        'DTInicial
        '
        Me.DTInicial.Location = New System.Drawing.Point(12, 12)
        Me.DTInicial.Name = "DTInicial"
        Me.DTInicial.Size = New System.Drawing.Size(200, 20)
        Me.DTInicial.TabIndex = 0
        '
        'DTFinal
        '
        Me.DTFinal.Location = New System.Drawing.Point(12, 40)
        Me.DTFinal.Name = "DTFinal"
        Me.DTFinal.Size = New System.Drawing.Size(200, 20)
        Me.DTFinal.TabIndex = 1
        '
        'FrmDescentralizacion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 120)
        Me.Controls.Add(Me.DTInicial)
        Me.Controls.Add(Me.DTFinal)
        Me.Name = "FrmDescentralizacion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Descentralización"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DTInicial As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTFinal As System.Windows.Forms.DateTimePicker
End Class
