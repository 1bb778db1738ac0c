<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPerfiles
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
        Me.LblCodigo = New DevComponents.DotNetBar.LabelX()
        Me.TxtCodigo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LblNombre = New DevComponents.DotNetBar.LabelX()
        Me.TxtNombre = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.DgvPermisos = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.BtnUsuarios = New DevComponents.DotNetBar.ButtonX()
        Me.BtnGrabar = New DevComponents.DotNetBar.ButtonX()
        Me.BtnEliminar = New DevComponents.DotNetBar.ButtonX()
        Me.BtnSalir = New DevComponents.DotNetBar.ButtonX()
        Me.SuspendLayout()
        '
        'LblCodigo
        '
        Me.LblCodigo.Location = New System.Drawing.Point(12, 12)
        Me.LblCodigo.Name = "LblCodigo"
        Me.LblCodigo.Size = New System.Drawing.Size(80, 20)
        Me.LblCodigo.TabIndex = 0
        Me.LblCodigo.Text = "Perfil"
        '
        'TxtCodigo
        '
        Me.TxtCodigo.Location = New System.Drawing.Point(100, 12)
        Me.TxtCodigo.Name = "TxtCodigo"
        Me.TxtCodigo.Size = New System.Drawing.Size(120, 20)
        Me.TxtCodigo.TabIndex = 1
        '
        'LblNombre
        '
        Me.LblNombre.Location = New System.Drawing.Point(12, 40)
        Me.LblNombre.Name = "LblNombre"
        Me.LblNombre.Size = New System.Drawing.Size(80, 20)
        Me.LblNombre.TabIndex = 2
        Me.LblNombre.Text = "Nombre"
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(100, 40)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(300, 20)
        Me.TxtNombre.TabIndex = 3
        '
        'DgvPermisos
        '
        Me.DgvPermisos.Location = New System.Drawing.Point(12, 70)
        Me.DgvPermisos.Name = "DgvPermisos"
        Me.DgvPermisos.Size = New System.Drawing.Size(496, 350)
        Me.DgvPermisos.TabIndex = 4
        Me.DgvPermisos.AllowUserToAddRows = False
        Me.DgvPermisos.ReadOnly = False
        '
        'BtnUsuarios
        '
        Me.BtnUsuarios.Location = New System.Drawing.Point(12, 432)
        Me.BtnUsuarios.Name = "BtnUsuarios"
        Me.BtnUsuarios.Size = New System.Drawing.Size(90, 30)
        Me.BtnUsuarios.TabIndex = 5
        Me.BtnUsuarios.Text = "Usuarios"
        '
        'BtnGrabar
        '
        Me.BtnGrabar.Location = New System.Drawing.Point(226, 432)
        Me.BtnGrabar.Name = "BtnGrabar"
        Me.BtnGrabar.Size = New System.Drawing.Size(90, 30)
        Me.BtnGrabar.TabIndex = 6
        Me.BtnGrabar.Text = "Grabar"
        '
        'BtnEliminar
        '
        Me.BtnEliminar.Location = New System.Drawing.Point(322, 432)
        Me.BtnEliminar.Name = "BtnEliminar"
        Me.BtnEliminar.Size = New System.Drawing.Size(90, 30)
        Me.BtnEliminar.TabIndex = 7
        Me.BtnEliminar.Text = "Eliminar"
        '
        'BtnSalir
        '
        Me.BtnSalir.Location = New System.Drawing.Point(418, 432)
        Me.BtnSalir.Name = "BtnSalir"
        Me.BtnSalir.Size = New System.Drawing.Size(90, 30)
        Me.BtnSalir.TabIndex = 8
        Me.BtnSalir.Text = "Salir"
        '
        'FrmPerfiles
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 480)
        Me.Controls.Add(Me.LblCodigo)
        Me.Controls.Add(Me.TxtCodigo)
        Me.Controls.Add(Me.LblNombre)
        Me.Controls.Add(Me.TxtNombre)
        Me.Controls.Add(Me.DgvPermisos)
        Me.Controls.Add(Me.BtnUsuarios)
        Me.Controls.Add(Me.BtnGrabar)
        Me.Controls.Add(Me.BtnEliminar)
        Me.Controls.Add(Me.BtnSalir)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "FrmPerfiles"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Perfiles y Permisos"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblCodigo As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtCodigo As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LblNombre As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtNombre As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents DgvPermisos As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents BtnUsuarios As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnGrabar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnEliminar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnSalir As DevComponents.DotNetBar.ButtonX
End Class
