<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class paAutoServicioCaptadoraVale
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.paFooter = New System.Windows.Forms.Panel()
        Me.PrixusRoundedButton1 = New PrixusControles.PrixusRoundedButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.paFooter.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Location = New System.Drawing.Point(705, 473)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(8, 13)
        Me.TextBox1.TabIndex = 1
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'paFooter
        '
        Me.paFooter.BackColor = System.Drawing.Color.Transparent
        Me.paFooter.Controls.Add(Me.PrixusRoundedButton1)
        Me.paFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.paFooter.Location = New System.Drawing.Point(0, 348)
        Me.paFooter.Name = "paFooter"
        Me.paFooter.Padding = New System.Windows.Forms.Padding(20)
        Me.paFooter.Size = New System.Drawing.Size(675, 140)
        Me.paFooter.TabIndex = 4
        '
        'PrixusRoundedButton1
        '
        Me.PrixusRoundedButton1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.PrixusRoundedButton1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(124, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.PrixusRoundedButton1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(124, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.PrixusRoundedButton1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(18, Byte), Integer))
        Me.PrixusRoundedButton1.BorderRadius = 20
        Me.PrixusRoundedButton1.BorderSize = 0
        Me.PrixusRoundedButton1.FlatAppearance.BorderSize = 0
        Me.PrixusRoundedButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PrixusRoundedButton1.Font = New System.Drawing.Font("Rubik", 25.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrixusRoundedButton1.ForeColor = System.Drawing.Color.White
        Me.PrixusRoundedButton1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.PrixusRoundedButton1.Location = New System.Drawing.Point(20, 20)
        Me.PrixusRoundedButton1.Margin = New System.Windows.Forms.Padding(2)
        Me.PrixusRoundedButton1.MaximumSize = New System.Drawing.Size(635, 80)
        Me.PrixusRoundedButton1.Name = "PrixusRoundedButton1"
        Me.PrixusRoundedButton1.Size = New System.Drawing.Size(635, 80)
        Me.PrixusRoundedButton1.TabIndex = 2
        Me.PrixusRoundedButton1.Text = "VOLVER"
        Me.PrixusRoundedButton1.TextColor = System.Drawing.Color.White
        Me.PrixusRoundedButton1.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = Global.Sistema_de_Ventas.My.Resources.Resources.AutoServicio_LectoraBarras
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(675, 348)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        '
        'paAutoServicioCaptadoraVale
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.paFooter)
        Me.Controls.Add(Me.TextBox1)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.MinimumSize = New System.Drawing.Size(675, 488)
        Me.Name = "paAutoServicioCaptadoraVale"
        Me.Size = New System.Drawing.Size(675, 488)
        Me.paFooter.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents paFooter As Panel
    Friend WithEvents PrixusRoundedButton1 As PrixusControles.PrixusRoundedButton
    Friend WithEvents PictureBox1 As PictureBox
End Class
