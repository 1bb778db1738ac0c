<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEditorLineasDetalle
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
        Me.TxtGlosadet6 = New System.Windows.Forms.TextBox()
        Me.TxtGlosadet5 = New System.Windows.Forms.TextBox()
        Me.TxtGlosadet4 = New System.Windows.Forms.TextBox()
        Me.TxtGlosadet3 = New System.Windows.Forms.TextBox()
        Me.TxtGlosadet2 = New System.Windows.Forms.TextBox()
        Me.TxtGlosadet1 = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TxtGlosadet20 = New System.Windows.Forms.TextBox()
        Me.TxtGlosadet19 = New System.Windows.Forms.TextBox()
        Me.TxtGlosadet18 = New System.Windows.Forms.TextBox()
        Me.TxtGlosadet17 = New System.Windows.Forms.TextBox()
        Me.TxtGlosadet13 = New System.Windows.Forms.TextBox()
        Me.TxtGlosadet16 = New System.Windows.Forms.TextBox()
        Me.TxtGlosadet14 = New System.Windows.Forms.TextBox()
        Me.TxtGlosadet15 = New System.Windows.Forms.TextBox()
        Me.TxtGlosadet12 = New System.Windows.Forms.TextBox()
        Me.TxtGlosadet11 = New System.Windows.Forms.TextBox()
        Me.TxtGlosadet7 = New System.Windows.Forms.TextBox()
        Me.TxtGlosadet10 = New System.Windows.Forms.TextBox()
        Me.TxtGlosadet8 = New System.Windows.Forms.TextBox()
        Me.TxtGlosadet9 = New System.Windows.Forms.TextBox()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TxtGlosadet6
        '
        Me.TxtGlosadet6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtGlosadet6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtGlosadet6.Location = New System.Drawing.Point(29, 75)
        Me.TxtGlosadet6.Name = "TxtGlosadet6"
        Me.TxtGlosadet6.Size = New System.Drawing.Size(428, 14)
        Me.TxtGlosadet6.TabIndex = 14
        Me.TxtGlosadet6.WordWrap = False
        '
        'TxtGlosadet5
        '
        Me.TxtGlosadet5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtGlosadet5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtGlosadet5.Location = New System.Drawing.Point(29, 62)
        Me.TxtGlosadet5.Name = "TxtGlosadet5"
        Me.TxtGlosadet5.Size = New System.Drawing.Size(428, 14)
        Me.TxtGlosadet5.TabIndex = 13
        Me.TxtGlosadet5.WordWrap = False
        '
        'TxtGlosadet4
        '
        Me.TxtGlosadet4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtGlosadet4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtGlosadet4.Location = New System.Drawing.Point(29, 49)
        Me.TxtGlosadet4.Name = "TxtGlosadet4"
        Me.TxtGlosadet4.Size = New System.Drawing.Size(428, 14)
        Me.TxtGlosadet4.TabIndex = 12
        Me.TxtGlosadet4.WordWrap = False
        '
        'TxtGlosadet3
        '
        Me.TxtGlosadet3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtGlosadet3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtGlosadet3.Location = New System.Drawing.Point(29, 36)
        Me.TxtGlosadet3.Name = "TxtGlosadet3"
        Me.TxtGlosadet3.Size = New System.Drawing.Size(428, 14)
        Me.TxtGlosadet3.TabIndex = 11
        Me.TxtGlosadet3.WordWrap = False
        '
        'TxtGlosadet2
        '
        Me.TxtGlosadet2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtGlosadet2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtGlosadet2.Location = New System.Drawing.Point(29, 23)
        Me.TxtGlosadet2.Name = "TxtGlosadet2"
        Me.TxtGlosadet2.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.TxtGlosadet2.Size = New System.Drawing.Size(428, 14)
        Me.TxtGlosadet2.TabIndex = 10
        Me.TxtGlosadet2.WordWrap = False
        '
        'TxtGlosadet1
        '
        Me.TxtGlosadet1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtGlosadet1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtGlosadet1.Location = New System.Drawing.Point(29, 10)
        Me.TxtGlosadet1.Margin = New System.Windows.Forms.Padding(3, 3, 3, 50)
        Me.TxtGlosadet1.Name = "TxtGlosadet1"
        Me.TxtGlosadet1.Size = New System.Drawing.Size(428, 14)
        Me.TxtGlosadet1.TabIndex = 9
        Me.TxtGlosadet1.Text = "1234567890123456789012345678901234567890123456789012345678901234567890"
        Me.TxtGlosadet1.WordWrap = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.TxtGlosadet20)
        Me.Panel1.Controls.Add(Me.TxtGlosadet19)
        Me.Panel1.Controls.Add(Me.TxtGlosadet18)
        Me.Panel1.Controls.Add(Me.TxtGlosadet17)
        Me.Panel1.Controls.Add(Me.TxtGlosadet13)
        Me.Panel1.Controls.Add(Me.TxtGlosadet16)
        Me.Panel1.Controls.Add(Me.TxtGlosadet14)
        Me.Panel1.Controls.Add(Me.TxtGlosadet15)
        Me.Panel1.Controls.Add(Me.TxtGlosadet12)
        Me.Panel1.Controls.Add(Me.TxtGlosadet11)
        Me.Panel1.Controls.Add(Me.TxtGlosadet7)
        Me.Panel1.Controls.Add(Me.TxtGlosadet10)
        Me.Panel1.Controls.Add(Me.TxtGlosadet8)
        Me.Panel1.Controls.Add(Me.TxtGlosadet9)
        Me.Panel1.Controls.Add(Me.TxtGlosadet6)
        Me.Panel1.Controls.Add(Me.TxtGlosadet5)
        Me.Panel1.Controls.Add(Me.TxtGlosadet1)
        Me.Panel1.Controls.Add(Me.TxtGlosadet4)
        Me.Panel1.Controls.Add(Me.TxtGlosadet2)
        Me.Panel1.Controls.Add(Me.TxtGlosadet3)
        Me.Panel1.Location = New System.Drawing.Point(0, 6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(475, 109)
        Me.Panel1.TabIndex = 15
        '
        'TxtGlosadet20
        '
        Me.TxtGlosadet20.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtGlosadet20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtGlosadet20.Location = New System.Drawing.Point(29, 257)
        Me.TxtGlosadet20.Name = "TxtGlosadet20"
        Me.TxtGlosadet20.Size = New System.Drawing.Size(428, 14)
        Me.TxtGlosadet20.TabIndex = 28
        Me.TxtGlosadet20.WordWrap = False
        '
        'TxtGlosadet19
        '
        Me.TxtGlosadet19.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtGlosadet19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtGlosadet19.Location = New System.Drawing.Point(29, 244)
        Me.TxtGlosadet19.Name = "TxtGlosadet19"
        Me.TxtGlosadet19.Size = New System.Drawing.Size(428, 14)
        Me.TxtGlosadet19.TabIndex = 27
        Me.TxtGlosadet19.WordWrap = False
        '
        'TxtGlosadet18
        '
        Me.TxtGlosadet18.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtGlosadet18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtGlosadet18.Location = New System.Drawing.Point(29, 231)
        Me.TxtGlosadet18.Name = "TxtGlosadet18"
        Me.TxtGlosadet18.Size = New System.Drawing.Size(428, 14)
        Me.TxtGlosadet18.TabIndex = 26
        Me.TxtGlosadet18.WordWrap = False
        '
        'TxtGlosadet17
        '
        Me.TxtGlosadet17.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtGlosadet17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtGlosadet17.Location = New System.Drawing.Point(29, 218)
        Me.TxtGlosadet17.Name = "TxtGlosadet17"
        Me.TxtGlosadet17.Size = New System.Drawing.Size(428, 14)
        Me.TxtGlosadet17.TabIndex = 25
        Me.TxtGlosadet17.WordWrap = False
        '
        'TxtGlosadet13
        '
        Me.TxtGlosadet13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtGlosadet13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtGlosadet13.Location = New System.Drawing.Point(29, 166)
        Me.TxtGlosadet13.Name = "TxtGlosadet13"
        Me.TxtGlosadet13.Size = New System.Drawing.Size(428, 14)
        Me.TxtGlosadet13.TabIndex = 21
        Me.TxtGlosadet13.WordWrap = False
        '
        'TxtGlosadet16
        '
        Me.TxtGlosadet16.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtGlosadet16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtGlosadet16.Location = New System.Drawing.Point(29, 205)
        Me.TxtGlosadet16.Name = "TxtGlosadet16"
        Me.TxtGlosadet16.Size = New System.Drawing.Size(428, 14)
        Me.TxtGlosadet16.TabIndex = 24
        Me.TxtGlosadet16.WordWrap = False
        '
        'TxtGlosadet14
        '
        Me.TxtGlosadet14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtGlosadet14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtGlosadet14.Location = New System.Drawing.Point(29, 179)
        Me.TxtGlosadet14.Name = "TxtGlosadet14"
        Me.TxtGlosadet14.Size = New System.Drawing.Size(428, 14)
        Me.TxtGlosadet14.TabIndex = 22
        Me.TxtGlosadet14.WordWrap = False
        '
        'TxtGlosadet15
        '
        Me.TxtGlosadet15.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtGlosadet15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtGlosadet15.Location = New System.Drawing.Point(29, 192)
        Me.TxtGlosadet15.Name = "TxtGlosadet15"
        Me.TxtGlosadet15.Size = New System.Drawing.Size(428, 14)
        Me.TxtGlosadet15.TabIndex = 23
        Me.TxtGlosadet15.WordWrap = False
        '
        'TxtGlosadet12
        '
        Me.TxtGlosadet12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtGlosadet12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtGlosadet12.Location = New System.Drawing.Point(29, 153)
        Me.TxtGlosadet12.Name = "TxtGlosadet12"
        Me.TxtGlosadet12.Size = New System.Drawing.Size(428, 14)
        Me.TxtGlosadet12.TabIndex = 20
        Me.TxtGlosadet12.WordWrap = False
        '
        'TxtGlosadet11
        '
        Me.TxtGlosadet11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtGlosadet11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtGlosadet11.Location = New System.Drawing.Point(29, 140)
        Me.TxtGlosadet11.Name = "TxtGlosadet11"
        Me.TxtGlosadet11.Size = New System.Drawing.Size(428, 14)
        Me.TxtGlosadet11.TabIndex = 19
        Me.TxtGlosadet11.WordWrap = False
        '
        'TxtGlosadet7
        '
        Me.TxtGlosadet7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtGlosadet7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtGlosadet7.Location = New System.Drawing.Point(29, 88)
        Me.TxtGlosadet7.Name = "TxtGlosadet7"
        Me.TxtGlosadet7.Size = New System.Drawing.Size(428, 14)
        Me.TxtGlosadet7.TabIndex = 15
        Me.TxtGlosadet7.WordWrap = False
        '
        'TxtGlosadet10
        '
        Me.TxtGlosadet10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtGlosadet10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtGlosadet10.Location = New System.Drawing.Point(29, 127)
        Me.TxtGlosadet10.Name = "TxtGlosadet10"
        Me.TxtGlosadet10.Size = New System.Drawing.Size(428, 14)
        Me.TxtGlosadet10.TabIndex = 18
        Me.TxtGlosadet10.WordWrap = False
        '
        'TxtGlosadet8
        '
        Me.TxtGlosadet8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtGlosadet8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtGlosadet8.Location = New System.Drawing.Point(29, 101)
        Me.TxtGlosadet8.Name = "TxtGlosadet8"
        Me.TxtGlosadet8.Size = New System.Drawing.Size(428, 14)
        Me.TxtGlosadet8.TabIndex = 16
        Me.TxtGlosadet8.WordWrap = False
        '
        'TxtGlosadet9
        '
        Me.TxtGlosadet9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtGlosadet9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtGlosadet9.Location = New System.Drawing.Point(29, 114)
        Me.TxtGlosadet9.Name = "TxtGlosadet9"
        Me.TxtGlosadet9.Size = New System.Drawing.Size(428, 14)
        Me.TxtGlosadet9.TabIndex = 17
        Me.TxtGlosadet9.WordWrap = False
        '
        'FrmEditorLineasDetalle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(487, 127)
        Me.Controls.Add(Me.Panel1)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(493, 103)
        Me.Name = "FrmEditorLineasDetalle"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TxtGlosadet6 As System.Windows.Forms.TextBox
    Friend WithEvents TxtGlosadet5 As System.Windows.Forms.TextBox
    Friend WithEvents TxtGlosadet4 As System.Windows.Forms.TextBox
    Friend WithEvents TxtGlosadet3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtGlosadet2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtGlosadet1 As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TxtGlosadet20 As System.Windows.Forms.TextBox
    Friend WithEvents TxtGlosadet19 As System.Windows.Forms.TextBox
    Friend WithEvents TxtGlosadet18 As System.Windows.Forms.TextBox
    Friend WithEvents TxtGlosadet17 As System.Windows.Forms.TextBox
    Friend WithEvents TxtGlosadet13 As System.Windows.Forms.TextBox
    Friend WithEvents TxtGlosadet16 As System.Windows.Forms.TextBox
    Friend WithEvents TxtGlosadet14 As System.Windows.Forms.TextBox
    Friend WithEvents TxtGlosadet15 As System.Windows.Forms.TextBox
    Friend WithEvents TxtGlosadet12 As System.Windows.Forms.TextBox
    Friend WithEvents TxtGlosadet11 As System.Windows.Forms.TextBox
    Friend WithEvents TxtGlosadet7 As System.Windows.Forms.TextBox
    Friend WithEvents TxtGlosadet10 As System.Windows.Forms.TextBox
    Friend WithEvents TxtGlosadet8 As System.Windows.Forms.TextBox
    Friend WithEvents TxtGlosadet9 As System.Windows.Forms.TextBox
End Class
