<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmExportar_Doc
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
        Me.CmbCual = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LblDesde = New DevComponents.DotNetBar.LabelX()
        Me.DtpDesde = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.IntDesde = New DevComponents.Editors.IntegerInput()
        Me.LblHasta = New DevComponents.DotNetBar.LabelX()
        Me.DtpHasta = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.IntHasta = New DevComponents.Editors.IntegerInput()
        Me.BtnExportar = New DevComponents.DotNetBar.ButtonX()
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
        'CmbCual
        '
        Me.CmbCual.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCual.Items.AddRange(New Object() {"Por Fecha", "Por Número"})
        Me.CmbCual.Location = New System.Drawing.Point(12, 40)
        Me.CmbCual.Name = "CmbCual"
        Me.CmbCual.Size = New System.Drawing.Size(120, 20)
        Me.CmbCual.TabIndex = 1
        '
        'LblDesde
        '
        Me.LblDesde.Text = "Desde"
        Me.LblDesde.Location = New System.Drawing.Point(140, 40)
        Me.LblDesde.Name = "LblDesde"
        Me.LblDesde.Size = New System.Drawing.Size(44, 20)
        Me.LblDesde.TabIndex = 2
        '
        'DtpDesde
        '
        Me.DtpDesde.Format = DevComponents.Editors.eDateTimePickerFormat.[Short]
        Me.DtpDesde.Location = New System.Drawing.Point(188, 40)
        Me.DtpDesde.Name = "DtpDesde"
        Me.DtpDesde.Size = New System.Drawing.Size(110, 20)
        Me.DtpDesde.TabIndex = 3
        '
        'IntDesde
        '
        Me.IntDesde.Visible = False
        Me.IntDesde.Location = New System.Drawing.Point(188, 40)
        Me.IntDesde.Name = "IntDesde"
        Me.IntDesde.Size = New System.Drawing.Size(110, 20)
        Me.IntDesde.TabIndex = 4
        '
        'LblHasta
        '
        Me.LblHasta.Text = "Hasta"
        Me.LblHasta.Location = New System.Drawing.Point(306, 40)
        Me.LblHasta.Name = "LblHasta"
        Me.LblHasta.Size = New System.Drawing.Size(44, 20)
        Me.LblHasta.TabIndex = 5
        '
        'DtpHasta
        '
        Me.DtpHasta.Format = DevComponents.Editors.eDateTimePickerFormat.[Short]
        Me.DtpHasta.Location = New System.Drawing.Point(354, 40)
        Me.DtpHasta.Name = "DtpHasta"
        Me.DtpHasta.Size = New System.Drawing.Size(110, 20)
        Me.DtpHasta.TabIndex = 6
        '
        'IntHasta
        '
        Me.IntHasta.Visible = False
        Me.IntHasta.Location = New System.Drawing.Point(354, 40)
        Me.IntHasta.Name = "IntHasta"
        Me.IntHasta.Size = New System.Drawing.Size(110, 20)
        Me.IntHasta.TabIndex = 7
        '
        'BtnExportar
        '
        Me.BtnExportar.Text = "Exportar"
        Me.BtnExportar.Location = New System.Drawing.Point(12, 66)
        Me.BtnExportar.Name = "BtnExportar"
        Me.BtnExportar.Size = New System.Drawing.Size(100, 26)
        Me.BtnExportar.TabIndex = 8
        '
        'TxtMensajes
        '
        Me.TxtMensajes.Multiline = True
        Me.TxtMensajes.ReadOnly = True
        Me.TxtMensajes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtMensajes.Location = New System.Drawing.Point(12, 98)
        Me.TxtMensajes.Name = "TxtMensajes"
        Me.TxtMensajes.Size = New System.Drawing.Size(456, 180)
        Me.TxtMensajes.TabIndex = 9
        '
        'FrmExportar_Doc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(480, 290)
        Me.Controls.Add(Me.LblCarpeta)
        Me.Controls.Add(Me.CmbCual)
        Me.Controls.Add(Me.LblDesde)
        Me.Controls.Add(Me.DtpDesde)
        Me.Controls.Add(Me.IntDesde)
        Me.Controls.Add(Me.LblHasta)
        Me.Controls.Add(Me.DtpHasta)
        Me.Controls.Add(Me.IntHasta)
        Me.Controls.Add(Me.BtnExportar)
        Me.Controls.Add(Me.TxtMensajes)
        Me.Name = "FrmExportar_Doc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Exportar Documentos"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblCarpeta As DevComponents.DotNetBar.LabelX
    Friend WithEvents CmbCual As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LblDesde As DevComponents.DotNetBar.LabelX
    Friend WithEvents DtpDesde As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents IntDesde As DevComponents.Editors.IntegerInput
    Friend WithEvents LblHasta As DevComponents.DotNetBar.LabelX
    Friend WithEvents DtpHasta As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents IntHasta As DevComponents.Editors.IntegerInput
    Friend WithEvents BtnExportar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TxtMensajes As DevComponents.DotNetBar.Controls.TextBoxX
End Class
