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
        Me.DgvDirecciones = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.TxtDirdes = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.TxtComdes = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.TxtCiudes = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.TxtRegdes = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.BtnNuevo = New DevComponents.DotNetBar.ButtonX()
        Me.BtnGrabar = New DevComponents.DotNetBar.ButtonX()
        Me.BtnEliminar = New DevComponents.DotNetBar.ButtonX()
        Me.SuspendLayout()
        '
        'DgvDirecciones
        '
        Me.DgvDirecciones.Location = New System.Drawing.Point(12, 12)
        Me.DgvDirecciones.Name = "DgvDirecciones"
        Me.DgvDirecciones.Size = New System.Drawing.Size(560, 180)
        Me.DgvDirecciones.TabIndex = 0
        Me.DgvDirecciones.ReadOnly = True
        Me.DgvDirecciones.AllowUserToAddRows = False
        Me.DgvDirecciones.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'LabelX1
        '
        Me.LabelX1.Location = New System.Drawing.Point(12, 202)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(80, 20)
        Me.LabelX1.TabIndex = 1
        Me.LabelX1.Text = "Dirección"
        '
        'TxtDirdes
        '
        Me.TxtDirdes.Location = New System.Drawing.Point(96, 202)
        Me.TxtDirdes.Name = "TxtDirdes"
        Me.TxtDirdes.Size = New System.Drawing.Size(476, 20)
        Me.TxtDirdes.TabIndex = 2
        '
        'LabelX2
        '
        Me.LabelX2.Location = New System.Drawing.Point(12, 228)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(80, 20)
        Me.LabelX2.TabIndex = 3
        Me.LabelX2.Text = "Comuna"
        '
        'TxtComdes
        '
        Me.TxtComdes.Location = New System.Drawing.Point(96, 228)
        Me.TxtComdes.Name = "TxtComdes"
        Me.TxtComdes.Size = New System.Drawing.Size(180, 20)
        Me.TxtComdes.TabIndex = 4
        '
        'LabelX3
        '
        Me.LabelX3.Location = New System.Drawing.Point(292, 228)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(70, 20)
        Me.LabelX3.TabIndex = 5
        Me.LabelX3.Text = "Ciudad"
        '
        'TxtCiudes
        '
        Me.TxtCiudes.Location = New System.Drawing.Point(366, 228)
        Me.TxtCiudes.Name = "TxtCiudes"
        Me.TxtCiudes.Size = New System.Drawing.Size(206, 20)
        Me.TxtCiudes.TabIndex = 6
        '
        'LabelX4
        '
        Me.LabelX4.Location = New System.Drawing.Point(12, 254)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(80, 20)
        Me.LabelX4.TabIndex = 7
        Me.LabelX4.Text = "Región"
        '
        'TxtRegdes
        '
        Me.TxtRegdes.Location = New System.Drawing.Point(96, 254)
        Me.TxtRegdes.Name = "TxtRegdes"
        Me.TxtRegdes.Size = New System.Drawing.Size(180, 20)
        Me.TxtRegdes.TabIndex = 8
        '
        'BtnNuevo
        '
        Me.BtnNuevo.Location = New System.Drawing.Point(294, 290)
        Me.BtnNuevo.Name = "BtnNuevo"
        Me.BtnNuevo.Size = New System.Drawing.Size(90, 26)
        Me.BtnNuevo.TabIndex = 9
        Me.BtnNuevo.Text = "Nuevo"
        '
        'BtnGrabar
        '
        Me.BtnGrabar.Location = New System.Drawing.Point(388, 290)
        Me.BtnGrabar.Name = "BtnGrabar"
        Me.BtnGrabar.Size = New System.Drawing.Size(90, 26)
        Me.BtnGrabar.TabIndex = 10
        Me.BtnGrabar.Text = "Grabar"
        '
        'BtnEliminar
        '
        Me.BtnEliminar.Location = New System.Drawing.Point(482, 290)
        Me.BtnEliminar.Name = "BtnEliminar"
        Me.BtnEliminar.Size = New System.Drawing.Size(90, 26)
        Me.BtnEliminar.TabIndex = 11
        Me.BtnEliminar.Text = "Eliminar"
        '
        'FrmDirDespacho
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 328)
        Me.Controls.Add(Me.DgvDirecciones)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.TxtDirdes)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.TxtComdes)
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.TxtCiudes)
        Me.Controls.Add(Me.LabelX4)
        Me.Controls.Add(Me.TxtRegdes)
        Me.Controls.Add(Me.BtnNuevo)
        Me.Controls.Add(Me.BtnGrabar)
        Me.Controls.Add(Me.BtnEliminar)
        Me.Name = "FrmDirDespacho"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Despachos Cliente"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DgvDirecciones As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtDirdes As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtComdes As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtCiudes As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtRegdes As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents BtnNuevo As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnGrabar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnEliminar As DevComponents.DotNetBar.ButtonX
End Class
