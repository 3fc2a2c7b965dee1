Public Class XUninstall_Restore_Methods

    'Restore Backup Files
    Friend Shared Sub RestoreFiles(ByVal location As String, ByVal destination As String, ByVal progressMsg As XUninstall_Msg, Optional ByVal FileTypes As String = Nothing)

        Dim file As String
        Dim percent As Integer
        Dim fileStringArray() As String 'Array of all files with their path
        Dim BackupFileArray() As String 'Array of the path parts, the last one being the file name
        Dim i As Integer
        Dim callingTitle As String
        If FileTypes IsNot Nothing Then
            callingTitle = "Restoring " & FileTypes & " files to FSX"
        Else
            callingTitle = "Restoring files to FSX"
        End If
        progressMsg.Message = callingTitle
        progressMsg.updateProgress(0, callingTitle)
        Try
            If System.IO.Directory.Exists(location) Then
                fileStringArray = System.IO.Directory.GetFiles(location)
                'Check to make sure there are actually some files to copy..
                If fileStringArray IsNot Nothing Then

                    For i = 0 To fileStringArray.Length - 1
                        BackupFileArray = fileStringArray(i).Split("\"c, "/"c)
                        file = BackupFileArray(BackupFileArray.Length - 1)
                        ' One file that cannot be copied is logged and the rest are still restored.
                        Try
                            System.IO.File.Copy(location & "\" & file, destination & "\" & file, True)
                        Catch ex As Exception
                            XUninstall_Error_Logging.LogError("File Restore Error: " & ex.Message)
                        End Try
                        BackupFileArray = Nothing
                        ' Uses i before the file counts, so 4 files report 0, 25, 50, 75; the 100
                        ' after the loop completes it.
                        percent = i / fileStringArray.Length * 100
                        progressMsg.updateProgress(percent, callingTitle)
                    Next

                End If
                progressMsg.updateProgress(100, callingTitle)
            End If
        Catch ex As Exception
            XUninstall_Error_Logging.LogError("File Restore Error: " & ex.Message)
        End Try

    End Sub
End Class
