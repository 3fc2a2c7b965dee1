Imports System.Threading
Imports System.Reflection
Imports System.Runtime.Remoting
Imports System.Runtime.InteropServices
Imports Microsoft
Imports Microsoft.Win32
Imports XEngine_Module_Interface
Imports Utility
Imports Utility.Misc
Imports System.ComponentModel
Imports System.IO
Imports System.Timers
Imports XEngine_UI
Imports WorldData
Imports FSInterface
Imports XEngine_Module_Interface.SCAccess

Public Class Main
    Private Const myStraightToModuleNumber As Integer = -1        ' Mainly here for debug.  If set to non-negative, we will SKIP the login screen
    ''' <summary>
    ''' StartupPath is captured when the form is constructed and copied to GlobalData.appPath in
    ''' MyLoad.
    ''' </summary>
    Private mAppPath As String = Application.StartupPath             ' Only used to hold our App.Path during initial pre-thread separation load
    Dim SplashForm As New XEngine_UI.Splash

    Private WithEvents bgInit As BackgroundWorker
    Private WithEvents bgAdd As BackgroundWorker
    Private BGMessage As String = "Starting"
    ''' <summary>
    ''' Reading Handle in a field initializer creates the window handle while the form is
    ''' constructed, before Load runs.
    ''' </summary>
    Dim formHandle As IntPtr = Me.Handle
    Public Shared SCQueueThread As Thread = New Thread(AddressOf ThreadCode)
    Private Const RequiredSimConnectVersion1 As String = "10.0.61242.0"
    Private Const RequiredSimConnectVersion2 As String = "10.0.61259.0"

    Private WithEvents ctimer As New Timers.Timer
    

    Private Sub AddToModuleList(ByVal instr As String)
        ' Prepare to add incoming string to our ModuleList array
        If (GlobalData.ModuleList Is Nothing) Then
            ' ReDim Preserve on a Nothing array creates a one-element array, so the first call
            ' fills index 0. Both arrays are grown together so one index refers to one module.
            ReDim Preserve GlobalData.ModuleList(0)
        Else
            ReDim Preserve GlobalData.ModuleList(UBound(GlobalData.ModuleList) + 1)
        End If
        If (GlobalData.ModuleTrigger Is Nothing) Then
            ReDim Preserve GlobalData.ModuleTrigger(0)
        Else
            ReDim Preserve GlobalData.ModuleTrigger(UBound(GlobalData.ModuleTrigger) + 1)
        End If
        GlobalData.ModuleList(UBound(GlobalData.ModuleList)) = instr
        ' Triggers are the strings "True" and "False", not Booleans, and every new module starts
        ' at "False".
        GlobalData.ModuleTrigger(UBound(GlobalData.ModuleTrigger)) = "False"
    End Sub

    Private Sub LoadModules()
        ' Get module list//load modules
        ' Must load/initialize in two steps since spawning an actual copy of the module here also works, but starts it in this app domain!
        ' By calling once, we pick up the interface, second call picks up the remote processing part
        '
        ' Module must have the same prefix name as the DLL.  For example, Test.DLL will have a class called TestEngine which implements Xengine_Module_Interface as Test.TestEngine
        ' Only one module per DLL allowed!  You can have other classes in the DLL, just only have one that actually inherits the Module_Interface class
        Dim mModuleDir As System.IO.DirectoryInfo                  ' Module directory
        Dim mModuleFiles() As FileInfo, mModule As FileInfo        ' Modules
        Dim mModuleName As String = Nothing, mTypeName As String = Nothing       ' Local strings
        Dim mModuleInst As XEngine_Module_Interface.Module_Interface     ' Our instance of the module
        Dim handle As System.Runtime.Remoting.ObjectHandle
        Dim mBaseName As String = Nothing, mFileName As String = Nothing

        ' Raise the thread priority to get these things loaded before anyone else can grab the CPU (machines that have background jobs starting as service start, for example)
        Thread.CurrentThread.Priority = ThreadPriority.Highest

        mBaseName = Nothing : mFileName = Nothing
        mModuleDir = New DirectoryInfo(GlobalData.GlobalRootFolder & "Modules")
        mModuleFiles = mModuleDir.GetFiles
        For Each mModule In mModuleFiles
            ' Our file types are .DLL (class library assembly) - everything else ignored
            If UCase(mModule.Extension) = ".DLL" Then
                mModuleName = mModule.FullName
                mFileName = mModule.Name
                ' Get the base name for portions below
                mBaseName = Mid(mModule.Name, 1, Len(mModule.Name) - 4)
                ' In mTypeName, cook up the directory reference to the object we're going to instantiate based on the file name (base)
                ' Module name is something like "XENGINEDLL.XENGINEDLLEngine", which tells it to look for namespace XENGINEDLL, class type XENGINEDLLEngine
                mTypeName = mBaseName & "." & mBaseName & "Engine"
                ' Create A Handle To The Class/Type And Name Space Passed
                Try
                    ' Any failure here or in Unwrap, such as a missing type, no public
                    ' parameterless constructor, or a type not implementing Module_Interface,
                    ' lands in the Catch, and the file is skipped.
                    handle = System.Activator.CreateInstanceFrom(mModuleName, mTypeName)
                    mModuleInst = handle.Unwrap()
                    Utility.Logging.AddMessage("Module Found: " & mModuleName, Logging.CategoryType.GeneralCategory)
                    If (GlobalData.ModuleInstance Is Nothing) Then
                        ReDim Preserve GlobalData.ModuleInstance(0)
                    Else
                        ReDim Preserve GlobalData.ModuleInstance(UBound(GlobalData.ModuleInstance) + 1)
                    End If
                    ' Now let's initialize just the interface portion of the module - called here with load, spawned stuff will be called later via the loader calls!  Line above starts the object loading on the remote side
                    ' Doesn't block due to callback!
                    GlobalData.ModuleInstance(UBound(GlobalData.ModuleInstance)) = mModuleInst
                    ' On failure the slot just added is removed again. If it was the only one,
                    ' ReDim to -1 leaves an empty array rather than Nothing, and the next module
                    ' still grows it from index 0.
                    If GlobalData.ModuleInstance(UBound(GlobalData.ModuleInstance)).LoadModule() = False Then
                        ' Potential error
                        Utility.Logging.AddMessage("Attempted module load failed...", Logging.CategoryType.ErrorCategory)
                        GlobalData.ModuleInstance(UBound(GlobalData.ModuleInstance)) = Nothing     ' Free the instance
                        ' ReDim Preserve just deletes the last element
                        ReDim Preserve GlobalData.ModuleInstance(UBound(GlobalData.ModuleInstance) - 1)
                    Else
                        ' Add to our list and proceed
                        AddToModuleList(mFileName)
                    End If
                Catch ex As Exception
                    Utility.Logging.AddMessage("Error loading module during LoadModule routine: " & ex.Message, Logging.CategoryType.ErrorCategory)
                    ' A LoadModule that throws leaves the slot added above with no ModuleList entry;
                    ' it is removed as on a False return, so both lists keep one index per module.
                    If GlobalData.ModuleInstance IsNot Nothing AndAlso UBound(GlobalData.ModuleInstance) > If(GlobalData.ModuleList Is Nothing, -1, UBound(GlobalData.ModuleList)) Then
                        ReDim Preserve GlobalData.ModuleInstance(UBound(GlobalData.ModuleInstance) - 1)
                    End If
                End Try
            End If '  If UCase(mModule.Extension) = ".DLL" Then
        Next
        If (GlobalData.ModuleList Is Nothing) Then Utility.Logging.AddMessage("No valid XEngine modules found") : Exit Sub
    End Sub

    Private Sub CheckSimConnectAvailability()
        ' Perform a listing of assemblies and Try to look for SimConnect in case this is going to be an FSX weather server
        ' We look for the current version.  If incorrect, calls into SimConnect may not be correct.  This will
        ' result in a BADIMAGEFORMAT type error thrown when they try to allocate the function calls
        Try
            ' Either accepted version creates the same interface. FSIO stays Nothing only when
            ' both checks fail or an exception occurs.
            If Utility.Misc.Verify_Assembly_Exists("Microsoft.FlightSimulator.SimConnect", RequiredSimConnectVersion1) = False Then
                ' We check for the second version of SC 10.0.61259.0
                If Utility.Misc.Verify_Assembly_Exists("Microsoft.FlightSimulator.SimConnect", RequiredSimConnectVersion2) = False Then
                    Utility.Logging.AddMessage("SimConnect not found/disabled, Non-FS mode enabled.")
                    Utility.Logging.AddMessage("To use SimConnect, you must have Client version 10.0.61242.0 installed")
                    MsgBox("Simconnect SP1 managed version was not found to be correctly installed on this system.  It is recommended " & _
                           "to uninstall and reinstall the FSX SP1 update so this can be repaired.  To uninstall, use add/remove programs " & _
                           "and enable the 'Show updates' checkbox to make the SP1 update visible.  Remove it then re-install.  This will " & _
                           "usually correct the situation.  If you continue having problems please see the ASX Documentation SimConnect Troubleshooting section.")
                    Exit Sub
                End If
                GlobalData.FSIO = New FSInterface.MainInterface
                Utility.Logging.AddMessage("SimConnect found and initialized")
            Else
                GlobalData.FSIO = New FSInterface.MainInterface
                Utility.Logging.AddMessage("SimConnect found and initialized")
            End If
        Catch ex As Exception
            Utility.Logging.AddMessage("SimConnect not found and will not be initialized")
            MsgBox("SimConnect was not able to be loaded... this is required for operation with FSX!  ASX will continue to operate but will not update FSX weather.  " & _
                                        "See the documentation for more information about SimConnect." & _
                                        "")
        End Try
    End Sub

    Private Sub LoadPathInfo()
        ' Gets path information from the registry and sets appropriate paths in memory
        Dim mRegKey As RegistryKey
        Try
            mRegKey = Registry.CurrentUser.OpenSubKey("Software\\DraroFen\\XEngine", False)
            ' Here we get the install path where we can find our modules
            If mRegKey IsNot Nothing Then
                ' Later code appends names directly to this path (e.g. "Modules", "WMM.COF"), so
                ' it must end with a path separator.
                GlobalData.GlobalRootFolder = FormatPath(CStr(mRegKey.GetValue("Install_Path")))
                mRegKey.Close()
                Station.airportdatafolder = GlobalData.GlobalRootFolder
                If (GlobalData.GlobalRootFolder IsNot Nothing) And (Dir(GlobalData.GlobalRootFolder, FileAttribute.Directory) <> "") Then
                    ' Path OK, now do IO initialization stuff
                    Check_FSX_Paths()
                    Exit Sub
                End If
            End If
            ' ShutDownCode ends with End, so a missing or unreadable install path terminates the
            ' process here and MyLoad goes no further.
            MsgBox("XEngine installation path not found...  Please re-install", MsgBoxStyle.Critical)
            ShutDownCode()
        Catch ex As Exception
            MsgBox("XEngine installation path read error...  Please re-install", MsgBoxStyle.Critical)
            ShutDownCode()
        End Try
    End Sub

    Public Sub MyLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Application loading starts here

        Dim g As Graphics = Me.CreateGraphics()
        ' DPI must be read before GetScaleValue, which divides by it.
        GlobalData.currDPIValue = g.DpiX
        g.Dispose()

        GetScaleValue()

        GlobalData.StraightToModuleNumber = myStraightToModuleNumber

        ' Lower the main thread priority
        Thread.CurrentThread.Priority = ThreadPriority.BelowNormal

        ' Load paths and check them
        LoadPathInfo()

        GlobalData.appPath = mAppPath

        ' Play around with what the form looks like and hide it as all we want in the task tray
        ' Make the Splash Screen form . . .
        Me.Hide()
        ShowInTaskbar = False
        ' Init the logging mechanism
        Dim cmds As String
        Logging.Init(Misc.Get_AppData_Folder & "DraroFen\XEngine\XEngine.log")
        cmds = Command()
        If cmds IsNot Nothing Then
            ' Only these two exact spellings turn on debug logging; "/Debug" does not.
            If cmds.Contains("/DEBUG") Or cmds.Contains("/debug") Then
                Logging.debugflag = True
            End If
        End If
        ' Log the version and do an on-top (of everything until things get loaded)
        Dim versionInfo As FileVersionInfo = FileVersionInfo.GetVersionInfo(Application.ExecutablePath)
        Logging.AddMessage(versionInfo.ProductName & " v" & versionInfo.ProductVersion & " " & versionInfo.LegalCopyright)

        SplashForm.Show()
        SplashForm.BringToFront()
        SplashForm.Update()
        SplashForm.Refresh()

        XEngine_Initialization()

    End Sub


    ''' <summary>
    ''' Errors are swallowed so the End statement below is always reached. End terminates the
    ''' process, including the foreground threads started by this class, after a 2-second pause.
    ''' </summary>
    Private Sub ShutDownCode()
        Try
            ' Stub to call eventually from FORMCLOSING or wherever else needed
            Logging.AddMessage("XEngine Shutdown")

            Logging.Close()

            GlobalData.ModuleInstance = Nothing                      ' Free our subclasses

            If SplashForm.IsDisposed = False Then
                SplashForm.Close()
                SplashForm.Dispose()
            End If

            ' Wait a bit for housekeeping and then close
            Thread.Sleep(2000)
            Me.Close()
        Catch ex As Exception

        End Try
        ' We can't end in the closing event if we're trying to send the close, because
        ' we'll get into a race condition between the close event and the modules calling
        ' the shutdown.  Thus, the cleanup is more complicated.  And we should do it on the 
        ' UI thread and let the shutting down stuff complete on the client side
        '
        End ' This should clean remaining threads
    End Sub

    ''' <summary>
    ''' ForceShutDown is polled every 500 ms, so shutdown starts up to half a second after it is
    ''' set. This thread then runs ShutDownCode itself.
    ''' </summary>
    Private Sub UIFormMonitorThread_Proc()
        ' Thread to manage UI things
        ' We need to monitor the shutdown variable for cross thread usage
        While GlobalData.ForceShutDown = False
            ' Just hang out until our form is set
            Thread.Sleep(500)
        End While
        ShutDownCode()
    End Sub

    ''' <summary>
    ''' Each pass tries a connection only while disconnected, then updates the closest station.
    ''' Because of the 5-second sleep, ForceShutDown can take about 5 seconds to be noticed.
    ''' </summary>
    Private Sub XEngineMainThread_Proc()
        ' Thread to manage ongoing XEngine things
        ' Keeps the loop running if we have one
        Thread.CurrentThread.Priority = ThreadPriority.BelowNormal
        While GlobalData.ForceShutDown = False
            ' FSIO is Nothing when SimConnect was not found, and then only station tracking runs.
            If GlobalData.FSIO IsNot Nothing Then
                If Not GlobalData.FSIO.Connected Then UpdateProcs.Attempt_SimConnect_Connection()
            End If

            UpdateProcs.Update_ClosestStation()

            ' No need to run chasing every 500ms, so we check every 5 seconds, which gives the data receiver a chance to grab the semaphore
            System.Threading.Thread.Sleep(5000)
        End While
    End Sub

    Private Sub XEngine_Initialization()
        ' Setup up threads and main sub - triggered when startup needs to occur
        ' Place event queue in its own thread
        Dim monitorThread As Thread
        monitorThread = New Thread(AddressOf UIFormMonitorThread_Proc)    ' Put it in its own thread
        monitorThread.Start()

        Logging.AddMessage("Initializing XEngine")

        bgInit = New BackgroundWorker()
        bgInit.WorkerReportsProgress = True
        bgInit.RunWorkerAsync()

    End Sub

    Private Sub ThreadInit(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles bgInit.DoWork
        ' Do what needs to be done here
        ' Report progress so the form can catch it...
        bgInit.ReportProgress(0)
        ' BGMessage is set before each ReportProgress because the ProgressChanged handler takes
        ' its text from this shared field. Only the percentage travels in the event args.
        BGMessage = "Initializing Simulator Interface..."
        bgInit.ReportProgress(5)

        GlobalData.teststring = "Set from XEngine MainForm Load"

        BGMessage = "Checking FS Station Database Backup Status..."
        bgInit.ReportProgress(15)
        ' bgInit is passed in so the callee can report its own progress between the values set
        ' here.
        FSInterface.FilesClass.BackupFSStationDatabases(bgInit, GlobalData.GlobalRootFolder)

        ' Load the WMM Model
        GlobalData.WMMObject = New WorldData.WMM(GlobalData.GlobalRootFolder & "WMM.COF")

        ' Load alternate stations database
        BGMessage = "Loading Station Database..."
        bgInit.ReportProgress(20)
        ' This call will set progress for us
        FSInterface.FilesClass.GetFSStationMappingFile(bgInit, GlobalData.GlobalRootFolder & "ASX\TESTData\")
        ' With the station database ready to be cross referenced against station info for updates, it marks the point (60% progress)
        ' that updates can begin to be loaded.  Note that the rest of the station database will NOT be available until this call completes

        bgInit.ReportProgress(60)

        'No need to directly update the UI, the couple of text writes here would cause a race condition by other threads
        ' that might update the console directly

    End Sub

    Private Sub ThreadInit_UpdateUI(ByVal sender As Object, ByVal e As ProgressChangedEventArgs) Handles bgInit.ProgressChanged
        ' This is executed with every update request from the worker thread, so just set the data
        SplashForm.UpdateSplashItems(e.ProgressPercentage, BGMessage)
    End Sub

    ''' <summary>
    ''' BackgroundWorker raises RunWorkerCompleted on the thread that started it, here the UI
    ''' thread. Startup therefore runs as a chain: bgInit, then bgAdd, then allthreadscomplete.
    ''' </summary>
    Private Sub ThreadInit_Completed(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs) Handles bgInit.RunWorkerCompleted
        ' Once the updater is complete, control is passed back here so we can make any UI changes
        ' Trigger our next step to proceed with initialization

        add_thread_startup()
    End Sub

    Private Sub allthreadscomplete()
        ' Done loading, we can update the splash and load the modules

        SplashForm.Refresh()

        SplashForm.UpdateSplashItems(99, "Loading Modules...")
        SplashForm.Refresh()
        ' LoadModules runs here on the UI thread and raises it to Highest priority; nothing in
        ' this class lowers it again.
        LoadModules()
        SplashForm.Refresh()
        Logging.AddMessage("Initialization complete")

        Dim mainThread As Thread
        mainThread = New Thread(AddressOf XEngineMainThread_Proc)    ' Put it in its own thread
        ' The main loop starts only after modules are loaded, so connection attempts and station
        ' tracking begin after the splash reaches 99.
        mainThread.Start()

        If GlobalData.StraightToModuleNumber > -1 Then
            ' Setting this variable will make the form loader filter code skip the specified module, which in this case is Module 0, the login.
            GlobalData.ModuleTrigger(GlobalData.StraightToModuleNumber) = "True"
        ElseIf GlobalData.ModuleTrigger IsNot Nothing Then
            ' Module 0 is triggered by default; with no module loaded there is none to trigger.
            GlobalData.ModuleTrigger(0) = "True"
        End If


        ' A Thread can be started only once; a second Start on this shared instance throws
        ' ThreadStateException.
        SCQueueThread.Start()

        SplashForm.UpdateSplashItems(100, "Initialization Compete")
        SplashForm.Refresh()

    End Sub

    Private Sub Check_FSX_Paths()
        ' Assign the FSX Common Folders locations and verify existance
        Dim mRootFolder As String
        Dim mPrivateDataFolder As String

        ' Resolve FSX paths
        mRootFolder = FilesClass.GetFSPath
        mPrivateDataFolder = FilesClass.GetFSPrivateDataPath
        ' Missing simulator folders only produce a warning; startup continues with limited
        ' functionality.
        If mRootFolder Is Nothing Or mPrivateDataFolder Is Nothing Then
            Dim mymsgwindow As New Utility.Msg
            mymsgwindow.StartPosition = FormStartPosition.CenterScreen
            mymsgwindow.Message = "We could not properly locate FSX locations.  Limited functionality will be available."
            mymsgwindow.Title = "FSX locations not found"
            mymsgwindow.ButtonStyle = Utility.Msg.eButtonStyle.OkOnly
            mymsgwindow.MessageIcon = Utility.Msg.eMessageIcon.msgError
            mymsgwindow.ShowDialog()
            mymsgwindow.Close()
            mymsgwindow.Dispose()
        End If
    End Sub

    Public Sub add_thread_startup()
        bgAdd = New BackgroundWorker()
        bgAdd.WorkerReportsProgress = True
        bgAdd.RunWorkerAsync()
    End Sub

    Private Sub ThreadAdd(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgAdd.DoWork
        ' This creates a progress bar that the worker function can communicate with for UI interaction
        ' We must use report progress as we can't touch the UI directly - this is executing
        ' in a separate thread from the UI forms/objects and they aren't thread safe
        ' So use (0-99 - 100 should never show as the screen is closing then - for max progress) to report progress


        Logging.AddMessage("Loading additional weather stations...")
        ' Runs only after bgInit has finished the main station mapping, so these entries are
        ' loaded after that database.
        Load_Internal_Stations()

        ' This runs inside bgAdd's DoWork, so any MsgBox raised in it is shown from a worker
        ' thread.
        CheckSimConnectAvailability()

    End Sub

    Private Sub ThreadAdd_UpdateUI(ByVal sender As Object, ByVal e As ProgressChangedEventArgs) Handles bgAdd.ProgressChanged
        ' This is executed with every update request from the worker thread, so just set the data
        SplashForm.UpdateSplashItems(e.ProgressPercentage, BGMessage)
    End Sub


    Private Sub ThreadAdd_Completed(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs) Handles bgAdd.RunWorkerCompleted
        ' Once the updater is complete, control is passed back here so we can make any UI changes
        allthreadscomplete()

    End Sub

    Public Sub Load_Internal_Stations()
        ' Loads stations that are configured to stay out of the auto updates and are basically conditionally configured
        ' but not offered to every download for the files that don't seem to be needed yet
        Dim fhandle As Integer
        Dim linein As String
        Dim stationsLoaded As Long
        Dim newStation As WorldData.Station.StationStruct
        Dim ExistingStationStruct As WorldData.Station.StationStruct
        Dim linesSinceReport As Integer
        Dim reportInterval As Integer
        Dim mypath As String
        Dim myfile As String
        Try
            Dim percent As Integer
            mypath = GlobalData.GlobalRootFolder & "ASX" & "\"
            myfile = mypath & "DownloadStations.dat"
            ' A missing file is only logged, and the load is skipped without an error.
            If mypath Is Nothing Or mypath = "NONE" Or Dir(myfile, FileAttribute.Normal) = "" Then
                ' Don't process it - None given as the source
                Logging.AddMessage("Unable to read in additional stations database from " & myfile)
                Exit Sub
            End If
            fhandle = FreeFile()
            FileOpen(fhandle, myfile, OpenMode.Input, OpenAccess.Read, OpenShare.Shared, -1)
            linein = Nothing
            stationsLoaded = 0
            reportInterval = 100      ' Set this so it will pop the splash estimate the first go round
            linesSinceReport = 0
            Do While EOF(fhandle) = False
                linein = LineInput(fhandle)
                ' Lines of three characters or fewer, and lines starting with "//", are skipped.
                If Len(linein) > 3 And linein.StartsWith("//") = False Then
                    ' Got a real line
                    newStation = New WorldData.Station.StationStruct
                    ' Each data line is "ICAO::latitude::longitude::elevation::name", e.g.
                    ' "KSEA::47.45::-122.31::131::Seattle". InStr is 1-based, so Substring(0,
                    ' InStr - 1) takes the text before "::" and Substring(InStr + 1) resumes just
                    ' after it.
                    newStation.ICAOID = linein.Substring(0, InStr(linein, "::") - 1)
                    linein = linein.Substring(InStr(linein, "::") + 1)
                    ' If a field has no "::" after it, InStr returns 0 and Substring throws. That
                    ' ends the whole file load in the Catch below.
                    newStation.Latitude = CSng(Val(linein.Substring(0, InStr(linein, "::") - 1)))
                    linein = linein.Substring(InStr(linein, "::") + 1)
                    newStation.Longitude = CSng(Val(linein.Substring(0, InStr(linein, "::") - 1)))
                    linein = linein.Substring(InStr(linein, "::") + 1)
                    newStation.ElevationM = CInt(Val(linein.Substring(0, InStr(linein, "::") - 1)))

                    linein = linein.Substring(InStr(linein, "::") + 1)
                    ' Everything after the fourth "::" becomes the name, so a name may itself
                    ' contain "::".
                    newStation.Name = linein
                    newStation.StationType = WorldData.Station.StationTypes.Unknown
                    ' And add it if it is an actual ICAO (4-char ID).  We don't just add extra locations that are unnamed
                    If newStation.ICAOID.Length = 4 Then
                        ' Added here for existing added stations from the downloaded database
                        ExistingStationStruct = WorldData.Station.StationLookup(newStation.ICAOID)
                        ' In VB a String compared with Nothing is compared with "", so an empty
                        ' ICAOID also counts as not found.
                        If ExistingStationStruct.ICAOID <> Nothing Then
                            ' We found one, place the name and station type in the structure
                            newStation.StationType = ExistingStationStruct.StationType
                            newStation.Name = ExistingStationStruct.Name
                        End If
                        ' stationsLoaded counts only stations for which AddOrUpdateStation returns a
                        ' positive value, and it drives the progress estimate below.
                        If Station.AddOrUpdateStation(newStation) > 0 Then stationsLoaded += 1
                    End If
                End If
                If reportInterval >= linesSinceReport Then
                    linesSinceReport = 0
                    ' Change the updater value once every 2% of the current downloaded file until I get a real linecount
                    percent = CInt(stationsLoaded / 3000 * 100 * 0.4)
                    percent += 75               ' Added from first solid chunk - didn't want this one to go first, else it could destabilize the listing if it was bigger/had more stations -
                    ' not all add to our list and thus could end up causing the first go to step on the previous updates.  This way we insure that the smaller list gets
                    ' processed FIRST, and any changes from this list are updated/applied over the top of the large database (96% vs 26% right now)
                    If percent > 99 Then percent = 99
                    bgAdd.ReportProgress(percent)
                Else
                    linesSinceReport += 1
                End If
            Loop
            FileClose(fhandle)
            Logging.AddMessage("Additional stations database load compete for " & stationsLoaded.ToString & " stations")
        Catch ex As Exception
            Logging.AddMessage("Additional stations database load error: " & ex.Message)
            If fhandle > 0 Then FileClose(fhandle)
        End Try
    End Sub

    Private Sub GetScaleValue()
        ' 96 DPI is the Windows baseline, so 96 gives 1.0, 120 gives 1.25 and 144 gives 1.5.
        GlobalData.autoScaleSize = GlobalData.currDPIValue / 96
    End Sub

End Class
