<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PortSelector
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.clbPorts = New System.Windows.Forms.CheckedListBox()
        Me.btnPortsUpdate = New System.Windows.Forms.Button()
        Me.btnConnect = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnConnect)
        Me.GroupBox1.Controls.Add(Me.btnPortsUpdate)
        Me.GroupBox1.Controls.Add(Me.clbPorts)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(243, 118)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Port Selector"
        '
        'clbPorts
        '
        Me.clbPorts.Dock = System.Windows.Forms.DockStyle.Left
        Me.clbPorts.FormattingEnabled = True
        Me.clbPorts.Location = New System.Drawing.Point(3, 16)
        Me.clbPorts.Name = "clbPorts"
        Me.clbPorts.Size = New System.Drawing.Size(141, 99)
        Me.clbPorts.TabIndex = 4
        '
        'btnPortsUpdate
        '
        Me.btnPortsUpdate.Location = New System.Drawing.Point(150, 19)
        Me.btnPortsUpdate.Name = "btnPortsUpdate"
        Me.btnPortsUpdate.Size = New System.Drawing.Size(84, 23)
        Me.btnPortsUpdate.TabIndex = 5
        Me.btnPortsUpdate.Text = "Ports Update"
        Me.btnPortsUpdate.UseVisualStyleBackColor = True
        '
        'btnConnect
        '
        Me.btnConnect.Location = New System.Drawing.Point(150, 48)
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Size = New System.Drawing.Size(84, 23)
        Me.btnConnect.TabIndex = 6
        Me.btnConnect.Text = "Connect"
        Me.btnConnect.UseVisualStyleBackColor = True
        '
        'PortSelector
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(333, 234)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "PortSelector"
        Me.Text = "PortSelector"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents btnConnect As Button
    Friend WithEvents btnPortsUpdate As Button
    Friend WithEvents clbPorts As CheckedListBox
End Class
