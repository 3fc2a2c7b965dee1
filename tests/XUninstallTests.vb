Imports System.IO
Imports Microsoft.Win32
Imports XUninstall

''' <summary>
''' A stand-in installation in a fresh folder: application data, local data and the desktop point
''' into it, the simulator (with fsx.exe) is recorded in HKLM, paths are written the Windows way.
''' </summary>
Public Class XUninstallTests
    Implements IDisposable

    ' Keys are named as XUninstall names them: Mono's registry keeps each spelling's values apart
    ' within one process.
    Private Const SetupKey As String = "Software\\Microsoft\\Microsoft Games\\Flight Simulator\\10.0\\"
    ''' <summary>
    ''' config, data and sim all sit inside root, so every path the uninstaller touches can be
    ''' checked with Exists.
    ''' </summary>
    Private ReadOnly root, config, data, sim As String
    ''' <summary>
    ''' Holds what Stand.SetValue returns when SetupPath is overwritten; Dispose writes it back.
    ''' </summary>
    Private ReadOnly oldSetupPath As String

    Public Sub New()
        root = Stand.NewFolder()
        config = Path.Combine(root, "config")
        data = Path.Combine(root, "data")
        sim = Path.Combine(root, "FSX")
        ' On Mono these variables decide where the application data, local application data and
        ' desktop folders resolve, so config/Microsoft/FSX and data/DraroFen below fall under
        ' root.
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", config)
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", data)
        Environment.SetEnvironmentVariable("XDG_DESKTOP_DIR", Path.Combine(root, "Desktop"))
        ' The XGraphics test expects its error log in this folder.
        Directory.CreateDirectory(Path.Combine(root, "Desktop"))
        Stand.WriteFile(Path.Combine(sim, "fsx.exe"), {0})
        ' For example, a sim folder /tmp/r/FSX is stored as \tmp\r\FSX\ with the trailing
        ' backslash.
        oldSetupPath = Stand.SetValue(SetupKey, "SetupPath", Win(sim) & "\", Registry.LocalMachine)
        ' Keys left by an earlier test are removed first; False means a missing key raises no
        ' error.
        Registry.CurrentUser.DeleteSubKeyTree("Software\\DraroFen\\ASX\\", False)
        Registry.CurrentUser.DeleteSubKeyTree("Software\\DraroFen\\XGraphics\\", False)
        Registry.CurrentUser.DeleteSubKeyTree("Software\\DraroFen\\XEngine\\Modules\\", False)
        ' ErrorCount is shared and keeps adding up across runs, so each test starts it at zero.
        XUninstall_Data.ErrorCount = 0
    End Sub

    ''' <summary>
    ''' Removing the Modules key keeps one test's module entries from changing whether the next test
    ''' marks XEngine for removal.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Stand.SetValue(SetupKey, "SetupPath", oldSetupPath, Registry.LocalMachine)
        Registry.CurrentUser.DeleteSubKeyTree("Software\\DraroFen\\XEngine\\Modules\\", False)
    End Sub

    Private Shared Function Win(folder As String) As String
        Return folder.Replace("/", "\")
    End Function

    ''' <summary>
    ''' Each file's content is its own relative path, so a restored copy shows which backup it came
    ''' from.
    ''' </summary>
    Private Sub Touch(ParamArray files As String())
        For Each f In files
            Stand.WriteFile(Path.Combine(root, f), Text.Encoding.ASCII.GetBytes(f))
        Next
    End Sub

    Private Function Exists(relative As String) As Boolean
        Return File.Exists(Path.Combine(root, relative)) OrElse Directory.Exists(Path.Combine(root, relative))
    End Function

    ''' <summary>
    ''' AppName is shared state read by the uninstall routine, so it must be set before each call.
    ''' </summary>
    Private Shared Sub Uninstall(app As String)
        XUninstall_Data.AppName = app
        XUninstall_DraroFen.UninstallDraroFenApp()
    End Sub

    <Fact>
    Public Sub ASX_RemovesItsFilesKeysAndPanels_AndMarksXEngineWhenItWasTheOnlyModule()
        Touch("DraroFen/ASX/DownloadStations.dat", "DraroFen/Modules/ASX.DLL", "DraroFen/Modules/Other.DLL",
              "FSX/Gauges/xgauge.DLL", "FSX/SimObjects/Airplanes/Baron/panel/panel.XGaugeWizard.cfg", "FSX/SimObjects/Rotorcraft/R22/panel/panel.cfg",
              "config/Microsoft/FSX/fsx.CFG", "config/Microsoft/FSX/ASXMapBlank.jpg", "config/Microsoft/FSX/ASXMapReqInProg.jpg", "config/Microsoft/FSX/image.req",
              "config/DraroFen/XEngine/ASX/ASX.cfg", "config/DraroFen/XEngine/XEngine.log")
        ' The live panel holds XGauge and the backup holds the original text, so the panel's text
        ' afterwards shows whether the backup was put back.
        File.WriteAllText(Path.Combine(sim, "SimObjects/Airplanes/Baron/panel/panel.cfg"), "with XGauge")
        File.WriteAllText(Path.Combine(sim, "SimObjects/Airplanes/Baron/panel/panel.BackupXGaugeWizard.cfg"), "original")
        Stand.SetValue("Software\\DraroFen\\ASX\\", "Install_Path", Win(Path.Combine(root, "DraroFen", "ASX")) & "\")
        ' ASX is the only module listed, which is what makes bUninstallXEngine come out true
        ' below.
        Stand.SetValue("Software\\DraroFen\\XEngine\\Modules\\", "ASX", "ASX.DLL")

        Uninstall("ASX")
        Assert.Equal(0, XUninstall_Data.ErrorCount)
        Assert.False(Exists("DraroFen/Modules/ASX.DLL"))
        ' Only ASX's own module goes; another DLL in the same folder stays.
        Assert.True(Exists("DraroFen/Modules/Other.DLL"))
        Assert.Equal("original", File.ReadAllText(Path.Combine(sim, "SimObjects/Airplanes/Baron/panel/panel.cfg")))
        Assert.False(Exists("FSX/SimObjects/Airplanes/Baron/panel/panel.BackupXGaugeWizard.cfg"))
        Assert.False(Exists("FSX/SimObjects/Airplanes/Baron/panel/panel.XGaugeWizard.cfg"))
        ' Panels outside Airplanes are left alone.
        Assert.True(Exists("FSX/SimObjects/Rotorcraft/R22/panel/panel.cfg"))
        Assert.False(Exists("FSX/Gauges/xgauge.DLL"))
        Assert.False(Exists("config/Microsoft/FSX/ASXMapBlank.jpg") OrElse Exists("config/Microsoft/FSX/ASXMapReqInProg.jpg") OrElse Exists("config/Microsoft/FSX/image.req"))
        ' The simulator's own config stays, even though it sits beside the removed map files.
        Assert.True(Exists("config/Microsoft/FSX/fsx.CFG"))
        Assert.False(Exists("config/DraroFen/XEngine/ASX"))
        ' The DraroFen root still holds XEngine, so it stays.
        Assert.True(Exists("config/DraroFen/XEngine/XEngine.log"))
        Assert.Null(Registry.CurrentUser.OpenSubKey("Software\\DraroFen\\ASX\\"))
        Assert.True(XUninstall_Data.bUninstallXEngine)

        ' With a second module XEngine stays.
        Stand.SetValue("Software\\DraroFen\\XEngine\\Modules\\", "XGraphics", "XGraphics.DLL")
        ' With XGraphics now listed as well, the same uninstall no longer marks XEngine; only that
        ' flag is checked on this run.
        Uninstall("ASX")
        Assert.False(XUninstall_Data.bUninstallXEngine)
    End Sub

    <Fact>
    Public Sub XGraphics_RestoresItsBackups_RemovesAnEmptyRoot_AndCountsAFailure()
        ' Backups sit in folders named for their targets: texture is restored to sim/Texture and
        ' sounds_thunder to sim/Sound/thunder, as the asserts below show.
        Touch("data/DraroFen/XGraphics/backups/initial_backup/texture/cloud1.bmp", "data/DraroFen/XGraphics/backups/initial_backup/sounds_thunder/t1.wav",
              "Apps/DraroFen/XGraphics/XGraphicsEngine.exe", "config/DraroFen/XGraphics/settings.cfg", "config/DraroFen/XEngine/XEngine.log")
        Directory.CreateDirectory(Path.Combine(sim, "Texture"))
        Directory.CreateDirectory(Path.Combine(sim, "Sound", "thunder"))
        ' Unlike the ASX key, this Install_Path has no trailing backslash.
        Stand.SetValue("Software\\DraroFen\\XGraphics\\", "Install_Path", Win(Path.Combine(root, "Apps", "DraroFen", "XGraphics")))
        ' Two files that cannot be put back (a folder holds their place; Mono copies into a folder
        ' unless that too holds one): each is counted, and the rest of the folder is still restored.
        Touch("data/DraroFen/XGraphics/backups/initial_backup/texture/cloud2.bmp", "data/DraroFen/XGraphics/backups/initial_backup/texture/cloud3.bmp")
        ' Each blocked name holds a folder that itself holds a folder of the same name, so neither
        ' copy case described above can succeed.
        Directory.CreateDirectory(Path.Combine(sim, "Texture", "cloud2.bmp", "cloud2.bmp"))
        Directory.CreateDirectory(Path.Combine(sim, "Texture", "cloud3.bmp", "cloud3.bmp"))

        Uninstall("XGraphics")
        ' There is one error for each blocked file and none for the files that were copied.
        Assert.Equal(2, XUninstall_Data.ErrorCount)
        Assert.Equal("data/DraroFen/XGraphics/backups/initial_backup/texture/cloud1.bmp", File.ReadAllText(Path.Combine(sim, "Texture", "cloud1.bmp")))
        Assert.True(File.Exists(Path.Combine(sim, "Sound", "thunder", "t1.wav")))
        ' Roots left empty go; the one that still holds XEngine stays.
        Assert.False(Exists("data/DraroFen"))
        Assert.False(Exists("Apps/DraroFen"))
        Assert.False(Exists("config/DraroFen/XGraphics"))
        Assert.True(Exists("config/DraroFen"))

        ' Run again, the registry setting is gone: logged on the desktop and counted.
        XUninstall_Data.ErrorCount = 0
        Uninstall("XGraphics")
        ' The missing key counts as exactly one error, and the message goes to a log on the
        ' desktop named after the app.
        Assert.Equal(1, XUninstall_Data.ErrorCount)
        Assert.Contains("The registry setting for XGraphics is missing!", File.ReadAllText(Path.Combine(root, "Desktop", "XGraphics_error_log.txt")))
    End Sub
End Class
