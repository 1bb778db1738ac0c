<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmOportunidad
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
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.TxtId = New System.Windows.Forms.TextBox()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.TxtNombreContacto = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.TxtRut = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.BtnCliente = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.TxtCorreo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.TxtTelefono = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.TxtCanal = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.BtnCanal = New DevComponents.DotNetBar.ButtonX()
        Me.LblCanal = New DevComponents.DotNetBar.LabelX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.TxtEstado = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.BtnEstado = New DevComponents.DotNetBar.ButtonX()
        Me.LblEstado = New DevComponents.DotNetBar.LabelX()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.TxtIngreso = New DevComponents.Editors.DoubleInput()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.TxtProbabilidad = New DevComponents.Editors.DoubleInput()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.TxtOportunidad = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.BtnGrabar = New DevComponents.DotNetBar.ButtonX()
        Me.SuspendLayout()
        '
        'LabelX1
        '
        Me.LabelX1.Location = New System.Drawing.Point(12, 12)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(90, 20)
        Me.LabelX1.TabIndex = 0
        Me.LabelX1.Text = "Número"
        '
        'TxtId
        '
        Me.TxtId.ReadOnly = True
        Me.TxtId.Location = New System.Drawing.Point(108, 12)
        Me.TxtId.Name = "TxtId"
        Me.TxtId.Size = New System.Drawing.Size(80, 20)
        Me.TxtId.TabIndex = 1
        '
        'LabelX2
        '
        Me.LabelX2.Location = New System.Drawing.Point(12, 40)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(90, 20)
        Me.LabelX2.TabIndex = 2
        Me.LabelX2.Text = "Contacto"
        '
        'TxtNombreContacto
        '
        Me.TxtNombreContacto.MaxLength = 100
        Me.TxtNombreContacto.Location = New System.Drawing.Point(108, 40)
        Me.TxtNombreContacto.Name = "TxtNombreContacto"
        Me.TxtNombreContacto.Size = New System.Drawing.Size(264, 20)
        Me.TxtNombreContacto.TabIndex = 3
        '
        'LabelX3
        '
        Me.LabelX3.Location = New System.Drawing.Point(12, 68)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(90, 20)
        Me.LabelX3.TabIndex = 4
        Me.LabelX3.Text = "RUT"
        '
        'TxtRut
        '
        Me.TxtRut.MaxLength = 12
        Me.TxtRut.Location = New System.Drawing.Point(108, 68)
        Me.TxtRut.Name = "TxtRut"
        Me.TxtRut.Size = New System.Drawing.Size(110, 20)
        Me.TxtRut.TabIndex = 5
        '
        'BtnCliente
        '
        Me.BtnCliente.Location = New System.Drawing.Point(224, 68)
        Me.BtnCliente.Name = "BtnCliente"
        Me.BtnCliente.Size = New System.Drawing.Size(26, 20)
        Me.BtnCliente.TabIndex = 6
        Me.BtnCliente.Text = "..."
        '
        'LabelX4
        '
        Me.LabelX4.Location = New System.Drawing.Point(12, 96)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(90, 20)
        Me.LabelX4.TabIndex = 7
        Me.LabelX4.Text = "Correo"
        '
        'TxtCorreo
        '
        Me.TxtCorreo.MaxLength = 100
        Me.TxtCorreo.Location = New System.Drawing.Point(108, 96)
        Me.TxtCorreo.Name = "TxtCorreo"
        Me.TxtCorreo.Size = New System.Drawing.Size(264, 20)
        Me.TxtCorreo.TabIndex = 8
        '
        'LabelX5
        '
        Me.LabelX5.Location = New System.Drawing.Point(12, 124)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(90, 20)
        Me.LabelX5.TabIndex = 9
        Me.LabelX5.Text = "Teléfono"
        '
        'TxtTelefono
        '
        Me.TxtTelefono.MaxLength = 30
        Me.TxtTelefono.Location = New System.Drawing.Point(108, 124)
        Me.TxtTelefono.Name = "TxtTelefono"
        Me.TxtTelefono.Size = New System.Drawing.Size(264, 20)
        Me.TxtTelefono.TabIndex = 10
        '
        'LabelX6
        '
        Me.LabelX6.Location = New System.Drawing.Point(12, 152)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(90, 20)
        Me.LabelX6.TabIndex = 11
        Me.LabelX6.Text = "Canal"
        '
        'TxtCanal
        '
        Me.TxtCanal.ReadOnly = True
        Me.TxtCanal.Location = New System.Drawing.Point(108, 152)
        Me.TxtCanal.Name = "TxtCanal"
        Me.TxtCanal.Size = New System.Drawing.Size(50, 20)
        Me.TxtCanal.TabIndex = 12
        '
        'BtnCanal
        '
        Me.BtnCanal.Location = New System.Drawing.Point(164, 152)
        Me.BtnCanal.Name = "BtnCanal"
        Me.BtnCanal.Size = New System.Drawing.Size(26, 20)
        Me.BtnCanal.TabIndex = 13
        Me.BtnCanal.Text = "..."
        '
        'LblCanal
        '
        Me.LblCanal.Location = New System.Drawing.Point(196, 152)
        Me.LblCanal.Name = "LblCanal"
        Me.LblCanal.Size = New System.Drawing.Size(176, 20)
        Me.LblCanal.TabIndex = 14
        Me.LblCanal.Text = ""
        '
        'LabelX7
        '
        Me.LabelX7.Location = New System.Drawing.Point(12, 180)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(90, 20)
        Me.LabelX7.TabIndex = 15
        Me.LabelX7.Text = "Estado"
        '
        'TxtEstado
        '
        Me.TxtEstado.ReadOnly = True
        Me.TxtEstado.Location = New System.Drawing.Point(108, 180)
        Me.TxtEstado.Name = "TxtEstado"
        Me.TxtEstado.Size = New System.Drawing.Size(50, 20)
        Me.TxtEstado.TabIndex = 16
        '
        'BtnEstado
        '
        Me.BtnEstado.Location = New System.Drawing.Point(164, 180)
        Me.BtnEstado.Name = "BtnEstado"
        Me.BtnEstado.Size = New System.Drawing.Size(26, 20)
        Me.BtnEstado.TabIndex = 17
        Me.BtnEstado.Text = "..."
        '
        'LblEstado
        '
        Me.LblEstado.Location = New System.Drawing.Point(196, 180)
        Me.LblEstado.Name = "LblEstado"
        Me.LblEstado.Size = New System.Drawing.Size(176, 20)
        Me.LblEstado.TabIndex = 18
        Me.LblEstado.Text = ""
        '
        'LabelX8
        '
        Me.LabelX8.Location = New System.Drawing.Point(12, 208)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(90, 20)
        Me.LabelX8.TabIndex = 19
        Me.LabelX8.Text = "Ingreso estimado"
        '
        'TxtIngreso
        '
        Me.TxtIngreso.Location = New System.Drawing.Point(108, 208)
        Me.TxtIngreso.Name = "TxtIngreso"
        Me.TxtIngreso.Size = New System.Drawing.Size(110, 20)
        Me.TxtIngreso.TabIndex = 20
        '
        'LabelX9
        '
        Me.LabelX9.Location = New System.Drawing.Point(224, 208)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(80, 20)
        Me.LabelX9.TabIndex = 21
        Me.LabelX9.Text = "Probabilidad %"
        '
        'TxtProbabilidad
        '
        Me.TxtProbabilidad.Location = New System.Drawing.Point(310, 208)
        Me.TxtProbabilidad.Name = "TxtProbabilidad"
        Me.TxtProbabilidad.Size = New System.Drawing.Size(62, 20)
        Me.TxtProbabilidad.TabIndex = 22
        '
        'LabelX10
        '
        Me.LabelX10.Location = New System.Drawing.Point(12, 236)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(90, 20)
        Me.LabelX10.TabIndex = 23
        Me.LabelX10.Text = "Oportunidad"
        '
        'TxtOportunidad
        '
        Me.TxtOportunidad.MaxLength = 200
        Me.TxtOportunidad.Location = New System.Drawing.Point(108, 236)
        Me.TxtOportunidad.Name = "TxtOportunidad"
        Me.TxtOportunidad.Size = New System.Drawing.Size(264, 20)
        Me.TxtOportunidad.TabIndex = 24
        '
        'BtnGrabar
        '
        Me.BtnGrabar.Location = New System.Drawing.Point(287, 268)
        Me.BtnGrabar.Name = "BtnGrabar"
        Me.BtnGrabar.Size = New System.Drawing.Size(85, 28)
        Me.BtnGrabar.TabIndex = 25
        Me.BtnGrabar.Text = "Grabar"
        '
        'FrmOportunidad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 308)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.TxtId)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.TxtNombreContacto)
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.TxtRut)
        Me.Controls.Add(Me.BtnCliente)
        Me.Controls.Add(Me.LabelX4)
        Me.Controls.Add(Me.TxtCorreo)
        Me.Controls.Add(Me.LabelX5)
        Me.Controls.Add(Me.TxtTelefono)
        Me.Controls.Add(Me.LabelX6)
        Me.Controls.Add(Me.TxtCanal)
        Me.Controls.Add(Me.BtnCanal)
        Me.Controls.Add(Me.LblCanal)
        Me.Controls.Add(Me.LabelX7)
        Me.Controls.Add(Me.TxtEstado)
        Me.Controls.Add(Me.BtnEstado)
        Me.Controls.Add(Me.LblEstado)
        Me.Controls.Add(Me.LabelX8)
        Me.Controls.Add(Me.TxtIngreso)
        Me.Controls.Add(Me.LabelX9)
        Me.Controls.Add(Me.TxtProbabilidad)
        Me.Controls.Add(Me.LabelX10)
        Me.Controls.Add(Me.TxtOportunidad)
        Me.Controls.Add(Me.BtnGrabar)
        Me.Name = "FrmOportunidad"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Oportunidad"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtId As System.Windows.Forms.TextBox
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtNombreContacto As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtRut As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents BtnCliente As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtCorreo As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtTelefono As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtCanal As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents BtnCanal As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LblCanal As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtEstado As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents BtnEstado As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LblEstado As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtIngreso As DevComponents.Editors.DoubleInput
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtProbabilidad As DevComponents.Editors.DoubleInput
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtOportunidad As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents BtnGrabar As DevComponents.DotNetBar.ButtonX
End Class
