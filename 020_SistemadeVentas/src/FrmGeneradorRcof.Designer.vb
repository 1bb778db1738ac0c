<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmGeneradorRcof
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
        Me.LblFecha = New DevComponents.DotNetBar.LabelX()
        Me.DtpFecha = New System.Windows.Forms.DateTimePicker()
        Me.DgvResumen = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.BtnGenerar = New DevComponents.DotNetBar.ButtonX()
        Me.SuspendLayout()
        '
        'LblFecha
        '
        Me.LblFecha.BackColor = System.Drawing.Color.Transparent
        Me.LblFecha.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblFecha.Location = New System.Drawing.Point(12, 12)
        Me.LblFecha.Name = "LblFecha"
        Me.LblFecha.Size = New System.Drawing.Size(100, 23)
        Me.LblFecha.TabIndex = 0
        Me.LblFecha.Text = "Fecha contable"
        '
        'DtpFecha
        '
        Me.DtpFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpFecha.Location = New System.Drawing.Point(118, 14)
        Me.DtpFecha.Name = "DtpFecha"
        Me.DtpFecha.Size = New System.Drawing.Size(100, 20)
        Me.DtpFecha.TabIndex = 1
        '
        'DgvResumen
        '
        Me.DgvResumen.AllowUserToAddRows = False
        Me.DgvResumen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvResumen.ReadOnly = True
        Me.DgvResumen.Location = New System.Drawing.Point(12, 45)
        Me.DgvResumen.Name = "DgvResumen"
        Me.DgvResumen.Size = New System.Drawing.Size(536, 200)
        Me.DgvResumen.TabIndex = 2
        '
        'BtnGenerar
        '
        Me.BtnGenerar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnGenerar.ColorTable = DevComponents.DotNetBar.eButtonColor.Blue
        Me.BtnGenerar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnGenerar.Location = New System.Drawing.Point(428, 255)
        Me.BtnGenerar.Name = "BtnGenerar"
        Me.BtnGenerar.Size = New System.Drawing.Size(120, 30)
        Me.BtnGenerar.TabIndex = 3
        Me.BtnGenerar.Text = "Generar RCOF"
        '
        'FrmGeneradorRcof
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 300)
        Me.Controls.Add(Me.LblFecha)
        Me.Controls.Add(Me.DtpFecha)
        Me.Controls.Add(Me.DgvResumen)
        Me.Controls.Add(Me.BtnGenerar)
        Me.Name = "FrmGeneradorRcof"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Generador RCOF"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LblFecha As DevComponents.DotNetBar.LabelX
    Friend WithEvents DtpFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents DgvResumen As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents BtnGenerar As DevComponents.DotNetBar.ButtonX
End Class
