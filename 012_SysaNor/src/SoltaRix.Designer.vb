<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SoltaRix
    Inherits DevComponents.DotNetBar.OfficeForm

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
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DtiTiempoRestante = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.ProgressBarX1 = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.btnCancel = New DevComponents.DotNetBar.ButtonX()
        CType(Me.DtiTiempoRestante, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(559, 23)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Procesando..."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(12, 85)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(559, 145)
        Me.RichTextBox1.TabIndex = 2
        Me.RichTextBox1.Text = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(325, 245)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(146, 20)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "Tiempo Restante"
        Me.Label2.Visible = False
        '
        'DtiTiempoRestante
        '
        '
        '
        '
        Me.DtiTiempoRestante.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.DtiTiempoRestante.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DtiTiempoRestante.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.DtiTiempoRestante.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtiTiempoRestante.Format = DevComponents.Editors.eDateTimePickerFormat.Time
        Me.DtiTiempoRestante.IsPopupCalendarOpen = False
        Me.DtiTiempoRestante.Location = New System.Drawing.Point(477, 236)
        '
        '
        '
        '
        '
        '
        Me.DtiTiempoRestante.MonthCalendar.AnnuallyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.DtiTiempoRestante.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DtiTiempoRestante.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.DtiTiempoRestante.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.DtiTiempoRestante.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.DtiTiempoRestante.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.DtiTiempoRestante.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.DtiTiempoRestante.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.DtiTiempoRestante.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.DtiTiempoRestante.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.DtiTiempoRestante.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DtiTiempoRestante.MonthCalendar.DisplayMonth = New Date(2023, 7, 1, 0, 0, 0, 0)
        Me.DtiTiempoRestante.MonthCalendar.FirstDayOfWeek = System.DayOfWeek.Monday
        Me.DtiTiempoRestante.MonthCalendar.MarkedDates = New Date(-1) {}
        Me.DtiTiempoRestante.MonthCalendar.MonthlyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.DtiTiempoRestante.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.DtiTiempoRestante.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.DtiTiempoRestante.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.DtiTiempoRestante.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DtiTiempoRestante.MonthCalendar.TodayButtonVisible = True
        Me.DtiTiempoRestante.MonthCalendar.Visible = False
        Me.DtiTiempoRestante.MonthCalendar.WeeklyMarkedDays = New System.DayOfWeek(-1) {}
        Me.DtiTiempoRestante.Name = "DtiTiempoRestante"
        Me.DtiTiempoRestante.Size = New System.Drawing.Size(94, 29)
        Me.DtiTiempoRestante.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.DtiTiempoRestante.TabIndex = 35
        Me.DtiTiempoRestante.Value = New Date(2017, 10, 11, 15, 49, 0, 0)
        Me.DtiTiempoRestante.Visible = False
        '
        'ProgressBarX1
        '
        '
        '
        '
        Me.ProgressBarX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ProgressBarX1.Location = New System.Drawing.Point(12, 53)
        Me.ProgressBarX1.Name = "ProgressBarX1"
        Me.ProgressBarX1.Size = New System.Drawing.Size(559, 26)
        Me.ProgressBarX1.TabIndex = 36
        Me.ProgressBarX1.Text = "ProgressBarX1"
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnCancel.Location = New System.Drawing.Point(12, 240)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(91, 29)
        Me.btnCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnCancel.TabIndex = 37
        Me.btnCancel.Text = "Cancelar"
        '
        'SoltaRix
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(583, 274)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.ProgressBarX1)
        Me.Controls.Add(Me.DtiTiempoRestante)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.Label1)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(599, 313)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(599, 313)
        Me.Name = "SoltaRix"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Venta Get Net"
        CType(Me.DtiTiempoRestante, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents RichTextBox1 As RichTextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents DtiTiempoRestante As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents ProgressBarX1 As DevComponents.DotNetBar.Controls.ProgressBarX
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents SerialPort1 As IO.Ports.SerialPort
    Friend WithEvents btnCancel As DevComponents.DotNetBar.ButtonX
End Class
