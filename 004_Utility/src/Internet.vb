Public Class Internet

    ''' <summary>
    ''' Always returns Nothing, whatever urlstring holds, since the body is empty.
    ''' </summary>
    Public Shared Function DownloadURLToString(ByVal urlstring As String) As String


    End Function
End Class
