Imports Microsoft.Win32

Class XUninstall_DraroFen
    Private Shared progressMsg As XUninstall_Msg

    ''' <summary>
    ''' Description: Uninstalls the designated app
    ''' </summary>
    Friend Shared Sub UninstallDraroFenApp()

        '***** DraroFen Path Stuff *****
        PopDraroFenPaths()

        '***** Special Case Checks *****
        configureSpecialCases()

        '*** Now delete folders ***
        progressMsg = New XUninstall_Msg
        ' Folder deletion runs after the special cases, because the ASX case removes a file inside
        ' the DraroFen install tree and reads the paths set above.
        DeleteFolders()

        '*** Now delete registry settings ***
        DeleteReg(progressMsg)

        If progressMsg IsNot Nothing Then
            progressMsg.Close()
            progressMsg = Nothing
        End If

        ' This check runs after DeleteReg, so this product's registry key is already gone when
        ' XEngine modules are counted. XGraphics never sets the XEngine flag here.
        If Not XUninstall_Data.AppName = "XGraphics" And Not XUninstall_Data.AppName Is Nothing And Not XUninstall_Data.AppName.Trim = "" Then
            'Determine if XEngine uninstall needed
            CheckUninstallXEngineRequired()
        End If
    End Sub

    ''' <summary>
    ''' After this, each path that is not Nothing ends with a separator. DraroFenLocalAppData must be
    ''' set before the backup location, which is built from it.
    ''' </summary>
    Private Shared Sub PopDraroFenPaths()
        XUninstall_Data.DraroFenPath = PopDraroFenPath()
        If Not XUninstall_Data.DraroFenPath Is Nothing Then
            ' Add separator if not present. 
            If Not XUninstall_Data.DraroFenPath.EndsWith("\") Then
                XUninstall_Data.DraroFenPath &= "\"
            End If
        End If

        XUninstall_Data.DraroFenAppData = PopDraroFenAppDataPath()
        If Not XUninstall_Data.DraroFenAppData Is Nothing Then
            ' Add separator if not present. 
            If Not XUninstall_Data.DraroFenAppData.EndsWith("\") Then
                XUninstall_Data.DraroFenAppData &= "\"
            End If
        End If

        XUninstall_Data.DraroFenLocalAppData = PopDraroFenLocalAppDataPath()
        If Not XUninstall_Data.DraroFenLocalAppData Is Nothing Then
            ' Add separator if not present. 
            If Not XUninstall_Data.DraroFenLocalAppData.EndsWith("\") Then
                XUninstall_Data.DraroFenLocalAppData &= "\"
            End If
        End If

        XUninstall_Data.DraroFenBackupFolderLocation = PopDraroFenBackupFolderLocation()
        If Not XUninstall_Data.DraroFenBackupFolderLocation Is Nothing Then
            ' Add separator if not present. 
            If Not XUninstall_Data.DraroFenBackupFolderLocation.EndsWith("\") Then
                XUninstall_Data.DraroFenBackupFolderLocation &= "\"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Description: Returns the DraroFen path from the registry.
    ''' </summary>
    Private Shared Function PopDraroFenPath() As String
        Dim DraroFenPath As String

        ' DeleteMainAppFiles treats a Nothing result as a product that is already removed.
        DraroFenPath = XUninstall_Registry_Methods.GetRegSetting("Install_Path", "Software\\DraroFen\\" + XUninstall_Data.AppName + "\\", Registry.CurrentUser)
        Return DraroFenPath

    End Function

    ''' <summary>
    ''' Description: Returns the DraroFen AppData path
    ''' </summary>
    Private Shared Function PopDraroFenAppDataPath() As String
        Dim DraroFenAppDataPath As String

        Select Case XUninstall_Data.AppName

            Case "XGraphics"
                DraroFenAppDataPath = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DraroFen\" & XUninstall_Data.AppName & "\"

            Case "ASX"
                ' ASX keeps its roaming data inside the XEngine folder, for example
                ' ...\DraroFen\XEngine\ASX\.
                DraroFenAppDataPath = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DraroFen\XEngine\" & XUninstall_Data.AppName & "\"

            Case "XEngine"
                DraroFenAppDataPath = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DraroFen\" & XUninstall_Data.AppName & "\"

        End Select

        ' For any other product name this returns Nothing, and PopDraroFenPaths skips the separator
        ' step.
        Return DraroFenAppDataPath

    End Function

    ''' <summary>
    ''' Description: Returns the DraroFen LocalAppData path
    ''' </summary>
    Private Shared Function PopDraroFenLocalAppDataPath() As String
        Dim DraroFenLocalAppDataPath As String

        DraroFenLocalAppDataPath = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\DraroFen\" & XUninstall_Data.AppName & "\"

        Return DraroFenLocalAppDataPath

    End Function

    ''' <summary>
    ''' Description: Returns the DraroFen LocalAppData path, used for backups
    ''' </summary>
    Private Shared Function PopDraroFenBackupFolderLocation() As String
        Dim DraroFenBackupLocation As String

        Select Case XUninstall_Data.AppName
            Case "ASX"
                DraroFenBackupLocation = Nothing
            Case "XGraphics"
                ' The backups folder sits inside DraroFenLocalAppData, so DeleteLocalAppData removes
                ' it with the rest.
                DraroFenBackupLocation = XUninstall_Data.DraroFenLocalAppData & "backups\"
            Case "XEngine"
                DraroFenBackupLocation = Nothing
            Case Else
                DraroFenBackupLocation = Nothing
        End Select

        Return DraroFenBackupLocation

    End Function

    ''' <summary>
    ''' Description: Check for specialized uninstall cases
    ''' </summary>
    Private Shared Sub configureSpecialCases()
        Select Case XUninstall_Data.AppName

            Case "XGraphics"
                XUninstall_XGraphics.UninstallXGraphicsSpecialCases()

            Case "ASX"
                XUninstall_ASX.UninstallASXSpecialCases()

            ' XEngine has no special steps.
            Case "XEngine"

        End Select
    End Sub

    ''' <summary>
    ''' Description: Deletes the LocalAppData, AppData and Main App Files folders
    ''' </summary>
    Private Shared Sub DeleteFolders()

        progressMsg.MessageIcon = XUninstall_Msg.eMessageIcon.msgInformation
        progressMsg.ButtonStyle = XUninstall_Msg.eButtonStyle.None
        progressMsg.Title = "XUninstall - Processing"
        progressMsg.Message = "Deleting " & XUninstall_Data.AppName & " folders"
        progressMsg.Show()
        progressMsg.BringToFront()
        progressMsg.Refresh()

        ' The order is local data, roaming data, then install files. Each step logs its own
        ' failure and the next one still runs.
        DeleteLocalAppData()
        DeleteAppData()
        DeleteMainAppFiles()

    End Sub

    ''' <summary>
    ''' Description: Delete LocalApplicationData\DraroFen folder
    ''' </summary>
    Private Shared Sub DeleteLocalAppData()

        '*** Delete files in this folder ***
        DeleteFilesFolders(XUninstall_Data.DraroFenLocalAppData, progressMsg, "Deleting " & XUninstall_Data.DraroFenLocalAppData)
        'Check if delete required
        DeleteDraroFenRootFolders(XUninstall_Data.DraroFenLocalAppData)

    End Sub

    ''' <summary>
    ''' Description: Delete ApplicationData\DraroFen folder
    ''' </summary>
    Private Shared Sub DeleteAppData()

        '*** Delete files in this folder ***
        DeleteFilesFolders(XUninstall_Data.DraroFenAppData, progressMsg, "Deleting " & XUninstall_Data.DraroFenAppData)
        'Check if delete required
        DeleteDraroFenRootFolders(XUninstall_Data.DraroFenAppData)

    End Sub

    ''' <summary>
    ''' Description: Delete main application folder
    ''' </summary>
    Private Shared Sub DeleteMainAppFiles()
        ' ASX keeps its install folder. Its module DLL is deleted by the ASX special case instead.
        If XUninstall_Data.AppName <> "ASX" Then
            'All files in this folder can be deleted now
            If Not XUninstall_Data.DraroFenPath Is Nothing Then
                DeleteFilesFolders(XUninstall_Data.DraroFenPath, progressMsg, "Deleting " & XUninstall_Data.DraroFenPath)
                'Check if delete required
                DeleteDraroFenRootFolders(XUninstall_Data.DraroFenPath)
            Else
                XUninstall_Error_Logging.LogError("The registry setting for " & XUninstall_Data.AppName & " is missing!  This application is already removed!")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Description: Deletes the specified directory name
    ''' </summary>
    ''' <param name="dirName">Folder name on disk</param>
    ''' <param name="progressMsg">Message form object to update</param>
    ''' <param name="Message">Message to display on Message form</param>
    Private Shared Sub DeleteFilesFolders(ByVal dirName As String, ByVal progressMsg As XUninstall_Msg, ByVal Message As String)

        progressMsg.lbl_Message.Text = Message
        progressMsg.lbl_Message.Refresh()

        Try
            If System.IO.Directory.Exists(dirName) Then
                ' This is a recursive delete. If it fails partway, some files may already be gone,
                ' and the error is only logged. A Nothing path makes Exists return False.
                System.IO.Directory.Delete(dirName, True)
            End If
        Catch ex As Exception
            XUninstall_Error_Logging.LogError("Folder Delete Error: " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Description: Determines if directory name passed in can be deleted and calls delete if folder is empty
    ''' </summary>
    ''' <param name="dirName">Folder name on disk</param>
    Private Shared Sub DeleteDraroFenRootFolders(ByVal dirName As String)

        Try
            Dim sTrimName As String
            Dim nStringLoc As Int32
            Dim astrFolders() As String
            Dim nFolderCnt As Int32
            Dim szDraroFenName As String
            szDraroFenName = "DraroFen"

            'Trim folder name to DraroFen root
            nStringLoc = InStr(dirName, szDraroFenName, CompareMethod.Text)
            ' The path is cut just after the first "DraroFen" and the separator that follows it. For
            ' "C:\DraroFen\ASX\", DraroFen is found at 4 and Mid(1, 12) gives "C:\DraroFen\". If
            ' DraroFen is absent, the first eight characters are used.
            sTrimName = Mid(dirName, 1, nStringLoc + Len(szDraroFenName))

            'Get the array of folders in DraroFen folder and delete if 0 array count.
            If System.IO.Directory.Exists(sTrimName) Then
                astrFolders = System.IO.Directory.GetDirectories(sTrimName)

                If Not astrFolders Is Nothing Then
                    nFolderCnt = astrFolders.Length
                    ' The DraroFen root is removed only when it has no subfolders. Loose files in it
                    ' do not block the delete, because it is recursive.
                    If nFolderCnt = 0 Then
                        If System.IO.Directory.Exists(sTrimName) Then
                            System.IO.Directory.Delete(sTrimName, True)
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            XUninstall_Error_Logging.LogError("Deletion of directory " & dirName & " failed: " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Description: Delete the registry settings for app being uninstalled.
    ''' </summary>
    ''' <param name="progressMsg">Message form object to update</param>
    Private Shared Sub DeleteReg(ByVal progressMsg As XUninstall_Msg)

        progressMsg.lbl_Message.Text = "Deleting Registry Settings For " & XUninstall_Data.AppName
        progressMsg.lbl_Message.Refresh()

        Dim nKeyCount As Int32
        ' The product key is deleted first. The shared DraroFen key goes only once no subkeys are
        ' left.
        XUninstall_Registry_Methods.DeleteRegKey("Software\\DraroFen\\" + XUninstall_Data.AppName + "\\", Registry.CurrentUser)

        'Now delete DraroFen Registry Settings
        'Check subkey count first and if zero then delete DraroFen Root
        nKeyCount = XUninstall_Registry_Methods.GetDraroFenKeyCount("Software\\DraroFen\\", Registry.CurrentUser)

        '---Delete registry Root ---
        If nKeyCount = 0 Then
            XUninstall_Registry_Methods.DeleteRegKey("Software\\DraroFen\\", Registry.CurrentUser)
        End If

    End Sub

    ''' <summary>
    ''' Description: Check if the XEngine module must be deleted with app being uninstalled
    ''' </summary>
    Private Shared Sub CheckUninstallXEngineRequired()
        Dim nModCnt As Int32

        nModCnt = XUninstall_Registry_Methods.GetXEngineModulesCount()
        ' Only a count of exactly one marks XEngine for removal. Zero or more than one leaves it
        ' in place.
        If nModCnt = 1 Then
            XUninstall_Data.bUninstallXEngine = True
        Else
            XUninstall_Data.bUninstallXEngine = False
        End If
    End Sub
End Class
