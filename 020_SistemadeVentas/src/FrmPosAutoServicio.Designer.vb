<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmPosAutoServicio
    Inherits System.Windows.Forms.Form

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
        Me.components = New System.ComponentModel.Container()
        Me.paRoot = New System.Windows.Forms.Panel()
        Me.paBody = New System.Windows.Forms.Panel()
        Me.paFoot = New System.Windows.Forms.Panel()
        Me.PrixusRoundedButton1 = New PrixusControles.PrixusRoundedButton()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.paHeader = New System.Windows.Forms.Panel()
        Me.lblTbkStatusInfo = New System.Windows.Forms.Label()
        Me.btnCancelar = New PrixusControles.PrixusRoundedButton()
        Me.btnFullScreen = New PrixusControles.PrixusRoundedButton()
        Me.btnRegresar = New PrixusControles.PrixusRoundedButton()
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.paRoot.SuspendLayout()
        Me.paFoot.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.paHeader.SuspendLayout()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'paRoot
        '
        Me.paRoot.BackgroundImage = My.Resources.Resources.EstacionamientoFondo3
        Me.paRoot.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.paRoot.Controls.Add(Me.paBody)
        Me.paRoot.Controls.Add(Me.paFoot)
        Me.paRoot.Controls.Add(Me.PictureBox2)
        Me.paRoot.Controls.Add(Me.paHeader)
        Me.paRoot.Dock = System.Windows.Forms.DockStyle.Fill
        Me.paRoot.Location = New System.Drawing.Point(0, 0)
        Me.paRoot.Name = "paRoot"
        Me.paRoot.Padding = New System.Windows.Forms.Padding(30)
        Me.paRoot.Size = New System.Drawing.Size(1117, 1055)
        Me.paRoot.TabIndex = 0
        '
        'paBody
        '
        Me.paBody.BackColor = System.Drawing.Color.Transparent
        Me.paBody.Dock = System.Windows.Forms.DockStyle.Fill
        Me.paBody.Location = New System.Drawing.Point(30, 306)
        Me.paBody.Name = "paBody"
        Me.paBody.Size = New System.Drawing.Size(1057, 302)
        Me.paBody.TabIndex = 3
        '
        'paFoot
        '
        Me.paFoot.Controls.Add(Me.PrixusRoundedButton1)
        Me.paFoot.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.paFoot.Location = New System.Drawing.Point(30, 608)
        Me.paFoot.Name = "paFoot"
        Me.paFoot.Padding = New System.Windows.Forms.Padding(50)
        Me.paFoot.Size = New System.Drawing.Size(1057, 369)
        Me.paFoot.TabIndex = 2
        '
        'PrixusRoundedButton1
        '
        Me.PrixusRoundedButton1.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(18, Byte), Integer))
        Me.PrixusRoundedButton1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(18, Byte), Integer))
        Me.PrixusRoundedButton1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(18, Byte), Integer))
        Me.PrixusRoundedButton1.BorderRadius = 20
        Me.PrixusRoundedButton1.BorderSize = 0
        Me.PrixusRoundedButton1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PrixusRoundedButton1.FlatAppearance.BorderSize = 0
        Me.PrixusRoundedButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PrixusRoundedButton1.Font = New System.Drawing.Font("Roboto", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrixusRoundedButton1.ForeColor = System.Drawing.Color.White
        Me.PrixusRoundedButton1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.PrixusRoundedButton1.Location = New System.Drawing.Point(50, 50)
        Me.PrixusRoundedButton1.Name = "PrixusRoundedButton1"
        Me.PrixusRoundedButton1.Size = New System.Drawing.Size(957, 269)
        Me.PrixusRoundedButton1.TabIndex = 0
        Me.PrixusRoundedButton1.Text = "POR FAVOR INGRESE SU TICKET"
        Me.PrixusRoundedButton1.TextColor = System.Drawing.Color.White
        Me.PrixusRoundedButton1.UseVisualStyleBackColor = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox2.Image = My.Resources.Resources.logoPrixusErp
        Me.PictureBox2.ImageLocation = ""
        Me.PictureBox2.InitialImage = Nothing
        Me.PictureBox2.Location = New System.Drawing.Point(30, 977)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1057, 48)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 3
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.WaitOnLoad = True
        '
        'paHeader
        '
        Me.paHeader.BackColor = System.Drawing.Color.Transparent
        Me.paHeader.Controls.Add(Me.lblTbkStatusInfo)
        Me.paHeader.Controls.Add(Me.btnCancelar)
        Me.paHeader.Controls.Add(Me.btnFullScreen)
        Me.paHeader.Controls.Add(Me.btnRegresar)
        Me.paHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.paHeader.Location = New System.Drawing.Point(30, 30)
        Me.paHeader.Name = "paHeader"
        Me.paHeader.Size = New System.Drawing.Size(1057, 276)
        Me.paHeader.TabIndex = 0
        '
        'lblTbkStatusInfo
        '
        Me.lblTbkStatusInfo.AutoSize = True
        Me.lblTbkStatusInfo.BackColor = System.Drawing.Color.Transparent
        Me.lblTbkStatusInfo.Font = New System.Drawing.Font("Roboto", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTbkStatusInfo.ForeColor = System.Drawing.Color.White
        Me.lblTbkStatusInfo.Location = New System.Drawing.Point(18, 16)
        Me.lblTbkStatusInfo.Name = "lblTbkStatusInfo"
        Me.lblTbkStatusInfo.Size = New System.Drawing.Size(31, 29)
        Me.lblTbkStatusInfo.TabIndex = 4
        Me.lblTbkStatusInfo.Text = "..."
        '
        'btnCancelar
        '
        Me.btnCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancelar.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(18, Byte), Integer))
        Me.btnCancelar.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(18, Byte), Integer))
        Me.btnCancelar.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(18, Byte), Integer))
        Me.btnCancelar.BorderRadius = 20
        Me.btnCancelar.BorderSize = 0
        Me.btnCancelar.FlatAppearance.BorderSize = 0
        Me.btnCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancelar.Font = New System.Drawing.Font("Roboto", 14.0!, System.Drawing.FontStyle.Bold)
        Me.btnCancelar.ForeColor = System.Drawing.Color.White
        Me.btnCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancelar.Location = New System.Drawing.Point(880, 6)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(170, 40)
        Me.btnCancelar.TabIndex = 1
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.TextColor = System.Drawing.Color.White
        Me.btnCancelar.UseVisualStyleBackColor = False
        Me.btnCancelar.Visible = False
        '
        'btnFullScreen
        '
        Me.btnFullScreen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFullScreen.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(18, Byte), Integer))
        Me.btnFullScreen.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(18, Byte), Integer))
        Me.btnFullScreen.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(18, Byte), Integer))
        Me.btnFullScreen.BorderRadius = 20
        Me.btnFullScreen.BorderSize = 0
        Me.btnFullScreen.FlatAppearance.BorderSize = 0
        Me.btnFullScreen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFullScreen.Font = New System.Drawing.Font("Roboto", 14.0!, System.Drawing.FontStyle.Bold)
        Me.btnFullScreen.ForeColor = System.Drawing.Color.White
        Me.btnFullScreen.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFullScreen.Location = New System.Drawing.Point(880, 56)
        Me.btnFullScreen.Name = "btnFullScreen"
        Me.btnFullScreen.Size = New System.Drawing.Size(170, 40)
        Me.btnFullScreen.TabIndex = 1
        Me.btnFullScreen.Text = "Full Screen"
        Me.btnFullScreen.TextColor = System.Drawing.Color.White
        Me.btnFullScreen.UseVisualStyleBackColor = False
        Me.btnFullScreen.Visible = False
        '
        'btnRegresar
        '
        Me.btnRegresar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRegresar.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(18, Byte), Integer))
        Me.btnRegresar.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(18, Byte), Integer))
        Me.btnRegresar.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(18, Byte), Integer))
        Me.btnRegresar.BorderRadius = 20
        Me.btnRegresar.BorderSize = 0
        Me.btnRegresar.FlatAppearance.BorderSize = 0
        Me.btnRegresar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRegresar.Font = New System.Drawing.Font("Roboto", 14.0!, System.Drawing.FontStyle.Bold)
        Me.btnRegresar.ForeColor = System.Drawing.Color.White
        Me.btnRegresar.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRegresar.Location = New System.Drawing.Point(880, 6)
        Me.btnRegresar.Name = "btnRegresar"
        Me.btnRegresar.Size = New System.Drawing.Size(170, 40)
        Me.btnRegresar.TabIndex = 1
        Me.btnRegresar.Text = "Regresar"
        Me.btnRegresar.TextColor = System.Drawing.Color.White
        Me.btnRegresar.UseVisualStyleBackColor = False
        '
        'FrmPosAutoServicio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1117, 1055)
        Me.Controls.Add(Me.paRoot)
        Me.DoubleBuffered = True
        Me.Name = "FrmPosAutoServicio"
        Me.Opacity = 0.0R
        Me.Text = "FrmPosAutoServicio_"
        Me.paRoot.ResumeLayout(False)
        Me.paFoot.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.paHeader.ResumeLayout(False)
        Me.paHeader.PerformLayout()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents paRoot As Panel
    Friend WithEvents paBody As Panel
    Friend WithEvents paFoot As Panel
    Friend WithEvents paHeader As Panel
    Friend WithEvents PrixusRoundedButton1 As PrixusControles.PrixusRoundedButton
    Friend WithEvents BindingSource1 As BindingSource
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents btnRegresar As PrixusControles.PrixusRoundedButton
    Friend WithEvents btnFullScreen As PrixusControles.PrixusRoundedButton
    Friend WithEvents btnCancelar As PrixusControles.PrixusRoundedButton
    Friend WithEvents lblTbkStatusInfo As Label
End Class
