<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmListaPrecioResumen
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
        Me.CmbLista = New System.Windows.Forms.ComboBox()
        Me.BtnConsultar = New DevComponents.DotNetBar.ButtonX()
        Me.LblVigencia = New DevComponents.DotNetBar.LabelX()
        Me.DgvResumen = New System.Windows.Forms.DataGridView()
        Me.BtnImprimir = New DevComponents.DotNetBar.ButtonX()
        Me.BtnSalir = New DevComponents.DotNetBar.ButtonX()
        CType(Me.DgvResumen, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'CmbLista
        '
        Me.CmbLista.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbLista.Location = New System.Drawing.Point(95, 12)
        Me.CmbLista.Name = "CmbLista"
        Me.CmbLista.Size = New System.Drawing.Size(200, 21)
        Me.CmbLista.TabIndex = 1
        '
        'BtnConsultar
        '
        Me.BtnConsultar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnConsultar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnConsultar.Location = New System.Drawing.Point(305, 10)
        Me.BtnConsultar.Name = "BtnConsultar"
        Me.BtnConsultar.Size = New System.Drawing.Size(80, 23)
        Me.BtnConsultar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.BtnConsultar.TabIndex = 2
        Me.BtnConsultar.Text = "Consultar"
        '
        'LblVigencia
        '
        Me.LblVigencia.Location = New System.Drawing.Point(395, 12)
        Me.LblVigencia.Name = "LblVigencia"
        Me.LblVigencia.Size = New System.Drawing.Size(215, 20)
        Me.LblVigencia.TabIndex = 3
        Me.LblVigencia.Text = ""
        '
        'DgvResumen
        '
        Me.DgvResumen.AllowUserToAddRows = False
        Me.DgvResumen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvResumen.ReadOnly = True
        Me.DgvResumen.Location = New System.Drawing.Point(12, 42)
        Me.DgvResumen.Name = "DgvResumen"
        Me.DgvResumen.Size = New System.Drawing.Size(596, 320)
        Me.DgvResumen.TabIndex = 4
        '
        'BtnImprimir
        '
        Me.BtnImprimir.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnImprimir.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnImprimir.Location = New System.Drawing.Point(12, 368)
        Me.BtnImprimir.Name = "BtnImprimir"
        Me.BtnImprimir.Size = New System.Drawing.Size(80, 23)
        Me.BtnImprimir.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.BtnImprimir.TabIndex = 5
        Me.BtnImprimir.Text = "Imprimir"
        '
        'BtnSalir
        '
        Me.BtnSalir.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnSalir.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnSalir.Location = New System.Drawing.Point(528, 368)
        Me.BtnSalir.Name = "BtnSalir"
        Me.BtnSalir.Size = New System.Drawing.Size(80, 23)
        Me.BtnSalir.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.BtnSalir.TabIndex = 6
        Me.BtnSalir.Text = "Salir"
        '
        'FrmListaPrecioResumen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(620, 400)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.CmbLista)
        Me.Controls.Add(Me.BtnConsultar)
        Me.Controls.Add(Me.LblVigencia)
        Me.Controls.Add(Me.DgvResumen)
        Me.Controls.Add(Me.BtnImprimir)
        Me.Controls.Add(Me.BtnSalir)
        Me.Name = "FrmListaPrecioResumen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Resumen Lista de Precios"
        CType(Me.DgvResumen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents CmbLista As System.Windows.Forms.ComboBox
    Friend WithEvents BtnConsultar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LblVigencia As DevComponents.DotNetBar.LabelX
    Friend WithEvents DgvResumen As System.Windows.Forms.DataGridView
    Friend WithEvents BtnImprimir As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnSalir As DevComponents.DotNetBar.ButtonX
End Class
