<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAdicional_LineaDetallePro
    Inherits DevComponents.DotNetBar.Office2007Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Highlighter2 = New DevComponents.DotNetBar.Validator.Highlighter()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.dtpFecTer = New System.Windows.Forms.DateTimePicker()
        Me.dtpFecEnt = New System.Windows.Forms.DateTimePicker()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.CmbComdes = New System.Windows.Forms.ComboBox()
        Me.TxtComuna = New System.Windows.Forms.TextBox()
        Me.TxtCiudad = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.CmbCiudes = New System.Windows.Forms.ComboBox()
        Me.CmbDirdes = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Highlighter2
        '
        Me.Highlighter2.ContainerControl = Me
        Me.Highlighter2.FocusHighlightColor = DevComponents.DotNetBar.Validator.eHighlightColor.Orange
        Me.Highlighter2.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(663, 11)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(44, 14)
        Me.Label24.TabIndex = 36
        Me.Label24.Text = "Termino"
        '
        'dtpFecTer
        '
        Me.dtpFecTer.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFecTer.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFecTer.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFecTer.Location = New System.Drawing.Point(713, 8)
        Me.dtpFecTer.Name = "dtpFecTer"
        Me.dtpFecTer.Size = New System.Drawing.Size(115, 20)
        Me.dtpFecTer.TabIndex = 35
        '
        'dtpFecEnt
        '
        Me.dtpFecEnt.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFecEnt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFecEnt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFecEnt.Location = New System.Drawing.Point(542, 8)
        Me.dtpFecEnt.Name = "dtpFecEnt"
        Me.dtpFecEnt.Size = New System.Drawing.Size(115, 20)
        Me.dtpFecEnt.TabIndex = 33
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(492, 11)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(44, 14)
        Me.Label23.TabIndex = 34
        Me.Label23.Text = "Entrega"
        '
        'CmbComdes
        '
        Me.CmbComdes.FormattingEnabled = True
        Me.CmbComdes.Location = New System.Drawing.Point(542, 35)
        Me.CmbComdes.Name = "CmbComdes"
        Me.CmbComdes.Size = New System.Drawing.Size(103, 21)
        Me.CmbComdes.TabIndex = 44
        Me.CmbComdes.TabStop = False
        Me.CmbComdes.Visible = False
        '
        'TxtComuna
        '
        Me.TxtComuna.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtComuna.Enabled = False
        Me.TxtComuna.Location = New System.Drawing.Point(70, 32)
        Me.TxtComuna.Name = "TxtComuna"
        Me.TxtComuna.Size = New System.Drawing.Size(110, 20)
        Me.TxtComuna.TabIndex = 39
        '
        'TxtCiudad
        '
        Me.TxtCiudad.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCiudad.Enabled = False
        Me.TxtCiudad.Location = New System.Drawing.Point(318, 32)
        Me.TxtCiudad.Name = "TxtCiudad"
        Me.TxtCiudad.Size = New System.Drawing.Size(168, 20)
        Me.TxtCiudad.TabIndex = 38
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(12, 35)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(49, 14)
        Me.Label27.TabIndex = 43
        Me.Label27.Text = "Comuna:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(253, 35)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(43, 14)
        Me.Label21.TabIndex = 42
        Me.Label21.Text = "Ciudad:"
        '
        'CmbCiudes
        '
        Me.CmbCiudes.FormattingEnabled = True
        Me.CmbCiudes.Location = New System.Drawing.Point(655, 35)
        Me.CmbCiudes.Name = "CmbCiudes"
        Me.CmbCiudes.Size = New System.Drawing.Size(103, 21)
        Me.CmbCiudes.TabIndex = 40
        Me.CmbCiudes.TabStop = False
        Me.CmbCiudes.Visible = False
        '
        'CmbDirdes
        '
        Me.CmbDirdes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbDirdes.FormattingEnabled = True
        Me.CmbDirdes.Location = New System.Drawing.Point(70, 8)
        Me.CmbDirdes.Name = "CmbDirdes"
        Me.CmbDirdes.Size = New System.Drawing.Size(383, 21)
        Me.CmbDirdes.TabIndex = 37
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(9, 11)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(55, 14)
        Me.Label22.TabIndex = 41
        Me.Label22.Text = "Dirección:"
        '
        'Button1
        '
        Me.Button1.Image = My.Resources.Resources.Drop16
        Me.Button1.Location = New System.Drawing.Point(455, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(27, 23)
        Me.Button1.TabIndex = 45
        Me.Button1.UseVisualStyleBackColor = True
        '
        'FrmAdicional_LineaDetalleFec
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(840, 62)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.CmbComdes)
        Me.Controls.Add(Me.TxtComuna)
        Me.Controls.Add(Me.TxtCiudad)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.CmbCiudes)
        Me.Controls.Add(Me.CmbDirdes)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.dtpFecTer)
        Me.Controls.Add(Me.dtpFecEnt)
        Me.Controls.Add(Me.Label23)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAdicional_LineaDetalleFec"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Highlighter2 As DevComponents.DotNetBar.Validator.Highlighter
    Friend WithEvents Label24 As Label
    Friend WithEvents dtpFecTer As DateTimePicker
    Friend WithEvents dtpFecEnt As DateTimePicker
    Friend WithEvents Label23 As Label
    Friend WithEvents CmbComdes As ComboBox
    Friend WithEvents TxtComuna As TextBox
    Friend WithEvents TxtCiudad As TextBox
    Friend WithEvents Label27 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents CmbCiudes As ComboBox
    Friend WithEvents CmbDirdes As ComboBox
    Friend WithEvents Label22 As Label
    Friend WithEvents Button1 As Button
End Class
