<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDiseñaCot2
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDiseñaCot2))
        Me.StiRibbonDesignerControl1 = New Stimulsoft.Report.Design.StiRibbonDesignerControl()
        Me.SuspendLayout()
        '
        'StiRibbonDesignerControl1
        '
        Me.StiRibbonDesignerControl1.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.StiRibbonDesignerControl1.Location = New System.Drawing.Point(61, 106)
        Me.StiRibbonDesignerControl1.Name = "StiRibbonDesignerControl1"
        Me.StiRibbonDesignerControl1.ShowMainMenuReportOpenFromGoogleDocs = False
        Me.StiRibbonDesignerControl1.ShowMainMenuReportSaveAsToGoogleDocs = False
        Me.StiRibbonDesignerControl1.Size = New System.Drawing.Size(929, 456)
        Me.StiRibbonDesignerControl1.TabIndex = 0
        '
        'FrmDiseñaCot2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(990, 562)
        Me.Controls.Add(Me.StiRibbonDesignerControl1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmDiseñaCot2"
        Me.ShowIcon = False
        Me.Text = "Diseñador Cotización"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents StiRibbonDesignerControl1 As Stimulsoft.Report.Design.StiRibbonDesignerControl
End Class
