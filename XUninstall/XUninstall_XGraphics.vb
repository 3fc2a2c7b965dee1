''' <summary>
''' Reverts the X Graphics install by finding the FSX folder, copying the initial_backup subfolders
''' back over FSX, and then deleting the whole backup folder. The FSX path is stored in
''' XUninstall_Data, and RestoreInitialBackup builds every destination from it. Backups are deleted
''' even when no FSX folder was found, in which case nothing is restored. Each step opens and closes
''' its own status window through the shared progressMsg field.
''' </summary>
Public Class XUninstall_XGraphics

    'Variables
    Private Shared progressMsg As XUninstall_Msg

    Friend Shared Sub UninstallXGraphicsSpecialCases()

        ' PopFSXPath can return Nothing; Nothing & "fsx.exe" then tests a relative path, which
        ' normally fails and leads to the folder search.
        XUninstall_Data.FSXPath = XUninstall_Registry_Methods.PopFSXPath
        If Not System.IO.File.Exists(XUninstall_Data.FSXPath & "fsx.exe") Then
            'Can not locate the FSX path from the registry.  Ask the user to find it.
            XUninstall_Data.FSXPath = XUninstall_Registry_Methods.searchForPath(XUninstall_Data.FSXPath, "Microsoft Flight Simulator X", XUninstall_Data.FsxExe)
        End If

        ' Nothing here means the user cancelled the folder search, so the restore is skipped.
        If XUninstall_Data.FSXPath IsNot Nothing Then
            'Add a trailing slash if it is missing
            If Not XUninstall_Data.FSXPath.EndsWith("\") Then XUninstall_Data.FSXPath = XUninstall_Data.FSXPath & "\"

            ' Needs the trailing backslash, because destinations are built by appending names such
            ' as "Effects" directly to FSXPath.
            RestoreInitialBackup()
        End If
        ' Runs whether or not the restore ran, so the backups are removed even without a restore.
        DeleteBackups()

    End Sub
    ''' <summary>
    ''' Each RestoreFiles call copies one backup subfolder into its FSX folder, overwriting files
    ''' there; a missing backup subfolder is skipped. All six calls share one window, and each
    ''' resets its bar to 0.
    ''' </summary>
    Private Shared Sub RestoreInitialBackup()

        progressMsg = New XUninstall_Msg
        With progressMsg
            .ProgressStyle = True
            .MessageIcon = XUninstall_Msg.eMessageIcon.msgProgress
            .Title = "Restoring Files!"
            .Message = "Restoring files to FSX"
            ' Show returns at once so the copies can run; Refresh paints the window before the
            ' copying keeps this thread busy.
            .Show()
            .BringToFront()
            .Refresh()
        End With

        'Effects
        XUninstall_Restore_Methods.RestoreFiles(XUninstall_Data.DraroFenBackupFolderLocation & "initial_backup\effects", XUninstall_Data.FSXPath & "Effects", progressMsg, "Effects")
        XUninstall_Restore_Methods.RestoreFiles(XUninstall_Data.DraroFenBackupFolderLocation & "initial_backup\effects_texture", XUninstall_Data.FSXPath & "Effects\texture", progressMsg, "Effects Texture")

        'Scenery World Texture
        XUninstall_Restore_Methods.RestoreFiles(XUninstall_Data.DraroFenBackupFolderLocation & "initial_backup\scenery_world_texture", XUninstall_Data.FSXPath & "Scenery\World\Texture", progressMsg, "Scenery World Texture")

        'Sound
        XUninstall_Restore_Methods.RestoreFiles(XUninstall_Data.DraroFenBackupFolderLocation & "initial_backup\sounds_precip", XUninstall_Data.FSXPath & "Sound\precip", progressMsg, "Precipitation Sounds")
        XUninstall_Restore_Methods.RestoreFiles(XUninstall_Data.DraroFenBackupFolderLocation & "initial_backup\sounds_thunder", XUninstall_Data.FSXPath & "Sound\thunder", progressMsg, "Thunder Sounds")

        'Texture
        XUninstall_Restore_Methods.RestoreFiles(XUninstall_Data.DraroFenBackupFolderLocation & "initial_backup\texture", XUninstall_Data.FSXPath & "Texture", progressMsg, "Texture")

        If progressMsg IsNot Nothing Then
            progressMsg.Close()
            progressMsg = Nothing
        End If

    End Sub
    Private Shared Sub DeleteBackups()

        progressMsg = New XUninstall_Msg

        'Show Status
        With progressMsg
            ' No buttons: the window is only a status notice that closes itself when the delete
            ' finishes.
            .ButtonStyle = XUninstall_Msg.eButtonStyle.None
            .MessageIcon = XUninstall_Msg.eMessageIcon.msgInformation
            .Title = "Deleting Texture Backups!"
            .Message = "XUninstall is deleting the X Graphics backups!" & ControlChars.NewLine & "Please Wait.................."
            .Show()
            .BringToFront()
            .Refresh()
        End With

        'Delete the backup
        Try
            ' True deletes the folder's contents recursively, including initial_backup; a failure
            ' is logged and the window still closes.
            If System.IO.Directory.Exists(XUninstall_Data.DraroFenBackupFolderLocation) Then System.IO.Directory.Delete(XUninstall_Data.DraroFenBackupFolderLocation, True)
        Catch ex As Exception
            XUninstall_Error_Logging.LogError("There was a problem deleting the backups folder:" & ex.Message)
        End Try

        'Close the status message
        If progressMsg IsNot Nothing Then
            progressMsg.Close()
            progressMsg = Nothing
        End If

    End Sub

End Class
