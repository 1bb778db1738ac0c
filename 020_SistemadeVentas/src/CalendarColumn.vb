' Grid column whose cells are CalendarCell instances, used to put date pickers into a
' DataGridView.
Imports System
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Public Class CalendarColumn
    Inherits DataGridViewColumn
    Public Sub New()
        MyBase.New(New CalendarCell())
    End Sub

    Public Overrides Property CellTemplate() As DataGridViewCell
        Get
            Return MyBase.CellTemplate
        End Get
        Set(ByVal value As DataGridViewCell)
            ' Nothing passes through. A non-null template is accepted only when its runtime type
            ' is assignable from CalendarCell; otherwise InvalidCastException is thrown.
            If value IsNot Nothing AndAlso _
                Not value.[GetType]().IsAssignableFrom(GetType(CalendarCell)) _
                Then
                Throw New InvalidCastException("Must be a CalendarCell")
            End If
            MyBase.CellTemplate = value
        End Set
    End Property
End Class
