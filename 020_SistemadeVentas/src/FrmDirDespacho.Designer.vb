<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDirDespacho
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
        Me.LabelXCoddes = New DevComponents.DotNetBar.LabelX()
        Me.TxtCoddes = New System.Windows.Forms.TextBox()
        Me.LabelXDirdes = New DevComponents.DotNetBar.LabelX()
        Me.TxtDirdes = New System.Windows.Forms.TextBox()
        Me.LabelXComdes = New DevComponents.DotNetBar.LabelX()
        Me.CmbComdes = New System.Windows.Forms.ComboBox()
        Me.LabelXCiudes = New DevComponents.DotNetBar.LabelX()
        Me.TxtCiudes = New System.Windows.Forms.TextBox()
        Me.LabelXRegdes = New DevComponents.DotNetBar.LabelX()
        Me.TxtRegdes = New System.Windows.Forms.TextBox()
        Me.DgvDespachos = New System.Windows.Forms.DataGridView()
        Me.BtnNuevo = New DevComponents.DotNetBar.ButtonX()
        Me.BtnGrabar = New DevComponents.DotNetBar.ButtonX()
        Me.BtnEliminar = New DevComponents.DotNetBar.ButtonX()
        Me.SuspendLayout()
        '
        'LabelXCoddes
        '
        Me.LabelXCoddes.Location = New System.Drawing.Point(10, 12)
        Me.LabelXCoddes.Name = "LabelXCoddes"
        Me.LabelXCoddes.Size = New System.Drawing.Size(90, 20)
        Me.LabelXCoddes.Text = "Código"
        '
        'TxtCoddes
        '
        Me.TxtCoddes.Location = New System.Drawing.Point(105, 12)
        Me.TxtCoddes.Name = "TxtCoddes"
        Me.TxtCoddes.Size = New System.Drawing.Size(60, 20)
        Me.TxtCoddes.ReadOnly = True
        '
        'LabelXDirdes
        '
        Me.LabelXDirdes.Location = New System.Drawing.Point(10, 37)
        Me.LabelXDirdes.Name = "LabelXDirdes"
        Me.LabelXDirdes.Size = New System.Drawing.Size(90, 20)
        Me.LabelXDirdes.Text = "Dirección"
        '
        'TxtDirdes
        '
        Me.TxtDirdes.Location = New System.Drawing.Point(105, 37)
        Me.TxtDirdes.Name = "TxtDirdes"
        Me.TxtDirdes.Size = New System.Drawing.Size(230, 20)
        '
        'LabelXComdes
        '
        Me.LabelXComdes.Location = New System.Drawing.Point(10, 62)
        Me.LabelXComdes.Name = "LabelXComdes"
        Me.LabelXComdes.Size = New System.Drawing.Size(90, 20)
        Me.LabelXComdes.Text = "Comuna"
        '
        'CmbComdes
        '
        Me.CmbComdes.Location = New System.Drawing.Point(105, 62)
        Me.CmbComdes.Name = "CmbComdes"
        Me.CmbComdes.Size = New System.Drawing.Size(230, 20)
        Me.CmbComdes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'LabelXCiudes
        '
        Me.LabelXCiudes.Location = New System.Drawing.Point(10, 87)
        Me.LabelXCiudes.Name = "LabelXCiudes"
        Me.LabelXCiudes.Size = New System.Drawing.Size(90, 20)
        Me.LabelXCiudes.Text = "Ciudad"
        '
        'TxtCiudes
        '
        Me.TxtCiudes.Location = New System.Drawing.Point(105, 87)
        Me.TxtCiudes.Name = "TxtCiudes"
        Me.TxtCiudes.Size = New System.Drawing.Size(230, 20)
        '
        'LabelXRegdes
        '
        Me.LabelXRegdes.Location = New System.Drawing.Point(10, 112)
        Me.LabelXRegdes.Name = "LabelXRegdes"
        Me.LabelXRegdes.Size = New System.Drawing.Size(90, 20)
        Me.LabelXRegdes.Text = "Región"
        '
        'TxtRegdes
        '
        Me.TxtRegdes.Location = New System.Drawing.Point(105, 112)
        Me.TxtRegdes.Name = "TxtRegdes"
        Me.TxtRegdes.Size = New System.Drawing.Size(230, 20)
        '
        'DgvDespachos
        '
        Me.DgvDespachos.AllowUserToAddRows = False
        Me.DgvDespachos.AllowUserToDeleteRows = False
        Me.DgvDespachos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DgvDespachos.BackgroundColor = System.Drawing.Color.White
        Me.DgvDespachos.Location = New System.Drawing.Point(350, 12)
        Me.DgvDespachos.MultiSelect = False
        Me.DgvDespachos.Name = "DgvDespachos"
        Me.DgvDespachos.ReadOnly = True
        Me.DgvDespachos.RowHeadersVisible = False
        Me.DgvDespachos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvDespachos.Size = New System.Drawing.Size(338, 306)
        '
        'BtnNuevo
        '
        Me.BtnNuevo.Location = New System.Drawing.Point(10, 150)
        Me.BtnNuevo.Name = "BtnNuevo"
        Me.BtnNuevo.Size = New System.Drawing.Size(110, 25)
        Me.BtnNuevo.Text = "Nueva"
        '
        'BtnGrabar
        '
        Me.BtnGrabar.Location = New System.Drawing.Point(125, 150)
        Me.BtnGrabar.Name = "BtnGrabar"
        Me.BtnGrabar.Size = New System.Drawing.Size(110, 25)
        Me.BtnGrabar.Text = "Grabar"
        '
        'BtnEliminar
        '
        Me.BtnEliminar.Location = New System.Drawing.Point(240, 150)
        Me.BtnEliminar.Name = "BtnEliminar"
        Me.BtnEliminar.Size = New System.Drawing.Size(110, 25)
        Me.BtnEliminar.Text = "Eliminar"
        '
        'FrmDirDespacho
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 330)
        Me.Controls.Add(Me.LabelXCoddes)
        Me.Controls.Add(Me.TxtCoddes)
        Me.Controls.Add(Me.LabelXDirdes)
        Me.Controls.Add(Me.TxtDirdes)
        Me.Controls.Add(Me.LabelXComdes)
        Me.Controls.Add(Me.CmbComdes)
        Me.Controls.Add(Me.LabelXCiudes)
        Me.Controls.Add(Me.TxtCiudes)
        Me.Controls.Add(Me.LabelXRegdes)
        Me.Controls.Add(Me.TxtRegdes)
        Me.Controls.Add(Me.DgvDespachos)
        Me.Controls.Add(Me.BtnNuevo)
        Me.Controls.Add(Me.BtnGrabar)
        Me.Controls.Add(Me.BtnEliminar)
        Me.Name = "FrmDirDespacho"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Despachos Cliente"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelXCoddes As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtCoddes As System.Windows.Forms.TextBox
    Friend WithEvents LabelXDirdes As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtDirdes As System.Windows.Forms.TextBox
    Friend WithEvents LabelXComdes As DevComponents.DotNetBar.LabelX
    Friend WithEvents CmbComdes As System.Windows.Forms.ComboBox
    Friend WithEvents LabelXCiudes As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtCiudes As System.Windows.Forms.TextBox
    Friend WithEvents LabelXRegdes As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtRegdes As System.Windows.Forms.TextBox
    Friend WithEvents DgvDespachos As System.Windows.Forms.DataGridView
    Friend WithEvents BtnNuevo As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnGrabar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnEliminar As DevComponents.DotNetBar.ButtonX
End Class
