<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmListaPrecioRangos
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
        Me.TxtCodigo = New System.Windows.Forms.TextBox()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.DtpInicio = New System.Windows.Forms.DateTimePicker()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.DtpTermino = New System.Windows.Forms.DateTimePicker()
        Me.DgvDetalle = New System.Windows.Forms.DataGridView()
        Me.BtnNuevo = New DevComponents.DotNetBar.ButtonX()
        Me.BtnGrabar = New DevComponents.DotNetBar.ButtonX()
        Me.BtnEliminar = New DevComponents.DotNetBar.ButtonX()
        Me.BtnReajuste = New DevComponents.DotNetBar.ButtonX()
        Me.BtnImportar = New DevComponents.DotNetBar.ButtonX()
        Me.BtnSalir = New DevComponents.DotNetBar.ButtonX()
        CType(Me.DgvDetalle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelX1
        '
        Me.LabelX1.Location = New System.Drawing.Point(12, 12)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(70, 20)
        Me.LabelX1.TabIndex = 0
        Me.LabelX1.Text = "Número"
        '
        'TxtCodigo
        '
        Me.TxtCodigo.Location = New System.Drawing.Point(85, 12)
        Me.TxtCodigo.Name = "TxtCodigo"
        Me.TxtCodigo.Size = New System.Drawing.Size(70, 20)
        Me.TxtCodigo.TabIndex = 1
        '
        'LabelX2
        '
        Me.LabelX2.Location = New System.Drawing.Point(165, 12)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(60, 20)
        Me.LabelX2.TabIndex = 2
        Me.LabelX2.Text = "Nombre"
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(230, 12)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(300, 20)
        Me.TxtNombre.TabIndex = 3
        '
        'LabelX3
        '
        Me.LabelX3.Location = New System.Drawing.Point(12, 40)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(70, 20)
        Me.LabelX3.TabIndex = 4
        Me.LabelX3.Text = "Desde"
        '
        'DtpInicio
        '
        Me.DtpInicio.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DtpInicio.Location = New System.Drawing.Point(85, 40)
        Me.DtpInicio.Name = "DtpInicio"
        Me.DtpInicio.Size = New System.Drawing.Size(120, 20)
        Me.DtpInicio.TabIndex = 5
        '
        'LabelX4
        '
        Me.LabelX4.Location = New System.Drawing.Point(215, 40)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(50, 20)
        Me.LabelX4.TabIndex = 6
        Me.LabelX4.Text = "Hasta"
        '
        'DtpTermino
        '
        Me.DtpTermino.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DtpTermino.Location = New System.Drawing.Point(270, 40)
        Me.DtpTermino.Name = "DtpTermino"
        Me.DtpTermino.Size = New System.Drawing.Size(120, 20)
        Me.DtpTermino.TabIndex = 7
        '
        'DgvDetalle
        '
        Me.DgvDetalle.AllowUserToAddRows = True
        Me.DgvDetalle.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvDetalle.Location = New System.Drawing.Point(12, 70)
        Me.DgvDetalle.Name = "DgvDetalle"
        Me.DgvDetalle.Size = New System.Drawing.Size(876, 365)
        Me.DgvDetalle.TabIndex = 8
        '
        'BtnNuevo
        '
        Me.BtnNuevo.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnNuevo.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnNuevo.Location = New System.Drawing.Point(12, 445)
        Me.BtnNuevo.Name = "BtnNuevo"
        Me.BtnNuevo.Size = New System.Drawing.Size(80, 23)
        Me.BtnNuevo.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.BtnNuevo.TabIndex = 9
        Me.BtnNuevo.Text = "Nuevo"
        '
        'BtnGrabar
        '
        Me.BtnGrabar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnGrabar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnGrabar.Location = New System.Drawing.Point(97, 445)
        Me.BtnGrabar.Name = "BtnGrabar"
        Me.BtnGrabar.Size = New System.Drawing.Size(80, 23)
        Me.BtnGrabar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.BtnGrabar.TabIndex = 10
        Me.BtnGrabar.Text = "Grabar"
        '
        'BtnEliminar
        '
        Me.BtnEliminar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnEliminar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnEliminar.Location = New System.Drawing.Point(182, 445)
        Me.BtnEliminar.Name = "BtnEliminar"
        Me.BtnEliminar.Size = New System.Drawing.Size(80, 23)
        Me.BtnEliminar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.BtnEliminar.TabIndex = 11
        Me.BtnEliminar.Text = "Eliminar"
        '
        'BtnReajuste
        '
        Me.BtnReajuste.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnReajuste.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnReajuste.Location = New System.Drawing.Point(267, 445)
        Me.BtnReajuste.Name = "BtnReajuste"
        Me.BtnReajuste.Size = New System.Drawing.Size(80, 23)
        Me.BtnReajuste.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.BtnReajuste.TabIndex = 12
        Me.BtnReajuste.Text = "Reajuste"
        '
        'BtnImportar
        '
        Me.BtnImportar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnImportar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnImportar.Location = New System.Drawing.Point(352, 445)
        Me.BtnImportar.Name = "BtnImportar"
        Me.BtnImportar.Size = New System.Drawing.Size(80, 23)
        Me.BtnImportar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.BtnImportar.TabIndex = 13
        Me.BtnImportar.Text = "Importar"
        '
        'BtnSalir
        '
        Me.BtnSalir.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnSalir.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnSalir.Location = New System.Drawing.Point(808, 445)
        Me.BtnSalir.Name = "BtnSalir"
        Me.BtnSalir.Size = New System.Drawing.Size(80, 23)
        Me.BtnSalir.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.BtnSalir.TabIndex = 14
        Me.BtnSalir.Text = "Salir"
        '
        'FrmListaPrecioRangos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 480)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.TxtCodigo)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.TxtNombre)
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.DtpInicio)
        Me.Controls.Add(Me.LabelX4)
        Me.Controls.Add(Me.DtpTermino)
        Me.Controls.Add(Me.DgvDetalle)
        Me.Controls.Add(Me.BtnNuevo)
        Me.Controls.Add(Me.BtnGrabar)
        Me.Controls.Add(Me.BtnEliminar)
        Me.Controls.Add(Me.BtnReajuste)
        Me.Controls.Add(Me.BtnImportar)
        Me.Controls.Add(Me.BtnSalir)
        Me.Name = "FrmListaPrecioRangos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lista de Precios"
        CType(Me.DgvDetalle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents DtpInicio As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents DtpTermino As System.Windows.Forms.DateTimePicker
    Friend WithEvents DgvDetalle As System.Windows.Forms.DataGridView
    Friend WithEvents BtnNuevo As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnGrabar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnEliminar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnReajuste As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnImportar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnSalir As DevComponents.DotNetBar.ButtonX
End Class
