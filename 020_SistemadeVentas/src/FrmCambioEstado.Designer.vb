<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCambioEstado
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
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.TxtEstado = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.BtnEstado = New DevComponents.DotNetBar.ButtonX()
        Me.LblEstado = New DevComponents.DotNetBar.LabelX()
        Me.BtnAceptar = New DevComponents.DotNetBar.ButtonX()
        Me.BtnCancelar = New DevComponents.DotNetBar.ButtonX()
        Me.SuspendLayout()
        '
        'LabelX1
        '
        Me.LabelX1.Location = New System.Drawing.Point(12, 16)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(60, 20)
        Me.LabelX1.TabIndex = 0
        Me.LabelX1.Text = "Estado"
        '
        'TxtEstado
        '
        Me.TxtEstado.ReadOnly = True
        Me.TxtEstado.Location = New System.Drawing.Point(78, 16)
        Me.TxtEstado.Name = "TxtEstado"
        Me.TxtEstado.Size = New System.Drawing.Size(50, 20)
        Me.TxtEstado.TabIndex = 1
        '
        'BtnEstado
        '
        Me.BtnEstado.Location = New System.Drawing.Point(134, 16)
        Me.BtnEstado.Name = "BtnEstado"
        Me.BtnEstado.Size = New System.Drawing.Size(26, 20)
        Me.BtnEstado.TabIndex = 2
        Me.BtnEstado.Text = "..."
        '
        'LblEstado
        '
        Me.LblEstado.Location = New System.Drawing.Point(166, 16)
        Me.LblEstado.Name = "LblEstado"
        Me.LblEstado.Size = New System.Drawing.Size(206, 20)
        Me.LblEstado.TabIndex = 3
        Me.LblEstado.Text = ""
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(196, 60)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(85, 28)
        Me.BtnAceptar.TabIndex = 4
        Me.BtnAceptar.Text = "Aceptar"
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(287, 60)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(85, 28)
        Me.BtnCancelar.TabIndex = 5
        Me.BtnCancelar.Text = "Cancelar"
        '
        'FrmCambioEstado
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 100)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.TxtEstado)
        Me.Controls.Add(Me.BtnEstado)
        Me.Controls.Add(Me.LblEstado)
        Me.Controls.Add(Me.BtnAceptar)
        Me.Controls.Add(Me.BtnCancelar)
        Me.Name = "FrmCambioEstado"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cambio de Estado"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtEstado As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents BtnEstado As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LblEstado As DevComponents.DotNetBar.LabelX
    Friend WithEvents BtnAceptar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnCancelar As DevComponents.DotNetBar.ButtonX
End Class
