<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRegistro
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
        Me.LblRut = New DevComponents.DotNetBar.LabelX()
        Me.TxtRut = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TxtDigito = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LblEmpresa = New DevComponents.DotNetBar.LabelX()
        Me.TxtEmpresa = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LblFantasia = New DevComponents.DotNetBar.LabelX()
        Me.TxtFantasia = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LblDireccion = New DevComponents.DotNetBar.LabelX()
        Me.TxtDireccion = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LblComuna = New DevComponents.DotNetBar.LabelX()
        Me.CmbComuna = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LblCiudad = New DevComponents.DotNetBar.LabelX()
        Me.TxtCiudad = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LblGiro = New DevComponents.DotNetBar.LabelX()
        Me.TxtGiro = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LblEmail = New DevComponents.DotNetBar.LabelX()
        Me.TxtEmail = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.BtnGrabar = New DevComponents.DotNetBar.ButtonX()
        Me.BtnSalir = New DevComponents.DotNetBar.ButtonX()
        Me.SuspendLayout()
        '
        'LblRut
        '
        Me.LblRut.Location = New System.Drawing.Point(12, 12)
        Me.LblRut.Name = "LblRut"
        Me.LblRut.Size = New System.Drawing.Size(100, 20)
        Me.LblRut.TabIndex = 0
        Me.LblRut.Text = "R.U.T."
        '
        'TxtRut
        '
        Me.TxtRut.Location = New System.Drawing.Point(120, 12)
        Me.TxtRut.Name = "TxtRut"
        Me.TxtRut.Size = New System.Drawing.Size(100, 20)
        Me.TxtRut.TabIndex = 1
        '
        'TxtDigito
        '
        Me.TxtDigito.Location = New System.Drawing.Point(226, 12)
        Me.TxtDigito.Name = "TxtDigito"
        Me.TxtDigito.Size = New System.Drawing.Size(24, 20)
        Me.TxtDigito.TabIndex = 2
        '
        'LblEmpresa
        '
        Me.LblEmpresa.Location = New System.Drawing.Point(12, 42)
        Me.LblEmpresa.Name = "LblEmpresa"
        Me.LblEmpresa.Size = New System.Drawing.Size(100, 20)
        Me.LblEmpresa.TabIndex = 3
        Me.LblEmpresa.Text = "Razón social"
        '
        'TxtEmpresa
        '
        Me.TxtEmpresa.Location = New System.Drawing.Point(120, 42)
        Me.TxtEmpresa.Name = "TxtEmpresa"
        Me.TxtEmpresa.Size = New System.Drawing.Size(300, 20)
        Me.TxtEmpresa.TabIndex = 4
        '
        'LblFantasia
        '
        Me.LblFantasia.Location = New System.Drawing.Point(12, 72)
        Me.LblFantasia.Name = "LblFantasia"
        Me.LblFantasia.Size = New System.Drawing.Size(100, 20)
        Me.LblFantasia.TabIndex = 5
        Me.LblFantasia.Text = "Nombre fantasía"
        '
        'TxtFantasia
        '
        Me.TxtFantasia.Location = New System.Drawing.Point(120, 72)
        Me.TxtFantasia.Name = "TxtFantasia"
        Me.TxtFantasia.Size = New System.Drawing.Size(300, 20)
        Me.TxtFantasia.TabIndex = 6
        '
        'LblDireccion
        '
        Me.LblDireccion.Location = New System.Drawing.Point(12, 102)
        Me.LblDireccion.Name = "LblDireccion"
        Me.LblDireccion.Size = New System.Drawing.Size(100, 20)
        Me.LblDireccion.TabIndex = 7
        Me.LblDireccion.Text = "Dirección"
        '
        'TxtDireccion
        '
        Me.TxtDireccion.Location = New System.Drawing.Point(120, 102)
        Me.TxtDireccion.Name = "TxtDireccion"
        Me.TxtDireccion.Size = New System.Drawing.Size(300, 20)
        Me.TxtDireccion.TabIndex = 8
        '
        'LblComuna
        '
        Me.LblComuna.Location = New System.Drawing.Point(12, 132)
        Me.LblComuna.Name = "LblComuna"
        Me.LblComuna.Size = New System.Drawing.Size(100, 20)
        Me.LblComuna.TabIndex = 9
        Me.LblComuna.Text = "Comuna"
        '
        'CmbComuna
        '
        Me.CmbComuna.Location = New System.Drawing.Point(120, 132)
        Me.CmbComuna.Name = "CmbComuna"
        Me.CmbComuna.Size = New System.Drawing.Size(300, 21)
        Me.CmbComuna.TabIndex = 10
        Me.CmbComuna.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'LblCiudad
        '
        Me.LblCiudad.Location = New System.Drawing.Point(12, 162)
        Me.LblCiudad.Name = "LblCiudad"
        Me.LblCiudad.Size = New System.Drawing.Size(100, 20)
        Me.LblCiudad.TabIndex = 11
        Me.LblCiudad.Text = "Ciudad"
        '
        'TxtCiudad
        '
        Me.TxtCiudad.Location = New System.Drawing.Point(120, 162)
        Me.TxtCiudad.Name = "TxtCiudad"
        Me.TxtCiudad.Size = New System.Drawing.Size(300, 20)
        Me.TxtCiudad.TabIndex = 12
        '
        'LblGiro
        '
        Me.LblGiro.Location = New System.Drawing.Point(12, 192)
        Me.LblGiro.Name = "LblGiro"
        Me.LblGiro.Size = New System.Drawing.Size(100, 20)
        Me.LblGiro.TabIndex = 13
        Me.LblGiro.Text = "Giro"
        '
        'TxtGiro
        '
        Me.TxtGiro.Location = New System.Drawing.Point(120, 192)
        Me.TxtGiro.Name = "TxtGiro"
        Me.TxtGiro.Size = New System.Drawing.Size(300, 20)
        Me.TxtGiro.TabIndex = 14
        '
        'LblEmail
        '
        Me.LblEmail.Location = New System.Drawing.Point(12, 222)
        Me.LblEmail.Name = "LblEmail"
        Me.LblEmail.Size = New System.Drawing.Size(100, 20)
        Me.LblEmail.TabIndex = 15
        Me.LblEmail.Text = "E-mail"
        '
        'TxtEmail
        '
        Me.TxtEmail.Location = New System.Drawing.Point(120, 222)
        Me.TxtEmail.Name = "TxtEmail"
        Me.TxtEmail.Size = New System.Drawing.Size(300, 20)
        Me.TxtEmail.TabIndex = 16
        '
        'BtnGrabar
        '
        Me.BtnGrabar.Location = New System.Drawing.Point(234, 282)
        Me.BtnGrabar.Name = "BtnGrabar"
        Me.BtnGrabar.Size = New System.Drawing.Size(90, 30)
        Me.BtnGrabar.TabIndex = 17
        Me.BtnGrabar.Text = "Grabar"
        '
        'BtnSalir
        '
        Me.BtnSalir.Location = New System.Drawing.Point(330, 282)
        Me.BtnSalir.Name = "BtnSalir"
        Me.BtnSalir.Size = New System.Drawing.Size(90, 30)
        Me.BtnSalir.TabIndex = 18
        Me.BtnSalir.Text = "Salir"
        '
        'FrmRegistro
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(440, 330)
        Me.Controls.Add(Me.LblRut)
        Me.Controls.Add(Me.TxtRut)
        Me.Controls.Add(Me.TxtDigito)
        Me.Controls.Add(Me.LblEmpresa)
        Me.Controls.Add(Me.TxtEmpresa)
        Me.Controls.Add(Me.LblFantasia)
        Me.Controls.Add(Me.TxtFantasia)
        Me.Controls.Add(Me.LblDireccion)
        Me.Controls.Add(Me.TxtDireccion)
        Me.Controls.Add(Me.LblComuna)
        Me.Controls.Add(Me.CmbComuna)
        Me.Controls.Add(Me.LblCiudad)
        Me.Controls.Add(Me.TxtCiudad)
        Me.Controls.Add(Me.LblGiro)
        Me.Controls.Add(Me.TxtGiro)
        Me.Controls.Add(Me.LblEmail)
        Me.Controls.Add(Me.TxtEmail)
        Me.Controls.Add(Me.BtnGrabar)
        Me.Controls.Add(Me.BtnSalir)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "FrmRegistro"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Registro de Empresa"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblRut As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtRut As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents TxtDigito As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LblEmpresa As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtEmpresa As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LblFantasia As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtFantasia As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LblDireccion As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtDireccion As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LblComuna As DevComponents.DotNetBar.LabelX
    Friend WithEvents CmbComuna As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LblCiudad As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtCiudad As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LblGiro As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtGiro As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LblEmail As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtEmail As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents BtnGrabar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnSalir As DevComponents.DotNetBar.ButtonX
End Class
