<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class paAutoServicioMensaje
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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
        Me.lblMensaje = New System.Windows.Forms.Label()
        Me.paFooter = New System.Windows.Forms.Panel()
        Me.PeldarexRoundedButton1 = New PeldarexControles.PeldarexRoundedButton()
        Me.paFooter.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblMensaje
        '
        Me.lblMensaje.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMensaje.Font = New System.Drawing.Font("Rubik", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMensaje.Location = New System.Drawing.Point(0, 0)
        Me.lblMensaje.Name = "lblMensaje"
        Me.lblMensaje.Size = New System.Drawing.Size(675, 348)
        Me.lblMensaje.TabIndex = 1
        Me.lblMensaje.Text = "Mensaje" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Linea 1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Linea 2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.lblMensaje.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'paFooter
        '
        Me.paFooter.BackColor = System.Drawing.Color.Transparent
        Me.paFooter.Controls.Add(Me.PeldarexRoundedButton1)
        Me.paFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.paFooter.Location = New System.Drawing.Point(0, 348)
        Me.paFooter.Name = "paFooter"
        Me.paFooter.Padding = New System.Windows.Forms.Padding(20)
        Me.paFooter.Size = New System.Drawing.Size(675, 140)
        Me.paFooter.TabIndex = 7
        '
        'PeldarexRoundedButton1
        '
        Me.PeldarexRoundedButton1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.PeldarexRoundedButton1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(124, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.PeldarexRoundedButton1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(124, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.PeldarexRoundedButton1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(18, Byte), Integer))
        Me.PeldarexRoundedButton1.BorderRadius = 20
        Me.PeldarexRoundedButton1.BorderSize = 0
        Me.PeldarexRoundedButton1.FlatAppearance.BorderSize = 0
        Me.PeldarexRoundedButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PeldarexRoundedButton1.Font = New System.Drawing.Font("Rubik", 25.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PeldarexRoundedButton1.ForeColor = System.Drawing.Color.White
        Me.PeldarexRoundedButton1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.PeldarexRoundedButton1.Location = New System.Drawing.Point(20, 20)
        Me.PeldarexRoundedButton1.Margin = New System.Windows.Forms.Padding(2)
        Me.PeldarexRoundedButton1.MaximumSize = New System.Drawing.Size(635, 80)
        Me.PeldarexRoundedButton1.Name = "PeldarexRoundedButton1"
        Me.PeldarexRoundedButton1.Size = New System.Drawing.Size(635, 80)
        Me.PeldarexRoundedButton1.TabIndex = 2
        Me.PeldarexRoundedButton1.Text = "VOLVER"
        Me.PeldarexRoundedButton1.TextColor = System.Drawing.Color.White
        Me.PeldarexRoundedButton1.UseVisualStyleBackColor = False
        '
        'paAutoServicioMensaje
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblMensaje)
        Me.Controls.Add(Me.paFooter)
        Me.MinimumSize = New System.Drawing.Size(675, 488)
        Me.Name = "paAutoServicioMensaje"
        Me.Size = New System.Drawing.Size(675, 488)
        Me.paFooter.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblMensaje As Label
    Friend WithEvents paFooter As Panel
    Friend WithEvents PeldarexRoundedButton1 As PeldarexControles.PeldarexRoundedButton
End Class
