<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmGeneradorCesion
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
        Me.DgvDocumentos = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.LblRutCesionario = New DevComponents.DotNetBar.LabelX()
        Me.TxtRutCesionario = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LblNombreCesionario = New DevComponents.DotNetBar.LabelX()
        Me.TxtNombreCesionario = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LblDireccionCesionario = New DevComponents.DotNetBar.LabelX()
        Me.TxtDireccionCesionario = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.BtnGenerar = New DevComponents.DotNetBar.ButtonX()
        Me.SuspendLayout()
        '
        'DgvDocumentos
        '
        Me.DgvDocumentos.AllowUserToAddRows = False
        Me.DgvDocumentos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvDocumentos.ReadOnly = True
        Me.DgvDocumentos.Location = New System.Drawing.Point(12, 12)
        Me.DgvDocumentos.Name = "DgvDocumentos"
        Me.DgvDocumentos.Size = New System.Drawing.Size(456, 150)
        Me.DgvDocumentos.TabIndex = 0
        '
        'LblRutCesionario
        '
        Me.LblRutCesionario.BackColor = System.Drawing.Color.Transparent
        Me.LblRutCesionario.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblRutCesionario.Location = New System.Drawing.Point(12, 172)
        Me.LblRutCesionario.Name = "LblRutCesionario"
        Me.LblRutCesionario.Size = New System.Drawing.Size(140, 23)
        Me.LblRutCesionario.TabIndex = 1
        Me.LblRutCesionario.Text = "RUT cesionario"
        '
        'TxtRutCesionario
        '
        Me.TxtRutCesionario.Location = New System.Drawing.Point(158, 174)
        Me.TxtRutCesionario.Name = "TxtRutCesionario"
        Me.TxtRutCesionario.Size = New System.Drawing.Size(120, 20)
        Me.TxtRutCesionario.TabIndex = 2
        '
        'LblNombreCesionario
        '
        Me.LblNombreCesionario.BackColor = System.Drawing.Color.Transparent
        Me.LblNombreCesionario.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblNombreCesionario.Location = New System.Drawing.Point(12, 200)
        Me.LblNombreCesionario.Name = "LblNombreCesionario"
        Me.LblNombreCesionario.Size = New System.Drawing.Size(140, 23)
        Me.LblNombreCesionario.TabIndex = 3
        Me.LblNombreCesionario.Text = "Razón social"
        '
        'TxtNombreCesionario
        '
        Me.TxtNombreCesionario.Location = New System.Drawing.Point(158, 202)
        Me.TxtNombreCesionario.Name = "TxtNombreCesionario"
        Me.TxtNombreCesionario.Size = New System.Drawing.Size(310, 20)
        Me.TxtNombreCesionario.TabIndex = 4
        '
        'LblDireccionCesionario
        '
        Me.LblDireccionCesionario.BackColor = System.Drawing.Color.Transparent
        Me.LblDireccionCesionario.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblDireccionCesionario.Location = New System.Drawing.Point(12, 228)
        Me.LblDireccionCesionario.Name = "LblDireccionCesionario"
        Me.LblDireccionCesionario.Size = New System.Drawing.Size(140, 23)
        Me.LblDireccionCesionario.TabIndex = 5
        Me.LblDireccionCesionario.Text = "Dirección"
        '
        'TxtDireccionCesionario
        '
        Me.TxtDireccionCesionario.Location = New System.Drawing.Point(158, 230)
        Me.TxtDireccionCesionario.Name = "TxtDireccionCesionario"
        Me.TxtDireccionCesionario.Size = New System.Drawing.Size(310, 20)
        Me.TxtDireccionCesionario.TabIndex = 6
        '
        'BtnGenerar
        '
        Me.BtnGenerar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnGenerar.ColorTable = DevComponents.DotNetBar.eButtonColor.Blue
        Me.BtnGenerar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnGenerar.Location = New System.Drawing.Point(348, 285)
        Me.BtnGenerar.Name = "BtnGenerar"
        Me.BtnGenerar.Size = New System.Drawing.Size(120, 30)
        Me.BtnGenerar.TabIndex = 7
        Me.BtnGenerar.Text = "Generar Cesión"
        '
        'FrmGeneradorCesion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(480, 330)
        Me.Controls.Add(Me.DgvDocumentos)
        Me.Controls.Add(Me.LblRutCesionario)
        Me.Controls.Add(Me.TxtRutCesionario)
        Me.Controls.Add(Me.LblNombreCesionario)
        Me.Controls.Add(Me.TxtNombreCesionario)
        Me.Controls.Add(Me.LblDireccionCesionario)
        Me.Controls.Add(Me.TxtDireccionCesionario)
        Me.Controls.Add(Me.BtnGenerar)
        Me.Name = "FrmGeneradorCesion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Generador de Cesión"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DgvDocumentos As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents LblRutCesionario As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtRutCesionario As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LblNombreCesionario As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtNombreCesionario As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LblDireccionCesionario As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtDireccionCesionario As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents BtnGenerar As DevComponents.DotNetBar.ButtonX
End Class
