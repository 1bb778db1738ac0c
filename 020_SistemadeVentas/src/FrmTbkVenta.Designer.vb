<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmTbkVenta
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.ProgressBarX1 = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblEstado = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtTiempoTranscurrido = New System.Windows.Forms.TextBox()
        Me.lblMontoVenta = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ProgressBarX1
        '
        Me.ProgressBarX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ProgressBarX1.Location = New System.Drawing.Point(8, 60)
        Me.ProgressBarX1.Margin = New System.Windows.Forms.Padding(4)
        Me.ProgressBarX1.Name = "ProgressBarX1"
        Me.ProgressBarX1.ProgressType = DevComponents.DotNetBar.eProgressItemType.Marquee
        Me.ProgressBarX1.Size = New System.Drawing.Size(762, 33)
        Me.ProgressBarX1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ProgressBarX1.TabIndex = 0
        Me.ProgressBarX1.Text = "ProgressBarX1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(444, 156)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(215, 25)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "Tiempo de operación"
        '
        'lblEstado
        '
        Me.lblEstado.AutoEllipsis = True
        Me.lblEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEstado.Location = New System.Drawing.Point(8, 102)
        Me.lblEstado.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(764, 41)
        Me.lblEstado.TabIndex = 34
        Me.lblEstado.Text = "Procesando..."
        Me.lblEstado.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label25.Location = New System.Drawing.Point(6, 178)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(264, 16)
        Me.Label25.TabIndex = 35
        Me.Label25.Text = "Cancelar desde el dispositivo Transbank"
        '
        'txtTiempoTranscurrido
        '
        Me.txtTiempoTranscurrido.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTiempoTranscurrido.Location = New System.Drawing.Point(678, 152)
        Me.txtTiempoTranscurrido.Name = "txtTiempoTranscurrido"
        Me.txtTiempoTranscurrido.ReadOnly = True
        Me.txtTiempoTranscurrido.Size = New System.Drawing.Size(92, 34)
        Me.txtTiempoTranscurrido.TabIndex = 36
        Me.txtTiempoTranscurrido.Text = "00:00"
        Me.txtTiempoTranscurrido.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblMontoVenta
        '
        Me.lblMontoVenta.AutoEllipsis = True
        Me.lblMontoVenta.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMontoVenta.Location = New System.Drawing.Point(6, 10)
        Me.lblMontoVenta.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMontoVenta.Name = "lblMontoVenta"
        Me.lblMontoVenta.Size = New System.Drawing.Size(764, 41)
        Me.lblMontoVenta.TabIndex = 34
        Me.lblMontoVenta.Text = "..."
        Me.lblMontoVenta.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmTbkVenta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(782, 203)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtTiempoTranscurrido)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.lblMontoVenta)
        Me.Controls.Add(Me.lblEstado)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ProgressBarX1)
        Me.DoubleBuffered = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(800, 250)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(800, 250)
        Me.Name = "FrmTbkVenta"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Asistente Transbank"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ProgressBarX1 As DevComponents.DotNetBar.Controls.ProgressBarX
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblEstado As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtTiempoTranscurrido As TextBox
    Friend WithEvents lblMontoVenta As Label
End Class
