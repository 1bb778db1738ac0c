''' <summary>
''' Logs, through Elog, each thread exception whose Source lacks the text Stimulsoft; all others are
''' ignored.
''' </summary>
Class ExceptionHandler
    Public Sub OnThreadException(ByVal Sender As Object, e As System.Threading.ThreadExceptionEventArgs)
        If Not e.Exception.Source.Contains("Stimulsoft") Then
            Elog("Error de stimulsoft(6): " & e.Exception.Message)
        End If
    End Sub
End Class
