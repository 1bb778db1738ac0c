<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEtiquetasArticulo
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
        Me.TxtCodigos = New System.Windows.Forms.TextBox()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.CmbLista = New System.Windows.Forms.ComboBox()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.NumCantidad = New System.Windows.Forms.NumericUpDown()
        Me.ChkQR = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.BtnImprimir = New DevComponents.DotNetBar.ButtonX()
        Me.BtnSalir = New DevComponents.DotNetBar.ButtonX()
        CType(Me.NumCantidad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelX1
        '
        Me.LabelX1.Location = New System.Drawing.Point(12, 12)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(80, 20)
        Me.LabelX1.TabIndex = 0
        Me.LabelX1.Text = "Artículos"
        '
        'TxtCodigos
        '
        Me.TxtCodigos.Location = New System.Drawing.Point(95, 12)
        Me.TxtCodigos.Name = "TxtCodigos"
        Me.TxtCodigos.Size = New System.Drawing.Size(310, 20)
        Me.TxtCodigos.TabIndex = 1
        '
        'LabelX2
        '
        Me.LabelX2.Location = New System.Drawing.Point(12, 40)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(80, 20)
        Me.LabelX2.TabIndex = 2
        Me.LabelX2.Text = "Lista Precio"
        '
        'CmbLista
        '
        Me.CmbLista.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbLista.Location = New System.Drawing.Point(95, 40)
        Me.CmbLista.Name = "CmbLista"
        Me.CmbLista.Size = New System.Drawing.Size(200, 21)
        Me.CmbLista.TabIndex = 3
        '
        'LabelX3
        '
        Me.LabelX3.Location = New System.Drawing.Point(12, 68)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(80, 20)
        Me.LabelX3.TabIndex = 4
        Me.LabelX3.Text = "Cantidad"
        '
        'NumCantidad
        '
        Me.NumCantidad.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumCantidad.Location = New System.Drawing.Point(95, 68)
        Me.NumCantidad.Name = "NumCantidad"
        Me.NumCantidad.Size = New System.Drawing.Size(60, 20)
        Me.NumCantidad.TabIndex = 5
        Me.NumCantidad.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumCantidad.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'ChkQR
        '
        Me.ChkQR.Location = New System.Drawing.Point(170, 68)
        Me.ChkQR.Name = "ChkQR"
        Me.ChkQR.Size = New System.Drawing.Size(100, 20)
        Me.ChkQR.TabIndex = 6
        Me.ChkQR.Text = "Código QR"
        '
        'BtnImprimir
        '
        Me.BtnImprimir.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnImprimir.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnImprimir.Location = New System.Drawing.Point(12, 115)
        Me.BtnImprimir.Name = "BtnImprimir"
        Me.BtnImprimir.Size = New System.Drawing.Size(80, 23)
        Me.BtnImprimir.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.BtnImprimir.TabIndex = 7
        Me.BtnImprimir.Text = "Imprimir"
        '
        'BtnSalir
        '
        Me.BtnSalir.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnSalir.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnSalir.Location = New System.Drawing.Point(325, 115)
        Me.BtnSalir.Name = "BtnSalir"
        Me.BtnSalir.Size = New System.Drawing.Size(80, 23)
        Me.BtnSalir.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.BtnSalir.TabIndex = 8
        Me.BtnSalir.Text = "Salir"
        '
        'FrmEtiquetasArticulo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 150)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.TxtCodigos)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.CmbLista)
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.NumCantidad)
        Me.Controls.Add(Me.ChkQR)
        Me.Controls.Add(Me.BtnImprimir)
        Me.Controls.Add(Me.BtnSalir)
        Me.Name = "FrmEtiquetasArticulo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Etiquetas de Artículos"
        CType(Me.NumCantidad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtCodigos As System.Windows.Forms.TextBox
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents CmbLista As System.Windows.Forms.ComboBox
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents NumCantidad As System.Windows.Forms.NumericUpDown
    Friend WithEvents ChkQR As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents BtnImprimir As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnSalir As DevComponents.DotNetBar.ButtonX
End Class
