Imports System.IO
Imports System.Reflection
Imports System.ComponentModel
Imports Utility
Imports WorldData
Imports XEngine_Module_Interface
Imports XEngine_Module_Interface.SCAccess

''' <summary>A module by XEngine's rule: Tests.dll holds Tests.TestsEngine.</summary>
Public Class TestsEngine
    Implements Module_Interface
    ''' <summary>
    ''' Overridable so ThrowingEngine can replace it with a LoadModule that throws.
    ''' </summary>
    Public Overridable Function LoadModule() As Boolean Implements Module_Interface.LoadModule
        Return True
    End Function
    Public ReadOnly Property modulename As String Implements Module_Interface.modulename
        Get
            Return "Tests"
        End Get
    End Property
    Public ReadOnly Property loadprogress As Integer Implements Module_Interface.loadprogress
        Get
            Return 100
        End Get
    End Property
End Class

Namespace Global.Throwing
    ''' <summary>A module whose LoadModule throws (Throwing.dll holds Throwing.ThrowingEngine).</summary>
    Public Class ThrowingEngine
        Inherits Global.Tests.TestsEngine
        ''' <summary>
        ''' The name Throwing.ThrowingEngine matches a module file named Throwing.dll, which is the
        ''' name the module test copies this assembly under.
        ''' </summary>
        Public Overrides Function LoadModule() As Boolean
            Throw New InvalidOperationException("cannot load")
        End Function
    End Class
End Namespace

Public Class SCAccessTests

    Private Shared Function Item(text As String) As SCQueueStruct
        Return New SCQueueStruct With {.QType = Qtypes.SendMessage, .StringData1 = text}
    End Function

    ''' <summary>
    ''' Returns the queue's StringData1 values in order, used to check placement.
    ''' </summary>
    Private Shared Function Order() As String()
        Return SCQueue.Cast(Of SCQueueStruct).Select(Function(q) q.StringData1).ToArray
    End Function

    <Fact>
    Public Sub Queue_IdsAndTopPriorityPlacement()
        ' SCQueue is shared, so the test starts and ends with it empty.
        SCQueue.Clear()
        Add_To_Queue(Item("a"), True)
        Add_To_Queue(Item("b"))
        Dim first = CType(SCQueue(0), SCQueueStruct)
        ' "a" asked for high priority, yet the head item is expected not to be marked high.
        Assert.False(first.PriorityHigh)
        ' Consecutive items get IDs 0.0000001 apart, compared to nine decimal places.
        Assert.Equal(0.0000001, CType(SCQueue(1), SCQueueStruct).ID - first.ID, 9)
        ' Never at index 0, even when nothing ahead is high priority.
        Add_To_Queue(Item("c"), True)
        Assert.Equal({"a", "c", "b"}, Order())
        ' Once the head is a high-priority item, a new one goes after that run.
        Remove_From_Queue(0)
        Add_To_Queue(Item("d"), True)
        Add_To_Queue(Item("e"), True)
        ' With "c" marked high at the head, "d" and "e" each go after the run of high items,
        ' keeping their own order.
        Assert.Equal({"c", "d", "e", "b"}, Order())
        SCQueue.Clear()
    End Sub

    <Fact>
    Public Sub ProcessQueue_DispatchesThroughMainInterface()
        Dim folder = Stand.NewFolder()
        Dim simLog = Path.Combine(folder, "sim.log")
        Environment.SetEnvironmentVariable("SIMCONNECT_STUB_LOG", simLog)
        ' Process_Queue sends through GlobalData.FSIO, so a fresh MainInterface is placed there.
        GlobalData.FSIO = New FSInterface.MainInterface
        Station.StationData = {New Station.StationStruct With {.ICAOID = "KSEA"}}
        SCQueue.Clear()
        Try
            Add_To_Queue(New SCQueueStruct With {.QType = Qtypes.Open})
            Add_To_Queue(New SCQueueStruct With {.QType = Qtypes.SendMessage, .StringData1 = "hello"})
            Process_Queue()
            Assert.True(GlobalData.FSIO.Connected)
            ' A station ID shorter than four letters fails and is purged; the rest still run.
            Add_To_Queue(New SCQueueStruct With {.QType = Qtypes.CreateStation, .StringData1 = "AB", .StringData2 = "Bad"})
            Add_To_Queue(New SCQueueStruct With {.QType = Qtypes.WriteWx, .StringData1 = "KSEA 151753Z 18010KT 9999 CLR 15/07 Q1013"})
            Add_To_Queue(New SCQueueStruct With {.QType = Qtypes.CreateStation, .StringData1 = "KSEA", .StringData2 = "Seattle", .SingleData1 = 47.4F, .SingleData2 = -122.3F, .IntData1 = 0})
            ' 50 and 70 are expected to go out as DYNAMICRATE 2 and DYNAMICRATE 4, in queue order.
            Add_To_Queue(New SCQueueStruct With {.QType = Qtypes.SetDynamicRate, .IntData1 = 50})
            Add_To_Queue(New SCQueueStruct With {.QType = Qtypes.SetDynamicRate, .IntData1 = 70})
            Process_Queue()
            ' Every item leaves the queue, the failed "AB" included.
            Assert.Equal(0, SCQueue.Count)
            ' Substring(9) drops the first nine characters of each log line before matching.
            Dim sent = File.ReadAllLines(simLog).Select(Function(l) l.Substring(9)).ToArray
            Assert.Contains("TEXT hello", sent)
            Assert.Contains("OBSERVATION KSEA 151753Z 18010KT 9999 CLR 15/07 Q1013", sent)
            ' The "AB" request is still sent; the purge comes after it.
            Assert.Contains(sent, Function(l) l.StartsWith("CREATESTATION AB "))
            Assert.Contains(sent, Function(l) l.StartsWith("CREATESTATION KSEA "))
            Assert.Equal({"DYNAMICRATE 2", "DYNAMICRATE 4"}, sent.Where(Function(l) l.StartsWith("DYNAMICRATE")).ToArray)
            Assert.True(Station.StationData(0).Generated)
            Assert.Contains("SC Queue top-item purge", File.ReadAllText(Logging.ilogfile))
        Finally
            ' Clears the shared FSIO so later tests start without a connection.
            GlobalData.FSIO._Disconnect()
            GlobalData.FSIO = Nothing
        End Try
    End Sub
