<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmActividad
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
        Me.TxtIdActividad = New System.Windows.Forms.TextBox()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.TxtIdOportunidad = New System.Windows.Forms.TextBox()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.TxtTipo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.BtnTipo = New DevComponents.DotNetBar.ButtonX()
        Me.LblTipo = New DevComponents.DotNetBar.LabelX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.DtpVencimiento = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.ChkRealizada = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.TxtResumen = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.TxtComentario = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.BtnGrabar = New DevComponents.DotNetBar.ButtonX()
        Me.SuspendLayout()
        '
        'LabelX1
        '
        Me.LabelX1.Location = New System.Drawing.Point(12, 12)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(90, 20)
        Me.LabelX1.TabIndex = 0
        Me.LabelX1.Text = "Actividad"
        '
        'TxtIdActividad
        '
        Me.TxtIdActividad.ReadOnly = True
        Me.TxtIdActividad.Location = New System.Drawing.Point(108, 12)
        Me.TxtIdActividad.Name = "TxtIdActividad"
        Me.TxtIdActividad.Size = New System.Drawing.Size(80, 20)
        Me.TxtIdActividad.TabIndex = 1
        '
        'LabelX2
        '
        Me.LabelX2.Location = New System.Drawing.Point(200, 12)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(80, 20)
        Me.LabelX2.TabIndex = 2
        Me.LabelX2.Text = "Oportunidad"
        '
        'TxtIdOportunidad
        '
        Me.TxtIdOportunidad.ReadOnly = True
        Me.TxtIdOportunidad.Location = New System.Drawing.Point(286, 12)
        Me.TxtIdOportunidad.Name = "TxtIdOportunidad"
        Me.TxtIdOportunidad.Size = New System.Drawing.Size(86, 20)
        Me.TxtIdOportunidad.TabIndex = 3
        '
        'LabelX3
        '
        Me.LabelX3.Location = New System.Drawing.Point(12, 40)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(90, 20)
        Me.LabelX3.TabIndex = 4
        Me.LabelX3.Text = "Tipo"
        '
        'TxtTipo
        '
        Me.TxtTipo.ReadOnly = True
        Me.TxtTipo.Location = New System.Drawing.Point(108, 40)
        Me.TxtTipo.Name = "TxtTipo"
        Me.TxtTipo.Size = New System.Drawing.Size(50, 20)
        Me.TxtTipo.TabIndex = 5
        '
        'BtnTipo
        '
        Me.BtnTipo.Location = New System.Drawing.Point(164, 40)
        Me.BtnTipo.Name = "BtnTipo"
        Me.BtnTipo.Size = New System.Drawing.Size(26, 20)
        Me.BtnTipo.TabIndex = 6
        Me.BtnTipo.Text = "..."
        '
        'LblTipo
        '
        Me.LblTipo.Location = New System.Drawing.Point(196, 40)
        Me.LblTipo.Name = "LblTipo"
        Me.LblTipo.Size = New System.Drawing.Size(176, 20)
        Me.LblTipo.TabIndex = 7
        Me.LblTipo.Text = ""
        '
        'LabelX4
        '
        Me.LabelX4.Location = New System.Drawing.Point(12, 68)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(90, 20)
        Me.LabelX4.TabIndex = 8
        Me.LabelX4.Text = "Vencimiento"
        '
        'DtpVencimiento
        '
        Me.DtpVencimiento.Format = DevComponents.Editors.eDateTimePickerFormat.Short
        Me.DtpVencimiento.Location = New System.Drawing.Point(108, 68)
        Me.DtpVencimiento.Name = "DtpVencimiento"
        Me.DtpVencimiento.Size = New System.Drawing.Size(110, 20)
        Me.DtpVencimiento.TabIndex = 9
        '
        'ChkRealizada
        '
        Me.ChkRealizada.Location = New System.Drawing.Point(240, 68)
        Me.ChkRealizada.Name = "ChkRealizada"
        Me.ChkRealizada.Size = New System.Drawing.Size(132, 20)
        Me.ChkRealizada.TabIndex = 10
        Me.ChkRealizada.Text = "Realizada"
        '
        'LabelX5
        '
        Me.LabelX5.Location = New System.Drawing.Point(12, 96)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(90, 20)
        Me.LabelX5.TabIndex = 11
        Me.LabelX5.Text = "Resumen"
        '
        'TxtResumen
        '
        Me.TxtResumen.MaxLength = 200
        Me.TxtResumen.Location = New System.Drawing.Point(108, 96)
        Me.TxtResumen.Name = "TxtResumen"
        Me.TxtResumen.Size = New System.Drawing.Size(264, 20)
        Me.TxtResumen.TabIndex = 12
        '
        'LabelX6
        '
        Me.LabelX6.Location = New System.Drawing.Point(12, 124)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(90, 20)
        Me.LabelX6.TabIndex = 13
        Me.LabelX6.Text = "Comentario"
        '
        'TxtComentario
        '
        Me.TxtComentario.MaxLength = 500
        Me.TxtComentario.Multiline = True
        Me.TxtComentario.Location = New System.Drawing.Point(108, 124)
        Me.TxtComentario.Name = "TxtComentario"
        Me.TxtComentario.Size = New System.Drawing.Size(264, 60)
        Me.TxtComentario.TabIndex = 14
        '
        'BtnGrabar
        '
        Me.BtnGrabar.Location = New System.Drawing.Point(287, 196)
        Me.BtnGrabar.Name = "BtnGrabar"
        Me.BtnGrabar.Size = New System.Drawing.Size(85, 28)
        Me.BtnGrabar.TabIndex = 15
        Me.BtnGrabar.Text = "Grabar"
        '
        'FrmActividad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 236)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.TxtIdActividad)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.TxtIdOportunidad)
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.TxtTipo)
        Me.Controls.Add(Me.BtnTipo)
        Me.Controls.Add(Me.LblTipo)
        Me.Controls.Add(Me.LabelX4)
        Me.Controls.Add(Me.DtpVencimiento)
        Me.Controls.Add(Me.ChkRealizada)
        Me.Controls.Add(Me.LabelX5)
        Me.Controls.Add(Me.TxtResumen)
        Me.Controls.Add(Me.LabelX6)
        Me.Controls.Add(Me.TxtComentario)
        Me.Controls.Add(Me.BtnGrabar)
        Me.Name = "FrmActividad"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Actividad"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtIdActividad As System.Windows.Forms.TextBox
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtIdOportunidad As System.Windows.Forms.TextBox
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtTipo As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents BtnTipo As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LblTipo As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents DtpVencimiento As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents ChkRealizada As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtResumen As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtComentario As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents BtnGrabar As DevComponents.DotNetBar.ButtonX
End Class
