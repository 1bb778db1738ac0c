<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCargaMasivaArticulos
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
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.NumLista = New System.Windows.Forms.NumericUpDown()
        Me.BtnCargar = New DevComponents.DotNetBar.ButtonX()
        Me.DgvResultado = New System.Windows.Forms.DataGridView()
        Me.BtnSalir = New DevComponents.DotNetBar.ButtonX()
        CType(Me.NumLista, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvResultado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelX1
        '
        Me.LabelX1.Location = New System.Drawing.Point(12, 12)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(80, 20)
        Me.LabelX1.TabIndex = 0
        Me.LabelX1.Text = "Lista Precio"
        '
        'NumLista
        '
        Me.NumLista.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.NumLista.Location = New System.Drawing.Point(95, 12)
        Me.NumLista.Name = "NumLista"
        Me.NumLista.Size = New System.Drawing.Size(60, 20)
        Me.NumLista.TabIndex = 1
        Me.NumLista.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumLista.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'BtnCargar
        '
        Me.BtnCargar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnCargar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnCargar.Location = New System.Drawing.Point(165, 10)
        Me.BtnCargar.Name = "BtnCargar"
        Me.BtnCargar.Size = New System.Drawing.Size(110, 23)
        Me.BtnCargar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.BtnCargar.TabIndex = 2
        Me.BtnCargar.Text = "Cargar Archivo"
        '
        'DgvResultado
        '
        Me.DgvResultado.AllowUserToAddRows = False
        Me.DgvResultado.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvResultado.ReadOnly = True
        Me.DgvResultado.Location = New System.Drawing.Point(12, 42)
        Me.DgvResultado.Name = "DgvResultado"
        Me.DgvResultado.Size = New System.Drawing.Size(536, 280)
        Me.DgvResultado.TabIndex = 3
        '
        'BtnSalir
        '
        Me.BtnSalir.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnSalir.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnSalir.Location = New System.Drawing.Point(468, 328)
        Me.BtnSalir.Name = "BtnSalir"
        Me.BtnSalir.Size = New System.Drawing.Size(80, 23)
        Me.BtnSalir.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.BtnSalir.TabIndex = 4
        Me.BtnSalir.Text = "Salir"
        '
        'FrmCargaMasivaArticulos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 360)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.NumLista)
        Me.Controls.Add(Me.BtnCargar)
        Me.Controls.Add(Me.DgvResultado)
        Me.Controls.Add(Me.BtnSalir)
        Me.Name = "FrmCargaMasivaArticulos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Carga Masiva de Artículos"
        CType(Me.NumLista, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvResultado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents NumLista As System.Windows.Forms.NumericUpDown
    Friend WithEvents BtnCargar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents DgvResultado As System.Windows.Forms.DataGridView
    Friend WithEvents BtnSalir As DevComponents.DotNetBar.ButtonX
End Class
