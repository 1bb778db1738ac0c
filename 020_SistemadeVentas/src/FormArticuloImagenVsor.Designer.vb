<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormArticuloImagenVsor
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
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.BtnAnterior = New DevComponents.DotNetBar.ButtonX()
        Me.LblPosicion = New DevComponents.DotNetBar.LabelX()
        Me.LblDescripcion = New DevComponents.DotNetBar.LabelX()
        Me.BtnSiguiente = New DevComponents.DotNetBar.ButtonX()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(200, 150)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.BtnAnterior)
        Me.Panel1.Controls.Add(Me.LblPosicion)
        Me.Panel1.Controls.Add(Me.LblDescripcion)
        Me.Panel1.Controls.Add(Me.BtnSiguiente)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(480, 32)
        Me.Panel1.TabIndex = 1
        '
        'BtnAnterior
        '
        Me.BtnAnterior.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnAnterior.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnAnterior.Location = New System.Drawing.Point(6, 5)
        Me.BtnAnterior.Name = "BtnAnterior"
        Me.BtnAnterior.Size = New System.Drawing.Size(75, 23)
        Me.BtnAnterior.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.BtnAnterior.TabIndex = 0
        Me.BtnAnterior.Text = "< Anterior"
        '
        'LblPosicion
        '
        Me.LblPosicion.Location = New System.Drawing.Point(87, 6)
        Me.LblPosicion.Name = "LblPosicion"
        Me.LblPosicion.Size = New System.Drawing.Size(60, 20)
        Me.LblPosicion.TabIndex = 1
        '
        'LblDescripcion
        '
        Me.LblDescripcion.Location = New System.Drawing.Point(150, 6)
        Me.LblDescripcion.Name = "LblDescripcion"
        Me.LblDescripcion.Size = New System.Drawing.Size(240, 20)
        Me.LblDescripcion.TabIndex = 2
        '
        'BtnSiguiente
        '
        Me.BtnSiguiente.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnSiguiente.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnSiguiente.Location = New System.Drawing.Point(399, 5)
        Me.BtnSiguiente.Name = "BtnSiguiente"
        Me.BtnSiguiente.Size = New System.Drawing.Size(75, 23)
        Me.BtnSiguiente.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.BtnSiguiente.TabIndex = 3
        Me.BtnSiguiente.Text = "Siguiente >"
        '
        'FormArticuloImagenVsor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(480, 360)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FormArticuloImagenVsor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Imágenes del Artículo"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents BtnAnterior As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LblPosicion As DevComponents.DotNetBar.LabelX
    Friend WithEvents LblDescripcion As DevComponents.DotNetBar.LabelX
    Friend WithEvents BtnSiguiente As DevComponents.DotNetBar.ButtonX
End Class
