<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmUsuarios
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
        Me.LblLogin = New DevComponents.DotNetBar.LabelX()
        Me.txtLogin = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.BtnBuscar = New DevComponents.DotNetBar.ButtonX()
        Me.LblNombre = New DevComponents.DotNetBar.LabelX()
        Me.TxtNombre = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LblCargo = New DevComponents.DotNetBar.LabelX()
        Me.TxtCargo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LblPerfil = New DevComponents.DotNetBar.LabelX()
        Me.CmbPerfil = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.BtnGrabar = New DevComponents.DotNetBar.ButtonX()
        Me.BtnEliminar = New DevComponents.DotNetBar.ButtonX()
        Me.BtnSalir = New DevComponents.DotNetBar.ButtonX()
        Me.SuspendLayout()
        '
        'LblLogin
        '
        Me.LblLogin.Location = New System.Drawing.Point(12, 12)
        Me.LblLogin.Name = "LblLogin"
        Me.LblLogin.Size = New System.Drawing.Size(80, 20)
        Me.LblLogin.TabIndex = 0
        Me.LblLogin.Text = "Login"
        '
        'txtLogin
        '
        Me.txtLogin.Location = New System.Drawing.Point(100, 12)
        Me.txtLogin.Name = "txtLogin"
        Me.txtLogin.Size = New System.Drawing.Size(150, 20)
        Me.txtLogin.TabIndex = 1
        '
        'BtnBuscar
        '
        Me.BtnBuscar.Location = New System.Drawing.Point(256, 10)
        Me.BtnBuscar.Name = "BtnBuscar"
        Me.BtnBuscar.Size = New System.Drawing.Size(30, 24)
        Me.BtnBuscar.TabIndex = 2
        Me.BtnBuscar.Text = "..."
        '
        'LblNombre
        '
        Me.LblNombre.Location = New System.Drawing.Point(12, 42)
        Me.LblNombre.Name = "LblNombre"
        Me.LblNombre.Size = New System.Drawing.Size(80, 20)
        Me.LblNombre.TabIndex = 3
        Me.LblNombre.Text = "Nombre"
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(100, 42)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(300, 20)
        Me.TxtNombre.TabIndex = 4
        '
        'LblCargo
        '
        Me.LblCargo.Location = New System.Drawing.Point(12, 72)
        Me.LblCargo.Name = "LblCargo"
        Me.LblCargo.Size = New System.Drawing.Size(80, 20)
        Me.LblCargo.TabIndex = 5
        Me.LblCargo.Text = "Cargo"
        '
        'TxtCargo
        '
        Me.TxtCargo.Location = New System.Drawing.Point(100, 72)
        Me.TxtCargo.Name = "TxtCargo"
        Me.TxtCargo.Size = New System.Drawing.Size(300, 20)
        Me.TxtCargo.TabIndex = 6
        '
        'LblPerfil
        '
        Me.LblPerfil.Location = New System.Drawing.Point(12, 102)
        Me.LblPerfil.Name = "LblPerfil"
        Me.LblPerfil.Size = New System.Drawing.Size(80, 20)
        Me.LblPerfil.TabIndex = 7
        Me.LblPerfil.Text = "Perfil"
        '
        'CmbPerfil
        '
        Me.CmbPerfil.Location = New System.Drawing.Point(100, 102)
        Me.CmbPerfil.Name = "CmbPerfil"
        Me.CmbPerfil.Size = New System.Drawing.Size(300, 21)
        Me.CmbPerfil.TabIndex = 8
        Me.CmbPerfil.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'BtnGrabar
        '
        Me.BtnGrabar.Location = New System.Drawing.Point(118, 172)
        Me.BtnGrabar.Name = "BtnGrabar"
        Me.BtnGrabar.Size = New System.Drawing.Size(90, 30)
        Me.BtnGrabar.TabIndex = 9
        Me.BtnGrabar.Text = "Grabar"
        '
        'BtnEliminar
        '
        Me.BtnEliminar.Location = New System.Drawing.Point(214, 172)
        Me.BtnEliminar.Name = "BtnEliminar"
        Me.BtnEliminar.Size = New System.Drawing.Size(90, 30)
        Me.BtnEliminar.TabIndex = 10
        Me.BtnEliminar.Text = "Eliminar"
        '
        'BtnSalir
        '
        Me.BtnSalir.Location = New System.Drawing.Point(310, 172)
        Me.BtnSalir.Name = "BtnSalir"
        Me.BtnSalir.Size = New System.Drawing.Size(90, 30)
        Me.BtnSalir.TabIndex = 11
        Me.BtnSalir.Text = "Salir"
        '
        'FrmUsuarios
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 220)
        Me.Controls.Add(Me.LblLogin)
        Me.Controls.Add(Me.txtLogin)
        Me.Controls.Add(Me.BtnBuscar)
        Me.Controls.Add(Me.LblNombre)
        Me.Controls.Add(Me.TxtNombre)
        Me.Controls.Add(Me.LblCargo)
        Me.Controls.Add(Me.TxtCargo)
        Me.Controls.Add(Me.LblPerfil)
        Me.Controls.Add(Me.CmbPerfil)
        Me.Controls.Add(Me.BtnGrabar)
        Me.Controls.Add(Me.BtnEliminar)
        Me.Controls.Add(Me.BtnSalir)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "FrmUsuarios"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Usuarios"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblLogin As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtLogin As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents BtnBuscar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LblNombre As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtNombre As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LblCargo As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtCargo As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LblPerfil As DevComponents.DotNetBar.LabelX
    Friend WithEvents CmbPerfil As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents BtnGrabar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnEliminar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnSalir As DevComponents.DotNetBar.ButtonX
End Class
