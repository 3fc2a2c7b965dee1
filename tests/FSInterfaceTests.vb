Imports Utility
Imports System.IO
Imports System.Runtime.InteropServices
Imports FSInterface
Imports WorldData

Public Class StationDatabaseTests

    ''' <summary>
    ''' Builds one station record for the test data: the ID's ASCII bytes with no length prefix,
    ''' then latitude, longitude and altitude as little-endian Singles, a length byte, and the
    ''' name's ASCII bytes. For example, Record("KSEA", …, "Seattle") is 4 + 12 + 1 + 7 = 24 bytes,
    ''' and a name longer than 255 characters makes CByte throw.
    ''' </summary>
    Private Shared Function Record(id As String, lat As Single, lon As Single, alt As Single, name As String) As Byte()
        Using buffer As New MemoryStream, w As New BinaryWriter(buffer)
            w.Write(Text.Encoding.ASCII.GetBytes(id))
            w.Write(lat) : w.Write(lon) : w.Write(alt)
            w.Write(CByte(name.Length))
            w.Write(Text.Encoding.ASCII.GetBytes(name))
            Return buffer.ToArray
        End Using
    End Function

    <Fact>
    Public Sub GetFSStationMappingFile_ReadsTheSimulatorsStationList()
        ' NewFolder also points Logging at a test.log inside the new folder, and the last
        ' assertion reads that file through Logging.ilogfile.
        Dim fs = Stand.NewFolder()
        ' Four records back to back; the test expects only the first and third in StationData, so
        ' "ABC " and "ZZZZ" are both left out.
        Dim data = Record("KSEA", 47.45F, -122.31F, 131.7F, "Seattle").Concat(Record("ABC ", 40, 10, 5, "Three")) _
            .Concat(Record("EGLL", 51.47F, 359.5F, 25, "Heathrow")).Concat(Record("ZZZZ", 0, 0, 0, "Nowhere")).ToArray
        ' GetFSPath checks one spelling of the name and the reader opens the other.
        Stand.WriteFile(Path.Combine(fs, "weather", "wxmapping.BIN"), data)
        Stand.WriteFile(Path.Combine(fs, "Weather", "wxmapping.bin"), data)
        ' GetFSPath reads the simulator folder from FSPath under the XEngine key in HKCU.
        Stand.SetValue(Stand.XEngineKey, "FSPath", fs)
        ' Station lists are Shared state and the assembly disables test parallelization, so each
        ' test sets the lists it relies on itself.
        Station.AirportData = {New Station.StationStruct With {.ICAOID = "KBFI"}}
        FilesClass.GetFSStationMappingFile()
        Assert.Equal({"KSEA", "EGLL"}, Station.StationData.Select(Function(s) s.ICAOID).ToArray)
        ' EGLL was written at 359.5, and the expected -0.5 is 359.5 − 360.
        Assert.Equal(-0.5F, Station.StationData(1).Longitude)
        ' The altitude 131.7 is expected as 131, so the elevation is cut rather than rounded,
        ' which would give 132.
        Assert.Equal(131, Station.StationData(0).ElevationM)
        Assert.Equal(Station.StationTypes.Weather, Station.StationData(0).StationType)
        ' The log reports three stations even though StationData ends with two.
        Assert.Contains("Wx Station Database loaded: 3 station(s)", File.ReadAllText(Logging.ilogfile))
    End Sub

    <Fact>
    Public Sub LookupAddAndScan()
        Station.StationData = {New Station.StationStruct With {.ICAOID = "KSEA", .Latitude = 47.449F, .Longitude = -122.309F, .Name = "Seattle"},
                               New Station.StationStruct With {.ICAOID = "KPDX", .Latitude = 45.589F, .Longitude = -122.597F}}
        Station.AirportData = {New Station.StationStruct With {.ICAOID = "KBFI", .Latitude = 47.53F, .Longitude = -122.302F, .StationType = Station.StationTypes.Airport}}
        Assert.Equal("Seattle", Station.StationLookup("KSEA").Name)
        ' Without the second argument only StationData is searched, so an airport-only ID gives an
        ' empty struct whose ICAOID is Nothing; passing True finds KBFI in AirportData.
        Assert.Null(Station.StationLookup("KBFI").ICAOID)
        Assert.Equal(Station.StationTypes.Airport, Station.StationLookup("KBFI", True).StationType)

        ' An existing ID is updated in place and a new one such as KBFI is appended; an empty
        ' struct returns 0 and adds nothing, which leaves 3 entries.
        Assert.True(Station.AddOrUpdateStation(New Station.StationStruct With {.ICAOID = "KSEA", .Latitude = 47.449F, .Longitude = -122.309F, .Name = "Sea-Tac"}) > 0)
        Assert.True(Station.AddOrUpdateStation(New Station.StationStruct With {.ICAOID = "KBFI", .Latitude = 47.53F, .Longitude = -122.302F}) > 0)
        Assert.Equal(0, Station.AddOrUpdateStation(New Station.StationStruct))
        Assert.Equal(3, Station.StationData.Length)
        Assert.Equal("Sea-Tac", Station.StationLookup("KSEA").Name)

        ' From downtown Seattle: Boeing Field about 4 nm, Sea-Tac about 8.5, Portland about 120.
        Dim near = Station.ScanClosestStations(47.6F, -122.33F, 20, 40)
        ' KBFI, appended at index 2, comes before KSEA at index 0, so results run nearest first;
        ' Portland lies outside a range of 20. With a range of 2 WithinRange is Nothing rather
        ' than an empty array.
        Assert.Equal({2, 0}, near.WithinRange.Select(Function(r) r.StationDataIndex).ToArray)
        Assert.Null(Station.ScanClosestStations(47.6F, -122.33F, 2, 4).WithinRange)
        Assert.Equal(3, Station.ScanClosestStations(47.6F, -122.33F, 130, 260).WithinRange.Length)
    End Sub
