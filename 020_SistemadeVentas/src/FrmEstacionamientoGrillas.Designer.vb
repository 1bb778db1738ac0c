<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEstacionamientoGrillas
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
        Me.CmbLista = New System.Windows.Forms.ComboBox()
        Me.DgvLista = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.LblPatente = New DevComponents.DotNetBar.LabelX()
        Me.TxtPatente = New System.Windows.Forms.TextBox()
        Me.LblDescripcion = New DevComponents.DotNetBar.LabelX()
        Me.TxtDescripcion = New System.Windows.Forms.TextBox()
        Me.LblLista = New DevComponents.DotNetBar.LabelX()
        Me.TxtLista = New System.Windows.Forms.TextBox()
        Me.LblTope = New DevComponents.DotNetBar.LabelX()
        Me.TxtTope = New System.Windows.Forms.TextBox()
        Me.BtnGuardar = New DevComponents.DotNetBar.ButtonX()
        Me.BtnEliminar = New DevComponents.DotNetBar.ButtonX()
        Me.SuspendLayout()
        '
        'CmbLista
        '
        Me.CmbLista.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbLista.Items.AddRange(New Object() {"Lista Blanca", "Lista Negra", "Lista de Precios"})
        Me.CmbLista.Location = New System.Drawing.Point(12, 12)
        Me.CmbLista.Name = "CmbLista"
        Me.CmbLista.Size = New System.Drawing.Size(200, 21)
        Me.CmbLista.TabIndex = 0
        '
        'DgvLista
        '
        Me.DgvLista.AllowUserToAddRows = False
        Me.DgvLista.AllowUserToDeleteRows = False
        Me.DgvLista.ReadOnly = True
        Me.DgvLista.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvLista.Location = New System.Drawing.Point(12, 40)
        Me.DgvLista.Name = "DgvLista"
        Me.DgvLista.Size = New System.Drawing.Size(560, 250)
        Me.DgvLista.TabIndex = 1
        '
        'LblPatente
        '
        Me.LblPatente.BackColor = System.Drawing.Color.Transparent
        Me.LblPatente.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblPatente.Location = New System.Drawing.Point(12, 300)
        Me.LblPatente.Name = "LblPatente"
        Me.LblPatente.Size = New System.Drawing.Size(90, 23)
        Me.LblPatente.TabIndex = 2
        Me.LblPatente.Text = "Patente"
        '
        'TxtPatente
        '
        Me.TxtPatente.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtPatente.MaxLength = 10
        Me.TxtPatente.Location = New System.Drawing.Point(110, 300)
        Me.TxtPatente.Name = "TxtPatente"
        Me.TxtPatente.Size = New System.Drawing.Size(120, 20)
        Me.TxtPatente.TabIndex = 3
        '
        'LblDescripcion
        '
        Me.LblDescripcion.BackColor = System.Drawing.Color.Transparent
        Me.LblDescripcion.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblDescripcion.Location = New System.Drawing.Point(240, 300)
        Me.LblDescripcion.Name = "LblDescripcion"
        Me.LblDescripcion.Size = New System.Drawing.Size(90, 23)
        Me.LblDescripcion.TabIndex = 4
        Me.LblDescripcion.Text = "Descripción"
        '
        'TxtDescripcion
        '
        Me.TxtDescripcion.Location = New System.Drawing.Point(330, 300)
        Me.TxtDescripcion.Name = "TxtDescripcion"
        Me.TxtDescripcion.Size = New System.Drawing.Size(242, 20)
        Me.TxtDescripcion.TabIndex = 5
        '
        'LblLista
        '
        Me.LblLista.BackColor = System.Drawing.Color.Transparent
        Me.LblLista.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblLista.Location = New System.Drawing.Point(12, 328)
        Me.LblLista.Name = "LblLista"
        Me.LblLista.Size = New System.Drawing.Size(90, 23)
        Me.LblLista.TabIndex = 6
        Me.LblLista.Text = "Lista precios"
        '
        'TxtLista
        '
        Me.TxtLista.Location = New System.Drawing.Point(110, 328)
        Me.TxtLista.Name = "TxtLista"
        Me.TxtLista.Size = New System.Drawing.Size(60, 20)
        Me.TxtLista.TabIndex = 7
        '
        'LblTope
        '
        Me.LblTope.BackColor = System.Drawing.Color.Transparent
        Me.LblTope.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblTope.Location = New System.Drawing.Point(240, 328)
        Me.LblTope.Name = "LblTope"
        Me.LblTope.Size = New System.Drawing.Size(90, 23)
        Me.LblTope.TabIndex = 8
        Me.LblTope.Text = "Tope pago"
        '
        'TxtTope
        '
        Me.TxtTope.Location = New System.Drawing.Point(330, 328)
        Me.TxtTope.Name = "TxtTope"
        Me.TxtTope.Size = New System.Drawing.Size(100, 20)
        Me.TxtTope.TabIndex = 9
        '
        'BtnGuardar
        '
        Me.BtnGuardar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnGuardar.ColorTable = DevComponents.DotNetBar.eButtonColor.Blue
        Me.BtnGuardar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnGuardar.Location = New System.Drawing.Point(370, 360)
        Me.BtnGuardar.Name = "BtnGuardar"
        Me.BtnGuardar.Size = New System.Drawing.Size(100, 30)
        Me.BtnGuardar.TabIndex = 10
        Me.BtnGuardar.Text = "Grabar"
        '
        'BtnEliminar
        '
        Me.BtnEliminar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnEliminar.ColorTable = DevComponents.DotNetBar.eButtonColor.Blue
        Me.BtnEliminar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnEliminar.Location = New System.Drawing.Point(472, 360)
        Me.BtnEliminar.Name = "BtnEliminar"
        Me.BtnEliminar.Size = New System.Drawing.Size(100, 30)
        Me.BtnEliminar.TabIndex = 11
        Me.BtnEliminar.Text = "Eliminar"
        '
        'FrmEstacionamientoGrillas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 400)
        Me.Controls.Add(Me.CmbLista)
        Me.Controls.Add(Me.DgvLista)
        Me.Controls.Add(Me.LblPatente)
        Me.Controls.Add(Me.TxtPatente)
        Me.Controls.Add(Me.LblDescripcion)
        Me.Controls.Add(Me.TxtDescripcion)
        Me.Controls.Add(Me.LblLista)
        Me.Controls.Add(Me.TxtLista)
        Me.Controls.Add(Me.LblTope)
        Me.Controls.Add(Me.TxtTope)
        Me.Controls.Add(Me.BtnGuardar)
        Me.Controls.Add(Me.BtnEliminar)
        Me.Name = "FrmEstacionamientoGrillas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Vistas"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmbLista As System.Windows.Forms.ComboBox
    Friend WithEvents DgvLista As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents LblPatente As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtPatente As System.Windows.Forms.TextBox
    Friend WithEvents LblDescripcion As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents LblLista As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtLista As System.Windows.Forms.TextBox
    Friend WithEvents LblTope As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtTope As System.Windows.Forms.TextBox
    Friend WithEvents BtnGuardar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnEliminar As DevComponents.DotNetBar.ButtonX
End Class
