<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmActualizacion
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
        Me.LblSistema = New DevComponents.DotNetBar.LabelX()
        Me.LblVersiones = New DevComponents.DotNetBar.LabelX()
        Me.LblOrigen = New DevComponents.DotNetBar.LabelX()
        Me.BtnCerrar = New DevComponents.DotNetBar.ButtonX()
        Me.SuspendLayout()
        '
        'LblSistema
        '
        Me.LblSistema.Location = New System.Drawing.Point(12, 12)
        Me.LblSistema.Name = "LblSistema"
        Me.LblSistema.Size = New System.Drawing.Size(436, 20)
        Me.LblSistema.TabIndex = 0
        '
        'LblVersiones
        '
        Me.LblVersiones.Location = New System.Drawing.Point(12, 40)
        Me.LblVersiones.Name = "LblVersiones"
        Me.LblVersiones.Size = New System.Drawing.Size(436, 40)
        Me.LblVersiones.TabIndex = 1
        '
        'LblOrigen
        '
        Me.LblOrigen.Location = New System.Drawing.Point(12, 84)
        Me.LblOrigen.Name = "LblOrigen"
        Me.LblOrigen.Size = New System.Drawing.Size(436, 60)
        Me.LblOrigen.TabIndex = 2
        '
        'BtnCerrar
        '
        Me.BtnCerrar.Location = New System.Drawing.Point(358, 158)
        Me.BtnCerrar.Name = "BtnCerrar"
        Me.BtnCerrar.Size = New System.Drawing.Size(90, 30)
        Me.BtnCerrar.TabIndex = 3
        Me.BtnCerrar.Text = "Cerrar"
        '
        'FrmActualizacion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(460, 200)
        Me.Controls.Add(Me.LblSistema)
        Me.Controls.Add(Me.LblVersiones)
        Me.Controls.Add(Me.LblOrigen)
        Me.Controls.Add(Me.BtnCerrar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "FrmActualizacion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Actualización del Sistema"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblSistema As DevComponents.DotNetBar.LabelX
    Friend WithEvents LblVersiones As DevComponents.DotNetBar.LabelX
    Friend WithEvents LblOrigen As DevComponents.DotNetBar.LabelX
    Friend WithEvents BtnCerrar As DevComponents.DotNetBar.ButtonX
End Class