End Class

Public Class FilesClassPathTests

    <Fact>
    Public Sub PathProperties_FromTheRegistry_PresentAbsentOrEmpty()
        Dim fs = Stand.NewFolder()
        ' Each file holds a single byte, since this test reads only paths.
        Stand.WriteFile(Path.Combine(fs, "weather", "wxmapping.BIN"), {0})
        Stand.WriteFile(Path.Combine(fs, "wxstationlist.BIN"), {0})
        Stand.SetValue(Stand.XEngineKey, "FSPath", fs)
        Stand.SetValue(Stand.XEngineKey, "AppDataPath", fs)
        Stand.SetValue(Stand.XEngineKey, "LastPlanPath", "/plans")
        ' Each getter returns its registry value with a backslash appended, even after a
        ' forward-slash path such as "/plans".
        Assert.Equal(fs & "\", FilesClass.GetFSPath)
        Assert.Equal(fs & "\", FilesClass.GetFSPrivateDataPath)
        Assert.Equal("/plans\", FilesClass.GetFSMyDocumentsPath)

        ' Absent or empty, with no simulator install recorded in HKLM and none in application data.
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", fs)
        Dim setupKey = "Software\Microsoft\microsoft games\flight simulator\10.0"
        ' SetValue with Nothing deletes SetupPath and returns its former value, which Finally
        ' restores only if one existed.
        Dim setupPath = Stand.SetValue(setupKey, "SetupPath", Nothing, Microsoft.Win32.Registry.LocalMachine)
        Try
            Stand.SetValue(Stand.XEngineKey, "FSPath", Nothing)
            Stand.SetValue(Stand.XEngineKey, "AppDataPath", "")
            ' A missing FSPath and an empty AppDataPath both give Nothing, and so does an empty
            ' FSPath.
            Assert.Null(FilesClass.GetFSPath)
            Assert.Null(FilesClass.GetFSPrivateDataPath)
            Stand.SetValue(Stand.XEngineKey, "FSPath", "")
            Assert.Null(FilesClass.GetFSPath)
        Finally
            ' Removes LastPlanPath so later tests never see "/plans".
            Stand.SetValue(Stand.XEngineKey, "LastPlanPath", Nothing)
            If setupPath IsNot Nothing Then Stand.SetValue(setupKey, "SetupPath", setupPath, Microsoft.Win32.Registry.LocalMachine)
        End Try
    End Sub
End Class

Public Class MainInterfaceTests

    <Fact>
    Public Sub ConnectsReadsTheAircraftAndSendsWeather()
        Dim folder = Stand.NewFolder()
        Dim simLog = Path.Combine(folder, "sim.log")
        ' Each message the simulator connection sends is appended to this log, which the
        ' assertions read back.
        Environment.SetEnvironmentVariable("SIMCONNECT_STUB_LOG", simLog)
        ' The assertions read 47.5 as latitude, -122.25 as longitude and 271.5 as true heading.
        Environment.SetEnvironmentVariable("SIMCONNECT_STUB_AIRCRAFT", "47.5,-122.25,3000,271.5")
        Dim fsio As New MainInterface
        Try
            ' The fields are filled only once Receive handles what the simulator returned after
            ' _Connect; 271.5° then comes back as a whole 272.
            fsio._Connect()
            fsio.Receive()
            Assert.True(fsio.Connected)
            Assert.Equal(47.5F, fsio.fslatitude)
            Assert.Equal(-122.25F, fsio.fslongitude)
            Assert.Equal(272, fsio.fstrueheading)
            Assert.True(fsio.SimisRunning)
            Assert.True(fsio.fscom1transmit)
            Assert.False(fsio.fscom2transmit)
            ' The simulator hands the radio request over as 2 FLOAT64 and 5 INT32 values.
            Assert.Equal(36, Marshal.SizeOf(GetType(MainInterface.RadioData)))
            Assert.Equal(36, Marshal.SizeOf(GetType(MainInterfacefrmHOLD.RadioData)))

            fsio.SendMETAR("KSEA 151753Z 18010KT 9999 FEW030 15/07 Q1013")
            ' GetMETAR only sends a request; the reply reaches FSWxObs on the next Receive, so
            ' send, request and receive must run in that order.
            fsio.GetMETAR("KSEA")
            fsio.Receive()
            Assert.Equal("KSEA 151753Z 18010KT 9999 FEW030 15/07 Q1013", fsio.FSWxObs)

            ' Each ID gets the same clear observation, with "$ABC" sent as "9ABC" and the
            ' three-letter "XYZ" padded to "XYZZ"; the 5 goes out as DYNAMICRATE 5.
            fsio.ClearWx({"$ABC", "XYZ", "KBFI"}, 5)
            Dim sent = File.ReadAllLines(simLog)
            Assert.Contains(sent, Function(l) l.EndsWith("OBSERVATION 9ABC 000000Z 00000KT&D305NG 100KM CLR 15/7 Q1013"))
            Assert.Contains(sent, Function(l) l.EndsWith("OBSERVATION XYZZ 000000Z 00000KT&D305NG 100KM CLR 15/7 Q1013"))
            Assert.Contains(sent, Function(l) l.EndsWith("OBSERVATION KBFI 000000Z 00000KT&D305NG 100KM CLR 15/7 Q1013"))
            Assert.Contains(sent, Function(l) l.EndsWith("DYNAMICRATE 5"))
        Finally
            ' Disconnecting in Finally keeps a failed assertion from leaving the connection open
            ' for later tests.
            fsio._Disconnect()
        End Try
        Assert.False(fsio.Connected)
        Assert.True(fsio.ResetVirtual)
    End Sub
End Class
