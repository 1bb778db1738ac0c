Imports System.Collections.ObjectModel
Imports System.IO
Imports System.Runtime.Serialization

<Serializable()> _
Public Class GridLoyouts
    Private mCol As Collection(Of GridLayout)
    Private myFile As String

    ''' <summary>
    ''' One layout is kept per grid name, and nothing touches the file until Save or Load is called.
    ''' </summary>
    Public Sub New(ByVal filename As String)
        myFile = filename
        mCol = New Collection(Of GridLayout)() ' initialise the collection
    End Sub

    ''' <summary>
    ''' Returns the index of the first matching name, or -1 when the name is not stored.
    ''' </summary>
    Private Function IndexOf(ByVal grdName As String) As Integer
        Dim i As Integer
        ' loop through the collection, If the name is found return it's index.
        For i = 0 To mCol.Count - 1
            If grdName = mCol(i).GridName Then Return i
        Next
        Return -1 'not found
    End Function

    Public Sub StoreLayout(ByVal name As String, ByVal dgv As DataGridView)
        Dim i As Integer = IndexOf(name) ' check if the layout is already there
        ' Removing the old entry first keeps at most one layout per name. The new one goes to the
        ' end.
        If Not i = -1 Then
            mCol.RemoveAt(i) ' if so remove it
        End If

        Dim layout As New GridLayout ' create a New GridLayout
        layout.SaveLayout(name, dgv) ' Save the layout
        mCol.Add(layout) 'and add it to the collection.
    End Sub

    Public Sub RestoreLayout(ByVal name As String, ByVal dgv As DataGridView)
        Dim i As Integer = IndexOf(name) ' Check if the Layout is stored
        If i = -1 Then Exit Sub ' If not do nothing

        ' Widths are applied by column position, not by name. The grid needs at least as many
        ' columns as stored widths.
        For j = 0 To mCol(i).Widths.Count - 1 ' reset all column widths from the index into mCol
            dgv.Columns(j).Width = mCol(i).Widths(j)
        Next
    End Sub

    Public Sub Save()
        Dim f As New DataContractSerializer(GetType(Collection(Of GridLayout))) ' create a serializer
        ' FileMode.Create overwrites any existing file.
        Using fs As New FileStream(myFile, FileMode.Create) ' create the a new file
            f.WriteObject(fs, mCol) ' and serialize the collection to it
        End Using
    End Sub

    Public Sub Load()
        Dim f As New DataContractSerializer(GetType(Collection(Of GridLayout))) ' Create a serializer
        ' FileMode.Open throws if the file does not exist. On success the whole in-memory
        ' collection is replaced.
        Using fs As New FileStream(myFile, FileMode.Open) ' open the file..
            mCol = DirectCast(f.ReadObject(fs), Collection(Of GridLayout)) 'Deserialize the collection 
        End Using
    End Sub

    <Serializable()>
    Friend Class GridLayout
        Public Property GridName() As String
        Public Widths As List(Of Integer) ' a list of the column widths

        Public Sub New()
            Widths = New List(Of Integer)
            Widths = New List(Of Integer)
        End Sub

        Public Sub SaveLayout(name As String, dgv As DataGridView)
            GridName = name

        End Sub


    End Class
End Class
