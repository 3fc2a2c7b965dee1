Imports System.IO
Imports ASX
Imports Utility
Imports WorldData
Imports XEngine_Module_Interface

''' <summary>ASX's application-data folder under a fresh config folder, holding the shipped DefaultOptions.cfg.</summary>
Public Module ASXStand
    ''' <summary>
    ''' Because XDG_CONFIG_HOME is set before the folder is asked for, every call gets its own empty
    ''' folder. The returned path ends in a separator, so callers append file names directly.
    ''' Loading last makes the options start from the shipped defaults, since no ASX.cfg exists yet.
    ''' </summary>
    Public Function NewASXFolder() As String
        Dim folder = Stand.NewFolder()
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", folder)
        Dim asxFolder = FilesDB.Get_ASX_AppData_Folder().Replace("\", "/")
        Directory.CreateDirectory(asxFolder)
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DefaultOptions.cfg"), asxFolder & "DefaultOptions.cfg")
        ASXEngine.ASXOptions.LoadOptions()
        Return asxFolder
    End Function

    ''' <summary>
    ''' The fixed dew point, pressure and visibility are what make encoded reports end in 9999 and
    ''' 15/05 Q1013 when the defaults are left alone.
    ''' </summary>
    Public Function Report(id As String, lat As Single, lon As Single, Optional dir As Integer = 0, Optional speed As Integer = 0, Optional temperature As Integer = 15) As Weather.WeatherType
        Return New Weather.WeatherType With {.ICAOID = id, .Latitude = lat, .Longitude = lon, .WindDirection = dir, .WindSpeedKT = speed, .TemperatureC = temperature,
                                             .DewPointC = 5, .PressureMB = 1013, .VisibilityM = 9999}
    End Function
End Module

Public Class ASXOptionsTests

    <Fact>
    Public Sub Options_StartFromDefaults_AndRoundTripThroughASXcfg()
        Dim folder = ASXStand.NewASXFolder()
        ' Values come back as strings: the default interval of 15 is read from DefaultOptions.cfg.
        Assert.Equal("15", ASXEngine.ASXOptions.Item("AutomaticDownloadInterval"))
        Assert.False(File.Exists(folder & "ASX.cfg"))
        ASXEngine.ASXOptions.SetOption("MaximumCloudLayers", 7)
        ASXEngine.ASXOptions.SetOption("CreateVirtualStations", True)
        ASXEngine.ASXOptions.SaveOptions()
        ' This change is made after saving, so the reload that follows must bring back the saved 7
        ' and discard it.
        ASXEngine.ASXOptions.SetOption("MaximumCloudLayers", 2)
        ASXEngine.ASXOptions.LoadOptions()
        Assert.Equal("7", ASXEngine.ASXOptions.Item("MaximumCloudLayers"))
        Assert.True(CBool(ASXEngine.ASXOptions.Item("CreateVirtualStations")))
        ' Saving writes only ASX.cfg; the defaults file still holds its shipped value of 5.
        Assert.Contains("MaximumCloudLayers=5", File.ReadAllLines(folder & "DefaultOptions.cfg"))
        ' An unknown option gives Nothing rather than throwing.
        Assert.Null(ASXEngine.ASXOptions.Item("NoSuchOption"))
    End Sub
End Class

Public Class WeatherChainTests

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test gets a fresh options folder and
    ''' this three-station table.
    ''' </summary>
    Public Sub New()
        ASXStand.NewASXFolder()
        Station.StationData = {New Station.StationStruct With {.ICAOID = "KSEA", .Latitude = 47.449F, .Longitude = -122.309F, .ElevationM = 131},
                               New Station.StationStruct With {.ICAOID = "KBFI", .Latitude = 47.53F, .Longitude = -122.302F, .ElevationM = 6},
                               New Station.StationStruct With {.ICAOID = "EGLL", .Latitude = 51.47F, .Longitude = -0.46F, .ElevationM = 25}}
    End Sub

    <Fact>
    Public Sub DecodeMETAR_WindVisibilityCloudsTemperaturePressure()
        Dim wx = Synthesis.DecodeMETAR("METAR KSEA 151753Z 18010G25KT 10SM FEW030 BKN250 M02/M05 A2992 RMK AO2 SLP135")
        ' 18010G25KT splits into direction, speed and gust. The position comes from the station
        ' table, not from the report.
        Assert.Equal({"KSEA", "180", "10", "25"}, {wx.ICAOID, wx.WindDirection.ToString, wx.WindSpeedKT.ToString, wx.WindGustKT.ToString})
        Assert.Equal(47.449F, wx.Latitude)
        ' 10SM is capped at 9999 m, and A2992 becomes 1013.2 mb.
        Assert.Equal(9999, wx.VisibilityM)
        ' Bases are kept above sea level: 3000 ft over a 430 ft station.
        Assert.Equal({"FEW", "BKN"}, wx.CloudLayers.Select(Function(c) c.Coverage).ToArray)
        Assert.Equal(3430, wx.CloudLayers(0).BaseFeetMSL)
        Assert.Equal(-2, wx.TemperatureC)
        Assert.Equal(-5, wx.DewPointC)
        Assert.Equal(1013.2, wx.PressureMB, 1)
        Assert.Equal(15, wx.ObservationTime.Day)

        ' A report with no METAR prefix still decodes. CAVOK gives 9999 m and no cloud layers, and
        ' Q1021 is taken as millibars directly.
        wx = Synthesis.DecodeMETAR("EGLL 151750Z VRB03KT CAVOK 08/06 Q1021")
        Assert.True(wx.WindVariable)
        Assert.Equal(3, wx.WindSpeedKT)
        Assert.Equal(9999, wx.VisibilityM)
        Assert.Empty(wx.CloudLayers)
        Assert.Equal(1021.0F, wx.PressureMB)

        wx = Synthesis.DecodeMETAR("KBFI 151753Z 27005MPS 1 1/2SM 0800 OVC004 VV002 12/12 Q1002")
        ' 5 m/s becomes 10 kt. When a statute-mile group is followed by a metric group, the metric
        ' 0800 is what is kept.
        Assert.Equal(10, wx.WindSpeedKT)
        Assert.Equal(800, wx.VisibilityM)
        wx = Synthesis.DecodeMETAR("KBFI 151753Z 00000KT 1 1/2SM BR OVC004 12/12 Q1002")
        ' 1 1/2 SM is 1.5 × 1609 = 2413.5 m, kept as 2414.
        Assert.Equal(2414, wx.VisibilityM)
        ' KBFI sits at 6 m, about 20 ft, so OVC004 is 400 + 20 = 420 ft above sea level.
        Assert.Equal(420, wx.CloudLayers(0).BaseFeetMSL)
        ' The observation ends where the trend begins.
        wx = Synthesis.DecodeMETAR("KSEA 151753Z 18012KT 10SM FEW025 08/04 A2992 TEMPO 2SM -RA OVC010")
        Assert.Equal(9999, wx.VisibilityM)
        Assert.Equal({"FEW"}, wx.CloudLayers.Select(Function(c) c.Coverage).ToArray)

        ' A station missing from the table, or text that is not a report, decodes with no ICAO ID.
        Assert.Null(Synthesis.DecodeMETAR("KXXX 151753Z 18010KT 9999 15/05 Q1013").ICAOID)
        Assert.Null(Synthesis.DecodeMETAR("2026/12/15 17:53").ICAOID)
    End Sub

    <Fact>
    Public Sub Interpolation_OwnReportWeightingAndWindsAcrossNorth()
        ' KSEA has wind 350/10 and 10 C; KBFI has wind 010/10 and 20 C.
        Weather.PointData = {ASXStand.Report("KSEA", 47.449F, -122.309F, 350, 10, 10), ASXStand.Report("KBFI", 47.53F, -122.302F, 10, 10, 20)}
        ' With the fourth argument True and ID KBFI, the zero position does not matter: the result
        ' is KBFI's own 20 C, not a blend.
        Dim own = Interpolation.GetInterpolatedWx(0, 0, 0, True, "KBFI", False, False, False)
        Assert.Equal(20, own.TemperatureC)
        ' Halfway between the two: equal weights, winds either side of north meet at north.
        Dim mid = Interpolation.GetInterpolatedWx(47.4895F, -122.3055F, 0, False, Nothing, False, False, False)
        Assert.Equal(15, mid.TemperatureC)
        Assert.Equal(0, mid.WindDirection)
        ' The two 10 kt winds, 20 degrees apart, average as vectors to 10 × cos 10° ≈ 9.85, kept
        ' as 10.
        Assert.Equal(10, mid.WindSpeedKT)
        Assert.Contains(mid.ICAOID, {"KSEA", "KBFI"})
        ' Nearer KSEA, its report weighs more.
        Dim nearSea = Interpolation.GetInterpolatedWx(47.46F, -122.308F, 0, False, "ZZZZ", False, False, False)
        Assert.Equal("ZZZZ", nearSea.ICAOID)
        ' The result lies between the two reports but close to KSEA's 10 C and 350 degrees.
        Assert.InRange(nearSea.TemperatureC, 10, 11)
        Assert.InRange(nearSea.WindDirection, 345, 355)
    End Sub

    <Fact>
    Public Sub EncodeforFSX_WritesTheExtendedMETAR()
        Dim wx = Synthesis.DecodeMETAR("KSEA 151753Z 18010G25KT 1SM FEW030 M02/M05 Q0998")
        ' The decoded base of 3430 ft MSL is written back above a 131 m (about 430 ft) station:
        ' 3430 − 430 = 3000, giving FEW030. One statute mile is written as 1609 m, and every wind
        ' group gains the &D305NG suffix.
        Assert.Equal("KSEA 151753Z 18010G25KT&D305NG 1609 FEW030 M02/M05 Q0998", ASX.Encoding.EncodeforFSX(wx, 131))
        ' Over a station 1000 ft higher the same layer is 1000 ft lower; calm air and no clouds.
        Assert.Equal("KSEA 151753Z 18010G25KT&D305NG 1609 FEW020 M02/M05 Q0998", ASX.Encoding.EncodeforFSX(wx, 436))
        Assert.Equal("ABCD 000000Z 00000KT&D305NG 9999 CLR 15/05 Q1013", ASX.Encoding.EncodeforFSX(ASXStand.Report("ABCD", 0, 0), 0))
        Dim north = ASXStand.Report("ABCD", 0, 0, 0, 12)
        north.WindVariable = False
        ' A wind of 0 degrees with speed is written as 360, never 000.
        Assert.StartsWith("ABCD 000000Z 36012KT", ASX.Encoding.EncodeforFSX(north, 0))
    End Sub
End Class

Public Class WeatherOutputTests
    Implements IDisposable

    Private ReadOnly simLog As String

    Public Sub New()
        Dim folder = ASXStand.NewASXFolder()
        simLog = Path.Combine(folder, "sim.log")
        ' The stub reads this variable in its constructor, so it must be set before the interface
        ' connects; the stub then logs into this test's folder.
        Environment.SetEnvironmentVariable("SIMCONNECT_STUB_LOG", simLog)
        GlobalData.FSIO = New FSInterface.MainInterface
        GlobalData.FSIO._Connect()
        GlobalData.FSIO.Receive()
        ' The queue is cleared after connecting and receiving, so nothing queued during setup
        ' reaches the tests' assertions.
        SCAccess.SCQueue.Clear()
        Station.StationData = {New Station.StationStruct With {.ICAOID = "KSEA", .Latitude = 47.449F, .Longitude = -122.309F, .ElevationM = 131},
                               New Station.StationStruct With {.ICAOID = "KBFI", .Latitude = 47.53F, .Longitude = -122.302F, .ElevationM = 6},
                               New Station.StationStruct With {.ICAOID = "2ABC", .Latitude = 47.6F, .Longitude = -122.3F},
                               New Station.StationStruct With {.ICAOID = "$XYZ", .Latitude = 47.7F, .Longitude = -122.3F},
                               New Station.StationStruct With {.ICAOID = "ABC", .Latitude = 47.8F, .Longitude = -122.3F},
                               New Station.StationStruct With {.ICAOID = "KRWS", .Latitude = 47.9F, .Longitude = -122.3F, .StationType = Station.StationTypes.RWIS}}
        ' Both reports are 180/10 with the Report defaults, which is why plainly sent stations
        ' read 18010KT 9999 CLR 15/05 Q1013.
        Weather.PointData = {ASXStand.Report("KSEA", 47.449F, -122.309F, 180, 10), ASXStand.Report("KBFI", 47.53F, -122.302F, 180, 10)}
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Disconnecting closes the stub. Clearing the shared queue keeps it from leaking into the
        ' next test, which builds a new interface.
        GlobalData.FSIO._Disconnect()
        GlobalData.FSIO = Nothing
        SCAccess.SCQueue.Clear()
    End Sub

    Private Function Sent() As String()
        ' Picks the METAR text out of each OBSERVATION line that the stub logs; 12 is the length
        ' of "OBSERVATION ".
        Return File.ReadAllLines(simLog).Where(Function(l) l.Contains("OBSERVATION ")).Select(Function(l) l.Substring(l.IndexOf("OBSERVATION ") + 12)).ToArray
    End Function

    <Fact>
    Public Sub SendLocalRange_SendsEachStationInRange()
        Station.ClosestStations = Station.ScanClosestStations(47.45F, -122.31F, 6, 12)
        WeatherOutput.SendLocalRange()
        ' Only KSEA and KBFI are sent, in that order, and directly rather than through the queue;
        ' the other stations in the table are not sent.
        Assert.Equal({"KSEA 000000Z 18010KT&D305NG 9999 CLR 15/05 Q1013", "KBFI 000000Z 18010KT&D305NG 9999 CLR 15/05 Q1013"}, Sent())
    End Sub

    <Fact>
    Public Sub RefreshWx_SendsWithinTheOptions_AndQueuesTheDynamicRate()
        Dim folder = FilesDB.Get_ASX_AppData_Folder().Replace("\", "/")
        ' Two reports are served as a file: URI, so a refresh reads them without a network.
        File.WriteAllLines(folder & "metars.txt", {"KSEA 151753Z 18012G22KT 10SM FEW025 BKN045 OVC080 08/04 A2992", "KBFI 151753Z 17008KT 1/2SM OVC030 09/05 A2991"})
        File.WriteAllLines(folder & "ASX.cfg", {"WeatherURL=" & New Uri(folder & "metars.txt").AbsoluteUri, "MaximumCloudLayers=1", "MaximumSurfaceWindSpeed=10",
                                                "MinimumVisibilitySM=1", "MaximumVisibilitySM=3", "DynamicRateofChangePercent=70"})
        ASXEngine.ASXOptions.LoadOptions()
        Station.ClosestStations = Station.ScanClosestStations(47.45F, -122.31F, 6, 12)
        Synthesis.RefreshWx(True)
        SCAccess.Process_Queue()
        ' With one cloud layer allowed, KSEA keeps only FEW025. Its 12 kt wind is cut to the 10 kt
        ' maximum and its gust is dropped. Its 10 SM is held to 3 SM, written 4828. KBFI's 1/2 SM
        ' is raised to the 1 SM minimum, written 1609, and A2992 and A2991 both become Q1013.
        Assert.Equal({"KSEA 151753Z 18010KT&D305NG 4828 FEW025 08/04 Q1013", "KBFI 151753Z 17008KT&D305NG 1609 OVC030 09/05 Q1013"}, Sent())
        ' The rate reaches the stub only after Process_Queue sends what the refresh queued.
        Assert.Contains(File.ReadAllLines(simLog), Function(l) l.EndsWith(" DYNAMICRATE 4"))
    End Sub

    <Fact>
    Public Sub SendStation_QueuesUnlessVirtualOrRWIS_AndGlobPrefix()
        For index = 0 To 5
            ' Indices 0 to 5 are KSEA, KBFI, 2ABC, $XYZ, ABC and KRWS. With virtual stations off
            ' by default, only the first two are queued.
            WeatherOutput.SendStation(index, 30)
        Next
        ' With the third argument True, KBFI's report is queued under the ID GLOB.
        WeatherOutput.SendStation(1, 0, True)
        Dim queued = SCAccess.SCQueue.Cast(Of SCAccess.SCQueueStruct).ToArray
        ' A three-letter ID is not queued.
        Assert.Equal({"KSEA 000000Z", "KBFI 000000Z", "GLOB 000000Z"}, queued.Select(Function(q) q.StringData1.Substring(0, 12)).ToArray)
        Assert.All(queued, Sub(q) Assert.Equal(SCAccess.Qtypes.WriteWx, q.QType))
        ' The second argument travels with the queued item as IntData1.
        Assert.Equal(30, queued(0).IntData1)
        ' The write time is stamped for 2ABC even though it was not queued.
        Assert.NotEqual(Nothing, Station.StationData(2).LastWriteUpdate)

        SCAccess.SCQueue.Clear()
        ASXEngine.ASXOptions.SetOption("CreateVirtualStations", True)
        WeatherOutput.SendStation(2, 0)
        WeatherOutput.SendStation(3, 0)
        WeatherOutput.SendStation(5, 0)
        ' Once virtual stations are on, 2ABC and the RWIS station KRWS are queued too, and $XYZ
        ' goes out as 9XYZ.
        Assert.Equal({"2ABC", "9XYZ", "KRWS"}, SCAccess.SCQueue.Cast(Of SCAccess.SCQueueStruct).Select(Function(q) q.StringData1.Substring(0, 4)).ToArray)
    End Sub

    <Fact>
    Public Sub ClearStation_SendsTheFixedReport()
        ' ClearStation sends at once rather than queuing, which is why the reports show up in the
        ' stub log. $XYZ is written as 9XYZ, and the three-letter ABC is padded to ABCZ.
        WeatherOutput.ClearStation(3, 0)
        WeatherOutput.ClearStation(4, 0)
        Assert.Equal({"9XYZ 000000Z 00000KT&D305NG 100KM CLR 15/7 Q1013", "ABCZ 000000Z 00000KT&D305NG 100KM CLR 15/7 Q1013"}, Sent())
    End Sub
End Class

Public Class ConfigurationControlTests

    Private Shared Function Slider(panel As Configuration_Control, name As String) As ZalneNorControls.DraroFenTrackBar
        Return UI.Find(Of ZalneNorControls.DraroFenTrackBar)(panel, name)
    End Function

    <Fact>
    Public Sub ApplyCancelAndDefaults()
        Dim folder = ASXStand.NewASXFolder()
        ' The panel is shown on a form so that its controls exist and respond while the test sets
        ' sliders and clicks buttons.
        Using form As New Form, panel As New Configuration_Control
            form.Controls.Add(panel)
            form.Show()
            panel.Update_Form()
            Dim apply = UI.Find(Of Control)(panel, "btn_Apply")
            Assert.Equal("15 minutes", UI.Find(Of Label)(panel, "ol_AutomaticDownloadInterval").Text)
            Assert.Equal("60 SM", UI.Find(Of Label)(panel, "ol_MaximumVisibility").Text)
            ' Apply is disabled by hand so the next assertion shows that a slider change turns it
            ' on again.
            apply.Enabled = False

            Slider(panel, "os_MaximumVisibility").Value = 40
            Assert.Equal("40 SM", UI.Find(Of Label)(panel, "ol_MaximumVisibility").Text)
            Assert.True(apply.Enabled)
            UI.ClickOn(apply)
            Assert.False(apply.Enabled)
            ' Apply saves straight to ASX.cfg and disables itself until the next change.
            Assert.Contains("MaximumVisibilitySM=40", File.ReadAllLines(folder & "ASX.cfg"))

            Slider(panel, "os_MaximumCloudLayers").Value = 9
            UI.ClickOn(UI.Find(Of Control)(panel, "btn_Cancel"))
            ' Cancel drops the unsaved 9, restoring the default 5, but keeps the 40 that Apply
            ' saved.
            Assert.Equal(5, Slider(panel, "os_MaximumCloudLayers").Value)
            Assert.Equal(40, Slider(panel, "os_MaximumVisibility").Value)

            UI.ClickOn(UI.Find(Of Control)(panel, "Btn_LoadDefaultOptions"))
            Assert.Equal(60, Slider(panel, "os_MaximumVisibility").Value)
            ' Loading defaults restores the slider values and leaves ASX.cfg as an exact copy of
            ' DefaultOptions.cfg.
            Assert.Equal(File.ReadAllText(folder & "DefaultOptions.cfg"), File.ReadAllText(folder & "ASX.cfg"))
        End Using
    End Sub
End Class
