' Placeholder for a form the first commit lacks (issue 12): only the members its callers use.
' Its working screen comes in a later issue.
Public Class AyuDTE
    Public Overloads Function ShowDialog(ByVal tipoDte As String, ByVal folio As String) As DialogResult
        Text = "Estado SII del DTE " & tipoDte & " N° " & folio
        Return ShowDialog()
    End Function
End Class