End Class

Public Class XEngineStartTests

    ''' <summary>
    ''' Runs a parameterless method by name, public or not; an overloaded name would make GetMethod
    ''' throw AmbiguousMatchException.
    ''' </summary>
    Private Shared Function Invoke(target As Object, name As String) As Object
        Return target.GetType.GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(target, Nothing)
    End Function

    <Fact>
    Public Sub AdditionalStations_LoadAsStartUpRunsIt()
        Dim folder = Stand.NewFolder()
        GlobalData.GlobalRootFolder = folder & "\"
        ' One station per line, with fields split on "::": a comment, a lone "AB", an update to
        ' KSEA, KNEW whose name itself holds "::", a three-letter ID, a short KBAD line and a
        ' well-formed KLAT.
        Stand.WriteFile(Path.Combine(folder, "ASX", "DownloadStations.dat"), Text.Encoding.ASCII.GetBytes(String.Join(vbCrLf,
            "// ICAO::lat::lon::elevation::name", "AB", "KSEA::47.45::-122.31::131::Seattle", "KNEW::45.5::-120.5::300::New::Field",
            "XYZ::1::2::3::Three letters", "KBAD::47.0", "KLAT::46::-121::10::Never read")))
        Station.StationData = {New Station.StationStruct With {.ICAOID = "KSEA", .Name = "Seattle-Tacoma", .StationType = Station.StationTypes.Weather}}
        Using main As New XEngine.Main
            ' The private _bgAdd gets a worker that reports progress, as
            ' BackgroundWorker.ReportProgress throws when WorkerReportsProgress is False.
            main.GetType.GetField("_bgAdd", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(main, New BackgroundWorker With {.WorkerReportsProgress = True})
            main.Load_Internal_Stations()
        End Using
        ' Only KSEA and KNEW remain; KLAT is well formed yet absent, so the load ends before it,
        ' and the log records the error.
        Assert.Equal({"KSEA", "KNEW"}, Station.StationData.Select(Function(s) s.ICAOID).ToArray)
        ' For an existing ID the file's elevation replaces the old one, while the name and
        ' StationType stay as they were.
        Assert.Equal("Seattle-Tacoma", Station.StationData(0).Name)
        Assert.Equal(Station.StationTypes.Weather, Station.StationData(0).StationType)
        Assert.Equal(131, Station.StationData(0).ElevationM)
        ' Everything after the fourth "::" stays part of the name.
        Assert.Equal("New::Field", Station.StationData(1).Name)
        Assert.Equal(-120.5F, Station.StationData(1).Longitude)
        Assert.Contains("Additional stations database load error", File.ReadAllText(Logging.ilogfile))
    End Sub

    <Fact>
    Public Sub LoadModules_TakesNameDotNameEngineAndSkipsOtherDlls()
        Dim folder = Stand.NewFolder()
        ' Modules holds this assembly copied as Throwing.dll, AvMath.dll from another library, and
        ' a text file.
        Dim modules = Path.Combine(folder, "Modules")
        Directory.CreateDirectory(modules)
        File.Copy(GetType(TestsEngine).Assembly.Location, Path.Combine(modules, "Throwing.dll"))
        File.Copy(GetType(AvMath.Conversion).Assembly.Location, Path.Combine(modules, "AvMath.dll"))
        File.WriteAllText(Path.Combine(modules, "readme.txt"), "not a module")
        GlobalData.GlobalRootFolder = folder & "\"
        ' Clears the shared module lists so the result reflects only this folder.
        GlobalData.ModuleList = Nothing
        GlobalData.ModuleTrigger = Nothing
        GlobalData.ModuleInstance = Nothing
        Using main As New XEngine.Main
            ' No module loads: start-up still completes. With ForceShutDown set, the loops it
            ' starts end at once.
            GlobalData.ForceShutDown = True
            Try
                ' The Join and the one-second sleep give the loops started here time to stop
                ' before the assertions.
                Invoke(main, "allthreadscomplete")
                XEngine.Main.SCQueueThread.Join()
                Threading.Thread.Sleep(1000)
            Finally
                ' Reset in Finally so later tests do not start in shutdown.
                GlobalData.ForceShutDown = False
            End Try
            ' After Throwing.dll's LoadModule throws, ModuleList stays Nothing while
            ' ModuleInstance is empty rather than Nothing.
            Assert.Null(GlobalData.ModuleList)
            Assert.Empty(GlobalData.ModuleInstance)

            ' Adds a copy named Tests.dll, whose Tests.TestsEngine loads, and runs module loading
            ' again.
            File.Copy(GetType(TestsEngine).Assembly.Location, Path.Combine(modules, "Tests.dll"))
            Invoke(main, "LoadModules")
        End Using
        ' Only Tests.dll is listed, with the trigger string "False", and the earlier throw shows
        ' in the log.
        Assert.Equal({"Tests.dll"}, GlobalData.ModuleList)
        Assert.Equal({"False"}, GlobalData.ModuleTrigger)
        Assert.Equal("Tests", GlobalData.ModuleInstance.Single.modulename)
        Assert.Contains("Error loading module during LoadModule routine", File.ReadAllText(Logging.ilogfile))
    End Sub
End Class
