Imports Microsoft.Win32

Public Class XUninstall_ASX
    Private Shared progressMsg As XUninstall_Msg

    ''' <summary>
    ''' Description: Uninstalls the ASX application
    ''' </summary>
    Friend Shared Sub UninstallASXSpecialCases()

        ' The ASX steps use this form first and close it at the end, before the main uninstall
        ' opens its own.
        progressMsg = New XUninstall_Msg

        ' *** Delete ASX module ***
        XUninstall_Data.FSXPath = XUninstall_Registry_Methods.PopFSXPath()
        ' If fsx.exe is not directly under the stored path, the path is looked up again by product
        ' name.
        If Not System.IO.File.Exists(XUninstall_Data.FSXPath & "fsx.exe") Then
            XUninstall_Data.FSXPath = XUninstall_Registry_Methods.searchForPath(XUninstall_Data.FSXPath, XUninstall_Data.FSXName, XUninstall_Data.FsxExe)
        End If

        XUninstall_Data.FSXAppDataPath = XUninstall_Registry_Methods.PopFSXAppDataPath()
        If Not System.IO.File.Exists(XUninstall_Data.FSXAppDataPath & "fsx.CFG") Then
            XUninstall_Data.FSXAppDataPath = XUninstall_Registry_Methods.searchForPath(XUninstall_Data.FSXAppDataPath, "FSX Application Data", XUninstall_Data.FsxCfg)
        End If

        'Get the ASX folder for the simtools DLL
        Dim ASXLoc As Integer = InStr(XUninstall_Data.DraroFenPath, "\ASX\", CompareMethod.Text)
        ' This keeps the text up to and including that backslash, so "C:\DraroFen\ASX\" gives
        ' "C:\DraroFen\". With no "\ASX\" match the length is 0 and the folder becomes "\Modules\".
        Dim ASXRoot As String = Mid(XUninstall_Data.DraroFenPath, 1, ASXLoc)
        DeleteASXFile(ASXRoot & "\Modules\", XUninstall_Data.AsxDll)

        ' A separator is added only after the fsx.exe and fsx.CFG checks. Every later path, from
        ' "SimObjects\" to the file deletes, appends names directly.
        If Not XUninstall_Data.FSXPath.EndsWith("\") Then
            XUninstall_Data.FSXPath &= "\"
        End If
        If Not XUninstall_Data.FSXAppDataPath.EndsWith("\") Then
            XUninstall_Data.FSXAppDataPath &= "\"
        End If

        '*** Restore FSX Panels "ASX" and "ASX Rotorcraft" if changed ***
        RestoreFSXPanels()

        '*** Delete ASX data file - most likely written to Application Data ***
        DeleteASXFile(XUninstall_Data.FSXAppDataPath, "asx-wx-info.dat")

        '*** Delete ASX Map Image files from FSX folder ***
        DeleteASXFile(XUninstall_Data.FSXAppDataPath, "ASXMapReqInProg.jpg")
        DeleteASXFile(XUninstall_Data.FSXAppDataPath, "ASXMapImage.jpg")
        DeleteASXFile(XUninstall_Data.FSXAppDataPath, "ASXMapBlank.jpg")
        DeleteASXFile(XUninstall_Data.FSXAppDataPath, "image.req")

        '*** Delete xgauge.dll ***
        DeleteASXFile(XUninstall_Data.FSXPath & "Gauges\", "xgauge.DLL")

        ' The form is closed and cleared so the next ASX run starts with a new one.
        If progressMsg IsNot Nothing Then
            progressMsg.Close()
            progressMsg = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Description: Restore the ASX and ASX rotorcraft FSX panels to what they were pre install.
    ''' </summary>
    Private Shared Sub RestoreFSXPanels()
        Dim szRoot As String

        ' The form is shown without blocking, and all work runs on this same thread. Refresh
        ' forces it to paint before the panel restore begins.
        progressMsg.ProgressStyle = False
        progressMsg.MessageIcon = XUninstall_Msg.eMessageIcon.msgInformation
        progressMsg.Title = "Removing XGauge Panels!"
        progressMsg.Message = "Removing Simobjects XGauge Panels"
        progressMsg.ButtonStyle = XUninstall_Msg.eButtonStyle.None
        progressMsg.Show()
        progressMsg.BringToFront()
        progressMsg.Refresh()

        ' This only forms a valid path because FSXPath was given a trailing separator above.
        szRoot = XUninstall_Data.FSXPath & "SimObjects\" 'Set Aircraft Root

        RestoreAircraftPanels(szRoot)

        RestoreRotorcraftPanels(szRoot)

    End Sub

    ''' <summary>
    ''' Each aircraft folder under Airplanes gets its panels restored. If Airplanes does not exist,
    ''' nothing is done.
    ''' </summary>
    Private Shared Sub RestoreAircraftPanels(ByVal simobjectsPath As String)
        Dim stRootFolder = simobjectsPath & "Airplanes"
        If System.IO.Directory.Exists(stRootFolder) Then

            Dim astrFolders() As String = System.IO.Directory.GetDirectories(stRootFolder)

            If Not astrFolders Is Nothing Then
                Dim stFolderName As String
                Dim nCntr As Int32

                For nCntr = 0 To astrFolders.Length - 1
                    stFolderName = astrFolders(nCntr)

                    '*** Restore Panels ***
                    RestoreDefaultPanel(stFolderName)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rotorcraft folders get the same per-folder restore as airplanes. If the Rotorcraft folder is
    ''' missing, nothing is done.
    ''' </summary>
    Private Shared Sub RestoreRotorcraftPanels(ByVal simobjectsPath As String)
        Dim astrFolders() As String
        Dim stFolderName As String
        Dim nCntr As Int32
        Dim stRootFolder As String

        stRootFolder = simobjectsPath & "Rotorcraft"

        If System.IO.Directory.Exists(stRootFolder) Then

            astrFolders = System.IO.Directory.GetDirectories(stRootFolder)

            If Not astrFolders Is Nothing Then

                For nCntr = 0 To astrFolders.Length - 1
                    stFolderName = astrFolders(nCntr)
                    '*** Restore Panels ***
                    RestoreDefaultPanel(stFolderName)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' For one aircraft folder, each panel subfolder that has a backup cfg gets its panel.cfg
    ''' restored from it.
    ''' </summary>
    Private Shared Sub RestoreDefaultPanel(ByVal fldrName As String)
        Dim nCntr As Int32
        Dim restored As Boolean
        Dim strPanelFolders() As String
        Dim xEx As Exception

        '***Search sub-folders for panel.cfg backup file ***
        strPanelFolders = System.IO.Directory.GetDirectories(fldrName)
        If Not strPanelFolders Is Nothing Then
            For nCntr = 0 To strPanelFolders.Length - 1
                ' The match runs on the full path, so a parent name containing "panel" makes every
                ' subfolder qualify. Only folders that hold the backup file go further.
                If InStr(strPanelFolders(nCntr).ToLower(), "panel", CompareMethod.Text) > 0 Then
                    If System.IO.Directory.Exists(strPanelFolders(nCntr)) Then 'See if Sub Folder exists
                        If System.IO.File.Exists(strPanelFolders(nCntr) & "\panel.BackupXGaugeWizard.cfg") Then
                            '*** Restore Panel, FSX Warning Exception if File is Read-Only ***
                            Try
                                'Read-only access will not preclude the file rename.
                                'However, for a 'Read-only' file, Windows Xp, Vista, 7 will create a new file that will not be in 'read-only' mode.
                                '  This behavior was observed and is why the code was revised as such.
                                'Copy cfg back to same folder ... overwrite - xgauges cfg

                                progressMsg.lbl_Message.Text = "Removing XGauge panel from " & strPanelFolders(nCntr)
                                progressMsg.lbl_Message.Refresh()
                                ' panel.cfg is overwritten from the backup. The backup is kept
                                ' until this copy succeeds.
                                System.IO.File.Copy(strPanelFolders(nCntr) & "\panel.BackupXGaugeWizard.cfg", strPanelFolders(nCntr) & "\panel.cfg", True)

                                restored = True
                            Catch xEx
                                XUninstall_Error_Logging.LogError(strPanelFolders(nCntr) & " panel.cfg restore failed. " + xEx.Message)
                                restored = False
                            End Try

                            ' Both wizard files are deleted only after a successful restore. After
                            ' a failure the backup stays for a later run.
                            If restored = True Then
                                DeleteASXFile(strPanelFolders(nCntr) & "\", "panel.BackupXGaugeWizard.cfg")
                                DeleteASXFile(strPanelFolders(nCntr) & "\", "panel.XGaugeWizard.cfg")
                            End If
                        End If
                    End If
                End If
            Next
        End If

        If Not strPanelFolders Is Nothing Then
            ReDim strPanelFolders(0)
            strPanelFolders = Nothing
        End If
    End Sub

    ''' <summary>
    ''' FolderName must end with a separator because fileName is appended directly. A missing folder
    ''' or file is skipped. A failed delete is logged and counted, and nothing is thrown.
    ''' </summary>
    Private Shared Sub DeleteASXFile(ByVal FolderName As String, ByVal fileName As String)

        If System.IO.Directory.Exists(FolderName) Then
            If System.IO.File.Exists(FolderName & fileName) Then
                Try
                    System.IO.File.Delete(FolderName & fileName)
                Catch ex As Exception
                    XUninstall_Error_Logging.LogError(FolderName & " " & fileName & " delete failed. " + ex.Message)
                End Try
            End If
        End If

    End Sub

End Class
