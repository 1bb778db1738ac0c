<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmImportar_Doc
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
        Me.LblCarpeta = New DevComponents.DotNetBar.LabelX()
        Me.LblArchivo = New DevComponents.DotNetBar.LabelX()
        Me.TxtArchivo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LblTipo = New DevComponents.DotNetBar.LabelX()
        Me.CmbTipo = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.BtnImportar = New DevComponents.DotNetBar.ButtonX()
        Me.TxtMensajes = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.SuspendLayout()
        '
        'LblCarpeta
        '
        Me.LblCarpeta.Text = ""
        Me.LblCarpeta.Location = New System.Drawing.Point(12, 12)
        Me.LblCarpeta.Name = "LblCarpeta"
        Me.LblCarpeta.Size = New System.Drawing.Size(456, 20)
        Me.LblCarpeta.TabIndex = 0
        '
        'LblArchivo
        '
        Me.LblArchivo.Text = "Archivo"
        Me.LblArchivo.Location = New System.Drawing.Point(12, 40)
        Me.LblArchivo.Name = "LblArchivo"
        Me.LblArchivo.Size = New System.Drawing.Size(60, 20)
        Me.LblArchivo.TabIndex = 1
        '
        'TxtArchivo
        '
        Me.TxtArchivo.Location = New System.Drawing.Point(76, 40)
        Me.TxtArchivo.Name = "TxtArchivo"
        Me.TxtArchivo.Size = New System.Drawing.Size(392, 20)
        Me.TxtArchivo.TabIndex = 2
        '
        'LblTipo
        '
        Me.LblTipo.Text = "Contiene"
        Me.LblTipo.Location = New System.Drawing.Point(12, 66)
        Me.LblTipo.Name = "LblTipo"
        Me.LblTipo.Size = New System.Drawing.Size(60, 20)
        Me.LblTipo.TabIndex = 3
        '
        'CmbTipo
        '
        Me.CmbTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTipo.Items.AddRange(New Object() {"Encabezados", "Detalle"})
        Me.CmbTipo.Location = New System.Drawing.Point(76, 66)
        Me.CmbTipo.Name = "CmbTipo"
        Me.CmbTipo.Size = New System.Drawing.Size(160, 20)
        Me.CmbTipo.TabIndex = 4
        '
        'BtnImportar
        '
        Me.BtnImportar.Text = "Importar"
        Me.BtnImportar.Location = New System.Drawing.Point(368, 64)
        Me.BtnImportar.Name = "BtnImportar"
        Me.BtnImportar.Size = New System.Drawing.Size(100, 26)
        Me.BtnImportar.TabIndex = 5
        '
        'TxtMensajes
        '
        Me.TxtMensajes.Multiline = True
        Me.TxtMensajes.ReadOnly = True
        Me.TxtMensajes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtMensajes.Location = New System.Drawing.Point(12, 98)
        Me.TxtMensajes.Name = "TxtMensajes"
        Me.TxtMensajes.Size = New System.Drawing.Size(456, 180)
        Me.TxtMensajes.TabIndex = 6
        '
        'FrmImportar_Doc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(480, 290)
        Me.Controls.Add(Me.LblCarpeta)
        Me.Controls.Add(Me.LblArchivo)
        Me.Controls.Add(Me.TxtArchivo)
        Me.Controls.Add(Me.LblTipo)
        Me.Controls.Add(Me.CmbTipo)
        Me.Controls.Add(Me.BtnImportar)
        Me.Controls.Add(Me.TxtMensajes)
        Me.Name = "FrmImportar_Doc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Importar Documentos"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblCarpeta As DevComponents.DotNetBar.LabelX
    Friend WithEvents LblArchivo As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtArchivo As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LblTipo As DevComponents.DotNetBar.LabelX
    Friend WithEvents CmbTipo As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents BtnImportar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TxtMensajes As DevComponents.DotNetBar.Controls.TextBoxX
End Class
