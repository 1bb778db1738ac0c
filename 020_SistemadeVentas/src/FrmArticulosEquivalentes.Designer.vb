<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmArticulosEquivalentes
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
        Me.TxtCodigo = New System.Windows.Forms.TextBox()
        Me.LblNomArt = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.TxtEquivalente = New System.Windows.Forms.TextBox()
        Me.BtnAgregar = New DevComponents.DotNetBar.ButtonX()
        Me.BtnConsultar = New DevComponents.DotNetBar.ButtonX()
        Me.BtnSalir = New DevComponents.DotNetBar.ButtonX()
        Me.SuspendLayout()
        '
        'LabelX1
        '
        Me.LabelX1.Location = New System.Drawing.Point(12, 12)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(90, 20)
        Me.LabelX1.TabIndex = 0
        Me.LabelX1.Text = "Artículo"
        '
        'TxtCodigo
        '
        Me.TxtCodigo.Location = New System.Drawing.Point(105, 12)
        Me.TxtCodigo.Name = "TxtCodigo"
        Me.TxtCodigo.Size = New System.Drawing.Size(120, 20)
        Me.TxtCodigo.TabIndex = 1
        '
        'LblNomArt
        '
        Me.LblNomArt.Location = New System.Drawing.Point(230, 12)
        Me.LblNomArt.Name = "LblNomArt"
        Me.LblNomArt.Size = New System.Drawing.Size(240, 20)
        Me.LblNomArt.TabIndex = 2
        Me.LblNomArt.Text = ""
        '
        'LabelX2
        '
        Me.LabelX2.Location = New System.Drawing.Point(12, 40)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(90, 20)
        Me.LabelX2.TabIndex = 3
        Me.LabelX2.Text = "Equivalente"
        '
        'TxtEquivalente
        '
        Me.TxtEquivalente.Location = New System.Drawing.Point(105, 40)
        Me.TxtEquivalente.Name = "TxtEquivalente"
        Me.TxtEquivalente.Size = New System.Drawing.Size(120, 20)
        Me.TxtEquivalente.TabIndex = 4
        '
        'BtnAgregar
        '
        Me.BtnAgregar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnAgregar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnAgregar.Location = New System.Drawing.Point(230, 40)
        Me.BtnAgregar.Name = "BtnAgregar"
        Me.BtnAgregar.Size = New System.Drawing.Size(80, 23)
        Me.BtnAgregar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.BtnAgregar.TabIndex = 5
        Me.BtnAgregar.Text = "Agregar"
        '
        'BtnConsultar
        '
        Me.BtnConsultar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnConsultar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnConsultar.Location = New System.Drawing.Point(12, 95)
        Me.BtnConsultar.Name = "BtnConsultar"
        Me.BtnConsultar.Size = New System.Drawing.Size(80, 23)
        Me.BtnConsultar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.BtnConsultar.TabIndex = 6
        Me.BtnConsultar.Text = "Consultar"
        '
        'BtnSalir
        '
        Me.BtnSalir.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnSalir.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnSalir.Location = New System.Drawing.Point(390, 95)
        Me.BtnSalir.Name = "BtnSalir"
        Me.BtnSalir.Size = New System.Drawing.Size(80, 23)
        Me.BtnSalir.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.BtnSalir.TabIndex = 7
        Me.BtnSalir.Text = "Salir"
        '
        'FrmArticulosEquivalentes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(480, 130)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.TxtCodigo)
        Me.Controls.Add(Me.LblNomArt)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.TxtEquivalente)
        Me.Controls.Add(Me.BtnAgregar)
        Me.Controls.Add(Me.BtnConsultar)
        Me.Controls.Add(Me.BtnSalir)
        Me.Name = "FrmArticulosEquivalentes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Artículos Equivalentes"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents LblNomArt As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtEquivalente As System.Windows.Forms.TextBox
    Friend WithEvents BtnAgregar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnConsultar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnSalir As DevComponents.DotNetBar.ButtonX
End Class
