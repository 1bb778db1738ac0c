<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class paAutoServicioTiempoAgotado
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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
        Me.paFooter = New System.Windows.Forms.Panel()
        Me.PrixusRoundedButton1 = New PrixusControles.PrixusRoundedButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.paFooter.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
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
        Me.paFooter.TabIndex = 6
        '
        'PrixusRoundedButton1
        '
        Me.PrixusRoundedButton1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.PrixusRoundedButton1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(124,Byte),Integer), CType(CType(133,Byte),Integer))
        Me.PrixusRoundedButton1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(124,Byte),Integer), CType(CType(133,Byte),Integer))
        Me.PrixusRoundedButton1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244,Byte),Integer), CType(CType(109,Byte),Integer), CType(CType(18,Byte),Integer))
        Me.PrixusRoundedButton1.BorderRadius = 20
        Me.PrixusRoundedButton1.BorderSize = 0
        Me.PrixusRoundedButton1.FlatAppearance.BorderSize = 0
        Me.PrixusRoundedButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PrixusRoundedButton1.Font = New System.Drawing.Font("Rubik", 25.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.PrixusRoundedButton1.ForeColor = System.Drawing.Color.White
        Me.PrixusRoundedButton1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.PrixusRoundedButton1.Location = New System.Drawing.Point(20, 20)
        Me.PrixusRoundedButton1.Margin = New System.Windows.Forms.Padding(2)
        Me.PrixusRoundedButton1.MaximumSize = New System.Drawing.Size(635, 80)
        Me.PrixusRoundedButton1.Name = "PrixusRoundedButton1"
        Me.PrixusRoundedButton1.Size = New System.Drawing.Size(635, 80)
        Me.PrixusRoundedButton1.TabIndex = 2
        Me.PrixusRoundedButton1.Text = "SOLICITAR MÁS TIEMPO"
        Me.PrixusRoundedButton1.TextColor = System.Drawing.Color.White
        Me.PrixusRoundedButton1.UseVisualStyleBackColor = false
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = My.Resources.Resources.AutoServicio_SolicitarTiempo
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(675, 348)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 7
        Me.PictureBox1.TabStop = false
        '
        'paAutoServicioTiempoAgotado
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.paFooter)
        Me.MinimumSize = New System.Drawing.Size(675, 488)
        Me.Name = "paAutoServicioTiempoAgotado"
        Me.Size = New System.Drawing.Size(675, 488)
        Me.paFooter.ResumeLayout(false)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub

    Friend WithEvents paFooter As Panel
    Friend WithEvents PrixusRoundedButton1 As PrixusControles.PrixusRoundedButton
    Friend WithEvents PictureBox1 As PictureBox
End Class
