Public Class Internet

    ''' <summary>
    ''' Returns the body at urlstring as a string, or Nothing when it can't be had.
    ''' </summary>
    Public Shared Function DownloadURLToString(ByVal urlstring As String) As String
        Try
            Using client As New Net.WebClient
                Return client.DownloadString(urlstring)
            End Using
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
End Class
