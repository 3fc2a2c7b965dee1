''' <summary>
''' Shared helpers that read and delete registry keys and find the Flight Simulator X folder, either
''' from its registry setup path or by asking the user to browse for it. Most read failures are
''' logged through XUninstall_Error_Logging and returned as 0 or Nothing rather than thrown.
''' GetRegSetting returns Nothing without logging, and that Nothing tells callers to fall back to
''' the folder search.
''' </summary>
Friend Class XUninstall_Registry_Methods

    'Delete Registry Key Tree
    Friend Shared Sub DeleteRegKey(ByVal keyVal As String, ByVal keyType As Microsoft.Win32.RegistryKey)

        ' Errors from the count or the delete are logged and swallowed, so the caller's uninstall
        ' carries on.
        Try
            Dim keyCount As Integer
            Dim CurrentKey As Microsoft.Win32.RegistryKey = Nothing
            ' An open failure leaves CurrentKey as Nothing, which is handled like a missing key:
            ' nothing is deleted.
            Try
                CurrentKey = keyType.OpenSubKey(keyVal)
            Catch ex As Exception
            End Try

            If CurrentKey IsNot Nothing Then
                ' The handle only serves as an existence test under keyType, so it is closed
                ' before any deletion.
                CurrentKey.Close()

                ' The subkey count and both deletions below act on CurrentUser, whatever keyType
                ' was passed.
                keyCount = GetDraroFenKeyCount(keyVal, Microsoft.Win32.Registry.CurrentUser)
                'Delete the whole tree if the key has subkeys
                If keyCount > 0 Then
                    ' DeleteSubKey throws on a key that has children, so a key with one or more
                    ' subkeys needs DeleteSubKeyTree.
                    Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree(keyVal)
                Else
                    ' False keeps DeleteSubKey from throwing if the key is already gone by this
                    ' point.
                    Microsoft.Win32.Registry.CurrentUser.DeleteSubKey(keyVal, False)
                End If

            End If

        Catch ex As Exception
            XUninstall_Error_Logging.LogError("Registry deletion failed: " & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Returns the number of direct subkeys of keyVal under keyType; a missing key leaves the
    ''' function result at its default of 0.
    ''' </summary>
    Friend Shared Function GetDraroFenKeyCount(ByVal keyVal As String, ByVal keyType As Microsoft.Win32.RegistryKey) As Integer

        Try

            Dim k As Microsoft.Win32.RegistryKey = keyType.OpenSubKey(keyVal, False)

            If k IsNot Nothing Then
                'Get Key Count
                GetDraroFenKeyCount = k.SubKeyCount
                k.Close()
            End If

        Catch ex As Exception
            GetDraroFenKeyCount = 0
            XUninstall_Error_Logging.LogError("Registry read: " & ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Counts value names, not subkeys, under the Modules key, so each value stored there counts as
    ''' one module; a missing key gives 0.
    ''' </summary>
    Friend Shared Function GetXEngineModulesCount() As Integer

        Try
            Dim k As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\\DraroFen\\XEngine\\Modules\\", False)
            If k IsNot Nothing Then
                Dim keys() As String = k.GetValueNames
                GetXEngineModulesCount = keys.Length
                ' Closed so that a later count, after the key is deleted, finds it gone (Mono's
                ' registry keeps an open key's values).
                k.Close()
            End If

        Catch ex As Exception
            GetXEngineModulesCount = 0
            XUninstall_Error_Logging.LogError("Registry read: " & ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Returns the named value as a string, or Nothing when the key is missing, the value is absent
    ''' (CStr of Nothing stays Nothing) or any exception occurs.
    ''' </summary>
    Friend Shared Function GetRegSetting(ByVal stringVal As String, ByVal keyVal As String, ByVal keyType As Microsoft.Win32.RegistryKey) As String
        Try

            Dim myKey As Microsoft.Win32.RegistryKey
            myKey = keyType.OpenSubKey(keyVal, False)

            'Try and get the setting from the registry
            If Not (myKey Is Nothing) Then
                GetRegSetting = CStr(myKey.GetValue(stringVal))
                myKey.Close()
            Else
                'Something went wrong or the value isnt stored..  Return Nothing so we know to search the disk drive for FSX
                Return Nothing
            End If

        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Repeats an error message and a folder browser until the chosen folder contains exeName, then
    ''' returns that folder with a trailing backslash. Cancelling the browser shows a notice and
    ''' returns Nothing.
    ''' </summary>
    Friend Shared Function searchForPath(ByVal appPath As String, ByVal appName As String, ByVal exeName As String) As String

        Dim xMsgBox As New XUninstall_Msg
        Dim fsxDirBrowser As New FolderBrowserDialog
        Dim fsxFolder As String = Nothing

        ' fsxFolder starts as Nothing, so the first test is exeName alone, relative to the current
        ' directory, which normally fails and brings up the prompt.
        Do Until System.IO.File.Exists(fsxFolder & exeName)

            xMsgBox.Title = "Navigate To Your " & appName & " Folder."
            xMsgBox.Message = "XUninstall is unable to locate your " & appName & " folder!" & ControlChars.NewLine & "Please navigate to your " & appName & " Installation"
            xMsgBox.ButtonStyle = XUninstall_Msg.eButtonStyle.OkOnly
            xMsgBox.MessageIcon = XUninstall_Msg.eMessageIcon.msgError
            xMsgBox.ShowDialog()

            With fsxDirBrowser
                .RootFolder = Environment.SpecialFolder.Desktop
                .Description = "Select your " & appName & " Directory"

                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' The appended backslash lets fsxFolder & exeName form a full path, e.g. a
                    ' choice of C:\FSX is tested as C:\FSX\fsx.exe.
                    fsxFolder = .SelectedPath & "\"
                Else
                    Dim tmpMsg As String = "A valid " & appName & " installation was not found.  It may have already been deleted by the uninstaller.  XUninstall will now attempt to clean up any remaining files."
                    xMsgBox.Message = tmpMsg
                    xMsgBox.ButtonStyle = XUninstall_Msg.eButtonStyle.OkOnly
                    xMsgBox.MessageIcon = XUninstall_Msg.eMessageIcon.msgExclamation
                    xMsgBox.ShowDialog()
                    fsxFolder = Nothing
                    Return fsxFolder
                End If

            End With
        Loop

        Return fsxFolder

    End Function
    Friend Shared Function PopFSXPath() As String
        ' Reads SetupPath first from the native LocalMachine key, then from Wow6432Node, where
        ' 32-bit entries appear on 64-bit Windows; Nothing means neither key holds it.
        Dim tmpPath As String = GetRegSetting("SetupPath", "Software\\Microsoft\\Microsoft Games\\Flight Simulator\\10.0\\", Microsoft.Win32.Registry.LocalMachine)
        If tmpPath Is Nothing Then
            tmpPath = GetRegSetting("SetupPath", "Software\\Wow6432Node\\Microsoft\\Microsoft Games\\Flight Simulator\\10.0\\", Microsoft.Win32.Registry.LocalMachine)
        End If
        Return tmpPath
    End Function
    Friend Shared Function PopFSXAppDataPath() As String
        ' Builds the roaming AppData FSX folder with a trailing backslash; it does not check that
        ' the folder exists.
        Dim tmpPath As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Microsoft\FSX\"
        Return tmpPath
    End Function

End Class
