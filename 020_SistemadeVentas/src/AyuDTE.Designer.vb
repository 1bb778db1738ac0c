<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AyuDTE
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
        Me.DgvEstado = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.SuspendLayout()
        '
        'DgvEstado
        '
        Me.DgvEstado.AllowUserToAddRows = False
        Me.DgvEstado.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DgvEstado.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvEstado.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvEstado.Name = "DgvEstado"
        Me.DgvEstado.ReadOnly = True
        Me.DgvEstado.TabIndex = 0
        '
        'AyuDTE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 240)
        Me.Controls.Add(Me.DgvEstado)
        Me.Name = "AyuDTE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Estado SII del DTE"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DgvEstado As DevComponents.DotNetBar.Controls.DataGridViewX
End Class
