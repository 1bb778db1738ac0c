<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMaestroArticulos
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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
        Me.TxtCodFam = New System.Windows.Forms.TextBox()
        Me.TxtCodSub = New System.Windows.Forms.TextBox()
        Me.TxtCodArt = New System.Windows.Forms.TextBox()
        Me.CmbCodUni = New System.Windows.Forms.ComboBox()
        Me.CmbMedAlt = New System.Windows.Forms.ComboBox()
        Me.CmbMedPro = New System.Windows.Forms.ComboBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.SuspendLayout()
        '
        'TxtCodFam
        '
        Me.TxtCodFam.Location = New System.Drawing.Point(12, 12)
        Me.TxtCodFam.Name = "TxtCodFam"
        Me.TxtCodFam.Size = New System.Drawing.Size(200, 20)
        Me.TxtCodFam.TabIndex = 0
        '
        'TxtCodSub
        '
        Me.TxtCodSub.Location = New System.Drawing.Point(12, 40)
        Me.TxtCodSub.Name = "TxtCodSub"
        Me.TxtCodSub.Size = New System.Drawing.Size(200, 20)
        Me.TxtCodSub.TabIndex = 1
        '
        'TxtCodArt
        '
        Me.TxtCodArt.Location = New System.Drawing.Point(12, 68)
        Me.TxtCodArt.Name = "TxtCodArt"
        Me.TxtCodArt.Size = New System.Drawing.Size(200, 20)
        Me.TxtCodArt.TabIndex = 2
        '
        'CmbCodUni
        '
        Me.CmbCodUni.Location = New System.Drawing.Point(12, 96)
        Me.CmbCodUni.Name = "CmbCodUni"
        Me.CmbCodUni.Size = New System.Drawing.Size(200, 21)
        Me.CmbCodUni.TabIndex = 3
        '
        'CmbMedAlt
        '
        Me.CmbMedAlt.Location = New System.Drawing.Point(12, 125)
        Me.CmbMedAlt.Name = "CmbMedAlt"
        Me.CmbMedAlt.Size = New System.Drawing.Size(200, 21)
        Me.CmbMedAlt.TabIndex = 4
        '
        'CmbMedPro
        '
        Me.CmbMedPro.Location = New System.Drawing.Point(12, 154)
        Me.CmbMedPro.Name = "CmbMedPro"
        Me.CmbMedPro.Size = New System.Drawing.Size(200, 21)
        Me.CmbMedPro.TabIndex = 5
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(12, 183)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(200, 150)
        Me.PictureBox1.TabIndex = 6
        '
        'FrmMaestroArticulos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 341)
        Me.Controls.Add(Me.TxtCodFam)
        Me.Controls.Add(Me.TxtCodSub)
        Me.Controls.Add(Me.TxtCodArt)
        Me.Controls.Add(Me.CmbCodUni)
        Me.Controls.Add(Me.CmbMedAlt)
        Me.Controls.Add(Me.CmbMedPro)
        Me.Controls.Add(Me.PictureBox1)
        Me.Name = "FrmMaestroArticulos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Maestro de Artículos"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtCodFam As System.Windows.Forms.TextBox
    Friend WithEvents TxtCodSub As System.Windows.Forms.TextBox
    Friend WithEvents TxtCodArt As System.Windows.Forms.TextBox
    Friend WithEvents CmbCodUni As System.Windows.Forms.ComboBox
    Friend WithEvents CmbMedAlt As System.Windows.Forms.ComboBox
    Friend WithEvents CmbMedPro As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
