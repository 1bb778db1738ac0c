<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmExportar_Cli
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
        Me.LblCarpeta = New DevComponents.DotNetBar.LabelX()
        Me.BtnExportar = New DevComponents.DotNetBar.ButtonX()
        Me.TxtMensajes = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.SuspendLayout()
        '
        'LblCarpeta
        '
        Me.LblCarpeta.Text = ""
        Me.LblCarpeta.Location = New System.Drawing.Point(12, 12)
        Me.LblCarpeta.Name = "LblCarpeta"
        Me.LblCarpeta.Size = New System.Drawing.Size(456, 20)
        Me.LblCarpeta.TabIndex = 0
        '
        'BtnExportar
        '
        Me.BtnExportar.Text = "Exportar"
        Me.BtnExportar.Location = New System.Drawing.Point(12, 40)
        Me.BtnExportar.Name = "BtnExportar"
        Me.BtnExportar.Size = New System.Drawing.Size(100, 26)
        Me.BtnExportar.TabIndex = 1
        '
        'TxtMensajes
        '
        Me.TxtMensajes.Multiline = True
        Me.TxtMensajes.ReadOnly = True
        Me.TxtMensajes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtMensajes.Location = New System.Drawing.Point(12, 76)
        Me.TxtMensajes.Name = "TxtMensajes"
        Me.TxtMensajes.Size = New System.Drawing.Size(456, 200)
        Me.TxtMensajes.TabIndex = 2
        '
        'FrmExportar_Cli
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(480, 290)
        Me.Controls.Add(Me.LblCarpeta)
        Me.Controls.Add(Me.BtnExportar)
        Me.Controls.Add(Me.TxtMensajes)
        Me.Name = "FrmExportar_Cli"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Exportar Clientes"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblCarpeta As DevComponents.DotNetBar.LabelX
    Friend WithEvents BtnExportar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TxtMensajes As DevComponents.DotNetBar.Controls.TextBoxX
End Class
