' Manages one SimConnect session with the flight simulator: it opens the session, pumps its
' messages, copies incoming aircraft, radio and weather data into public fields, and writes
' controls, motion values, weather and text back to the sim. _Connect creates the shared session
' and calls initDataRequest, which registers the data layouts, events and handlers and starts the
' once-per-second requests. Nothing arrives until a caller repeatedly runs Receive; each call
' dispatches queued messages to the handlers, which update the fs* fields, the flags, LocalAC and
' FSWxObs. Most write methods use my_simconnect directly, so they need an open session first.
Imports Microsoft.FlightSimulator.SimConnect
Imports System.Runtime.InteropServices
Imports WorldData.Weather

Public Class MainInterface


    ''' <summary>
    ''' Shared, so every instance sees one session, but the handlers attached in initDataRequest are
    ''' those of the instance that ran _Connect.
    ''' </summary>
    Public Shared my_simconnect As SimConnect = Nothing 'User-defined object variable that will provide the primary interface to SimConnect
    ''' <summary>
    ''' Passed to the SimConnect constructor together with a window handle that _Connect leaves at
    ''' its zero default, so data is handled only when Receive is called.
    ''' </summary>
    Const WM_USER_SIMCONNECT As Integer = 1170 'User-defined win32 event


    ''' <summary>
    ''' Must match the Struct1 definitions in initDataRequest field for field and in the same order:
    ''' FLOAT64 maps to Double, INT32 to Integer or to Boolean (marshalled as a 4-byte value), and
    ''' STRING32 to the 32-character ATCID. Reordering either side shifts every later value.
    ''' REQUEST_AIRCRAFT reuses this same layout.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, Pack:=1)>
    Structure AircraftData
        Dim latitude As Double
        Dim longitude As Double
        Dim trueheading As Double
        Dim groundaltitude As Double
        Dim altitude As Double
        Dim simonground As Boolean
        Dim weight As Double
        Dim simdatetime_day As Integer
        Dim simdatetime_month As Integer
        Dim simdatetime_year As Integer
        Dim simdatetime_time As Integer
        Dim airspeedtrue As Double
        Dim velocity As Double
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=32)> Public ATCID As String
    End Structure

    ''' <summary>
    ''' Mirrors Struct2 in order and size; any added field needs a matching AddToDataDefinition call
    ''' in the same position.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, Pack:=1)>
    Structure RadioData
        Dim com1frequency As Double
        Dim com2frequency As Double
        Dim comreceiveall As Boolean
        Dim com1status As Integer
        Dim com2status As Integer
        Dim com1transmit As Boolean
        Dim com2transmit As Boolean
    End Structure

    ''' <summary>
    ''' Mirrors Struct3 in the order rudder, elevator, aileron, and is only ever written to the sim,
    ''' by SendFlightControls.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, Pack:=1)>
    Structure FlightControlData
        Dim RudderPosition As Integer
        Dim ElevatorPosition As Integer
        Dim AileronPosition As Integer
    End Structure

    ''' <summary>
    ''' The single field matches the one Struct4 definition, which SendRotation writes.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, Pack:=1)>
    Structure RotationData
        Dim RotationZ As Double

    End Structure

    ''' <summary>
    ''' The single field matches Struct5, the same simulation variable that is also the last Double
    ''' of AircraftData.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, Pack:=1)>
    Structure AccelerationData
        Dim VelSpeed As Double
    End Structure

    ''' <summary>
    ''' Snapshot of the user aircraft, refreshed by simconnect_OnRecvSimobjectData. Latitude and
    ''' longitude are narrowed to Single, and heading and ground altitude are rounded to Integer.
    ''' </summary>
    Public fslatitude, fslongitude As Single
    Public fstrueheading, fsgroundaltitude As Integer
    Public fsairspeed As Double
    Public fscom1frequency, fscom2frequency As Single
    Public fscomreceiveall As Boolean
    Public fscom1status, fscom2status As Byte
    Public fsaltitude As Single
    Public fsATCID As String
    Public fsweight As Single
    Public fsday, fsmonth, fsyear, fstime As Integer
    Public fssimonground As Boolean
    Public fscom1transmit, fscom2transmit As Boolean
    Public fsvelocity As Double
    Public fsAmbientWindDir As Double
    Public fsAmbientWindSpeed As Double
    Public fsAmbientWindX As Double
    Public fsAmbientWindY As Double
    Public fsAmbientWindZ As Double
    ''' <summary>
    ''' Nothing means a weather request is pending: GetMETAR clears it, and either
    ''' simconnect_OnRecvWxObs or the timeout text from LookForMETARUpdateThread fills it again.
    ''' </summary>
    Public FSWxObs As String = Nothing
    ''' <summary>
    ''' Becomes True only when the sim's open message is dispatched by Receive, not when the
    ''' SimConnect object is constructed.
    ''' </summary>
    Public Connected As Boolean = False
    Private ConnectTrigger As Boolean = False
    Public AppHandle As IntPtr = New IntPtr()
    ''' <summary>
    ''' This class only sets ResetFlag and LocChangeFlag to True, from simulator events; a consumer
    ''' has to clear them after acting on them.
    ''' </summary>
    Public ResetFlag As Boolean = False
    Public LocChangeFlag As Boolean = False
    ''' <summary>
    ''' Set by _Disconnect whenever a live session is closed.
    ''' </summary>
    Public ResetVirtual As Boolean = False
    Public SimisRunning As Boolean = False
    Public conctr As Integer = 0
    ''' <summary>
    ''' Airborne aircraft from the latest REQUEST_AIRCRAFT batch. It stays Nothing when none are
    ''' airborne.
    ''' </summary>
    Public LocalAC() As LocalACType
    Private LastRequestUpdate As System.DateTime = New System.DateTime()


    ''' <summary>
    ''' The values are the ids SimConnect uses to tie AddToDataDefinition fields,
    ''' RegisterDataDefineStruct types and requests together.
    ''' </summary>
    Enum DEFINITIONS
        Struct1
        Struct2
        Struct3
        Struct4
        Struct5
        Struct6
        Struct7
        Struct8
    End Enum

    ''' <summary>
    ''' Dispatches every queued SimConnect message on the calling thread to the handlers registered
    ''' in initDataRequest. Any exception, including one thrown inside a handler, is logged and
    ''' closes the session, so _Connect must be called again. Does nothing while disconnected.
    ''' </summary>
    Public Sub Receive()

        Try
            If Not my_simconnect Is Nothing Then
                my_simconnect.ReceiveMessage()
            End If
        Catch e As System.Exception
            Utility.Logging.AddMessage("Problem receiving SimConnect data: " & e.Message, Utility.Logging.CategoryType.WarningCategory, Nothing)
            _Disconnect()
        End Try

    End Sub

    ''' <summary>
    ''' SimConnect returns these ids in dwRequestID, and the handlers switch on them to tell the
    ''' data streams apart. CreateStation and DeleteStation share REQUEST_PS.
    ''' </summary>
    Enum DATA_REQUESTS
        REQUEST_1
        REQUEST_2
        REQUEST_WEATHER
        REQUEST_PS
        REQUEST_AIRCRAFT
        REQUEST_AMBIENTWIND
    End Enum
    ''' <summary>
    ''' Ids for the subscribed system events; EVENT_TEXT is only used as the id for on-screen text
    ''' from SendMessage.
    ''' </summary>
    Enum EVENT_ID
        EVENT_SIMSTART
        EVENT_LOCATIONCHANGED
        EVENT_SIM
        EVENT_CRASHRESET
        EVENT_TEXT
    End Enum

    ''' <summary>
    ''' The order matters: each definition is built before its structure is registered, and
    ''' registration comes before the requests that use it. Only COMException is caught here; any
    ''' other exception reaches the catch in _Connect.
    ''' </summary>
    Private Sub initDataRequest()

        Try
            ' listen to connect and quit msgs

            AddHandler my_simconnect.OnRecvOpen, AddressOf simconnect_OnRecvOpen
            AddHandler my_simconnect.OnRecvQuit, AddressOf simconnect_OnRecvQuit
            AddHandler my_simconnect.OnRecvException, AddressOf simconnect_OnRecvException


            ' define a data structure
            my_simconnect.AddToDataDefinition(DEFINITIONS.Struct1, "Plane Latitude", "degrees", SIMCONNECT_DATATYPE.FLOAT64, 0.0F, SimConnect.SIMCONNECT_UNUSED)
            my_simconnect.AddToDataDefinition(DEFINITIONS.Struct1, "Plane Longitude", "degrees", SIMCONNECT_DATATYPE.FLOAT64, 0.0F, SimConnect.SIMCONNECT_UNUSED)
            my_simconnect.AddToDataDefinition(DEFINITIONS.Struct1, "Plane Heading Degrees True", "degrees", SIMCONNECT_DATATYPE.FLOAT64, 0.0F, SimConnect.SIMCONNECT_UNUSED)
            my_simconnect.AddToDataDefinition(DEFINITIONS.Struct1, "Ground Altitude", "meters", SIMCONNECT_DATATYPE.FLOAT64, 0.0F, SimConnect.SIMCONNECT_UNUSED)
            my_simconnect.AddToDataDefinition(DEFINITIONS.Struct1, "Plane Altitude", "feet", SIMCONNECT_DATATYPE.FLOAT64, 0.0F, SimConnect.SIMCONNECT_UNUSED)
            my_simconnect.AddToDataDefinition(DEFINITIONS.Struct1, "Sim on Ground", "Bool", SIMCONNECT_DATATYPE.INT32, 0.0F, SimConnect.SIMCONNECT_UNUSED)
            my_simconnect.AddToDataDefinition(DEFINITIONS.Struct1, "Total Weight", "pounds", SIMCONNECT_DATATYPE.FLOAT64, 0.0F, SimConnect.SIMCONNECT_UNUSED)
            my_simconnect.AddToDataDefinition(DEFINITIONS.Struct1, "Zulu Day of Month", "number", SIMCONNECT_DATATYPE.INT32, 0.0F, SimConnect.SIMCONNECT_UNUSED)
            my_simconnect.AddToDataDefinition(DEFINITIONS.Struct1, "Zulu Month of Year", "number", SIMCONNECT_DATATYPE.INT32, 0.0F, SimConnect.SIMCONNECT_UNUSED)
            my_simconnect.AddToDataDefinition(DEFINITIONS.Struct1, "Zulu Year", "number", SIMCONNECT_DATATYPE.INT32, 0.0F, SimConnect.SIMCONNECT_UNUSED)
            my_simconnect.AddToDataDefinition(DEFINITIONS.Struct1, "Zulu Time", "seconds", SIMCONNECT_DATATYPE.INT32, 0.0F, SimConnect.SIMCONNECT_UNUSED)
            my_simconnect.AddToDataDefinition(DEFINITIONS.Struct1, "Airspeed True", "knots", SIMCONNECT_DATATYPE.FLOAT64, 0.0F, SimConnect.SIMCONNECT_UNUSED)
            my_simconnect.AddToDataDefinition(DEFINITIONS.Struct1, "Velocity Body Z", "feet per second squared", SIMCONNECT_DATATYPE.FLOAT64, 0.0F, SimConnect.SIMCONNECT_UNUSED)

            ' A string variable takes no unit, so Nothing is passed and STRING32 fixes its size at
            ' 32 characters.
            my_simconnect.AddToDataDefinition(DEFINITIONS.Struct1, "ATC ID", Nothing, SIMCONNECT_DATATYPE.STRING32, 0.0F, SimConnect.SIMCONNECT_UNUSED)

            ' Struct2 fills RadioData; the frequencies arrive as Double and are narrowed to Single
            ' by the handler.
            my_simconnect.AddToDataDefinition(DEFINITIONS.Struct2, "Com1 Active Frequency", "frequency bcd16", SIMCONNECT_DATATYPE.FLOAT64, 0.0F, SimConnect.SIMCONNECT_UNUSED)
            my_simconnect.AddToDataDefinition(DEFINITIONS.Struct2, "Com2 Active Frequency", "frequency bcd16", SIMCONNECT_DATATYPE.FLOAT64, 0.0F, SimConnect.SIMCONNECT_UNUSED)
            my_simconnect.AddToDataDefinition(DEFINITIONS.Struct2, "Com Receive All", "Bool", SIMCONNECT_DATATYPE.INT32, 0.0F, SimConnect.SIMCONNECT_UNUSED)
            my_simconnect.AddToDataDefinition(DEFINITIONS.Struct2, "Com1 Status", "enum", SIMCONNECT_DATATYPE.INT32, 0.0F, SimConnect.SIMCONNECT_UNUSED)
            my_simconnect.AddToDataDefinition(DEFINITIONS.Struct2, "Com2 Status", "enum", SIMCONNECT_DATATYPE.INT32, 0.0F, SimConnect.SIMCONNECT_UNUSED)
            my_simconnect.AddToDataDefinition(DEFINITIONS.Struct2, "Com1 Transmit", "Bool", SIMCONNECT_DATATYPE.INT32, 0.0F, SimConnect.SIMCONNECT_UNUSED)
            my_simconnect.AddToDataDefinition(DEFINITIONS.Struct2, "Com2 Transmit", "Bool", SIMCONNECT_DATATYPE.INT32, 0.0F, SimConnect.SIMCONNECT_UNUSED)

            ' Struct3 through Struct5 are only written via SetDataOnSimObject, never requested.
            my_simconnect.AddToDataDefinition(DEFINITIONS.Struct3, "Rudder Position", "Position", SIMCONNECT_DATATYPE.INT32, 0.0F, SimConnect.SIMCONNECT_UNUSED)
            my_simconnect.AddToDataDefinition(DEFINITIONS.Struct3, "Elevator Position", "Position", SIMCONNECT_DATATYPE.INT32, 0.0F, SimConnect.SIMCONNECT_UNUSED)
            my_simconnect.AddToDataDefinition(DEFINITIONS.Struct3, "Aileron Position", "Position", SIMCONNECT_DATATYPE.INT32, 0.0F, SimConnect.SIMCONNECT_UNUSED)

            my_simconnect.AddToDataDefinition(DEFINITIONS.Struct4, "Rotation Velocity Body Z", "radians per second", SIMCONNECT_DATATYPE.FLOAT64, 0.0F, SimConnect.SIMCONNECT_UNUSED)

            my_simconnect.AddToDataDefinition(DEFINITIONS.Struct5, "Velocity Body Z", "feet per second squared", SIMCONNECT_DATATYPE.FLOAT64, 0.0F, SimConnect.SIMCONNECT_UNUSED)

            ' SimStart and CrashReset, PositionChanged and Sim all arrive through
            ' simconnect_OnReceiveEvent keyed by these ids.
            my_simconnect.SubscribeToSystemEvent(EVENT_ID.EVENT_SIMSTART, "SimStart")
            my_simconnect.SubscribeToSystemEvent(EVENT_ID.EVENT_LOCATIONCHANGED, "PositionChanged")
            my_simconnect.SubscribeToSystemEvent(EVENT_ID.EVENT_SIM, "Sim")
            my_simconnect.SubscribeToSystemEvent(EVENT_ID.EVENT_CRASHRESET, "CrashReset")

            ' IMPORTANT: register it with the simconnect managed wrapper marshaller
            ' if you skip this step, you will only receive a uint in the .dwData field.
            my_simconnect.RegisterDataDefineStruct(Of AircraftData)(DEFINITIONS.Struct1)
            my_simconnect.RegisterDataDefineStruct(Of RadioData)(DEFINITIONS.Struct2)
            my_simconnect.RegisterDataDefineStruct(Of FlightControlData)(DEFINITIONS.Struct3)

            ' With period SECOND and the CHANGED flag, a message comes at most once per second and
            ' only when a value in the definition changed, so the fs* fields can go a long time
            ' without a handler call.
            my_simconnect.RequestDataOnSimObject(DATA_REQUESTS.REQUEST_1, DEFINITIONS.Struct1, SimConnect.SIMCONNECT_OBJECT_ID_USER, SIMCONNECT_PERIOD.SECOND, SIMCONNECT_DATA_REQUEST_FLAG.CHANGED, 0, 1, 0)
            my_simconnect.RequestDataOnSimObject(DATA_REQUESTS.REQUEST_2, DEFINITIONS.Struct2, SimConnect.SIMCONNECT_OBJECT_ID_USER, SIMCONNECT_PERIOD.SECOND, SIMCONNECT_DATA_REQUEST_FLAG.CHANGED, 0, 1, 0)

            ' catch a simobject data request
            AddHandler my_simconnect.OnRecvSimobjectData, AddressOf simconnect_OnRecvSimobjectData

            AddHandler my_simconnect.OnRecvWeatherObservation, AddressOf simconnect_OnRecvWxObs

            AddHandler my_simconnect.OnRecvSimobjectDataBytype, AddressOf simconnect_OnRecvSimobjectDataType

            AddHandler my_simconnect.OnRecvEvent, AddressOf simconnect_OnReceiveEvent

        Catch ex As COMException

            Utility.Logging.AddMessage(ex.Message, Utility.Logging.CategoryType.GeneralCategory, Nothing)

        End Try
    End Sub

    ''' <summary>
    ''' The fields are set by name, so the argument order (elevator, aileron, rudder) can differ
    ''' from the struct layout. It needs an open session, since my_simconnect is used without a
    ''' check.
    ''' </summary>
    Public Sub SendFlightControls(ByVal elevatorval As Integer, ByVal aileronval As Integer, ByVal rudderval As Integer)
        Dim Flight As New FlightControlData
        Flight.ElevatorPosition = elevatorval
        Flight.AileronPosition = aileronval
        Flight.RudderPosition = rudderval
        my_simconnect.SetDataOnSimObject(DEFINITIONS.Struct3, SimConnect.SIMCONNECT_OBJECT_ID_USER, SIMCONNECT_DATA_SET_FLAG.DEFAULT, Flight)
    End Sub

    ''' <summary>
    ''' Writes a single Double through Struct4; like the other Send methods, it needs an open
    ''' session.
    ''' </summary>
    Public Sub SendRotation(ByVal Rot As Double)
        Dim AC As New RotationData
        AC.RotationZ = Rot
        my_simconnect.SetDataOnSimObject(DEFINITIONS.Struct4, SimConnect.SIMCONNECT_OBJECT_ID_USER, SIMCONNECT_DATA_SET_FLAG.DEFAULT, AC)
    End Sub

    Public Sub SendAcceleration(ByVal Speed As Double)
        Dim AC As New AccelerationData
        AC.VelSpeed = Speed
        my_simconnect.SetDataOnSimObject(DEFINITIONS.Struct5, SimConnect.SIMCONNECT_OBJECT_ID_USER, SIMCONNECT_DATA_SET_FLAG.DEFAULT, AC)
    End Sub


    ''' <summary>
    ''' SimStart is received but ignored. PositionChanged sets both flags while CrashReset sets only
    ''' ResetFlag, so a consumer can tell the two apart through LocChangeFlag.
    ''' </summary>
    Private Sub simconnect_OnReceiveEvent(ByVal sender As SimConnect, ByVal data As SIMCONNECT_RECV_EVENT)

        Select Case data.uEventID
            Case EVENT_ID.EVENT_SIMSTART
            Case EVENT_ID.EVENT_LOCATIONCHANGED
                LocChangeFlag = True
                ResetFlag = True
            Case EVENT_ID.EVENT_SIM
                ' dwData 1 means running; any other value, for example 0, counts as stopped.
                If data.dwData = 1 Then
                    SimisRunning = True
                Else
                    SimisRunning = False
                End If
            Case EVENT_ID.EVENT_CRASHRESET
                ResetFlag = True
        End Select

    End Sub

    Private Sub simconnect_OnRecvOpen(ByVal sender As SimConnect, ByVal data As SIMCONNECT_RECV_OPEN)
        Connected = True
        Utility.Logging.AddMessage("Connected to FSX", Utility.Logging.CategoryType.GeneralCategory, Nothing)
    End Sub

    ''' <summary>
    ''' _Disconnect already logs that the connection closed, so a sim exit produces two log lines.
    ''' </summary>
    Private Sub simconnect_OnRecvQuit(ByVal sender As SimConnect, ByVal data As SIMCONNECT_RECV)
        _Disconnect()
        Utility.Logging.AddMessage("FSX has exited", Utility.Logging.CategoryType.GeneralCategory, Nothing)
    End Sub
    Private Sub simconnect_OnRecvException(ByVal sender As SimConnect, ByVal data As SIMCONNECT_RECV_EXCEPTION)
        Utility.Logging.AddMessage("Exception received: " & data.dwException, Utility.Logging.CategoryType.GeneralCategory, Nothing)
    End Sub

    ''' <summary>
    ''' Each aircraft within the radius arrives as its own message numbered dwentrynumber from 1 to
    ''' dwoutof. Entry 1 drops the old list, so each batch rebuilds LocalAC. For example, with
    ''' dwoutof 3 and the second aircraft on the ground, LocalAC ends with two elements. If dwoutof
    ''' is 0, nothing runs and the previous list is kept.
    ''' </summary>
    Private Sub simconnect_OnRecvSimobjectDataType(ByVal sender As SimConnect, ByVal data As SIMCONNECT_RECV_SIMOBJECT_DATA_BYTYPE)
        Dim aircraft As AircraftData
        Select Case CType(data.dwRequestID, DATA_REQUESTS)
            Case DATA_REQUESTS.REQUEST_AIRCRAFT
                ' Batches are ignored until REQUEST_1 has delivered at least once and set fsATCID.
                If data.dwoutof > 0 And fsATCID IsNot Nothing Then
                    If data.dwentrynumber = 1 Then
                        LocalAC = Nothing
                    End If
                    aircraft = CType(data.dwData(0), AircraftData)
                    If (Not aircraft.simonground) Then
                        ' Grows the array by one for each airborne aircraft, copying it each time.
                        If LocalAC Is Nothing Then ReDim LocalAC(0) Else ReDim Preserve LocalAC(UBound(LocalAC) + 1)
                        LocalAC(UBound(LocalAC)).Latitude = CSng(aircraft.latitude)
                        LocalAC(UBound(LocalAC)).Longitude = CSng(aircraft.longitude)
                        LocalAC(UBound(LocalAC)).Altitude = CSng(aircraft.altitude)
                        LocalAC(UBound(LocalAC)).ATCID = aircraft.ATCID.ToString()
                        LocalAC(UBound(LocalAC)).Weight = CSng(aircraft.weight)
                    End If

                End If

        End Select
    End Sub

    ''' <summary>
    ''' Each message carries only one request's data, so only that group of fields changes.
    ''' LastRequestUpdate is stamped for every request id.
    ''' </summary>
    Private Sub simconnect_OnRecvSimobjectData(ByVal sender As SimConnect, ByVal data As SIMCONNECT_RECV_SIMOBJECT_DATA)

        Dim aircraft As AircraftData
        Dim radio As RadioData

        Select Case data.dwRequestID
            Case DATA_REQUESTS.REQUEST_1
                aircraft = CType(data.dwData(0), AircraftData)
                fslatitude = CSng(aircraft.latitude)
                fslongitude = CSng(aircraft.longitude)
                ' CInt rounds to the nearest integer, so 359.6 becomes 360, and the heading can
                ' read 360 as well as 0.
                fstrueheading = CInt(aircraft.trueheading)
                fsgroundaltitude = CInt(aircraft.groundaltitude)
                fsaltitude = CSng(aircraft.altitude)
                fssimonground = aircraft.simonground
                fsweight = CSng(aircraft.weight)
                fsday = aircraft.simdatetime_day
                fsmonth = aircraft.simdatetime_month
                fsyear = aircraft.simdatetime_year
                fstime = aircraft.simdatetime_time
                fsairspeed = aircraft.airspeedtrue
                fsvelocity = aircraft.velocity
                fsATCID = aircraft.ATCID.ToString()
            Case DATA_REQUESTS.REQUEST_2
                radio = CType(data.dwData(0), RadioData)
                fscom1frequency = CSng(radio.com1frequency)
                fscom2frequency = CSng(radio.com2frequency)
                fscomreceiveall = radio.comreceiveall
                fscom1status = radio.com1status
                fscom2status = radio.com2status
                fscom1transmit = radio.com1transmit
                fscom2transmit = radio.com2transmit
        End Select
        LastRequestUpdate = Now

    End Sub

    Private Sub simconnect_OnRecvWxObs(ByVal sender As SimConnect, ByVal data As SIMCONNECT_RECV_WEATHER_OBSERVATION)

        ' Only replies to REQUEST_WEATHER are stored; setting FSWxObs ends the wait loop in
        ' LookForMETARUpdateThread.
        Select Case CType(data.dwRequestID, DATA_REQUESTS)
            Case DATA_REQUESTS.REQUEST_WEATHER
                Utility.Logging.AddMessage("Wx Observation Received: " & data.szMetar, Utility.Logging.CategoryType.WeatherDebugCategory, Nothing)
                FSWxObs = data.szMetar
        End Select

    End Sub

    ''' <summary>
    ''' Raises the calling thread to Highest priority before anything else, and that priority stays.
    ''' Connected is not set here; it turns True only after a later Receive dispatches the open
    ''' message. The constructor, setup, custom weather mode and greeting text share one catch, so
    ''' any of them failing is logged as "Unable to connect".
    ''' </summary>
    Public Sub _Connect(Optional ByVal quiet As Boolean = False)

        Threading.Thread.CurrentThread.Priority = System.Threading.ThreadPriority.Highest
        Dim windowHandle As IntPtr


        If (my_simconnect Is Nothing) Then

            Try
                ' the constructor is similar to SimConnect_Open in the native API
                my_simconnect = New SimConnect("XEngine Managed Data Request", windowHandle, WM_USER_SIMCONNECT, Nothing, 0)


                ' Set up data definitions and whatnot
                initDataRequest()
                SetModeCustom()
                SendMessage("ASX is connected!")
            Catch ex As System.Exception

                If Not quiet Then Utility.Logging.AddMessage("Unable to connect to FSX", Utility.Logging.CategoryType.GeneralCategory, Nothing)

            End Try
        Else
            If Not quiet Then Utility.Logging.AddMessage("FSX already connected", Utility.Logging.CategoryType.GeneralCategory, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Called from Receive's catch and from the quit handler as well as by callers. If Dispose
    ''' fails, it waits 5 seconds on the calling thread and tries once more, swallowing a second
    ''' failure. The state is reset either way.
    ''' </summary>
    Public Sub _Disconnect()

        If Not my_simconnect Is Nothing Then
            ' dispose serves the same purpose as SimConnect_Close()
            Try
                my_simconnect.Dispose()
            Catch ex As System.Exception
                System.Threading.Thread.Sleep(5000)
                Try
                    my_simconnect.Dispose()
                Catch ex2 As System.Exception

                End Try
            End Try
            my_simconnect = Nothing
            Connected = False
            Utility.Logging.AddMessage("FSX connection closed", Utility.Logging.CategoryType.GeneralCategory, Nothing)
            ResetVirtual = True
        End If

    End Sub

    ''' <summary>
    ''' Seconds goes straight to WeatherSetObservation as its first argument. The default of 0
    ''' passes zero seconds.
    ''' </summary>
    Public Sub SendMETAR(ByVal szMETAR As String, Optional ByVal Seconds As Integer = 0)
        ' The first branch needs both a string and a session; the two else branches tell a missing
        ' session apart from a missing string.
        If (Not szMETAR Is Nothing And Not my_simconnect Is Nothing) Then
            my_simconnect.WeatherSetObservation(Seconds, szMETAR)
        ElseIf my_simconnect Is Nothing Then
            Utility.Logging.AddMessage("Unable to send METAR String to FS because FS is not connected", Utility.Logging.CategoryType.GeneralCategory, Nothing)
        Else
            Utility.Logging.AddMessage("No METAR to send - Enter a METAR string to the left before sending", Utility.Logging.CategoryType.GeneralCategory, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Clears FSWxObs before starting the watcher, so the watcher waits for this reply. Returns
    ''' silently with nothing logged if ICAO or the session is missing.
    ''' </summary>
    Public Sub GetMETAR(ByVal ICAO As String)
        If (Not ICAO Is Nothing And Not my_simconnect Is Nothing) Then
            my_simconnect.WeatherRequestObservationAtStation(DATA_REQUESTS.REQUEST_WEATHER, ICAO)
            Utility.Logging.AddMessage("Requested Weather Observation: " & ICAO, Utility.Logging.CategoryType.WeatherDebugCategory, Nothing)
            FSWxObs = Nothing
            Dim ObsThread As New Threading.Thread(AddressOf LookForMETARUpdateThread)
            ObsThread.Start()
        End If
    End Sub

    ''' <summary>
    ''' Polls every 200 ms. On the 25th failed check (about 5 seconds) it writes the timeout text,
    ''' which ends the loop on the next check. It never receives data itself, so a reply only
    ''' arrives if Receive runs elsewhere meanwhile, and a late reply overwrites the timeout text.
    ''' </summary>
    Private Sub LookForMETARUpdateThread()

        Dim tries As Integer = 0

        Do While (FSWxObs Is Nothing)
            If tries >= 25 Then
                FSWxObs = "Timeout waiting for weather observation"
                Utility.Logging.AddMessage("Timeout waiting for weather observation", Utility.Logging.CategoryType.WeatherDebugCategory, Nothing)
            End If
            Threading.Thread.Sleep(200)
            tries += 1
        Loop

    End Sub

    Public Sub SetDynamicRate(ByVal dynrate As Integer)

        my_simconnect.WeatherSetDynamicUpdateRate(dynrate)

    End Sub

    Public Sub CreateStation(ByVal icaoid As String, ByVal name As String, ByVal lat As Single, ByVal lon As Single, ByVal alt As Single)
        my_simconnect.WeatherCreateStation(DATA_REQUESTS.REQUEST_PS, icaoid, name, lat, lon, alt)
    End Sub
    Public Sub DeleteStation(ByVal icaoid As String)
        my_simconnect.WeatherRemoveStation(DATA_REQUESTS.REQUEST_PS, icaoid)
    End Sub

    ''' <summary>
    ''' Custom mode is set both before and after the update rate. Each station gets the same fixed
    ''' observation, with a 200 ms pause between stations, so 10 stations block for about 2 seconds.
    ''' An empty array gives UBound -1, so the loop is skipped.
    ''' </summary>
    Public Sub ClearWx(ByVal StationList As String(), ByVal dynrate As Integer)
        Dim StationInMsg As String = Nothing
        my_simconnect.WeatherSetModeCustom()

        my_simconnect.WeatherSetDynamicUpdateRate(dynrate)
        my_simconnect.WeatherSetModeCustom()

        If StationList IsNot Nothing Then

            For i As Long = 0 To UBound(StationList)
                ' A leading "$" is replaced by "9", and a 3-character result gets "Z" appended:
                ' "$AB" becomes "9AB", then "9ABZ", and "ABC" becomes "ABCZ".
                If StationList(i).StartsWith("$") Then StationInMsg = "9" & StationList(i).Substring(1) Else StationInMsg = StationList(i)
                If StationInMsg.Length = 3 Then StationInMsg = StationInMsg & "Z"
                my_simconnect.WeatherSetObservation(0, StationInMsg & " 000000Z 00000KT&D305NG 100KM CLR 15/7 Q1013")
                System.Threading.Thread.Sleep(200)
            Next
        End If

        Utility.Logging.AddMessage("FS weather initialized and cleared...", Utility.Logging.CategoryType.WeatherCategory, Nothing)
    End Sub

    ''' <summary>
    ''' _Connect calls this right after setup, so the session starts in custom weather mode.
    ''' </summary>
    Public Sub SetModeCustom()
        my_simconnect.WeatherSetModeCustom()
    End Sub

    Public Sub SetModeGlobal()
        my_simconnect.WeatherSetModeGlobal()
    End Sub

    Public Sub SetModeServer()
        my_simconnect.WeatherSetModeServer(0, 60)
    End Sub

    ''' <summary>
    ''' Each call starts a fresh batch, whose first entry resets LocalAC.
    ''' </summary>
    Public Sub Request_LocalAC()
        ' The radius is in meters and reuses the AircraftData layout. Results arrive later through
        ' OnRecvSimobjectDataBytype during Receive.
        my_simconnect.RequestDataOnSimObjectType(DATA_REQUESTS.REQUEST_AIRCRAFT, DEFINITIONS.Struct1, 5000, SIMCONNECT_SIMOBJECT_TYPE.AIRCRAFT)
    End Sub

    Public Sub Re_Request()

    End Sub

    ''' <summary>
    ''' Scrolling white text on the sim screen; _Connect uses it to announce the connection.
    ''' </summary>
    Public Sub SendMessage(ByVal messagestr As String)
        my_simconnect.Text(SIMCONNECT_TEXT_TYPE.SCROLL_WHITE, 60, EVENT_ID.EVENT_TEXT, messagestr)
    End Sub

End Class
