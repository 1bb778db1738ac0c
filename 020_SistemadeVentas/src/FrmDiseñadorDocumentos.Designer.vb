Imports DevComponents.DotNetBar

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmDiseñadorDocumentos
    Inherits DevComponents.DotNetBar.Office2007Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDiseñadorDocumentos))
        Me.designerControl1 = New Stimulsoft.Report.Design.StiDesignerControl()
        Me.SuspendLayout()
        '
        'designerControl1
        '
        Me.designerControl1.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.designerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.designerControl1.Location = New System.Drawing.Point(0, 0)
        Me.designerControl1.Name = "designerControl1"
        Me.designerControl1.ShowToolbarDockStyle = True
        Me.designerControl1.ShowToolbarTools = True
        Me.designerControl1.Size = New System.Drawing.Size(990, 562)
        Me.designerControl1.TabIndex = 0
        '
        'FrmDiseñaCot
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(990, 562)
        Me.Controls.Add(Me.designerControl1)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmDiseñaCot"
        Me.Text = "Diseñador Cotización"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents designerControl1 As Stimulsoft.Report.Design.StiDesignerControl
End Class
