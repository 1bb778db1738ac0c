' Grid cell that stores a DateTime and shows it in short date format. The grid creates the editor
' from EditType as a CalendarEditingControl, and this cell seeds that editor with its value in
' InitializeEditingControl.
Imports System
Imports System.Windows.Forms

Public Class CalendarCell
    Inherits DataGridViewTextBoxCell

    Public Sub New()
        Style.Format = "d"
    End Sub

    Public Overrides  Sub InitializeEditingControl(ByVal rowIndex As Integer, ByVal initialFormattedValue As Object, ByVal dataGridViewCellStyle As DataGridViewCellStyle)
        MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle)
        Dim ctl As CalendarEditingControl = DirectCast(DataGridView.EditingControl, CalendarEditingControl)
        ' The picker cannot hold an empty value, so a blank or DBNull cell opens on today's date.
        If Value Is Nothing OrElse Value Is DBNull.Value Then
            ctl.Value = Now.Date
        Else
            ctl.Value = CDate(Me.Value)
        End If
    End Sub

    Public Overrides ReadOnly Property EditType() As System.Type
        Get
            Return GetType(CalendarEditingControl)

        End Get
    End Property


    Public Overrides ReadOnly Property ValueType() As Type
        Get
            Return GetType(DateTime)
        End Get
    End Property

    ''' <summary>
    ''' New rows start with the current date and time; the "d" format hides the time part.
    ''' </summary>
    Public Overrides ReadOnly Property DefaultNewRowValue() As Object
        Get
            Return DateTime.Now
        End Get
    End Property
End Class
