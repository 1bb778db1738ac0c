<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmListaPrecioHistorico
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
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.TxtCodBus = New System.Windows.Forms.TextBox()
        Me.BtnConsultar = New DevComponents.DotNetBar.ButtonX()
        Me.DgvHistorico = New System.Windows.Forms.DataGridView()
        Me.BtnSalir = New DevComponents.DotNetBar.ButtonX()
        CType(Me.DgvHistorico, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'LabelX2
        '
        Me.LabelX2.Location = New System.Drawing.Point(305, 12)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(60, 20)
        Me.LabelX2.TabIndex = 2
        Me.LabelX2.Text = "Artículo"
        '
        'TxtCodBus
        '
        Me.TxtCodBus.Location = New System.Drawing.Point(370, 12)
        Me.TxtCodBus.Name = "TxtCodBus"
        Me.TxtCodBus.Size = New System.Drawing.Size(120, 20)
        Me.TxtCodBus.TabIndex = 3
        '
        'BtnConsultar
        '
        Me.BtnConsultar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnConsultar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnConsultar.Location = New System.Drawing.Point(500, 10)
        Me.BtnConsultar.Name = "BtnConsultar"
        Me.BtnConsultar.Size = New System.Drawing.Size(80, 23)
        Me.BtnConsultar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.BtnConsultar.TabIndex = 4
        Me.BtnConsultar.Text = "Consultar"
        '
        'DgvHistorico
        '
        Me.DgvHistorico.AllowUserToAddRows = False
        Me.DgvHistorico.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvHistorico.ReadOnly = True
        Me.DgvHistorico.Location = New System.Drawing.Point(12, 42)
        Me.DgvHistorico.Name = "DgvHistorico"
        Me.DgvHistorico.Size = New System.Drawing.Size(596, 320)
        Me.DgvHistorico.TabIndex = 5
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
        'FrmListaPrecioHistorico
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(620, 400)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.CmbLista)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.TxtCodBus)
        Me.Controls.Add(Me.BtnConsultar)
        Me.Controls.Add(Me.DgvHistorico)
        Me.Controls.Add(Me.BtnSalir)
        Me.Name = "FrmListaPrecioHistorico"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Precios Históricos"
        CType(Me.DgvHistorico, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents CmbLista As System.Windows.Forms.ComboBox
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtCodBus As System.Windows.Forms.TextBox
    Friend WithEvents BtnConsultar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents DgvHistorico As System.Windows.Forms.DataGridView
    Friend WithEvents BtnSalir As DevComponents.DotNetBar.ButtonX
End Class
