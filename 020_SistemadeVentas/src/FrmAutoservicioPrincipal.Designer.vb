<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAutoservicioPrincipal
    Inherits System.Windows.Forms.Form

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
        Me.paBody = New System.Windows.Forms.Panel()
        Me.paHeader = New System.Windows.Forms.Panel()
        Me.lblTerminal = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.paFoot = New System.Windows.Forms.Panel()
        Me.lblNotificaciones = New System.Windows.Forms.Label()
        Me.paRoot = New System.Windows.Forms.Panel()
        Me.paHeader.SuspendLayout()
        Me.paFoot.SuspendLayout()
        Me.paRoot.SuspendLayout()
        Me.SuspendLayout()
        '
        'paBody
        '
        Me.paBody.BackColor = System.Drawing.Color.Transparent
        Me.paBody.Dock = System.Windows.Forms.DockStyle.Fill
        Me.paBody.Location = New System.Drawing.Point(0, 49)
        Me.paBody.Margin = New System.Windows.Forms.Padding(0)
        Me.paBody.Name = "paBody"
        Me.paBody.Size = New System.Drawing.Size(756, 514)
        Me.paBody.TabIndex = 0
        '
        'paHeader
        '
        Me.paHeader.BackColor = System.Drawing.Color.Transparent
        Me.paHeader.Controls.Add(Me.lblTerminal)
        Me.paHeader.Controls.Add(Me.lblVersion)
        Me.paHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.paHeader.Location = New System.Drawing.Point(0, 0)
        Me.paHeader.Margin = New System.Windows.Forms.Padding(0)
        Me.paHeader.Name = "paHeader"
        Me.paHeader.Size = New System.Drawing.Size(756, 49)
        Me.paHeader.TabIndex = 1
        Me.paHeader.Visible = False
        '
        'lblTerminal
        '
        Me.lblTerminal.AutoSize = True
        Me.lblTerminal.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTerminal.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.lblTerminal.Location = New System.Drawing.Point(12, 26)
        Me.lblTerminal.Name = "lblTerminal"
        Me.lblTerminal.Size = New System.Drawing.Size(61, 13)
        Me.lblTerminal.TabIndex = 0
        Me.lblTerminal.Text = "TERMINAL:"
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.lblVersion.Location = New System.Drawing.Point(12, 9)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(56, 13)
        Me.lblVersion.TabIndex = 0
        Me.lblVersion.Text = "VERSIÓN:"
        '
        'paFoot
        '
        Me.paFoot.BackColor = System.Drawing.Color.Transparent
        Me.paFoot.Controls.Add(Me.lblNotificaciones)
        Me.paFoot.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.paFoot.Location = New System.Drawing.Point(0, 563)
        Me.paFoot.Margin = New System.Windows.Forms.Padding(0)
        Me.paFoot.Name = "paFoot"
        Me.paFoot.Size = New System.Drawing.Size(756, 29)
        Me.paFoot.TabIndex = 2
        '
        'lblNotificaciones
        '
        Me.lblNotificaciones.BackColor = System.Drawing.Color.Transparent
        Me.lblNotificaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblNotificaciones.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotificaciones.ForeColor = System.Drawing.SystemColors.ButtonShadow
        Me.lblNotificaciones.Location = New System.Drawing.Point(0, 0)
        Me.lblNotificaciones.Name = "lblNotificaciones"
        Me.lblNotificaciones.Size = New System.Drawing.Size(756, 29)
        Me.lblNotificaciones.TabIndex = 0
        Me.lblNotificaciones.Text = "..."
        Me.lblNotificaciones.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNotificaciones.Visible = False
        '
        'paRoot
        '
        Me.paRoot.BackColor = System.Drawing.Color.Transparent
        Me.paRoot.Controls.Add(Me.paBody)
        Me.paRoot.Controls.Add(Me.paHeader)
        Me.paRoot.Controls.Add(Me.paFoot)
        Me.paRoot.Dock = System.Windows.Forms.DockStyle.Fill
        Me.paRoot.Location = New System.Drawing.Point(0, 0)
        Me.paRoot.Margin = New System.Windows.Forms.Padding(0)
        Me.paRoot.Name = "paRoot"
        Me.paRoot.Size = New System.Drawing.Size(756, 592)
        Me.paRoot.TabIndex = 3
        '
        'FrmAutoservicioPrincipal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(756, 592)
        Me.Controls.Add(Me.paRoot)
        Me.DoubleBuffered = True
        Me.MinimumSize = New System.Drawing.Size(772, 631)
        Me.Name = "FrmAutoservicioPrincipal"
        Me.Text = "FrmAutoservicioPrincipal"
        Me.paHeader.ResumeLayout(False)
        Me.paHeader.PerformLayout()
        Me.paFoot.ResumeLayout(False)
        Me.paRoot.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents paBody As System.Windows.Forms.Panel
    Friend WithEvents paHeader As System.Windows.Forms.Panel
    Friend WithEvents paFoot As System.Windows.Forms.Panel
    Friend WithEvents lblNotificaciones As System.Windows.Forms.Label
    Friend WithEvents lblTerminal As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents paRoot As System.Windows.Forms.Panel
End Class
