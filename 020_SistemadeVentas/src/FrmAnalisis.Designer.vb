<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAnalisis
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
        Me.TxtTipo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.TxtNomTipo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.BtnGrabarTipo = New DevComponents.DotNetBar.ButtonX()
        Me.BtnEliminarTipo = New DevComponents.DotNetBar.ButtonX()
        Me.DgvAnalisis = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.TxtCodigo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.TxtNombre = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.BtnGrabar = New DevComponents.DotNetBar.ButtonX()
        Me.BtnEliminar = New DevComponents.DotNetBar.ButtonX()
        Me.BtnLimpiar = New DevComponents.DotNetBar.ButtonX()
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
        Me.LabelX1.Text = "Tipo"
        '
        'TxtTipo
        '
        Me.TxtTipo.Border.Class = "TextBoxBorder"
        Me.TxtTipo.Location = New System.Drawing.Point(110, 15)
        Me.TxtTipo.Name = "TxtTipo"
        Me.TxtTipo.Size = New System.Drawing.Size(100, 20)
        Me.TxtTipo.TabIndex = 1
        '
        'LabelX2
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Location = New System.Drawing.Point(12, 43)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(95, 23)
        Me.LabelX2.TabIndex = 2
        Me.LabelX2.Text = "Nombre tipo"
        '
        'TxtNomTipo
        '
        Me.TxtNomTipo.Border.Class = "TextBoxBorder"
        Me.TxtNomTipo.Location = New System.Drawing.Point(110, 43)
        Me.TxtNomTipo.Name = "TxtNomTipo"
        Me.TxtNomTipo.Size = New System.Drawing.Size(280, 20)
        Me.TxtNomTipo.TabIndex = 3
        '
        'BtnGrabarTipo
        '
        Me.BtnGrabarTipo.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnGrabarTipo.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnGrabarTipo.Location = New System.Drawing.Point(110, 71)
        Me.BtnGrabarTipo.Name = "BtnGrabarTipo"
        Me.BtnGrabarTipo.Size = New System.Drawing.Size(100, 23)
        Me.BtnGrabarTipo.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnGrabarTipo.TabIndex = 4
        Me.BtnGrabarTipo.Text = "Grabar Tipo"
        '
        'BtnEliminarTipo
        '
        Me.BtnEliminarTipo.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnEliminarTipo.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnEliminarTipo.Location = New System.Drawing.Point(216, 71)
        Me.BtnEliminarTipo.Name = "BtnEliminarTipo"
        Me.BtnEliminarTipo.Size = New System.Drawing.Size(100, 23)
        Me.BtnEliminarTipo.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnEliminarTipo.TabIndex = 5
        Me.BtnEliminarTipo.Text = "Eliminar Tipo"
        '
        'DgvAnalisis
        '
        Me.DgvAnalisis.AllowUserToAddRows = False
        Me.DgvAnalisis.ReadOnly = True
        Me.DgvAnalisis.RowHeadersVisible = False
        Me.DgvAnalisis.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvAnalisis.Location = New System.Drawing.Point(12, 99)
        Me.DgvAnalisis.Name = "DgvAnalisis"
        Me.DgvAnalisis.Size = New System.Drawing.Size(396, 150)
        Me.DgvAnalisis.TabIndex = 6
        '
        'LabelX3
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Location = New System.Drawing.Point(12, 255)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(95, 23)
        Me.LabelX3.TabIndex = 7
        Me.LabelX3.Text = "Código"
        '
        'TxtCodigo
        '
        Me.TxtCodigo.Border.Class = "TextBoxBorder"
        Me.TxtCodigo.Location = New System.Drawing.Point(110, 255)
        Me.TxtCodigo.Name = "TxtCodigo"
        Me.TxtCodigo.Size = New System.Drawing.Size(100, 20)
        Me.TxtCodigo.TabIndex = 8
        '
        'LabelX4
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Location = New System.Drawing.Point(12, 283)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(95, 23)
        Me.LabelX4.TabIndex = 9
        Me.LabelX4.Text = "Nombre"
        '
        'TxtNombre
        '
        Me.TxtNombre.Border.Class = "TextBoxBorder"
        Me.TxtNombre.Location = New System.Drawing.Point(110, 283)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(280, 20)
        Me.TxtNombre.TabIndex = 10
        '
        'BtnGrabar
        '
        Me.BtnGrabar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnGrabar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnGrabar.Location = New System.Drawing.Point(12, 321)
        Me.BtnGrabar.Name = "BtnGrabar"
        Me.BtnGrabar.Size = New System.Drawing.Size(75, 23)
        Me.BtnGrabar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnGrabar.TabIndex = 11
        Me.BtnGrabar.Text = "Grabar"
        '
        'BtnEliminar
        '
        Me.BtnEliminar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnEliminar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnEliminar.Location = New System.Drawing.Point(93, 321)
        Me.BtnEliminar.Name = "BtnEliminar"
        Me.BtnEliminar.Size = New System.Drawing.Size(75, 23)
        Me.BtnEliminar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnEliminar.TabIndex = 12
        Me.BtnEliminar.Text = "Eliminar"
        '
        'BtnLimpiar
        '
        Me.BtnLimpiar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnLimpiar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnLimpiar.Location = New System.Drawing.Point(174, 321)
        Me.BtnLimpiar.Name = "BtnLimpiar"
        Me.BtnLimpiar.Size = New System.Drawing.Size(75, 23)
        Me.BtnLimpiar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnLimpiar.TabIndex = 13
        Me.BtnLimpiar.Text = "Nuevo"
        '
        'BtnSalir
        '
        Me.BtnSalir.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnSalir.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnSalir.Location = New System.Drawing.Point(255, 321)
        Me.BtnSalir.Name = "BtnSalir"
        Me.BtnSalir.Size = New System.Drawing.Size(75, 23)
        Me.BtnSalir.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnSalir.TabIndex = 14
        Me.BtnSalir.Text = "Salir"
        '
        'FrmAnalisis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 356)
        Me.Controls.Add(Me.BtnSalir)
        Me.Controls.Add(Me.BtnLimpiar)
        Me.Controls.Add(Me.BtnEliminar)
        Me.Controls.Add(Me.BtnGrabar)
        Me.Controls.Add(Me.TxtNombre)
        Me.Controls.Add(Me.LabelX4)
        Me.Controls.Add(Me.TxtCodigo)
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.DgvAnalisis)
        Me.Controls.Add(Me.BtnEliminarTipo)
        Me.Controls.Add(Me.BtnGrabarTipo)
        Me.Controls.Add(Me.TxtNomTipo)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.TxtTipo)
        Me.Controls.Add(Me.LabelX1)
        Me.EnableGlass = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "FrmAnalisis"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Análisis de Venta"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtTipo As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtNomTipo As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents BtnGrabarTipo As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnEliminarTipo As DevComponents.DotNetBar.ButtonX
    Friend WithEvents DgvAnalisis As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtCodigo As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtNombre As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents BtnGrabar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnEliminar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnLimpiar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnSalir As DevComponents.DotNetBar.ButtonX
End Class
