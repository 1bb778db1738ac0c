<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class paAutoServicioTransbank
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.lblMensaje = New System.Windows.Forms.Label()
        Me.PrixusRoundedButton1 = New PrixusControles.PrixusRoundedButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.lblMensaje, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblTitulo, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PrixusRoundedButton1, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBox1, 0, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 143.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(900, 601)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'lblTitulo
        '
        Me.lblTitulo.BackColor = System.Drawing.Color.Transparent
        Me.lblTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitulo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer))
        Me.lblTitulo.Location = New System.Drawing.Point(3, 0)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(894, 50)
        Me.lblTitulo.TabIndex = 3
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMensaje
        '
        Me.lblMensaje.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblMensaje.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMensaje.Font = New System.Drawing.Font("Rubik", 25.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMensaje.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(18, Byte), Integer))
        Me.lblMensaje.Location = New System.Drawing.Point(3, 50)
        Me.lblMensaje.Name = "lblMensaje"
        Me.lblMensaje.Size = New System.Drawing.Size(894, 108)
        Me.lblMensaje.TabIndex = 4
        Me.lblMensaje.Text = "..."
        Me.lblMensaje.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.PrixusRoundedButton1.Location = New System.Drawing.Point(26, 483)
        Me.PrixusRoundedButton1.Margin = New System.Windows.Forms.Padding(3, 25, 3, 2)
        Me.PrixusRoundedButton1.MaximumSize = New System.Drawing.Size(847, 98)
        Me.PrixusRoundedButton1.Name = "PrixusRoundedButton1"
        Me.PrixusRoundedButton1.Size = New System.Drawing.Size(847, 98)
        Me.PrixusRoundedButton1.TabIndex = 5
        Me.PrixusRoundedButton1.Text = "VOLVER"
        Me.PrixusRoundedButton1.TextColor = System.Drawing.Color.White
        Me.PrixusRoundedButton1.UseVisualStyleBackColor = False
        Me.PrixusRoundedButton1.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.PictureBox1.Image = My.Resources.Resources.AutoServicio_RedCompra
        Me.PictureBox1.Location = New System.Drawing.Point(168, 161)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(563, 294)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 6
        Me.PictureBox1.TabStop = False
        '
        'paAutoServicioTransbank
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(900, 601)
        Me.Name = "paAutoServicioTransbank"
        Me.Size = New System.Drawing.Size(900, 601)
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents lblTitulo As Label
    Friend WithEvents lblMensaje As Label
    Friend WithEvents PrixusRoundedButton1 As PrixusControles.PrixusRoundedButton
    Friend WithEvents PictureBox1 As PictureBox
End Class
