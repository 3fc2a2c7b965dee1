' Locates Flight Simulator X's install folder and its per-user application data folder, then loads
' and backs up the weather station files kept there. Each lookup tries, in turn, a value saved
' under the per-user registry key Software\DraroFen\XEngine, then the simulator's own registry
' entries or a standard special folder, then BrowseForNewFolder, which can ask the user and save
' the choice back to that key. GetFSPath and GetFSPrivateDataPath accept a candidate only when a
' marker file is found in it, and every non-Nothing path they return ends with a backslash so
' callers can append file names directly. GetFSStationMappingFile parses the install folder's
' wxmapping.bin into WorldData.Station.StationData and then loads airport data if needed.
' BackupFSStationDatabases copies the app data folder's wxstationlist.bin into the install folder.
Imports System.Text
Imports Microsoft.Win32
Imports Utility
Imports System.Windows.Forms
Imports System.IO
Imports System.ComponentModel
Imports Microsoft.FlightSimulator.SimConnect
Imports System.Threading
Imports WorldData
Imports System.Math

Public Class FilesClass
    ''' <summary>
    ''' Chooses which registry value (FSPath or AppDataPath) and which prompt wording
    ''' BrowseForNewFolder uses.
    ''' </summary>
    Public Enum foldertype
        FSFolder = 0
        FSAppDataFolder = 1
    End Enum

    ''' <summary>
    ''' Returns the saved registry value for ftype when it is non-empty, adding a trailing backslash
    ''' but not checking that the folder exists. Otherwise it shows a notice and a folder dialog,
    ''' but only when browse is True, and saves the chosen folder so later calls return it at once.
    ''' It returns Nothing when browse is False or the dialog is cancelled, and callers convert the
    ''' Object result with CStr.
    ''' </summary>
    Public Shared Function BrowseForNewFolder(ByVal ftype As foldertype, Optional ByVal browse As Boolean = False) As Object
        'Try to browse for new Folder - run without checking as only running if registry read failed or does not match

        Dim longname As String = Nothing
        Dim keyname As String
        Dim valuename As String
        Dim defaultfolder As String = Nothing
        keyname = Nothing
        valuename = Nothing
        'set properties depending on lookup mode

        Select Case ftype
            Case foldertype.FSAppDataFolder
                longname = "FSX Application Data Location"
                defaultfolder = ""
                keyname = "Software\DraroFen\XEngine"
                valuename = "AppDataPath"
            Case foldertype.FSFolder
                longname = "Flight Simulator X Location"
                defaultfolder = "C:\Program Files\Microsoft Games\Flight Simulator X"
                keyname = "Software\DraroFen\XEngine"
                valuename = "FSPath"
        End Select

        Dim FSFolder As String = Nothing

        Try
            ' A missing key makes OpenSubKey return Nothing, so GetValue throws; the empty Catch
            ' leaves FSFolder as Nothing and falls through to the browse branch.
            Dim key As RegistryKey = Registry.CurrentUser.OpenSubKey(keyname)
            FSFolder = CStr(key.GetValue(valuename))
        Catch ex As Exception
        End Try


        ' For example, a stored "D:\FSX" is returned as "D:\FSX\".
        If Not FSFolder Is Nothing AndAlso FSFolder <> "" Then
            If Not FSFolder.EndsWith("\") Then
                FSFolder &= "\"
            End If
            Return FSFolder
        Else
            If browse Then
                Dim fdlg As FolderBrowserDialog
                Dim msgform As New Msg
                msgform.StartPosition = FormStartPosition.CenterScreen
                msgform.Message = "We were unable to locate required folders/files.  Please browse to your " & longname & " in the next screen.  If you are running in a networked configuration, select the proper share.  More information about networked configuration is available in the Help documentation."
                msgform.Title = longname & " Not Found!"
                msgform.ButtonStyle = Msg.eButtonStyle.OkOnly
                msgform.MessageIcon = Msg.eMessageIcon.msgExclamation
                ' The notice is modal, so the folder dialog opens only after the user dismisses
                ' it.
                msgform.ShowDialog()
                msgform.Close()
                msgform.Dispose()
                fdlg = New FolderBrowserDialog
                fdlg.ShowNewFolderButton = False
                fdlg.Description = "Browse for your " & longname & "."
                If fdlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    'get FSPath from user, as would be the drive in which FS is installed
                    If Not fdlg.SelectedPath Is Nothing Then
                        Dim drive As String = fdlg.SelectedPath
                        If Not drive.EndsWith("\") Then
                            drive &= "\"
                        End If
                        'save value in registry for future pickup
                        Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\DraroFen\XEngine")
                        key.SetValue(valuename, drive, RegistryValueKind.String)
                        Return drive
                    Else
                        Return Nothing
                    End If

                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        End If

    End Function

    ''' <summary>
    ''' Tries the saved FSPath, then SetupPath under the simulator's 10.0 key, then the Wow6432Node
    ''' copy of that key, and requires weather\wxmapping.BIN in the result. Every failure ends in
    ''' BrowseForNewFolder, which returns any non-empty saved FSPath unchecked, even one that failed
    ''' the marker test here.
    ''' </summary>
    Public Shared ReadOnly Property GetFSPath(Optional ByVal browse As Boolean = False) As String
        Get
            Try
                Dim key As RegistryKey
                Dim FSDIR As String = Nothing
                'first, try reading from primary location if previously found
                Try
                    Dim keyname As String = Nothing
                    Dim valuename As String = Nothing
                    keyname = "Software\DraroFen\XEngine"
                    valuename = "FSPath"
                    Dim subkey As RegistryKey = Registry.CurrentUser.OpenSubKey(keyname)
                    FSDIR = CStr(subkey.GetValue(valuename))
                    ' When the value is absent FSDIR is Nothing, so EndsWith throws, and the Catch
                    ' moves on to the install keys.
                    If Not FSDIR.EndsWith("\") Then
                        FSDIR &= "\"
                    End If
                    'see if we can find any file in the directory to confirm we're good
                    If Dir(FSDIR & "weather\wxmapping.BIN", FileAttribute.Normal) <> "" Then
                        Return FSDIR
                    End If

                Catch ex As Exception
                    FSDIR = Nothing
                End Try
                '------------------------------------------
                'try reg key 1 - probably XP, then try key 2 - probably VISTA
                Try
                    'first, find out if FS has been installed and get install directory if so
                    key = Registry.LocalMachine.OpenSubKey("Software\Microsoft\microsoft games\flight simulator\10.0", False)
                    ' "NONE" is the default for a missing SetupPath value; a missing key makes key
                    ' Nothing, GetValue throws, and the Catch maps that to "NONE" too.
                    FSDIR = CStr(key.GetValue("SetupPath", "NONE"))
                Catch ex As Exception
                    FSDIR = "NONE"
                End Try
                'try alternate keys if key1 not found
                If FSDIR = "NONE" Or FSDIR Is Nothing Then
                    Try
                        'first, find out if FS has been installed and get install directory if so
                        key = Registry.LocalMachine.OpenSubKey("Software\Wow6432Node\Microsoft\microsoft games\flight simulator\10.0", False)
                        FSDIR = CStr(key.GetValue("SetupPath", "NONE"))
                    Catch ex As Exception
                        FSDIR = "NONE"
                    End Try
                    'prompt for new path if not found
                    If FSDIR = "NONE" Or FSDIR Is Nothing Then
                        Return CStr(BrowseForNewFolder(foldertype.FSFolder, browse))
                    End If
                End If

                Dim drive As String = Nothing
                drive = FSDIR

                If Not drive.EndsWith("\") Then
                    drive &= "\"
                End If

                'prompt for new path if weather database not found
                If Dir(drive & "weather\wxmapping.BIN", FileAttribute.Normal) = "" Then
                    Return CStr(BrowseForNewFolder(foldertype.FSFolder, browse))
                End If

                Return drive
            Catch ex As Exception
                ' Any other exception also goes to the browse path.
                Return CStr(BrowseForNewFolder(foldertype.FSFolder, browse))
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Returns the saved LastPlanPath with a trailing backslash without checking that it exists; an
    ''' empty stored value comes back as "\". When the key or value is missing, GetValue or EndsWith
    ''' throws and the lookup falls back to My Documents\Flight Simulator X Files\.
    ''' </summary>
    Public Shared ReadOnly Property GetFSMyDocumentsPath() As String
        Get
            Dim lastplanpath As String = Nothing
            Dim keyname As String = Nothing
            Dim valuename As String = Nothing
            keyname = "Software\DraroFen\XEngine"
            valuename = "LastPlanPath"
            Try
                Dim key As RegistryKey = Registry.CurrentUser.OpenSubKey(keyname)
                lastplanpath = CStr(key.GetValue(valuename))
                If Not lastplanpath.EndsWith("\") Then
                    lastplanpath &= "\"
                End If
                Return lastplanpath
            Catch ex As Exception
                lastplanpath = Nothing
            End Try

            Dim mydocumentspath As String
            Try
                mydocumentspath = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            Catch ex As Exception
                Return Nothing
            End Try

            If Not mydocumentspath.EndsWith("\") Then
                mydocumentspath &= "\"
            End If

            mydocumentspath &= "Flight Simulator X Files\"
            ' Dir returns "" when nothing matches, and then Nothing is returned instead of the
            ' built path.
            If Dir(mydocumentspath, FileAttribute.Normal) = "" Then
                Return Nothing
            End If
            Return mydocumentspath

        End Get

    End Property

    ''' <summary>
    ''' Tries the saved AppDataPath, then ApplicationData\Microsoft\FSX\, requiring
    ''' wxstationlist.BIN in each, and then falls back to BrowseForNewFolder. For example, an
    ''' ApplicationData of "C:\Data" gives "C:\Data\Microsoft\FSX\".
    ''' </summary>
    Public Shared ReadOnly Property GetFSPrivateDataPath(Optional ByVal browse As Boolean = False) As String
        Get
            Dim fsdatadir As String = Nothing

            'first, try reading from primary location if previously found
            Try
                Dim keyname As String = Nothing
                Dim valuename As String = Nothing
                keyname = "Software\DraroFen\XEngine"
                valuename = "AppDataPath"
                Dim subkey As RegistryKey = Registry.CurrentUser.OpenSubKey(keyname)
                fsdatadir = CStr(subkey.GetValue(valuename))
                'confirm that path points to actual location of FSX data (wxstationlist.bin)
                If Not fsdatadir.EndsWith("\") Then
                    fsdatadir &= "\"
                End If
                ' If the saved folder lacks the station list, execution continues to the
                ' special-folder lookup.
                If Dir(fsdatadir & "wxstationlist.BIN", FileAttribute.Normal) <> "" Then
                    Return fsdatadir
                End If
            Catch ex As Exception
                fsdatadir = Nothing
            End Try

            'else, find new location
            Dim appdatapath As String

            Try
                appdatapath = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
            Catch ex As Exception
                Return CStr(BrowseForNewFolder(foldertype.FSAppDataFolder, browse))
            End Try

            If Not appdatapath.EndsWith("\") Then
                appdatapath &= "\"
            End If

            appdatapath &= "Microsoft\FSX\"
            If Dir(appdatapath & "wxstationlist.BIN", FileAttribute.Normal) = "" Then
                appdatapath = CStr(BrowseForNewFolder(foldertype.FSAppDataFolder, browse))
            End If

            ' BrowseForNewFolder may return Nothing, which passes to the caller unchanged.
            If appdatapath IsNot Nothing AndAlso Not appdatapath.EndsWith("\") Then
                appdatapath &= "\"
            End If

            Return appdatapath
        End Get
    End Property

    ''' <summary>
    ''' Each record in wxmapping.bin is 4 ID bytes, three little-endian Singles (latitude,
    ''' longitude, altitude), a name-length byte, and that many name bytes turned into characters
    ''' with Chr. Only ReadByte and ReadSingle are used, so the UTF32 encoding passed to
    ''' BinaryReader plays no part. GetFSPath is called without browse, so no dialog appears during
    ''' the load.
    ''' </summary>
    Public Shared Sub GetFSStationMappingFile(Optional ByVal bw As BackgroundWorker = Nothing, Optional ByVal altpath As String = Nothing)
        'Loading station data from fsdisk for use in metar retrieval/placement
        Dim fs As FileStream = Nothing
        Try
            Dim fsPath As String = GetFSPath()

            ' The message is only logged and loading still goes ahead; if the file cannot be
            ' opened, the outer Catch reports it.
            If fsPath Is Nothing Or fsPath = "NONE" Then
                Logging.AddMessage("Unable to read in FSX station databases from " & fsPath & " - please make sure FSX is installed properly", Logging.CategoryType.GeneralCategory, Nothing)
            End If

            Dim wxmapfile As String = fsPath & "Weather\wxmapping.bin"
            fs = New FileStream(wxmapfile, FileMode.Open, IO.FileAccess.Read, FileShare.Read)
            fs.Seek(0, SeekOrigin.Begin)

            Dim br As New System.IO.BinaryReader(fs, System.Text.Encoding.UTF32)

            Dim id(3) As Byte, lat As Single = 0.0, lon As Single = 0.0, station_name As String = Nothing
            Dim altitude As Single = 0.0, c As Integer
            Dim nameLength As Byte
            Dim acceptedCount As Long = 0
            ' Holds 20001 slots; a stationcount of -1 means no station is stored yet.
            Dim stations(20000) As WorldData.Station.StationStruct, stationcount As Long = -1
            Dim pct As Integer
            Dim recordsSinceReport As Integer = 0
            'read in file data to 20 (reserving 20 for airport database)
            Do While br.BaseStream.Position < br.BaseStream.Length
                ' Progress runs from 20 to 60 as stations are accepted: 3000 accepted gives 20 +
                ' 20 = 40, and from 6000 accepted onward it stays at 60.
                pct = CInt(20 + Int(acceptedCount / 15000 * 100))
                If pct > 60 Then pct = 60
                If Not bw Is Nothing Then
                    ' recordsSinceReport counts 0 to 21, so one report goes out per 22 records. The short
                    ' sleep gives other threads a turn.
                    If recordsSinceReport > 20 Then
                        bw.ReportProgress(pct)
                        recordsSinceReport = 0
                        Thread.Sleep(1)
                    Else
                        recordsSinceReport += 1
                    End If
                End If
                ' Reset so that a zero-length name stays Nothing and is later stored as "".
                station_name = Nothing
                Try
                    id(0) = br.ReadByte
                    id(1) = br.ReadByte
                    id(2) = br.ReadByte
                    id(3) = br.ReadByte
                    lat = br.ReadSingle
                    lon = br.ReadSingle
                    altitude = br.ReadSingle
                    nameLength = br.ReadByte
                    For c = 1 To nameLength
                        station_name = station_name & Chr(br.ReadByte)
                    Next
                Catch ex As Exception
                    ' A record cut short by the end of the file throws here; the record is logged
                    ' and skipped, and the loop test on Position runs again.
                    Logging.AddMessage("Incomplete data found in FSX wx station listing.. skipping station", Logging.CategoryType.WarningCategory, Nothing)
                    Continue Do
                End Try

                ' Maps longitudes stored from 0 to 360 into -180 to 180, so 200 becomes -160.
                If lon > 180 Then
                    lon -= 360
                End If

                Dim station As New WorldData.Station.StationStruct
                station.Name = station_name
                station.ICAOID = Chr(id(0)) & Chr(id(1)) & Chr(id(2)) & Chr(id(3))
                ' A trailing space in the fourth ID byte marks a three-character ID, which is
                ' trimmed to three characters.
                If station.ICAOID.EndsWith(" ") Then station.ICAOID = station.ICAOID.Substring(0, 3)
                ' Records at exactly latitude 0 and longitude 0 are dropped.
                If station.ICAOID.Length > 2 And Not (lat = 0.0 And lon = 0.0) Then
                    station.Latitude = lat
                    station.Longitude = lon
                    station.ElevationM = CInt(Int(altitude))
                    station.City = ""
                    station.StateorProvice = ""
                    station.Country = ""
                    If station.Name = Nothing Then station.Name = ""
                    ' acceptedCount also counts three-character IDs, but only four-character IDs
                    ' are stored, so the logged count can exceed the array length.
                    acceptedCount += 1
                    station.StationType = WorldData.Station.StationTypes.Weather
                    If station.ICAOID.Length = 4 Then
                        stationcount += 1
                        ' There is no bound check, so a 20002nd four-character station throws into
                        ' the outer Catch and StationData keeps its old contents.
                        stations(CInt(stationcount)) = station
                    End If
                End If
            Loop

            br.Close()
            fs.Close()
            fs.Dispose()

            ' Shrinks the array to stationcount + 1 elements; with nothing stored, ReDim to -1
            ' leaves an empty array.
            ReDim Preserve stations(CInt(stationcount))
            WorldData.Station.StationData = stations
            WorldData.Station.LastUpdate = Now
            Logging.AddMessage("Wx Station Database loaded: " & acceptedCount.ToString & " station(s)", Logging.CategoryType.GeneralCategory, Nothing)
            ' Airport data is loaded only when it has not been loaded yet.
            If Station.AirportData Is Nothing Then
                Station.Populate_Airport_Data()
            End If

            Logging.AddMessage("Airports Database loaded...", Logging.CategoryType.GeneralCategory, Nothing)
        Catch ex As Exception
            Logging.AddMessage("Error loading FSX station database - please make sure FSX is properly installed: " & ex.Message, Logging.CategoryType.WarningCategory, Nothing)
            ' Closing the stream releases the file even though the reader itself is not closed on
            ' this path.
            If fs IsNot Nothing Then fs.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Copies wxstationlist.bin from the app data folder into the install folder's Weather\Backup,
    ''' creating that folder first if needed. Both paths are looked up without browsing, so no
    ''' dialog appears.
    ''' </summary>
    Public Shared Sub BackupFSStationDatabases(Optional ByVal bw As BackgroundWorker = Nothing, Optional ByVal grf As String = Nothing)
        'BACKUP FSX STATION LIST FILE AS WX STATION WEB SITES MIGHT BE CHANGING
        Try
            Dim fspath As String = GetFSPath()
            Dim fsaddondatapath As String = GetFSPrivateDataPath()
            Dim listfile As String = fsaddondatapath & "wxstationlist.bin"
            If Dir(listfile, FileAttribute.Normal) <> "" Then
                Logging.AddMessage("Backing up FS Station Database Listfile to FSX's \Weather\Backup folder", Logging.CategoryType.GeneralCategory, Nothing)
                ' With FileAttribute.Directory, Dir returns the folder name when it exists and ""
                ' otherwise.
                If Dir(fspath & "Weather\Backup", FileAttribute.Directory) = "" Then
                    MkDir(fspath & "Weather\Backup")
                End If
                FileCopy(listfile, fspath & "Weather\Backup\wxstationlist.bin")
            Else
                Logging.AddMessage("Unable to find FSX station list file for backup: " & fsaddondatapath, Logging.CategoryType.GeneralCategory, Nothing)
                ' Returning early skips the completion message.
                Exit Sub
            End If
            Logging.AddMessage("FSX station database backup complete", Logging.CategoryType.GeneralCategory, Nothing)
        Catch ex As Exception
            Logging.AddMessage("Error during FS station database backup: " & ex.Message, Logging.CategoryType.GeneralCategory, Nothing)
        End Try

    End Sub

    ''' <summary>
    ''' Any process with the simulator's process name counts as running, and the user gets a
    ''' blocking message box asking them to restart it before continuing. If the process lookup
    ''' throws, a more cautiously worded message is shown instead.
    ''' </summary>
    Private Sub CheckFSXRestart()
        ' FS starts up carrying over restrictions from prior simulations
        Try
            Dim launched As Boolean = False
            Dim objects() As Process = Process.GetProcessesByName("Microsoft Flight Simulator X")
            ' The loop body runs only when at least one process matched.
            For Each obj As Process In objects ' Loop through List with objects
                launched = True
                Exit For
            Next
            If launched Then
                Logging.AddMessage("FSX is running and needs to be restarted to depict wx station database changes!", Logging.CategoryType.GeneralCategory, Nothing)
                MsgBox("FSX is running and needs to be restarted to depict wx station database changes.  Please restart FSX now and press OK when ready.", MsgBoxStyle.Exclamation, "FSX needs to be restarted!")
            End If
        Catch ex As Exception
            Logging.AddMessage("FSX must be restarted if already running to depict wx station database changes!", Logging.CategoryType.GeneralCategory, Nothing)
            MsgBox("Your FSX wx station database has been updated.  You need to restart FSX if already running in order to depict these changes.  Press OK to continue when ready.", MsgBoxStyle.Exclamation, "FSX may need to be restarted!")
        End Try

    End Sub


End Class
