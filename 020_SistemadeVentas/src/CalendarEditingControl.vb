' Date picker that the DataGridView hosts as the editor for CalendarCell. It implements
' IDataGridViewEditingControl so the grid can read its value as short-date text, pass it keys and
' learn when it changed. The grid sets EditingControlDataGridView and the row index before editing
' begins. OnValueChanged then flags the change and marks the current cell dirty, so the grid
' commits the new date.
Imports System
Imports System.Windows.Forms
Friend Class CalendarEditingControl
    Inherits DateTimePicker
    Implements IDataGridViewEditingControl

    Private dataGridViewControl As DataGridView
    ''' <summary>
    ''' valueIsChanged is set by OnValueChanged, and the grid reads or resets it through
    ''' EditingControlValueChanged.
    ''' </summary>
    Private valueIsChanged As Boolean = False
    Private rowIndexNum As Integer

    Public Sub New()
        Format = DateTimePickerFormat.[Short]
    End Sub


    #Region "IDataGridView Members"

    ''' <summary>
    ''' The formatted value is the picker's short date text. On set, only strings are parsed and any
    ''' other object is ignored; a string that DateTime.Parse rejects throws FormatException.
    ''' </summary>
    Public Property EditingControlFormattedValue() As Object Implements IDataGridViewEditingControl.EditingControlFormattedValue
        Get
            Return [Value].ToShortDateString()
        End Get
        Set(ByVal value As Object)
            If TypeOf value Is String Then
                Me.[Value] = DateTime.Parse(CStr(value))
            End If
        End Set
    End Property

    Public Function GetEditingControlFormattedValue(ByVal context As DataGridViewDataErrorContexts) As Object Implements IDataGridViewEditingControl.GetEditingControlFormattedValue
        Return [Value].ToShortDateString()
    End Function

    ''' <summary>
    ''' Ignores the grid's cell style and applies fixed colours and a 7-point font, so the editor
    ''' looks the same whatever the column style.
    ''' </summary>
    Public Sub ApplyCellStyleToEditingControl(ByVal dataGridViewCellStyle As DataGridViewCellStyle) Implements IDataGridViewEditingControl.ApplyCellStyleToEditingControl
        Me.CalendarForeColor = Color.Black
        Me.CalendarMonthBackground = Color.White

        Me.BackColor =  Color.White
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CalendarTitleBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.CalendarTitleForeColor = System.Drawing.SystemColors.WindowText
        Me.CalendarTrailingForeColor = System.Drawing.Color.Silver
    End Sub

    Public Property EditingControlRowIndex() As Integer Implements IDataGridViewEditingControl.EditingControlRowIndex
        Get
            Return rowIndexNum
        End Get
        Set(ByVal value As Integer)
            rowIndexNum = value
        End Set
    End Property


    ''' <summary>
    ''' Masking with Keys.KeyCode strips modifiers, so Shift+Left still counts as Left. Arrow, Home,
    ''' End and page keys stay in the picker to move through dates; every other key returns False
    ''' and is left to the grid.
    ''' </summary>
    Public Function EditingControlWantsInputKey(ByVal key As Keys, ByVal dataGridViewWantsInputKey As Boolean) As Boolean Implements IDataGridViewEditingControl.EditingControlWantsInputKey
        Select Case key And Keys.KeyCode
            Case Keys.Left, Keys.Up, Keys.Down, Keys.Right, Keys.Home, Keys.[End], Keys.PageDown, Keys.PageUp
                Return True
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' A date picker has no text to select, so nothing is done here.
    ''' </summary>
    Public Sub PrepareEditingControlForEdit(ByVal selectAll As Boolean) Implements IDataGridViewEditingControl.PrepareEditingControlForEdit
    End Sub

    Public ReadOnly Property RepositionEditingControlOnValueChange() As Boolean Implements IDataGridViewEditingControl.RepositionEditingControlOnValueChange
        Get
            Return False
        End Get
    End Property

    Public Property EditingControlDataGridView() As DataGridView Implements IDataGridViewEditingControl.EditingControlDataGridView
        Get
            Return dataGridViewControl
        End Get
        Set(ByVal value As DataGridView)
            dataGridViewControl = value
        End Set
    End Property

    Public Property EditingControlValueChanged() As Boolean Implements IDataGridViewEditingControl.EditingControlValueChanged
        Get
            Return valueIsChanged
        End Get
        Set(ByVal value As Boolean)
            valueIsChanged = value
        End Set
    End Property

    Public ReadOnly Property EditingPanelCursor() As Cursor Implements IDataGridViewEditingControl.EditingPanelCursor
        Get
            Return MyBase.Cursor
        End Get
    End Property

    #End Region

    ''' <summary>
    ''' Every value change, including the one made when the cell seeds the picker, flags the editor
    ''' as changed and marks the grid's current cell dirty. EditingControlDataGridView must already
    ''' be set by then.
    ''' </summary>
    Protected Overrides  Sub OnValueChanged(ByVal eventargs As EventArgs)
        ' Notify the DataGridView that the contents of the cell
        ' have changed.
        valueIsChanged = True
        Me.EditingControlDataGridView.NotifyCurrentCellDirty(True)
        MyBase.OnValueChanged(eventargs)
    End Sub
End Class
