<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmVendedores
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
        Me.TxtCodigo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.TxtNombre = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.TxtComision = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.CmbSucursal = New System.Windows.Forms.ComboBox()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.TxtCargo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.TxtFono = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.TxtEmail = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.ChkCajero = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ChkSupervisor = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ChkDeshabilitado = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.BtnGrabar = New DevComponents.DotNetBar.ButtonX()
        Me.BtnEliminar = New DevComponents.DotNetBar.ButtonX()
        Me.BtnLimpiar = New DevComponents.DotNetBar.ButtonX()
        Me.BtnTarjeta = New DevComponents.DotNetBar.ButtonX()
        Me.BtnSalir = New DevComponents.DotNetBar.ButtonX()
        Me.SuspendLayout()
        '
        'LabelX1
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(12, 15)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(95, 23)
        Me.LabelX1.TabIndex = 0
        Me.LabelX1.Text = "Código"
        '
        'TxtCodigo
        '
        Me.TxtCodigo.Border.Class = "TextBoxBorder"
        Me.TxtCodigo.ButtonCustom.Visible = True
        Me.TxtCodigo.Location = New System.Drawing.Point(110, 15)
        Me.TxtCodigo.Name = "TxtCodigo"
        Me.TxtCodigo.Size = New System.Drawing.Size(100, 20)
        Me.TxtCodigo.TabIndex = 1
        '
        'LabelX2
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Location = New System.Drawing.Point(12, 43)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(95, 23)
        Me.LabelX2.TabIndex = 2
        Me.LabelX2.Text = "Nombre"
        '
        'TxtNombre
        '
        Me.TxtNombre.Border.Class = "TextBoxBorder"
        Me.TxtNombre.Location = New System.Drawing.Point(110, 43)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(280, 20)
        Me.TxtNombre.TabIndex = 3
        '
        'LabelX3
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Location = New System.Drawing.Point(12, 71)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(95, 23)
        Me.LabelX3.TabIndex = 4
        Me.LabelX3.Text = "Comisión (%)"
        '
        'TxtComision
        '
        Me.TxtComision.Border.Class = "TextBoxBorder"
        Me.TxtComision.Location = New System.Drawing.Point(110, 71)
        Me.TxtComision.Name = "TxtComision"
        Me.TxtComision.Size = New System.Drawing.Size(100, 20)
        Me.TxtComision.TabIndex = 5
        '
        'LabelX4
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Location = New System.Drawing.Point(12, 99)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(95, 23)
        Me.LabelX4.TabIndex = 6
        Me.LabelX4.Text = "Sucursal"
        '
        'CmbSucursal
        '
        Me.CmbSucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSucursal.Location = New System.Drawing.Point(110, 99)
        Me.CmbSucursal.Name = "CmbSucursal"
        Me.CmbSucursal.Size = New System.Drawing.Size(200, 21)
        Me.CmbSucursal.TabIndex = 7
        '
        'LabelX5
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Location = New System.Drawing.Point(12, 127)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(95, 23)
        Me.LabelX5.TabIndex = 8
        Me.LabelX5.Text = "Cargo"
        '
        'TxtCargo
        '
        Me.TxtCargo.Border.Class = "TextBoxBorder"
        Me.TxtCargo.Location = New System.Drawing.Point(110, 127)
        Me.TxtCargo.Name = "TxtCargo"
        Me.TxtCargo.Size = New System.Drawing.Size(200, 20)
        Me.TxtCargo.TabIndex = 9
        '
        'LabelX6
        '
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Location = New System.Drawing.Point(12, 155)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(95, 23)
        Me.LabelX6.TabIndex = 10
        Me.LabelX6.Text = "Teléfono"
        '
        'TxtFono
        '
        Me.TxtFono.Border.Class = "TextBoxBorder"
        Me.TxtFono.Location = New System.Drawing.Point(110, 155)
        Me.TxtFono.Name = "TxtFono"
        Me.TxtFono.Size = New System.Drawing.Size(150, 20)
        Me.TxtFono.TabIndex = 11
        '
        'LabelX7
        '
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.Location = New System.Drawing.Point(12, 183)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(95, 23)
        Me.LabelX7.TabIndex = 12
        Me.LabelX7.Text = "Email"
        '
        'TxtEmail
        '
        Me.TxtEmail.Border.Class = "TextBoxBorder"
        Me.TxtEmail.Location = New System.Drawing.Point(110, 183)
        Me.TxtEmail.Name = "TxtEmail"
        Me.TxtEmail.Size = New System.Drawing.Size(280, 20)
        Me.TxtEmail.TabIndex = 13
        '
        'ChkCajero
        '
        Me.ChkCajero.Location = New System.Drawing.Point(110, 211)
        Me.ChkCajero.Name = "ChkCajero"
        Me.ChkCajero.Size = New System.Drawing.Size(150, 20)
        Me.ChkCajero.TabIndex = 14
        Me.ChkCajero.Text = "Cajero"
        '
        'ChkSupervisor
        '
        Me.ChkSupervisor.Location = New System.Drawing.Point(110, 239)
        Me.ChkSupervisor.Name = "ChkSupervisor"
        Me.ChkSupervisor.Size = New System.Drawing.Size(150, 20)
        Me.ChkSupervisor.TabIndex = 15
        Me.ChkSupervisor.Text = "Supervisor"
        '
        'ChkDeshabilitado
        '
        Me.ChkDeshabilitado.Location = New System.Drawing.Point(110, 267)
        Me.ChkDeshabilitado.Name = "ChkDeshabilitado"
        Me.ChkDeshabilitado.Size = New System.Drawing.Size(150, 20)
        Me.ChkDeshabilitado.TabIndex = 16
        Me.ChkDeshabilitado.Text = "Deshabilitado"
        '
        'BtnGrabar
        '
        Me.BtnGrabar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnGrabar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnGrabar.Location = New System.Drawing.Point(12, 305)
        Me.BtnGrabar.Name = "BtnGrabar"
        Me.BtnGrabar.Size = New System.Drawing.Size(75, 23)
        Me.BtnGrabar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnGrabar.TabIndex = 17
        Me.BtnGrabar.Text = "Grabar"
        '
        'BtnEliminar
        '
        Me.BtnEliminar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnEliminar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnEliminar.Location = New System.Drawing.Point(93, 305)
        Me.BtnEliminar.Name = "BtnEliminar"
        Me.BtnEliminar.Size = New System.Drawing.Size(75, 23)
        Me.BtnEliminar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnEliminar.TabIndex = 18
        Me.BtnEliminar.Text = "Eliminar"
        '
        'BtnLimpiar
        '
        Me.BtnLimpiar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnLimpiar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnLimpiar.Location = New System.Drawing.Point(174, 305)
        Me.BtnLimpiar.Name = "BtnLimpiar"
        Me.BtnLimpiar.Size = New System.Drawing.Size(75, 23)
        Me.BtnLimpiar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnLimpiar.TabIndex = 19
        Me.BtnLimpiar.Text = "Nuevo"
        '
        'BtnTarjeta
        '
        Me.BtnTarjeta.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnTarjeta.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnTarjeta.Location = New System.Drawing.Point(255, 305)
        Me.BtnTarjeta.Name = "BtnTarjeta"
        Me.BtnTarjeta.Size = New System.Drawing.Size(75, 23)
        Me.BtnTarjeta.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnTarjeta.TabIndex = 20
        Me.BtnTarjeta.Text = "Tarjeta"
        '
        'BtnSalir
        '
        Me.BtnSalir.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnSalir.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnSalir.Location = New System.Drawing.Point(336, 305)
        Me.BtnSalir.Name = "BtnSalir"
        Me.BtnSalir.Size = New System.Drawing.Size(75, 23)
        Me.BtnSalir.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnSalir.TabIndex = 21
        Me.BtnSalir.Text = "Salir"
        '
        'FrmVendedores
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 340)
        Me.Controls.Add(Me.BtnSalir)
        Me.Controls.Add(Me.BtnTarjeta)
        Me.Controls.Add(Me.BtnLimpiar)
        Me.Controls.Add(Me.BtnEliminar)
        Me.Controls.Add(Me.BtnGrabar)
        Me.Controls.Add(Me.ChkDeshabilitado)
        Me.Controls.Add(Me.ChkSupervisor)
        Me.Controls.Add(Me.ChkCajero)
        Me.Controls.Add(Me.TxtEmail)
        Me.Controls.Add(Me.LabelX7)
        Me.Controls.Add(Me.TxtFono)
        Me.Controls.Add(Me.LabelX6)
        Me.Controls.Add(Me.TxtCargo)
        Me.Controls.Add(Me.LabelX5)
        Me.Controls.Add(Me.CmbSucursal)
        Me.Controls.Add(Me.LabelX4)
        Me.Controls.Add(Me.TxtComision)
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.TxtNombre)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.TxtCodigo)
        Me.Controls.Add(Me.LabelX1)
        Me.EnableGlass = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "FrmVendedores"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Vendedores"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtCodigo As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtNombre As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtComision As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents CmbSucursal As System.Windows.Forms.ComboBox
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtCargo As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtFono As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtEmail As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents ChkCajero As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents ChkSupervisor As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents ChkDeshabilitado As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents BtnGrabar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnEliminar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnLimpiar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnTarjeta As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnSalir As DevComponents.DotNetBar.ButtonX
End Class
