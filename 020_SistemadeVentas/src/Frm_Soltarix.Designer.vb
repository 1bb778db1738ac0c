<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Frm_Soltarix
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.RtbMessage = New DevComponents.DotNetBar.Controls.RichTextBoxEx()
        Me.BtnCancelar = New DevComponents.DotNetBar.ButtonX()
        Me.SuspendLayout()
        '
        'LabelX1
        '
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX1.ForeColor = System.Drawing.Color.Black
        Me.LabelX1.Location = New System.Drawing.Point(12, 12)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.SingleLineColor = System.Drawing.SystemColors.ControlDarkDark
        Me.LabelX1.Size = New System.Drawing.Size(564, 23)
        Me.LabelX1.TabIndex = 1
        Me.LabelX1.Text = "Procesando..."
        '
        'RtbMessage
        '
        '
        '
        '
        Me.RtbMessage.BackgroundStyle.Class = "RichTextBoxBorder"
        Me.RtbMessage.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RtbMessage.Location = New System.Drawing.Point(12, 41)
        Me.RtbMessage.Name = "RtbMessage"
        Me.RtbMessage.Size = New System.Drawing.Size(564, 143)
        Me.RtbMessage.TabIndex = 3
        '
        'BtnCancelar
        '
        Me.BtnCancelar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnCancelar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnCancelar.Location = New System.Drawing.Point(12, 190)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(99, 29)
        Me.BtnCancelar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnCancelar.TabIndex = 4
        Me.BtnCancelar.Text = "Cancelar"
        '
        'Frm_Soltarix
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(588, 222)
        Me.Controls.Add(Me.BtnCancelar)
        Me.Controls.Add(Me.RtbMessage)
        Me.Controls.Add(Me.LabelX1)
        Me.DoubleBuffered = True
        Me.MaximumSize = New System.Drawing.Size(604, 261)
        Me.MinimumSize = New System.Drawing.Size(604, 261)
        Me.Name = "Frm_Soltarix"
        Me.Text = "Frm_Soltarix"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LabelX1 As LabelX
    Friend WithEvents RtbMessage As DevComponents.DotNetBar.Controls.RichTextBoxEx
    Friend WithEvents BtnCancelar As ButtonX
End Class
