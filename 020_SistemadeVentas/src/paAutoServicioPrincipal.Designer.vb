<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class paAutoServicioPrincipal
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.paFooter = New System.Windows.Forms.Panel()
        Me.PrixusRoundedButton1 = New PrixusControles.PrixusRoundedButton()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.lblSubTitulo = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblDia = New System.Windows.Forms.Label()
        Me.lblHora = New System.Windows.Forms.Label()
        Me.paFooter.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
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
        Me.paFooter.TabIndex = 1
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
        Me.PrixusRoundedButton1.Text = "PROCESAR COMPRA"
        Me.PrixusRoundedButton1.TextColor = System.Drawing.Color.White
        Me.PrixusRoundedButton1.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(675, 348)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.lblTitulo, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblSubTitulo, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.FlowLayoutPanel1, 0, 2)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 5
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 81.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 81.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 81.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 119.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(675, 348)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'lblTitulo
        '
        Me.lblTitulo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTitulo.Font = New System.Drawing.Font("Rubik", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.Location = New System.Drawing.Point(3, 0)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(669, 81)
        Me.lblTitulo.TabIndex = 0
        Me.lblTitulo.Text = "TITULO"
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblSubTitulo
        '
        Me.lblSubTitulo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubTitulo.Font = New System.Drawing.Font("Rubik", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubTitulo.Location = New System.Drawing.Point(3, 81)
        Me.lblSubTitulo.Name = "lblSubTitulo"
        Me.lblSubTitulo.Size = New System.Drawing.Size(669, 81)
        Me.lblSubTitulo.TabIndex = 3
        Me.lblSubTitulo.Text = "SUBTITULO"
        Me.lblSubTitulo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.Controls.Add(Me.lblDia)
        Me.FlowLayoutPanel1.Controls.Add(Me.lblHora)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(147, 164)
        Me.FlowLayoutPanel1.Margin = New System.Windows.Forms.Padding(2)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(380, 68)
        Me.FlowLayoutPanel1.TabIndex = 5
        '
        'lblDia
        '
        Me.lblDia.AutoSize = True
        Me.lblDia.Font = New System.Drawing.Font("Rubik", 28.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia.Location = New System.Drawing.Point(2, 0)
        Me.lblDia.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDia.Name = "lblDia"
        Me.lblDia.Size = New System.Drawing.Size(164, 45)
        Me.lblDia.TabIndex = 0
        Me.lblDia.Text = "Martes,"
        Me.lblDia.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHora
        '
        Me.lblHora.Font = New System.Drawing.Font("Rubik", 28.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHora.Location = New System.Drawing.Point(170, 0)
        Me.lblHora.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblHora.Name = "lblHora"
        Me.lblHora.Size = New System.Drawing.Size(208, 68)
        Me.lblHora.TabIndex = 0
        Me.lblHora.Text = "11:00:00"
        '
        'paAutoServicioPrincipal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.paFooter)
        Me.DoubleBuffered = True
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.MinimumSize = New System.Drawing.Size(675, 488)
        Me.Name = "paAutoServicioPrincipal"
        Me.Size = New System.Drawing.Size(675, 488)
        Me.paFooter.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents paFooter As Panel
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents lblTitulo As Label
    Friend WithEvents lblSubTitulo As Label
    Friend WithEvents PrixusRoundedButton1 As PrixusControles.PrixusRoundedButton
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents lblDia As Label
    Friend WithEvents lblHora As Label
End Class
