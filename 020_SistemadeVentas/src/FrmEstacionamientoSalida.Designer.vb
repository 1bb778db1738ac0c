<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEstacionamientoSalida
    Inherits System.Windows.Forms.Form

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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPatente = New System.Windows.Forms.TextBox()
        Me.LblIngreso = New DevComponents.DotNetBar.LabelX()
        Me.LblEstadia = New DevComponents.DotNetBar.LabelX()
        Me.LblDescuento = New DevComponents.DotNetBar.LabelX()
        Me.LblTotal = New DevComponents.DotNetBar.LabelX()
        Me.BtnDescuento = New DevComponents.DotNetBar.ButtonX()
        Me.BtnCobrar = New DevComponents.DotNetBar.ButtonX()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(200, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Patente o ticket"
        '
        'txtPatente
        '
        Me.txtPatente.Location = New System.Drawing.Point(12, 78)
        Me.txtPatente.Name = "txtPatente"
        Me.txtPatente.Size = New System.Drawing.Size(200, 20)
        Me.txtPatente.TabIndex = 1
        Me.txtPatente.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        '
        'LblIngreso
        '
        Me.LblIngreso.BackColor = System.Drawing.Color.Transparent
        Me.LblIngreso.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblIngreso.Location = New System.Drawing.Point(12, 106)
        Me.LblIngreso.Name = "LblIngreso"
        Me.LblIngreso.Size = New System.Drawing.Size(336, 23)
        Me.LblIngreso.TabIndex = 2
        '
        'LblEstadia
        '
        Me.LblEstadia.BackColor = System.Drawing.Color.Transparent
        Me.LblEstadia.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblEstadia.Location = New System.Drawing.Point(12, 132)
        Me.LblEstadia.Name = "LblEstadia"
        Me.LblEstadia.Size = New System.Drawing.Size(336, 23)
        Me.LblEstadia.TabIndex = 3
        '
        'LblDescuento
        '
        Me.LblDescuento.BackColor = System.Drawing.Color.Transparent
        Me.LblDescuento.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblDescuento.Location = New System.Drawing.Point(12, 158)
        Me.LblDescuento.Name = "LblDescuento"
        Me.LblDescuento.Size = New System.Drawing.Size(336, 23)
        Me.LblDescuento.TabIndex = 4
        '
        'LblTotal
        '
        Me.LblTotal.BackColor = System.Drawing.Color.Transparent
        Me.LblTotal.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblTotal.Location = New System.Drawing.Point(12, 184)
        Me.LblTotal.Name = "LblTotal"
        Me.LblTotal.Size = New System.Drawing.Size(336, 23)
        Me.LblTotal.TabIndex = 5
        '
        'BtnDescuento
        '
        Me.BtnDescuento.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnDescuento.ColorTable = DevComponents.DotNetBar.eButtonColor.Blue
        Me.BtnDescuento.Enabled = False
        Me.BtnDescuento.Location = New System.Drawing.Point(228, 40)
        Me.BtnDescuento.Name = "BtnDescuento"
        Me.BtnDescuento.Size = New System.Drawing.Size(120, 30)
        Me.BtnDescuento.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnDescuento.TabIndex = 6
        Me.BtnDescuento.Text = "Descuento"
        '
        'BtnCobrar
        '
        Me.BtnCobrar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnCobrar.ColorTable = DevComponents.DotNetBar.eButtonColor.Blue
        Me.BtnCobrar.Enabled = False
        Me.BtnCobrar.Location = New System.Drawing.Point(228, 76)
        Me.BtnCobrar.Name = "BtnCobrar"
        Me.BtnCobrar.Size = New System.Drawing.Size(120, 30)
        Me.BtnCobrar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnCobrar.TabIndex = 7
        Me.BtnCobrar.Text = "Cobrar"
        '
        'FrmEstacionamientoSalida
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 215)
        Me.Controls.Add(Me.LblIngreso)
        Me.Controls.Add(Me.LblEstadia)
        Me.Controls.Add(Me.LblDescuento)
        Me.Controls.Add(Me.LblTotal)
        Me.Controls.Add(Me.BtnDescuento)
        Me.Controls.Add(Me.BtnCobrar)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtPatente)
        Me.Name = "FrmEstacionamientoSalida"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Salida Estacionamiento"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPatente As System.Windows.Forms.TextBox
    Friend WithEvents LblIngreso As DevComponents.DotNetBar.LabelX
    Friend WithEvents LblEstadia As DevComponents.DotNetBar.LabelX
    Friend WithEvents LblDescuento As DevComponents.DotNetBar.LabelX
    Friend WithEvents LblTotal As DevComponents.DotNetBar.LabelX
    Friend WithEvents BtnDescuento As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnCobrar As DevComponents.DotNetBar.ButtonX
End Class
